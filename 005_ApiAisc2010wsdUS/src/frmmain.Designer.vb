Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        IsInitialising = True
        InitializeComponent()
        IsInitialising = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFactors As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWebLoads As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAngleSection As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAPIpunch_2007 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAPIpunchM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvertUnits As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdViewSection As System.Windows.Forms.Button
    Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
    Public WithEvents cmdUserSection As System.Windows.Forms.Button
    Public WithEvents lstSections As System.Windows.Forms.ListBox
    Public WithEvents optManufacture_1 As System.Windows.Forms.RadioButton
    Public WithEvents optManufacture_0 As System.Windows.Forms.RadioButton
    Public WithEvents fraRolledWelded As System.Windows.Forms.Panel
    Public WithEvents lbl_Fy As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents lblGrade As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents lblsection As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_19 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_13 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_12 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_15 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_21 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_20 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_0 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_10 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_6 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_7 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_8 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_9 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_5 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_1 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_2 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_3 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_4 As System.Windows.Forms.Label
    Public WithEvents _lblLine_6 As System.Windows.Forms.Label
    Public WithEvents _lblLine_5 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_16 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_17 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_11 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_14 As System.Windows.Forms.Label
    Public WithEvents Lbl_sec_data_18 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents lstWarnings As System.Windows.Forms.ListBox
    Public WithEvents lstErrors As System.Windows.Forms.ListBox
    Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
    Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
    Public WithEvents fraMessages As System.Windows.Forms.GroupBox
    Public WithEvents cmdMoreData As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
End Class
