Option Strict Off
Option Explicit On

Imports System.Math

Partial Friend Class cBS5950_2000

    Private mWebIsClass4BendingXX As Boolean
    Private mWebIsClass4BendingYY As Boolean
    Private mEccy_xx As Object
    Private mEccy_yy As Object

    'CLASSIFICATION OF SECTIONS
    'if it's an internal element, pass the web depth Dw
    'if it's an outstand element, pass the outstand Lek

    'Classification of Elements, assembled in a single routine

#Region " set element classes"
    ''' <summary>
    ''' Besides setting ClassMajor, this sets mWebIsClass4BendingXX, which fncReducedZmajor reads,
    ''' so this must run first.
    ''' </summary>
    Private Sub SetElementWebMajor(ByRef elem As cElement)
        'classifies the web element

        Dim c As Single

        'requires calculation of r1 and r2 (Table 11) and c (Table12)
        Dim r1 As Object
        Dim r2 As Object

        Select Case mS.Shape
            Case "I" : r1 = fnc_r1_UB() : r2 = fnc_r2()
            Case "[]" : r1 = fnc_r1_RHS("XX") : r2 = fnc_r2()
        End Select

        ' The channel web is classified on c alone, so r1 and r2 are not logged.
        If Not mS.Shape = "[" Then
            AddCalcDetails("Tables 11 or 12. Web, r1 = " & Format(r1, "0.00") & "  r2 = " & Format(r2, "0.00"))
        End If

        With elem
            c = CSng(.Breadth / .thickness)

            Dim x As Single

            Select Case mS.Shape
                Case "I"                                    'UB or UC
                    x = c
                    ' The limits are tested in ascending order, and the first one met sets the
                    ' class.
                    If x <= WebIClass1(r1, r2) Then
                        .ClassMajor = 1
                    ElseIf x <= WebIClass2(r1, r2) Then
                        .ClassMajor = 2
                    ElseIf x <= WebIClass3(r1, r2) Then
                        .ClassMajor = 3
                    Else
                        .ClassMajor = 4
                    End If
                    'set flag to indicate web is class 4 when sect'n in major axis bending
                    If c > 120 * mEpsilon Then
                        mWebIsClass4BendingXX = True
                    Else
                        mWebIsClass4BendingXX = False
                    End If

                Case "["
                    ' The channel web is only ever class 1 or class 4, and exactly 40*epsilon
                    ' counts as class 4.
                    If c < 40 * mEpsilon Then
                        .ClassMajor = 1
                        mWebIsClass4BendingXX = False
                    Else
                        .ClassMajor = 4
                        mWebIsClass4BendingXX = True
                    End If

                Case "[]"
                    x = c
                    If x <= WebRHSClass1(r1, r2) Then
                        .ClassMajor = 1
                    ElseIf x <= WebRHSClass2(r1, r2) Then
                        .ClassMajor = 2
                    ElseIf x <= WebRHSClass3(r1, r2) Then
                        .ClassMajor = 3
                    Else
                        .ClassMajor = 4
                    End If
                    'set flag to indicate web is class 4 when sect'n in major axis bending
                    If Not mColdFormed Then
                        'not cold formed
                        If c > 120 * mEpsilon Then
                            mWebIsClass4BendingXX = True
                        Else
                            mWebIsClass4BendingXX = False
                        End If

                    Else
                        'cold formed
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
        ' The web depth is the clear depth between root radii, and mFc in kN is converted to N.
        ' For example, 500 kN on a 400 x 10 web at fy 275 gives 0.45.
        fnc_r1_UB = (mFc * 1000 / ((mS.Depth - 2 * mS.Tflange - 2 * mS.radius) * mS.tweb * mFy))
        ' r1 is held in the range -0.999 to 1 so it never reaches -1.
        If fnc_r1_UB <= -1 Then
            fnc_r1_UB = -0.999
        ElseIf fnc_r1_UB > 1 Then
            fnc_r1_UB = 1
        End If
    End Function
    Private Function fnc_r1_RHS(ByRef axis_xx_or_yy As String) As Object

        'include the calcs to accomodate bending about either major or minor axis
        'the web depth and web thickness are reversed accordingly

        Dim c As Object, Tw As Object
        Select Case UCase(axis_xx_or_yy)
            Case "XX" : c = (mS.Depth - 2 * mS.Tflange) : Tw = (mS.tweb)
            Case "YY" : c = (mS.Bflange - 2 * mS.tweb) : Tw = (mS.Tflange)
        End Select
        ' The factor 2 counts both webs of the hollow section. About YY, the flange breadth
        ' between webs and the flange thickness take the web's place.
        fnc_r1_RHS = (mFc * 1000 / (2 * c * Tw * mFy))

        If fnc_r1_RHS <= -1 Then
            fnc_r1_RHS = -0.999
        ElseIf fnc_r1_RHS > 1 Then
            fnc_r1_RHS = 1
        End If

    End Function

    Private Function fnc_r2() As Object
        ' Unlike r1, r2 is not limited.
        fnc_r2 = (mFc * 1000 / (mS.Area * mFy))
    End Function
    Private Sub SetElementFlangeMinor(ByRef elem As cElement)
        'classifies the flange element
        Dim c As Object
        With elem

            Select Case mS.Shape
                Case "I", "["
                    c = (.Breadth / .thickness)
                    If c <= FlangeOutClass1() Then
                        .ClassMinor = 1
                    ElseIf c <= FlangeOutClass2() Then
                        .ClassMinor = 2
                    ElseIf c <= FlangeOutClass3() Then
                        .ClassMinor = 3
                    Else
                        .ClassMinor = 4
                    End If
                Case "[]"
                    c = (.Breadth / .thickness)
                    If c <= FlangeInternalClass1(.Breadth / .thickness) Then
                        .ClassMinor = 1
                    ElseIf c <= FlangeInternalClass2(.Breadth / .thickness) Then
                        .ClassMinor = 2
                    ElseIf c <= FlangeInternalClass3() Then
                        .ClassMinor = 3
                    Else
                        .ClassMinor = 4
                    End If
            End Select

        End With

    End Sub
