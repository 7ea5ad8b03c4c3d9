Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain_117
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public dlgOpen As System.Windows.Forms.OpenFileDialog
	Public dlgSave As System.Windows.Forms.SaveFileDialog
	Public dlgPrint As System.Windows.Forms.PrintDialog



    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuSDOFMSWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSDOFtableMSWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBeamcheckMSWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDuctMSWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAISCMSWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grdSDOF As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optF_Useforce As System.Windows.Forms.RadioButton
    Friend WithEvents optF_Useblast As System.Windows.Forms.RadioButton
    Friend WithEvents pnlForce As System.Windows.Forms.Panel
    Friend WithEvents txtForceT As System.Windows.Forms.TextBox
    Friend WithEvents lblForceT As System.Windows.Forms.Label
    Friend WithEvents txtForceF As System.Windows.Forms.TextBox
    Friend WithEvents lblForceF As System.Windows.Forms.Label
    Friend WithEvents lblSDOFperiod As System.Windows.Forms.Label
    Friend WithEvents lblForcingWarning As System.Windows.Forms.Label
#End Region

#Region "Declarations"

    '######################################################################
    '   This program is a multi-use application that will run a number of analyses on
    '   blast loads that are applied on a structural member.

    'When new code versions are released again important to take changes into account in the following ways
    'Update the version history in "about" module
    'change for frmMain title
    'Change form nt the "about box"
    'Change version in "cUserData"
    'Changes to the help menu
    'Fix the title tab-check the size of "App Version: 1.0.3 Build 112 9 Feb 2016 - BLAST" as this fits the label
    ' For PDFs, the "Print All" button will only print a page worth of plots!!!
    '######################################################################

    'App name and version
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String

    Private mAppAboutMessage As String
    Private mAppHelpFile As String
    Private mRegisteredUser As String

    'Object for oscillator class
    Private mOsc As cOscillator
    ''' <summary>
    ''' This array and the other (,) and () arrays in this region are Nothing until first allocated
    ''' by ReDim or assignment. Indexing them or calling UBound before then throws.
    ''' </summary>
    Private mResponse(,) As Double
    Private mUserSDOF As Boolean

    'Array to hold user-defined load function
    Private mLoadTimeHistory(,) As Double

    Private mt3 As Single       'user-defined load end
    Private mt1 As Single       'user-defined load start


    Private mt2 As Single       'user-defined load start
    Private mt4 As Single       'user-defined load end
    Private mfmax As Single     'peak positive load
    Private mfmin As Single     'peak negative load
    Private mtdur As Single     'duration of the positive phase of the burst
    Private mtdur_T As Single     'duration of the negative phase of the burst

    Private mRiseTime_td As Single  'Rise time for a linear rise to the peak (maxpositivepressure)
    Private mF1_Biggs As Single

    ''' <summary>
    ''' These fields are Double, while the load-history times and forces above are Single, which
    ''' keeps only about 7 significant digits. Copying a value from here into those fields rounds
    ''' it.
    ''' </summary>
    Private mForcingF As Double     'peak value
    Private mForcingT As Double     't*

    'section data
    Private mEyoung As Double
    Private mSpan As Double

    Private mMassTotal As Double

    Private mDampingRatio As Double
    Private mFy As Double
    Private mFyStrain As Double
    Private mStrainEffectsIncluded As Boolean

    Private mSectionDataApplied As Boolean
    ''' <summary>
    ''' This field starts as Nothing, as do mOsc and the other class-typed fields here, until an
    ''' instance is assigned.
    ''' </summary>
    Private mS As cSectionProperties        'object for the section
    Private mSectionID As String

    'user defined Section parameters
    Private mtw As Single
    Private mBreadth As Single
    Private mDepth As Single
    Private mTf As Single
    Private mRadius As Single
    Private mtp As Single
    Private mWebReduction As Double
    Private mWebStiffSpacing As Double

    'Properties related to the given section
    Private mArea As Double
    Private mAreaBasic As Double
    Private mIy As Double
    Private mIx As Double
    Private mIxBasic As Double      'Ix that was used for the basic rolled sections
    Private mZx As Double
    Private mZy As Double
    Private mSx As Double
    Private mSy As Double
    Private mRx As Double
    Private mRy As Double
    Private mJtorsion As Double
    Private mIw As Double
    Private mMpx_el As Double
    Private mMpx_pl As Double
    Private mSectionRolled As Boolean

    'structural parameters (from the general tab)
    Private HaveCoverPlate As Boolean           'boolean for whether or not we include a cover plate
    Private mPlateWmax As Single
    Private mPlateT As Single
    Private mPlateWeff As Single

    Private mLoadingDataApplied As Boolean
    Private mMassAsGravityLoad As Boolean 'loads are static and vertical in some cases
    Private BlastWithGravity As Boolean 'if the gravity load is static and acting on the beam, then we want to add the
    'reaction that is created by the gravity load to the blast reaction
    'so we will apply a 1x gravity loading on top of the blast response values

    Private mBlastDirection As String       'direction of blast (up, down, horiz)

    ''' <summary>
    ''' As a Short field this starts at 0, which equals PP_UDL. A loading that was never set
    ''' therefore reads as pin-pin UDL, not as an invalid code.
    ''' </summary>
    Private mLoading As Short               'primary check on member loading (PP_UDL to CA_UDL)
    Private mWstatic As Single

    Private mStatFacReaction1 As Single
    Private mStatFacReaction2 As Single


    'Primary Spring constants (for member length)
    'Private variables as not reported for user right now
    Private mKlPlastic As Single
    Private mKlElastic As Single
    Private mKlElastoPlastic As Single

    Private mKl As Single               'Element load bound to cover both elastic and plastic properties

    'Primary Mass configuration (for member length)
    Private mMassPattern As Short
    Private mKmPlastic As Single
    Private mKmElastic As Single
    Private mKmElastoPlastic As Single
    Private mKm As Single
    Private mKlm As Single

    'secondary spring constants for the resultant SDOF modesl
    Private mRtotElastoplastic As Double
    Private mRtotElastic As Double
    Private mRtotPlastic As Double

    Private mKePlastic As Double
    Private mKElastic As Double
    Private mKElastoPlastic As Double
    Private mKe As Double       'latest Ke used for clarification

    'secondary mass configurations for the resultant SDOF modesl
    Private mSDOFmass As Double
    Private mSDOFperiod As Double
    Private mStaticDisplacement As Double

    Private mDyUnitBlast As Double
    Private mTimeToMaxPosResponse As Double
    Private mTimeStepMaxPos As Double
    Private mTimeStepMinNeg As Double
    Private mTimeToMaxResp As Double
    Private mTimeToMinResp As Double
    Private mTimeStepPostNeg As Double
    Private mMaxDynamicDisplacement As Double
    Private mMinDynamicDisplacement As Double
    Private mPost_veYieldMaxDisplacement As Double     'maximum positive and negative displacement after (positive/negative) yield
    Private mPost_veYieldDisplacementDifference As Double     'The amount of displacement past yield in the direction of the blast
    Private mMaxTotDisplacement As Double  'actual displacement at max
    Private mMinTotDisplacement As Double  'actual displacement at min
    Private mAbsMaxDisplacement As Double
    Private mDeltaSDOFDisplacement As Double     'additional displacement at the onset of a plastic response
    Private mYieldDisplacementC As Double      'compressive displacement that initiates yield (for a two way response)
    Private mYieldDisplacementT As Double      'tension displacement that initiates yield (for a two way response)
    Private mPlasticDisplacement As Double     'max (compressive or tensile) displacement after yield has been reached for a two way response
    Private mEffDuctilityPos As Double
    Private mEffDuctilityNeg As Double
    Private mDynDuctilityPos As Double
    Private mDynDuctilityNeg As Double
    Private mMuMaximum As Double

    ''' <summary>
    ''' This starts at 0, which matches none of RES_ELASTIC to RES_BOTHPLASTIC, so 0 means no
    ''' response type has been set yet.
    ''' </summary>
    Private mResponseType As Short          'response type (elastic/elasto-plastic)


    'Constants to do with the duration of the response
    Private mstrResponseDesc As String

    'Breakdown of the beam classifications in terms of loading, mass distribution
    Private mBeamLoading As String
    Private mBeamMass As String
    Private mBeamSupports As String

    'Structural constants
    'reactions
    Private mMaxDynReaction1 As Double
    Private mMaxDynReaction2 As Double
    Private mMinDynReaction1 As Double
    Private mMinDynReaction2 As Double

    Private mStatReaction1 As Double
    Private mStatReaction2 As Double

    Private mMaxTotReaction1 As Double
    Private mMaxTotReaction2 As Double
    Private mMinTotReaction1 As Double
    Private mMinTotReaction2 As Double


    'Structural constants
    Private mBMpos(,) As Double
    Private mBMneg(,) As Double

    Private mBMposPlot() As Double
    Private mBMnegPlot() As Double
    Private mMemberLengthmm As Double
    Private mMemberLengthm As Double

    Private mUmBlast(,) As Double
    Private mUnBlast(,) As Double
    Private mAmMass(,) As Double
    Private mAnMass(,) As Double

    Private mMemberForcesMass(,) As Double
    Private mMemberForcesUnitBlast(,) As Double
    Private mMemberForcesBlast(,) As Double
    Private mDeflectionsMass(,) As Double
    Private mDeflectionsUnitBlast(,) As Double

    'Structure arrays
    Private mRZ(,) As Double
    Private mReactions(,) As Double
    Private mSprings(,) As Double       'array to hold spring moduli for the points entered for local calcs

    'General control
    Private mE_Young As Double
    Private mNodeCoords(,) As Double

    'Code checks
    Private mCodeCheck As Object
    ''' <summary>
    ''' mCodeCheck above is typed Object, so any member called on it is resolved at run time. A
    ''' misspelt member name fails only when that line runs.
    ''' </summary>
    Private mCCRunAISC As cAisc2005RunBLAST
    Private mCCRunAISCBeamCheck As cAisc2005RunBLAST
    Private mTensionFlangeRestrained As Boolean
    Private mCodeToUse As String
    Private mLastCodeCheck As String
    Private mMuy As Double          'ultimate bending moment in the y-direction
    Private mPu As Double           'ultimate normal force
    Private mMux As Double          'ultimate bending moment in the x-direction
    Private mVu As Double           'ultimate shear direction
    Private mLcolX As Double        'Unsupported length of column in x-direction
    Private mLb As Double           'Unsupported length of beam
    Private mLcolY As Double        'Unsupported length of column in y-direction
    Private mCmx As Double          'equivalent uniform moment factor for bending about x-axis from ANNEX 1
    Private mCb As Double           'lateral torsional buckling modification factor
    Private mCmy As Double          'equivalent uniform moment factor for bending about y-axis from ANNEX 1
    Private mBeamCheckCode As String
    Private mBeamCheckResults(,) As Double

    ' ###### ductility check
    Private mcDuctilityCheck As cDuctilityCheckFABIG

    'New ductility parameters
    '   reference for ductility check equations is "UFC 3-340-02 3 April 2008 Section A.7"

    '' ''''variables to establish beam classifications

    ' PP   pin-pin supports
    ' PF   Pin-Fixed supports
    ' FF   Fixed-fixed supports
    ' CA   Cantilever 

    Private Const PP_UDL As Short = 0                       'Pin-pin, UDL load
    ''' <summary>
    ''' One code carries both support type and load shape. For 0 to 8, value \ 3 gives the support
    ''' group (0 pin-pin, 1 pin-fix, 2 fix-fix) and value Mod 3 gives the load shape (0 UDL, 1
    ''' central, 2 third point). For example, FF_CENTRE = 7 gives 7 \ 3 = 2 and 7 Mod 3 = 1. The
    ''' cantilever codes 9 and 10 fall outside that pattern.
    ''' </summary>
    Private Const PP_CENTRE As Short = 1                    'pin-pin, central point load
    Private Const PP_THIRD As Short = 2                     'pin-pin, third point load
    Private Const PF_UDL As Short = 3                       'pin-fix, UDL load
    Private Const PF_CENTRE As Short = 4                    'pin-fix, central point load
    Private Const PF_THIRD As Short = 5                     'pin-fix, third point load
    Private Const FF_UDL As Short = 6                       'fix-fix, UDL load
    Private Const FF_CENTRE As Short = 7                    'fix-fix, central point load
    Private Const FF_THIRD As Short = 8                     'fix-fix, third point load
    Private Const CA_END As Short = 9                       'cantilever, end point load
    Private Const CA_UDL As Short = 10                      'cantilever, total (?) UDL


    ' Required results related to the structure
    Private Const RA_T As Short = 1                         'time duration
    ''' <summary>
    ''' These codes start at 1, and no constant here takes the value 8. A new code must not reuse
    ''' any value already listed.
    ''' </summary>
    Private Const RA_FT As Short = 2                        'total force (F2)
    Private Const RA_XA As Short = 3                        'deflection
    Private Const RA_XV As Short = 4                        'velocity
    Private Const RA_XD As Short = 5                        'acceleration
    Private Const RA_XP As Short = 6                        'total moment (xp)
    Private Const RA_FS As Short = 7                        'internal force (F1)

    'Required printing options
    Private Const RA_RN1 As Short = 9                       'external first reaction
    Private Const RA_RN2 As Short = 10                      'external second reaction

    'Response types
    Private Const RES_ELASTIC As Short = 1
    Private Const RES_ELASTOPLASTIC As Short = 2
    Private Const RES_PLASTIC As Short = 3
    Private Const RES_BOTHPLASTIC As Short = 4
    ''' <summary>
    ''' The text is the value itself: the full stops in "Displace." and "Accel." are part of it. Any
    ''' text compared against these constants has to match exactly.
    ''' </summary>
    Private Const CBO_ST_DISP As String = "Displace."
    Private Const CBO_ST_VEL As String = "Velocity"
    Private Const CBO_ST_ACCEL As String = "Accel."
    Private Const CBO_ST_SPRINGF As String = "Spring Force"
    Private Const CBO_ST_REACT As String = "Reactions"
    Private Const BL_UP As String = "Up"
    Private Const BL_DOWN As String = "Down"
    Private Const BL_HORIZ As String = "Horiz"
    Private Const MASS_UDL As String = "UDL"                'Mass factor tyle (user defined load)
    Private Const MASS_CENTRAL As String = "Central point"  'Mass factor tyle (user defined load)
    Private Const MASS_THIRD As String = "Third points"     'Mass factor tyle (user defined load)
    Private Const MASS_END As String = "Cant. end"          'Mass factor tyle (user defined load)

    Private mUserSDOFMass As Double
    Private mUserKe As Double
    Private mUserDampingPercent As Double
    Private mUserElasticLoadLimitC As Double
    Private mUserElasticLoadLimitT As Double
    Private mUserTimestep As Double

    'Word variables declaration
    Private mobjWord As Object
    ''' <summary>
    ''' Both Word handles, this one and mobjWord above, are typed Object, so every call on them is
    ''' bound at run time. That needs Option Strict Off at the top of the file. No Word interop
    ''' enums are in scope, which is why the wd values below are declared by hand.
    ''' </summary>
    Private mobjDoc As Object

    'Word specific constants
    Private Const wdPasteMetafilePicture As Integer = 3
    ''' <summary>
    ''' These values, with wdPasteMetafilePicture above, must equal Word's own enumeration numbers,
    ''' because a late-bound call passes the bare number and Word reads it by value. GoTo takes
    ''' wdGoToPage or wdGoToLine as the item, and wdGoToAbsolute or wdGoToRelative as the direction.
    ''' </summary>
    Private Const wdGoToPage As Short = 1
    Private Const wdGoToLine As Short = 3
    Private Const wdGoToAbsolute As Short = 1
    Private Const wdGoToRelative As Short = 2
    ''' <summary>
    ''' When passed to Word's Close or Quit, 0 discards unsaved edits without a prompt.
    ''' </summary>
    Private Const wdDoNotSaveChanges As Short = 0
    ''' <summary>
    ''' wdLine and wdParagraph are Word unit codes for moving the selection. wdExtend makes such a
    ''' move grow the selection instead of collapsing it.
    ''' </summary>
    Private Const wdLine As Short = 5
    Private Const wdParagraph As Short = 4
    Private Const wdExtend As Short = 1
    ''' <summary>
    ''' This is the break type Word's InsertBreak uses for a hard page break.
    ''' </summary>
    Private Const wdPageBreak As Short = 7

    'Printing variables
    Private mFooter2 As String
    Private mFooter1 As String
    Private mFooter3 As String

    Private mPrintBeamCheckResults As Boolean
    Private mPrintSDOFResultTable As Boolean
    Private mPrintSDOFoutput As Boolean
    Private mPrintUserSDOFoutput As Boolean
    Private mIsPrintPreview As Boolean

    ''' <summary>
    ''' Short holds at most 32767. VB checks integer overflow by default, so counting past that
    ''' throws OverflowException instead of wrapping.
    ''' </summary>
    Private mPageNumber As Short
    Private mPageCount As Short

    ''' <summary>
    ''' Each name in a VB.NET declaration list takes the type given at its end, so mOffsetX_0 is
    ''' Single here as well, not Object.
    ''' </summary>
    Private mOffsetX_0, mOffsetY_0 As Single
    Private mScaleX_0, mScaleY_0 As Single

    ''' <summary>
    ''' The same rule applies here: mOffsetX_1 and mScaleX_1 are Single too.
    ''' </summary>
    Private mOffsetX_1, mOffsetY_1 As Single
    Private mScaleX_1, mScaleY_1 As Single
    Private mCalcDetails As String
    ''' <summary>
    ''' A Const with no access keyword in a class is Private. The value 5 is the Win32 ShowWindow
    ''' code that activates a window and shows it at its current size and position.
    ''' </summary>
    Const SW_SHOW As Short = 5
    Private IsInitializing As Boolean 'Used to prevent/enable certain events from firing during the initialize process.
    ''' <summary>
    ''' This is the Win32 list box message &amp;H192 (402 decimal). When sent with SendMessage,
    ''' wParam is the count of tab stops and lParam points to an Int32 array of positions in dialog
    ''' template units. The list box expands tab characters only when tab stops are enabled on it. A
    ''' Const is implicitly Shared, so other code can read this as frmMain_117.LB_SETTABSTOPS.
    ''' </summary>
    Public Const LB_SETTABSTOPS As Integer = &H192

    'Licencing changes
    Private mClient As SecureOnCloudClient.SOCClient
    Private mLicenceDataFileName As String
#End Region

End Class
