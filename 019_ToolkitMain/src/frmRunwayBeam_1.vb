' Declares the fields of this Windows Forms partial class: its dialogs, menu items and button, a
' recent-files list raised through events, and the Single-precision working values and tables that
' the form's calculation code shares between methods.
Option Strict Off
Option Explicit On

Imports SecureOnCloudClient.SecureOnCloud
Imports UserData_NET.UserDataObject
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmRunwayBeam_1
	Inherits System.Windows.Forms.Form

	Private components As System.ComponentModel.IContainer

	Public ToolTip1 As ToolTip
	Public dlgOpen As OpenFileDialog
	Public dlgSave As SaveFileDialog
	Friend WithEvents Label1 As Label
	Friend WithEvents PrintDialog1 As PrintDialog
	Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
	Friend WithEvents mnuPrint As ToolStripMenuItem
	Friend WithEvents mnuPrintPreview As ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
	Friend WithEvents RecentFilesToolStripMenuItem As ToolStripMenuItem
	Friend WithEvents cmdViewCalcs As Button

	Dim mS As cSectionProperties
	Dim mUserSectionCancelled As Boolean
	
	Dim grade As Short
	''' <summary>
	''' The As clause applies to every name in the list, so both kl and Le are Single.
	''' </summary>
	Dim kl, Le As Single
	Dim lambda As Single
	Dim SWL As Single
	Dim trolley As Single
	Dim centres As Single
	Dim set_in As String
	Dim delta As Single
	Dim end_stop As Boolean
	Dim f2_allow As Single
	Dim Pbc As Single
	Dim Fv_allow As Single
	''' <summary>
	''' These arrays are declared without bounds, so they stay Nothing until they are sized with
	''' ReDim or assigned.
	''' </summary>
	Dim Pbc_43(,) As Single
	Dim Pbc_50(,) As Single
	Dim fby, fbx, fvy As Single
	Dim shearR1, sheary, shearR2 As Single
	Dim c_array(,) As Single
	Dim c_constant As Single
	Dim k1_con, k2_con As Single
	Dim f2_rem As Single
	Dim F1 As Single
	Dim f2_close As Single
	Dim span As Single
	Dim backspan As Single
	Dim simple As Boolean
	Dim cantilever As Boolean
	Dim mBeamWeightkg As Single
	Dim r1 As Single
	Dim r2 As Single
	Dim electric, manual As Boolean
	Dim DAF As Single
	Dim comb_pass As Boolean
	Dim L_ry_error As Boolean
	
	'Dimension general variables
	
	Private mTitle As String
	Private mAppName As String
	Private mAppVersionDate As String
	Private mAppVersion As String
	Private mAppAboutMessage As String
	Private mAppHelpFile As String
	Private mRegisteredUser As String
	Private mCalcData As String
	
	''' <summary>
	''' Declared as Integer, they widen to Single when combined with the Single fields.
	''' </summary>
	Const E As Integer = 205000
	Const G As Integer = 80000
	''' <summary>
	''' As a Single, pi keeps only about seven significant digits of this literal.
	''' </summary>
	Private Const pi As Single = 3.14159265
	Private IsInitializing As Boolean
	''' <summary>
	''' WithEvents lets Handles clauses bind to whichever cMruList instance is assigned here.
	''' </summary>
	Friend WithEvents m_MruList As cMruList
End Class
