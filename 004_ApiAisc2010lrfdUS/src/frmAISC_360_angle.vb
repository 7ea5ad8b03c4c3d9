' Declares the designer-built controls of a Windows Forms window and the private state it keeps
' for checking single-angle sections: section, grade and yield data, axial and moment values, E5
' and F10 flexure settings, unit conversion factors and section table arrays. The constructor sets
' IsInitializing to True just before InitializeComponent and to False right after it returns.
' Dispose releases the designer's component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAISC_360_angle
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' The flag is True only while InitializeComponent runs, so code reading it can tell
        ' control setup apart from later changes.
        IsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component container
        ' throws.
        Try
            ' components stays Nothing when the designer created no container-owned components, so
            ' the check avoids a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lstSections As System.Windows.Forms.ListBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents picConnexion_hidden As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblShowFy As System.Windows.Forms.Label
    Friend WithEvents cboSection As System.Windows.Forms.ComboBox
    Friend WithEvents chkUseGeometricAxes As System.Windows.Forms.CheckBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem

#End Region

    'To indicate if initilization process is underway
    Private IsInitializing As Boolean
    ''' <summary>
    ''' These object fields are Nothing until assigned.
    ''' </summary>
    Private mS As cSectionAngle
    Private mA As cAISC_360_angle
    Private mFy As Double
    Private mGrade As String
    ''' <summary>
    ''' Starts False until set otherwise.
    ''' </summary>
    Private mIsUserFy As Boolean = False

    'Flexure E5
    Private mE5_case As String = "c"
    Private mE5_shortleg As Boolean
    Private mE5_L1 As Double
    Private mE5_L2 As Double

    'Flexure F10
    Private mF10_LTBcase As Short
    ''' <summary>
    ''' These constants give names to the values 0, 1 and 2 for mF10_LTBcase. An unassigned Short is
    ''' 0, so the field starts equal to conLTB_continuous.
    ''' </summary>
    Const conLTB_continuous As Short = 0
    Const conLTB_maxM As Short = 1
    Const conLTB_none As Short = 2
    Private mF10_Cb As Double
    Private mF10_L As Double

    'Regular variables
    Private mDesignMethod As String = "LRFD"
    Private mTitle As String = "Single angles - AISC 360-10 ASD"
    Private mPax As Double
    Private mMxx, mMyy As Double
    Private mFvv_X, mFvv_Y As Double
    Private mMuu, mMvv As Double
    Private mUseGeometricAxesF10 As Boolean = False

    Private mUnits As String

    ''' <summary>
    ''' These factors are Single while the values they scale are Double, and each is 0 until
    ''' assigned.
    ''' </summary>
    Private mcvL As Single 'conversion factor for length dimensions in section properties
    Private mcvA As Single 'conversion factor for Area and Moment of Inertia
    Private mcvP As Single 'conversion factor for Force
    Private mcvF As Single 'conversion factor for Stress
    Private mcvM As Single 'conversion factor for Moment


    ''' <summary>
    ''' These arrays are Nothing until allocated, so reading them earlier fails.
    ''' </summary>
    Private mIR() As Single
    Private mProp(,) As Double
    Private mSectID() As String
    Private mSectionID As String
    Private mIsUserSection As Boolean
    Private mSectionData As String

    Private mAppVersionDate As String

    Private mLoadingTheForm As Boolean

    Private mSectionsFileName As String
    Private mRegisteredUser As String

End Class
