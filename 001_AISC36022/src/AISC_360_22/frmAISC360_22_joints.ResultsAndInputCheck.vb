' Checks the joint input, works out each brace's interaction ratios and writes them to the form.
' CheckInputData runs first: it reports problems through DisplayError and its ByRef HaveError
' flag, and it adds angle warnings to mcMessages. CalcIR divides required strengths (mP_r, mMr_ip,
' mMr_op) by available ones (mP_c, mMc_ip, mMc_op) into mIR, and DisplayResults reads mIR by the
' same row and column slots, so CalcIR has to run before it. The flags mIs_TY, mIs_X, mIs_Kgap,
' mIs_Kolap and mIs_2KT pick the branch in all three routines, and mIsCHS picks the round or
' rectangular form. fncEccentricity and fncOverlap_lov are inverse forms of one gap–eccentricity
' relation.
Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer


    Private Sub DisplayResults()
        Dim sum As Double
        Dim n As Short
        Dim msg As cMessageJoint
        Dim strMessages As String = ""

        ' Labels are reset first, so lines a branch below does not write stay blank rather than
        ' showing an earlier joint's values.
        ClearResults()

        ' A factor below 1 is the same condition under which CalcIR logs the 50% K1.4 end-distance
        ' reduction.
        If mEndDistanceFactor < 1 Then
            lblEndDistWarning.Visible = True
            lblEndDistWarning.Text = "Check K1.4. lend <= limit"
        End If

        ' Messages are numbered from 1 and separated by a blank line, for example "1 Warning:
        ' Brace 1 angle < 30deg." followed by the next entry.
        n = 1
        For Each msg In mcMessages
            strMessages = strMessages & CStr(n) & " " & msg.Message & vbCrLf & vbCrLf
            n = n + 1
        Next
        txtMessages.Text = strMessages

        lblOut_0.Text = "Joint type is     " & mJointType
        ' Overlapped K joints show no chord stress or Qf line here; the RHS branches below write
        ' lblOut_2 themselves because this line only sets it for CHS.
        If Not mIs_Kolap Then
            lblOut_1.Text = "Chord stress U = " & Format(mU_chord, "0.000")
            If mIsCHS Then lblOut_2.Text = "Qf   = " & Format(mQf, "0.000")
        End If
        lblOut_3.Text = "Ɣ  = " & Format(mGamma, "0.00")

        ' Select Case True runs only the first case whose flag is True, so the order of cases sets
        ' the priority if more than one flag were set.
        Select Case True
            Case mIs_TY Or mIs_X
                If mIsCHS Then
                    ' Capacities are multiplied by mcvP or mcvM only for display, the same factors
                    ' CalcIR applies when it logs Pr and Mr; mIR itself is formed from the
                    ' unscaled values.
                    lblOut_5.Text = "Pc 1    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    lblOut_6.Text = "Mc-ip 1 =  " & Format(mMc_ip(1) * mcvM, "0.00") & "   " & mMc_ip_case(1)
                    lblOut_7.Text = "Mc-op 1 =  " & Format(mMc_op(1) * mcvM, "0.00") & "   " & mMc_op_case(1)
                Else
                    lblOut_2.Text = "Qf = " & Format(mQf, "0.000")
                    lblOut_5.Text = "Pc 1    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    lblOut_6.Text = "Mc-ip 1 =  " & Format(mMc_ip(1) * mcvM, "0.00") & "   " & mMc_ip_case(1)
                    lblOut_7.Text = "Mc-op 1 =  " & Format(mMc_op(1) * mcvM, "0.00") & "   " & mMc_op_case(1)
                End If
                ' Reads columns 1–3 of row 1 as CalcIR stored them, where the CHS in-plane term is
                ' already squared. For example, 0.50 + 0.16 + 0.30 shows as a sum of 0.96.
                sum = mIR(1, 1) + mIR(1, 2) + mIR(1, 3)
                lblRes_10.Text = "Brace 1"
                ' In the custom format "0.00  +", the spaces and "+" are literal text, so 0.5
                ' displays as "0.50  +" and the row reads like an addition.
                lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                lblRes_12.Text = mIR(1, 2).ToString("0.00  +")
                lblRes_13.Text = mIR(1, 3).ToString("0.00  =")
                lblRes_14.Text = sum.ToString("0.00")
                PassFail(lblPassFail_0, sum)

            Case mIs_Kgap
                If mIsCHS Then
                    ' CalcIR always puts the compression brace in mIR row 1 and the tension brace
                    ' in row 2. If brace 1 is in compression, row 1 goes to Brace 1 as-is.
                    If m_CHS_K_CompressionBrace = 1 Then
                        lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                        sum = mIR(1, 1)
                        lblRes_10.Text = "Brace 1"
                        lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                        lblRes_12.Text = "n.a"
                        lblRes_13.Text = "n.a    ="
                        lblRes_14.Text = sum.ToString("0.00")
                        PassFail(lblPassFail_0, sum)

                        lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                        sum = mIR(2, 1)
                        lblRes_20.Text = "Brace 2"
                        lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                        lblRes_22.Text = "n.a"
                        lblRes_23.Text = "n.a    ="
                        lblRes_24.Text = sum.ToString("0.00")
                        PassFail(lblPassFail_1, sum)
                    Else
                        ' Here brace 2 is the compression brace, so mIR row 1 is shown under Brace
                        ' 2 and row 2 under Brace 1. This keeps each label matched to its physical
                        ' brace.
                        lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                        sum = mIR(1, 1)
                        lblRes_20.Text = "Brace 2"
                        lblRes_21.Text = mIR(1, 1).ToString("0.00  +")
                        lblRes_22.Text = "n.a"
                        lblRes_23.Text = "n.a    ="
                        lblRes_24.Text = sum.ToString("0.00")
                        PassFail(lblPassFail_1, sum)

                        lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                        sum = mIR(2, 1)
                        lblRes_10.Text = "Brace 1"
                        lblRes_11.Text = mIR(2, 1).ToString("0.00  +")
                        lblRes_12.Text = "n.a"
                        lblRes_13.Text = "n.a    ="
                        lblRes_14.Text = sum.ToString("0.00")
                        PassFail(lblPassFail_0, sum)
                    End If
                Else
                    lblOut_2.Text = "Qf = " & Format(mQf, "0.000")
                    lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    sum = mIR(1, 1)
                    lblRes_10.Text = "Brace 1"
                    lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                    lblRes_12.Text = "n.a"
                    lblRes_13.Text = "n.a    ="
                    lblRes_14.Text = sum.ToString("0.00")
                    PassFail(lblPassFail_0, sum)

                    lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                    sum = mIR(2, 1)
                    lblRes_20.Text = "Brace 2"
                    lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                    lblRes_22.Text = "n.a"
                    lblRes_23.Text = "n.a    ="
                    lblRes_24.Text = sum.ToString("0.00")
                    PassFail(lblPassFail_1, sum)
                End If

            Case mIs_Kolap
                If mIsCHS Then
                    lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    sum = mIR(1, 1)
                    lblRes_10.Text = "Brace 1"
                    lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                    lblRes_12.Text = "n.a"
                    lblRes_13.Text = "n.a    ="
                    lblRes_14.Text = sum.ToString("0.00")
                    PassFail(lblPassFail_0, sum)

                    lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                    sum = mIR(2, 1)
                    lblRes_20.Text = "Brace 2"
                    lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                    lblRes_22.Text = "n.a"
                    lblRes_23.Text = "n.a    ="
                    lblRes_24.Text = sum.ToString("0.00")
                    PassFail(lblPassFail_1, sum)
                Else
                    ' For RHS overlapped joints, brace 1 is labelled j (the overlapping brace) and
                    ' brace 2 is labelled i.
                    lblOut_5.Text = "Pc j    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    lblOut_6.Text = "Pc i    = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)

                    lblRes_10.Text = "Brace j (1)"
                    sum = mIR(1, 1)
                    lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                    lblRes_12.Text = "n.a"
                    lblRes_13.Text = "n.a    ="
                    lblRes_14.Text = sum.ToString("0.00")
                    PassFail(lblPassFail_0, sum)

                    lblRes_20.Text = "Brace i (2)"
                    sum = mIR(2, 1)
                    lblRes_21.Text = mIR(2, 1).ToString("0.00 ")
                    lblRes_22.Text = "n.a"
                    lblRes_23.Text = "n.a    ="
                    lblRes_24.Text = sum.ToString("0.00")
                    PassFail(lblPassFail_1, sum)
                End If

            Case mIs_2KT
                lblOut_5.Text = "Pc 1    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                sum = mIR(1, 1)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a   ="
                lblRes_14.Text = sum.ToString("0.00")
                PassFail(lblPassFail_0, sum)

                ' Beyond the brace-1 ratio, the 2KT case shows the two vertical-component checks
                ' from mIR(1, 4) and mIR(1, 5), each with its own pass/fail label.
                lblRes_40.Text = "Table 7.15 Vertical components summation checks"
                lblRes_41.Text = "N' = N(i) * Sin(Ɵ (i) )"
                lblRes_42.Text = "(N1'.Ed + N3'.Ed) / N1'.Rd ="
                lblRes_43.Text = mIR(1, 4).ToString("#0.00")
                PassFail(lblPassFail_3, mIR(1, 4))
                lblRes_44.Text = "N2'.Ed / N1'.Rd ="
                lblRes_45.Text = mIR(1, 5).ToString("#0.00")
                PassFail(lblPassFail_4, mIR(1, 5))

            Case Else
                MsgBox("Fall through in DisplayResults", MsgBoxStyle.OkOnly)
        End Select
    End Sub

    Private Sub CalcIR()
        ' ReDim discards any earlier results and zeroes every slot. Rows 1–3 are braces; columns
        ' 1–3 hold the axial, in-plane and out-of-plane ratios, and columns 4–5 hold the 2KT
        ' vertical checks.
        ReDim mIR(3, 5)
        Dim i As Short
        Dim iTen As Short
        Dim iComp As Short
        Dim sum As Double

        AddCalcDetails("Code checks")
        If mEndDistanceFactor < 1 Then
            AddCalcDetails("NOTE Connection available strength reduced by 50%. See K1.4. End Distance")
        End If

        Select Case True
            Case mIs_TY Or mIs_X
                If mIsCHS Then
                    AddCalcDetails("Pr 1 = " & (mP_r(1) * mcvP).ToString("0.00"))
                    AddCalcDetails("Mr-ip 1 = " & (mMr_ip(1) * mcvM).ToString("0.00"))
                    AddCalcDetails("Mr-op 1 = " & (mMr_op(1) * mcvM).ToString("0.00") & vbCrLf)
                    i = 1
                    ' Math.Abs makes the ratios independent of the sign of the forces and moments,
                    ' so tension and compression are checked alike.
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    ' For CHS the in-plane moment ratio is squared before summing. For example,
                    ' Pr/Pc 0.5, Mr/Mc ip 0.4 and op 0.3 give 0.5 + 0.16 + 0.3 = 0.96.
                    mIR(i, 2) = Math.Abs(mMr_ip(i) / mMc_ip(i)) ^ 2
                    mIR(i, 3) = Math.Abs(mMr_op(i) / mMc_op(i))
                    sum = mIR(i, 1) + mIR(i, 2) + mIR(i, 3)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("(Mr1/Mc1)^2 ip = " & mIR(i, 2).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 op = " & mIR(i, 3).ToString("0.00"))
                    AddCalcDetails("sum = " & sum.ToString("0.00"))
                Else
                    AddCalcDetails("Pr 1 = " & (mP_r(1) * mcvP).ToString("0.00"))
                    AddCalcDetails("Mr-ip 1 = " & (mMr_ip(1) * mcvM).ToString("0.00"))
                    AddCalcDetails("Mr-op 1 = " & (mMr_op(1) * mcvM).ToString("0.00") & vbCrLf)
                    i = 1
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    ' For RHS all three ratios add linearly, so the same 0.5, 0.4 and 0.3 give
                    ' 1.20.
                    mIR(i, 2) = Math.Abs(mMr_ip(i) / mMc_ip(i))
                    mIR(i, 3) = Math.Abs(mMr_op(i) / mMc_op(i))
                    sum = mIR(i, 1) + mIR(i, 2) + mIR(i, 3)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 ip = " & mIR(i, 2).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 op = " & mIR(i, 3).ToString("0.00"))
                    AddCalcDetails("sum = " & sum.ToString("0.00"))
                End If

            Case mIs_Kgap
                If mIsCHS Then
                    ' Ratios are indexed by brace role, not brace number: the compression brace
                    ' always goes in row 1 and the tension brace in row 2, and DisplayResults maps
                    ' them back to brace labels.
                    iComp = m_CHS_K_CompressionBrace
                    i = 1
                    mIR(i, 1) = Math.Abs(mP_r(iComp) / mP_c(iComp))
                    sum = mIR(i, 1)
                    AddCalcDetails("Pr.comp = " & (mP_r(iComp) * mcvP).ToString("0.00") & "  Pc.comp = " & (mP_c(iComp) * mcvP).ToString("0.00"))
                    AddCalcDetails("Pr.comp/Pc.comp = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("sum = " & sum.ToString("0.00"))

                    iTen = m_CHS_K_TensionBrace
                    i = 2
                    mIR(i, 1) = Math.Abs(mP_r(iTen) / mP_c(iTen))
                    sum = mIR(i, 1)
                    AddCalcDetails("Pr.ten = " & (mP_r(iTen) * mcvP).ToString("0.00") & "   Pc.ten = " & (mP_c(iTen) * mcvP).ToString("0.00"))
                    AddCalcDetails("Pr.ten/Pc = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("sum = " & sum.ToString("0.00"))
                Else
                    i = 1
                    AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    sum = mIR(i, 1)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))

                    i = 2
                    AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    sum = mIR(i, 1)
                    AddCalcDetails("Pr2/Pc2 = " & mIR(i, 1).ToString("0.00"))
                End If

            Case mIs_Kolap
                i = 1
                AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                sum = mIR(i, 1)
                AddCalcDetails("Pr/Pc (brace 1) = " & mIR(i, 1).ToString("0.00"))

                i = 2
                AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                sum = mIR(i, 1)
                AddCalcDetails("Pr/Pc (brace 2)= " & mIR(i, 1).ToString("0.00"))

            Case mIs_2KT
                mIR(1, 1) = Math.Abs(mP_r(1) / mP_c(1))
                ' Each force is projected onto the chord normal with the sine of its brace angle
                ' (mTheta is in radians). For example, Pr1 = 100, Pr3 = 50, θ1 = θ3 = 45° and Pc1
                ' = 200 give (70.7 + 35.4) / 141.4 = 0.75.
                mIR(1, 4) = Math.Abs((mP_r(1) * Math.Sin(mTheta(1)) + mP_r(3) * Math.Sin(mTheta(3))) / (mP_c(1) * Math.Sin(mTheta(1))))
                ' The second vertical check compares brace 2's vertical component alone against
                ' brace 1's vertical capacity Pc1·sin θ1.
                mIR(1, 5) = Math.Abs(mP_r(2) * Math.Sin(mTheta(2)) / (mP_c(1) * Math.Sin(mTheta(1))))
                AddCalcDetails("Pr1/Pc1 = " & mIR(1, 1).ToString("0.00"))
                AddCalcDetails("vertical sum 1 check = " & mIR(1, 4).ToString("0.00"))
                AddCalcDetails("vertical sum 2 check = " & mIR(1, 5).ToString("0.00"))

            Case Else
                MsgBox("fall through, CalcIR", MsgBoxStyle.OkOnly)
        End Select

        ' Caps every ratio at 99 for the braces in use so displays stay readable. A zero capacity
        ' divides to Double Infinity, which this turns into 99.
        For i = 1 To mNumBraces
            If mIR(i, 1) > 99 Then mIR(i, 1) = 99
            If mIR(i, 2) > 99 Then mIR(i, 2) = 99
            If mIR(i, 3) > 99 Then mIR(i, 3) = 99
            If mIR(i, 4) > 99 Then mIR(i, 4) = 99
            If mIR(i, 5) > 99 Then mIR(i, 5) = 99
        Next
    End Sub

    ''' <summary>
    ''' Returns the chord-face eccentricity for braces i and j. The brace half-depths projected
    ''' along the chord plus the gap give a length; the sine factor turns it into the depth of the
    ''' brace-axis intersection, and half the chord depth mH(0) is subtracted from that. For
    ''' example, θ = 60° for both braces, mH = 100 each, gap 20 and mH(0) = 200 give 135.47 × 0.866
    ''' − 100 ≈ 17.3.
    ''' </summary>
    Private Function fncEccentricity(ByVal i As Short, ByVal j As Short) As Double
        Dim dist As Double
        Dim factor As Double
        Dim ecc As Double
        dist = mH(i) / (2 * Math.Sin(mTheta(i))) + mH(j) / (2 * Math.Sin(mTheta(j))) + mGap
        ' sin(θi + θj) is zero when the two angles add up to 180°, such as two 90° braces, so that
        ' pairing divides by zero.
        factor = Math.Sin(mTheta(i)) * Math.Sin(mTheta(j)) / Math.Sin(mTheta(i) + mTheta(j))
        ecc = dist * factor - mH(0) / 2
        Return ecc
    End Function

    ''' <summary>
    ''' Solves the eccentricity relation backwards: it returns minus the gap that would produce
    ''' eccentricity ex. With the figures in fncEccentricity, ex = 17.3 returns about −20, so a
    ''' positive result means the braces overlap.
    ''' </summary>
    Private Function fncOverlap_lov(ByVal i As Short, ByVal j As Short, ByVal ex As Double) As Double
        Dim term_i As Double = mH(i) / (2 * Math.Sin(mTheta(i)))
        Dim term_j As Double = mH(j) / (2 * Math.Sin(mTheta(j)))
        Dim factor As Double = Math.Sin(mTheta(i)) * Math.Sin(mTheta(j)) / Math.Sin(mTheta(i) + mTheta(j))
        Dim halfChord As Double = mH(0) / 2
        Return term_i + term_j - (ex + halfChord) / factor
    End Function

    ''' <summary>
    ''' HaveError is only ever set to True here, so the caller must pass it in as False. Most
    ''' failures exit at once; the joint-type, brace-1 angle, brace-1 Fy and width checks only skip
    ''' the checks nested under them.
    ''' </summary>
    Private Sub CheckInputData(ByRef HaveError As Boolean)
        ' The "CLEAR" command is passed before any check so only this run's first error is shown.
        DisplayError("CLEAR")

        If mJointType = "" Then
            DisplayError("Joint type not selected")
            HaveError = True
        Else
            ' RHS joints need an end distance only for Y and gapped K types, while CHS joints
            ' always need one.
            If mIsRHS Then
                If mJointType = "Y" Or mJointType = mtype_Kgap Then
                    If mL_end <= 0 Then
                        DisplayError("L end <=0")
                        HaveError = True
                        Exit Sub
                    End If
                End If
            Else
                If mL_end <= 0 Then
                    DisplayError("L end <=0")
                    HaveError = True
                    Exit Sub
                End If
            End If

            If mIsRHS Then
                ' RHS sections need a depth mH, while CHS checks only mB and mt, since a round
                ' section is described without a separate depth.
                If mB(0) = 0 Or mt(0) = 0 Or mH(0) = 0 Or mFy(0) <= 0 Then
                    DisplayError("Chord data incomplete")
                    HaveError = True
                    Exit Sub
                End If
            Else
                If mB(0) = 0 Or mt(0) = 0 Or mFy(0) <= 0 Then
                    DisplayError("Chord data incomplete")
                    HaveError = True
                    Exit Sub
                End If
            End If

            If mIsRHS Then
                If mB(1) = 0 Or mt(1) = 0 Or mH(1) = 0 Then
                    DisplayError("Brace 1 data incomplete")
                    HaveError = True
                    Exit Sub
                End If
            Else
                If mB(1) = 0 Or mt(1) = 0 Then
                    DisplayError("Brace 1 data incomplete")
                    HaveError = True
                    Exit Sub
                End If
            End If

            If mTheta(1) = 0 Then
                DisplayError("Brace 1 angle not entered")
                HaveError = True
            Else
                ' 0.5235987755982988 is 30° in radians, which matches the warning text. Shallower
                ' angles only add a warning to mcMessages for DisplayResults to list, and do not
                ' set HaveError.
                If mTheta(1) < 0.5235987755982988 Then
                    Dim msg1 As New cMessageJoint
                    msg1.Message = "Warning: Brace 1 angle < 30deg."
                    mcMessages.Add(msg1)
                End If

                If mFy(0) <= 0 Or mFy(1) <= 0 Then
                    DisplayError("Chord or brace 1 Fy not set")
                    HaveError = True
                Else
                    ' Second-brace data is required only for the two-brace and 2KT joints, so TY
                    ' and X joints pass with brace 2 left empty.
                    If mIs_Kgap Or mIs_Kolap Or mIs_2KT Then
                        If mIsRHS Then
                            If mB(2) = 0 Or mt(2) = 0 Or mH(2) = 0 Then
                                DisplayError("Brace 2 data incomplete")
                                HaveError = True
                                Exit Sub
                            End If
                        Else
                            If mB(2) = 0 Or mt(2) = 0 Then
                                DisplayError("Brace 2 data incomplete")
                                HaveError = True
                                Exit Sub
                            End If
                        End If
                        If mFy(2) <= 0 Then
                            DisplayError("Brace 2 Fy not set")
                            HaveError = True
                            Exit Sub
                        End If
                        If mTheta(2) = 0 Then
                            DisplayError("Brace 2 angle not entered")
                            HaveError = True
                            Exit Sub
                        End If
                        If mTheta(2) < 0.5235987755982988 Then
                            Dim msg2 As New cMessageJoint
                            msg2.Message = "Warning: Brace 2 angle < 30deg."
                            mcMessages.Add(msg2)
                        End If
                    End If

                    If mIs_2KT Then
                        If mB(3) = 0 Or mt(3) = 0 Or mH(3) = 0 Then
                            DisplayError("Brace 3 data incomplete")
                            HaveError = True
                            Exit Sub
                        End If
                        If mFy(3) <= 0 Then
                            DisplayError("Brace 3 Fy not set")
                            HaveError = True
                            Exit Sub
                        End If
                        ' Brace 3 uses <= 0 where braces 1 and 2 test = 0, so a negative brace-3
                        ' angle is also rejected.
                        If mTheta(3) <= 0 Then
                            DisplayError("Brace 3 angle not entered")
                            HaveError = True
                            Exit Sub
                        End If
                    End If

                    ' A gapped K joint allows a zero gap but not a negative one; an overlapped K
                    ' joint needs a strictly negative gap, so zero counts as not overlapped.
                    If mIsCHS Then
                        If mIs_Kgap Then
                            If mGap < 0 Then
                                DisplayError("Gap < zero")
                                HaveError = True
                                Exit Sub
                            End If
                        ElseIf mIs_Kolap Then
                            If mGap >= 0 Then
                                DisplayError("Gap is +ve")
                                HaveError = True
                                Exit Sub
                            End If
                        End If
                    Else
                        If mIs_Kgap Then
                            If mGap < 0 Then
                                DisplayError("Gap < zero")
                                HaveError = True
                                Exit Sub
                            End If
                        End If
                        If mIs_Kolap Then
                            If mGap >= 0 Then
                                DisplayError("Gap is +ve")
                                HaveError = True
                                Exit Sub
                            End If
                        End If
                    End If

                    ' Runs for every joint type, comparing both brace widths with the chord width;
                    ' the error is flagged without exiting.
                    If mB(1) > mB(0) Or mB(2) > mB(0) Then
                        DisplayError("Chord b < Brace b")
                        HaveError = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The brace count follows the same flag order as the Select Case blocks. The 0 returned when
    ''' no flag is set makes any 1-To-count loop do nothing.
    ''' </summary>
    Private Function fncNumBraces() As Short
        If mIs_TY Or mIs_X Then
            Return 1
        ElseIf mIs_Kgap Or mIs_Kolap Then
            Return 2
        ElseIf mIs_2KT Then
            Return 3
        Else
            MsgBox("Fall through in fncNumBraces", MsgBoxStyle.Critical)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Blanks the chord, brace and gap text boxes; it does not touch the stored m-fields or the
    ''' results labels.
    ''' </summary>
    Private Sub ClearInputData()
        txtIn_01.Text = ""
        txtIn_02.Text = ""
        txtIn_03.Text = ""
        txtIn_04.Text = ""
        txtIn_06.Text = ""
        txtIn_07.Text = ""
        txtIn_11.Text = ""
        txtIn_12.Text = ""
        txtIn_13.Text = ""
        txtIn_14.Text = ""
        txtIn_15.Text = ""
        txtIn_16.Text = ""
        txtIn_17.Text = ""
        txtIn_18.Text = ""
        txtIn_21.Text = ""
        txtIn_22.Text = ""
        txtIn_23.Text = ""
        txtIn_24.Text = ""
        txtIn_25.Text = ""
        txtIn_26.Text = ""
        txtIn_27.Text = ""
        txtIn_28.Text = ""
        txtIn_gap.Text = ""
    End Sub

End Class
End Namespace