#End Region

#Region " effective section properties"

    Private Function fncReducedZmajor()
        AddCalcDetails("Effective section properties, major axis, ")

        'flanges
        With CType(mcElements(1), cElement) 'comp. flange
            Dim Beff As Object
            Beff = .Breadth
            If mS.Shape = "[]" Then
                If mRolled Then
                    ' For the hollow section, Beff is the capped flat width plus an allowance of
                    ' web thicknesses for the corners, which depends on how the section is made.
                    Beff = mMinimum(Beff, 40 * mS.tweb * mEpsilon, Nothing, Nothing) + 3 * mS.tweb
                ElseIf mColdFormed Then
                    Beff = mMinimum(Beff, 35 * mS.tweb, Nothing, Nothing) + 5 * mS.tweb
                Else
                    Beff = mMinimum(Beff, 40 * mS.tweb * mEpsilon, Nothing, Nothing) + 2 * mS.tweb
                End If
            ElseIf mS.Shape = "I" Then
                If mWelded Then
                    Beff = mMinimum(Beff, 13 * mS.Tflange, Nothing, Nothing) * 2 + mS.tweb
                Else
                    Beff = mMinimum(Beff, 15 * mS.Tflange, Nothing, Nothing) * 2
                End If
            Else
                Beff = mMinimum(Beff, FlangeOutClass3() * mS.Tflange, Nothing, Nothing)
            End If

            AddCalcDetails(" comp. flange Beff = " & Format(Beff, "0.0"))
            'the tensioned flange is full width

            'set up a cSectionProperties object to calculate the effective elastic modulus
            Dim c, d As Object
            Dim web As Object
            With New cSectionProperties
                ' Both webs of a hollow section are lumped into one web of thickness 2*tweb.
                If mS.Shape = "[]" Then
                    web = 2 * mS.tweb
                Else
                    web = mS.tweb
                End If

                .SetDimensionsByShape("I", mS.Depth, Beff, mS.Tflange, mS.Bflange, mS.Tflange, web)

                ' Now calculate the web stresses
                ' f1/f2 = (D-x-T2)/(x-T1)         -->    f2 = - f1(x-T)/(D-x-T)
                ' Mxx = f1(a11)(x-T1) - f2(a12)(D-x-T2)
                ' Mxx = f1(a11)(x-T1) + f1(x-T1)(D-x-T2)/(D-x-T1)

                c = (mMxx * 1000000 / .Zxxt) * (.Depth - .xbar - .Tflange1) / (.Depth - .xbar)
                d = (-mMxx * 1000000 / .Zxxb) * (.xbar - .Tflange2) / .xbar

                AddCalcDetails(" web stresses, f1 = " & Format(c, "0.0") & "  f2 = " & Format(d, "0.0"))

                'need a -ve value for reduction method calcs
                d = -d

                Dim bWeb As Object
                If mWebIsClass4BendingXX Then
                    'reduce the web. depth
                    'choose to replace BS5950 approach by Eurocode approach
                    Dim DD As Object
                    DD = (mS.Depth - mS.Tflange1 - mS.Tflange2)
                    ' The reduced web depth is 120*epsilon*t divided by two stress-ratio factors
                    ' and capped at the clear depth DD. For example, epsilon = 1, tw = 8, f1 =
                    ' 200, f2 = 100 and fy = 275 give 960 / (1.364 * 1.5), about 469 mm.
                    bWeb = 120 * mEpsilon * mS.tweb / ((1 + (c - d) / mFy) * (1 + d / c))
                    If bWeb >= DD Then
                        bWeb = DD
                    End If

                    Dim dTen As Object
                    ' 40% of the effective web is placed on the tension side and 60% on the
                    ' compression side.
                    dTen = 0.4 * bWeb
                    Dim dComp As Object
                    dComp = 0.6 * bWeb
                    'neutral axis, to define linear varying stress block
                    Dim Dnc As Object
                    ' The stress varies linearly from f1 to -f2 over DD, so this is the distance
                    ' from the f2 edge to zero stress. For example, DD = 300, f1 = 200 and f2 =
                    ' 100 give 100 mm.
                    Dnc = (DD * d) / (c + d)

                    'now calculate the reduced sect'n properties
                    Dim k As New cSectionProperties
                    k.ReducedSection(mS.Shape, mS.Depth, Beff, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb, dTen, dComp, Dnc)
                    fncReducedZmajor = k.Zxxt
                    ' This is the eccentricity of the reduced section's centroid from mid-depth.
                    mEccy_xx = (k.Depth / 2 - k.xbar)
                    AddCalcDetails(" web is class4 under pure bending")
                    AddCalcDetails(" web beff = " & Format(bWeb, "0.0"))
                Else
                    AddCalcDetails(" web is not class4 under pure bending")
                    'web full depth, effective thickness
                    'compression region of web is less than 120 * epsilon
                    'so use total web depth
                    fncReducedZmajor = .Zxxt
                    mEccy_xx = (.Depth / 2 - .xbar)

                End If


            End With

        End With
    End Function
    Private Function fncReducedZminor()
        'minor axis bending

        Select Case mS.Shape
            Case "I", "["
                'flange. effective breadth      width of flange is 2 x its effective flange width
                'i.e. the tension plus compression stress blocks
                'flange width
                With CType(mcElements(1), cElement)
                    Dim bSect As Object
                    bSect = FlangeOutClass3() * .thickness
                    'now select the least value
                    Dim d As Object
                    d = mMinimum(.Breadth, bSect, Nothing, Nothing)
                    ' An I's .Breadth is one outstand, so the flange is two, plus the web if welded.
                    If mS.Shape = "I" Then d = 2 * d + If(mWelded, mS.tweb, 0)

                    'now readjust the section's flange widths
                    Dim k As New cSectionProperties
                    k.SetDimensionsByShape(mS.Shape, mS.Depth, d, mS.Tflange, d, mS.Tflange, mS.tweb)
                    fncReducedZminor = k.Zyy
                    mEccy_yy = 0
                End With
            Case "[]"
                'flange. effective breadth
                With CType(mcElements(4), cElement)
                    Dim bf As Object
                    Dim Beff As Object
                    Beff = .Breadth
                    If mRolled Then
                        Beff = mMinimum(Beff, 40 * mS.tweb * mEpsilon, Nothing, Nothing) + 3 * mS.tweb
                        ' bf is the flat flange width, less the same corner allowance added to
                        ' Beff.
                        bf = mS.Bflange - 3 * mS.tweb
                    ElseIf mColdFormed Then
                        Beff = mMinimum(Beff, 35 * mS.tweb, Nothing, Nothing) + 5 * mS.tweb
                        bf = mS.Bflange - 5 * mS.tweb
                    Else
                        Beff = mMinimum(Beff, 40 * mS.tweb * mEpsilon, Nothing, Nothing) + 2 * mS.tweb
                        bf = mS.Bflange - 2 * mS.tweb
                    End If


                    'the tensioned flange is full width

                    'set up a cSectionProperties object to calculate the effective elastic modulus
                    Dim c, d As Object
                    With New cSectionProperties

                        ' For minor axis bending the hollow section is turned through 90 degrees.
                        ' The webs act as flanges of thickness tweb, and the two flanges form one
                        ' web of thickness 2*Tflange.
                        .SetDimensionsByShape("I", mS.Bflange, Beff, mS.tweb, mS.Depth, mS.tweb, 2 * mS.Tflange)

                        ' Now calculate the web flange stresses


                        c = (mMyy * 1000000 / .Zxxt) * (.Depth - .xbar - .Tflange1) / (.Depth - .xbar)
                        d = (-mMyy * 1000000 / .Zxxb) * (.xbar - .Tflange2) / .xbar

                        Dim bFlange As Object
                        If mWebIsClass4BendingYY Then
                            'reduce the web. depth
                            bFlange = 120 * mEpsilon * mS.Tflange / ((1 + (c - d) / mFy) * (1 + d / c))

                            If bFlange >= bf Then
                                bFlange = bf
                            End If

                            Dim dTen As Object
                            dTen = 0.4 * bFlange
                            Dim dComp As Object
                            dComp = 0.6 * bFlange
                            'neutral axis, to define linear varying stress block
                            Dim Dnc As Object
                            Dnc = (bf * d) / (c + d)

                            'now calculate the reduced sect'n properties
                            Dim k As New cSectionProperties
                            k.ReducedSection(mS.Shape, mS.Bflange, Beff, mS.tweb, mS.Depth, mS.tweb, mS.Tflange, dTen, dComp, Dnc)

                            fncReducedZminor = k.Zxxt
                            mEccy_yy = (k.Depth / 2 - k.xbar)
                        Else
                            fncReducedZminor = .Zxxt
                            mEccy_yy = (.Depth / 2 - .xbar)
                        End If
                    End With
                End With
        End Select
    End Function

#End Region

End Class
