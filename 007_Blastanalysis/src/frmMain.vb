Option Strict Off
Option Explicit On

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmMain
#Region "Main Form"
#Region "Main Form Details"
    Inherits System.Windows.Forms.Form
#Region "Main Form Level Declarations"
    ''' <summary>
    ''' String fields start as Nothing, not as empty text. The &amp; operator treats Nothing as
    ''' empty, but calling a member such as Length on a String that was never assigned throws.
    ''' Numeric fields start at zero and Booleans start at False.
    ''' </summary>
    Dim mAppName As String 'the name of the application
    Dim mAppVersion As String 'the version number of the application
    Dim mAppVersionDate As String
    Dim mAppAboutMessage As String 'the message to display in the about box
    Dim mAppHelpFile As String 'the name of the applications chm help file

    Dim mRegisteredUser As String 'the name of the registered user

#End Region

#Region "Variables"
    ''' <summary>
    ''' Class-typed fields such as this one start as Nothing. Any member access before an instance
    ''' is assigned throws NullReferenceException.
    ''' </summary>
    Dim mOsc As cOscillator 'class for oscillator
    ''' <summary>
    ''' An array declared without bounds is Nothing until a ReDim or an assignment gives it a size.
    ''' Indexing it, or calling GetUpperBound on it, before that throws NullReferenceException. The
    ''' same holds for every unsized array field below.
    ''' </summary>
    Dim mResponse(,) As Double
    Dim mUserSDOF As Boolean

    Dim mLoadTimeHistory(,) As Double
    ''' <summary>
    ''' One As clause covers every name in the list, so all nine of these are Single, not just the
    ''' last one.
    ''' </summary>
    Dim mt3, mt1, mt2, mt4, mfmax, mfmin, mtdur, mtdur_T, mRiseTime_td As Single
    Dim mF1_Biggs As Single
    Dim mDLF015td(,) As Single
    Dim mDLF030td(,) As Single
    Dim mDLF050td(,) As Single
    Dim mDLF As Single

    Dim mElasticOscIsPlastic As Boolean 'flags if a negative mass SDOF was apllied

    Dim mEyoung As Double
    Dim mSpan As Double
    Dim mMassTotal As Double

    Dim mDampingRatio As Double
    Dim mFy As Double
    Dim mFyStrain As Double
    Dim mStrainEffectsIncluded As Boolean
    Dim mSectionDataApplied As Boolean

    Dim mS As cSectionProperties

    Dim mSectionID As String
    ''' <summary>
    ''' The section dimensions here are Single, while the derived properties from mArea onward are
    ''' Double. A Single widened into a Double expression keeps only Single precision, about seven
    ''' significant digits.
    ''' </summary>
    Dim mtw As Single 'web thickness
    Dim mBreadth As Single 'flange width 
    Dim mDepth As Single 'total depth
    Dim mTf As Single 'flange thickness
    Dim mRadius As Single 'radius of fillet to web
    Dim mtp As Single 'cover plate thickness
    'lots of variables we will pass these along to child forms
    Dim mWebReduction
    ''' <summary>
    ''' Typed Object, so it may hold a number, text or Nothing. Arithmetic on it converts at run
    ''' time and throws InvalidCastException if the value it holds cannot be converted.
    ''' </summary>
    Dim mWebStiffSpacing As Object 'spacing between stiffeners

    Dim mArea As Double
    Dim mAreaBasic As Double
    Dim mIy As Double
    Dim mIx As Double
    Dim mIxBasic As Double
    Dim mZx As Double
    Dim mZy As Double
    Dim mSx As Double
    Dim mSy As Double
    Dim mRx As Double
    Dim mRy As Double
    Dim mJtorsion As Double
    Dim mIw As Double
    Dim mMpx_el As Double
    Dim mMpx_pl As Double

    Dim mSectionRolled As Boolean 'flags whether it's rolled or fabricated

    '--------------------------
    'Cover Plate Properties
    'We ask on the first form loading screen if a cover plate is present
    'If we have a cover plate R is the absolute (not affective width), while the EFFECTIVE width is ASSUMED EQUAL to 45T
    'The plate can be larger than the compression flange by 3T1
    Dim HaveCoverPlate As Boolean
    ''' <summary>
    ''' For example, a 20 mm plate gives 45 × 20 = 900 mm.
    ''' </summary>
    Dim mPlateWmax As Single 'in mm max width of 45 tp as per Table H4.1 of AS4100
    Dim mPlateT As Single ' in mm plate thickness
    Dim mPlateWeff As Single 'in mm is actually R the absolute width that the plate extends from the centre line of the beam web

    '--------------------------

    Dim mLoadingDataApplied As Boolean
    Dim mMassAsGravityLoad As Boolean
    Dim BlastWithGravity As Boolean
    Dim mBlastDirection As String
    ''' <summary>
    ''' Declared Short, like the loading constants further down, so it holds −32768 to 32767. Under
    ''' Option Strict Off an Integer assigned here narrows without a compile error, and throws
    ''' OverflowException at run time if it is out of range.
    ''' </summary>
    Dim mLoading As Short
    Dim mWstatic As Single
    Dim mStatFacReaction1 As Single
    Dim mStatFacReaction2 As Single

    ''' <summary>
    ''' All four stiffness factors in this list share the one As clause and are Single.
    ''' </summary>
    Dim mKlPlastic, mKlElastic, mKlElastoPlastic, mKl As Single
    Dim mMassPattern As Short

    ''' <summary>
    ''' All five names here are Single, including mKlm.
    ''' </summary>
    Dim mKmPlastic, mKmElastic, mKmElastoPlastic, mKm, mKlm As Single

    Dim mRtotElastoplastic As Double
    Dim mRtotElastic As Double
    Dim mRtotPlastic As Double

    Dim mKePlastic As Double
    Dim mKElastic As Double
    Dim mKElastoPlastic As Double
    Dim mKe As Double
    Dim mSDOFmass As Double
    Dim mSDOFperiod As Double
    Dim mStaticDisplacement As Double
    Dim mDyUnitBlast As Double

    Dim mTimeToMaxPosResponse As Double
    Dim mTimeStepMaxPos As Double
    Dim mTimeStepMinNeg As Double
    Dim mTimeToMaxResp As Double
    Dim mTimeToMinResp As Double
    Dim mTimeStepPostNeg As Double

    Dim mMaxDynamicDisplacement As Double
    Dim mMinDynamicDisplacement As Double
    Dim mPost_veYieldMaxDisplacement As Double 'Max displcament after yield

    Dim mPost_veYieldDisplacementDifference As Double 'D(dyn) - D(statuc)
    ''' <summary>
    ''' Both names in this list are Double.
    ''' </summary>
    Dim mMaxTotDisplacement, mMinTotDisplacement As Double

    Dim mAbsMaxDisplacement As Double
    Dim mDeltaSDOFDisplacement As Double
    Dim mYieldDisplacementC As Double
    Dim mYieldDisplacementT As Double
    Dim mPlasticDisplacement As Double
    Dim mEffDuctilityPos As Double
    Dim mEffDuctilityNeg As Double
    'these variables added on 18 Sep 2005
    Dim mDynDuctilityPos As Double
    Dim mDynDuctilityNeg As Double
    Dim mMuMaximum As Double

    Dim mResponseType As Short 'flags the type of response
    Dim mstrResponseDesc As String

    Dim mBeamLoading As String 'description of beam loading
    Dim mBeamMass As String
    Dim mBeamSupports As String 'how supported

    Dim mMaxDynReaction1 As Double
    Dim mMaxDynReaction2 As Double
    Dim mMinDynReaction1 As Double
    Dim mMinDynReaction2 As Double

    Dim mStatReaction1 As Double
    Dim mStatReaction2 As Double
    Dim mMaxTotReaction1 As Double
    Dim mMaxTotReaction2 As Double
    Dim mMinTotReaction1 As Double
    Dim mMinTotReaction2 As Double

    Dim mBMpos(,) As Double
    Dim mBMneg(,) As Double
    ''' <summary>
    ''' These plot arrays are one-dimensional, while mBMpos and mBMneg above are two-dimensional.
    ''' Values taken from one into the other have to be copied element by element with the index
    ''' worked out.
    ''' </summary>
    Dim mBMposPlot As Double()
    Dim mBMnegPlot As Double()
    ''' <summary>
    ''' Both length fields share the As clause and are Double. The two names are kept as separate
    ''' fields, so changing one does not update the other.
    ''' </summary>
    Dim mMemberLengthmm, mMemberLengthm As Double

    Dim mUmBlast As Double(,)
    Dim mUnBlast As Double(,)
    Dim mAmMass As Double(,)
    Dim mAnMass As Double(,)
    Dim mMemberForcesMass As Double(,)
    Dim mMemberForcesUnitBlast As Double(,)
    Dim mMemberForcesBlast As Double(,)
    Dim mDeflectionsMass As Double(,) 'stroed also at time lstic ended
    Dim mDeflectionsUnitBlast As Double(,)

    Dim mRZ As Double(,)

    Dim mReactions As Double(,)
    Dim mSprings As Double(,)

    Dim mE_Young As Double
    Dim mNodeCoords As Double(,)

    Dim mCCRunAISC As cAisc2005RunBLAST
    Dim mCCRunAISCBeamCheck As cAisc2005RunBLAST
    Dim mTensionFlangeRestrained As Boolean

    Dim mCodeToUse As String 'string flagging code to use AISC
    Dim mLastCodeCheck As String 'flagging the last code used to run a code check

    ''' <summary>
    ''' All four names in this list are Double.
    ''' </summary>
    Dim mMuy, mPu, mMux, mVu As Double
    Dim mLcolX, mLb, mLcolY As Double
    Dim mCmx, mCb, mCmy As Double
    Dim mBeamCheckCode As String
    Dim mBeamCheckResults(,) As Double

    Dim mIRMx_el As Double
    Dim mIRMx_pl As Double
    Dim mHaveDLF_el As Boolean
    Dim mHaveDLF_pl As Boolean
    Dim mcDuctilityCheck As cDuctilityCheckFABIG

    'types of possible loading
    'linestructure is set up as follows PP= predefined pinned support condition
    'FF = fixed at both end
    'PF = pinned at Left, Free (cantilever) at right end
    'CA = cantilever at left, other condition at right end
    'end is a general condition for cantilevers, left_end is a left cantilever with around restraint
    'special end is a cantilever with 1 end rotationally restrained aorund 1 axis and free to rotate in the
    'other direction.  Ends are assumed to free to move only in the longitudenal direction
    Const PP_UDL As Short = 0
    ''' <summary>
    ''' The loading constants run from 0 (PP_UDL, the line above) to 10 with no gap. The next unused
    ''' value is 11.
    ''' </summary>
    Const PP_CENTRE As Short = 1
    Const PP_THIRD As Short = 2
    Const PF_UDL As Short = 3
    Const PF_CENTRE As Short = 4
    Const PF_THIRD As Short = 5
    Const FF_UDL As Short = 6
    Const FF_CENTRE As Short = 7
    Const FF_THIRD As Short = 8
    Const CA_END As Short = 9
    Const CA_UDL As Short = 10

    'frmresults output options
    Const RA_T As Short = 1 'time
    Const RA_FT As Short = 2 'time step
    Const RA_XA As Short = 3 'accel
    Const RA_XV As Short = 4 'vel
    Const RA_XD As Short = 5 'disp
    Const RA_XP As Short = 6 'load
    Const RA_FS As Short = 7 'spring
    ''' <summary>
    ''' No output option takes the value 8: RA_FS is 7 and RA_RN1 jumps to 9. A loop from 1 to 10
    ''' will therefore meet a value with no constant behind it.
    ''' </summary>
    Const RA_RN1 As Short = 9 'reaction1
    Const RA_RN2 As Short = 10 'reaction2

    'results types names
    Const RES_ELASTIC As Short = 1
    ''' <summary>
    ''' Result types start at 1, not 0, so a Short left at its default of zero matches none of them.
    ''' </summary>
    Const RES_ELASTOPLASTIC As Short = 2
    Const RES_PLASTIC As Short = 3
    Const RES_BOTHPLASTIC As Short = 4

    'plotting variables on plot tab (cbostructure)
    Const CBO_ST_VEL As String = "Velocity"
    Const CBO_ST_ACCEL As String = "Accel."
    Const CBO_ST_SPRINGF As String = "Spring Force"
    Const CBO_ST_REACT As String = "Reactions"

    'Added 21/09/07 for printing.ver 2.3
    Const BL_DOWN As String = "Down"
    Const BL_HORIZ As String = "Horiz"

    'user defined SDOF variables
    'variables for user defined Sdof
    Dim mUserSDOFMass As Double
    Dim mUserKe As Double
    Dim mUserDampingPercent As Double
    Dim mUserElasticLoadLimitC As Double
    Dim mUserElasticLoadLimitT As Double
    Dim mUserTimestep As Double

    'Saving data
    Dim mobjWord As Object 'object variable for MS Word
    Dim mobjDoc As Object 'object vaiable for document. Used for saving
    'Word's constants - used only for document saving
    Const wdPasteMetafilePicture As Integer = 3


    ''' <summary>
    ''' Nothing checks these numbers at compile time. Each one must equal Word's own value for the
    ''' same name, because late-bound calls pass the number through unchanged.
    ''' </summary>
    Const wdGoToPage As Short = 1

    'word application constants
    Const wdGoToLine As Short = 3
    Const wdGoToAbsolute As Short = 1
    Const wdGoToRelative As Short = 2
    Const wdDoNotSaveChanges As Short = 0
    Const wdLine As Short = 5
    Const wdParagraph As Short = 4
    Const wdExtend As Short = 1
    Const wdPageBreak As Short = 7
    '---
    'Printing
    Dim mFooter2 As String
    Dim mFooter1 As String
    Dim mFooter3 As String
    Dim mPrintBeamCheckResults As Boolean
    Dim mPrintSDOFResultTable As Boolean
    Dim mPrintSDOFoutput As Boolean
    Dim mPrintUserSDOFoutput As Boolean
    Dim mIsPrintPreview As Boolean
    ''' <summary>
    ''' Both page counters are Short. Visual Basic checks integer overflow by default, so
    ''' incrementing past 32767 raises OverflowException.
    ''' </summary>
    Dim mPageNumber As Short
    Dim mPageCount As Short
    Dim mOffsetX_0 As Single
    Dim mOffsetY_0 As Single
    Dim mScaleX_0 As Single
    Dim mScaleY_0 As Single

    Dim mOffsetX_1 As Single
    Dim mOffsetY_1 As Single
    Dim mScaleX_1 As Single
    Dim mScaleY_1 As Single

    Dim mchrOmega As String 'omega symbole
    Dim mchrPhi As String 'phi symbol
    Dim mchrdelta As String 'delta symbol
    Dim mCalcDetails As String 'variable for viewcalculation details

    'Dims for showing help file on double checking
    Const SW_SHOW As Short = 5
    Dim IsInitializing As Boolean

    ''' <summary>
    ''' This is the Win32 list box message that sets tab stop positions, and the value &amp;H192 is
    ''' what gives the message that meaning. It is Public but sits in a Friend class, so it is
    ''' reachable only inside this assembly.
    ''' </summary>
    Public Const LB_SETTABSTOPS As Int32 = &H192

    'licence declarations
    Private mClient As SecureOnCloudClient.SOCClient

    Dim mLicenceDataFileName As String 'the name of the users licence data file

#End Region
#Region "Form Details"
#Region "Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' ToolTip1 and the dlgOpen, dlgSave and dlgPrint dialogs are declared without WithEvents, so
    ''' no Handles clause can attach to their events. Only the fields marked WithEvents can be wired
    ''' up that way.
    ''' </summary>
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

#Region "Windows Framework"

#End Region

#End Region
#End Region
#End Region
#End Region
End Class
