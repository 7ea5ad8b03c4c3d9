' Holds the state of a torsion-design Windows Forms dialog: the designer-managed controls and a
' block of private fields. The controls include a two-tab layout, a results grid, analysis and
' help buttons, a tooltip, file dialogs and a context menu. The fields are module-level so that
' any code in the class shares one copy of the section, material, load, factor, licence and result
' values. Option Explicit forces every variable to be declared before use.
Option Explicit On

Imports AISC_360.DirectAnalysis
Imports SODA2021

Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Windows Forms designer uses this container to track non-visual components so they can be
    ''' disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and assigning a new control to the
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnRun2Danalysis As Button
    Friend WithEvents btnAnalyse2D As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    ''' <summary>
    ''' The grid's visible column order comes from the order the columns are added to it, not from
    ''' the order of these field declarations.
    ''' </summary>
    Friend WithEvents dgvTop10 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents Label5 As Label
    Friend WithEvents btnHelp2D As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents lblAlphaL As Label
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn

#Region "Module Level Form Variables"
    '---------------------------------------------
    'General Form Level Variables here
    '---------------------------------------------
    Private IsInitialising As Boolean
    Private mS As cSectionProperties
    Private mCC As cAISC2022
    Private mSectPropsData As cSectionPropertiesData
    Private mCrun As Object 'cCompRun Future use to get components placed on results form
    Private mTitle As String
    Private mSectionDataFile As String
    Private mUserSectionCancelled As Boolean
    Private mLoadingForm As Boolean
    '---------------------------------------------
    ' this list from original code
    '---------------------------------------------
    Private mFy As Single
    Private mGrade As String
    Private mIsUserFy As Boolean
    Private mCb As Single
    Private mCmx As Single
    Private mCmy As Single
    Private mLb As Single
    Private mLcolx As Single
    Private mLcoly As Single
    Private mLcolz As Single
    Private mG5_Lv As Single
    Private mMuy As Double
    Private mPu As Double
    Private mMux As Double
    Private mVuy As Double

    Private mIsRolled As Boolean
    Private mIsWelded As Boolean
    Private mDesignMethod As String ' "ASD" or "LRFD"
    Private mSteelThicknessCode As String
    Private mLoadUnits As String 'Metric or Imperial
    '---------------------------------------------
    Private mcvL As Single
    Private mcvA As Single
    Private mcvP As Single
    Private mcvF As Single
    Private mcvM As Single


    ''' <summary>
    ''' These flags are paired with the Single phi and omega factors declared below.
    ''' </summary>
    Private mPhiNonstandard As Boolean
    Private mOmegaNonstandard As Boolean
    Private mPhi_t As Single
    Private mPhi_c As Single
    Private mPhi_b As Single
    Private mPhi_v As Single
    Private mOmega_t As Single
    Private mOmega_c As Single
    Private mOmega_b As Single
    Private mOmega_v As Single
    '---------------------------------------------
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mRegisteredUser As String
    Private mDaysRemaining As Integer
    Private mAppHomeDirectory As String
    Private mDLLdetails As String
    Private mSelectedShape As String
    Private mReverseOrder As Boolean
    ''' <summary>
    ''' Stays Nothing until a client instance is assigned, so any member access before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private mClient As SecureOnCloudClient.SOCClient
    Private mLicenceDataFileName As String
    Private mAtorsionConst As Double
    Private mSpanTorsion As Double
    Private mLoadCase As Integer
    Private mLoadCaseDesc As String
    Private mTorque As Double
    Private mZtorque As Double
    ''' <summary>
    ''' A VB Collection is 1-based and stays Nothing until created with New.
    ''' </summary>
    Private mcolCheckPoints As Collection
    Private mcolIRTopTen As Collection
    ''' <summary>
    ''' This two-dimensional array is unallocated (Nothing) until it is sized with ReDim, so reading
    ''' its bounds before then throws.
    ''' </summary>
    Private mAnalysisArray(,) As Double
    Private mE_Young As Double
    Private mG_shear As Double
    Private mCalcDetails As String
    Private mUseCheckPointsTable As Boolean

    ''' <summary>
    ''' Bitmap is IDisposable, so replacing one of these images without disposing the old one leaves
    ''' its GDI+ resources to finalisation.
    ''' </summary>
    Private mImageLoading As System.Drawing.Bitmap
    Private mImageSF As System.Drawing.Bitmap
    Private mImageBM As System.Drawing.Bitmap
    '===== Greek Variables=================
    Private mchrOmega As String
    Private mchrPhi As String
    Private mchrtau As String
    Private mchrSigma As String
    Private mchrTheta As String
    Private mchrAlpha As String

#End Region

End Class
End Namespace
