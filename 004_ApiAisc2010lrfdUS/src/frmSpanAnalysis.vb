' Declares the private state of a partial Windows form class, including counts, load and beam
' collections, plotting arrays, result maxima and application details, plus a constructor that
' runs InitializeComponent; nothing in this part reads or writes the fields.
Imports SecureOnCloudClient

Partial Public Class frmSpanAnalysis
    Private mLoadType As String
    Private mLoadKey As Short
    ''' <summary>
    ''' Defaults to 5, and five separate load collections are declared below.
    ''' </summary>
    Private mNumbSpans As Short = 5
    Private mTotalLength As Double
    ''' <summary>
    ''' Unlike the load collections, this has no New, so it stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Private mcBeams As Collection
    Private mcLoads1 As New Collection
    Private mcLoads2 As New Collection
    Private mcLoads3 As New Collection
    Private mcLoads4 As New Collection
    Private mcLoads5 As New Collection
    Private mUnits As String
    ''' <summary>
    ''' Defaults to 501.
    ''' </summary>
    Private mNumBeamNodes As Integer = 501
    Private mNumbNodesTotal As Long
    Private mEC_start As String
    Private mEC_end As String
    Private mDy() As Double
    Private mBM_plot() As Double
    Private mSF_plot() As Double
    Private mNodesX() As Double
    Private mSupportsNode() As Double
    Private mSupportMoments() As Double
    Private mSupportIsStable As Boolean = True
    Private mSupportText As String
    Private mcBeams_DrawLoads As New Collection
    Private mDy_max As Double
    Private mSF_max As Double
    Private mBM_pos_max As Double
    Private mBM_neg_max As Double
    Private mBM_support_max As Double
    Private mBM_span_max As Double
    ''' <summary>
    ''' Holds the Greek capital delta character.
    ''' </summary>
    Private mchrDelta As String = "Δ"
    Private mSectionDataFile As String
    ''' <summary>
    ''' Starts as "ALL".
    ''' </summary>
    Private mSelectedShape As String = "ALL"
    Private mReverseOrder As Boolean = False
    Private mBeamSection As cSectionProperties
    Private mPageCount As Short
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mAppHomeDirectory As String
    Private mRegisteredUser As String
    Private mCallingForm As Object
    Private mCallingObject As Object
    Private mClient As SOCClient
    Private mLicenceDataFileName As String
    Private mIsCalledFromExe As Boolean = False

    ''' <summary>
    ''' Field initializers run before this body, so the defaults above are already set when
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
