' Checks a web under combined shear, bending and axial load and leaves two interaction ratios in
' mIR22 and mIR23. Annex_H_3_web derives a shear reduction factor rho, the web's elastic bending
' moment and its axial force. It then calls one helper, chosen by section shape and by the sign of
' the axial stress. Each helper computes web capacities by plate class, sets both ratios and logs
' its intermediate values. When Vw is not below Pv, both ratios are zeroed instead.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports SectionGenius.SectionProperties
Partial Friend Class cBS5950_2000
    ''' <summary>
    ''' Applied shear, compared against 0.6 Vw to decide whether shear reduces the web's bending and
    ''' axial capacity.
    ''' </summary>
    Dim mFv As Object 'Double
    ''' <summary>
    ''' Interaction ratios written by the helpers and read after Annex_H_3_web returns.
    ''' </summary>
    Dim mIR22, mIR23 As Object

    Private Sub Annex_H_3_web(ByRef Vw, ByRef Pv)
        If Vw < Pv Then
            AddCalcDetails("Annex H.3 Webs under combined effects")
            AddCalcDetails("Pv =" & Pv & "  Vw = " & Format(Vw, "0.00"))
            '-- H.3.2
            Dim Mw, zw, rho, Mcw0 As Object
            ' Example: with Vw = 400 and mFv = 300, the limit 0.6 × 400 = 240 is exceeded, so rho
            ' = (600/400 − 1)^2 = 0.25; any mFv up to 240 gives rho = 0.
            If mFv <= 0.6 * Vw Then
                rho = 0
            Else
                rho = ((2 * mFv / Vw) - 1) ^ 2
            End If
            ' Elastic section modulus of the web alone, tw·bw²/6, where bw is the clear depth
            ' between flanges; with tw = 10 and bw = 360 this is 216000.
            Mw = mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 / 6
            Dim fbxw
            ' Scales the extreme-fibre bending stress linearly to the flange-web junction; for
            ' Depth 400 and Tflange 20 the factor is 180/200 = 0.9.
            fbxw = mfbxx * (mS.Depth / 2 - mS.Tflange) / (mS.Depth / 2)
            Mcw0 = fbxw * Mw
            ' Axial force carried by the web, equal to the axial stress times the web area; its
            ' sign selects tension or compression below.
            zw = mfax * mS.tweb * (mS.Depth - 2 * mS.Tflange)
            If mS.Shape <> "[]" Then
                If mfax >= 0 Then
                    Call fncAnnexH_3_3_1(Mcw0, Math.Abs(zw), rho, mcElements.Item("3").ClassMajor)
                Else
                    Call fncAnnexH_3_3_2(Mcw0, Math.Abs(zw), rho, mcElements.Item("3").ClassMajor)
                End If
            ElseIf mS.Shape = "[]" Then
                ''In other sections (e.g. rectangular structural hollow sections) the axial 
                ''compression from the member should be taken to be 0 and axial tension should be taken from the tension member
                Dim fa, EffAg
                ' Bending stress from mMxx (scaled by 1,000,000) over EffZxx, added to the axial
                ' stress for this shape before the sign test.
                fa = mMxx * 1000000 / mS.EffZxx
                zw = (mfax + fa) * mS.tweb * (mS.Depth - 2 * mS.Tflange)
                If mfax + fa >= 0 Then
                    Call fncAnnexH_3_4_1(Mcw0, zw, rho, mcElements.Item("3").ClassMajor)
                Else
                    Call fncAnnexH_3_4_2(Mcw0, Math.Abs(zw), rho, mcElements.Item("3").ClassMajor)
                End If
            End If
            If mS.Shape = "[]" Then
                If mFc >= 0 Then
                    AddCalcDetails("H.3.3.1. first eq = " & Format(mIR22, "0.00") & ",  second eq = " & Format(mIR23, "0.00"))
                Else
                    AddCalcDetails("H.3.3.2. first eq = " & Format(mIR22, "0.00") & ",  second eq = " & Format(mIR23, "0.00"))
                End If
            Else
                If mFc >= 0 Then
                    AddCalcDetails("H.3.4.1. first eq = " & Format(mIR22, "0.00") & ",  second eq = " & Format(mIR23, "0.00"))
                Else
                    AddCalcDetails("H.3.4.2. first eq = " & Format(mIR22, "0.00") & ",  second eq = " & Format(mIR23, "0.00"))
                End If
            End If

        Else
            ' Equal-or-greater shear capacity skips the check, and zero ratios never trigger a
            ' failure.
            AddCalcDetails("Annex H.3 Webs under combined effects. Vw=Pv, ignore." & vbNewLine)
            mIR22 = 0
            mIR23 = 0 'safe, not dangerous
        End If
    End Sub
    Private Function fncAnnexH_3_3_1(ByRef Mw, ByRef Fcw, ByRef rho, ByRef clas) As Object
        Dim bw = mS.Depth - 2 * mS.Tflange
        Dim tw = mS.tweb
        Dim tauw, Mcw, Mpw, Pcw, Pw, Numerator, Denominator, lambda As Object
        ' Web slenderness; tauw below is a class-dependent limit compared against it.
        lambda = bw / tw
        'Case 1
        '  lambda_w <= 40  é = 40
        '  40 < lambda_w <= 72 / mEpsilon é =  33.33 * (1 + lambda_w / (200 * mEpsilon))
        '  lambda_w > 72e
        '* mEpsilon w = 50
        Select Case clas 'For webs which form part of Section 3 or Section 5
            Case 1
                tauw = 40 * mEpsilon
            Case 2
                tauw = 33.333333333333336 * mEpsilon * (1 + lambda / (200 * mEpsilon))
            Case 3
                tauw = 50 * mEpsilon
        End Select
        ' A class outside 1–4 sets neither ratio, so mIR22 and mIR23 keep their earlier values.
        If clas = 1 OrElse clas = 2 OrElse clas = 3 Then
            ' Example: with tauw = 40 and lambda = 36, the factor (40/36)² ≈ 1.235 scales the
            ' plastic web capacity.
            Mcw = (tauw / lambda) ^ 2 * tw * bw ^ 2 * mFy
            Mpw = 1 / 4 * tw * bw ^ 2 * mFy
            Pcw = (tauw / lambda) ^ 2 * tw * bw * mFy
            Pw = tw * bw * mFy
            Numerator = Mw * (1 - rho) / Mpw + (Fcw / Pw) ^ 2
            ' Both ratios share the denominator (1 − rho)²; rho = 0.25 gives 0.5625, raising each
            ' ratio by about 1.78 times.
            Denominator = (1 - rho) ^ 2
            mIR22 = Numerator / Denominator
            Numerator = (Mw / Mcw) ^ 2 + (Fcw / Pcw)
            Denominator = (1 - rho) ^ 2
            mIR23 = Numerator / Denominator
        ElseIf clas = 4 Then
            Mcw = 120 * mEpsilon / lambda * tw / 6 * bw ^ 2 * mFy
            Pcw = 40 * mEpsilon / lambda * tw * bw * mFy
            Numerator = Mw * (1 - rho) / Mcw + (Fcw / Pcw)
            Denominator = (1 - rho) ^ 2
            mIR22 = Numerator / Denominator
            ' Class 4 uses only the single linear check, so the second ratio is zeroed.
            mIR23 = 0
        End If
        AddCalcDetails("H.3.3.1")
        AddCalcDetails("Mcw= " & Format(Mcw, "0.0") & "   Mpw = " & Format(Mpw, "0.0"))
        AddCalcDetails("Pcw= " & Format(Pcw, "0.0") & "   Pw = " & Format(Pw, "0.0"))
    End Function
    Private Function fncAnnexH_3_3_2(ByRef Mw, ByRef Ftw, ByRef rho, ByRef clas) As Object
        Dim bw = mS.Depth - 2 * mS.Tflange
        Dim tw = mS.tweb
        Dim tauw, Mcw, Pw, Mpw, Pcw, Numerator, Denominator, lambda As Object
        lambda = bw / tw

        Select Case clas ' For webs which form part of Section 3 or Section 5
            Case 1
                tauw = 40 * mEpsilon
            Case 2
                tauw = 50 * mEpsilon
        End Select
        ' Only classes 1 and 2 use the plastic pair; every other class, including 3 and 4, falls
        ' to the Else formulas.
        If clas = 1 OrElse clas = 2 Then
            Mcw = (tauw / lambda) ^ 2 * tw * bw ^ 2 * mFy
            Mpw = 1 / 4 * tw * bw ^ 2 * mFy
            Pcw = (tauw / lambda) ^ 2 * tw * bw * mFy
            Pw = tw * bw * mFy
            Numerator = Mw * (1 - rho) / Mpw + (Ftw / Pw) ^ 2
            Denominator = (1 - rho) ^ 2
            mIR22 = Numerator / Denominator
            ' Tension reduces this ratio, so the axial term is subtracted rather than added as in
            ' fncAnnexH_3_3_1.
            Numerator = (Mw / Mcw) ^ 2 - (Ftw / Pcw)
            Denominator = (1 - rho) ^ 2
            mIR23 = Numerator / Denominator

        Else
            Mcw = 120 * mEpsilon / lambda * tw / 6 * bw ^ 2 * mFy
            Pcw = 120 * mEpsilon / lambda * tw * bw * mFy
            Numerator = Mw / Mcw - (Ftw / Pcw)
            ' Here the denominator is (1 − rho), not squared as in the other branches.
            Denominator = (1 - rho)
            mIR22 = Numerator / Denominator
            mIR23 = 0
        End If
        AddCalcDetails("H.3.3.2")
        AddCalcDetails("Mtw= " & Format(Mcw, "0.0") & "   Mpw = " & Format(Mpw, "0.0"))
        AddCalcDetails("Ptw= " & Format(Pcw, "0.0") & "   Pw = " & Format(Pw, "0.0"))

    End Function
End Class
