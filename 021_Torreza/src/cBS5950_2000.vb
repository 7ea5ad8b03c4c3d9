' Works out section capacities for steel members: reduced effective areas and section moduli for
' slender plates, plate width limits by class, elastic stresses, and a text log of the
' calculation. All methods read shared state: mS for section properties, mcElements for plate
' elements, plus mEpsilon, mFy and the mRolled/mColdFormed flags, so these must be set before any
' method runs. Each step appends lines to mCalcDetails through AddCalcDetails. The reduction
' methods call the class-limit functions to get limiting width-to-thickness ratios. They then
' either subtract excess plate area or interpolate between the elastic and plastic moduli.
Option Strict Off
Option Explicit On

Imports UserData_NET


Partial Friend Class cBS5950_2000

#Region "Variables"

    Private mS As cSectionProperties 'section data

    ''' <summary>
    ''' Items are read both by index, as in mcElements(3), and by string key, as in mcElements("3").
    ''' The element stored third must therefore also carry the key "3". Item 1 is used as the flange
    ''' element and item 3 as the web.
    ''' </summary>
    Private mcElements As Collection

    ''' <summary>
    ''' WebRHSClass1 and WebRHSClass2 test mRolled before mColdFormed, so when both flags are True
    ''' the rolled limits are used.
    ''' </summary>
    Private mColdFormed As Boolean
    Private mRolled As Boolean

    ''' <summary>
    ''' mEpsilon scales every limit in this class linearly.
    ''' </summary>
    Private mFy, mFu, mEpsilon As Object

    Private mFc As Object

    Private mMxx As Object
    Private mMyy As Object

    ''' <summary>
    ''' Set by ElasticStresses and read back only for its own log output.
    ''' </summary>
    Private mfax As Object
    Private mfbxx As Object
    Private mfbyy As Object

    Private mIR9 As Object
    Private mIR7 As Object
    Private mIR5 As Object
    Private mIR3 As Object
    Private mIR1 As Object
    Private mIR2 As Object
    Private mIR4 As Object
    Private mIR6 As Object
    Private mIR8 As Object
    Private mIR10 As Object

    ''' <summary>
    ''' Only ever grows, through AddCalcDetails; nothing here clears it.
    ''' </summary>
    Private mCalcDetails As String

    Private mMsg4 As String
    Private mMsg2 As String
    Private mMsg1 As String
    Private mMsg3 As String
    Private mMsg5 As String

#End Region

