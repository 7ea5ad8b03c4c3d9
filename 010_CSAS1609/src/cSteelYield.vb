''' <summary>
''' Looks up steel yield strength, and for some tables ultimate strength, from grade and thickness
''' tables for several design codes, and fills list boxes with the grade names each table accepts.
''' Callers set Grade and thickness first, and also OutputUnits when they use FyByMaterialCode. Each
''' Fy getter then runs a private SetFy routine, which writes mFy (and sometimes mFu) from those
''' fields, and returns the stored value. All the SetFy routines write to the same mFy and mFu. A
''' lookup that matches no grade or thickness band therefore leaves the previous call's values in
''' place. Only FyByMaterialCode applies the unit factor mcvF; the other getters return table values
''' as listed.
''' </summary>
Friend Class cSteelYield
    ''' <summary>
    ''' mFy and mFu hold the result of the most recent table lookup and are read back by the public
    ''' getters right after a SetFy routine runs. mGrade and mThickness must be set before any
    ''' lookup, because every routine reads them directly.
    ''' </summary>
    Dim mGrade As String, mThickness As Single, mFy As Single, mFu As Single, mUnits As String
    ''' <summary>
    ''' mcvF is the unit factor chosen by OutputUnits and is used only by FyByMaterialCode. It stays
    ''' 0 until OutputUnits is set, so that property must be assigned first or converted results
    ''' come out as 0.
    ''' </summary>
    Dim mcvF As Single

    Public Sub New()
    End Sub
    Public WriteOnly Property OutputUnits As String
        Set(value As String)
            ' The stored value is upper-cased, so FyByMaterialCode can compare mUnits to "US" with
            ' a plain equality test.
            mUnits = UCase(value)
            Dim cu As New cCodeUnitConvert
            ' Only "US" (in any case) picks MPa_ksi; every other value, including an empty string,
            ' picks ksi_MPa.
            Select Case UCase(mUnits)
                Case "US"
                    mcvF = cu.MPa_ksi
                Case Else
                    mcvF = cu.ksi_MPa
            End Select
        End Set
    End Property

    Public WriteOnly Property Grade As String
        Set(value As String)
            mGrade = value
        End Set
    End Property
    Public Property thickness As Single
        Get
            Return mThickness
        End Get
        Set(value As Single)
            mThickness = value
        End Set
    End Property

    ''' <summary>
    ''' The code name is matched without regard to case. Only AISC, BS5950_2000, EN10025 and NORSOK
    ''' are accepted, and anything else returns 0 with no message. mUnits is stored upper-cased,
    ''' so its compare to "US" agrees with OutputUnits' UCase. The result is converted only when the
    ''' table units differ from the requested units. For example, EN10025 S 355 at 20 mm gives 345
    ''' MPa, which is multiplied by mcvF only if US is requested.
    ''' </summary>
    Public Function FyByMaterialCode(ByRef CodeToUse As String) As Single
        ' Each branch runs its table routine first, so mFy reflects the current Grade and
        ' thickness before the units test.
        Select Case UCase(CodeToUse)
            Case "AISC"
                SetFyAISC()
                ' The AISC table is the one returned unchanged for US and multiplied otherwise.
                ' For example, A36 gives 36 when US is requested, or 36 * mcvF for any other unit
                ' setting.
                If mUnits = "US" Then
                    Return mFy
                Else
                    Return mFy * mcvF
                End If
            Case "BS5950_2000"
                SetFyBS5950_2000()
                ' The BS5950, EN10025 and NORSOK tables take the opposite units test to AISC: they
                ' pass through unchanged unless US is requested.
                If mUnits = "US" Then
                    Return mFy * mcvF
                Else
                    Return mFy
                End If
            Case "EN10025"
                SetFyEN10025()
                If mUnits = "US" Then
                    Return mFy * mcvF
                Else
                    Return mFy
                End If
            Case "NORSOK"
                SetFyNORSOK()
                If mUnits = "US" Then
                    Return mFy * mcvF
                Else
                    Return mFy
                End If
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Returns the AISC table value in its own units with no mcvF conversion. It also refreshes mFu
    ''' as a side effect.
    ''' </summary>
    Public Function FyAISC() As Single
        SetFyAISC()
        Return mFy
    End Function
    Public Function FyBS5950_2000() As Single
        SetFyBS5950_2000()
        Return mFy
    End Function
    ''' <summary>
    ''' BS4360 is reachable only through this getter, because FyByMaterialCode has no case for it.
    ''' </summary>
    Public Function FyBS4360() As Single
        SetFyBS4360()
        Return mFy
    End Function
    Public Function FyEN10025() As Single
        SetFyEN10025()
        Return mFy
    End Function
    ''' <summary>
    ''' Re-runs the EN10025 lookup rather than reading mFu directly, so the ultimate strength always
    ''' matches the current Grade and thickness. For example, S 355 at 90 gives 470.
    ''' </summary>
    Public Function FuEN10025() As Single
        SetFyEN10025()
        Return mFu
    End Function
    Public Function fyNORSOK() As Single
        SetFyNORSOK()
        Return mFy
    End Function

    Private Sub SetFyBS4360()
        'Page 4 of AISC DG 16 2nd ed.
        Dim t As Single, g As String, cvF As Single
        ' Grade strings are matched exactly as listed by LoadListBoxBS4360. The separate If tests
        ' together cover every thickness with no gaps, so a recognised grade always sets mFy.
        t = mThickness
        g = mGrade
        Select Case g
            Case "43"
                If t <= 16 Then mFy = 275
                ' Bands are open below and closed above, so t = 16 takes the first value and t =
                ' 16.1 the second. For example, grade 43 at 50 gives 255.
                If t > 16 And t <= 40 Then mFy = 265
                If t > 40 And t <= 63 Then mFy = 255
                If t > 63 And t <= 80 Then mFy = 245
                If t > 80 Then mFy = 235
            Case "50"
                If t <= 16 Then mFy = 355
                If t > 16 And t <= 40 Then mFy = 345
                If t > 40 And t <= 63 Then mFy = 340
                If t > 63 Then mFy = 325
            Case "55"
                If t <= 16 Then mFy = 450
                If t > 16 And t <= 25 Then mFy = 430
                If t > 25 And t <= 40 Then mFy = 415
                If t > 40 And t <= 63 Then mFy = 400
                ' Grade 55 gives 400 both in the 40 to 63 band and above 63.
                If t > 63 Then mFy = 400

            Case Else
                ' An unknown grade shows a message box and leaves mFy unchanged, so the getter
                ' returns whatever the previous lookup stored.
                MsgBox("Grade " & mGrade & " not recognised", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Sub

    Private Sub SetFyAISC()
        'Manual page 1-11 and page 2-1
        Dim t As Single, g As String, cvF As Single
        t = mThickness
        ' cvF stays 1, so table values are stored in their listed units. Conversion happens only
        ' in FyByMaterialCode through mcvF.
        cvF = 1
        g = mGrade
        Select Case g
            Case "A36"
                mFy = 36 * cvF
                mFu = 58 * cvF
            Case "A529"
                mFy = 42 * cvF
                mFu = 60 * cvF
            ' A242 and A441 share one thickness-dependent entry. For example, t = 25 fails the
            ' first test and passes the second, giving 46 and 67.
            Case "A242", "A441"
                ' Thickness matters only for this pair; every other AISC grade ignores mThickness.
                If t <= 19 Then
                    mFy = 50 * cvF
                    mFu = 70 * cvF
                ElseIf t <= 37 Then
                    mFy = 46 * cvF
                    mFu = 67 * cvF
                Else
                    mFy = 42 * cvF
                    mFu = 63 * cvF
                End If
            Case "A572/42"
                mFy = 42 * cvF
                mFu = 60 * cvF
            Case "A572/50"
                mFy = 50 * cvF
                mFu = 65 * cvF
            Case "A572/60"
                mFy = 60 * cvF
                mFu = 75 * cvF
            Case "A572/65"
                mFy = 65 * cvF
                mFu = 80 * cvF

            Case Else
                MsgBox("Grade " & mGrade & " not recognised in SetFyAISC", MsgBoxStyle.Critical, "ERROR")
        End Select

    End Sub


    Private Sub SetFyEN10025()
        Dim t As Single, g As String, cvF As Single
        t = mThickness
        ' cvF is 1, so values are stored as listed here.
        cvF = 1
        g = mGrade
        Select Case g
            Case "S 235"
                ' Select Case stops at the first true Case Is test, so each limit acts as the
                ' upper end of a band above the previous one. For example, S 275 at 120 skips the
                ' first five limits and gives 225 and 400.
                Select Case t
                    Case Is <= 16
                        mFy = 235 * cvF
                        mFu = 360 * cvF
                    Case Is <= 40
                        mFy = 225 * cvF
                        mFu = 360 * cvF
                    Case Is <= 63
                        mFy = 215 * cvF
                        mFu = 360 * cvF
                    Case Is <= 80
                        mFy = 215 * cvF
                        mFu = 360 * cvF
                    Case Is <= 100
                        mFy = 215 * cvF
                        mFu = 360 * cvF
                    Case Is <= 150
                        mFy = 195 * cvF
                        mFu = 350 * cvF
                    Case Is <= 200
                        mFy = 185 * cvF
                        mFu = 340 * cvF
                    Case Is <= 250
                        mFy = 175 * cvF
                        mFu = 340 * cvF
                    ' Above 400 for S 235, S 275 and S 355, no case matches and mFy and mFu keep
                    ' their previous values.
                    Case Is <= 400
                        mFy = 165 * cvF
                        mFu = 330 * cvF
                End Select
            Case "S 275"
                Select Case t
                    Case Is <= 16
                        mFy = 275 * cvF
                        mFu = 410 * cvF
                    Case Is <= 40
                        mFy = 265 * cvF
                        mFu = 410 * cvF
                    Case Is <= 63
                        mFy = 255 * cvF
                        mFu = 410 * cvF
                    Case Is <= 80
                        mFy = 245 * cvF
                        mFu = 410 * cvF
                    Case Is <= 100
                        mFy = 235 * cvF
                        mFu = 410 * cvF
                    Case Is <= 150
                        mFy = 225 * cvF
                        mFu = 400 * cvF
                    Case Is <= 200
                        mFy = 215 * cvF
                        mFu = 400 * cvF
                    Case Is <= 250
                        mFy = 205 * cvF
                        mFu = 380 * cvF
                    Case Is <= 400
                        mFy = 195 * cvF
                        mFu = 380 * cvF
                End Select
            Case "S 355"
                Select Case t
                    Case Is <= 16
                        mFy = 355 * cvF
                        mFu = 510 * cvF
                    Case Is <= 40
                        mFy = 345 * cvF
                        mFu = 510 * cvF
                    Case Is <= 63
                        mFy = 335 * cvF
                        mFu = 510 * cvF
                    Case Is <= 80
                        mFy = 325 * cvF
                        mFu = 510 * cvF
                    Case Is <= 100
                        mFy = 315 * cvF
                        mFu = 470 * cvF
                    Case Is <= 150
                        mFy = 295 * cvF
                        mFu = 450 * cvF
                    Case Is <= 200
                        mFy = 285 * cvF
                        mFu = 450 * cvF
                    Case Is <= 250
                        mFy = 275 * cvF
                        mFu = 450 * cvF
                    Case Is <= 400
                        mFy = 265 * cvF
                        mFu = 450 * cvF
                End Select
            Case "S 460"
                ' S 460 and S 500 stop at 150, so thicker plates match no case for these grades.
                Select Case t
                    Case Is <= 16
                        mFy = 460 * cvF
                        mFu = 550 * cvF
                    Case Is <= 40
                        mFy = 440 * cvF
                        mFu = 550 * cvF
                    Case Is <= 63
                        mFy = 420 * cvF
                        mFu = 550 * cvF
                    Case Is <= 80
                        mFy = 400 * cvF
                        mFu = 550 * cvF
                    Case Is <= 100
                        mFy = 390 * cvF
                        mFu = 550 * cvF
                    Case Is <= 150
                        mFy = 390 * cvF
                        mFu = 530 * cvF
                End Select
            Case "S 500"
                ' S 500 keeps the same yield of 450 from 63 up to 150; only the ultimate strength
                ' drops in the last band.
                Select Case t
                    Case Is <= 16
                        mFy = 500 * cvF
                        mFu = 550 * cvF
                    Case Is <= 40
                        mFy = 480 * cvF
                        mFu = 550 * cvF
                    Case Is <= 63
                        mFy = 460 * cvF
                        mFu = 550 * cvF
                    Case Is <= 80
                        mFy = 450 * cvF
                        mFu = 550 * cvF
                    Case Is <= 100
                        mFy = 450 * cvF
                        mFu = 550 * cvF
                    Case Is <= 150
                        mFy = 450 * cvF
                        mFu = 530 * cvF
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Sets only mFy; mFu is left as it was.
    ''' </summary>
    Private Sub SetFyEN10025_old()
        'EN 10025-2: S235, S275, S355 (Page 4-15 of Steel Designer's Manual, 6th Edtion 2003)
        Dim t As Single, g As String, cvF As Single
        t = mThickness
        cvF = 1
        g = mGrade
        ' The final Else has no upper bound, so any thickness past the last limit takes the lowest
        ' listed value. For example, S 420 at 70 gives 370.
        Select Case g
            Case "S 235"
                If t <= 16 Then
                    mFy = 235 * cvF
                ElseIf t <= 40 Then
                    mFy = 225 * cvF
                ElseIf t <= 63 Then
                    mFy = 215 * cvF
                ElseIf t <= 80 Then
                    mFy = 215 * cvF
                ElseIf t <= 100 Then
                    mFy = 215 * cvF
                ElseIf t <= 150 Then
                    mFy = 195 * cvF
                ElseIf t <= 200 Then
                    mFy = 185 * cvF
                Else
                    mFy = 175 * cvF
                End If
            Case "S 275"
                If t <= 16 Then
                    mFy = 275 * cvF
                ElseIf t <= 40 Then
                    mFy = 265 * cvF
                ElseIf t <= 63 Then
                    mFy = 255 * cvF
                ElseIf t <= 80 Then
                    mFy = 245 * cvF
                ElseIf t <= 100 Then
                    mFy = 235 * cvF
                ElseIf t <= 150 Then
                    mFy = 225 * cvF
                ElseIf t <= 200 Then
                    mFy = 215 * cvF
                Else
                    mFy = 205 * cvF
                End If
            Case "S 355"
                If t <= 16 Then
                    mFy = 355 * cvF
                ElseIf t <= 40 Then
                    mFy = 345 * cvF
                ElseIf t <= 63 Then
                    mFy = 335 * cvF
                ElseIf t <= 80 Then
                    mFy = 325 * cvF
                ElseIf t <= 100 Then
                    mFy = 315 * cvF
                ElseIf t <= 150 Then
                    mFy = 295 * cvF
                Else
                    mFy = 285 * cvF
                End If
            Case "S 420"
                If t <= 16 Then
                    mFy = 420 * cvF
                ElseIf t <= 40 Then
                    mFy = 400 * cvF
                ElseIf t <= 63 Then
                    mFy = 390 * cvF
                ElseIf t <= 80 Then
                    mFy = 370 * cvF
                ElseIf t <= 100 Then
                    mFy = 360 * cvF
                ElseIf t <= 150 Then
                    mFy = 340 * cvF
                Else
                    mFy = 330 * cvF
                End If
            Case "S 460"
                If t <= 16 Then
                    mFy = 460 * cvF
                ElseIf t <= 40 Then
                    mFy = 440 * cvF
                ElseIf t <= 63 Then
                    mFy = 430 * cvF
                ElseIf t <= 80 Then
                    mFy = 410 * cvF
                ElseIf t <= 100 Then
                    mFy = 400 * cvF
                ElseIf t <= 150 Then
                    mFy = 380 * cvF
                Else
                    mFy = 370 * cvF
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets only mFy, so FyByMaterialCode returns a fresh yield value while mFu keeps its earlier
    ''' value. An unlisted grade gives no message and leaves mFy unchanged.
    ''' </summary>
    Private Sub SetFyBS5950_2000()
        'BS 5950-1:2000 3.3 p 20
        Dim t As Single, g As String, cvF As Single
        t = mThickness
        cvF = 1
        g = mGrade
        Select Case g  'note that tf<=12mm use Py=Pyf, else smaller pyw
            Case "S 275"
                ' For example, S 355 at 120 falls through to the final Else and gives 295.
                If t <= 16 Then
                    mFy = 275 * cvF
                ElseIf t <= 40 Then
                    mFy = 265 * cvF
                ElseIf t <= 63 Then
                    mFy = 255 * cvF
                ElseIf t <= 80 Then
                    mFy = 245 * cvF
                ElseIf t <= 100 Then
                    mFy = 235 * cvF
                Else
                    mFy = 225 * cvF
                End If
            Case "S 355"
                If t <= 16 Then
                    mFy = 355 * cvF
                ElseIf t <= 40 Then
                    mFy = 345 * cvF
                ElseIf t <= 63 Then
                    mFy = 335 * cvF
                ElseIf t <= 80 Then
                    mFy = 325 * cvF
                ElseIf t <= 100 Then
                    mFy = 315 * cvF
                Else
                    mFy = 295 * cvF
                End If
            Case "S 460"
                If t <= 16 Then
                    mFy = 460 * cvF
                ElseIf t <= 40 Then
                    mFy = 440 * cvF
                ElseIf t <= 63 Then
                    mFy = 430 * cvF
                ElseIf t <= 80 Then
                    mFy = 410 * cvF
                ElseIf t <= 100 Then
                    mFy = 400 * cvF
                Else
                    ' S 460 keeps 400 above 100, the same value as the 80 to 100 band.
                    mFy = 400 * cvF
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Holds the same values as SetFyBS4360, multiplied by a cvF of 1. Unlike SetFyBS4360, an
    ''' unlisted grade gives no message.
    ''' </summary>
    Private Sub SetFyBS5950_1990()
        'From Blue Book
        Dim t As Single, g As String, cvF As Single
        t = mThickness
        cvF = 1
        g = mGrade
        'Material Specific properties
        Select Case g
            Case "43"
                If t <= 16 Then mFy = 275 * cvF
                If t > 16 And t <= 40 Then mFy = 265 * cvF
                If t > 40 And t <= 63 Then mFy = 255 * cvF
                If t > 63 And t <= 80 Then mFy = 245 * cvF
                If t > 80 Then mFy = 235 * cvF
            Case "50"
                If t <= 16 Then mFy = 355 * cvF
                If t > 16 And t <= 40 Then mFy = 345 * cvF
                If t > 40 And t <= 63 Then mFy = 340 * cvF
                If t > 63 Then mFy = 325 * cvF
            Case "55"
                If t <= 16 Then mFy = 450 * cvF
                If t > 16 And t <= 25 Then mFy = 430 * cvF
                If t > 25 And t <= 40 Then mFy = 415 * cvF
                If t > 40 And t <= 63 Then mFy = 400 * cvF
                If t > 63 Then mFy = 400 * cvF
        End Select
    End Sub
    ''' <summary>
    ''' Each list matches the grade strings its SetFy routine tests for, so the selected item can be
    ''' passed to Grade unchanged. A242 and A441 appear separately here but share one table entry.
    ''' </summary>
    Public Sub LoadListBoxAISC(ByRef lst As System.Windows.Forms.ListBox)
        With lst
            .Items.Clear()
            .Items.Add("A36")
            .Items.Add("A529")
            .Items.Add("A242")
            .Items.Add("A441")
            .Items.Add("A572/42")
            .Items.Add("A572/50")
            .Items.Add("A572/60")
            .Items.Add("A572/65")
        End With
    End Sub
    Public Sub LoadListBoxBS4360(ByRef lst As System.Windows.Forms.ListBox)
        With lst
            .Items.Clear()
            .Items.Add("43")
            .Items.Add("50")
            .Items.Add("55")
        End With
    End Sub
    Public Sub LoadListBoxBS5950_2000(ByRef lst As System.Windows.Forms.ListBox)
        With lst
            .Items.Clear()
            .Items.Add("S 275")
            .Items.Add("S 355")
            .Items.Add("S 460")
        End With
    End Sub

    ''' <summary>
    ''' These five strings, with their embedded space, are the exact Case labels in SetFyEN10025.
    ''' </summary>
    Public Sub LoadListBoxEN10025(ByRef lst As System.Windows.Forms.ListBox)
        With lst
            .Items.Clear()
            .Items.Add("S 235")
            .Items.Add("S 275")
            .Items.Add("S 355")
            .Items.Add("S 460")
            .Items.Add("S 500")
        End With
    End Sub

    Public Sub LoadListBoxEN10025_old(ByRef lst As System.Windows.Forms.ListBox)
        With lst
            .Items.Clear()
            .Items.Add("Fe 360")
            .Items.Add("Fe 430")
            .Items.Add("Fe 510")
        End With
    End Sub

    ''' <summary>
    ''' NORSOK grades have no space ("S355"), unlike the EN10025 and BS5950 lists ("S 355"). The
    ''' strings must stay in this form to match SetFyNORSOK.
    ''' </summary>
    Public Sub LoadListBoxNorsok(ByRef lst As System.Windows.Forms.ListBox)
        With lst
            .Items.Clear()
            .Items.Add("S235")
            .Items.Add("S275")
            .Items.Add("S355")
            .Items.Add("S420")
            .Items.Add("S460")

        End With
    End Sub
    ''' <summary>
    ''' The "Norsok" entry is added only when AddNorsok is True; the list is cleared first either
    ''' way.
    ''' </summary>
    Public Sub LoadListBoxSteelCodes(ByRef lst As System.Windows.Forms.ListBox, Optional ByRef AddNorsok As Boolean = False)
        With lst
            .Items.Clear()
            .Items.Add("US")
            .Items.Add("EN10025")
            .Items.Add("BS5950")
            If AddNorsok Then
                .Items.Add("Norsok")
            End If
        End With
    End Sub
    Private Sub SetFyNORSOK()
        'T= thickness
        Dim t As Single, g As String, cvF As Single
        t = mThickness
        cvF = 1
        g = mGrade
        'Material Specific properties
        Select Case g
            Case "S235"
                FyForT_16_40_63_80(t, 235, 225, 215, 215)
                mFu = 340
            Case "S275"
                FyForT_16_40_63_80(t, 275, 265, 245, 235)
                mFu = 410
            Case "S355"
                FyForT_16_40_63_80(t, 355, 345, 335, 325)
                mFu = 490
            Case "S420"
                FyForT_16_40_63_80(t, 420, 410, 400, 400)
                mFu = 500
            Case "S460"
                FyForT_16_40_63_80(t, 460, 440, 430, 430)
                mFu = 540
            Case Else
                ' An unknown grade shows a message and leaves both mFy and mFu unchanged.
                MsgBox("Grade " & mGrade & " not recognised in SetFyNORSOK", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Sub
    ''' <summary>
    ''' Writes mFy directly rather than returning a value, so it must be called from within a SetFy
    ''' routine before the getter reads mFy. The final Else gives anything above 80 the same value
    ''' as the 63 to 80 band; for example, S275 at 90 gives 235.
    ''' </summary>
    Private Sub FyForT_16_40_63_80(ByRef t As Single, ByRef fy16 As Single, ByRef fy40 As Single, ByRef fy63 As Single, ByRef fy80 As Single)
        If t <= 16 Then
            mFy = fy16
        ElseIf t <= 40 Then
            mFy = fy40
        ElseIf t <= 63 Then
            mFy = fy63
        ElseIf t <= 80 Then
            mFy = fy80
        Else
            mFy = fy80
        End If
    End Sub
End Class
