Imports AISC_360_22.modMain

Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form


    Private Sub Calc_RHS_Kgap()

        'This sub handles RHS K gap connections, no overlap
        'November 2024: KT and 2KT added in this function

        Dim UcodeCheck(3) As Double
        Dim i As Short, CODE As Short, tempResult As Double
        Dim Vcweb As Double

        Dim str = "Table K3.2 K gap"
        AddCalcDetails(str)
        'beta effective
        str = "βeff = " & mBeta_eff.ToString("0.00")
        AddCalcDetails(str)
        'minimum efective chord face for brace bending
        str = "Be (1) = " & (mBe_b(1) * mcvL).ToString("0.00")
        AddCalcDetails(str)
        str = "β (1) = " & mBeta(1).ToString("0.00")
        AddCalcDetails(str)
        str = "βeop (1) = " & mBeta_eop(1).ToString("0.00")
        AddCalcDetails(str)
        str = "η (1) = " & mNeta(1).ToString("0.00")
        AddCalcDetails(str)
        'minimum efective chord face for brace bending
        str = "Be (2) = " & (mBe_b(2) * mcvL).ToString("0.00")
        AddCalcDetails(str)
        str = "β (2) = " & mBeta(2).ToString("0.00")
        AddCalcDetails(str)
        str = "βeop (2) = " & mBeta_eop(2).ToString("0.00")
        AddCalcDetails(str)
        str = "η (2) = " & mNeta(2).ToString("0.00")
        AddCalcDetails(str)
        str = ""
        AddCalcDetails(str)

        'chord sidewall shear capacity
        Vcweb = fnc_Table_K3_2_Shear()

        'brace 1
        'November 2024: modified to take care of 2KT and KT
        str = "Brace 1"
        AddCalcDetails(str)
        CODE = 1
        UcodeCheck(0) = fnc_K3_7(CODE)
        str = "(K3-7) Pc = " & (UcodeCheck(0) * mcvP).ToString("0.00")
        AddCalcDetails(str)
        UcodeCheck(1) = fncTblK32_Check_K3_8(CODE)
        UcodeCheck(2) = fncTblK32_Check_K3_9(CODE)
        UcodeCheck(3) = fncTblK32_Check_K3_G4(CODE, Vcweb)
        'get min of above
        tempResult = UcodeCheck(0)
        For i = 1 To 3
            ' The -1 sentinel must stay out of Math.Min; otherwise a skipped check would become
            ' the governing capacity.
            If UcodeCheck(i) <> -1 Then tempResult = Math.Min(UcodeCheck(i), tempResult)
        Next
        'select the case for reporting based on min Pc
        For i = 0 To 3
            If UcodeCheck(i) = tempResult Then
                Select Case i
                    Case 0
                        mP_c_case(CODE) = "(K3-7)"
                    Case 1
                        mP_c_case(CODE) = "(K3-8)"
                    Case 2
                        mP_c_case(CODE) = "(K3-9)"
                    Case 3
                        mP_c_case(CODE) = "G.4 shear"
                End Select
                Exit For
            End If
        Next
        mP_c(CODE) = tempResult
        ' The end distance factor is applied after the governing case is chosen, so it scales the
        ' reported Pc but not which equation governs.
        mP_c(CODE) *= mEndDistanceFactor
        str = "Pc 1 = " & (mP_c(CODE) * mcvP).ToString("0.00") & "    " & mP_c_case(CODE)
        AddCalcDetails(str)
        str = vbNewLine
        AddCalcDetails(str)


        'brace 2
        'November 2024: modified
        str = "Brace 2"
        AddCalcDetails(str)
        CODE = 2
        UcodeCheck(0) = fnc_K3_7(CODE)
        str = "(K3-7) Pc = " & (UcodeCheck(0) * mcvP).ToString("0.00")
        AddCalcDetails(str)
        UcodeCheck(1) = fncTblK32_Check_K3_8(CODE)
        UcodeCheck(2) = fncTblK32_Check_K3_9(CODE)
        UcodeCheck(3) = fncTblK32_Check_K3_G4(CODE, Vcweb)
        'get min of above
        tempResult = UcodeCheck(0)
        For i = 1 To 3
            If UcodeCheck(i) <> -1 Then tempResult = Math.Min(UcodeCheck(i), tempResult)
        Next
        'select the case for reporting based on min Pc
        For i = 0 To 3
            If UcodeCheck(i) = tempResult Then
                Select Case i
                    Case 0
                        mP_c_case(CODE) = "(K3-7)"
                    Case 1
                        mP_c_case(CODE) = "(K3-8)"
                    Case 2
                        mP_c_case(CODE) = "(K3-9)"
                    Case 3
                        mP_c_case(CODE) = "G.4 shear"
                End Select
                Exit For
            End If
        Next
        mP_c(CODE) = tempResult
        mP_c(CODE) *= mEndDistanceFactor
        str = "Pc 2 = " & (mP_c(CODE) * mcvP).ToString("0.00") & "    " & mP_c_case(CODE)
        AddCalcDetails(str)
        str = vbNewLine
        AddCalcDetails(str)

    End Sub

    Private Function fncTblK32_Check_K3_8(ByVal i As Integer)

        'This function takes care of checking the limits mentioned
        'in Table K3.2 footnotes for Bb < B - 2t and non-square branches.
        'The calcs are those covered in a separate function
        'or gives -1 if not satisfied

        Dim TempResult As Double

        'November 2024: limit Bb >= B - 2t
        If mB(i) < (mB(0) - 2 * mt(0)) Then
            If mB(i) <> mH(i) Then
                TempResult = fnc_K3_8(i)
                Dim str = "(K3-8) Pc = " & (TempResult * mcvP).ToString("0.00")
                AddCalcDetails(str)
            Else
                ' -1 marks the check as not applicable, and the caller skips that value when it
                ' takes the minimum.
                TempResult = -1
                Dim str = "(K3-8) Not checked, square branch"
                AddCalcDetails(str)
            End If
        Else
            TempResult = -1
            Dim str = "(K3-8) Not checked, Bb >= B-2t "
            AddCalcDetails(str)
        End If

        fncTblK32_Check_K3_8 = TempResult

    End Function

    Private Function fncTblK32_Check_K3_9(ByVal i As Integer)

        'This function takes care of checking the limit on chord
        'width-to-thickness: B/t < 15 and non-square branches.
        'The calcs are those covered in a separate function
        'or gives -1 if not satisfied

        Dim TempResult As Double

        'November 2024: limit B/t <= 15
        If mB(0) / mt(0) < 15 Then
            If mB(i) <> mH(i) Then
                TempResult = fnc_K3_9(i)
                Dim str = "(K3-9) Pc = " & (TempResult * mcvP).ToString("0.00")
                AddCalcDetails(str)
            Else
                TempResult = -1
                Dim str = "(K3-9) Not checked, square branch"
                AddCalcDetails(str)
            End If
        Else
            TempResult = -1
            Dim str = "(K3-9) Not checked, B/t >= 15 "
            AddCalcDetails(str)
        End If

        fncTblK32_Check_K3_9 = TempResult

    End Function

    Private Function fncTblK32_Check_K3_G4(ByVal i As Integer, ByVal Vcweb As Double)

        'This function takes care of using the chord side wall capacity
        'when the chord is not square, or gives -1 otherwise.

        Dim TempResult As Double

        ' The sidewall shear limit is used only for a non-square chord (B ≠ H). Example: θ = 60°
        ' and Vcweb = 300 give Pc = 300 / 0.866 = 346.4.
        If mB(0) <> mH(0) Then
            ' Math.Sin works in radians, so mTheta must hold radians. At θ = 0, 1/Sin gives
            ' infinity, and the same holds in every function here that divides by Sin(mTheta).
            TempResult = (1 / Math.Sin(mTheta(i))) * Vcweb
            Dim str = "Chord sidewall shear Pc = " & (TempResult * mcvP).ToString("0.00")
            AddCalcDetails(str)
        Else
            TempResult = -1
            Dim str = "Chord sidewall shear Not checked. Chord Is square"
            AddCalcDetails(str)
        End If

        fncTblK32_Check_K3_G4 = TempResult

    End Function

    Private Function fnc_K3_7(ByVal i As Short) As Double

        'K3-7 chord plastification

        Dim tempResult As Double
        ' Chord plastification is scaled by √γ and Qf. LRFD multiplies by 0.9, and ASD divides by
        ' 1.67.
        tempResult = (1 / Math.Sin(mTheta(i))) * mFy(0) * mt(0) ^ 2 * 9.8 _
    * mBeta_eff * mGamma ^ 0.5 * mQf

        If mDesignMethod = "LRFD" Then
            fnc_K3_7 = 0.9 * tempResult 'Eq. K3.7a
        Else
            fnc_K3_7 = tempResult / 1.67 'Eq. K3.7b
        End If

    End Function

    Private Function fnc_K3_8(ByVal i As Short) As Double

        'K3-8 chord shear face

        Dim tempresult = (1 / Math.Sin(mTheta(i))) * 0.6 * mFy(0) * mt(0) * mB(0) _
            * (2 * mNeta(i) + mBeta(i) + mBeta_eop(i))

        If mDesignMethod = "LRFD" Then
            ' For this and the other 0.95 / 1.58 pairs, LRFD multiplies by φ and ASD divides by Ω.
            fnc_K3_8 = 0.95 * tempresult 'Eq. K3.8a
        Else
            fnc_K3_8 = tempresult / 1.58 'Eq. K3.8b
        End If

    End Function

    Private Function fnc_K3_9(ByVal i As Short) As Double

        'K3-9 braces squash, slightly different from what is in the spec
        'In Table K3.2, it's 2Ho instead of Ho+Bo

        Dim tempresult As Double

        ' Brace squash uses the brace's own Fy and t, unlike K3-7 and K3-8, which use the chord's.
        tempresult = mFy(i) * mt(i) * (2 * mH(i) + mB(i) + mBe_b(i) - 4 * mt(i))

        If mDesignMethod = "LRFD" Then
            fnc_K3_9 = 0.95 * tempresult
        Else : fnc_K3_9 = tempresult / 1.58
        End If

    End Function

    Private Sub Calc_RHS_Koverlap()

        'RHS K connection with partial overlap

        'November 2024: This function gets written from scratch
        'The Bi-Bj widths and chord gap are not necessary for overlap.

        'used in the functions
        Dim i As Integer = 2
        Dim j As Integer = 1

        Dim OV As Double = mOverlapRatio

        'report section to design page
        Dim str As String

        'report the overlap related parameters
        str = vbNewLine & "Table K3.2 RHS overlap"
        AddCalcDetails(str)
        'report two possible widths of brace 2 due to overlap
        str = "Beoi = " & (mB_eoi(i) * mcvL).ToString("0.00")
        AddCalcDetails(str)
        str = "Beov = " & (mB_eov(i) * mcvL).ToString("0.00")
        AddCalcDetails(str)
        str = ""
        AddCalcDetails(str)

        'brace 2 squash, this has to be coded as a Select case
        If OV >= 25 And OV < 50 Then
            ' K3-10 adds a term proportional to the overlap ratio. Example: OV = 40 takes 0.8 of
            ' (2H − 4t).
            mP_c(i) = fnc_K3_10(j, i)
            mP_c_case(i) = "(K3-10)"
            str = "(K3-10) Pc = " & (mP_c(i) * mcvP).ToString("0.00")
            AddCalcDetails(str)
        ElseIf OV >= 50 And OV < 80 Then
            mP_c(i) = fnc_K3_11(j, i)
            mP_c_case(i) = "(K3-11)"
            str = "(K3-11) Pc = " & (mP_c(i) * mcvP).ToString("0.00")
            AddCalcDetails(str)
        ElseIf OV >= 80 And OV <= 100 Then
            mP_c(i) = fnc_K3_12(j, i)
            mP_c_case(i) = "(K3-12)"
            str = "(K3-12) Pc = " & (mP_c(i) * mcvP).ToString("0.00")
            AddCalcDetails(str)
        End If

        'make sure that the brace load is factored by end distance
        'brace 1, follows eq. K3-15
        mP_c(j) = mP_c(i) * mFy(j) * mSect(j).Area / (mFy(i) * mSect(i).Area)
        mP_c_case(j) = "(K3-15)"
        mP_c(j) *= mEndDistanceFactor
        'brace 2
        mP_c(i) *= mEndDistanceFactor

        str = "Table K3.2 K overlapped"
        AddCalcDetails(str)
        str = "Pc j (=brace 1, o'lapped) = " & (mP_c(j) * mcvP).ToString("0.00")
        AddCalcDetails(str)
        str = "Pc i (=brace 2, o'lapping) = " & (mP_c(i) * mcvP).ToString("0.00")
        AddCalcDetails(str)
        str = ""
        AddCalcDetails(str)

    End Sub

    Private Function fnc_K3_10(ByVal j As Short, ByVal i As Short) As Double

        'brace 2 region outside the intersection
        'mB_eoi is for the outer face, mB_eov is for the side face, the side face
        'overlaps the other brace
        Dim tempresult = mFy(i) * mt(i) * (mOverlapRatio / 50 * (2 * mH(i) - 4 * mt(i)) _
            + mB_eoi(i) + mB_eov(j))

        If mDesignMethod = "LRFD" Then
            fnc_K3_10 = 0.95 * tempresult
        Else : fnc_K3_10 = tempresult / 1.58
        End If

    End Function

    Private Function fnc_K3_11(ByVal j As Short, ByVal i As Short) As Double

        'combined region outside the intersection plus inside
        Dim tempresult = mFy(i) * mt(i) * (2 * mH(i) - 4 * mt(i) _
            + mB_eoi(i) + mB_eov(i))

        If mDesignMethod = "LRFD" Then
            fnc_K3_11 = 0.95 * tempresult
        Else : fnc_K3_11 = tempresult / 1.58
        End If

    End Function

    Private Function fnc_K3_12(ByVal j As Short, ByVal i As Short) As Double

        'combined region outside the intersection plus inside
        'including confinement
        'Bei corresponds to overlapped brace confinement in GAP region
        'Bep corresponds to the overlapped brace confinement within the footprint
        Dim tempresult = mFy(i) * mt(i) * (2 * mH(i) - 4 * mt(i) + mB(i) + mBe_b(i))

        If mDesignMethod = "LRFD" Then
            fnc_K3_12 = 0.95 * tempresult
        Else : fnc_K3_12 = tempresult / 1.58
        End If

    End Function

    Private Function fnc_360_10_K3_9(ByVal i As Short) As Double

        'this is different from function DG24_D Eq. 3-26 in it's location
        'this is used to check colomn wall bending
        Dim tempresult As Double
        ' This requires β < 1. At β = 1 the Double division yields infinity, and above 1 the
        ' square root yields NaN.
        tempresult = (mFy(0) * mt(0) ^ 2) *
            (0.5 * mH(i) * (1 + mBeta(i)) / (1 - mBeta(i)) +
            Math.Sqrt(2 * mB(0) * mB(i) * (1 + mBeta(i)) / (1 - mBeta(i)))) * mQf

        If mDesignMethod = "LRFD" Then
            fnc_360_10_K3_9 = (1.0) * tempresult
        Else : fnc_360_10_K3_9 = tempresult / (1.5)
        End If

    End Function

    Private Function fnc_360_10_K3_10(ByVal i As Short) As Double

        'equations are adopted with i]
        Dim tempresult As Double
        Dim Fy_i As Double
        Dim factor As Double

        ' An end distance greater than the chord depth doubles the length factor from 2.5 to 5.
        ' Example: t0 = 10 adds 50 instead of 25 to H.
        If mL_end > mH(0) Then
            factor = 5
        Else : factor = 2.5
        End If

        Fy_i = mFy(0)

        tempresult = Fy_i * mt(0) * (mB(0) - mt(0)) * (mH(i) + factor * mt(0))
        If mDesignMethod = "LRFD" Then
            fnc_360_10_K3_10 = (1.0) * tempresult
        Else : fnc_360_10_K3_10 = tempresult / (1.5)
        End If

    End Function

    Private Function fnc_360_10_K3_11(ByVal i As Short) As Double

        'equations are adopted with i]
        Dim tempresult As Double

        ' The plastic modulus is reduced for the ineffective width. Example: Be/B = 0.5 removes
        ' 0.125 B² t from Wpl_2.
        tempresult = mFy(i) * (mSect(i).Wpl_2 - 0.5 *
            (1 - mBe_b(i) / mB(i)) ^ 2 * mB(i) ^ 2 * mt(i))

        If mDesignMethod = "LRFD" Then
            fnc_360_10_K3_11 = (0.95) * tempresult
        Else : fnc_360_10_K3_11 = tempresult / (1.58)
        End If

    End Function

    Private Function fnc_K4_6(ByVal i As Short) As Double

        Dim Fy_0 As Double = mFy(i)

        Dim tempresult As Double

        'This is for T-Y joint, as Y-joint doesn't have any interaction check
        'K4-6 punching shear, K4-6 is the combination made by Qf and U
        If mIs_TY Then
            Fy_0 = mFy(i)
        Else
            Fy_0 = 0.8 * mFy(i)
        End If

        tempresult = Fy_0 * mt(0) * (mB(0) - mt(0)) * (mH(i) + 5 * mt(0))

        If mDesignMethod = "LRFD" Then
            fnc_K4_6 = (1.0) * tempresult
        Else : fnc_K4_6 = tempresult / (1.5)
        End If

    End Function

    Private Function fnc_K4_7(ByVal i As Short) As Double

        Dim tempresult As Double

        'joint punching, interaction between pure tensile punching and 
        'brace load, should be remained in global check
        tempresult = 2 * mFy(0) * mt(0) * (mH(i) * mt(0) _
            + Math.Sqrt(mB(0) * mH(0) * mt(0) * (mB(0) + mH(0))))

        If mDesignMethod = "LRFD" Then
            fnc_K4_7 = (1.0) * tempresult
        Else : fnc_K4_7 = tempresult / (1.5)
        End If

    End Function

    Private Function fnc_K4_8(ByVal i As Short) As Double

        'brace wall bending, outer face
        Dim Fy_0 As Double = mFy(i)

        Dim tempresult As Double

        If mIs_TY Then
            Fy_0 = mFy(i)
        Else
            Fy_0 = 0.8 * mFy(i)
        End If

        tempresult = 0.5 * Fy_0 * mt(0) * (mH(i) + 5 * mt(0)) ^ 2

        If mDesignMethod = "LRFD" Then
            fnc_K4_8 = (1.0) * tempresult
        Else : fnc_K4_8 = tempresult / (1.5)
        End If

    End Function

    Private Function fnc_DG24_10_1(ByVal i As Short)

        'shear yielding of chord side wall under each individual branch (DG24-2)
        Dim tempresult As Double

        tempresult = 0.6 * mFy(0) * mt(0) * mH(i) / Math.Sin(mTheta(i)) _
            * (mH(i) / (2 * Math.Sin(mTheta(i))) + mBe_p(i))

        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_1 = 0.95 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_1 = tempresult / 1.58 'Eq. K3.1b
        End If

    End Function


    Private Function fnc_DG24_10_9(ByVal i As Short)

        'plastification of each individual brace
        'using capped RHS plastic modulus
        'no added effect by interaction, I think in global check
        Dim tempresult As Double
        Dim Wpl As Double

        Wpl = mSect(i).Wpl_2 - 0.5 *
            (1 - mBe_b(i) / mB(i)) ^ 2 * mB(i) ^ 2 * mt(i)

        tempresult = mFy(i) * Wpl

        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_9 = 0.95 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_9 = tempresult / 1.58 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_10_3(ByVal i As Short)

        'the plastification of the chord under the overlapping brace
        'no added effect by interaction, I think in global check
        Dim tempresult As Double
        Dim Wpl As Double

        'This is for K overlap type of connection, The capped RHS plastic modulus is used
        'rather than the solid
        Wpl = mSect(i).Wpl_1 -
            (1 - mBe_b(i) / mB(0)) * mB(i) * mH(i) * mt(i) / Math.Sin(mTheta(i))

        tempresult = mFy(i) * Wpl

        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_3 = 0.95 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_3 = tempresult / 1.58 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_10_4(ByVal i As Short) As Double

        Dim tempresult As Double

        tempresult = 0.5 * mFy(0) * mt(0) * (mH(i) / Math.Sin(mTheta(i)) + 5 * mt(0)) ^ 2

        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_4 = 1.0 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_4 = tempresult / 1.5 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_10_5(ByVal i As Short) As Double

        'Net single yielding parallel to axis (DG24-5)
        Dim tempresult As Double

        tempresult = 0.4 * mFy(0) * mt(0) * (mH(i) / Math.Sin(mTheta(i)) + 5 * mt(0)) ^ 2

        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_5 = 1.0 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_5 = tempresult / 1.5 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_10_6(ByVal i As Short) As Double

        'chord local bending at the jack leg zone
        Dim tempresult As Double

        Dim Q1, Q2, Q3As As Double
        Q1 = mFy(0) * mt(0) ^ 2
        Q2 = 0.5 * mH(i) * (1 + mBeta(i)) / (1 - mBeta(i))
        ' The same β < 1 precondition applies to Q2 and Q3As.
        Q3As = Math.Sqrt(2 * mB(0) * mB(i) * (1 + mBeta(i)) / (1 - mBeta(i)))

        tempresult = Q1 * (Q2 + Q3As) * mQf
        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_6 = 1.0 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_6 = tempresult / 1.5 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_10_7(ByVal i As Short) As Double

        Dim tempresult As Double
        Dim P1, P2 As Double

        P1 = 0.6 * mFy(0) * mt(0) * mB(i)
        ' The punching width term must not exceed 2B(i) for P2 to stay at least H(i).
        P2 = mH(i) + mBe_p(i) * (1 - mBe_p(i) / (2 * mB(i)))

        tempresult = P1 * P2

        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_7 = 0.95 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_7 = tempresult / 1.58 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_10_12(ByVal i As Short) As Double

        'joint punching, interaction between pure tensile punching and 
        'brace compressive load, should be remained in global check
        Dim tempresult As Double

        tempresult = 2 * mFy(0) * mt(0) * (mH(i) * mt(0) _
            + Math.Sqrt(mB(0) * mH(0) * mt(0) * (mB(0) + mH(0))))

        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_12 = 0.95 * tempresult 'Eq. K3.1a
        Else
            ' Here LRFD uses 0.95 but ASD divides by 1.5, so the two methods are not a matched φ/Ω
            ' pair here.
            fnc_DG24_10_12 = tempresult / 1.5 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_10_11(ByVal i As Short) As Double

        'wall punching, K4-6
        Dim Fy0 As Double

        Dim tempresult As Double

        ' Unlike fnc_DG24_10_10, this uses 0.8 times the chord Fy.
        Fy0 = 0.8 * mFy(0)

        tempresult = Fy0 * mt(0) * (mH(i) + 5 * mt(0)) * (mB(0) - mt(0))

        'shear yielding between the inner and outer perimeters of the brace in the wall
        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_11 = 1.0 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_11 = tempresult / 1.5 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_10_10(ByVal i As Short) As Double

        'wall punching, K4-6
        Dim tempresult As Double

        tempresult = mFy(0) * mt(0) * (mH(i) + 5 * mt(0)) * (mB(0) - mt(0))

        'shear yielding between the inner and outer perimeters of the brace in the wall
        If mDesignMethod = "LRFD" Then
            fnc_DG24_10_10 = 1.0 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_10_10 = tempresult / 1.5 'Eq. K3.1b
        End If

    End Function

    Public Function fnc_DG24_2_6(ByVal i As Short)

        'brace effective width when loadded in tension at T or Y connection (DG24-6)
        Dim tempresult As Double
        Dim P1, P2 As Double

        P1 = mFy(0) * mt(0) ^ 2 * mH(1) / Math.Sin(mTheta(i))
        ' (1 − β) must be positive for the square root, and η must be non-zero.
        P2 = 1 / (2 * mNeta(i)) + 2 / Math.Sqrt(1 - mBeta(i)) + mNeta(i) / (1 - mBeta(i))

        tempresult = (P1 * P2)

        If mDesignMethod = "LRFD" Then
            fnc_DG24_2_6 = 1.0 * tempresult 'Eq. K3.1a
        Else
            fnc_DG24_2_6 = tempresult / 1.5 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_2_2(ByVal i As Short)

        'local chord bending, eqs DG24_2_2 is not complete vs K3-9

        Dim tempresult As Double = mFy(0) * mt(0) ^ 2 / Math.Sin(mTheta(i))
        Dim tempresult2 As Double = 2 * mNeta(i) / (1 - mBeta(i))
        Dim tempresult3 As Double = 4 / Math.Sqrt(1 - mBeta(i))
        Dim tempresult4 As Double = tempresult * (tempresult2 + tempresult3) * mQf

        If mDesignMethod = "LRFD" Then
            fnc_DG24_2_2 = 1 * tempresult4 'Eq. K3.1a
        Else
            fnc_DG24_2_2 = tempresult4 / 1.5 'Eq. K3.1b
        End If

    End Function

    Private Function fnc_DG24_2_10(ByVal i As Short)

        '(DG24)DG24_2_10 node punching shear  V.s. K3.8b
        Dim tempresult = 1 / Math.Sin(mTheta(i)) * 0.6 * mFy(0) * mt(0) * mB(0) _
            * (2 * mNeta(i) + 2 * mBeta_eop(i))

        If mDesignMethod = "LRFD" Then
            fnc_DG24_2_10 = 0.95 * tempresult 'Eq. K3.8a
        Else
            fnc_DG24_2_10 = tempresult / 1.58 'Eq. K3.8b
        End If

    End Function

    Private Function fnc_DG24_2_14(ByVal i As Short)

        'punching due to brace compressive force, different from K3-9
        Dim tempresult As Double = mFy(i) * mt(i) * (2 * mH(i) + 2 * mBe_b(i) - 4 * mt(i))

        If mDesignMethod = "LRFD" Then
            fnc_DG24_2_14 = 0.95 * tempresult 'Eq. K3.8a
        Else
            fnc_DG24_2_14 = tempresult / 1.58 'Eq. K3.8b
        End If

    End Function

    Private Function fnc_DG24_2_17(ByVal i As Short)

        'brace wall bending, DG24-17  K4-8
        'The part of 1/sin(theta) not given in DG24-17
        Dim tempresult As Double

        tempresult = 1 / Math.Sin(mTheta(i)) * 2 * mFy(0) * mt(0) * (7.5 * mt(0) + mH(i) / Math.Sin(mTheta(i)))

        If mDesignMethod = "LRFD" Then
            fnc_DG24_2_17 = 1.0 * tempresult 'Eq. K3.8a
        Else
            fnc_DG24_2_17 = tempresult / 1.5 'Eq. K3.8b
        End If

    End Function

    Private Function fnc_DG24_2_19(ByVal i As Short)

        'beyond K4-5 to  K4-7, or K5.2-1
        'Dependent on Q13= 1.0 for beta >=0.6 else Q13=0.3along with βeop = βeff as was used for mBeta_eop
        'not exactly K5.2-1, which uses βp, not βeop.

        Dim tempResult As Double = 1 / Math.Sin(mTheta(i)) * 1.6 * mt(0) ^ 2
        Dim tempresult2 As Double = 1 + 3 * mH(i) / Math.Sin(mTheta(i)) / mH(0)
        ' Qf scales the whole capacity through this factor.
        Dim tempResult3 As Double = Math.Sqrt(mEsteel * mFy(0)) * mQf
        Dim tempResult4 As Double = tempResult * tempresult2 * tempResult3

        If mDesignMethod = "LRFD" Then
            fnc_DG24_2_19 = 1.0 * tempResult4
        Else
            fnc_DG24_2_19 = tempResult4 / 1.5
        End If

    End Function

    Private Function fnc_DG24_2_23(ByVal i As Short)

        'beyond K4-5 to  K4-7, or K5.2-5
        'Eq K5.2-3&4 are beyond this 
        'Not exactly K5.2-5, which uses βp, not βeop.

        Dim tempResult As Double = 1 / Math.Sin(mTheta(i)) * (48 * mt(0) ^ 3 / (mH(0) - 3 * mt(0)))
        Dim tempresult3 As Double = Math.Sqrt(mEsteel * mFy(0)) * mQf
        Dim tempResult4 As Double = tempResult * tempresult3

        If mDesignMethod = "LRFD" Then
            fnc_DG24_2_23 = 1.0 * tempResult4
        Else
            fnc_DG24_2_23 = tempResult4 / 1.5
        End If

    End Function

    Private Function fnc_DG24_2_24_shear(ByVal i As Short)

        ' The sidewall shear area is 2 t0 (H0 − 3 t0), so it also requires H0 > 3 t0.
        Dim tempresult = 1 / Math.Sin(mTheta(i)) * 0.6 * mFy(0) * (2 * mt(0) * (mH(0) - 3 * mt(0)))

        If mDesignMethod = "LRFD" Then
            fnc_DG24_2_24_shear = 0.9 * tempresult 'Eq. K3.7a
        Else
            fnc_DG24_2_24_shear = tempresult / 1.67 'Eq. K3.7b
        End If

    End Function

    Private Sub GetSectionProperties()

        'this is just offshore section database
        'each time a section property class is instantiated
        'note this requires having the dll/exe version of 
        'the SecGenCalcs
        Dim i As Short, section As cSectionPropsCHS_RHS

        ' The loop runs from 0 through mNumBraces, so the chord is processed first and brace
        ' ratios use its already set mB(0).
        For i = 0 To mNumBraces

            'Create a new section

            section = New cSectionPropsCHS_RHS

            If mIsCHS Then
                ' Set the section properties
                section.Depth = mH(i)
                section.Thickness = mt(i)
                'get the other properties
                section.GetProperties("O", 0.0)
            Else
                ' Set the section properties
                section.Depth = mH(i)
                section.Breadth = mB(i)
                section.Thickness = mt(i)
                'get the other properties
                section.GetProperties("RHS", 0.0)

                'November 2024: In old coding, for a node loaded with RHS using 
                'the card catalog method of page 1, the properties were updated
                'section params overidden by the  properties provided directly by the user
                'if mIsStandardRHS and there is a specified catalog then the data
                'from the given catelog is used instead, this data file has area and Ix
                'that differs slightly from the program calcs

                If mIsStandardRHS Then
                    Select Case i
                        Case 0
                            ' Catalog area and modulus replace the computed chord values only
                            ' while mIsChordSet is True. The flag is cleared after the loop, so a
                            ' later call keeps the computed properties.
                            If mIsChordSet Then
                                ' The divisors are 25.4^2 and 25.4^3, so area and section modulus
                                ' are rescaled by the square and cube of a single length factor.
                                section.Area = mS_chord0.Area / 645.16
                                section.Wel_1 = mS_chord0.Zxx / 16387.064
                            End If
                        Case 1
                        Case 2
                    End Select
                End If
            End If

            mSect(i) = section
            ' Index 0 is the chord, so mBeta(0) always equals 1, and every later ratio divides by
            ' mB(0), which must be non-zero.
            mBeta(i) = mB(i) / mB(0) 'beta ratio  K3-1

            ' mSect(i) is assigned before the effective widths are computed, for any of them that
            ' read the section.
            mBe_b(i) = fnc_Be_K1_1(i) 'brace effective width for beding
            mBe_p(i) = fnc_Be_K1_2(i) 'brace effective width for punching

            mB_eoi(i) = fnc_Beoi(i)
            mB_eov(i) = fnc_Beov(i)

            ' βeop is capped at β. Example: β = 0.8 and γ = 20 give Min(0.2, 0.8) = 0.2; with γ =
            ' 4, 5β/γ = 1.0, so β = 0.8 is used.
            mBeta_eop(i) = Math.Min(5.0 * mBeta(i) / mGamma, mBeta(i)) 'K5.2-1

            ' Bearing length ratio. Example: H = 100 and θ = π/4 give 141.4; divided by B0 = 200,
            ' η = 0.71.
            mNeta(i) = (mH(i) / Math.Sin(mTheta(i))) / mB(0) 'bearing length K5.3-1 or K6.3-1

        Next

        'reset this as soon as we have used it
        mIsChordSet = False

    End Sub

    Private Function fnc_Qf_chord() As Double

        'This function calculates Qf from eq K2-2
        'modified 29 jan 2014 to support AISC 341-10, react-join

        ' Declare variables to be used later.
        Dim Y_chord As Double
        Dim k As Double
        Dim Fc As Double
        Dim PIc As Double
        Dim MIPc As Double
        Dim str As String

        'select capacity to be ASD or LRFD
        'in AISC360-16, Fc would use Fy
        If mDesignMethod = "LRFD" Then
            Fc = mFy(0)
        Else
            Fc = 0.6 * mFy(0)
        End If

        ' U is the axial ratio plus the in-plane bending ratio against Fc. Example: 0.3 + 0.2
        ' gives U = 0.5, which is compression and is passed to the Qf formulas.
        PIc = mP_r(0) / (Fc * mSect(0).Area) ' Xi
        MIPc = mMr_ip(0) / (Fc * mSect(0).Wel_1) ' Xi
        Y_chord = PIc + MIPc
        mU_chord = Y_chord

        ' Report the interaction parameter U to the text box for LRFD and ASD
        str = "Calculating chord interaction parameter Qf"
        AddCalcDetails(str)
        str = "Fc  = " & (Fc * mcvF).ToString("0.00")
        AddCalcDetails(str)
        str = "Pro = " & (mP_r(0) * mcvP).ToString("0.00")
        AddCalcDetails(str)
        str = "Mro = " & (mMr_ip(0) * mcvM).ToString("0.00")
        AddCalcDetails(str)
        str = "Pro/Fc.Ag = " & PIc.ToString("0.00") &
            "     Mro/Fc.El mod = " & MIPc.ToString("0.00")
        AddCalcDetails(str)
        str = "U = Pro/Fc.Ag  +  Mro/Fc.El mod = " & Y_chord.ToString("0.00")
        AddCalcDetails(str)

        ' Now calculate the chord interaction parameter Q_f
        'moved 29 jan 2014
        ' Use Eq. K2-2 from the Spec to calc Q_f
        If Y_chord <= 0 Then

            str = "The chord connected face is in tension, Qf = 1.0"
            AddCalcDetails(str)

            mConnectingSurfaceIsTension = True
            fnc_Qf_chord = 1.0

        Else
            str = "The chord connected face is in compression"
            AddCalcDetails(str)
            mConnectingSurfaceIsTension = False

            If mIsCHS Then
                'for CHS, AISC 341-10 SECTION A3.3d -   Any chord having a β over 0.6 may be used
                k = 1.0 - 0.3 * Y_chord * (1.0 + Y_chord)
                'conservative: not allow Qf > 1
                fnc_Qf_chord = Math.Min(k, 1.0)

            ElseIf mIsRHS Then
                ' T, Y and X joints divide by brace 1's β, while other joints use βeff. β must be
                ' non-zero here.
                If mIs_TY Or mIs_X Then
                    'react join for RHS chord, added 29 jan 2014
                    'As popularized by DG24 modifications. 
                    'No difference between LRFD and ASD.  
                    k = 1.3 - 0.4 * Y_chord / mBeta(1)
                    fnc_Qf_chord = Math.Max(0.4, k)
                    'conservative: not allow Qf > 1
                    fnc_Qf_chord = Math.Min(k, 1.0)

                    str = "β = " & mBeta(1).ToString("0.00")
                    AddCalcDetails(str)

                Else
                    'react join for RHS chord, added 29 jan 2014
                    'As popularized by DG24 modifications. 
                    'No difference between LRFD and ASD.  
                    k = 1.3 - 0.4 * Y_chord / mBeta_eff
                    fnc_Qf_chord = Math.Max(0.4, k)
                    'conservative: not allow Qf > 1
                    fnc_Qf_chord = Math.Min(k, 1.0)

                    str = "βeff = " & mBeta_eff.ToString("0.00")
                    AddCalcDetails(str)

                End If
            End If

            ' The report shows k before the cap and the Qf actually returned, so the two can
            ' differ.
            str = "Qf calculated = " & k.ToString("0.00") & "   Qu used = " & fnc_Qf_chord.ToString(".00")
            AddCalcDetails(str)

        End If

        str = ""
        AddCalcDetails(str)

    End Function

    Private Function fnc_Uchord_nu() As Double

        'This function calculates the chord interaction parameter U
        'and whether the chord is in tension or compression

        ' Declare variables to be used later.
        Dim Uchord As Double
        Dim PIc As Double
        Dim MIPc As Double
        Dim Fc As Double
        Dim str As String

        'December 2024: forces are treated as unfactored!

        If mDesignMethod = "LRFD" Then
            Fc = mFy(0)
        Else
            Fc = 0.6 * mFy(0)
        End If

        PIc = mP_r(0) / (Fc * mSect(0).Area) ' Xi
        MIPc = mMr_ip(0) / (Fc * mSect(0).Wel_1) ' Xi
        Uchord = PIc + MIPc

        ' Report the interaction parameter U to the text box for LRFD and ASD
        str = "Calculating chord factor U"
        AddCalcDetails(str)
        str = "Fc used = " & (Fc * mcvF).ToString("0.00")
        AddCalcDetails(str)
        str = "Pro = " & (mP_r(0) * mcvP)
        AddCalcDetails(str)
        str = "Mro = " & (mMr_ip(0) * mcvM)
        AddCalcDetails(str)

        str = "Pro/Fc.Ag = " & PIc.ToString("0.00") &
            "     Mro/Fc.El mod = " & MIPc.ToString("0.00")
        AddCalcDetails(str)
        str = "U = Pro/Fc.Ag  +  Mro/Fc.El mod = " & Uchord.ToString("0.00")
        AddCalcDetails(str)

        'modified 29 jan 2014: rather than Qf (check chord bending) here
        'we determine that the chord in tension or compression
        If Uchord <= 0 Then
            str = "The chord is in tension"
            AddCalcDetails(str)
            ' The tension flag is shared with fnc_Qf_chord, so whichever of the two runs last sets
            ' it.
            mConnectingSurfaceIsTension = True
        Else
            str = "The chord is in compression"
            AddCalcDetails(str)
            mConnectingSurfaceIsTension = False
        End If

        'function return
        fnc_Uchord_nu = Uchord

    End Function

    Private Sub ClearResults()

        ' Clear the results
        ' Clear results boxes
        lblOut_4.Text = ""
        lblOut_5.Text = ""
        lblOut_6.Text = ""
        lblOut_7.Text = ""
        lblOut_8.Text = ""
        lblOut_9.Text = ""
        lblOut_10.Text = ""

        lblRes_10.Text = ""
        lblRes_11.Text = ""
        lblRes_12.Text = ""
        lblRes_13.Text = ""
        lblRes_14.Text = ""

        lblRes_20.Text = ""
        lblRes_21.Text = ""
        lblRes_22.Text = ""
        lblRes_23.Text = ""
        lblRes_24.Text = ""

        lblRes_30.Text = ""
        lblRes_31.Text = ""
        lblRes_32.Text = ""
        lblRes_33.Text = ""
        lblRes_34.Text = ""

        lblRes_40.Text = ""
        lblRes_41.Text = ""
        lblRes_42.Text = ""
        lblRes_43.Text = ""
        lblRes_44.Text = ""
        lblRes_45.Text = ""

        lblEndDistWarning.Visible = False
        lblPassFail_0.Visible = False
        lblPassFail_1.Visible = False
        lblPassFail_2.Visible = False
        lblPassFail_3.Visible = False
        lblPassFail_4.Visible = False

    End Sub

    Private Sub ClearAllVariables()

        Dim i As Short
        ' Indices 0 to 2 cover the chord and two braces. Zeroed angles and widths must be
        ' re-entered before any capacity function runs, or the divisions by Sin(mTheta) and mB(0)
        ' are undefined.
        For i = 0 To 2
            mH(i) = 0
            mB(i) = 0
            mt(i) = 0
            mFy(i) = 0
            mTheta(i) = 0
            mP_r(i) = 0
            mMr_ip(i) = 0
            mMr_op(i) = 0
            mL_end = 0

            'joint configurations
            mIs_TY = False
            mIs_X = False
            mIs_Kgap = False
            mIs_Kolap = False
            'for 2KT and KT - November 2024
            mIs_2KT = False

        Next

    End Sub

End Class
End Namespace