#Region "5.4.2.1 reduced area and section moduli"

    ''' <summary>
    ''' Returns the section area minus the area of plate beyond each limiting width. Shapes other
    ''' than "O", "I", "[" and "[]" get the full mS.Area.
    ''' </summary>
    Private Function fncReducedArea()

        Dim maxbf As Object
        Dim ba As cElement
        Dim area_red As Object
        area_red = 0

        Select Case mS.Shape

            Case "O"

                ' Scales the whole area instead of subtracting strips. For example, D/t = 100 and
                ' fy = 275 give sqrt(0.8) ≈ 0.894 × Area. Exit Function skips the subtraction at
                ' the end.
                fncReducedArea = mS.Area * ((80 / (mS.Depth / mS.tweb) * 275 / mFy) ^ 0.5)
                Exit Function

            Case "I", "["

                ba = mcElements(1)

                maxbf = FlangeOutClass3() * ba.thickness

                If mS.Shape = "[" Then

                    If ba.Breadth > maxbf Then

                        area_red = 2 * (ba.Breadth - maxbf) * mS.Tflange1

                    Else

                        area_red = 0

                    End If

                Else

                    If ba.Breadth > maxbf Then

                        area_red = 4 * (ba.Breadth - maxbf) * mS.Tflange1

                    Else

                        area_red = 0

                    End If

                End If

                ba = mcElements(3)
                ' The web limit is 40 tw ε; any web depth beyond it is removed once, at web
                ' thickness.
                maxbf = 40 * mS.tweb * mEpsilon

                If ba.Breadth > maxbf Then

                    area_red = area_red + (ba.Breadth - maxbf) * mS.tweb

                End If

            Case "[]"

                ba = mcElements(1)


                maxbf = WebRHSClass3(1, 1) * ba.thickness

                If ba.Breadth > maxbf Then

                    area_red = 2 * (ba.Breadth - maxbf) * mS.Tflange1

                Else

                    area_red = 0

                End If

                ba = mcElements(3)

                ' Reuses the limit computed from element 1's thickness for element 3. Two walls
                ' are removed at tw each.
                If ba.Breadth > maxbf Then

                    area_red = area_red + 2 * (ba.Breadth - maxbf) * mS.tweb

                End If

        End Select

        fncReducedArea = mS.Area - area_red

    End Function

    ''' <summary>
    ''' Interpolates from Z toward Z + (S − Z) by gamma = (limit3/ratio − 1)/(limit3/limit2 − 1).
    ''' This gives 1 at the class 2 limit and 0 at the class 3 limit. For example, limits 42 and 35
    ''' with a ratio of 38 give 0.105/0.2 ≈ 0.53. An axis other than XX or YY leaves ts unset, and
    ''' the call fails at ts.Breadth.
    ''' </summary>
    Private Function fncReducedS_RHS(ByRef axis_xx_or_yy As String) As Object

        Dim ts As cElement
        Dim R1, S, Z, r2 As Object
        Dim gmma1, gmma2 As Object

        Select Case UCase(axis_xx_or_yy)

            Case "XX"

                R1 = fnc_r1_RHS("XX")
                ts = mcElements("3")
                Z = mS.Zxx
                S = mS.Sxx - mS.Zxx

            Case "YY"

                R1 = fnc_r1_RHS("YY")
                ts = mcElements("1")
                Z = mS.Zyy
                S = mS.Syy - mS.Zyy

        End Select

        Dim bt As Object = ts.Breadth / ts.thickness
        r2 = fnc_r2()
        Dim t1 As Object = WebRHSClass2(R1, r2)
        Dim t2 As Object = WebRHSClass3(R1, r2)
        Dim b1 As Object = FlangeInternalClass2(bt)
        Dim b2 As Object = FlangeInternalClass3()

        gmma1 = (t2 / bt - 1) / (t2 / t1 - 1)

        gmma2 = (b2 / bt - 1) / (b2 / b1 - 1)

        ' The smaller of the web-based and flange-based moduli governs.
        fncReducedS_RHS = mMinimum(Z + S * gmma1, Z + S * gmma2)

    End Function

    ''' <summary>
    ''' Here the web term interpolates on the squared ratio (A/gamma3)², while the flange term stays
    ''' linear. Limits C and D are tighter for non-rolled sections.
    ''' </summary>
    Private Function fncReducedSxxUB()

        Dim A, b As Object


        A = 120 * mEpsilon
        b = 80 * mEpsilon
        Dim C, D As Object

        If mRolled Then

            C = 10 * mEpsilon

            D = 15 * mEpsilon

        Else

            C = 9 * mEpsilon

            D = 13 * mEpsilon

        End If

        Dim gamma3, t1 As Object
        Dim ba As cElement

        ba = mcElements("3")
        gamma3 = ba.Breadth / ba.thickness
        t1 = mS.Bflange / mS.Tflange

        With mS
            fncReducedSxxUB = mMinimum(.Zxx + (.Sxx - .Zxx) * ((A / gamma3) ^ 2 - 1) / ((A / b) ^ 2 - 1), .Zxx + (.Sxx - .Zxx) * (D / t1 - 1) / (D / C - 1))
        End With

    End Function

    ''' <summary>
    ''' Only the flange ratio matters about YY, so there is a single linear interpolation rather
    ''' than a minimum of two.
    ''' </summary>
    Private Function fncReducedSyyUB()

        Dim A, b As Object

        If mRolled Then

            A = 10 * mEpsilon

            b = 15 * mEpsilon

        Else

            A = 9 * mEpsilon

            b = 13 * mEpsilon

        End If

        Dim gamma3 As Object
        Dim ba As cElement
        ba = mcElements("1")
        gamma3 = ba.Breadth / ba.thickness

        fncReducedSyyUB = mS.Zyy + (mS.Syy - mS.Zyy) * (b / gamma3 - 1) / (b / A - 1)

    End Function

#End Region

