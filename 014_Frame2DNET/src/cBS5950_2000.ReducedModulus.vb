Option Strict Off
Option Explicit On
Partial Friend Class cBS5950_2000

#Region " SECTION PROPERTIES "

#End Region

    Private Sub SetElementWebMajor(ByRef elem As cElement)
        'set web Class ( and for fab I and [] sections determine whether web in bending is Class 4
        '4.5.3.1 SETS PARAMS r1 and r2 FOR USE IN Tables 11 and 12

        '4.5.3.1 Set params r1 and r2
        Dim r1, r2 As Object
        Select Case mS.Shape
            Case "I"
                r1 = fnc_r1_UB() : r2 = fnc_r2()
            Case "[]"
                r1 = fnc_r1_RHS("XX")
                r2 = fnc_r2()
        End Select
        ' Channels ("[") get no r1 or r2, so their logging is skipped.
        If mS.Shape <> "[" Then AddCalcDetails("Tables 11 or 12. Web, r1 = " & Format(r1, "0.00") & "  r2 = " & Format(r2, "0.00"))

        'Set web Class
        '4.5.3.1,2
        Dim c As Single
        With elem
            c = .Breadth / .thickness
            Select Case mS.Shape
                Case "I"
                    Select Case c
                        Case Is <= WebIClass1(r1, r2)
                            .ClassMajor = 1
                        Case Is <= WebIClass2(r1, r2)
                            .ClassMajor = 2
                        Case Is <= WebIClass3(r1, r2)
                            .ClassMajor = 3
                        Case Else
                            .ClassMajor = 4
                    End Select

                    ' This pure-bending flag uses a fixed 120 × eps limit, separate from the table
                    ' class set above.
                    If c > 120 * mEpsilon Then
                        mWebIsClass4BendingXX = True
                    Else
                        mWebIsClass4BendingXX = False
                    End If

                Case "["
                    'major axis bending
                    '4.6.4.1 web is class 4 if
                    '    d/t > 40*eps  (not noted as needing reduction is web under compression)
                    '    d/t > 120*eps (noted as needing reduction is web under compression)
                    If c < 40 * mEpsilon Then
                        .ClassMajor = 1
                        mWebIsClass4BendingXX = False
                    Else
                        .ClassMajor = 4
                        mWebIsClass4BendingXX = True
                    End If
                Case "[]"
                    Select Case c
                        Case Is <= WebRHSClass1(r1, r2)
                            .ClassMajor = 1
                        Case Is <= WebRHSClass2(r1, r2)
                            .ClassMajor = 2
                        Case Is <= WebRHSClass3(r1, r2)
                            .ClassMajor = 3
                        Case Else
                            .ClassMajor = 4
                    End Select

                    ' 4.6.4.1
                    If Not mColdFormed Then
                        If c > 120 * mEpsilon Then
                            mWebIsClass4BendingXX = True
                        Else
                            mWebIsClass4BendingXX = False
                        End If
                    Else
                        ' Cold-formed hollow sections use the lower 105 × eps limit.
                        If c > 105 * mEpsilon Then
                            mWebIsClass4BendingXX = True
                        Else
                            mWebIsClass4BendingXX = False
                        End If
                    End If
            End Select

        End With
        AddCalcDetails("Tables 11,12, web is class 4 for pure bending = " & mWebIsClass4BendingXX)
    End Sub

    Private Function fnc_r1_UB() As Object
        'Table 11
        'class 3-r1
        fnc_r1_UB = (mFc * 1000) / ((mS.Depth - 2 * mS.Tflange - 2 * mS.radius) * mS.tweb * mFy)
        ' r1 is kept in the range -1 < r1 <= 1. Values at or below -1 become -0.999 and values
        ' above 1 become 1.
        If fnc_r1_UB <= -1 Then
            fnc_r1_UB = -0.999
        ElseIf fnc_r1_UB > 1 Then
            fnc_r1_UB = 1
        End If
    End Function

    Private Function fnc_r1_RHS(ByRef axis_xx_or_yy As String) As Object
        Dim x As Object, t As Object
        ' Only "XX" or "YY", in any case, set x and t.
        Select Case UCase(axis_xx_or_yy)
            Case "XX"
                x = mS.Depth - 2 * mS.Tflange
                t = mS.tweb
            Case "YY"
                x = mS.Bflange - 2 * mS.tweb
                t = mS.Tflange
            Case Else
                'error, invalid axis ref
        End Select


        ' The factor 2 covers both webs. For example, Fc = 200, depth 200, Tf 10, tweb 10 and fy
        ' 355 give 200000 / (2 × 180 × 10 × 355) = 0.156.
        fnc_r1_RHS = (mFc * 1000) / (2 * x * t * mFy)
        If fnc_r1_RHS <= -1 Then
            fnc_r1_RHS = -0.999
        ElseIf fnc_r1_RHS > 1 Then
            fnc_r1_RHS = 1
        End If
    End Function

    ''' <summary>
    ''' Unlike r1, r2 is not clamped.
    ''' </summary>
    Private Function fnc_r2() As Object
        'class 3-r2
        fnc_r2 = (mFc * 1000) / (mS.Area * mFy)
    End Function

    Private Sub SetElementFlangeMinor(ByRef elem As cElement)
        'set flange Class
        Dim c, b As Object
        With elem
            Select Case mS.Shape
                Case "I", "["
                    c = .Breadth / .thickness
                    Select Case c
                        Case Is <= FlangeOutClass1()
                            .ClassMinor = 1
                        Case Is <= FlangeOutClass2()
                            .ClassMinor = 2
                        Case Is <= FlangeOutClass3()
                            .ClassMinor = 3
                        Case Else
                            .ClassMinor = 4
                    End Select

                Case "[]"
                    'Internal flanges
                    b = .Breadth / .thickness
                    Select Case b
                        ' The internal-flange class 1 and 2 limits take the b/t ratio as an
                        ' argument, while the class 3 limit does not.
                        Case Is <= FlangeInternalClass1(.Breadth / .thickness)
                            .ClassMinor = 1
                        Case Is <= FlangeInternalClass2(.Breadth / .thickness)
                            .ClassMinor = 2
                        Case Is <= FlangeInternalClass3()
                            .ClassMinor = 3
                        Case Else
                            .ClassMinor = 4
                    End Select

            End Select
        End With

    End Sub

    Private Function fncReducedZmajor() As Object
        'returns value of Z for oversized section with effective semsivcer bending portion
        Dim z1Tflange1 As Object, z1Tflange2 As Object
        Dim TfE As Object
        Dim zw1 As Object, zw2 As Object
        Dim s2 As cSectionProperties
        Dim S1 As cSectionProperties
        Dim elem As cElement
        Dim beff As Object, webBeff As Object
        '4.7.5.b
        'Reduce the semicompact flangeactions )i.e. not those acting on web) to an effective section by effective breadth
        'Reduce the web acting on semi compact stresses as an effective section by deducting its effective
        'depth beff from the fully effective region and assume the residual part is fully effective and in
        'compression

        AddCalcDetails("Effective section properties, major axis, ")

        ' The first element is taken as the compression flange.
        elem = mcElements(1)
        beff = elem.Breadth
        If mS.Shape = "[]" Then
            If mRolled Then
                ' Rolled hollow sections add 3 × tweb to the limited breadth, cold-formed ones add
                ' 5 × tweb with no eps, and other hollow sections add 2 × tweb.
                beff = mMinimum(beff, 40 * mS.tweb * mEpsilon, Nothing, Nothing) + 3 * mS.tweb
            ElseIf mColdFormed Then
                beff = mMinimum(beff, 35 * mS.tweb, Nothing, Nothing) + 5 * mS.tweb
            Else
                beff = mMinimum(beff, 40 * mS.tweb * mEpsilon, Nothing, Nothing) + 2 * mS.tweb
            End If
        ElseIf mS.Shape = "I" Then
            If mWelded Then
                beff = mMinimum(beff, 13 * mS.Tflange, Nothing, Nothing) * 2 + mS.tweb
            Else
                beff = mMinimum(beff, 15 * mS.Tflange, Nothing, Nothing) * 2
            End If
        Else
            beff = mMinimum(beff, FlangeOutClass3() * mS.Tflange, Nothing, Nothing)
        End If
        AddCalcDetails(" comp. flange Beff = " & Format(beff, "0.0"))

        s2 = New cSectionProperties
        elem = Nothing
        s2.SetDimensionsByShape("I", mS.Depth, beff, mS.Tflange, mS.Bflange, mS.Tflange, If(mS.Shape = "[]", 2 * mS.tweb, mS.tweb))

        ' Mxx is scaled by 1e6 and divided by the extreme-fibre modulus, then taken linearly to
        ' the web end of the flange. xbar is measured from the bottom fibre.
        z1Tflange1 = mMxx * 1000000 / s2.Zxxt * (s2.Depth - s2.xbar - s2.Tflange1) / (s2.Depth - s2.xbar)             'stress in web at top flange
        z1Tflange2 = -mMxx * 1000000 / s2.Zxxb * (s2.xbar - s2.Tflange2) / s2.xbar             'stress in web at bottom flange

        'ASSUMES COMPRESSION FLANGE IS MOST STRESSED

        AddCalcDetails(" web stresses, f1 = " & Format(z1Tflange1, "0.0") & "  f2 = " & Format(z1Tflange2, "0.0"))

        ' The bottom-flange stress is negated again, so in the limit formula below both web
        ' stresses enter with the signs computed for a sagging moment.
        z1Tflange2 = -z1Tflange2
        If mWebIsClass4BendingXX Then
            TfE = (mS.Depth - mS.Tflange1 - mS.Tflange2)
            ' For example, f1 = f2 = 150, fy = 275, eps = 1 and tw = 8 give 120 × 8 / ((1 + 0) ×
            ' (1 + 1)) = 480 mm.
            webBeff = 120 * mEpsilon * mS.tweb / ((1 + (z1Tflange1 - z1Tflange2) / mFy) * (1 + (z1Tflange2 / z1Tflange1)))
            ' The effective web depth never exceeds the clear web depth between flanges.
            If webBeff >= TfE Then webBeff = TfE

            zw1 = 0.4 * webBeff
            zw2 = 0.6 * webBeff
            ' By similar triangles, this is the part of the clear web below the zero-stress point.
            ' For example, a 400 mm web with f1 = 150 and f2 = 100 gives 400 × 100 / 250 = 160 mm.
            TfE = TfE * z1Tflange2 / (z1Tflange1 + z1Tflange2)

            S1 = New cSectionProperties
            S1.ReducedSection(mS.Shape, mS.Depth, beff, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb, zw1, zw2, TfE)

            fncReducedZmajor = S1.Zxxt
            ' Eccentricity is the shift of the effective centroid from mid-depth. It is positive
            ' when the centroid lies below mid-depth.
            mEccy_xx = S1.Depth / 2 - S1.xbar

            AddCalcDetails(" web is class4 under pure bending")
            AddCalcDetails(" web beff = " & Format(webBeff, "0.0"))
        Else
            AddCalcDetails(" web is not class4 under pure bending")

            fncReducedZmajor = s2.Zxxt
            mEccy_xx = s2.Depth / 2 - s2.xbar

        End If


        s2 = Nothing
        S1 = Nothing


    End Function

    Private Function fncReducedZminor() As Object
        'minor axis bending
        'UB and UC with thick flanges (T > 16mm or 1.4t > 16 ) and RHS sections with tf > 16 mm may induce compression flange local twisting distortional buckling and should be considered as having the flanges in compression to be class 4 slender
        'however flanges under bending about minor axis buckling is less critical and seperate Partial Safety Factors m1=1 are applied to check formation of plastic hinges
        'for class 4 sections about minor axis EC3 does not specify effective properties to arrive at a reduced moment Mo,Rd 
        '5.5.2(6) allows this but notes lower values of moment capacity as shape factors are not applicable for non ductile instability characteristics
        '5.4.1.1(NA) to EC3 notes that effective properties for class 4 sections subject to bending about both axes need not be considered
        '4.5.3.3 of BS5950:1 2000 Note 2 notes local instability buckling should be based on the reduced modulus of 40*eps (*t under pure comp 28*eps)
        '             for compression flanges under bending in both major and minor axis.
        'Hence the appropriate limits for classes 1 to 3 for flanges on minor axis bending are given by the moment vs edge plate buckling curves
        'of 4.5.4.2 with ss=0
        Dim b As Object
        Dim z1Tflange1 As Object, z1Tflange2 As Object
        Dim Zw1, zw2, RedBreadth, TfE, beff, webBeff As Object
        Dim s1, s2 As cSectionProperties
        Dim elem As cElement
        Select Case mS.Shape
            Case "I", "["

                elem = mcElements(1)
                b = FlangeOutClass3() * elem.thickness
                RedBreadth = mMinimum(elem.Breadth, b, Nothing, Nothing)
                ' elem.Breadth of an I is one outstand, so the flange is two (plus the web if welded).
                If mS.Shape = "I" Then RedBreadth = 2 * RedBreadth + If(mWelded, mS.tweb, 0)
                s1 = New cSectionProperties
                ' Both flanges get the same reduced breadth, so the section stays symmetric and
                ' the eccentricity is zero.
                s1.SetDimensionsByShape(mS.Shape, mS.Depth, RedBreadth, mS.Tflange, RedBreadth, mS.Tflange, mS.tweb)

                fncReducedZminor = s1.Zyy
                mEccy_yy = 0

                s1 = Nothing


            Case "[]"
                ' The fourth element is used as the flange for minor-axis bending.
                elem = mcElements(4)
                beff = elem.Breadth
                If mRolled Then
                    beff = mMinimum(beff, 40 * mS.tweb * mEpsilon, Nothing, Nothing) + 3 * mS.tweb
                    ' The clear breadth deducts the same corner allowance that is added to beff.
                    RedBreadth = mS.Bflange - 3 * mS.tweb
                ElseIf mColdFormed Then
                    beff = mMinimum(beff, 35 * mS.tweb, Nothing, Nothing) + 5 * mS.tweb
                    RedBreadth = mS.Bflange - 5 * mS.tweb
                Else
                    beff = mMinimum(beff, 40 * mS.tweb * mEpsilon, Nothing, Nothing) + 2 * mS.tweb
                    RedBreadth = mS.Bflange - 2 * mS.tweb
                End If

                s1 = New cSectionProperties
                ' The hollow section is rotated so minor-axis bending uses the major-axis
                ' formulae. The webs become flanges and both flanges merge into one web of
                ' thickness 2 × Tflange.
                s1.SetDimensionsByShape("I", mS.Bflange, beff, mS.tweb, mS.Depth, mS.tweb, 2 * mS.Tflange)

                'flexure about yy is about x in standard x-x formulae etc
                z1Tflange1 = mMyy * 1000000 / s1.Zxxt * (s1.Depth - s1.xbar - s1.Tflange1) / (s1.Depth - s1.xbar)             'stress in web at top flange
                z1Tflange2 = -mMyy * 1000000 / s1.Zxxb * (s1.xbar - s1.Tflange2) / s1.xbar             'stress in web at bottom flange
                z1Tflange2 = -z1Tflange2

                If mWebIsClass4BendingYY Then
                    webBeff = 120 * mEpsilon * mS.Tflange / ((1 + (z1Tflange1 - z1Tflange2) / mFy) * (1 + (z1Tflange2 / z1Tflange1)))
                    If webBeff >= RedBreadth Then webBeff = RedBreadth

                    Zw1 = 0.4 * webBeff
                    zw2 = 0.6 * webBeff
                    TfE = RedBreadth * z1Tflange2 / (z1Tflange1 + z1Tflange2)

                    s2 = New cSectionProperties
                    s2.ReducedSection(mS.Shape, mS.Bflange, beff, mS.tweb, mS.Depth, mS.tweb, mS.Tflange, Zw1, zw2, TfE)

                    fncReducedZminor = s2.Zxxt
                    mEccy_yy = s2.Depth / 2 - s2.xbar
                Else
                    fncReducedZminor = s1.Zxxt
                    mEccy_yy = s1.Depth / 2 - s1.xbar

                End If

                s1 = Nothing
                s2 = Nothing

        End Select

    End Function

End Class
