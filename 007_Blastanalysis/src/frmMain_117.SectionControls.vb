' Declares, as part of frmMain_117, the Windows Forms controls for entering and showing section
' data: a section combo box and list, yield strength, cover plate and strain options on the
' SSTabSection tab control, and banks of result labels. Every field is Public and WithEvents, so
' any Handles clause in the class binds to whichever control object the field holds, and other
' code can read these inputs directly. Several inputs appear in pairs with matching names and
' suffixes _0 and _1, such as txtFy_0 and txtFy_1. Option Strict Off permits late binding and
' implicit narrowing conversions throughout this class.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Partial Public Class frmMain_117
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Because the field is WithEvents, a handler declared with Handles optGravityEffect_0 receives
	''' its events, and assigning a different RadioButton to the field moves that subscription to
	''' the new object.
	''' </summary>
	Public WithEvents optGravityEffect_0 As System.Windows.Forms.RadioButton
	Public WithEvents _frageneral_4 As System.Windows.Forms.GroupBox
	Public WithEvents cmdHelp_Fy As System.Windows.Forms.Button
	Public WithEvents cboSection As System.Windows.Forms.ComboBox
	Public WithEvents lstSections As System.Windows.Forms.ListBox
	Public WithEvents cmdApplySectionData_0 As System.Windows.Forms.Button
	Public WithEvents chkAddCoverPlate_0 As System.Windows.Forms.CheckBox
	''' <summary>
	''' TextBox.Text is a String, and under Option Strict Off it can be assigned straight to a
	''' numeric variable; that implicit conversion throws InvalidCastException when the text is not
	''' numeric, for example an empty box.
	''' </summary>
	Public WithEvents txtFy_0 As System.Windows.Forms.TextBox
	Public WithEvents chkStrainEffects_0 As System.Windows.Forms.CheckBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _lblgeneral_2 As System.Windows.Forms.Label
	Public WithEvents _frageneral_7 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTabSection_TabPage0 As System.Windows.Forms.TabPage
	''' <summary>
	''' The five section text boxes share indices 0 to 4 with the five _lblSect labels declared
	''' below.
	''' </summary>
	Public WithEvents txtSection_4 As System.Windows.Forms.TextBox
	Public WithEvents txtSection_3 As System.Windows.Forms.TextBox
	Public WithEvents txtSection_2 As System.Windows.Forms.TextBox
	Public WithEvents txtSection_1 As System.Windows.Forms.TextBox
	Public WithEvents txtSection_0 As System.Windows.Forms.TextBox
	Public WithEvents cmdApplySectionData_1 As System.Windows.Forms.Button
	Public WithEvents chkAddCoverPlate_1 As System.Windows.Forms.CheckBox
	Public WithEvents txtFy_1 As System.Windows.Forms.TextBox
	Public WithEvents chkStrainEffects_1 As System.Windows.Forms.CheckBox
	Public WithEvents _lblSect_4 As System.Windows.Forms.Label
	Public WithEvents _lblSect_3 As System.Windows.Forms.Label
	Public WithEvents _lblSect_2 As System.Windows.Forms.Label
	Public WithEvents _lblSect_1 As System.Windows.Forms.Label
	Public WithEvents _lblSect_0 As System.Windows.Forms.Label
	Public WithEvents _lblgeneral_3 As System.Windows.Forms.Label
	Public WithEvents _frageneral_6 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTabSection_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents txtcoverPlate_0 As System.Windows.Forms.TextBox
	Public WithEvents txtcoverPlate_1 As System.Windows.Forms.TextBox
	Public WithEvents lblgeneral_0 As System.Windows.Forms.Label
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents _lblgeneral_1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents _frageneral_8 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTabSection_TabPage2 As System.Windows.Forms.TabPage
	''' <summary>
	''' Three pages are declared for this TabControl, _SSTabSection_TabPage0 to
	''' _SSTabSection_TabPage2; a page's position in TabPages is fixed by the order it is added, not
	''' by these names.
	''' </summary>
	Public WithEvents SSTabSection As System.Windows.Forms.TabControl
	Public WithEvents lblErrorStructure As System.Windows.Forms.Label
	Public WithEvents _frageneral_9 As System.Windows.Forms.GroupBox
	Public WithEvents SSTabMain_TabPage1 As System.Windows.Forms.TabPage
	''' <summary>
	''' There are six section result labels, indices 0 to 5, numbered apart from the thirteen
	''' general result labels, lblResultsGen_0 to lblResultsGen_12.
	''' </summary>
	Public WithEvents lblResultsSection_0 As System.Windows.Forms.Label
	Public WithEvents lblResultsSection_1 As System.Windows.Forms.Label
	Public WithEvents lblResultsSection_2 As System.Windows.Forms.Label
	Public WithEvents lblResultsSection_3 As System.Windows.Forms.Label
	Public WithEvents lblResultsSection_4 As System.Windows.Forms.Label
	Public WithEvents lblResultsSection_5 As System.Windows.Forms.Label
	Public WithEvents fraSectionData As System.Windows.Forms.GroupBox
	Public WithEvents lblResultsGen_0 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_1 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_2 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_3 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_4 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_5 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_6 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_7 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_8 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_9 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_10 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_11 As System.Windows.Forms.Label
	Public WithEvents lblResultsGen_12 As System.Windows.Forms.Label
#End Region 
End Class
