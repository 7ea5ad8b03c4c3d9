' Checks a beam web under combined shear, bending and axial load against the Annex H.3 interaction
' expressions, storing two ratios in mIR22 and mIR23 and writing each step to the calculation log
' through AddCalcDetails. Annex_H_3_web works out the shear factor alpha_v, the web moment Mw and
' the web axial force. It then picks a routine by section shape and by the sign of the axial
' stress. The routines shown here take the web class and mEpsilon to set a limiting slenderness,
' build web capacities from mFy and write both ratios. When Vw is not below Pv_Renamed, both
' ratios are zeroed instead.
Partial Friend Class cBS5950_2000
	
	Private Sub Annex_H_3_web(ByRef Vw As Object, ByRef Pv_Renamed As Object)
        'See CALC of Justification
		Dim alpha_v As Object
        Dim Mw As Object
        Dim Mxx As Object
        Dim Zew, axEq, fcw As Object
		
        ' The interaction is only evaluated while Vw is below Pv_Renamed; the else branch resets
        ' mIR22 and mIR23 so values from an earlier check do not carry over.
        If Vw < Pv_Renamed Then
            AddCalcDetails("Annex H.3 Webs under combined effects")
            AddCalcDetails("Pv =" & Pv_Renamed & "  Vw = " & Format(Vw, "0.00"))
            'H.3.2
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If mFv <= 0.6 * Vw Then
                alpha_v = 0
            Else
                ' Example: mFv = 0.8 × Vw gives (1.6 - 1)^2 = 0.36. At mFv = Vw it reaches 1,
                ' which makes the (1 - rho) denominators in the routines zero.
                alpha_v = ((2 * mFv / Vw) - 1) ^ 2
            End If
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'H.3. 3, 4
            Zew = mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 / 6 '/// section modulus of web
            ' Scales the extreme-fibre bending stress linearly to the web-flange junction.
            ' Example: Depth 400 and Tflange 20 give 180/200 = 0.9 of mfbxx.
            Mxx = mfbxx * (mS.Depth / 2 - mS.Tflange) / (mS.Depth / 2) '/// ver 2.2.7
            ' Multiplying that junction stress by the web section modulus Zew gives the moment
            ' taken by the web alone.
            Mw = Mxx * Zew '/// ver 2.2.7
            ' Axial stress times the clear web area (clear depth × thickness) gives the axial
            ' force in the web.
            axEq = mfax * mS.tweb * (mS.Depth - 2 * mS.Tflange)

            Select Case mS.Shape
                '\\\ I and Ch
                Case Is <> "[]" ' I and Ch, H.3.3
                    ' A non-negative mfax goes to the compression routine and a negative one to
                    ' the tension routine; both receive the magnitude, and the class comes from
                    ' element "3".
                    If mfax >= 0 Then
                        Call fncAnnexH_3_3_1(Mw, Math.Abs(axEq), alpha_v, mcElements("3").ClassMajor)
                    Else
                        '\\\ In case it is not in compression. mfax is negative
                        '-------------------------'
                        Call fncAnnexH_3_3_2(Mw, Math.Abs(axEq), alpha_v, mcElements("3").ClassMajor)
                    End If

                    '\\\ HOLLOW SECTIONS
                Case "[]" 'See H.3.4
                    ' Scales mMxx by 10^6 and divides by EffZxx to give a stress that is added to
                    ' mfax.
                    Mxx = mMxx * 1000000.0# / mS.EffZxx
                    ' Axial stress plus the bending stress from mMxx, times the clear web area;
                    ' the combined sign then selects between the two H.3.4 routines.
                    fcw = (mfax + Mxx) * mS.tweb * (mS.Depth - 2 * mS.Tflange) '/// See H.3.4
                    If (mfax + Mxx) >= 0 Then
                        Call fncAnnexH_3_4_1(Mw, fcw, alpha_v, mcElements("3").ClassMajor)
                    Else
                        '\\\ In case it is not in compression. mfax is negative
                        '-------------------------'
                        Call fncAnnexH_3_4_2(Mw, Math.Abs(fcw), alpha_v, mcElements("3").ClassMajor)
                    End If
                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            End Select

            ' The log label depends on the shape and the sign of mFc, not on the mfax test used
            ' for dispatch above.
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
            AddCalcDetails("Annex H.3 Webs under combined effects. Vw=Pv, ignore." & vbCrLf)
            mIR22 = 0
            mIR23 = 0
        End If

    End Sub
    Private Function fncAnnexH_3_3_1(ByRef Mw As Object, ByRef Fcw As Object, ByRef rho As Object, ByRef clas As Object) As Object
        '\\\ Section H.3.3. General case, excluding I sections and box sections
        '\\\ calculating elements of formula H.26
        '\\\ Moment resistance of web Mcw H.24
        '\\\ Compressive resistance of web Pcw H.25
        '\\\ Resulting resistance of flange and web (Mb) Mpw
        '\\\ Resulting compression resistance (pa) Pw
        '\\\ web elgr: H.7.1
        Dim web_elgr As Object
        '\\\ web elgs H.7.2
        Dim web_elgs As Object
        Dim Mcw As Object
        Dim Mpw As Object
        Dim Pcw As Object
        Dim Pw As Object
        Dim rQuotient As Object
        Dim rDenominator As Object

        ' Clear depth over web thickness. Example: (400 - 40) / 9 = 40.
        web_elgr = (mS.Depth - 2 * mS.Tflange) / mS.tweb
        ' Class 4 leaves web_elgs unset because its branch below uses fixed 120 and 40 multiples
        ' of mEpsilon instead.
        Select Case clas
            Case 1
                web_elgs = 40 * mEpsilon
            Case 2
                '\\\ Calculate H.8
                web_elgs = (100 / 3) * mEpsilon * (1 + (web_elgr / (200 * mEpsilon)))
            Case 3
                web_elgs = 50 * mEpsilon
        End Select

        Select Case clas
            Case 1, 2, 3
                Mcw = (web_elgs / web_elgr) ^ 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
                Mpw = 1 / 4 * mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
                Pcw = (web_elgs / web_elgr) ^ 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange) * mFy
                Pw = mS.tweb * (mS.Depth - 2 * mS.Tflange) * mFy
                '\\\ Calculate H.26
                '\\\ calculate numerator
                rQuotient = ((Mw * (1 - rho)) / Mpw) + (Fcw / Pw) ^ 2
                '\\\ calculate denominator
                rDenominator = (1 - rho) ^ 2

                ' When rho is 0 the denominator is 1, so mIR22 is the plain H.26 sum.
                mIR22 = rQuotient / rDenominator

                '\\\ Calculate H.27
                '\\\ Calculate rQuotient
                rQuotient = (Mw / Mcw) ^ 2 + Fcw / Pcw
                '\\\ calculate denominator
                rDenominator = (1 - rho) ^ 2
                mIR23 = rQuotient / rDenominator

            Case 4
                ' The slender case reduces capacity linearly by 120ε/web_elgr and 40ε/web_elgr.
                ' Mpw and Pw are not computed here, and mIR23 is set to 0.
                Mcw = 120 * mEpsilon / web_elgr * mS.tweb / 6 * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
                Pcw = 40 * mEpsilon / web_elgr * mS.tweb * (mS.Depth - 2 * mS.Tflange) * mFy
                rQuotient = Mw * (1 - rho) / Mcw + (Fcw / Pcw)
                rDenominator = (1 - rho) ^ 2
                mIR22 = rQuotient / rDenominator
                mIR23 = 0

        End Select
        AddCalcDetails("H.3.3.1")
        AddCalcDetails("Mcw= " & Format(Mcw, "0.0") & "   Mpw = " & Format(Mpw, "0.0"))
        AddCalcDetails("Pcw= " & Format(Pcw, "0.0") & "   Pw = " & Format(Pw, "0.0"))

    End Function
    ''' <summary>
    ''' Tension counterpart of fncAnnexH_3_3_1, where Ftw is the magnitude of the tensile web force.
    ''' </summary>
    Private Function fncAnnexH_3_3_2(ByRef Mw As Object, ByRef Ftw As Object, ByRef rho As Object, ByRef clas As Object) As Object

        Dim web_elgr As Object
        Dim web_elgs As Object

        Dim Mtw As Object
        Dim Mpw As Object
        Dim Ptw As Object
        Dim Pw As Object
        Dim rQuotient As Object

        web_elgr = (mS.Depth - 2 * mS.Tflange) / mS.tweb
        ' Only classes 1 and 2 set web_elgs; every other class goes to the Case Else branch, which
        ' does not use it.
        Select Case clas
            Case 1
                web_elgs = 40 * mEpsilon
            Case 2
                web_elgs = 50 * mEpsilon
        End Select

        Select Case clas
            Case 1, 2 'Sections Classified as Plastic or Compact
                Mtw = (web_elgs / web_elgr) ^ 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
                Mpw = 1 / 4 * mS.tweb * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
                Ptw = (web_elgs / web_elgr) ^ 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange) * mFy
                Pw = mS.tweb * (mS.Depth - 2 * mS.Tflange) * mFy
                '\\\ Calculate H.28
                rQuotient = Mw * (1 - rho) / Mpw + (Ftw / Pw) ^ 2
                mIR22 = rQuotient / (1 - rho) ^ 2
                '\\\ Calculate H.29
                rQuotient = (Mw / Mtw) ^ 2 - Ftw / Ptw
                mIR23 = rQuotient / (1 - rho) ^ 2

            Case Else 'Sections Classified as Slender
                Mtw = (120 * mEpsilon / web_elgr * mS.tweb) / 6 * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
                Ptw = 120 * mEpsilon / web_elgr * mS.tweb * (mS.Depth - 2 * mS.Tflange) * mFy
                rQuotient = Mw / Mtw - Ftw / Ptw
                ' The slender ratio is divided by (1 - rho) once, not squared as in the H.28 and
                ' H.29 results.
                mIR22 = rQuotient / (1 - rho)
                mIR23 = 0

        End Select
        AddCalcDetails("H.3.3.2")
        AddCalcDetails("Mtw= " & Format(Mtw, "0.0") & "   Mpw = " & Format(Mpw, "0.0"))
        AddCalcDetails("Ptw= " & Format(Ptw, "0.0") & "   Pw = " & Format(Pw, "0.0"))

    End Function


End Class
