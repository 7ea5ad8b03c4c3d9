''' <summary>
''' Strength of steel, under various design codes
''' </summary>
Friend Class cSteelYield
    ''' <summary>
    ''' Grade key matched exactly, with case and spacing, against the Select Case labels in each
    ''' SetFy routine. EN10025 and BS5950 grades carry a space ("S 355"), NORSOK grades do not
    ''' ("S355"), and the list-box loaders supply the matching spelling for each code.
    ''' </summary>
    Private mGrade As String
    ''' <summary>
    ''' Thickness that picks the band in every table. Each band is an upper bound compared with
    ''' &lt;=, so a value exactly on a boundary such as 16 falls in the thinner band.
    ''' </summary>
    Private mThickness As Single
    Private mFy As Single ' Yield stress (SI units)
    Private mFu As Single ' Ultimate stress (SI units)
    ''' <summary>
    ''' Holds "US" or anything else. Only an exact "US" selects the US branches in FyByMaterialCode;
    ''' every other value is treated as SI.
    ''' </summary>
    Private mUnits As String ' SI / US(US/UK)
    ''' <summary>
    ''' Conversion factor applied in FyByMaterialCode. It stays 0 until OutputUnits has been
    ''' assigned, so the scaled branches return 0 if that property is never set.
    ''' </summary>
    Private mcvF As Single

    ''' <summary>
    ''' Must be set before FyByMaterialCode, because that call reads both mUnits and mcvF. Setting
    ''' it again replaces both.
    ''' </summary>
    Public WriteOnly Property OutputUnits() As String
        Set(ByVal Value As String)
            mUnits = UCase(Value) ' For readback
            Dim cCU As New cCodeUnitConvert
            ' mUnits is already upper case, so "us" and "Us" also select the US branch.
            Select Case UCase(mUnits)
                Case "US"
                    ' With US output, this factor converts the SI-based codes (BS5950, EN10025,
                    ' NORSOK).
                    mcvF = cCU.MPa_ksi
                Case Else ' SI
                    ' With any other output, this factor converts the AISC figures, which are the
                    ' only ones the code treats as US-based.
                    mcvF = cCU.ksi_MPa
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Write-only; the grade is read again by whichever SetFy routine runs next, so set it before
    ''' asking for a value.
    ''' </summary>
    Public WriteOnly Property Grade() As String
        Set(ByVal Value As String)
            mGrade = Value
        End Set
    End Property

    Public Property thickness() As Single
        Get
            Return mThickness
        End Get
        Set(ByVal Value As Single)
            mThickness = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads mFy from the requested code's table and returns it, scaled by mcvF when the output
    ''' units differ from that table's own units. The code name is compared in upper case, so
    ''' "Norsok" matches NORSOK; an unknown code returns 0 without touching mFy. Example: EN10025,
    ''' grade "S 355", thickness 20, SI output gives 345 unscaled.
    ''' </summary>
    Public Function FyByMaterialCode(ByRef CodeToUse As String) As Single
        ' The code use model to control code to use
        Select Case UCase(CodeToUse)
            Case "AISC"
                SetFyAISC() ' mFy is now loaded with Fy(AISC)
                ' AISC is the reverse of the other codes: the unscaled value is returned for US
                ' output and the scaled one otherwise.
                If mUnits = "US" Then
                    FyByMaterialCode = mFy  ' The basic values
                Else
                    FyByMaterialCode = mFy * mcvF
                End If
            Case "BS5950_2000"
                SetFyBS5950_2000() ' mFy is now loaded with Fy(BS5950-2000)
                If mUnits = "US" Then
                    FyByMaterialCode = mFy * mcvF
                Else
                    FyByMaterialCode = mFy ' The basic values
                End If
            Case "EN10025"
                SetFyEN10025() ' mFy is now loaded with Fy(EN10025)
                If mUnits = "US" Then
                    FyByMaterialCode = mFy * mcvF
                Else
                    FyByMaterialCode = mFy ' The basic values
                End If
            Case "NORSOK"
                SetFyNORSOK() ' mFy is now loaded with Fy(NORSOK)
                If mUnits = "US" Then
                    FyByMaterialCode = mFy * mcvF
                Else
                    FyByMaterialCode = mFy ' The basic values
                End If
            ' Returns 0 rather than raising an error, so callers can test for 0 to detect an
            ' unknown code.
            Case Else
                FyByMaterialCode = 0
        End Select
    End Function

    ''' <summary>
    ''' Each FyXxx function reruns its table lookup on every call, so it always reflects the current
    ''' Grade and thickness. The result is in the table's own units, with no mcvF scaling.
    ''' </summary>
    Public Function FyAISC() As Single
        SetFyAISC()
        Return mFy
    End Function
    Public Function FyBS5950_2000() As Single
        SetFyBS5950_2000()
        Return mFy
    End Function
    Public Function FyBS4360() As Single
        SetFyBS4360()
        Return mFy
    End Function
    Public Function FyEN10025() As Single
        SetFyEN10025()
        Return mFy
    End Function

    ''' <summary>
    ''' Uses the EN10025 lookup because that routine fills mFu alongside mFy; the value matches the
    ''' same grade and thickness band.
    ''' </summary>
    Public Function FuEN10025() As Single
        SetFyEN10025()
        Return mFu
    End Function
    ''' <summary>
    ''' The NORSOK lookup also sets mFu, but only mFy is returned here.
    ''' </summary>
    Public Function fyNORSOK() As Single
        SetFyNORSOK()
        Return mFy
    End Function

    ''' <summary>
    ''' Uses grades "43", "50" and "55". Each If is tested independently, and the conditions are
    ''' written as disjoint ranges, so exactly one fires for any ordinary thickness. Example: grade
    ''' "50", t = 50 satisfies only 40 &lt; t &lt;= 63, giving 340.
    ''' </summary>
    Private Sub SetFyBS4360()
        Dim t As Single = mThickness
        Select Case mGrade
            Case "43"
                If t <= 16 Then mFy = 275
                If t > 16 And t <= 40 Then mFy = 265
                If t > 40 And t <= 63 Then mFy = 255
                If t > 63 And t <= 80 Then mFy = 245
                ' Anything above 80 takes the lowest value, with no upper limit.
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
                ' Beyond 63 the value stays at 400, the same as the 40 to 63 band.
                If t > 63 Then mFy = 400
            Case Else
                ' On an unknown grade only a message box is shown; mFy keeps whatever an earlier
                ' call left there.
                MsgBox("Grade " & mGrade & " not recognised", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Sub

    ''' <summary>
    ''' Fills both mFy and mFu from fixed values per grade. Only the A242/A441 pair depends on
    ''' thickness.
    ''' </summary>
    Private Sub SetFyAISC()
        ' ASTM specification
        Dim t As Single = mThickness
        ' Always 1 here, so the stored values are exactly the table numbers.
        Dim iMulti As Single
        iMulti = 1
        Select Case mGrade
            Case "A36"
                mFy = 36 * iMulti
                mFu = 58 * iMulti
            Case "A529"
                mFy = 42 * iMulti
                mFu = 60 * iMulti
            ' A242 and A441 share one table. For example, t = 25 fails t <= 19 but passes t <= 37,
            ' giving 46 and 67.
            Case "A242", "A441"
                If t <= 19 Then
                    mFy = 50 * iMulti
                    mFu = 70 * iMulti
                ElseIf t <= 37 Then
                    mFy = 46 * iMulti
                    mFu = 67 * iMulti
                Else
                    mFy = 42 * iMulti
                    mFu = 63 * iMulti
                End If

            Case "A572/42"
                mFy = 42 * iMulti
                mFu = 60 * iMulti
            Case "A572/50"
                mFy = 50 * iMulti
                mFu = 65 * iMulti
            Case "A572/60"
                mFy = 60 * iMulti
                mFu = 75 * iMulti
            Case "A572/65"
                mFy = 65 * iMulti
                mFu = 80 * iMulti
            Case Else
                ' mFy and mFu are left unchanged on an unknown grade, so a caller still receives
                ' the previous values after the message.
                MsgBox("Grade " & mGrade & " not recognised in SetFyAISC", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Sub
    ''' <summary>
    ''' Fills both mFy and mFu. Unlike the AISC, BS4360 and NORSOK lookups, it shows no message for
    ''' an unknown grade and simply leaves both fields unchanged.
    ''' </summary>
    Private Sub SetFyEN10025()
        'EN 10025
        Dim t As Single = mThickness
        Dim iMulti As Single
        ' Multiplier of 1; the table numbers are stored as they stand.
        iMulti = 1 ' As the angles already give N/mm2 (or MPa)
        Select Case mGrade
            Case "S 235"
                ' Select Case takes the first matching Is <= clause, so the bands must stay in
                ' ascending order. Example: t = 70 fails <= 16, 40 and 63, then matches <= 80,
                ' giving 215 and 360 for S 235.
                Select Case t
                    Case Is <= 16
                        mFy = 235 * iMulti
                        mFu = 360 * iMulti
                    Case Is <= 40
                        mFy = 225 * iMulti
                        mFu = 360 * iMulti
                    Case Is <= 63
                        mFy = 215 * iMulti
                        mFu = 360 * iMulti
                    Case Is <= 80
                        mFy = 215 * iMulti
                        mFu = 360 * iMulti
                    Case Is <= 100
                        mFy = 215 * iMulti
                        mFu = 360 * iMulti
                    Case Is <= 150
                        mFy = 195 * iMulti
                        mFu = 350 * iMulti
                    Case Is <= 200
                        mFy = 185 * iMulti
                        mFu = 340 * iMulti
                    Case Is <= 250
                        mFy = 175 * iMulti
                        mFu = 340 * iMulti
                    ' There is no Case Else, so a thickness above the last listed bound (400 here,
                    ' 150 for S 460 and S 500) assigns nothing, and mFy and mFu keep their
                    ' previous values.
                    Case Is <= 400
                        mFy = 165 * iMulti
                        mFu = 330 * iMulti
                End Select
            Case "S 275"
                Select Case t
                    Case Is <= 16
                        mFy = 275 * iMulti
                        mFu = 410 * iMulti
                    Case Is <= 40
                        mFy = 265 * iMulti
                        mFu = 410 * iMulti
                    Case Is <= 63
                        mFy = 255 * iMulti
                        mFu = 410 * iMulti
                    Case Is <= 80
                        mFy = 245 * iMulti
                        mFu = 410 * iMulti
                    Case Is <= 100
                        mFy = 235 * iMulti
                        mFu = 410 * iMulti
                    Case Is <= 150
                        mFy = 225 * iMulti
                        mFu = 400 * iMulti
                    Case Is <= 200
                        mFy = 215 * iMulti
                        mFu = 400 * iMulti
                    Case Is <= 250
                        mFy = 205 * iMulti
                        mFu = 380 * iMulti
                    Case Is <= 400
                        mFy = 195 * iMulti
                        mFu = 380 * iMulti
                End Select
            Case "S 355"
                Select Case t
                    Case Is <= 16
                        mFy = 355 * iMulti
                        mFu = 510 * iMulti
                    Case Is <= 40
                        mFy = 345 * iMulti
                        mFu = 510 * iMulti
                    Case Is <= 63
                        mFy = 335 * iMulti
                        mFu = 510 * iMulti
                    Case Is <= 80
                        mFy = 325 * iMulti
                        mFu = 510 * iMulti
                    Case Is <= 100
                        mFy = 315 * iMulti
                        mFu = 470 * iMulti
                    Case Is <= 150
                        mFy = 295 * iMulti
                        mFu = 450 * iMulti
                    Case Is <= 200
                        mFy = 285 * iMulti
                        mFu = 450 * iMulti
                    Case Is <= 250
                        mFy = 275 * iMulti
                        mFu = 450 * iMulti
                    Case Is <= 400
                        mFy = 265 * iMulti
                        mFu = 450 * iMulti
                End Select
            ' This grade's table stops at 150.
            Case "S 460"
                Select Case t
                    Case Is <= 16
                        mFy = 460 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 40
                        mFy = 440 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 63
                        mFy = 420 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 80
                        mFy = 400 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 100
                        mFy = 390 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 150
                        mFy = 390 * iMulti
                        mFu = 530 * iMulti
                End Select
            Case "S 500"
                Select Case t
                    Case Is <= 16
                        mFy = 500 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 40
                        mFy = 480 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 63
                        mFy = 460 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 80
                        mFy = 450 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 100
                        mFy = 450 * iMulti
                        mFu = 550 * iMulti
                    Case Is <= 150
                        mFy = 450 * iMulti
                        mFu = 530 * iMulti
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Earlier EN10025 table that sets only mFy and includes an "S 420" grade. The final Else gives
    ''' a value for any thickness beyond the last bound, so no thickness leaves mFy unassigned for a
    ''' recognised grade.
    ''' </summary>
    Private Sub SetFyEN10025_old()
        'EN 10025
        Dim t As Single = mThickness
        Dim iMulti As Single
        iMulti = 1
        Select Case mGrade
            Case "S 235"
                If t <= 16 Then
                    mFy = 235 * iMulti
                ElseIf t <= 40 Then
                    mFy = 225 * iMulti
                ElseIf t <= 63 Then
                    mFy = 215 * iMulti
                ElseIf t <= 80 Then
                    mFy = 215 * iMulti
                ElseIf t <= 100 Then
                    mFy = 215 * iMulti
                ElseIf t <= 150 Then
                    mFy = 195 * iMulti
                ElseIf t <= 200 Then
                    mFy = 185 * iMulti
                Else
                    mFy = 175 * iMulti
                End If
            Case "S 275"
                If t <= 16 Then
                    mFy = 275 * iMulti
                ElseIf t <= 40 Then
                    mFy = 265 * iMulti
                ElseIf t <= 63 Then
                    mFy = 255 * iMulti
                ElseIf t <= 80 Then
                    mFy = 245 * iMulti
                ElseIf t <= 100 Then
                    mFy = 235 * iMulti
                ElseIf t <= 150 Then
                    mFy = 225 * iMulti
                ElseIf t <= 200 Then
                    mFy = 215 * iMulti
                Else
                    mFy = 205 * iMulti
                End If
            Case "S 355"
                If t <= 16 Then
                    mFy = 355 * iMulti
                ElseIf t <= 40 Then
                    mFy = 345 * iMulti
                ElseIf t <= 63 Then
                    mFy = 335 * iMulti
                ElseIf t <= 80 Then
                    mFy = 325 * iMulti
                ElseIf t <= 100 Then
                    mFy = 315 * iMulti
                ElseIf t <= 150 Then
                    mFy = 295 * iMulti
                Else
                    mFy = 285 * iMulti
                End If
            Case "S 420"
                If t <= 16 Then
                    mFy = 420 * iMulti
                ElseIf t <= 40 Then
                    mFy = 400 * iMulti
                ElseIf t <= 63 Then
                    mFy = 390 * iMulti
                ElseIf t <= 80 Then
                    mFy = 370 * iMulti
                ElseIf t <= 100 Then
                    mFy = 360 * iMulti
                ElseIf t <= 150 Then
                    mFy = 340 * iMulti
                Else
                    mFy = 330 * iMulti
                End If
            Case "S 460"
                If t <= 16 Then
                    mFy = 460 * iMulti
                ElseIf t <= 40 Then
                    mFy = 440 * iMulti
                ElseIf t <= 63 Then
                    mFy = 430 * iMulti
                ElseIf t <= 80 Then
                    mFy = 410 * iMulti
                ElseIf t <= 100 Then
                    mFy = 400 * iMulti
                ElseIf t <= 150 Then
                    mFy = 380 * iMulti
                Else
                    mFy = 370 * iMulti
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Sets only mFy; mFu is not touched, and an unknown grade assigns nothing and shows no
    ''' message. Each If/ElseIf chain is ordered by ascending bound. Example: S 275 at t = 90 passes
    ''' the &lt;= 100 test and gives 235.
    ''' </summary>
    Private Sub SetFyBS5950_2000()
        'BS 5950-1:2000 (S275, S355, S460 steels)
        Dim t As Single = mThickness
        Dim iMulti As Single
        iMulti = 1
        Select Case mGrade
            Case "S 275"
                If t <= 16 Then
                    mFy = 275 * iMulti
                ElseIf t <= 40 Then
                    mFy = 265 * iMulti
                ElseIf t <= 63 Then
                    mFy = 255 * iMulti
                ElseIf t <= 80 Then
                    mFy = 245 * iMulti
                ElseIf t <= 100 Then
                    mFy = 235 * iMulti
                Else
                    mFy = 225 * iMulti
                End If
            Case "S 355"
                If t <= 16 Then
                    mFy = 355 * iMulti
                ElseIf t <= 40 Then
                    mFy = 345 * iMulti
                ElseIf t <= 63 Then
                    mFy = 335 * iMulti
                ElseIf t <= 80 Then
                    mFy = 325 * iMulti
                ElseIf t <= 100 Then
                    mFy = 315 * iMulti
                Else
                    mFy = 295 * iMulti
                End If
            Case "S 460"
                If t <= 16 Then
                    mFy = 460 * iMulti
                ElseIf t <= 40 Then
                    mFy = 440 * iMulti
                ElseIf t <= 63 Then
                    mFy = 430 * iMulti
                ElseIf t <= 80 Then
                    mFy = 410 * iMulti
                ElseIf t <= 100 Then
                    mFy = 400 * iMulti
                Else
                    ' For S 460 the Else gives the same 400 as the 80 to 100 band.
                    mFy = 400 * iMulti
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same figures as SetFyBS4360, with the multiplier applied, and it has no message for an
    ''' unknown grade.
    ''' </summary>
    Private Sub SetFyBS5950_1990()
        Dim t As Single = mThickness
        Dim iMulti As Single
        iMulti = 1
        Select Case mGrade
            Case "43"
                If t <= 16 Then mFy = 275 * iMulti
                If t > 16 And t <= 40 Then mFy = 265 * iMulti
                If t > 40 And t <= 63 Then mFy = 255 * iMulti
                If t > 63 And t <= 80 Then mFy = 245 * iMulti
                If t > 80 Then mFy = 235 * iMulti
            Case "50"
                If t <= 16 Then mFy = 355 * iMulti
                If t > 16 And t <= 40 Then mFy = 345 * iMulti
                If t > 40 And t <= 63 Then mFy = 340 * iMulti
                If t > 63 Then mFy = 325 * iMulti
            Case "55"
                If t <= 16 Then mFy = 450 * iMulti
                If t > 16 And t <= 25 Then mFy = 430 * iMulti
                If t > 25 And t <= 40 Then mFy = 415 * iMulti
                If t > 40 And t <= 63 Then mFy = 400 * iMulti
                If t > 63 Then mFy = 400 * iMulti
        End Select
    End Sub

    ''' <summary>
    ''' Each loader clears the list first, so calling it again replaces rather than duplicates the
    ''' entries. The strings match the Case labels of the corresponding SetFy routine exactly.
    ''' </summary>
    Public Sub LoadListBoxAISC(ByRef lst As ListBox)
        With lst
            .Items.Clear()
            .Items.Add("A36")
            .Items.Add("A529")
            ' A242 and A441 are listed separately but resolve to the same values in SetFyAISC.
            .Items.Add("A242")
            .Items.Add("A441")
            .Items.Add("A572/42")
            .Items.Add("A572/50")
            .Items.Add("A572/60")
            .Items.Add("A572/65")
        End With
    End Sub
    Public Sub LoadListBoxBS4360(ByRef lst As ListBox)
        With lst
            .Items.Clear()
            .Items.Add("43")
            .Items.Add("50")
            .Items.Add("55")
        End With
    End Sub
    Public Sub LoadListBoxBS5950_2000(ByRef lst As ListBox)
        With lst
            .Items.Clear()
            .Items.Add("S 275")
            .Items.Add("S 355")
            .Items.Add("S 460")
        End With
    End Sub
    ''' <summary>
    ''' Spelled with a space after "S" to match the SetFyEN10025 case labels.
    ''' </summary>
    Public Sub LoadListBoxEN10025(ByRef lst As ListBox)
        With lst
            .Items.Clear()
            .Items.Add("S 235")
            .Items.Add("S 275")
            .Items.Add("S 355")
            .Items.Add("S 460")
            .Items.Add("S 500")
        End With
    End Sub
    Public Sub LoadListBoxEN10025_old(ByRef lst As ListBox)
        With lst
            .Items.Clear()
            .Items.Add("Fe 360")
            .Items.Add("Fe 430")
            .Items.Add("Fe 510")
        End With
    End Sub
    ''' <summary>
    ''' Spelled without a space to match SetFyNORSOK.
    ''' </summary>
    Public Sub LoadListBoxNorsok(ByRef lst As ListBox)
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
    ''' AddNorsok defaults to False, so only three codes appear unless the caller asks for the
    ''' fourth. FyByMaterialCode upper-cases its argument, so the "Norsok" entry matches its NORSOK
    ''' case.
    ''' </summary>
    Public Sub LoadListBoxSteelCodes(ByRef lst As ListBox, Optional ByRef AddNorsok As Boolean = False)
        With lst
            .Items.Clear()
            .Items.Add("US")
            .Items.Add("EN10025")
            .Items.Add("BS5950")
            If AddNorsok Then .Items.Add("Norsok")
        End With
    End Sub
    ''' <summary>
    ''' Each grade supplies four band values to FyForT_16_40_63_80, which picks mFy by thickness.
    ''' mFu is a single value per grade, independent of thickness.
    ''' </summary>
    Private Sub SetFyNORSOK()
        'Norsok
        Dim t As Single = mThickness
        Dim iMulti As Single
        iMulti = 1
        ' Band values for thickness up to 16, 40, 63 and 80. FyForT_16_40_63_80 also reuses the
        ' last one above 80.
        Dim fy16 As Single
        Dim fy40 As Single
        Dim fy63 As Single
        Dim fy80 As Single
        Select Case mGrade
            Case "S235"
                fy16 = 235
                fy40 = 225
                fy63 = 215
                fy80 = 215
                ' Passes the local band values; the helper writes mFy directly instead of
                ' returning a value.
                Call FyForT_16_40_63_80(t, fy16, fy40, fy63, fy80)
                mFu = 340
            Case "S275"
                fy16 = 275
                fy40 = 265
                fy63 = 245
                fy80 = 235
                Call FyForT_16_40_63_80(t, fy16, fy40, fy63, fy80)
                mFu = 410
            Case "S355"
                fy16 = 355
                fy40 = 345
                fy63 = 335
                fy80 = 325
                Call FyForT_16_40_63_80(t, fy16, fy40, fy63, fy80)
                mFu = 490
            Case "S420"
                fy16 = 420
                fy40 = 410
                fy63 = 400
                fy80 = 400
                Call FyForT_16_40_63_80(t, fy16, fy40, fy63, fy80)
                mFu = 500
            Case "S460"
                fy16 = 460
                fy40 = 440
                fy63 = 430
                fy80 = 430
                Call FyForT_16_40_63_80(t, fy16, fy40, fy63, fy80)
                mFu = 540
            Case Else
                ' An unknown grade leaves both mFy and mFu as they were.
                MsgBox("Grade " & mGrade & " not recognised in SetFyNORSOK", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Sub
    ''' <summary>
    ''' Writes mFy from the first band whose upper bound the thickness does not exceed. Example: t =
    ''' 50 fails &lt;= 16 and &lt;= 40, passes &lt;= 63, and takes fy63. The ByRef arguments are
    ''' only read, never changed.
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