#Region ""

    ''' <summary>
    ''' Radii, Z values and steel strengths are formatted to two decimals; the other values use
    ''' default string conversion.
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
    ''' Only circular hollow sections are checked. DataError is reset to False first and returns
    ''' True on failure. The event is raised before the log line is added. For example, tw = 5 and ε
    ''' = 1 allow a depth of up to 1200.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError)

        DataError = False

        Dim ErrorText As String

        With mS

            If .Shape = "O" Then

                If .Depth > 240 * mS.tweb * mEpsilon ^ 2 Then

                    'Error, BS5950-1 3.6.6 not satisfied
                    ErrorText = "D/t > 240 * epsilon^2 (3.6.6)"

                    RaiseEvent InputDataError(ErrorText)
                    DataError = True

                End If

            End If

        End With

        If DataError Then
            AddCalcDetails("INPUT ERROR; " & " " & ErrorText)
        End If

    End Sub

    Private Sub AddCalcDetails(ByRef s As String)

        mCalcDetails = mCalcDetails & s & vbNewLine

    End Sub

    Private Sub ElasticStresses()

        ' The factors 1000 and 1,000,000 suit kN forces and kN·m moments over mm-based area and
        ' moduli. A zero Zyy or Area makes the division undefined.
        mfax = mFc * 1000 / (mS.Area)
        mfbxx = mMxx * 1000000 / (mS.Zxx)
        mfbyy = mMyy * 1000000 / (mS.Zyy)

        AddCalcDetails("Section elastic stresses")
        AddCalcDetails("fax = " & Format(mfax, "0.00"))
        AddCalcDetails("fbx = " & Format(mfbxx, "0.00"))
        AddCalcDetails("fby = " & Format(mfbyy, "0.00") & vbNewLine)

    End Sub

    ''' <summary>
    ''' Holds the result in a Double, so the return value is always numeric. Omitted c or D stay
    ''' Nothing, which IsNumeric rejects, so they are ignored. On a tie A is kept.
    ''' </summary>
    Public Function mMaximum(ByRef A As Object, ByRef B As Object, Optional ByRef c As Object = Nothing, Optional ByRef D As Object = Nothing) As Object

        Dim max As Double

        If A >= B Then

            max = A

        Else

            max = B

        End If

        If IsNumeric(c) Then

            If c > max Then

                max = c

            End If

        End If


        If IsNumeric(D) Then

            If D > max Then

                max = D

            End If

        End If

        mMaximum = max

    End Function

    ''' <summary>
    ''' Unlike mMaximum, this keeps the winning argument as an Object, so the return value keeps its
    ''' original type.
    ''' </summary>
    Public Function mMinimum(ByRef A As Object, ByRef B As Object, Optional ByRef c As Object = Nothing, Optional ByRef D As Object = Nothing) As Object

        Dim min As Object

        If A <= B Then

            min = A

        Else

            min = B

        End If

        If IsNumeric(c) Then

            If c < min Then

                min = c

            End If

        End If


        If IsNumeric(D) Then

            If D < min Then

                min = D

            End If

        End If

        Return min

    End Function

    ''' <summary>
    ''' Falls from 80ε at R1 = 0 down to the 40ε floor, which it reaches at R1 = 1.
    ''' </summary>
    Private Function WebIClass1(ByRef R1 As Object, ByRef r2 As Object) As Object

        WebIClass1 = mMaximum(80 * mEpsilon / (1 + R1), 40 * mEpsilon)

    End Function

    Private Function WebIClass2(ByRef R1 As Object, ByRef r2 As Object) As Object

        ' Negative R1 raises the limit through 1 + R1; positive R1 lowers it faster through 1 +
        ' 1.5 R1.
        If R1 < 0 Then

            WebIClass2 = mMaximum(100 * mEpsilon / (1 + R1), 40 * mEpsilon)

        Else

            WebIClass2 = mMaximum(100 * mEpsilon / (1 + 1.5 * R1), 40 * mEpsilon)

        End If

    End Function

    ''' <summary>
    ''' Depends only on r2, with the same 40ε floor.
    ''' </summary>
    Private Function WebIClass3(ByRef R1 As Object, ByRef r2 As Object) As Object

        WebIClass3 = mMaximum(120 * mEpsilon / (1 + 2 * r2), 40 * mEpsilon)

    End Function

    ''' <summary>
    ''' Rolled and cold-formed sections get their own coefficients. Cold-formed sections use a lower
    ''' 35ε floor.
    ''' </summary>
    Private Function WebRHSClass1(ByRef R1 As Object, ByRef r2 As Object) As Object

        If mRolled Then

            WebRHSClass1 = mMaximum(64 * mEpsilon / (1 + 0.6 * R1), 40 * mEpsilon)

        ElseIf mColdFormed Then

            WebRHSClass1 = mMaximum(56 * mEpsilon / (1 + 0.6 * R1), 35 * mEpsilon)

        Else

            WebRHSClass1 = mMaximum(80 * mEpsilon / (1 + R1), 40 * mEpsilon)

        End If

    End Function

    Private Function WebRHSClass2(ByRef R1 As Object, ByRef r2 As Object) As Object

        If mRolled Then

            WebRHSClass2 = mMaximum(80 * mEpsilon / (1 + R1), 40 * mEpsilon)

        ElseIf mColdFormed Then

            WebRHSClass2 = mMaximum(70 * mEpsilon / (1 + R1), 35 * mEpsilon)

        Else

            If R1 < 0 Then

                ' For negative R1 in this branch no 40ε floor is applied.
                WebRHSClass2 = 100 * mEpsilon / (1 + R1)

            Else

                WebRHSClass2 = mMaximum(100 * mEpsilon / (1 + 1.5 * R1), 40 * mEpsilon)

            End If

        End If

    End Function

#End Region

End Class
