Imports System.Math
''' <summary>
''' Capacity check for one tubular member. Set the section, Fy, loads, lengths and factors in kip
''' and inch, then call Codecheck. InputUnits only scales what is read back and what is written to
''' the report. Results, warnings and report text are never reset, so each check needs a new
''' instance.
''' </summary>
Friend Class cAPIlrfdUnits
    'this class uses inch, kip
    'This class should work for all versions of API/AISC.
    ' So far it has only been checked for lrfd 2000

    'calculates member capacity according to API LRFD

    'INPUT
    'section properties (pipe or tube) in cSectionProperties object mS
    'axial load (+ = tension)
    'bending moments and member segment lengths, Cm, Cb values in x,y (but not factors for amplified moments)
    ' must set these to zero if they do not apply.
    'shear load
    'hydrostatic pressure head
    'Moments, shear must be ABSOLUTE VALUES
    Private mS As cSectionProperties
    Private mFy As Single
    Private mCmx As Single
    Private mCb As Single
    Private mCmy As Single
    Private mLcolx As Single
    Private mLb As Single
    Private mLcoly As Single
    Private mMuy As Double
    Private mPu As Double
    Private mMux As Double
    Private mVuy As Double
    Private mWaveL As Single
    Private mWaveH As Single
    Private mSWD As Single
    Private mMemberDepth As Single
    Private mRingType As String
    Private mRingSpacing As Single
    Private mRingtw As Single
    Private mRingWebD As Single
    Private mRingTf As Single
    Private mRingBf As Single
    Private mApplyAPIhydro As Boolean
    Private mAddHydroEndForce As Boolean
    ''' <summary>
    ''' Resistance factors are fixed. Every capacity and interaction ratio below divides by one of
    ''' them.
    ''' </summary>
    Private mPhi_t As Single = 0.95
    Private mPhi_c As Single = 0.85
    Private mPhi_b As Single = 0.95
    Private mPhi_v As Single = 0.95
    Private mPhi_h As Single = 0.8
    Private mFvn As Double
    Private mFcn_min As Double
    Private mFcnx As Double
    Private mFcny As Double
    Private mFbn As Double
    Private mfat As Double
    Private mFxe As Double 'local buckling : page 19
    Private mFxc As Double 'local buckling
    Private mLambdaX As Double
    Private mLambdaY As Double

    'results 
    Private mFv As Double
    Private mfbx As Double 'applied member stresses
    Private mfa As Double
    Private mfby As Double
    Private mfh As Double

    Private mMnx_cap As Double
    Private mMnx As Double
    Private mMny As Double
    Private mMny_cap As Double
    Private mPnx_cap As Double
    Private mPnt_cap As Double
    Private mPny_cap As Double
    Private mPx_cap_axial As Double 'intended for use for in D.3.3-1. includes ring
    Private mPy_cap_axial As Double

    Private mVn As Double
    Private mVn_cap As Double

    'Depends on the section capacities in x,y,z
    Private mFhc As Double
    Private mFhe As Double
    Private mHz As Double

    Private mRingI As Single
    Private mRingIreq As Single
    Private mA_negative As Boolean
    Private mRingWeight As Single

    Private mIR3 As Single
    Private mIR1 As Single
    Private mIR2 As Single
    Private mIR4 As Single
    Private mIR10 As Single
    Private mIR7 As Single
    Private mIR5 As Single
    Private mIR6 As Single
    Private mIR8 As Single
    Private mIR20 As Single ''ring interaction : insufficient ring I

    Private mFcy_eqn As String
    Private mFby_eqn As String
    Private mFb_eqn As String
    Private mFcx_eqn As String
    Private mVn_eqn As String
    Private mCalcDetails As String

    Private mfac_Fey_warn As Boolean
    Private mfac_Fex_warn As Boolean

    'Warning, errors
    Private mTitle As String = "Code check to API RP 2A-LRFD : 1st Ed, 1993/2003"

    Private mcErrors As New Collection
    Private mcWarnings As New Collection

    'material properties  
    Private Const mE_Young As Double = 29000
    Private Const mGshear As Double = 11200
    Private Const mPi As Double = 3.14159265

    'units for output (default is US units)
    'internal calculations in US units

    'conversion to US
    Private mUnits As String
    Private mcvL As Single = 1
    ''' <summary>
    ''' Converts internal inches to feet for hydrostatic lengths, e.g. 1200 in * 0.083333 = 100 ft.
    ''' </summary>
    Private mcvLhyd As Single = 0.083333336
    Private mcvA As Single = 1
    Private mcvP As Single = 1
    Private mcvF As Single = 1
    Private mcvM As Single = 1
    Private mcvW As Single = 1

    Private mUnitLength As String = "in"
    Private mUnitHydroLength As String = "ft"
    Private mUnitPressure As String = "ksi"

    ReadOnly Property title As String
        Get
            Return mTitle
        End Get
    End Property

    WriteOnly Property Section() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property

    WriteOnly Property InputUnits() As String
        Set(ByVal value As String)
            ' Any value other than "US" selects the SI output factors. Internal values stay in kip
            ' and inch either way.
            mUnits = UCase(value)
            Dim cvu As New cCodeUnitConvert
            Select Case UCase(mUnits)
                Case Is = "US"
                    'NOTE this may be CHANGED by the user to another unit system for each execution
                    'so it MUST be set properly each time
                    mcvL = 1
                    mcvA = 1
                    mcvP = 1
                    mcvF = 1
                    mcvM = 1
                    mcvW = 1
                    mcvLhyd = 0.083333336
                    mUnitLength = "in"
                    mUnitHydroLength = "ft"
                    mUnitPressure = "ksi"
                Case Else 'convert from US to "SI" 
                    mcvL = cvu.inch_mm
                    mcvA = cvu.inch2_mm2
                    mcvP = cvu.kip_kN
                    mcvF = cvu.ksi_MPa
                    mcvM = cvu.kipin_kNm
                    mcvLhyd = cvu.inch_metre
                    ' Scales ring weight from lb to kg, e.g. 228.5 lb * 0.454 = 103.7 kg.
                    mcvW = 0.454
                    mUnitLength = "mm"
                    mUnitHydroLength = "m"
                    mUnitPressure = "MPa"
            End Select

            'other conversions if used
        End Set
    End Property

    ReadOnly Property YoungsModulus() As Double
        Get
            Return mE_Young
        End Get
    End Property

    ''' <summary>
    ''' Set in ksi, but read back in the output unit, so a value read and written back gets
    ''' converted twice.
    ''' </summary>
    Property Fy() As Single
        Set(ByVal value As Single)
            mFy = value
        End Set
        Get
            Return mFy * mcvF
        End Get
    End Property

    WriteOnly Property Pu() As Double
        Set(ByVal value As Double)
            mPu = value
        End Set
    End Property

    WriteOnly Property Muxx() As Double
        Set(ByVal value As Double)
            mMux = value
        End Set
    End Property

    WriteOnly Property Muyy() As Double
        Set(ByVal value As Double)
            mMuy = value
        End Set
    End Property

    WriteOnly Property Vu() As Double
        Set(ByVal value As Double)
            mVuy = value
        End Set
    End Property

    'for pipes
    WriteOnly Property AddHydrostaticEndForce() As Boolean
        Set(ByVal value As Boolean)
            'the force due to hydrostatic pressure on the ends of the member
            'may be added. In the SE Asia code this is only done for design of rings
            mAddHydroEndForce = value
        End Set
    End Property

    WriteOnly Property ApplyAPIhydrostatic() As Boolean
        Set(ByVal value As Boolean)
            mApplyAPIhydro = value
        End Set
    End Property

    WriteOnly Property WaveLength() As Single
        Set(ByVal value As Single)
            mWaveL = value
        End Set
    End Property

    WriteOnly Property WaveHeight() As Single
        Set(ByVal value As Single)
            mWaveH = value
        End Set
    End Property

    WriteOnly Property StillWaterDepth() As Single
        Set(ByVal value As Single)
            mSWD = value
        End Set
    End Property

    WriteOnly Property MemberDepth() As Single
        Set(ByVal value As Single)
            mMemberDepth = value
        End Set
    End Property

    WriteOnly Property RingSpacing() As Single
        Set(ByVal value As Single)
            mRingSpacing = value
        End Set
    End Property

    WriteOnly Property RingType() As String
        Set(ByVal value As String)
            '"EXT" or "INT"
            mRingType = value
        End Set
    End Property

    WriteOnly Property RingWebT() As Single
        Set(ByVal value As Single)
            mRingtw = value
        End Set
    End Property

    WriteOnly Property RingWebD() As Single
        Set(ByVal value As Single)
            mRingWebD = value
        End Set
    End Property

    WriteOnly Property RingFlangeT() As Single
        Set(ByVal value As Single)
            mRingTf = value
        End Set
    End Property

    WriteOnly Property RingFlangeB() As Single
        Set(ByVal value As Single)
            mRingBf = value
        End Set
    End Property

    WriteOnly Property Lb() As Single
        Set(ByVal value As Single)
            mLb = value
        End Set
    End Property

    WriteOnly Property Lcolx() As Single
        Set(ByVal value As Single)
            mLcolx = value
        End Set
    End Property

    WriteOnly Property Lcoly() As Single
        Set(ByVal value As Single)
            mLcoly = value
        End Set
    End Property

    WriteOnly Property Cb() As Single
        Set(ByVal value As Single)
            mCb = value
        End Set
    End Property

    WriteOnly Property Cmx() As Single
        Set(ByVal value As Single)
            mCmx = value
        End Set
    End Property

    WriteOnly Property Cmy() As Single
        Set(ByVal value As Single)
            mCmy = value
        End Set
    End Property

    ReadOnly Property faxActual() As Double
        Get
            Return mfa * mcvF
        End Get
    End Property

    ReadOnly Property FbxActual() As Double
        Get
            Return mfbx * mcvF
        End Get
    End Property

    ReadOnly Property FbyActual() As Double
        Get
            Return mfby * mcvF
        End Get
    End Property

    ReadOnly Property fvActual() As Double
        Get
            Return mFv * mcvF
        End Get
    End Property

    ReadOnly Property FhActual() As Double
        Get
            Return mfh * mcvF
        End Get
    End Property

    ReadOnly Property Headz() As Double
        Get
            Return mHz * mcvLhyd
        End Get
    End Property

    ReadOnly Property Fcnx() As Double
        Get
            Return mFcnx * mcvF
        End Get
    End Property

    ReadOnly Property Fcny() As Double
        Get
            Return mFcny * mcvF
        End Get
    End Property

    ReadOnly Property Fbn() As Double
        Get
            Return mFbn * mcvF
        End Get
    End Property

    ReadOnly Property Fvn() As Double
        Get
            Return mFvn * mcvF
        End Get
    End Property

    ReadOnly Property Fxe() As Double
        Get
            Return mFxe * mcvF
        End Get
    End Property

    ReadOnly Property Fxc() As Double
        Get
            Return mFxc * mcvF
        End Get
    End Property

    ReadOnly Property Phi_t() As Single
        Get
            Return mPhi_t
        End Get
    End Property

    ReadOnly Property Phi_c() As Single
        Get
            Return mPhi_c
        End Get
    End Property

    ReadOnly Property Phi_b() As Single
        Get
            Return mPhi_b
        End Get
    End Property

    ReadOnly Property Phi_v() As Single
        Get
            Return mPhi_v
        End Get
    End Property

    ReadOnly Property Phi_h() As Single
        Get
            Return mPhi_h
        End Get
    End Property

    ReadOnly Property Vn_cap() As Double
        Get
            Return mVn_cap * mcvP
        End Get
    End Property

    ReadOnly Property Pnx_cap() As Double
        Get
            Return mPnx_cap * mcvP
        End Get
    End Property

    ReadOnly Property Pny_cap() As Double
        Get
            Return mPny_cap * mcvP
        End Get
    End Property

    ReadOnly Property Pnt_cap() As Double
        Get
            Return mPnt_cap * mcvP
        End Get
    End Property

    ReadOnly Property Px_cap_axial() As Double
        Get
            Return mPx_cap_axial * mcvP
        End Get
    End Property

    ReadOnly Property Py_cap_axial() As Double
        Get
            Return mPy_cap_axial * mcvP
        End Get
    End Property

    ReadOnly Property Mnx_cap() As Double
        Get
            Return mMnx_cap * mcvM
        End Get
    End Property

    ReadOnly Property Mny_cap() As Double
        Get
            Return mMny_cap * mcvM
        End Get
    End Property

    ReadOnly Property WarningsCollection() As Collection
        Get
            Return mcWarnings
        End Get
    End Property

    ReadOnly Property ErrorsCollection() As Collection
        Get
            Return mcErrors
        End Get
    End Property

    ReadOnly Property Fb_eqn() As String
        Get
            Return mFb_eqn
        End Get
    End Property

    ReadOnly Property Fby_eqn() As String
        Get
            Return mFby_eqn
        End Get
    End Property

    ReadOnly Property Fcx_eqn() As String
        Get
            Return mFcx_eqn
        End Get
    End Property

    ReadOnly Property Fcy_eqn() As String
        Get
            Return mFcy_eqn
        End Get
    End Property

    ReadOnly Property Vn_eqn() As String
        Get
            Return mVn_eqn
        End Get
    End Property

    ReadOnly Property RingWeight() As Single
        Get
            Return mRingWeight * mcvW
        End Get
    End Property

    ReadOnly Property ir1() As Single
        Get
            Return mIR1
        End Get
    End Property

    ReadOnly Property ir2() As Single
        Get
            Return mIR2
        End Get
    End Property

    ReadOnly Property ir3() As Single
        Get
            Return mIR3
        End Get
    End Property

    ReadOnly Property ir4() As Single
        Get
            Return mIR4
        End Get
    End Property

    ReadOnly Property ir5() As Single
        Get
            Return mIR5
        End Get
    End Property

    ReadOnly Property ir6() As Single
        Get
            Return mIR6
        End Get
    End Property

    ReadOnly Property IR7() As Single
        Get
            Return mIR7
        End Get
    End Property

    ReadOnly Property IR8() As Single
        Get
            Return mIR8
        End Get
    End Property

    ReadOnly Property ir10() As Single
        Get
            Return mIR10
        End Get
    End Property

    ReadOnly Property ir20() As Single
        Get
            Return mIR20
        End Get
    End Property

    ReadOnly Property D_3_3_1_A_negative() As Boolean
        Get
            Return mA_negative
        End Get
    End Property
    ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    ''' <summary>
    ''' Order matters. Section_D_2 sets Fbn, Fcn, Fxc and the slenderness values that the D.3 checks
    ''' read. Section_D_2_5 sets fh, Fhe and Fhc, which Section_D_3_Hydro needs.
    ''' </summary>
    Sub Codecheck()
        AddCalcDetails(mTitle)
        AddCalcDetails("Units are: " & mUnits)
        If mUnits = "US" Then AddCalcDetails("Note that the code check uses kips, inch. Moments here are kip-in")

        AddCalcDetails("Design loads")
        AddCalcDetails("Pu = " & Format(mPu * mcvP, "0.00"))
        AddCalcDetails("Mux = " & Format(mMux * mcvM, "0.00"))
        AddCalcDetails("Muy = " & Format(mMuy * mcvM, "0.00"))
        AddCalcDetails("Vu = " & Format(mVuy * mcvP, "0.00"))

        AddCalcDetails("Section = " & mS.ID & "  Fy=" & Format(mFy * mcvF, "0"))

        AddCalcDetails("")

        AddCalcDetails("Resistance factors")
        ' Chr(248) is printed as the phi symbol in the report.
        AddCalcDetails(Chr(248) & "t = " & mPhi_t & "   " & _
                        Chr(248) & "c = " & mPhi_c & "   " & _
                        Chr(248) & "b = " & mPhi_b & "   " & _
                        Chr(248) & "v = " & mPhi_v & "    " & Chr(248) & "h = " & mPhi_h)
        AddCalcDetails("")
        AddCalcDetails("Member stresses for design loads")

        ' Area, Zxx or Zyy of zero gives Infinity or NaN in Double arithmetic rather than an
        ' exception. Both D.3 routines take a negative Pu as tension.
        mfa = mPu / mS.Area
        mfbx = mMux / mS.Zxx
        mfby = mMuy / mS.Zyy
        AddCalcDetails("fc  = " & Format(mfa * mcvF, "0.00"))
        AddCalcDetails("fby = " & Format(mfby * mcvF, "0.00"))
        AddCalcDetails("fbz = " & Format(mfbx * mcvF, "0.00") & vbCrLf)

        ' Must run before the Mnx/Mny capacities are stored, because it assigns mMnx and mMny.
        Section_D_2() 'compute fat, Fcnx , Fcny , Fbn , Fv
        'and other minor items

        'store for later:
        mMnx_cap = mPhi_b * mMnx
        mMny_cap = mPhi_b * mMny

        Section_D_2_4() 'vessel shear

        If mApplyAPIhydro Then
            Section_D_2_5()  'hydrostatic pressure and rings
            'limit check and interaction ratio
            Section_D_3_Hydro()
        Else 'not applying a special SE? code to this class of pipe
            ''SECTION D.3
            Section_D_3()
        End If
    End Sub

    Private Sub Section_D_2_4()
        Dim asv As Single
        ' Shear area of a round tube is taken as half the gross area.
        asv = 0.5 * mS.Area
        '
        AddCalcDetails("D.2.4 Shear")
        ' Fvn = Fy/sqrt(3), e.g. Fy = 50 ksi gives 28.87 ksi.
        mFvn = mFy / System.Math.Sqrt(3)
        mFv = mVuy / asv
        mVn = mFvn * asv
        mVn_cap = mVn * mPhi_v
        mVn_eqn = ""

        ' Zero capacity (zero area or Fy) gives a ratio of 99.99 instead of a division by zero.
        If mVn = 0 Then
            mIR10 = 99.99
        Else
            mIR10 = mVuy / (mVn_cap)
        End If

        AddCalcDetails("Av = " & Format(asv * mcvA, "0.00") & _
                       "      fv = " & Format(mFv * mcvF, "0.00") & _
                       "    Fv = " & Format(mFvn * mcvF, "0.00"))
        AddCalcDetails("fv/" & Chr(248) & "Fv = " & Format(mIR10, "0.00") & vbCrLf)

        ' Clamped after the report line, so the report can show a value above 99.99.
        If mIR10 > 99.99 Then mIR10 = 99.99
    End Sub

    Private Sub Section_D_2()
        '
        'TENSION MEMBERS
        mfat = mPhi_t * mFy
        mPnt_cap = mPhi_t * mFy * mS.Area

        AddCalcDetails("D.2.1  Axial tension")
        AddCalcDetails("Ft = " & Format(mfat * mcvF, "0.00"))
        AddCalcDetails(Chr(248) & "Ptension = " & Format(mPnt_cap * mcvP, "0.00") & vbCrLf)

        'COMPRESSION MEMBERS
        AddCalcDetails("D2.2 Axial compression")
        Dim rr As Double

        ' 17400 = 0.6 * E with E = 29000, so Fxe = 0.6E t/D. For example, D/t = 60 gives 290 ksi.
        mFxe = 17400 * mS.tweb / mS.Depth
        ' Inelastic local buckling reduction applies only above D/t = 60. At or below it Fxc
        ' equals Fy.
        If mS.Depth / mS.tweb > 60 Then
            ''Fxe<0.56Fy then use web local buckling eq.
            mFxc = mFy * (1.64 - 0.23 * (mS.Depth / mS.tweb) ^ 0.25)
        Else
            mFxc = mFy
        End If
        ' The smaller of Fxe and Fxc replaces Fy in both column equations.
        If mFxe < mFxc Then
            rr = mFxe
        Else : rr = mFxc
        End If

        AddCalcDetails("D2.2.2  Fxe = " & Format(mFxe * mcvF, "0.00") & _
                        "    Fxc = " & Format(mFxc * mcvF, "0.00"))
        '
        AddCalcDetails("Fy used in D2.2.1 = " & Format(rr * mcvF, "0.00") & vbCrLf)

        ' Lambda = KL/(pi r) * sqrt(Fy/E). A zero length gives 0, so Fcn equals rr.
        mLambdaX = (mLcolx / (mPi * mS.rxx)) * (rr / mE_Young) ^ 0.5

        ' Both equations give 0.5*rr at lambda = sqrt(2), so the curve is continuous. For example,
        ' lambda = 1 gives 0.75*rr.
        If mLambdaX < Sqrt(2) Then
            mFcnx = (1 - 0.25 * (mLambdaX) ^ 2) * rr
            mFcx_eqn = "(D.2.2-2a)"
        Else
            mFcnx = 1 / mLambdaX ^ 2 * rr
            mFcx_eqn = "(D.2.2-2b)"
        End If

        '
        '' y-direction
        mLambdaY = (mLcoly / (mPi * mS.ryy)) * (rr / mE_Young) ^ 0.5

        '' axial compresssion capacity equation
        If mLambdaY < System.Math.Sqrt(2) Then
            mFcny = (1 - 0.25 * (mLambdaY) ^ 2) * rr
            mFcy_eqn = "(D.2.2-2a)"
        Else
            mFcny = 1 / mLambdaY ^ 2 * rr
            mFcy_eqn = "(D.2.2-2b)"
        End If

        AddCalcDetails("LambdaX = " & Format(mLambdaX, "0.00") & _
                       "    LambdaY = " & Format(mLambdaY, "0.00"))
        AddCalcDetails("Fcnx = " & Format(mFcnx * mcvF, "0.00") & _
                       "   Fcny = " & Format(mFcny * mcvF, "0.00"))
        ' The smaller axis capacity governs IR1 in eqn_D_3_2_1.
        If mFcnx < mFcny Then
            mFcn_min = mFcnx
        Else : mFcn_min = mFcny
        End If
        mPnx_cap = mPhi_c * mFcnx * mS.Area
        mPny_cap = mPhi_c * mFcny * mS.Area

        mPx_cap_axial = mPnx_cap 'this includes ring stiffeners but the warnnig re LRFD code interpretation applies here too
        mPy_cap_axial = mPny_cap

        AddCalcDetails(Chr(248) & "Pcnx = " & Format(mPnx_cap * mcvP, "0.00") & _
                       "   " & Chr(248) & "Pcny = " & Format(mPny_cap * mcvP, "0.00"))
        AddCalcDetails("")
        '
        AddCalcDetails("D.2.3 Bending")
        ' Limits are in ksi, e.g. Fy = 50 gives D/t breakpoints of 30 and 60, then 300.
        If mS.Depth / mS.tweb < 1500 / mFy Then
            mFbn = mS.Sxx / mS.Zxx * mFy
            mFb_eqn = "(D.2.3-2a)"
        ElseIf mS.Depth / mS.tweb <= 3000 / mFy Then
            mFbn = (1.13 - 2.58 * ((mFy * mS.Depth) / (mE_Young * mS.tweb))) * mS.Sxx / mS.Zxx * mFy
            mFb_eqn = "(D.2.3-2b)"
        ElseIf mS.Depth / mS.tweb <= 300 Then
            mFbn = (0.94 - 0.76 * ((mFy * mS.Depth) / (mE_Young * mS.tweb))) * mS.Sxx / mS.Zxx * mFy
            mFb_eqn = "(D.2.3-2c)"
        Else
            ' After this message mFbn and mFb_eqn keep their earlier values (zero and Nothing on a
            ' new instance), and the check carries on.
            MsgBox("D/t > 300. Cannot use this section.", MsgBoxStyle.OkOnly, "ERROR")
        End If

        Dim fby_cap As Double, fbx_cap As Double
        fby_cap = mPhi_b * mFbn
        fbx_cap = fby_cap

        ' Round section: the same moment capacity is used for both axes.
        mMnx = mFbn * mS.Zxx
        mMny = mMnx

        AddCalcDetails("D/t = " & Format(mS.Depth / mS.tweb, "0.00"))
        ' Prints (D/t)*Fy for comparison with the 1500 and 3000 limits.
        AddCalcDetails("D/t = " & Format(mS.Depth / mS.tweb * mFy, "0") & "/Fy")
        AddCalcDetails("use eq. " & mFb_eqn)
        AddCalcDetails("Fbn = " & Format(mFbn * mcvF, "0.00") & vbCrLf)
    End Sub

    Sub Section_D_3()
        'combined compression and bending
        Dim Fey As Double, Fez As Double

        ' Negative fa is tension. Zero goes to the compression branch.
        If mfa < 0 Then
            'it is combined axial tension and bending
            '1)  page 23 of paper
            AddCalcDetails("D.3.1, Combined axial tension and bending")
            ' The sign is flipped so the tension utilisation is positive.
            mIR1 = -1 * mfa / (mPhi_t * mFy) 'ir1

            '2)
            mIR2 = Cos(mPi / 2 * mIR1)  'ir2

            'bending ir3
            mIR3 = Sqrt(mfbx ^ 2 + mfby ^ 2) / (mPhi_b * mFbn)
            ' IR4 = 1 - cos(pi/2 * IR1) + IR3. For example, IR1 = 0.5 gives 1 - 0.707 + IR3.
            mIR4 = 1.0 - mIR2 + mIR3

            AddCalcDetails("(D.2.1-1)   tension")
            AddCalcDetails(" ft/" & Chr(248) & "t.Fy =" & Format(mIR1, "0.00"))
            AddCalcDetails("(D.3.1-1)   tension")
            AddCalcDetails("1-" & Format(mIR2, "0.00") & "+" & Format(mIR3, "0.00") & "=" & Format(mIR4, "0.00"))

            ' Clamps come after the report lines, so the printed values are unclamped.
            If mIR1 > 99.99 Then mIR1 = 99.99
            If mIR2 > 99.99 Then mIR2 = 99.99
            If mIR3 > 99.99 Then mIR3 = 99.99
            If mIR4 > 99.99 Then mIR4 = 99.99

        Else
            'combined compression and bending

            AddCalcDetails("D.3.2 Compression and bending")
            ' Fez receives the x-axis value, through the parameter named Fex.
            eqn_D_3_2_1(Fez, Fey)
            eqn_D_3_2_2(0)
            eqn_D_3_2_3(0)
            AddCalcDetails("Fey  = " & Format(Fey, "0.00") & "     Fez = " & Format(Fez, "0.00"))
            AddCalcDetails("(D.3.2-1)     " & Format(mIR1, "0.00") & " + " & _
                           Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00"))
            AddCalcDetails("(D.3.2-2)     1 - " & Format(mIR4, "0.00") & " + " & _
                           Format(mIR5, "0.00") & " = " & Format(1 - mIR4 + mIR5, "0.00"))
            AddCalcDetails("(D.3.2-3)      fa/" & Chr(248) & "cFxc = " & Format(mIR6, "0.00"))
            If mIR1 > 99.99 Then mIR1 = 99.99
            If mIR2 > 99.99 Then mIR2 = 99.99
            If mIR3 > 99.99 Then mIR3 = 99.99
            If mIR4 > 99.99 Then mIR4 = 99.99
            If mIR5 > 99.99 Then mIR5 = 99.99
            If mIR6 > 99.99 Then mIR6 = 99.99
        End If
    End Sub

    'throws warnings
    Private Sub eqn_D_3_2_1(ByRef Fex As Double, ByRef Fey As Double)
        'Cmx, Mbx, Cmy, Mby, fac, fbx, Fbx are magnified.
        Dim faxIRx As Double, faxIRy As Double

        If mLambdaX > 0 Then
            ' min(Fxe, Fxc)/lambda^2 equals pi^2 E/(KL/r)^2, the elastic Euler stress.
            Fex = Math.Min(mFxe, mFxc) / mLambdaX ^ 2
            faxIRx = mfa / (Phi_c * Fex)
        Else
            faxIRx = 0
        End If

        If mLambdaY > 0 Then
            Fey = Math.Min(mFxe, mFxc) / mLambdaY ^ 2
            faxIRy = (mfa) / (Phi_c * Fey)
        Else
            faxIRy = 0
        End If

        ' Amplification 1/(1 - fa/(phi Fe)) is undefined at or above 1. The flags are reset on
        ' every call.
        If faxIRx >= 1.0 Then
            mfac_Fex_warn = True
            AddWarning("Sect D.3.2.1 : fc /" & Chr(248) & ".Fez > 1.0")
        Else : mfac_Fex_warn = False
        End If

        If faxIRy >= 1.0 Then
            mfac_Fey_warn = True
            AddWarning("Sect D.3.2.1 : fc /" & Chr(248) & ".Fey > 1.0")
        Else : mfac_Fey_warn = False
        End If

        'min Fcn from cnx, cny
        mIR1 = mfa / (mPhi_c * mFcn_min)

        Dim bm As Single, cmy As Single, cmx As Single
        bm = 1 / (mPhi_b * mFbn)
        ' With amplification undefined, any nonzero moment forces a term of 99, so IR2 fails the
        ' check. With zero moment the term drops out.
        If mfac_Fey_warn Then
            If mfby <> 0 Then cmy = 99 Else cmy = 0
        Else : cmy = mCmy * mfby / (1 - faxIRy)
        End If
        If mfac_Fex_warn Then
            If mfbx <> 0 Then cmx = 99 Else cmx = 0
        Else : cmx = mCmx * mfbx / (1 - faxIRx)
        End If

        ' Bending ratios for the two axes are combined as the square root of the sum of squares.
        mIR2 = bm * Sqrt((cmy) ^ 2 + (cmx) ^ 2)
        '
        'D2.2.1-2
        mIR3 = mIR1 + mIR2

    End Sub

    ''' <summary>
    ''' Results go only to mIR4 and mIR5, and the return value is never set. fh_end adds the end-cap
    ''' stress to fa in the local buckling check.
    ''' </summary>
    Private Function eqn_D_3_2_2(ByRef fh_end As Double) As Double
        'Local buckling
        'doesn't throw warnings

        mIR4 = System.Math.Cos(mPi / 2 * (mfa + fh_end) / (mPhi_c * mFxc)) 'changed in march 08 from mfa to (mfa+fh_end)

        mIR5 = Sqrt(mfbx ^ 2 + mfby ^ 2) / (mPhi_b * mFbn)

    End Function

    ''' <summary>
    ''' Result goes only to mIR6. A ratio of 1 means fa + fh_end reaches phi_c*Fxc.
    ''' </summary>
    Private Function eqn_D_3_2_3(ByRef fh_end As Double) As Double
        '
        mIR6 = (mfa + fh_end) / (mPhi_c * mFxc)
        'not sure if this should be op as of march 08. fax/(phi*Fxc) is an elastic interaction eqn.
    End Function

    ''' <summary>
    ''' Appends a line with a CRLF. Text accumulates for the life of the instance.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        'adds a string to the calculation details
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

    ''' <summary>
    ''' Rings are checked only when both the web thickness and web depth are positive. Otherwise
    ''' IR20 and RingWeight keep their earlier values.
    ''' </summary>
    Private Sub Section_D_2_5()
        'hydrostatic pressure (per unit width) applied 
        'to the portion of the cylindrical ring between rings
        'D.2.5
        Dim hcp As Double
        AddCalcDetails("D.2.5 Hydrostatic pressure")
        'fh 
        Section_D_2_5_1(hcp)
        ' Hoop stress is p D/(2t). For example, p = 0.05 ksi and D/t = 50 give fh = 1.25 ksi.
        mfh = hcp * mS.Depth / (2 * mS.tweb)

        AddCalcDetails("fh (" & mUnitPressure & ") = " & Format(mfh * mcvF, "0.00") & vbCrLf)

        'D.2.5.2
        '     'Fhc

        Section_D_2_5_2()

        'rings
        If mRingtw > 0 And mRingWebD > 0 Then Section_D_2_5_3()

    End Sub

    ''' <summary>
    ''' Returns the factored pressure in ksi through Pressure. It also sets mHz, in inches.
    ''' </summary>
    Private Sub Section_D_2_5_1(ByRef Pressure As Double)
        Dim coshkdMcosh_kd As Double
        Dim coshkd As Double
        Dim cosh_kd As Double
        Dim k As Double
        Dim kd As Double

        AddCalcDetails("D.2.5.1 Design hydrostatic head")

        ' A wave length of zero or less means no wave, so only the static depth is used.
        If mWaveL > 0 Then
            k = 2 * mPi / mWaveL
            ' kd is the wave number times the height above the seabed, so member depth is measured
            ' down from still water.
            kd = k * (mSWD - mMemberDepth)
            ' coshkd holds the argument k*d first and is then overwritten with its cosh.
            coshkd = k * mSWD

            On Error GoTo L0
            cosh_kd = (Exp(kd) + Exp(-kd)) / 2
            coshkd = (Exp(coshkd) + Exp(-coshkd)) / 2

            ' Linear wave head decays with depth by cosh(k(d-z))/cosh(kd). At the surface (z = 0)
            ' the full H/2 is added.
            mHz = mMemberDepth + (mWaveH / 2) * cosh_kd / coshkd 'add the hs to the wave height
            On Error GoTo 0
        Else
            'no wave data supplied so no wave
            mHz = mMemberDepth
        End If

        ' Head is in inches. For example, Hz = 1200 in gives 0.064/1728*1200 = 0.0444 ksi, or
        ' 0.0578 ksi after the 1.3 factor.
        coshkdMcosh_kd = 0.064 / 12 ^ 3

        Pressure = 1.3 * coshkdMcosh_kd * mHz

        AddCalcDetails("Still water depth, d (" & mUnitHydroLength & ") = " & Format(mSWD * mcvLhyd, "0.0") & _
                "   member depth, z (" & mUnitHydroLength & ")= " & Format(mMemberDepth * mcvLhyd, "0.0"))
        AddCalcDetails("Hw (" & mUnitHydroLength & ")= " & Format(mWaveH * mcvLhyd, "0.0") & _
                       "   wave L (" & mUnitHydroLength & ")= " & Format(mWaveL * mcvLhyd, "0.0"))

        AddCalcDetails("Hz (" & mUnitHydroLength & ")= " & Format(mHz * mcvLhyd, "0.00") & _
                       "   pressure, including 1.3 load factor (" & mUnitPressure & ")= " & Format(Pressure * mcvF, "0.00"))

        ' The error path below leaves Pressure at the caller's value (zero) and writes no depth
        ' lines.
        Exit Sub
L0:
        MsgBox("Wave data inconsistant (length too short)", MsgBoxStyle.Critical, "ERROR")

    End Sub

    Private Sub Section_D_2_5_2()
        'hoop buckling stress

        AddCalcDetails("D.2.5.2 Hoop buckling stress")
        ''members have rings

        Dim dt As Double
        dt = mS.Depth / mS.tweb

        Dim zhe As Double

        ' No ring spacing means an unstiffened tube. zhe = 1.6 D/t lands in the last band, so Ch =
        ' 0.44 t/D.
        If mRingSpacing <= 0 Then
            zhe = 1.6 * dt
        Else
            ' Example: D = 40, t = 0.8 and spacing 120 give zhe = 3*sqrt(100) = 30.
            zhe = mRingSpacing / mS.Depth * (2 * mS.Depth / mS.tweb) ^ (1 / 2)
        End If

        Dim ch As Double

        ' The bands are contiguous. The Else is reached only for NaN, and then Ch stays 0. Worked
        ' case: zhe = 30 with D/t = 50 gives Ch = 0.737/29.42 = 0.0251.
        If zhe < 1.5 Then
            ch = 0.8
        ElseIf 1.5 <= zhe And zhe < 0.825 * dt Then
            ch = 0.737 / (zhe - 0.579)
        ElseIf 0.825 * dt <= zhe And zhe < 1.6 * dt Then
            ch = (0.44 / dt) + 0.21 * dt ^ 3 / zhe ^ 4
        ElseIf zhe >= 1.6 * dt Then
            ch = 0.44 / dt
        Else
            MsgBox("fallthrough in Allowable_stresses, M")
        End If

        ' Fhe = 2 Ch E t/D. With the example above, 2*0.0251*29000/50 = 29.1 ksi.
        mFhe = (2 * ch * mE_Young * mS.tweb / mS.Depth)

        ' Elastic up to 0.55Fy. Above that, 0.7Fy(Fhe/Fy)^0.4 starts at about 0.55Fy, so the curve
        ' is continuous.
        If mFhe <= 0.55 * mFy Then
            mFhc = mFhe
        Else
            mFhc = 0.7 * mFy * (mFhe / mFy) ^ 0.4
            ' The cap applies once Fhe reaches about 2.44Fy.
            If mFhc > mFy Then
                mFhc = mFy
            End If
        End If

        AddCalcDetails("Ch = " & Format(ch, "0.00"))
        AddCalcDetails("Fhe = " & Format(mFhe * mcvF, "0.00"))
        AddCalcDetails("Fhc = " & Format(mFhc * mcvF, "0.00") & vbCrLf)
    End Sub

    Private Sub Section_D_2_5_3()
        'ring design : rings are adequate if:
        '     'ratio of actual area}/required area>=1.0 
        '     'A req'd=fh*s*Do/(2(Fy-0.6fh))) 'complex!

        'note that inverted L brackets are common, and these
        'have significantly different properties than tee sections
        'for this type of section Itotal=Iweb+I flange, where
        'I web about centroid of web(vertical)
        'Iflange about centroid of flange (the ring itself)
        ' y distance from bottom of flange to flange centroid (I assume and use this)

        'the area of a ring is the ring and the effective shell width
        AddCalcDetails("3.2.5c Ring design")
        AddCalcDetails("web depth = " & Format(mRingWebD * mcvL, "0.00") & _
                       "    web thickness = " & Format(mRingtw * mcvL, "0.00"))
        AddCalcDetails("flange width = " & Format(mRingBf * mcvL, "0.00") & _
                       "    flange thickness = " & Format(mRingTf * mcvL, "0.00"))
        'shell plating even though this is not directly reinforced
        'the width of it "added" to the ring section assuming that it
        'lengthens the section by the amount added here.
        Dim bplate As Double
        ' Effective shell width is 1.1*sqrt(D t). It is capped at mRingSpacing, so a spacing of
        ' zero removes the shell.
        bplate = 1.1 * Sqrt(mS.Depth * mS.tweb)
        AddCalcDetails("calculated shell width = " & Format(bplate * mcvL, "0.0"))
        If bplate > mRingSpacing Then bplate = mRingSpacing
        AddCalcDetails("shell width used = " & Format(bplate * mcvL, "0.0") & "   (<=ring spacing/2)")

        'area of the combined section: used here to compute the I
        Dim AR As Double
        Dim Irw As Double, Irf As Double, Iwf As Double, xBarR As Double

        ' Areas of the shell strip, web and flange. The first moments below are taken about the
        ' face of the shell away from the ring.
        AR = bplate * mS.tweb + mRingWebD * mRingtw + mRingBf * mRingTf
        ' b*t*(t/2) is the shell strip's first moment. The web and flange follow with centroids at
        ' t + d/2 and t + d + tf/2.
        Iwf = bplate * mS.tweb ^ 2 / 2 'includes A*d^2 already
        Irw = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb)
        Irf = mRingBf * mRingTf * (mS.tweb + mRingWebD + mRingTf / 2)
        xBarR = (Iwf + Irw + Irf) / AR
        Debug.Print("ring area = " & AR & "   xbar = " & xBarR)
        Dim pp1 As Double, ppu As Double, ppdxx As Double, ppddx As Double, ppfx As Double, ppfd As Double

        pp1 = bplate * (mS.tweb) ^ 3 / 12
        ppu = bplate * mS.tweb * (xBarR - mS.tweb / 2) ^ 2

        ppdxx = mRingtw * mRingWebD ^ 3 / 12
        ppddx = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb - xBarR) ^ 2

        ppfx = mRingBf * mRingTf ^ 3 / 12
        ppfd = mRingBf * mRingTf * (mRingTf / 2 + mRingWebD + mS.tweb - xBarR) ^ 2

        Debug.Print("wall I = " & Format(pp1 + ppu, "0.00"))
        Debug.Print("web I = " & Format(ppdxx + ppddx, "0.00"))
        Debug.Print("flange I = " & Format(ppfx + ppfd, "0.00"))

        ' Always positive here, because the caller runs this only for a positive web size. That
        ' keeps IR20 finite.
        mRingI = pp1 + ppu + ppdxx + ppddx + ppfx + ppfd
        'the actual pipe diameter reduces due to the stiffener placed on the OUTSIDE.
        'therefore the DNEW for insertion into the Kcyl formula is given here here

        Dim DNew As Double
        If UCase(mRingType) = "EXT" Then
            ' External ring: diameter to the combined centroid. Internal rings use the outside
            ' diameter.
            DNew = mS.Depth - 2 * mS.tweb + 2 * xBarR
            mRingIreq = mS.tweb * mRingSpacing * DNew ^ 2 * mFhe / (8 * mE_Young) 'this should have an xBar
            Debug.Print("Dnew = " & Format(DNew, "0.00"))
        Else
            'Dnew=Do for an internal ring
            mRingIreq = mS.tweb * mRingSpacing * mS.Depth ^ 2 * mFhe / (8 * mE_Young)
        End If

        '<-- should be the I required from the same formula.
        AddCalcDetails("Ring I = " & Format(mRingI * mcvL ^ 4, "0.00E+00")) 'xbar about centre of pipe.
        AddCalcDetails("Required ring Ic = " & Format(mRingIreq * mcvL ^ 4, "0.00E+00"))
        ' Ratio above 1 means insufficient ring stiffness.
        mIR20 = mRingIreq / mRingI
        AddCalcDetails("Ratio Ic/I (<=1?)  = " & Format(mIR20, "0.00"))

        If mIR20 > 99.99 Then mIR20 = 99.99

        'ring weight
        '
        Dim wpi As Double, wpu As Double, dpa As Double, wp As Double

        wp = 0.291  'specific weight of steel, lb/in3 (about 8050 kg/m3)
        'we should compare deflection and other effects of the ring in the load analysis.
        '

        If UCase(mRingType) = "EXT" Then
            ' Web ring weight uses the diameter at mid-depth of the web. The flange uses the
            ' diameter at mid-thickness of the flange.
            dpa = mS.Depth + mRingWebD
        Else
            dpa = mS.Depth - mRingWebD
        End If

        '
        wpi = mRingWebD * mRingtw * mPi * dpa * wp

        If UCase(mRingType) = "EXT" Then
            dpa = mS.Depth + 2 * mRingWebD + mRingTf
        Else
            dpa = mS.Depth - 2 * mRingWebD - mRingTf
        End If

        wpu = mRingTf * mRingBf * mPi * dpa * wp
        ' Weight in lb. For example, a 10 x 0.5 external web on D = 40 gives 5*pi*50*0.291 = 228.5
        ' lb.
        mRingWeight = wpi + wpu

        If mUnits = "US" Then
            AddCalcDetails("weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " lb" & vbCrLf)
        Else
            AddCalcDetails("weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " kg" & vbCrLf)
        End If

    End Sub

    ''' <summary>
    ''' Uses fh, Fhe and Fhc from Section_D_2_5, so that must run first. Ratios not set in the
    ''' branch taken keep their earlier values.
    ''' </summary>
    Sub Section_D_3_Hydro()
        'D.3 Combined loads for cylindrical members
        'this is the form recommended by SE Asia code (copied from norwegian code)
        'this is not from NORSOK but from APIC equ.
        'we ignore hoop stresses in NORSOK (stresses due to the pressure acting outside of the 
        'cylindrical members wall)
        'However, the end forces due to hydrostatic pressure  (hoop stress in a wall of same diameter as DNew)
        'are put on, but this may be disallowed by APIC.

        Dim A As Double, B As Double, p As Double, A1 As Double, B1 As Double, neta As Double, Fex As Double, Fey As Double
        Dim fb As Double 'this is the axial stress represented by the water pressure.

        'fb=fax_r, so is compared with A'Fxe'
        ' neta=U/(1-U), U = fh/1.6fhc. If neta>2.3 Use eqns 2 based, else use equation 1 based.
        fb = Sqrt(mfbx ^ 2 + mfby ^ 2)


        Dim X As Double
        AddCalcDetails("D.3 Cylindrical members under combined loads")
        'The additional term for hydrostatic head due to gradual pressure drop along the height of the
        'is not given. It is similar to the way the tension is computed in eqn D.2.5

        'the applied axial head may be greater than the computed axial head
        'so the additional head isolated and computed for incorporated in the appropriate formula only
        If mAddHydroEndForce Then
            ' The closed-end axial stress from pressure is pD/(4t), which is half of fh.
            X = 0.5 * mfh
            AddCalcDetails("The end force (0.5*fh) is applied.")
        Else
            AddCalcDetails("The end force (0.5*fh) is not applied. It is in the design axial load")
            X = 0 '0.5*fh excluded
        End If

        AddCalcDetails("")

        ' Negative Pu takes the tension branch. Zero takes the compression branch.
        If mPu < 0 Then
            AddCalcDetails("D.3.3  Axial tension and hydrostatic pressure")
            AddCalcDetails("fb = " & Format(fb * mcvF, "0.00") & "    fh = " & Format(mfh * mcvF, "0.00"))
            ' With fa negative, -fa is the tension stress. Bending adds to it and the end-cap
            ' compression X subtracts.
            A = (-1 * mfa + fb - X) / (mPhi_t * mFy)
            B = mfh / (mPhi_h * mFhc)
            ' For example, Fhc = Fy gives 1 and Fhc = 0.5Fy gives 3. The exponent on B is 2*neta.
            neta = 5 - 4 * mFhc / mFy  'fy=fhe only for thick walled circular cross sections.


            'the figure that comes from Norsok does not match the equations.
            'this means that X<0,or if X=0 then fb < 0 is impossible
            If A > 0 Then
                ' The three ratios are summed for this check.
                AddCalcDetails("A not -ve, use (D.3.3-1)")
                mA_negative = False
                mIR1 = A ^ 2
                mIR2 = B ^ (2 * neta)
                mIR3 = 0.6 * Abs(A) * B
                AddCalcDetails("neta = " & Format(neta, "0.00") & _
                               "     A = " & Format(A, "0.00") & "    B = " & Format(B, "0.00"))
            Else
                'Group mode failure
                AddCalcDetails("A is -ve, use (D.3.4-1)")
                mA_negative = True
                ' Net axial stress with compression positive. This path requires A <= 0, meaning
                ' compression from X and bending outweighs the tension.
                p = (fb - Abs(mfa) + X) 'applied local buckling stress (compression +ve)
                A1 = (p - 0.5 * Phi_h * mFhe)
                B1 = (Phi_c * mFxe - 0.5 * Phi_h * mFhe)
                mIR1 = A1 / B1
                mIR2 = (mfh / (Phi_h * mFhe)) ^ 2
                mIR3 = 0

                AddCalcDetails("fx  " & Format(p, "0.00"))
            End If
            AddCalcDetails(Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " + " & _
                           Format(mIR3, "0.00") & " = " & Format(mIR1 + mIR2 + mIR3, "0.00"))
        Else
            'D.3.4
            'combined compression and hyd pressure
            AddCalcDetails("D.3.4  Axial compression and hydrostatic pressure")
            AddCalcDetails("Check D3.2.1 equations using fc = fax + 0.5fh in (D.3.2-2), (D.3.2-3)")

            ' Amplified bending uses fa alone. Only the local buckling checks add X.
            eqn_D_3_2_1(Fex, Fey)
            eqn_D_3_2_2(X)
            eqn_D_3_2_3(X)
            AddCalcDetails("Fey  = " & Format(Fey, "0.00") & "     Fez = " & Format(Fex, "0.00"))
            AddCalcDetails("(D.3.2-1)     " & Format(mIR1, "0.00") & " + " & _
                           Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00"))
            AddCalcDetails("(D.3.2-2)     1 - " & Format(mIR4, "0.00") & " + " & _
                           Format(mIR5, "0.00") & " = " & Format(1 - mIR4 + mIR5, "0.00"))
            AddCalcDetails("(D.3.2-3)      fa/" & Chr(248) & "cFxc = " & Format(mIR6, "0.00"))


            'group mode failure
            '1) check 0.5*phi_c*A*Fxe  (but fa is used. Doesn't matter since compression stress +ve)

            p = mfa + fb + X
            ' The group check applies only above half the factored elastic hoop stress. Otherwise
            ' IR7 and IR8 keep their earlier values.
            If p > 0.5 * Phi_h * mFhe Then
                A1 = (p - 0.5 * Phi_h * mFhe)
                B1 = (Phi_c * mFxe - 0.5 * Phi_h * mFhe)
                mIR7 = A1 / B1  'ir7
                mIR8 = (mfh / (Phi_h * mFhe)) ^ 2 'ir8
                AddCalcDetails("(D.3.4-1)  fx = " & Format(p * mcvF, "0.00") & "   fb = " & Format(fb * mcvF, "0.00") & _
                               "  Hydro axial UF = " & Format(p / (mPhi_h * mFhe), "0.00") & " > 0.5")
                AddCalcDetails(Format(mIR7, "0.00") & " + " & Format(mIR8, "0.00") & " = " & Format(mIR7 + mIR8, "0.00") & vbCrLf)
            Else
                AddCalcDetails("(D.3.4-1) not used. Axial utilization = " & Format(p / (mPhi_h * mFhe), "0.00") & " <= 0.5")
                AddCalcDetails("fx = " & Format(p * mcvF, "0.00") & "       0.5" & Chr(248) & "Fhe = " & Format(0.5 * (mPhi_h * mFhe) * mcvF, "0.00"))
            End If
        End If

        ' This path clamps at 99, while the other checks clamp at 99.99.
        If mIR1 > 99 Then mIR1 = 99
        If mIR2 > 99 Then mIR2 = 99
        If mIR3 > 99 Then mIR3 = 99
        If mIR4 > 99 Then mIR4 = 99
        If mIR5 > 99 Then mIR5 = 99
        If mIR6 > 99 Then mIR6 = 99
        If mIR7 > 99 Then mIR7 = 99
        If mIR8 > 99 Then mIR8 = 99

    End Sub

    ''' <summary>
    ''' Warnings accumulate across calls on the same instance.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)
        'adds a warning message
        Dim msn As New cMessage
        msn.Message = wng
        mcWarnings.Add(msn)
    End Sub

    Private Sub AddError(ByRef e As String)
        'adds an error message
        Dim msn As New cMessage
        msn.Message = e
        mcErrors.Add(msn)
    End Sub


End Class
