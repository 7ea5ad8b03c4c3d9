' Checks a single steel angle member against AISC 360-22 provisions: tension (D), compression with
' the single-angle slenderness rules of E5, flexure about the principal axes (F10), leg shear (G)
' and combined-force interaction (H). A caller first sets the section object, Fy, the E5 end case
' and lengths, the F10 length and Cb, the design method and the geometric-axis loads, and then
' calls Codecheck once. Codecheck resolves the loads into principal-axis moments and point
' stresses, then runs the chapters in a fixed order. Each chapter leaves its nominal strength in
' fields that Chapter_H turns into available strengths and interaction ratios. Every step also
' appends text to a shared calculation report and may add warnings to a message collection. All
' arithmetic is in inches, kips and ksi; the unit factors only scale values as they are reported.
Option Strict Off
Option Explicit On

Imports System.Math

Namespace AISC_360_22
''' <summary>
''' Inputs arrive through write-only properties and results leave through read-only ones. Between
''' them the private fields carry the state shared by the chapter routines, so those routines depend
''' on Codecheck calling them in order.
''' </summary>
Public Class cAISC_360_16_angle

#Region "Declarations and Properties"

    Private Const mVersion As String = "2.0.0" 'string for version no.
    Private Const mVersionDate As String = "6 November 2018"
    '1.0.4  fixed return of Pallow_LTB when Fe >= 0.44Fy
    '1.1.2  23 March 2009 fixed parameter resonses for double angle arrangement
    '2.0.0  Progressing for version 13 now 16

    Private mS As cSectionAngle

    ''' <summary>
    ''' Yield stress in ksi. It sets the yield moments, the slenderness limits (through the square
    ''' root of E/Fy), the critical stresses and the shear strength.
    ''' </summary>
    Private mFy As Double

    ''' <summary>
    ''' Selects the E5 rule in Chapter_E5. "a" and "b" apply the modified slenderness formulas to
    ''' mE5_L1. "c" uses mE5_L2 over rzz. Any other value only shows a message box and leaves the
    ''' slenderness at zero.
    ''' </summary>
    Private mE5_case As String
    ''' <summary>
    ''' Used only for unequal angles under case "a" or "b". When true, the slenderness is based on
    ''' rxx with the leg-ratio increase. When false, it is based on ryy.
    ''' </summary>
    Private mE5_IsShortLegConnection As Boolean
    ''' <summary>
    ''' Length used by E5 cases "a" and "b". A zero value is reported as a zero work-point length
    ''' but the calculation still runs with it.
    ''' </summary>
    Private mE5_L1 As Double
    Private mE5_L2 As Double
    ''' <summary>
    ''' Set by F10_Mn_LLB: true when both legs classify as compact for flexural local buckling,
    ''' false otherwise.
    ''' </summary>
    Private mLLB_DoesNotApply As Boolean = False
    ''' <summary>
    ''' Cb enters fncMcr_F10_4 as a direct multiplier on Mcr.
    ''' </summary>
    Private mF10_Cb As Double
    Private mF10_L As Double

    ''' <summary>
    ''' Chapter_H compares this text to "LRFD" ignoring case. Any other text, including the default,
    ''' selects ASD factors of 1/Omega.
    ''' </summary>
    Private mDesignMethod As String = "ASD"
    ''' <summary>
    ''' Axial load. A positive value is treated as compression: Chapter_H then picks the compressive
    ''' strength, and the positive axial stress adds to positive bending stresses, which F10_Mn_LLB
    ''' treats as compressive.
    ''' </summary>
    Private mPax As Double ' design axial
    Private mMxx As Double 'Moment about geometric xx axis
    Private mMyy As Double ' Moment about geometric yy axis
    Private mMtorsion As Double
    Private mFvv_x As Double 'Shear force parallel to ww
    Private mFvv_Y As Double 'Shear force parallel to zz

    ''' <summary>
    ''' Filled by GetSectionStresses from mMxx and mMyy. Any value set through the Muu or Mvv
    ''' property is overwritten when Codecheck runs.
    ''' </summary>
    Private mMuu As Double 'moment about major principal axis
    Private mMvv As Double 'moment about minor principal axis


    ''' <summary>
    ''' Uniform axial stress Pax/Area, added to the combined bending stress at each of the three
    ''' points.
    ''' </summary>
    Private mfax As Double
    Private mf1 As Double
    Private mf2 As Double
    Private mf3 As Double

    ''' <summary>
    ''' Geometric-axis bending stresses, computed only for the report. Point 3 copies point 2 for xx
    ''' and point 1 for yy.
    ''' </summary>
    Private mfbxx1 As Double
    Private mfbyy1 As Double

    Private mfbxx2 As Double
    Private mfbyy2 As Double

    Private mfbxx3 As Double
    Private mfbyy3 As Double

    Private mfrv_X As Double        'force parallel to ww axis
    Private mfrv_Y As Double        'force parallel to zz axis
    Private mfbuu1 As Double        'Bending stress for major principal axis at point 1
    Private mfbvv1 As Double        'Bending stress for minor principal axis at point 1
    Private mfbuu2 As Double        'and points 2,3

    Private mfbvv2 As Double
    Private mfbuu3 As Double
    Private mfbvv3 As Double
    ''' <summary>
    ''' The signs of these sums matter later. fncMcr_F10_4 uses the sign of mfb1 to choose the sign
    ''' of Bw, and F10_Mn_LLB uses the positive principal stresses to decide which points are in
    ''' compression.
    ''' </summary>
    Private mfb1 As Double      '= fbuu1 + fbvv1
    Private mfb2 As Double      '= fbuu2 + fbvv2
    Private mfb3 As Double      '= fbuu3 + fbvv3

    ''' <summary>
    ''' Torsional shear stress, computed as T·t/J. Chapter_H adds it to each leg's flexural shear
    ''' stress.
    ''' </summary>
    Private mfrvtorsion As Double
    ''' <summary>
    ''' The governing compressive critical stress from Chapter_E5. Multiplied by the effective area,
    ''' it gives mPnc.
    ''' </summary>
    Private mFcr_1 As Double
    Private mFcr_2 As Double
    Private mPnt As Double
    Private mPnc As Double

    ''' <summary>
    ''' Nominal flexural strengths from Chapter_F10. The suffix 1 is the major principal axis (ww)
    ''' and 2 is the minor (zz). The Mc pair holds the same values after the resistance or safety
    ''' factor is applied in Chapter_H.
    ''' </summary>
    Private mF10_Mn1 As Double
    Private mF10_Mn2 As Double
    Private mF10_Mc1 As Double
    Private mF10_Mc2 As Double

    ''' <summary>
    ''' Each value is the nominal moment divided by the absolute section modulus at that point,
    ''' giving an equivalent nominal bending stress. Only Chapter_H_usingStresses consumes these.
    ''' </summary>
    Private mF10_fbuu1 As Double        'Bending stress for major principal axis at point 1
    Private mF10_fbuu2 As Double        'Bending stress for major principal axis at point 2
    Private mF10_fbuu3 As Double        'Bending stress for major principal axis at point 3

    Private mF10_fbvv1 As Double        'Bending stress for minor principal axis at point 1
    Private mF10_fbvv2 As Double        'Bending stress for minor principal axis at point 2
    Private mF10_fbvv3 As Double        'Bending stress for minor principal axis at point 3

    ''' <summary>
    ''' Nominal shear strengths of the short leg (X, from Breadth) and the long leg (Y, from Depth).
    ''' The Fvn pair stores the matching nominal stresses 0.6·Fy·Cv2.
    ''' </summary>
    Private mVn_X As Double
    Private mVn_Y As Double
    Private mFvnx As Double
    Private mFvny As Double
    Private mFvcx As Double
    Private mFvcy As Double
    ''' <summary>
    ''' Ratios of peak shear-flow stress to average leg shear stress, returned by
    ''' fncGetShearMultiplier. They scale the simple V/(b·t) stress.
    ''' </summary>
    Private mShearFactorShort As Double
    Private mShearFactorLong As Double
    ''' <summary>
    ''' Available axial strengths in tension and compression. mH_Pc holds whichever of the two
    ''' matches the sign of mPax.
    ''' </summary>
    Private mPc_t As Double
    Private mPc_c As Double
    Private mH_Pc As Double
    Private mH_Mcx As Double
    Private mH_Mcy As Double
    ''' <summary>
    ''' Available bending stresses at the three points. They are written only by
    ''' Chapter_H_usingStresses and read through the Fbw and Fbz properties.
    ''' </summary>
    Private mH2_Fcbw1 As Double 'available stress at points 1
    Private mH2_Fcbw2 As Double 'available stress at points 2
    Private mH2_Fcbw3 As Double 'available stress at points 3
    Private mH2_Fcbz1 As Double 'available stress at points 1
    Private mH2_Fcbz2 As Double 'available stress at points 2
    Private mH2_Fcbz3 As Double 'available stress at points 3

    Private mG_Vc_X As Double
    Private mG_Vc_Y As Double

    Private mH2_Mcw As Double
    Private mH2_Mcz As Double

    Private mUnits As String
    ''' <summary>
    ''' Stores the label and, for "US" or "UK", sets the output factors. The calculation itself
    ''' always stays in inches, kips and ksi. The factors only multiply values as they are written
    ''' to the report or returned by getters. For any other label the setter leaves the current
    ''' factors unchanged.
    ''' </summary>
    Public WriteOnly Property Units As String
        Set(value As String)
            mUnits = value
            ' The converter object supplies the factors inside this With block only. Each chosen
            ' factor is copied into a field so it outlasts the block.
            With New cCodeUnitConvert
                Select Case mUnits
                    Case "US"
                        '1.0.2 problem with mcvF for stress usage
                        mcvL = 1
                        mcvA = 1
                        mcvP = 1
                        mcvF = 1
                        mcvM = 1
                    Case "UK"
                        mcvL = .inch_mm
                        mcvA = .inch2_mm2
                        mcvP = .kip_kN 'to kN
                        mcvF = .ksi_MPa 'to MPa
                        mcvM = .kipin_kNm
                    ' The label has already been stored, so the factors keep their earlier values,
                    ' which are 1 unless set before.
                    Case Else
                        Exit Property
                End Select
            End With
        End Set
    End Property

    ''' <summary>
    ''' Multipliers from the internal units to the display units. Lengths are raised to the power 3
    ''' or 4 when section moduli and second moments are reported.
    ''' </summary>
    Private mcvL As Single = 1 '(inches to mm)
    Private mcvA As Single = 1
    Private mcvP As Single = 1 '(kip to kN)
    Private mcvF As Single = 1 '(ksi to MPa)
    Private mcvM As Single = 1 '(kip-in to kN-m)

    ''' <summary>
    ''' Late-bound Object. The value is stored as the section whose members (ID, Depth, Zuu1, r0 and
    ''' the rest) are read throughout. Chapter_E5 also writes its AreaEff.
    ''' </summary>
    Public WriteOnly Property AngleSection() As Object
        Set(ByVal Value As Object)
            mS = Value
        End Set
    End Property

    Public WriteOnly Property Fy As Double
        Set(value As Double)
            mFy = value
        End Set
    End Property

    Public WriteOnly Property E5_case As String
        Set(value As String)
            mE5_case = value
        End Set
    End Property
    Public WriteOnly Property E5_IsShortlegConnection As Boolean
        Set(value As Boolean)
            mE5_IsShortLegConnection = value
        End Set
    End Property
    Public WriteOnly Property E5_L1 As Double
        Set(value As Double)
            mE5_L1 = value
        End Set
    End Property
    Public WriteOnly Property E5_L2 As Double
        Set(value As Double)
            mE5_L2 = value
        End Set
    End Property

    Public WriteOnly Property F10_LTBcase() As Short
        Set(ByVal Value As Short)
        End Set
    End Property

    Public WriteOnly Property F10_Cb As Double
        Set(value As Double)
            mF10_Cb = value
        End Set
    End Property
    Public WriteOnly Property F10_Lb As Double
        Set(value As Double)
            mF10_L = value
        End Set
    End Property

    ''' <summary>
    ''' Only the text "LRFD", in any case, switches to resistance factors. See Chapter_H.
    ''' </summary>
    Public WriteOnly Property DesignMethod_ASD_LRFD As String
        Set(ByVal Value As String)
            mDesignMethod = Value
        End Set
    End Property

    Public WriteOnly Property Pax As Double
        Set(ByVal Value As Double)
            mPax = Value
        End Set
    End Property

    Public WriteOnly Property Mxx As Double
        Set(ByVal Value As Double)
            mMxx = Value
        End Set
    End Property
    Public WriteOnly Property Myy As Double
        Set(ByVal Value As Double)
            mMyy = Value
        End Set
    End Property
    Public WriteOnly Property Mtorsion As Double
        Set(ByVal Value As Double)
            mMtorsion = Value
        End Set
    End Property
    Public WriteOnly Property Fvv_X As Double
        Set(ByVal Value As Double)
            mFvv_x = Value
        End Set
    End Property
    Public WriteOnly Property Fvv_Y() As Double
        Set(ByVal Value As Double)
            mFvv_Y = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter scales the internal kip-in moment to the output unit. The setter stores the raw
    ''' value, but the next Codecheck replaces it.
    ''' </summary>
    Public Property Muu As Double
        Get
            Return mMuu * mcvM
        End Get
        Set(ByVal Value As Double)
            mMuu = Value
        End Set
    End Property
    Public Property Mvv As Double
        Get
            Return mMvv * mcvM
        End Get
        Set(ByVal Value As Double)
            mMvv = Value
        End Set
    End Property

    ''' <summary>
    ''' Valid only after Codecheck, because Chapter_H fills these fields. The values are scaled to
    ''' the output force unit.
    ''' </summary>
    Public ReadOnly Property Pc_C As Double
        Get
            Return mPc_c * mcvP
        End Get
    End Property
    Public ReadOnly Property Pc_T As Double
        Get
            Return mPc_t * mcvP
        End Get
    End Property
    ''' <summary>
    ''' Returns the principal-axis strength held in mF10_Mc1, the same value as Mcw. Mcy likewise
    ''' matches Mcz.
    ''' </summary>
    Public ReadOnly Property Mcx As Double
        Get
            Return mF10_Mc1 * mcvM
        End Get
    End Property
    Public ReadOnly Property Mcy As Double
        Get
            Return mF10_Mc2 * mcvM
        End Get
    End Property

    Public ReadOnly Property Mcw As Double
        Get
            Return mF10_Mc1 * mcvM
        End Get
    End Property
    Public ReadOnly Property Mcz As Double
        Get
            Return mF10_Mc2 * mcvM
        End Get
    End Property

    ''' <summary>
    ''' Returns stresses set only by Chapter_H_usingStresses, scaled to the output stress unit.
    ''' </summary>
    Public ReadOnly Property Fbw1 As Double
        Get
            Return mH2_Fcbw1 * mcvF
        End Get
    End Property
    Public ReadOnly Property Fbw2 As Double
        Get
            Return mH2_Fcbw2 * mcvF
        End Get
    End Property
    Public ReadOnly Property Fbw3 As Double
        Get
            Return mH2_Fcbw3 * mcvF
        End Get
    End Property

    Public ReadOnly Property Fbz1 As Double
        Get
            Return mH2_Fcbz1 * mcvF
        End Get
    End Property
    Public ReadOnly Property Fbz2 As Double
        Get
            Return mH2_Fcbz2 * mcvF
        End Get
    End Property
    Public ReadOnly Property Fbz3 As Double
        Get
            Return mH2_Fcbz3 * mcvF
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is axial, 2 and 3 are major and minor bending, and 10 and 11 are the X and Y shear
    ''' ratios. Chapter_H_usingStresses also fills 12, 13, 22, 23, 32 and 33 for the three points.
    ''' </summary>
    Public ReadOnly Property InterActionRatios As Array
        Get
            Return mIR
        End Get
    End Property

    ''' <summary>
    ''' All report lines appended by AddCalcDetails, each ended with CRLF.
    ''' </summary>
    Public ReadOnly Property CalculationDetails As String
        Get
            Return mCalcDetails
        End Get
    End Property

    Public ReadOnly Property MessagesCollection As Collection
        Get
            Return mcolMessages
        End Get
    End Property

    Public ReadOnly Property UsingGeometricAxes() As Boolean
        Get

        End Get
    End Property

    ''' <summary>
    ''' Greek letters placed in the report labels.
    ''' </summary>
    Dim mchrGamma As String = "ɣ" '227;
    Dim mchrLambda As String = "λ" '228;
    Dim mchrOmega As String = "Ω" '234;
    Dim mchrTheta As String = "Ɵ" '244;
    Dim mchrBeta As String = "β" '225;

    'resistance factors = m*
    Private mPhi_t As Single = 0.9
    ''' <summary>
    ''' Resistance factors (Phi) are used for LRFD. For ASD, Chapter_H uses the reciprocal of each
    ''' Omega instead, so 1/1.67 gives about 0.599.
    ''' </summary>
    Private mPhi_c As Single = 0.9
    Private mPhi_b As Single = 0.9
    Private mPhi_v As Single = 0.9
    Private mOmega_t As Single = 1.67
    Private mOmega_c As Single = 1.67
    Private mOmega_b As Single = 1.67
    Private mOmega_v As Single = 1.67

    ''' <summary>
    ''' Young's modulus in ksi. Being a Short, it is widened to Double in each formula that uses it.
    ''' </summary>
    Private Const mEyoung As Short = 29000
    ''' <summary>
    ''' Interaction ratios. Codecheck redimensions the array to 51 zeroed entries each run, so slots
    ''' a run does not write read as zero.
    ''' </summary>
    Private mIR() As Single 'storage for interaction ratios
    Private mProp(,) As Double
    Private mSectionID As String
    Private mSectID() As String
    Private mUserSection As Boolean
    Private mUserSetFy As Boolean

    ''' <summary>
    ''' Created fresh at the start of each Codecheck. AddMessage depends on that, so it must not run
    ''' before Codecheck has started.
    ''' </summary>
    Private mcolMessages As Collection 'for messages
    Private mAppVersionDate As String '1.0.1
    Private mLoadingTheForm As Boolean 'T.B.A.
    Private mSectionsFileName As String 'T.B.A.
    Private mRegisteredUser As String
    ''' <summary>
    ''' Grows by appending only. Nothing in the class clears it, so a second Codecheck adds its text
    ''' after the first run's text.
    ''' </summary>
    Private mCalcDetails As String = ""

#End Region


#Region "Code Check"


    ''' <summary>
    ''' Runs the full check. The section, Fy, E5 data, F10 length and Cb, design method and loads
    ''' must be set first. GetSectionStresses has to come before the chapters because F10 and H read
    ''' its stresses and resolved moments. Chapter_H has to come last because it combines the
    ''' nominal strengths left by D, E5, F10 and G.
    ''' </summary>
    Public Sub Codecheck()

        ' Redim without Preserve zeroes the ratios of any earlier run.
        ReDim mIR(50)
        mcolMessages = New Collection 'reset 1.0.5

        Dim s As String
        s = "AISC 360-22, single angle"
        AddCalcDetails(s)
        s = "Design method = " & mDesignMethod
        AddCalcDetails(s)
        s = "Section = " & mS.ID
        AddCalcDetails(s)
        s = "Steel Fy = " & (mFy * mcvF).ToString("0.0")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)

        ' The property listing is written in the output units, with each length power scaled to
        ' match.
        DisplaySectionProperties()

        '1.0.2 24nov08
        Dim message As String
        ' E5 cases (a) and (b) assume an axially loaded member. Any nonzero geometric moment only
        ' adds a warning; the check goes on.
        If mE5_case = "a" Or mE5_case = "b" Then
            If Abs(mMxx) > 0 Or Abs(mMyy) > 0 Then
                message = "Warning. E5.(a) or (b) selected but moments exist. Limits of E5.0 (3) exceeded"
                AddCalcDetails(message)
                AddMessage(message)
            End If
        End If

        s = ""
        AddCalcDetails(s)
        '1. get stresses and bending moments
        GetSectionStresses()

        ' Each chapter leaves its result in fields: mPnt from D, mPnc from E5, mF10_Mn1 and
        ' mF10_Mn2 from F10, and the shear strengths from G.
        Chapter_D()
        Chapter_E5()
        Chapter_F10()
        Chapter_G()
        Chapter_H()


    End Sub

    ''' <summary>
    ''' Builds one multi-line block and appends it once. The unit label is the metric one whenever
    ''' the Units text is not "US".
    ''' </summary>
    Private Sub DisplaySectionProperties()
        Dim s As String
        s = "Section properties" & vbCrLf
        s = s & mS.ID & vbCrLf
        If mUnits = "US" Then
            s = s & "Units : inches, kips, ksi" & vbCrLf
        Else
            s = s & "Units : mm, kN, kN-m, MPa" & vbCrLf
        End If
        ' The axis labels here and later use w and z for the principal axes. The code calls the
        ' same axes uu and vv.
        s = s & "D = " & Format(mS.Depth * mcvL, "0.00") & "   B = " & Format(mS.Breadth * mcvL, "0.00") & "   tw = " & Format(mS.thickness * mcvL, "0.00") & vbCrLf
        s = s & "area = " & Format(mS.Area * mcvA, "#,0.00") & vbCrLf
        s = s & "Ixx  = " & Format(mS.Ixx * mcvL ^ 4, "#,0.00") & vbCrLf
        s = s & "Iyy  = " & Format(mS.Iyy * mcvL ^ 4, "#,0.00") & vbCrLf
        s = s & "Ixy   = " & Format(mS.Ixy * mcvL ^ 4, "#,0.00") & vbCrLf
        s = s & mchrTheta & " = " & Format(mS.theta * 180 / PI, "0.00") & " deg" & vbCrLf
        s = s & "Iww = " & Format(mS.Iuu * mcvL ^ 4, "#,0.000") & vbCrLf
        s = s & "Izz = " & Format(mS.Ivv * mcvL ^ 4, "#,0.000") & vbCrLf
        s = s & "J torsion = " & Format(mS.Jtorsion * mcvL ^ 4, "#,0.000") & vbCrLf
        s = s & "rxx = " & (mS.rxx * mcvL).ToString("#,0.000") & Chr(9)
        s = s & "ryy = " & (mS.ryy * mcvL).ToString("#,0.000") & vbCrLf
        s = s & "rww = " & (mS.ruu * mcvL).ToString("#,0.000") & vbCrLf
        s = s & "rzz = " & (mS.rvv * mcvL).ToString("#,0.000") & vbCrLf
        s = s & "Elastic section moduli at points" & vbCrLf
        s = s & "xx1 = " & Format(mS.Zxx1 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "xx2 = " & Format(mS.Zxx2 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "yy1 = " & Format(mS.Zyy1 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "yy2 = " & Format(mS.Zyy2 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "ww1 = " & Format(mS.Zuu1 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "ww2 = " & Format(mS.Zuu2 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "ww3 = " & Format(mS.Zuu3 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "zz1 = " & Format(mS.Zvv1 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "zz2 = " & Format(mS.Zvv2 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "zz3 = " & Format(mS.Zvv3 * mcvL ^ 3, "#,0.000") & vbCrLf
        s = s & "Z0 = " & Format(mS.Z0 * mcvL, "#,0.000") & vbCrLf
        s = s & "r0 = " & Format(mS.r0 * mcvL, "#,0.000") & vbCrLf
        s = s & "w0 = " & Format(mS.w0 * mcvL, "#,0.000") & vbCrLf
        s = s & mchrBeta & "w = " & Format(mS.Bw * mcvL, "#,0.000") & vbCrLf
        AddCalcDetails(s)

    End Sub

#End Region


#Region "Resolve loads and get stresses"

    ''' <summary>
    ''' Turns the geometric-axis loads into principal-axis moments and stresses at three points of
    ''' the angle. Positive values are treated as compression by the later checks. It also computes
    ''' the axial stress and the torsional and flexural shear stresses, then reports them all.
    ''' </summary>
    Private Sub GetSectionStresses()

        'remember Mxx & Myy can both act at the same time
        'Var. meanings:
        '   fb     bending stresses
        '   fbww1  bending stress in ww due to uu
        '   fbzz1  bending stress in zz due to vv

        mfax = mPax / mS.Area

        'resolve the design moments
        mMuu = (mMxx * Cos(-mS.theta)) - (mMyy * Sin(-mS.theta))
        ' A rotation of the moment vector by -theta, which equals Muu = Mxx·cosθ + Myy·sinθ and
        ' Mvv = -Mxx·sinθ + Myy·cosθ. For example, theta = 30°, Mxx = 10 and Myy = 0 give Muu =
        ' 8.66 and Mvv = -5.
        mMvv = (mMxx * Sin(-mS.theta)) + (mMyy * Cos(-mS.theta))

        ' Point 1 is negated and point 2 is not, so a positive Mxx gives opposite-sign stresses at
        ' the two points.
        mfbxx1 = -mMxx / mS.Zxx1
        mfbxx2 = +mMxx / mS.Zxx2
        mfbxx3 = mfbxx2

        mfbyy1 = -mMyy / mS.Zyy1
        mfbyy2 = +mMyy / mS.Zyy2
        mfbyy3 = mfbyy1

        ' Major-axis stresses carry a leading minus and minor-axis stresses do not. That sign
        ' choice decides which points F10_Mn_LLB sees as compressed.
        mfbuu1 = -mMuu / mS.Zuu1
        mfbuu2 = -mMuu / mS.Zuu2
        ' A zero modulus at point 3 gives zero stress there instead of a division by zero.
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

        'we need bending stresses separately for the center line bending.
        mfb1 = mfbuu1 + mfbvv1
        ' The combined principal bending stress at each point. The axial stress is added on the
        ' next lines to give the total.
        mfb2 = mfbuu2 + mfbvv2
        mfb3 = mfbuu3 + mfbvv3

        ' f1 to f3 are the total stress per point and appear only in the report.
        mf1 = mfb1 + mfax
        mf2 = mfb2 + mfax
        mf3 = mfb3 + mfax

        'torsion stresses
        mfrvtorsion = mMtorsion * mS.thickness / mS.Jtorsion

        'shear
        'revised 1.03. 12/10/2005
        'shear factor short leg
        mShearFactorShort = fncGetShearMultiplier(mS.Breadth, mS.thickness, mS.cy, mS.Iyy)

        'shear factor long leg
        mShearFactorLong = fncGetShearMultiplier(mS.Depth, mS.thickness, mS.cx, mS.Ixx)

        ' Average leg shear V/(b·t), raised by the shear-flow multiplier. The short leg, Breadth,
        ' carries the X force and the long leg, Depth, carries the Y force.
        mfrv_X = mShearFactorShort * mFvv_x / (mS.Breadth * mS.thickness)
        mfrv_Y = mShearFactorLong * mFvv_Y / (mS.Depth * mS.thickness)

        'revised 1.03
        Dim s As String

        s = "Resolved moments & Section stresses"
        AddCalcDetails(s)
        s = "Design Member loads (Geometric axes)"
        AddCalcDetails(s)
        s = "Pr    = " & Format(mPax * mcvP, "0.00")
        AddCalcDetails(s)
        s = "Mrx = " & Format(mMxx * mcvM, "0.00")
        AddCalcDetails(s)
        s = "Mry = " & Format(mMyy * mcvM, "0.00")
        AddCalcDetails(s)
        s = "Mrt = " & Format(mMtorsion * mcvM, "0.00")
        AddCalcDetails(s)
        s = "Frvx = " & Format(mFvv_x * mcvP, "0.00")
        AddCalcDetails(s)
        s = "Frvy = " & Format(mFvv_Y * mcvP, "0.00")
        AddCalcDetails(s)
        s = "Design Member loads (Principal axes)"
        AddCalcDetails(s)
        s = "Mrw = " & Format(mMuu * mcvM, "0.00")
        AddCalcDetails(s)
        s = "Mrz = " & Format(mMvv * mcvM, "0.00")
        AddCalcDetails(s)
        s = "Mrt = " & Format(mMtorsion * mcvM, "0.00")
        AddCalcDetails(s)
        s = "Stresses- Geometric axes"
        AddCalcDetails(s)
        s = "frax    = " & Format(mfax * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbxx 1 = " & Format(mfbxx1 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbxx 2 = " & Format(mfbxx2 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbxx 3 = " & Format(mfbxx3 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbyy 1 = " & Format(mfbyy1 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbyy 2 = " & Format(mfbyy2 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbyy 3 = " & Format(mfbyy3 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "Stresses - principal axes "
        AddCalcDetails(s)
        s = "frax    = " & Format(mfax * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbww 1 = " & Format(mfbuu1 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbww 2 = " & Format(mfbuu2 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbww 3 = " & Format(mfbuu3 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbzz 1 = " & Format(mfbvv1 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbzz 2 = " & Format(mfbvv2 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frbzz 3 = " & Format(mfbvv3 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "Shear stresses.  Uses shear flow, Vb.Q/I.t, rather than 1.5 factor"
        AddCalcDetails(s)
        s = "frv.x  = " & mShearFactorShort.ToString("0.00") & " Frx/B.t  = " & Format(mfrv_X * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frv.y  = " & mShearFactorLong.ToString("0.00") & " Fry/D.t  = " & Format(mfrv_Y * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frv.T  = MrT.t/J     = " & Format(mfrvtorsion * mcvF, "0.00")
        AddCalcDetails(s)
        s = "Combined principal stresses. fb = bending at points 1, 2, 3"
        AddCalcDetails(s)

        s = "frb1 = " & Format(mfb1 * mcvF, "0.00") & "    f1 = frb1 + fra = " & Format(mf1 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frb2 = " & Format(mfb2 * mcvF, "0.00") & "    f2 = frb2 + fra = " & Format(mf2 * mcvF, "0.00")
        AddCalcDetails(s)
        s = "frb3 = " & Format(mfb3 * mcvF, "0.00") & "    f3 = frb3 + fra = " & Format(mf3 * mcvF, "0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)

    End Sub
    ''' <summary>
    ''' Returns the peak shear stress in a leg as a multiple of the average stress V/(D·t), using a
    ''' unit shear force. The first moment of the leg part beyond the heel centroid distance is Q =
    ''' (D - yheel)·t, about a lever of half that part. The result reduces to Q·ybot·D/Ival. For
    ''' example, D = 4, t = 0.5, yheel = 1 and Ival = 3 give fb = 1.5 and fav = 0.5, so the
    ''' multiplier is 3.0.
    ''' </summary>
    Private Function fncGetShearMultiplier(ByVal D As Double, ByVal t As Double, ByVal yheel As Double, ByVal Ival As Double)
        Dim Qbot As Double
        Dim ybot As Double
        Dim fb As Double
        Dim fav As Double
        Dim Hpws As Double = 1

        ' Area of the leg part from the heel centroid distance out to the leg tip.
        Qbot = (D - yheel) * t
        ybot = (D - yheel) / 2
        ' Shear-flow stress V·Q/(I·t) with V = 1. Because V cancels in the ratio, the multiplier
        ' does not depend on the load.
        fb = Hpws * Qbot * ybot / (Ival * t)
        fav = Hpws / (D * t)
        fncGetShearMultiplier = fb / fav

    End Function

#End Region


#Region "Chapter D"

    'for chapter D, angle assumed compact, no local buckling
    Private Sub Chapter_D()

        ' Nominal tensile strength is gross yielding only, Ag·Fy. No net-section case is
        ' evaluated.
        Dim s As String
        s = "D Tension"
        AddCalcDetails(s)
        ' For example, Area = 3.75 in² and Fy = 36 give Pnt = 135 kips.
        mPnt = mS.Area * mFy
        s = "Pn(t) = " & Format(mPnt * mcvP, "0.000") & vbCrLf
        AddCalcDetails(s)

    End Sub

#End Region


#Region "Chapter E"

    'rewritten 1.0.2 26 Nov 2008
    Private Sub Chapter_E5()

        ' Works out the E5 effective slenderness for the selected case and the flexural critical
        ' stress from E3. For slender legs it adds a flexural-torsional stress from E4. It then
        ' reduces the area for slender legs (E7) and stores Fcr and Pnc.
        Dim kl_r As Double
        Dim ra As Double
        Dim L As Double

        Dim Fe As Double
        Dim Fcr_FB As Double
        Dim Fcr_TB As Double
        Dim Fcr As Double
        Dim delAe As Double

        Dim s As String
        Dim ss As String
        s = "E5 Single angle compression members"
        AddCalcDetails(s)

        ss = ""
        ' Warns that the unequal-angle leg ratio limit of E5 is exceeded. The check still
        ' continues.
        If mE5_case = "a" Or mE5_case = "b" And Not mS.IsEqualAngle Then
            If mS.Depth / mS.Breadth >= 1.7 Then
                ss = "Unequal angle. D/B >= 1.7. (E5.0 Item (5))"
                AddCalcDetails(ss)
                AddMessage(ss)
            End If
        End If


        ' Only reports the work-point length; a zero length is flagged but not stopped.
        If (mE5_case = "a" Or mE5_case = "b") And mE5_L1 = 0 Then
            s = "E5.(a), (b)  L wp-wp = zero."
            AddCalcDetails(s)
            AddMessage("E5.(a), (b) L wp-wp = zero.")
        ElseIf (mE5_case = "a" Or mE5_case = "b") And mE5_L1 > 0 Then
            s = "E5.(a), (b) L wp-wp = " & (mE5_L1 * mcvL).ToString("0.0")
            AddCalcDetails(s)
        End If

        ' Each case sets ra, L and kl_r. L is later reused for the torsional check, so for case
        ' "c" that check runs with mE5_L2.
        Select Case mE5_case
            Case "a"
                'note the ryy or rxx selection based on which leg restrains
                ra = mS.ryy
                ' The equal-angle case keeps ryy with the plain E5 formula.
                L = mE5_L1
                kl_r = fncE5_a_1(L, ra)
                If mS.IsEqualAngle Then
                    ss = "E5.(a).(1)."
                Else
                    ' Connection through the long leg keeps ryy. Connection through the short leg
                    ' switches to rxx and adds the leg-ratio increase.
                    If Not mE5_IsShortLegConnection Then
                        ss = "E5.(a).(1), Use ra = ryy =" & (mS.ryy * mcvL).ToString("0.00") & "  L/ra = " & (L / ra).ToString("0.00")
                    Else
                        ra = mS.rxx
                        L = mE5_L1
                        kl_r = fncE5_a_1(L, ra)
                        ' Adds 4·((D/B)² - 1) for unequal legs, so D/B = 1.5 adds 5. The next line
                        ' keeps the result at least 0.95·L/rzz.
                        kl_r = kl_r + 4 * ((mS.Depth / mS.Breadth) ^ 2 - 1)
                        '1.1 23mar09. last section of E5.(a)(2) & (b)(2)
                        kl_r = System.Math.Max(kl_r, 0.95 * L / mS.rzz)
                        ss = "E5.(a).(2), Use ra = rxx =" & (mS.rxx * mcvL).ToString("0.00") & "  L/ra = " & (L / ra).ToString("0.00")
                    End If
                End If
                s = ss & "  Lc/r used = " & kl_r.ToString("0.00")
                AddCalcDetails(s)

            ' Same structure as case "a", but it uses fncE5_b_1, an increase of 6·((D/B)² - 1)
            ' (7.5 for D/B = 1.5) and a floor of 0.82·L/rzz.
            Case "b"
                'note the ryy or rxx selection based on which leg restrains
                ra = mS.ryy
                L = mE5_L1

                kl_r = fncE5_b_1(L, ra)
                If mS.IsEqualAngle Then
                    ss = "E5.(b).(1)."
                Else
                    If Not mE5_IsShortLegConnection Then
                        ss = "E5.(b).(1), (ryy)."
                    Else
                        If Not mS.IsEqualAngle Then
                            ra = mS.rxx
                            L = mE5_L1
                            kl_r = fncE5_b_1(L, ra)
                            kl_r = kl_r + 6 * ((mS.Depth / mS.Breadth) ^ 2 - 1)
                            '1.1 23mar09. last section of E5.(a)(2) & (b)(2)
                            kl_r = System.Math.Max(kl_r, 0.82 * L / mS.rzz)
                            ss = "E5.(b).(2), (rxx)."
                        End If
                    End If
                End If
                s = ss & "  Lc/r used = " & kl_r.ToString("0.00")
                AddCalcDetails(s)

            ' Case "c" skips the E5 formulas and uses the given effective length over the minor
            ' principal radius directly.
            Case "c"
                ra = mS.rzz
                L = mE5_L2 'L = KL.z
                kl_r = L / ra
                s = "E5(a) or (b) not used. Lc/r = KL.z/rz."
                AddCalcDetails(s)
                AddMessage("E5(a) or (b) not used. Lc/r = KL.z/rz.")
                If L = 0 Then
                    AddMessage("KL.z = zero.")
                Else
                    s = "Lc = KL.z = " & (L * mcvL).ToString("0.0")
                    AddCalcDetails(s)
                End If
            ' Any case value other than "a", "b" or "c" leaves kl_r at zero before the Euler
            ' stress below is computed.
            Case Else
                MsgBox("cAISC_360_22. Fallthrough in Chapter E5")
        End Select

        'E5.(4) has upper limit
        If kl_r > 200 Then
            ' Above 200 the check only adds a warning; the calculation still goes on with the
            ' value.
            s = "E5 Warning. Lc/r > 200 (E5.0 Item (4))"
            AddCalcDetails(s)
            AddMessage("E5 Warning. Lc/r =" & kl_r.ToString("0") & " > 200 (E5. Item (4) of (1) to (5))")
        End If

        ' Euler stress π²E/(Lc/r)². For example, Lc/r = 100 gives about 28.62 ksi.
        Fe = Pow(PI, 2) * mEyoung / Pow(kl_r, 2)
        Fcr_FB = fncFcr(Fe)

        s = "E5. Getting E3. Fcr.  For Lc/r of " & kl_r.ToString("0.00") & "  Fe = " & (Fe * mcvF).ToString("0.00")
        AddCalcDetails(s)
        s = " Fcr (E3.) = " & (Fcr_FB * mcvF).ToString("0.00")
        AddCalcDetails(s)

        ' The longer leg's width-to-thickness ratio decides whether the E4 flexural-torsional
        ' check is needed. With Fy = 36 the limit 0.71·√(E/Fy) is about 20.2.
        Dim bt As Double = System.Math.Max(mS.Depth, mS.Breadth) / mS.thickness
        Dim lb As Double = Sqrt(mEyoung / mFy)

        ' Setting Fcr_TB to Fy takes it out of the minimum below, because fncFcr never exceeds Fy.
        If bt <= 0.71 * lb Then '0.71 sqrt(E/Fy) E.5(5)
            Fcr_TB = mFy
            s = "E5. b/t <= 0.71*sqr(E/Fy). LTB not considered for Axial load"
            AddCalcDetails(s)
        Else
            s = "E5. b/t > 0.71*sqr(E/Fy). LTB is considered for Axial load"
            AddCalcDetails(s)
            ' The E4 stress is found with the same length L about the geometric x and y radii. The
            ' effective slenderness kl_r does not enter it.
            Fe = fncFe_E4_4(L, mS.rxx, L, mS.ryy, L)
            Fcr_TB = fncFcr(Fe)
            s = "E5. Getting E4. Fcr.  For Lc/r of " & kl_r.ToString("0.00") & " Fcr (E4.) = " & (Fcr_TB * mcvF).ToString("0.00")
            AddCalcDetails(s)
        End If

        ' The smaller of the flexural and flexural-torsional critical stresses governs. E7 then
        ' uses this value for both legs.
        Fcr = System.Math.Min(Fcr_FB, Fcr_TB)

        'E7 for slender legs
        delAe = fncE7_deltaAe(mS.Depth, mS.thickness, Fcr)
        ' The area lost from each leg is summed. Legs that are not slender add zero.
        delAe = delAe + fncE7_deltaAe(mS.Breadth, mS.thickness, Fcr)
        ' Writes the effective area back onto the section object, where it stays after this call.
        mS.AreaEff = (mS.Area - delAe)
        s = "E7 check for slenderness, Ae  = " & Format(mS.AreaEff * mcvA, "0.000") & "    Ag  = " & (mS.Area * mcvA).ToString("0.000")
        AddCalcDetails(s)

        mFcr_1 = Fcr
        ' Nominal compressive strength Fcr·Ae. Ae equals Ag when neither leg is slender.
        mPnc = mFcr_1 * mS.AreaEff
        s = "Pn.compression = Fcr * Ae, Ag  = " & (mPnc * mcvP).ToString("0.00") & vbCrLf
        AddCalcDetails(s)

    End Sub

    'E7 angle leg. b/t <= 0.45sqr(E/Fy)
    'does not matter if compression in leg one or two
    Private Function fncE7_deltaAe(ByVal B As Double, ByVal T As Double, ByVal Fcr As Double)

        ' Returns the area lost to local buckling in one leg of width B and thickness T under
        ' stress Fcr, or zero when the leg is not slender at that stress.
        Dim be As Double
        Dim bt As Double
        Dim lamb_r As Double
        Dim c1 As Double
        Dim c2 As Double
        Dim Fel As Double
        Dim delGAe As Double
        Dim s As String

        ' lamb_r = 0.45·√(E/Fy), which is about 12.77 for Fy = 36. The slender limit is raised by
        ' √(Fy/Fcr) when Fcr is below Fy.
        bt = B / T
        lamb_r = 0.45 * Math.Sqrt(mEyoung / mFy)

        ' Also gives zero when Fcr is low enough that the raised limit covers the leg's b/t.
        If bt <= lamb_r * Math.Sqrt(mFy / Fcr) Then
            delGAe = 0
            s = "E7 leg check. " & mchrLambda & " = " & bt.ToString("0.00") & "    " & _
                      mchrLambda & "r =  " & lamb_r.ToString("0.00") & "   be = b = " & (B * mcvL).ToString("0.00")
            AddCalcDetails(s)
        Else
            c1 = 0.22
            c2 = 1.49
            ' Elastic local buckling stress. For Fy = 36 and b/t = 16 it is about 50.9 ksi.
            Fel = (c2 * lamb_r / bt) ^ 2 * mFy

            'be is the effective width.
            be = B * (1 - c1 * Math.Sqrt(Fel / Fcr)) * Math.Sqrt(Fel / Fcr)
            ' For B = 8, T = 0.5 and Fcr = 36, the ratio Fel/Fcr = 1.414 gives be ≈ 7.02, so the
            ' lost area is about 0.49 in².
            delGAe = (B - be) * T
            s = "E7 leg check. " & mchrLambda & " = " & bt.ToString("0.00") & "    " & _
                      mchrLambda & "r =  " & lamb_r.ToString("0.00") & "   b = " & (B * mcvL).ToString("0.00") & _
                      "   be = " & (be * mcvL).ToString("0.00")
            AddCalcDetails(s)
        End If
        fncE7_deltaAe = delGAe
    End Function

    ' E5 a
    Private Function fncE5_a_1(ByVal L As Double, ByVal ra As Double)

        ' E5 case "a" slenderness: 72 + 0.75·L/ra up to L/ra = 80, then 32 + 1.25·L/ra. For
        ' example, 60 gives 117 and 100 gives 157. The two branches meet at 132 when L/ra = 80.
        Dim LonRA As Double
        LonRA = L / ra
        If LonRA <= 80 Then
            fncE5_a_1 = 72 + 0.75 * LonRA
        Else
            fncE5_a_1 = 32 + 1.25 * LonRA
        End If

    End Function

    ' E5 b
    Private Function fncE5_b_1(ByVal L As Double, ByVal ra As Double)

        ' E5 case "b" slenderness: 60 + 0.8·L/ra up to 75, then 45 + L/ra. For example, 50 gives
        ' 100 and 100 gives 145. Both branches give 120 at 75.
        Dim LonRA As Double
        LonRA = L / ra
        If LonRA <= 75 Then
            fncE5_b_1 = 60 + 0.8 * LonRA
        Else
            fncE5_b_1 = 45 + LonRA
        End If

    End Function

    ''' <summary>
    ''' E3 critical stress from an elastic buckling stress. It also reports which equation was used.
    ''' </summary>
    Private Function fncFcr(ByVal lFe As Double) As Double


        Dim s As String

        ' Inelastic branch for Fy/Fe ≤ 2.25. For example, Fy = 36 and Fe = 72 give 0.658^0.5·36 ≈
        ' 29.2 ksi.
        If mFy / lFe <= 2.25 Then
            fncFcr = Pow(0.658, mFy / lFe) * mFy
            s = "Fcr using (E3-2)"
            AddCalcDetails(s)
        Else
            ' Elastic branch. For example, Fe = 10 with Fy = 36 gives Fy/Fe = 3.6 and Fcr = 8.77
            ' ksi.
            fncFcr = 0.877 * lFe
            s = "Fcr using (E3-3)"
            AddCalcDetails(s)
        End If
    End Function

    'Fe for E4 flexural torsional buckling, stepped from zero until the cubic changes sign
    '1.04 fixed the upper bound Newton-Raphson. now Fcr_TB can not be less than cubic solution
    Private Function fncFe_E4_4(ByVal Lcx As Double, ByVal rx As Double, ByVal Lcy As Double, ByVal ry As Double, ByVal Lcz As Double)

        ' Finds the lowest root of the E4 cubic by stepping Fe upward from zero in steps of
        ' Fy/1000. It returns the first Fe at which the cubic is no longer negative. At Fe = 0 the
        ' cubic equals -Fex·Fey·Fez, which is negative for positive stresses, so stepping always
        ' begins. The result can exceed the true root by up to one step, 0.036 ksi for Fy = 36.
        Dim FexaxialComp As Double
        Dim FeyaxialComp As Double
        Dim FezaxialComp As Double

        Dim c3 As Double

        Dim Fe2ndEst As Double

        ' Shear modulus used for the torsional term G·J.
        Dim G As Double = 11200
        ' With H_kk at zero the warping term drops out, leaving Fez = G * J / (Ag * r0^2).
        Dim H_kk As Double = 0

        '1. Flexural buckling value about x-axis
        FexaxialComp = Pow(PI, 2) * mEyoung / Pow(Lcx / rx, 2)
        '2. y-axis
        FeyaxialComp = Pow(PI, 2) * mEyoung / Pow(Lcy / ry, 2)
        '3. torsional buckling
        FezaxialComp = (Pow(PI, 2) * mEyoung * H_kk / Pow(Lcz, 2) + G * mS.Jtorsion) _
                                            * 1 / (mS.Area * Pow(mS.r0, 2))
        ' c3 is only written to the report, under the label "H".
        c3 = 1 - (Pow(mS.Z0, 2) + Pow(mS.w0, 2)) / Pow(mS.r0, 2)

        Dim Feiterat As Double
        Dim Eincr As Double 'step as a function of yield
        Dim leftside As Double
        Dim rightside1 As Double
        Dim rightside2 As Double
        Dim FeiterDiv As Double
        Dim s As String

        s = "C4. Compression, flexural torsional buckling, (FTB)"
        AddCalcDetails(s)
        s = "H   = " & Format(c3, "0.00e+00")
        AddCalcDetails(s)
        s = "Fex  = " & Format(FexaxialComp * mcvF, "0.00e+00")
        AddCalcDetails(s)
        s = "Fey  = " & Format(FeyaxialComp * mcvF, "0.00e+00")
        AddCalcDetails(s)
        s = "Fez  = " & Format(FezaxialComp * mcvF, "0.00e+00")
        AddCalcDetails(s)

        ' For a root of 20 ksi with Fy = 36, the loop runs about 556 times. A larger root means
        ' more iterations.
        Eincr = mFy / 1000
        FeiterDiv = 100
        Feiterat = 0

        Do

            ' Left side and the two right-side terms of the cubic in Fe, using the shear-centre
            ' offsets Z0 and w0 relative to r0.
            leftside = (Feiterat - FexaxialComp) * (Feiterat - FeyaxialComp) * (Feiterat - FezaxialComp)
            rightside1 = Pow(Feiterat, 2) * (Feiterat - FeyaxialComp) * Pow(mS.Z0 / mS.r0, 2)
            rightside2 = Pow(Feiterat, 2) * (Feiterat - FezaxialComp) * Pow(mS.w0 / mS.r0, 2)
            Fe2ndEst = leftside - rightside1 - rightside2

            If Fe2ndEst < 0 Then
                Feiterat = Feiterat + Eincr
                fncFe_E4_4 = Feiterat
            Else
                Exit Do
            End If
        Loop


        ' The return value is the last stepped Fe, which the loop also assigns to the function
        ' name.
        s = "unequal L, Fe (E4-4) = " & Format(Feiterat * mcvF, "0.00")
        AddCalcDetails(s)
        Return Feiterat


    End Function


    ''' <summary>
    ''' Computes an elastic flexural-torsional Fe and the equivalent slenderness that gives the same
    ''' Euler stress. Equal legs (Depth = Breadth) use the closed form. Unequal legs use the same
    ''' stepped cubic search as fncFe_E4_4. Both results come back through the ByRef arguments.
    ''' </summary>
    Private Sub GetFe_ASD_nu_from1989(ByRef Fe As Double, ByRef kl_rEquiv As Double)
        'http://www.aisc.org/Content/NavigationMenu/Professional_Resources/Steel_Construction_Manual/ASDdocs/AngleCompression.pdf

        Dim c3 As Double = 1 - (Pow(mS.Z0, 2) + Pow(mS.w0, 2)) / Pow(mS.r0, 2)
        ' The torsional term here is 11200·J/(A·r0²), the same form that fncFe_E4_4 uses with its
        ' warping term set to zero.
        Dim mC4_2_flexarlty_buckng As Double
        Dim mC4_3_flexarltorx_buckng As Double = 11200 * mS.Jtorsion / (mS.Area * Pow(mS.r0, 2))
        Dim mC4_1_flexarltx_buckng As Double
        Dim s As String
        s = "C4. Compression, flexural torsional buckling, (FTB)"
        AddCalcDetails(s)
        s = "H   = " & Format(c3, "0.00e+00")
        AddCalcDetails(s)
        s = "Few  = " & Format(mC4_2_flexarlty_buckng * mcvF, "0.00e+00")
        AddCalcDetails(s)
        s = "Fez  = " & Format(mC4_1_flexarltx_buckng * mcvF, "0.00e+00")
        AddCalcDetails(s)
        s = "Fej  = " & Format(mC4_3_flexarltorx_buckng * mcvF, "0.00e+00")
        AddCalcDetails(s)

        ' Legs are treated as equal only when Depth and Breadth are exactly equal.
        If mS.Depth = mS.Breadth Then

            'E4-3
            Fe = (mC4_2_flexarlty_buckng + mC4_3_flexarltorx_buckng) / (2 * c3) * (1 - Sqrt(1 - 4 * mC4_2_flexarlty_buckng * mC4_3_flexarltorx_buckng * c3 / Pow(mC4_2_flexarlty_buckng + mC4_3_flexarltorx_buckng, 2)))
            s = "equal L, (C4-1) Fe  = " & Format(Fe * mcvF, "0.00")
            AddCalcDetails(s)
        Else
            'unequal leg angles

            Dim Eincr As Double  'step as a function of yield
            Dim Fe2ndEst As Double, Fe2ndEst2 As Double
            Dim leftside As Double
            Dim rightside1 As Double, rightside2 As Double
            Dim FeiterDiv As Double
            ' Same search as fncFe_E4_4: steps of Fy/1000 from zero until the cubic stops being
            ' negative.
            Eincr = mFy / 1000
            FeiterDiv = 100
            Fe = 0.0

            Do

                leftside = (Fe - mC4_1_flexarltx_buckng) _
                                      * (Fe - mC4_2_flexarlty_buckng) _
                                      * (Fe - mC4_3_flexarltorx_buckng)

                rightside1 = Pow(Fe, 2) * (Fe - mC4_2_flexarlty_buckng) * Pow(mS.Z0 / mS.r0, 2)
                rightside2 = Pow(Fe, 2) * (Fe - mC4_1_flexarltx_buckng) * Pow(mS.w0 / mS.r0, 2)
                Fe2ndEst = leftside - rightside1 - rightside2

                If Fe2ndEst < 0 Then
                    Fe = Fe + Eincr
                    Fe2ndEst2 = Fe
                Else
                    Exit Do
                End If
            Loop
            s = "unequal L, Fe (E4-4) = " & Format(Fe * mcvF, "0.00")
            AddCalcDetails(s)

        End If

        ' Inverts Fe = π²E/(kl/r)². For example, Fe = 28.62 ksi gives kl_r = π·√(29000/28.62) ≈
        ' 100.
        kl_rEquiv = System.Math.PI * Sqrt(mEyoung / Fe)

    End Sub

#End Region


#Region "Chapter F10"

    ''revised 02/2008
    ' F10.1 Yield, F10.2 LTB, F10.3 leg local buckling
    'if Lb is zero then LTB not considered

    Private Sub Chapter_F10()

        ' Combines the F10 limit states for each principal axis into the least nominal moment. A
        ' result of -1 from a limit state means it does not apply.
        Dim Mn_YLD1 As Double
        Dim Mn_YLD2 As Double
        Dim Mn_LTB As Double
        Dim Mn_LLB_major As Double
        Dim Mn_LLB_minor As Double
        Dim s As String
        s = "F10.  Single angles"
        AddCalcDetails(s)

        ' The yield moments depend only on the section and Fy. LTB and LLB depend on the stress
        ' signs from GetSectionStresses, so that routine must have run first.
        F10_1_Mn_YLD(Mn_YLD1, Mn_YLD2)
        'F10-2 LTB
        Mn_LTB = F10_Mn_LTB()
        ' LLB returns -1 for an axis when no leg in compression is noncompact or slender.
        F10_Mn_LLB(Mn_LLB_major, Mn_LLB_minor)

        'F10.2 major axis
        If Mn_LTB = -1 Then
            ' Lb = 0 returns -1 from F10_Mn_LTB, so the major axis falls back to yielding alone.
            mF10_Mn1 = Mn_YLD1
        Else
            mF10_Mn1 = System.Math.Min(Mn_YLD1, Mn_LTB)
        End If

        'F10.3. LLB
        If Mn_LLB_major > 0 Then mF10_Mn1 = System.Math.Min(mF10_Mn1, Mn_LLB_major)

        ' Equivalent nominal bending stresses per point, consumed by the stress-based Chapter H
        ' variant.
        mF10_fbuu1 = mF10_Mn1 / Abs(mS.Zuu1)
        mF10_fbuu2 = mF10_Mn1 / Abs(mS.Zuu2)
        mF10_fbuu3 = mF10_Mn1 / Abs(mS.Zuu3)

        ' F10 minor axis

        'F10.3. LLB
        If Mn_LLB_minor = -1 Then
            ' The minor axis has no LTB check, so only yielding and leg local buckling are
            ' compared.
            mF10_Mn2 = Mn_YLD2
        Else
            mF10_Mn2 = System.Math.Min(Mn_YLD2, Mn_LLB_minor)
        End If

        ' Uses absolute moduli so the stored stresses are positive whatever sign convention the
        ' section uses.
        mF10_fbvv1 = mF10_Mn2 / Abs(mS.Zvv1)
        mF10_fbvv2 = mF10_Mn2 / Abs(mS.Zvv2)
        mF10_fbvv3 = mF10_Mn2 / Abs(mS.Zvv3)

        s = ""
        AddCalcDetails(s)

        s = "F10 Mn major (ww) = " & (mF10_Mn1 * mcvM).ToString("0.00")
        AddCalcDetails(s)
        s = "F10 Mn minor (zz) = " & (mF10_Mn2 * mcvM).ToString("0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)

    End Sub

    'only the moment of resistance due to this condition (yielding)
    Private Sub F10_1_Mn_YLD(ByRef Mn_YLD1 As Double, ByRef Mn_YLD2 As Double)

        'F10.1 Yielding.

        Dim myy_uu1 As Double
        Dim myy_uu2 As Double
        Dim myy_uu3 As Double
        Dim myy_vv1 As Double
        Dim myy_vv2 As Double
        Dim myy_vv3 As Double

        ' Yield moment at each point, |Z|·Fy. The absolute value makes signed moduli harmless.
        myy_uu1 = Math.Abs(mS.Zuu1 * mFy)
        myy_uu2 = Math.Abs(mS.Zuu2 * mFy)
        myy_uu3 = Math.Abs(mS.Zuu3 * mFy)

        myy_vv1 = Math.Abs(mS.Zvv1 * mFy)
        myy_vv2 = Math.Abs(mS.Zvv2 * mFy)
        myy_vv3 = Math.Abs(mS.Zvv3 * mFy)

        'get smallest and get section resistance 1.5*My
        Mn_YLD1 = 1.5 * System.Math.Min(System.Math.Min(myy_uu1, myy_uu2), If(myy_uu3 = 0, myy_uu1, myy_uu3))
        ' 1.5 times the smallest |Z| x Fy of the points, skipping a zero modulus at point 3. Abs
        ' allows signed moduli. Example:
        ' min Z = 1.0 in^3 and Fy = 36 give My = 36 and Mn = 54 kip-in.
        Mn_YLD2 = 1.5 * System.Math.Min(System.Math.Min(myy_vv1, myy_vv2), If(myy_vv3 = 0, myy_vv1, myy_vv3))

        Dim s As String

        ' The report lists all six yield moments, including any zero at point 3 that the minimum
        ' skipped.
        s = "F10.1 Yielding. principal axes."
        AddCalcDetails(s)
        s = " My  for points   1          2         3"
        AddCalcDetails(s)
        s = " ww           " & _
                    (myy_uu1 * mcvM).ToString("0.00") & "    " & _
                      (myy_uu2 * mcvM).ToString("0.00") & "    " & _
                      (myy_uu3 * mcvM).ToString("0.00")
        AddCalcDetails(s)
        s = " zz            " & _
                    (myy_vv1 * mcvM).ToString("0.00") & "    " & _
                      (myy_vv2 * mcvM).ToString("0.00") & "    " & _
                      (myy_vv3 * mcvM).ToString("0.00")
        AddCalcDetails(s)
        s = "Mn YLD ww = 1.5 * My.ww min = " & (Mn_YLD1 * mcvM).ToString("0.00")
        AddCalcDetails(s)
        s = "Mn YLD zz = 1.5 * My.zz min = " & (Mn_YLD2 * mcvM).ToString("0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)
    End Sub

    'F10.2 LTB
    Private Function F10_Mn_LTB() As Double

        ' Returns the F10.2 LTB nominal moment about the major principal axis, or -1 when Lb is
        ' zero. My uses the point-1 modulus only.
        Dim Mcr As Double
        Dim My As Double

        Dim s As String
        Dim ss As String
        s = "F10.2 LTB"
        AddCalcDetails(s)
        s = "Lb = " & (mF10_L * mcvL).ToString("0.00") & "    Cb = " & mF10_Cb.ToString("0.00")
        AddCalcDetails(s)
        ' A zero unbraced length means continuous support. The -1 sentinel carries that through to
        ' Chapter_F10.
        If mF10_L = 0 Then
            Mcr = -1.0
            ss = "Lb = zero. LTB not considered"
            AddCalcDetails(ss)
            AddMessage(ss)
        Else
            s = "F10.2(1). Principal axes"
            AddCalcDetails(s)
            Mcr = fncMcr_F10_4()
            ' My keeps the sign of Zuu1. The ratio branches below assume My and Mcr share a sign.
            My = mS.Zuu1 * mFy
        End If

        If Mcr <> -1 Then
            s = "Mcr (F10-4)    = " & (Mcr * mcvM).ToString("0.00")
            AddCalcDetails(s)
            s = "My  (F10-2,3) = " & (My * mcvM).ToString("0.00")
            AddCalcDetails(s)
        End If


        ' Both Mcr = -1 here and a -1 return are the "not considered" sentinel, not a moment.
        If Mcr = -1 Then
            F10_Mn_LTB = -1
        ElseIf My / Mcr <= 1.0 Then 'F10-2 (limited to 1.5 My)
            F10_Mn_LTB = System.Math.Min((1.92 - 1.17 * Sqrt(My / Mcr)) * My, 1.5 * My)
            s = "Mn LTB (F10-2) = " & (F10_Mn_LTB * mcvM).ToString("0.00")
            AddCalcDetails(s)
        Else
            'F10-3
            F10_Mn_LTB = (0.92 - 0.17 * Mcr / My) * Mcr
            ' Equation F10-3 for My/Mcr > 1. For example, Mcr/My = 0.5 gives 0.835·Mcr.
            s = "Mn LTB (F10-3) = " & (F10_Mn_LTB * mcvM).ToString("0.00")
            AddCalcDetails(s)
        End If

        s = ""
        AddCalcDetails(s)

    End Function

    ''' <summary>
    ''' Elastic LTB moment for bending about the major principal axis. The local named Zyy holds
    ''' mS.rvv. With Bw = 0 the bracketed term is exactly 1, so Mcr is the plain product over 8L.
    ''' </summary>
    Private Function fncMcr_F10_4()
        Dim AreaA As Double = mS.Area
        Dim Zyy As Double = mS.rvv
        Dim t As Double = mS.thickness
        Dim Bw As Double = mS.Bw
        Dim Cb As Double = mF10_Cb
        Dim L As Double = mF10_L

        'note beta-w requires special consideration for single angles
        'sign of beta-w depends on which leg tip is in compression
        If mS.IsEqualAngle Then
            Bw = 0
        Else
            ' For unequal legs, the sign of Bw follows the combined stress at point 1. A positive
            ' mfb1 takes the negative Bw.
            If mfb1 > 0 Then
                Bw = -mS.Bw
            Else
                Bw = mS.Bw

            End If
        End If

        ' L is Lb in the denominator. Lb = 0 never reaches here because F10_Mn_LTB returns first.
        fncMcr_F10_4 = 261000 * AreaA * Zyy * t * Cb / (8 * L) * (Sqrt(1 + Pow(4.4 * Bw * Zyy / (L * t), 2)) + 4.4 * Bw * Zyy / (L * t))


    End Function

    ''' <summary>
    ''' Classifies each leg for flexural local buckling and computes a nominal moment for each
    ''' principal axis at points 1 and 2. A point gets a value only where its bending stress is
    ''' positive (compression) and its leg is noncompact or slender. The Depth leg governs point 1
    ''' and the Breadth leg governs point 2.
    ''' </summary>
    Private Sub F10_Mn_LLB(ByRef Mn_LLB_major As Double, ByRef Mn_LLB_minor As Double, Optional ByVal UseGeometricAxes As Boolean = False)

        Dim Mn_LLB_major_1 As Double
        Dim Mn_LLB_major_2 As Double
        Dim Mn_LLB_minor_1 As Double
        Dim Mn_LLB_minor_2 As Double
        Dim fb_major_1 As Double
        Dim fb_major_2 As Double
        Dim fb_minor_1 As Double
        Dim fb_minor_2 As Double
        Dim Zx As Double
        ' Classes are 1 for compact, 2 for noncompact and 3 for slender. With Fy = 36 the limits
        ' 0.54·√(E/Fy) and 0.91·√(E/Fy) are about 15.3 and 25.8.
        Dim Sectionyielding1 As Short '1 for compact, 2 for non compact, 3 for slender
        Dim Sectionyielding2 As Short
        Dim s As String
        s = "F10.3 Leg local buckling"
        AddCalcDetails(s)

        If mS.Depth / mS.thickness <= 0.54 * System.Math.Sqrt(mEyoung / mFy) Then
            Sectionyielding1 = 1
            s = "Section is compact"
            AddCalcDetails(s)
        ElseIf mS.Depth / mS.thickness <= 0.91 * System.Math.Sqrt(mEyoung / mFy) Then
            Sectionyielding1 = 2
            s = "Section is non-compact"
            AddCalcDetails(s)
        Else
            Sectionyielding1 = 3
            s = "Section is slender"
            AddCalcDetails(s)
        End If
        ' Breadth leg classification. It feeds point 2 of both axes.
        If mS.Breadth / mS.thickness <= 0.54 * System.Math.Sqrt(mEyoung / mFy) Then
            Sectionyielding2 = 1
        ElseIf mS.Breadth / mS.thickness <= 0.91 * System.Math.Sqrt(mEyoung / mFy) Then
            Sectionyielding2 = 2
        Else
            Sectionyielding2 = 3
        End If

        ' With both legs compact, LLB is skipped for both axes and -1 is returned.
        If Sectionyielding1 = 1 And Sectionyielding2 = 1 Then
            mLLB_DoesNotApply = True
            s = "Section is compact. LLB does not apply"
            AddCalcDetails(s)

            Mn_LLB_major = -1
            Mn_LLB_minor = -1
        Else
            mLLB_DoesNotApply = False
            ' Positive principal stresses from GetSectionStresses mark compression at a point.
            ' Only those points are checked.
            fb_major_1 = mfbuu1 'major princ. moment (about ww-axis)
            fb_major_2 = mfbuu2
            fb_minor_1 = mfbvv1
            fb_minor_2 = mfbvv2

            '1st the major axis at point 1
            If fb_major_1 > 0 Then
                ' A compact leg at a compressed point contributes no LLB limit.
                If Sectionyielding1 = 1 Then
                    'no buckling stress
                    Mn_LLB_major_1 = -1

                Else
                    ' F10-9 for noncompact legs: Fy·Z·(2.43 - 1.72·(b/t)·√(Fy/E)). For b/t = 20
                    ' and Fy = 36 the factor is about 1.218. F10-15 for slender legs scales Z by a
                    ' constant over (b/t)².
                    Zx = mS.Zuu1
                    If Sectionyielding1 = 2 Then 'F10-9
                        Mn_LLB_major_1 = mFy * Zx * (2.43 - 1.72 * mS.Depth / mS.thickness * Sqrt(mFy / mEyoung))

                        s = "Mn LLB major axis at 1 = " & (Mn_LLB_major_1 * mcvM).ToString("0.00")
                        AddCalcDetails(s)
                    Else 'F10-15
                        Mn_LLB_major_1 = 20590 / (mS.Depth / mS.thickness) ^ 2 * Zx

                        s = "Mn LLB major axis at 1 = " & (Mn_LLB_major_1 * mcvM).ToString("0.00")
                        AddCalcDetails(s)
                    End If
                End If
            Else
                s = "Mn LLB major axis at 1. Not in bending compression"
                AddCalcDetails(s)
                Mn_LLB_major_1 = -1

            End If

            ' Point 2 repeats the logic of point 1 with the Breadth leg and Zuu2.
            If fb_major_2 > 0 Then
                If Sectionyielding2 = 1 Then
                    'no buckling stress
                    Mn_LLB_major_2 = -1

                Else
                    Zx = mS.Zuu2
                    If Sectionyielding2 = 2 Then 'F10-9
                        Mn_LLB_major_2 = mFy * Zx * (2.43 - 1.72 * mS.Breadth / mS.thickness * Sqrt(mFy / mEyoung))
                        s = "Mn LLB major axis (xx/ww), at 2 = " & (Mn_LLB_major_2 * mcvM).ToString("0.00")
                        AddCalcDetails(s)
                    Else 'F10-15
                        Mn_LLB_major_2 = 20590 / (mS.Breadth / mS.thickness) ^ 2 * Zx
                        s = "Mn LLB major axis at 2 = " & (Mn_LLB_major_2 * mcvM).ToString("0.00")
                        AddCalcDetails(s)
                    End If
                End If
            Else
                s = "Mn LLB major axis at 2. Not in bending compression"
                AddCalcDetails(s)
                Mn_LLB_major_2 = -1

            End If

            'the minor axis at point 1
            If fb_minor_1 > 0 Then
                ' The minor axis uses the same leg classes with the zz moduli.
                If Sectionyielding1 = 1 Then
                    'no buckling stress
                    Mn_LLB_minor_1 = -1
                Else
                    Zx = mS.Zvv1
                    If Sectionyielding1 = 2 Then 'F10-9
                        Mn_LLB_minor_1 = mFy * Zx * (2.43 - 1.72 * mS.Depth / mS.thickness * Sqrt(mFy / mEyoung))
                        s = "Mn LLB minor axis at 1 = " & (Mn_LLB_minor_1 * mcvM).ToString("0.00")
                        AddCalcDetails(s)
                    Else 'F10-15
                        Mn_LLB_minor_1 = 20590 / (mS.Depth / mS.thickness) ^ 2 * Zx
                        s = "Mn LLB minor axis at 1 = " & (Mn_LLB_minor_1 * mcvM).ToString("0.00")
                        AddCalcDetails(s)
                    End If
                End If
            Else
                s = "Mn LLB minor axis at 1. Not in bending compression"
                AddCalcDetails(s)
                Mn_LLB_minor_1 = -1

            End If

            ' Minor axis at point 2, using the Breadth leg and Zvv2.
            If fb_minor_2 > 0 Then
                If Sectionyielding2 = 1 Then
                    'no buckling stress

                    Mn_LLB_minor_2 = -1
                Else
                    Zx = mS.Zvv2
                    If Sectionyielding2 = 2 Then 'F10-9
                        Mn_LLB_minor_2 = mFy * Zx * (2.43 - 1.72 * mS.Breadth / mS.thickness * Sqrt(mFy / mEyoung))
                        s = "Mn LLB minor axis at 2 = " & (Mn_LLB_minor_2 * mcvM).ToString("0.00")
                        AddCalcDetails(s)
                    Else 'F10-15
                        Mn_LLB_minor_2 = 20590 / (mS.Breadth / mS.thickness) ^ 2 * Zx
                        s = "Mn LLB minor axis at 2 = " & (Mn_LLB_minor_2 * mcvM).ToString("0.00")
                        AddCalcDetails(s)
                    End If
                End If
            Else
                s = "Mn LLB minor axis at 2. Not in bending compression"
                AddCalcDetails(s)
                Mn_LLB_minor_2 = -1

            End If


            ' Two values give the smaller one. One positive value is picked by Max because the
            ' other is -1. None gives -1.
            If Mn_LLB_major_1 <= 0 And Mn_LLB_major_2 <= 0 Then
                Mn_LLB_major = -1
            ElseIf Mn_LLB_major_1 > 0 And Mn_LLB_major_2 > 0 Then
                Mn_LLB_major = System.Math.Min(Mn_LLB_major_1, Mn_LLB_major_2)
            Else
                Mn_LLB_major = System.Math.Max(Mn_LLB_major_1, Mn_LLB_major_2)
            End If

            ' Same combining rule for the minor axis.
            If Mn_LLB_minor_1 <= 0 And Mn_LLB_minor_2 <= 0 Then
                Mn_LLB_minor = -1
            ElseIf Mn_LLB_minor_1 > 0 And Mn_LLB_minor_2 > 0 Then
                Mn_LLB_minor = System.Math.Min(Mn_LLB_minor_1, Mn_LLB_minor_2)
            Else
                Mn_LLB_minor = System.Math.Max(Mn_LLB_minor_1, Mn_LLB_minor_2)
            End If
        End If

    End Sub


#End Region


#Region "Chapter G"

    ''' <summary>
    ''' Shear strength of each leg as a rectangle, 0.6·Fy·b·t·Cv2, using that leg's b/t. For
    ''' example, B = 4, t = 0.5 and Fy = 36 give b/t = 8, Cv2 = 1 and Vn.x = 43.2 kips.
    ''' </summary>
    Private Sub Chapter_G()
        'assumes no stiffeners

        Dim bt As Double = mS.Breadth / mS.thickness
        Dim ht As Double = mS.Depth / mS.thickness
        Dim Cv2 As Double
        Cv2 = fncG2_shear_Cv2(bt)

        mVn_X = 0.6 * mFy * mS.Breadth * mS.thickness * Cv2
        mFvnx = 0.6 * mFy * Cv2
        ' The local named The2 holds the long leg's Cv2.
        Dim The2 As Double
        The2 = fncG2_shear_Cv2(ht)

        mVn_Y = 0.6 * mFy * mS.Depth * mS.thickness * The2
        mFvny = 0.6 * mFy * The2
        Dim s As String
        s = "G3. Shear"
        AddCalcDetails(s)

        s = "Cv2.x = " & Cv2.ToString("0.00") & "    Cv2.y = " & The2.ToString("0.00")
        AddCalcDetails(s)
        s = "Fvn.x = " & (mFvnx * mcvF).ToString("0.00") & "    Fvn.y = " & (mFvny * mcvF).ToString("0.00")
        AddCalcDetails(s)
        s = "Vn.x = " & (mVn_X * mcvP).ToString("0.00") & "    Vn.y = " & (mVn_Y * mcvP).ToString("0.00") & vbCrLf
        AddCalcDetails(s)

    End Sub

    ''' <summary>
    ''' Cv2 for a web-like leg with kv = 1.2. The limits are multiples of √(kv·E/Fy), which is about
    ''' 31.09 for Fy = 36.
    ''' </summary>
    Private Function fncG2_shear_Cv2(ByVal h_tw As Double)
        'G2-9 to G2-11
        Dim kv As Double = 1.2
        Dim Cv2 As Double
        Dim The_limit_1 As Double

        The_limit_1 = System.Math.Sqrt(kv * mEyoung / mFy)
        ' Up to 1.1 times the limit (about 34.2) there is no reduction.
        If h_tw <= 1.1 * The_limit_1 Then
            Cv2 = 1
        ElseIf h_tw < 1.37 * The_limit_1 Then
            ' Inelastic range. For example, h/t = 40 gives 1.1·31.09/40 ≈ 0.855.
            Cv2 = 1.1 * The_limit_1 / h_tw
        Else
            ' Elastic range. For example, h/t = 50 gives 1.51·1.2·29000/(2500·36) ≈ 0.584.
            Cv2 = 1.51 * kv * mEyoung / (h_tw ^ 2 * mFy)
        End If
        Return Cv2
    End Function

#End Region


#Region "CheckCalcs Chapter H"

    'the principal axes are used. uu = ww, vv = zz.

    Private Sub Chapter_H()

        ' Applies the resistance or safety factors to the nominal strengths and forms the
        ' interaction and shear ratios in mIR. It must run after the other chapters because it
        ' reads all their results.
        Dim s As String
        s = "Chapter H"
        AddCalcDetails(s)
        s = "Design is to AISC 360-22 " & mDesignMethod
        AddCalcDetails(s)
        s = "The principal axes are used for all checks"
        AddCalcDetails(s)

        If mE5_case = "c" Then
            s = "E5 uses Kl.z/rz"
            AddCalcDetails(s)
        Else
            s = "E5 end restraint is case (" & mE5_case & ")"
            AddCalcDetails(s)
        End If

        If mF10_L = 0 Then
            s = "Angle has continuous LTB support (Lb = 0)."
            AddCalcDetails(s)
            s = "F10.2 not considered"
            AddCalcDetails(s)
        End If

        '1.0.2 udated
        Dim Phi_t_Allowable As Double
        Dim Phi_c_Allowable As Double
        Dim Phi_b_Allowable As Double
        Dim Phi_v_Allowable As Double
        ' = 1 / Omega for allowable strength
        If mDesignMethod.ToUpper = "LRFD" Then
            ' LRFD uses phi directly.
            Phi_t_Allowable = mPhi_t
            Phi_c_Allowable = mPhi_c
            Phi_b_Allowable = mPhi_b
            Phi_v_Allowable = mPhi_v
        Else
            ' ASD divides by Omega, written as a multiplier so both methods share the lines below.
            Phi_t_Allowable = 1 / mOmega_t
            Phi_c_Allowable = 1 / mOmega_c
            Phi_b_Allowable = 1 / mOmega_b
            Phi_v_Allowable = 1 / mOmega_v
        End If


        ' Available strengths are the factor times the nominal strength. The getters report these
        ' values after unit scaling.
        mPc_c = Phi_c_Allowable * mPnc 'axial compressive strength
        mPc_t = Phi_t_Allowable * mPnt 'axial tensile strength

        ' Positive axial load is compression, so its strength governs. Zero or negative load uses
        ' tension.
        If mPax > 0 Then
            mH_Pc = mPc_c
        Else
            mH_Pc = mPc_t
        End If

        ' Principal-axis flexural strengths. Mcx, Mcw, Mcy and Mcz return these values.
        mF10_Mc1 = Phi_b_Allowable * mF10_Mn1 'flexural strength, major principal axis
        mF10_Mc2 = Phi_b_Allowable * mF10_Mn2 'minor principal axis
        mG_Vc_X = Phi_v_Allowable * mVn_X 'design shear strength
        mG_Vc_Y = Phi_v_Allowable * mVn_Y 'design shear strength

        'shear stresses here
        mFvcx = Phi_v_Allowable * mFvnx 'design shear stress
        ' Available shear stresses used as the denominators of the shear ratios below.
        mFvcy = Phi_v_Allowable * mFvny 'design shear stress

        'H1-1a and H1-1b
        'the 8/9 multiplied to the bending IR occurs when the axial IR >= 0.2
        If mS.IsEqualAngle Then
            ' Only equal angles get the H1-1 split. For example, Pr = 20 and Pc = 50 give 0.4 ≥
            ' 0.2, so the bending ratios take the 8/9 factor.
            mIR(1) = Abs(mPax / mH_Pc)
            If mIR(1) >= 0.2 Then
                mIR(2) = 8 / 9 * Abs(mMuu / mF10_Mc1)
                mIR(3) = 8 / 9 * Abs(mMvv / mF10_Mc2)
            Else
                ' Below 0.2 the axial ratio is halved. For example, Pr = 5 and Pc = 50 give 0.1,
                ' reported as 0.05.
                mIR(1) = mIR(1) / 2
                mIR(2) = Abs(mMuu / mF10_Mc1)
                mIR(3) = Abs(mMvv / mF10_Mc2)
            End If
        Else
            ' Unequal angles take all three plain ratios, with no 8/9 factor or halving.
            mIR(1) = Abs(mPax / mH_Pc)
            mIR(2) = Abs(mMuu / mF10_Mc1)
            mIR(3) = Abs(mMvv / mF10_Mc2)
        End If

        s = ""
        AddCalcDetails(s)

        s = "Required strengths (signed by direction for information only)."
        AddCalcDetails(s)
        s = "Pr = " & (mPax * mcvP).ToString("0.0")
        AddCalcDetails(s)
        s = "Mr.ww = " & (mMuu * mcvM).ToString("0.00") & "    Mr.zz = " & (mMvv * mcvM).ToString("0.0")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)
        s = "Available strengths."
        AddCalcDetails(s)
        s = "Pc.t = " & (mPc_t * mcvP).ToString("0.0") & "    Pc.c = " & (mPc_c * mcvP).ToString("0.0")
        AddCalcDetails(s)
        s = "Mc.ww = " & (mF10_Mc1 * mcvM).ToString("0.00") & "    Mc.zz = " & (mF10_Mc2 * mcvM).ToString("0.0")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)

        s = "IR Pr/Pc = " & mIR(1).ToString("0.00")
        AddCalcDetails(s)
        s = "IR Mr.ww / Mc.ww = " & mIR(2).ToString("0.00")
        AddCalcDetails(s)
        s = "IR Mr.zz / Mc.zz =  " & mIR(3).ToString("0.00")
        AddCalcDetails(s)
        ' The printed sum is a display value only and is not stored in mIR.
        s = "Sum  =  " & System.Math.Abs(mIR(1) + mIR(2) + mIR(3)).ToString("0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)

        ' Shear ratios add the torsional shear stress to each leg's flexural shear stress before
        ' dividing by the available shear stress.
        mIR(10) = (mfrv_X + mfrvtorsion) / mFvcx
        mIR(11) = (mfrv_Y + mfrvtorsion) / mFvcy
        s = "IR shear (frv.x + frv.T ) / Fcvx =  " & mIR(10).ToString("0.00")
        AddCalcDetails(s)
        s = "IR shear (frv.y + frv.T ) / Fcvy =  " & mIR(11).ToString("0.00")
        AddCalcDetails(s)

    End Sub

    ''' <summary>
    ''' A stress-based form of Chapter H. It turns the F10 nominal point stresses into available
    ''' stresses and writes ratios per point to mIR slots 12/13, 22/23 and 32/33. Shear ratios come
    ''' from forces plus the torsional stress times leg area.
    ''' </summary>
    Private Sub Chapter_H_usingStresses()

        ' Torsional shear converted to a force on each leg, so it can be added to the applied
        ' shear force.
        Dim Torsion_area_w As Double
        Dim Torsion_area_v As Double
        Dim fra As Double
        Dim fca As Double

        Dim s As String
        s = "Chapter H"
        AddCalcDetails(s)
        s = "Design is to AISC 360-22 " & mDesignMethod
        AddCalcDetails(s)
        s = "The principal axes are used for all checks"
        AddCalcDetails(s)

        If mE5_case = "c" Then
            s = "E5 uses Kl.z/rz"
            AddCalcDetails(s)
        Else
            s = "E5 end restraint is case (" & mE5_case & ")"
            AddCalcDetails(s)
        End If

        If mF10_L = 0 Then
            s = "Angle has continuous LTB support (Lb = 0)."
            AddCalcDetails(s)
            s = "F10.2 not considered"
            AddCalcDetails(s)
        End If

        '1.0.2 udated
        Dim Phi_t_Allowable As Double
        Dim Phi_c_Allowable As Double
        Dim Phi_b_Allowable As Double
        Dim Phi_v_Allowable As Double
        ' = 1 / Omega for allowable strength
        If mDesignMethod.ToUpper = "LRFD" Then
            Phi_t_Allowable = mPhi_t
            Phi_c_Allowable = mPhi_c
            Phi_b_Allowable = mPhi_b
            Phi_v_Allowable = mPhi_v
        Else
            Phi_t_Allowable = 1 / mOmega_t
            Phi_c_Allowable = 1 / mOmega_c
            Phi_b_Allowable = 1 / mOmega_b
            Phi_v_Allowable = 1 / mOmega_v
        End If


        mPc_c = Phi_c_Allowable * mPnc 'axial compressive strength
        mPc_t = Phi_t_Allowable * mPnt 'axial tensile strength

        If mPax > 0 Then
            mH_Pc = mPc_c
        Else
            mH_Pc = mPc_t
        End If

        mF10_Mc1 = Phi_b_Allowable * mF10_Mn1 'flexural strength, major principal axis
        mF10_Mc2 = Phi_b_Allowable * mF10_Mn2 'minor principal axis
        mG_Vc_X = Phi_v_Allowable * mVn_X 'design shear strength
        mG_Vc_Y = Phi_v_Allowable * mVn_Y 'design shear strength

        ' Available axial stress for the report.
        fca = mH_Pc / mS.Area 'available axial stress

        ' The available point stresses are the only source of the Fbw and Fbz property values.
        mH2_Fcbw1 = Phi_b_Allowable * mF10_fbuu1 'flexural stress, major axis at 1
        mH2_Fcbw2 = Phi_b_Allowable * mF10_fbuu2 'second
        mH2_Fcbw3 = Phi_b_Allowable * mF10_fbuu3 'third

        mH2_Fcbz1 = Phi_b_Allowable * mF10_fbvv1 'flexural stress, minor axis at 1
        mH2_Fcbz2 = Phi_b_Allowable * mF10_fbvv2 'second
        mH2_Fcbz3 = Phi_b_Allowable * mF10_fbvv3 'third

        fra = mPax / mS.Area

        ' For unequal angles only slot 1 is set here. The per-point ratios carry the bending.
        If mS.IsEqualAngle Then     '1.03
            mIR(1) = Abs(mPax / mH_Pc)
            If mIR(1) >= 0.2 Then   '13/08/2005
                mIR(2) = 8 / 9 * mMuu / mF10_Mc1
                mIR(3) = 8 / 9 * mMvv / mF10_Mc2
            Else
                mIR(1) = mIR(1) / 2
                mIR(2) = mMuu / mF10_Mc1
                mIR(3) = mMvv / mF10_Mc2
            End If
        Else  'not equal angle
            mIR(1) = mPax / mH_Pc
        End If

        ' Each ratio divides the signed required stress by the available stress, so a negative
        ' ratio marks tension at that point.
        mIR(12) = mfbuu1 / mH2_Fcbw1
        mIR(13) = mfbvv1 / mH2_Fcbz1

        mIR(22) = mfbuu2 / mH2_Fcbw2
        mIR(23) = mfbvv2 / mH2_Fcbz2

        mIR(32) = mfbuu3 / mH2_Fcbw3
        mIR(33) = mfbvv3 / mH2_Fcbz3

        s = "Required strengths."
        AddCalcDetails(s)
        s = "Pr = " & (mPax * mcvP).ToString("0.0")
        AddCalcDetails(s)
        s = "Mr.ww = " & (mMuu * mcvM).ToString("0.00") & "    Mr.zz = " & (mMvv * mcvM).ToString("0.0")
        AddCalcDetails(s)
        s = "Available strengths."
        AddCalcDetails(s)
        s = "Pc.t = " & (mPc_t * mcvP).ToString("0.0") & "    Pc.c = " & (mPc_c * mcvP).ToString("0.0")
        AddCalcDetails(s)
        s = "Mc.ww = " & (mF10_Mc1 * mcvM).ToString("0.00") & "    Mc.zz = " & (mF10_Mc2 * mcvM).ToString("0.0")
        AddCalcDetails(s)
        s = "H2. Required stresses at points 1, 2, 3 = Mr.ww or zz / min(el mod.ww or zz)."
        AddCalcDetails(s)
        s = "Fra = " & (fra * mcvF).ToString("0.0")
        AddCalcDetails(s)
        s = "Frbw1 = " & (mfbuu1 * mcvF).ToString("0.0") & "    Frbz1 = " & (mfbvv1 * mcvF).ToString("0.0")
        AddCalcDetails(s)
        s = "Frbw2 = " & (mfbuu2 * mcvF).ToString("0.0") & "    Frbz2 = " & (mfbvv2 * mcvF).ToString("0.0")
        AddCalcDetails(s)
        s = "Frbw3 = " & (mfbuu3 * mcvF).ToString("0.0") & "    Frbz3 = " & (mfbvv3 * mcvF).ToString("0.0")
        AddCalcDetails(s)
        s = "H2. Available stresses at points 1, 2, 3 = Mn.ww or zz / min(el mod.ww or zz)."
        AddCalcDetails(s)
        s = "Fca = " & (mH_Pc / mS.Area * mcvF).ToString("0.0")
        AddCalcDetails(s)
        s = "Fcbw1 = " & (mH2_Fcbw1 * mcvF).ToString("0.0") & "    Fcbz1 = " & (mH2_Fcbz1 * mcvF).ToString("0.0")
        AddCalcDetails(s)
        s = "Fcbw2 = " & (mH2_Fcbw2 * mcvF).ToString("0.0") & "    Fcbz2 = " & (mH2_Fcbz2 * mcvF).ToString("0.0")
        AddCalcDetails(s)
        s = "Fcbw3 = " & (mH2_Fcbw3 * mcvF).ToString("0.0") & "    Fcbz3 = " & (mH2_Fcbz3 * mcvF).ToString("0.0")
        AddCalcDetails(s)

        s = "IR axial (at all points) = " & mIR(1).ToString("0.00")
        AddCalcDetails(s)
        s = "IR major 1 = " & mIR(12).ToString("0.00")
        AddCalcDetails(s)
        s = "IR minor 1 =  " & mIR(13).ToString("0.00")
        AddCalcDetails(s)
        s = "IR Sum 1 =  " & System.Math.Abs(mIR(1) + mIR(12) + mIR(13)).ToString("0.00")
        AddCalcDetails(s)
        s = "IR major 2 = " & mIR(22).ToString("0.00")
        AddCalcDetails(s)
        s = "IR minor 2 =  " & mIR(23).ToString("0.00")
        AddCalcDetails(s)
        s = "IR Sum 2 =  " & System.Math.Abs(mIR(1) + mIR(22) + mIR(23)).ToString("0.00")
        AddCalcDetails(s)
        s = "IR major 3 = " & mIR(32).ToString("0.00")
        AddCalcDetails(s)
        s = "IR minor 3 =  " & mIR(33).ToString("0.00")
        AddCalcDetails(s)
        s = "IR Sum 3 =  " & System.Math.Abs(mIR(1) + mIR(32) + mIR(33)).ToString("0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)

        ' Leg area b·t less t²/2, taking half the corner square off each leg. For example, B = 4
        ' and t = 0.5 give 1.875 in².
        Torsion_area_w = mfrvtorsion * (mS.Breadth * mS.thickness - mS.thickness ^ 2 / 2)
        Torsion_area_v = mfrvtorsion * (mS.Depth * mS.thickness - mS.thickness ^ 2 / 2)
        ' Ratios are forces over available shear strength, unlike Chapter_H, which uses stresses.
        mIR(10) = (mFvv_x + Torsion_area_w) / mG_Vc_X
        mIR(11) = (mFvv_Y + Torsion_area_v) / mG_Vc_Y
        s = "IR shear (Fx + fv.t * leg area ) / Vc.x =  " & mIR(10).ToString("0.00")
        AddCalcDetails(s)
        s = "IR shear (Fy + fv.t * leg area ) / Vc.y =  " & mIR(11).ToString("0.00")
        AddCalcDetails(s)

    End Sub
#End Region

#Region "General objects and methods"

    ''' <summary>
    ''' Wraps the text in a cMessage and adds it to the collection that Codecheck created for this
    ''' run.
    ''' </summary>
    Private Sub AddMessage(ByVal message As String)

        Dim Msg As New cMessage
        Msg.Message = message
        mcolMessages.Add(Msg)

    End Sub

    ' calculation details
    Private Sub AddCalcDetails(ByRef s As String)
        ' Each call adds one CRLF-terminated line, so an empty string leaves a blank report line.
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

#End Region

End Class
End Namespace
