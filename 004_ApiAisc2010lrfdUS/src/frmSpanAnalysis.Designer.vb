<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabSpanLoads As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents dgvSpan3 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvSpan4 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvSpan5 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSpans As System.Windows.Forms.ComboBox
    Friend WithEvents dgvSpan1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvSpan2 As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSpanLengths As System.Windows.Forms.Label
    Friend WithEvents txtSpanL1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSpanL2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSpanL3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSpanL4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSpanL5 As System.Windows.Forms.TextBox
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents lblspanL1 As System.Windows.Forms.Label
    Friend WithEvents lblSpanL5 As System.Windows.Forms.Label
    Friend WithEvents lblSpanL4 As System.Windows.Forms.Label
    Friend WithEvents lblSpanL3 As System.Windows.Forms.Label
    Friend WithEvents lblSpanL2 As System.Windows.Forms.Label
    Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
    Friend WithEvents cmdShape_All As System.Windows.Forms.Button
    Friend WithEvents cmdShape_CHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_RHS As System.Windows.Forms.Button
    Friend WithEvents cmdShape_C As System.Windows.Forms.Button
    Friend WithEvents cmdShape_I As System.Windows.Forms.Button
    Friend WithEvents cboSections As System.Windows.Forms.ComboBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkSectionAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkSection1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSection2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSection3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSection4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSection5 As System.Windows.Forms.CheckBox
    Friend WithEvents tabSection As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtUserArea As System.Windows.Forms.TextBox
    Friend WithEvents txtUserIbend As System.Windows.Forms.TextBox
    Friend WithEvents lbl2D_Ax As System.Windows.Forms.Label
    Friend WithEvents lbl2D_Ibend As System.Windows.Forms.Label
    Friend WithEvents cmdApplySections As System.Windows.Forms.Button
    Friend WithEvents fraSections As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picLoading As System.Windows.Forms.PictureBox
    Friend WithEvents cmdRunAnalysis As System.Windows.Forms.Button
    Friend WithEvents picPlot_SFD As System.Windows.Forms.PictureBox
    Friend WithEvents picPlot_BMD As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDeleteSpanLoad As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteAllSpanLoads As System.Windows.Forms.Button
    Friend WithEvents lblMaxShear As System.Windows.Forms.Label
    Friend WithEvents lblMaxM1 As System.Windows.Forms.Label
    Friend WithEvents lblMaxM2 As System.Windows.Forms.Label
    Friend WithEvents lblSFD As System.Windows.Forms.Label
    Friend WithEvents lblBMD As System.Windows.Forms.Label
    Friend WithEvents hscCursor As System.Windows.Forms.HScrollBar
    Friend WithEvents picCursor As System.Windows.Forms.PictureBox
    Friend WithEvents lblBeam As System.Windows.Forms.Label
    Friend WithEvents lblMomentValue As System.Windows.Forms.Label
    Friend WithEvents lblShearValue As System.Windows.Forms.Label
    Friend WithEvents lblDeflectionMax As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDefn As System.Windows.Forms.Label
    Friend WithEvents lblDistance As System.Windows.Forms.Label
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblDeflection As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents mnuPrintOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrinter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cmdUseShearValue As System.Windows.Forms.Button
    Friend WithEvents cmdUseMomentValue As System.Windows.Forms.Button
    Friend WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDeflectionDefn As System.Windows.Forms.Label
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecentFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuViewSections As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents optUnitsUS As System.Windows.Forms.RadioButton
    Friend WithEvents optUnitsSI As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents fraUnits As System.Windows.Forms.GroupBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDelta0 As System.Windows.Forms.Label
    Friend WithEvents lblDelta1 As System.Windows.Forms.Label
    Friend WithEvents lblDelta2 As System.Windows.Forms.Label
    Friend WithEvents lblDelta3 As System.Windows.Forms.Label
    Friend WithEvents lblDelta4 As System.Windows.Forms.Label
    Friend WithEvents lblDelta5 As System.Windows.Forms.Label
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDefln5 As System.Windows.Forms.Label
    Friend WithEvents lblDefln4 As System.Windows.Forms.Label
    Friend WithEvents lblDefln3 As System.Windows.Forms.Label
    Friend WithEvents lblDefln2 As System.Windows.Forms.Label
    Friend WithEvents lblDefln1 As System.Windows.Forms.Label
    Friend WithEvents lblDefln0 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
