Partial Class frmMain_117
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain_117))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.optGravityEffect_2 = New System.Windows.Forms.RadioButton
		Me.optGravityEffect_1 = New System.Windows.Forms.RadioButton
		Me.optGravityEffect_0 = New System.Windows.Forms.RadioButton
		Me.cmdCopyResult = New System.Windows.Forms.Button
		Me.cmdCopyForce = New System.Windows.Forms.Button
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintSDOF = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSDOFPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSDOFPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSDOFMSWord = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintSDOFtable = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSDOFtablePrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSDOFtablePrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSDOFtableMSWord = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintBeamCheck = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuBeamCheckPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuBeamCheckPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuBeamcheckMSWord = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintCodeCheck = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAISC = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAISCPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAISCPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAISCMSWord = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintDuctility = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDuctPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDuctPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDuctMSWord = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuViewDataM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEditM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEditCopy = New System.Windows.Forms.ToolStripMenuItem
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog
		Me.dlgPrint = New System.Windows.Forms.PrintDialog
		Me.SSTabMain = New System.Windows.Forms.TabControl
		Me.SSTabMain_TabPage0 = New System.Windows.Forms.TabPage
		Me._frageneral_0 = New System.Windows.Forms.GroupBox
		Me.cmdProceed = New System.Windows.Forms.Button
		Me._frageneral_1 = New System.Windows.Forms.GroupBox
		Me.optLoad_10 = New System.Windows.Forms.RadioButton
		Me.optLoad_9 = New System.Windows.Forms.RadioButton
		Me.optLoad_8 = New System.Windows.Forms.RadioButton
		Me.optLoad_0 = New System.Windows.Forms.RadioButton
		Me.optLoad_1 = New System.Windows.Forms.RadioButton
		Me.optLoad_2 = New System.Windows.Forms.RadioButton
		Me.optLoad_5 = New System.Windows.Forms.RadioButton
		Me.optLoad_4 = New System.Windows.Forms.RadioButton
		Me.optLoad_3 = New System.Windows.Forms.RadioButton
		Me.optLoad_7 = New System.Windows.Forms.RadioButton
		Me.optLoad_6 = New System.Windows.Forms.RadioButton
		Me.optLoad_11 = New System.Windows.Forms.RadioButton
		Me.fraUserSDOF = New System.Windows.Forms.GroupBox
		Me.cmdUserSDOF = New System.Windows.Forms.Button
		Me.lblSDOFperiod = New System.Windows.Forms.Label
		Me.pnlForce = New System.Windows.Forms.Panel
		Me.lblForcingWarning = New System.Windows.Forms.Label
		Me.txtForceT = New System.Windows.Forms.TextBox
		Me.lblForceT = New System.Windows.Forms.Label
		Me.txtForceF = New System.Windows.Forms.TextBox
		Me.lblForceF = New System.Windows.Forms.Label
		Me.optF_Useforce = New System.Windows.Forms.RadioButton
		Me.optF_Useblast = New System.Windows.Forms.RadioButton
		Me.txtUserSDOF_0 = New System.Windows.Forms.TextBox
		Me.txtUserSDOF_1 = New System.Windows.Forms.TextBox
		Me.txtUserSDOF_2 = New System.Windows.Forms.TextBox
		Me.txtUserSDOF_3 = New System.Windows.Forms.TextBox
		Me.txtUserSDOF_4 = New System.Windows.Forms.TextBox
		Me.txtUserSDOF_5 = New System.Windows.Forms.TextBox
		Me._lblUserSDOF_0 = New System.Windows.Forms.Label
		Me._lblUserSDOF_1 = New System.Windows.Forms.Label
		Me._lblUserSDOF_2 = New System.Windows.Forms.Label
		Me._lblUserSDOF_3 = New System.Windows.Forms.Label
		Me._lblUserSDOF_4 = New System.Windows.Forms.Label
		Me.lblUserSDOFerror = New System.Windows.Forms.Label
		Me._lblUserSDOF_5 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtLoadF_5 = New System.Windows.Forms.TextBox
		Me.txtLoadT_5 = New System.Windows.Forms.TextBox
		Me.picLoadHistory = New System.Windows.Forms.PictureBox
		Me.txtLoadF_4 = New System.Windows.Forms.TextBox
		Me.txtLoadT_4 = New System.Windows.Forms.TextBox
		Me.txtLoadT_1 = New System.Windows.Forms.TextBox
		Me.txtLoadF_1 = New System.Windows.Forms.TextBox
		Me.txtLoadT_2 = New System.Windows.Forms.TextBox
		Me.txtLoadF_2 = New System.Windows.Forms.TextBox
		Me.txtLoadT_3 = New System.Windows.Forms.TextBox
		Me.txtLoadF_3 = New System.Windows.Forms.TextBox
		Me.cmdLoadingHistory = New System.Windows.Forms.Button
		Me._lblLoad_7 = New System.Windows.Forms.Label
		Me._lblLoad_0 = New System.Windows.Forms.Label
		Me._lblLoad_1 = New System.Windows.Forms.Label
		Me._lblLoad_2 = New System.Windows.Forms.Label
		Me._lblLoad_3 = New System.Windows.Forms.Label
		Me._lblLoad_4 = New System.Windows.Forms.Label
		Me._lblLoad_5 = New System.Windows.Forms.Label
		Me._lblLoad_6 = New System.Windows.Forms.Label
		Me.lblProceed = New System.Windows.Forms.Label
		Me.lblErrorLoading = New System.Windows.Forms.Label
		Me.lblErrorProceed = New System.Windows.Forms.Label
		Me.lblInfo = New System.Windows.Forms.Label
		Me.SSTabMain_TabPage1 = New System.Windows.Forms.TabPage
		Me._frageneral_9 = New System.Windows.Forms.GroupBox
		Me._frageneral_3 = New System.Windows.Forms.GroupBox
		Me.optMass_3 = New System.Windows.Forms.RadioButton
		Me.optMass_0 = New System.Windows.Forms.RadioButton
		Me.optMass_1 = New System.Windows.Forms.RadioButton
		Me.optMass_2 = New System.Windows.Forms.RadioButton
		Me.cmdApplyStructureData = New System.Windows.Forms.Button
		Me._frageneral_5 = New System.Windows.Forms.GroupBox
		Me.picSection = New System.Windows.Forms.PictureBox
		Me.lblSectProp_10 = New System.Windows.Forms.Label
		Me.lblSectProp_9 = New System.Windows.Forms.Label
		Me.lblSectProp_3 = New System.Windows.Forms.Label
		Me.lblSectProp_0 = New System.Windows.Forms.Label
		Me.lblSectProp_2 = New System.Windows.Forms.Label
		Me.lblSectProp_1 = New System.Windows.Forms.Label
		Me.lblSectProp_4 = New System.Windows.Forms.Label
		Me.lblSectProp_5 = New System.Windows.Forms.Label
		Me.lblSectProp_6 = New System.Windows.Forms.Label
		Me.lblSectProp_7 = New System.Windows.Forms.Label
		Me.lblSectProp_8 = New System.Windows.Forms.Label
		Me._frageneral_2 = New System.Windows.Forms.GroupBox
		Me.txtStructure_4 = New System.Windows.Forms.TextBox
		Me.txtStructure_3 = New System.Windows.Forms.TextBox
		Me.txtStructure_0 = New System.Windows.Forms.TextBox
		Me.txtStructure_1 = New System.Windows.Forms.TextBox
		Me._lblStructure_8 = New System.Windows.Forms.Label
		Me._lblStructure_6 = New System.Windows.Forms.Label
		Me._lblStructure_0 = New System.Windows.Forms.Label
		Me._lblStructure_1 = New System.Windows.Forms.Label
		Me._lblStructure_2 = New System.Windows.Forms.Label
		Me._frageneral_4 = New System.Windows.Forms.GroupBox
		Me.SSTabSection = New System.Windows.Forms.TabControl
		Me._SSTabSection_TabPage0 = New System.Windows.Forms.TabPage
		Me._frageneral_7 = New System.Windows.Forms.GroupBox
		Me.cmdHelp_Fy = New System.Windows.Forms.Button
		Me.cboSection = New System.Windows.Forms.ComboBox
		Me.lstSections = New System.Windows.Forms.ListBox
		Me.cmdApplySectionData_0 = New System.Windows.Forms.Button
		Me.chkAddCoverPlate_0 = New System.Windows.Forms.CheckBox
		Me.txtFy_0 = New System.Windows.Forms.TextBox
		Me.chkStrainEffects_0 = New System.Windows.Forms.CheckBox
		Me.Label1 = New System.Windows.Forms.Label
		Me._lblgeneral_2 = New System.Windows.Forms.Label
		Me._SSTabSection_TabPage1 = New System.Windows.Forms.TabPage
		Me._frageneral_6 = New System.Windows.Forms.GroupBox
		Me.txtSection_4 = New System.Windows.Forms.TextBox
		Me.txtSection_3 = New System.Windows.Forms.TextBox
		Me.txtSection_2 = New System.Windows.Forms.TextBox
		Me.txtSection_1 = New System.Windows.Forms.TextBox
		Me.txtSection_0 = New System.Windows.Forms.TextBox
		Me.cmdApplySectionData_1 = New System.Windows.Forms.Button
		Me.chkAddCoverPlate_1 = New System.Windows.Forms.CheckBox
		Me.txtFy_1 = New System.Windows.Forms.TextBox
		Me.chkStrainEffects_1 = New System.Windows.Forms.CheckBox
		Me._lblSect_4 = New System.Windows.Forms.Label
		Me._lblSect_3 = New System.Windows.Forms.Label
		Me._lblSect_2 = New System.Windows.Forms.Label
		Me._lblSect_1 = New System.Windows.Forms.Label
		Me._lblSect_0 = New System.Windows.Forms.Label
		Me._lblgeneral_3 = New System.Windows.Forms.Label
		Me._SSTabSection_TabPage2 = New System.Windows.Forms.TabPage
		Me._frageneral_8 = New System.Windows.Forms.GroupBox
		Me.txtcoverPlate_0 = New System.Windows.Forms.TextBox
		Me.txtcoverPlate_1 = New System.Windows.Forms.TextBox
		Me.lblgeneral_0 = New System.Windows.Forms.Label
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me._lblgeneral_1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblErrorStructure = New System.Windows.Forms.Label
		Me.SSTabMain_TabPage2 = New System.Windows.Forms.TabPage
		Me.fraSectionData = New System.Windows.Forms.GroupBox
		Me.lblResultsSection_0 = New System.Windows.Forms.Label
		Me.lblResultsSection_1 = New System.Windows.Forms.Label
		Me.lblResultsSection_2 = New System.Windows.Forms.Label
		Me.lblResultsSection_3 = New System.Windows.Forms.Label
		Me.lblResultsSection_4 = New System.Windows.Forms.Label
		Me.lblResultsSection_5 = New System.Windows.Forms.Label
		Me.fraStructureData = New System.Windows.Forms.GroupBox
		Me.lblResultsGen_0 = New System.Windows.Forms.Label
		Me.lblResultsGen_1 = New System.Windows.Forms.Label
		Me.lblResultsGen_2 = New System.Windows.Forms.Label
		Me.lblResultsGen_3 = New System.Windows.Forms.Label
		Me.lblResultsGen_4 = New System.Windows.Forms.Label
		Me.lblResultsGen_5 = New System.Windows.Forms.Label
		Me.lblResultsGen_6 = New System.Windows.Forms.Label
		Me.lblResultsGen_7 = New System.Windows.Forms.Label
		Me.lblResultsGen_8 = New System.Windows.Forms.Label
		Me.lblResultsGen_9 = New System.Windows.Forms.Label
		Me.lblResultsGen_10 = New System.Windows.Forms.Label
		Me.lblResultsGen_11 = New System.Windows.Forms.Label
		Me.lblResultsGen_12 = New System.Windows.Forms.Label
		Me.lblResultsGen_13 = New System.Windows.Forms.Label
		Me.fraResponseData = New System.Windows.Forms.GroupBox
		Me.lblResultsText_13 = New System.Windows.Forms.Label
		Me.lblResultsText_12 = New System.Windows.Forms.Label
		Me.lblResultsText_11 = New System.Windows.Forms.Label
		Me.lblResultsText_10 = New System.Windows.Forms.Label
		Me.lblResultsText_0 = New System.Windows.Forms.Label
		Me.lblResultsText_1 = New System.Windows.Forms.Label
		Me.lblResultsText_2 = New System.Windows.Forms.Label
		Me.lblResultsText_3 = New System.Windows.Forms.Label
		Me.lblResultsText_4 = New System.Windows.Forms.Label
		Me.lblResultsText_5 = New System.Windows.Forms.Label
		Me.lblResultsText_6 = New System.Windows.Forms.Label
		Me.lblResultsText_7 = New System.Windows.Forms.Label
		Me.lblResultsText_8 = New System.Windows.Forms.Label
		Me.lblResultsText_9 = New System.Windows.Forms.Label
		Me.txtDisplayResults = New System.Windows.Forms.RichTextBox
		Me.cmdPlotDLF = New System.Windows.Forms.Button
		Me.cmdViewCalcDetails = New System.Windows.Forms.Button
		Me.SSTabMain_TabPage3 = New System.Windows.Forms.TabPage
		Me.fraPlots = New System.Windows.Forms.Panel
		Me.grdSDOF = New System.Windows.Forms.DataGridView
		Me.cboPlot = New System.Windows.Forms.ComboBox
		Me.picResults_0 = New System.Windows.Forms.PictureBox
		Me.picResults_1 = New System.Windows.Forms.PictureBox
		Me.lblX_1 = New System.Windows.Forms.Label
		Me.lblY_1 = New System.Windows.Forms.Label
		Me.lblY_0 = New System.Windows.Forms.Label
		Me.lblX_0 = New System.Windows.Forms.Label
		Me._lblgeneral_4 = New System.Windows.Forms.Label
		Me.SSTabMain_TabPage4 = New System.Windows.Forms.TabPage
		Me.SSTabBeamDesign = New System.Windows.Forms.TabControl
		Me._SSTabBeamDesign_TabPage0 = New System.Windows.Forms.TabPage
		Me.fraVer1_0_3 = New System.Windows.Forms.GroupBox
		Me.fraDuctilityCheck = New System.Windows.Forms.Panel
		Me.cmdViewDuctility = New System.Windows.Forms.Button
		Me.cmdRunDuctility = New System.Windows.Forms.Button
		Me.Label19 = New System.Windows.Forms.Label
		Me.lblCodeClause_6 = New System.Windows.Forms.Label
		Me.lblCodeOut_6 = New System.Windows.Forms.Label
		Me.lblPassFail_6 = New System.Windows.Forms.Label
		Me.lblPassFail_5 = New System.Windows.Forms.Label
		Me.lblPassFail_4 = New System.Windows.Forms.Label
		Me.lblCodeOut_5 = New System.Windows.Forms.Label
		Me.lblCodeClause_4 = New System.Windows.Forms.Label
		Me.lblCodeClause_5 = New System.Windows.Forms.Label
		Me.lblCodeOut_4 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.chkBeamCheckPhi = New System.Windows.Forms.CheckBox
		Me.txtBeamCheckFy = New System.Windows.Forms.TextBox
		Me.cmdBeamcheckviewCalcDetails = New System.Windows.Forms.Button
		Me.cboBeamShearCheck = New System.Windows.Forms.ComboBox
		Me.cmdCheckBeamShear = New System.Windows.Forms.Button
		Me.lstCapacity = New System.Windows.Forms.ListBox
		Me.lblBeamTabBlastUP = New System.Windows.Forms.Label
		Me.lblLine = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.lblVer103_9 = New System.Windows.Forms.Label
		Me.lblVer103_8 = New System.Windows.Forms.Label
		Me.lblPassFailBeamShear_1 = New System.Windows.Forms.Label
		Me.lblPassFailBeamShear_0 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.lblBeamCheckTitle = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.lblVer103_0 = New System.Windows.Forms.Label
		Me.lblVer103_1 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.lblVer103_h_0 = New System.Windows.Forms.Label
		Me.lblVer103_h_1 = New System.Windows.Forms.Label
		Me.lblVer103_h_2 = New System.Windows.Forms.Label
		Me.lblVer103_2 = New System.Windows.Forms.Label
		Me.lblVer103_3 = New System.Windows.Forms.Label
		Me.lblVer103_4 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.lblVer103_5 = New System.Windows.Forms.Label
		Me.lblVer103_6 = New System.Windows.Forms.Label
		Me.lblVer103_7 = New System.Windows.Forms.Label
		Me._SSTabBeamDesign_TabPage1 = New System.Windows.Forms.TabPage
		Me.fraBS5950 = New System.Windows.Forms.GroupBox
		Me.cmdCopyBMD = New System.Windows.Forms.Button
		Me.cmdBMDcaveat = New System.Windows.Forms.Button
		Me.txtCodeCheckIn_12 = New System.Windows.Forms.TextBox
		Me.fracodeCheckReactions = New System.Windows.Forms.GroupBox
		Me.lblCodeCheckReaction2Min = New System.Windows.Forms.Label
		Me.lblCodeCheckReaction1Min = New System.Windows.Forms.Label
		Me.lblCodeCheckReaction2Max = New System.Windows.Forms.Label
		Me.lblCodeCheckReaction1Max = New System.Windows.Forms.Label
		Me.fraMessages = New System.Windows.Forms.GroupBox
		Me.lstErrors = New System.Windows.Forms.ListBox
		Me.lstWarnings = New System.Windows.Forms.ListBox
		Me.lbl_lstErrors = New System.Windows.Forms.Label
		Me.Lbl_LstWarnings = New System.Windows.Forms.Label
		Me.chkAISCphi = New System.Windows.Forms.CheckBox
		Me.cboCodeToUse = New System.Windows.Forms.ComboBox
		Me.txtCodeCheckIn_0 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_1 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_2 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_3 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_4 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_5 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_6 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_7 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_8 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_9 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_10 = New System.Windows.Forms.TextBox
		Me.txtCodeCheckIn_11 = New System.Windows.Forms.TextBox
		Me.fraBMD = New System.Windows.Forms.GroupBox
		Me.hscBMD = New System.Windows.Forms.HScrollBar
		Me.picBMDCursor = New System.Windows.Forms.PictureBox
		Me.picBMD = New System.Windows.Forms.PictureBox
		Me.lblLineBMD_1 = New System.Windows.Forms.Label
		Me.lblLineBMD_0 = New System.Windows.Forms.Label
		Me.lblBMDOut_0 = New System.Windows.Forms.Label
		Me.lblBMDOut_1 = New System.Windows.Forms.Label
		Me.lblBMDOut_2 = New System.Windows.Forms.Label
		Me._lblBMD_4 = New System.Windows.Forms.Label
		Me._lblBMD_5 = New System.Windows.Forms.Label
		Me._lblBMD_6 = New System.Windows.Forms.Label
		Me.fraCodeCheck = New System.Windows.Forms.GroupBox
		Me.cmdRunCodeCheck = New System.Windows.Forms.Button
		Me.cmdViewCodeCheck = New System.Windows.Forms.Button
		Me.lblPassFail_3 = New System.Windows.Forms.Label
		Me.lblPassFail_2 = New System.Windows.Forms.Label
		Me.lblPassFail_1 = New System.Windows.Forms.Label
		Me.lblPassFail_0 = New System.Windows.Forms.Label
		Me.lblCodeOut_3 = New System.Windows.Forms.Label
		Me.lblCodeOut_2 = New System.Windows.Forms.Label
		Me.lblCodeOut_1 = New System.Windows.Forms.Label
		Me.lblCodeOut_0 = New System.Windows.Forms.Label
		Me.lblCodeClause_0 = New System.Windows.Forms.Label
		Me.lblCodeClause_1 = New System.Windows.Forms.Label
		Me.lblCodeClause_2 = New System.Windows.Forms.Label
		Me.lblCodeClause_3 = New System.Windows.Forms.Label
		Me.lbl5950In_12 = New System.Windows.Forms.Label
		Me._lblgeneral_5 = New System.Windows.Forms.Label
		Me.lblCodeError = New System.Windows.Forms.Label
		Me.lblCodeWarning = New System.Windows.Forms.Label
		Me.lbl5950In_0 = New System.Windows.Forms.Label
		Me.lbl5950In_1 = New System.Windows.Forms.Label
		Me.lbl5950In_2 = New System.Windows.Forms.Label
		Me.lbl5950In_3 = New System.Windows.Forms.Label
		Me.lbl5950In_4 = New System.Windows.Forms.Label
		Me.lbl5950In_5 = New System.Windows.Forms.Label
		Me.lbl5950In_6 = New System.Windows.Forms.Label
		Me.lbl5950In_7 = New System.Windows.Forms.Label
		Me.lbl5950In_8 = New System.Windows.Forms.Label
		Me.lbl5950In_9 = New System.Windows.Forms.Label
		Me.lbl5950In_10 = New System.Windows.Forms.Label
		Me.lbl5950In_11 = New System.Windows.Forms.Label
		Me.lblWarningResponse = New System.Windows.Forms.Label
		Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog
		Me.MainMenu1.SuspendLayout()
		Me.SSTabMain.SuspendLayout()
		Me.SSTabMain_TabPage0.SuspendLayout()
		Me._frageneral_0.SuspendLayout()
		Me._frageneral_1.SuspendLayout()
		Me.fraUserSDOF.SuspendLayout()
		Me.pnlForce.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.picLoadHistory, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTabMain_TabPage1.SuspendLayout()
		Me._frageneral_9.SuspendLayout()
		Me._frageneral_3.SuspendLayout()
		Me._frageneral_5.SuspendLayout()
		CType(Me.picSection, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._frageneral_2.SuspendLayout()
		Me._frageneral_4.SuspendLayout()
		Me.SSTabSection.SuspendLayout()
		Me._SSTabSection_TabPage0.SuspendLayout()
		Me._frageneral_7.SuspendLayout()
		Me._SSTabSection_TabPage1.SuspendLayout()
		Me._frageneral_6.SuspendLayout()
		Me._SSTabSection_TabPage2.SuspendLayout()
		Me._frageneral_8.SuspendLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTabMain_TabPage2.SuspendLayout()
		Me.fraSectionData.SuspendLayout()
		Me.fraStructureData.SuspendLayout()
		Me.fraResponseData.SuspendLayout()
		Me.SSTabMain_TabPage3.SuspendLayout()
		Me.fraPlots.SuspendLayout()
		CType(Me.grdSDOF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picResults_0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picResults_1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTabMain_TabPage4.SuspendLayout()
		Me.SSTabBeamDesign.SuspendLayout()
		Me._SSTabBeamDesign_TabPage0.SuspendLayout()
		Me.fraVer1_0_3.SuspendLayout()
		Me.fraDuctilityCheck.SuspendLayout()
		Me._SSTabBeamDesign_TabPage1.SuspendLayout()
		Me.fraBS5950.SuspendLayout()
		Me.fracodeCheckReactions.SuspendLayout()
		Me.fraMessages.SuspendLayout()
		Me.fraBMD.SuspendLayout()
		CType(Me.picBMDCursor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picBMD, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraCodeCheck.SuspendLayout()
		Me.SuspendLayout()
		'
		'optGravityEffect_2
		'
		Me.optGravityEffect_2.Appearance = System.Windows.Forms.Appearance.Button
		Me.optGravityEffect_2.BackColor = System.Drawing.SystemColors.Control
		Me.optGravityEffect_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGravityEffect_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGravityEffect_2.Image = CType(resources.GetObject("optGravityEffect_2.Image"), System.Drawing.Image)
		Me.optGravityEffect_2.Location = New System.Drawing.Point(9, 126)
		Me.optGravityEffect_2.Name = "optGravityEffect_2"
		Me.optGravityEffect_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGravityEffect_2.Size = New System.Drawing.Size(96, 53)
		Me.optGravityEffect_2.TabIndex = 49
		Me.optGravityEffect_2.TabStop = True
		Me.optGravityEffect_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.optGravityEffect_2, " Mass is not subjected to gravity loading. ")
		Me.optGravityEffect_2.UseVisualStyleBackColor = False
		'
		'optGravityEffect_1
		'
		Me.optGravityEffect_1.Appearance = System.Windows.Forms.Appearance.Button
		Me.optGravityEffect_1.AutoSize = True
		Me.optGravityEffect_1.BackColor = System.Drawing.Color.White
		Me.optGravityEffect_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGravityEffect_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGravityEffect_1.Image = CType(resources.GetObject("optGravityEffect_1.Image"), System.Drawing.Image)
		Me.optGravityEffect_1.Location = New System.Drawing.Point(9, 72)
		Me.optGravityEffect_1.Name = "optGravityEffect_1"
		Me.optGravityEffect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGravityEffect_1.Size = New System.Drawing.Size(96, 53)
		Me.optGravityEffect_1.TabIndex = 48
		Me.optGravityEffect_1.TabStop = True
		Me.optGravityEffect_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.optGravityEffect_1, " Mass is applied as gravity load in opposite direction to blast.  ")
		Me.optGravityEffect_1.UseVisualStyleBackColor = False
		'
		'optGravityEffect_0
		'
		Me.optGravityEffect_0.Appearance = System.Windows.Forms.Appearance.Button
		Me.optGravityEffect_0.AutoSize = True
		Me.optGravityEffect_0.BackColor = System.Drawing.SystemColors.Control
		Me.optGravityEffect_0.Checked = True
		Me.optGravityEffect_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGravityEffect_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGravityEffect_0.Image = CType(resources.GetObject("optGravityEffect_0.Image"), System.Drawing.Image)
		Me.optGravityEffect_0.Location = New System.Drawing.Point(9, 18)
		Me.optGravityEffect_0.Name = "optGravityEffect_0"
		Me.optGravityEffect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGravityEffect_0.Size = New System.Drawing.Size(98, 51)
		Me.optGravityEffect_0.TabIndex = 47
		Me.optGravityEffect_0.TabStop = True
		Me.optGravityEffect_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.optGravityEffect_0, " Mass is applied as gravity load in same direction as blast.  ")
		Me.optGravityEffect_0.UseVisualStyleBackColor = False
		'
		'cmdCopyResult
		'
		Me.cmdCopyResult.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCopyResult.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCopyResult.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCopyResult.Location = New System.Drawing.Point(384, 3)
		Me.cmdCopyResult.Name = "cmdCopyResult"
		Me.cmdCopyResult.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCopyResult.Size = New System.Drawing.Size(43, 22)
		Me.cmdCopyResult.TabIndex = 162
		Me.cmdCopyResult.Text = "copy"
		Me.ToolTip1.SetToolTip(Me.cmdCopyResult, " Copy plot to clipboard ")
		Me.cmdCopyResult.UseVisualStyleBackColor = False
		'
		'cmdCopyForce
		'
		Me.cmdCopyForce.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCopyForce.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCopyForce.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCopyForce.Location = New System.Drawing.Point(325, 3)
		Me.cmdCopyForce.Name = "cmdCopyForce"
		Me.cmdCopyForce.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCopyForce.Size = New System.Drawing.Size(45, 22)
		Me.cmdCopyForce.TabIndex = 161
		Me.cmdCopyForce.Text = "copy"
		Me.ToolTip1.SetToolTip(Me.cmdCopyForce, " Copy plot to clipboard ")
		Me.cmdCopyForce.UseVisualStyleBackColor = False
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuViewDataM, Me.mnuHelpM, Me.mnuPrintScreen, Me.mnuEditM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(808, 24)
		Me.MainMenu1.TabIndex = 2
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExit})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
		Me.mnuFileM.Text = "File"
		'
		'mnuFileExit
		'
		Me.mnuFileExit.Name = "mnuFileExit"
		Me.mnuFileExit.Size = New System.Drawing.Size(92, 22)
		Me.mnuFileExit.Text = "Exit"
		'
		'mnuPrintM
		'
		Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintSDOF, Me.mnuPrintSDOFtable, Me.mnuPrintBeamCheck, Me.mnuPrintCodeCheck, Me.mnuPrintDuctility})
		Me.mnuPrintM.Name = "mnuPrintM"
		Me.mnuPrintM.Size = New System.Drawing.Size(83, 20)
		Me.mnuPrintM.Text = "Print output"
		'
		'mnuPrintSDOF
		'
		Me.mnuPrintSDOF.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSDOFPrint, Me.mnuSDOFPrintPreview, Me.mnuSDOFMSWord})
		Me.mnuPrintSDOF.Name = "mnuPrintSDOF"
		Me.mnuPrintSDOF.Size = New System.Drawing.Size(205, 22)
		Me.mnuPrintSDOF.Text = "Print SDOF output"
		'
		'mnuSDOFPrint
		'
		Me.mnuSDOFPrint.Image = CType(resources.GetObject("mnuSDOFPrint.Image"), System.Drawing.Image)
		Me.mnuSDOFPrint.Name = "mnuSDOFPrint"
		Me.mnuSDOFPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuSDOFPrint.Text = "Print"
		'
		'mnuSDOFPrintPreview
		'
		Me.mnuSDOFPrintPreview.Image = CType(resources.GetObject("mnuSDOFPrintPreview.Image"), System.Drawing.Image)
		Me.mnuSDOFPrintPreview.Name = "mnuSDOFPrintPreview"
		Me.mnuSDOFPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuSDOFPrintPreview.Text = "Print preview"
		'
		'mnuSDOFMSWord
		'
		Me.mnuSDOFMSWord.Image = CType(resources.GetObject("mnuSDOFMSWord.Image"), System.Drawing.Image)
		Me.mnuSDOFMSWord.Name = "mnuSDOFMSWord"
		Me.mnuSDOFMSWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuSDOFMSWord.Text = "To MS Word"
		'
		'mnuPrintSDOFtable
		'
		Me.mnuPrintSDOFtable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSDOFtablePrint, Me.mnuSDOFtablePrintPreview, Me.mnuSDOFtableMSWord})
		Me.mnuPrintSDOFtable.Name = "mnuPrintSDOFtable"
		Me.mnuPrintSDOFtable.Size = New System.Drawing.Size(205, 22)
		Me.mnuPrintSDOFtable.Text = "Print SDOF result table"
		'
		'mnuSDOFtablePrint
		'
		Me.mnuSDOFtablePrint.Image = CType(resources.GetObject("mnuSDOFtablePrint.Image"), System.Drawing.Image)
		Me.mnuSDOFtablePrint.Name = "mnuSDOFtablePrint"
		Me.mnuSDOFtablePrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuSDOFtablePrint.Text = "Print"
		'
		'mnuSDOFtablePrintPreview
		'
		Me.mnuSDOFtablePrintPreview.Image = CType(resources.GetObject("mnuSDOFtablePrintPreview.Image"), System.Drawing.Image)
		Me.mnuSDOFtablePrintPreview.Name = "mnuSDOFtablePrintPreview"
		Me.mnuSDOFtablePrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuSDOFtablePrintPreview.Text = "Print preview"
		'
		'mnuSDOFtableMSWord
		'
		Me.mnuSDOFtableMSWord.Image = CType(resources.GetObject("mnuSDOFtableMSWord.Image"), System.Drawing.Image)
		Me.mnuSDOFtableMSWord.Name = "mnuSDOFtableMSWord"
		Me.mnuSDOFtableMSWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuSDOFtableMSWord.Text = "To MS Word"
		'
		'mnuPrintBeamCheck
		'
		Me.mnuPrintBeamCheck.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBeamCheckPrint, Me.mnuBeamCheckPrintPreview, Me.mnuBeamcheckMSWord})
		Me.mnuPrintBeamCheck.Enabled = False
		Me.mnuPrintBeamCheck.MergeAction = System.Windows.Forms.MergeAction.Insert
		Me.mnuPrintBeamCheck.Name = "mnuPrintBeamCheck"
		Me.mnuPrintBeamCheck.Size = New System.Drawing.Size(205, 22)
		Me.mnuPrintBeamCheck.Text = "Print Beam check output"
		'
		'mnuBeamCheckPrint
		'
		Me.mnuBeamCheckPrint.Image = CType(resources.GetObject("mnuBeamCheckPrint.Image"), System.Drawing.Image)
		Me.mnuBeamCheckPrint.Name = "mnuBeamCheckPrint"
		Me.mnuBeamCheckPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuBeamCheckPrint.Text = "Print"
		'
		'mnuBeamCheckPrintPreview
		'
		Me.mnuBeamCheckPrintPreview.Image = CType(resources.GetObject("mnuBeamCheckPrintPreview.Image"), System.Drawing.Image)
		Me.mnuBeamCheckPrintPreview.Name = "mnuBeamCheckPrintPreview"
		Me.mnuBeamCheckPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuBeamCheckPrintPreview.Text = "Print preview"
		'
		'mnuBeamcheckMSWord
		'
		Me.mnuBeamcheckMSWord.Image = CType(resources.GetObject("mnuBeamcheckMSWord.Image"), System.Drawing.Image)
		Me.mnuBeamcheckMSWord.Name = "mnuBeamcheckMSWord"
		Me.mnuBeamcheckMSWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuBeamcheckMSWord.Text = "To MS Word"
		'
		'mnuPrintCodeCheck
		'
		Me.mnuPrintCodeCheck.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAISC})
		Me.mnuPrintCodeCheck.Name = "mnuPrintCodeCheck"
		Me.mnuPrintCodeCheck.Size = New System.Drawing.Size(205, 22)
		Me.mnuPrintCodeCheck.Text = "Print code check output"
		'
		'mnuAISC
		'
		Me.mnuAISC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAISCPrint, Me.mnuAISCPrintPreview, Me.mnuAISCMSWord})
		Me.mnuAISC.Enabled = False
		Me.mnuAISC.Name = "mnuAISC"
		Me.mnuAISC.Size = New System.Drawing.Size(99, 22)
		Me.mnuAISC.Text = "AISC"
		'
		'mnuAISCPrint
		'
		Me.mnuAISCPrint.Image = CType(resources.GetObject("mnuAISCPrint.Image"), System.Drawing.Image)
		Me.mnuAISCPrint.Name = "mnuAISCPrint"
		Me.mnuAISCPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuAISCPrint.Text = "Print"
		'
		'mnuAISCPrintPreview
		'
		Me.mnuAISCPrintPreview.Image = CType(resources.GetObject("mnuAISCPrintPreview.Image"), System.Drawing.Image)
		Me.mnuAISCPrintPreview.Name = "mnuAISCPrintPreview"
		Me.mnuAISCPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuAISCPrintPreview.Text = "Print preview"
		'
		'mnuAISCMSWord
		'
		Me.mnuAISCMSWord.Image = CType(resources.GetObject("mnuAISCMSWord.Image"), System.Drawing.Image)
		Me.mnuAISCMSWord.Name = "mnuAISCMSWord"
		Me.mnuAISCMSWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuAISCMSWord.Text = "To MS Word"
		'
		'mnuPrintDuctility
		'
		Me.mnuPrintDuctility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDuctPrint, Me.mnuDuctPrintPreview, Me.mnuDuctMSWord})
		Me.mnuPrintDuctility.Enabled = False
		Me.mnuPrintDuctility.Name = "mnuPrintDuctility"
		Me.mnuPrintDuctility.Size = New System.Drawing.Size(205, 22)
		Me.mnuPrintDuctility.Text = "Print Ductility check"
		'
		'mnuDuctPrint
		'
		Me.mnuDuctPrint.Image = CType(resources.GetObject("mnuDuctPrint.Image"), System.Drawing.Image)
		Me.mnuDuctPrint.Name = "mnuDuctPrint"
		Me.mnuDuctPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuDuctPrint.Text = "Print"
		'
		'mnuDuctPrintPreview
		'
		Me.mnuDuctPrintPreview.Image = CType(resources.GetObject("mnuDuctPrintPreview.Image"), System.Drawing.Image)
		Me.mnuDuctPrintPreview.Name = "mnuDuctPrintPreview"
		Me.mnuDuctPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuDuctPrintPreview.Text = "Print preview"
		'
		'mnuDuctMSWord
		'
		Me.mnuDuctMSWord.Image = CType(resources.GetObject("mnuDuctMSWord.Image"), System.Drawing.Image)
		Me.mnuDuctMSWord.Name = "mnuDuctMSWord"
		Me.mnuDuctMSWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuDuctMSWord.Text = "To MS Word"
		'
		'mnuViewDataM
		'
		Me.mnuViewDataM.Name = "mnuViewDataM"
		Me.mnuViewDataM.Size = New System.Drawing.Size(142, 20)
		Me.mnuViewDataM.Text = "View calculation details"
		'
		'mnuHelpM
		'
		Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHelp_2, Me.mnuHelpAbout})
		Me.mnuHelpM.Name = "mnuHelpM"
		Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelpM.Text = "Help"
		'
		'mnuHelp
		'
		Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(122, 22)
		Me.mnuHelp.Text = "Contents"
		'
		'_mnuHelp_2
		'
		Me._mnuHelp_2.Name = "_mnuHelp_2"
		Me._mnuHelp_2.Size = New System.Drawing.Size(119, 6)
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
		Me.mnuHelpAbout.Text = "About"
		'
		'mnuPrintScreen
		'
		Me.mnuPrintScreen.Name = "mnuPrintScreen"
		Me.mnuPrintScreen.Size = New System.Drawing.Size(81, 20)
		Me.mnuPrintScreen.Text = "Print screen"
		Me.mnuPrintScreen.Visible = False
		'
		'mnuEditM
		'
		Me.mnuEditM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditCopy})
		Me.mnuEditM.Name = "mnuEditM"
		Me.mnuEditM.Size = New System.Drawing.Size(39, 20)
		Me.mnuEditM.Text = "Edit"
		Me.mnuEditM.Visible = False
		'
		'mnuEditCopy
		'
		Me.mnuEditCopy.Name = "mnuEditCopy"
		Me.mnuEditCopy.Size = New System.Drawing.Size(102, 22)
		Me.mnuEditCopy.Text = "Copy"
		'
		'SSTabMain
		'
		Me.SSTabMain.Controls.Add(Me.SSTabMain_TabPage0)
		Me.SSTabMain.Controls.Add(Me.SSTabMain_TabPage1)
		Me.SSTabMain.Controls.Add(Me.SSTabMain_TabPage2)
		Me.SSTabMain.Controls.Add(Me.SSTabMain_TabPage3)
		Me.SSTabMain.Controls.Add(Me.SSTabMain_TabPage4)
		Me.SSTabMain.ItemSize = New System.Drawing.Size(42, 24)
		Me.SSTabMain.Location = New System.Drawing.Point(6, 30)
		Me.SSTabMain.Name = "SSTabMain"
		Me.SSTabMain.SelectedIndex = 1
		Me.SSTabMain.Size = New System.Drawing.Size(789, 521)
		Me.SSTabMain.TabIndex = 0
		'
		'SSTabMain_TabPage0
		'
		Me.SSTabMain_TabPage0.Controls.Add(Me._frageneral_0)
		Me.SSTabMain_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTabMain_TabPage0.Location = New System.Drawing.Point(4, 28)
		Me.SSTabMain_TabPage0.Name = "SSTabMain_TabPage0"
		Me.SSTabMain_TabPage0.Size = New System.Drawing.Size(781, 489)
		Me.SSTabMain_TabPage0.TabIndex = 0
		Me.SSTabMain_TabPage0.Text = "Loading data "
		'
		'_frageneral_0
		'
		Me._frageneral_0.BackColor = System.Drawing.SystemColors.ButtonFace
		Me._frageneral_0.Controls.Add(Me.cmdProceed)
		Me._frageneral_0.Controls.Add(Me._frageneral_1)
		Me._frageneral_0.Controls.Add(Me.fraUserSDOF)
		Me._frageneral_0.Controls.Add(Me.Frame1)
		Me._frageneral_0.Controls.Add(Me.lblErrorProceed)
		Me._frageneral_0.Controls.Add(Me.lblInfo)
		Me._frageneral_0.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me._frageneral_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frageneral_0.Location = New System.Drawing.Point(3, 3)
		Me._frageneral_0.Name = "_frageneral_0"
		Me._frageneral_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frageneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frageneral_0.Size = New System.Drawing.Size(775, 483)
		Me._frageneral_0.TabIndex = 108
		Me._frageneral_0.TabStop = False
		'
		'cmdProceed
		'
		Me.cmdProceed.BackColor = System.Drawing.SystemColors.Control
		Me.cmdProceed.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdProceed.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdProceed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdProceed.Location = New System.Drawing.Point(627, 261)
		Me.cmdProceed.Name = "cmdProceed"
		Me.cmdProceed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdProceed.Size = New System.Drawing.Size(99, 28)
		Me.cmdProceed.TabIndex = 159
		Me.cmdProceed.Text = "Proceed"
		Me.cmdProceed.UseVisualStyleBackColor = False
		'
		'_frageneral_1
		'
		Me._frageneral_1.BackColor = System.Drawing.SystemColors.Control
		Me._frageneral_1.Controls.Add(Me.optLoad_10)
		Me._frageneral_1.Controls.Add(Me.optLoad_9)
		Me._frageneral_1.Controls.Add(Me.optLoad_8)
		Me._frageneral_1.Controls.Add(Me.optLoad_0)
		Me._frageneral_1.Controls.Add(Me.optLoad_1)
		Me._frageneral_1.Controls.Add(Me.optLoad_2)
		Me._frageneral_1.Controls.Add(Me.optLoad_5)
		Me._frageneral_1.Controls.Add(Me.optLoad_4)
		Me._frageneral_1.Controls.Add(Me.optLoad_3)
		Me._frageneral_1.Controls.Add(Me.optLoad_7)
		Me._frageneral_1.Controls.Add(Me.optLoad_6)
		Me._frageneral_1.Controls.Add(Me.optLoad_11)
		Me._frageneral_1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me._frageneral_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frageneral_1.Location = New System.Drawing.Point(438, 9)
		Me._frageneral_1.Name = "_frageneral_1"
		Me._frageneral_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frageneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frageneral_1.Size = New System.Drawing.Size(286, 241)
		Me._frageneral_1.TabIndex = 141
		Me._frageneral_1.TabStop = False
		Me._frageneral_1.Text = "Loading pattern and supports "
		'
		'optLoad_10
		'
		Me.optLoad_10.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_10.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_10.Image = CType(resources.GetObject("optLoad_10.Image"), System.Drawing.Image)
		Me.optLoad_10.Location = New System.Drawing.Point(192, 183)
		Me.optLoad_10.Name = "optLoad_10"
		Me.optLoad_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_10.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_10.TabIndex = 291
		Me.optLoad_10.TabStop = True
		Me.optLoad_10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_10.UseVisualStyleBackColor = False
		'
		'optLoad_9
		'
		Me.optLoad_9.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_9.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_9.Image = CType(resources.GetObject("optLoad_9.Image"), System.Drawing.Image)
		Me.optLoad_9.Location = New System.Drawing.Point(102, 183)
		Me.optLoad_9.Name = "optLoad_9"
		Me.optLoad_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_9.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_9.TabIndex = 290
		Me.optLoad_9.TabStop = True
		Me.optLoad_9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_9.UseVisualStyleBackColor = False
		'
		'optLoad_8
		'
		Me.optLoad_8.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_8.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_8.Image = CType(resources.GetObject("optLoad_8.Image"), System.Drawing.Image)
		Me.optLoad_8.Location = New System.Drawing.Point(192, 129)
		Me.optLoad_8.Name = "optLoad_8"
		Me.optLoad_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_8.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_8.TabIndex = 289
		Me.optLoad_8.TabStop = True
		Me.optLoad_8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_8.UseVisualStyleBackColor = False
		'
		'optLoad_0
		'
		Me.optLoad_0.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_0.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_0.Image = CType(resources.GetObject("optLoad_0.Image"), System.Drawing.Image)
		Me.optLoad_0.Location = New System.Drawing.Point(12, 18)
		Me.optLoad_0.Name = "optLoad_0"
		Me.optLoad_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_0.Size = New System.Drawing.Size(86, 49)
		Me.optLoad_0.TabIndex = 150
		Me.optLoad_0.TabStop = True
		Me.optLoad_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_0.UseVisualStyleBackColor = False
		'
		'optLoad_1
		'
		Me.optLoad_1.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_1.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_1.Image = CType(resources.GetObject("optLoad_1.Image"), System.Drawing.Image)
		Me.optLoad_1.Location = New System.Drawing.Point(12, 75)
		Me.optLoad_1.Name = "optLoad_1"
		Me.optLoad_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_1.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_1.TabIndex = 149
		Me.optLoad_1.TabStop = True
		Me.optLoad_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_1.UseVisualStyleBackColor = False
		'
		'optLoad_2
		'
		Me.optLoad_2.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_2.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_2.Image = CType(resources.GetObject("optLoad_2.Image"), System.Drawing.Image)
		Me.optLoad_2.Location = New System.Drawing.Point(12, 129)
		Me.optLoad_2.Name = "optLoad_2"
		Me.optLoad_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_2.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_2.TabIndex = 148
		Me.optLoad_2.TabStop = True
		Me.optLoad_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_2.UseVisualStyleBackColor = False
		'
		'optLoad_5
		'
		Me.optLoad_5.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_5.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_5.Image = CType(resources.GetObject("optLoad_5.Image"), System.Drawing.Image)
		Me.optLoad_5.Location = New System.Drawing.Point(102, 129)
		Me.optLoad_5.Name = "optLoad_5"
		Me.optLoad_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_5.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_5.TabIndex = 147
		Me.optLoad_5.TabStop = True
		Me.optLoad_5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_5.UseVisualStyleBackColor = False
		'
		'optLoad_4
		'
		Me.optLoad_4.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_4.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_4.Image = CType(resources.GetObject("optLoad_4.Image"), System.Drawing.Image)
		Me.optLoad_4.Location = New System.Drawing.Point(102, 75)
		Me.optLoad_4.Name = "optLoad_4"
		Me.optLoad_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_4.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_4.TabIndex = 146
		Me.optLoad_4.TabStop = True
		Me.optLoad_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_4.UseVisualStyleBackColor = False
		'
		'optLoad_3
		'
		Me.optLoad_3.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_3.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_3.Image = CType(resources.GetObject("optLoad_3.Image"), System.Drawing.Image)
		Me.optLoad_3.Location = New System.Drawing.Point(102, 18)
		Me.optLoad_3.Name = "optLoad_3"
		Me.optLoad_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_3.Size = New System.Drawing.Size(86, 49)
		Me.optLoad_3.TabIndex = 145
		Me.optLoad_3.TabStop = True
		Me.optLoad_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_3.UseVisualStyleBackColor = False
		'
		'optLoad_7
		'
		Me.optLoad_7.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_7.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_7.Image = CType(resources.GetObject("optLoad_7.Image"), System.Drawing.Image)
		Me.optLoad_7.Location = New System.Drawing.Point(192, 75)
		Me.optLoad_7.Name = "optLoad_7"
		Me.optLoad_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_7.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_7.TabIndex = 144
		Me.optLoad_7.TabStop = True
		Me.optLoad_7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_7.UseVisualStyleBackColor = False
		'
		'optLoad_6
		'
		Me.optLoad_6.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_6.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_6.Image = CType(resources.GetObject("optLoad_6.Image"), System.Drawing.Image)
		Me.optLoad_6.Location = New System.Drawing.Point(192, 18)
		Me.optLoad_6.Name = "optLoad_6"
		Me.optLoad_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_6.Size = New System.Drawing.Size(86, 49)
		Me.optLoad_6.TabIndex = 143
		Me.optLoad_6.TabStop = True
		Me.optLoad_6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_6.UseVisualStyleBackColor = False
		'
		'optLoad_11
		'
		Me.optLoad_11.Appearance = System.Windows.Forms.Appearance.Button
		Me.optLoad_11.BackColor = System.Drawing.SystemColors.Control
		Me.optLoad_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoad_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoad_11.Image = CType(resources.GetObject("optLoad_11.Image"), System.Drawing.Image)
		Me.optLoad_11.Location = New System.Drawing.Point(12, 183)
		Me.optLoad_11.Name = "optLoad_11"
		Me.optLoad_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoad_11.Size = New System.Drawing.Size(86, 46)
		Me.optLoad_11.TabIndex = 142
		Me.optLoad_11.TabStop = True
		Me.optLoad_11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.optLoad_11.UseVisualStyleBackColor = False
		'
		'fraUserSDOF
		'
		Me.fraUserSDOF.BackColor = System.Drawing.SystemColors.Control
		Me.fraUserSDOF.Controls.Add(Me.cmdUserSDOF)
		Me.fraUserSDOF.Controls.Add(Me.lblSDOFperiod)
		Me.InitializeComponentPart2()
		Me.InitializeComponentPart3()
		Me.InitializeComponentPart4()
		Me.InitializeComponentPart5()
		Me.InitializeComponentPart6()
	End Sub
#End Region
End Class
