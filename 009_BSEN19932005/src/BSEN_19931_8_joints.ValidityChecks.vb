' Checks a tubular truss joint's input and geometry before design and sets up and prints the form
' for the selected joint type. Arrays mB, mH, mt, mFy, mTheta, mN_Ed and mClass hold the chord at
' index 0 and braces at 1 to mNumBraces. Each failed Table 7.8 limit is added to mcMessages as a
' cMessageJoint, and IsValid is only ever set to False, so callers must set it True first. The
' Table 7.8 checks read mClass, which GetCompactness fills, so classification has to run before
' them. optJoint_Changed sets exactly one joint flag, shows the matching inputs and then
' recalculates.
Option Strict Off
Option Explicit On

Imports System.Math
Imports UserData_NET


Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    'other possibility is CHS braces

    Private Sub CheckTable7_8_TXY(ByRef IsValid As Boolean)
        '(7.6), (7.9), (7.14) table 7.8, 7.16d,7.17d
        Dim i As Short
        ' Checks T, Y and X joints against Table 7.8. Every limit is tested, so one call can add
        ' several messages rather than stopping at the first failure.
        Dim j As cMessageJoint

        'Table 7.8 applied rule
        For i = 1 To mNumBraces
            ' mRHSbrace decides which width-ratio rule applies to every brace. For CHS braces mB
            ' holds the diameter, so the same ratio is d/bo.
            If mRHSbrace Then
                'd/bo limits
                If mB(i) / mB(0) < 0.25 Then
                    ' Example: an RHS brace with b1 = 50 on a chord with bo = 250 gives 0.2, which
                    ' is below 0.25 and fails.
                    j = New cMessageJoint
                    j.Message = "Table 7.8, b" & CStr(i) & "/bo < 0.25"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If
            Else 'ChS
                'd/bo limits
                If mB(i) / mB(0) < 0.4 Or mB(i) / mB(0) > 0.8 Then
                    j = New cMessageJoint
                    j.Message = "Table 7.8, CHS d" & CStr(i) & "/bo < 0.4 or > 0.8"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If
            End If
        Next i
        'RHS Ratios
        For i = 1 To mNumBraces
            'ChS braces fail earlier if they are not class 1
            If mRHSbrace Then
                'RHS ratio limits t &class for K and XY joints
                If mH(i) / mt(i) > 35 Then
                    ' RHS brace walls are limited on both faces, h/t and b/t, each to 35.
                    j = New cMessageJoint
                    j.Message = "Table 7.8, h" & CStr(i) & "/t" & CStr(i) & " >35"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If

                If mB(i) / mt(i) > 35 Then
                    j = New cMessageJoint
                    j.Message = "Table 7.8, b" & CStr(i) & "/t" & CStr(i) & " >35"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If


                ' A positive mN_Ed is treated here as compression, and only then is the section
                ' class limited; tension RHS braces skip the class test.
                If mN_Ed(i) > 0 Then
                    'No override to relax this apparent now though I believe it was
                    'previously removed by us who knows where we got it from

                    'Allowed compression braces to fail by " or b is outside the limits for Class 1 or 2 section in compression as given in EN 1993-1-1:2005"
                    'Table 7.8 note 1 - this to apply also to CHS
                    If mClass(i) > 2 Then
                        j = New cMessageJoint
                        j.Message = "Table 7.8, brace" & CStr(i) & " is not class 1 or 2"
                        Call mcMessages.Add(j)
                        IsValid = False
                    End If
                End If

                'CHS braces fail earlier if they are not class 1
            Else
                'CHS d/t & class for K and XY joints
                If mN_Ed(i) > 0 Then
                    ' Compression CHS braces must be class 1. GetCompactness only gives CHS braces
                    ' class 1 or 3, so any other result fails here.
                    If mClass(i) > 1 Then 'class 1 in compression
                        j = New cMessageJoint
                        j.Message = "Table 7.8, CHS brace" & CStr(i) & " is not class 1"
                        Call mcMessages.Add(j)
                        IsValid = False
                    End If
                Else
                    ' Tension CHS braces are limited by d/t instead of class. For example, d =
                    ' 168.3 and t = 3.0 gives 56.1, which fails the limit of 50.
                    If mB(i) / mt(i) > 50 Then
                        j = New cMessageJoint
                        j.Message = "Table 7.8, CHS d" & CStr(i) & "/t" & CStr(i) & " > 50"
                        Call mcMessages.Add(j)
                        IsValid = False
                    End If
                End If
            End If
        Next i

        'Aspect ratio chord
        If mH(0) / mB(0) >= 0.5 And mH(0) / mB(0) <= 2 Then
            'Aspect ratio braces
        Else
            ' The chord aspect ratio ho/bo must lie within 0.5 to 2.0 inclusive; anything outside
            ' adds this message.
            j = New cMessageJoint
            j.Message = "Table 7.8, ho/bo is  <0.5 or > 2.0"
            Call mcMessages.Add(j)
            IsValid = False
        End If

        'RHS ratios
        For i = 1 To mNumBraces
            'ChS braces fail earlier if they are not class 1
            If mH(i) / mB(i) >= 0.5 And mH(i) / mB(i) <= 2 Then
                'Aspect ratio braces
            Else
                ' The same 0.5 to 2.0 aspect-ratio band is applied to each brace, whether RHS or
                ' CHS.
                j = New cMessageJoint
                j.Message = "Table 7.8, h" & CStr(i) & "/b" & CStr(i) & " is < 0.5 or > 2.0"
                Call mcMessages.Add(j)
                IsValid = False
            End If
        Next i

        'Table 7.8  chord limits
        'Table 7.8 applied rule RHS only tests bo/to Chords for class by webs only
        If mB(0) / mt(0) > 35 Then
            ' The chord wall slenderness is tested first. The chord class is only checked when
            ' bo/to is 35 or less, so a joint failing both gets just this one message.
            j = New cMessageJoint
            j.Message = "Table 7.8, ho/bo  is > 35 "
            Call mcMessages.Add(j)
            IsValid = False
        Else
            If mClass(0) > 2 Then
                j = New cMessageJoint
                j.Message = "Table 7.8, Brace " & CStr(i) & " is not class 1 or 2"
                Call mcMessages.Add(j)
                IsValid = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks K gap joints. It applies the same wall, class and aspect limits as the T, Y and X
    ''' check, then adds width and gap rules. It also decides through mTreatAsTwoY whether the joint
    ''' is treated as two Y joints.
    ''' </summary>
    Private Sub CheckTable7_8_Kgap(ByRef IsValid As Boolean)
        '(7.6), (7.9), (7.14) table 7.8, 7.16d,7.17d
        Dim i As Short
        Dim Msgstring As String
        Dim j As cMessageJoint

        Msgstring = ""

        'Table 7.8 applied rule
        For i = 1 To mNumBraces
            If mRHSbrace Then
                'd/bo limits
                If mB(i) / mB(0) < 0.35 Then
                    ' Example: with b1 = 60 and bo = 200 the ratio is 0.30, which is below 0.35
                    ' and fails.
                    j = New cMessageJoint
                    j.Message = "Table 7.8, b" & CStr(i) & "/bo < 0.35"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If
                'Only valid for cross truss K and N joints 0.4<b/bo<1 with g>t1+t2
                If mB(i) / mB(0) < 0.1 + 0.01 * mB(0) / mt(0) Then
                    ' This limit rises with chord slenderness. With bo = 200 and to = 8, bo/to =
                    ' 25 and the limit is 0.1 + 0.25 = 0.35, so b1/bo must reach 0.35.
                    j = New cMessageJoint
                    j.Message = "Table 7.8, b" & CStr(i) & "/bo < 0.1 + bo/to"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If
            Else 'ChS
                'd/bo limits
                If mB(i) / mB(0) < 0.4 Or mB(i) / mB(0) > 0.8 Then 'RHS table 7.8 says bo/to OK but EN says to only need be >25
                    ' CHS braces in gap joints use the same 0.4 to 0.8 band on d/bo as in T, Y and
                    ' X joints.
                    j = New cMessageJoint
                    j.Message = "Table 7.8, CHS d" & CStr(i) & "/bo < 0.4 or > 0.8"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If
            End If
        Next i
        'RHS Ratios
        For i = 1 To mNumBraces
            'ChS braces fail earlier if they are not class 1
            If mRHSbrace Then
                'RHS ratio limits t &class for K and XY joints
                If mH(i) / mt(i) > 35 Then
                    j = New cMessageJoint
                    j.Message = "Table 7.8, h" & CStr(i) & "/t" & CStr(i) & " >35"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If

                If mB(i) / mt(i) > 35 Then
                    j = New cMessageJoint
                    j.Message = "Table 7.8, b" & CStr(i) & "/t" & CStr(i) & " >35"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If

                ' As in the T, Y and X check, compression RHS braces must be class 1 or 2.
                If mN_Ed(i) > 0 Then
                    'No override to relax this apparent now though I believe it was previously removed by us who knows where we got it from

                    'Allowed compression braces to fail by " or b is outside the limits for Class 1 or 2 section in compression as given in EN 1993-1-1:2005"
                    'Table 7.8 note 1 - this to apply also to CHS
                    If mClass(i) > 2 Then
                        j = New cMessageJoint
                        j.Message = "Table 7.8, brace" & CStr(i) & " is not class 1 or 2"
                        Call mcMessages.Add(j)
                        IsValid = False
                    End If
                End If

                'CHS braces fail earlier if they are not class 1
            Else
                'CHS d/t & class for K and XY joints
                If mN_Ed(i) > 0 Then
                    ' Compression CHS braces must again be class 1; tension CHS braces are checked
                    ' on d/t against 50 instead.
                    If mClass(i) > 1 Then 'class 1 in compression
                        j = New cMessageJoint
                        j.Message = "Table 7.8, CHS brace" & CStr(i) & " is not class 1"
                        Call mcMessages.Add(j)
                        IsValid = False
                    End If
                Else
                    If mB(i) / mt(i) > 50 Then
                        j = New cMessageJoint
                        j.Message = "Table 7.8, CHS d" & CStr(i) & "/t" & CStr(i) & " > 50"
                        Call mcMessages.Add(j)
                        IsValid = False
                    End If
                End If
            End If
        Next i

        'Aspect ratio chord
        If mH(0) / mB(0) >= 0.5 And mH(0) / mB(0) <= 2 Then
            'Aspect ratio braces
        Else
            j = New cMessageJoint
            j.Message = "Table 7.8, ho/bo is <0.5 or > 2.0"
            Call mcMessages.Add(j)
            IsValid = False
        End If

        'RHS ratios
        For i = 1 To mNumBraces
            'ChS braces fail earlier if they are not class 1
            If mH(i) / mB(i) >= 0.5 And mH(i) / mB(i) <= 2 Then
                'Aspect ratio braces
            Else
                j = New cMessageJoint
                j.Message = "Table 7.8, h" & CStr(i) & "/b" & CStr(i) & " is <0.5 or > 2.0"
                Call mcMessages.Add(j)
                IsValid = False
            End If
        Next i

        'Table 7.8  chord limits
        'Table 7.8 applied rule RHS only tests bo/to Chords for class by webs only
        If mB(0) / mt(0) > 35 Then
            ' A bo/to above 35 fails here, and the chord class is then not checked.
            j = New cMessageJoint
            j.Message = "Table 7.8, ho/bo  is > 35 "
            Call mcMessages.Add(j)
            IsValid = False
        Else
            If mClass(0) > 2 Then
                j = New cMessageJoint
                j.Message = "Table 7.8, Brace " & CStr(i) & " is not class 1 or 2"
                Call mcMessages.Add(j)
                IsValid = False
            End If
        End If

        '(7.6), (7.9), (7.14) table 7.8, 7.16d,7.17d
        'Table 7.8 notes NA
        'Table 7.8 needs g or separate Y checks
        mTreatAsTwoY = False
        ' mTreatAsTwoY is reset on every call and only this block sets it. Example: with mBeta =
        ' 0.6 the limit is 0.5 × 0.4 = 0.2, so with bo = 200 the gap must be at least 40.
        If mGap / mB(0) < 0.5 * (1 - mBeta) Then
            j = New cMessageJoint
            j.Message = "Table 7.8, gap/bo < 0.5 ( 1 - β ) = " & (mGap / mB(0)).ToString("0.00") _
                & " < " & (0.5 * (1 - mBeta)).ToString("0.00")
            Call mcMessages.Add(j)
            IsValid = False
        Else : If mGap < mt(1) + mt(2) Then
                'Ok to pass but IsValid should return true
                j = New cMessageJoint
                ' A gap smaller than t1 + t2 only adds a message and leaves IsValid unchanged, so
                ' the joint can still pass.
                j.Message = "Table 7.8, g < t1 + t2"
                Call mcMessages.Add(j)
            End If
        End If
        'Note 1. In K and KN gap/bo > 1.5 ( 1 - β ) and g > t1 + t2 joints treated as separate Y joint
        If mGap / mB(0) > 1.5 * (1 - mBeta) And mGap > mt(1) + mt(2) Then
            ' With mBeta = 0.6 and bo = 200, a gap above 1.5 × 0.4 × 200 = 120 that also exceeds
            ' t1 + t2 sets mTreatAsTwoY to True.
            j = New cMessageJoint
            j.Message = "Table 7.8, note 1. Treat as 2 separate Y"
            Call mcMessages.Add(j)
            mTreatAsTwoY = True
        End If

    End Sub
    ''' <summary>
    ''' Checks K overlap joints. All braces are treated with RHS limits, because mRHSbrace is not
    ''' tested here.
    ''' </summary>
    Private Sub CheckTable7_8_Olap(ByRef IsValid As Boolean)
        '(7.6), (7.9), (7.14) table 7.8, 7.16d,7.17d
        Dim i As Short
        Dim j As cMessageJoint

        'Table 7.8 NA

        'Table 7.8 applied rule R&S
        For i = 1 To mNumBraces
            'd/bo limits
            If mB(i) / mB(0) < 0.25 Then
                ' Brace-to-chord width ratio, wall slenderness and, for compression braces, class
                ' 1 are checked together for each brace in one pass.
                j = New cMessageJoint
                j.Message = "Table 7.8, b" & CStr(i) & "/bo < 0.25"
                Call mcMessages.Add(j)
                IsValid = False
            End If

            'RHS ratio 35 limits t &class for overlap joints
            If mH(i) / mt(i) > 35 Then
                j = New cMessageJoint
                j.Message = "Table 7.8, h" & CStr(i) & "/t" & CStr(i) & " >35"
                Call mcMessages.Add(j)
                IsValid = False
            End If

            ' Positive mN_Ed is treated as compression. Tension braces in overlap joints have no
            ' class limit in this check.
            If mN_Ed(i) > 0 Then
                'overlap joints at least one of the braces must be principal needing class 1
                If mClass(i) > 1 Then 'class 1 in compression
                    j = New cMessageJoint
                    j.Message = "Table 7.8, brace" & CStr(i) & " is not class 1"
                    Call mcMessages.Add(j)
                    IsValid = False
                End If

            End If
        Next
        'Aspect Ratio
        If mH(0) / mB(0) >= 0.5 And mH(0) / mB(0) <= 2 Then
            'Aspect ratio braces
        Else
            j = New cMessageJoint
            j.Message = "Table 7.8, ho/bo is <0.5 or > 2.0"
            Call mcMessages.Add(j)
            IsValid = False
        End If
        ' Each brace's h/b must lie within 0.5 to 2.0, the same band used for the chord.
        For i = 1 To mNumBraces
            'Aspect Ratio
            If mH(i) / mB(i) >= 0.5 And mH(i) / mB(i) <= 2 Then
                'Aspect ratio braces
            Else
                j = New cMessageJoint
                j.Message = "Table 7.8, h" & CStr(i) & "/b" & CStr(i) & " is <0.5 or > 2.0"
                Call mcMessages.Add(j)
                IsValid = False
            End If
        Next i

        'Class
        If mClass(0) > 2 Then
            ' Only the chord class is tested here: 1 and 2 pass and 3 fails.
            j = New cMessageJoint
            j.Message = "Table 7.8, Brace " & CStr(i) & " is not class 1 or 2"
            Call mcMessages.Add(j)
            IsValid = False
        End If

        'Overlap ratio
        If mOverlapRatio <= 25 Or mOverlapRatio > 80 Then 'RHS table 7.8 overlap > 25%
            ' mOverlapRatio is compared as a percentage. Exactly 25 fails, 26 passes, 80 passes
            ' and 81 fails.
            j = New cMessageJoint
            j.Message = "Table 7.8, overlap ratio fails criteria"
            Call mcMessages.Add(j)
            IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Validates the raw input in a fixed order and reports only the first problem found through
    ''' DisplayError. HaveError is only set True and never cleared here.
    ''' </summary>
    Private Sub CheckInputData(ByRef HaveError As Boolean)
        Dim i As Short

        ' Clears any previous error display, so a run without problems leaves the display empty.
        Call DisplayError("CLEAR")

        ' The first test that fails ends the cascade, so later data is not examined until earlier
        ' data is complete.
        If mJointType = "" Then
            Call DisplayError("Joint type not selected")
            HaveError = True
        Else : If mB(0) = 0 Or mt(0) = 0 Or mH(0) = 0 Or mFy(0) <= 0 Then
                Call DisplayError("Chord data incomplete")
                HaveError = True
            Else : If mB(1) = 0 Or mt(1) = 0 Or mH(1) = 0 Then
                    Call DisplayError("Brace 1 data incomplete")
                    HaveError = True
                Else : If mTheta(1) = 0 Then
                        Call DisplayError("Brace 1 angle not entered")
                        HaveError = True
                    Else : If mTheta(1) < PI / 6 Then
                            Call DisplayError("Brace 1 angle <30 deg")
                            HaveError = True
                        Else : If mFy(0) <= 0 Or mFy(1) <= 0 Then
                                Call DisplayError("Chord or brace 1 Fy not set")
                                HaveError = True
                            Else

                                ' A second brace is required for K gap, K overlap and KT joints.
                                ' Each failure exits the sub immediately, so at most one message
                                ' is shown.
                                If mIs_Kgap Or mIs_Kolap Or mIs_2KT Then
                                    If mB(2) = 0 Or mt(2) = 0 Or mH(2) = 0 Then
                                        Call DisplayError("Brace 2 data incomplete")
                                        HaveError = True
                                        Exit Sub
                                    Else : If mFy(2) <= 0 Then
                                            Call DisplayError("Brace 2 Fy not set")
                                            HaveError = True
                                            Exit Sub
                                        Else : If mTheta(2) = 0 Then
                                                Call DisplayError("Brace 2 angle not entered")
                                                HaveError = True
                                                Exit Sub
                                            Else : If mTheta(2) < PI / 6 Then
                                                    Call DisplayError("Brace 2 angle <30 deg")
                                                    HaveError = True
                                                    Exit Sub
                                                End If
                                            End If
                                        End If
                                    End If
                                End If

                                ' Zero gap is accepted; only a negative gap is an input error.
                                If mIs_Kgap AndAlso mGap < 0 Then
                                    Call DisplayError("Gap < zero")
                                    HaveError = True
                                    Exit Sub
                                End If

                                If mIs_2KT Then
                                    ' KT joints need a third brace with full sections, yield
                                    ' strength, an angle of at least 30 degrees and a non-negative
                                    ' gap.
                                    If mB(3) = 0 Or mt(3) = 0 Or mH(3) = 0 Then
                                        Call DisplayError("Brace 3 data incomplete")
                                        HaveError = True
                                        Exit Sub
                                    Else : If mFy(3) <= 0 Then
                                            Call DisplayError("Brace 3 Fy not set")
                                            HaveError = True
                                            Exit Sub
                                        Else : If mTheta(3) <= 0 Then
                                                Call DisplayError("Brace 3 angle not entered")
                                                HaveError = True
                                                Exit Sub
                                            Else : If mTheta(3) < PI / 6 Then
                                                    Call DisplayError("Brace 3 angle <30 deg")
                                                    HaveError = True
                                                    Exit Sub
                                                Else : If mGap < 0 Then
                                                        Call DisplayError("Gap < zero")
                                                        HaveError = True
                                                        Exit Sub
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If

                                ' For overlap joints a missing overlap is reported first.
                                ' Otherwise the brace widths are compared with the chord width; T,
                                ' Y and X joints reach the width test with mB(2) unset.
                                If mIs_Kolap AndAlso mOverlapRatio <= 0 Then
                                    Call DisplayError("Overlap < zero")
                                    HaveError = True
                                Else : If mB(1) > mB(0) Or mB(2) > mB(0) Then
                                        'Table 7.1, note 1 - Brace width &  face widths need to be referred to axes perpendicular to the brace
                                        Call DisplayError("Chord b < Brace b")
                                        HaveError = True
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Classifies the chord and each brace as class 1, 2 or 3 from the wall slenderness, and stores
    ''' the result in mClass for the Table 7.8 checks.
    ''' </summary>
    Private Sub GetCompactness()
        '7.3.1 (1)

        Dim eps As Single
        Dim WebDepth As Single
        Dim i As Short

        ' i is still 0 here, so eps comes from the chord yield strength mFy(0) and is reused for
        ' every brace.
        eps = Sqrt(235 / mFy(i))

        'chord
        WebDepth = Max(mB(0) - 2 * mt(0), mH(0) - 2 * mt(0))
        ' The flat width is the larger of b − 2t and h − 2t. Example: with fy = 355, eps ≈ 0.814,
        ' so the limits are 26.9 and 30.9; a 150×150×5 section gives 140 / 5 = 28, which is class
        ' 2.
        If WebDepth / mt(0) <= 33 * eps Then
            mClass(0) = 1
        Else : If WebDepth / mt(0) <= 38 * eps Then
                mClass(0) = 2
            Else
                mClass(0) = 3
            End If
        End If
        'braces
        For i = 1 To mNumBraces
            If mRHSbrace Then
                WebDepth = Max(mB(i) - 2 * mt(i), mH(i) - 2 * mt(i))
                If WebDepth / mt(i) <= 33 * eps Then
                    mClass(i) = 1
                Else : If WebDepth / mt(i) <= 38 * eps Then
                        mClass(i) = 2
                    Else
                        mClass(i) = 3
                    End If
                End If
            Else
                ' CHS braces use d/t against 50·eps²; sections over the limit become class 3,
                ' never 2. Example: with fy = 355 the limit is about 33.1, so d = 114.3 and t =
                ' 3.6 give 31.75, which is class 1.
                WebDepth = mB(i)
                If WebDepth / mt(i) <= 50 * eps ^ 2 Then
                    mClass(i) = 1
                Else
                    mClass(i) = 3
                End If
            End If

        Next i
    End Sub

    ''' <summary>
    ''' For T, Y and X joints beta is b1/bo. Otherwise it averages the brace widths over the chord
    ''' width.
    ''' </summary>
    Private Function fncBeta() As Double
        'only used with XY joints
        Dim I As Short
        Dim Sum As Single

        If mIs_TY Or mIs_X Then
            fncBeta = mB(1) / mB(0)
        Else
            For I = 1 To mNumBraces
                If mRHSbrace Then
                    ' For RHS braces both b and h are summed, so the divisor counts two faces per
                    ' brace. Example: 100×100 and 80×80 braces on bo = 200 give 360 / (4 × 200) =
                    ' 0.45.
                    Sum = Sum + mB(I) + mH(I)
                Else
                    ' For CHS braces only mH is summed, and it holds the diameter, so the divisor
                    ' counts one value per brace.
                    Sum = Sum + mH(I)
                End If
            Next I
            'XY:
            If mRHSbrace Then
                fncBeta = Sum / ((2 * mNumBraces) * mB(0))
            Else
                fncBeta = Sum / ((1 * mNumBraces) * mB(0))
            End If

        End If

    End Function

    ''' <summary>
    ''' Always averages both b and h of every brace over 2·n·bo, whatever the brace shape.
    ''' </summary>
    Private Function fncBeta_nu() As Double
        'Used ONLY in (7.40)
        Dim I As Short
        Dim Sum As Single
        For I = 1 To mNumBraces
            Sum = Sum + mB(I) + mH(I)
        Next I
        fncBeta_nu = Sum / ((2 * mNumBraces) * mB(0))
    End Function

    ''' <summary>
    ''' Maps the joint flags to a brace count of 1, 2 or 3. When no flag is set it shows a critical
    ''' message box and returns 0.
    ''' </summary>
    Private Function fncNumBraces() As Short
        Dim RetValue As Short

        If mIs_TY Or mIs_X Then
            fncNumBraces = 1
        Else : If mIs_Kgap Or mIs_Kolap Then
                fncNumBraces = 2
            Else : If mIs_2KT Then
                    fncNumBraces = 3
                Else
                    MsgBox("Fall through in fncNumBraces", MsgBoxStyle.Critical)
                    fncNumBraces = 0
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Shows a pass or fail indicator: an interaction ratio of 1 or less shows a green blank label,
    ''' and anything above 1 shows a red X.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As System.Windows.Forms.Label, ByRef IR As Double)

        lbl.Visible = True
        If IR <= 1 Then
            lbl.BackColor = System.Drawing.Color.Lime
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Red
            lbl.Text = "X"
        End If

    End Sub

    ''' <summary>
    ''' Shows brace 1 inputs. The second input box appears only for RHS braces, and boxes 17 and 18
    ''' only for RHS T, Y and X joints.
    ''' </summary>
    Private Sub TurnOn1()

        If mIs_Kolap Then
            ' In overlap joints brace 1 is labelled as the overlapped brace j and brace 2 as the
            ' overlapping brace i.
            lblBrace1.Text = "Brace j (1)"
        Else
            lblBrace1.Text = "Brace 1"
        End If

        txtIn_11.Visible = True
        'txtIn_12 is visible for RHS only
        If mRHSbrace Then
            txtIn_12.Visible = True
        Else
            txtIn_12.Visible = False
        End If
        txtIn_13.Visible = True
        txtIn_14.Visible = True
        txtIn_15.Visible = True
        txtIn_16.Visible = True

        'Though brace 2 also has these values for KT joints, they are handled seperatlely
        If (mIs_TY Or mIs_X) And mRHSbrace Then
            txtIn_17.Visible = True
            txtIn_18.Visible = True
        Else
            txtIn_17.Visible = False
            txtIn_18.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Hides every brace 2 input so joints with one brace show no stale brace 2 fields.
    ''' </summary>
    Private Sub TurnOff2()

        lblBrace2.Visible = False
        txtIn_21.Visible = False
        txtIn_22.Visible = False
        txtIn_23.Visible = False
        txtIn_24.Visible = False
        txtIn_25.Visible = False
        txtIn_26.Visible = False
        txtIn_27.Visible = False
        txtIn_28.Visible = False

    End Sub

    ''' <summary>
    ''' Shows brace 2 inputs, but always hides boxes 27 and 28.
    ''' </summary>
    Private Sub TurnOn2()

        If mIs_Kolap Then
            lblBrace2.Text = "Brace i (2)"
        Else
            lblBrace2.Text = "Brace 2"
        End If

        lblBrace2.Visible = True
        txtIn_21.Visible = True
        'txtIn_22 is visible for RHS only
        If mRHSbrace Then
            txtIn_22.Visible = True
        Else
            txtIn_22.Visible = False
        End If
        txtIn_23.Visible = True
        txtIn_24.Visible = True
        txtIn_25.Visible = True
        txtIn_26.Visible = True
        txtIn_27.Visible = False
        txtIn_28.Visible = False

    End Sub

    ''' <summary>
    ''' Hides every brace 3 input; only KT joints show them.
    ''' </summary>
    Private Sub TurnOff3()

        lblBrace3.Visible = False
        txtIn_31.Visible = False
        txtIn_32.Visible = False
        txtIn_33.Visible = False
        txtIn_34.Visible = False
        txtIn_35.Visible = False
        txtIn_36.Visible = False
        txtIn_37.Visible = False
        txtIn_38.Visible = False

    End Sub

    ''' <summary>
    ''' Shows brace 3 inputs on the same pattern as brace 2, with the second box shown for RHS only.
    ''' </summary>
    Private Sub TurnOn3()

        lblBrace3.Visible = True
        txtIn_31.Visible = True
        'txtIN_32 is for RHS only
        If mRHSbrace Then
            txtIn_32.Visible = True
        Else
            txtIn_32.Visible = False
        End If
        txtIn_33.Visible = True
        txtIn_34.Visible = True
        txtIn_35.Visible = True
        txtIn_36.Visible = True
        txtIn_37.Visible = False
        txtIn_38.Visible = False

    End Sub

    ''' <summary>
    ''' Used for both Y and X joints: one brace is shown, and gap, overlap and overlap-weld inputs
    ''' are hidden.
    ''' </summary>
    Private Sub SetUpTY()

        If mRHSbrace Then
            txtIn_17.Visible = True
            txtIn_18.Visible = True
        End If

        TurnOn1()
        TurnOff2()
        TurnOff3()

        lbl_gap.Visible = False
        txtIn_gap.Visible = False
        lbl_olap.Visible = False
        txtIn_olap.Visible = False
        chkOverlapWeld.Visible = False

    End Sub

    ''' <summary>
    ''' Shows two braces and the gap input; overlap inputs are hidden.
    ''' </summary>
    Private Sub SetUpKgap()

        TurnOn1()
        TurnOn2()
        TurnOff3()

        lbl_gap.Visible = True
        txtIn_gap.Visible = True
        lbl_olap.Visible = False
        txtIn_olap.Visible = False
        chkOverlapWeld.Visible = False

    End Sub

    ''' <summary>
    ''' Shows two braces with the overlap ratio and overlap-weld option; the gap input is hidden.
    ''' </summary>
    Private Sub SetUpKoverlap()

        TurnOn1()
        TurnOn2()
        TurnOff3()

        lbl_gap.Visible = False
        txtIn_gap.Visible = False
        lbl_olap.Visible = True
        txtIn_olap.Visible = True
        chkOverlapWeld.Visible = True

    End Sub

    ''' <summary>
    ''' Shows three braces and the gap input; overlap inputs are hidden.
    ''' </summary>
    Private Sub SetUpKT()

        TurnOn1()
        TurnOn2()
        TurnOn3()

        lbl_gap.Visible = True
        txtIn_gap.Visible = True
        txtIn_olap.Visible = False
        lbl_olap.Visible = False
        chkOverlapWeld.Visible = False

    End Sub

    ''' <summary>
    ''' Relabels the section-size input for the brace shape, then reapplies the layout chosen by
    ''' whichever joint flag is set.
    ''' </summary>
    Private Sub SetUp_CHS_RHS()
        If mRHSbrace Then
            lblGen_1.Text = "H (mm)"
        Else
            lblGen_1.Text = "D/H (mm)"
        End If

        TurnOn1()

        If mIs_TY Then
            SetUpTY()
        Else : If mIs_Kgap Then
                SetUpKgap()
            Else : If mIs_Kolap Then
                    SetUpKoverlap()
                Else : If mIs_2KT Then
                        SetUpKT()
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs when a joint option changes. It is ignored while mIsInitialising is set, so the form
    ''' setup does not trigger a recalculation.
    ''' </summary>
    Private Sub optJoint_Changed(ByVal index As Short)
        'remove unused textboxes and labels

        If mIsInitialising Then Exit Sub
        imgJoint_0.Visible = False
        imgJoint_1.Visible = False
        imgJoint_2.Visible = False
        imgJoint_3.Visible = False
        imgJoint_4.Visible = False

        ' All flags are cleared first so that only the flag for the chosen index is set. An index
        ' outside 0 to 4 leaves every flag False.
        mIs_TY = False
        mIs_X = False
        mIs_Kgap = False
        mIs_Kolap = False
        mIs_2KT = False

        Select Case index
            Case 0
                imgJoint_0.Visible = True
                mJointType = "Y"
                mIs_TY = True
                SetUpTY()
            Case 1
                imgJoint_1.Visible = True
                mJointType = "X"
                mIs_X = True
                SetUpTY()
            Case 2
                imgJoint_2.Visible = True
                mJointType = mtype_Kgap
                mIs_Kgap = True
                SetUpKgap()
            Case 3
                imgJoint_3.Visible = True
                mJointType = mtype_Kolap
                mIs_Kolap = True
                SetUpKoverlap()
            Case 4
                imgJoint_4.Visible = True
                mJointType = mtype_KT
                mIs_2KT = True
                SetUpKT()
        End Select

        ' Recalculation runs after the flags and visible inputs match the new joint type.
        Call Recalculate_All()
    End Sub

    ''' <summary>
    ''' Prints or previews the output. If the printer dialog is cancelled, it returns without
    ''' printing.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintpreview As Boolean)

        Dim PrintDoc As New System.Drawing.Printing.PrintDocument

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' PrintDocument margins are in hundredths of an inch, so the left margin is 0.5 inch
            ' and the others are 0.1 inch.
            PrintDoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(50, 10, 10, 10)
            PrintDoc.OriginAtMargins = True
        Else
            PrintDoc = Nothing
            Exit Sub
        End If

        'Connect printing event to print procedure. 
        AddHandler PrintDoc.PrintPage, AddressOf Print_Output

        'Print preview
        If IsPrintpreview Then
            ' The preview renders pages during ShowDialog, so the PrintPage handler must stay
            ' attached until the dialog closes.
            PrintPreviewDialog1.Document = PrintDoc

            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            PrintDoc.Print()
        End If

        'Turns off the Print event to the print procedure
        RemoveHandler PrintDoc.PrintPage, AddressOf Print_Output

    End Sub

End Class
