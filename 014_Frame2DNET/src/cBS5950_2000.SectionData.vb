' Works out section capacities for a BS5950 member check by linear interpolation between elastic
' and plastic properties. It covers a reduced area and reduced plastic moduli for slender
' sections, plus the web and flange slenderness limits that feed them. Every routine reads shared
' class state: section properties in mS, plate elements in mcElements, and mEpsilon, mRolled,
' mColdFormed and mFy. These must be set before any routine here runs. PassSectionData,
' CheckInputData and ElasticStresses all append lines to the mCalcDetails text through
' AddCalcDetails, so the report follows the order in which they are called.
Option Strict Off
Option Explicit On
Partial Friend Class cBS5950_2000
    
    

    ''' <summary>
    ''' Builds an effective area by subtracting plate width beyond the class 3 limit. Circular
    ''' hollow sections are scaled instead, and any shape not listed gets the full mS.Area.
    ''' </summary>
    Private Function fncReducedArea() As Double
        Dim area_deduction As Double
        Dim Tf As Double
        Dim bp As Double
        Dim bu As Double
        Dim bo As Double
        Dim element As cElement

        area_deduction = 0
        Select Case mS.Shape
            ' Area is scaled by the square root of 80/(D/t) times 275/fy, so D/t = 100 with fy =
            ' 275 gives a factor of about 0.894.
            Case "O"
                'Round_hollow_section:
                fncReducedArea = mS.Area * (80 / (mS.Depth / mS.tweb) * 275 / mFy) ^ 0.5
                Exit Function
            Case "I", "["
                element = mcElements(1)
                ' The flange limit width is the class 3 outstand ratio times the flange thickness,
                ' and only the excess over it is deducted.
                Tf = FlangeOutClass3() * element.thickness
                If (mS.Shape = "[") Then
                    If (element.Breadth > Tf) Then
                        ' A channel has two flange outstands, so the excess is counted twice,
                        ' while the I-section branch counts four.
                        area_deduction = 2 * (element.Breadth - Tf) * mS.Tflange1
                    Else
                        area_deduction = 0
                    End If
                Else
                    If (element.Breadth > Tf) Then
                        area_deduction = 4 * (element.Breadth - Tf) * mS.Tflange1
                    Else
                        area_deduction = 0
                    End If
                End If

                element = mcElements(3)
                ' The web limit is 40 epsilon t. With tweb = 10, epsilon = 1 and a web breadth of
                ' 450, the deduction is (450 - 400) * 10 = 5000.
                Tf = 40 * mS.tweb * mEpsilon
                If (element.Breadth > Tf) Then
                    area_deduction = area_deduction + (element.Breadth - Tf) * mS.tweb
                End If
            Case "[]"
                element = mcElements(1)
                ' With both stress ratios at 1, the class 3 RHS limit becomes 40 epsilon (35
                ' epsilon if cold formed). This Tf is reused unchanged for the webs below.
                Tf = WebRHSClass3(1, 1) * element.thickness
                If (element.Breadth > Tf) Then
                    area_deduction = 2 * (element.Breadth - Tf) * mS.Tflange1
                Else
                    area_deduction = 0
                End If
                element = mcElements(3)
                If (element.Breadth > Tf) Then
                    area_deduction = area_deduction + 2 * (element.Breadth - Tf) * mS.tweb
                End If
        End Select

        fncReducedArea = mS.Area - area_deduction
    End Function
    ''' <summary>
    ''' Lifts the elastic modulus Z towards the plastic modulus S by interpolating a factor of 0 at
    ''' the class 3 limit and 1 at the class 2 limit. It returns the smaller of the web-based and
    ''' flange-based results.
    ''' </summary>
    Private Function fncReducedS_RHS(ByRef axis_xx_or_yy As String) As Double
        Dim R1 As Double
        Dim r2 As Double
        Dim R3 As Double
        Dim WebClass2 As Double
        Dim WebClass3 As Double
        Dim Tf As Double
        Dim element As cElement
        Dim FlangeClass2 As Double
        Dim FlangeClass3 As Double
        Dim B As Double
        Dim A As Double
        Dim Z As Double
        Dim Dz As Double
        Dim tt As Double

        ' Only "XX" or "YY" in any letter case select an element; any other value leaves element
        ' unassigned before its breadth is read.
        Select Case UCase(axis_xx_or_yy)
            Case "XX"
                R1 = fnc_r1_RHS("XX")
                element = mcElements("3")
                Z = mS.Zxx
                Dz = mS.Sxx - mS.Zxx
            Case "YY"
                R1 = fnc_r1_RHS("YY")
                element = mcElements("1")
                Z = mS.Zyy
                Dz = mS.Syy - mS.Zyy
        End Select

        'webs:
        tt = element.Breadth / element.thickness
        r2 = fnc_r2()
        WebClass2 = WebRHSClass2(R1, r2)
        WebClass3 = WebRHSClass3(R1, r2)

        'flanges:
        FlangeClass2 = FlangeInternalClass2(tt)
        FlangeClass3 = FlangeInternalClass3()

        'Interpolate between the class 2 and class 3 limits
        A = (WebClass3 / tt - 1) / (WebClass3 / WebClass2 - 1)
        ' With limits 80 and 120 and a ratio tt of 100, the factor is (1.2 - 1)/(1.5 - 1) = 0.4,
        ' giving Z + 0.4(S - Z). The same ratio tt is tested against both web and flange limits.
        B = (FlangeClass3 / tt - 1) / (FlangeClass3 / FlangeClass2 - 1)
        fncReducedS_RHS = System.Math.Min(Z + Dz * A, Z + Dz * B)
    End Function
    ''' <summary>
    ''' Interpolates the major-axis modulus of an I-section from element 3 for the web and from
    ''' Bflange/Tflange for the flange. The result is the lesser of the two.
    ''' </summary>
    Private Function fncReducedSxxUB() As Double

        'Web class 2/3 boundary:
        Dim Xd1 As Double 'depth limit of class 2
        Dim Xd2 As Double 'depth limit of class 3
        Xd1 = 80 * mEpsilon
        Xd2 = 120 * mEpsilon

        'Flange class 2/3 boundary:
        Dim Xb1 As Double
        Dim Xb2 As Double
        If mRolled Then
            Xb1 = 10 * mEpsilon
            Xb2 = 15 * mEpsilon
        Else
            Xb1 = 9 * mEpsilon
            Xb2 = 13 * mEpsilon
        End If

        'Element slenderness values
        Dim tt As Double
        Dim yy As Double
        Dim element As cElement
        'web:
        element = mcElements("3")
        tt = element.Breadth / element.thickness
        'flange:
        yy = mS.Bflange / mS.Tflange

        'Evaluate reduced Sxx according to flange and web limits
        Dim z As Double
        Dim Dz1 As Double
        Dim Dz2 As Double
        z = mS.Zxx
        Dz1 = (mS.Sxx - mS.Zxx) * ((Xd2 / tt) ^ 2 - 1) / ((Xd2 / Xd1) ^ 2 - 1)
        Dz2 = (mS.Sxx - mS.Zxx) * (Xb2 / yy - 1) / (Xb2 / Xb1 - 1)
        fncReducedSxxUB = System.Math.Min(z + Dz1, z + Dz2)

    End Function
    ''' <summary>
    ''' Only the flange ratio from element 1 governs the minor axis. For a rolled section with
    ''' epsilon = 1 and tt = 12, the factor is (1.25 - 1)/(1.5 - 1) = 0.5.
    ''' </summary>
    Private Function fncReducedSyyUB() As Double

        Dim X1 As Double 'limit of class 2
        Dim X2 As Double 'limit of class 3
        If mRolled Then
            X1 = 10 * mEpsilon
            X2 = 15 * mEpsilon
        Else
            X1 = 9 * mEpsilon
            X2 = 13 * mEpsilon
        End If

        'Element slenderness
        Dim tt As Double
        Dim element As cElement
        element = mcElements("1")
        tt = element.Breadth / element.thickness

        'Evaluate reduced Syy according to flange limits
        Dim z As Double
        Dim Dz As Double
        z = mS.Zyy
        Dz = (mS.Syy - mS.Zyy) * (X2 / tt - 1) / (X2 / X1 - 1)
        fncReducedSyyUB = z + Dz

    End Function

    ''' <summary>
    ''' Writes the section and steel properties to the report. Radii, elastic moduli and strengths
    ''' are formatted to two decimals, and the rest use default string conversion.
    ''' </summary>
    Private Sub PassSectionData()

        AddCalcDetails("Section = " & mS.ID)
        AddCalcDetails("Descriptor = " & mS.Descriptor)
        AddCalcDetails("Shape = " & mS.Shape)
        AddCalcDetails("Depth = " & mS.Depth)
        AddCalcDetails("Bf     = " & mS.Bflange)
        AddCalcDetails("Tf     = " & mS.Tflange)
        AddCalcDetails("tw     = " & mS.tweb)
        AddCalcDetails("Area = " & mS.Area)
        AddCalcDetails("Ixx    = " & mS.Ixx)
        AddCalcDetails("Iyy    = " & mS.Iyy)
        AddCalcDetails("Sxx    = " & mS.Sxx)
        AddCalcDetails("Syy    = " & mS.Syy)
        AddCalcDetails("Jtor   = " & mS.Jtorsion)
        AddCalcDetails("Iwarp = " & mS.Iwarping)
        AddCalcDetails("rx     = " & Format(mS.rxx, "0.00"))
        AddCalcDetails("ry     = " & Format(mS.ryy, "0.00"))
        AddCalcDetails("rt     = " & Format(mS.rt, "0.00"))
        AddCalcDetails("Zxx    = " & Format(mS.Zxx, "0.00"))
        AddCalcDetails("Zyy    = " & Format(mS.Zyy, "0.00"))
        AddCalcDetails("Steel Fy  = " & Format(mFy, "0.00"))
        AddCalcDetails("Steel Fu  = " & Format(mFu, "0.00"))

    End Sub


    ''' <summary>
    ''' Fills mIR1 to mIR10 with 1 to 10 and mMsg1 to mMsg5 with fixed labelled strings.
    ''' </summary>
    Private Sub SetTestData()

        mIR1 = 1
        mIR2 = 2
        mIR3 = 3
        mIR4 = 4
        mIR5 = 5
        mIR6 = 6
        mIR7 = 7
        mIR8 = 8
        mIR9 = 9
        mIR10 = 10
        mMsg1 = "message1"
        mMsg2 = "message2"
        mMsg3 = "message3"
        mMsg4 = "message4"
        mMsg5 = "message5"

    End Sub
    ''' <summary>
    ''' Only circular hollow sections are checked, against D &gt; 240 t epsilon squared; with tweb =
    ''' 5 and epsilon = 1 the limit is 1200. A failure raises InputDataError, sets DataError and
    ''' logs the message.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Object)
        Dim message As String
        DataError = False
        If mS.Shape = "O" Then
            If mS.Depth > 240 * mS.tweb * mEpsilon ^ 2 Then
                message = "D/t > 240 * epsilon^2 (3.6.6)"
                RaiseEvent InputDataError(message)
                DataError = True
            End If
        End If
        If DataError Then AddCalcDetails("INPUT ERROR;  " & message)
    End Sub
    Private Sub AddCalcDetails(ByRef s As String)
        ' Each entry is terminated with a newline, so entries accumulate one per line.
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub
    Private Sub ElasticStresses()
        ' The factors 1000 and 1000000 rescale force and moment before dividing, so Fc = 100 on an
        ' area of 5000 gives fax = 20.
        mfax = mFc * 1000 / mS.Area
        mfbxx = mMxx * 1000000 / mS.Zxx
        mfbyy = mMyy * 1000000 / mS.Zyy
        AddCalcDetails("Section elastic stresses")
        AddCalcDetails("fax = " & Format(mfax, "0.00"))
        AddCalcDetails("fbx = " & Format(mfbxx, "0.00"))
        AddCalcDetails("fby = " & Format(mfbyy, "0.00") & vbNewLine)
    End Sub

    'Module cMath
    Function mMaximum(ByRef A As Object, ByRef B As Object, Optional ByRef c As Object = Nothing, Optional ByRef D As Object = Nothing) As Object
        ' Ties keep A, and the optional c and D are compared only when IsNumeric accepts them. The
        ' Double holder converts the result to Double.
        Dim rtn As Double
        If (A >= B) Then
            rtn = A
        Else
            rtn = B
        End If
        If (IsNumeric(c)) Then
            If (c > rtn) Then rtn = c
        End If
        If (IsNumeric(D)) Then
            If (D > rtn) Then rtn = D
        End If
        mMaximum = rtn
    End Function
    Function mMinimum(ByRef A As Object, ByRef B As Object, Optional ByRef c As Object = Nothing, Optional ByRef D As Object = Nothing) As Object
        ' Unlike mMaximum, the Object holder returns the winning argument without converting it to
        ' Double.
        Dim rtn As Object
        If (A <= B) Then
            rtn = A
        Else
            rtn = B
        End If
        If (IsNumeric(c)) Then
            If (c < rtn) Then rtn = c
        End If
        If (IsNumeric(D)) Then
            If (D < rtn) Then rtn = D
        End If
        mMinimum = rtn
    End Function
    'Web classification: BS5950-1 Tables 11 and 12

    'I-section Table 11

    Private Function WebIClass1(ByRef R1 As Object, ByRef r2 As Object) As Object
        'All class 1 and 2
        WebIClass1 = mMaximum(80 * mEpsilon / (1 + R1), 40 * mEpsilon)
    End Function
    ''' <summary>
    ''' Negative R1 uses 100 epsilon/(1 + R1), otherwise 1.5 R1 in the denominator. For R1 = 0.2 and
    ''' epsilon = 1 this gives about 76.9, never below 40 epsilon.
    ''' </summary>
    Private Function WebIClass2(ByRef R1 As Object, ByRef r2 As Object) As Object
        'depends on attachments
        'Assumed here to be to both flanges
        If R1 < 0 Then
            WebIClass2 = mMaximum(100 * mEpsilon / (1 + R1), 40 * mEpsilon)
        Else
            WebIClass2 = mMaximum(100 * mEpsilon / (1 + 1.5 * R1), 40 * mEpsilon)
        End If
    End Function
    ''' <summary>
    ''' Only r2 matters here; r2 = 0 gives the full 120 epsilon.
    ''' </summary>
    Private Function WebIClass3(ByRef R1 As Object, ByRef r2 As Object) As Object
        'All class 3
        WebIClass3 = mMaximum(120 * mEpsilon / (1 + 2 * r2), 40 * mEpsilon)
    End Function

    'RHS web limits: BS 5950-1 Table 12:

    'Hot rolled:
    Private Function WebRHSClass1(ByRef R1 As Object, ByRef r2 As Object) As Object
        ' Picks rolled, cold-formed or other coefficients, with a floor of 40 epsilon, or 35
        ' epsilon when cold formed.
        If mRolled Then
            'Class 1
            WebRHSClass1 = mMaximum(64 * mEpsilon / (1 + 0.6 * R1), 40 * mEpsilon)
        ElseIf mColdFormed Then
            WebRHSClass1 = mMaximum(56 * mEpsilon / (1 + 0.6 * R1), 35 * mEpsilon)
        Else
            'Not hot rolled or not cold formed: use the 40 epsilon lower limit
            WebRHSClass1 = mMaximum(80 * mEpsilon / (1 + R1), 40 * mEpsilon)
        End If
    End Function
    Private Function WebRHSClass2(ByRef R1 As Object, ByRef r2 As Object) As Object
        If mRolled Then
            WebRHSClass2 = mMaximum(80 * mEpsilon / (1 + R1), 40 * mEpsilon)

        ElseIf mColdFormed Then
            WebRHSClass2 = mMaximum(70 * mEpsilon / (1 + R1), 35 * mEpsilon)
        Else
            'web attachments to flanges:
            'Axial compression: 2 attachments
            If (R1 < 0) Then
                ' A negative R1 shrinks the denominator below one, so R1 = -0.5 gives 200 epsilon.
                WebRHSClass2 = 100 * mEpsilon / (1 + R1)
            Else
                WebRHSClass2 = mMaximum(100 * mEpsilon / (1 + 1.5 * R1), 40 * mEpsilon)
            End If

        End If

    End Function
    Private Function WebRHSClass3(ByRef R1 As Object, ByRef r2 As Object) As Object

        If mRolled Then
            'define limits of class 3:
            WebRHSClass3 = mMaximum(120 * mEpsilon / (1 + 2 * r2), 40 * mEpsilon)
        ElseIf mColdFormed Then
            WebRHSClass3 = mMaximum(105 * mEpsilon / (1 + 2 * r2), 35 * mEpsilon)
        Else
            WebRHSClass3 = mMaximum(120 * mEpsilon / (1 + 2 * r2), 40 * mEpsilon)
        End If

    End Function

    'Flange classification limits
    Private Function FlangeOutClass1() As Object
        ' Rolled outstands allow 9 epsilon, and any other section 8 epsilon.
        If mRolled Then
            FlangeOutClass1 = 9 * mEpsilon
        Else
            FlangeOutClass1 = 8 * mEpsilon
        End If
    End Function

End Class
