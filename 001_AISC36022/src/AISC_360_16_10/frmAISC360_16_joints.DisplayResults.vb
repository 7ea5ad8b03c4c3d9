' Turns the stored brace demands and capacities of a tubular joint into interaction ratios, then
' shows them on the form. CalcIR fills the shared mIR array, and DisplayResults reads it, so
' CalcIR has to run before DisplayResults on every recalculation. Both methods pick a branch with
' Select Case True over the joint flags, in the same order: T/Y/X, then K-gap, then K-overlap,
' then 2KT. If several flags are true, the first one wins. fncEccentricity works independently of
' mIR and returns the chord eccentricity for a pair of braces.
Namespace AISC_360_16_10

Partial Public Class frmAISC360_16_joints

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Builds the numbered message text and fills the output labels from mIR and the capacity
    ''' arrays, choosing the joint branch the same way CalcIR does. Labels a branch never touches
    ''' keep whatever ClearResults leaves in them.
    ''' </summary>
    Private Sub DisplayResults()

        '09/28/15
        Dim sgMessage As String = ""
        ClearResults()


        Dim iNumber As Short
        Dim c As cMessageJoint
        iNumber = 1
        ' Numbers the messages from 1 in collection order and puts a blank line after each one.
        ' With two messages the text reads "1 first", a blank line, "2 second", then a blank line.
        For Each c In mcMessages

            sgMessage = sgMessage & iNumber & " " & c.Message & vbNewLine & vbNewLine

            iNumber = iNumber + 1

        Next

        txtMessages.Text = sgMessage

        Dim dblEQN As Double
        lblOut_0.Text = "Joint type is     " & mJointType
        ' Chord stress U, and Qf for CHS, are shown for every joint type except K-overlap.
        If mIs_Kolap = False Then
            lblOut_1.Text = "Chord stress U = " & Format(mU_chord, "0.000")
            If mIsCHS Then lblOut_2.Text = "Qf   = " & Format(m_Qf_CHS, "0.000")
        End If
        lblOut_3.Text = "Ɣ  = " & Format(mGamma, "0.00")

        ' Select Case True runs the first Case whose flag is true. A joint with mIs_TY set is
        ' therefore never displayed as K-gap, even if mIs_Kgap is also set.
        Select Case True

            Case mIs_TY Or mIs_X
                If mIsCHS Then
                    lblOut_5.Text = "Pc 1    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    lblOut_6.Text = "Mc-ip 1 =  " & Format(mMc_ip(1) * mcvM, "0.00") & "   " & mMc_ip_case(1)
                    lblOut_7.Text = "Mc-op 1 =  " & Format(mMc_op(1) * mcvM, "0.00") & "   " & mMc_op_case(1)
                Else
                    ' For RHS T/Y/X joints, Qf comes from mQf_TYX_RHS and replaces the CHS Qf line
                    ' written above.
                    lblOut_2.Text = "Qf = " & Format(mQf_TYX_RHS, "0.000")
                    lblOut_5.Text = "Pc 1    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    ' This display routine writes back into shared state: after it runs, mMc_ip(1)
                    ' is 0 for RHS T/Y/X joints. Any later reader of mMc_ip sees 0 instead of the
                    ' computed capacity.
                    mMc_ip(1) = 0
                    lblOut_6.Text = "Mc-ip 1 =  n.a."
                    lblOut_7.Text = "Mc-op 1 =  " & Format(mMc_op(1) * mcvM, "0.00") & "   " & mMc_op_case(1)
                End If
                ' The brace passes or fails on the sum of its three ratios. For example, 0.50 +
                ' 0.25 + 0.20 gives 0.95, which is shown and handed to PassFail.
                dblEQN = mIR(1, 1) + mIR(1, 2) + mIR(1, 3)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                lblRes_12.Text = mIR(1, 2).ToString("0.00  +")
                lblRes_13.Text = mIR(1, 3).ToString("0.00  =")
                lblRes_14.Text = dblEQN.ToString("0.00")
                PassFail(lblPassFail_0, dblEQN)

            Case mIs_Kgap

                If mIsCHS Then
                    ' Both branches fill the same labels with the same values; only the order of
                    ' writing brace 1 and brace 2 follows which brace is in compression.
                    If m_CHS_K_CompressionBrace = 1 Then
                        lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                        dblEQN = mIR(1, 1)
                        lblRes_10.Text = "Brace 1"
                        lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                        lblRes_12.Text = "n.a"
                        lblRes_13.Text = "n.a    ="
                        lblRes_14.Text = dblEQN.ToString("0.00")
                        PassFail(lblPassFail_0, dblEQN)
                        lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                        dblEQN = mIR(2, 1)
                        lblRes_20.Text = "Brace 2"
                        lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                        lblRes_22.Text = "n.a"
                        lblRes_23.Text = "n.a    ="
                        lblRes_24.Text = dblEQN.ToString("0.00")
                        PassFail(lblPassFail_1, dblEQN)
                    Else
                        lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                        dblEQN = mIR(2, 1)
                        lblRes_20.Text = "Brace 2"
                        lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                        lblRes_22.Text = "n.a"
                        lblRes_23.Text = "n.a    ="
                        lblRes_24.Text = dblEQN.ToString("0.00")
                        PassFail(lblPassFail_1, dblEQN)
                        lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                        dblEQN = mIR(1, 1)
                        lblRes_10.Text = "Brace 1"
                        lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                        lblRes_12.Text = "n.a"
                        lblRes_13.Text = "n.a    ="
                        lblRes_14.Text = dblEQN.ToString("0.00")
                        PassFail(lblPassFail_0, dblEQN)
                    End If
                Else
                    lblOut_2.Text = "Qf = " & Format(mQf_Kgap_RHS, "0.000")
                    lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    dblEQN = mIR(1, 1)
                    lblRes_10.Text = "Brace 1"
                    lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                    lblRes_12.Text = "n.a"
                    lblRes_13.Text = "n.a    ="
                    lblRes_14.Text = dblEQN.ToString("0.00")
                    PassFail(lblPassFail_0, dblEQN)
                    lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                    dblEQN = mIR(2, 1)
                    lblRes_20.Text = "Brace 2"
                    lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                    lblRes_22.Text = "n.a"
                    lblRes_23.Text = "n.a    ="
                    lblRes_24.Text = dblEQN.ToString("0.00")
                    PassFail(lblPassFail_1, dblEQN)
                End If

            Case mIs_Kolap
                If mIsCHS Then
                    lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    dblEQN = mIR(1, 1)
                    lblRes_10.Text = "Brace 1"
                    lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                    lblRes_12.Text = "n.a"
                    lblRes_13.Text = "n.a    ="
                    lblRes_14.Text = dblEQN.ToString("0.00")
                    PassFail(lblPassFail_0, dblEQN)
                    lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                    dblEQN = mIR(2, 1)
                    lblRes_20.Text = "Brace 2"
                    lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                    lblRes_22.Text = "n.a"
                    lblRes_23.Text = "n.a    ="
                    lblRes_24.Text = dblEQN.ToString("0.00")
                    PassFail(lblPassFail_1, dblEQN)
                Else
                    ' In RHS K-overlap, brace 1 is labelled j and brace 2 is labelled i, matching
                    ' the Pcj and Pci text used for the capacities.
                    lblOut_5.Text = "Pc j    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    lblOut_6.Text = "Pc i    = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                    lblRes_10.Text = "Brace j (1)"
                    dblEQN = mIR(1, 1)
                    lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                    lblRes_12.Text = "n.a"
                    lblRes_13.Text = "n.a    ="
                    lblRes_14.Text = dblEQN.ToString("0.00")
                    PassFail(lblPassFail_0, dblEQN)
                    lblRes_20.Text = "Brace i (2)"
                    dblEQN = mIR(2, 1)
                    lblRes_21.Text = mIR(2, 1).ToString("0.00 ")
                    lblRes_22.Text = "n.a"
                    lblRes_23.Text = "n.a    ="
                    lblRes_24.Text = dblEQN.ToString("0.00")
                    PassFail(lblPassFail_1, dblEQN)
                End If

            Case mIs_2KT
                lblOut_5.Text = "Pc 1    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                dblEQN = mIR(1, 1)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a   ="
                lblRes_14.Text = dblEQN.ToString("0.00")
                PassFail(lblPassFail_0, dblEQN)
                ' For 2KT, only brace 1 gets an axial ratio. The two vertical-component checks,
                ' held in mIR(1, 4) and mIR(1, 5), get their own rows and pass/fail labels.
                lblRes_40.Text = "Table 7.15 Vertical components summation checks"
                lblRes_41.Text = "N' = N(i) * Sin(Ɵ (i) )"
                lblRes_42.Text = "(N1'.Ed + N3'.Ed) / N1'.Rd ="
                lblRes_43.Text = mIR(1, 4).ToString("#0.00")
                PassFail(lblPassFail_3, mIR(1, 4))
                lblRes_44.Text = "N2'.Ed / N1'.Rd ="
                lblRes_45.Text = mIR(1, 5).ToString("#0.00")
                PassFail(lblPassFail_4, mIR(1, 5))

            ' The message box appears when none of the four joint flags is set.
            Case Else
                MsgBox("Fall through in DisplayResults")
        End Select

    End Sub

    ''' <summary>
    ''' Fills mIR from the demand arrays (mP_r, mMr_ip, mMr_op) and the capacity arrays (mP_c,
    ''' mMc_ip, mMc_op), and logs each step through AddCalcDetails. Column 1 holds the axial ratio,
    ''' column 2 the squared in-plane moment ratio, column 3 the out-of-plane moment ratio, and
    ''' columns 4 and 5 the 2KT vertical checks.
    ''' </summary>
    Private Sub CalcIR()

        'this is called after the brace forces and moments have been input
        '09/28/15

        ReDim mIR(3, 5)

        AddCalcDetails("Code checks")

        Dim i As Short
        Dim bi As Short
        Select Case True

            Case mIs_TY Or mIs_X
                If mIsCHS Then

                    AddCalcDetails("Pr 1 = " & (mP_r(1) * mcvP).ToString("0.00"))
                    AddCalcDetails("Mr-ip 1 = " & (mMr_ip(1) * mcvM).ToString("0.00"))
                    AddCalcDetails("Mr-op 1 = " & (mMr_op(1) * mcvM).ToString("0.00") & vbNewLine)
                    i = 1
                    ' Ratios use absolute values, so compression and tension demands count alike.
                    ' For example, Pr = -50 with Pc = 100 gives 0.50, and Mr-ip = 20 with Mc-ip =
                    ' 40 gives 0.25 after squaring.
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    mIR(i, 2) = (Math.Abs(mMr_ip(i) / mMc_ip(i))) ^ 2
                    mIR(i, 3) = Math.Abs(mMr_op(i) / mMc_op(i))
                    Dim dbl As Double = mIR(i, 1) + mIR(i, 2) + mIR(i, 3)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("(Mr1/Mc1)^2 ip = " & mIR(i, 2).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 op = " & mIR(i, 3).ToString("0.00"))
                    AddCalcDetails("sum = " & dbl.ToString("0.00"))


                Else
                    AddCalcDetails("Pr 1 = " & (mP_r(1) * mcvP).ToString("0.00"))
                    AddCalcDetails("Mr-op 1 = " & (mMr_op(1) * mcvM).ToString("0.00") & vbNewLine)
                    i = 1
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    ' RHS T/Y/X joints have no in-plane moment term, so column 2 is set to 0 and
                    ' the sum comes from the axial and out-of-plane terms only.
                    mIR(i, 2) = 0
                    mIR(i, 3) = Math.Abs(mMr_op(i) / mMc_op(i))
                    Dim dbl As Double = mIR(i, 1) + mIR(i, 2) + mIR(i, 3)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 ip = " & mIR(i, 2).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 op = " & mIR(i, 3).ToString("0.00"))
                    AddCalcDetails("sum = " & dbl.ToString("0.00"))
                End If


            Case mIs_Kgap
                If mIsCHS Then
                    ' For CHS K-gap, the brace numbers come from m_CHS_K_CompressionBrace and
                    ' m_CHS_K_TensionBrace, not fixed as 1 and 2. Row i belongs to the compression
                    ' brace and row bi to the tension brace.
                    i = m_CHS_K_CompressionBrace
                    bi = m_CHS_K_TensionBrace
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    mIR(bi, 1) = Math.Abs(mP_r(bi) / mP_c(bi))
                    Dim dblsum As Double = mIR(i, 1)
                    AddCalcDetails("Pr " & i & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    AddCalcDetails("Pr" & i & "/Pc" & i & " = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("sum = " & dblsum.ToString("0.00"))
                    ' The tension brace ratio is computed again and logged under its own number.
                    ' dblsum only feeds the log line and is never stored.
                    i = m_CHS_K_TensionBrace
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    dblsum = mIR(i, 1)
                    AddCalcDetails("Pr " & i & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    AddCalcDetails("Pr" & i & "/Pc" & i & " = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("sum = " & dblsum.ToString("0.00"))
                Else
                    i = 1
                    AddCalcDetails("Pr " & i & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    Dim dblsum As Double = mIR(i, 1)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))
                    i = 2
                    AddCalcDetails("Pr " & i & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                    dblsum = mIR(i, 1)
                    AddCalcDetails("Pr2/Pc2 = " & mIR(i, 1).ToString("0.00"))
                End If

            ' K-overlap uses the same pure axial ratio for braces 1 and 2 whatever the section
            ' type.
            Case mIs_Kolap
                i = 1
                AddCalcDetails("Pr " & i & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                Dim dblsum As Double = mIR(i, 1)
                AddCalcDetails("Prj/Pcj (brace 1) = " & mIR(i, 1).ToString("0.00"))
                i = 2
                AddCalcDetails("Pr " & i & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                mIR(i, 1) = Math.Abs(mP_r(i) / mP_c(i))
                dblsum = mIR(i, 1)
                AddCalcDetails("Pri/Pci (brace 2)= " & mIR(i, 1).ToString("0.00"))

            Case mIs_2KT
                mIR(1, 1) = Math.Abs(mP_r(1) / mP_c(1))
                ' Vertical check 1 divides the combined vertical demand of braces 1 and 3 by brace
                ' 1's vertical capacity, and Math.Sin treats mTheta as radians. For example, Pr1 =
                ' 100 at 90°, Pr3 = -40 at 30° and Pc1 = 200 at 90° give (100 - 20) / 200 = 0.40.
                mIR(1, 4) = Math.Abs((mP_r(1) * Math.Sin(mTheta(1)) + mP_r(3) * Math.Sin(mTheta(3))) / (mP_c(1) * Math.Sin(mTheta(1))))
                ' Vertical check 2 compares brace 2's vertical demand alone with brace 1's
                ' vertical capacity.
                mIR(1, 5) = Math.Abs(mP_r(2) * Math.Sin(mTheta(2)) / (mP_c(1) * Math.Sin(mTheta(1))))

                AddCalcDetails("Pr1/Pc1 = " & mIR(1, 1).ToString("0.00"))
                AddCalcDetails("vertical sum 1 check = " & mIR(1, 4).ToString("0.00"))
                AddCalcDetails("vertical sum 2 check = " & mIR(1, 5).ToString("0.00"))

            Case Else
                MsgBox("fall through, CalcIR")

        End Select

        ' Every ratio of each brace from 1 to mNumBraces is capped at 99 to keep the two-decimal
        ' labels short. An infinite quotient from a zero capacity also becomes 99, while a NaN
        ' from 0/0 passes through unchanged.
        For i = 1 To mNumBraces
            If mIR(i, 1) > 99 Then mIR(i, 1) = 99
            If mIR(i, 2) > 99 Then mIR(i, 2) = 99
            If mIR(i, 3) > 99 Then mIR(i, 3) = 99
            If mIR(i, 4) > 99 Then mIR(i, 4) = 99
            If mIR(i, 5) > 99 Then mIR(i, 5) = 99
        Next


    End Sub

    ''' <summary>
    ''' Returns the chord eccentricity for braces i and j from their heights, the angles in radians,
    ''' mGap and the chord height mH(0). It also logs e scaled by mcvL and as a fraction of H0.
    ''' </summary>
    Private Function fncEccentricity(ByVal i As Short, ByVal j As Short) As Double


        ' Adds half of each brace footprint along the chord, H / (2 sin θ), to the gap. With H =
        ' 100 and θ = 60° for both braces, and a gap of 10, this gives 57.74 + 57.74 + 10 =
        ' 125.47.
        Dim dblHoverSin As Double = mH(i) / (2 * Math.Sin(mTheta(i))) + mH(j) / (2 * Math.Sin(mTheta(j))) + mGap
        ' For two 60° braces this factor is 0.866 × 0.866 / sin 120° = 0.866. If θi + θj equals
        ' 180°, the denominator is zero.
        Dim dblSinSinSin As Double = (Math.Sin(mTheta(i)) * Math.Sin(mTheta(j))) / Math.Sin(mTheta(i) + mTheta(j))

        ' Continuing the example with H0 = 200: e = 125.47 × 0.866 - 100 = 8.66. The log shows
        ' this as 0.04 × H0.
        Dim dblE As Double = dblHoverSin * dblSinSinSin - mH(0) / 2

        AddCalcDetails("chord vertical eccentricity e = " & (dblE * mcvL).ToString("0") & " = " & (dblE / mH(0)).ToString("0.00") & " * H0")

        fncEccentricity = dblE

    End Function

End Class
End Namespace
