' Provides numeric helpers: reciprocal trigonometric, inverse trigonometric, hyperbolic and
' base-10 log functions, full-circle angle from X and Y components, minimum and maximum scans over
' one column of a two-dimensional array, line intersection and linear interpolation. The functions
' share no state apart from the Single constant mPi. Errors are reported with a message box rather
' than thrown to the caller. After a message, most functions return 0 because their result was
' never assigned; ArcSin and ArcCos return -99 for arguments outside -1 to 1.
Option Strict Off
Option Explicit On
Module MathFunctions
    Private Const mPi As Single = 3.141593

    Function Sec(ByVal X As Single) As Double

        ' The message block sits above the calculation, so this jump is needed to skip it; without
        ' it every call would show the error and return 0.
        GoTo measure
SubError1:
        Dim strText As String
        strText = "In Sec(x)" & vbCr
        strText = strText & "x = " & CStr(X) & vbCr
        strText = strText & "Cos(x) = zero"
        MsgBox(strText, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MathFunctions error")
        Exit Function

        'Shows results
measure:
        ' An exactly zero cosine is sent to the same message label as a runtime error, and the
        ' function then returns 0.
        If Math.Cos(X) = 0 Then

            GoTo SubError1

        Else

            On Error GoTo SubError1

            Sec = 1 / Math.Cos(X)

        End If
        Exit Function

    End Function

    Function Cosec(ByVal X As Single) As Double

        GoTo measure
SubError1:

        Dim strText As String
        strText = "In Cosec(x)" & vbCr
        strText = strText & "x = " & CStr(X) & vbCr
        strText = strText & "Sin(x) = zero"
        MsgBox(strText, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MathFunctions error")
        Exit Function

        'Shows results
measure:
        ' A zero sine takes the message path, so the caller gets 0.
        If Math.Sin(X) = 0 Then

            GoTo SubError1

        Else

            On Error GoTo SubError1

            Cosec = 1 / Math.Sin(X)

        End If
        Exit Function

    End Function

    Function Cotan(ByVal X As Single) As Double

        GoTo measure
SubError1:
        Dim strText As String
        strText = "In Cotan(x)" & vbCr
        strText = strText & "x = " & CStr(X) & vbCr
        strText = strText & "Tan(x) = zero"

        MsgBox(strText, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MathFunctions error")
        Exit Function

        'Shows results
measure:
        ' A zero tangent takes the message path, so the caller gets 0.
        If Math.Tan(X) = 0 Then

            GoTo SubError1

        Else

            On Error GoTo SubError1

            Cotan = 1 / Math.Tan(X)

        End If
        Exit Function

    End Function

    Function ArcSin(ByVal X As Single) As Double

        ' Inputs just under 1, and a little over 1, count as exactly 1 so rounding does not
        ' produce the -99 error. There is no matching tolerance at -1.
        If 0.999999 < X And X < 1.00001 Then
            ArcSin = mPi / 2
            'Used to solve tiny rounding errors
        Else
            If X < -1 Or X > 1 Then
                MsgBox("arcSin(x), x<-1 or  x>1", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                ' -99 is the sentinel for an argument outside -1 to 1.
                ArcSin = -99
            Else
                ' Uses asin(x) = atan(x / sqrt(1 - x²)). For example, 0.5 / sqrt(0.75) = 0.577,
                ' and atan gives 0.5236 (pi/6). At x = -1 the division gives negative infinity,
                ' and atan returns -pi/2.
                ArcSin = Math.Atan(X / Math.Sqrt(-X * X + 1))
            End If
        End If

    End Function

    Function ArcCos(ByVal X As Single) As Double

        ' Preset to the -99 sentinel so the out-of-range branch returns it without assigning
        ' again.
        ArcCos = -99

        If 0.999999 < X And X < 1.00001 Then
            ArcCos = 0
            'Used to solve tiny rounding errors
        Else
            If X < -1 Or X > 1 Then
                MsgBox("arcCos(x), x<-1 or  x>1", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            Else
                ' Uses acos(x) = pi/2 - asin(x). For example, x = 0 gives pi/2, and x = -1 gives
                ' atan(+infinity) + pi/2 = pi. mPi is a Single, so results carry single-precision
                ' pi.
                ArcCos = Math.Atan(-X / Math.Sqrt(-X * X + 1)) + mPi / 2
            End If
        End If

    End Function


    Function CosH(ByVal X As Single) As Double

        GoTo measure
SubError1:

        Dim strText As String
        strText = "In CosH(x)" & vbCr
        strText = strText & "x = " & CStr(X) & vbCr
        MsgBox(strText, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MathFunctions error")
        Exit Function

        'Shows results
measure:

        On Error GoTo SubError1

        ' Defines CosH from exponentials. The Single argument is widened to Double before Exp.
        CosH = (Math.Exp(X) + Math.Exp(-X)) / 2


    End Function


    Function SinH(ByVal X As Single) As Double

        GoTo measure
SubError1:

        Dim strText As String
        strText = "In SinH(x)" & vbCr
        strText = strText & "x = " & CStr(X) & vbCr

        MsgBox(strText, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MathFunctions error")
        Exit Function

        'Shows results
measure:
        On Error GoTo SubError1

        ' Defines SinH from exponentials, the same way as CosH.
        SinH = (Math.Exp(X) - Math.Exp(-X)) / 2


    End Function

    Function TanH(ByVal X As Single) As Double

        GoTo measure
SubError1:
        Dim strText As String
        strText = "In TanH(x)" & vbCr
        strText = strText & "x = " & CStr(X) & vbCr
        strText = strText & "Exp(X) + Exp(-X) = zero"
        MsgBox(strText, MsgBoxStyle.Critical, "MathFunctions error")
        Exit Function

        'Shows results
measure:
        If Math.Exp(X) + Math.Exp(-X) = 0 Then

            GoTo SubError1

        Else

            On Error GoTo SubError1

            ' The value comes from Math.Tanh directly, not from the exponential sum tested above.
            TanH = Math.Tanh(X)

        End If
        Exit Function

    End Function

    Function Log10(ByVal X As Single) As Double
        On Error GoTo SubError1

        ' Change of base: for 1000, 6.9078 / 2.3026 = 3.
        Log10 = Math.Log(X) / Math.Log(10)

        Exit Function
SubError1:

        Dim strText As String
        strText = "In Log10(x)" & vbCr
        strText = strText & "x = " & CStr(X) & vbCr

        MsgBox(strText, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MathFunctions error")
        Exit Function


    End Function

    Public Function ArcTanPi2Pi(ByVal Xval As Single, ByVal Yval As Single) As Single

        Dim radians As Single

        ' 4·atan(1) is pi, despite the variable name.
        radians = 4 * Math.Atan(1)

        If Xval = 0 Then 'This means Y is + or - PI / 2

            If Yval = 0 Then 'X and Y are zero. Can't compute the ArcSin (divide by 0).
                ArcTanPi2Pi = 0
            ElseIf Yval > 0 Then
                ArcTanPi2Pi = 1 / 2 * radians
            Else 'Yval < 0
                ArcTanPi2Pi = 3 / 2 * radians
            End If
        Else
            ' For nonzero X the quadrant is resolved from both signs, giving 0 to 2*pi as in the
            ' X = 0 branch.
            ArcTanPi2Pi = Math.Atan2(Yval, Xval)
            ' Atan2 returns -pi to pi, and negatives are moved up by 2pi. For example, X = 1, Y =
            ' -1 gives -0.785 + 6.283 = 5.498 (7pi/4).
            If ArcTanPi2Pi < 0 Then ArcTanPi2Pi = ArcTanPi2Pi + 2 * radians
        End If

    End Function

    Public Function ArcTanCircle(ByVal X As Double, ByVal Y As Double) As Double
        '---------------------------------------------------------------------------
        ' FUNCTION: ArcTanCircle(X, Y)
        '---------------------------------------------------------------------------
        'Calculating Arctan by us won't work. the sign Xval is lost .
        Dim Result As Double
        Dim Precision As Single
        Dim Circle As Single
        ' Circle holds pi, computed in single precision.
        Circle = 4 * Math.Atan(1)

        '==> If sign of X is important (e.g. calculate bearing of a vector)
        If Math.Abs(X) < (10 ^ -7) Then

            ' Components under 1e-7 count as zero, unlike ArcTanPi2Pi, which tests for exact zero.
            If Math.Abs(Y) < (10 ^ -7) Then  'X and Y are zero: can't calculate Arctan
                Result = 0
            ElseIf Y > 0 Then
                Result = 1 / 2 * Circle  '=> 90 degrees
            Else ' Y < 0
                Result = 3 / 2 * Circle '=> 270 degrees
            End If

        Else  'X<>0
            ' Atan(Y/X) only covers -pi/2 to pi/2, so the quadrant is fixed up below from the
            ' signs.
            Result = Math.Atan(Y / X)  'X (to prevent 'divide by zero')
            If X < 0 Then
                ' Left half-plane: X = -1, Y = 1 gives -pi/4 + pi = 3pi/4, and X = -1, Y = -1
                ' gives pi/4 + pi = 5pi/4.
                Result = Circle + Result
            Else 'X > 0
                If Y < 0 Then
                    ' Fourth quadrant: X = 1, Y = -1 gives -pi/4 + 2pi = 7pi/4. The result stays
                    ' in 0 to 2pi.
                    Result = 2 * Circle + Result  '360 +
                Else
                End If
            End If

        End If

        ArcTanCircle = Result

    End Function

    Function gMaximumArrayValue(ByVal Array_ As Double(,), ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single) As Double
        Dim Count As Long
        ' Seeding from row StartAt means that when EndAt < StartAt the loop is skipped and this
        ' element is returned. The Single indices are implicitly converted to integers under
        ' Option Strict Off.
        gMaximumArrayValue = Array_(StartAt, ColumnVector)
        ' StartAt and EndAt are inclusive row bounds within the single column ColumnVector. For
        ' example, values 3, 7, 5 give 7.
        For Count = StartAt To EndAt
            If Array_(Count, ColumnVector) > gMaximumArrayValue Then gMaximumArrayValue = Array_(Count, ColumnVector)
        Next Count

    End Function

    Function gMinimumArrayValue(ByVal Array_ As Double(,), ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single) As Double
        Dim Count As Long
        ' Mirrors the maximum scan, with the same seeding and inclusive bounds.
        gMinimumArrayValue = Array_(StartAt, ColumnVector)
        For Count = StartAt To EndAt
            If Array_(Count, ColumnVector) < gMinimumArrayValue Then gMinimumArrayValue = Array_(Count, ColumnVector)
        Next Count

    End Function

    Sub Intercept(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByRef ip_x As Double, ByRef ip_y As Double)

        '   (x1,y1) and (x2,y2) form line 1
        '   (x3,y3) and (x4,y4) form line 2
        ' ip_x and ip_y are the coordinates of the point of intersection
        ' Entry conditions:  No two points are the same and values are correct
        Dim uA As Double, denominator As Double, numerator As Double
        Dim PointLining As String

        numerator = (x3 - x1) * (y3 - y4) - (y3 - y1) * (x3 - x4)
        denominator = (x2 - x1) * (y3 - y4) - (y2 - y1) * (x3 - x4)

        ' Parallel lines give a zero denominator. Double division then yields infinity or NaN
        ' rather than an error, and that flows into ip_x and ip_y.
        uA = numerator / denominator
        ip_x = x1 + uA * (x2 - x1)
        ' Continuing the example, (0,0) + 0.5·(2,2) gives the point (1,1).
        ip_y = y1 + uA * (y2 - y1)
    End Sub
    Function LinearInterp(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3_ToReturn_y3 As Double) As Double
        Dim yy_ As Double
        ' Equal x values would divide by zero, so the function warns and returns 0.
        If x1 = x2 Then

            MsgBox("LinearInterpolation, distances x1 and x2 are equal")
            Exit Function
        End If
        ' Also extrapolates outside x1..x2. For example, (0,10) and (4,30) at x = 1 give 10 + 5·1
        ' = 15.
        yy_ = y1 + ((y2 - y1) / (x2 - x1)) * (x3_ToReturn_y3 - x1)
        LinearInterp = yy_
    End Function


    Sub gMaximumArrayValuePair(ByVal Array_ As Double(,), ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single, ByRef ValMax As Single, ByRef iMaxVal As Single)
        'ValMax & iValMax have to given their initial values here.

        Dim dMax As Double = Array_(StartAt, ColumnVector)
        ValMax = dMax
        iMaxVal = StartAt

        'Loop subsequently. Put highest value in ValMax & put its column number in iMaxVal
        Dim Count As Long
        For Count = StartAt To EndAt
            ' Strict comparison keeps the first row on ties. iMaxVal receives the row index Count,
            ' not a column.
            If Array_(Count, ColumnVector) > dMax Then
                dMax = Array_(Count, ColumnVector)
                ValMax = dMax
                iMaxVal = Count
            End If
        Next Count

    End Sub
    Sub gMinimumArrayValuePair(ByVal Array_ As Double(,), ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single, ByRef ValMin As Single, ByRef iMinVal As Single)
        ValMin = Array_(StartAt, ColumnVector)
        iMinVal = StartAt
        Dim Count As Long
        For Count = StartAt To EndAt
            ' Unlike the maximum pair, comparisons here use ValMin after it has been narrowed to
            ' Single.
            If Array_(Count, ColumnVector) < ValMin Then
                ValMin = Array_(Count, ColumnVector)
                iMinVal = Count
            End If

        Next Count

    End Sub
End Module
