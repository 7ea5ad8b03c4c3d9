' Checks a single steel angle against AISC 360-16 rules for tension, compression, bending, shear
' and combined loading, and produces interaction ratios and a text report. Callers set the
' section, Fy, the E5 end-restraint inputs, the F10 bracing inputs, the design method, the units
' and the geometric-axis loads through write-only properties, then call Codecheck. Codecheck turns
' the loads into principal-axis stresses and runs the chapter routines in a fixed order. Each
' routine stores nominal strengths in fields that Chapter_H turns into available strengths and
' ratios in mIR. All arithmetic stays in kips, inches and ksi, and the mcv* factors scale values
' only for output.
Namespace AISC_360_16_10
''' <summary>
''' Inputs, intermediate stresses and results are all fields, so one instance holds one check at a
''' time. Codecheck recomputes every result from whatever inputs are set when it is called.
''' </summary>
Public Class cAISC_360_16_angle

    Const mVersion = "2.0.0"
    Const mVersionDate = "6 November 2018"

    ''' <summary>
    ''' Every chapter routine reads geometry and properties from this section object. Chapter_E5
    ''' also writes the effective area into its AreaEff member.
    ''' </summary>
    Dim mS As cSectionAngle

    Dim mFy As Double

    ''' <summary>
    ''' Holds the E5 end-restraint case. "a" and "b" use the E5 equivalent-slenderness formulas with
    ''' mE5_L1, and "c" uses mE5_L2 over rzz. Any other value reaches the Case Else message box in
    ''' Chapter_E5.
    ''' </summary>
    Dim mE5_case As String
    ''' <summary>
    ''' Affects only unequal angles in cases a and b. There it switches the radius from ryy to rxx
    ''' and adds the leg-ratio increment.
    ''' </summary>
    Dim mE5_IsShortLegConnection As Boolean

    Dim mE5_L1 As Double
    Dim mE5_L2 As Double

    ''' <summary>
    ''' F10_Mn_LLB sets this to True when both legs are compact, in which case it skips leg local
    ''' buckling and returns -1 for both axes.
    ''' </summary>
    Dim mLLB_DoesNotApply As Boolean = False

    ''' <summary>
    ''' Holds Cb and the unbraced length for F10.2. A length of zero makes F10_Mn_LTB return -1, and
    ''' Chapter_F10 then uses yielding and LLB only for the major axis.
    ''' </summary>
    Dim mF10_Cb As Double
    Dim mF10_L As Double

    ''' <summary>
    ''' Chapter_H compares this with "LRFD" without regard to case. Any other text, including this
    ''' default, uses the omega factors.
    ''' </summary>
    Dim mDesignMethod As String = "ASD"
    ''' <summary>
    ''' Required loads on the geometric axes, in kips and kip-in. Chapter_H treats a positive Pax as
    ''' compression. The positive axial stress adds to bending stresses, where positive also marks
    ''' compression.
    ''' </summary>
    Dim mPax As Double
    Dim mMxx As Double
    Dim mMyy As Double
    Dim mMtorsion As Double
    Dim mFvv_x As Double
    Dim mFvv_Y As Double
    ''' <summary>
    ''' GetSectionStresses overwrites these principal-axis moments from Mxx and Myy. Values written
    ''' through the Muu and Mvv setters before Codecheck are therefore replaced.
    ''' </summary>
    Dim mMuu As Double
    Dim mMvv As Double
    ''' <summary>
    ''' Stresses use positive for compression at reference points 1, 2 and 3. F10_Mn_LLB and
    ''' fncMcr_F10_4 read a positive principal bending stress as compression at that point.
    ''' </summary>
    Dim mfax As Double
    Dim mf1 As Double
    Dim mf2 As Double
    Dim mf3 As Double
    Dim mfbxx1 As Double
    Dim mfbyy1 As Double
    Dim mfbxx2 As Double
    Dim mfbyy2 As Double
    Dim mfbxx3 As Double
    Dim mfbyy3 As Double
    Dim mfrv_X As Double
    Dim mfrv_Y As Double
    Dim mfbuu1 As Double
    Dim mfbvv1 As Double
    Dim mfbuu2 As Double
    Dim mfbvv2 As Double
    Dim mfbuu3 As Double
    Dim mfbvv3 As Double
    Dim mfb1 As Double
    Dim mfb2 As Double
    Dim mfb3 As Double
    Dim mfrvtorsion As Double
    ''' <summary>
    ''' Chapters D, E5, F10 and G store their nominal strengths here. Chapter_H multiplies them by
    ''' phi, or by 1/omega, into the available-strength fields that follow.
    ''' </summary>
    Dim mFcr_1 As Double
    Dim mFcr_2 As Double
    Dim mPnt As Double
    Dim mPnc As Double
    Dim mF10_Mn1 As Double
    Dim mF10_Mn2 As Double
    Dim mF10_Mc1 As Double
    Dim mF10_Mc2 As Double
    Dim mF10_fbuu1 As Double
    Dim mF10_fbuu2 As Double
    Dim mF10_fbuu3 As Double
    Dim mF10_fbvv1 As Double
    Dim mF10_fbvv2 As Double
    Dim mF10_fbvv3 As Double
    Dim mVn_X As Double
    Dim mVn_Y As Double
    Dim mFvnx As Double
    Dim mFvny As Double
    Dim mFvcx As Double
    Dim mFvcy As Double
    Dim mShearFactorShort As Double
    Dim mShearFactorLong As Double
    Dim mPc_t As Double
    Dim mPc_c As Double
    Dim mH_Pc As Double
    Dim mH_Mcx As Double
    Dim mH_Mcy As Double
    Dim mH2_Fcbw1 As Double
    Dim mH2_Fcbw2 As Double
    Dim mH2_Fcbw3 As Double
    Dim mH2_Fcbz1 As Double
    Dim mH2_Fcbz2 As Double
    Dim mH2_Fcbz3 As Double
    Dim mG_Vc_X As Double
    Dim mG_Vc_Y As Double
    Dim mH2_Mcw As Double
    Dim mH2_Mcz As Double

    ''' <summary>
    ''' mUnits selects the report labels. The scale factors below stay at 1 for "US". An
    ''' unrecognised string keeps whatever factors were last set.
    ''' </summary>
    Dim mUnits As String
    Dim mcvL As Single = 1
    Dim mcvA As Single = 1
    Dim mcvP As Single = 1
    Dim mcvF As Single = 1
    Dim mcvM As Single = 1

    ''' <summary>
    ''' Chapter_H uses the phi factors as they are for LRFD and the reciprocal of the omega factors
    ''' for ASD. For example, 1/1.67 gives about 0.599 as the multiplier.
    ''' </summary>
    Dim mPhi_t As Single = 0.9
    Dim mPhi_c As Single = 0.9
    Dim mPhi_b As Single = 0.9
    Dim mPhi_v As Single = 0.9

    Dim mOmega_t As Single = 1.67
    Dim mOmega_c As Single = 1.67
    Dim mOmega_b As Single = 1.67
    Dim mOmega_v As Single = 1.67

    ''' <summary>
    ''' Young's modulus in ksi, matching the US units kept internally. It is used unscaled in every
    ''' slenderness limit and buckling stress, and 29000 fits within Int16.
    ''' </summary>
    Const mEyoung As Int16 = 29000
    ''' <summary>
    ''' Each Codecheck re-creates this array with indexes 0 to 50. Chapter_H fills 1 to 3 (axial,
    ''' major and minor moment) and 10 to 11 (shear). Chapter_H_usingStresses also fills 12, 13, 22,
    ''' 23, 32 and 33 for points 1 to 3.
    ''' </summary>
    Dim mIR() As Single
    Dim mProp(,) As Double
    Dim mSectionID As String
    Dim mSectID() As String
    Dim mUserSection As Boolean
    Dim mUserSetFy As Boolean
    Dim mcolMessages As Collection
    Dim mAppVersionDate As String
    Dim mLoadingTheForm As Boolean
    Dim mSectionsFileName As String
    Dim mRegisteredUser As String
    ''' <summary>
    ''' AddCalcDetails appends to this report text, and nothing in the class clears it. A second
    ''' Codecheck on the same instance therefore adds a second report after the first.
    ''' </summary>
    Dim mCalcDetails As String = ""

    Dim mchrGamma As String = "ɣ"
    Dim mchrLambda As String = "λ"
    Dim mchrOmega As String = "Ω"
    Dim mchrTheta As String = "Ɵ"
    Dim mchrBeta As String = "β"


    ''' <summary>
    ''' The setters store inputs unconverted, so Fy, lengths and loads must already be in inches,
    ''' kips and ksi whichever units are chosen. Only report values and getter results are
    ''' multiplied by these factors.
    ''' </summary>
    WriteOnly Property Units() As String
        Set(ByVal value As String)
            mUnits = value

            'Set scale factors. 
            Dim oCon As New cCodeUnitConvert
            ' "UK" loads metric factors from cCodeUnitConvert, for example stress times ksi_MPa.
            ' Any other string matches neither case and leaves the previous factors unchanged.
            Select Case mUnits
                Case "US"
                    mcvL = 1
                    mcvA = 1
                    mcvP = 1
                    mcvF = 1
                    mcvM = 1
                Case "UK"
                    mcvL = oCon.inch_mm
                    mcvA = oCon.inch2_mm2
                    mcvP = oCon.kip_kN
                    mcvF = oCon.ksi_MPa
                    mcvM = oCon.kipin_kNm
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Must be set before Codecheck, because the report header and every chapter read mS.
    ''' </summary>
    WriteOnly Property AngleSection() As Object
        Set(ByVal value As Object)
            mS = value
        End Set
    End Property

    ''' <summary>
    ''' Yield stress in ksi. It divides or scales every slenderness limit and buckling check, so it
    ''' must be set to a positive value before Codecheck.
    ''' </summary>
    WriteOnly Property Fy() As Double
        Set(ByVal value As Double)
            mFy = value
        End Set
    End Property

    WriteOnly Property E5_case() As String
        Set(ByVal value As String)
            mE5_case = value
        End Set
    End Property

    WriteOnly Property E5_IsShortlegConnection() As Boolean
        Set(ByVal value As Boolean)
            mE5_IsShortLegConnection = value
        End Set
    End Property

    ''' <summary>
    ''' Length from work point to work point for E5 cases a and b. E5_L2 is the KL.z length, used
    ''' only by case c.
    ''' </summary>
    WriteOnly Property E5_L1() As Double
        Set(ByVal value As Double)
            mE5_L1 = value
        End Set
    End Property

    WriteOnly Property E5_L2() As Double
        Set(ByVal value As Double)
            mE5_L2 = value
        End Set
    End Property

    'F10.
    WriteOnly Property F10_LTBcase() As Int16
        Set(ByVal value As Int16)
        End Set
    End Property

    WriteOnly Property F10_Cb() As Double
        Set(ByVal value As Double)
            mF10_Cb = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in mF10_L. Zero means continuous lateral support, and both F10_Mn_LTB and Chapter_H
    ''' report it that way.
    ''' </summary>
    WriteOnly Property F10_Lb() As Double
        Set(ByVal value As Double)
            mF10_L = value
        End Set
    End Property


    WriteOnly Property DesignMethod_ASD_LRFD() As String
        Set(ByVal value As String)
            mDesignMethod = value
        End Set
    End Property

    WriteOnly Property Pax() As Double
        Set(ByVal value As Double)
            mPax = value
        End Set
    End Property

    WriteOnly Property Mxx() As Double
        Set(ByVal value As Double)
            mMxx = value
        End Set
    End Property

    WriteOnly Property Myy() As Double
        Set(ByVal value As Double)
            mMyy = value
        End Set
    End Property

    WriteOnly Property Mtorsion() As Double
        Set(ByVal value As Double)
            mMtorsion = value
        End Set
    End Property

    WriteOnly Property Fvv_X() As Double
        Set(ByVal value As Double)
            mFvv_x = value
        End Set
    End Property

    WriteOnly Property Fvv_Y() As Double
        Set(ByVal value As Double)
            mFvv_Y = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the principal moment that GetSectionStresses calculated, scaled by mcvM.
    ''' </summary>
    Property Muu() As Double
        Get
            Return mMuu * mcvM
        End Get
        Set(ByVal value As Double)
            mMuu = value
        End Set
    End Property

    Property Mvv() As Double
        Get
            Return mMvv * mcvM
        End Get
        Set(ByVal value As Double)
            mMvv = value
        End Set
    End Property

    ReadOnly Property Pc_C() As Double
        Get
            Return mPc_c * mcvP
        End Get
    End Property

    ReadOnly Property Pc_T() As Double
        Get
            Return mPc_t * mcvP
        End Get
    End Property

    ''' <summary>
    ''' Mcx and Mcw both return the major principal available moment, and Mcy and Mcz both return
    ''' the minor one. Chapter_H sets them inside Codecheck.
    ''' </summary>
    ReadOnly Property Mcx() As Double
        Get
            Return mF10_Mc1 * mcvM
        End Get
    End Property

    ReadOnly Property Mcy() As Double
        Get
            Return mF10_Mc2 * mcvM
        End Get
    End Property

    ReadOnly Property Mcw() As Double
        Get
            Return mF10_Mc1 * mcvM
        End Get
    End Property

    ReadOnly Property Mcz() As Double
        Get
            Return mF10_Mc2 * mcvM
        End Get
    End Property

    ''' <summary>
    ''' The available bending stresses at points 1 to 3 come from the mH2 fields.
    ''' Chapter_H_usingStresses computes each one as PhiB times the F10 capacity stress at that
    ''' point.
    ''' </summary>
    ReadOnly Property Fbw1() As Double
        Get
            Return mH2_Fcbw1 * mcvF
        End Get
    End Property

    ReadOnly Property Fbw2() As Double
        Get
            Return mH2_Fcbw2 * mcvF
        End Get
    End Property

    ReadOnly Property Fbw3() As Double
        Get
            Return mH2_Fcbw3 * mcvF
        End Get
    End Property

    ReadOnly Property Fbz1() As Double
        Get
            Return mH2_Fcbz1 * mcvF
        End Get
    End Property

    ReadOnly Property Fbz2() As Double
        Get
            Return mH2_Fcbz2 * mcvF
        End Get
    End Property

    ReadOnly Property Fbz3() As Double
        Get
            Return mH2_Fcbz3 * mcvF
        End Get
    End Property

    ''' <summary>
    ''' mIR describes which index holds which ratio. After the ReDim, any index the last check did
    ''' not write holds zero.
    ''' </summary>
    ReadOnly Property InterActionRatios() As Array
        Get
            Return mIR
        End Get
    End Property

    ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    ReadOnly Property MessagesCollection() As Collection
        Get
            Return mcolMessages
        End Get
    End Property

    ReadOnly Property UsingGeometricAxes() As Boolean
        Get

        End Get
    End Property

    ''' <summary>
    ''' Call this after the section and Fy are set, because the header already reads mS.ID. The
    ''' message collection is created here, so AddMessage works only within this call chain.
    ''' </summary>
    Sub Codecheck()
        ReDim mIR(50)
        mcolMessages = New Collection


        'Output to users. Title
        AddCalcDetails("AISC 360-16, single angle")

        'Design method
        AddCalcDetails("Design method = " + mDesignMethod)

        'Write the section details.
        AddCalcDetails("Section = " + mS.ID)

        AddCalcDetails("Steel Fy = " + (mFy * mcvF).ToString("0.0"))
        AddCalcDetails("")

        DisplaySectionProperties()

        'Gaurd against E5 inputs that should ignore the moments.
        Dim ss As String
        ' A nonzero Mxx or Myy with case a or b only adds a warning to the report and the
        ' messages. The check still runs with the moments included.
        If mE5_case = "a" Or mE5_case = "b" Then
            If Math.Abs(mMxx) > 0 Or Math.Abs(mMyy) > 0 Then
                ss = "Warning. E5.(a) or (b) selected but moments exist. Limits of E5.0 (3) exceeded"
                AddCalcDetails(ss)
                AddMessage(ss)
            End If
        End If
        AddCalcDetails("")


        ' The order matters. GetSectionStresses must run first because F10_Mn_LLB and fncMcr_F10_4
        ' read its principal stresses and mfb1. Chapter_H must run last because it combines mPnt,
        ' mPnc, mF10_Mn1, mF10_Mn2 and the shear strengths set by the chapters before it.
        GetSectionStresses()
        Chapter_D()
        Chapter_E5()
        Chapter_F10()
        Chapter_G()
        Chapter_H()


    End Sub

    ''' <summary>
    ''' Builds one report block. Principal properties stored as uu and vv are labelled ww and zz.
    ''' Each property is scaled by mcvL raised to its dimension: inertias by mcvL^4, moduli by
    ''' mcvL^3, radii and offsets by mcvL.
    ''' </summary>
    Private Sub DisplaySectionProperties()
        Dim ss As String
        ss = "Section properties" + vbCrLf
        ss = ss + mS.ID + vbCrLf
        If mUnits = "US" Then
            ss = ss + "Units : inches, kips, ksi" + vbCrLf
        Else
            ss = ss + "Units : mm, kN, kN-m, MPa" + vbCrLf
        End If

        ss = ss + "D = " & Format(mS.Depth * mcvL, "0.00") + "   B = " + Format(mS.Breadth * mcvL, "0.00") + "   tw = " + Format(mS.thickness * mcvL, "0.00") + vbCrLf
        ss = ss + "area = " & Format(mS.Area * mcvA, "#,0.00") + vbCrLf
        ss = ss + "Ixx  = " & Format(mS.Ixx * mcvL ^ 4, "#,0.00") + vbCrLf
        ss = ss + "Iyy  = " & Format(mS.Iyy * mcvL ^ 4, "#,0.00") + vbCrLf
        ss = ss + "Ixy   = " & Format(mS.Ixy * mcvL ^ 4, "#,0.00") + vbCrLf
        ' theta is held in radians and shown in degrees, so 0.7854 rad displays as 45.00 deg.
        ss = ss + mchrTheta + " = " & Format(mS.theta * 180 / Math.PI, "0.00") + " deg" + vbCrLf
        ss = ss + "Iww = " & Format(mS.Iuu * mcvL ^ 4, "#,0.000") + vbCrLf
        ss = ss + "Izz = " & Format(mS.Ivv * mcvL ^ 4, "#,0.000") + vbCrLf
        ss = ss + "J torsion = " & Format(mS.Jtorsion * mcvL ^ 4, "#,0.000") + vbCrLf
        ss = ss + "rxx = " & (mS.rxx * mcvL).ToString("#,0.000") + vbTab
        ss = ss + "ryy = " & (mS.ryy * mcvL).ToString("#,0.000") + vbCrLf
        ss = ss + "rww = " & (mS.ruu * mcvL).ToString("#,0.000") + vbCrLf
        ss = ss + "rzz = " & (mS.rvv * mcvL).ToString("#,0.000") + vbCrLf

        ss = ss + "Elastic section moduli at points" + vbCrLf
        ss = ss + "xx1 = " & Format(mS.Zxx1 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "xx2 = " & Format(mS.Zxx2 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "yy1 = " & Format(mS.Zyy1 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "yy2 = " & Format(mS.Zyy2 * mcvL ^ 3, "#,0.000") + vbCrLf

        ss = ss + "ww1 = " & Format(mS.Zuu1 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "ww2 = " & Format(mS.Zuu2 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "ww3 = " & Format(mS.Zuu3 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "zz1 = " & Format(mS.Zvv1 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "zz2 = " & Format(mS.Zvv2 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "zz3 = " & Format(mS.Zvv3 * mcvL ^ 3, "#,0.000") + vbCrLf
        ss = ss + "Z0 = " & Format(mS.Z0 * mcvL, "#,0.000") + vbCrLf
        ss = ss + "r0 = " & Format(mS.r0 * mcvL, "#,0.000") + vbCrLf
        ss = ss + "w0 = " & Format(mS.w0 * mcvL, "#,0.000") + vbCrLf

        ss = ss + mchrBeta + "w = " & Format(mS.Bw * mcvL, "#,0.000") + vbCrLf

        AddCalcDetails(ss)


    End Sub

    ''' <summary>
    ''' Turns the geometric-axis loads into principal moments, bending stresses at points 1 to 3,
    ''' axial stress, local shear and torsional shear stress. Chapter_F10, F10_Mn_LLB, fncMcr_F10_4
    ''' and Chapter_H read these results later.
    ''' </summary>
    Private Sub GetSectionStresses()

        'Member force stresses
        mfax = mPax / mS.Area

        'Bending . Resolve moments to principal axes.
        mMuu = mMxx * Math.Cos(-mS.theta) - mMyy * Math.Sin(-mS.theta)
        ' With the line above, this rotates by -theta: Muu = Mxx cos(theta) + Myy sin(theta) and
        ' Mvv = Myy cos(theta) - Mxx sin(theta). For example, theta = 45 deg, Mxx = 10 and Myy = 0
        ' give Muu = 7.07 and Mvv = -7.07.
        mMvv = mMxx * Math.Sin(-mS.theta) + mMyy * Math.Cos(-mS.theta)

        'Get stresses in 2-directions. Geometric axes first. Pt 1 and 2 may have bending sign reversal.
        mfbxx1 = -mMxx / mS.Zxx1
        ' Point 1 uses the negated moment and point 2 the moment as it is. Point 3 reuses point 2
        ' for xx bending and point 1 for yy bending, since it has no geometric moduli of its own.
        mfbxx2 = mMxx / mS.Zxx2
        mfbxx3 = mfbxx2
        mfbyy1 = -mMyy / mS.Zyy1
        mfbyy2 = mMyy / mS.Zyy2
        mfbyy3 = mfbyy1


        'Principal . U and V.
        mfbuu1 = -mMuu / mS.Zuu1
        mfbuu2 = -mMuu / mS.Zuu2
        ' A zero modulus at point 3 is taken as zero bending stress there, which avoids dividing
        ' by zero. The vv term below uses the same guard.
        If mS.Zuu3 = 0 Then
            mfbuu3 = 0
        Else
            mfbuu3 = -mMuu / mS.Zuu3
        End If

        mfbvv1 = mMvv / mS.Zvv1
        mfbvv2 = mMvv / mS.Zvv2
        If mS.Zvv3 = 0 Then
            mfbvv3 = 0
        Else
            mfbvv3 = mMvv / mS.Zvv3
        End If

        ' Besides feeding the report, mfb1 sets the sign of Bw in fncMcr_F10_4.
        mfb1 = mfbuu1 + mfbvv1      'Used for V.Q/Ib shear factor.
        mfb2 = mfbuu2 + mfbvv2      'Used for V.Q/Ib shear factor.
        mfb3 = mfbuu3 + mfbvv3      'Used for V.Q/Ib shear factor.

        'Total stresses at 1 and 2. 
        mf1 = mfb1 + mfax
        ' Axial stress adds equally to each point's combined bending stress. These totals f1 to f3
        ' are used only in the report.
        mf2 = mfb2 + mfax
        mf3 = mfb3 + mfax

        'Torsion contribution. Principal stress only.
        mfrvtorsion = mMtorsion * mS.thickness / mS.Jtorsion

        'Region between toe and root. C/2.
        'Shear factor for bending shear. Set to 1.5 for rectangular section.
        mShearFactorShort = fncGetShearMultiplier(mS.Breadth, mS.thickness, mS.cy, mS.Iyy)
        ' The short-leg factor uses Breadth with cy and Iyy, and the long-leg factor uses Depth
        ' with cx and Ixx. Each factor depends only on geometry, not on the load.
        mShearFactorLong = fncGetShearMultiplier(mS.Depth, mS.thickness, mS.cx, mS.Ixx)

        'Local shear stress.
        mfrv_X = mShearFactorShort * mFvv_x / (mS.Breadth * mS.thickness)
        ' Local shear stress is factor times shear divided by leg length times thickness. For
        ' example, a factor of 2.61 with Fvv_Y = 5 on a 4 x 0.5 leg gives 2.61 x 5 / 2 = 6.53 ksi.
        mfrv_Y = mShearFactorLong * mFvv_Y / (mS.Depth * mS.thickness)

        'Show values here
        AddCalcDetails("Resolved moments & Section stresses")
        AddCalcDetails("Design Member loads (Geometric axes)")
        AddCalcDetails("Pr    = " + Format(mPax * mcvP, "0.00"))
        AddCalcDetails("Mrx = " + Format(mMxx * mcvM, "0.00"))
        AddCalcDetails("Mry = " + Format(mMyy * mcvM, "0.00"))
        AddCalcDetails("Mrt = " + Format(mMtorsion * mcvM, "0.00"))
        AddCalcDetails("Frvx = " + Format(mFvv_x * mcvP, "0.00"))
        AddCalcDetails("Frvy = " + Format(mFvv_Y * mcvP, "0.00"))
        AddCalcDetails("Design Member loads (Principal axes)")
        AddCalcDetails("Mrw = " + Format(mMuu * mcvM, "0.00"))
        AddCalcDetails("Mrz = " + Format(mMvv * mcvM, "0.00"))
        AddCalcDetails("Mrt = " + Format(mMtorsion * mcvM, "0.00"))

        AddCalcDetails("Stresses- Geometric axes")
        AddCalcDetails("frax    = " + Format(mfax * mcvF, "0.00"))
        AddCalcDetails("frbxx 1 = " + Format(mfbxx1 * mcvF, "0.00"))
        AddCalcDetails("frbxx 2 = " + Format(mfbxx2 * mcvF, "0.00"))
        AddCalcDetails("frbxx 3 = " + Format(mfbxx3 * mcvF, "0.00"))
        AddCalcDetails("frbyy 1 = " + Format(mfbyy1 * mcvF, "0.00"))
        AddCalcDetails("frbyy 2 = " + Format(mfbyy2 * mcvF, "0.00"))
        AddCalcDetails("frbyy 3 = " + Format(mfbyy3 * mcvF, "0.00"))

        AddCalcDetails("Stresses - principal axes ")
        AddCalcDetails("frax    = " + Format(mfax * mcvF, "0.00"))
        AddCalcDetails("frbww 1 = " + Format(mfbuu1 * mcvF, "0.00"))
        AddCalcDetails("frbww 2 = " + Format(mfbuu2 * mcvF, "0.00"))
        AddCalcDetails("frbww 3 = " + Format(mfbuu3 * mcvF, "0.00"))
        AddCalcDetails("frbzz 1 = " + Format(mfbvv1 * mcvF, "0.00"))
        AddCalcDetails("frbzz 2 = " + Format(mfbvv2 * mcvF, "0.00"))
        AddCalcDetails("frbzz 3 = " + Format(mfbvv3 * mcvF, "0.00"))

        AddCalcDetails("Shear stresses.  Uses shear flow, Vb.Q/I.t, rather than 1.5 factor")
        AddCalcDetails("frv.x  = " + mShearFactorShort.ToString("0.00") + " Frx/B.t  = " + Format(mfrv_X * mcvF, "0.00"))
        AddCalcDetails("frv.y  = " + mShearFactorLong.ToString("0.00") + " Fry/D.t  = " + Format(mfrv_Y * mcvF, "0.00"))
        AddCalcDetails("frv.T  = MrT.t/J     = " + Format(mfrvtorsion * mcvF, "0.00"))

        AddCalcDetails("Combined principal stresses. fb = bending at points 1, 2, 3")
        AddCalcDetails("frb1 = " + Format(mfb1 * mcvF, "0.00") + "    f1 = frb1 + fra = " + Format(mf1 * mcvF, "0.00"))
        AddCalcDetails("frb2 = " + Format(mfb2 * mcvF, "0.00") + "    f2 = frb2 + fra = " + Format(mf2 * mcvF, "0.00"))
        AddCalcDetails("frb3 = " + Format(mfb3 * mcvF, "0.00") + "    f3 = frb3 + fra = " + Format(mf3 * mcvF, "0.00"))
        AddCalcDetails("")

    End Sub

    Private Function fncGetShearMultiplier(ByVal D As Double, ByVal t As Double, ByVal yheel As Double, ByVal Ival As Double)
        Dim Vr As Double        'Fraction of shear that produces bending.
        Dim Acalc As Double
        Dim ycalc As Double
        Dim Qcalc As Double
        Dim sfa As Double
        Vr = 1

        Acalc = (D - yheel) * t
        ycalc = (D - yheel) / 2
        Qcalc = Vr * Acalc * ycalc
        Dim Vq_Ibcalc As Double
        Vq_Ibcalc = Qcalc / (Ival * t)
        Dim rectangular_shearstress As Double
        rectangular_shearstress = Vr / (D * t)

        sfa = Vq_Ibcalc / rectangular_shearstress

        Return sfa

    End Function

    ''' <summary>
    ''' Tension yield strength on the gross area, with no net-area or rupture check. Chapter_H
    ''' applies phi or 1/omega to mPnt.
    ''' </summary>
    Private Sub Chapter_D()
        AddCalcDetails("D Tension")
        mPnt = mS.Area * mFy
        AddCalcDetails("Pn(t) = " + Format(mPnt * mcvP, "0.000") + vbCrLf)

    End Sub

    ''' <summary>
    ''' Finds the governing Lc/r for the chosen E5 case. It then takes the smaller of the flexural
    ''' (E3) critical stress and, for thin legs, the flexural-torsional (E4) one. Next it reduces
    ''' the area of slender legs under E7 and stores Pn = Fcr x Ae in mPnc.
    ''' </summary>
    Private Sub Chapter_E5()
        AddCalcDetails("E5 Single angle compression members")
        Dim rx As Double
        Dim Lcx As Double   'Lc is effective length. L~ slenderness ratio. 
        Dim flamdar As Double


        Dim ss As String = ""

        'Gaurd against E5 inputs that should ignore the moments.
        If mE5_case = "a" Or mE5_case = "b" And mS.IsEqualAngle = False Then
            ' For example, an 8 x 4 unequal angle gives D/B = 2.0 and is flagged. Only a warning
            ' is issued, and the check continues.
            If mS.Depth / mS.Breadth >= 1.7 Then
                ss = "Unequal angle. D/B >= 1.7. (E5.0 Item (5))"
                AddCalcDetails(ss)
                AddMessage(ss)
            End If
        End If

        'Miscellaneous input checks.
        If (mE5_case = "a" Or mE5_case = "b") And mE5_L1 = 0 Then
            ' A zero length is reported but not rejected. The case a and b formulas then start
            ' from L/r = 0, so case a gives Lc/r = 72.
            AddCalcDetails("E5.(a), (b)  L wp-wp = zero.")
            AddMessage("E5.(a), (b) L wp-wp = zero.")
        ElseIf (mE5_case = "a" Or mE5_case = "b") And mE5_L1 > 0 Then
            AddCalcDetails("E5.(a), (b) L wp-wp = " + (mE5_L1 * mcvL).ToString("0.0"))
        End If

        'Get Lcx/rx, depending on case
        Select Case mE5_case
            ' Starts from L/ryy, and that value stands for equal angles and for unequal angles
            ' connected by the long leg. See fncE5_a_1 for the two slenderness ranges.
            Case "a"
                rx = mS.ryy
                Lcx = mE5_L1
                '- Gave rx about UU.
                flamdar = fncE5_a_1(Lcx, rx)
                If mS.IsEqualAngle Then
                    ss = "E5.(a).(1)."
                Else
                    If Not mE5_IsShortLegConnection Then
                        ss = "E5.(a).(1), Use ra = ryy =" + (mS.ryy * mcvL).ToString("0.00") + _
                     "  L/ra = " + (Lcx / rx).ToString("0.00")
                    Else
                        ' An unequal angle connected by its short leg recomputes from L/rxx and
                        ' adds 4[(D/B)^2 - 1]. The result is kept at no less than 0.95 L/rzz. With
                        ' D/B = 1.5 the increment is 4 x 1.25 = 5.
                        rx = mS.rxx
                        Lcx = mE5_L1
                        flamdar = fncE5_a_1(Lcx, rx)

                        'b/t not limited below 1.7 for shortleg connected. Equation on pdf is wrong. 
                        flamdar = flamdar + 4 * (((mS.Depth / mS.Breadth) ^ 2) - 1)
                        flamdar = Math.Max(flamdar, 0.95 * Lcx / (mS.rzz))
                        ss = "E5.(a).(2), Use ra = rxx =" + (mS.rxx * mcvL).ToString("0.00") + _
                      "  L/ra = " + (Lcx / rx).ToString("0.00")
                    End If
                End If
                AddCalcDetails(ss + "  Lc/r used = " + flamdar.ToString("0.00"))

            ' Has the same structure as case a, with the E5(b) formula. For a short-leg connection
            ' it adds 6[(D/B)^2 - 1] and keeps at least 0.82 L/rzz, so D/B = 1.5 adds 7.5.
            Case "b"
                rx = mS.ryy
                Lcx = mE5_L1
                '- Gave rx about UU.
                flamdar = fncE5_b_1(Lcx, rx)
                'Look for special cases.                
                If mS.IsEqualAngle Then
                    'Uses mE5_L1. 
                    ss = "E5.(b).(1)."
                Else
                    If Not mE5_IsShortLegConnection Then
                        'Uses mE5_L1. 
                        ss = "E5.(b).(1), (ryy)."
                    ElseIf mS.IsEqualAngle = False Then
                        'b/t not limited below 1.7 for shortleg connected. Equation on pdf is wrong. 
                        rx = mS.rxx
                        Lcx = mE5_L1
                        flamdar = fncE5_b_1(Lcx, rx)
                        flamdar = flamdar + 6 * (((mS.Depth / mS.Breadth) ^ 2) - 1)
                        flamdar = Math.Max(flamdar, 0.82 * Lcx / (mS.rzz))
                        ss = "E5.(b).(2), (rxx)."
                    End If

                End If
                AddCalcDetails(ss + "  Lc/r used = " + flamdar.ToString("0.00"))
            ' Uses KL.z over rzz directly. A zero length leaves flamdar at zero and is only
            ' reported as a message. Any other case string shows a message box and leaves flamdar
            ' at zero for the steps below.
            Case "c"
                rx = mS.rzz
                Lcx = mE5_L2
                flamdar = Lcx / rx
                AddCalcDetails("E5(a) or (b) not used. Lc/r = KL.z/rz.")
                AddMessage("E5(a) or (b) not used. Lc/r = KL.z/rz.")
                If Lcx = 0 Then
                    'Not applicable.
                    AddMessage("KL.z = zero.")
                Else
                    AddCalcDetails("Lc = KL.z = " + (Lcx * mcvL).ToString("0.0"))
                End If
            Case Else
                MsgBox("cAISC_360_16. Fallthrough in Chapter E5")
        End Select

        ' Exceeding 200 adds a warning only. The strength calculation goes on with the same
        ' slenderness.
        If flamdar > 200 Then
            AddCalcDetails("E5 Warning. Lc/r > 200 (E5.0 Item (4))")
            AddMessage("E5 Warning. Lc/r =" + flamdar.ToString("0") + " > 200 (E5. Item (4) of (1) to (5))")
        End If


        'Check for E3 slenderness controlling.
        Dim Fey As Double
        ' The Euler stress comes from the governing slenderness. With Lc/r = 100, Fe = 9.87 x
        ' 29000 / 10000 = 28.6 ksi.
        Fey = Math.PI ^ 2 * mEyoung / flamdar ^ 2
        Dim Fcr_E3 As Double
        Fcr_E3 = fncFcr(Fey)
        AddCalcDetails("E5. Getting E3. Fcr.  For Lc/r of " + flamdar.ToString("0.00") + "  Fe = " + (Fey * mcvF).ToString("0.00"))
        AddCalcDetails(" Fcr (E3.) = " + (Fcr_E3 * mcvF).ToString("0.00"))

        Dim Bt As Double
        Dim eqTbyB As Double
        ' Uses the longer leg's width-to-thickness ratio. For Fy = 36 the limit 0.71 sqrt(E/Fy) is
        ' about 20.2, so a leg with b/t = 16 skips E4. Setting Fcr_E4 = Fy then lets the E3 value
        ' govern, since fncFcr never returns more than Fy.
        Bt = Math.Max(mS.Depth, mS.Breadth) / mS.thickness
        eqTbyB = Math.Sqrt(mEyoung / mFy)
        Dim Fcr_E4 As Double
        If Bt <= 0.71 * eqTbyB Then
            'E7 is for E3, with sections that are slender.
            Fcr_E4 = mFy
            AddCalcDetails("E5. b/t <= 0.71*sqr(E/Fy). LTB not considered for Axial load")
        Else
            AddCalcDetails("E5. b/t > 0.71*sqr(E/Fy). LTB is considered for Axial load")

            Dim Fe As Double

            ' Passes the same length for x, y and torsional buckling, with rxx and ryy as the
            ' flexural radii. The result is the root found by the stepping search.
            Fe = fncFe_E4_4(Lcx, mS.rxx, Lcx, mS.ryy, Lcx)

            Fcr_E4 = fncFcr(Fe)


            AddCalcDetails("E5. Getting E4. Fcr.  For Lc/r of " + flamdar.ToString("0.00") + " Fcr (E4.) = " + (Fcr_E4 * mcvF).ToString("0.00"))
        End If

        'Use the smallest design strength.
        Dim Fcr_controls As Double
        Fcr_controls = Math.Min(Fcr_E3, Fcr_E4)

        'E7, Reduced area.
        Dim Ae As Double
        Dim dA_angle As Double
        ' Checks each leg separately under E7 against the controlling Fcr and sums the removed
        ' areas. Legs that are not slender remove nothing.
        dA_angle = fncE7_deltaAe(mS.Depth, mS.thickness, Fcr_controls)
        dA_angle = dA_angle + fncE7_deltaAe(mS.Breadth, mS.thickness, Fcr_controls)
        Ae = mS.Area - dA_angle
        ' Written into the section object so that Pn and the report both use the reduced area.
        mS.AreaEff = Ae
        AddCalcDetails("E7 check for slenderness, Ae  = " + Format(mS.AreaEff * mcvA, "0.000") + "    Ag  = " + (mS.Area * mcvA).ToString("0.000"))


        mFcr_1 = Fcr_controls
        mPnc = mFcr_1 * mS.AreaEff
        AddCalcDetails("Pn.compression = Fcr * Ae, Ag  = " + (mPnc * mcvP).ToString("0.00") + vbCrLf)
    End Sub

    ''' <summary>
    ''' Returns the area lost from one leg of width B. The leg is fully effective when b/t &lt;=
    ''' lambda_r sqrt(Fy/Fcr), with lambda_r = 0.45 sqrt(E/Fy). Example with Fy = Fcr = 36: lambda_r
    ''' = 12.77, and a 4 x 0.25 leg has b/t = 16. Then Fel = (1.49 x 12.77/16)^2 x 36 = 50.9 and
    ''' sqrt(Fel/Fcr) = 1.189, so be = 4 x (1 - 0.22 x 1.189) x 1.189 = 3.51. That leg loses 0.12.
    ''' </summary>
    Private Function fncE7_deltaAe(ByVal B As Double, ByVal T As Double, ByVal Fcr As Double)
        'E7 applies to E3, with sections that are slender. Here its used with E5.
        Dim be As Double
        Dim deltaA As Double
        Dim k As Double
        Dim bksi As Double
        Dim lamdaR As Double
        bksi = B / T
        lamdaR = 0.45 * Math.Sqrt(mEyoung / mFy)
        ' A lower Fcr raises this limit, so lightly stressed legs stay fully effective. For
        ' example, Fcr = Fy/4 doubles the limit.
        If bksi <= lamdaR * Math.Sqrt(mFy / Fcr) Then
            deltaA = 0.0
            AddCalcDetails("E7 leg check. " + mchrLambda + " = " + bksi.ToString("0.00") + "    " + mchrLambda + "r =  " + lamdaR.ToString("0.00") + "   be = b = " + (B * mcvL).ToString("0.00"))
        Else
            Dim c1 As Double
            Dim Fel As Double
            c1 = 0.22
            k = 1.49
            Fel = (k * lamdaR / bksi) ^ 2 * mFy
            be = B * (1 - c1 * Math.Sqrt(Fel / Fcr)) * Math.Sqrt(Fel / Fcr)
            deltaA = (B - be) * T
            AddCalcDetails("E7 leg check. " + mchrLambda + " = " + bksi.ToString("0.00") + "    " + mchrLambda + "r =  " + lamdaR.ToString("0.00") + "   b = " + (B * mcvL).ToString("0.00") + "   be = " + (be * mcvL).ToString("0.00"))
        End If
        Return deltaA
    End Function

    ''' <summary>
    ''' E5(a) equivalent slenderness, with two linear ranges split at L/r = 80. L/r = 60 gives 72 +
    ''' 45 = 117, and L/r = 100 gives 32 + 125 = 157.
    ''' </summary>
    Private Function fncE5_a_1(ByVal L As Double, ByVal ra As Double)
        Dim Lr As Double
        Lr = L / ra
        Dim slend As Double
        'Uses rx=ryy.

        If Lr <= 80 Then
            slend = 72 + 0.75 * Lr
        Else
            slend = 32 + 1.25 * Lr
        End If

        Return slend
    End Function


    ''' <summary>
    ''' E5(b) equivalent slenderness, split at L/r = 75. L/r = 60 gives 60 + 48 = 108, and L/r = 100
    ''' gives 45 + 100 = 145.
    ''' </summary>
    Private Function fncE5_b_1(ByVal L As Double, ByVal ra As Double)
        Dim Lr As Double
        Lr = L / ra
        Dim slend As Double
        'Uses rx=ryy.

        If Lr <= 75 Then
            slend = 60 + 0.8 * Lr
        Else
            slend = 45 + Lr
        End If

        Return slend
    End Function

    ''' <summary>
    ''' Computes the E3 critical stress. With Fy = 36 and Fe = 36 the ratio is 1, giving 0.658 x 36
    ''' = 23.7. With Fe = 10 the ratio is 3.6, above 2.25, giving 0.877 x 10 = 8.77. Both branches
    ''' write their equation label to the report.
    ''' </summary>
    Private Function fncFcr(ByVal lFe As Double) As Double
        Dim Fcr As Double
        If mFy / lFe <= 2.25 Then
            Fcr = 0.658 ^ (mFy / lFe) * mFy
            AddCalcDetails("Fcr using (E3-2)")
        Else
            Fcr = 0.877 * lFe
            AddCalcDetails("Fcr using (E3-3)")
        End If

        Return Fcr
    End Function

    ''' <summary>
    ''' Finds the flexural-torsional buckling stress as the smallest root of (F - Fex)(F - Fey)(F -
    ''' Fez) - F^2 (F - Fey)(Z0/r0)^2 - F^2 (F - Fez)(w0/r0)^2 = 0. It steps F up from zero until
    ''' the expression is no longer negative. Cw is zero, so Fez reduces to G J / (A r0^2).
    ''' </summary>
    Private Function fncFe_E4_4(ByVal Lcx As Double, ByVal rx As Double, _
                               ByVal Lcy As Double, ByVal ry As Double, ByVal Lcz As Double)
        'Uses C4-2. Buckling interaction.
        Dim Fez As Double
        Dim Fex As Double
        Dim Fey As Double
        Dim Cw As Double
        Dim H As Double
        Dim G As Double = 11200

        Cw = 0
        Fex = Math.PI ^ 2 * mEyoung / (Lcx / rx) ^ 2
        Fey = Math.PI ^ 2 * mEyoung / (Lcy / ry) ^ 2
        Fez = (Math.PI ^ 2 * mEyoung * Cw / Lcz ^ 2 + G * mS.Jtorsion) * 1 / (mS.Area * mS.r0 ^ 2)

        ' H is only written to the report, and the root search below does not use it.
        H = 1 - (mS.Z0 ^ 2 + mS.w0 ^ 2) / (mS.r0 ^ 2)

        'Shear center center equals centroid. Ref AISC C4-2
        'Ref .. F.A. Westerman, " Torsional Flexural buckling of equal angles" Eng J, Vol 8, No 3, July 1980, pp 150-153.?
        AddCalcDetails("C4. Compression, flexural torsional buckling, (FTB)")
        AddCalcDetails("H   = " + Format(H, "0.00e+00"))
        AddCalcDetails("Fex  = " + Format(Fex * mcvF, "0.00e+00"))
        AddCalcDetails("Fey  = " + Format(Fey * mcvF, "0.00e+00"))
        AddCalcDetails("Fez  = " + Format(Fez * mcvF, "0.00e+00"))

        Dim dFd As Double
        Dim FdLoop As Double
        Dim xx As Double
        Dim yy As Double
        Dim zz As Double
        Dim solution As Double

        Dim Fy_local As Double
        ' Steps of Fy/1000, for example 0.036 ksi at Fy = 36, set the accuracy. The returned value
        ' is the first step at or past the root.
        dFd = mFy / 1000
        yy = 100
        FdLoop = 0

        'Always solve for the first root = y-ish..
        Do
            ' At F = 0 only -Fex Fey Fez remains, which is negative when all three stresses are
            ' positive. The first pass therefore always steps.
            xx = (FdLoop - Fex) * (FdLoop - Fey) * (FdLoop - Fez)
            yy = FdLoop ^ 2 * (FdLoop - Fey) * (mS.Z0 / mS.r0) ^ 2
            zz = FdLoop ^ 2 * (FdLoop - Fez) * (mS.w0 / mS.r0) ^ 2
            solution = xx - yy - zz
            If solution < 0 Then
                FdLoop = FdLoop + dFd
                Fy_local = FdLoop
            Else
                Exit Do
            End If

        Loop

        'Use least large root.
        AddCalcDetails("unequal L, Fe (E4-4) = " + Format(FdLoop * mcvF, "0.00"))


        Return FdLoop


    End Function

    ''' <summary>
    ''' Returns an elastic buckling stress Fe and the slenderness pi sqrt(E/Fe) that would give that
    ''' Euler stress. For example, Fe = 28.6 ksi maps back to about 100. Equal legs use the
    ''' closed-form quadratic root. Unequal legs use the same stepping search as fncFe_E4_4.
    ''' </summary>
    Private Sub GetFe_ASD_nu_from1989(ByRef Fe As Double, ByRef kl_rEquiv As Double)
        Dim Fez As Double
        Dim Few As Double
        Dim Fe_fileJ As Double
        Const CW As Double = 11600
        Dim H As Double

        ' In this routine H enters the equal-leg closed form, unlike in fncFe_E4_4.
        H = 1 - (mS.Z0 ^ 2 + mS.w0 ^ 2) / (mS.r0 ^ 2)

        'Torsional component with Element 18.
        Fe_fileJ = CW * mS.Jtorsion / (mS.Area * mS.r0 ^ 2)

        'Shear center center equals centroid. Ref AISC C4-2
        'Ref .. F.A. Westerman, " Torsional Flexural buckling of equal angles" Eng J, Vol 8, No 3, July 1980, pp 150-153.?
        AddCalcDetails("C4. Compression, flexural torsional buckling, (FTB)")
        AddCalcDetails("H   = " + Format(H, "0.00e+00"))
        AddCalcDetails("Few  = " + Format(Few * mcvF, "0.00e+00"))
        AddCalcDetails("Fez  = " + Format(Fez * mcvF, "0.00e+00"))
        AddCalcDetails("Fej  = " + Format(Fe_fileJ * mcvF, "0.00e+00"))

        ' Equal legs are detected by exact equality of Depth and Breadth, not by IsEqualAngle.
        If mS.Depth = mS.Breadth Then
            Fe = ((Few + Fe_fileJ) / (2 * H)) * (1 - Math.Sqrt(1 - 4 * Few * Fe_fileJ * H / (Few + Fe_fileJ) ^ 2))
            AddCalcDetails("equal L, (C4-1) Fe  = " + Format(Fe * mcvF, "0.00"))
        Else
            Dim dFd As Double
            Dim xx As Double
            Dim yy As Double
            Dim zz As Double
            Dim solution As Double

            Dim Fy_local As Double
            dFd = mFy / 1000
            yy = 100
            Fe = 0

            'Always solve for the first root = y-ish..
            Do
                xx = (Fe - Fez) * (Fe - Few) * (Fe - Fe_fileJ)
                yy = Fe ^ 2 * (Fe - Few) * (mS.Z0 / mS.r0) ^ 2
                zz = Fe ^ 2 * (Fe - Fez) * (mS.w0 / mS.r0) ^ 2
                solution = xx - yy - zz
                If solution < 0 Then
                    Fe = Fe + dFd
                    Fy_local = Fe
                Else
                    Exit Do
                End If

            Loop
            AddCalcDetails("unequal L, Fe (E4-4) = " + Format(Fe * mcvF, "0.00"))

        End If

        'Doesnt seem a practical way to use equivalent kl, , because lots of steps.
        kl_rEquiv = Math.PI * Math.Sqrt(mEyoung / Fe)

    End Sub

    ''' <summary>
    ''' Combines yielding, lateral-torsional buckling and leg local buckling into one nominal moment
    ''' per principal axis. A -1 from the LTB or LLB routine means the limit does not apply and is
    ''' left out of the minimum. The capacity stresses at points 1 to 3 are then Mn divided by the
    ''' absolute modulus at each point.
    ''' </summary>
    Private Sub Chapter_F10()

        'F10.2. From AISC Design examples, p268.
        Dim Mn_LLB_major As Double
        Dim Mn_LLB_minor As Double
        Dim Mn_LTB As Double
        Dim Mn_YLD1 As Double
        Dim Mn_YLD2 As Double

        AddCalcDetails("F10.  Single angles")

        'F10. Equations are for principal axes only.
        'F10.1 Yielding
        F10_1_Mn_YLD(Mn_YLD1, Mn_YLD2)

        'F10.2 LTB. ww.
        Mn_LTB = F10_Mn_LTB()         '-1 = LTB not applicable.

        'F10.3. Local LLB. Returns -1 = Not applicable. 
        F10_Mn_LLB(Mn_LLB_major, Mn_LLB_minor)

        'Minimum. Mn YLD first to initialize
        If Mn_LTB = -1 Then
            mF10_Mn1 = Mn_YLD1
        Else
            mF10_Mn1 = Math.Min(Mn_YLD1, Mn_LTB)
        End If
        ' For example, YLD1 = 300, LTB = -1 and LLB major = 250 give Mn1 = 250. With LLB major at
        ' -1, Mn1 stays 300.
        If Mn_LLB_major > 0 Then
            mF10_Mn1 = Math.Min(mF10_Mn1, Mn_LLB_major)
        End If

        'Fb stresses
        mF10_fbuu1 = mF10_Mn1 / Math.Abs(mS.Zuu1)
        mF10_fbuu2 = mF10_Mn1 / Math.Abs(mS.Zuu2)
        mF10_fbuu3 = mF10_Mn1 / Math.Abs(mS.Zuu3)

        'Local LLB. Minor.
        If Mn_LLB_minor = -1 Then
            ' The minor axis has no LTB term, so only yielding and a positive LLB value compete.
            mF10_Mn2 = Mn_YLD2
        Else
            mF10_Mn2 = Math.Min(Mn_YLD2, Mn_LLB_minor)
        End If

        mF10_fbvv1 = mF10_Mn2 / Math.Abs(mS.Zvv1)
        mF10_fbvv2 = mF10_Mn2 / Math.Abs(mS.Zvv2)
        mF10_fbvv3 = mF10_Mn2 / Math.Abs(mS.Zvv3)

        AddCalcDetails("")
        AddCalcDetails("F10 Mn major (ww) = " + (mF10_Mn1 * mcvM).ToString("0.00"))
        AddCalcDetails("F10 Mn minor (zz) = " + (mF10_Mn2 * mcvM).ToString("0.00"))
        AddCalcDetails("")

    End Sub


    ''' <summary>
    ''' The yield moment at each point uses the absolute modulus times Fy. Example: Muu1 = 200, Muu2
    ''' = 150 and Muu3 = 180 give Mn_YLD1 = 1.5 x 150 = 225, and point 3 gives 270, which does not
    ''' govern.
    ''' </summary>
    Private Sub F10_1_Mn_YLD(ByRef Mn_YLD1 As Double, ByRef Mn_YLD2 As Double)
        'Mn_YLD = 1.5 * My (yield) for principal axes.
        Dim Muu1 As Double
        Dim Muu2 As Double
        Dim Muu3 As Double
        Dim Mvv1 As Double
        Dim Mvv2 As Double
        Dim Mvv3 As Double
        Muu1 = Math.Abs(mS.Zuu1 * mFy)
        Muu2 = Math.Abs(mS.Zuu2 * mFy)
        Muu3 = Math.Abs(mS.Zuu3 * mFy)
        Mvv1 = Math.Abs(mS.Zvv1 * mFy)
        Mvv2 = Math.Abs(mS.Zvv2 * mFy)
        Mvv3 = Math.Abs(mS.Zvv3 * mFy)
        ' 1.5 times the smallest elastic yield moment among points 1, 2 and 3 on each principal
        ' axis (F10-1). A zero modulus at point 3 is skipped.
        Mn_YLD1 = 1.5 * Math.Min(Muu1, Muu2)
        If Muu3 > 0 Then Mn_YLD1 = Math.Min(Mn_YLD1, 1.5 * Muu3)
        Mn_YLD2 = 1.5 * Math.Min(Mvv1, Mvv2)
        If Mvv3 > 0 Then Mn_YLD2 = Math.Min(Mn_YLD2, 1.5 * Mvv3)


        AddCalcDetails("F10.1 Yielding. principal axes.")
        AddCalcDetails(" My  for points   1          2         3")
        AddCalcDetails(" ww           " + (Muu1 * mcvM).ToString("0.00") + "    " + (Muu2 * mcvM).ToString("0.00") + _
                       "    " + (Muu3 * mcvM).ToString("0.00"))
        AddCalcDetails(" zz            " + (Mvv1 * mcvM).ToString("0.00") + "    " + (Mvv2 * mcvM).ToString("0.00") + _
                       "    " + (Mvv3 * mcvM).ToString("0.00"))
        AddCalcDetails("Mn YLD ww = 1.5 * My.ww min = " + (Mn_YLD1 * mcvM).ToString("0.00"))
        AddCalcDetails("Mn YLD zz = 1.5 * My.zz min = " + (Mn_YLD2 * mcvM).ToString("0.00"))
        AddCalcDetails("")

    End Sub

    ''' <summary>
    ''' Returns -1 when Lb is zero. Otherwise it compares My = Zuu1 x Fy with the elastic Mcr.
    ''' My/Mcr &lt;= 1 uses F10-2, capped at 1.5 My, and larger ratios use F10-3. Example: My/Mcr =
    ''' 0.25 gives 1.335 My, and 0.04 would give 1.686 My but is capped at 1.5 My. A ratio of 2
    ''' gives 0.835 Mcr.
    ''' </summary>
    Private Function F10_Mn_LTB() As Double
        'LTB, F10-2.

        Dim Mr As Double        'Elastic buckling moment Mcr
        Dim LTB_Mn As Double    'output. LTB is -1.
        Dim mult As Double
        Dim Mmax As Double      'Max moment in span, outer fibre compression
        Dim My_YLD As Double    'My is yield moment
        Dim ss As String

        AddCalcDetails("F10.2 LTB")
        AddCalcDetails("Lb = " + (mF10_L * mcvL).ToString("0.00") + "    Cb = " + mF10_Cb.ToString("0.00"))
        If mF10_L = 0 Then
            'Continuous edge support assumes inelastic. Use F10-2 or F10-3
            Mr = -1
            ss = "Lb = zero. LTB not considered"
            AddCalcDetails(ss)
            AddMessage(ss)
        Else
            AddCalcDetails("F10.2(1). Principal axes")
            'Use RX, RY.
            Mr = fncMcr_F10_4
            My_YLD = mS.Zuu1 * mFy
        End If

        ' Mr is -1 only on the Lb = 0 path, so the value serves as the not-applicable flag for the
        ' report and the branch below.
        If Mr <> -1 Then
            AddCalcDetails("Mcr (F10-4)    = " + (Mr * mcvM).ToString("0.00"))
            AddCalcDetails("My  (F10-2,3) = " + (My_YLD * mcvM).ToString("0.00"))
        End If

        If Mr = -1 Then
            LTB_Mn = -1
        ElseIf My_YLD / Mr <= 1 Then
            LTB_Mn = Math.Min((1.92 - 1.17 * Math.Sqrt(My_YLD / Mr)) * My_YLD, 1.5 * My_YLD)
            AddCalcDetails("Mn LTB (F10-2) = " + (LTB_Mn * mcvM).ToString("0.00"))
        Else
            LTB_Mn = (0.92 - 0.17 * Mr / My_YLD) * Mr
            AddCalcDetails("Mn LTB (F10-3) = " + (LTB_Mn * mcvM).ToString("0.00"))
        End If
        AddCalcDetails("")

        F10_Mn_LTB = LTB_Mn

    End Function

    ''' <summary>
    ''' Computes the elastic LTB moment from area, the minor principal radius rvv, thickness, Cb and
    ''' Lb. With Bw = 0 the bracket reduces to 1, leaving 261000 A r t Cb / (8 Lb). F10_Mn_LTB calls
    ''' this only when Lb is not zero.
    ''' </summary>
    Private Function fncMcr_F10_4()
        'Return Mcr. Mr for F10-2
        Dim Area As Double
        Dim r2 As Double
        Dim t As Double
        Dim Bw As Double
        Dim Cb As Double
        Dim Lb As Double

        Area = mS.Area
        r2 = mS.rvv
        t = mS.thickness
        'Cw can be negative. See F10-4 description in spec for guidance.
        'The larger the value of Cw, the greater the twist at the free end. 
        Bw = mS.Bw          'See cSectionAngle for function.
        Cb = mF10_Cb        '2.87*E*Ib(outstanding leg)*ho/Lb^2*(1+(1.2(hg/Lb)^2)^0.5)
        'ho = Y distance between flange centrids, not ro, the polar semimajor radius.
        Lb = mF10_L
        'Cw can be + or - depending on whether upper leg is in bending compression or not.
        If mS.IsEqualAngle Then
            ' Equal legs drop the Bw term. For unequal legs the sign depends on mfb1, so
            ' GetSectionStresses must have run first.
            Bw = 0
        Else
            'Bw computed for bending compression at upper point. If bending compression is in lower flange then stress fb1 will be negative. 
            'Bw only applies to uppermost point.
            If mfb1 > 0 Then
                Bw = -mS.Bw
            Else
                Bw = mS.Bw
            End If
        End If

        ' A positive Bw adds to both parts of the bracket and raises Mcr. A negative Bw subtracts,
        ' so the same geometry gives a lower Mcr when point 1 is in compression.
        fncMcr_F10_4 = 261000 * Area * r2 * t * Cb / (8 * Lb) * (Math.Sqrt(1 + (4.4 * Bw * r2 / (Lb * t)) ^ 2) + 4.4 * Bw * r2 / (Lb * t))

    End Function

    ''' <summary>
    ''' Classifies each leg by b/t against 0.54 and 0.91 sqrt(E/Fy), which are about 15.3 and 25.8
    ''' at Fy = 36. Point 1 uses the Depth leg and point 2 the Breadth leg. Only points whose
    ''' principal bending stress is compressive get a strength, and the others hold -1.
    ''' </summary>
    Private Sub F10_Mn_LLB(ByRef Mn_LLB_major As Double, ByRef Mn_LLB_minor As Double, Optional ByVal UseGeometricAxes As Boolean = False)
        'F10.2 LLB. Mn_LLB.  Returns -1 if not applicable.
        Dim fbuu1 As Double
        Dim fbuu2 As Double
        Dim fbvv1 As Double
        Dim fbvv2 As Double
        Dim Mn_LLB_uu1 As Double
        Dim Mn_LLB_uu2 As Double
        Dim Mn_LLB_vv1 As Double
        Dim Mn_LLB_vv2 As Double
        Dim temp As Double
        Dim b_t As Double
        Dim c_t As Double

        AddCalcDetails("F10.3 Leg local buckling")
        Dim LegLocalM1 As Int16
        Dim LegLocalM2 As Int16

        ' For example, Fy = 36 with Depth 6 and thickness 0.3125 gives 19.2, which classes that
        ' leg as non-compact.
        If mS.Depth / mS.thickness <= 0.54 * Math.Sqrt(mEyoung / mFy) Then
            LegLocalM1 = 1
            AddCalcDetails("Section is compact")
        ElseIf mS.Depth / mS.thickness <= 0.91 * Math.Sqrt(mEyoung / mFy) Then
            LegLocalM1 = 2
            AddCalcDetails("Section is non-compact")
        Else
            LegLocalM1 = 3
            AddCalcDetails("Section is slender")
        End If

        If mS.Breadth / mS.thickness <= 0.54 * Math.Sqrt(mEyoung / mFy) Then
            LegLocalM2 = 1
        ElseIf mS.Breadth / mS.thickness <= 0.91 * Math.Sqrt(mEyoung / mFy) Then
            LegLocalM2 = 2
        Else
            LegLocalM2 = 3
        End If


        ' When both legs are compact, both outputs are -1 and Chapter_F10 leaves LLB out of both
        ' axes.
        If LegLocalM1 = 1 And LegLocalM2 = 1 Then
            'Does not apply. Compact.
            mLLB_DoesNotApply = True
            AddCalcDetails("Section is compact. LLB does not apply")
            Mn_LLB_major = -1
            Mn_LLB_minor = -1
        Else
            mLLB_DoesNotApply = False
            fbuu1 = mfbuu1
            fbuu2 = mfbuu2
            fbvv1 = mfbvv1
            fbvv2 = mfbvv2

            If fbuu1 > 0 Then
                'Compression at ww1.
                If LegLocalM1 = 1 Then
                    'Compact. LLB does not apply.
                    Mn_LLB_uu1 = -1
                Else
                    temp = mS.Zuu1
                    ' A non-compact leg gives Mn = Fy S (2.43 - 1.72 (b/t) sqrt(Fy/E)). With b/t =
                    ' 19.2 and Fy = 36 that is 1.267 Fy S. A slender leg gives Mn = 20590 S /
                    ' (b/t)^2, which does not depend on Fy, so b/t = 30 gives 22.9 S.
                    If LegLocalM1 = 2 Then
                        Mn_LLB_uu1 = mFy * temp * (2.43 - 1.72 * mS.Depth / mS.thickness * Math.Sqrt(mFy / mEyoung))
                        AddCalcDetails("Mn LLB major axis at 1 = " + (Mn_LLB_uu1 * mcvM).ToString("0.00"))
                    Else
                        'leg local buckling. M3,  Slender angle.
                        Mn_LLB_uu1 = 20590 / (mS.Depth / mS.thickness) ^ 2 * temp
                        AddCalcDetails("Mn LLB major axis at 1 = " + (Mn_LLB_uu1 * mcvM).ToString("0.00"))
                    End If
                End If
            Else
                'No compression. LLB doesnt apply.
                AddCalcDetails("Mn LLB major axis at 1. Not in bending compression")
                Mn_LLB_uu1 = -1
            End If

            If fbuu2 > 0 Then
                If LegLocalM2 = 1 Then
                    'Axis is compact. LLB does not apply.
                    Mn_LLB_uu2 = -1
                Else
                    temp = mS.Zuu2
                    If LegLocalM2 = 2 Then
                        Mn_LLB_uu2 = mFy * temp * (2.43 - 1.72 * mS.Breadth / mS.thickness * Math.Sqrt(mFy / mEyoung))
                        AddCalcDetails("Mn LLB major axis (xx/ww), at 2 = " + (Mn_LLB_uu2 * mcvM).ToString("0.00"))
                    Else
                        'leg local buckling. M3.
                        Mn_LLB_uu2 = 20590 / (mS.Breadth / mS.thickness) ^ 2 * temp
                        AddCalcDetails("Mn LLB major axis at 2 = " + (Mn_LLB_uu2 * mcvM).ToString("0.00"))

                    End If
                End If
            Else
                'No compression. LLB doesnt apply.
                AddCalcDetails("Mn LLB major axis at 2. Not in bending compression")
                Mn_LLB_uu2 = -1
            End If

            ' The minor-axis points reuse the leg classes from above, with the Depth leg at point
            ' 1 and the Breadth leg at point 2.
            If fbvv1 > 0 Then
                'Compression at zz1.
                If LegLocalM1 = 1 Then
                    'Compact. LLB does not apply.
                    Mn_LLB_vv1 = -1
                Else
                    temp = mS.Zvv1
                    If LegLocalM1 = 2 Then
                        Mn_LLB_vv1 = mFy * temp * (2.43 - 1.72 * mS.Depth / mS.thickness * Math.Sqrt(mFy / mEyoung))
                        AddCalcDetails("Mn LLB minor axis at 1 = " + (Mn_LLB_vv1 * mcvM).ToString("0.00"))
                    Else
                        'leg local buckling. M3,  Slender angle.
                        Mn_LLB_vv1 = 20590 / (mS.Depth / mS.thickness) ^ 2 * temp
                        AddCalcDetails("Mn LLB minor axis at 1 = " + (Mn_LLB_vv1 * mcvM).ToString("0.00"))
                    End If
                End If
            Else
                'No compression. LLB doesnt apply.
                AddCalcDetails("Mn LLB minor axis at 1. Not in bending compression")
                Mn_LLB_vv1 = -1
            End If

            If fbvv2 > 0 Then
                'Compression at zz2.
                If LegLocalM2 = 1 Then
                    'Compact. LLB does not apply.
                    Mn_LLB_vv2 = -1
                Else
                    temp = mS.Zvv2
                    If LegLocalM2 = 2 Then
                        Mn_LLB_vv2 = mFy * temp * (2.43 - 1.72 * mS.Breadth / mS.thickness * Math.Sqrt(mFy / mEyoung))
                        AddCalcDetails("Mn LLB minor axis at 2 = " + (Mn_LLB_vv2 * mcvM).ToString("0.00"))
                    Else
                        'leg local buckling. M3,  Slender angle.
                        Mn_LLB_vv2 = 20590 / (mS.Breadth / mS.thickness) ^ 2 * temp
                        AddCalcDetails("Mn LLB minor axis at 2 = " + (Mn_LLB_vv2 * mcvM).ToString("0.00"))
                    End If
                End If
            Else
                'No compression. LLB doesnt apply.
                AddCalcDetails("Mn LLB minor axis at 2. Not in bending compression")
                Mn_LLB_vv2 = -1
            End If

            'Overall LLB result.
            If Mn_LLB_uu1 <= 0 And Mn_LLB_uu2 <= 0 Then
                ' Non-applicable points hold -1, so when one point is positive, Max returns that
                ' point's value. When both points are positive, the smaller one is taken.
                Mn_LLB_major = -1
            ElseIf Mn_LLB_uu1 > 0 Or Mn_LLB_uu2 > 0 Then
                'At least one is positive. Take the smallest positive value. 
                Mn_LLB_major = If(Mn_LLB_uu1 > 0 And Mn_LLB_uu2 > 0, Math.Min(Mn_LLB_uu1, Mn_LLB_uu2), Math.Max(Mn_LLB_uu1, Mn_LLB_uu2))
            End If


            ' For example, vv1 = -1 and vv2 = 50 give 50, and 40 with 50 gives 40. If both are -1
            ' the result is -1, which Chapter_F10 ignores.
            If Mn_LLB_vv1 <= 0 And Mn_LLB_vv2 <= 0 Then
                Mn_LLB_minor = -1
            ElseIf Mn_LLB_vv1 > 0 Or Mn_LLB_vv2 > 0 Then
                'At least one is positive. Take the smallest positive value. 
                Mn_LLB_minor = If(Mn_LLB_vv1 > 0 And Mn_LLB_vv2 > 0, Math.Min(Mn_LLB_vv1, Mn_LLB_vv2), Math.Max(Mn_LLB_vv1, Mn_LLB_vv2))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Treats each leg as a rectangle of leg length times thickness: Vn = 0.6 Fy Aw Cv2. It also
    ''' keeps the stress 0.6 Fy Cv2 for the shear ratios. The x direction uses the Breadth leg and y
    ''' the Depth leg, matching mfrv_X and mfrv_Y.
    ''' </summary>
    Private Sub Chapter_G()
        'G2. Aisc 4-14, 4-15. p255.
        Dim fvnx As Double
        Dim fvny As Double
        Dim bt As Double
        Dim dt As Double

        bt = mS.Breadth / mS.thickness
        dt = mS.Depth / mS.thickness

        fvnx = fncG2_shear_Cv2(bt)
        mVn_X = 0.6 * mFy * mS.Breadth * mS.thickness * fvnx      'Vn = 0.6*Fy*Cv2*Aw
        mFvnx = 0.6 * mFy * fvnx

        fvny = fncG2_shear_Cv2(dt)
        mVn_Y = 0.6 * mFy * mS.Depth * mS.thickness * fvny      'Vn = 0.6*Fy*Cv2*Aw
        mFvny = 0.6 * mFy * fvny

        AddCalcDetails("G3. Shear")
        AddCalcDetails("Cv2.x = " + fvnx.ToString("0.00") + "    Cv2.y = " + fvny.ToString("0.00"))
        AddCalcDetails("Fvn.x = " + (mFvnx * mcvF).ToString("0.00") + "    Fvn.y = " + (mFvny * mcvF).ToString("0.00"))
        AddCalcDetails("Vn.x = " + (mVn_X * mcvP).ToString("0.00") + "    Vn.y = " + (mVn_Y * mcvP).ToString("0.00") + vbCrLf)


    End Sub

    ''' <summary>
    ''' With kv = 1.2, E = 29000 and Fy = 36, Coeff = sqrt(966.7) = 31.09, so the limits are 34.2
    ''' and 42.6. b/t = 8 gives 1, b/t = 40 gives 34.2/40 = 0.855, and b/t = 50 gives 1.51 x 1.2 x
    ''' 29000 / (2500 x 36) = 0.584.
    ''' </summary>
    Private Function fncG2_shear_Cv2(ByVal h_tw As Double)
        'G2-3,4,5.
        Dim kv As Double
        Dim Coeff As Double

        kv = 1.2            'For triangle.
        Coeff = Math.Sqrt(kv * mEyoung / mFy)

        If h_tw <= 1.1 * Coeff Then
            'G2-3
            fncG2_shear_Cv2 = 1
        ElseIf h_tw < 1.37 * Coeff Then
            'G2-4
            fncG2_shear_Cv2 = 1.1 * Coeff / h_tw
        Else
            'G2-5
            fncG2_shear_Cv2 = 1.51 * kv * mEyoung / ((h_tw) ^ 2 * mFy)
        End If

    End Function

    ''' <summary>
    ''' Turns nominal strengths into available strengths, using phi for LRFD or 1/omega for ASD, and
    ''' writes the ratios to mIR. Equal angles use the H1 split on Pr/Pc. Unequal angles use the
    ''' plain ratios, and the reported sum adds all three.
    ''' </summary>
    Private Sub Chapter_H()
        AddCalcDetails("Chapter H")
        AddCalcDetails("Design is to AISC 360-16 " + mDesignMethod)
        AddCalcDetails("The principal axes are used for all checks")
        If mE5_case = "c" Then
            AddCalcDetails("E5 uses Kl.z/rz")
        Else
            AddCalcDetails("E5 end restraint is case (" + mE5_case + ")")
        End If

        If mF10_L = 0 Then
            AddCalcDetails("Angle has continuous LTB support (Lb = 0).")
            AddCalcDetails("F10.2 not considered")

        End If

        Dim PhiT As Double
        Dim PhiC As Double
        Dim PhiB As Double
        Dim PhiV As Double       'Local shear.
        If mDesignMethod.ToUpper = "LRFD" Then
            PhiT = mPhi_t
            PhiC = mPhi_c
            PhiB = mPhi_b
            PhiV = mPhi_v
        Else
            'ASD.
            PhiT = 1 / mOmega_t
            PhiC = 1 / mOmega_c
            PhiB = 1 / mOmega_b
            PhiV = 1 / mOmega_v
        End If

        'All stress checks are done in principal axes.
        mPc_c = PhiC * mPnc
        mPc_t = PhiT * mPnt                     'D2.
        ' Pax = 0 takes the tension branch, and the axial ratio is zero either way.
        If mPax > 0 Then
            'Compression.
            mH_Pc = mPc_c
        Else
            'Tension
            mH_Pc = mPc_t
        End If


        mF10_Mc1 = PhiB * mF10_Mn1
        mF10_Mc2 = PhiB * mF10_Mn2
        mG_Vc_X = PhiV * mVn_X
        mG_Vc_Y = PhiV * mVn_Y
        mFvcx = PhiV * mFvnx
        mFvcy = PhiV * mFvny

        'Interaction ratios. H1. Table H3-1.
        If mS.IsEqualAngle Then
            ' For example, Pr/Pc = 0.3 keeps 0.3 and multiplies both moment ratios by 8/9 = 0.889.
            ' Pr/Pc = 0.1 becomes 0.05 and leaves the moment ratios unscaled.
            mIR(1) = Math.Abs(mPax / mH_Pc)
            If mIR(1) >= 0.2 Then
                mIR(2) = 8 / 9 * Math.Abs(mMuu / mF10_Mc1)
                mIR(3) = 8 / 9 * Math.Abs(mMvv / mF10_Mc2)
            Else
                mIR(1) = mIR(1) / 2
                mIR(2) = Math.Abs(mMuu / mF10_Mc1)
                mIR(3) = Math.Abs(mMvv / mF10_Mc2)
            End If

        Else
            mIR(1) = Math.Abs(mPax / mH_Pc)
            mIR(2) = Math.Abs(mMuu / mF10_Mc1)
            mIR(3) = Math.Abs(mMvv / mF10_Mc2)
        End If

        AddCalcDetails("")
        AddCalcDetails("Required strengths (signed by direction for information only).")
        AddCalcDetails("Pr = " + (mPax * mcvP).ToString("0.0"))
        AddCalcDetails("Mr.ww = " + (mMuu * mcvM).ToString("0.00") + _
                        "    Mr.zz = " + (mMvv * mcvM).ToString("0.0"))
        AddCalcDetails("")

        AddCalcDetails("Available strengths.")
        AddCalcDetails("Pc.t = " + (mPc_t * mcvP).ToString("0.0") + _
                        "    Pc.c = " + (mPc_c * mcvP).ToString("0.0"))
        AddCalcDetails("Mc.ww = " + (mF10_Mc1 * mcvM).ToString("0.00") + _
                        "    Mc.zz = " + (mF10_Mc2 * mcvM).ToString("0.0"))
        AddCalcDetails("")
        AddCalcDetails("IR Pr/Pc = " + mIR(1).ToString("0.00"))
        AddCalcDetails("IR Mr.ww / Mc.ww = " + mIR(2).ToString("0.00"))
        AddCalcDetails("IR Mr.zz / Mc.zz =  " + mIR(3).ToString("0.00"))
        AddCalcDetails("Sum  =  " + Math.Abs(mIR(1) + mIR(2) + mIR(3)).ToString("0.00"))
        AddCalcDetails("")

        'IR 10 and 11 are for shear.
        'Shear principal axes.
        'Resultant Fr = fra+frb. Using stress may be better than V/A.
        'Fr uses local shear + the torsion shear. Ignore shear-lag for bailey.
        mIR(10) = (mfrv_X + mfrvtorsion) / mFvcx   'fx+fvx/fcvx.
        ' Adds the torsional shear stress to the local shear stress on each leg and divides by
        ' PhiV x 0.6 Fy Cv2. Example for LRFD with Fy = 36 and Cv2 = 1: Fvc = 0.9 x 21.6 = 19.44,
        ' so 6.53 + 2 = 8.53 gives 0.44.
        mIR(11) = (mfrv_Y + mfrvtorsion) / mFvcy   'fy+fvy/fcvy.
        AddCalcDetails("IR shear (frv.x + frv.T ) / Fcvx =  " + mIR(10).ToString("0.00"))
        AddCalcDetails("IR shear (frv.y + frv.T ) / Fcvy =  " + mIR(11).ToString("0.00"))


    End Sub

    ''' <summary>
    ''' An alternative to Chapter_H that works through stresses. Besides the axial ratio, it checks
    ''' each of points 1 to 3 by dividing the principal bending stress there by PhiB times the F10
    ''' capacity stress at that point. Each pair is then summed with the axial ratio. Its shear
    ''' ratios use forces rather than stresses.
    ''' </summary>
    Private Sub Chapter_H_usingStresses()
        AddCalcDetails("Chapter H")
        AddCalcDetails("Design is to AISC 360-16 " + mDesignMethod)
        AddCalcDetails("The principal axes are used for all checks")
        If mE5_case = "c" Then
            AddCalcDetails("E5 uses Kl.z/rz")
        Else
            AddCalcDetails("E5 end restraint is case (" + mE5_case + ")")
        End If

        If mF10_L = 0 Then
            AddCalcDetails("Angle has continuous LTB support (Lb = 0).")
            AddCalcDetails("F10.2 not considered")
        End If

        Dim PhiT As Double
        Dim PhiC As Double
        Dim PhiB As Double
        Dim PhiV As Double       'Local shear.
        If mDesignMethod.ToUpper = "LRFD" Then
            PhiT = mPhi_t
            PhiC = mPhi_c
            PhiB = mPhi_b
            PhiV = mPhi_v
        Else
            'ASD.
            PhiT = 1 / mOmega_t
            PhiC = 1 / mOmega_c
            PhiB = 1 / mOmega_b
            PhiV = 1 / mOmega_v
        End If

        'All stress checks are done in principal axes.
        mPc_c = PhiC * mPnc
        mPc_t = PhiT * mPnt                     'D2.
        If mPax > 0 Then
            'Compression.
            mH_Pc = mPc_c
        Else
            'Tension
            mH_Pc = mPc_t
        End If


        mF10_Mc1 = PhiB * mF10_Mn1
        mF10_Mc2 = PhiB * mF10_Mn2
        mG_Vc_X = PhiV * mVn_X
        mG_Vc_Y = PhiV * mVn_Y


        Dim fca As Double       'fca and fcbw1 are all available strengths.
        fca = mH_Pc / mS.Area

        ' The available stress at each point is PhiB x Mn / |S|. For example, PhiB = 0.9, Mn = 225
        ' and |S| = 5 give 40.5.
        mH2_Fcbw1 = PhiB * mF10_fbuu1
        mH2_Fcbw2 = PhiB * mF10_fbuu2
        mH2_Fcbw3 = PhiB * mF10_fbuu3
        mH2_Fcbz1 = PhiB * mF10_fbvv1
        mH2_Fcbz2 = PhiB * mF10_fbvv2
        mH2_Fcbz3 = PhiB * mF10_fbvv3

        Dim fra As Double
        fra = mPax / mS.Area

        'Interaction ratios. H1. Table H3-1.
        If mS.IsEqualAngle Then
            ' Unlike Chapter_H, the moment ratios here keep their sign.
            mIR(1) = Math.Abs(mPax / mH_Pc)
            If mIR(1) >= 0.2 Then
                mIR(2) = 8 / 9 * mMuu / mF10_Mc1
                mIR(3) = 8 / 9 * mMvv / mF10_Mc2
            Else
                mIR(1) = mIR(1) / 2
                mIR(2) = mMuu / mF10_Mc1
                mIR(3) = mMvv / mF10_Mc2
            End If

        Else
            mIR(1) = mPax / mH_Pc
        End If

        'Replacement. H2.
        mIR(12) = mfbuu1 / mH2_Fcbw1
        ' Each point ratio keeps the sign of the bending stress. A point in tension therefore
        ' gives a negative ratio and lowers that point's sum.
        mIR(13) = mfbvv1 / mH2_Fcbz1
        mIR(22) = mfbuu2 / mH2_Fcbw2
        mIR(23) = mfbvv2 / mH2_Fcbz2
        mIR(32) = mfbuu3 / mH2_Fcbw3
        mIR(33) = mfbvv3 / mH2_Fcbz3



        AddCalcDetails("Required strengths.")
        AddCalcDetails("Pr = " + (mPax * mcvP).ToString("0.0"))
        AddCalcDetails("Mr.ww = " + (mMuu * mcvM).ToString("0.00") + _
                        "    Mr.zz = " + (mMvv * mcvM).ToString("0.0"))

        AddCalcDetails("Available strengths.")
        AddCalcDetails("Pc.t = " + (mPc_t * mcvP).ToString("0.0") + _
                        "    Pc.c = " + (mPc_c * mcvP).ToString("0.0"))
        AddCalcDetails("Mc.ww = " + (mF10_Mc1 * mcvM).ToString("0.00") + _
                        "    Mc.zz = " + (mF10_Mc2 * mcvM).ToString("0.0"))

        AddCalcDetails("H2. Required stresses at points 1, 2, 3 = Mr.ww or zz / min(el mod.ww or zz).")
        AddCalcDetails("Fra = " + (fra * mcvF).ToString("0.0"))
        AddCalcDetails("Frbw1 = " + (mfbuu1 * mcvF).ToString("0.0") + _
                        "    Frbz1 = " + (mfbvv1 * mcvF).ToString("0.0"))
        AddCalcDetails("Frbw2 = " + (mfbuu2 * mcvF).ToString("0.0") + _
                        "    Frbz2 = " + (mfbvv2 * mcvF).ToString("0.0"))
        AddCalcDetails("Frbw3 = " + (mfbuu3 * mcvF).ToString("0.0") + _
                        "    Frbz3 = " + (mfbvv3 * mcvF).ToString("0.0"))

        AddCalcDetails("H2. Available stresses at points 1, 2, 3 = Mn.ww or zz / min(el mod.ww or zz).")
        AddCalcDetails("Fca = " + (mH_Pc / mS.Area * mcvF).ToString("0.0"))
        AddCalcDetails("Fcbw1 = " + (mH2_Fcbw1 * mcvF).ToString("0.0") + _
                        "    Fcbz1 = " + (mH2_Fcbz1 * mcvF).ToString("0.0"))
        AddCalcDetails("Fcbw2 = " + (mH2_Fcbw2 * mcvF).ToString("0.0") + _
                        "    Fcbz2 = " + (mH2_Fcbz2 * mcvF).ToString("0.0"))
        AddCalcDetails("Fcbw3 = " + (mH2_Fcbw3 * mcvF).ToString("0.0") + _
                        "    Fcbz3 = " + (mH2_Fcbz3 * mcvF).ToString("0.0"))

        AddCalcDetails("IR axial (at all points) = " + mIR(1).ToString("0.00"))
        AddCalcDetails("IR major 1 = " + mIR(12).ToString("0.00"))
        AddCalcDetails("IR minor 1 =  " + mIR(13).ToString("0.00"))
        AddCalcDetails("IR Sum 1 =  " + Math.Abs(mIR(1) + mIR(12) + mIR(13)).ToString("0.00"))
        AddCalcDetails("IR major 2 = " + mIR(22).ToString("0.00"))
        AddCalcDetails("IR minor 2 =  " + mIR(23).ToString("0.00"))
        AddCalcDetails("IR Sum 2 =  " + Math.Abs(mIR(1) + mIR(22) + mIR(23)).ToString("0.00"))
        AddCalcDetails("IR major 3 = " + mIR(32).ToString("0.00"))
        AddCalcDetails("IR minor 3 =  " + mIR(33).ToString("0.00"))
        AddCalcDetails("IR Sum 3 =  " + Math.Abs(mIR(1) + mIR(32) + mIR(33)).ToString("0.00"))
        AddCalcDetails("")

        'IR 10 and 11 are for shear.
        'Shear principal axes.
        'fra and fr full principal stresses including bending.
        'Resultant Fr = fra+frb. Using stress may be better than V/A.
        'Fr uses local shear + the torsion shear. Ignore shear-lag for bailey.
        Dim frb_torsion_times_leg_area_x_dir As Double
        Dim frb_torsion_times_leg_area_Y_dir As Double
        ' The leg area is b t - t^2/2. For a 4 x 0.5 leg that is 2 - 0.125 = 1.875, so a torsional
        ' stress of 2 ksi adds 3.75 kips to the applied shear.
        frb_torsion_times_leg_area_x_dir = mfrvtorsion * (mS.Breadth * mS.thickness - (mS.thickness ^ 2) / 2)
        frb_torsion_times_leg_area_Y_dir = mfrvtorsion * (mS.Depth * mS.thickness - (mS.thickness ^ 2) / 2)

        mIR(10) = (mFvv_x + frb_torsion_times_leg_area_x_dir) / mG_Vc_X 'fra+fvx/Vc.
        mIR(11) = (mFvv_Y + frb_torsion_times_leg_area_Y_dir) / mG_Vc_Y  'fra+fvy/Vc.

        AddCalcDetails("IR shear (Fx + fv.t * leg area ) / Vc.x =  " + mIR(10).ToString("0.00"))
        AddCalcDetails("IR shear (Fy + fv.t * leg area ) / Vc.y =  " + mIR(11).ToString("0.00"))


    End Sub

    ''' <summary>
    ''' Needs mcolMessages, which Codecheck creates at its start. Before that call the collection is
    ''' Nothing.
    ''' </summary>
    Private Sub AddMessage(ByVal message As String)
        Dim clm As New cMessage
        clm.Message = message
        mcolMessages.Add(clm)
    End Sub

    ''' <summary>
    ''' Each call adds one line ending in CR-LF. Text that already ends in vbCrLf, as in Chapter_D,
    ''' therefore leaves a blank line after it.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails + s + vbCrLf
    End Sub

End Class
End Namespace
