' Provides numeric helpers for the design checks. They cover reciprocal and inverse trigonometric
' functions, hyperbolic functions and a base-10 logarithm. They also give full-circle angles from
' coordinates, minimum and maximum scans down one column of a two-dimensional array, the crossing
' of two lines, and straight-line interpolation. No routine calls another, and the only shared
' state is the constant mPi, used by ArcSin and ArcCos for their pi/2 terms. Problems are shown in
' a message box rather than thrown, and the routine then returns 0 or, in ArcSin and ArcCos, -99,
' so callers must test results themselves.
Namespace AISC_360_16_10

''' <summary>
''' Being a module, its members are shared and can be called unqualified by code in the same
''' namespace.
''' </summary>
Module MathFunctions

    '    *********************************************************************************************
    '                                                Modules
    '    *********************************************************************************************
    ' Sec(x)
    ' Cosec(x)
    ' Cotan(x)
    ' ArcSin(x)
    ' ArcCos(x)
    ' CosH(x)
    ' SinH(x)
    ' TanH(x)
    ' Log10(x)
    ' ArcTanPi2Pi(Xval, Yval)
    ' ArcTanCircle(X, Y)
    ' gMaximumArrayValue ( Array_( ), ColumnVector, StartAt, EndAt)
    ' gMinimumArrayValue ( Array_( ), ColumnVector, StartAt, EndAt)
    ' Intercept (X1, Y1, X2, Y2, X3, Y3, X4, Y4, ByRef IP_X , ByRef IP_Y)
    ' LinearInterp (X1, Y1, X2, Y2, X3_ToReturn_Y3)
    ' gMaximumArrayValuePair ( Array_( ), ColumnVector, StartAt, EndAt, ByRef ValMax, ByRef iMaxVal)
    ' gMinimumArrayValuePair ( Array_( ), ColumnVector, StartAt, EndAt, ByRef ValMin, ByRef iMinVal)

    Const mPi As Single = 3.141593F

    ''' <summary>
    ''' The argument is Single, so the angle carries single-precision accuracy before Math.Cos
    ''' widens it to Double.
    ''' </summary>
    Public Function Sec(ByVal X As Single) As Double
'   *********************************************************************************************
'   *  Sec(x)                                                                                   *
'   *  This routine evaluates the trigonometric function Sec(x) = 1/Cos(x)                      *
'   *                                                                                           *
'   *   Arguments:  INPUT                                                                       *
'   *               X     in radians                                                            *
'   *********************************************************************************************
        Dim ErrMsg As String

        ' The guard is an exact comparison, so only an argument whose cosine evaluates to exactly
        ' zero takes this branch.
        If Math.Cos(X) = 0 Then
            ErrMsg = "In Sec(x)" & vbCrLf
            ErrMsg &= "x = " & X & vbCrLf
            ErrMsg &= "Cos(x) = zero"
            MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
            ' Nothing converted to Double is 0, so callers receive 0 after the message, the same
            ' value the handler below returns.
            Return Nothing
        End If
        ' The handler is armed only after the zero guard; it covers the division and shows the
        ' offending x before returning 0.
        On Error GoTo ErrHand
        Sec = 1 / Math.Cos(X)
        Exit Function
ErrHand:
        ErrMsg = "In Sec(x)" & vbCrLf
        ErrMsg &= "x = " & X & vbCrLf
        MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
        Sec = Nothing
    End Function

    ''' <summary>
    ''' Follows the pattern of Sec, using sine: an exact-zero guard with a message, then a handler
    ''' around the division, both returning 0. X = 0 takes the guard, since Sin(0) is exactly 0.
    ''' </summary>
    Public Function Cosec(ByVal X As Single) As Double
'   *********************************************************************************************
'   *  Cosec(x)                                                                                 *
'   *  This routine evaluates the trigonometric function Cosec(x) = 1/Sin(x)                    *
'   *                                                                                           *
'   *   Arguments:  INPUT                                                                       *
'   *               X     in radians                                                            *
'   *********************************************************************************************
        Dim ErrMsg As String
        If Math.Sin(X) = 0 Then
            ErrMsg = "In Cosec(x)" & vbCrLf
            ErrMsg &= "x = " & X & vbCrLf
            ErrMsg &= "Sin(x) = zero"
            MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
            Cosec = Nothing
            Exit Function
        End If
        On Error GoTo errHand
        Cosec = 1 / Math.Sin(X)
        Exit Function
