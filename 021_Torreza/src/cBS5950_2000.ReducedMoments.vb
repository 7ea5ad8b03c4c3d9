' Computes interaction ratios for members carrying axial force together with bending. The
' reduced-moment routine turns the axial ratio n and the section shape into reduced plastic
' moduli, then caps the resulting moments at the full capacities. The two callers raise the moment
' ratios to shape-dependent exponents. Results pass through the shared fields mIR1 to mIR6, and
' the flag mS_4_8_2_3_used records whether the exact method ran. Both callers allow the exact
' method only for section class 1 or 2, a positive moment about either axis and a shape other than
' "["; otherwise the tension routine falls back to plain capacity ratios.
Imports System.Math

Partial Class cBS5950_2000

    ''' <summary>
    ''' Moment factors that multiply mMxx and mMyy when the tension routine forms mIR5 and mIR6.
    ''' </summary>
    Dim mcolmx As Object
    Dim mcolmy As Object
    ''' <summary>
    ''' Minor-axis moment capacity; caps Mry in the reduced-moment routine and divides mMyy in the
    ''' simplified tension check.
    ''' </summary>
    Dim mMcy As Object

    ''' <summary>
    ''' Truncated pi, used here only in the circular section's Cos(n·pi/2) reduction.
    ''' </summary>
    Private Const mPi As Double = 3.14159265

