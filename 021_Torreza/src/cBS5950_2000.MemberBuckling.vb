Option Explicit On
Imports System.Math

Partial Class cBS5950_2000

    ' store for lateral and torsionalBuckling

    Dim mLe As Object
    Dim mLcolX As Object            ' effective length for column x-axis flexural buckling
    Dim mLcolY As Object            ' effective length for column y-axis flexural buckling
    Dim mPt As Object
    Dim mPcx As Object
    Dim mPcy As Object
    Dim mMcx As Object
    Dim mMbx As Object
    Dim mLTBcheckRequired As Boolean

    Private Sub S_4_3_6_2_LTB()
        ' section 4.3.6 
        Dim lambdaLimit As Object

        AddCalcDetails("Section 4.3.6 resistance to LTB")


        AddCalcDetails("Section 4.3.6.5 Bending strength pb")

        AddCalcDetails("Check need for LTB resistance check")
        ' Cleared only by the shape checks below. Mbx is worked out either way.
        mLTBcheckRequired = True                    ' assmue a check required

        lambdaLimit = mLe / mS.rminor
        Dim LambdaLo As Object = 0.4 * (2023268.897599475 / mFy) ^ 0.5
        Select Case mS.Shape
            Case "O"            ' CHS, l_e/r always less than LambdaLo
                mLTBcheckRequired = False            ' no LTB check required
                AddCalcDetails("CHS, no LTB required")
            Case "[]"           ' RHS - check h/D > limit
                ' Compares the RHS limit with mLe over ryy.
                If fncLimitL_r_RHS(mS.Depth, mS.Bflange) > mLe / mS.ryy Then
                    mLTBcheckRequired = False       ' no LTB check required
                    AddCalcDetails("RHS, no LTB check required")
                End If
            Case "I", "["
                If fncLambda_LT(lambdaLimit) <= LambdaLo Then
                    mLTBcheckRequired = False       ' no LTB check required
                    AddCalcDetails("I or [, no LTB check required")
                End If
        End Select


        ' 4.3.6.8 Bending resistance about Major axis, Mbx
        Select Case mS.Shape
            Case "O"    ' CHS
                mMbx = mMcx
            Case "[]"   ' RHS (rolled or welded)
                If mS.Iyy >= mS.Ixx Then
                    ' capacity governed by L.T.B about Y axis, we dont check this direction so return capacity as is
                    mMbx = mMcx
                End If
        End Select
        ' Only CHS, and RHS with Iyy >= Ixx, preset Mbx above. Every other case falls to the
        ' section-class formulas, and a class outside 1 to 4 leaves Mbx unset.
        If Not mMbx > 0 Then
            Select Case mS.SectionClass
                Case 1, 2:      ' Plastic Sections
                    ' pb times the modulus divided by 10^6, e.g. pb 275 and Sxx 1.0e6 give 275.
                    mMbx = fncAnnexB_2_LTB_pb() * mS.Sxx / 10 ^ 6
                Case 3
                    mMbx = fncAnnexB_2_LTB_pb() * mS.EffSxx / 10 ^ 6
                    AddCalcDetails("class 3, EffSx = " & Format(mS.EffSxx, "0.0") & "   Zx = " & Format(mS.Zxx, "0.0"))
                Case 4
                    mMbx = fncAnnexB_2_LTB_pb() * mS.EffZxx / 10 ^ 6

            End Select

        End If
        AddCalcDetails("Mbx = " & Format(mMbx, "0.0") & vbCrLf)

    End Sub
    Private Function fncAnnexB_2_LTB_pb()
        ' assumption default value for Xlt

        Dim Xlt As Object                         ' enter in listing based on XLt value - cell I4
        Dim LambdaLo As Object
        Dim Lambda As Object, NLt As Object
        Dim u As Object, v As Object, x As Object
        Dim pE As Object
        Dim LimitingStrength As String
        AddCalcDetails("Annex B.2 buckling resistance")

        Lambda = mLe / mS.rminor
        LambdaLo = 0.4 * (2023268.897599475 / mFy) ^ 0.5
        NLt = fncLambda_LT(Lambda)
        AddCalcDetails("Lambda = " & Format(Lambda, "0.000") & "   Lambda Lo= " & Format(LambdaLo, "0.000"))

        ' Checked before NLt is used. With Iyy >= Ixx, gamma in fncLambda_LT is zero or negative
        ' and its fourth root is not real, so pb is taken as Fy.
        If mS.Iyy >= mS.Ixx Then
            '  AS worked example states this explicitly
            LimitingStrength = "Annex B.2.3, Iyy >= Ixx, thus gamma < 0. " & vbCrLf
            LimitingStrength += "pb set as Fy"
            AddCalcDetails(LimitingStrength)
            fncAnnexB_2_LTB_pb = mFy
            AddCalcDetails("pb = " & Format(mFy, "0.000") & vbCrLf)
        ElseIf NLt < LambdaLo Then
            fncAnnexB_2_LTB_pb = mFy
            AddCalcDetails("pb = " & Format(mFy, "0.000") & vbCrLf)
        Else
            ' Rolled sections use one linear term floored at zero. Other sections use the
            ' three-part function below.
            Xlt = 7.0

            ' B.2.2 - use Perry Robertson
            If mRolled Then
                ' Xlt taken as 7 table 11
                u = mMaximum(Xlt * (NLt - LambdaLo) / 1000, 0, Nothing, Nothing)     ' section B.2.1

            ElseIf NLt <= LambdaLo Then ' Welded
                u = 0
                ' uses basic pc
                ' pb = pc
            ElseIf LambdaLo < NLt And NLt <= 2 * LambdaLo Then
                u = 2 * Xlt * (NLt - LambdaLo) / 1000
                ' linear function
            ElseIf 2 * LambdaLo < NLt And NLt <= 3 * LambdaLo Then
                ' Held constant between 2 and 3 times LambdaLo.
                u = 2 * Xlt * LambdaLo / 1000
            Else
                u = Xlt * (NLt - LambdaLo) / 1000
            End If
            pE = 2023268.897599475 / NLt ^ 2
            v = (mFy + (u + 1) * pE) / 2      ' B.2.1
            ' This is the smaller root of the Perry-Robertson quadratic, so pb never exceeds Fy or
            ' pE. With u = 0 it equals the lesser of the two: Fy 275 and pE 550 give v 412.5, root
            ' 137.5 and pb 275.
            x = pE * mFy / (v + (v ^ 2 - pE * mFy) ^ 0.5)
            AddCalcDetails("B.2.2 Perry Robertson")
            AddCalcDetails("nLT = " & Format(u, "0.000"))
            AddCalcDetails("B.2.1 Bending strength")
            AddCalcDetails("phiLT = " & Format(v, "0.000"))
            AddCalcDetails("pE = " & Format(pE, "0.000"))
            AddCalcDetails("pb = " & Format(x, "0.000") & vbCrLf)

            fncAnnexB_2_LTB_pb = x
        End If

    End Function
    Private Function fncLambda_LT(ByRef lambda As Object) As Object
        ' lambda parameter used when checking need for LTB finding LambdaLimit in S_4_3_6_2_LTB()
        ' Annex B, Buckling resistance, calculate slendernerss Lambda_LT
        Dim Beta_w As Object ' section 4.3.6.9
        Dim gamma As Object, phi As Object
        Dim ht As Object
        Dim u As Object
        Dim v As Object
        Dim x As Object
        Dim lambda_Lt As Object

        AddCalcDetails("Appendix B.2, Get LambdaLT")

        Beta_w = fnc4_3_6_9_RatioBw()
        AddCalcDetails("betaW = " & Format(Beta_w, "0.000"))
        Select Case mS.Shape
            Case "I", "["
                ' Zero or negative when Iyy >= Ixx, which makes the fourth roots below non-real.
                gamma = 1 - mS.Iyy / mS.Ixx
                ' Distance between flange centres, e.g. D 300 and T 15 give 285.
                ht = mS.Depth - mS.Tflange
                If mS.Shape = "I" Then
                    u = ((4 * mS.Sxx ^ 2 * gamma) / (mS.Area ^ 2 * ht ^ 2)) ^ 0.25
                    x = 0.566 * ht * (mS.Area / mS.Jtorsion) ^ 0.5
                Else
                    u = ((mS.Iyy * mS.Sxx ^ 2 * gamma) / (mS.Area ^ 2 * mS.Iwarping)) ^ 0.25
                    x = 1.132 * (mS.Area * mS.Iwarping / (mS.Iyy * mS.Jtorsion)) ^ 0.5
                End If

                v = 1 / (1 + 0.05 * (lambda / x) ^ 2) ^ 0.25
                lambda_Lt = u * v * lambda * Sqrt(Beta_w)
                AddCalcDetails("B.2.3 ")
                AddCalcDetails("u = " & Format(u, "0.000") & "   v = " & Format(v, "0.000") & "   x = " & Format(x, "0.000"))

            Case "[]"
                gamma = (1 - mS.Iyy / mS.Ixx) * (1 - mS.Jtorsion / (2.6 * mS.Ixx))
                phi = ((mS.Sxx ^ 2 * gamma) / (mS.Area * mS.Jtorsion)) ^ 0.5
                lambda_Lt = 2.25 * (phi * lambda * Beta_w) ^ 0.5
                AddCalcDetails("B.2.6 (RHS)")
                AddCalcDetails("gamma = " & Format(gamma, "0.000") & "  phi = " & Format(phi, "0.000"))
        End Select
        AddCalcDetails("Lambda LT = " & Format(lambda_Lt, "0.000"))
        Return lambda_Lt
    End Function
    ''' <summary>
    ''' Class 1 and 2 give 1, and class 3 and 4 divide an effective modulus by Sxx. Any other class
    ''' leaves the result unset.
    ''' </summary>
    Private Function fnc4_3_6_9_RatioBw()
        ' Ratio of plastic/elastic ?  section 4.3.6.9 - Form factor

        Select Case mS.SectionClass
            Case 1, 2
                fnc4_3_6_9_RatioBw = 1
            Case 3
                fnc4_3_6_9_RatioBw = mS.EffSxx / mS.Sxx
            Case 4
                fnc4_3_6_9_RatioBw = mS.EffZxx / mS.Sxx
        End Select

    End Function

    Private Sub S_4_6_TensionMembers()

        ' 4.6.2 Resistance of cross-section
        AddCalcDetails("4.6 Tension members")
        ' E.g. Fy 275 and Area 5000 give Pt 1375.
        mPt = mFy * mS.Area / 1000
        AddCalcDetails("Pt = " & Format(mPt, "0.000") & vbCrLf)

    End Sub
    Private Sub S_4_7_CompressionMembers()
        ' cl 4.7.4
        ' Table 24  -
        ' buckling resistance - pc
        ' compression strength - pcx,pcy p for x y direction
        Dim pcx As Object
        Dim pcy As Object

        AddCalcDetails("4.7 Compression members")

        ' now use Annex C, section C.1 to get effective buckling strength pcx, pcy
        pcx = fnc_Annex_C_1_py("x")
        pcy = fnc_Annex_C_1_py("y")

        ' members acts parallel with base axis with no deduction
        mPcx = (mS.EffArea * pcx) / 1000
        mPcy = (mS.EffArea * pcy) / 1000

        AddCalcDetails("Pcx = " & Format(mPcx, "0.000"))
        AddCalcDetails("Pcy = " & Format(mPcy, "0.000") & vbCrLf)

    End Sub
    Private Function fnc_Annex_C_1_py(ByRef XorY As String)
        ' Annex C.1 Comperssive strength ( strut curve )
        Dim pc As Object
        Dim alpha As Object     ' Perry Robertson constant for the axis checked
        Dim a As Object
        Dim lambda As Object
        Dim lambdaX As Object
        Dim lambdaY As Object
        Dim x As Object
        Dim neta As Object
        Dim v As Object         ' defined in Table 27
        Dim theta As Object
        Dim pyCol As Object
        Dim pE As Object

        AddCalcDetails("Annex C1 Compressive strength for axis : " & UCase(XorY))

        If mWelded Then
            ' Welded members use 20 less than Fy as the strength in the strut formula.
            pyCol = mFy - 20
        Else
            pyCol = mFy
        End If
        ' Fy 275 gives about 17.2.
        x = 0.2 * Math.Sqrt(2023268.897599475 / mFy)
        '
        lambdaX = mLcolX / mS.rmajor
        lambdaY = mLcolY / mS.rminor

        ' section C1, cl 3b, check this for Eulers buckling stress, this is same as pE in table 27 actually!
        ' so maybe use pE ? NO!!  table C27 is residual stress summarised - Eulers pE here

        If UCase(XorY) = "X" Then
            AddCalcDetails("lambda X = " & Format(lambdaX, "0.000"))
        Else
            AddCalcDetails("lambda Y = " & Format(lambdaY, "0.000"))
        End If


        Select Case mS.Shape
            Case "[]", "O"
                If mRolled Then
                    ' a is used for x-axis buckling and v for y-axis, as the axis Select below
                    ' shows.
                    a = 2
                    v = 2
                ElseIf mColdFormed Then
                    a = 3.5
                    v = 3.5
                Else
                    ' Only thickness strictly over 40 moves to the other constants, so exactly 40
                    ' stays with the thinner case.
                    If mS.Tflange > 40 Or mS.tweb > 40 Then
                        a = 5.5
                        v = 5.5
                    Else
                        a = 3.5
                        v = 3.5
                    End If
                End If
            Case "I"
                If mWelded Then

                    If mS.Tflange > 40 Or mS.tweb > 40 Then
                        a = 3.5
                        v = 8
                    Else
                        a = 3.5
                        v = 5.5
                    End If
                Else
                    '  BS5950:2000 is vague on this - so take the definitions from BS5950-1:200x (pub #1454 )
                    ' in table 28 - this actual;y shows which classes for
                    ' hot finished, welded, cold formed sections
                    Dim BF_D_ratio As Double
                    BF_D_ratio = mS.Bflange / mS.Depth
                    ' The bounds are strict, so ratios of exactly 0.8 or 1.2 use the other branch.
                    If BF_D_ratio > 0.8 And BF_D_ratio < 1.2 Then
                        ' most common sections, with Thickness as main discriminator
                        If mS.Tflange > 40 Or mS.tweb > 40 Then
                            a = 5.5
                            v = 8
                        Else
                            a = 3.5
                            v = 5.5
                        End If
                    Else
                        ' technically H,W sections or thin web sections
                        If mS.Tflange > 40 Or mS.tweb > 40 Then
                            a = 3.5
                            v = 5.5
                        Else
                            ' essentially thin hotFin I sections ?
                            ' v typically higher than most channels !!
                            a = 2.0
                            v = 3.5
                        End If
                    End If
                End If

            Case "["
                a = 5.5
                v = 5.5
            ' Any other shape shows a message and End stops the whole program, so callers must
            ' pass one of these shapes.
            Case Else
                MsgBox("Fall through in fnc_Annex_C_1_py")
                End
        End Select

        ' UCase lets "x" and "X" both select the major axis.
        Select Case UCase(XorY)
            Case "X"
                ' set alpha for correct axis
                alpha = a
                lambda = lambdaX

            Case "Y"
                alpha = v
                lambda = lambdaY
            Case Else
                MsgBox("Fall through in fnc_Annex_C_1_py, axis not passed")
                End
        End Select

        ' Clamped at zero so members below slenderness x get no imperfection. E.g. a 5.5, lambda
        ' 100 and x 17.2 give neta 0.455.
        neta = 0.001 * alpha * (lambda - x)
        If neta < 0 Then neta = 0
        AddCalcDetails("Perry Robinson constant,  a  = " & Format(alpha, "0.0"))
        ' Zero slenderness would divide by zero in pE, so pyCol is used directly.
        If lambda = 0 Then
            pc = pyCol      ' pyCol is py-20 for welded sections - check ???
            AddCalcDetails("lambda = 0, pc set as py (py-20 if welded)")
        Else
            pE = 2023268.897599475 / lambda ^ 2
            theta = (pyCol + (neta + 1) * pE) / 2
            ' Same root form as the LTB strength, so pc stays at or below both pyCol and pE. With
            ' neta 0 it equals the lesser of them.
            pc = pE * pyCol / (theta + Sqrt(theta ^ 2 - pE * pyCol))
            AddCalcDetails("neta = " & Format(neta, "0.000") & "  theta = " & Format(theta, "0.000"))
            AddCalcDetails("py(col) = " & Format(pyCol, "0.0") & "   pE = " & Format(pE, "0.000") & "   pc = " & Format(pc, "0.000") & vbCrLf)
        End If

        Return pc
    End Function

 End Class
