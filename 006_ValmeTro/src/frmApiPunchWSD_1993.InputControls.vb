' Declares the controls of a Windows Forms dialog as public WithEvents fields: radio-button sets,
' numbered input text boxes, group boxes, a picture box, a button and many labels. Because each
' field is WithEvents, handlers can be bound to it through Handles clauses, and assigning a new
' control to the field moves those bindings to that control. Each field holds Nothing until a
' control is assigned to it, so using one before then throws.
Partial Friend Class frmApiPunchWSD_1993
    Inherits System.Windows.Forms.Form

#Region "Public Members"

    ''' <summary>
    ''' The four optJoint buttons are declared from the highest suffix to the lowest, so their
    ''' suffix, not their order here, tells them apart.
    ''' </summary>
    Public WithEvents optJoint_3 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_2 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_1 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The txtInput suffixes are neither contiguous nor in order: 13 to 15 here, then 3, 9, 8, 7,
    ''' 2, 1 and 0 further down, with no 4 to 6 or 10 to 12 declared.
    ''' </summary>
    Public WithEvents txtInput_13 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_14 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_15 As System.Windows.Forms.TextBox
    Public WithEvents optJointconfig_1 As System.Windows.Forms.RadioButton
    Public WithEvents optJointconfig_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The two olap text boxes, the cmd_olap button and the two olap labels share the L1 and L2
    ''' pairing in their names.
    ''' </summary>
    Public WithEvents txt_olap_L1 As System.Windows.Forms.TextBox
    Public WithEvents txt_olap_L2 As System.Windows.Forms.TextBox
    Public WithEvents cmd_olap As System.Windows.Forms.Button
    Public WithEvents lbl_olap_L1 As System.Windows.Forms.Label
    Public WithEvents lbl_olap_L2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Pic_geom As System.Windows.Forms.PictureBox
    Public WithEvents lblUnits_0 As System.Windows.Forms.Label
    Public WithEvents lblgeneral_21 As System.Windows.Forms.Label
    Public WithEvents lblgeneral_22 As System.Windows.Forms.Label
    Public WithEvents lblgeneral_23 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The eight lbl_stresses labels come in two runs, 0 to 3 and 4 to 7, and each run is followed
    ''' by three labels: chord_f after the first and brace_f after the second.
    ''' </summary>
    Public WithEvents lbl_stresses_0 As System.Windows.Forms.Label
    Public WithEvents lbl_stresses_1 As System.Windows.Forms.Label
    Public WithEvents lbl_stresses_2 As System.Windows.Forms.Label
    Public WithEvents lbl_stresses_3 As System.Windows.Forms.Label
    Public WithEvents lbl_chord_f_0 As System.Windows.Forms.Label
    Public WithEvents lbl_chord_f_1 As System.Windows.Forms.Label
    Public WithEvents lbl_chord_f_2 As System.Windows.Forms.Label
    Public WithEvents lbl_stresses_4 As System.Windows.Forms.Label
    Public WithEvents lbl_stresses_5 As System.Windows.Forms.Label
    Public WithEvents lbl_stresses_6 As System.Windows.Forms.Label
    Public WithEvents lbl_stresses_7 As System.Windows.Forms.Label
    Public WithEvents lbl_brace_f_0 As System.Windows.Forms.Label
    Public WithEvents lbl_brace_f_1 As System.Windows.Forms.Label
    Public WithEvents lbl_brace_f_2 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons that share a parent container allow only one to be checked at a time, so if
    ''' these two share one, only optUnitsSI or optUnitsUS can be checked.
    ''' </summary>
    Public WithEvents optUnitsSI As System.Windows.Forms.RadioButton
    Public WithEvents optUnitsUS As System.Windows.Forms.RadioButton
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_9 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_8 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_7 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
    Public WithEvents lblgeneral_15 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
#End Region

End Class
