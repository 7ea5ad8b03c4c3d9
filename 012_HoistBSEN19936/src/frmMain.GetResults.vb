' Runs the EN 1993-6 design checks for a beam that carries a trolley on its bottom flange: service
' stresses, flange resistance to local wheel loads, lateral torsional buckling, and ULS reactions
' with SLS deflections. Each check reads shared form fields (spans, wheel spacing, load totals,
' `_section` properties, `mFy`), stores its interaction ratios and intermediate results in
' m-prefixed fields, and appends a readable report through `AddCalcDetails`. None of these methods
' assigns `mStressFactors`, `mK_superimposed`, `mFzWheel` or the load totals they read, so those
' must already hold values when they run. `ClearResults` blanks the result labels and hides the IR
' and pass/fail labels on the form.
Imports LicenceVB_DLL
Imports SecureOnCloudClient

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "GetResults"

    ''******************************************************************************************
    ''  <summary>
    ''  Calculate critical beam stresses at the point of max moment to EN1993-6
    ''  </summary >
    ''******************************************************************************************
    Private Sub GetBeamStresses()
        Dim My_Ed_max_ser As Double
        ' Moment with the trolley centred in span 1, taking its total load as two halves each at
        ' (L - xw)/2. Example: Fz = 20000, L = 6000, xw = 1000 gives 20000/2 × 5000/2 =
        ' 25,000,000.
        Dim Myy1SpanSingleWheelLoad_ser As Double = mFzTotal_ser / 2 * (mSpan1 - mWheelCentres) / 2
        Dim My1WheelLoadSpan_ser As Double
        Dim Fz1span_ser As Double
        Dim Mz_Ed_max_ser As Double
        Dim Mzz1SpanSingleWheelLoad_ser As Double = mFyTotal_ser / 2 * (mSpan1 - mWheelCentres) / 2
        Dim Mz1WheelLoadSpan_ser As Double
        Dim Fy1span_ser As Double

        'Fig 5.6
        'Mmax.Ed occurs along the beam at wheel 1 OR under the trolley (wheel 1 and wheel 2)
        If mWheelCentres > mSpan1 / 2 Then
            'Fig 5.10. L/2<Xw<L centre load
            My1WheelLoadSpan_ser = 0.5 * mFzTotal_ser * mSpan1 / 4
            Mz1WheelLoadSpan_ser = 0.5 * mFyTotal_ser * mSpan1 / 4
        Else
            'Fig 5.10. 0<Xw<L/2 eccentric single load
            Fz1span_ser = mFzTotal_ser * (mSpan1 / 2 - mWheelCentres) / mSpan1
            Fy1span_ser = mFyTotal_ser * (mSpan1 / 2 - mWheelCentres) / mSpan1

            My1WheelLoadSpan_ser = Fz1span_ser * mSpan1 / 2
            Mz1WheelLoadSpan_ser = Fy1span_ser * mSpan1 / 2
        End If

        'Moments to be used for beam resistance checks
        My_Ed_max_ser = Math.Max(Myy1SpanSingleWheelLoad_ser, My1WheelLoadSpan_ser)
        Mz_Ed_max_ser = Math.Max(Mzz1SpanSingleWheelLoad_ser, Mz1WheelLoadSpan_ser)

        ''*************************************************************************
        '' Cantilever span 2. Moments at R2
        ''*************************************************************************
        Dim Myy2Cantilever_ser As Double
        Dim Mzz2Cantilever_ser As Double
        ' If the cantilever is longer than the wheel spacing, the whole trolley fits on it, so the
        ' total load acts at its centroid, xw/2 in from the tip. Otherwise only one wheel set
        ' (half the load) is on the cantilever, at the tip with the full span2 arm.
        If mSpan2 > mWheelCentres Then
            Myy2Cantilever_ser = mFzTotal_ser * (mSpan2 - mWheelCentres / 2)
            Mzz2Cantilever_ser = mFyTotal_ser * (mSpan2 - mWheelCentres / 2)
        Else
            Myy2Cantilever_ser = mFzTotal_ser / 2 * mSpan2
            Mzz2Cantilever_ser = mFyTotal_ser / 2 * mSpan2
        End If

        'Beam selfweight moments
        Dim Myy1SpanDeadweight_ser As Double = mBeamSW_N * mSpan1 ^ 2 / 8
        Dim My2CantileverDeadweight_ser As Double = mBeamSW_N * mSpan2 ^ 2 / 2

        '*************************************************************************
        ' Span 1 checked at bottom of flange for stresses, see 5.3(2). i.e. points 0, 1 and 2. (fig 5.6)
        '*************************************************************************
        Dim sigma_My_ser As Double = (My_Ed_max_ser + Myy1SpanDeadweight_ser) / _section.Zmajor
        Dim sigma_Mz0_ser As Double = 0
        ' Minor-axis stress varies linearly across the flange. It is zero at the web line (point
        ' 0), reduced at the wheel contact point 1 by (B/2 - n)/(B/2), and full at the flange tip
        ' (point 2). The factor 2 applies the lateral moment to half the minor-axis modulus,
        ' matching the 0.5*Mz.Rd used in the LTB report.
        Dim sigma_Mz1_ser As Double = 2 * Mz_Ed_max_ser / _section.Zminor * (0.5 * _section.Bflange - mWheelDistance) / (0.5 * _section.Bflange)
        Dim sigma_Mz2_ser As Double = 2 * Mz_Ed_max_ser / _section.Zminor

        'Local flange stresses from wheel loads (table 5.2)
        Dim sigma_x_j0_Ed_ser As Double = mStressFactors(0, 1) * mFzWheel_ser / _section.Tflange ^ 2
        Dim sigma_x_j1_Ed_ser As Double = mStressFactors(1, 1) * mFzWheel_ser / _section.Tflange ^ 2
        Dim sigma_x_j2_Ed_ser As Double = mStressFactors(2, 1) * mFzWheel_ser / _section.Tflange ^ 2
        Dim sigma_y_j0_Ed_ser As Double = mStressFactors(0, 2) * mFzWheel_ser / _section.Tflange ^ 2
        Dim sigma_y_j1_Ed_ser As Double = mStressFactors(1, 2) * mFzWheel_ser / _section.Tflange ^ 2
        Dim sigma_y_j2_Ed_ser As Double = mStressFactors(2, 2) * mFzWheel_ser / _section.Tflange ^ 2

        'Combine local and global stresses
        sigma_x_j0_Ed_ser = Math.Abs(sigma_x_j0_Ed_ser) + sigma_My_ser + sigma_Mz0_ser
        sigma_x_j1_Ed_ser = Math.Abs(sigma_x_j1_Ed_ser) + sigma_My_ser + sigma_Mz1_ser
        sigma_x_j2_Ed_ser = Math.Abs(sigma_x_j2_Ed_ser) + sigma_My_ser + sigma_Mz2_ser

        '*************************************************************************
        ' Equivalent stress (7.2d)
        '*************************************************************************
        Dim sigma_eq0_ser As Double = Math.Sqrt(sigma_x_j0_Ed_ser ^ 2 + sigma_y_j0_Ed_ser ^ 2 + sigma_x_j0_Ed_ser * Math.Abs(sigma_y_j0_Ed_ser))
        Dim sigma_eq1_ser As Double = Math.Sqrt(sigma_x_j1_Ed_ser ^ 2 + sigma_y_j1_Ed_ser ^ 2 + sigma_x_j1_Ed_ser * Math.Abs(sigma_y_j1_Ed_ser))
        Dim sigma_eq2_ser As Double = Math.Sqrt(sigma_x_j2_Ed_ser ^ 2 + sigma_y_j2_Ed_ser ^ 2 + sigma_x_j2_Ed_ser * Math.Abs(sigma_y_j2_Ed_ser))

        ' Dividing by `mFy` alone means the γM.ser shown in the report text is effectively 1. The
        ' largest of the three point ratios becomes `mIR_7_5_1`.
        Dim IR_7_5_1_0 As Double = sigma_eq0_ser / mFy
        Dim IR_7_5_1_1 As Double = sigma_eq1_ser / mFy
        Dim IR_7_5_1_2 As Double = sigma_eq2_ser / mFy
        mIR_7_5_1 = Math.Max(Math.Max(IR_7_5_1_0, IR_7_5_1_1), IR_7_5_1_2)

        '*************************************************************************
        '  Span 2. Major and minor moments at R2
        '*************************************************************************
        mf_xEd2_ser = (Myy2Cantilever_ser + My2CantileverDeadweight_ser) / _section.Zmajor + 2 * Mzz2Cantilever_ser / _section.Zminor
        mf_yEd2_ser = 0
        ' With `mf_yEd2_ser` fixed at zero, this reduces to |`mf_xEd2_ser`|. The minus sign in the
        ' cross term has no effect here.
        mEquivStress2 = Math.Sqrt(mf_xEd2_ser ^ 2 + mf_yEd2_ser ^ 2 - mf_xEd2_ser * mf_yEd2_ser)
        mIR_7_5_2 = mEquivStress2 / mFy

        'Web shear. Conservative, assume distributed loading
        mTor_Ed1_ser = mFzTotal_ser / (_section.Depth * _section.tweb)
        mTor_Ed2_ser = mFzTotal_ser * mSpan2 / mSpan1 / (_section.Depth * _section.tweb)
        mTor_Ed2_ser = Math.Max(mTor_Ed1_ser, mTor_Ed2_ser)
        ' Divides by the shear yield stress fy/√3. Example: fy = 275 gives 158.8, so a shear
        ' stress of 40 gives IR ≈ 0.25.
        mIR_7_5_shear = mTor_Ed2_ser / (mFy / Math.Sqrt(3))

        Dim strTemp As String
        strTemp = "7.5 Reversible behaviour"
        AddCalcDetails(strTemp)
        strTemp = "Stress state check"
        AddCalcDetails(strTemp)
        strTemp = " Shear in web (shear in flange taken as zero)"
        AddCalcDetails(strTemp)
        strTemp = " " & mchrTau & "_Ed.ser = max web shear stress = " & Format(mTor_Ed2_ser, "0.0")
        AddCalcDetails(strTemp)
        strTemp = "  IR = (7.2b) / ( fy / " & mchrGamma & "M.ser) = " & mIR_7_5_shear.ToString("0.00")
        AddCalcDetails(strTemp)

        strTemp = " The flange local stresses from wheel loads are calculated previously (table 5.2."
        AddCalcDetails(strTemp)
        strTemp = " Check for load mid of span1 or one wheel set at mid span1 and at end of for cantilevers."
        AddCalcDetails(strTemp)
        strTemp = " Span 1 load gives wheel load effects, check for beam moments (only) at R2 for cantilevers."
        AddCalcDetails(strTemp)
        strTemp = " My.Ed.ser includes the beam selfweight. "
        AddCalcDetails(strTemp)
        ' Both values add span 1 self-weight and divide by 1,000,000 for display. The first is the
        ' centred-trolley moment and the second is the single-wheel-set moment, so the reader can
        ' see which one governed.
        strTemp = "For trolley at span1 centre My.Ed.ser= " & ((Myy1SpanSingleWheelLoad_ser + Myy1SpanDeadweight_ser) / 1000000.0).ToString("0.00") & _
                  " One wheel set, My.ED.ser = " & ((My1WheelLoadSpan_ser + Myy1SpanDeadweight_ser) / 1000000.0).ToString("0.00")
        AddCalcDetails(strTemp)
        strTemp = " Check the bottom of the flange, where x0 stress is +ve and y0 stress is -ve."
        AddCalcDetails(strTemp)
        strTemp = " Span 1.  (refer to fig 5.6) "
        AddCalcDetails(strTemp)
        strTemp = " At 0. " & mchrSigma & "_x.Ed.ser0 = My.Ed.ser/elastic modulus (major)  + " & mchrSigma & "_ox.Ed.se0"
        AddCalcDetails(strTemp)
        strTemp = "        " & mchrSigma & "_y.Ed.ser0 = " & Format(mf_oyEdser, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " At 1. " & mchrSigma & "_x.Ed.ser1 =  My.Ed.ser/elastic modulus (major) + minor axis moment stress + " & mchrSigma & "_ox.Ed.ser1"
        AddCalcDetails(strTemp)
        ' Recomputes the point 1 transverse local stress directly, because `sigma_y_j1_Ed_ser` is
        ' never combined with global stresses.
        strTemp = "        " & mchrSigma & "_y.Ed.ser1= " & Format(mStressFactors(1, 2) * mFzWheel_ser / _section.Tflange ^ 2, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " At 2. " & mchrSigma & "_x.Ed.ser = My.Ed.ser/elastic modulus (major) + Mz.Ed.ser/elastic modulus (minor) + " & mchrSigma & "_ox.Ed.ser2"
        AddCalcDetails(strTemp)
        strTemp = "        " & mchrSigma & "_y.Ed.ser= 0"
        AddCalcDetails(strTemp)
        strTemp = " (7.2d).   At  0 = " & sigma_eq0_ser.ToString("0.00") & "     at 1 = " & sigma_eq1_ser.ToString("0.00") & "     at 2 = " & sigma_eq2_ser.ToString("0.00")
        AddCalcDetails(strTemp)
        strTemp = " IR = (7.2d) / (fy / " & mchrGamma & "M.ser) = " & Format(mIR_7_5_1, "0.00")
        AddCalcDetails(strTemp)

        ' The span 2 lines are reported only for cantilevers, although the span 2 results above
        ' are calculated in every case.
        If mIsCantilever Then
            strTemp = " Span 2. Check major and minor moments at R2."
            AddCalcDetails(strTemp)
            strTemp = " " & mchrSigma & "_x.Ed2.ser = My.Ed.ser/elastic modulus (major) + Mz.Ed.ser/elastic modulus (minor)"
            AddCalcDetails(strTemp)
            strTemp = " " & mchrSigma & "_x.Ed2.ser= " & Format((Myy2Cantilever_ser + My2CantileverDeadweight_ser) / _section.Zmajor, "0.00") & " + " & Format(2 * Mzz2Cantilever_ser / _section.Zminor, "0.0")
            AddCalcDetails(strTemp)
            strTemp = " " & mchrSigma & "_y.Ed.ser= 0"
            AddCalcDetails(strTemp)
            strTemp = " (7.2d) = " & Format(mEquivStress2, "0.00")
            AddCalcDetails(strTemp)
            strTemp = " IR = (7.2d) / ( fy / " & mchrGamma & "M.ser) = " & Format(mIR_7_5_2, "0.00")
            AddCalcDetails(strTemp)
        End If

        strTemp = " "
        AddCalcDetails(strTemp)
    End Sub

    ''******************************************************************************************
    ''  <summary>
    ''  Calculate the resistance of the bottom flange to local loading
    ''  </summary >
    ''******************************************************************************************
    Private Sub GetFlangeLocalResistance()
        Dim m As Double
        Dim xe As Double
        Dim xw As Double
        Dim n As Double
        Dim leffSpanD As Double
        Dim leffEnd As Double
        Dim leffEndD As Double
        Dim leffEndC As Double

        'Ff,Rd = leff * tf ^ 2 * fyf / (4 * m * gammaM1) * (1-(sigmaEd / (fy / gammaM0)) ^ 2)

        Dim strTemp As String
        strTemp = "6.7 Resistance of bottom flanges to wheel loads"
        AddCalcDetails(strTemp)

        xw = mWheelCentres
        xe = mEndDistanceXe
        n = mWheelDistance
        ' Lever arm from the web-to-flange root to the wheel contact: half the outstand, less 0.8
        ' × root radius, less the wheel distance n. Example: B = 150, tw = 8, r = 10, n = 20 gives
        ' 71 - 8 - 20 = 43.
        m = 0.5 * (_section.Bflange - _section.tweb) - 0.8 * _section.radius - n

        strTemp = "m= " & Format(m, "0.00") & "  " & "n= " & n & "  " & "xw= " & xw & "  " & "xe= " & xe
        AddCalcDetails(strTemp)
        strTemp = "tf= " & Format(_section.Tflange, "0.00")
        AddCalcDetails(strTemp)

        'Wheel remote from the beam end
        If xw >= 5.656854249492381 * (m + n) Then
            leffSpanD = 5.656854249492381 * (m + n)
        Else
            leffSpanD = 2.8284271247461903 * (m + n) + 0.5 * xw
        End If

        strTemp = "Wheel remote (tbl 6.2 (b)) l_eff= " & Format(leffSpanD, "0.00")
        AddCalcDetails(strTemp)

        'Wheel at the beam end
        If xe <= 2.8284271247461903 * (m + n) Then
            mFlangeEndCheckNotRequired = False
            If mHaveEndSupport = True Then
                ' Supported end: the full length uses the (m+n)²/xe term. When the wheel spacing
                ' is shorter than that length, the reduced formula takes the average of xe and xw.
                leffEndD = 2.8284271247461903 * (m + n) + xe + (2 * (m + n) ^ 2 / xe)

                If xw >= leffEndD Then
                    leffEnd = leffEndD
                Else
                    leffEnd = (2 ^ 0.5) * (m + n) + (xe + xw) / 2 + (m + n) ^ 2 / xe
                End If

                strTemp = "End supported (tbl 6.2 (d)) l_eff= " & Format(leffEnd, "0.00")
                AddCalcDetails(strTemp)

            Else
                ' Unsupported end: the basic length grows with xe/m, then is capped by the length
                ' from the wheel spacing, 2√2(m+n) + xe or √2(m+n) + (xw + xe)/2. m must be
                ' non-zero here.
                leffEnd = 2 * (m + n) * (xe / m + Math.Sqrt(1 + (xe / m) ^ 2))
                leffEndD = 2.8284271247461903 * (m + n) + xe

                If xw >= leffEndD Then
                    leffEndC = 2.8284271247461903 * (m + n) + xe
                    If leffEnd > leffEndC Then leffEnd = leffEndC
                Else
                    leffEndC = (2 ^ 0.5) * (m + n) + (xw + xe) / 2
                    If leffEnd > leffEndC Then leffEnd = leffEndC
                End If

                strTemp = "End unsupported (tbl 6.2 (c)) l_eff= " & Format(leffEnd, "0.00")
                AddCalcDetails(strTemp)
            End If
        Else
            mFlangeEndCheckNotRequired = True
        End If

        'Max span moment including the beam selfweight
        Dim Mmax As Double
        ' Unlike the service checks, this uses the ULS total `mFzTotal` with the centred-trolley
        ' formula, plus self-weight factored by 1.35.
        Mmax = mFzTotal / 2 * (mSpan1 - mWheelCentres) / 2 + 1.35 * mBeamSW_N * mSpan1 ^ 2 / 8

        'Span stress.
        Dim Stress As Double
        ' Global bending stress is taken at the flange mid-thickness, half of (depth - tf) from
        ' the neutral axis.
        Stress = Mmax * 0.5 * (_section.Depth - _section.Tflange) / _section.Ixx

        ' The divisions by 1 stand for γM1 and γM0 in the formula above. The resistance is reduced
        ' by 1 - (σ/fy)². Example: σ/fy = 0.5 keeps 75% of the plain resistance.
        mFfRd_span = leffSpanD * _section.Tflange ^ 2 * mFy / 1 / (4 * m) * (1 - (Stress / (mFy / 1)) ^ 2)

        'Load correction for wheel spacing
        mIRflangeSpan = Math.Abs(mK_superimposed * mFzWheel / mFfRd_span)

        strTemp = "Load at point of max beam moment (middle of span1)"
        AddCalcDetails(strTemp)
        strTemp = "f_f.Ed from Myy (MPa) = " & Format(Stress, "0.00")
        AddCalcDetails(strTemp)
        strTemp = "Ff.Rd (span) (kN) = " & Format(mFfRd_span * N_kN, "0.00")
        AddCalcDetails(strTemp)

        'No global bending stress at the beam end
        Stress = 0

        If mFlangeEndCheckNotRequired Then
            strTemp = "Load at beam end"
            AddCalcDetails(strTemp)
            strTemp = "Xe > 2 * sqr(2) * (m+n). Check not required"
            AddCalcDetails(strTemp)
            mIRflangeEnd = 0
        Else
            ' Global stress is zero at the beam end, so the reduction factor is 1 here. This line
            ' does not square the stress term, unlike the span formula.
            mFfRd_end = leffEnd * _section.Tflange ^ 2 * mFy / 1 / (4 * m) * (1 - Stress / (mFy / 1))

            'Load correction for wheel spacing
            mIRflangeEnd = Math.Abs(mK_superimposed * mFzWheel / mFfRd_end)

            strTemp = "Load at beam end"
            AddCalcDetails(strTemp)
            strTemp = "f_f.Ed from Myy (MPa) = " & Format(Stress, "0.00")
            AddCalcDetails(strTemp)
            strTemp = "Ff.Rd (end) (kN) = " & Format(mFfRd_end * N_kN, "0.00")
            AddCalcDetails(strTemp)

        End If

        strTemp = "IRs for flange local loading."
        AddCalcDetails(strTemp)
        strTemp = "For wheels closer than 1.5B the applied wheel load Fz.Ed is increased by k = " & mK_superimposed.ToString("0.00")
        AddCalcDetails(strTemp)
        strTemp = "At span k*Fz.Ed/Ff.Rd = " & Format(mIRflangeSpan, "0.000")
        AddCalcDetails(strTemp)
        strTemp = "At end  k*Fz.Ed/Ff.Rd = " & Format(mIRflangeEnd, "0.000") & vbCrLf
        AddCalcDetails(strTemp)
    End Sub

    ''******************************************************************************************
    ''  <summary>
    ''  Calculate resistance against lateral torsional buckling (LTB)
    ''  </summary >
    ''******************************************************************************************
    Private Sub GetLTB_Assessment()
        ' The `New cMessage` instance is replaced by each item of the collections in the loops
        ' below.
        Dim oMessage As New cMessage
        Dim colMessages As New Collection

        Dim oEuro3_2005 As cEurocode3_2005
        Dim strTemp As String

        strTemp = "Annex A, Assessment of LTB"
        AddCalcDetails(strTemp)
        strTemp = "Ignore the torsion component as the structural model is to use the bottom flange to take the lateral load, see 5.6.2 (4)"
        AddCalcDetails(strTemp)

        'Compression flange buckling lengths
        mSpan1_Lc = mSpan1 * mSpan1_K_LTB
        mSpan2_Lc = mSpan2 * mSpan2_K_LTB
        mSpan_Lc = Math.Max(mSpan1_Lc, mSpan2_Lc)
        strTemp = "span 1 compression flange buckling length = K_LTB1 * span 1= " & mSpan1_K_LTB & "x" & mSpan1 & " = " & Format(mSpan1_Lc, "0.0")
        AddCalcDetails(strTemp)

        If mIsCantilever Then
            strTemp = "span 2 compression flange buckling length = K_LTB2 * span 2= " & mSpan2_K_LTB & "x" & mSpan2 & " = " & Format(mSpan2_Lc, "0.0")
            AddCalcDetails(strTemp)
        End If
        strTemp = "Maximum compression flange buckling length = " & Format(mSpan_Lc, "0.0")
        AddCalcDetails(strTemp)

        'Span 1 design moments
        mMyy1_Ed = mFzTotal * mSpan1 / 4
        mMzz1_Ed = mFyTotal * mSpan1 / 4
        ' Span 1 design moment uses the centred-trolley form F/2 × (L - xw)/2 with the ULS totals.
        ' These values replace the F·L/4 results just above them.
        mMyy1_Ed = mFzTotal / 2 * (mSpan1 - mWheelCentres) / 2
        mMzz1_Ed = mFyTotal / 2 * (mSpan1 - mWheelCentres) / 2

        'Cantilever design moments
        If mIsSimple = True Then
            mMyy2_Ed = 0
            mMzz2_Ed = 0
        Else
            ' A continuous-beam cantilever takes the full trolley load at the full span2 arm. A
            ' simple beam has no cantilever moment.
            mMyy2_Ed = mFzTotal * mSpan2
            mMzz2_Ed = mFyTotal * mSpan2
        End If

        oEuro3_2005 = New cEurocode3_2005

        ' All properties must be set before `CodeCheck`, because `Chi_LT`, `MbyRd` and `MczRd` are
        ' read from this object only after it runs. Partial factors are 1, axial load and shear
        ' are zero, and the C1/C2 values are fixed.
        With oEuro3_2005
            .Section = _section
            .Rolled = mIsRolled
            .Welded = Not mIsRolled
            .GammaM0 = 1
            .GammaM1 = 1
            'Imperfection factors EC3-1-1. Table 6.5
            .aLT_a = 0.21
            .aLT_b = 0.34
            .aLT_c = 0.49
            .aLT_d = 0.76
            .Lb = mSpan_Lc    ' effective length
            .LcolY = 0
            .LcolZ = 0
            .cMlt = 1.0
            'There is only a bending moment present, no axial forces
            .Cmy = 1
            .Cmz = 1
            'C1 and C2 factors
            .C1LTB = 1.4
            .C2LTB = -0.6
            .kLTB = 1
            .Neta = 1.0
            .Fy = mFy ' Mpa
            .Fu = 1.4 * mFy 'Mpa
            .Pdaxial = 0.0
            .MdMajor = 0.0
            .MdMinor = 0.0
            .VSd = 0.0           ' Do not include selfweight reaction
            .CodeCheck()
        End With

        '*************************************************************************
        ' Write errors and warnings
        '*************************************************************************
        Me.lstErrors.Items.Clear()
        Me.lstErrors.Visible = False
        Me.lstWarnings.Items.Clear()
        Me.lstWarnings.Visible = False

        colMessages = oEuro3_2005.ErrorsCollection
        If colMessages.Count > 0 Then
            Beep()
            Me.lstErrors.Visible = True
            For Each oMessage In colMessages
                DisplayListError(lstErrors, oMessage.Message)
            Next
        End If

        colMessages = oEuro3_2005.WarningsCollection
        If colMessages.Count > 0 Then
            For Each oMessage In colMessages
            Next
        End If

        '*************************************************************************
        ' * Span and cantilever calculation
        '*************************************************************************
        mChiLT = oEuro3_2005.Chi_LT
        mMy_Rd = oEuro3_2005.MbyRd
        mMz_Rd = oEuro3_2005.MczRd

        ' Design moments are converted with `Nmm_kNm` to the units of the resistances. The
        ' minor-axis ratios are doubled, so each is Mz.Ed against half of Mz.Rd, as the report
        ' text states.
        mIR_LTB_Myy1 = mMyy1_Ed * (Nmm_kNm) / mMy_Rd
        mIR_LTB_Mzz1 = 2 * mMzz1_Ed * Nmm_kNm / mMz_Rd
        mIR_LTB_Myy2 = mMyy2_Ed * (Nmm_kNm) / mMy_Rd
        mIR_LTB_Mzz2 = 2 * mMzz2_Ed * Nmm_kNm / mMz_Rd

        strTemp = "Interaction checks" & vbCrLf
        AddCalcDetails(strTemp)

        strTemp = "Resistance moments"
        AddCalcDetails(strTemp)
        strTemp = " X_LT (1993-1-1, 6.3.2.3(1)) = " & Format(mChiLT, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " Mb.Rd (1993-1-1) = " & Format(mMy_Rd, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " Mz.Rd (1993-1-1) = " & Format(mMz_Rd, "0.00")
        AddCalcDetails(strTemp)

        strTemp = "Design moments (kNm)"
        AddCalcDetails(strTemp)
        strTemp = "Span 1"
        AddCalcDetails(strTemp)
        strTemp = " My.Ed = " & Format(mMyy1_Ed * Nmm_kNm, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " Mz.Ed = " & Format(mMzz1_Ed * Nmm_kNm, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " My.Ed/My.Rd (major axis bending) = " & Format(mIR_LTB_Myy1, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " Mz.Ed/0.5*Mz.Rd (minor axis bending) = " & Format(mIR_LTB_Mzz1, "0.00")
        AddCalcDetails(strTemp)
        ' The Eq (A.1) total is the sum of the two ratios and is only reported here, not stored.
        strTemp = " Eq (A.1) total  = " & Format(mIR_LTB_Myy1 + mIR_LTB_Mzz1, "0.00")
        AddCalcDetails(strTemp)

        strTemp = "Span 2"
        AddCalcDetails(strTemp)
        strTemp = " My.Ed = " & Format(mMyy2_Ed * Nmm_kNm, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " Mz.Ed = " & Format(mMzz2_Ed * Nmm_kNm, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " My.Ed/My.Rd (major axis bending) = " & Format(mIR_LTB_Myy2, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " Mz.Ed/0.5*Mz.Rd (minor axis bending) = " & Format(mIR_LTB_Mzz2, "0.00")
        AddCalcDetails(strTemp)
        strTemp = " Eq (A.1) total  = " & Format(mIR_LTB_Myy2 + mIR_LTB_Mzz2, "0.00")
        AddCalcDetails(strTemp)

        strTemp = ""
        AddCalcDetails(strTemp)
    End Sub

    ''******************************************************************************************
    ''  <summary>
    ''  Get serviceability displacements and ULS reactions
    ''  </summary >
    ''******************************************************************************************
    Private Sub GetDisplacementsReactions()
        ' Unfactored trolley weight plus safe working load, used only for the cantilever
        ' deflection.
        Dim SumLoads As Double = mTrolleyWeight + mSWL

        Dim BeamSelfWeightDistributedLoad_N As Double
        Dim Reaction1BeamSelfWeight_N As Double
        Dim Reaction2BeamSelfWeight_N As Double
        Dim Reaction1TrolleySpan1_N As Double
        Dim Reaction2TrolleySpan1_N As Double
        Dim Reaction1TrolleySpan2_N As Double
        Dim Reaction2TrolleySpan2_N As Double
        Dim strTemp As String

        If mIsSimple Then
            'Simply supported beam
            mBeamSW_kg = mBeamSW_kg * (mSpan1 + (2 * mEndDistanceXe)) / 1000 ' self weight is distributed over the full beam length

            'Beam weight load. Load factor 1.35
            Reaction1BeamSelfWeight_N = 1.35 * mBeamSW_N * (mSpan1 + (2 * mEndDistanceXe)) / 2

            'span 1.
            Reaction1TrolleySpan1_N = mFzTotal * (mSpan1 - (mWheelCentres / 2)) / mSpan1
            Reaction2TrolleySpan1_N = mFzTotal - Reaction1TrolleySpan1_N
            mReaction1 = (mFzTotal * (mSpan1 - (mWheelCentres / 2)) / mSpan1) + Reaction1BeamSelfWeight_N
            ' Both reactions take the larger, R1-side value, since the trolley can run to either
            ' support.
            mReaction2 = mReaction1
        Else
            'Continuous beam span
            mBeamSW_kg = mBeamSW_kg * (mSpan1 + mSpan2 + (2 * mEndDistanceXe)) / 1000 ' self weight is distributed over the full beam length

            'Beam weight moment about R1
            BeamSelfWeightDistributedLoad_N = (((mSpan1 + mSpan2 + mEndDistanceXe) ^ 2) - (mEndDistanceXe ^ 2)) / 2

            'Reaction 2. Beam weight load
            Reaction2BeamSelfWeight_N = 1.35 * mBeamSW_N * BeamSelfWeightDistributedLoad_N / mSpan1

            'Reaction 1. Beam Weight load
            Reaction1BeamSelfWeight_N = 1.35 * mBeamSW_N * (mSpan1 + mSpan2 + 2 * mEndDistanceXe) - Reaction2BeamSelfWeight_N

            'span 1.
            Reaction1TrolleySpan1_N = mFzTotal * (mSpan1 - (mWheelCentres / 2)) / mSpan1
            Reaction2TrolleySpan1_N = mFzTotal - Reaction1TrolleySpan1_N

            'span 2.
            Reaction1TrolleySpan2_N = -mFzTotal * (mSpan2 - (mWheelCentres / 2)) / mSpan1
            Reaction2TrolleySpan2_N = mFzTotal * (mSpan1 + mSpan2 - (mWheelCentres / 2)) / mSpan1

            'Max combined reaction at R1
            Dim Reactionspan1CombinedR1 As Double
            Dim Reactionspan2CombinedR1 As Double

            Reactionspan1CombinedR1 = (mFzTotal * (mSpan1 - mWheelCentres / 2) / mSpan1) + Reaction1BeamSelfWeight_N
            Reactionspan2CombinedR1 = Reaction1TrolleySpan2_N + Reaction1BeamSelfWeight_N

            ' Keeps whichever R1 combination has the larger magnitude, so an uplift case can be
            ' stored as a negative value.
            If Math.Abs(Reactionspan1CombinedR1) > Math.Abs(Reactionspan2CombinedR1) Then
                mReaction1 = Reactionspan1CombinedR1
            Else
                mReaction1 = Reactionspan2CombinedR1
            End If

            'reaction 2 with the trolley at the cantilever tip
            mReaction2 = (mFzTotal * (mSpan1 + mSpan2 - mWheelCentres / 2)) / mSpan1 + Reaction2BeamSelfWeight_N
        End If

        'Deflection.
        mDeflection1 = ((mSWL + mTrolleyWeight) * mSpan1 ^ 3) / (9840000 * _section.Imajor)
        Dim p As Double
        Dim Defl2 As Double
        Dim QL2 As Double
        ' Cantilever tip deflection has two parts. The first is the rotation at R2 from the
        ' trolley moment, turned into a tip displacement by × span2. The second is the
        ' cantilever's own bending under the load at span2 - xw/2.
        p = (SumLoads * ((mSpan2 - mWheelCentres / 2)))
        Defl2 = p * mSpan1 / (615000 * _section.Imajor)

        QL2 = Defl2 * mSpan2
        mDeflection2 = (QL2 + ((SumLoads) * (mSpan2 - mWheelCentres / 2) ^ 3) / (615000 * _section.Imajor))

        strTemp = "Beam reactions  ULS (kN)"
        AddCalcDetails(strTemp)

        If mIsSimple Then
            strTemp = "Trolley in span 1."
            AddCalcDetails(strTemp)
            strTemp = "Reaction (max).  Beam weight = " & Format(Reaction1BeamSelfWeight_N * N_kN, "0.00") & "  " & "Load = " & Format(Reaction1TrolleySpan1_N * N_kN, "0.00")
            AddCalcDetails(strTemp)
            strTemp = "Reaction (min).  Beam weight = " & Format(Reaction1BeamSelfWeight_N * N_kN, "0.00") & "  " & "Load = " & Format(Reaction2TrolleySpan1_N * N_kN, "0.00")
            AddCalcDetails(strTemp)
        Else
            If mIsCantilever Then
                strTemp = "Trolley in span 1 at R1."
                AddCalcDetails(strTemp)
                strTemp = "Reaction 1.  Beam weight = " & Format(Reaction1BeamSelfWeight_N * N_kN, "0.00") & "  " & "Load = " & Format(Reaction1TrolleySpan1_N * N_kN, "0.00")
                AddCalcDetails(strTemp)
                strTemp = "Reaction 2.  Beam weight = " & Format(Reaction2BeamSelfWeight_N * N_kN, "0.00") & "  " & "Load = " & Format(Reaction2TrolleySpan1_N * N_kN, "0.00")
                AddCalcDetails(strTemp)

                strTemp = "Trolley at span 2 tip, load at (span2 - Xw/2)."
                AddCalcDetails(strTemp)
                strTemp = "Reaction 1.  Beam weight = " & Format(Reaction1BeamSelfWeight_N * N_kN, "0.00") & "  " & "Load = " & Format(Reaction1TrolleySpan2_N * N_kN, "0.00")
                AddCalcDetails(strTemp)
                strTemp = "Reaction 2.  Beam weight = " & Format(Reaction2BeamSelfWeight_N * N_kN, "0.00") & "  " & "Load = " & Format(Reaction2TrolleySpan2_N * N_kN, "0.00")
                AddCalcDetails(strTemp)
            End If
        End If

        strTemp = ""
        AddCalcDetails(strTemp)

        strTemp = "Beam SLS (serviceability) displacements  (mm)"
        AddCalcDetails(strTemp)

        strTemp = "Trolley mid span 1.  Displacement = " & Format(mDeflection1, "0.00")
        AddCalcDetails(strTemp)

        ' Deflection limits are span/500 for span 1 and span/250 for the cantilever. A breach only
        ' adds a warning line to the report.
        If mDeflection1 > mSpan1 / 500 Then
            strTemp = "Warning. 1993-6, table 7.2 c)  d.pay > L/500 )"
            AddCalcDetails(strTemp)
        End If

        If mIsCantilever Then
            strTemp = "Trolley at span 2 tip, load at (span2 - Xw/2).  Load displacement = " & Format(mDeflection2, "0.00")
            AddCalcDetails(strTemp)

            If mDeflection2 > mSpan2 / 250 Then
                strTemp = "Warning. 1993-6, table 7.2 c)  d.pay > L/250 )"
                AddCalcDetails(strTemp)
            End If
        End If

    End Sub

    ''******************************************************************************************
    ''  <summary>
    ''  Clear any results from the results panel
    ''  </summary >
    ''******************************************************************************************
    Private Sub ClearResults()
        Me.lblResults1.Text = ""
        Me.lblResults2.Text = ""
        Me.lblResults3.Text = ""
        Me.lblResults4.Text = ""
        Me.lblResults5.Text = ""
        Me.lblResults6.Text = ""
        Me.lblResults7.Text = ""
        Me.lblResults8.Text = ""
        ' Resets the background colour as well as the text for these two labels, so earlier
        ' colouring does not carry over to the next result.
        Me.lblResults8.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults9.Text = ""
        Me.lblResults10.Text = ""
        Me.lblResults10.BackColor = System.Drawing.SystemColors.Control
        ' Hides the IR labels, and then the pass/fail labels further down, so no earlier outcome
        ' shows while the results are blank.
        Me.lblIR1.Visible = False
        Me.lblIR2.Visible = False
        Me.lblIR3.Visible = False
        Me.lblIR4.Visible = False
        Me.lblIR5.Visible = False
        Me.lblIR20.Visible = False
        Me.lblIR21.Visible = False
        Me.lblIR22.Visible = False
        Me.lblIR23.Visible = False
        Me.lblIR24.Visible = False


        Me.lblIR6.Visible = False
        Me.lblIR7.Visible = False
        Me.lblIR8.Visible = False
        Me.lblIR9.Visible = False
        Me.lblIR10.Visible = False
        Me.lblIR11.Visible = False
        Me.lblIR12.Visible = False
        Me.lblIR13.Visible = False
        Me.lblIR14.Visible = False

        Me.lblPassFail_span_6_7.Visible = False
        Me.lblPassFail_end_6_7.Visible = False
        Me.lblPassFail_7_5_1.Visible = False
        Me.lblPassFail_7_5_2.Visible = False
        Me.lblPassFail_span_A_1.Visible = False
        Me.lblPassFail_end_A_1.Visible = False
    End Sub

#End Region


End Class
