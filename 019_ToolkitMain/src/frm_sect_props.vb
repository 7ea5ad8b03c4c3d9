Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_sect_props
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' The flag is True only while InitializeComponent runs, so any code reading it can tell
		' designer-set property values from later user edits. It must be reset after the call, or
		' the form would stay in that state.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Reset only after InitializeComponent returns normally. If that call throws, the
		' constructor fails and the form is never used.
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False when called from the finalizer. Other managed objects may already be
		' gone then, so the component container is only released on an explicit Dispose.
		If Disposing Then
			' The container can be Nothing when the designer created no components that need it.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Always called, on both the explicit and finalizer paths, so the base form releases its
		' own window and resources.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public CMDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CMDialog1Save As System.Windows.Forms.SaveFileDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents mnuHelpProgram As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents rtxtResults As System.Windows.Forms.RichTextBox
	Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents btnCopyRTB As System.Windows.Forms.Button
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region

#Region "Variables"
    ''' <summary>
    ''' Declared here but set by the constructor around InitializeComponent.
    ''' </summary>
    Private IsInitializing As Boolean

    ''' <summary>
    ''' Separate from IsInitializing. It is not touched by the constructor or the designer code.
    ''' </summary>
    Private mLoadingForm As Boolean     ' to handle loading form 
    ''' <summary>
    ''' Starts True, so printing goes to preview until this is set to False.
    ''' </summary>
    Private mIsPrintPreview As Boolean = True   ' default preview

    ''' <summary>
    ''' Short holds -32768 to 32767, which is ample for a list of section types.
    ''' </summary>
    Private mSectIdx As Short               ' current section index

    ' raw data variables 
    Dim D As Single                     ' total depth of the section
    ''' <summary>
    ''' The flange and web values are kept in Single precision, about 7 significant digits. Results
    ''' derived from them carry the same limit.
    ''' </summary>
    Dim tw As Single                    ' web thickness for all Iweb sections
    ''' <summary>
    ''' Bottom and top flanges are held separately, so an I-section with unequal flanges can be
    ''' described.
    ''' </summary>
    Dim Bf1 As Single                   ' bottom flange width for all Iweb sections
    Dim Tf1 As Single                   ' bottom flage thickness for all Iweb sections
    Dim Bf2 As Single                   ' top flange width for all Iweb sections
    Dim Tf2 As Single                   ' top flange thickness for all Iweb sections

    ''' <summary>
    ''' Results are read from this object rather than from the label controls.
    ''' </summary>
    Private mS As cSectionProperties    ' the section object (to get results)

    ''' <summary>
    ''' Holds the drawing of the section between uses. It is not part of components, so the Dispose
    ''' above does not reach it.
    ''' </summary>
    Private mSectionBMP As Bitmap       ' image of section

#End Region

    ' =======================================================
    ' ToolkitMain: About 
    ' ------------------
    ' variables to hold data for About Dialog Box
    ' the identifiers held in this file are same as in ini file
    ' -------------------------------------------------------

    Private mAppName As String                  ' name of application
    Private mAppVersion As String               ' version of application
    Private mAppVersionDate As String           ' version date of application
    Private mAppAboutMessage As String          ' about box message 

    Private mHelpFile As String                 ' help file name
    Private mRegisteredUser As String           ' set registered, or not registered 

    ' =======================================================

End Class
