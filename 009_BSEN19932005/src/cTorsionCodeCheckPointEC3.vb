' Checks one cross-section point of a member against combined major-axis bending, twist-induced
' minor-axis and warping moments, lateral-torsional buckling and web shear, and turns each check
' into interaction ratios. The caller sets Section, Fy, the LTB factors, Myed, Vyed and the twist
' derivatives P0 to P3, then calls CalculateCodeCheck. That method classifies the section, derives
' the twist moments, and runs the shear and torsion check. It then runs the plastic interaction,
' whose resistances the buckling checks reuse, and finally one of two buckling routes chosen by
' shape. Every step appends readable lines to CalculationDetails.
Option Explicit On
Imports BS_EN_1993_2005.cSectionProperties
''' <summary>
''' Results sit in fields that each CalculateCodeCheck overwrites, except mClass4Error and
''' mCalcDetails, which only accumulate on the same instance.
''' </summary>
Public Class cTorsionCodeCheckPointEC3

    'bimoment = local to this point in member

    Private mMwed As Double
    ''' <summary>
    ''' mMzed is the minor-axis moment from rotating Myed through the twist angle; mMwed is the
    ''' lateral flange moment from warping, both set in CalculateCodeCheck.
    ''' </summary>
    Private mMzed As Double
    Private mEyoung As Double = 210000.0# 'MPa for Steel
    ''' <summary>
    ''' Shear modulus from mEyoung with Poisson's ratio 0.3: 210000 / (2 × 1.3) ≈ 80769.23 MPa.
    ''' </summary>
    Private mG As Double = 80769.23076923077#
    Private mFy As Double
    Private mS As cSectionProperties
    Private mClassF As Integer
    Private mClassW As Integer
    ''' <summary>
    ''' Set to True by GetClassification when either the flange or the web is class 4; nothing in
    ''' this class sets it back to False.
    ''' </summary>
    Private mClass4Error As Boolean = False
    ''' <summary>
    ''' Section moduli picked by GetClassification: plastic when both parts are class 1 or 2,
    ''' elastic otherwise; they become MyRd and MzRd.
    ''' </summary>
    Private mWy As Double
    Private mWz As Double
    Private mLb As Double
    Private mC1LTB As Double
    Private mC2LTB As Double
    Private mCmz As Double
    ''' <summary>
    ''' Whatever is set through k_LTB is replaced by 1 inside M_cr_LTB_F4 before it is used there.
    ''' </summary>
    Private mkLTB As Double

    Private mMcr As Double
    Private mkwLTB As Double
    Private mkzwLTB As Double
    Private mkaLTB As Double
    ''' <summary>
    ''' St Venant torque (N·mm) and the matching shear stress in the web (MPa), both proportional to
    ''' the twist rate P1.
    ''' </summary>
    Private mTed_StV As Double
    Private mTt_StV As Double
    Private mTt_Warp As Double
    Private mMyRd As Double
    Private mMzRd As Double
    Private mMwRd As Double
    Private mMbRd As Double
    Private mVRd As Double
    Private mVPlRd As Double

    ''' <summary>
    ''' Both partial factors are 1, so resistances equal characteristic values.
    ''' </summary>
    Private Const mGammaM0 As Integer = 1
    Private Const mGammaM1 As Integer = 1

    Private mEpsilon As Double
    Private mNeta As Double

    ''' <summary>
    ''' Interaction ratios filled during CalculateCodeCheck; a value of 1 means the demand just
    ''' reaches the resistance used in that ratio.
    ''' </summary>
    Public IR_PI_y As Double
    Public IR_PI_w As Double
    Public IR_PI_z As Double
    Public IR_PI As Double
    Public IR_WebShear As Double
    Public IR_LTB_y As Double
    Public IR_LTB_z As Double
    Public IR_LTB_w As Double
    Public IR_LTB As Double

    Private mIR_max As Double

    Public key As Integer
    ''' <summary>
    ''' Myed is in N·mm and Vyed in N, as the log divides them by 1e6 and 1e3; both must be set
    ''' before CalculateCodeCheck.
    ''' </summary>
    Public Myed As Double
    Public Vyed As Double
    ''' <summary>
    ''' Twist angle and its first three derivatives along the member, in radians and radians per mm,
    ''' mm² and mm³ as the log labels them.
    ''' </summary>
    Private mP0 As Double
    Private mP1 As Double
    Private mP2 As Double
    Private mP3 As Double

    Private mThetaRad As Double
    Private mThetaDeg As Double

    '.   convergence limits
    Private mcvP As Double = 0.001
    Private mcvM As Double = 0.000001

    Private mCalcDetails As String = ""

    Private mchrPhi As Object = "Φ"c
    Private mchrGamma As String = "ɣ"
    Private mchrLambda As String = "λ"
    Private mchrOmega As String = "Ω"
    Private mchrBeta As String = "β"
    Private mchrSigma As String = "σ"
    Private mchrRho As String = "ρ"
    Private mchrChi As String = "χ"
    Private mchralpha As String = "α"

    '.   EC3
    Private mchrNeta As String = "η"
    Private mchrpsi As String = "Ψ"

    Private mchrtau As String = "τ"

    ''' <summary>
    ''' Used only in the log heading.
    ''' </summary>
    Public Xdistance As Double

    Public Sub New()

    End Sub

    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property

    Public WriteOnly Property Lb_LTB() As Double
        Set(ByVal value As Double)
            mLb = value
        End Set
    End Property

    Public WriteOnly Property C1_LTB() As Double
        Set(ByVal value As Double)
            mC1LTB = value
        End Set
    End Property

    Public WriteOnly Property C2_LTB() As Double
        Set(ByVal value As Double)
            mC2LTB = value
        End Set
    End Property

    Public WriteOnly Property Cmz() As Double
        Set(ByVal value As Double)
            mCmz = value
        End Set
    End Property

    Public WriteOnly Property k_LTB() As Double
        Set(ByVal value As Double)
            mkLTB = value
        End Set
    End Property

    Public WriteOnly Property Fy() As Double
        Set(ByVal value As Double)
            mFy = value
            ' Epsilon scales the slenderness limits in classification and web buckling; for Fy =
            ' 355, √(235/355) ≈ 0.814. Fy must be set before CalculateCodeCheck.
            mEpsilon = System.Math.Sqrt(235.0# / mFy)
        End Set
    End Property

    ''' <summary>
    ''' Read as the twist angle in radians; it also rotates Myed into mMzed.
    ''' </summary>
    Public Property P0() As Double
        Get
            Return mP0
        End Get
        Set(ByVal value As Double)
            mP0 = value
        End Set
    End Property

    Public Property P1() As Double
        Get
            Return mP1
        End Get
        Set(ByVal value As Double)
            mP1 = value
        End Set
    End Property
    Public Property P2() As Double
        Get
            Return mP2
        End Get
        Set(ByVal value As Double)
            mP2 = value
        End Set
    End Property
    Public Property P3() As Double
        Get
            Return mP3
        End Get
        Set(ByVal value As Double)
            mP3 = value
        End Set
    End Property

    Public ReadOnly Property IsClass4() As Boolean
        Get
            Return mClass4Error
        End Get
    End Property

    Public ReadOnly Property MzEd() As Double
        Get
            Return mMzed
        End Get
    End Property

    Public ReadOnly Property MwEd() As Double
        Get
            Return mMwed
        End Get
    End Property

    Public ReadOnly Property MyRd() As Double
        Get
            Return mMyRd
        End Get
    End Property

    Public ReadOnly Property MzRd() As Double
        Get
            Return mMzRd
        End Get
    End Property

    Public ReadOnly Property MwRd() As Double
        Get
            Return mMwRd
        End Get
    End Property

    Public ReadOnly Property VRd() As Double
        Get
            Return mVRd
        End Get
    End Property

    Public ReadOnly Property VplRd() As Double
        Get
            Return mVPlRd
        End Get
    End Property

    ''' <summary>
    ''' Returns the same value as MtwebstressEd_StVenant.
    ''' </summary>
    Public ReadOnly Property StVenantStress() As Double
        Get
            Return mTt_StV
        End Get
    End Property

    Public ReadOnly Property Mcr() As Double
        Get
            Return mMcr
        End Get
    End Property

    Public ReadOnly Property MbRd() As Double
        Get
            Return mMbRd
        End Get
    End Property

    Public ReadOnly Property kw_LTB() As Double
        Get
            Return mkwLTB
        End Get
    End Property

    Public ReadOnly Property kzw_LTB() As Double
        Get
            Return mkzwLTB

        End Get
    End Property
    Public ReadOnly Property ka_LTB() As Double
        Get
            Return mkaLTB
        End Get
    End Property

    Public ReadOnly Property MtEd_StVenant() As Double
        Get
            Return mTed_StV
        End Get
    End Property
    Public ReadOnly Property MtwebstressEd_StVenant() As Double
        Get
            Return mTt_StV
        End Get
    End Property
    Public ReadOnly Property ThetaRad() As Double
        Get
            Return mThetaRad
        End Get
    End Property

    Public ReadOnly Property ThetaDeg() As Double
        Get
            Return mThetaDeg
        End Get
    End Property

    ''' <summary>
    ''' Recomputed from the public ratio fields, so it reflects any change made to them after the
    ''' check.
    ''' </summary>
    Public ReadOnly Property IRmax() As Double
        Get
            Return System.Math.Max(System.Math.Max(IR_LTB, IR_PI), IR_WebShear)
        End Get
    End Property

    Public ReadOnly Property CalculationDetails As String
        Get
            Return mCalcDetails
        End Get
    End Property
    ''' <summary>
    ''' Classification comes first because it picks mWy and mWz. Shear runs before the plastic
    ''' interaction, and the plastic interaction before buckling, because both buckling routes read
    ''' mMyRd, mMzRd and mMwRd.
    ''' </summary>
    Public Sub CalculateCodeCheck()

        GetClassification()

        mThetaRad = mP0
        mThetaDeg = mThetaRad * 180 / System.Math.PI
        ' Small-angle rotation: a twist of 0.05 rad under Myed = 200e6 N·mm gives mMzed = 10e6
        ' N·mm.
        mMzed = mThetaRad * Myed
        Select Case mS.Shape
            Case "I"
                ' One flange carries half of Iminor, and its lateral curvature is φ'' times the
                ' lever (Depth − Tflange)/2 from the shear centre.
                mMwed = -mEyoung * 0.5 * mS.Iminor * (mS.Depth - mS.Tflange) / 2.0# * mP2
            Case "["
                ' E·Iw·φ'' is the bimoment; dividing it by the flange-centre spacing gives the
                ' flange moment.
                mMwed = -mEyoung * mS.Iwarping * mP2 / (mS.Depth - mS.Tflange)
        End Select

        AddCalcDetails("Loading at x = " & Xdistance)
        AddCalcDetails("Vy.Ed = " & (Vyed / 1000.0#).ToString("0.00"))
        AddCalcDetails("My.Ed = " & (Myed / 1000000.0#).ToString("0.00"))
        AddCalcDetails("Mw.Ed = " & (MwEd / 1000000.0#).ToString("0.00"))
        AddCalcDetails("Mz.Ed = " & (MzEd / 1000000.0#).ToString("0.00"))
        AddCalcDetails("")
        AddCalcDetails("Derivatives")
        AddCalcDetails(mchrPhi & "    = " & mP0.ToString("0.000+E000") & "  radians  = " & (mP0 * 180.0# / System.Math.PI).ToString("0.0 deg"))
        AddCalcDetails(mchrPhi & "'   = " & mP1.ToString("0.000+E000") & "  radians/mm" & " = " & (mP1 * 1000.0#).ToString("0.000+E000") & "  rad./m")
        AddCalcDetails(mchrPhi & "''  = " & mP2.ToString("0.000+E000") & "  radians/mm^2" & " = " & (mP2 * 1000000.0#).ToString("0.000+E000") & "  rad./m^2")
        AddCalcDetails(mchrPhi & "''' = " & mP3.ToString("0.000+E000") & "  radians/mm^3" & " = " & (mP3 * 1000000000.0#).ToString("0.000+E000") & "  rad./m^3")
        AddCalcDetails("")

        C_6_2_6_Shear()

        ' This step must run before the buckling routes, which divide by its resistances.
        P385_3_1_2_PlasticInteraction()
        If mS.Shape = "[" Then
            LTB_channel_P362()
        Else
            LTB_1993_6_Appx_A()
        End If
        mIR_max = System.Math.Max(IR_PI, IR_LTB)
        mIR_max = System.Math.Max(mIR_max, IR_WebShear)

    End Sub

    ''' <summary>
    ''' Web and flange slenderness ratios are compared with limits scaled by epsilon. The worse part
    ''' decides the moduli, and a class 4 part raises the IsClass4 flag.
    ''' </summary>
    Private Sub GetClassification()

        Dim c As Double
        Dim epsilon_F As Double
        Dim epsilon_W As Double

        ' Clear web depth between the root radii.
        c = mS.Depth - 2.0# * mS.Tflange - 2.0# * mS.radius
        epsilon_W = c / mS.tweb
        ' For Fy = 355 the class 1 web limit is 72 × 0.814 ≈ 58.6, so a c/tw of 60 falls into
        ' class 2 (limit ≈ 67.5).
        If epsilon_W <= 72.0# * mEpsilon Then
            mClassW = 1
        ElseIf epsilon_W <= 83.0# * mEpsilon Then
            mClassW = 2
        ElseIf epsilon_W <= 124.0# * mEpsilon Then
            mClassW = 3
        Else
            mClassW = 4
        End If

        If mS.Shape = "I" Then
            c = mS.Bflange / 2.0# - mS.tweb / 2.0# - mS.radius
        Else
            c = mS.Bflange - mS.tweb - mS.radius
        End If

        epsilon_F = c / mS.Tflange
        If epsilon_F <= 9.0# * mEpsilon Then
            mClassF = 1
        ElseIf epsilon_F <= 10.0# * mEpsilon Then
            mClassF = 2
        ElseIf epsilon_F <= 14.0# * mEpsilon Then
            mClassF = 3
        Else
            mClassF = 4
        End If

        ' Plastic or elastic moduli are chosen from the worse of the flange and web classes.
        If mClassF <= 2 And mClassW <= 2 Then
            mWy = mS.Wply
        Else
            mWy = mS.Wely
        End If
        If mClassF <= 2 And mClassW <= 2 Then
            mWz = mS.Wplz
        Else
            mWz = mS.Welz
        End If

        If mClassF = 4 Or mClassW = 4 Then
            mClass4Error = True
        End If

        AddCalcDetails("Flange classification = " & mClassF)
        AddCalcDetails("Web classification    = " & mClassW)
        AddCalcDetails("Fy                    = " & mFy.ToString("0.00"))
        AddCalcDetails("")
    End Sub

    ''' <summary>
    ''' Resistances come from the chosen moduli times Fy. The interaction adds the squared
    ''' major-axis ratio to linear warping and minor-axis ratios. For example, 0.6² + 0.2 + 0.1 =
    ''' 0.66.
    ''' </summary>
    Private Sub P385_3_1_2_PlasticInteraction()

        '. SCI-P385-3.1.1.2
        mMyRd = mWy * mFy
        mMzRd = mWz * mFy
        Select Case mS.Shape
            Case "I"
                mMwRd = mMzRd / 2.0#
            Case "["
                ' b²·t/4 is the plastic modulus of one flange plate bending about its own strong
                ' axis.
                mMwRd = mS.Bflange ^ 2.0# * mS.Tflange / 4.0# * mFy
        End Select

        '. SCI-P385-4.4.3
        IR_PI_y = (Myed / mMyRd) ^ 2.0#
        IR_PI_w = System.Math.Abs(mMwed) / mMwRd
        IR_PI_z = System.Math.Abs(mMzed) / mMzRd
        IR_PI = IR_PI_y + IR_PI_w + IR_PI_z

        AddCalcDetails("P385 plastic interaction (3.1.2)")
        AddCalcDetails("My.Rd  = " & (mMyRd / 1000000.0#).ToString("0.00"))
        AddCalcDetails("Mw.Rd  = " & (mMwRd / 1000000.0#).ToString("0.00"))
        AddCalcDetails("Mz.Rd  = " & (mMzRd / 1000000.0#).ToString("0.00"))
        AddCalcDetails("IR_y   = (My.Ed / My.Rd) ^ 2 = " & IR_PI_y.ToString("0.00"))
        AddCalcDetails("IR_w   = mMw.Ed / mMw.Rd = " & IR_PI_w.ToString("0.00"))
        AddCalcDetails("IR_z   = mMz.Ed / mMz.Rd = " & IR_PI_z.ToString("0.00"))
        AddCalcDetails("Sum IR = " & IR_PI.ToString("0.00"))
        AddCalcDetails("")
    End Sub

    ''' <summary>
    ''' Channel buckling builds λ̄.LT from the factors U, V and D and the Lb/ry slenderness. It uses
    ''' the rolled-section form of the buckling curve with β = 0.75 and λ̄.LT,0 = 0.4, then
    ''' back-calculates Mcr from λ̄.LT so that Apply_1993_6_AppxA can form ka.
    ''' </summary>
    Private Sub LTB_channel_P362()
        Dim ry As Double
        Dim lambdaBay As Double
        Dim Lam01 As Double
        Dim X_LT As Double
        Dim p As Double
        Dim fai_LT As Double
        Dim vri As Double
        Dim chr_x As String
        Dim beta_w As Double
        Dim Frel As Double
        Dim kc As Double
        Dim Lim1 As Double

        'REF:SCI Document P362
        ry = System.Math.Sqrt(mS.Iminor / mS.Area)

        Dim LbDByt As Double = mLb / ry

        '-- 4.3.6.3 Slenderness ratio for lateral torsional buckling (3)Eq 4.20

        Dim PI As Double

        PI = System.Math.PI

        ' λ1 = π√(E/fy); for Fy = 355 this is about 76.4, so Lb/ry = 100 gives lambdaBay ≈ 1.31.
        Lam01 = PI * System.Math.Sqrt(mEyoung / mFy)
        lambdaBay = LbDByt / Lam01


        Frel = 1.0#

        'Calculate psi factor
        Dim U_buckle As Double = fncU_buckle()
        ' V factor: it falls below 1 as (Lb/ry)·tf/h grows, reducing the effective slenderness.
        Dim psi_var As Double = 1 / (1 + 0.05 * ((LbDByt * mS.Tflange / mS.Depth) ^ 2.0#)) ^ 0.25

        'Modify kc for non-uniform moment diagram
        If mC2LTB <= 0 Then
            kc = 1
            chr_x = " (stabilising load)"
        Else
            kc = 1.2

            chr_x = " (de-stabilising load)"
        End If
        ' λ̄.LT = U·V·D·(Lb/ry)/λ1/√C1, with Frel fixed at 1.
        Lim1 = 1 / System.Math.Sqrt(mC1LTB) * U_buckle * psi_var * kc * lambdaBay * System.Math.Sqrt(Frel)

        p = 0.75
        vri = 0.4

        'Hot rolled section with h/b > 2, rolled or welded
        beta_w = 0.76
        beta_w = 0.5 * (1 + beta_w * (Lim1 - vri) + p * Lim1 ^ 2.0#)

        ' Reduction factor using the β-scaled form, so √(Φ² − β·λ̄²) appears in place of √(Φ² −
        ' λ̄²).
        X_LT = 1 / (beta_w + System.Math.Sqrt(beta_w ^ 2.0# - (p * Lim1 ^ 2.0#)))
        '-- 6.3.2.2(4) X_LT <= 1
        X_LT = System.Math.Min(X_LT, 1.0#)

        ' A second cap: for λ̄ = 1.2, χ may not exceed 1/1.44 ≈ 0.69.
        X_LT = System.Math.Min(X_LT, 1 / Lim1 ^ 2.0#)

        mMbRd = X_LT * mMyRd

        ' The elastic critical moment implied by λ̄.LT, taken from Wply whatever the class; it is
        ' needed for ka in the Annex A interaction.
        mMcr = mS.Wply * mFy / Lim1 ^ 2.0#

        AddCalcDetails("LTB SCI-P362, 8.2 Method 3 to get " & mchrLambda & "bar.LT then use 1993-1-1 6.3.2.3")
        AddCalcDetails("C1   = " & mC1LTB.ToString("0.00"))
        AddCalcDetails("U    = " & U_buckle.ToString("0.00") & "         " & "V = " & psi_var.ToString("0.00") & _
            "    " & "D = " & kc & chr_x)
        AddCalcDetails(mchrBeta & ".w = " & Frel.ToString("0.00"))
        AddCalcDetails(mchrLambda & ".bar.LT = " & Lim1.ToString("0.00"))
        AddCalcDetails("1993-1-1 6.3.2.3")
        AddCalcDetails(mchrBeta & "        = " & p.ToString("0.00"))
        AddCalcDetails(mchrLambda & ".LT,0 = " & vri.ToString("0.00"))
        AddCalcDetails(mchrPhi & ".LT = " & beta_w.ToString("0.00"))

        AddCalcDetails("X.LT = " & X_LT.ToString("0.00"))
        AddCalcDetails("Mb.Rd = " & (mMbRd / 1000000.0#).ToString("0.00"))
        AddCalcDetails("M.cr = " & (mMcr / 1000000.0#).ToString("0.00"))

        Apply_1993_6_AppxA()

    End Sub

    ''' <summary>
    ''' U = √(Wpl·√(1 − Iz/Iy)/A) × (Iz/Iw)^0.25; this needs Iwarping &gt; 0 and Iminor ≤ Imajor to
    ''' stay real and finite.
    ''' </summary>
    Private Function fncU_buckle() As Double

        Dim n_c As Double

        n_c = System.Math.Sqrt(1 - (mS.Iminor / mS.Imajor))
        fncU_buckle = System.Math.Pow((mS.Wply * n_c) / mS.Area, 0.5) * System.Math.Pow((mS.Iminor / mS.Iwarping), 0.25)

    End Function
    ''' <summary>
    ''' I-section route: the curve is chosen from h/b, Mcr comes from the three-factor formula, and
    ''' the β-scaled reduction factor sets Mb.Rd before the Annex A interaction.
    ''' </summary>
    Private Sub LTB_1993_6_Appx_A()
        Dim alpha_LT As Double
        Dim chi_LT As Double
        Dim lambda_LT As Double
        Dim X_LT As Double

        Dim lambda_bar_LT As Double
        Dim phi_LT As Double
        Dim X_LT_mod As Double
        Dim lambda_LT_0 As Double
        Dim slenderness As Double
        Dim ratio_beamsyn As String

        If mC2LTB <= 0.0# Then
            ratio_beamsyn = "(stabilising)"
        Else
            ratio_beamsyn = "(de-stabilising)"
        End If

        ' h/b up to 2 gives α = 0.34 and up to 3.1 gives 0.49; beyond that, and for every channel,
        ' it is 0.76.
        slenderness = mS.Depth / mS.Bflange
        Select Case mS.Shape
            Case "I"
                If slenderness <= 2.0# Then
                    alpha_LT = 0.34
                ElseIf slenderness <= 3.1 Then
                    alpha_LT = 0.49
                Else
                    alpha_LT = 0.76
                End If
            Case "["
                alpha_LT = 0.76
        End Select

        ' Fabricated sections use λ̄.LT,0 = 0.2 and β = 1 (the plain curve); rolled ones use 0.4
        ' and 0.75.
        If mS.Fabricated Then
            lambda_LT_0 = 0.2
            chi_LT = 1.0#
        Else
            lambda_LT_0 = 0.4
            chi_LT = 0.75
        End If

        ' Also stored in mMcr, which feeds ka later.
        mMcr = M_cr_LTB_F4()

        lambda_bar_LT = System.Math.Sqrt(mS.Wply * mFy / mMcr)
        phi_LT = 0.5 * (1.0# + alpha_LT * (lambda_bar_LT - 0.2) + lambda_bar_LT ^ 2.0#)
        X_LT = 1.0# / (phi_LT + System.Math.Sqrt(phi_LT ^ 2.0# - lambda_bar_LT ^ 2.0#))
        X_LT = System.Math.Min(X_LT, 1.0#)

        lambda_bar_LT = System.Math.Sqrt(mS.Wply * mFy / mMcr)
        ' This second pass uses the general form with λ̄.LT,0 = lambda_LT_0 and β = chi_LT, and
        ' only its result feeds Mb.Rd.
        phi_LT = 0.5 * (1.0# + alpha_LT * (lambda_bar_LT - lambda_LT_0) + chi_LT * lambda_bar_LT ^ 2.0#)
        ' Example: λ̄ = 0.8, α = 0.49, rolled gives Φ = 0.5(1 + 0.49·0.4 + 0.75·0.64) = 0.838 and
        ' χ = 1/(0.838 + √(0.702 − 0.48)) ≈ 0.764.
        X_LT_mod = 1.0# / (phi_LT + System.Math.Sqrt(phi_LT ^ 2.0# - chi_LT * lambda_bar_LT ^ 2.0#))
        X_LT_mod = System.Math.Min(X_LT_mod, 1.0#)
        ' The 1/λ̄² cap only bites at larger slenderness; at λ̄ = 0.8 it is 1.56 and has no
        ' effect.
        X_LT_mod = System.Math.Min(X_LT_mod, 1.0# / lambda_bar_LT ^ 2.0#)

        ' Despite its name, lambda_LT holds the reduction factor, so Mb.Rd = χ·My.Rd.
        lambda_LT = X_LT_mod
        mMbRd = lambda_LT * mMyRd

        AddCalcDetails("LTB 1993-1-1 6.3.2.3")
        AddCalcDetails("C1   = " & mC1LTB.ToString("0.00") & "   C2 = " & mC2LTB.ToString("0.00") & ratio_beamsyn & "   Cmz = " & mCmz.ToString("0.00"))
        AddCalcDetails("M.cr = " & (mMcr / 1000000.0#).ToString("0.00"))
        AddCalcDetails(mchralpha & ".LT = " & alpha_LT.ToString("0.00"))
        AddCalcDetails(mchrLambda & ".bar.LT = " & lambda_bar_LT.ToString("0.00"))
        AddCalcDetails(mchrPhi & ".LT = " & phi_LT.ToString("0.00"))
        AddCalcDetails("X.LT = " & X_LT_mod.ToString("0.00"))
        AddCalcDetails("My.Rd = " & (mMyRd / 1000000.0#).ToString("0.00"))
        AddCalcDetails("Mb.Rd = " & (mMbRd / 1000000.0#).ToString("0.00"))
        AddCalcDetails("Mw.Rd = " & (mMwRd / 1000000.0#).ToString("0.00"))

        Apply_1993_6_AppxA()

    End Sub

    ''' <summary>
    ''' Both buckling routes end here. Minor-axis and warping ratios are added to My.Ed/Mb.Rd, and
    ''' the warping ratio is scaled by kw, kzw and the amplifier ka.
    ''' </summary>
    Private Sub Apply_1993_6_AppxA()

        'Calculate IR for LTB
        IR_LTB_y = Myed / mMbRd
        IR_LTB_z = mCmz * System.Math.Abs(mMzed) / mMzRd
        ' Example: |Mw.Ed|/Mw.Rd = 0.2 gives kw = 0.66; |Mz.Ed|/Mz.Rd = 0.1 gives kzw = 0.9.
        mkwLTB = 0.7 - 0.2 * System.Math.Abs(mMwed) / mMwRd
        mkzwLTB = 1.0# - System.Math.Abs(mMzed) / mMzRd
        ' Amplifies the warping term as Myed approaches Mcr: Myed/Mcr = 0.5 gives ka = 2, and with
        ' the values above IR_LTB_w = 0.66 × 0.9 × 2 × 0.2 ≈ 0.24. It is finite and positive only
        ' while Myed < Mcr.
        mkaLTB = 1.0# / (1.0# - (Myed / mMcr))
        IR_LTB_w = mkwLTB * mkzwLTB * mkaLTB * System.Math.Abs(mMwed) / mMwRd
        IR_LTB = IR_LTB_y + IR_LTB_z + IR_LTB_w

        AddCalcDetails("1993-6 Appx A")
        AddCalcDetails("Cmz   = " & mCmz.ToString("0.00"))
        AddCalcDetails("kw    = " & mkwLTB.ToString("0.00"))
        AddCalcDetails("kzw   = " & mkzwLTB.ToString("0.00"))
        AddCalcDetails("ka    = " & mkaLTB.ToString("0.00"))
        AddCalcDetails("")
        AddCalcDetails("(A.1)")
        AddCalcDetails("           My.Ed/Mb.Rk  = " & IR_LTB_y.ToString("0.00"))
        AddCalcDetails("      Cmz* Mz.Ed/Mz.Rk  = " & IR_LTB_z.ToString("0.00"))
        AddCalcDetails("kw*kzw*ka* Mw.Ed/Mw.Rd  = " & IR_LTB_w.ToString("0.00"))
        AddCalcDetails("          Sum IR (A.1)  = " & IR_LTB.ToString("0.00"))

    End Sub

    ''' <summary>
    ''' Three-factor critical moment with the load level zg at half the depth: C1·π²EIz/(kL)² ×
    ''' [√((k/kw)²Iw/Iz + (kL)²GIt/(π²EIz) + (C2·zg)²) − C2·zg]. A positive C2 lowers Mcr and a
    ''' negative one raises it.
    ''' </summary>
    Private Function M_cr_LTB_F4() As Double

        Dim a As Double
        Dim mM_cr_siz As Double
        Dim b As Double
        Dim c As Double
        Dim d As Double
        Dim e As Double
        ' k and kw are both fixed at 1 here, so the end-fixity factors drop out.
        mkLTB = 1.0#
        a = 1.0#

        Dim Z_g As Double
        Z_g = mS.Depth / 2.0#

        ' With no buckling length, Mcr is set to 100 × My.Rd. For a class 1 or 2 section that
        ' gives λ̄.LT = 0.1, and χ is then capped at 1.
        If mLb = 0 Then
            mM_cr_siz = 100.0# * mMyRd
            Return mM_cr_siz
        End If

        b = mC1LTB * System.Math.PI ^ 2.0# * mEyoung * mS.Iminor / (mkLTB * mLb) ^ 2.0# _
                    * System.Math.Sqrt(mS.Iwarping / mS.Iminor + (mLb ^ 2.0# * mG * mS.Jtorsion / (System.Math.PI ^ 2.0# * mEyoung * mS.Iminor)))

        c = mC1LTB * System.Math.PI ^ 2.0# * mEyoung * mS.Iminor / (mkLTB * mLb) ^ 2.0#
        d = (mkLTB / a) ^ 2.0# * mS.Iwarping / mS.Iminor
        e = (mkLTB * mLb) ^ 2.0# * mG * mS.Jtorsion / (System.Math.PI ^ 2.0# * mEyoung * mS.Iminor) + (mC2LTB * Z_g) ^ 2.0#
        mM_cr_siz = c * ((d + e) ^ 0.5 - mC2LTB * Z_g)

        M_cr_LTB_F4 = mM_cr_siz

    End Function

    ''' <summary>
    ''' Finds the plastic shear resistance, reduces it for St Venant and, on channels, warping shear
    ''' stress, then for slender webs also limits it by the shear buckling resistance. The smallest
    ''' governs IR_WebShear. It also sets mNeta, which ShearAreaAv reads.
    ''' </summary>
    Private Sub C_6_2_6_Shear()

        ' -- Shear should be calculated in a global context (not LTB calculation)

        AddCalcDetails("6.2.6 - Shear")

        Dim Av As Double
        Dim c As Double
        Dim a As Double
        Dim h_w As Double
        Dim K_tau As Double
        Dim t_w_y As Double
        Dim X_w As Double
        Dim lambda_w_bar As Double
        Dim h_tw As Double

        'Shear to 1.25 fy/ sqrt(3)

        'Same as for bending (5.8.8.1 Eq 5.47)
        If mFy <= 460 Then
            ' η = 1.2 up to Fy 460 and 1.0 above; it enlarges the web shear area and raises the
            ' buckling plateau.
            mNeta = 1.2
        Else
            mNeta = 1.0#
        End If

        '   -- Shear per EC3-1-1
        '   -- Unstiffened web

        Av = ShearAreaAv()
        ' Vpl.Rd = Av·fy/√3, since γM0 is 1.
        mVPlRd = Av * (mFy / (System.Math.Sqrt(3.0#) / mGammaM0))

        AddCalcDetails("Av = " & Av.ToString("0.00"))
        AddCalcDetails("Vpl.Rd = " & (mVPlRd / 1000.0#).ToString("0.00"))

        AddCalcDetails("6.2.7 Torsion")
        ' Torque G·J·φ' and the web's St Venant shear stress G·tw·φ'.
        mTed_StV = mG * (mS.Jtorsion) * mP1
        mTt_StV = mG * mS.tweb * mP1
        Select Case mS.Shape
            Case "I"
                a = System.Math.Sqrt(1.0# - System.Math.Abs(mTt_StV) / (1.25 * mFy / System.Math.Sqrt(3.0#)))
            Case "["
                ' Warping shear stress from E·Sw·φ''' over the web thickness, deducted linearly
                ' from the channel reduction factor.
                mTt_Warp = -mEyoung * (mS.AISCtorsion_Sw2) * mP3 / mS.tweb
                a = System.Math.Sqrt(1.0# - System.Math.Abs(mTt_StV) / (1.25 * mFy / System.Math.Sqrt(3.0#))) - System.Math.Abs(mTt_Warp) / (mFy / System.Math.Sqrt(3.0#))
        End Select

        ' The stresses enter as magnitudes, so a is at most 1 and this cap keeps VRd no greater
        ' than Vpl.Rd.
        If a < 1 Then
            mVRd = a * mVPlRd
        Else
            mVRd = mVPlRd
        End If

        AddCalcDetails("Tt.Ed (kNm) = " & (mTed_StV / 1000000.0#).ToString("0.00") & "       " & mchrtau & _
                       "t.Ed (MPa)= " & mTt_StV.ToString("0.00"))
        If (mS.Shape = "[") Then
            AddCalcDetails("Tw.Ed (kNm) = " & (mMwed / 1000000.0#).ToString("0.00") & "     " & mchrtau & _
                          "w.Ed (MPa)= " & mTt_Warp.ToString("0.00"))

        End If
        AddCalcDetails("T.Ed (MPa) = " & (mTt_StV + mTt_Warp).ToString("0.00"))
        AddCalcDetails("Shear cap. reduction factor = " & a.ToString("0.00"))
        AddCalcDetails("Vpl.T.Rd = " & (mVRd / 1000.0#).ToString("0.00") & vbNewLine)

        '   Buckling check for shear with maximum torsion + vertical loading.
        If mS.Shape <> "O" Then
            ' Web depth between the flanges and its slenderness, compared with 72ε/η; for Fy = 275
            ' the limit is 72 × 0.924/1.2 ≈ 55.5.
            c = mS.Depth - 2.0# * mS.Tflange
            h_w = c / mS.tweb

            AddCalcDetails("Check web buckling to BS EN 1993-1-5")
            AddCalcDetails("Vb.Rd = Vbw.Rd (assume flanges are fully utilized)")

            ' -- EC3-1-5 5.3(2) Table 5.1 epsilon factor - pg 24
            'Epsilon is measured in terms of root 235 / fyd

            h_tw = 72.0# * mEpsilon / mNeta

            'Check if limit is exceeded
            If h_w > h_tw Then

                'EC3-1-5 Eq 5.25
                t_w_y = mNeta * mFy * c * mS.tweb / System.Math.Sqrt(3.0#) / 1.0#

                '.   Shear strength of unstiffened web hw/t > 72ε η
                '.   EC3-1-5 Annex A (ktsl = 0)
                Dim tau_E_F3_1 As Double
                ' The stiffener spacing is passed as the panel length; 0 or less means an
                ' unstiffened web.
                K_tau = KtShear(mS.WebStiffenerCentres, c)

                ' 190000 MPa is π²E/(12(1 − 0.3²)) for E = 210000, so this is the plate Euler
                ' stress σE.
                tau_E_F3_1 = 190000.0# * (mS.tweb / c) ^ 2

                '5.3(3) Eq 5.4
                lambda_w_bar = 0.76 * System.Math.Sqrt(mFy / (K_tau * tau_E_F3_1))

                'EC3-1-5 5.3(3) Eq 5.3 or unstiffened shear plate

                If mS.WebStiffenerCentres > 0 Then
                    ' Both branches above the plateau give 0.83/λ̄w, so stiffened and unstiffened
                    ' webs differ only where the plateau limit applies.
                    If lambda_w_bar < 0.83 / mNeta Then
                        X_w = mNeta
                    ElseIf lambda_w_bar < 1.08 Then
                        X_w = 0.83 / lambda_w_bar
                    Else
                        X_w = 0.83 / lambda_w_bar
                    End If
                Else
                    If lambda_w_bar < 0.83 / mNeta Then
                        X_w = mNeta
                    Else
                        X_w = 0.83 / lambda_w_bar
                    End If
                End If

                AddCalcDetails("EN 1993-1-5, Annex A, (ktsl=0)   kt = " & Format(K_tau, "0.00") & "     " & mchrSigma & "E = " & _
                                Format(tau_E_F3_1, "0.00"))
                AddCalcDetails("EN 1993-1-5 5.3(3) (5.3).   " & mchrLambda & "bar_w = " & Format(lambda_w_bar, "0.00") & "     Xw = " & Format(X_w, "0.00"))


                ' The lesser of this and the torsion-reduced mVRd from above governs.
                a = System.Math.Min(X_w, mNeta) * mFy * c * mS.tweb / System.Math.Sqrt(3.0#) / 1.0#
                'EC3-1-5 5.1(2)
                mVRd = System.Math.Min(mVRd, a)

            Else
                AddCalcDetails("web hw/t = " & Format(h_w, "0.0") & "< hw/t lim = " & Format(h_tw, "0.00") & "  Check not required.")
            End If

        End If

        ' The final mVRd is the smaller of the torsion-reduced value and, for slender webs, the
        ' buckling resistance.
        IR_WebShear = Vyed / mVRd
        AddCalcDetails(" V.Ed/Vc.Rd = " & Format(IR_WebShear, "0.00"))

        AddCalcDetails("")

    End Sub

    ''' <summary>
    ''' Shear buckling coefficient for a panel of length A and depth hw. With A = 2·hw it is 5.34 +
    ''' 4 × 0.25 = 6.34, and with no stiffeners it is 5.34. Neither argument is modified despite
    ''' being ByRef.
    ''' </summary>
    Private Function KtShear(ByRef A As Double, ByRef hw As Double) As Double

        If A > 0 Then
            If A / hw >= 1 Then
                KtShear = 5.34 + 4.0# * (hw / A) ^ 2.0#
            Else
                KtShear = 4.0# + 5.34 * (hw / A) ^ 2.0#
            End If
        Else
            KtShear = 5.34
        End If

    End Function

    Private Function ShearAreaAv() As Double

        Dim A_f As Double
        Dim dw As Double
        Dim hw As Double

        dw = mS.Depth
        hw = mS.Depth - 2.0# * mS.Tflange

        Select Case mS.Shape
            Case "I"
                ' EC3-1-1 Clause 6.2.6(3)
                If Not mS.Fabricated Then
                    ' Rolled I: A − 2·b·tf + (tw + 2r)·tf, but never less than η·hw·tw.
                    A_f = (mS.Area - 2.0# * mS.Bflange * mS.Tflange + (mS.tweb + 2.0# * mS.radius) * mS.Tflange)

                    ' Use alternative formula for Avz if section is not of uniform thickness.
                    ShearAreaAv = System.Math.Max(A_f, mNeta * hw * mS.tweb)
                Else
                    ShearAreaAv = mNeta * hw * mS.tweb
                End If

            Case "["
                If Not mS.Fabricated Then
                    ' Rolled channel uses a single root radius, as there is only one web-to-flange
                    ' fillet on each side of the web.
                    ShearAreaAv = (mS.Area - 2.0# * mS.Bflange * mS.Tflange + (mS.tweb + 1.0# * mS.radius) * mS.Tflange)
                Else
                    ShearAreaAv = hw * mS.tweb
                End If

            Case Else
                MsgBox("Fall through in calculating shear area")
        End Select

    End Function

    ''' <summary>
    ''' Every log line ends with a newline, and an empty string makes a blank separator line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub

End Class
