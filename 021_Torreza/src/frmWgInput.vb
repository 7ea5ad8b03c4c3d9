Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

'UPGRADE_NOTE: Object frmWgInput may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmWgInput
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Setting MdiParent only works if the parent form is an MDI container; otherwise WinForms
        ' throws an ArgumentException. InitializeComponent has to run first, so the designer
        ' settings are already in place when the form joins the parent.
        Me.MdiParent = frmMDIParentGrid
        ' Constructing this form also shows the parent window, even if the caller never shows this
        ' form.
        frmMDIParentGrid.Show()

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The component container is only disposed on an explicit Dispose, not during
        ' finalization. The base Dispose is called in both cases.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

#End Region

    Dim mHaveCurrentData As Boolean
    Dim mUseCurrentData As Boolean
    ''' <summary>
    ''' This array is Nothing until it is sized, so check it before reading its bounds.
    ''' </summary>
    Dim mCurrentProfileArray(,) As Double
    ''' <summary>
    ''' No collection is created here, so this stays Nothing until one is assigned. A VB Collection
    ''' is indexed from 1.
    ''' </summary>
    Dim mcolCurrentDataSets As Collection
    Dim mTused As Double
    Dim mCurrentBlockageFactor As Double

    Private mWaveKinematicsFactor As Double

    ''' <summary>
    ''' The field initializer runs when the form is constructed, so each form instance has its own
    ''' cWaveData.
    ''' </summary>
    Dim mWave As New cWaveData 'Wave theory related functions & data

#Region "Wave Elevation Definitions"


    Dim u_offset As Double  'Wave Elevation
    Dim u_step As Double
    Dim v_step As Double
    Dim v_offset As Double
    Dim x_points As Integer
    Dim y_points As Integer

#End Region

#Region "Wave kinematics grid and elevation definitions"

    'Define wavegen grid here

    Dim wg_uloc(,) As Double
    ''' <summary>
    ''' These grid arrays, like wg_uloc above, are Nothing until they are sized with ReDim. Reading
    ''' an element before that throws a NullReferenceException.
    ''' </summary>
    Dim wg_vloc(,) As Double
    Dim wg_u(,) As Double
    Dim wg_v(,) As Double
    Dim wg_udot(,) As Double
    Dim wg_vdot(,) As Double
    Dim wg_pressure(,) As Double

    'Define XY grid with zvalues to be used for kinematics here.

    Dim mXYarray(,) As Double

    'Stick kinematics grid bits here

    Dim wgs_uloc() As Double
    ''' <summary>
    ''' These arrays are also unallocated until they are sized.
    ''' </summary>
    Dim wgs_vloc() As Double
    Dim wgs_u() As Double
    Dim wgs_v() As Double
    Dim wgs_udot() As Double
    Dim wgs_vdot() As Double
    Dim wgs_slope() As Double
    Dim wgs_normal() As Double

#End Region

    Private mCalcDetails As String
    ''' <summary>
    ''' These are typed As Object, so every call on them is late-bound and is only checked at run
    ''' time. Option Strict Off at the top of the file is what allows this.
    ''' </summary>
    Private mobjWord As Object
    Private mobjDoc As Object
    Private mFooter2 As String
    Private mFooter1 As String
    Private mFooter3 As String
    Private mIsPrintPreview As Boolean
    ''' <summary>
    ''' Short limits page numbers and counts to 32767. Both start at 0 until they are set.
    ''' </summary>
    Private mPageNumber As Short
    Private mPageCount As Short
End Class
