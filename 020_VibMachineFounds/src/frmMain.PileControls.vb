' Declares the labels, buttons, text boxes, radio buttons, picture box, panel, group box, rich
' text box, tab pages and tab control of this part of frmMain as public WithEvents fields, so that
' handlers with Handles clauses anywhere in the partial class can attach to them.
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Since every field here is WithEvents, assigning another control instance to one moves its
    ''' Handles-bound handlers from the old instance to the new one, and setting it to Nothing
    ''' leaves those handlers attached to no control.
    ''' </summary>
    Public WithEvents _lblPiles_8 As System.Windows.Forms.Label
    Public WithEvents lblPileGenError As System.Windows.Forms.Label
    Public WithEvents _lblPiles_17 As System.Windows.Forms.Label
    Public WithEvents cmdPiles_1 As System.Windows.Forms.Button
    Public WithEvents cmdPiles_0 As System.Windows.Forms.Button
    Public WithEvents txtPiles_4 As System.Windows.Forms.TextBox
    Public WithEvents txtPiles_3 As System.Windows.Forms.TextBox
    Public WithEvents txtPiles_2 As System.Windows.Forms.TextBox
    Public WithEvents txtPiles_1 As System.Windows.Forms.TextBox
    Public WithEvents txtPiles_0 As System.Windows.Forms.TextBox
    Public WithEvents txtPileData_0 As System.Windows.Forms.TextBox
    Public WithEvents picPlotPiles As System.Windows.Forms.PictureBox
    Public WithEvents cmdGeneratePiles As System.Windows.Forms.Button
    Public WithEvents cmdPilesPlot As System.Windows.Forms.Button
    Public WithEvents cmdPilesGetProperties As System.Windows.Forms.Button
    Public WithEvents optPileShape_1 As System.Windows.Forms.RadioButton
    Public WithEvents optPileShape_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.Panel
    Public WithEvents cmdRunPiles As System.Windows.Forms.Button
    Public WithEvents txtPileSoilProps_4 As System.Windows.Forms.TextBox
    Public WithEvents txtPileSoilProps_3 As System.Windows.Forms.TextBox
    Public WithEvents txtPileSoilProps_2 As System.Windows.Forms.TextBox
    Public WithEvents txtPileSoilProps_1 As System.Windows.Forms.TextBox
    Public WithEvents txtPileSoilProps_0 As System.Windows.Forms.TextBox
    Public WithEvents _lblPiles_16 As System.Windows.Forms.Label
    Public WithEvents _lblPiles_15 As System.Windows.Forms.Label
    Public WithEvents _lblPiles_14 As System.Windows.Forms.Label
    Public WithEvents _lblPiles_13 As System.Windows.Forms.Label
    Public WithEvents _lblPiles_12 As System.Windows.Forms.Label
    Public WithEvents _lblPiles_11 As System.Windows.Forms.Label
    Public WithEvents _lblPiles_10 As System.Windows.Forms.Label
    Public WithEvents _lblPiles_9 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdPilesModelPlot As System.Windows.Forms.Button
    Public WithEvents cmdUnitsHelp_3 As System.Windows.Forms.Button
    Public WithEvents _tabMain_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents cmdPrintResultsDisplay_2 As System.Windows.Forms.Button
    Public WithEvents cmdPrintResultsDisplay_0 As System.Windows.Forms.Button
    ''' <summary>
    ''' Being a RichTextBox rather than a TextBox, this control can hold formatted text.
    ''' </summary>
    Public WithEvents txtResults As System.Windows.Forms.RichTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _tabMain_TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The order of these field declarations does not decide which pages belong to this TabControl
    ''' or the order of its tabs; that comes from the order in which pages are added to its TabPages
    ''' collection.
    ''' </summary>
    Public WithEvents tabMain As System.Windows.Forms.TabControl
End Class
