Partial Friend Class frmWgInput
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents cmdCurrentClear As System.Windows.Forms.Button
    Friend WithEvents lblErrorCurrentvvvvv As System.Windows.Forms.Label
    Friend WithEvents cmdCurrentApply As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdCurrentNewLevel As System.Windows.Forms.Button
    Friend WithEvents cmdPlotCurrent As System.Windows.Forms.Button
    Friend WithEvents picPlotCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents grdCurrent As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents barProgress As System.Windows.Forms.ProgressBar
    Public WithEvents fraCurrent As System.Windows.Forms.GroupBox
    Public WithEvents optCurrentNotApply As System.Windows.Forms.RadioButton
    Public WithEvents optCurrentApply As System.Windows.Forms.RadioButton
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtBlockageFactor As System.Windows.Forms.TextBox
    Public WithEvents imgWave_def As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdWGCurrentClear As System.Windows.Forms.Button
    Friend WithEvents cmdWGCurrentApply As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdWGCurrentNewLevel As System.Windows.Forms.Button
    Friend WithEvents cmdWGPlotCurrent As System.Windows.Forms.Button
    Friend WithEvents picWGplotCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents grdWGCurrent As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents txtWaveKinematicFactor As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents fraWaveTheory As System.Windows.Forms.GroupBox
    Public WithEvents picWaveLimits As System.Windows.Forms.PictureBox
    Public WithEvents lblTheory_2 As System.Windows.Forms.Label
    Public WithEvents lblTheory_1 As System.Windows.Forms.Label
    Public WithEvents lblTheory_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_gen_w_10 As System.Windows.Forms.Label
    Public WithEvents _lbl_gen_w_9 As System.Windows.Forms.Label
    Public WithEvents _lbl_gen_w_8 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtWaveHeight As System.Windows.Forms.TextBox
    Public WithEvents txtWavePeriod As System.Windows.Forms.TextBox
    Public WithEvents txtStillWaterDepth As System.Windows.Forms.TextBox
    Public WithEvents txtGridSpacingU As System.Windows.Forms.TextBox
    Public WithEvents txtGridSpacingV As System.Windows.Forms.TextBox
    Public WithEvents txtGridOrigin_U As System.Windows.Forms.TextBox
    Public WithEvents txtGridOrigin_V As System.Windows.Forms.TextBox
    Public WithEvents txtGridPointsU As System.Windows.Forms.TextBox
    Public WithEvents txtGridPointsV As System.Windows.Forms.TextBox
#End Region 
End Class
