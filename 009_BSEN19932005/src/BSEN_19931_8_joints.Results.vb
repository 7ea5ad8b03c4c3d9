Imports BS_EN_1993_2005.modGlobalFunctions



Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer



    Private Sub DisplayResults()
        'Display the results
        'displays:
        '    joint type
        '    messages
        '    IR table


        'local variables

        Dim i As Short
        Dim msg As String

        Dim var As Double
        Dim cMessage As cMessageJoint

        msg = ""
        ' mcMessages is not cleared here, so each call appends the balance messages again.
        ClearDisplay() 'Clear the display


        'need to present messages correctly based on the jiont type
        Select Case True
            Case mIs_Kgap Or mIs_Kolap

                var = mN_Ed(1) * (Math.Sin(mTheta(1))) + mN_Ed(2) * (Math.Sin(mTheta(2)))
                Dim absmax = Math.Max(Math.Abs(mN_Ed(1) * (Math.Sin(mTheta(1)))), Math.Abs(mN_Ed(2) * (Math.Sin(mTheta(2)))))
                ' When the sum is nonzero at least one component is nonzero, so absmax is positive
                ' and the ratio below cannot divide by zero.
                If var <> 0.0# Then
                    cMessage = New cMessageJoint
                    ' Internal values are multiplied by mcvP only for display.
                    cMessage.Message = "Sum of N(i)Ed*Sin(theta(i)) is " & Format(var * mcvP, "0.00") & "  kN"
                    mcMessages.Add(cMessage)

                    'Give warning
                    If Math.Abs(var) / absmax > 0.2 Then
                        cMessage = New cMessageJoint
                        cMessage.Message = "The out-of-balance vertical load is > 20% of greatest brace vertical component"
                        mcMessages.Add(cMessage)
                    End If
                End If
            Case mIs_2KT
                var = mN_Ed(1) * (Math.Sin(mTheta(1))) + mN_Ed(2) * (Math.Sin(mTheta(2))) + mN_Ed(3) * (Math.Sin(mTheta(3)))
                If var <> 0.0# Then
                    cMessage = New cMessageJoint
                    cMessage.Message = "Sum of N(i)Ed.Sin(theta(i)) is " & Format(var * mcvP, "0.00") & "  kN"
                    mcMessages.Add(cMessage)
                End If
        End Select


        i = 1

        ' Messages are numbered from 1, with a blank line between them.
        For Each cMessage In mcMessages
            msg = msg & i & " " & cMessage.Message & vbNewLine & vbNewLine
            i = i + 1
        Next

        txtMessages.Text = msg

        'Display information about joints
        lblOut_0.Text = "Joint type is     " & mJointType
        lblOut_1.Text = "Chord stress n   = " & Format(m_nRHS, "0.00")
        lblOut_2.Text = "Joint factor kn  = " & Format(fnc_kn(), "0.00")
        lblOut_3.Text = "β  = " & Format(mBeta, "0.00")
        lblOut_4.Text = "Ɣ  = " & Format(mGamma, "0.00")
        ' Select Case True takes the first true case, so the flags are tested in this order and
        ' only one layout is shown.
        Select Case True
            Case mIs_TY Or mIs_X
                lblOut_5.Text = "N1.Rd    = " & Format(mN_Rd(1) * mcvP, "0.00") & "   (" & mN_Rd_case(1) & ")"
                lblOut_6.Text = "Mip.1.Rd  =  " & Format(mMip_Rd(1) * mcvM, "0.00") & "   (" & mMip_Rd_case(1) & ")"
                lblOut_7.Text = "Mop.1.Rd  =  " & Format(mMop_Rd(1) * mcvM, "0.00") & "   (" & mMop_Rd_case(1) & ")"

                var = mIR(1, 1) + mIR(1, 2) + mIR(1, 3)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                lblRes_12.Text = mIR(1, 2).ToString("0.00  +")
                lblRes_13.Text = mIR(1, 3).ToString("0.00  =")
                lblRes_14.Text = var.ToString("0.00")
                PassFail(lblPassFail_0, var)

            Case mIs_Kgap
                lblOut_5.Text = "N1.Rd    = " & Format(mN_Rd(1) * mcvP, "0.00") & "   (" & mN_Rd_case(1) & ")"
                lblOut_6.Text = "N2.Rd    = " & Format(mN_Rd(2) * mcvP, "0.00") & "   (" & mN_Rd_case(2) & ")"
                var = mIR(1, 1)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a    ="
                lblRes_14.Text = var.ToString("0.00")
                PassFail(lblPassFail_0, var)

                ' CalcIR sets only column 1 for K gap joints, so columns 2 and 3 are zero and this
                ' sum equals the axial ratio of brace 2.
                var = mIR(2, 1) + mIR(2, 2) + mIR(2, 3)
                lblRes_20.Text = "Brace 2"
                lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                lblRes_22.Text = "n.a"
                lblRes_23.Text = "n.a    ="
                lblRes_24.Text = var.ToString("0.00")
                PassFail(lblPassFail_1, var)

                lblRes_30.Text = "Chord shear"
                lblRes_33.Text = "Np.Ed / N0.Rd ="
                lblRes_34.Text = mIR(0, 1).ToString("0.00")
                PassFail(lblPassFail_2, mIR(0, 1))

            Case mIs_Kolap
                lblOut_5.Text = "Ni.Rd    = " & Format(mN_Rd(1) * mcvP, "0.00") & "   (" & mN_Rd_case(1) & ")"
                lblRes_10.Text = "Brace i (2)"
                ' Row 2 matches the brace that CalcIR fills for overlap joints.
                i = 2
                var = mIR(i, 1)
                lblRes_11.Text = mIR(i, 1).ToString("0.00 ")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a    ="
                lblRes_14.Text = var.ToString("0.00")

                PassFail(lblPassFail_0, var)



            Case mIs_2KT
                lblOut_5.Text = "N1.Rd    = " & Format(mN_Rd(1) * mcvP, "0.00") & "   (" & mN_Rd_case(1) & ")"
                var = mIR(1, 1)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a   ="
                lblRes_14.Text = var.ToString("0.00")
                PassFail(lblPassFail_0, var)
                lblRes_40.Text = "Table 7.15 Vertical components summation checks"
                lblRes_41.Text = "N' = N(i) * Sin(Ɵ (i) )"
                lblRes_42.Text = "(N1'.Ed + N3'.Ed) / N1'.Rd ="
                lblRes_43.Text = mIR(1, 4).ToString("#0.00")
                PassFail(lblPassFail_3, mIR(1, 4))
                lblRes_44.Text = "N2'.Ed / N1'.Rd ="
                lblRes_45.Text = mIR(1, 5).ToString("#0.00")
                PassFail(lblPassFail_4, mIR(1, 5))


            Case Else
                ' With no joint flag set, the labels stay as ClearDisplay left them.
                MsgBox("Fall through in DisplayResults")
        End Select

    End Sub

    Private Sub CalcIR()
        'Calculate the interaction ratios table mIR
        'based on the joint and load type
        'RHS members in tension assumed to meet BS3643 requirement for endcaps
        'so that R_load_rhs_t=1.0
        'Note: Rev 19-I-09 checks that relavent to the brace/brace interaction design are made in
        '      other routines, namely   Rev-18-1-09-
        '                               Rev-19-1-09-
        '                               Rev-13-1-09-

        Dim i As Short
        Dim var As Double
        Dim var1 As Double
        Dim var2 As Double

        ' Rows 0 to 3 and columns 0 to 5. Row 0 holds the chord shear ratio for K gap joints and
        ' rows 1 to 3 hold the braces; column 0 is never used. Every element starts at zero, so a
        ' check a joint type does not set shows as 0.00.
        mIR = New Double(3, 5) {}         'set to zero for all elements

        AddCalcDetails(vbNewLine)
        AddCalcDetails("Code checks")


        'Follow different paths for the different joint types
        Select Case True
            Case mIs_TY Or mIs_X
                'Generally,there is only one brace so     i = 1 is chosen
                i = 1
                ' Ratios use magnitudes, so tension and compression are checked alike. A zero
                ' resistance gives an infinite ratio, which is cut to 99 below.
                mIR(i, 1) = (Math.Abs(mN_Ed(i) / mN_Rd(i)))                   'tension direct
                mIR(i, 2) = (Math.Abs(mMip_Ed(i) / mMip_Rd(i)))               'tension bending
                mIR(i, 3) = (Math.Abs(mMop_Ed(i) / mMop_Rd(i)))               'tesnion bending

                var = mIR(i, 1) + mIR(i, 2) + mIR(i, 3)
                AddCalcDetails("N1Ed/N1Rd = " & mIR(i, 1).ToString("0.00"))
                AddCalcDetails("M1Ed/M1Rd ip = " & mIR(i, 2).ToString("0.00"))
                AddCalcDetails("M1Ed/M1Rd op = " & mIR(i, 3).ToString("0.00"))
                AddCalcDetails("sum = " & var.ToString("0.00"))


            Case mIs_Kgap
                i = 1
                mIR(i, 1) = (Math.Abs(mN_Ed(i) / mN_Rd(i)))
                var = mIR(i, 1)
                AddCalcDetails("N1Ed/N1Rd = " & mIR(i, 1).ToString("0.00"))
                i = 2
                mIR(i, 1) = Math.Abs(mN_Ed(i) / mN_Rd(i))
                AddCalcDetails("N2Ed/N2Rd = " & mIR(i, 1).ToString("0.00"))

                'Chord shear
                var1 = mN_Ed(0) + mN_Ed(1) * Math.Cos(mTheta(1))
                var2 = mN_Ed(0) + mN_Ed(2) * Math.Cos(mTheta(2))
                mNp_Ed = Math.Max(Math.Abs(var1), Math.Abs(var2))
                mIR(0, 1) = Math.Abs(mNp_Ed / mN_Rd(0))

                'chord shear messages
                AddCalcDetails("Chord shear")
                AddCalcDetails("Possible chord axial loads in gap = " & (var1 * mcvP).ToString("0.00") & " or " & (var2 * mcvP).ToString("0.00"))
                AddCalcDetails("Abs.maximum of chord axial in gap = " & (mNp_Ed * mcvP).ToString("0.00"))

                AddCalcDetails("Chord shear IR = " & (mNp_Ed * mcvP).ToString("0.00") & " / " & (mN_Rd(0) * mcvP).ToString("0.00") & "= " & mIR(0, 1).ToString("0.00"))

            Case mIs_Kolap
                'One brace default to brace 2
                i = 2
                mIR(i, 1) = (Math.Abs(mN_Ed(i) / mN_Rd(i)))
                var = mIR(i, 1) + mIR(i, 2) + mIR(i, 3)
                AddCalcDetails("NiEd/NiRd = " & mIR(i, 1).ToString("0.00"))

            Case mIs_2KT
                'multiple checks, and alternative checks

                mIR(1, 1) = (Math.Abs(mN_Ed(1) / mN_Rd(1)))
                ' Vertical components of braces 1 and 3 together, over the vertical component of
                ' the brace 1 resistance. Example: N1 = 100 and N3 = 50, both at 90 degrees, with
                ' N1.Rd = 200 give 150/200 = 0.75. mN_Rd(1) and sin(theta 1) must be nonzero.
                mIR(1, 4) = (Math.Abs((mN_Ed(1) * (Math.Sin(mTheta(1))) + mN_Ed(3) * (Math.Sin(mTheta(3)))) / (mN_Rd(1) * (Math.Sin(mTheta(1))))))
                mIR(1, 5) = (Math.Abs(mN_Ed(2) * (Math.Sin(mTheta(2))) / (mN_Rd(1) * (Math.Sin(mTheta(1))))))

                AddCalcDetails("N1Ed/N1Rd = " & mIR(1, 1).ToString("0.00"))
                AddCalcDetails("vertical sum 1 check = " & mIR(1, 4).ToString("0.00"))
                AddCalcDetails("vertical sum 2 check = " & mIR(1, 5).ToString("0.00"))

            Case Else
                MsgBox("fall through, CalcIR")
        End Select


        ' Clamping covers rows 1 to mNumBraces only, so mNumBraces above 3 would index past the
        ' array, and row 0 is never clamped. A zero resistance gives an infinite ratio, which is
        ' cut to 99. A 0/0 ratio is NaN, fails the test and passes through unchanged.
        For i = 1 To mNumBraces
            If mIR(i, 1) > 99.0# Then
                mIR(i, 1) = 99.0#
            End If
            If mIR(i, 2) > 99.0# Then
                mIR(i, 2) = 99.0#
            End If
            If mIR(i, 3) > 99.0# Then
                mIR(i, 3) = 99.0#
            End If
            If mIR(i, 4) > 99.0# Then
                mIR(i, 4) = 99.0#
            End If
            If mIR(i, 5) > 99.0# Then
                mIR(i, 5) = 99.0#
            End If
        Next
    End Sub

    Private Sub CheckValidEccentricity()
        'EN1993-2005 Section 5.1.5 Check eccentricity
        Dim e As Double
        Dim cMessage As cMessageJoint

        'eccentricity measured in mm
        'positive sign means the center line of the braces falls 
        'below the centerline of the chord

        e = fncEccentricity(1, 2)

        ' The limits are fractions of mH(0), so mH(0) must be nonzero. An eccentricity of exactly
        ' 0.25 or -0.55 times h0 raises no message.
        If e / mH(0) > 0.25 Then
            cMessage = New cMessageJoint
            cMessage.Message = "Section 5.1.5 (5) Eccentricity = " & Format(e, "0.00") & " > 0.25 * h0"
            mcMessages.Add(cMessage)
            AddCalcDetails("Section 5.1.5 (5) Eccentricity = " & Format(e, "0.00") & " > 0.25 * h0")

        ElseIf e / mH(0) < -0.55 Then
            cMessage = New cMessageJoint
            cMessage.Message = "Section 5.1.5 (5)   Eccentricity = " & Format(e, "0.00") & " < -0.55 * h0"
            mcMessages.Add(cMessage)
            AddCalcDetails("Section 5.1.5 (5)   Eccentricity = " & Format(e, "0.00") & " < -0.55 * h0")

        End If
    End Sub

    Private Function fncEccentricity(ByVal i As Short, ByVal j As Short) As Double
        'Return eccentricity of brace i to brace j

        Dim w As Double
        Dim X As Double
        Dim e As Double

        'EN1993-2005  5.1.5
        '       >0 if brace centerlines are below chord centerline
        'Distance to intersection of brace centerlines along the line of action
        w = (mH(i) / (2.0# * Math.Sin(mTheta(i))) + mH(j) / (2.0# * Math.Sin(mTheta(j))) + mGap)
        'fraction of the way along the line of action
        X = (Math.Sin(mTheta(i)) * Math.Sin(mTheta(j))) / (Math.Sin(mTheta(i) + mTheta(j)))
        'eccentricity
        e = w * X - mH(0) / 2.0#
        ' Example: H1 = H2 = 100 at 45 degrees, gap 20 and H0 = 200 give w = 70.7 + 70.7 + 20 =
        ' 161.4, X = 0.5 and e = 80.7 - 100 = -19.3 mm. Braces whose angles sum to 180 degrees
        ' make sin(theta i + theta j) zero, which leaves X undefined.
        AddCalcDetails("chord vertical eccentricity = " & e.ToString("0") & " = " & (e / mH(0)).ToString("0.00") & " * H0")

        fncEccentricity = e
    End Function

    Private Sub Calc_BraceMoments(ByVal i As Short)
        'Calculate the brace moment capacities for the joint i
        'Called from all of the calc routines
        'EN1993-2005  7.4.2

        Dim MC As Double
        Dim ec As Double
        Dim c2 As Double
        Dim c3 As Double
        Dim colB As Double
        Dim c As Double

        AddCalcDetails("Calculating brace moment capacities")
        AddCalcDetails("brace " & i)

        'Calculate minimum capacity, M and effective width M, Channeled
        '       Mip1.Rd and Mop1.Rd
        If mBeta <= 0.85 Then

            MC = fnc_kn() * mFy(0) * (mt(0) ^ 2) * mH(i)
            ec = (1.0# / (2.0# * mNeta(i))) + (2.0# / Math.Sqrt(1.0! - mBeta)) + (mNeta(i) / (1.0! - mBeta))
            mMip_Rd(i) = MC * ec / mGammaM5
            'NOTE: code check will trigger in brace/brace intersection check
            mMip_Rd_case(i) = "Chord Face failure"
            AddCalcDetails("Mip." & i & ".Rd = " & Format(mMip_Rd(i) * mcvM, "0.00"))

        Else
            'type B in each direction

            'failure of chord wall
            c = (0.5# * mfyk) * (mt(0) + mTpWeb) * (mH(i) + (5.0# * (mt(0) + mTpWeb))) ^ 2 / mGammaM5
            'failure of brace wall
            'For comment on modulus see minimum capacity, M procedure in Channeling.
            'code check will trigger in brace/brace intersection check
            colB = mFy(i) * (mSect(i).Wpl_1 - (1.0# - mBeff(i) / mB(i)) * mB(i) * mH(i) * mt(i)) / mGammaM5

            If colB < c Then
                mMip_Rd(i) = colB
                mMip_Rd_case(i) = "brace failure"
            Else
                mMip_Rd(i) = c
                mMip_Rd_case(i) = "Side wall"
            End If
            ' mSectionFactor scales only this Beta > 0.85 in-plane value. The Beta <= 0.85 moments
            ' and all out-of-plane moments are used unscaled.
            mMip_Rd(i) = mSectionFactor * mMip_Rd(i)

            AddCalcDetails("Mip." & i & ".Rd  brace failure   = " & Format(colB * mcvM, "0.00"))
            AddCalcDetails("Mip." & i & ".Rd  chord wall fail = " & Format(c * mcvM, "0.00"))

        End If

        If (mBeta <= 0.85) Then

            MC = fnc_kn() * mFy(0) * (mt(0) ^ 2)
            c2 = (mH(i) / 2.0#) * (1.0! + mBeta) / (1.0! - mBeta)
            c3 = Math.Sqrt(2.0# * mB(0) * mB(i) * (1.0! + mBeta) / (1.0! - mBeta))
            mMop_Rd(i) = MC * (c2 + c3) / mGammaM5
            'code check will function in brace/brace intersection check
            mMop_Rd_case(i) = "Chord face failure"
            AddCalcDetails("Mop." & i & ".Rd (B<0.85) = " & Format(mMop_Rd(i) * mcvM, "0.00"))

        Else
            'Check local buckling of the compression flange: To 7-4 we add the chord wall passive force and brace side wall failure loads
            c = (mfyk * mt(0) * (mB(0) - mt(0)) * (mH(i) + 5.0# * mt(0)) / mGammaM5)
            colB = mFy(i) * (mSect(i).Wpl_2 - (0.5# * ((1.0# - (mBeff(i) / mB(i))) ^ 2) * (mB(i) ^ 2)) * mt(i)) / mGammaM5

            If colB < c Then
                mMop_Rd(i) = colB
                mMop_Rd_case(i) = "brace failure"
            Else
                mMop_Rd(i) = c
                mMop_Rd_case(i) = "Side wall"
            End If


            mMop_Rd(i) = mMop_Rd(i)

            AddCalcDetails("Mop." & i & ".Rd effective width = " & Format(colB * mcvM, "0.00"))
            AddCalcDetails("Mop." & i & ".Rd chord wall fail = " & Format(c * mcvM, "0.00"))


        End If

        MC = 2.0# * mFy(0) * mt(0)
        c = mH(i) * mt(0) + Math.Sqrt(mB(0) * mH(0) * mt(0) * (mB(0) + mH(0)))
        Dim Mchord = MC * c / mGammaM5
        AddCalcDetails("Mop." & i & ".Rd Chord distortion (T) = " & Format(Mchord * mcvM, "0.00"))

        ' Chord distortion caps the out-of-plane moment in either Beta branch, and when it governs
        ' its case text replaces the earlier one.
        If mMop_Rd(i) > Mchord Then
            mMop_Rd(i) = Mchord
            mMop_Rd_case(i) = "Chord distorsional failure"
        End If
        AddCalcDetails("Mop." & i & ".Rd used = " & Format(mMop_Rd(i) * mcvM, "0.00"))


    End Sub

    Private Sub Calc_T_X()
        'Calculate the interaction ratios and display results T and X joints
        'EN1993-2005  7.4.2-1 to 7.4.2-3, Table 7.9
        'In these braces in tension but I am resorting to typing and testing before mIR()

        Dim i As Short
        'Local variables

        'tensile is positive
        Dim Nip_Rd As Double                    'in plane bending maybe channeled or effective (kN)
        Dim Nop_Rd As Double                    'out of plane bending (kN)
        Dim NTF_Rd As Double                    'tension face failure (kN)
        Dim NBF_Rd As Double                    'brace failure      (kN)
        Dim NPSW_Rd As Double                   'punching shear wall     (kN)
        Dim NMin_Rd As Double                   'minimum value of N1.Rd for the four checks.   (kN)
        Dim dMsg As String
        Dim Msg As String
        Dim c As Double                         'Section Modulus value ?
        Dim FyT0 As Double                      'Force in the plate behind the brace, thickness mT0 (as reduced by mBeff0), at yield formed   (kN)
        Dim jets_pushed_on_chord As Double      'Width over which jets of brace push on chord (mm)
        Dim lip_node As Double
        Dim punchshearnforce_kn As Double
        Dim wa As Double
        Dim sn As Double

        'EN1993-2005  116
        'Collect for minimum resistance
        'Determine capacity for brace i, i=1,....mNumBraces
        'Which forms a limit state and what capacity
        'Iterate to find minimum value.

        AddCalcDetails("T or X joint")

        ' sn records which path set the base resistance: 1 is chord face yield, 2 is brace
        ' failure, and 3 is Beta exactly 1, which adds chord side wall buckling. The selection
        ' after the punching shear check reads sn to pick the final N1.Rd.
        If (mBeta <= 0.85) Then
            'BE AWARE: in this case, mBeff() and mBeep() not defined and should not be needed

            sn = 1.0#
            mN_Rd(1) = mSectionFactor * fnc_T_FaceYield(1)
            'NOTE: code check will trigger in brace/brace intersection check
            mN_Rd_case(1) = "face yield"

            'display messages
            AddCalcDetails("brace 1, Beta <= 0.85")
            AddCalcDetails("chord face yield")
            AddCalcDetails("N1.Rd = " & Format(mN_Rd(1) * mcvP, "0.00"))

        Else
            'Beta > 0.85

            NBF_Rd = fnc_T_BraceFailure(1)

            'Display messages
            'brace 1 is done
            'this is the default case it might be over written by later calcs
            sn = 2.0#
            AddCalcDetails("brace 1, Beta > 0.85")
            AddCalcDetails("brace failure")
            AddCalcDetails("N1.Rd = " & Format(NBF_Rd * mcvP, "0.00"))

            ' Only a Beta of exactly 1.0 takes this path. Values between 0.85 and 1 stay with
            ' brace failure alone.
            If mBeta = 1.0# Then
                NPSW_Rd = mSectionFactor * mfb * (mt(0) + mTpWeb) / Math.Sin(mTheta(1)) * (2 * mH(1) / Math.Sin(mTheta(1)) + 10.0# * (mt(0) + mTpWeb)) / mGammaM5
                'NOTE: code check matches J&P page 12-50 and code check will trigger in line
                'sleeve/brace intersection check
                sn = 3.0#

                'display messages
                AddCalcDetails("brace 1, Beta = 1")
                AddCalcDetails("Chord sidewall buckling")
                AddCalcDetails("N1.Rd = " & Format(NPSW_Rd * mcvP, "0.00"))
            End If
        End If

        'Punching shear
        If (0.85 <= mBeta) And (mBeta <= (1.0! - (1.0! / mGamma))) Then
            wa = (mFy(0) * mt(0)) / (Math.Sqrt(3.0#) * Math.Sin(mTheta(1)))
            lip_node = 2.0# * mH(1) / Math.Sin(mTheta(1)) + 2.0! * mBep(1)
            punchshearnforce_kn = mSectionFactor * wa * lip_node / mGammaM5
        Else
            punchshearnforce_kn = -1.0#
        End If

        If punchshearnforce_kn < 0.0# Then
            'do nothing
            'code check will not function in brace/brace intersection check, so not tested
            AddCalcDetails("punching shear n.a")
        Else
            'NOTE: code check matches J&P page 12-52 and code check will not trigger in line
            'sleeve/brace intersection check, so not tested
            AddCalcDetails("punching shear")
            AddCalcDetails("N1.Rd = " & Format(punchshearnforce_kn * mcvP, "0.00"))


        End If

        ' N1.Rd ends as the smallest applicable candidate, and the matching case text is kept for
        ' display.
        If sn = 1.0# Then
            If punchshearnforce_kn >= 0.0# AndAlso punchshearnforce_kn < mN_Rd(1) Then
                mN_Rd(1) = punchshearnforce_kn
                mN_Rd_case(1) = "punching shear"
            End If
        ElseIf sn = 2.0# Then
            If punchshearnforce_kn > 0.0# Then
                If punchshearnforce_kn < NBF_Rd Then
                    mN_Rd(1) = punchshearnforce_kn
                    mN_Rd_case(1) = "punching shear"

                Else
                    mN_Rd(1) = NBF_Rd
                    mN_Rd_case(1) = "brace failure"

                End If

            Else
                mN_Rd(1) = NBF_Rd
                mN_Rd_case(1) = "brace failure"

            End If
        ElseIf sn = 3.0# Then
            'Beta=1
            If NBF_Rd < NPSW_Rd Then
                c = NBF_Rd
                dMsg = "Brace failure"
            Else
                c = NPSW_Rd
                dMsg = "chord side wall buckling"
            End If
            If punchshearnforce_kn > 0.0# Then
                If punchshearnforce_kn < c Then
                    mN_Rd(1) = punchshearnforce_kn
                    mN_Rd_case(1) = "punching shear"
                Else
                    mN_Rd(1) = c
                    mN_Rd_case(1) = dMsg
                End If
            Else
                mN_Rd(1) = c
                mN_Rd_case(1) = dMsg

            End If
        Else
            MsgBox("Fall through in Joints Calc_T_X", vbCritical)
        End If
        AddCalcDetails(" ")

        'Calculate minimum tensile strength N1.Rd
        AddCalcDetails("Brace minimum axial resistance kN")
        AddCalcDetails("N1.Rd = " & Format(mN_Rd(1) * mcvP, "0.00"))
        AddCalcDetails(" ")

        'Calculate moment capacities
        For i = 1 To mNumBraces
            Calc_BraceMoments(i)
        Next
    End Sub

End Class
