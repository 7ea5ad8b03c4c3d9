' Classifies the plate elements of I, channel and rectangular hollow sections into classes 1 to 4
' by their breadth-to-thickness ratios, with limits scaled by mEpsilon and varied for rolled, cold
' formed and welded construction. SetSectionElements builds the elements from the section
' dimensions and the axial and bending stresses, and stores them in mcElements under the keys "1"
' to "4". SetElementClassMajorAxis then classifies each stored element for major axis bending.
' SetElementClassMinorAxis must run after it, because several minor-axis classes are copied from
' ClassMajor. Every step writes its result to the calculation log through AddCalcDetails.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class cBS5950_2000

    'BS5950-1:2000 and BS5950-2 in UK with National Annex

    Private Function FlangeOutClass2() As Object
        ' The class 2 outstand limit is 10 mEpsilon for rolled sections and 9 mEpsilon otherwise.
        If mRolled = True Then
            Return 10 * mEpsilon
        Else
            Return 9 * mEpsilon
        End If
    End Function

    ''' <summary>
    ''' The class 3 outstand limit is 15 mEpsilon for rolled sections and 13 mEpsilon otherwise. It
    ''' sits above the class 2 limit in both cases, which the ascending Select Case in
    ''' SetElementFlange relies on.
    ''' </summary>
    Private Function FlangeOutClass3() As Object
        If mRolled = True Then
            Return 15 * mEpsilon
        Else
            Return 13 * mEpsilon
        End If
    End Function

    ''' <summary>
    ''' Rolled and cold formed sections pass both a fixed limit and a limit that falls as d_t grows
    ''' to mMinimum. Any other section gets only the fixed 28 mEpsilon. The rolled check is made
    ''' first, so a section flagged both rolled and cold formed takes the rolled limits.
    ''' </summary>
    Private Function FlangeInternalClass1(ByRef d_t) As Object
        If mRolled = True Then
            Return mMinimum(28 * mEpsilon, 80 * mEpsilon - d_t, Nothing, Nothing)
        ElseIf mColdFormed Then
            Return mMinimum(26 * mEpsilon, 72 * mEpsilon - d_t, Nothing, Nothing)
        Else
            Return 28 * mEpsilon
        End If
    End Function

    ''' <summary>
    ''' The class 2 internal limit uses the same branch order as class 1. Its d_t-dependent term
    ''' falls at half the rate, 0.5 per unit of d_t.
    ''' </summary>
    Private Function FlangeInternalClass2(ByRef d_t) As Object
        If mRolled = True Then
            Return mMinimum(32 * mEpsilon, 62 * mEpsilon - 0.5 * d_t, Nothing, Nothing)
        ElseIf mColdFormed Then
            Return mMinimum(28 * mEpsilon, 54 * mEpsilon - 0.5 * d_t, Nothing, Nothing)
        Else
            Return 32 * mEpsilon
        End If
    End Function

    ''' <summary>
    ''' A cold formed section returns 35 times mEpsilon before mS.Fabricated is tested.
    ''' </summary>
    Private Function FlangeInternalClass3() As Object
        'Not implemented full section 4.2 only case covered is for internal elements
        If mColdFormed = True Then
            Return 35 * mEpsilon
        ElseIf mS.Fabricated = False Then
            'assumes rolled sections
            Return 40 * mEpsilon
        Else
            Return 40 * mEpsilon
        End If
    End Function

    ''' <summary>
    ''' Builds up to four cElement plates, two flanges and one or two webs, each with a breadth, a
    ''' thickness and the stresses at its two ends. These elements are what the classification
    ''' methods read back by key.
    ''' </summary>
    Private Sub SetSectionElements()
        Dim Element As cElement
        Dim p01 As Object
        Dim p02 As Object
        Dim p04 As Object
        Dim p05 As Object
        Dim p07 As Object
        Dim p08 As Object
        Dim p09 As Object
        Dim p12 As Object
        Dim p10 As Object
        Dim p11 As Object
        Dim p17 As Object
        Dim p19 As Object
        Dim p20 As Object
        Dim p06 As Object
        Dim p21 As Object
        Dim p22 As Object
        Dim fxx_major As Object    'extreme fibre strain for section in x-x compression
        Dim fyy_major As Object
        Dim fxx_minor As Object    'extreme fibre strain for section in y-y compression
        Dim fyy_minor As Object
        Dim Fxx_1 As Object    'extreme fibre strain for element in x-x compression
        Dim Fyy_1 As Object    'extreme fibre strain for element in y-y compression

        ' Circular hollow sections return here before mcElements is reset, so the collection keeps
        ' whatever it held before the call.
        If mS.Shape = "O" Then Exit Sub     'no elements in CHS, section is single element

        'we will ignore any curvature in corners of 'I', 'H' and 'CHS' sections

        'The x-x axis will always pass perpendicularly through the flange of an I section. 
        'Therfore web and top flange will be under compression for one bending axis, 
        'and web and bottom flange will be under compression for the other bending axis

        '------------------------------------------------------------------------
        'find the strain at the extremeties flanges
        fxx_major = mMxx * 1000000 / mS.Zmajor    'M/Z = M/Ixx * d / 2
        ' Extreme fibre bending stresses come from the moment scaled by 10^6 and divided by the
        ' relevant section modulus. The minor axis uses separate left and right moduli.
        fyy_major = mMxx * 1000000 / mS.Zmajor
        fxx_minor = mMyy * 1000000 / mS.ZminorLeft
        fyy_minor = mMyy * 1000000 / mS.ZminorRight

        If mS.Shape = "[]" Then
            ' Bending stress falls linearly from the extreme fibre, so it is scaled to the inner
            ' edge of the plate. For example, with Depth 400, Tflange 20 and fxx_major 100, an RHS
            ' gives 100 × 340 / 400 = 85. Other shapes give 100 × 360 / 400 = 90.
            Fxx_1 = fxx_major * (mS.Depth - 3 * mS.Tflange) / mS.Depth
            Fyy_1 = fyy_minor * (mS.Bflange - 3 * mS.tweb) / mS.Bflange
        Else
            Fxx_1 = fxx_major * (mS.Depth - 2 * mS.Tflange) / mS.Depth
            Fyy_1 = fyy_minor * (mS.Bflange - 2 * mS.tweb) / mS.Bflange
        End If

        'flanges of I and channel sections
        p01 = mfax + fxx_major - fxx_minor
        p02 = mfax + fxx_major + fyy_minor
        p04 = mfax - fyy_major - fxx_minor
        p05 = mfax - fyy_major + fyy_minor

        'web of I section
        p21 = mfax + Fxx_1
        p22 = mfax - Fxx_1

        'web of channel section
        p08 = mfax + Fxx_1 - fxx_minor
        p12 = mfax - Fxx_1 - fxx_minor

        'flanges of rhs
        p07 = mfax + fxx_major - Fyy_1
        p10 = mfax + fxx_major + Fyy_1
        p09 = mfax - fyy_major - Fyy_1
        p17 = mfax - fyy_major + Fyy_1

        'webs of rhs
        p19 = mfax + Fxx_1 - fxx_minor
        p11 = mfax + Fxx_1 + fyy_minor
        p20 = mfax - Fxx_1 - fxx_minor
        p06 = mfax - Fxx_1 + fyy_minor

        ' The collection is rebuilt on every call, so elements from an earlier section or load
        ' case are discarded.
        mcElements = Nothing
        mcElements = New Collection

        'left or top flange -------------------------------------------------------
        Element = New cElement
        Element.Length = mS.Bflange1

        If mS.Shape = "[]" Then
            If mColdFormed = True Then
                ' RHS flange breadth takes off 5, 3 or 2 web thicknesses for cold formed, rolled
                ' and other sections respectively.
                Element.Breadth = mS.Bflange - 5 * mS.tweb
            ElseIf mRolled = True Then
                Element.Breadth = mS.Bflange - 3 * mS.tweb
            Else
                Element.Breadth = mS.Bflange - 2 * mS.tweb
            End If
        ElseIf mS.Shape = "I" Then
            'cannot tell whether section is fabricated or rolled from database
            'but assumes mWelded tick paired with fabricated tick
            If mWelded = True Then
                Element.Breadth = (mS.Bflange1 - mS.tweb) / 2
            Else
                Element.Breadth = mS.Bflange1 / 2
            End If
        Else
            Element.Breadth = mS.Bflange1
        End If

        Element.thickness = mS.Tflange1

        ' Stress1 and Stress2 are set only for the I, "[" and "[]" shapes. Any other shape leaves
        ' them at whatever cElement starts with.
        If mS.Shape = "I" Then
            Element.Stress1 = (p01 + p02) / 2  'stress at the 'centre-line' of web
            Element.Stress2 = p02
        ElseIf mS.Shape = "[" Then
            Element.Stress1 = p01
            Element.Stress2 = p02
        ElseIf mS.Shape = "[]" Then
            Element.Stress1 = p07
            Element.Stress2 = p10
        End If

        ' RHS flanges are supported by a web at both edges, so they are internal. Every other
        ' flange is an outstand.
        If mS.Shape = "[]" Then
            Element.Internal = True
        Else
            Element.Outstand = True
        End If

        ' Keys "1" to "4" are how every later method finds the elements. Adding a second element
        ' with an existing key would raise an error, so each key is added once per call. Setting
        ' Element to Nothing afterwards releases only the local reference.
        mcElements.Add(Element, "1")
        Element = Nothing

        'right or bottom flange - ---------------------------------------------------
        Element = New cElement
        ' This bottom or right flange mirrors the first one, using Bflange2 and Tflange2 and the
        ' p04/p05 or p09/p17 stresses.
        Element.Length = mS.Bflange2

        If mS.Shape = "[]" Then
            If mColdFormed = True Then
                Element.Breadth = mS.Bflange - 5 * mS.tweb
            ElseIf mRolled = True Then
                Element.Breadth = mS.Bflange - 3 * mS.tweb
            Else
                Element.Breadth = mS.Bflange - 2 * mS.tweb
            End If
        ElseIf mS.Shape = "I" Then
            If mWelded = True Then
                Element.Breadth = (mS.Bflange2 - mS.tweb) / 2
            Else
                Element.Breadth = mS.Bflange2 / 2
            End If
        Else
            Element.Breadth = mS.Bflange2
        End If

        Element.thickness = mS.Tflange2
        If mS.Shape = "I" Then
            Element.Stress1 = (p04 + p05) / 2  'stress at the 'centre-line' of web
            Element.Stress2 = p05
        ElseIf mS.Shape = "[" Then
            Element.Stress1 = (p04)
            Element.Stress2 = p05
        ElseIf mS.Shape = "[]" Then
            Element.Stress1 = p09
            Element.Stress2 = p17
        End If

        If mS.Shape = "[]" Then
            Element.Internal = True
        Else
            Element.Outstand = True
        End If

        mcElements.Add(Element, "2")
        Element = Nothing

        'web main--------------------------------------------------------------
        Element = New cElement
        Element.Length = mS.Depth - mS.Tflange1 - mS.Tflange2  '  section depth minus both flanges
        If mS.Shape = "[]" Then
            If mColdFormed = True Then
                Element.Breadth = mS.Depth - 5 * mS.Tflange
            ElseIf mRolled = True Then
                Element.Breadth = mS.Depth - 3 * mS.Tflange
            Else
                Element.Breadth = mS.Depth - 2 * mS.Tflange
            End If
        Else
            ' For non-RHS shapes, the clear web depth also subtracts the two root radii.
            Element.Breadth = mS.Depth - mS.Tflange1 - mS.Tflange2 - 2 * mS.radius
        End If
        Element.thickness = mS.tweb

        If mS.Shape = "I" Then
            Element.Stress1 = p21
            Element.Stress2 = p22
        ElseIf mS.Shape = "[" Then
            Element.Stress1 = p08
            Element.Stress2 = p12
        ElseIf mS.Shape = "[]" Then
            Element.Stress1 = p19
            Element.Stress2 = p20
        End If

        ' A web is held at both ends by the flanges, so it is always internal.
        Element.Internal = True

        mcElements.Add(Element, "3")
        Element = Nothing

        'web2 (RHS)--------------------------------------------------------------------
        If mS.Shape = "[]" Then

            Element = New cElement
            Element.Length = mS.Depth - mS.Tflange1 - mS.Tflange2  '  section depth minus both flanges
            If mColdFormed = True Then
                Element.Breadth = mS.Depth - 5 * mS.Tflange
            ElseIf mRolled = True Then
                Element.Breadth = mS.Depth - 3 * mS.Tflange
            Else
                Element.Breadth = mS.Depth - 2 * mS.Tflange
            End If
            Element.thickness = mS.tweb
            Element.Stress1 = p11
            Element.Stress2 = p06
            Element.Internal = True

            mcElements.Add(Element, "4")
            Element = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Classifies the flanges (keys "1" and "2") and the web (key "3"), plus the second web (key
    ''' "4") for an RHS. It fetches each element by key and writes its ClassMajor to the calculation
    ''' log.
    ''' </summary>
    Private Sub SetElementClassMajorAxis()
        Dim Element As cElement

        Call AddCalcDetails("classification for major axis bending")

        'flange1 -------------------------------------------------------------------------
        Element = mcElements("1")
        SetElementFlange(Element)
        Call AddCalcDetails(" top flange, class = " & Element.ClassMajor)
        Element = Nothing
        'flange2 -------------------------------------------------------------------------
        Element = mcElements("2")
        SetElementFlange(Element)
        Call AddCalcDetails(" bot flange, class = " & Element.ClassMajor)
        Element = Nothing
        'web --------------------------------------------------------------------------
        Element = mcElements("3")
        SetElementWebMajor(Element)
        Call AddCalcDetails(" web, class = " & Element.ClassMajor)
        Element = Nothing

        If mS.Shape = "[]" Then
            'web2 --------------------------------------------------------------------------
            Element = mcElements("4")
            SetElementWebMajor(Element)
            Call AddCalcDetails(" RHS web2, class = " & Element.ClassMajor)
            Element = Nothing
        End If

    End Sub

    Private Sub SetElementClassMinorAxis()
        Dim Element As cElement

        Call AddCalcDetails("Classification for minor axis bending")

        'minor axis bending - child elements are flanges 
        'I sections
        'rectangle hollow
        Select Case mS.Shape
            Case "I", "["
                mcElements("1").ClassMinor = mcElements("1").ClassMajor
                mcElements("2").ClassMinor = mcElements("2").ClassMajor
                Call AddCalcDetails(" flange1, class = " & mcElements("1").ClassMinor)
                Call AddCalcDetails(" flange2, class = " & mcElements("2").ClassMinor)
            Case "[]"
                'flange1 -------------------------------------------------------------------------
                Element = mcElements("3")
                SetElementFlangeMinor(Element)
                Call AddCalcDetails(" RHS top flange, class = " & Element.ClassMinor)
                Element = Nothing

                'flange2 -------------------------------------------------------------------------
                Element = mcElements("4")
                SetElementFlangeMinor(Element)
                Call AddCalcDetails(" RHS bottom flange, class = " & Element.ClassMinor)
                Element = Nothing
        End Select

        'web --------------------------------------------------------------------------
        'I section web under pure compression class=1
        'rectangle hollow 
        Select Case mS.Shape
            Case "I"
                Dim w As Object
                w = mcElements("3")
                w.ClassMinor = 1
                Call AddCalcDetails(" I web, class = " & w.ClassMinor)
                w = Nothing
            Case "["
                Dim w As Object
                w = mcElements("3")
                w.ClassMinor = w.ClassMajor
                Call AddCalcDetails(" [ web, class = " & w.ClassMinor)
                w = Nothing
            Case "[]"
                Element = mcElements("1")
                Element.ClassMinor = Element.ClassMajor
                Call AddCalcDetails(" RHS web1, class = " & Element.ClassMinor)
                Element = Nothing
                'web2 --------------------------------------------------------------------------
                Element = mcElements("2")
                Element.ClassMinor = Element.ClassMajor
                Call AddCalcDetails(" RHS web2, class = " & Element.ClassMinor)
                Element = Nothing
        End Select

    End Sub

    ''' <summary>
    ''' Works out the breadth-to-thickness ratio and compares it with limits in ascending order. The
    ''' first limit the ratio does not exceed sets ClassMajor, and anything above the class 3 limit
    ''' becomes class 4. Shapes other than I, "[" and "[]" leave ClassMajor unchanged. Because obj
    ''' is a reference type, the change is visible to the caller and to mcElements.
    ''' </summary>
    Private Sub SetElementFlange(ByRef obj As cElement)
        'sets the class of a cElement based on its width/thickness ratio
        Dim Element As cElement
        Dim d_t As Object

        Element = obj

        ' A zero thickness would make this division fail or give an infinite ratio, which would
        ' then fall through to class 4.
        d_t = Element.Breadth / Element.thickness 'depth to thickness ratio

        Select Case mS.Shape
            Case "I", "["
                'outstand 
                Select Case d_t
                    Case Is <= FlangeOutClass1()
                        Element.ClassMajor = 1
                    Case Is <= FlangeOutClass2()
                        Element.ClassMajor = 2
                    Case Is <= FlangeOutClass3()
                        Element.ClassMajor = 3
                    Case Else
                        Element.ClassMajor = 4
                End Select
            Case "[]"
                'internal element
                Select Case d_t
                    ' The class 1 and class 2 internal limits depend on d_t itself, so they are
                    ' worked out again for each element rather than held as constants.
                    Case Is <= FlangeInternalClass1(d_t)
                        Element.ClassMajor = 1
                    Case Is <= FlangeInternalClass2(d_t)
                        Element.ClassMajor = 2
                    ' The class 3 internal limit does not depend on d_t. For cold formed sections
                    ' it is 35 mEpsilon, and for all others it is 40 mEpsilon.
                    Case Is <= FlangeInternalClass3()
                        Element.ClassMajor = 3
                    Case Else
                        Element.ClassMajor = 4
                End Select
        End Select

        Element = Nothing

    End Sub

End Class