errHand:
        ErrMsg = "In Cosec(x)" & vbCrLf
        ErrMsg &= "x = " & X & vbCrLf
        MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
        Cosec = Nothing

    End Function

    ''' <summary>
    ''' Follows the pattern of Sec, using tangent. X = 0 takes the guard because Tan(0) is exactly
    ''' 0, and 0 is returned.
    ''' </summary>
    Public Function Cotan(ByVal X As Single) As Double
'   *********************************************************************************************
'   *  Cotan(x)                                                                                 *
'   *  This routine evaluates the trigonometric function Cotan(x) = 1/Tan(x)                    *
'   *                                                                                           *
'   *   Arguments:  INPUT                                                                       *
'   *               X     in radians                                                            *
'   *********************************************************************************************
        Dim ErrMsg As String
        If Math.Tan(X) = 0 Then
            ErrMsg = "In Cotan(x)" & vbCrLf
            ErrMsg &= "x = " & X & vbCrLf
            ErrMsg &= "Tan(x) = zero"
            MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
            Cotan = Nothing
            Exit Function
        End If
        On Error GoTo errHand
        Cotan = 1 / Math.Tan(X)
        Exit Function
errHand:
        ErrMsg = "In Cotan(x)" & vbCrLf
        ErrMsg &= "x = " & X & vbCrLf
        MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
        Cotan = Nothing
    End Function

    ''' <summary>
    ''' Uses asin(x) = atan(x / sqrt(1 - x^2)). For x = 0.5, sqrt(0.75) = 0.866 and 0.5 / 0.866 =
    ''' 0.577, whose arctangent 0.5236 is pi/6.
    ''' </summary>
    Public Function ArcSin(ByVal X As Single) As Double

'   *********************************************************************************************
'   *  ArcSin(x)                                                                                *
'   *  This routine evaluates the inverse trigonometric function ArcSin(x)                      *
'   *                                                                                           *
'   *   Arguments:  INPUT                                                                       *
'   *               X     (-1 to 1), result in radians                                          *
'   *********************************************************************************************

        If 0.999999 < X And X < 1.00001 Then
            ' Values just below 1, and up to 1.00001 above it, are snapped to pi/2 before the
            ' range test. They never reach the square root of zero or less, and are not reported
            ' as out of range.
            ArcSin = 0.5 * mPi
        ElseIf X < -1 Or X > 1 Then
            MsgBox("arcSin(x), x<-1 or  x>1", MsgBoxStyle.Exclamation)
            ' -99 lies outside the -pi/2 to pi/2 range, so callers can tell it from a real angle.
            ArcSin = -99
        Else
            ' At X = -1 the square root is zero, the Double division gives negative infinity, and
            ' Atan returns -pi/2.
            ArcSin = Math.Atan(X / Math.Sqrt(-X * X + 1))
        End If
    End Function

    ''' <summary>
    ''' Computed as pi/2 minus the arcsine expression; for x = 0.5 that is pi/2 - pi/6 = 1.0472, or
    ''' pi/3.
    ''' </summary>
    Public Function ArcCos(ByVal X As Single) As Double
'   *********************************************************************************************
'   *  ArcCos(x)                                                                                 *
'   *  This routine evaluates the inverse trigonometric function ArcCos(x)                       *
'   *                                                                                            *
'   *   Arguments:  INPUT                                                                        *
'   *               X     (-1 to 1), result in radians                                           *
'   *********************************************************************************************

        ArcCos = -99
        ' The -99 preset above is what the out-of-range branch returns when it exits early.
        ' Arguments just under 1, and up to 1.00001, return 0 without the message.
        If 0.999999 < X And X < 1.00001 Then
            ArcCos = 0
        ElseIf X < -1 Or X > 1 Then
            MsgBox("arcCos(x), x<-1 or  x>1", MsgBoxStyle.Exclamation)
            Exit Function
        Else
            ' At X = -1 the arctangent term is -pi/2, so the result is pi.
            ArcCos = (-Math.Atan(X / Math.Sqrt(-X * X + 1)) + 0.5 * mPi)
        End If
    End Function

    ''' <summary>
    ''' Evaluates the exponentials directly; X = 0 gives (1 + 1)/2 = 1. A raised error is shown with
    ''' x and 0 is returned.
    ''' </summary>
    Public Function CosH(ByVal X As Single) As Double
