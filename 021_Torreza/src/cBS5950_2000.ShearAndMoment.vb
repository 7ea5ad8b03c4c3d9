Option Strict Off
Option Explicit On
Imports SharedCode
Partial Friend Class cBS5950_2000


    'Temp variables that need to be passed from segment to segment
    Dim mPv
    Dim mSv
    Dim mIR21


    Private Sub S_4_2_3_ShearCapacity()

        ' This is the web area, in fabricated sections the web has a length equal to depth
        ' in rolled sections, the web length is the depth minus 2*the flange thickness
        ' Connard uses Zv, the shear area
        '   * for Universal beams and columns, hot rolled joists Zv= A - 2btf + (tw+2r)tf.
        '       This is not easily defined and varies with section
        '   * for hot rolled channels Zv = Av - 1.414sr + 2.414r^2 + as*ts
        '       where Ah is from the tables and Av = Ah - Bt + Bts/2
        '       Again difficult to define, as in channels, tables give the rotated values of t and d
        '   * for RHS sections Zv = Avz
        '   * for CHS Zv= 2A/(1+D/(D-T))
        ' LTBeam uses
        '   * for Universal beams and columns, hot rolled joists Zv= A - 2btf + (tw+2r)tf
        '       For consistency this is replaced with tw*D
        '   * for channels ....
        '   * for RHS sections Zv = Avz
        '   * for CHS Zv= 2A/(1+D/(D-T))

        Dim Av
        ' re-entrant variables for fabricated sections get ambiguous, or maybe I don't understand the code below.
        ' Nonetheless, I'll take the easier route, bugger and make it up

        Dim dw
        Dim dwt
        Dim Vcr
        Dim Vb
        Dim Vw
        Dim Vf
        Dim Vbap
        Dim mpbfxx
        Dim mpbfax


        Select Case mS.Shape

            Case "I", "["
                If mS.Fabricated = False Then
                    Av = mS.tweb * mS.Depth
                    mSv = mS.tweb * mS.Depth ^ 2 / 4
                Else
                    Av = mS.tweb * (mS.Depth - 2 * mS.Tflange)        ' conservative, LTBeam uses tw*d   Euro5 states 1.93*tw*d
                    mSv = mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 / 4  'Euro page 40 A.4(3)
                End If

            Case "[]"
                mSv = 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 / 4
                ' Unwelded RHS shares the area between depth and breadth. For example, D = 200 and
                ' B = 100 give 2/3 of A.
                If mWelded = True Then Av = 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange) Else Av = mS.Area * mS.Depth / (mS.Depth + mS.Bflange)  'this second value is conservative, see Blue book page 5 and page 59 of Euro5

            Case "O"
                'Av See Roark 7th edition table 15.3, rho = pi/2., V(2*A)/I
                Av = 0.6 * mS.Area
                mSv = mS.tweb * 2 * (0.3 * mS.Depth) ^ 2 / 4 'sort of

            Case Else
                MsgBox("Fall through in S_4_2_3_ShearCapacity")
        End Select

        AddCalcDetails("4.2.3 Shear capacity")
        AddCalcDetails("Av = " & Format(Av, "0.0") & ".    0.6*Fy=" & Format(0.6 * mFy, "0.00"))

        ' Example: Fy = 275 and Av = 3000 give 0.6*275*3000/1000 = 495.
        mPv = 0.6 * mFy * Av / 1000

        '---------------------------------
        ' Note, for CHS,  Pv is simpler without 4.2.3.3 (2) checks
        '---------------------------------
        If mS.Shape <> "O" Then

            ' This clear depth also removes the root radii, unlike the Av depth used for rolled
            ' sections above.
            dw = mS.Depth - 2 * mS.Tflange - 2 * mS.radius
            dwt = dw / mS.tweb
            Dim SlenderWeb As Boolean = False

            'BS 5950 P39 4.2.3.2 Low slenderness
            'Web is not slender in shear
            Vcr = fncAnnex_H_1_qw()
            If mS.Fabricated = True Then
                ' Fabricated webs count as slender at 63*epsilon, rolled webs at 70*epsilon.
                If dwt > 63 * mEpsilon Then SlenderWeb = True
            Else
                If dwt > 70 * mEpsilon Then SlenderWeb = True
            End If

            'Web is slender in shear
            If SlenderWeb = True Then
                Vw = (mS.Depth - 2 * (mS.Tflange + mS.radius)) * mS.tweb * Vcr / 1000
                'BS 5950, P39 4.2.3.3 Slender webs
                AddCalcDetails("web d/t SL for shear, use 4.4.5.3")
                AddCalcDetails("Vw = " & Format(Vw, "0.000"))

                If mfbxx >= mFy Then
                    'All the material in the section is acceptably stressed.
                    'Is the criterion mfax > 0.35Fy (Crawford page 148)
                    Vb = Vw
                    AddCalcDetails("flanges fully stressed, Vb = Vw = " & Format(Vb, "0.000"))
                Else


                    Vbap = mfax + mfbxx
                    mpbfxx = mS.tweb * (dw ^ 2) / 4
                    mpbfax = mS.Bflange * mS.Tflange ^ 2 / 4
                    ' With no intermediate stiffeners, the flange contribution is zero. Vf also
                    ' falls to zero as fax + fbxx approaches Fy.
                    If mS.WebStiffenerCentres = 0 Then Vf = 0 Else _
                        Vf = mPv * dw / mS.WebStiffenerCentres * (1 - (Vbap / mFy) ^ 2) / (1 + 0.15 * mpbfxx / mpbfax)
                    Vb = Vw + Vf
                    AddCalcDetails("flanges not fully stressed, ")
                    AddCalcDetails("Vb = Vw + Vf  = " & Format(Vw, "0.0") & "+" & Format(Vf, "0.0") & "=" & Format(Vf + Vw, "0.000"))
                End If
            Else
                Vb = mPv
                ' Vw is still needed by Annex_H_3_web, so a stocky web passes the full Pv.
                Vw = mPv
            End If
        Else
            ' CHS skips both the slender web check and Annex H.3.
            Vb = mPv
        End If

        AddCalcDetails("Pv = " & Format(mPv, "0.000"))
        ' The ratio uses the smaller of Pv and Vb. For stocky webs and CHS, Vb equals mPv, so this
        ' reduces to Fv/Pv. If Av was never set, mPv is zero here.
        mIR21 = mFv / mMinimum(mPv, Vb, Nothing, Nothing)
        AddCalcDetails("IR shear, Fv/Pv = " & Format(mIR21, "0.00") & vbCrLf)

        'Apply Annex H.3 to calculate momen capacity of webs of girders.
        If mS.Shape <> "O" Then Annex_H_3_web(Vw, mPv)
    End Sub

    Private Function fncAnnex_H_1_qw()
        'NCCI SN030a page 2
        'The procedure is for a transverse web shear loading. So 
        'Transverse web stiffeners at the support section only
        'Closely spaced intermediate transverse stiffeners
        'Widely spaced intermediate transverse stiffeners  (not implemented

        Dim a_dw 'clear panel dimension
        Dim dwt
        Dim qe
        Dim lambda_w
        Dim Py
        Dim qw

        ' With no stiffeners, a_dw is 0 and qe takes the unstiffened branch below, so 1/a_dw^2 is
        ' never evaluated.
        a_dw = mS.WebStiffenerCentres / (mS.Depth - 2 * (mS.Tflange + mS.radius))
        'Which is it? For fabricated beams it is clear, therefore use 5/t for fabricated and steady states beams
        '   100/(h/tw)   for tapered flange girders
        dwt = (mS.Depth - 2 * (mS.Tflange + mS.radius)) / mS.tweb  'physical depth of web panel over web thickness.

        'Find qe
        If mS.WebStiffenerCentres = 0 Then
            'Shear buckling coefficient (qe) for webs with longitudinal stiffeners at the supports only
            qe = (1000 / dwt) ^ 2
        Else
            If a_dw <= 1 Then
                'Shear buckling coefficient for webs with intermediate transverse stiffeners at close centres
                qe = (0.75 + 1 / a_dw ^ 2) * (1000 / dwt) ^ 2
            Else
                ' 9_Scb supporting document for moment capacity of plate girders page 12 octuated
                qe = (1 + 0.75 / a_dw ^ 2) * (1000 / dwt) ^ 2
            End If
        End If

        Py = 0.6 * mFy
        ' Example: Fy = 275 gives Py = 165, and with qe = 175, lambda_w = (165/175)^0.5, about
        ' 0.971.
        lambda_w = (Py / qe) ^ 0.5

        'Find shear buckling strength, qw
        If mS.Fabricated = True Then
            If lambda_w <= 0.8 Then
                qw = Py
            ElseIf 0.8 < lambda_w And lambda_w < 1.25 Then
                ' This line meets Py at 0.8 and 0.9*Py/1.25 = 0.72*Py at 1.25, so the curve is
                ' continuous.
                qw = (13.48 - 5.6 * lambda_w) / 9 * (Py)
            Else
                qw = 0.9 * (Py) / lambda_w
            End If
        Else
            ' At 0.9 both branches give Py, so rolled sections have no step.
            If lambda_w <= 0.9 Then
                qw = (Py)
            ElseIf lambda_w > 0.9 Then
                qw = 0.9 * (Py) / lambda_w
            End If
        End If

        AddCalcDetails("Annex H.1 Shear buckling strength")
        AddCalcDetails("qe = " & Format(qe, "0.000") & ".  lambda w = " & Format(lambda_w, "0.000"))
        AddCalcDetails("qw = " & Format(qw, "0.000") & ".  pv =0.6*Fy= " & Format(Py, "0.000") & vbCrLf)
        Return qw
    End Function

    Private Sub S_4_2_5_MomentCapacity()

        Dim rho


        AddCalcDetails("Section 4.2.5 Moment capacity")

        ' This relies on mPv from S_4_2_3_ShearCapacity, so the shear check must run before this
        ' one.
        If mFv / mPv <= 0.6 Then
            'BS 5950 P43
            AddCalcDetails("4.2.5.2 Low shear")
            Select Case mS.SectionClass
                Case 1, 2 : mMcx = mFy * mS.Sxx
                Case 3 : mMcx = mFy * mS.EffSxx
                Case 4 : mMcx = mFy * mS.EffZxx
                ' End stops the whole application, not just this check.
                Case Else : MsgBox("Fall through in S_4_2_5_MomentCapacity, no mSectionclassification") : End
            End Select
        Else
            'BS 5950 P 41 4.2.5.3 High shear
            AddCalcDetails("4.2.5.3 High shear")
            ' The reduction grows from 0 at Fv/Pv = 0.5 to 1 at Fv/Pv = 1. For example, Fv/Pv =
            ' 0.8 gives rho = (1.6 - 1)^2 = 0.36.
            rho = (2 * mFv / mPv - 1) ^ 2 ' 4.2.5.3
            AddCalcDetails("rho = " & Format(rho, "0.000") & "  Sv = " & Format(mSv, "0.000"))
            Select Case mS.SectionClass
                Case 1, 2 : mMcx = mFy * (mS.Sxx - rho * mSv)
                Case 3 : mMcx = mFy * (mS.EffSxx - rho * mSv)
                Case 4 : mMcx = mFy * (mS.EffZxx - rho * mSv / 1.5)
                Case Else : MsgBox("Fall through in S_4_2_5_MomentCapacity, no mS.Sectionclass") : End
            End Select
        End If

        ' The clamp applies only to Mcx and comes before the 1.2*Fy*Z cap, so a large rho*Sv gives
        ' zero capacity rather than a negative one.
        If mMcx < 0 Then
            AddCalcDetails("N.B.   Mcx < 0  because rho*Sv > Sx.    Set Mcx=0")
            mMcx = 0
        End If

        Select Case mS.SectionClass
            Case 1, 2 : mMcy = mFy * mS.Syy
            Case 3 : mMcy = mFy * mS.EffSyy
            Case 4 : mMcy = mFy * mS.EffZyy
            Case Else : MsgBox("Fall through in S_4_2_5_MomentCapacity, no mS.Sectionclass") : End
        End Select
        'Moment capacity is limited to 1.2*Fy*Z
        mMcx = mMinimum(mMcx, 1.2 * mFy * mS.Zmajor, Nothing, Nothing) / 1000000
        mMcy = mMinimum(mMcy, 1.2 * mFy * mS.Zminor, Nothing, Nothing) / 1000000

        AddCalcDetails("Mcx = " & Format(mMcx, "0.000") & "     Mcy = " & Format(mMcy, "0.000") & vbCrLf)

    End Sub


    Private Function fncLimitL_r_RHS(ByRef D, ByRef B)
        'See BS5950 part 1 table 9 page 64m note g to table 11
        ' Values taken from table 11 for universal beams and columns 457x152UB35 to
        'Test sections to check the code
        'Approximately midway between a and c  457x152UB67.     other more modern sections are 457x152UB60 and 457x152UB82
        'shallow D/B ratio with 160 webs                305x165UB40
        'Higher D/B ratio with higher t/flange 914x305x201  D/B =2.997  limiting L/r =324    914x419x343 D/B =2.189    L/r = 250    weld
        Dim DB
        Dim Limits(12, 12)
        Dim lngIndex
        Dim Result

        DB = D / B
        Limits(1, 1) = 1.25 : Limits(1, 2) = 770
        Limits(2, 1) = 1.33 : Limits(2, 2) = 670
        Limits(3, 1) = 1.4 : Limits(3, 2) = 580
        Limits(4, 1) = 1.44 : Limits(4, 2) = 550
        Limits(5, 1) = 1.5 : Limits(5, 2) = 515
        Limits(6, 1) = 1.67 : Limits(6, 2) = 435
        Limits(7, 1) = 1.75 : Limits(7, 2) = 410
        Limits(8, 1) = 1.8 : Limits(8, 2) = 395
        Limits(9, 1) = 2 : Limits(9, 2) = 340
        Limits(10, 1) = 2.5 : Limits(10, 2) = 275
        Limits(11, 1) = 3 : Limits(11, 2) = 225
        Limits(12, 1) = 4 : Limits(12, 2) = 170
        ' UBound is 12, so the pairs run 1-2 up to 11-12. At an exact table ratio, both
        ' neighbouring intervals match and give the same value. Below 1.25, Result stays Empty and
        ' the function returns 0.
        For lngIndex = 1 To UBound(Limits) - 1
            If DB >= Limits(lngIndex, 1) And DB <= Limits(lngIndex + 1, 1) Then
                Result = LinearInterp(Limits(lngIndex, 1), Limits(lngIndex, 2), Limits(lngIndex + 1, 1), Limits(lngIndex + 1, 2), DB)
            End If
        Next
        ' Above 4, the last segment is extended: 225 at 3 and 170 at 4, so D/B = 5 gives 115.
        If DB > 4 Then
            lngIndex = 11
            Result = LinearInterp(Limits(lngIndex, 1), Limits(lngIndex, 2), Limits(lngIndex + 1, 1), Limits(lngIndex + 1, 2), DB)
        End If


        ' The table values are for Fy = 275. For example, D/B = 2 gives 340, and at Fy = 355 this
        ' becomes 340*275/355, about 263.4.
        fncLimitL_r_RHS = Result * 275 / mFy
    End Function
    Private Function LinearInterp(ByVal d1, ByVal v1, ByVal d2, ByVal v2, ByVal dx)
        ' When d1 equals d2, the function shows a message and returns Empty.
        If d1 = d2 Then
            MsgBox("LinearInterpolation, distances d1 and d2 are equal")
        Else
            LinearInterp = v1 + (v2 - v1) / (d2 - d1) * (dx - d1)
        End If
    End Function
End Class
