' Sets up the main form's starting state, releases its resources, and declares the menu items,
' button, list boxes and labels the form uses. The constructor assigns the selection, ordering and
' client fields first. It then builds the controls with InitializeComponent while IsInitializing
' is True, and clears the flag afterwards. Dispose frees the designer's components container
' before handing off to the base form. Option Strict forbids implicit narrowing conversions and
' late binding in this file.
Option Explicit On
Option Strict On

Imports ExtendedRichTextBox_NET

Imports Microsoft
Imports System.Security.Cryptography


Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "   Form methods   "

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat the constructor as non-user code, so stepping
    ''' passes over it by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' These defaults are assigned before InitializeComponent, so anything that runs while the
        ' controls are being created already reads them. The shape selection starts as the string
        ' "ALL".
        mSelectedShape = "ALL"
        mReverseOrder = False
        mClient = Nothing
        ' IsInitializing is True only while InitializeComponent runs. Code that reads it during
        ' control creation sees True, and afterwards it sees False.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True for an explicit Dispose call and False when the finalizer runs. The
        ' components container is released only in the first case, and only if one was created.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base dispose runs on both paths, after the container has been handled.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. The fields
    ''' are Public, so other code in the assembly can reach the controls directly.
    ''' </summary>
    Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFile_5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDent As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBoltPrying As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDeflection As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAngleSection As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAPIpunch As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdMoreData As System.Windows.Forms.Button
    Public WithEvents lstErrors As System.Windows.Forms.ListBox
    Public WithEvents lstWarnings As System.Windows.Forms.ListBox
    Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
    Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
    Public WithEvents fraMessages As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Result labels carry suffixes 1 to 10, while every other numbered family below starts at 0.
    ''' </summary>
    Public WithEvents lbl_res_4 As System.Windows.Forms.Label
    Public WithEvents lbl_res_5 As System.Windows.Forms.Label
    Public WithEvents lbl_res_7 As System.Windows.Forms.Label
    Public WithEvents lbl_res_8 As System.Windows.Forms.Label
    Public WithEvents lbl_res_9 As System.Windows.Forms.Label
    Public WithEvents lbl_res_10 As System.Windows.Forms.Label
    Public WithEvents lbl_res_1 As System.Windows.Forms.Label
    Public WithEvents lbl_res_2 As System.Windows.Forms.Label
    Public WithEvents lbl_res_3 As System.Windows.Forms.Label
    Public WithEvents lbl_res_6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Code-check labels run from 0 to 22, 23 in all, and are declared in blocks of five in
    ''' descending order. The pass/fail and shear labels each run from 0 to 4.
    ''' </summary>
    Public WithEvents lblCodeCheck_4 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_3 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_2 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_1 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_0 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_4 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_3 As System.Windows.Forms.Label
    Public WithEvents lblShear_3 As System.Windows.Forms.Label
    Public WithEvents lblShear_4 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_0 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_1 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_2 As System.Windows.Forms.Label
    Public WithEvents lblShear_0 As System.Windows.Forms.Label
    Public WithEvents lblShear_2 As System.Windows.Forms.Label
    Public WithEvents lblShear_1 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_9 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_8 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_7 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_6 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_5 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_14 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_13 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_12 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_11 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_10 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_19 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_18 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_17 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_16 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_15 As System.Windows.Forms.Label
    ''' <summary>
    ''' The last three code-check labels, 20 to 22, are declared in ascending order, unlike the
    ''' blocks above them.
    ''' </summary>
    Public WithEvents lblCodeCheck_20 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_21 As System.Windows.Forms.Label
    Public WithEvents lblCodeCheck_22 As System.Windows.Forms.Label
#End Region

End Class
