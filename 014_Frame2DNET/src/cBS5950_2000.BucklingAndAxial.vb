Option Strict Off
Option Explicit On

Imports System.Math
Imports Frame2D.modMain
Imports Frame2D.modUtility

Partial Friend Class cBS5950_2000

#Region "Local fields"

    ' BS5950-2000 Structural steelwork design to Code of Practice
    ' general properties (from memb and design code)

    ' design properties input to Analyse

    ' geometric properties of the critical member

    ' specifially for section 4 - LTB of Restained laterally

#End Region

    ' set 4.3.6 resistance to lateral torsional buckling (LTB)
    ' sets BS5950 Mbx, but only if compression in elevation is restrained laterally
    ' compression side restraint is provided by secondary beams
    ' or by lateral restraint in elevation at 0.85L
    Private Sub S_4_3_6_2_LTB()

        AddCalcDetails("Section 4.3.6 resistance to LTB")
        AddCalcDetails("Section 4.3.6.5 Bending strength pb")
        AddCalcDetails("Check need for LTB resistance check")

        mLTBcheckRequired = True ' assume check required and check if not.

        ' Uses the smaller radius of gyration, giving the larger of the two slenderness values.
        Dim LOverRy = mLe / mS.rminor ' beware do not use rxx, is the slenderness in default rotation plane rxx not necessarily min....
        ' E is taken as 205000 N/mm². With Fy = 275 this gives 0.4 * sqrt(9.87 * 205000 / 275),
        ' about 0.4 * 85.8 = 34.3.
        Dim LamberdaLIMIT = 0.4 * ((PI ^ 2 * mE_Young / mFy) ^ 0.5)

        ' 1. 4.3.6.5 clause (9), table 19, conditions where no check is required
        ' 9 no neg check required if solid or CHS shape
        Select Case mS.Shape
            Case "O"
                mLTBcheckRequired = False
                AddCalcDetails("CHS, no LTB required")

                ' 10) no LTB check required if SHS depth<bflange
            Case "[]"
                ' L/ry is not conservative, should be to minor axis (not necessarily weak axis
                If fncLimitL_r_RHS(mS.Depth, mS.Bflange) > mLe / mS.ryy Then
                    mLTBcheckRequired = False
                    AddCalcDetails("RHS, no LTB check required")
                End If
            Case "I", "["
                ' 11)  Lambda_LT <= Lambda'_LT_0
                ' This condition is unconservative because it takes into account only the condition from buckling about the yy axis. LambdaLIMIT is calculated from the critical
                ' condition buckling about the min xx axis.
                If fncLambda_LT(LOverRy) <= LamberdaLIMIT Then
                    mLTBcheckRequired = False
                    AddCalcDetails("I or [, no LTB check required")
                End If
        End Select
        ' A CHS always takes Mbx = Mcx, and an RHS only when Iyy >= Ixx. Every other case falls
        ' through to the class-based calculation below.
        Select Case mS.Shape

            Case "O" ' Mb,x = Mcx for Solid round memebers
                mMbx = mMcx
            Case "[]" ' shs, rhs
                ' Mb,x = Mcx for for SHS RHS about strong axis
                If mS.Iyy >= mS.Ixx Then mMbx = mMcx

        End Select
        ' here if compression open top
        If Not (mMbx > 0) Then
            Select Case mS.SectionClass
                   ' 2) Mb_x1 = calc for classes 1 & 2.
                Case 1, 2
                    ' pb in N/mm² times Sxx in mm³ gives Nmm, and dividing by 1,000,000 gives kNm.
                    ' For example, 275 * 1,000,000 / 1,000,000 = 275 kNm.
                    mMbx = fncAnnexB_2_LTB_pb() * mS.Sxx / 1000000 ' kNm
                   ' 3)   mUx = 0.9 for class3 "simple" formula universal beams I
                Case 3 ' "simple" formula universal beams I
                    mMbx = fncAnnexB_2_LTB_pb() * mS.EffSxx / 1000000 ' kNm
                    AddCalcDetails("class 3, EffSx = " & Format(mS.EffSxx, "0.0") & "   Zx = " & Format(mS.Zxx, "0.0"))
                   ' 3)    " general formula for unsymetric sections I universal columns, CHS RHS"
                Case 4
                    mMbx = fncAnnexB_2_LTB_pb() * mS.EffZxx / 1000000 ' kNm
            End Select
        End If
        AddCalcDetails("Mbx = " & Format(mMbx, "0.0") & vbCrLf)
    End Sub
    ' BS5950-2000 Appendix B.2
    ' sets pb which is stored in cMemb, not Analyser
    Private Function fncAnnexB_2_LTB_pb()
        AddCalcDetails("Annex B.2 buckling resistance")
        Dim pb As Object
        '   ry = min of i the two radii of gyration (lateral and vertical), changed to r min to avoid correction factor to the most critical type of lateral instability. Leads to lambda_LT > lambda, thus a small increase in phi LT and slignty lower Mb
        Dim lambda = mLe / mS.rminor
        Dim lambda_LTo = 0.4 * ((PI ^ 2 * mE_Young / mFy) ^ 0.5)
        ' now do B_2_3 calcs but which lambda?
        ' lambda_LT
        Dim lambda_LT = fncLambda_LT(lambda)
        AddCalcDetails("Lambda = " & Format(lambda, "0.000") & "   Lambda Lo= " & Format(lambda_LTo, "0.000"))
        Dim pE, nLT, phi_LT As Object ' out vars
        ' B.2.3   Buckling resistance moment mb
        ' nLT = 0 for lam <= Lmda_LTo
        ' nLT = 7*(lambda_LT - lambda_LTo)/1000      for default rolled sections
        ' for Iyy >= Ixx, gamma is negative and B.2.3
        ' phi_LT = 0.5 * (py + (nLT + 1) * pE ), where nLT = 0 for xx rotation
        If mS.Iyy >= mS.Ixx Then
            Dim sx = "Annex B.2.3, Iyy >= Ixx, thus gamma < 0. " & vbCrLf
            sx = sx & "pb set as Fy"
            AddCalcDetails(sx)
            ' When Iyy >= Ixx, pb is the full design strength with no LTB reduction. The lambda_LT
            ' worked out above then only goes to the report.
            fncAnnexB_2_LTB_pb = mFy ' pressume clause 7 obviated
            AddCalcDetails("pb = " & Format(mFy, "0.000") & vbCrLf)

        Else ' Ixx >= Iyy
            If lambda_LT < lambda_LTo Then


                ' B.2.3(4) pb = py
                fncAnnexB_2_LTB_pb = mFy
                AddCalcDetails("pb = " & Format(mFy, "0.000") & vbCrLf)
            Else

                ' ie not rrectifying whether oixx>= or < iyy
                ' phi_LT = 0.5 * (py + (nLT + 1) * pE ), where nLT = 0 for xx rotation

                Dim nLT_limited As Object = 7.0 ' nLT limit for all sections. This allows interpolation of nLT at the limit nLT = 7 and interpolating linearly (approximately becasue the b2.3 curves are interpolated between lambda_LTo (pEult/py) and lambdall_LT and the magnification factor 0.5*(py+(nlt+1)*pE, is non linear( Sstn lambda_LT intrp equ (lambda-lambdalTo)/(lambdaLT - lambdaLTo or ..0)
                If mRolled Then
                    ' This branch is only reached with lambda_LT at or above lambda_LTo, so the
                    ' difference is not negative. For example, lambda_LT 80 and lambda_LTo 34.3 give
                    ' nLT = 7*45.7/1000 = 0.32.
                    nLT = mMaximum(nLT_limited * (lambda_LT - lambda_LTo) / 1000, 0, Nothing, Nothing) ' 5.5.2.3 (p15) conservative approximation To
                ElseIf lambda_LT <= lambda_LTo Then
                    nLT = 0
                ElseIf lambda_LTo < lambda_LT And lambda_LT <= 2 * lambda_LTo Then
                    nLT = 2 * nLT_limited * (lambda_LT - lambda_LTo) / 1000
                ElseIf 2 * lambda_LTo < lambda_LT And lambda_LT <= 3 * lambda_LTo Then
                    ' Between 2 and 3 times lambda_LTo, nLT is held flat at 14*lambda_LTo/1000. This
                    ' matches the rising branch above at its top end and the last branch below at
                    ' its start, so the nLT curve has no jumps.
                    nLT = 2 * nLT_limited * lambda_LTo / 1000
                Else
                    nLT = nLT_limited * (lambda_LT - lambda_LTo) / 1000
                End If
                ' B.2.3(5) Eq B.9
                pE = PI ^ 2 * mE_Young / lambda_LT ^ 2 ' = pi^2*E/lambdaLT^2
                phi_LT = (mFy + (nLT + 1) * pE) / 2
                ' Perry-Robertson root. phi_LT is at least (py + pE)/2, so phi_LT^2 - pE*py never
                ' goes negative and pb never exceeds the smaller of py and pE.
                pb = pE * mFy / (phi_LT + (phi_LT ^ 2 - pE * mFy) ^ 0.5)
                AddCalcDetails("B.2.2 Perry Robertson")
                AddCalcDetails("nLT = " & Format(nLT, "0.000"))
                AddCalcDetails("B.2.1 Bending strength")
                AddCalcDetails("phiLT = " & Format(phi_LT, "0.000"))
                AddCalcDetails("pE = " & Format(pE, "0.000"))
                AddCalcDetails("pb = " & Format(pb, "0.000") & vbCrLf)
                fncAnnexB_2_LTB_pb = pb

            End If
        End If
    End Function

    'BS5950-2000 Appendix B.2.3
    ' returns lambda_LT
    ' param : Le = effective length about yy axis
    '         Lmdy needed to determine gamma for B.2.6 (RHS)
    Private Function fncLambda_LT(ByRef lambda)
        AddCalcDetails("Appendix B.2, Get LambdaLT")
        Dim betaW, gamma, u, v, x, Lambda_LT As Object

        betaW = fnc4_3_6_9_RatioBw()
        AddCalcDetails("betaW = " & Format(betaW, "0.000"))

        Select Case mS.Shape
            Case "I", "["
                ' the formula B.2.3 numerator is specifically an applied moment of a nuom occuring in section buckling, its parameters are section prop. btm : WRONG its a formula thta uses stnd sections prop. So are determined for std sections
                ' The dfleection u is what gives rise to equal M at each end yeilding limit equation thus, M(x=0) = pb*Zx = Moment = F* sin(pi*x/l)u, Mmax = F*u

                ' B.2.5 (I sections)
                gamma = 1 - (mS.Iyy / mS.Ixx)
                ' Distance between flange centroids, taking the two flanges as equal.
                Dim tf_eff As Object = mS.Depth - mS.Tflange
                ' for double sym
                If mS.Shape = "I" Then
                    ' Needs Ixx > Iyy so that gamma is positive, otherwise this is the fourth root
                    ' of a negative number.
                    u = (4 * mS.Sxx ^ 2 * gamma / (mS.Area ^ 2 * tf_eff ^ 2)) ^ 0.25
                    v = 0.566 * tf_eff * (mS.Area / mS.Jtorsion) ^ 0.5
                Else ' UBs
                    u = (mS.Iyy * mS.Sxx ^ 2 * gamma / (mS.Area ^ 2 * mS.Iwarping)) ^ 0.25
                    v = 1.132 * (mS.Area * mS.Iwarping / (mS.Iyy * mS.Jtorsion)) ^ 0.5
                End If
                x = 1 / (1 + 0.05 * (lambda / v) ^ 2) ^ 0.25
                ' Class 3 and 4 sections scale slenderness by sqrt(betaW). Classes 1 and 2 are
                ' unchanged because betaW is 1.
                Lambda_LT = u * x * lambda * Sqrt(betaW)
                AddCalcDetails("B.2.3 ")
                AddCalcDetails("u = " & Format(u, "0.000") & "   v = " & Format(v, "0.000") & "   x = " & Format(x, "0.000"))
            Case "[]"
                ' B.2.6 Rectangular Hollow Sections
                gamma = (1 - (mS.Iyy / mS.Ixx)) * (1 - (mS.Jtorsion / (2.6 * mS.Ixx)))
                Dim phi = (mS.Sxx ^ 2 * gamma / (mS.Area * mS.Jtorsion)) ^ 0.5
                Lambda_LT = 2.25 * (phi * lambda * betaW) ^ 0.5
                AddCalcDetails("B.2.6 (RHS)")
                AddCalcDetails("gamma = " & Format(gamma, "0.000") & "  phi = " & Format(phi, "0.000"))
        End Select
        AddCalcDetails("Lambda LT = " & Format(Lambda_LT, "0.000"))
        fncLambda_LT = Lambda_LT
    End Function

    ' to table 11
    ' temp until resolve section types
    Private Function fnc4_3_6_9_RatioBw()
        Dim Bw As Object
        Select Case mS.SectionClass
            Case 1, 2
                Bw = 1
            Case 3
                ' Class 3 scales by EffSxx/Sxx and class 4 by EffZxx/Sxx. Any other class leaves
                ' Bw unset.
                Bw = mS.EffSxx / mS.Sxx
            Case 4
                Bw = mS.EffZxx / mS.Sxx
        End Select
        fnc4_3_6_9_RatioBw = Bw
    End Function
    ' calcs mPt  under section 4
    ' handles ut only , section 2
    Private Sub S_4_6_TensionMembers()
        AddCalcDetails("4.6 Tension members")
        ' Fy in N/mm² times area in mm², over 1000, gives kN. For example, 275 * 5000 / 1000 =
        ' 1375 kN.
        mPt = mFy * mS.Area / 1000
        AddCalcDetails("Pt = " & Format(mPt, "0.000") & vbCrLf)

    End Sub
    ' calcs mPcx and y under section 4
    ' handles ut only section 2
    Private Sub S_4_7_CompressionMembers()
        AddCalcDetails("4.7 Compression members")
        Dim pcAxisX = fnc_Annex_C_1_py("x")
        Dim pcAxisY = fnc_Annex_C_1_py("y")
        ' Effective area is used, so local buckling of class 4 sections lowers the squash
        ' capacity. The result is in kN.
        mPcx = (mS.EffArea * pcAxisX / 1000)
        mPcy = (mS.EffArea * pcAxisY / 1000)
        AddCalcDetails("Pcx = " & Format(mPcx, "0.000"))
        AddCalcDetails("Pcy = " & Format(mPcy, "0.000") & vbCrLf)
    End Sub
    ' BS5950-2000 Annex  C,  Ut only,  uses C.1
    ' XorY must be "x" or "y"
    ' see Design of steel structures, bylambert nethercot ppn 212
    Private Function fnc_Annex_C_1_py(ByRef XorY As String)
        AddCalcDetails("Annex C1 Compressive strength for axis : " & UCase(XorY))
        Dim py, a, phi, theta, lambda0, chi, lambda, neta, pe, pc As Object

        ' Calculate limiting slenderness
        If mWelded Then
            ' The 20 N/mm² reduction applies to the column curve only. Tension and bending still
            ' use mFy.
            py = mFy - 20  'C.6.4 page 75

        Else
            py = mFy
        End If
        ' With Fy = 275 this is 0.2 * 85.8, about 17.2. At or below this slenderness neta is zero.
        lambda0 = 0.2 * Sqrt(PI ^ 2 * mE_Young / mFy)

        ' Calculate Non-dimensional Slenderness

        ' L/ry1 is for no warping. L/rmajor
        Dim lambda1 As Object = mLcolX / mS.rmajor


        Dim lambda2 As Object = mLcolY / mS.rminor
        If UCase(XorY) = "X" Then
            AddCalcDetails("lambda X = " & Format(lambda1, "0.000"))
        Else
            AddCalcDetails("lambda Y = " & Format(lambda2, "0.000"))
        End If

        ' Identify Bounding Curves
        Select Case mS.Shape ' welded or rolled determines allowable residual stress.
            Case "[]", "O"

                If mRolled Then
                    a = 2
                    chi = 2
                ElseIf mColdFormed Then
                    a = 5.5
                    chi = 5.5
                Else ' welded  probably not res stress > 0.3fy
                    ' A thickness of exactly 40 still takes the lighter curve.
                    If mS.Tflange > 40 Or mS.tweb > 40 Then
                        a = 5.5
                        chi = 5.5
                    Else
                        a = 3.5
                        chi = 3.5

                    End If
                End If
                ' UC shapes
            Case "I"
                If mWelded Then
                    If mS.Tflange > 40 Or mS.tweb > 40 Then
                        a = 3.5
                        chi = 8
                    Else
                        a = 3.5
                        chi = 5.5
                    End If
                Else ' rolled
                    Dim BoverD = mS.Bflange / mS.Depth
                    ' Both limits are exclusive, so a B/D of exactly 0.8 or 1.2 falls to the
                    ' thickness-only branch below.
                    If BoverD > 0.8 And BoverD < 1.2 Then
                        If mS.Tflange > 40 Or mS.tweb > 40 Then
                            a = 5.5
                            chi = 8
                        Else
                            a = 3.5
                            chi = 5.5
                        End If

                    ElseIf mS.Tflange > 40 Or mS.tweb > 40 Then
                        a = 3.5
                        chi = 5.5
                    Else
                        a = 2.0
                        chi = 3.5
                    End If
                End If


            Case "["
                a = 5.5
                chi = 5.5
            ' End terminates the whole application, so an unrecognised shape stops the run rather
            ' than returning a strength.
            Case Else
                MsgBox("Fall through in fnc_Annex_C_1_py")
                End
        End Select

        ' "x" pairs curve constant a with the major-axis slenderness, and "y" pairs chi with the
        ' minor-axis slenderness.
        Select Case UCase(XorY)
            Case "X"
                phi = a
                lambda = lambda1

            Case "Y"
                phi = chi
                lambda = lambda2 ' calc'ed above
            ' Here too, any axis other than "x" or "y" (in either case) ends the application.
            Case Else
                MsgBox("Fall through in fnc_Annex_C_1_py, axis not passed")
                End
        End Select

        ' Calculate neta
        neta = 0.001 * phi * (lambda - lambda0)
        ' Neta cannot be negative
        If neta < 0 Then neta = 0
        AddCalcDetails("Perry Robinson constant,  a  = " & Format(phi, "0.0"))
        ' pe divides by lambda squared, so a zero effective length takes py directly.
        If lambda = 0 Then
            pc = py
            AddCalcDetails("lambda = 0, pc set as py (py-20 if welded)")
        Else
            'theta
            pe = PI ^ 2 * mE_Young / lambda ^ 2 ' = pi^2*E/lambda^2
            theta = (py + (neta + 1) * pe) / 2
            pc = (pe * py) / (theta + Sqrt(theta ^ 2 - pe * py))
            AddCalcDetails("neta = " & Format(neta, "0.000") & "  theta = " & Format(theta, "0.000"))
            AddCalcDetails("py(col) = " & Format(py, "0.0") & "   pE = " & Format(pe, "0.000") & "   pc = " & Format(pc, "0.000") & vbCrLf)

        End If
        fnc_Annex_C_1_py = pc
    End Function
End Class