#Region "4.8.2.2  Bending And Tension"
    ''' <summary>
    ''' Returns True and overwrites mIR2 and mIR3 only when the gate passes; on False those ratios
    ''' are left as the caller set them.
    ''' </summary>
    Private Function S_4_8_3_2_b() As Boolean
        ' NOTE IF THIS IS CALLED, first set gIR2, gIR3, gIR4 & gIR6 = -999, thus UC becomes gIR1 (integral section capacites under compressive force Pc)
        mS_4_8_2_3_used = False

        ' Get Mrxy (according to (i) using the Reduced plastic moment capacity
        ' Get Mrxy (according to (ii) using the effective modulus
        Dim Mrx As Object
        Dim Mry As Object

        If (mS.SectionClass = 1 Or mS.SectionClass = 2) And (mMxx > 0 Or mMyy > 0) And (mS.Shape <> "[") Then
            S_Annex_I_2_Mrxy(Mrx, Mry)

            Dim z1 As Object = fnc4_8_2_3_Z(1)
            Dim z2 As Object = fnc4_8_2_3_Z(2)

            ' Replace (Mrx/Mcx)^Z2 for Gir1 & Gir2/(Mcy/Mcy)^Z2 --------------------------
            If Mrx = 0 Then mIR2 = 99 Else mIR2 = (mMxx / Mrx) ^ z1 ' Replaces Gir2
            If Mry = 0 Then mIR3 = 99 Else mIR3 = (mMyy / Mry) ^ z2 ' Replace Gir3

            AddCalcDetails("In 4.8.3.2 (b), using 4.8.3.2 More exact method")
            AddCalcDetails("Z1 = " & Format(z1, "0.00") & ".   Z2 = " & Format(z2, "0.00"))
            AddCalcDetails("Mrx = " & Format(Mrx, "0.00") & "      Mry = " & Format(Mry, "0.00"))
            AddCalcDetails("(Mx/Mrx)^z1 = " & Format(mIR2, "0.00"))
            AddCalcDetails("(My/Mry)^z2 = " & Format(mIR3, "0.00") & vbCrLf)

            S_4_8_3_2_b = True
            mS_4_8_2_3_used = True
        Else
            S_4_8_3_2_b = False
        End If

    End Function

    Private Sub S_Annex_I_2_Mrxy(ByRef M_rx As Object, ByRef M_ry As Object)
        ' Calculates the reduced plastic moments 
        AddCalcDetails(" Annex I.2 Reduced plastic moment capacity")
        Dim tAlphaLimit As Object, tSx As Object, tSy As Object, sn As Object

        ' n is the axial force as a fraction of squash load, with the sign dropped so that tension
        ' and compression reduce alike; e.g. mFc = 550, Area = 10000, mFy = 275 gives 0.2.
        sn = Abs(mFc * 1000.0 / (mS.Area * mFy))

        With mS
            Select Case .Shape
                Case "I"
                    ' The limit is the web's share of the area, below which the reduction acts on
                    ' the web alone; e.g. tweb 10, Depth 400, Tflange 15, Area 10000 gives 0.37,
                    ' and n = 0.2 then subtracts 2.5e6 × 0.04 = 100000 from Sxx.
                    tAlphaLimit = .tweb * (.Depth - 2 * .Tflange) / .Area
                    If sn <= tAlphaLimit Then
                        tSx = .Sxx - (.Area ^ 2 / (4 * .tweb)) * sn ^ 2
                    Else
                        tSx = .Area ^ 2 / (4 * .Bflange)
                        tSx = tSx * (2 * .Bflange * .Depth / .Area - 1 + sn) * (1 - sn)
                    End If

                    If sn <= .tweb * .Depth / .Area Then
                        tSy = .Syy - (.Area ^ 2 / (4 * .Depth)) * sn ^ 2
                    Else
                        tSy = .Area ^ 2 / (8 * .Tflange)
                        tSy = tSy * (4 * .Bflange * .Tflange / .Area - 1 + sn) * (1 - sn)
                    End If

                Case "[]"
                    AddCalcDetails("RHS, using the method of BS5950:1990")
                    ' The box has two webs, so their area counts twice and the denominator is 8
                    ' rather than the I-section's 4.
                    If sn <= 2 * .tweb * (.Depth - 2 * .tweb) / .Area Then
                        tSx = .Sxx - ((.Area ^ 2 * sn ^ 2) / (8 * .tweb))
                    Else
                        Dim top As Object ' for readability
                        top = (.Area ^ 2 * (1 - sn)) / (4 * (.Bflange - .tweb))
                        Dim dObj As Object
                        dObj = 2 * .Depth * (.Bflange - .tweb) / .Area + sn - 1
                        tSx = top * dObj
                    End If

                    If sn <= 2 * .Tflange * (.Bflange - 2 * .Tflange) / .Area Then
                        tSy = .Syy - (.Area ^ 2 * sn ^ 2) / (8 * .Tflange)
                    Else
                        Dim top As Object ' For readability
                        top = (.Area ^ 2 * (1 - sn)) / (4 * (.Depth - .Tflange))
                        Dim dObj As Object
                        dObj = 2 * .Bflange * (.Depth - .Tflange) / .Area + sn - 1
                        tSy = top * dObj
                    End If

                Case "O"
                    On Error Resume Next
                    ' The modulus shrinks with the cosine; n above 1 makes it negative, so it is
                    ' clamped to zero, and both axes share the value.
                    tSx = .Sxx * Cos(sn * mPi / 2)
                    If tSx < 0 Then tSx = 0
                    tSy = tSx

                    On Error GoTo 0

            End Select
        End With

        ' tSx stays Nothing when the shape matches none of the cases, or when the cosine line
        ' raised an error that was skipped; both moduli then become zero.
        If IsNothing(tSx) Then
            'division by zero
            AddCalcDetails("Cos(n*pi/2) is negative, set Srx = Sry = zero")
            tSx = 0
            tSy = 0
        End If

        AddCalcDetails("n = " & Format(sn, "0.000"))
        AddCalcDetails("Srx = " & Format(tSx, "0.0") & "   Sry  = " & Format(tSy, "0.0"))

        ' Modulus times mFy divided by 1,000,000 gives the moment, e.g. 1,000,000 × 275 gives 275;
        ' each moment is capped at its unreduced capacity, so the reduction can never raise it.
        M_rx = tSx * mFy / 1000000.0
        AddCalcDetails("Mrx calculated =" & Format(M_rx, "0.0"))
        If M_rx > mMcx Then M_rx = mMcx
        AddCalcDetails("Mrx used =" & Format(M_rx, "0.0"))

        M_ry = tSy * mFy / 1000000.0
        AddCalcDetails("Mry calculated =" & Format(M_ry, "0.0"))
        If M_ry > mMcy Then M_ry = mMcy

        AddCalcDetails("Mry used =" & Format(M_ry, "0.0") & vbCrLf)

    End Sub

    ''' <summary>
    ''' Picks the exact method under the same gate as S_4_8_3_2_b, or the simplified ratios
    ''' otherwise, then fills mIR4 to mIR6 in both cases.
    ''' </summary>
    Private Sub S_4_8_2_TensionAndM()

        ' When axial tensile force Pt and 1 bending moment present.
        Dim Mrx As Object
        Dim Mry As Object
        AddCalcDetails("4.8.2 Tension members with moments")
        Dim z1 As Object
        Dim z2 As Object

        'And M_cy are the moment capacities about 
        'the major and minor axes given in 4.2.5.1 except that in the 
        'expression in Section 4.2.5.1 for Mb
        'Pt p_y(A_n + k_1A_v)

        mS_4_8_2_3_used = False
        If (mS.SectionClass = 1 Or mS.SectionClass = 2) And (mMxx > 0 Or mMyy > 0) And (mS.Shape <> "[") Then
            S_Annex_I_2_Mrxy(Mrx, Mry)
            z1 = fnc4_8_2_3_Z(1)
            z2 = fnc4_8_2_3_Z(2)
            If Mrx = 0 Then mIR2 = 99 Else mIR2 = (mMxx / Mrx) ^ z1 ' Replace Gir2
            If Mry = 0 Then mIR3 = 99 Else mIR3 = (mMyy / Mry) ^ z2 ' Replace Gir3
            mS_4_8_2_3_used = True
            ' needed further below

            AddCalcDetails("4.8.2.3 More exact method")
            AddCalcDetails("Z1 = " & Format(z1, "0.00") & ".   Z2 = " & Format(z2, "0.00"))
            AddCalcDetails("Mrx = " & Format(Mrx, "0.00"))
            AddCalcDetails("Mry = " & Format(Mry, "0.00"))

        Else
            ' Negating mFc makes a negative (tensile) force give a positive ratio; e.g. mFc = -200
            ' and mPt = 800 give 0.25.
            mIR1 = -mFc / mPt
            If mMcx <= 0 Then mIR2 = 99 Else mIR2 = mMxx / mMcx
            mIR3 = mMyy / mMcy

            AddCalcDetails("4.8.2.2 Simplified method")
            AddCalcDetails("Ft/Pt = " & Format(mIR1, "0.00"))
            AddCalcDetails("Mx/Mcx = " & Format(mIR2, "0.00"))
            AddCalcDetails("My/Mcy = " & Format(mIR3, "0.00"))
        End If
        ' Caps each ratio, including the 99 sentinel, at 99.99; in the exact branch mIR1 keeps
        ' whatever value it already had.
        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99
        ' Now find mIR4, mIR5
        mIR4 = 0 ' (members under bending and compression)
        ' mIR6 divides by the elastic minor-axis capacity mFy × Zyy / 1,000,000 rather than by
        ' mMcy.
        mIR5 = mcolmx * mMxx / mMbx
        mIR6 = mcolmy * mMyy / (mFy * mS.Zyy / 1000000.0F)
        AddCalcDetails("Check LTB (4.3.6) for case of no axial tension:")

        AddCalcDetails("cl 4.8.3.3.1, no axial tension:")
        AddCalcDetails("mx.Mx/Mbx     = " & Format(mIR5, "0.00"))
        AddCalcDetails("my.My/(py.Zx) = " & Format(mIR6, "0.00"))
        AddCalcDetails("sum of above = " & Format(mIR5 + mIR6, "0.00") & vbCrLf)

    End Sub

    Private Function fnc4_8_2_3_Z(ByRef OneOrTwo As Int16) As Object
        Dim tz1 As Object, tz2 As Object
        With mS
            Select Case .Shape
                Case "I" : tz1 = 2 : tz2 = 1
                Case "O" : tz1 = 2 : tz2 = 2
                Case "[]" : tz1 = 5 / 3 : tz2 = 5 / 3
                Case Else : tz1 = 1 : tz2 = 1
            End Select
        End With

        Select Case OneOrTwo
            Case 1 : Return tz1
            Case 2 : Return tz2
            Case Else : Return 0
        End Select

    End Function

#End Region


End Class
