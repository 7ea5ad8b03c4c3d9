''' <summary>
''' Computes water-particle velocity, acceleration and pressure at one point under a regular wave,
''' using either linear Airy theory or a fifth-order Stokes expansion. Callers set period, height,
''' depth, point position and optionally gravity, density and theory through write-only properties,
''' call CalculateWaveData, then read results through read-only properties. When no theory code is
''' set, CalculateWaveData first runs GetWaveTheory, which checks the input against breaking limits,
''' records error or warning text, and classifies the wave from H/gT² and d/gT². The Airy path
''' solves the dispersion relation by averaged fixed-point iteration. The Stokes path solves for its
''' expansion parameter and kd by nested iteration, then sums five harmonics whose coefficients come
''' from sinh and cosh of kd. The vertical position is measured up from the seabed, and velocities,
''' accelerations and pressure are written only when the point lies below the computed surface.
''' </summary>
Friend Class cWaterWaveCalculations
    ''' <summary>
    ''' Error and warning flags with their messages, set by GetWaveTheory and CalcLambda_kd and read
    ''' by callers after a calculation.
    ''' </summary>
    Private mHaveInputDataError As Boolean
    Private mInputDataError As String
    Private mHaveInputDataWarning As Boolean
    Private mInputDataWarning As String

    Private mWavePeriod As Double
    Private mWaveHeight As Double
    Private mStillWaterDepth As Double
    ''' <summary>
    ''' Horizontal position sets the phase, with zero at the crest where the Airy surface is +H/2;
    ''' vertical position is height above the seabed.
    ''' </summary>
    Private mUpos As Double
    Private mVpos As Double

    ''' <summary>
    ''' Outputs written by Airy or Stokes5th; mWaveTheory also holds "Invalid" after rejected input.
    ''' </summary>
    Private mWaveTheory As String
    Private mWaveLength As Double
    Private mUvel As Double
    Private mVvel As Double
    Private mUaccn As Double
    Private mVaccn As Double
    Private mPressure As Double
    Private mSurfaceSlope As Double
    Private mCelerity As Double
    Private mPointIsAboveSurface As Boolean
    ''' <summary>
    ''' Expansion parameter returned by CalcLambda_kd; only Stokes5th writes it.
    ''' </summary>
    Private mStokesLambda As Double
    Private mDensitySeaWater As Double

    ''' <summary>
    ''' Theory code, 1 for Airy and 2 for Stokes; it stays zero until set, which makes
    ''' CalculateWaveData classify the wave first.
    ''' </summary>
    Private mWaveTheoryToUse As Short
    Private Const conAIRY As Short = 1
    Private Const conSTOKES As Short = 2

    Private mGravity As Double = 9.81
    ''' <summary>
    ''' Every wavelength, wavenumber and pressure formula here uses this constant instead of
    ''' Math.PI, so results follow its five decimals.
    ''' </summary>
    Private Const mPi As Double = 3.14159

    ''' <summary>
    ''' Default density is 1025 and the point starts at the crest phase on the seabed; gravity takes
    ''' 9.81 from its initializer.
    ''' </summary>
    Sub New()
        mDensitySeaWater = 1025
        mUpos = 0 : mVpos = 0
    End Sub

    Public WriteOnly Property Gravity As Double
        Set(value As Double)
            mGravity = value
        End Set
    End Property

    Public WriteOnly Property DensitySeaWater() As Double
        Set(value As Double)
            mDensitySeaWater = value
        End Set
    End Property
    Public WriteOnly Property WavePeriod() As Double
        Set(value As Double)
            mWavePeriod = value
        End Set
    End Property

    Public WriteOnly Property WaveHeight() As Double
        Set(value As Double)
            mWaveHeight = value
        End Set
    End Property

    Public WriteOnly Property StillWaterDepth() As Double
        Set(value As Double)
            mStillWaterDepth = value
        End Set
    End Property

    Public WriteOnly Property Uposition As Double
        Set(value As Double)
            mUpos = value
        End Set
    End Property

    Public WriteOnly Property Vposition As Double
        Set(value As Double)
            mVpos = value
        End Set
    End Property

    ''' <summary>
    ''' Setting a code here skips the validation in GetWaveTheory; values other than 1 or 2 leave
    ''' the theory name unchanged, and CalculateWaveData then classifies the wave itself.
    ''' </summary>
    Public WriteOnly Property WaveTheoryToUse() As Short
        Set(value As Short)
            mWaveTheoryToUse = value
            Select Case mWaveTheoryToUse
                Case conAIRY
                    mWaveTheory = "Airy"
                Case conSTOKES
                    mWaveTheory = "Stokes 5th"
            End Select
        End Set
    End Property

    Public ReadOnly Property HaveInputDataError() As Boolean
        Get
            HaveInputDataError = mHaveInputDataError
        End Get
    End Property

    Public ReadOnly Property InputDataErrorMessage() As String
        Get
            InputDataErrorMessage = mInputDataError
        End Get
    End Property

    Public ReadOnly Property HaveInputDataWarning() As Boolean
        Get
            HaveInputDataWarning = mHaveInputDataWarning
        End Get
    End Property

    Public ReadOnly Property InputDataWarningMessage() As String
        Get
            InputDataWarningMessage = mInputDataWarning
        End Get
    End Property
    Public ReadOnly Property WaveTheory() As String
        Get
            WaveTheory = mWaveTheory
        End Get
    End Property
    Public ReadOnly Property WaveLength() As Double
        Get
            WaveLength = mWaveLength
        End Get
    End Property


    Public ReadOnly Property Uvelocity() As Double
        Get
            Uvelocity = mUvel
        End Get
    End Property
    Public ReadOnly Property Vvelocity() As Double
        Get
            Vvelocity = mVvel
        End Get
    End Property
    Public ReadOnly Property Uacceleration() As Double
        Get
            Uacceleration = mUaccn
        End Get
    End Property
    Public ReadOnly Property Vacceleration() As Double
        Get
            Vacceleration = mVaccn
        End Get
    End Property

    Public ReadOnly Property Pressure() As Double
        Get
            Pressure = mPressure
        End Get
    End Property
    Public ReadOnly Property SurfaceSlope() As Double
        Get
            SurfaceSlope = mSurfaceSlope
        End Get
    End Property


    Public ReadOnly Property Celerity() As Double
        Get
            Celerity = mCelerity
        End Get
    End Property

    Public ReadOnly Property PointIsAboveSurface() As Boolean
        Get
            PointIsAboveSurface = mPointIsAboveSurface
        End Get
    End Property

    Public ReadOnly Property StokesLambda() As Double
        Get
            StokesLambda = mStokesLambda
        End Get
    End Property

    ''' <summary>
    ''' Validates the inputs, then picks Airy or Stokes 5th by comparing the wave steepness H/gT²
    ''' with a cap that depends on relative depth d/gT².
    ''' </summary>
    Public Sub GetWaveTheory()
        mHaveInputDataError = False
        ' All three inputs must be positive, which also guards the divisions by period and depth
        ' below.
        If mWaveHeight > 0 And mWavePeriod > 0 And mStillWaterDepth > 0 Then
            ' input appears OK
        Else
            mHaveInputDataError = True
            mInputDataError = "Incomplete wave input, Height, period, SWdepth"
            mWaveTheory = "Invalid"
            Exit Sub
        End If

        Dim HongT2 As Double
        HongT2 = mWaveHeight / (mGravity * mWavePeriod * mWavePeriod)
        Dim DoverGT2 As Double
        DoverGT2 = mStillWaterDepth / (mGravity * mWavePeriod * mWavePeriod)

        ' The checks run in order, so only the first limit exceeded is reported.
        If HongT2 > 0.025 Then ' deep water breaking limit
            mHaveInputDataError = True
            mInputDataError = "H/gT2 > 0.025, deep water breaking limit"
        ElseIf mWaveHeight / mStillWaterDepth > 0.78 Then ' breaking limit
            mHaveInputDataError = True
            mInputDataError = "H/d > 0.78, breaking limit"
        ElseIf DoverGT2 > 1 Then ' no solution (can't calculate lambdakd), wave is breaking
            mHaveInputDataError = True
            mInputDataError = "d/gT2 > 1, no solution"
        End If
        If mHaveInputDataError Then
            mWaveTheory = "Invalid"
            Exit Sub
        End If

        ' only reach here if mHaveInputDataError is false
        mHaveInputDataWarning = False
        ' Warnings are cleared only once the error checks pass; an H/gT² above 0.023 takes
        ' precedence over the H/d warning.
        If HongT2 > 0.023 Then
            mHaveInputDataWarning = True
            mInputDataWarning = "** Wave is above H/gT2  Stokes 5th bounds."
        ElseIf mWaveHeight / mStillWaterDepth > 0.275 Then
            mHaveInputDataWarning = True
            mInputDataWarning = "** Wave is outside H/D Stokes 5th bounds."
        End If
        ' Example: H=2, T=8, d=20, g=9.81 gives gT²=627.84, d/gT²≈0.0319 and H/gT²≈0.00319; the
        ' Airy cap 0.033×0.0319≈0.00105 is exceeded, so the wave is classed Stokes 5th.
        If DoverGT2 <= 0.04 Then
            If HongT2 <= 0.033 * DoverGT2 Then
                mWaveTheory = "Airy"
                mWaveTheoryToUse = 1
            Else
                mWaveTheory = "Stokes 5th"
                mWaveTheoryToUse = 2
            End If
        ElseIf DoverGT2 > 0.04 Then
            If HongT2 <= 0.0013 + 0.0117 * (DoverGT2 - 0.04) Then
                mWaveTheory = "Airy"
                mWaveTheoryToUse = 1
            Else
                mWaveTheory = "Stokes 5th"
                mWaveTheoryToUse = 2
            End If

        End If
    End Sub
    ''' <summary>
    ''' With a valid code it dispatches directly; otherwise it classifies and calls itself once
    ''' more, and that second call lands in the Airy or Stokes branch because a valid classification
    ''' always sets code 1 or 2.
    ''' </summary>
    Public Sub CalculateWaveData()
        Select Case mWaveTheoryToUse
            Case conAIRY
                Airy()
            Case conSTOKES
                Stokes5th()
            Case Else
                GetWaveTheory()
                Dim wvt As String = UCase(mWaveTheory)
                If wvt = "INVALID" Then
                    Exit Sub
                Else
                    CalculateWaveData()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Solves the wavelength, evaluates the linear surface at the point's phase, and treats the
    ''' point as submerged when its height above the bed is below d plus the local elevation.
    ''' </summary>
    Private Sub Airy()

        mWaveLength = AiryWaveLength()
        mCelerity = mWaveLength / mWavePeriod

        Dim k As Double : k = 2 * mPi / mWaveLength
        Dim theta As Double : theta = k * mUpos ' this assumes mVpos=0
        Dim SurfaceY As Double : SurfaceY = mWaveHeight / 2 * Math.Cos(theta)
        ' The slope is the x-derivative of (H/2)·cos(kx).
        mSurfaceSlope = -k * mWaveHeight / 2 * Math.Sin(theta)

        If mVpos < SurfaceY + mStillWaterDepth Then
            mPointIsAboveSurface = False
            calcAiryData(theta, k, mVpos, mStillWaterDepth, mWaveHeight, mWaveLength, mWavePeriod, mUvel, mVvel, mUaccn, mVaccn, mPressure)
        Else
            ' Above the surface, velocities, accelerations and pressure keep the values left by
            ' the previous calculation.
            mPointIsAboveSurface = True
        End If

    End Sub

    ''' <summary>
    ''' Linear-theory kinematics at height v_pos above the bed; kv and kd recompute k·v_pos and k·D
    ''' from the wavelength for the acceleration and pressure terms.
    ''' </summary>
    Private Sub calcAiryData(ByRef theta As Double, ByRef k As Double, ByRef v_pos As Double, ByRef D As Double, ByRef h As Double, ByRef length As Double, ByRef t As Double, ByRef u As Double, ByRef v As Double, ByRef u_dot As Double, ByRef v_dot As Double, ByRef Pressure As Double)

        Dim Rho_s, g As Double
        Dim kv, kd As Double
        Rho_s = mDensitySeaWater
        g = mGravity
        kv = 2 * mPi * v_pos / length
        kd = 2 * mPi * D / length

        u = mPi * h / t * CosH(k * v_pos) / SinH(k * D) * Math.Cos(theta)
        v = mPi * h / t * SinH(k * v_pos) / SinH(k * D) * Math.Sin(theta)

        u_dot = g * mPi * h / length * CosH(kv) / CosH(kd) * Math.Sin(theta)
        v_dot = -g * mPi * h / length * SinH(kv) / CosH(kd) * Math.Cos(theta)

        Dim eta As Double
        eta = h / 2 * Math.Cos(theta)

        ' The dynamic part decays with cosh(kv)/cosh(kd), and the hydrostatic part −ρg(v_pos−D) is
        ' measured from still water, so at the bed where eta is zero the pressure is ρgD.
        Pressure = Rho_s * g * eta * CosH(kv) / CosH(kd) - Rho_s * g * (v_pos - D)
    End Sub

    ''' <summary>
    ''' Solves L = L0·tanh(2πd/L) with L0 = gT²/2π, averaging each new estimate with the current
    ''' one. Example: T=10, d=10 gives L0≈156.13, a first new length ≈156.13×tanh(0.402)≈59.6, and a
    ''' next estimate ≈107.9.
    ''' </summary>
    Private Function AiryWaveLength() As Double
        Dim ItCounter As Short
        Dim AbsConvergence As Double
        Dim NewLength As Double
        Dim touch As Double
        Dim L1 As Double
        touch = mGravity * mWavePeriod ^ 2 / (2 * mPi)

        AbsConvergence = 0.0001
        ItCounter = 0
        Do
            L1 = mGravity * mWavePeriod ^ 2 / (2 * mPi)
            NewLength = L1 * TanH(2 * mPi * mStillWaterDepth / touch)
            ' It stops once the new length is within ±0.01% of the current estimate; there is no
            ' iteration limit, so the loop ends only on convergence.
            If NewLength > (1 - AbsConvergence) * touch And NewLength <= (1 + AbsConvergence) * touch Then
                touch = NewLength
                Exit Do
            End If
            touch = (touch + NewLength) / 2
        Loop
        touch = NewLength
        AiryWaveLength = touch
    End Function

    ''' <summary>
    ''' Finds λ and kd, builds the celerity, potential and elevation coefficients, then evaluates
    ''' the surface and, if the point is submerged, the kinematics and pressure.
    ''' </summary>
    Private Sub Stokes5th()

        Dim lambda, k_d, k_h, A11, A13, A15, A22, A24, A33, A35, A44, A55, _
            B22, B24, B33, B35, B44, B55, C1, C2, C3, C4 As Double
        Dim phi(5), eta(5) As Double ' elements #(0) are not used
        Dim Expon, th_accn As Double
        Dim Y0_accn, depth As Double
        CalcLambda_kd(mWaveHeight, mWavePeriod, mStillWaterDepth, lambda, k_d)
        ' If CalcLambda_kd did not converge, the error flag is set and no output is updated.
        If mHaveInputDataError Then Exit Sub
        ' k_d is k·d, so L = 2πd/k_d.
        mWaveLength = 1 / k_d * 2 * mPi * mStillWaterDepth
        mStokesLambda = lambda

        ' The wavenumber k, passed to the helpers as beta.
        k_h = k_d / mStillWaterDepth
        ' Calculation of coefficients C1 - C4 in terms of k_d
        CalcCcoeffs(k_d, C1, C2, C3, C4)

        ' Get celerity(k) = C i.e. forward speed of waveform
        calc_celerity(lambda, k_h, mStillWaterDepth, C1, C2, mCelerity)

        ' Get horizontal particle velocity coefficient
        ' from coefficients C3 and C4
        Expon = lambda ^ 2 * C3 + lambda ^ 4 * C4
        ' th_accn = (λ²C3 + λ⁴C4)/k, handed to calcStokesData.
        th_accn = Expon / k_h

        ' Calculation of coefficients A11- A55 in terms of k_d
        CalcAcoeffs(k_d, A11, A13, A15, A22, A24, A33, A35, A44, A55)
        Dim waveCelerity As Double
        ' Reads mCelerity through the property, so calc_celerity must run before this.
        waveCelerity = Celerity
        ' Calculation of phi(1-5) in terms of lambda, V
        calc_phi(lambda, k_h, waveCelerity, A11, A13, A15, A22, A24, A33, A35, A44, A55, phi)

        ' Calculation of coefficients B22 - B55 in terms of k_d
        CalcBcoeffs(k_d, B22, B24, B33, B35, B44, B55)

        ' Calculation of eta(1-5) in terms of lambda, k_h
        calc_eta(lambda, k_h, B22, B24, B33, B35, B44, B55, eta)
        ' ------------------------------------------------------------------------
        ' Next get values for u,v,u_dot, v_dot and Pressure

        ' Determine slope of surface and y = 0 on surface of sea relative
        ' to a given value for x  - defined by the theta value for the 1st wave component sine or cos
        depth = k_h * mUpos  ' & mVpos not needed because it is y above surface

        ' depth holds the phase kx rather than a length; calc_y returns the surface elevation
        ' above still water and its slope at that phase.
        calc_y(eta, k_h, depth, Y0_accn, mSurfaceSlope)
        If mVpos < Y0_accn + mStillWaterDepth Then
            mPointIsAboveSurface = False
            calcStokesData(phi, depth, k_h, mVpos, mStillWaterDepth, mCelerity, th_accn, _
            mUvel, mVvel, mUaccn, mVaccn, mPressure)
        Else
            mPointIsAboveSurface = True
        End If

    End Sub
    ''' <summary>
    ''' Nested iteration: the outer loop refines kd and the inner Newton loop solves for λ with
    ''' coefficients taken at the current kd. More than 30 steps in either loop shows a message,
    ''' sets the error and returns.
    ''' </summary>
    Private Sub CalcLambda_kd(ByRef h As Double, ByRef t As Double, ByRef D As Double, _
    Optional ByRef lambda As Double = 0, Optional ByRef k_d As Double = 0)

        Dim cnt1, cnt2 As Short
        Dim AbsConvergence, Dcoeff, k_d_new, lamda_new, fLamda, dfLamda, _
            lamda_old, k_h_deepL, kd_deepm, _
            B22, B24, B33, B35, B44, B55, _
            C1, C2, C3, C4 As Double
        AbsConvergence = 0.0001
        ' This clears any earlier error flag, so Stokes5th sees only the outcome of this solve.
        mHaveInputDataError = False
        ' Dcoeff = 4π²d/(gT²) is the deep-water kd; for example, T=8 and d=20 give about 1.258.
        Dcoeff = 4 * mPi ^ 2 * D / (mGravity * t ^ 2)
        kd_deepm = Dcoeff
        If kd_deepm < 1 Then kd_deepm = 1

        cnt1 = 0
        Do
            k_d = kd_deepm
            cnt1 = cnt1 + 1

            CalcBcoeffs(kd_deepm, B22, B24, B33, B35, B44, B55)
            ' Calculation of coefficients C1 - C4 in terms of k_d
            CalcCcoeffs(kd_deepm, C1, C2, C3, C4)

            ' The target kH/2, using k = kd/d.
            k_h_deepL = 0.5 * h / D * kd_deepm
            cnt2 = 0

            lamda_old = k_h_deepL
            Do
                cnt2 = cnt2 + 1
                ' Newton's method on f(λ) = λ + B33λ³ + (B35+B55)λ⁵ − kH/2, seeded with the
                ' first-order value λ = kH/2.
                fLamda = _
                    lamda_old + _
                    B33 * lamda_old ^ 3 + _
                    (B35 + B55) * lamda_old ^ 5 - k_h_deepL
                dfLamda = 1 + 3 * B33 * lamda_old ^ 2 + _
                            5 * (B35 + B55) * lamda_old ^ 4
                lamda_new = lamda_old - fLamda / dfLamda
                ' Converged when the new λ is within ±0.01% of the previous one.
                If lamda_new < (1 + AbsConvergence) * lamda_old And lamda_new > (1 - AbsConvergence) * lamda_old Then
                    Exit Do
                End If
                lamda_old = lamda_new
                ' After more than 30 inner steps a message box is shown, the input data error is
                ' set and the routine returns without a solution.
                If cnt2 > 30 Then
                    MsgBox("CalcLambda_kd, after 20 j<= 30")
                    mHaveInputDataError = True
                    mInputDataError = "Stokes 5th lambda iteration did not converge"
                    Exit Sub
                End If
            Loop
            lamda_old = lamda_new
            ' The dispersion relation with the Stokes correction, rearranged for kd:
            ' kd·tanh(kd)·(1+C1λ²+C2λ⁴) = Dcoeff, with tanh taken at the current estimate.
            k_d_new = Dcoeff / (TanH(kd_deepm) * (1 + C1 * lamda_old ^ 2 + _
                C2 * lamda_old ^ 4))
            If k_d_new < (1 + AbsConvergence) * kd_deepm And k_d_new > (1 - AbsConvergence) * kd_deepm Then
                Exit Do
            End If
            ' When not converged, the old and new kd are averaged to damp oscillation.
            kd_deepm = (kd_deepm + k_d_new) / 2
            ' Same stop as the inner loop: more than 30 outer steps sets the error and returns.
            If cnt1 > 30 Then
                MsgBox("CalcLambda_kd, after 30, i<= 30")
                mHaveInputDataError = True
                mInputDataError = "Stokes 5th k_d iteration did not converge"
                Exit Sub
            End If
        Loop

        ' Returns the converged λ and the kd estimate that passed the test rather than k_d_new.
        lambda = lamda_old
        k_d = kd_deepm
    End Sub

    ''' <summary>
    ''' beta is the wavenumber, so z1 = kd and C = sqrt(g·tanh(kd)/k·(1+λ²C1+λ⁴C2)); with λ = 0 this
    ''' reduces to the linear celerity.
    ''' </summary>
    Private Sub calc_celerity(ByRef lambda As Double, ByRef beta As Double, _
    ByRef D As Double, ByRef C1 As Double, ByRef C2 As Double, ByRef Celerity As Double)
        Dim g, z, z1 As Double
        g = mGravity
        z1 = beta * D
        z = g * TanH(z1)
        Celerity = Math.Sqrt(z / beta * _
                   (1 + lambda ^ 2 * C1 + lambda ^ 4 * C2))
    End Sub

    ''' <summary>
    ''' Velocity-potential coefficients for calc_phi, built from s = sinh(kd), c = cosh(kd) and
    ''' their products. For kd &gt; 0, c &gt; 1, so 6c²−1 ≥ 5 and 8c⁴−11c²+3 = (8c²−3)(c²−1) &gt; 0.
    ''' All denominators shrink toward zero as kd → 0, so the coefficients grow large in shallow
    ''' water.
    ''' </summary>
    Private Sub CalcAcoeffs(ByRef k_d As Double, ByRef A11 As Double, _
    ByRef A13 As Double, ByRef A15 As Double, ByRef A22 As Double, _
    ByRef A24 As Double, ByRef A33 As Double, ByRef A35 As Double, _
    ByRef A44 As Double, ByRef A55 As Double)

        ' Calculate A11- A55 coefficents for the 5th order solution
        Dim s, c, ss2, ss4, ss5, ss7, ss8, ss10, ss11, cc2, cc4, cc6, cc8, cc10, _
            cc12 As Double
        Dim delta, numer As Double

        s = SinH(k_d)              ' s & c are shorthand 4 SinH & CosH
        c = CosH(k_d)
        ss2 = s * s
        ss4 = ss2 * ss2
        ss5 = ss4 * s
        ss7 = ss5 * ss2
        ss8 = ss5 * ss5
        ss10 = ss8 * s
        ss11 = ss10 * ss2
        cc2 = c * c
        cc4 = cc2 * cc2
        cc6 = cc4 * cc2
        cc8 = cc6 * cc2
        cc10 = cc8 * cc2
        cc12 = cc10 * cc2

        delta = 1
        numer = s
        A11 = delta / numer
        delta = -cc2 * (5 * cc2 + 1)
        numer = 8 * ss5
        A13 = delta / numer
        delta = -(1184 * cc10 - 1440 * cc8 - 1992 * cc6 + 2641 * cc4 - 249 * cc2 + 18)
        numer = 1536 * ss10
        A15 = delta / numer

        delta = 3
        numer = 8 * ss4
        A22 = delta / numer
        delta = 192 * cc8 - 424 * cc6 - 312 * cc4 + 480 * cc2 - 17
        numer = 768 * ss8
        A24 = delta / numer
        delta = 13 - 4 * cc2
        numer = 64 * ss7
        A33 = delta / numer
        delta = 512 * cc12 + 4224 * cc10 - 6800 * cc8 - 12808 * cc6 + 16704 * cc4 - _
                3154 * cc2 + 107
        numer = 4096 * ss11 * (6 * cc2 - 1)
        A35 = delta / numer
        delta = 80 * cc6 - 816 * cc4 + 1338 * cc2 - 197
        numer = 1536 * ss8 * (6 * cc2 - 1)
        A44 = delta / numer
        delta = -(2880 * cc10 - 72480 * cc8 + 324000 * cc6 - 432000 * cc4 + 163470 * cc2 - 16245)
        numer = 61440 * ss10 * (6 * cc2 - 1) * (8 * cc4 - 11 * cc2 + 3)
        A55 = delta / numer

    End Sub


    ''' <summary>
    ''' Surface-elevation coefficients: CalcLambda_kd uses B33, B35 and B55 in its λ equation, and
    ''' calc_eta uses all six.
    ''' </summary>
    Private Sub CalcBcoeffs(ByRef k_d As Double, ByRef B22 As Double, _
       ByRef B24 As Double, ByRef B33 As Double, ByRef B35 As Double, _
       ByRef B44 As Double, ByRef B55 As Double)

        Dim s, s3, s6, s9, s10, s12, c, c2, c4, c6, c8, c10, c12, c14, c16 As Double

        Dim delta, numer As Double

        s = SinH(k_d) : c = CosH(k_d)
        s3 = s ^ 3
        s6 = s ^ 6
        s9 = s ^ 9
        s10 = s ^ 10
        s12 = s ^ 12
        c2 = c * c
        c4 = c ^ 4
        c6 = c ^ 6
        c8 = c ^ 8
        c10 = c ^ 10
        c12 = c ^ 12
        c14 = c ^ 14
        c16 = c ^ 16

        delta = (2 * c2 + 1) * c
        numer = 4 * s3
        B22 = delta / numer
        delta = c * (272 * c8 - 504 * c6 - 192 * c4 + 322 * c2 + 21)
        numer = 384 * s9
        B24 = delta / numer
        delta = 3 * (8 * c6 + 1)
        numer = 64 * s6
        B33 = delta / numer
        delta = 88128 * c14 - 208224 * c12 + 70848 * c10 + 54000 * c8 - 21816 * c6 _
                + 6264 * c4 - 54 * c2 - 81
        numer = ((12288 * s12) * (6 * c2 - 1))
        B35 = delta / numer
        delta = c * (768 * c10 - 448 * c8 - 48 * c6 + 48 * c4 + 106 * c2 - 21)
        numer = 384 * s9 * (6 * c2 - 1)
        B44 = delta / numer
        delta = 192000 * c16 - 262720 * c14 + 83680 * c12 + 20160 * c10 - 7280 * c8 _
                + 7160 * c6 - 1800 * c4 - 1050 * c2 + 225
        numer = (12288 * s10 * (6 * c2 - 1) * (8 * c4 - 11 * c2 + 3))

        B55 = delta / numer

    End Sub

    ''' <summary>
    ''' C1 and C2 correct the celerity and the dispersion relation; C3 and C4 form th_accn in
    ''' Stokes5th.
    ''' </summary>
    Private Sub CalcCcoeffs(ByRef k_d As Double, ByRef C1 As Double, _
    ByRef C2out As Double, ByRef C3 As Double, ByRef C4out As Double)

        Dim s, c, s3, s4, s6, s9, s10, c2, c4, c6, c8, c10, c12, c14, c16 As Double
        Dim delta, numer As Double

        s = SinH(k_d) : c = CosH(k_d)

        ' Non looped code that substitutes S for SinH(k_d) etc
        s3 = s * s * s
        s4 = s3 * s
        s6 = s3 * s3
        s9 = s6 * s3
        s10 = s9 * s

        c2 = c * c
        c4 = c2 * c2
        c6 = c4 * c2
        c8 = c4 * c4
        c10 = c8 * c2
        c12 = c8 * c4
        c14 = c10 * c4
        c16 = c14 * c2
        ' calculate C1, C2, C3, C4 for Stokes 5th model
        delta = 8 * c4 - 8 * c2 + 9
        numer = 8 * s4
        C1 = delta / numer
        delta = 3840 * c12 - 4096 * c10 + 2592 * c8 - 1008 * c6 + 5944 * c4 - _
                1830 * c2 + 147
        numer = 512 * s10 * (6 * c2 - 1)
        C2out = delta / numer
        ' C3 = −1/(4·sinh·cosh), which equals −1/(2·sinh 2kd).
        delta = -1
        numer = (4 * s * c)
        C3 = delta / numer
        delta = (12 * c8 + 36 * c6 - 162 * c4 + 141 * c2 - 27)
        numer = (192 * c * s9)
        C4out = delta / numer
    End Sub


    ''' <summary>
    ''' Sums five harmonics of phi at phase theta and height s above the bed, with beta as the
    ''' wavenumber; velocities scale with celerity. Each acceleration adds an i²-weighted term
    ''' scaled by C²β to products of u and v with the C13 and C24 sums.
    ''' </summary>
    Private Sub calcStokesData(ByRef phi() As Double, ByRef theta As Double, ByRef beta As Double, _
    ByRef s As Double, ByRef D As Double, ByRef Celerity As Double, _
    ByRef k As Double, ByRef u As Double, ByRef v As Double, _
    ByRef u_dot As Double, ByRef v_dot As Double, ByRef Pressure As Double)

        ' This code uses 5 terms, although 3 or 4 terms would do.

        Dim g, Rho_s As Double
        Dim phi1, phi2, phi3, phi4, phi5 As Double
        Dim P3term, P2term, B11, B12, B13 As Double
        Dim C13, C24, CJ11, CJ12, CJ13, CJ14 As Double
        Dim Conv_u, Conv_v As Double

        g = mGravity
        phi1 = phi(1) : phi2 = phi(2) : phi3 = phi(3) : phi4 = phi(4) : phi5 = phi(5)
        Rho_s = mDensitySeaWater

        ' U is a function of  cos(i substituted as c(i) only need phi1-phi5

        P3term = 1 * phi1 * CosH(1 * beta * s) * Math.Cos(1 * theta)
        P2term = 2 * phi2 * CosH(2 * beta * s) * Math.Cos(2 * theta)
        B11 = 3 * phi3 * CosH(3 * beta * s) * Math.Cos(3 * theta)
        B12 = 4 * phi4 * CosH(4 * beta * s) * Math.Cos(4 * theta)
        B13 = 5 * phi5 * CosH(5 * beta * s) * Math.Cos(5 * theta)
        ' At the crest (theta = 0) every sine term vanishes, so v = 0 and u = C·Σ
        ' i·phi_i·cosh(iβs).
        u = (P3term + P2term + _
             B11 + B12 + B13) * Celerity

        v = (1 * phi1 * SinH(1 * beta * s) * Math.Sin(1 * theta) + _
             2 * phi2 * SinH(2 * beta * s) * Math.Sin(2 * theta) + _
             3 * phi3 * SinH(3 * beta * s) * Math.Sin(3 * theta) + _
             4 * phi4 * SinH(4 * beta * s) * Math.Sin(4 * theta) + _
             5 * phi5 * SinH(5 * beta * s) * Math.Sin(5 * theta)) * Celerity

        C13 = 1 * phi1 * CosH(1 * beta * s) * Math.Sin(1 * theta) + _
              2 * phi2 * CosH(2 * beta * s) * Math.Sin(2 * theta) + _
              3 * phi3 * CosH(3 * beta * s) * Math.Sin(3 * theta) + _
              4 * phi4 * CosH(4 * beta * s) * Math.Sin(4 * theta) + _
              5 * phi5 * CosH(5 * beta * s) * Math.Sin(5 * theta)

        C24 = 1 * phi1 * SinH(1 * beta * s) * Math.Cos(1 * theta) + _
              2 * phi2 * SinH(2 * beta * s) * Math.Cos(2 * theta) + _
              3 * phi3 * SinH(3 * beta * s) * Math.Cos(3 * theta) + _
              4 * phi4 * SinH(4 * beta * s) * Math.Cos(4 * theta) + _
              5 * phi5 * SinH(5 * beta * s) * Math.Cos(5 * theta)

        ' CJ12 and CJ13 are equal, while CJ11 and CJ14 differ only in sign.
        CJ11 = -Celerity * beta * C13
        CJ12 = Celerity * beta * C24
        CJ13 = Celerity * beta * C24
        CJ14 = Celerity * beta * C13

        Conv_u = (u * CJ11 + v * CJ12)
        Conv_v = (u * CJ13 + v * CJ14)

        Dim D11, D12, D13, D14, D15, B21, B22, B23, B24, B25 As Double
        Dim B21a, B22a, B23a, B24a, B25a As Double
        Dim K11, K13, K14, K15, PressureTerm As Double

        D11 = (1) ^ 2 * phi1
        D12 = (2) ^ 2 * phi2
        D13 = (3) ^ 2 * phi3
        D14 = (4) ^ 2 * phi4
        D15 = (5) ^ 2 * phi5
        B21 = D11 * CosH(1 * beta * s) * Math.Sin(1 * theta)
        B22 = D12 * CosH(2 * beta * s) * Math.Sin(2 * theta)
        B23 = D13 * CosH(3 * beta * s) * Math.Sin(3 * theta)
        B24 = D14 * CosH(4 * beta * s) * Math.Sin(4 * theta)
        B25 = D15 * CosH(5 * beta * s) * Math.Sin(5 * theta)
        K11 = (B21 + B22 + B23 + B24 + B25) * Celerity * Celerity * beta + Conv_u

        B21a = D11 * SinH(1 * beta * s) * Math.Cos(1 * theta)
        B22a = D12 * SinH(2 * beta * s) * Math.Cos(2 * theta)
        B23a = D13 * SinH(3 * beta * s) * Math.Cos(3 * theta)
        B24a = D14 * SinH(4 * beta * s) * Math.Cos(4 * theta)
        B25a = D15 * SinH(5 * beta * s) * Math.Cos(5 * theta)
        K13 = -Celerity * Celerity * beta * (B21a + B22a + B23a + B24a + B25a) + Conv_v

        K14 = ((-1) * u * Celerity)
        K15 = (Celerity * Celerity)

        ' Expanded, Pressure = ρg(D−s) + ρCu − ½ρ(u²+v²): hydrostatic head below still water plus
        ' dynamic terms in velocity and celerity.
        PressureTerm = K14 / K15 + 0.5 * (u * u / K15 + v * v / K15)
        PressureTerm = 1 - s / D - K15 / g / D * PressureTerm
        u_dot = K11
        v_dot = K13
        Pressure = Rho_s * g * D * PressureTerm

    End Sub

    Private Sub calc_k(ByRef lambda As Double, ByRef beta As Double, _
    ByRef D As Double, ByRef C3 As Double, ByRef C4 As Double, ByRef k As Double)
        ' Calculates the horizontal particle velocity coefficientk in terms of lambda and k_d
        k = (lambda ^ 2 * C3 + lambda ^ 4 * C4) / beta
    End Sub

    ''' <summary>
    ''' Harmonic i collects the powers λ^i, λ^(i+2) and λ^(i+4) up to fifth order, so phi(1) has
    ''' three terms and phi(4) and phi(5) have one each.
    ''' </summary>
    Private Sub calc_phi(ByRef lambda As Double, ByRef beta As Double, _
    ByRef Celerity As Double, ByRef A11 As Double, ByRef A13 As Double, _
    ByRef A15 As Double, ByRef A22 As Double, ByRef A24 As Double, _
    ByRef A33 As Double, ByRef A35 As Double, ByRef A44 As Double, _
    ByRef A55 As Double, ByRef phi() As Double)

        Dim lamda2, lamda3, lamda4, lamda5 As Double

        lamda2 = lambda * lambda : lamda3 = lamda2 * lambda : lamda4 = lamda3 * lambda : _
                 lamda5 = lamda4 * lambda

        phi(1) = lambda * A11 + lamda3 * A13 + lamda5 * A15
        phi(2) = lamda2 * A22 + lamda4 * A24
        phi(3) = lamda3 * A33 + lamda5 * A35
        phi(4) = lamda4 * A44
        phi(5) = lamda5 * A55
    End Sub

    ''' <summary>
    ''' Dividing the dimensionless amplitudes by the wavenumber gives elevations in length units;
    ''' for example, eta(1) = λ/k.
    ''' </summary>
    Private Sub calc_eta(ByRef lambda As Double, ByRef beta As Double, _
      ByRef B22 As Double, ByRef B24 As Double, ByRef B33 As Double, ByRef B35 As Double, _
      ByRef B44 As Double, ByRef B55 As Double, ByRef eta() As Double)
        Dim j As Short
        Dim lamda2, lamda3, lamda4, lamda5 As Double

        lamda2 = lambda * lambda : lamda3 = lamda2 * lambda : _
        lamda4 = lamda3 * lambda : lamda5 = lamda4 * lambda

        eta(1) = lambda
        eta(2) = lamda2 * B22 + lamda4 * B24
        eta(3) = lamda3 * B33 + lamda5 * B35
        eta(4) = lamda4 * B44
        eta(5) = lamda5 * B55

        For j = 1 To 5
            eta(j) = eta(j) / beta
        Next

    End Sub

    ''' <summary>
    ''' Because theta = βx, the slope is dY/dx: each term −i·eta(i)·sin(iθ) is summed and then
    ''' multiplied by β once.
    ''' </summary>
    Private Sub calc_y(ByRef eta() As Double, ByRef beta As Double, ByRef theta As Double, ByRef Y As Double, ByRef slope As Double)
        ' calculate value of y and it's slope (angle) for 5th stokes model

        Dim i As Short
        Y = 0
        slope = 0
        For i = 1 To 5
            Y = Y + eta(i) * Math.Cos(i * theta)
            slope = slope - i * eta(i) * Math.Sin(i * theta)
        Next
        slope = slope * beta
    End Sub
    ''' <summary>
    ''' The hyperbolic helpers are built from Math.Exp; each takes its argument by reference but
    ''' never changes it.
    ''' </summary>
    Private Function SinH(ByRef X As Double) As Double
        On Error GoTo L0
        SinH = (Math.Exp(X) - Math.Exp(-X)) / 2

        On Error GoTo 0
        Exit Function
L0: SinH = (Math.Exp(X) - Math.Exp(-X)) / 2
    End Function

    ''' <summary>
    ''' tanh as (eˣ−e⁻ˣ)/(eˣ+e⁻ˣ), used by both the Airy and Stokes dispersion solutions.
    ''' </summary>
    Private Function TanH(ByRef X As Double) As Double
        On Error GoTo L0
        TanH = (Math.Exp(X) - Math.Exp(-X)) / (Math.Exp(X) + Math.Exp(-X))

        On Error GoTo 0
        Exit Function
L0: TanH = (Math.Exp(X) - Math.Exp(-X)) / (Math.Exp(X) + Math.Exp(-X))
    End Function

    ''' <summary>
    ''' cosh as the mean of eˣ and e⁻ˣ; it is at least 1 for any real argument, so the cosh ratios
    ''' in the kinematics never divide by zero.
    ''' </summary>
    Private Function CosH(ByRef X As Double) As Double
        On Error GoTo L0
        CosH = (Math.Exp(X) + Math.Exp(-X)) / 2

        On Error GoTo 0
        Exit Function
L0: CosH = (Math.Exp(X) + Math.Exp(-X)) / 2
    End Function
End Class
