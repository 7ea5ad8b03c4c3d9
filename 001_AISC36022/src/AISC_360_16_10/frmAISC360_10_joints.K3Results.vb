' Computes connection strengths for hollow-section joints, derives member geometry ratios and the
' chord factor U, and writes the results onto the form. GetSectionProperties must run first: it
' fills mSect, mBeta, mBeta_eop, mBeta_eoi and mNeta for index 0 (the chord) through mNumBraces,
' which the fnc_K3 strength functions and fnc_Uchord then read. Each strength function takes the
' LRFD path only when mDesignMethod is exactly "LRFD", applying a factor of 1 or 0.95. Any other
' value takes the ASD path and divides by 1.5 or 1.58. DisplayResults clears the labels, lists
' mcMessages, then fills labels from mP_c, mMc_ip, mMc_op and the ratios in mIR, according to
' which joint-type flag is set.
Imports System.Windows.Forms

Namespace AISC_360_16_10

Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Eq organization"

    ''' <summary>
    ''' Uses chord yield mFy(0), chord wall mt(0), brace depth mH(i), the ratios set by
    ''' GetSectionProperties and mQf_TYX_RHS whatever the joint type. Example β=0.5, η=1: bracket =
    ''' 0.5 + 2/0.707 + 1/0.5 = 5.33. At β=1 the divisions by zero give Infinity rather than an
    ''' exception, and β&gt;1 gives NaN from Math.Sqrt.
    ''' </summary>
    Private Function fnc_K3_6(i As Short) As Double    ' same TY K X   bending yield plate
        Dim r As Double = mFy(0) * mt(0) ^ 2 * mH(i) * (1 / (2 * mNeta(i)) + 2 / Math.Sqrt(1 - mBeta(i)) + mNeta(i) / (1 - mBeta(i))) * mQf_TYX_RHS
        If mDesignMethod = "LRFD" Then
            Return 1 * r
        Else
            Return r / 1.5
        End If
    End Function

    ''' <summary>
    ''' Strength is 0.5·Fy·t0·(Hi+5t0)². Only TY joints use full chord yield; X and every other
    ''' joint type get 0.8·mFy(0). Example t0=10, Hi=100: (100+50)² = 22500, so r1 = 0.5·Fy·10·22500
    ''' = 112500·Fy.
    ''' </summary>
    Private Function fnc_K3_7(i As Short) As Double    ' same TY K X   punching around the perimeter
        Dim Fy_temp As Double
        If mIs_TY Then
            Fy_temp = mFy(0)
        Else
            Fy_temp = 0.8 * mFy(0) ' -----    ' AISC D14.9.7 d 
        End If

        Dim r1 As Double = 0.5 * Fy_temp * mt(0) * (mH(i) + 5 * mt(0)) ^ 2
        If mDesignMethod = "LRFD" Then
            Return 1 * r1
        Else
            Return r1 / 1.5
        End If

    End Function

    ' shear strength of brace steel
    Private Function fnc_K3_8(i As Short) As Double    ' TY X only

        ' Uses brace i's own yield and section: plastic modulus Wpl_1 less the part (1 −
        ' beoi/Bi)·Bi·Hi·ti. When mBeta_eoi(i) equals Bi the reduction vanishes and r = Fy·Wpl_1;
        ' with beoi = 0.5·Bi it removes 0.5·Bi·Hi·ti. Needs mSect(i) and mBeta_eoi(i) from
        ' GetSectionProperties.
        Dim r As Double = mFy(i) * (mSect(i).Wpl_1 - (1 - mBeta_eoi(i) / mB(i)) * mB(i) * mH(i) * mt(i))
        ' Brace-steel checks use 0.95 for LRFD and 1.58 for ASD, where the chord-wall checks use
        ' 1.0 and 1.5.
        If mDesignMethod = "LRFD" Then
            Return 0.95 * r
        Else
            Return r / 1.58
        End If

    End Function

    ''' <summary>
    ''' Both the depth term and the width term under the root scale with (1+β)/(1−β), so strength
    ''' climbs steeply as β nears 1: β=0.5 gives 3, β=0.8 gives 9.
    ''' </summary>
    Private Function fnc_K3_9(i As Short) As Double    ' same TY K X   bending yield shear strength
        Dim r As Double = (mFy(0) * mt(0) ^ 2 * (0.5 * mH(i) * (1 + mBeta(i)) / (1 - mBeta(i)) + Math.Sqrt(2 * mB(0) * mB(i) * (1 + mBeta(i)) / (1 - mBeta(i)))) * mQf_TYX_RHS)
        If mDesignMethod = "LRFD" Then
            Return 1 * r
        Else
            Return r / 1.5
        End If
    End Function
    Private Function fnc_K3_10(i As Short) As Double    ' same TY K X shear strength mt(0)
        Dim Fy_temp As Double
        If mIs_TY Then
            Fy_temp = mFy(0)       ' AISC D4 
        Else
            Fy_temp = 0.8 * mFy(0)
        End If
        ' Side-wall area t0·(B0−t0) times the length Hi+5t0, with the same TY-only full-yield rule
        ' as fnc_K3_7. Example B0=200, t0=10, Hi=100: 10·190·150 = 285000 times Fy_temp.
        Dim r As Double = (Fy_temp * mt(0) * (mB(0) - mt(0)) * (mH(i) + 5 * mt(0)))
        If mDesignMethod = "LRFD" Then
            Return 1 * r
        Else
            Return r / 1.5
        End If

    End Function
    Private Function fnc_K3_11(i As Short) As Double    ' TY X only
        ' Counterpart of fnc_K3_8 on Wpl_2: removes 0.5·(1−beoi/Bi)²·Bi²·ti. Example beoi =
        ' 0.5·Bi: 0.5·0.25 = 0.125·Bi²·ti is removed.
        Dim r As Double = mFy(i) * (mSect(i).Wpl_2 - 0.5 * (1 - mBeta_eoi(i) / mB(i)) ^ 2 * mB(i) ^ 2 * mt(i))
        If mDesignMethod = "LRFD" Then
            Return 0.95 * r
        Else
            Return r / 1.58
        End If
    End Function


    Private Function fnc_K3_12(i As Short) As Double   ' same TY K X  local buckling of guseet D4
        ' Combines brace depth mH(i) with chord width mB(0) and chord depth mH(0). Example
        ' B0=H0=200, t0=10: sqrt(200·200·10·400) = sqrt(1.6e8) ≈ 12649.
        Dim r As Double = 2 * mFy(0) * mt(0) * (mH(i) * mt(0) + Math.Sqrt(mB(0) * mH(0) * mt(0) * (mB(0) + mH(0))))
        If mDesignMethod = "LRFD" Then
            Return 1 * r
        Else
            Return r / 1.5
        End If
    End Function

    Private Sub GetSectionProperties()
        ' The loop includes mNumBraces, so mH, mB, mt, mTheta, mSect and the ratio arrays need
        ' mNumBraces+1 slots. Index 0 is the chord, and it gets β = 1.
        For i As Short = 0 To mNumBraces          ' instantiate the class objects to get the section properties

            ' A new cSectionProps for each member, so every mSect entry holds its own object.
            Dim mySection As cSectionProps = New cSectionProps()
            ' CHS members are given depth and thickness only; RHS also needs Breadth, set before
            ' GetProperties runs.
            If mIsCHS Then
                mySection.Depth = mH(i)
                mySection.Thickness = mt(i)
                mySection.GetProperties("O", 0)
            Else
                mySection.Depth = mH(i)
                mySection.Breadth = mB(i)
                mySection.Thickness = mt(i)
                mySection.GetProperties("RHS", 0)
            End If

            mSect(i) = mySection

            ' β is brace width over chord width, e.g. 120/200 = 0.6; it is set before mBeta_eop
            ' and before fnc_Beo is called.
            mBeta(i) = mB(i) / mB(0)
            mBeta_eop(i) = 5 * mBeta(i) / mGamma
            ' Capped at β: with β=0.6 and mGamma=15, 5·0.6/15 = 0.2 stays; with mGamma=4, 0.75 is
            ' cut back to 0.6. mGamma must already hold its value, since zero gives Infinity and
            ' the cap then returns β.
            mBeta_eop(i) = Math.Min(mBeta_eop(i), mBeta(i))
            mBeta_eoi(i) = fnc_Beo(i)
            ' Math.Sin takes radians, so mTheta is in radians. Example Hi=100, θ=π/2, B0=200 gives
            ' η = 0.5; an angle of zero divides by zero.
            mNeta(i) = mH(i) / Math.Sin(mTheta(i)) / mB(0)
        Next
    End Sub

    ''' <summary>
    ''' Signed chord factor (Pr/A + Mr/Wel)/Fc with no Abs, so the load sign survives; fnc_Uchord
    ''' gives the absolute value of the same sum. Both read mSect(0), so GetSectionProperties must
    ''' have run.
    ''' </summary>
    Private Function fnc_Uchord_nu() As Double

        Dim mFyChord As Double
        ' Fc is full chord yield for LRFD and 0.6·Fy otherwise; e.g. Fy=350 gives 350 or 210.
        If mDesignMethod = "LRFD" Then
            mFyChord = mFy(0)   ' not phi  F = fy   ??
        Else       ' ASD
            mFyChord = 0.6 * mFy(0)
        End If

        Dim mX As Double = mP_r(0) / mSect(0).Area
        Dim mY As Double = mMr_ip(0) / mSect(0).Wel_1

        fnc_Uchord_nu = (mX + mY) / mFyChord

        ' mcvF, mcvP and mcvM scale only the logged figures; the returned ratio is unaffected.
        AddCalcDetails("Calculating chord factor U")
        AddCalcDetails("Fc used = " & (mFyChord * mcvF).ToString("0.00"))

        AddCalcDetails("Pro = Pr for chord = " & mP_r(0) * mcvP)
        AddCalcDetails("Mro = Mr-ip for chord = " & mMr_ip(0) * mcvM)
        AddCalcDetails("U stresses  Pro/A= " & (mX * mcvF).ToString("0.00") & "    Mro/El mod = " & (mY * mcvF).ToString("0.00"))
        AddCalcDetails("U loads  Pro/Fc.Ag= " & (mX / mFyChord).ToString("0.00") & "    Mro/Fc.El mod = " & (mY / mFyChord).ToString("0.00"))

    End Function

    ''' <summary>
    ''' Example: Pr/A = −100, Mr/Wel = 40, Fy = 350 under LRFD: mX = −0.286, mY = 0.114, U =
    ''' |−0.171| = 0.171. Under ASD, Fc = 210 gives U = 0.286. A zero Area or Wel_1 yields Infinity
    ''' or NaN.
    ''' </summary>
    Private Function fnc_Uchord() As Double

        Dim mFyChord As Double
        If mDesignMethod = "LRFD" Then
            mFyChord = mFy(0)   ' not phi  F = fy   ??
        Else       ' ASD
            mFyChord = 0.6 * mFy(0)
        End If

        Dim mX As Double = mP_r(0) / (mFyChord * mSect(0).Area)
        Dim mY As Double = mMr_ip(0) / (mFyChord * mSect(0).Wel_1)

        ' Abs keeps U non-negative whatever the signs of axial load and moment.
        fnc_Uchord = Math.Abs(mX + mY)

        AddCalcDetails("Calculating chord factor U")
        AddCalcDetails("Fc used = " & (mFyChord * mcvF).ToString("0.00"))

        AddCalcDetails("Pro = Pr for chord = " & mP_r(0) * mcvP)
        AddCalcDetails("Mro = Mr-ip for chord = " & mMr_ip(0) * mcvM)
        AddCalcDetails("Pro/Fc.Ag = " & mX.ToString("0.00") & "     Mro/Fc.El mod = " & mY.ToString("0.00"))
        ' Inside the function, fnc_Uchord without arguments reads the return value just assigned;
        ' it is not a recursive call.
        AddCalcDetails("U = Pro/Fc.Ag  +  Mro/Fc.El mod = " & fnc_Uchord.ToString("0.00"))
        AddCalcDetails("")

    End Function

    ''' <summary>
    ''' Blanks the result labels and hides the five pass/fail labels, so a joint type that fills
    ''' fewer labels shows nothing left over from a previous run. lblOut_0 to lblOut_3 are skipped
    ''' because DisplayResults always rewrites them.
    ''' </summary>
    Private Sub ClearResults()
        lblOut_4.Text = ""   'this is getting harder to find
        lblOut_5.Text = ""   'this is getting harder to find
        lblOut_6.Text = ""   'this is getting harder to find
        lblOut_7.Text = ""   'this is getting harder to find
        lblOut_8.Text = ""   'this is getting harder to find
        lblOut_9.Text = ""   'this is getting harder to find
        lblOut_10.Text = ""   'this is getting harder to find
        lblRes_10.Text = ""   'this is getting harder to find
        lblRes_11.Text = ""   'this is getting harder to find
        lblRes_12.Text = ""   'this is getting harder to find
        lblRes_13.Text = ""   'this is getting harder to find
        lblRes_14.Text = ""   'this is getting harder to find
        lblRes_20.Text = ""   'this is getting harder to find
        lblRes_21.Text = ""   'this is getting harder to find
        lblRes_22.Text = ""   'this is getting harder to find
        lblRes_23.Text = ""   'this is getting harder to find
        lblRes_24.Text = ""   'this is getting harder to find
        lblRes_30.Text = ""   'this is getting harder to find
        lblRes_31.Text = ""   'this is getting harder to find
        lblRes_32.Text = ""   'this is getting harder to find
        lblRes_33.Text = ""   'this is getting harder to find
        lblRes_34.Text = ""   'this is getting harder to find
        lblRes_40.Text = ""   'this is getting harder to find
        lblRes_41.Text = ""   'this is getting harder to find
        lblRes_42.Text = ""   'this is getting harder to find
        lblRes_43.Text = ""   'this is getting harder to find
        lblRes_44.Text = ""   'this is getting harder to find
        lblRes_45.Text = ""   'this is getting harder to find
        lblPassFail_0.Visible = False
        lblPassFail_1.Visible = False
        lblPassFail_2.Visible = False
        lblPassFail_3.Visible = False
        lblPassFail_4.Visible = False

    End Sub
    Private Sub DisplayResults()
        Dim mMsgs As String = ""
        ' Clearing comes first because each joint branch below fills only its own subset of
        ' labels.
        ClearResults()

        Dim iMsg As Short = 1
        ' Messages are numbered from 1 with a blank line between them. DirectCast throws if
        ' mcMessages holds anything that is not a cMessageJoint.
        For Each oMsg In mcMessages
            Dim myMsg = DirectCast(oMsg, cMessageJoint)
            mMsgs = mMsgs & iMsg & " " & myMsg.Message & vbNewLine & vbNewLine
            iMsg += 1
        Next
        txtMessages.Text = mMsgs

        lblOut_0.Text = "Joint type is     " & mJointType
        lblOut_1.Text = "Chord stress U = " & Format(mU_chord, "0.000")
        ' CHS shows m_Qf_CHS for every joint type, RHS TY and X show mQf_TYX_RHS, and any other
        ' RHS joint shows mQf_Kgap_RHS.
        If mIsCHS Then
            lblOut_2.Text = "Qf   = " & Format(m_Qf_CHS, "0.000")
        ElseIf mIs_TY Or mIs_X Then
            lblOut_2.Text = "Qf = " & Format(mQf_TYX_RHS, "0.000")
        Else
            lblOut_2.Text = "Qf = " & Format(mQf_Kgap_RHS, "0.000")
        End If
        lblOut_3.Text = "Ɣ  = " & Format(mGamma, "0.00")

        ' Select Case True takes the first flag that is True, so TY/X wins over K gap, K overlap
        ' and 2KT if several are set.
        Select Case True
            Case mIs_TY Or mIs_X
                lblOut_5.Text = "Pc 1    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                lblOut_6.Text = "Mc-ip 1 =  " & Format(mMc_ip(1) * mcvM, "0.00") & "   " & mMc_ip_case(1)
                lblOut_7.Text = "Mc-op 1 =  " & Format(mMc_op(1) * mcvM, "0.00") & "   " & mMc_op_case(1)

                ' mIR is indexed (brace, component). For TY and X, components 1 to 3 sit beside
                ' Pc, Mc-ip and Mc-op and are summed, e.g. 0.40 + 0.25 + 0.10 = 0.75.
                Dim IR As Double = mIR(1, 1) + mIR(1, 2) + mIR(1, 3)
                lblRes_10.Text = "Brace 1"
                ' The custom format carries literal text, so 0.4 shows as "0.40  +".
                lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                lblRes_12.Text = mIR(1, 2).ToString("0.00  +")
                lblRes_13.Text = mIR(1, 3).ToString("0.00  =")
                lblRes_14.Text = IR.ToString("0.00")
                PassFail(lblPassFail_0, IR)

            Case mIs_Kgap 'K  (Idle is index 2)

                If mIsCHS Then   ' depth to thickness  CHS K
                    ' Both braces are shown whichever value m_CHS_K_CompressionBrace holds; only
                    ' the axial ratio mIR(b,1) is used, so the moment columns read n.a.
                    If m_CHS_K_CompressionBrace = 1 Then    ' CHS D14.3.3
                        lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                        Dim IR As Double = mIR(1, 1)
                        lblRes_10.Text = "Brace 1"
                        lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                        lblRes_12.Text = "n.a"
                        lblRes_13.Text = "n.a    ="
                        lblRes_14.Text = IR.ToString("0.00")
                        PassFail(lblPassFail_0, IR)

                        lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                        Dim IR1 As Double = mIR(2, 1)
                        lblRes_20.Text = "Brace 2"
                        lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                        lblRes_22.Text = "n.a"
                        lblRes_23.Text = "n.a    ="
                        lblRes_24.Text = IR1.ToString("0.00")
                        PassFail(lblPassFail_1, IR1)
                    Else
                        lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                        Dim IR1 As Double = mIR(2, 1)
                        lblRes_20.Text = "Brace 2"
                        lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                        lblRes_22.Text = "n.a"
                        lblRes_23.Text = "n.a    ="
                        lblRes_24.Text = IR1.ToString("0.00")
                        PassFail(lblPassFail_1, IR1)

                        lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                        Dim IR As Double = mIR(1, 1)
                        lblRes_10.Text = "Brace 1"
                        lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                        lblRes_12.Text = "n.a"
                        lblRes_13.Text = "n.a    ="
                        lblRes_14.Text = IR.ToString("0.00")
                        PassFail(lblPassFail_0, IR)
                    End If
                Else ' RHS
                    ' RHS K gap shows both braces with axial ratios only.
                    lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    Dim IR As Double = mIR(1, 1)
                    lblRes_10.Text = "Brace 1"
                    lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                    lblRes_12.Text = "n.a"
                    lblRes_13.Text = "n.a    ="
                    lblRes_14.Text = IR.ToString("0.00")
                    PassFail(lblPassFail_0, IR)

                    lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                    Dim IR1 As Double = mIR(2, 1)
                    lblRes_20.Text = "Brace 2"
                    lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                    lblRes_22.Text = "n.a"
                    lblRes_23.Text = "n.a    ="
                    lblRes_24.Text = IR1.ToString("0.00")
                    PassFail(lblPassFail_1, IR1)
                End If

            Case mIs_Kolap
                If mIsCHS Then   ' depth to thickness  CHS K
                    ' K overlap CHS shows a single brace: brace 1 when m_CHS_K_CompressionBrace is
                    ' 1, otherwise brace 2. The other row stays blank from ClearResults.
                    If m_CHS_K_CompressionBrace = 1 Then    ' CHS D14.3.3
                        lblOut_5.Text = "Pc 1  = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                        Dim IR As Double = mIR(1, 1)
                        lblRes_10.Text = "Brace 1"
                        lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                        lblRes_12.Text = "n.a"
                        lblRes_13.Text = "n.a    ="
                        lblRes_14.Text = IR.ToString("0.00")
                        PassFail(lblPassFail_0, IR)
                    Else
                        lblOut_6.Text = "Pc 2  = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                        Dim IR1 As Double = mIR(2, 1)
                        lblRes_20.Text = "Brace 2"
                        lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                        lblRes_22.Text = "n.a"
                        lblRes_23.Text = "n.a    ="
                        lblRes_24.Text = IR1.ToString("0.00")
                        PassFail(lblPassFail_1, IR1)
                    End If
                Else ' RHS
                    ' In RHS overlap, index 1 is labelled brace j and index 2 brace i.
                    lblOut_5.Text = "Pc j    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                    lblOut_6.Text = "Pc i    = " & Format(mP_c(2) * mcvP, "0.00") & "   " & mP_c_case(2)
                    lblRes_10.Text = "Brace j (1)"
                    Dim IR As Double = mIR(1, 1)
                    lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                    lblRes_12.Text = "n.a"
                    lblRes_13.Text = "n.a    ="
                    lblRes_14.Text = IR.ToString("0.00")
                    PassFail(lblPassFail_0, IR)

                    lblRes_20.Text = "Brace i (2)"
                    Dim IR1 As Double = mIR(2, 1)
                    lblRes_21.Text = mIR(2, 1).ToString("0.00 ")
                    lblRes_22.Text = "n.a"
                    lblRes_23.Text = "n.a    ="
                    lblRes_24.Text = IR1.ToString("0.00")
                    PassFail(lblPassFail_1, IR1)
                End If
            Case mIs_2KT

                ' 2KT shows only brace 1's axial ratio, plus two extra ratios held in mIR(1,4) and
                ' mIR(1,5), each sent to its own pass/fail label.
                lblOut_5.Text = "Pc 1    = " & Format(mP_c(1) * mcvP, "0.00") & "   " & mP_c_case(1)
                Dim IR As Double = mIR(1, 1)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a   ="
                lblRes_14.Text = IR.ToString("0.00")
                PassFail(lblPassFail_0, IR)

                lblRes_40.Text = "Table 7.15 Vertical components summation checks"
                lblRes_41.Text = "N' = N(i) * Sin(Ɵ (i) )"

                lblRes_42.Text = "(N1'.Ed + N3'.Ed) / N1'.Rd ="
                lblRes_43.Text = mIR(1, 4).ToString("#0.00")
                PassFail(lblPassFail_3, mIR(1, 4))

                lblRes_44.Text = "N2'.Ed / N1'.Rd ="
                lblRes_45.Text = mIR(1, 5).ToString("#0.00")
                PassFail(lblPassFail_4, mIR(1, 5))

            Case Else
                ' Reached only when none of the five joint-type flags is True. Apart from the
                ' header lines, the labels stay as ClearResults left them.
                MsgBox("Fall through in DisplayResults")
        End Select
    End Sub
#End Region

End Class
End Namespace
