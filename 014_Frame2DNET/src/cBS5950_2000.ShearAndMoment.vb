Option Strict Off
Option Explicit On
Partial Friend Class cBS5950_2000

    Private Sub S_4_2_3_ShearCapacity()


        'this is called by four4_2_8()

        'internal data:

        Dim Av As Object
        Dim d1 As Object
        Dim d2w As Object
        Dim MarkConsiderBuckling As Boolean
        Dim Vw As Object
        Dim Vf As Object
        Dim Vb As Object
        Dim qw As Object
        Dim Af As Object
        Dim qwH1 As Object


        Select Case mS.Shape
            Case "I", "["
                If Not mS.Fabricated Then
                    Av = mS.tweb * mS.Depth
                    mSv = mS.tweb * mS.Depth ^ 2 / 4 ' add 14jan10 , 114_3_4_MomentCapacity() needs Sv
                Else
                    Av = mS.tweb * (mS.Depth - 2 * mS.Tflange)
                    mSv = mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 / 4 ' add 14jan10 , 114_3_4_MomentCapacity() needs Sv
                End If
            Case "[]"
                mSv = 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 / 4 ' add 14jan10 , 114_3_4_MomentCapacity() needs Sv
                If mWelded Then
                    Av = 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange)
                Else
                    ' Unwelded box sections share the area by D/(D+B). For example, Area 4000, D
                    ' 200 and B 100 give Av = 2667.
                    Av = mS.Area * mS.Depth / (mS.Depth + mS.Bflange)
                End If
            Case "O"
                Av = 0.6 * mS.Area
                mSv = mS.tweb * 2 * (0.3 * mS.Depth) ^ 2 / 4 ' add 14jan10 , 114_3_4_MomentCapacity() needs Sv
            Case Else
                ' An unrecognised shape only shows a message. Av and mSv stay unset and the
                ' calculation carries on.
                MsgBox("Fall through in S_4_2_3_ShearCapacity")
        End Select

        AddCalcDetails("4.2.3 Shear capacity")
        AddCalcDetails("Av = " & Format(Av, "0.0") & ".    0.6*Fy=" & Format(0.6 * mFy, "0.00"))

        ' For example, Fy = 275 and Av = 2000 give Pv = 0.6*275*2000/1000 = 330.
        mPv = 0.6 * mFy * Av / 1000
        If mS.Shape <> "O" Then
            d1 = mS.Depth - 2 * mS.Tflange - 2 * mS.radius
            d2w = d1 / mS.tweb
            MarkConsiderBuckling = False


            ' qwH1 is computed, and its working reported, for every non-O shape, even when
            ' buckling turns out not to govern.
            qwH1 = fncAnnex_H_1_qw()

            ' 4.4.5.3 says use bulking H.1 if d/t > 63ep
            If mS.Fabricated Then
                ' The slenderness limit is 63*epsilon for fabricated sections and 70*epsilon for
                ' rolled ones.
                If d2w > 63 * mEpsilon Then MarkConsiderBuckling = True
            Else
                If d2w > 70 * mEpsilon Then MarkConsiderBuckling = True
            End If


            If MarkConsiderBuckling Then
                Vw = (mS.Depth - 2 * (mS.Tflange + mS.radius)) * mS.tweb * qwH1 / 1000
                AddCalcDetails("web d/t SL for shear, use 4.4.5.3")
                AddCalcDetails("Vw = " & Format(Vw, "0.000"))
                ' Once bending stress reaches Fy, the flanges add nothing to shear buckling
                ' resistance.
                If mfbxx >= mFy Then
                    Vb = Vw
                    AddCalcDetails("flanges fully stressed, Vb = Vw = " & Format(Vb, "0.000"))
                Else
                    qw = mfax + mfbxx
                    Av = mS.tweb * d1 ^ 2 / 4
                    Af = mS.Bflange * mS.Tflange ^ 2 / 4
                    ' A stiffener spacing of zero means no stiffeners. Vf is then zero, which also
                    ' avoids dividing by zero.
                    If mS.WebStiffenerCentres = 0 Then
                        Vf = 0
                    Else
                        Vf = mPv * d1 / mS.WebStiffenerCentres * (1 - (qw / mFy) ^ 2) / (1 + 0.15 * Av / Af)
                    End If
                    Vb = Vw + Vf
                    AddCalcDetails("flanges not fully stressed, ")
                    AddCalcDetails("Vb = Vw + Vf  = " & Format(Vw, "0.0") & "+" & Format(Vf, "0.0") & "=" & Format(Vf + Vw, "0.000"))
                End If
            Else
                Vb = mPv
                Vw = mPv
            End If
        Else
            ' mS.Shape = O, no buckling check
            Vb = mPv
        End If
        AddCalcDetails("Pv = " & Format(mPv, "0.000"))
        ' The utilisation uses the lesser of plain shear capacity and buckling resistance.
        mIR21 = mFv / mMinimum(mPv, Vb, Nothing, Nothing)
        AddCalcDetails("IR shear, Fv/Pv = " & Format(mIR21, "0.00") & vbCrLf)
        If mS.Shape <> "O" Then
            Call Annex_H_3_web(Vw, mPv)
        End If


    End Sub
    Private Function fncAnnex_H_1_qw() As Object


        'this is only called by s4_2_3_ShearCapacity()

        'This returns Annex H.1 qw in Newtons!!!!
        'internal data:
        Dim d2w As Object
        Dim lambda_w As Object
        Dim qe As Object
        Dim ratio As Object
        Dim pv As Object
        Dim qw As Object


        ' Annex H.1 Shear buckling strength of girder webs
        ' H.1.1 Web without transverse stiffeners
        ' H 1.2 kv, ratio a/d >3, use kv =5.35 including Web With Transverse Stiffeners
        ' H1.2.1 kv=5.35

        ' H1.2.4 Shear buckling resistance

        ' H 1.2.4.1  non slender web
        ' H.1.2.4.2  kv fron Euro fig 5.11
        ' The curves for kv are obtained from Eurocode 3. They should only be used for symmetrical single web plate girders. For other girders see section 4.4.5.2.
        ' "the interaction between web and flange buckling may be neglected in single web plate girders"
        d2w = mS.WebStiffenerCentres / (mS.Depth - 2 * (mS.Tflange + mS.radius))  'not used for single web plate sections
        lambda_w = (mS.Depth - 2 * (mS.Tflange + mS.radius)) / mS.tweb
        'd/d0 not used (a/r0 is used for single web girders

        If mS.WebStiffenerCentres = 0 Then
            ' Without stiffeners only the slenderness term is used. For example, lambda_w = 50
            ' gives qe = (1000/50)^2 = 400.
            qe = (1000 / lambda_w) ^ 2
        Else
            If d2w <= 1 Then
                qe = (0.75 + 1 / d2w ^ 2) * (1000 / lambda_w) ^ 2
            Else
                qe = (1 + 0.75 / d2w ^ 2) * (1000 / lambda_w) ^ 2
            End If
        End If
        pv = 0.6 * mFy

        ' For example, Fy = 275 gives pv = 165. With qe = 400 the ratio is sqrt(0.4125) = 0.642,
        ' so qw = pv.
        ratio = (pv / qe) ^ (0.5)

        If mS.Fabricated Then
            If ratio <= 0.8 Then
                qw = pv ' should be qu=pu - but qu is not defined
            ElseIf 0.8 < ratio And ratio < 1.25 Then
                ' Both ends of this band match the neighbouring branches. At 0.8, (13.48 - 4.48)/9
                ' = 1. At 1.25, (13.48 - 7)/9 = 0.72, which equals 0.9/1.25.
                qw = (13.48 - 5.6 * ratio) / 9 * pv
            Else
                qw = 0.9 * pv / ratio
            End If
        Else
            ' At 0.9 both branches give pv, since 0.9*pv/0.9 = pv.
            If ratio <= 0.9 Then
                qw = pv
            ElseIf ratio > 0.9 Then
                qw = 0.9 * pv / ratio
            End If
        End If
        AddCalcDetails("Annex H.1 Shear buckling strength")
        AddCalcDetails("qe = " & Format(qe, "0.000") & ".  lambda w = " & Format(ratio, "0.000"))
        AddCalcDetails("qw = " & Format(qw, "0.000") & ".  pv =0.6*Fy= " & Format(pv, "0.000") & vbCrLf)
        Return qw

    End Function
    Private Sub S_4_2_5_MomentCapacity()
        'mMcx and mMcy are in kNm
        'only called from s_4_8_2a_SimpleDesignCheck

        'internal data:
        Dim rho As Object

        AddCalcDetails("Section 4.2.5 Moment capacity")

        ' mPv and mSv are only assigned in S_4_2_3_ShearCapacity, so that routine must run before
        ' this one.
        Dim FvPv As Object = mFv / mPv
        If FvPv <= 0.6 Then
            AddCalcDetails("4.2.5.2 Low shear")
            Select Case mS.SectionClass
                Case 1, 2
                    mMcx = mFy * mS.Sxx ' - mFv * ShearArea / 4 this includes low shear effect
                Case 3
                    mMcx = mFy * mS.EffSxx
                Case 4
                    mMcx = mFy * mS.EffZxx
                Case Else
                    ' End stops the whole application, not just this routine.
                    MsgBox("Fall through in S_4_2_5_MomentCapacity, no mSectionclassification"): End
            End Select
        Else

            AddCalcDetails("4.2.5.3 High shear")
            ' rho grows with the shear ratio. For example, Fv/Pv = 0.8 gives (1.6 - 1)^2 = 0.36.
            rho = (2 * mFv / mPv - 1) ^ 2       'BS 5950-1:2000, Section 4.2.5.3 and Section 4.2.3
            AddCalcDetails("rho = " & Format(rho, "0.000") & "  Sv = " & Format(mSv, "0.000"))
            Select Case mS.SectionClass
                Case 1, 2
                    mMcx = mFy * (mS.Sxx - rho * mSv) 'P255 BS5950-1:1990  53bottom
                Case 3
                    mMcx = mFy * (mS.EffSxx - rho * mSv)
                Case 4
                    mMcx = mFy * (mS.EffZxx - rho * mSv / 1.5)
                Case Else
                    MsgBox("Fall through in S_4_2_5_MomentCapacity, no mS.Sectionclass"): End
            End Select
        End If

        ' Under high shear, rho*Sv can exceed the modulus. Clamping to zero keeps a negative
        ' capacity out of the later minimum.
        If mMcx < 0 Then
            AddCalcDetails("N.B.   Mcx < 0  because rho*Sv > Sx.    Set Mcx=0")
            mMcx = 0
        End If

        Select Case mS.SectionClass
            Case 1, 2
                mMcy = mFy * (mS.Syy)
            Case 3
                mMcy = mFy * (mS.EffSyy)
            Case 4
                mMcy = mFy * (mS.EffZyy)
            Case Else
                MsgBox("Fall through in S_4_2_5_MomentCapacity, no mS.Sectionclass"): End
        End Select

        ' The cap at 1.2*Fy*Z is applied in N mm, and the result is then divided by 1e6 to give
        ' kNm. For example, 275 * 1.0e6 / 1e6 = 275.
        mMcx = mMinimum(mMcx, 1.2 * mFy * mS.Zmajor, Nothing, Nothing) / 1000000
        mMcy = mMinimum(mMcy, 1.2 * mFy * mS.Zminor, Nothing, Nothing) / 1000000

        AddCalcDetails("Mcx = " & Format(mMcx, "0.000") & "     Mcy = " & Format(mMcy, "0.000") & vbCrLf)

    End Sub


    Private Function fncLimitL_r_RHS(ByRef D As Object, ByRef B As Object) As Object
        'D is hot rolled depth
        'B is hot rolled flange width
        'used for calculating Lambda_lt_lim in section 4.3.6.4 and 
        'for finding r_y in Section 4.3.6.4. and for L_r in 4.3.6.9b
        'this is a non-linear interpolation.
        'values given in Table 19 p145 of blue book

        'internal data:
        Dim DoverB As Object
        Dim ArrayDoverB_L_r(,) As Object
        Dim yy As Object
        Dim i As Object


        DoverB = D / B
        ' Only rows 1 to 12 and columns 1 to 2 are filled. The loop bound comes from UBound, so a
        ' row added here must also be filled.
        ReDim ArrayDoverB_L_r(12, 12)

        ArrayDoverB_L_r(1, 1) = 1.25
        ArrayDoverB_L_r(1, 2) = 770
        ArrayDoverB_L_r(2, 1) = 1.33
        ArrayDoverB_L_r(2, 2) = 670
        ArrayDoverB_L_r(3, 1) = 1.4
        ArrayDoverB_L_r(3, 2) = 580
        ArrayDoverB_L_r(4, 1) = 1.44
        ArrayDoverB_L_r(4, 2) = 550
        ArrayDoverB_L_r(5, 1) = 1.5
        ArrayDoverB_L_r(5, 2) = 515
        ArrayDoverB_L_r(6, 1) = 1.67
        ArrayDoverB_L_r(6, 2) = 435
        ArrayDoverB_L_r(7, 1) = 1.75
        ArrayDoverB_L_r(7, 2) = 410
        ArrayDoverB_L_r(8, 1) = 1.8
        ArrayDoverB_L_r(8, 2) = 395
        ArrayDoverB_L_r(9, 1) = 2
        ArrayDoverB_L_r(9, 2) = 340
        ArrayDoverB_L_r(10, 1) = 2.5
        ArrayDoverB_L_r(10, 2) = 275
        ArrayDoverB_L_r(11, 1) = 3
        ArrayDoverB_L_r(11, 2) = 225
        ArrayDoverB_L_r(12, 1) = 4
        ArrayDoverB_L_r(12, 2) = 170

        ' The loop does not exit on a match. A D/B that sits exactly on a table node matches two
        ' intervals, and both give that node's value. A D/B below 1.25 matches none, so yy stays
        ' unassigned.
        For i = 1 To UBound(ArrayDoverB_L_r, 1) - 1
            If DoverB >= ArrayDoverB_L_r(i, 1) And DoverB <= ArrayDoverB_L_r(i + 1, 1) Then
                yy = LinearInterp(ArrayDoverB_L_r(i, 1), ArrayDoverB_L_r(i, 2), _
                    ArrayDoverB_L_r(i + 1, 1), ArrayDoverB_L_r(i + 1, 2), DoverB)
            End If
        Next
        ' Above 4 the last segment is extrapolated. For example, D/B = 5 gives 170 + (170 -
        ' 225)*(5 - 4)/(4 - 3) = 115.
        If DoverB > ArrayDoverB_L_r(12, 1) Then
            i = 11
            yy = LinearInterp(ArrayDoverB_L_r(i, 1), ArrayDoverB_L_r(i, 2), _
                ArrayDoverB_L_r(i + 1, 1), ArrayDoverB_L_r(i + 1, 2), DoverB)
        End If
        ' The table value is scaled by 275/Fy. For example, Fy = 355 with yy = 515 gives
        ' 515*275/355 = 398.9.
        Return yy * 275 / mFy
        ' in BS5950-2000 py takes one of 355, 345, 325, 305, 285, 265, 245, 225, 195)

    End Function
    Private Function LinearInterp(ByVal d1 As Object, ByVal v1 As Object, ByVal d2 As Object, ByVal v2 As Object, ByVal dx As Object) As Object
        'linear interpolation between two data points

        'input data
        'Argument d1 is near/low xi            xi           xi          xi+1
        'Argument V1 is near/low f(xi)         f(xi)        f(xi)       f(xi+1)
        'Argument dx is value at interpolated point, x
        'Argument d2 is far/high xi+1
        'Argument V2 is far/high f(xi+1)

        'internal data
        'e is the value to be returned

        Dim e As Object

        ' If the two x values are equal, a message is shown and e is returned unassigned.
        If d1 = d2 Then
            MsgBox("LinearInterpolation, distances d1 and d2 are equal")
        Else
            e = v1 + (v2 - v1) / (d2 - d1) * (dx - d1)
        End If
        Return e
    End Function



End Class
