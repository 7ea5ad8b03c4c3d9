Option Strict Off
Option Explicit On
Partial Friend Class cBS5950_2000
    'used in 4.8.2.3 method
    '=====================================================================
    'BS5950:2000
    '=====================================================================

    Private Function S_4_8_3_2_b() As Boolean
        'Function added to spImme
        '- Method 4.8.3.2 statement (b)
        'returns TRUE if performed, FALSE, if not
        'Returns mIR2=(Mx/Mrx)^Z1, mIR3=(My/Mry)^Z2 used in example 18 I-section
        Dim Mrx As Object, Mry As Object
        Dim Z1 As Object, Z2 As Object
        ' The flag is cleared first so that a true value from an earlier call does not carry over
        ' when this method is not applied.
        mS_4_8_2_3_used = False 'used
        '
        If (mS.SectionClass = 1 Or mS.SectionClass = 2) And (mMxx > 0 Or mMyy > 0) And mS.Shape <> "[" Then
            '
            'get Annex. values
            S_Annex_I_2_Mrxy(Mrx, Mry)
            'us I-section
            Z1 = fnc4_8_2_3_Z(1)
            Z2 = fnc4_8_2_3_Z(2)
            '
            If Mrx = 0 Then mIR2 = 99 Else mIR2 = (mMxx / Mrx) ^ Z1
            If Mry = 0 Then mIR3 = 99 Else mIR3 = (mMyy / Mry) ^ Z2
            'save calcultations for later printing
            AddCalcDetails("In 4.8.3.2 (b), using 4.8.3.2 More exact method")
            AddCalcDetails("Z1 = " & Format(Z1, "0.00") & ".   Z2 = " & Format(Z2, "0.00"))
            AddCalcDetails("Mrx = " & Format(Mrx, "0.00") & "      Mry = " & Format(Mry, "0.00"))
            AddCalcDetails("(Mx/Mrx)^z1 = " & Format(mIR2, "0.00"))
            AddCalcDetails("(My/Mry)^z2 = " & Format(mIR3, "0.00") & vbNewLine)
            ' Mrx, Mry, Z1 and Z2 are printed before this returns True.
            S_4_8_3_2_b = True
            mS_4_8_2_3_used = True
        Else
            ' On False, mIR2 and mIR3 keep whatever values they already held.
            S_4_8_3_2_b = False
        End If
    End Function
    '===============================================================
    Private Sub S_Annex_I_2_Mrxy(ByRef M_rx As Object, ByRef M_ry As Object)
        'S.A.getMr. Calculates plastic moment capacity
        'Returns moments M_rx and M_ry - reduced plastic moment capacities
        'based on BS5950 clause 4.7
        'BS5950:2000, Annex I.2 Reduced plastic moment capacities, p135.
        Dim n As Object, Srx As Object, Sry As Object
        Dim A As Object, B As Object, D As Object
        Dim c1 As Object
        '
        Dim nlim As Object
        AddCalcDetails(" Annex I.2 Reduced plastic moment capacity")
        'Note the axial force is entered -ve for compression
        n = Math.Abs(mFc * 1000 / (mS.Area * mFy))
        Select Case mS.Shape
            Case "I"
                ' The web's share of the area. While n stays at or below it, the first formula
                ' applies, otherwise the flange formula below.
                nlim = mS.tweb * (mS.Depth - 2 * mS.Tflange) / mS.Area
                If n <= nlim Then
                    Srx = mS.Sxx - Math.Pow((mS.Area), 2) / (4 * mS.tweb) * n ^ 2
                Else
                    Srx = Math.Pow(mS.Area, 2) / (4 * mS.Bflange)
                    Srx = Srx * (2 * mS.Bflange * mS.Depth / mS.Area - 1 + n) * (1 - n)
                End If
                'now for web sizes
                If n <= (mS.tweb * mS.Depth) / mS.Area Then
                    Sry = mS.Syy - Math.Pow(mS.Area, 2) / (4 * mS.Depth) * n ^ 2
                Else
                    Sry = Math.Pow(mS.Area, 2) / (8 * mS.Tflange)
                    Sry = Sry * (4 * mS.Bflange * mS.Tflange / mS.Area - 1 + n) * (1 - n)
                End If
            Case "[]"
                'Q is it - who checks compressive force for member
                'This note: BS5950-1:2000 gives method for rectangular hollow sections.
                'However, we do not change to this method when the RHS
                'thickness approaches the B/3. We do not change to BS5950-1:1990
                'there since we do not really support RHSs as tension members.
                '________start rhs________________________________________
                AddCalcDetails("RHS, using the method of BS5950:1990")
                ' Limit for the two webs of the hollow section. Above it the formula switches to
                ' the one using Bflange - tweb.
                If n <= 2 * mS.tweb * (mS.Depth - 2 * mS.tweb) / mS.Area Then
                    Srx = mS.Sxx - (mS.Area ^ 2 * n ^ 2) / (8 * mS.tweb)
                Else
                    A = mS.Area ^ 2 * (1 - n) / (4 * (mS.Bflange - mS.tweb))
                    B = 2 * mS.Depth * (mS.Bflange - mS.tweb) / mS.Area + n - 1
                    Srx = A * B
                End If
                'now for y axis
                If n <= 2 * mS.Tflange * (mS.Bflange - 2 * mS.Tflange) / mS.Area Then
                    Sry = mS.Syy - (mS.Area ^ 2 * n ^ 2) / (8 * mS.Tflange)
                Else
                    c1 = mS.Area ^ 2 * (1 - n) / (4 * (mS.Depth - mS.Tflange))
                    D = 2 * mS.Bflange * (mS.Depth - mS.Tflange) / mS.Area + n - 1
                    Sry = c1 * D
                End If
                '-------end RHS--------------------------------------
            Case "O"  'circular hollow section
                'Annex Tables n = co +  ir - Sx * cos(n*pi/2)
                'Based on BS4395 properties. Checked using piping mag section
                'with FEA on MF2D_FEA. Ok.
                On Error Resume Next 'Oct2016 - safer to have this
                'Calculate Srx
                Srx = mS.Sxx * Math.Cos((n * mPi) / 2)
                If Srx < 0 Then Srx = 0
                Sry = Srx
                On Error GoTo 0
        End Select 'Shape
        ' Any shape not matched in the Select Case leaves Srx as Nothing. Zero then makes Mrx and
        ' Mry zero.
        If IsNothing(Srx) Then 'rectangular or other than noted in Select Case
            AddCalcDetails("Cos(n*pi/2) is negative, set Srx = Sry = zero")
            Srx = 0 'must have since Srx not calculated in case of CHS
            Sry = 0
        End If
        AddCalcDetails("n = " & Format(n, "0.000"))
        AddCalcDetails("Srx = " & Format(Srx, "0.0") & "   Sry  = " & Format(Sry, "0.0"))
        'Now Mrx and Mry in kNm
        M_rx = Srx * mFy / 1000000
        AddCalcDetails("Mrx calculated =" & Format(M_rx, "0.0"))
        ' The reduced capacity is never allowed to exceed the unreduced moment capacity Mcx.
        If M_rx > mMcx Then M_rx = mMcx
        AddCalcDetails("Mrx used =" & Format(M_rx, "0.0"))
        M_ry = Sry * mFy / 1000000
        AddCalcDetails("Mry calculated =" & Format(M_ry, "0.0"))
        If M_ry > mMcy Then M_ry = mMcy
        AddCalcDetails("Mry used =" & Format(M_ry, "0.0") & vbNewLine)
    End Sub
    '===================================================================================
    Private Sub S_4_8_2_TensionAndM()
        'Now same for axial tension - 4.8.2 of BS5950:2000
        'Note 1: Work values
        '       Pt = tension capacity
        '       mMc? moment capacity now obtained in S_4_3_Mb, S_4_2_7_3_Mcx_Mcy
        'Note 2: I and H sections must use  Tables 16-19  method when Mx,  My present
        'This should be changed to use Annex I if classes 1 &2. and more accurate

        AddCalcDetails("4.8.2 Tension members with moments")
        'Local variables
        Dim Mrx As Object, Mry As Object
        Dim Z1 As Object, Z2 As Object

        mS_4_8_2_3_used = False 'used
        '
        If (mS.SectionClass = 1 Or mS.SectionClass = 2) And (mMxx > 0 Or mMyy > 0) And mS.Shape <> "[" Then
            '
            'get Mrx, Mry
            S_Annex_I_2_Mrxy(Mrx, Mry)
            'us I-section for both 1 and 2
            Z1 = fnc4_8_2_3_Z(1)
            Z2 = fnc4_8_2_3_Z(2)
            'get mIR2, mIR3
            If Mrx = 0 Then mIR2 = 99 Else mIR2 = (mMxx / Mrx) ^ Z1
            If Mry = 0 Then mIR3 = 99 Else mIR3 = (mMyy / Mry) ^ Z2
            mS_4_8_2_3_used = True
            'save calcultations for later printing
            AddCalcDetails("4.8.2.3 More exact method")
            AddCalcDetails("Z1 = " & Format(Z1, "0.00") & ".   Z2 = " & Format(Z2, "0.00"))
            AddCalcDetails("Mrx = " & Format(Mrx, "0.00"))
            AddCalcDetails("Mry = " & Format(Mry, "0.00"))
        Else
            mIR1 = -mFc / mPt 'Ft/Pt
            If mMcx <= 0 Then
                mIR2 = 99
            Else
                mIR2 = mMxx / mMcx
            End If 'Mx/Mcx
            mIR3 = mMyy / mMcy 'My/Mcy
            'save calculations for session print sub
            AddCalcDetails("4.8.2.2 Simplified method")
            AddCalcDetails("Ft/Pt = " & Format(mIR1, "0.00"))
            AddCalcDetails("Mx/Mcx = " & Format(mIR2, "0.00"))
            AddCalcDetails("My/Mcy = " & Format(mIR3, "0.00"))
        End If
        ' The ratios are capped at 99.99 so the printed values stay bounded.
        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99
        'NOW Flexural Torsional Buckling mIR4:
        'no axial compression for members in tension
        mIR4 = 0
        'NOW at last get Lateral Torsional Buckling mIR5:
        '(a).  - case of no axial compression force (L=0 or N=0)
        mIR5 = mcolmx * mMxx / mMbx
        ' py·Zyy is converted from N·mm to kNm to match mMyy.
        mIR6 = mcolmy * mMyy / (mFy * mS.Zyy / 1000000.0F)
        'save this for for screen print
        AddCalcDetails("Check LTB (4.3.6) for case of no axial tension:")
        AddCalcDetails("cl 4.8.3.3.1, no axial tension:")
        AddCalcDetails("mx.Mx/Mbx     = " & Format(mIR5, "0.00"))
        AddCalcDetails("my.My/(py.Zx) = " & Format(mIR6, "0.00"))
        AddCalcDetails("sum of above = " & Format(mIR5 + mIR6, "0.00") & vbNewLine)
    End Sub
    '=====================================================================
    Private Function fnc4_8_2_3_Z(ByRef OneOrTwo As Short) As Object
        'This functions returns the appropriate Z value for the following
        'exact method 4.8.2.3 of BS5950:2000. See Ex 25 BS5950 vol 2:1997
        'Returns 2 if OntOrTwo is 1 (x-axis) and No.Sects = I
        'Returns 1 if OntOrTwo is 2 (y-axis) and No.Sects = I
        Dim Zx As Object, Zy As Object
        Select Case mS.Shape
            Case "I"
                Zx = 2
                Zy = 1
            Case "O"
                Zx = 2
                Zy = 2
            Case "[]"
                'account for effects of chamfered rhs
                Zx = 5 / 3
                Zy = 5 / 3
            Case Else
                'for channels, etc kay default
                Zx = 1
                Zy = 1
        End Select
        Select Case OneOrTwo
            Case 1
                fnc4_8_2_3_Z = Zx
            Case 2
                fnc4_8_2_3_Z = Zy
            ' Any argument other than 1 or 2 returns 0, which would turn any ratio raised to it
            ' into 1.
            Case Else
                fnc4_8_2_3_Z = 0
        End Select
    End Function

End Class
