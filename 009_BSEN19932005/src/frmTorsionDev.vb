' A Windows Forms window for a steel member design check, holding its menu, list, grid-column and
' button controls alongside the working state for a run: the section and design-code objects,
' loads, buckling factors, torsion inputs, analysis results and bitmaps. Controls are declared
' WithEvents so methods of this class can handle them with Handles clauses. The constructor runs
' InitializeComponent with IsInitialising set to True and clears the flag once it returns. Dispose
' releases the designer's components container before the base form disposes itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, not the finalizer path, so the
        ' container is released only then, and only if it was ever created.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the flag is, so the form's own handle and child controls are
        ' always released.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike the fields below, the tooltip and the two file dialogs are not WithEvents, so none of
    ''' their events can be handled with Handles clauses.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFactors As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents lstErrors As System.Windows.Forms.ListBox
    Public WithEvents lstWarnings As System.Windows.Forms.ListBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RedGreen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnViewCalcDetails As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblChannelSections As System.Windows.Forms.Label


#Region "Member Variables"
    ' Boolean flag used to avoid (or allow) processing when initialising form.
    Private IsInitialising As Boolean
    Private mS As cSectionProperties
    Private mCC As cEurocode3_2005
    Private mCrun As Object     ' Citizen object for evaluating and presenting results.
    Private mTitle As String
    Private mSectionDataFile As String
    Private mUserSectionCancelled As Boolean
    Private mLoadingForm As Boolean

    ''' <summary>
    ''' Yield strength is a Single while the loads and factors are Double, so arithmetic mixing them
    ''' widens to Double.
    ''' </summary>
    Private mFy As Single
    Private mGrade As String

    Private mIsUserFy As Boolean    ' Indicates whether Fy set by user or not.
 
    ' Buckling variables
    Private mCmLT As Double
    Private mCmy As Double
    Private mCmz As Double
    Private mC1LTB As Double       ' Restraint factor for Lt buckling
    Private mC2LTB As Double       ' Restraint factor for Lt buckling
    Private mkcLTB As Double      ' Shape number for Lt buckling
    Private mkLTB As Double       ' Restrainst factor for Lt buckling
    Private mSteelThicknesscode As String           ' Indicates thickness range for flange.
    Private mRolled As Boolean          ' Indicates whether rolled or welded.
    Private mWelded As Boolean          ' Indicates whether rolled or welded.

    Private mLb As Double
    Private mLcolMajor As Double       ' Column length used in buckling.
    Private mLcolMinor As Double       ' Column length used in buckling.

    ' User input variables
    Private mNed As Double
    Private mMyed As Double
    Private mMzed As Double
    Private mVed As Double
    Private mMbRd As Double
    Private mMcr As Double

    Private mLoadUnits As String

    Private mcvL As Single
    Private mcvA As Single
    Private mcvP As Single
    Private mcvF As Single
    Private mcvM As Single


    ''' <summary>
    ''' Because this is WithEvents, assigning a new list object detaches Handles-clause handlers
    ''' from the old instance and attaches them to the new one.
    ''' </summary>
    Private WithEvents m_MruList As cMruList
    ''' <summary>
    ''' Both flags start False, which is also the Boolean default.
    ''' </summary>
    Private mPhiNonstandard As Boolean = False
    Private mOmegaNonstandard As Boolean = False

    ' Some application specific variables strings retrieved from assembly info
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mRegisteredUser As String
    Private mDaysRemaining As Integer
    Private mAppHomeDirectory As String
    Private mDLLdetails As String

    ''' <summary>
    ''' Field initializers like this run right after MyBase.New and before the constructor body, so
    ''' the "ALL" filter and forward order are already set when InitializeComponent runs.
    ''' </summary>
    Private mSelectedShape As String = "ALL"
    Private mReverseOrder As Boolean = False

    Private mAtorsionConst As Double
    Private mSpanTorsion As Double
    Private mLoadCase As Integer
    Private mLoadCaseDesc As String
    Private mTorque As Double
    Private mZtorque As Double
    ''' <summary>
    ''' These are Visual Basic Collection objects, indexed from 1, and stay Nothing until assigned.
    ''' </summary>
    Private mcolCheckPoints As Collection
    Private mcolIRTopTen As Collection

    ''' <summary>
    ''' A two-dimensional array that is Nothing until sized or assigned, so its bounds must be
    ''' checked before indexing.
    ''' </summary>
    Private mAnalysisArray(,) As Double
    Private mE_Young As Double
    Private mG_shear As Double

    Private mCalcDetails As String

    ''' <summary>
    ''' Defaults to True, unlike most flags here.
    ''' </summary>
    Private mUseCheckPointsTable As Boolean = True


    ''' <summary>
    ''' These bitmaps are not in the components container, so the Dispose override above does not
    ''' release them.
    ''' </summary>
    Private mImageLoading As Bitmap
    Private mImageSF As Bitmap

    Private mImageBM As Bitmap


#End Region

#Region "Characters"

    ''' <summary>
    ''' Each symbol is a one-character instance String rather than a Const; mchrLamBar is the same
    ''' text as mchrLambda followed by mchrBar.
    ''' </summary>
    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "ø"
    Private mchrtau As String = "τ"
    Private mchrSigma As String = "σ"
    Private mchrSigmaU As String = "Σ"
    Private mchrTheta As String = "Ɵ"
    Private mchrAlpha As String = "α"
    Private mchrLambda As String = "λ"
    Private mchrBar As String = "¯"
    Private mchrLamBar As String = "λ¯"

#End Region

#Region "Form Events"

    ''' <summary>
    ''' With Just My Code enabled, the debugger steps over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' The flag is True exactly while InitializeComponent runs, so any event fired by control
        ' properties set during setup can see it.
        IsInitialising = True
        InitializeComponent()
        ' Cleared once setup ends, so events raised after construction see False.
        IsInitialising = False
    End Sub

#End Region

  
End Class
