Namespace AISC_360_22
Partial Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    Public WithEvents Lbl_sec_data_1 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_2 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_3 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_4 As System.Windows.Forms.Label
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optDesignASD As System.Windows.Forms.RadioButton
    Friend WithEvents optDesignLRFD As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdShape_CHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_RHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_C As System.Windows.Forms.Button
    Friend WithEvents cmdShape_I As System.Windows.Forms.Button
    Friend WithEvents cmdShape_All As System.Windows.Forms.Button
    Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
    Friend WithEvents cboSections As System.Windows.Forms.ComboBox
    Public WithEvents Lbl_sec_data_11 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_5 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_9 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_8 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_7 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_6 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_10 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_0 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_12 As System.Windows.Forms.Label
    Public WithEvents lblSw2 As System.Windows.Forms.Label
    Public WithEvents lblWn2 As System.Windows.Forms.Label
    Public WithEvents lblEo As System.Windows.Forms.Label
    Public WithEvents lblSw3 As System.Windows.Forms.Label
    Friend WithEvents fraSection As System.Windows.Forms.GroupBox
    Friend WithEvents fraTorsionLoads As System.Windows.Forms.GroupBox
    Friend WithEvents txtAlphaL As System.Windows.Forms.TextBox
    Friend WithEvents txtTorque As System.Windows.Forms.TextBox
    Friend WithEvents lblTorque As System.Windows.Forms.Label
    Friend WithEvents lbl_L As System.Windows.Forms.Label
    Friend WithEvents txtSpan As System.Windows.Forms.TextBox
    Friend WithEvents btnRunCheck As System.Windows.Forms.Button
    Friend WithEvents txtCalcDetails As System.Windows.Forms.TextBox
    Friend WithEvents dgvFlexPoints As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnDGVdelete As System.Windows.Forms.Button
    Friend WithEvents lblPhiNonstandard As System.Windows.Forms.Label
    Friend WithEvents lsvLoadCases As System.Windows.Forms.ListView
    Friend WithEvents imgListLoadCases As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents picLoadcase As System.Windows.Forms.PictureBox
    Friend WithEvents lblLoadCase As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvResults As DataGridView
    Friend WithEvents ImageList_IR As ImageList
    Friend WithEvents lblSelectedCase As Label
End Class
End Namespace
