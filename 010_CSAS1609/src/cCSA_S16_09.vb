' Checks one steel member against the strength clauses labelled 13.x and 14.x in mTitle, and
' builds a readable calculation log while doing it. Callers first set the section, Fy, lengths,
' factors and factored loads through write-only properties, then call CodeCheck. CodeCheck
' classifies the section, works out tension, compression, shear and bending resistances into
' fields, and then forms interaction ratios. Each step reads fields written by earlier steps, so
' the order inside CodeCheck must be kept. Work is done in N, mm and MPa, and the read-only
' getters scale results by the mcv factors chosen through InputUnits.
Imports UserData_NET

''' <summary>
''' Holds inputs, intermediate resistances, classes and ratios as fields. The log string and the
''' warning and error collections are only ever appended to, so a second CodeCheck on the same
''' instance adds to the earlier output.
''' </summary>
Friend Class cCSA_S16_09
    ''' <summary>
    ''' Section object passed in by reference. Sec_11_compactness writes EffArea back into it, so
    ''' the caller's object carries the reduced area after CodeCheck.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' Elastic modulus in MPa, used in every Euler stress and load, in Fez and in the elastic
    ''' critical moment Mu.
    ''' </summary>
    Private Const mEyoung As Single = 200000 '13.2 (MPa) (Used in several calcs for Fe)
    ''' <summary>
    ''' Shear modulus in MPa, multiplied by Jtorsion in both Fez and Mu.
    ''' </summary>
    Private Const mGshear As Single = 77000
    Private mFy As Single
    ''' <summary>
    ''' Unbraced beam length in mm. Zero makes Sec_13_5_Bending use the cross-section resistance;
    ''' any other value sends x-x bending through Sec_13_6_xx.
    ''' </summary>
    Private mLb As Single
    ''' <summary>
    ''' Column length about x in mm. Sec_13_3_AxialCompression replaces zero with 1 in this field
    ''' itself, so every later step sees 1 mm as well.
    ''' </summary>
    Private mLcolx As Single
    ''' <summary>
    ''' Effective length factor about x. It only scales the "_k" slenderness and mCrx; mCrx_K1 and
    ''' the 13.8 Euler loads use the bare length.
    ''' </summary>
    Private mLcol_Kx As Double
    Private mLcoly As Single
    Private mLcol_Ky As Double
    Private mLcolz As Single
    ''' <summary>
    ''' ω1 factors enter the moment amplification ω1/(1 - Cf/Ce) in Sec_13_8_CompressionBending.
    ''' </summary>
    Private mOmega1x As Single
    Private mOmega1y As Single
    ''' <summary>
    ''' ω2 multiplies the elastic critical moment Mu in Sec_13_6_xx.
    ''' </summary>
    Private mOmega2 As Single
    ''' <summary>
    ''' Chooses the U1 values in 13.8 checks (b) and (c). When braced, the raw amplification is
    ''' used; when unbraced, U1 is 1.
    ''' </summary>
    Private mFrameIsBraced As Boolean
    ''' <summary>
    ''' Factored axial load in N, with positive meaning compression. CodeCheck sends a negative
    ''' value to 13.9 and zero or positive to 13.8, and the Table 1 and web limits also use its
    ''' sign.
    ''' </summary>
    Private mCf As Single
    Private mMfx As Single
    Private mMfy As Single
    Private mVf As Single
    ''' <summary>
    ''' Resistance factor applied to every resistance here and inside the web class limits.
    ''' </summary>
    Private Const mPhi As Single = 0.9

    Private mTr As Double
    Private mCr_0 As Double 'Cr=phi*Ae*Fy  Capacity at Fe=inf and doesn't depend on KL/r
    Private mCrx As Double
    Private mCry As Double
    Private mCrz As Double
    Private mCryz As Double
    ''' <summary>
    ''' Compressive resistances with K taken as 1. fncCrmin_1382_b picks between these two.
    ''' </summary>
    Private mCrx_K1 As Double
    Private mCry_K1 As Double
    ''' <summary>
    ''' Governing compressive resistances picked for 13.8 checks (b) and (c). They are set only when
    ''' 13.8 runs.
    ''' </summary>
    Private mCrmin_1382_b As Double
    Private mCrmin_1382_c As Double

    Private mVr As Double
    Private mMrx As Double
    Private mMry As Double
    Private mMrx_0 As Double
    Private mMry_0 As Double
    ''' <summary>
    ''' Web reduction factor from Sec_14_Beams. It multiplies mMrx only on the laterally unsupported
    ''' path.
    ''' </summary>
    Private mMrx_factor As Double
    Private mBeta_1382 As Double
    Private mU1x_1382a As Double
    Private mU1y_1382a As Double
    Private mU1x_1382b As Double
    Private mU1y_1382b As Double
    Private mU1x_1382c As Double
    Private mU1y_1382c As Double
    ''' <summary>
    ''' Class fields hold 1 to 4. The axial classes come from Table 1, the FLEX classes from Table
    ''' 2, and mClass_x and mClass_y combine the two.
    ''' </summary>
    Private mClassFlangeAx As Short
    Private mClassWebAx As Short
    Private mClassAx As Short
    Private mClassflangeFLEX_x As Short
    Private mClassWebFLEX_x As Short
    Private mClassflangeFLEX_y As Short
    Private mClassWebFLEX_y As Short
    Private mClassFLEX_x As Short
    Private mClassFLEX_y As Short
    Private mClass_x As Short
    Private mClass_y As Short
    ''' <summary>
    ''' Set by Sec_14_Beams. Either flag makes CodeCheck return before any resistance is calculated.
    ''' Nothing clears them, so they persist on the instance.
    ''' </summary>
    Private mErrorGirderWebSL As Boolean
    Private mErrorGirderFlangeSL As Boolean
    Private mErrorFLEX_x As Boolean
    Private mErrorFLEX_y As Boolean
    ''' <summary>
    ''' Both collections hold cMessage objects added through AddError and AddWarning.
    ''' </summary>
    Private mcErrors As New Collection
    Private mcWarnings As New Collection
    ''' <summary>
    ''' Records which branch of 13.8 or 13.9 ran. Only the branch taken writes its string.
    ''' </summary>
    Private m13_8clause As String
    Private m13_9clause As String
    Private mIRa1 As Double 'Axial term uses 13.8-1a during 13.8.2 and 13.8.3
    Private mIRa2 As Double 'Mux or just Mu for 13.8.3 clause
    Private mIRa3 As Double 'Muy
    Private mIRa4 As Double 'Muz
    Private mIRb1 As Double 'Axial term uses 13.8-1a during 13.8.2 and 13.8.3
    Private mIRb2 As Double 'Mux or just Mu for 13.8.3 clause
    Private mIRb3 As Double 'Muy
    Private mIRb4 As Double 'Muz
    Private mIRc1 As Double 'Axial term uses 13.8-1a during 13.8.2 and 13.8.3
    Private mIRc2 As Double 'Mux or just Mu for 13.8.3 clause
    Private mIRc3 As Double 'Muy
    Private mIRc5 As Double
    Private mIRc6 As Double
    Private mIRshear As Double 'Vf/Vr (13.4)
    Private mIR14_6a As Double
    Private mIR14_6b As Double
    Private mIR14_6c As Double
    ''' <summary>
    ''' Used in Mu in Sec_13_6_xx. The other formulas call Math.PI.
    ''' </summary>
    Private Const mPi As Double = 3.1415926535897931
    ''' <summary>
    ''' Grows line by line through AddCalcDetails and is returned as-is by CalculationDetails.
    ''' </summary>
    Private mCalcDetails As String
    Private mTitle As String = "Code check to CSA S16-09"
    Private mLoadUnits As String = "SI"
    ''' <summary>
    ''' Output scale factors, defaulting to mm, mm², kN, MPa and kNm. Only getters and log lines use
    ''' them; input setters store values unscaled.
    ''' </summary>
    Private mcvL As Single = 1 'mm
    Private mcvA As Single = 1 'mm2
    Private mcvP As Single = 0.001 'N->kN
    Private mcvF As Single = 1 'MPa
    Private mcvM As Single = 0.000001 'Nmm to kNm
    Private Const mchrLambda As String = "λ"
    Private Const mchrBeta As String = "β"
    Private Const mchrOmega As String = "ω"
    Public ReadOnly Property title() As String
        Get
            Return mTitle
        End Get
    End Property
    ''' <summary>
    ''' Selects output units only. "UK" resets the default SI factors, "US" takes factors from
    ''' cCodeUnitConvert, and any other text leaves the current factors unchanged.
    ''' </summary>
    Public WriteOnly Property InputUnits() As String
        Set(value As String)
            Dim c As cCodeUnitConvert
            c = New cCodeUnitConvert
            ' UCase makes the match case-insensitive, so "us" and "US" behave the same.
            Select Case UCase(value)
                Case "UK"
                    mcvL = 1
                    mcvA = 1
                    mcvP = 0.001
                    mcvF = 1
                    mcvM = 0.000001
                    mLoadUnits = "SI"
                Case "US"
                    mcvL = c.mm_inch
                    mcvA = c.mm2_inch2
                    ' The kN and kNm factors are divided by 1000 and 1000000 because internal
                    ' forces are in N and moments in N·mm.
                    mcvP = c.kN_kip / 1000
                    mcvF = c.MPa_ksi
                    mcvM = c.kNm_kipin / 1000000
                    c = Nothing
                    mLoadUnits = "US"
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Must be set before CodeCheck, which reads mS on its first lines.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
        Set(value As cSectionProperties)
            mS = value
        End Set
    End Property
    ''' <summary>
    ''' Yield stress in MPa, kept in a Single field. The class limits divide by its square root, so
    ''' it must be positive.
    ''' </summary>
    Public Property Fy() As Double
        Get
            Return mFy
        End Get
        Set(value As Double)
            mFy = value
        End Set
    End Property
    ''' <summary>
    ''' This and the following setters store raw values with no unit conversion. They must already
    ''' be in N, mm and MPa.
    ''' </summary>
    Public WriteOnly Property Lb() As Double
        Set(value As Double)
            mLb = value
        End Set
    End Property
    Public WriteOnly Property Lcolx() As Double
        Set(value As Double)
            mLcolx = value
        End Set
    End Property
    Public WriteOnly Property LcolY() As Double
        Set(value As Double)
            mLcoly = value
        End Set
    End Property
    Public WriteOnly Property LcolZ() As Double
        Set(value As Double)
            mLcolz = value
        End Set
    End Property
    Public WriteOnly Property Lcol_Kx() As Double
        Set(value As Double)
            mLcol_Kx = value
        End Set
    End Property
    Public WriteOnly Property Lcol_Ky() As Double
        Set(value As Double)
            mLcol_Ky = value
        End Set
    End Property
    Public WriteOnly Property Omega1x() As Double
        Set(value As Double)
            mOmega1x = value
        End Set
    End Property
    Public WriteOnly Property Omega1y() As Double
        Set(value As Double)
            mOmega1y = value
        End Set
    End Property
    Public WriteOnly Property Omega2() As Double
        Set(value As Double)
            mOmega2 = value
        End Set
    End Property
    Public WriteOnly Property FrameIsBraced() As Boolean
        Set(value As Boolean)
            mFrameIsBraced = value
        End Set
    End Property
    Public WriteOnly Property Cfaxial() As Double
        Set(value As Double)
            mCf = value
        End Set
    End Property
    Public WriteOnly Property Mfxx() As Double
        Set(value As Double)
            mMfx = value
        End Set
    End Property
    Public WriteOnly Property Mfyy() As Double
        Set(value As Double)
            mMfy = value
        End Set
    End Property
    Public WriteOnly Property Vf() As Double
        Set(value As Double)
            mVf = value
        End Set
    End Property

    ''' <summary>
    ''' Converts the internal N value for output. For example, 1,575,000 N times the default 0.001
    ''' gives 1575 kN.
    ''' </summary>
    Public ReadOnly Property TrAxial() As Double
        Get
            Return mTr * mcvP
        End Get
    End Property
    ''' <summary>
    ''' The β value from 13.8 is dimensionless, so it is returned without scaling.
    ''' </summary>
    Public ReadOnly Property Beta_13_8_2() As Double
        Get
            Return mBeta_1382
        End Get
    End Property
    Public ReadOnly Property U1x_13_8_2_a() As Double
        Get
            Return mU1x_1382a
        End Get
    End Property
    Public ReadOnly Property U1y_13_8_2_a() As Double
        Get
            Return mU1y_1382a
        End Get
    End Property
    Public ReadOnly Property U1x_13_8_2_b() As Double
        Get
            Return mU1x_1382b
        End Get
    End Property
    Public ReadOnly Property U1y_13_8_2_b() As Double
        Get
            Return mU1y_1382b
        End Get
    End Property
    Public ReadOnly Property U1x_13_8_2_c() As Double
        Get
            Return mU1x_1382c
        End Get
    End Property
    Public ReadOnly Property U1y_13_8_2_c() As Double
        Get
            Return mU1y_1382c
        End Get
    End Property
    ''' <summary>
    ''' These two resistances are filled only by Sec_13_8_CompressionBending. They keep earlier
    ''' values when the load is tensile.
    ''' </summary>
    Public ReadOnly Property Cr_13_8_2_b() As Double
        Get
            Return mCrmin_1382_b * mcvP
        End Get
    End Property
    Public ReadOnly Property Cr_13_8_2_c() As Double
        Get
            Return mCrmin_1382_c * mcvP
        End Get
    End Property
    ''' <summary>
    ''' Squash resistance φ·Ae·Fy, scaled to output force units.
    ''' </summary>
    Public ReadOnly Property CrYeild() As Double
        Get
            Return mCr_0 * mcvP
        End Get
    End Property
    Public ReadOnly Property CrxAxial_k1() As Double
        Get
            Return mCrx_K1 * mcvP
        End Get
    End Property
    Public ReadOnly Property CryAxial_k1() As Double
        Get
            Return mCry_K1 * mcvP
        End Get
    End Property
    Public ReadOnly Property CrxAxial() As Double
        Get
            Return mCrx * mcvP
        End Get
    End Property
    Public ReadOnly Property CryAxial() As Double
        Get
            Return mCry * mcvP
        End Get
    End Property
    Public ReadOnly Property CrzAxial() As Double
        Get
            Return mCrz * mcvP
        End Get
    End Property
    Public ReadOnly Property CryzAxial() As Double
        Get
            Return mCryz * mcvP
        End Get
    End Property
    ''' <summary>
    ''' Cross-section x-x resistance before lateral buckling, used by 13.8 checks (a) and (b). Mrxx
    ''' below may include the 13.6 and web reductions.
    ''' </summary>
    Public ReadOnly Property Mrxx_0() As Double
        Get
            Return mMrx_0 * mcvM
        End Get
    End Property
    Public ReadOnly Property Mryy_0() As Double
        Get
            Return mMry_0 * mcvM
        End Get
    End Property
    Public ReadOnly Property Mrxx() As Double
        Get
            Return mMrx * mcvM
        End Get
    End Property
    Public ReadOnly Property Mryy() As Double
        Get
            Return mMry * mcvM
        End Get
    End Property
    Public ReadOnly Property VrShear() As Double
        Get
            Return mVr * mcvP
        End Get
    End Property

    '*** All the Unit Ratios (UF) from Chapter 13 ***
    Public ReadOnly Property IRa1() As Double
        Get
            ' The meaning depends on the branch: in 13.8 this is Cf/Cr_0, and in 13.9 it is
            ' tension divided by Tr.
            Return mIRa1
        End Get
    End Property
    Public ReadOnly Property IRa2() As Double
        Get
            Return mIRa2
        End Get
    End Property
    Public ReadOnly Property IRa3() As Double
        Get
            Return mIRa3
        End Get
    End Property
    Public ReadOnly Property IRa4() As Double
        Get
            Return mIRa4
        End Get
    End Property
    ''' <summary>
    ''' In 13.8 this is the axial term over the (b) resistance, while in 13.9 it holds Mfx/Mrx.
    ''' Callers must read it together with Clause13_8 or Clause13_9.
    ''' </summary>
    Public ReadOnly Property IRb1() As Double
        Get
            Return mIRb1
        End Get
    End Property
    Public ReadOnly Property IRb2() As Double
        Get
            Return mIRb2
        End Get
    End Property
    Public ReadOnly Property IRb3() As Double
        Get
            Return mIRb3
        End Get
    End Property
    Public ReadOnly Property IRb4() As Double
        Get
            Return mIRb4
        End Get
    End Property
    Public ReadOnly Property IRc1() As Double
        Get
            Return mIRc1
        End Get
    End Property
    Public ReadOnly Property IRc2() As Double
        Get
            Return mIRc2
        End Get
    End Property
    Public ReadOnly Property IRc3() As Double
        Get
            Return mIRc3
        End Get
    End Property
    Public ReadOnly Property IRc5() As Double
        Get
            Return mIRc5
        End Get
    End Property
    Public ReadOnly Property IRc6() As Double
        Get
            Return mIRc6
        End Get
    End Property
    ''' <summary>
    ''' Vf/Vr, written at the end of both the 13.8 and 13.9 routines.
    ''' </summary>
    Public ReadOnly Property IRshear() As Double
        Get
            Return mIRshear
        End Get
    End Property
    Public ReadOnly Property IR14_6a() As Double
        Get
            Return mIR14_6a
        End Get
    End Property
    Public ReadOnly Property IR14_6b() As Double
        Get
            Return mIR14_6b
        End Get
    End Property
    Public ReadOnly Property IR14_6c() As Double
        Get
            Return mIR14_6c
        End Get
    End Property
    ''' <summary>
    ''' Returns the live collection, so a caller can see and change the messages held by this
    ''' instance.
    ''' </summary>
    Public ReadOnly Property WarningsCollection() As Collection
        Get
            Return mcWarnings
        End Get
    End Property
    Public ReadOnly Property ErrorsCollection() As Collection
        Get
            Return mcErrors
        End Get
    End Property
    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property
    ''' <summary>
    ''' Returns the internal MPa value without the mcvF scaling used elsewhere.
    ''' </summary>
    Public ReadOnly Property YoungsModulus() As Double
        Get
            Return CDbl(mEyoung)
        End Get
    End Property
    Public ReadOnly Property Clause13_8() As String
        Get
            Return m13_8clause
        End Get
    End Property
    Public ReadOnly Property Clause13_9() As String
        Get
            Return m13_9clause
        End Get
    End Property
    ''' <summary>
    ''' Combined class for x-x bending. Any Table 1 axial class other than 1 makes it 4.
    ''' </summary>
    Public ReadOnly Property SectionClassXX() As Short
        Get
            Return mClass_x
        End Get
    End Property
    Public ReadOnly Property SectionClassYY() As Short
        Get
            Return mClass_y
        End Get
    End Property
    ''' <summary>
    ''' Runs the whole check. The order is compactness, then web and flange slenderness for non-CHS
    ''' shapes, then tension, compression, shear and bending, and then one interaction clause. Later
    ''' steps read fields written by earlier ones.
    ''' </summary>
    Public Sub CodeCheck()
        ' Receives the web factor from Sec_14_Beams. For CHS that call is skipped and it stays 0,
        ' but the closed-section bending path never reads mMrx_factor.
        Dim mpxFactor As Double
        AddCalcDetails(mTitle)
        AddCalcDetails("Units are: " & mLoadUnits & vbNewLine)
        AddCalcDetails("Design loads")
        AddCalcDetails("Cf = " & Format(mCf * mcvP, "0.00"))
        AddCalcDetails("Mfx = " & Format(mMfx * mcvM, "0.00"))
        AddCalcDetails("Mfy = " & Format(mMfy * mcvM, "0.00"))
        AddCalcDetails("Vf = " & Format(mVf * mcvP, "0.00"))
        AddCalcDetails("Section = " & mS.UserDescription & "  Fy=" & Format(mFy * mcvF, "0"))
        If mS.Fabricated Then
            AddCalcDetails("Welded")
        Else
            AddCalcDetails("Rolled")
        End If
        If mS.Shape = "O" Then
            AddCalcDetails("Dia. = " & Format(mS.Depth * mcvL, "0.00") & "  tw = " & Format(mS.tweb * mcvL, "0.00"))
        Else
            AddCalcDetails("D = " & Format(mS.Depth * mcvL, "0.00") & "   B = " & Format(mS.Bflange * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange * mcvL, "0.00") & "   tw = " & Format(mS.tweb * mcvL, "0.00"))
        End If
        AddCalcDetails("Beam unbraced length Lb = " & Format(mLb * mcvL, "0.00"))
        AddCalcDetails("Column. Kx = " & Format(mLcol_Kx, "0.00") & "   Lx = " & Format(mLcolx * mcvL, "0.00"))
        AddCalcDetails("Column. Ky = " & Format(mLcol_Ky, "0.00") & "   Ly = " & Format(mLcoly * mcvL, "0.00"))
        AddCalcDetails("")
        AddCalcDetails("Gross section stresses under design loads")
        ' Gross stresses are only logged. Zmajor and Zminor are the elastic moduli here, while the
        ' resistance code uses Zxx and Zyy.
        AddCalcDetails(" fa = " & Format(mCf / mS.Area * mcvF, "0.00"))
        AddCalcDetails(" fbx = " & Format(mMfx / mS.Zmajor * mcvF, "0.00"))
        AddCalcDetails(" fby = " & Format(mMfy / mS.Zminor * mcvF, "0.00") & vbNewLine)

        ' Must run first. It sets EffArea and every class that the later steps branch on.
        Sec_11_compactness()
        If (mS.Shape <> "O") Then
            Sec_14_Beams(mpxFactor)
            ' A web over the 83 000/Fy limit, or a slender flange under 14.3.4, ends the check
            ' here. No resistances or ratios are calculated on this call.
            If (mErrorGirderWebSL Or mErrorGirderFlangeSL) Then
                Exit Sub
            End If
        End If
        mMrx_factor = mpxFactor
        '13.2
        Sec_13_2_AxialTension()
        '13.3
        Sec_13_3_AxialCompression()
        '13.4
        Sec_13_4_Shear()
        '13.5,13.6,13.7
        Sec_13_5_Bending()
        '13.8 or 13.9
        If (mCf < 0) Then
            Sec_13_9_TensionBending()
        Else
            Sec_13_8_CompressionBending()
        End If
        ' Runs after bending and shear because it divides by mMrx and mVr.
        If (mS.Shape = "I") And (mS.WebStiffenerCentres > 0) Then
            Sec_14_6()
        End If

    End Sub

    ''' <summary>
    ''' Classifies the section twice. Table 1 uses axial compression and reduces EffArea instead of
    ''' raising the class, except for CHS. Table 2 uses bending with a web limit that depends on the
    ''' axial load. The two results are then combined into mClass_x and mClass_y.
    ''' </summary>
    Private Sub Sec_11_compactness()

        Dim bel1 As Single
        Dim bel2 As Single
        Dim blim As Double
        Dim be_t As Single
        Dim Ae_flange As Double
        Dim Ae_web As Double
        Dim DD_t As Double

        AddCalcDetails("11.1 Section compactness")
        ' Resets the effective area to gross first, so a tensile or unloaded case keeps Ae equal
        ' to A and later reductions start from A.
        mS.EffArea = mS.Area

        '>>>Table1 section class check for axial compression
        If mCf <= 0 Then
            AddCalcDetails("Table 1. No applied compressive axial load.")
            AddCalcDetails("Table 1 classification set as 1.")
            mClassFlangeAx = 1
            mClassWebAx = 1
        Else
            AddCalcDetails("Table 1.")
            Select Case mS.Shape
                Case "I", "["
                    If (mS.Shape = "I") Then
                        bel1 = mS.Bflange / 2
                    Else
                        bel1 = mS.Bflange * 1.0!
                    End If
                    ' The limiting outstand width in mm. For example, Tf 15 and Fy 350 give
                    ' 15·200/18.71 = 160.4 mm, so a 150 mm outstand stays within the limit.
                    blim = mS.Tflange * 200 / Math.Sqrt(mFy)
                    be_t = bel1 / mS.Tflange
                    AddCalcDetails("I shape or channel")
                    AddCalcDetails("Flange: bel = " & Format(bel1 * mcvL, "0.00") & "   bel/t = " & Format(be_t, "0.00"))
                    AddCalcDetails("bel/t(lim) = 200/Fy^0.5 = " & Format(200 / Math.Sqrt(mFy), "0.00"))
                    If (blim >= bel1) Then
                        mClassFlangeAx = 1
                    Else
                        mClassFlangeAx = 1 'Set flange 1 and use Ae
                        AddWarning("Table 1, Tf > limit. Use Ae (13.3.5)")
                        If (mS.Shape = "I") Then
                            Ae_flange = 4 * (bel1 - blim) * mS.Tflange
                        Else
                            Ae_flange = 2 * (bel1 - blim) * mS.Tflange
                        End If
                        AddCalcDetails("flange exceeds limit. Area reduced by " & Format(Ae_flange * mcvA, "0.0"))
                    End If
                    bel2 = mS.Depth - 2 * mS.Tflange
                    ' The helper returns a Short, so this limiting web depth is a whole number of
                    ' mm.
                    blim = fncTable1Stiffened_blim(mS.tweb)
                    AddCalcDetails("Web: bel = " & Format(bel2 * mcvL, "0.00") & "   bel/t = " & Format(bel2 / mS.tweb, "0.00"))
                    AddCalcDetails("bel/t lim = 670/Fy^0.5 = " & Format(670 / Math.Sqrt(mFy), "0.00"))
                    If (blim >= bel2) Then
                        mClassWebAx = 1
                    Else
                        mClassWebAx = 1 'Set web 1 and use Ae
                        AddWarning("Table 1, tw > limit. Use Ae (13.3.5)")
                        ' Ae_flange and Ae_web start at 0 on each call, so a part within its limit
                        ' removes nothing.
                        Ae_web = (bel2 - blim) * mS.tweb
                        AddCalcDetails("web exceeds limit. Area reduced by " & Format(Ae_web * mcvA, "0.0"))
                    End If
                    mS.EffArea = mS.Area - Ae_flange - Ae_web
                    AddCalcDetails("Effective area (Ae) = " & Format(mS.EffArea * mcvA, "0.0"))

                ' For RHS/SHS, each wall is a stiffened element with the 670/√Fy limit. Both the
                ' flange and the web reductions are doubled because there are two of each.
                Case "[]"
                    bel2 = mS.Bflange - 2 * mS.tweb
                    AddCalcDetails("RHS or SHS")
                    AddCalcDetails("bel/t lim = 670/Fy^0.5 = " & Format(670 / Math.Sqrt(mFy), "0.00"))
                    AddCalcDetails("Flange, be1 = " & Format(bel2 * mcvL, "0.00") & "   bel/t = " & Format(bel2 / mS.Tflange, "0.00"))
                    blim = fncTable1Stiffened_blim(mS.Tflange)
                    If (blim >= bel2) Then
                        mClassFlangeAx = 1
                    Else
                        mClassFlangeAx = 1
                        AddWarning("Table 1, Tf > limit. Use Ae (13.3.5)")
                        Ae_flange = 2 * (bel2 - blim) * mS.Tflange
                        AddCalcDetails("Table 1, flange exceeds limit. Area reduced by " & Format(Ae_flange * mcvA, "0.0"))
                    End If

                    bel2 = mS.Depth - 2 * mS.Tflange
                    blim = fncTable1Stiffened_blim(mS.tweb)
                    AddCalcDetails("Web: bel = " & Format(bel2 * mcvL, "0.00") & "   bel/t = " & Format(bel2 / mS.tweb, "0.00"))
                    AddCalcDetails("bel/t lim = 670/Fy^0.5 = " & Format(670 / Math.Sqrt(mFy), "0.00"))
                    If (blim >= bel2) Then
                        mClassWebAx = 1
                    Else
                        mClassWebAx = 1
                        AddWarning("Table 1, tw > limit. Use Ae (13.3.5)")
                        Ae_web = 2 * (bel2 - blim) * mS.tweb
                        AddCalcDetails("web exceeds limit. Area reduced by " & Format(Ae_web * mcvA, "0.0"))
                    End If
                    mS.EffArea = mS.Area - Ae_flange - Ae_web
                    AddCalcDetails("Effective area (Ae) = " & Format(mS.EffArea * mcvA, "0.0"))

                Case "O"
                    AddCalcDetails("CHS   D/t = " & Format(mS.Depth / mS.tweb, "0.00"))
                    AddCalcDetails("D/t lim = 23 000/Fy = " & Format(23000 / mFy, "0.00"))
                    ' DD_t is the largest diameter allowed for this wall thickness. For example, t
                    ' 6 and Fy 350 give 394.3 mm.
                    DD_t = mS.tweb * 23000 / mFy
                    If (DD_t >= mS.Depth) Then
                        mClassFlangeAx = 1
                    Else
                        mClassFlangeAx = 4
                        AddWarning("Table 1, CHS  tw > limit. Use Ae (13.3.5)")
                        ' Ae becomes the area of a tube with diameter DD_t and the same wall. With
                        ' the numbers above that is π/4·(394.3² - 382.3²) ≈ 7319 mm².
                        mS.EffArea = (Math.PI / 4) * ((DD_t ^ 2) - (DD_t - 2 * mS.tweb) ^ 2)
                        AddCalcDetails("Table 1, D/t exceeds limit. D reduced to " & Format(DD_t * mcvL, "0.0"))
                        AddCalcDetails("Area reduced to " & Format(mS.EffArea * mcvA, "0.0"))
                    End If
                    mClassWebAx = mClassFlangeAx
            End Select
        End If

        'Show Table 1 class results and prepare for Table 2
        AddCalcDetails("Table 1 classifications")
        If (mS.Shape = "O") Then
            AddCalcDetails("CHS = " & mClassFlangeAx)
        Else
            AddCalcDetails("Flange = " & mClassFlangeAx & "   web = " & mClassWebAx)
        End If
        ' The axial class is 1 only when both parts are 1. A class 4 CHS therefore makes every
        ' combined class 4.
        If (mClassFlangeAx = 1 And mClassWebAx = 1) Then
            mClassAx = 1
        Else
            mClassAx = 4
        End If

        'Calcs required for Table 2 (slenderness limits)
        AddCalcDetails("")
        ' FL is the yield load on the effective area, passed as cy to the Table 2 web limits. rs
        ' is the clear web depth.
        Dim FL As Double = mFy * mS.EffArea
        Dim rs As Double = mS.Depth - 2 * mS.Tflange


        '>>>Table2 section class check for Bending
        '>>>Table2 x(horizontal shifting web axis) and y (Vertical shifting flange neutral axis)
        If (mMfx = 0 And mMfy = 0) Then
            AddCalcDetails("Table 2. No applied moments.")
            AddCalcDetails("Table 2 classification set as 1.")
            mClassflangeFLEX_x = 1
            mClassWebFLEX_x = 1
            mClassflangeFLEX_y = 1
            mClassWebFLEX_y = 1
            mClassFLEX_x = 1
            mClassFLEX_y = 1
        Else
            AddCalcDetails("Table 2. ")
            Select Case mS.Shape
                Case "I", "["
                    If (mS.Shape = "I") Then
                        bel1 = mS.Bflange / 2
                    Else
                        bel1 = mS.Bflange * 1.0!
                    End If
                    be_t = bel1 / mS.Tflange
                    ' Flange limits are 145, 170 and 200 over √Fy. At Fy 350 these are 7.75, 9.09
                    ' and 10.69, so a b/t of 8 gives class 2.
                    If (be_t <= 145 / Math.Sqrt(mFy)) Then  'x
                        mClassflangeFLEX_x = 1
                    ElseIf (be_t <= 170 / Math.Sqrt(mFy)) Then
                        mClassflangeFLEX_x = 2
                    ElseIf (be_t <= 200 / Math.Sqrt(mFy)) Then
                        mClassflangeFLEX_x = 3
                    Else
                        mClassflangeFLEX_x = 4
                        If (mClassflangeFLEX_x = 4) Then
                            AddWarning("Table 2, flange is class 4 (x)")
                        End If
                    End If

                    mClassflangeFLEX_y = mClassflangeFLEX_x
                    mClassWebFLEX_x = fncTable2web(rs / mS.tweb, FL)
                    mClassWebFLEX_y = 1
                    If (mClassWebFLEX_x = 4) Then
                        AddWarning("Table 2, web is class 4 (x)")
                    End If

                    ' The section class for each axis is the worse, meaning larger, of its flange
                    ' and web classes.
                    If (mClassflangeFLEX_x > mClassWebFLEX_x) Then
                        mClassFLEX_x = mClassflangeFLEX_x
                    Else
                        mClassFLEX_x = mClassWebFLEX_x
                    End If

                    If (mClassflangeFLEX_y > mClassWebFLEX_y) Then
                        mClassFLEX_y = mClassflangeFLEX_y
                    Else
                        mClassFLEX_y = mClassWebFLEX_y
                    End If

                    AddCalcDetails("I shape or channel")
                    AddCalcDetails("Flange, bel = " & Format(bel1 * mcvL, "0.00") & "   bel/t = " & Format(be_t, "0.00"))
                    AddCalcDetails("Web, h = " & Format(rs * mcvL, "0.00") & "   h/t = " & Format(rs / mS.tweb, "0.00"))

                Case "[]"
                    ' Rolled RHS deduct four wall thicknesses from each flat width, while
                    ' fabricated ones deduct two.
                    If (mS.Fabricated = True) Then
                        bel2 = mS.Bflange - 2 * mS.tweb
                        rs = mS.Depth - 2 * mS.Tflange
                    Else
                        bel2 = mS.Bflange - 4 * mS.tweb
                        rs = mS.Depth - 4 * mS.Tflange
                    End If
                    be_t = bel2 / mS.Tflange
                    mClassflangeFLEX_x = fncTable2RHSflange(be_t)
                    mClassWebFLEX_x = fncTable2web(rs / mS.tweb, FL)

                    If (mClassflangeFLEX_x = 4) Then
                        AddWarning("Table 2, flange is  class 4 (x)")
                    End If
                    If (mClassWebFLEX_x = 4) Then
                        AddWarning("Table 2, web is class 4 (x)")
                    End If

                    AddCalcDetails("RHS x-x")
                    AddCalcDetails("Flange, bel = " & Format(bel2 * mcvL, "0.00") & "   bel/t = " & Format(be_t, "0.00"))
                    AddCalcDetails("Web, h = " & Format(rs * mcvL, "0.00") & "   h/t = " & Format(rs / mS.tweb, "0.00"))


                    ' For y-y bending, the Depth sides act as flanges with thickness tweb and the
                    ' Bflange sides act as webs with thickness Tflange.
                    If (mS.Fabricated = True) Then   'For the y-y axis, flange and web setup changes.
                        bel2 = mS.Depth - 2 * mS.Tflange
                        rs = mS.Bflange - 2 * mS.tweb
                    Else
                        bel2 = mS.Depth - 4 * mS.Tflange
                        rs = mS.Bflange - 4 * mS.tweb
                    End If

                    be_t = bel2 / mS.tweb
                    mClassflangeFLEX_y = fncTable2RHSflange(be_t)
                    mClassWebFLEX_y = fncTable2web(rs / mS.Tflange, FL)

                    If (mClassflangeFLEX_y = 4) Then
                        AddWarning("Table 2, flange is  class 4 (y)")
                    End If
                    If (mClassWebFLEX_y = 4) Then
                        AddWarning("Table 2, web is class 4 (y)")
                    End If

                    AddCalcDetails("RHS y-y")
                    AddCalcDetails("Flange, bel = " & Format(bel2 * mcvL, "0.00") & "   bel/t = " & Format(be_t, "0.00"))
                    AddCalcDetails("Web, h = " & Format(rs * mcvL, "0.00") & "   h/t = " & Format(rs / mS.Tflange, "0.00"))

                    If (mClassflangeFLEX_x > mClassWebFLEX_x) Then
                        mClassFLEX_x = mClassflangeFLEX_x
                    Else
                        mClassFLEX_x = mClassWebFLEX_x
                    End If

                    If (mClassflangeFLEX_y > mClassWebFLEX_y) Then
                        mClassFLEX_y = mClassflangeFLEX_y
                    Else
                        mClassFLEX_y = mClassWebFLEX_y
                    End If

                Case "O"
                    ' CHS D/t limits are 13 000, 18 000 and 66 000 over Fy with strict less-than.
                    ' At Fy 350 these are 37.1, 51.4 and 188.6, so D/t 40 is class 2.
                    If mS.Depth / mS.tweb < (13000 / mFy) Then
                        mClassflangeFLEX_x = 1
                    ElseIf mS.Depth / mS.tweb < (18000 / mFy) Then
                        mClassflangeFLEX_x = 2
                    ElseIf mS.Depth / mS.tweb < (66000 / mFy) Then
                        mClassflangeFLEX_x = 3
                    Else
                        mClassflangeFLEX_x = 4
                        If (mClassflangeFLEX_x = 4) Then
                            AddWarning("Table 2, CHS is class 4 ")
                        End If
                    End If
                    ' A CHS has one class, so it is copied into every flange, web and axis field.
                    mClassWebFLEX_x = mClassflangeFLEX_x  'duplicate any changes to y axis
                    mClassflangeFLEX_y = mClassflangeFLEX_x  'duplicate any changes to y axis
                    mClassWebFLEX_y = mClassflangeFLEX_y  'duplicate to y-axis
                    mClassFLEX_x = mClassflangeFLEX_x  'duplicate any changes to y axis
                    mClassFLEX_y = mClassFLEX_x  'duplicate any changes to y axis
            End Select
        End If

        'Show Table 2 class results
        AddCalcDetails("Table 2 classifications")
        If (mS.Shape = "O") Then
            AddCalcDetails("CHS = " & mClassflangeFLEX_x)
        Else
            AddCalcDetails("Flange x-x = " & mClassflangeFLEX_x & "    Web x-x = " & mClassWebFLEX_x)
            AddCalcDetails("Flange y-y = " & mClassflangeFLEX_y & "    Web y-y = " & mClassWebFLEX_y)
        End If


        ' The combined class equals the flexural class only when the axial class is 1. Otherwise
        ' it is 4.
        If (mClassAx = 1 And mClassFLEX_x = 1) Then
            mClass_x = 1
        ElseIf (mClassAx = 1 And mClassFLEX_x = 2) Then
            mClass_x = 2
        ElseIf (mClassAx = 1 And mClassFLEX_x = 3) Then
            mClass_x = 3
        Else
            mClass_x = 4
        End If

        If (mClassAx = 1 And mClassFLEX_y = 1) Then
            mClass_y = 1
        ElseIf (mClassAx = 1 And mClassFLEX_y = 2) Then
            mClass_y = 2
        ElseIf (mClassAx = 1 And mClassFLEX_y = 3) Then
            mClass_y = 3
        Else
            mClass_y = 4
        End If



        AddCalcDetails("Section classification x-x = " & mClass_x)
        AddCalcDetails("Section classification y-y = " & mClass_y)

        AddCalcDetails(vbNewLine)

    End Sub
    ''' <summary>
    ''' Table 2 flange class for RHS flat widths. At Fy 350 the limits are 22.4, 28.1 and 35.8.
    ''' </summary>
    Private Function fncTable2RHSflange(ByVal b_t As Double) As Short

        If b_t <= (420 / Math.Sqrt(mFy)) Then
            fncTable2RHSflange = 1
        ElseIf b_t <= (525 / Math.Sqrt(mFy)) Then
            fncTable2RHSflange = 2
        ElseIf b_t <= (670 / Math.Sqrt(mFy)) Then
            fncTable2RHSflange = 3
        Else
            fncTable2RHSflange = 4
        End If

    End Function
    ''' <summary>
    ''' Web class limits scaled down linearly by Cf/(φ·cy). For example, at Fy 350 with Cf/(φ·cy) =
    ''' 0.2, the class 1 limit is 58.8·0.922 = 54.2 and the class 2 limit is 90.9·0.878 = 79.8. A
    ''' tensile Cf makes the bracket exceed 1 and raises the limits.
    ''' </summary>
    Private Function fncTable2web(ByVal h_w As Double, ByVal cy As Double) As Short

        If h_w <= (1100 / Math.Sqrt(mFy)) * (1 - (0.39 * mCf / (mPhi * cy))) Then
            fncTable2web = 1
        ElseIf h_w <= (1700 / Math.Sqrt(mFy)) * (1 - (0.61 * mCf / (mPhi * cy))) Then
            fncTable2web = 2
        ElseIf h_w <= (1900 / Math.Sqrt(mFy)) * (1 - (0.65 * mCf / (mPhi * cy))) Then
            fncTable2web = 3
        Else
            fncTable2web = 4
        End If

    End Function
    Private Function fncTable1Stiffened(ByVal b_t As Double) As Short

        If b_t <= (670 / Math.Sqrt(mFy)) Then
            fncTable1Stiffened = 1
        Else
            fncTable1Stiffened = 4
        End If
    End Function
    ''' <summary>
    ''' Returns the limiting width t·670/√Fy converted to Short. For example, t 10 at Fy 350 gives
    ''' 358.1, returned as 358.
    ''' </summary>
    Private Function fncTable1Stiffened_blim(ByVal t As Double) As Short
        'Get the limiting width for the b/t <= limit check
        'Called for Webs and Flanges
        Dim tmp As Double
        tmp = t * 670 / Math.Sqrt(mFy)
        fncTable1Stiffened_blim = tmp
    End Function
    ''' <summary>
    ''' Checks web slenderness and sets the web reduction factor for x-x moment, returned through
    ''' mrxFactor. It raises the error flags that make CodeCheck stop.
    ''' </summary>
    Private Sub Sec_14_Beams(ByRef mrxFactor As Double)
        Dim Aweb As Double
        Dim Af As Double
        Dim FyA As Double
        Dim k As Double

        ' The gross-area yield load, not the effective one, used in the axial reduction of the web
        ' limit.
        FyA = mFy * mS.Area
        k = (mS.Depth - 2 * mS.Tflange) / mS.tweb
        Aweb = (mS.Depth - 2 * mS.Tflange) * mS.tweb
        ' Af counts both flanges, which differs from the single-flange Af in fnc_13_5_I.
        Af = 2 * mS.Bflange * mS.Tflange
        ' Defaults to no reduction, which is kept when Mfx is zero or negative or the web is
        ' within the limit.
        mrxFactor = 1

        If mS.Shape <> "O" Then
            '14.3 Web slenderness limit
            If (k > (83000 / mFy)) Then
                mErrorGirderWebSL = True
                AddError("14.3.1 h/w t> 83 000/Fy")
                AddCalcDetails("14.3 Webs")
                AddCalcDetails("14.3.1 h/w > 83 000/Fy")
            Else
                AddCalcDetails("14.3 Webs")
                AddCalcDetails("14.3.1 h/w < 83 000/Fy")
            End If

            '14.3.4 axial load modification
            Dim kTension As Single
            ' Compression lowers the web limit through kTension. A tensile or zero Cf keeps it at
            ' 1.
            If (mCf > 0) Then
                kTension = 1 - 0.65 * mCf / (mPhi * FyA)
            Else
                kTension = 1
            End If

            '14.3.4 moment resistance reduction
            If (mMfx > 0) Then
                ' Zxx acts as the elastic modulus, so Mfx/(φ·Zxx) is a flange stress. For example,
                ' a stress of 250 MPa gives a limit of 1900/15.81 = 120.2.
                If (k > 1900 * kTension / Math.Sqrt(mMfx / (mPhi * mS.Zxx))) Then
                    '14.3.4 flange slenderness check for applying 14.3.4 reduction
                    If (mClassflangeFLEX_x <= 3) Then
                        ' Worked number: k 150, limit 120.2 and Aweb/Af 0.5 give 1 -
                        ' 0.0005·0.5·29.8 = 0.9925.
                        mrxFactor = 1 - 0.0005 * Aweb / Af * (k - kTension * 1900 / Math.Sqrt(mMfx / (mPhi * mS.Zxx)))
                        AddCalcDetails("14.3.4 Get Mr' ")
                        If mrxFactor < 1 Then
                            AddCalcDetails(" Mr' = Mr [ " & mrxFactor.ToString("0.00") & " ]")
                        Else
                            AddCalcDetails(" Mr' = Mr ")
                        End If
                    Else
                        ' A class 4 flange with a slender web stops CodeCheck through this flag.
                        mErrorGirderFlangeSL = True
                        AddError("14.3.4 flange bel/w too large")
                    End If
                Else
                    AddCalcDetails("14.3.4 h/w < limit")
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Computes the three combined shear-and-moment ratios. For example, Mf/Mr 0.8 and Vf/Vr 0.6
    ''' give 0.727·0.8 + 0.455·0.6 = 0.855 for case (a).
    ''' </summary>
    Private Sub Sec_14_6()
        If (mS.WebStiffenerCentres > 0) Then
            mIR14_6a = (0.727 * (mMfx / mMrx)) + (0.455 * (mVf / mVr))
            mIR14_6b = mMfx / mMrx
            mIR14_6c = mVf / mVr

            AddCalcDetails("14.6 Combined shear and moment")
            AddCalcDetails("14.6 (a)   IR = " & mIR14_6a.ToString("0.00"))
            AddCalcDetails("14.6 (b) Mf/Mr IR = " & mIR14_6b.ToString("0.00"))
            AddCalcDetails("14.6 (c) Vf/Vr IR = " & mIR14_6c.ToString("0.00"))
        End If

    End Sub
    Private Sub Sec_13_2_AxialTension()
        AddCalcDetails("13.2 axial tension")
        ' Uses the gross area, not Ae. For example, 0.9·5000·350 = 1,575,000 N.
        mTr = mPhi * mS.Area * mFy '13.2-1
        AddCalcDetails("Tr = phi*Ag*fy = " & Format(mTr, "0.0") & "  = " & Format(mTr * mcvP, "0.00") & vbNewLine)
    End Sub
    Private Sub Sec_13_3_AxialCompression()
        ' Kx, Ky effective length factors
        Dim Lex2 As Double
        Dim Ley2 As Double
        Dim Lex As Double 'lambda = KL/r/pi * sqrt(Fy/E)
        Dim Ley As Double
        Dim Lecz As Double
        Dim Lecyz As Double
        Dim ZW As Double
        Dim Fez As Double
        Dim Feyz As Double
        Dim Lcz As Double
        Dim xs_y As Double
        Dim z_z As Double
        Dim n_yz As Double
        Dim n As Single

        AddCalcDetails("13.3 axial compression")
        'Prevent divide by 0
        If (mLcolx = 0) Then mLcolx = 1
        If (mLcoly = 0) Then mLcoly = 1
        ' Worked number: L 4000 and r 100 give L/r 40, Fe = 200000·9.87/1600 = 1233.7 MPa, and λ =
        ' √(350/1233.7) = 0.533.
        Lex2 = (mEyoung * Math.PI ^ 2) / ((mLcolx / mS.rxx) ^ 2)
        Ley2 = (mEyoung * Math.PI ^ 2) / ((mLcoly / mS.ryy) ^ 2)
        Dim Lex2_k As Double = (mEyoung * Math.PI ^ 2) / ((mLcolx * mLcol_Kx / mS.rxx) ^ 2)
        Dim Ley2_k As Double = (mEyoung * Math.PI ^ 2) / ((mLcoly * mLcol_Ky / mS.ryy) ^ 2)

        Lex = Math.Sqrt(mFy / Lex2)
        Ley = Math.Sqrt(mFy / Ley2)
        Dim Lex_k As Double = Math.Sqrt(mFy / Lex2_k)
        Dim Ley_k As Double = Math.Sqrt(mFy / Ley2_k)

        If mS.Shape = "[" Or mS.Shape = "I" Then
            ZW = 1
            Lcz = mLcolz
            If Lcz = 0 Then Lcz = 1
            If mS.Shape = "[" Then
                xs_y = mS.ShearCentreChannelMajor
            Else
                xs_y = 0
            End If
            z_z = 0
            ' Torsional and torsional-flexural buckling (13.3.2)
            Dim r_2 = xs_y ^ 2 + z_z ^ 2 + mS.rxx ^ 2 + mS.ryy ^ 2
            n_yz = 1 - (xs_y ^ 2 + z_z ^ 2) / r_2

            ' Fez comes from warping and St Venant stiffness over A·r0², where r_2 is r0² about
            ' the shear centre.
            Fez = ((mEyoung * Math.PI ^ 2 * mS.Iwarping / (ZW * Lcz) ^ 2) + (mGshear * mS.Jtorsion)) * (1 / (mS.Area * r_2))
            Feyz = ((Lex2_k + Fez) / (2 * n_yz)) * (1 - Math.Sqrt(1 - (4 * Lex2_k * Fez * n_yz / (Lex2_k + Fez) ^ 2)))

            Lecz = Math.Sqrt(mFy / Fez)
            Lecyz = Math.Sqrt(mFy / Feyz)
        End If
        AddCalcDetails("λx (Kx=1) = " & Format(Lex, "0.00"))
        AddCalcDetails("λy (Ky=1) = " & Format(Ley, "0.00"))
        AddCalcDetails("λx = " & Format(Lex_k, "0.00"))
        AddCalcDetails("λy = " & Format(Ley_k, "0.00"))
        AddCalcDetails("λz = " & Format(Lecz, "0.00"))
        AddCalcDetails("λyz = " & Format(Lecyz, "0.00"))
        AddCalcDetails("Fex (Kx=1) = " & Format(Lex2, "0.00") & "   = " & Format(Lex2 * mcvF, "0.00"))
        AddCalcDetails("Fey (Ky=1) = " & Format(Ley2, "0.00") & "   = " & Format(Ley2 * mcvF, "0.00"))
        AddCalcDetails("Fex = " & Format(Lex2_k, "0.00") & "   = " & Format(Lex2_k * mcvF, "0.00"))
        AddCalcDetails("Fey = " & Format(Ley2_k, "0.00") & "   = " & Format(Ley2_k * mcvF, "0.00"))
        AddCalcDetails("Fez = " & Format(Fez, "0.00") & "   = " & Format(Fez * mcvF, "0.00"))
        AddCalcDetails("Feyz = " & Format(Feyz, "0.00") & "   = " & Format(Feyz * mcvF, "0.00"))

        ' Each resistance is φ·Ae·Fy·(1+λ^2n)^(-1/n). λ 0 returns Cr_0, and λ 0.533 gives about
        ' 0.881·Cr_0.
        mCr_0 = mPhi * mS.EffArea * mFy
        n = 1.34
        mCrx_K1 = mPhi * mS.EffArea * mFy * (1 + Lex ^ (2 * n)) ^ (-1 / n)
        mCry_K1 = mPhi * mS.EffArea * mFy * (1 + Ley ^ (2 * n)) ^ (-1 / n)
        mCrx = mPhi * mS.EffArea * mFy * (1 + Lex_k ^ (2 * n)) ^ (-1 / n)
        mCry = mPhi * mS.EffArea * mFy * (1 + Ley_k ^ (2 * n)) ^ (-1 / n)
        mCrz = mPhi * mS.EffArea * mFy * (1 + Lecz ^ (2 * n)) ^ (-1 / n)
        mCryz = mPhi * mS.EffArea * mFy * (1 + Lecyz ^ (2 * n)) ^ (-1 / n)

        AddCalcDetails("section effective area/actual area (Ae/A) = " & Format(mS.EffArea / mS.Area, "0.00"))
        AddCalcDetails("Cr " & Chr(216) & "Ae * Fy = " & Format(mCr_0, "0.0"))
        AddCalcDetails("Crx (Kx=1) = " & Format(mCrx_K1, "0.0") & "   = " & Format(mCrx_K1 * mcvP, "0.00"))
        AddCalcDetails("Cry (Ky=1) = " & Format(mCry_K1, "0.0") & "   = " & Format(mCry_K1 * mcvP, "0.00"))
        AddCalcDetails("Crx = " & Format(mCrx, "0.0") & "   = " & Format(mCrx * mcvP, "0.00"))
        AddCalcDetails("Cry = " & Format(mCry, "0.0") & "   = " & Format(mCry * mcvP, "0.00"))
        AddCalcDetails("Crz = " & Format(mCrz, "0.0") & "   = " & Format(mCrz * mcvP, "0.00"))
        AddCalcDetails("Cryz = " & Format(mCryz, "0.0") & "   = " & Format(mCryz * mcvP, "0.00"))
        AddCalcDetails("")
    End Sub
    ''' <summary>
    ''' Finds the shear area and the shear stress Fs for the shape, then Vr = φ·Av·Fs. Stiffened
    ''' webs use the aspect ratio of stiffener spacing to web depth.
    ''' </summary>
    Private Sub Sec_13_4_Shear()
        Dim Fcr As Double 'shear buckling stress
        Dim Av As Double 'shear area as per 13.4.3
        Dim k As Double 'web slenderness
        Dim asp As Double
        Dim d As Single

        AddCalcDetails("13.4 Shear")
        Select Case mS.Shape
            Case "I", "["
                d = mS.Depth - 2 * mS.Tflange
                k = d / mS.tweb
                If (mS.Fabricated) Then
                    Av = d * mS.tweb
                Else
                    Av = (mS.Depth) * mS.tweb
                End If

            ' RHS count two webs. Rolled sections deduct four wall thicknesses from the depth.
            Case "[]"
                If mS.Fabricated Then
                    d = mS.Depth - 2 * mS.Tflange
                    Av = (2 * d) * mS.tweb
                Else
                    d = mS.Depth - 4 * mS.tweb
                    Av = (2 * d) * mS.tweb
                End If
                k = d / mS.tweb

            Case "O"
                ' CHS take half the gross area and never set k, which only the plate branches use.
                Av = 0.5 * mS.Area
            Case Else
                ' Any other shape shows a message box, and the End statement then terminates the
                ' whole application.
                MsgBox("Fall through in calculating shear area")
                End
        End Select
        AddCalcDetails("Shear area = " & Format(Av * mcvA, "0.00"))
        If (mS.Shape = "O") Then  'CHS
            Fcr = 0.66 * mFy

        ElseIf (mS.WebStiffenerCentres = 0) Then
            '13.4.1.1 unstiffened web shear
            If (k <= (1014 / Math.Sqrt(mFy))) Then
                Fcr = 0.66 * mFy
            ElseIf (k <= (1435 / Math.Sqrt(mFy))) Then
                Fcr = (670 / k) * Math.Sqrt(mFy)
            Else
                Fcr = (961200 / k ^ 2)
            End If
            AddCalcDetails("web unstiffened, h/tw = " & Format(k, "0.0"))

        Else
            'stiffened webs
            Dim ax As Double 'stiffener spacing
            Dim kva As Double
            Dim Alfa As Double

            Dim Fcri1 As Double
            Dim Fcre2 As Double

            ax = mS.WebStiffenerCentres
            ' The aspect ratio switches the kv formula at 1. For example, spacing equal to the web
            ' depth gives kv = 5.34 + 4 = 9.34 and Alfa = 0.707.
            asp = ax / d
            If (asp < 1) Then
                kva = 4 + 5.34 / asp ^ 2
            Else
                kva = 5.34 + 4 / asp ^ 2
            End If
            Alfa = 1 / Math.Sqrt(1 + asp ^ 2)
            Fcri1 = ((290 * Math.Sqrt(mFy * kva)) / k)
            Fcre2 = ((180000 * kva) / k ^ 2)

            ' With kv 9.34 at Fy 350, the limits are k 71.7, 82.0 and 101.5, which separate the
            ' yield, inelastic and two tension-field cases.
            If (k <= (439 * Math.Sqrt(kva / mFy))) Then
                ' (a) yield
                Fcr = (0.66 * mFy)
            ElseIf (k <= (502 * Math.Sqrt(kva / mFy))) Then
                '(b) inelastic buckling
                Fcr = Fcri1
            ElseIf (k <= (621 * Math.Sqrt(kva / mFy))) Then
                '(c) inelastic with tension field
                Fcr = Fcri1 + (Alfa * (0.5 * mFy - 0.866 * Fcri1))
            Else
                '(d) elastic buckling with tension field
                Fcr = Fcre2 + (Alfa * (0.5 * mFy - 0.866 * Fcre2))
            End If
            AddCalcDetails("kv = " & Format(kva, "0.00"))
            AddCalcDetails("ka = " & Format(Alfa, "0.00"))
            AddCalcDetails("Fcri = " & Format(Fcri1 * mcvF, "0.0"))
            AddCalcDetails("Fcre = " & Format(Fcre2 * mcvF, "0.0"))

        End If

        AddCalcDetails("Fs = " & Format(Fcr * mcvF, "0.0"))

        '13.4.1 Vr calculation
        mVr = mPhi * Av * Fcr
        AddCalcDetails("Vr = " & Format(mVr, "0.00") & "   = " & Format(mVr * mcvP, "0.00") & vbNewLine)

    End Sub
    ''' <summary>
    ''' Computes x-x resistance for open or closed shapes, then y-y. mMrx_0 keeps the cross-section
    ''' value and mMrx the lateral-buckling value. Sxx·Fy is used as plastic and Zxx·Fy as yield
    ''' moment.
    ''' </summary>
    Private Sub Sec_13_5_Bending()
        '13.5 section bending capacity
        Dim Mp_xx As Double
        Dim My_xx As Double
        Dim Se As Double

        Mp_xx = mS.Sxx * mFy
        My_xx = mS.Zxx * mFy

        AddCalcDetails("13.5 and 13.6 Bending")

        AddCalcDetails("Mp_x = " & Format(Mp_xx, "0.00") & "   = " & Format(Mp_xx * mcvM, "0.00"))
        AddCalcDetails("My_x = " & Format(My_xx, "0.00") & "   = " & Format(My_xx * mcvM, "0.00"))
        If (mS.Shape = "O") Or mS.Shape = "[]" Then
            ' Closed sections: CHS or RHS/SHS
            Sec_13_5_xx_closed(Mp_xx, My_xx)
        Else
            'Open sections
            AddCalcDetails("Bending x-x, open section")
            ' Se is written only when the flange is class 4 with a web of class 3 or better. It
            ' stays 0 otherwise, which is why the log line below is guarded.
            mMrx_0 = fnc_13_5_I(Se, Mp_xx, My_xx)

            If Se > 0 Then
                AddCalcDetails("I, [  Se = " & Format(Se * mcvL ^ 3, "0.0"))
            End If

            ' With Lb zero, the member counts as laterally supported and mMrx is the cross-section
            ' value without the 14.3.4 factor.
            If mLb = 0 Then
                mMrx = mMrx_0
                AddCalcDetails("I or [  (13.5) Mrx-x = " & Format(mMrx, "0.00") & "   = " & Format(mMrx * mcvM, "0.00 "))
            Else
                Sec_13_6_xx(Mp_xx, My_xx)    '13.6 laterally unsupported
                ' 14.3.4 Mr' = Mr times the web factor. At Lb = 0, fnc_13_5_I has already reduced
                ' a class 4 web by 13.5 (c) (ii).
                mMrx = mMrx * mMrx_factor
            End If


        End If

        ' y-y bending runs for every shape after x-x, because a CHS copies mMrx into mMry.
        Sec_13_5_yy()
    End Sub

    ''' <summary>
    ''' Closed shapes do not use lateral-torsional buckling here, so mMrx_0 equals mMrx.
    ''' </summary>
    Private Sub Sec_13_5_xx_closed(ByVal Mp_xx As Double, ByVal My_xx As Double)

        Dim Se As Double

        '13.5 - Bending x-x - closed CHS RHS section
        AddCalcDetails("Bending x-x, closed section")
        AddCalcDetails("Mp_x = " & Format(Mp_xx, "0.00") & "   = " & Format(Mp_xx * mcvM, "0.00"))
        AddCalcDetails("My_x = " & Format(My_xx, "0.00") & "   = " & Format(My_xx * mcvM, "0.00"))

        Select Case mS.Shape
            Case "O"
                If mClassFLEX_x <= 2 Then
                    mMrx = mPhi * Mp_xx    '(13.5-1a)
                ElseIf mClassFLEX_x = 3 Then
                    mMrx = mPhi * My_xx ' (13.5-1a)
                Else
                    AddCalcDetails("CHS Se = CHS El mod * (Fy for class 3 D/t) / (Fy actual)")
                    ' A class 4 CHS scales the elastic modulus down by the Fy at which its D/t
                    ' would be class 3.
                    Se = fnc13_5_Se("X")
                    mMrx = mPhi * Se * mFy
                    AddCalcDetails("CHS Se = " & Format(Se * mcvL ^ 3, "0.0"))
                End If

                mMrx_0 = mMrx
                AddCalcDetails("CHS (13.5) Mrx-x = " & Format(mMrx, "0.00") & "   = " & Format(mMrx * mcvM, "0.00"))
            Case "[]"
                If mClassFLEX_x <= 2 Then
                    mMrx = mPhi * Mp_xx    '(13.5-1a)
                ElseIf mClassFLEX_x = 3 Then
                    mMrx = mPhi * My_xx ' (13.5-1a)
                Else
                    Se = fnc13_5_Se("X")
                    mMrx = mPhi * Se * mFy
                    AddCalcDetails("RHS  Se = " & Format(Se * mcvL ^ 3, "0.0"))
                End If
                mMrx_0 = mMrx
                AddCalcDetails("RHS (13.5) Mrx-x = " & Format(mMrx, "0.00") & "   = " & Format(mMrx * mcvM, "0.00"))
        End Select
        AddCalcDetails(vbNewLine)
    End Sub
    Private Function fnc_13_5_I(ByRef Se As Double, ByVal Mp_xx As Double, ByVal My_xx As Double) As Double
        '13.5 moment resistance of I shapes and channels

        Dim tmp As String
        Dim Aw As Single
        Dim Af As Single
        Dim ee_t As Single
        Dim dell_0 As Single

        If mClassFLEX_x <= 2 Then
            fnc_13_5_I = mPhi * Mp_xx        '13.5-1
        ElseIf (mClassFLEX_x = 3) Then
            fnc_13_5_I = mPhi * My_xx        '13.5-1
        ElseIf (mClassflangeFLEX_x = 4 And mClassWebFLEX_x = 4) Then
            tmp = "Flexural bending classification (x-x) is 4." & vbNewLine
            tmp = tmp & "this exceeds the limits of 13.5 (c) (i)." & vbNewLine
            tmp = tmp & "Use CSA S136." & vbNewLine
            ' A class 4 flange and web together show a modal message. The function then returns 1
            ' N·mm and records an error, so ratios divided by it equal the moment in N·mm.
            MsgBox(tmp, MsgBoxStyle.Critical, "ERROR")
            fnc_13_5_I = 1
            AddError("13.5(c)(i) Section Class. = 4")
        ElseIf mClassflangeFLEX_x <= 3 Then
            '13.5 (c) (ii) class 4 web
            dell_0 = mS.Depth - 2 * mS.Tflange
            ee_t = dell_0 / mS.tweb
            Aw = dell_0 * mS.tweb
            Af = mS.Bflange * mS.Tflange
            ' Same reduction form as 14.3.4 but on φ·My, with one flange in Af and no axial term.
            fnc_13_5_I = mPhi * My_xx * (1 - 0.0005 * Aw / Af * (ee_t - 1900 / Math.Sqrt(mMfx / (mPhi * mS.Zxx))))

        Else
            'Se is the effective section modulus
            Se = fnc13_5_Se("X")
            fnc_13_5_I = mPhi * Se * mFy
        End If
    End Function
    ''' <summary>
    ''' Works out the elastic critical moment Mu for the unbraced length and ω2. It then reduces the
    ''' plastic or yield moment for lateral-torsional buckling, capped by the cross-section value
    ''' for the class.
    ''' </summary>
    Private Sub Sec_13_6_xx(ByVal Mp_xx As Double, ByVal My_xx As Double)
        'Get Mu (13.6) then get Mrx

        Dim Mu As Double        'critical elastic moment
        Dim Se As Double


        'Bending X-X, Laterally unsupported section
        AddCalcDetails("13.6 Bending x-x, Laterally unsupported")
        AddCalcDetails("omega 2 = " & Format(mOmega2, "0.00"))
        Mu = (mOmega2 * mPi / mLb) * Math.Sqrt((mEyoung * mS.Iyy) * (mGshear * mS.Jtorsion) + (mPi * mEyoung / mLb) ^ 2 * mS.Iyy * mS.Iwarping)
        AddCalcDetails("Mu = " & Format(Mu, "0.00") & "   = " & Format(Mu * mcvM, "0.00"))
        AddCalcDetails("Mp_x = " & Format(Mp_xx, "0.00") & "   = " & Format(Mp_xx * mcvM, "0.00"))
        AddCalcDetails("My_x = " & Format(My_xx, "0.00") & "   = " & Format(My_xx * mcvM, "0.00"))

        If mClassFLEX_x <= 2 Then
            ' Worked number: Mp 500 kNm and Mu 1000 give 1.035·500·0.86 = 445 kNm, under the 450
            ' cap. Mu 300 is below 335, so Mrx = 0.9·300 = 270.
            If Mu > (0.67 * Mp_xx) Then
                mMrx = 1.15 * mPhi * Mp_xx * (1 - (0.28 * Mp_xx / Mu))
                If mMrx > mPhi * Mp_xx Then
                    mMrx = mPhi * Mp_xx
                End If
            Else
                mMrx = mPhi * Mu
            End If
        Else     'Section class 3 or 4
            ' Class 3 and 4 use My. Class 4 is capped by φ·Se·Fy, and when Mu is at or below
            ' 0.67·My the result is φ·Mu for either class.
            If Mu > (0.67 * My_xx) Then
                mMrx = 1.15 * mPhi * My_xx * (1 - (0.28 * My_xx / Mu))
                If mClassFLEX_x = 3 Then
                    If mMrx > mPhi * My_xx Then
                        mMrx = mPhi * My_xx
                    End If
                ElseIf mClassFLEX_x = 4 Then
                    Se = fnc13_5_Se("X")
                    Dim myxA As Double = mPhi * Se * mFy
                    If mMrx > myxA Then
                        mMrx = myxA
                    End If
                End If

            Else
                mMrx = mPhi * Mu
            End If
        End If
        AddCalcDetails("Mrx (13.6) = " & Format(mMrx, "0.00") & "   = " & Format(mMrx * mcvM, "0.00") & vbNewLine)
    End Sub
    ''' <summary>
    ''' Computes y-y resistance by class. A CHS reuses mMrx, and a class 4 RHS with both parts class
    ''' 4 gets 1 N·mm. The result is also stored as mMry_0.
    ''' </summary>
    Private Sub Sec_13_5_yy()
        '13.5 yy

        Dim Mp_yy As Double
        Dim My_yy As Double
        Dim Se As Double

        AddCalcDetails("13.5 - Bending y-y")
        Mp_yy = mS.Syy * mFy
        My_yy = mS.Zyy * mFy

        AddCalcDetails("Mp_y = " & Format(Mp_yy, "0.00") & "   = " & Format(Mp_yy * mcvM, "0.00"))
        AddCalcDetails("My_y = " & Format(My_yy, "0.00") & "   = " & Format(My_yy * mcvM, "0.00"))

        '13.5 - Bending y-y
        Select Case mS.Shape
            Case "O"
                mMry = mMrx
                AddCalcDetails("CHS (13.5) Mry-y = " & Format(mMry, "0.00") & "   = " & Format(mMry * mcvM, "0.00") & vbNewLine)
            Case "[]"
                If mClassFLEX_y <= 2 Then
                    mMry = mPhi * Mp_yy      '(13.5-1a)
                ElseIf mClassFLEX_y = 3 Then
                    mMry = mPhi * My_yy    '(13.5-1a)
                Else

                    If mClassflangeFLEX_y = 4 And mClassWebFLEX_y = 4 Then
                        'Page 57
                        mMry = 1
                    Else
                        Se = fnc13_5_Se("Y")
                        mMry = mPhi * Se * mFy
                        AddCalcDetails("[]  Se = " & Format(Se * mcvL ^ 3, "0.0"))
                    End If

                End If
                AddCalcDetails("RHS (13.5) Mry-y = " & Format(mMry, "0.00") & "   = " & Format(mMry * mcvM, "0.00") & vbNewLine)
            Case Else   'I and channel
                If mClassFLEX_y <= 2 Then
                    mMry = mPhi * Mp_yy      '(13.5-1a)
                ElseIf mClassFLEX_y = 3 Then
                    mMry = mPhi * My_yy    '(13.5-1a)
                Else
                    If mClassflangeFLEX_y = 4 Then
                        Se = fnc13_5_Se("Y")
                        mMry = mPhi * Se * mFy
                        AddCalcDetails("I, [  Se = " & Format(Se, "0.0"))
                    End If
                End If
                AddCalcDetails("I or [ (13.5)  Mry-y = " & Format(mMry, "0.00") & "   = " & Format(mMry * mcvM, "0.00") & vbNewLine)
        End Select
        mMry_0 = mMry

    End Sub
    Private Function fnc13_5_Se(ByVal axis As String) As Double
        Dim mcsa_1 As New cSectionProperties
        Dim lrgDum As Single
        Dim Se As Double

        Select Case mS.Shape
            Case "O"
                'Page 58
                lrgDum = mS.tweb * 66000 / mS.Depth

                ' For example, D/t 200 gives 66000/200 = 330 MPa, so at Fy 350 Se is 0.943·Zxx.
                Se = mS.Zxx * lrgDum / mFy
                AddCalcDetails("CHS. Table 2. Fy to match Class 3 D/t =  66 000*t/D = " & Format(lrgDum, "0.00") & " Se/el mod = " & Format(Se / mS.Zmajor, "0.00"))

            Case "I"
                'Page 58
                If UCase(axis) = "X" Then
                    lrgDum = 400 * mS.Tflange / Math.Sqrt(mFy)
                    ' lrgDum replaces one Bflange argument, so the top flange is modelled at the
                    ' limited width and ZmajorTop is read.
                    mcsa_1.SetDimensionsByShape("I", mS.Depth, lrgDum, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb)
                    Se = mcsa_1.ZmajorTop
                    AddCalcDetails("I shape (x). Table 2. Use compression flange bel=2*200*Tf/sqr(Fy) = " & Format(lrgDum, "0.00") & " Se/el mod = " & Format(Se / mS.Zmajor, "0.00"))
                Else
                    lrgDum = 400 * mS.Tflange / Math.Sqrt(mFy)
                    'Use two flanges of limited width
                    Se = 2 * mS.Tflange * lrgDum ^ 2 / 6
                    AddCalcDetails("I shape (y). Table 2. Use 2 the flanges of bel=2*200*Tf/sqr(Fy) = " & Format(lrgDum, "0.00") & " Se/el mod = " & Format(Se / mS.Zminor, "0.00"))
                End If
            Case "["
                'Page 58
                lrgDum = 200 * mS.Tflange / Math.Sqrt(mFy)
                'Limit the width
                If lrgDum / mS.Tflange > 60 Then
                    lrgDum = 60 * mS.Tflange
                End If
                If UCase(axis) = "X" Then
                    mcsa_1.SetDimensionsByShape("[", mS.Depth, lrgDum, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb)
                    Se = mcsa_1.ZmajorTop
                    AddCalcDetails("Channel (x). Table 2. Use compression flange bel=200*Tf/sqr(Fy) " & Format(lrgDum, "0.00") & " Se/el mod = " & Format(Se / mS.Zmajor, "0.00"))
                Else
                    'Use two flanges and web
                    mcsa_1.SetDimensionsByShape("[", mS.Depth, lrgDum, mS.Tflange, lrgDum, mS.Tflange, mS.tweb)
                    Se = mcsa_1.ZminorRight
                    AddCalcDetails("Channel (y). Table 2. Use 2 flanges of bel=200*Tf/sqr(Fy) + web = " & Format(lrgDum, "0.00") & " Se/el mod = " & Format(Se / mS.ZminorRight, "0.00"))
                End If
            Case "[]"
                ' Table 2.

                If UCase(axis) = "X" Then
                    'Page 58
                    lrgDum = 670 * mS.Tflange / Math.Sqrt(mFy)

                    mcsa_1.SetDimensionsByShape("I", mS.Depth, lrgDum, mS.Tflange, mS.Bflange, mS.Tflange, (2 * mS.tweb))
                    Se = mcsa_1.ZmajorTop

                    AddCalcDetails("RHS (x). Table 2. Use compression flange bel=670*Tf/sqr(Fy) " & Format(lrgDum, "0.00") & " Se/el mod(x) = " & Format(Se / mS.Zmajor, "0.00"))


                Else
                    'Page 58
                    lrgDum = 670 * mS.tweb / Math.Sqrt(mFy)

                    ' For y-y, depth and width are swapped along with their thicknesses, so
                    ' ZmajorTop of the turned shape gives the y modulus.
                    mcsa_1.SetDimensionsByShape("I", mS.Bflange, lrgDum, mS.tweb, mS.Depth, mS.tweb, (2 * mS.Tflange))  'sizes reversed
                    Se = mcsa_1.ZmajorTop
                    AddCalcDetails("RHS (y). Table 2. Use compression flange bel=670*tw/sqr(Fy) " & Format(lrgDum, "0.00") & " Se/el mod(y) = " & Format(Se / mS.Zminor, "0.00"))
                End If
        End Select
        fnc13_5_Se = Se
    End Function
    Private Sub Sec_13_8_CompressionBending()
        '13.8 Axial compression and bending

        Dim Pe As Double
        Dim Pe_x As Double       'Pex = pi.pi.EIx/Lx^2
        Dim Pe_y As Double       'Pey = pi.pi.EIy/Ly^2
        Dim Cm_x As Double       'U1x = omega1x/(1-Cf/Cex)
        Dim mCm_y As Double      'U1y = omega1y/(1-Cf/Cey)
        Dim Cry1 As Double       'beta
        Dim Beta_a As Double
        Dim Lcry As Double
        Dim mU1x As Double
        Dim mU1y As Double
        Dim mU1xb As Double
        Dim mU1yb As Double
        Dim mU1xc As Double
        Dim mU1yc As Double

        AddCalcDetails("13.8 Axial compression and bending")

        If mLcolx = 0 Then mLcolx = 1
        If mLcoly = 0 Then mLcoly = 1
        ' Slenderness above 200 is recorded as an error but the calculation still continues.
        If (mLcolx / mS.rxx) > 200 Then
            AddError("10.4.2.1 l/r(x) > 200")
        End If
        If (mLcoly / mS.ryy) > 200 Then
            AddError("10.4.2.1 l/r(y) > 200")
        End If

        ' The Euler loads use K = 1 lengths. The amplification ω1/(1 - Cf/Pe) with ω 0.85 and
        ' Cf/Pe 0.2 gives 1.0625.
        Pe_x = mEyoung * Math.PI ^ 2 * mS.Ixx / mLcolx ^ 2
        Pe_y = mEyoung * Math.PI ^ 2 * mS.Iyy / mLcoly ^ 2

        'moment amplification factors
        Cm_x = mOmega1x / (1 - mCf / Pe_x)
        mCm_y = mOmega1y / (1 - mCf / Pe_y)

        ' Pe here is a stress from the y slenderness. β = 0.6 + 0.4·λy, capped at 0.85, so λ 0.5
        ' gives 0.8 and λ 0.7 is capped.
        Pe = Math.PI ^ 2 * mEyoung / (mLcoly / mS.ryy) ^ 2
        Lcry = Math.Sqrt(mFy / Pe)
        Cry1 = 0.6 + 0.4 * Lcry
        If Cry1 > 0.85 Then
            Cry1 = 0.85
        End If

        mBeta_1382 = Cry1
        If (mS.Shape = "I") And (mClass_x <= 2) Then
            AddCalcDetails("13.8.2 ")
            m13_8clause = "13.8.2"
            AddCalcDetails("ω1.x = " & mOmega1x & "      ω1.y = " & mOmega1y)

            mIRa1 = mCf / mCr_0

            ' Check (a) never lets U1 drop below 1.
            If Cm_x < 1 Then
                mU1x = 1
            Else
                mU1x = Cm_x
            End If
            If mCm_y < 1 Then
                mU1y = 1
            Else
                mU1y = mCm_y
            End If

            mU1x_1382a = mU1x
            mU1y_1382a = mU1y
            Beta_a = 0.6
            ' Checks (a) and (b) divide by mMrx_0, the resistance without lateral buckling. Check
            ' (c) below uses mMrx.
            mIRa2 = 0.85 * mU1x * mMfx / mMrx_0
            mIRa3 = Beta_a * mU1y * mMfy / mMry

            AddCalcDetails("(a) cross section strength IR/UF")
            AddCalcDetails("U1x = " & Format(mU1x, "0.00") & "   U1y = " & Format(mU1y, "0.00"))
            AddCalcDetails("β = " & Format(Beta_a, "0.00"))
            AddCalcDetails("Axial term = " & Format(mIRa1, "0.00"))
            AddCalcDetails("Mxx term = " & Format(mIRa2, "0.00"))
            AddCalcDetails("Myy term = " & Format(mIRa3, "0.00"))
            'mCrmin_1382_b terms
            mCrmin_1382_b = fncCrmin_1382_b()
            mIRb1 = mCf / mCrmin_1382_b

            ' When braced, (b) keeps the raw amplification even below 1. When unbraced, U1 is 1.
            If mFrameIsBraced Then
                mU1xb = Cm_x
                mU1yb = mCm_y
            Else
                mU1xb = 1
                mU1yb = 1
            End If
            mU1x_1382b = mU1xb
            mU1y_1382b = mU1yb

            mIRb2 = 0.85 * mU1xb * mMfx / mMrx_0
            mIRb3 = Cry1 * mU1yb * mMfy / mMry

            AddCalcDetails("(b) overall member strength IR/UF")
            AddCalcDetails("U1x = " & Format(mU1xb, "0.00") & "   U1y = " & Format(mU1yb, "0.00"))
            AddCalcDetails("β = " & Format(Cry1, "0.00"))
            AddCalcDetails("Axial term = " & Format(mIRb1, "0.00"))
            AddCalcDetails("Mxx term = " & Format(mIRb2, "0.00"))
            AddCalcDetails("Myy term = " & Format(mIRb3, "0.00"))


            'mCrmin 13.8.2 (c)
            mCrmin_1382_c = fncCrmin_1382_c()
            mIRc1 = mCf / mCrmin_1382_c
            ' When braced, (c) floors U1x at 1 but leaves U1y raw.
            If mFrameIsBraced Then
                If Cm_x < 1 Then
                    mU1xc = 1
                Else
                    mU1xc = Cm_x
                End If
                mU1yc = mCm_y
            Else
                mU1xc = 1
                mU1yc = 1
            End If
            mU1x_1382c = mU1xc
            mU1y_1382c = mU1yc

            mIRc2 = 0.85 * mU1xc * mMfx / mMrx
            mIRc3 = Cry1 * mU1yc * mMfy / mMry

            'And if a channel or I section
            If mS.Shape = "[" Or mS.Shape = "I" Then
                AddCalcDetails("(c) LTB IR/UF ")
                AddCalcDetails("U1x = " & Format(mU1xc, "0.00") & "   U1y = " & Format(mU1yc, "0.00"))
                AddCalcDetails("β = " & Format(Cry1, "0.00"))
                AddCalcDetails("Axial term = " & Format(mIRc1, "0.00"))
                AddCalcDetails("Mxx term = " & Format(mIRc2, "0.00"))
                AddCalcDetails("Myy term = " & Format(mIRc3, "0.00"))
            Else
                AddCalcDetails("(c) LTB is not applicable for this shape")
            End If

            mIRc5 = mMfx / mMrx
            mIRc6 = mMfy / mMry

            AddCalcDetails("In addition...: IR/UF")
            AddCalcDetails("Mxx term = " & Format(mIRc5, "0.00"))
            AddCalcDetails("Myy term = " & Format(mIRc6, "0.00"))

        Else 'other sections use 13.8.3
            AddCalcDetails("13.8.3")
            m13_8clause = "13.8.3"
            AddCalcDetails("ω1.x = " & mOmega1x & "      ω1.y = " & mOmega1y)
            ' 13.8.3 drops the 0.85 and β coefficients. Check (a) is always calculated but only
            ' logged when the frame is braced.
            mIRa1 = mCf / mCr_0

            If Cm_x < 1 Then
                mU1x = 1
            Else
                mU1x = Cm_x
            End If
            If mCm_y < 1 Then
                mU1y = 1
            Else
                mU1y = mCm_y
            End If

            mIRa2 = mU1x * mMfx / mMrx_0
            mIRa3 = mU1y * mMfy / mMry

            If mFrameIsBraced Then
                AddCalcDetails("(a) cross section strength IR/UF")
                AddCalcDetails("U1x = " & Format(mU1x, "0.00") & "   U1y = " & Format(mU1y, "0.00"))
                AddCalcDetails("β = " & Format(mBeta_1382, "0.00"))
                AddCalcDetails("Axial term = " & Format(mIRa1, "0.00"))
                AddCalcDetails("Mxx term = " & Format(mIRa2, "0.00"))
                AddCalcDetails("Myy term = " & Format(mIRa3, "0.00"))
            Else
                AddCalcDetails("(a) cross section strength IR/UF. Not applicable, frame unbraced")
            End If
            mCrmin_1382_b = fncCrmin_1382_b()
            mIRb1 = mCf / mCrmin_1382_b
            If mFrameIsBraced Then
                mU1xb = Cm_x
                mU1yb = mCm_y
            Else
                mU1xb = 1
                mU1yb = 1
            End If
            mIRb2 = mU1xb * mMfx / mMrx_0
            mIRb3 = mU1yb * mMfy / mMry
            AddCalcDetails("(b) overall member strength IR/UF")
            AddCalcDetails("U1x = " & Format(mU1xb, "0.00") & "   U1y = " & Format(mU1yb, "0.00"))
            AddCalcDetails("Axial term = " & Format(mIRb1, "0.00"))
            AddCalcDetails("Mxx term = " & Format(mIRb2, "0.00"))
            AddCalcDetails("Myy term = " & Format(mIRb3, "0.00"))

            If mS.Shape = "[" Or mS.Shape = "I" Then
                mCrmin_1382_c = fncCrmin_1382_c()
                mIRc1 = mCf / mCrmin_1382_c
                If mFrameIsBraced Then
                    If Cm_x < 1 Then
                        mU1xc = 1
                    Else
                        mU1xc = Cm_x
                    End If
                    mU1yc = mCm_y
                Else
                    mU1xc = 1
                    mU1yc = 1
                End If
                mIRc2 = mU1xc * mMfx / mMrx
                mIRc3 = mU1yc * mMfy / mMry
                AddCalcDetails("(c) LTB IR/UF")
                AddCalcDetails("U1x = " & Format(mU1xc, "0.00") & "   U1y = " & Format(mU1yc, "0.00"))
                AddCalcDetails("Axial term = " & Format(mIRc1, "0.00"))
                AddCalcDetails("Mxx term = " & Format(mIRc2, "0.00"))
                AddCalcDetails("Myy term = " & Format(mIRc3, "0.00"))
            Else
                AddCalcDetails("(c) LTB not applicable for this section shape")
            End If


            mIRc5 = mMfx / mMrx
            mIRc6 = mMfy / mMry

            AddCalcDetails("In addition...: IR/UF")
            AddCalcDetails("Mxx term = " & Format(mIRc5, "0.00"))
            AddCalcDetails("Myy term = " & Format(mIRc6, "0.00"))
        End If

        mIRshear = mVf / mVr
        AddCalcDetails("Shear IR/UF = " & Format(mIRshear, "0.00"))
    End Sub
    ''' <summary>
    ''' Picks the K = 1 resistance for the axis carrying positive moment. Both moments positive, or
    ''' any zero or negative combination not listed, take the smaller of the two.
    ''' </summary>
    Private Function fncCrmin_1382_b() As Double
        If (mMfx > 0 And mMfy > 0) Then
            If mCrx_K1 < mCry_K1 Then
                fncCrmin_1382_b = mCrx_K1
            Else
                fncCrmin_1382_b = mCry_K1
            End If
        ElseIf mMfx > 0 And mMfy = 0 Then
            fncCrmin_1382_b = mCrx_K1
        ElseIf mMfx = 0 And mMfy > 0 Then
            fncCrmin_1382_b = mCry_K1
        Else
            If mCrx_K1 < mCry_K1 Then
                fncCrmin_1382_b = mCrx_K1
            Else
                fncCrmin_1382_b = mCry_K1
            End If
        End If
    End Function
    Private Function fncCrmin_1382_c() As Double
        fncCrmin_1382_c = mCry
        If mS.Shape = "[" Then
            If mCryz < fncCrmin_1382_c Then
                fncCrmin_1382_c = mCryz
            End If
        Else
            If mCrz < fncCrmin_1382_c Then
                fncCrmin_1382_c = mCrz
            End If
        End If
    End Function
    ''' <summary>
    ''' Forms the tension-plus-bending ratios. Lengths are already nonzero because 13.3 ran first.
    ''' Class 1–2 sections use Sxx and Syy in the axial-moment terms and others use Zxx and Zyy.
    ''' </summary>
    Private Sub Sec_13_9_TensionBending()
        '13.9 axial tension and bending

        Dim TensionLoad As Double

        AddCalcDetails("13.9 Axial tension and bending")
        TensionLoad = Math.Abs(mCf)


        If (mLcolx / mS.rxx > 300) Then
            AddWarning("10.4.2.2 l/r(x) > 300")
        End If
        If (mLcoly / mS.ryy > 300) Then
            AddWarning("10.4.2.2 l/r(y) > 300")
        End If

        'compute mIRa terms
        mIRa1 = TensionLoad / mTr
        mIRa2 = mMfx / mMrx_0
        mIRa3 = mMfy / mMry

        AddCalcDetails("13.9.1   IR/UF")
        AddCalcDetails("Axial term" & Format(mIRa1, "0.00"))
        AddCalcDetails("Mxx term" & Format(mIRa2, "0.00"))
        AddCalcDetails("Myy term" & Format(mIRa3, "0.00"))

        'compute mIRb terms
        If (mClass_x <= 2) And (mClass_y <= 2) Then
            m13_9clause = "13.9.2 (a)"
            mIRb1 = mMfx / mMrx
            ' The term is (T/A)·S over Mr. For example, 500 kN on 5000 mm² gives 100 MPa, times
            ' 1e6 mm³ is 100 kNm, over Mrx 400 gives 0.25.
            mIRb2 = TensionLoad * mS.Sxx / (mMrx * mS.Area)
            mIRb3 = mMfy / mMry
            mIRb4 = TensionLoad * mS.Syy / (mMry * mS.Area)

            AddCalcDetails("13.9.2 (a)   IR/UF")
            AddCalcDetails("Mxx term" & Format(mIRb1, "0.00"))
            AddCalcDetails("Axial xx term" & Format(mIRb2, "0.00"))
            AddCalcDetails("Myy term" & Format(mIRb3, "0.00"))
            AddCalcDetails("Axial yy term" & Format(mIRb4, "0.00"))
        Else
            m13_9clause = "13.9.2 (b)"
            mIRb1 = mMfx / mMrx
            mIRb2 = TensionLoad * mS.Zxx / (mMrx * mS.Area)
            mIRb3 = mMfy / mMry
            mIRb4 = TensionLoad * mS.Zyy / (mMry * mS.Area)

            AddCalcDetails("13.9.2 (b)   IR/UF")
            AddCalcDetails("Mxx term" & Format(mIRb1, "0.00"))
            AddCalcDetails("Axial xx term" & Format(mIRb2, "0.00"))
            AddCalcDetails("Myy term" & Format(mIRb3, "0.00"))
            AddCalcDetails("Axial yy term" & Format(mIRb4, "0.00"))

        End If

        mIRshear = mVf / mVr
        AddCalcDetails("Shear IR/UF = " & Format(mIRshear, "0.00"))
    End Sub
    ''' <summary>
    ''' Appends one line plus a newline. Passing vbNewLine gives a blank line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub
    ''' <summary>
    ''' Wraps the text in a new cMessage so callers read warnings and errors through the same type.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)
        Dim wngmsg As New cMessage
        wngmsg.Message = wng
        mcWarnings.Add(wngmsg)
    End Sub
    Private Sub AddError(ByRef e As String)
        Dim emsg As New cMessage
        emsg.Message = e
        mcErrors.Add(emsg)
    End Sub
End Class
