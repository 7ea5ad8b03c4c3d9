Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		mClient = Nothing
		IsInitialising = True
		InitializeComponent()
		IsInitialising = False
	End Sub

    'Dispose overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuNADSettings As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents AppendixKMenuItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuWebTransverse As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuRingStiffenerDesign As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCHSjoints As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents HelpSeparator As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents lstWarnings As System.Windows.Forms.ListBox
	Public WithEvents lstErrors As System.Windows.Forms.ListBox
	Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
	Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
	Public WithEvents fraMessages As System.Windows.Forms.GroupBox
	Public WithEvents cmdViewCalcData As System.Windows.Forms.Button
	Public WithEvents _Frame1_2 As System.Windows.Forms.GroupBox
	Public WithEvents CapacitiesSecondLabel As System.Windows.Forms.Label
	Public WithEvents lblCapacities As System.Windows.Forms.Label
	Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
	Public WithEvents ManufactureOptionFirst As System.Windows.Forms.RadioButton
	Public WithEvents ManufactureOptionSecond As System.Windows.Forms.RadioButton
	Public WithEvents fraManufacture As System.Windows.Forms.Panel
	Public WithEvents lstSections As System.Windows.Forms.ListBox
	Public WithEvents cmdUserSection As System.Windows.Forms.Button
	Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
	Public WithEvents _lblLine_5 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_19 As System.Windows.Forms.Label
	Public WithEvents lblsection As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_18 As System.Windows.Forms.Label
	Public WithEvents lblGrade As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_22 As System.Windows.Forms.Label
	Public WithEvents lbl_Fy As System.Windows.Forms.Label
	Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCalcCm As System.Windows.Forms.Button
	Public WithEvents ChsCmyInput As System.Windows.Forms.TextBox
	Public WithEvents ChsCmzInput As System.Windows.Forms.TextBox
	Public WithEvents _lblLine_4 As System.Windows.Forms.Label
	Public WithEvents _lblLine_3 As System.Windows.Forms.Label
	Public WithEvents _lblGeneral_26 As System.Windows.Forms.Label
	Public WithEvents ChsFirstLabel As System.Windows.Forms.Label
	Public WithEvents ChsSecondLabel As System.Windows.Forms.Label
	Public WithEvents ChsThirdLabel As System.Windows.Forms.Label
	Public WithEvents fraCHSdata As System.Windows.Forms.Panel
	Public WithEvents cmdSN003 As System.Windows.Forms.Button
	Public WithEvents lstSteel As System.Windows.Forms.ListBox
	Public WithEvents HydroOptionFirst As System.Windows.Forms.RadioButton
	Public WithEvents HydroNoOption As System.Windows.Forms.RadioButton
	Public WithEvents cmdHydroData As System.Windows.Forms.Button
	Public WithEvents fraHydrostatic As System.Windows.Forms.GroupBox
	Public WithEvents InputSixTextBox As System.Windows.Forms.TextBox

#Region "Private"

	Private mIs_Use_6322_4 As Boolean = False
	Private mIs_Use_6312_4 As Boolean = False
	Private mHaveALSLoad As Boolean = False


	Private mchrGamma As String = "Ɣ"


	Private mSelectedShape As String = "ALL"
	Private mReverseOrder As Boolean = False

#End Region
End Class
