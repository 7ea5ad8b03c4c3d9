' Builds the plate elements of a section from its bending moments and section properties, then
' grades each element by its breadth-to-thickness ratio against limits that scale with mEpsilon.
' SetSectionElements works out edge stresses from mfax, mMxx, mMyy and the section moduli, and
' fills mcElements under the keys "1" (top flange), "2" (bottom flange), "3" (web) and, for "[]"
' only, "4". SetElementClassMajorAxis then grades those elements and logs each class through
' AddCalcDetails. SetElementClassMinorAxis copies several major-axis classes, so it has to run
' after the major pass. Every limit helper chooses its factors from mRolled, mColdFormed or
' mS.Fabricated.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class cBS5950_2000
#Region "variables"

    ''' <summary>
    ''' Used only for "I" shapes: when set, tweb is taken off each flange before it is halved into
    ''' an outstand width.
    ''' </summary>
    Private mWelded As Boolean

#End Region


    'Internal - RHS webs  -----------------------------------------------------------------
    Private Function WebRHSClass3(ByRef R1, ByRef r2)
        ' The rolled branch and the final Else use the same 120 and 40 factors; only mColdFormed
        ' switches to 105 and 35. R1 takes no part in the result.
        If mRolled Then
            WebRHSClass3 = mMaximum(120 * mEpsilon / (1 + 2 * r2), 40 * mEpsilon, Nothing, Nothing)
        ElseIf mColdFormed Then
            WebRHSClass3 = mMaximum(105 * mEpsilon / (1 + 2 * r2), 35 * mEpsilon, Nothing, Nothing)
        Else
            WebRHSClass3 = mMaximum(120 * mEpsilon / (1 + 2 * r2), 40 * mEpsilon, Nothing, Nothing)
        End If
    End Function

    '---RHS outstand flanges----------------------------------------------------------------
    Private Function FlangeOutClass1()
        ' Outstand limits compare against Breadth / thickness and differ only by whether mRolled
        ' is set; for example, with mEpsilon = 1, a rolled flange reaches class 1 up to a ratio of
        ' 9 and a non-rolled one up to 8.
        If mRolled Then
            FlangeOutClass1 = 9 * mEpsilon
        Else
            FlangeOutClass1 = 8 * mEpsilon
        End If
    End Function
    ''' <summary>
    ''' Class 2 outstand limit; the rolled value is one unit of mEpsilon above the non-rolled one,
    ''' matching class 1.
    ''' </summary>
    Private Function FlangeOutClass2()
        If mRolled Then
            FlangeOutClass2 = 10 * mEpsilon
        Else
            FlangeOutClass2 = 9 * mEpsilon
        End If
    End Function
    ''' <summary>
    ''' Class 3 outstand limit; a ratio above it falls through to class 4 in SetElementFlange.
    ''' </summary>
    Private Function FlangeOutClass3()
        If mRolled Then
            FlangeOutClass3 = 15 * mEpsilon
        Else
            FlangeOutClass3 = 13 * mEpsilon
        End If
    End Function

    ''' <summary>
    ''' d_t is the element's own ratio, so the limit falls as the ratio rises. For example, rolled
    ''' with mEpsilon = 1 and d_t = 30 gives mMinimum(28, 50). When neither mRolled nor mColdFormed
    ''' is set, d_t is ignored.
    ''' </summary>
    Private Function FlangeInternalClass1(ByRef d_t)
        If mRolled Then
            FlangeInternalClass1 = mMinimum(28 * mEpsilon, 80 * mEpsilon - d_t, Nothing, Nothing)
        ElseIf mColdFormed Then
            FlangeInternalClass1 = mMinimum(26 * mEpsilon, 72 * mEpsilon - d_t, Nothing, Nothing)
        Else
            FlangeInternalClass1 = 28 * mEpsilon
        End If
    End Function
    ''' <summary>
    ''' Same pattern as class 1, with half of d_t subtracted. For example, rolled with mEpsilon = 1
    ''' and d_t = 30 gives mMinimum(32, 47), so a ratio of 30 passes as class 2 after failing class
    ''' 1 at 28.
    ''' </summary>
    Private Function FlangeInternalClass2(ByRef d_t)
        If mRolled Then
            FlangeInternalClass2 = mMinimum(32 * mEpsilon, 62 * mEpsilon - 0.5 * d_t, Nothing, Nothing)
        ElseIf mColdFormed Then
            FlangeInternalClass2 = mMinimum(28 * mEpsilon, 54 * mEpsilon - 0.5 * d_t, Nothing, Nothing)
        Else
            FlangeInternalClass2 = 32 * mEpsilon
        End If
    End Function
    ''' <summary>
    ''' Takes no ratio argument, unlike the class 1 and 2 internal limits.
    ''' </summary>
    Private Function FlangeInternalClass3()
        ' A section not marked fabricated gets 40 * mEpsilon unless mColdFormed is set, in which
        ' case it gets 35 * mEpsilon.
        If mS.Fabricated = False And mColdFormed = False Then
            FlangeInternalClass3 = 40 * mEpsilon
        ElseIf mColdFormed = True Then
            FlangeInternalClass3 = 35 * mEpsilon
        Else
            FlangeInternalClass3 = 40 * mEpsilon
        End If
    End Function

    ''' <summary>
    ''' Rebuilds mcElements from the current loads. Both classification passes read its keyed
    ''' entries, so this must run first.
    ''' </summary>
    Private Sub SetSectionElements()
        Dim Ftop, FBot, FmidTop, FMidBot, FTop2, FbotInt, FTop2Mid, FBotint2
        Dim Dtop, DBot, DmidBot, DCentreBot
        Dim Atop, ACentreTop, AmidBot, ACentreBot, ATop2Mid, ABot2Mid, ATop3, ATop3Mid, ABot3, ABot3mid
        ' For shape "O" nothing is computed and mcElements is left as it was.
        Select Case mS.Shape
            Case "O"
                'do nothing
            Case Else
                ' The 1000000 factor scales the moment before dividing by the modulus. For
                ' example, mMxx = 100 and Zmajor = 500000 give Atop = 200. DCentreBot is the same
                ' value under another name.
                Atop = mMxx * 1000000 / mS.Zmajor
                DCentreBot = mMxx * 1000000 / mS.Zmajor
                ACentreTop = mMyy * 1000000 / mS.ZminorLeft
                AmidBot = mMyy * 1000000 / mS.ZminorRight
                If mS.Shape = "[]" Then
                    ' Scales the extreme-fibre stress down to the web end by depth ratio. With
                    ' Depth = 300 and Tflange = 15 on an "I", DmidBot = 200 * 270 / 300 = 180.
                    ' "[]" removes three thicknesses instead of two.
                    DmidBot = Atop * (mS.Depth - (3 * mS.Tflange)) / mS.Depth
                    ACentreBot = AmidBot * (mS.Bflange - (3 * mS.tweb)) / mS.Bflange
                Else
                    DmidBot = Atop * (mS.Depth - (2 * mS.Tflange)) / mS.Depth
                    ACentreBot = AmidBot * (mS.Bflange - (2 * mS.tweb)) / mS.Bflange
                End If
                ' Corner stresses combine mfax with major-axis stress (sign gives top or bottom)
                ' and minor-axis stress (ACentreTop subtracted, AmidBot added). For example, mfax
                ' = 10, Atop = 200 and ACentreTop = AmidBot = 50 give Ftop = 160 and FBot = 260.
                Ftop = mfax + Atop - ACentreTop
                FBot = mfax + Atop + AmidBot
                FTop2 = mfax - DCentreBot - ACentreTop
                FbotInt = mfax - DCentreBot + AmidBot

                ' The same combinations at the web ends, using the reduced DmidBot in place of the
                ' full extreme-fibre stress.
                FmidTop = mfax + DmidBot
                FMidBot = mfax - DmidBot
                FTop2Mid = mfax + DmidBot - ACentreTop
                FBotint2 = mfax - DmidBot - ACentreTop


                'RHS plate 1 top
                ATop3 = mfax + Atop - ACentreBot
                'RHS plate 1 mid top
                ATop3Mid = mfax + Atop + ACentreBot
                'RHS plate 2 bot
                ABot3 = mfax - DCentreBot - ACentreBot
                'RHS plate 2 mid bot
                ABot3mid = mfax - DCentreBot + ACentreBot

                'RHS top 1
                Dtop = mfax + DmidBot - ACentreTop
                'plate 4 top
                ATop2Mid = mfax + DmidBot + AmidBot
                'RHS bot 1
                DBot = mfax - DmidBot - ACentreTop
                'plate 4 bot
                ABot2Mid = mfax - DmidBot + AmidBot


                ' A new Collection on each call means the keys "1" to "4" are added fresh, so Add
                ' never meets a duplicate key.
                mcElements = Nothing
                mcElements = New Collection

                ' plate 1  top
                Dim ce As New cElement
                ' Breadth is the width checked for class, while Length keeps the full flange
                ' width. For "[]" the width depends on how many tweb thicknesses are removed: 5 if
                ' mColdFormed, 3 if mRolled, otherwise 2.
                ce.Length = mS.Bflange1
                If mS.Shape = "[]" Then
                    If mColdFormed = True Then
                        ce.Breadth = mS.Bflange - (5 * mS.tweb)
                    ElseIf mRolled Then
                        ce.Breadth = mS.Bflange - (3 * mS.tweb)
                    Else
                        ce.Breadth = mS.Bflange - (2 * mS.tweb)
                    End If
                Else
                    ' An "I" flange is split into two outstands. For example, Bflange1 = 200 and
                    ' tweb = 10 give 95 when mWelded is set and 100 otherwise.
                    If mS.Shape = "I" Then
                        If mWelded Then
                            ce.Breadth = (mS.Bflange1 - mS.tweb) / 2
                        Else
                            ce.Breadth = mS.Bflange1 / 2
                        End If

                    Else
                        ce.Breadth = mS.Bflange1
                    End If

                End If
                ce.thickness = mS.Tflange1


                ' For "I" the first stress is the mean of the two tips. With the numbers above,
                ' (160 + 260) / 2 = 210 and Stress2 = 260. Any shape other than "I", "[" or "[]"
                ' leaves both stresses unset.
                If mS.Shape = "I" Then
                    ce.Stress1 = (Ftop + FBot) / 2
                    ce.Stress2 = FBot
                ElseIf mS.Shape = "[" Then
                    ce.Stress1 = Ftop
                    ce.Stress2 = FBot
                ElseIf mS.Shape = "[]" Then
                    ce.Stress1 = ATop3
                    ce.Stress2 = ATop3Mid
                End If

                ' "[]" flanges lie between two webs, so they are internal; every other shape gets
                ' outstand flanges.
                If mS.Shape = "[]" Then
                    ce.Internal = True
                Else
                    ce.Outstand = True
                End If
                ' String keys let the later passes fetch each plate by role rather than by
                ' position.
                mcElements.Add(ce, "1")
                ce = Nothing


                'plate 2 bottom
                ce = New cElement
                ce.Length = mS.Bflange2


                If mS.Shape = "[]" Then
                    If mColdFormed = True Then
                        ce.Breadth = mS.Bflange - (5 * mS.tweb)
                    ElseIf mRolled Then
                        ce.Breadth = mS.Bflange - (3 * mS.tweb)
                    Else
                        ce.Breadth = mS.Bflange - (2 * mS.tweb)
                    End If
                Else
                    If mS.Shape = "I" Then
                        If mWelded Then
                            ce.Breadth = (mS.Bflange2 - mS.tweb) / 2

                        Else
                            ce.Breadth = mS.Bflange2 / 2

                        End If
                    Else
                        ce.Breadth = mS.Bflange2

                    End If

                End If

                ce.thickness = mS.Tflange2
                If mS.Shape = "I" Then
                    ce.Stress1 = (FTop2 + FbotInt) / 2
                    ce.Stress2 = FbotInt
                ElseIf mS.Shape = "[" Then
                    ce.Stress1 = FTop2
                    ce.Stress2 = FbotInt
                ElseIf mS.Shape = "[]" Then
                    ce.Stress1 = ABot3
                    ce.Stress2 = ABot3mid
                End If

                If mS.Shape = "[]" Then
                    ce.Internal = True
                Else
                    ce.Outstand = True
                End If

                mcElements.Add(ce, "2")
                ce = Nothing


                'plate 3 web
                ce = New cElement
                ' Length is the clear depth between the flanges, while Breadth below also takes
                ' off two root radii for open shapes.
                ce.Length = mS.Depth - mS.Tflange1 - mS.Tflange2


                If mS.Shape = "[]" Then
                    If mColdFormed = True Then
                        ce.Breadth = mS.Depth - (5 * mS.Tflange)
                    ElseIf mRolled Then
                        ce.Breadth = mS.Depth - (3 * mS.Tflange)
                    Else
                        ce.Breadth = mS.Depth - (2 * mS.Tflange)
                    End If

                Else
                    ce.Breadth = mS.Depth - mS.Tflange1 - mS.Tflange2 - (2 * mS.radius)

                End If
                ce.thickness = mS.tweb

                If mS.Shape = "I" Then
                    ce.Stress1 = FmidTop
                    ce.Stress2 = FMidBot
                ElseIf mS.Shape = "[" Then
                    ce.Stress1 = FTop2Mid
                    ce.Stress2 = FBotint2
                ElseIf mS.Shape = "[]" Then
                    ce.Stress1 = Dtop
                    ce.Stress2 = DBot
                End If
                ce.Internal = True
                mcElements.Add(ce, "3")
                ce = Nothing


                'rhs plate 4 only set D to be correct
                If mS.Shape = "[]" Then
                    ' The second "[]" web uses the same dimensions as plate 3 but takes the
                    ' stresses on the AmidBot side, so its class can differ from plate 3's.
                    ce = New cElement
                    ce.Length = mS.Depth - mS.Tflange1 - mS.Tflange2

                    If mColdFormed = True Then
                        ce.Breadth = mS.Depth - (5 * mS.Tflange)
                    ElseIf mRolled Then
                        ce.Breadth = mS.Depth - (3 * mS.Tflange)
                    Else
                        ce.Breadth = mS.Depth - (2 * mS.Tflange)
                    End If
                    ce.thickness = mS.tweb
                    ce.Stress1 = ATop2Mid
                    ce.Stress2 = ABot2Mid
                    ce.Internal = True
                    mcElements.Add(ce, "4")
                    ce = Nothing
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Needs mcElements to hold "1", "2" and "3" (and "4" for "[]"); a missing key raises an error
    ''' from Collection.Item.
    ''' </summary>
    Private Sub SetElementClassMajorAxis()
        Dim ce As cElement
        Call AddCalcDetails("classification for major axis bending")

        'flanges 1 and 2
        ce = mcElements.Item("1")
        SetElementFlange(ce)
        Call AddCalcDetails(" top flange, class = " & CInt(ce.ClassMajor))
        ce = Nothing

        ce = mcElements.Item("2")
        SetElementFlange(ce)
        Call AddCalcDetails(" bot flange, class = " & CInt(ce.ClassMajor))
        ce = Nothing

        'web
        ce = mcElements.Item("3")

        SetElementWebMajor(ce)
        Call AddCalcDetails(" web, class = " & CInt(ce.ClassMajor))
        ce = Nothing


        'if rhs set web1 and web 2
        If mS.Shape = "[]" Then
            ce = mcElements.Item("4")
            SetElementWebMajor(ce)
            Call AddCalcDetails(" RHS web2, class = " & CInt(ce.ClassMajor))
            ce = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Uses ClassMajor values from SetElementClassMajorAxis, so it must be called after that pass.
    ''' </summary>
    Private Sub SetElementClassMinorAxis()
        Dim ce As cElement
        Call AddCalcDetails("Classification for minor axis bending")

        ' For I and [ use class 3 or better web dims so copy 1 and 2
        Select Case mS.Shape
            Case "I", "["
                ' For "I" and "[" the flange classes carry over unchanged from the major-axis
                ' pass.
                mcElements.Item("1").ClassMinor = mcElements.Item("1").ClassMajor
                mcElements.Item("2").ClassMinor = mcElements.Item("2").ClassMajor
                Call AddCalcDetails(" flange1, class = " & mcElements.Item("1").ClassMinor)
                Call AddCalcDetails(" flange2, class = " & mcElements.Item("2").ClassMinor)
            Case "[]"
                'rhs top flange
                ce = mcElements.Item("3")
                SetElementFlangeMinor(ce)
                Call AddCalcDetails(" RHS top flange, class = " & CInt(ce.ClassMinor))
                ce = Nothing
                'rhs bottom flange
                ce = mcElements.Item("4")
                SetElementFlangeMinor(ce)
                Call AddCalcDetails(" RHS bottom flange, class = " & CInt(ce.ClassMinor))
                ce = Nothing
        End Select

        'location of class 3 web
        Select Case mS.Shape
            ' An "I" web is fixed at class 1 for minor-axis bending without any ratio check.
            Case "I"
                With mcElements.Item("3")
                    .ClassMinor = 1
                    Call AddCalcDetails(" I web, class = " & .ClassMinor)
                End With
            Case "["
                With mcElements.Item("3")
                    .ClassMinor = .ClassMajor
                    Call AddCalcDetails(" [ web, class = " & .ClassMinor)
                End With
            ' For "[]" plates 1 and 2, flanges in major-axis bending, act as webs here and keep
            ' their major-axis class.
            Case "[]" 'rhs set web1 and web 2
                'plate 1
                ce = mcElements.Item("1")
                ce.ClassMinor = ce.ClassMajor
                Call AddCalcDetails(" RHS web1, class = " & CInt(ce.ClassMinor))
                ce = Nothing
                'plate 2
                ce = mcElements.Item("2")
                ce.ClassMinor = ce.ClassMajor
                Call AddCalcDetails(" RHS web2, class = " & CInt(ce.ClassMinor))
                ce = Nothing
        End Select

    End Sub

    Private Sub SetElementFlange(ByRef obj As cElement)
        Dim d_t
        With obj
            ' Ratio of the class-check width to thickness. For example, Breadth 100 and thickness
            ' 12 give 8.33, which is class 1 for a rolled outstand with mEpsilon = 1.
            d_t = .Breadth / .thickness
            Select Case mS.Shape
                Case "I", "["
                    ' The limits are tested from class 1 upward, and the first one met sets the
                    ' class. A shape other than "I", "[" or "[]" leaves ClassMajor unchanged.
                    If d_t <= FlangeOutClass1() Then
                        .ClassMajor = 1
                    ElseIf d_t <= FlangeOutClass2() Then
                        .ClassMajor = 2
                    ElseIf d_t <= FlangeOutClass3() Then
                        .ClassMajor = 3
                    Else
                        .ClassMajor = 4
                    End If

                Case "[]" 'cold formed rhs
                    ' The ratio itself is passed into the class 1 and 2 limits, so these limits
                    ' shrink as the ratio grows.
                    If d_t <= FlangeInternalClass1(d_t) Then
                        .ClassMajor = 1
                    ElseIf d_t <= FlangeInternalClass2(d_t) Then
                        .ClassMajor = 2
                    ElseIf d_t <= FlangeInternalClass3() Then
                        .ClassMajor = 3
                    Else
                        .ClassMajor = 4
                    End If


            End Select

        End With
    End Sub

End Class
