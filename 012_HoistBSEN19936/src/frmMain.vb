Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Public rather than Friend, so it can be reached from outside the assembly. It is also not
    ''' WithEvents, so its events can only be hooked with AddHandler.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Not declared WithEvents, so no Handles clause can bind to its events. Any handler for it
    ''' would need AddHandler.
    ''' </summary>
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem

    Dim IsInitialising As Boolean

    ''' <summary>
    ''' Reference type with no initialiser, so it is Nothing until a section is assigned. Reading
    ''' any of its members before then throws.
    ''' </summary>
    Dim _section As cSectionProperties
    Dim mUserSectionCancelled As Boolean

    'BEAM
    Dim mBeamSW_kg As Double             'Beam self weight
    Dim mBeamSW_N As Double             'Beam self weight
    Dim mIsFlangeParallel As Boolean
    Dim mIsRolled As Boolean

    'TROLLEY
    Dim mHoistClass As Short
    Dim mTrolleyWeight As Double
    Dim mSWL As Double
    Dim mHoistVelocity As Double
    Dim mWheelDistance As Double
    Dim mWheelCentres As Double
    Dim mWheelNumber As Double
    Dim mEndDistanceXe As Double
    Dim mFy As Double
    Dim mLb As Double
    Dim mSpan1 As Double
    Dim mSpan2 As Double

    Dim mIsSimple As Boolean
    Dim mIsCantilever As Boolean
    Dim mSpan1_K_LTB As Double
    Dim mSpan2_K_LTB As Double

    Dim mSpan1_Lc As Double
    Dim mSpan2_Lc As Double
    Dim mSpan_Lc As Double

    '-----------------------------------------------
    '        WARNING FOR EXCEEDING LIMITS
    '-----------------------------------------------

    'FORCES - NOTE dont seem to need this - just use it in spreadsheet
    Dim mReaction1 As Double
    Dim mReaction2 As Double
    Dim mDeflection1 As Double
    Dim mDeflection2 As Double
    Dim mBeamWeightkg As Double
    Dim mHaveEndSupport As Boolean

    '-----------------------------------------------------
    ' STRESSES

    'frmCalcs ******************************************

    'Equivalent Design Stresses to BSEN 1993 6
    Dim mGammaG As Double
    Dim mPhi2 As Double
    Dim mFzTotal As Double
    Dim mFzWheel As Double
    Dim mFyTotal As Double
    Dim mFzTotal_ser As Double
    Dim mFzWheel_ser As Double
    Dim mFyTotal_ser As Double
    Dim mK_superimposed As Double
    Dim mf_oxEdser As Double
    Dim mf_oyEdser As Double
    Dim mf_oyendEdser As Double
    Dim mf_xEd1_ser As Double
    Dim mf_yEd1_ser As Double
    Dim mf_xEd2_ser As Double
    Dim mf_yEd2_ser As Double
    Dim mTor_Ed1_ser As Double
    Dim mTor_Ed2_ser As Double
    Dim mEquivStress1 As Double
    Dim mEquivStress2 As Double

    'Moments as per BSEN_1993_6 table 5.1 - note this uses equivalent longitudinal stresses
    Dim mMyy1_Ed As Double
    Dim mMyy2_Ed As Double
    Dim mMyymax_Ed As Double
    Dim mMzz1_Ed As Double
    Dim mMzz2_Ed As Double
    Dim mMzzmax_Ed As Double

    ''' <summary>
    ''' Declared Short, so it can only hold whole-number partial factors. Assigning something like
    ''' 1.1 is a narrowing conversion that will not compile under Option Strict On until the type
    ''' becomes Double. Dividing a resistance by it with / still gives a Double result.
    ''' </summary>
    Const mGammaM0 As Short = 1   'Used by 7.3.2  -  factor for resistance of cross-sections
    ''' <summary>
    ''' Same Short restriction as mGammaM0. Both are 1 here, so dividing by either leaves
    ''' resistances unchanged.
    ''' </summary>
    Const mGammaM1 As Short = 1

    '-----------------------------
    'IR_01
    Dim mFfRd_end As Double
    Dim mFfRd_span As Double

    'Flange Local buckling ******************************************
    Dim mFlangeEndCheckNotRequired As Boolean
    Dim mChiLT As Double    'Beam imperfection factor
    Dim mMy_Rd As Double
    Dim mMz_Rd As Double


    'Boxed totals
    Dim mIRflangeSpan As Double
    Dim mIRflangeEnd As Double

    'Web lateral torsional buckling  - this is coupled in with main interaction check
    Dim mIR_LTB_Myy1 As Double
    Dim mIR_LTB_Mzz1 As Double
    Dim mIR_LTB_Myy2 As Double
    Dim mIR_LTB_Mzz2 As Double

    'IR_02
    Dim mIR_7_5_1 As Double
    Dim mIR_7_5_2 As Double

    'IR_03
    Dim mIR_7_5_shear As Double

    Dim mRegisteredUser As String
    Dim mAppName As String
    Dim mVersionDate As String
    Dim mVersion As String
    Dim mAppAboutMessage As String
    Dim mHelpFile As String
    Dim mCalcDetails As String
    Dim mTitle As String
    Dim mIsPrintPreview As Boolean

    ''' <summary>
    ''' Steel moduli in N/mm², consistent with the N and N·mm base units that N_kN and Nmm_kNm
    ''' convert from. Declared Integer, but under Option Strict On they widen to Double implicitly
    ''' inside any Double expression, so stress formulas need no cast.
    ''' </summary>
    Const mE_Young As Integer = 205000
    Const mG_shear As Integer = 80000
    ' N_kN (N to kN, 1.0E-03) is declared in frmMain.Recalculate.vb.
    ''' <summary>
    ''' Multiply a moment in N·mm by this to report it in kNm, e.g. 48,000,000 N·mm × 1.0E-06 = 48
    ''' kNm. Using N_kN here instead would be out by a factor of 1000.
    ''' </summary>
    Const Nmm_kNm As Double = 1.0E-06



    Dim mClient As SecureOnCloudClient.SOCClient
    Dim mLicenceDataFileName As String

End Class