'  *********************************************************************************************
'  *  CosH(x)                                                                                  *
'  *  This routine evaluates the hyperbolic function CosH(x) = 1/2*(e^x+e^-x)                  *
'  *                                                                                           *
'  *   Arguments:  INPUT                                                                       *
'  *               X                                                                           *
'  *********************************************************************************************

        On Error GoTo errHand
        CosH = (Math.Exp(X) + Math.Exp(-X)) / 2
        Exit Function

errHand:
        Dim ErrMsg As String
        ErrMsg = "In CosH(x)" & vbCrLf
        ErrMsg &= "x = " & X & vbCrLf
        MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
        CosH = Nothing
    End Function

    ''' <summary>
    ''' SinH(-X) equals -SinH(X) and SinH(0) is 0; a raised error is shown with x and 0 is returned.
    ''' </summary>
    Public Function SinH(ByVal X As Single) As Double
'  *********************************************************************************************
'  *  SinH(x)                                                                                  *
'  *  This routine evaluates the hyperbolic function SinH(x) = 1/2*(e^x-e^-x)                  *
'  *                                                                                           *
'  *   Arguments:  INPUT                                                                       *
'  *               X                                                                           *
'  *********************************************************************************************

        On Error GoTo errHand
        SinH = (Math.Exp(X) - Math.Exp(-X)) / 2
        Exit Function

errHand:
        Dim ErrMsg As String
        ErrMsg = "In SinH(x)" & vbCrLf
        ErrMsg &= "x = " & X & vbCrLf
        MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
        SinH = Nothing
    End Function

    ''' <summary>
    ''' The result comes from Math.Tanh rather than the quotient in the header, though that
    ''' quotient's denominator is tested first. Both failure paths return 0.
    ''' </summary>
    Public Function TanH(ByVal X As Single) As Double
'  *********************************************************************************************
'  *  TanH(x)                                                                                  *
'  *  This routine evaluates the hyperbolic function TanH(x) = (e^x-e^-x)/(e^x+e^-x)           *
'  *                                                                                           *
'  *   Arguments:  INPUT                                                                       *
'  *               X                                                                           *
'  *********************************************************************************************
        Dim ErrMsg As String
        If Math.Exp(X) + Math.Exp(-X) = 0 Then
            ErrMsg = "In TanH(x)" & vbCrLf
            ErrMsg &= "x = " & X & vbCrLf
            ErrMsg &= "Exp(X) + Exp(-X) = zero"


            MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
            TanH = Nothing
            Exit Function
        End If
        On Error GoTo errHand
        TanH = Math.Tanh(X)
        Exit Function

errHand:
        ErrMsg = "In TanH(x)" & vbCrLf
        ErrMsg &= "x = " & X & vbCrLf
        MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
        TanH = Nothing
    End Function

    Public Function Log10(ByVal X As Single) As Double
        On Error GoTo errHand
        ' Changes base with ln(x)/ln(10); for x = 1000 this is 6.9078/2.3026 = 3.
        Log10 = Math.Log(X) / Math.Log(10)
        Exit Function

errHand:
        Dim ErrMsg As String
        ErrMsg = "In Log10(x)" & vbCrLf
        ErrMsg &= "x = " & X & vbCrLf
        MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "MathFunctions error")
        Log10 = Nothing
    End Function

    ''' <summary>
    ''' The quadrant is resolved from both signs, giving 0 up to 2*pi: (1,1) gives pi/4 and (-1,-1)
    ''' 5*pi/4. When Xval is zero, a negative Yval gives 1.5*pi rather than -pi/2.
    ''' </summary>
    Public Function ArcTanPi2Pi(ByVal Xval As Single, ByVal Yval As Single) As Single
        ' Pi is built as 4*atan(1) and held as a Single, so the angles returned carry
        ' single-precision pi.
        Dim Pi As Single = 4 * Math.Atan(1)

        ' Xval is compared with exact zero, and the origin (0,0) returns 0.
        If Xval = 0 Then
            If Yval = 0 Then
                ArcTanPi2Pi = 0.0
            ElseIf Yval > 0 Then
                ArcTanPi2Pi = 0.5 * Pi
            Else

                ArcTanPi2Pi = 1.5 * Pi
            End If
        Else
            ' Atan2 returns -pi to pi, so negative results are lifted by 2*pi: (1,-1) gives -pi/4
            ' and then 7*pi/4.
            ArcTanPi2Pi = Math.Atan2(Yval, Xval)
            If ArcTanPi2Pi < 0 Then ArcTanPi2Pi = ArcTanPi2Pi + 2 * Pi
        End If
    End Function

    ''' <summary>
    ''' Takes Double arguments and fixes the quadrant of a plain arctangent from the signs. A
    ''' coordinate is treated as zero when its magnitude is below 1E-7.
    ''' </summary>
    Public Function ArcTanCircle(ByVal X As Double, ByVal Y As Double) As Double
        Dim Pi As Single = 4 * Math.Atan(1)

        If Math.Abs(X) < 0.0000001 Then
            If Math.Abs(Y) < 0.0000001 Then
                ArcTanCircle = 0
            ElseIf Y > 0 Then
                ArcTanCircle = 0.5 * Pi
            Else
                ArcTanCircle = 1.5 * Pi
            End If
        Else
            ' Atan(Y/X) only spans -pi/2 to pi/2, so the quadrant is restored below.
            ArcTanCircle = Math.Atan(Y / X)
            If X < 0 Then
                ' In the left half-plane, adding pi gives the second or third quadrant: X = -1, Y
                ' = 1 gives -pi/4 + pi = 3*pi/4.
                ArcTanCircle = Pi + ArcTanCircle
            Else
                ' In the right half-plane, Y at or above zero keeps the raw angle. Y below zero
                ' adds 2*pi, so X = 1, Y = -1 returns 7*pi/4.
                If Y >= 0 Then
                Else
                    ArcTanCircle = 2 * Pi + ArcTanCircle
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the largest value in column ColumnVector over rows StartAt through EndAt; the Single
    ''' arguments are converted to integers when used as subscripts. The StartAt row seeds the
    ''' result, so an EndAt below StartAt skips the loop and returns that row.
    ''' </summary>
    Public Function gMaximumArrayValue(ByVal Array_(,) As Double, ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single) As Double
        Dim I As Long

        gMaximumArrayValue = Array_(StartAt, ColumnVector)
        For I = StartAt To EndAt
            ' Strict greater-than keeps the first of equal maxima: column values 3, 7, 7, 2 give
            ' 7, from the second row.
            If Array_(I, ColumnVector) > gMaximumArrayValue Then
                gMaximumArrayValue = Array_(I, ColumnVector)
            End If
        Next I
    End Function

    ''' <summary>
    ''' Mirrors gMaximumArrayValue with less-than. The StartAt row seeds the result, and an empty
    ''' range returns it.
    ''' </summary>
    Public Function gMinimumArrayValue(ByVal Array_(,) As Double, ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single) As Double

        Dim I As Long

        gMinimumArrayValue = Array_(StartAt, ColumnVector)
        For I = StartAt To EndAt
            If Array_(I, ColumnVector) < gMinimumArrayValue Then
                gMinimumArrayValue = Array_(I, ColumnVector)
            End If
        Next I
    End Function

    ''' <summary>
    ''' Finds where the infinite line through points 1 and 2 meets the infinite line through points
    ''' 3 and 4, returning the point through ip_x and ip_y.
    ''' </summary>
    Public Sub Intercept(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByRef ip_x As Double, ByRef ip_y As Double)

        '            (X3,Y3) +___________+ (X4,Y4)                                   
        '                               \
        '                                \
        '                                 \
        '  (X1,Y1) +                       +  (X2,Y2)      line1                    
        '
        '
        '               n1                 n2              n1+n2 = 1
        '
        '  (  )/n1=(x3-x1 ,y3-y1)-(x3-x4,y3-y4)
        '  (  )/n2=(x2-x1 ,y2-y1)-(x3-x4,y3-y4)

        Dim n1 As Double, n2 As Double, n_2 As Double

        ' n1 and n2 are cross products with the second line's direction (x3-x4, y3-y4). Their
        ' ratio n_2 is the fraction of the way from point 1 toward point 2 at which the lines
        ' cross.
        n1 = (x3 - x1) * (y3 - y4) - (y3 - y1) * (x3 - x4)
        n2 = (x2 - x1) * (y3 - y4) - (y2 - y1) * (x3 - x4)
        n_2 = n1 / n2

        ' The ratio is not limited to 0..1, so the crossing may lie beyond the first segment; the
        ' example gives (1, 0).
        ip_x = x1 + n_2 * (x2 - x1)
        ip_y = y1 + n_2 * (y2 - y1)

    End Sub

    ''' <summary>
    ''' Also extrapolates when x3 lies outside x1..x2. For (0,10), (10,20) and x3 = 2.5, the slope
    ''' is 1 and the result is 12.5.
    ''' </summary>
    Public Function LinearInterp(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3_ToReturn_y3 As Double) As Double

        '  (x1,y1)  +__________________________________+ (x2,y2)             
        '           <----------------------------------->
        '                       Dx                
        '
        '  Dx = x2-x1
        '  Dy = y2-y1
        '
        '                     <---------------->
        '                           Dx3
        '
        '  Dx3= x3-x1
        '  Dy3= Dy/Dx*Dx3
        '
        ' y3 = y1+Dy3
        '

        If x1 = x2 Then
            ' The result is never assigned on this path, so 0 is returned after the message.
            MsgBox("LinearInterpolation, distances x1 and x2 are equal")
        Else
            LinearInterp = y1 + (y2 - y1) / (x2 - x1) * (x3_ToReturn_y3 - x1)
        End If
    End Function

    ''' <summary>
    ''' Returns the largest value in the column range and the first row holding it, through ValMax
    ''' and iMaxVal, both Single.
    ''' </summary>
    Public Sub gMaximumArrayValuePair(ByVal Array_(,) As Double, ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single, ByRef ValMax As Single, ByRef iMaxVal As Single)
        Dim I As Long

        ' Comparisons use the full-precision Double dMax; ValMax only receives a Single copy.
        Dim dMax As Double = Array_(StartAt, ColumnVector)
        ValMax = dMax
        ' If no later row is larger, including when EndAt is below StartAt, the index stays at
        ' StartAt.
        iMaxVal = StartAt
        For I = StartAt To EndAt
            If Array_(I, ColumnVector) > dMax Then
                dMax = Array_(I, ColumnVector)
                ValMax = dMax
                iMaxVal = I
            End If
        Next I
    End Sub

    ''' <summary>
    ''' Returns the smallest value in the column range and the first row holding it, through ValMin
    ''' and iMinVal.
    ''' </summary>
    Public Sub gMinimumArrayValuePair(ByVal Array_(,) As Double, ByVal ColumnVector As Single, ByVal StartAt As Single, ByVal EndAt As Single, ByRef ValMin As Single, ByRef iMinVal As Single)
        Dim I As Long

        ' The running minimum is held in the Single ValMin itself, so later comparisons use the
        ' Single-rounded value.
        ValMin = Array_(StartAt, ColumnVector)

        iMinVal = StartAt
        For I = StartAt To EndAt
            ' Strict less-than keeps the earliest row among equal minima.
            If Array_(I, ColumnVector) < ValMin Then
                ValMin = Array_(I, ColumnVector)
                iMinVal = I
            End If
        Next I
    End Sub

End Module
End Namespace
