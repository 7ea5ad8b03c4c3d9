''' <summary>
''' Looks up steel yield strength, and for some tables ultimate strength, from a grade name and a
''' thickness under one of several material tables, and fills list boxes with the grade names each
''' table accepts. Callers set Grade, thickness and OutputUnits first. Each public Fy or Fu function
''' then runs a private Set routine that writes mFy, and often mFu, from thickness bands, and
''' returns the field. FyByMaterialCode picks the routine by code name and multiplies by the factor
''' stored in mcvF when the table's raw numbers need converting for the requested units. All lookups
''' share mFy and mFu, which no routine clears before writing.
''' </summary>
Friend Class cSteelYield
    ''' <summary>
    ''' Must match a Case label exactly: EN10025 and BS5950 names contain a space ("S 355") and
    ''' NORSOK names do not ("S355"). The LoadListBox routines supply these strings.
    ''' </summary>
    Private mGrade As String
    ''' <summary>
    ''' Compared against band limits such as 16, 40, 63 and 80. Every band test uses &lt;=, so a
    ''' value exactly on a limit falls in the thinner band.
    ''' </summary>
    Private mThickness As Single
    ''' <summary>
    ''' Hold the result of the last Set routine between calls; the public functions read them right
    ''' after their own Set call.
    ''' </summary>
    Private mFy, mFu As Single
    Private mUnits As String
    ''' <summary>
    ''' Multiplier chosen by OutputUnits; it stays zero until that property is set.
    ''' </summary>
    Private mcvF As Single

    Public WriteOnly Property OutputUnits() As String
        Set(ByVal OutputValue As String)
            mUnits = UCase(OutputValue)
            Dim cVr As New cCodeUnitConvert
            ' mUnits is kept upper-cased, so FyByMaterialCode's compares with "US" ignore case too.
            Select Case UCase(mUnits)
                Case Is = "US"
                    ' FyByMaterialCode multiplies EN10025, BS5950_2000 and NORSOK results by this
                    ' factor when the units are US.
                    mcvF = cVr.MPa_ksi
                ' Any value other than "US", including an empty string, takes this branch; the
                ' factor is then applied to AISC results instead.
                Case Else
                    mcvF = cVr.ksi_MPa
            End Select
        End Set
    End Property

    Public WriteOnly Property Grade() As String
        Set(ByVal GradeValue As String)
            mGrade = GradeValue
        End Set
    End Property
    Public Property thickness() As Single
        Get
            ' Assigning to the property name sets the Get's return value, because VB names ignore
            ' case.
            Thickness = mThickness
        End Get
        Set(ByVal ThicknessValue As Single)
            mThickness = ThicknessValue
        End Set
    End Property

    ''' <summary>
    ''' UCase makes the code name case-insensitive, and there is no BS4360 case here. If OutputUnits
    ''' was never set, mUnits is Nothing, which VB compares as an empty string, so it is not "US",
    ''' and mcvF is 0. In that state, AISC returns 0 and the other codes return their raw table
    ''' value.
    ''' </summary>
    Public Function FyByMaterialCode(ByRef CodeToUse As String) As Single
        Select Case UCase(CodeToUse)
            Case "AISC"
                SetFyAISC()
                ' AISC numbers pass through unscaled for US output and are multiplied by mcvF
                ' otherwise; the three codes below do the reverse.
                If mUnits = "US" Then
                    FyByMaterialCode = mFy
                Else
                    FyByMaterialCode = mFy * mcvF
                End If
            Case "BS5950_2000"
                SetFyBS5950_2000()
                If mUnits = "US" Then
                    FyByMaterialCode = mFy * mcvF
                Else
                    FyByMaterialCode = mFy
                End If
            Case "EN10025"
                SetFyEN10025()
                If mUnits = "US" Then
                    FyByMaterialCode = mFy * mcvF
                Else
                    FyByMaterialCode = mFy
                End If
            Case "NORSOK"
                SetFyNORSOK()
                If mUnits = "US" Then
                    FyByMaterialCode = mFy * mcvF
                Else
                    FyByMaterialCode = mFy
                End If
            Case Else
                ' Nothing converts to 0 for a Single, so an unknown code name returns 0.
                FyByMaterialCode = Nothing
        End Select
    End Function
    ''' <summary>
    ''' These direct functions return the raw table value with no unit conversion, unlike
    ''' FyByMaterialCode.
    ''' </summary>
    Public Function FyAISC() As Single
        SetFyAISC()
        FyAISC = mFy
    End Function

    Public Function FyBS5950_2000() As Single
        SetFyBS5950_2000()
        FyBS5950_2000 = mFy
    End Function
    ''' <summary>
    ''' FyByMaterialCode has no case that runs SetFyBS4360, so within this class BS4360 values come
    ''' only through this function.
    ''' </summary>
    Public Function FyBS4360() As Single
        SetFyBS4360()
        FyBS4360 = mFy
    End Function
    Public Function FyEN10025() As Single
        SetFyEN10025()
        FyEN10025 = mFy
    End Function
    ''' <summary>
    ''' SetFyEN10025 writes mFu alongside mFy, so running it again here refreshes the ultimate value
    ''' for the current grade and thickness.
    ''' </summary>
    Public Function FuEN10025() As Single
        SetFyEN10025()
        FuEN10025 = mFu
    End Function
    Public Function fyNORSOK() As Single
        SetFyNORSOK()
        fyNORSOK = mFy
    End Function

    ''' <summary>
    ''' Uses separate If lines rather than ElseIf. The ranges do not overlap, so at most one line
    ''' assigns per grade; for example, grade "50" with t = 50 meets only 40 &lt; t &lt;= 63 and
    ''' gives 340. Only mFy is written, so mFu keeps whatever an earlier routine left.
    ''' </summary>
    Private Sub SetFyBS4360()
        Dim t As Single
        t = mThickness
        Select Case mGrade
            Case Is = "43"
                If t <= 16.0 Then mFy = 275.0#
                If t > 16.0 And t <= 40.0 Then mFy = 265.0#
                If t > 40.0 And t <= 63.0 Then mFy = 255.0#
                If t > 63.0 And t <= 80.0 Then mFy = 245.0#
                If t > 80.0 Then mFy = 235.0#
            Case Is = "50"
                If t <= 16.0 Then mFy = 355.0#
                If t > 16.0 And t <= 40.0 Then mFy = 345.0#
                If t > 40.0 And t <= 63.0 Then mFy = 340.0#
                If t > 63.0 Then mFy = 325.0#
            Case Is = "55"
                If t <= 16.0 Then mFy = 450.0#
                If t > 16.0 And t <= 25.0 Then mFy = 430.0#
                If t > 25.0 And t <= 40.0 Then mFy = 415.0#
                If t > 40.0 And t <= 63.0 Then mFy = 400.0#
                ' Above 63 the value stays at 400, the same as the 40 to 63 band.
                If t > 63.0 Then mFy = 400.0#
            Case Else
                ' Shows a critical message box and returns with mFy unchanged, so the caller reads
                ' the previous result.
                MsgBox("Grade " & mGrade & " not recognised", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Sub
    ''' <summary>
    ''' The figures depend on thickness only for A242 and A441. The local Fy is a multiplier fixed
    ''' at 1, so each stored value equals its table number.
    ''' </summary>
    Private Sub SetFyAISC()
        Dim Fy, Fu, t As Single
        t = mThickness
        Fy = 1.0#
        Select Case mGrade
            Case Is = "A36"
                mFy = 36.0# * Fy
                mFu = 58.0# * Fy
            Case Is = "A529"
                mFy = 42.0# * Fy
                mFu = 60.0# * Fy
            Case Is = "A242", "A441"
                ' Three bands: t = 25 fails t <= 19, meets t <= 37, and gives Fy 46 and Fu 67;
                ' above 37 the values are 42 and 63.
                If t <= 19.0 Then
                    mFy = 50.0# * Fy
                    mFu = 70.0# * Fy
                ElseIf t <= 37.0 Then
                    mFy = 46.0# * Fy
                    mFu = 67.0# * Fy
                Else
                    mFy = 42.0# * Fy
                    mFu = 63.0# * Fy
                End If
            Case Is = "A572/42"
                mFy = 42.0# * Fy
                mFu = 60.0# * Fy
            Case Is = "A572/50"
                mFy = 50.0# * Fy
                mFu = 65.0# * Fy
            Case Is = "A572/60"
                mFy = 60.0# * Fy
                mFu = 75.0# * Fy
            Case Is = "A572/65"
                mFy = 65.0# * Fy
                mFu = 80.0# * Fy
            Case Else
                MsgBox("Grade " & mGrade & " not recognised in SetFyAISC", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Sub
    ''' <summary>
    ''' The nested Select Case on t takes the first Case Is &lt;= that holds. For example, t = 50
    ''' for "S 355" skips 16 and 40, lands on 63, and gives Fy 335 and Fu 510. A thickness above the
    ''' last band (400 for S 235 to S 355, 150 for S 460 and S 500), or a grade with no Case,
    ''' matches nothing and leaves mFy and mFu as they were.
    ''' </summary>
    Private Sub SetFyEN10025()
        ' from Table2.1 page 284 SCI
        'values for mpa
        Dim Fy, Fu, t As Single
        t = mThickness
        ' A multiplier of 1, so each stored value equals the table number.
        Fy = 1.0#
        Select Case mGrade
            Case Is = "S 235"
                Select Case t
                    Case Is <= 16.0
                        mFy = 235.0# * Fy
                        mFu = 360.0# * Fy
                    Case Is <= 40.0
                        mFy = 225.0# * Fy
                        mFu = 360.0# * Fy
                    Case Is <= 63.0
                        mFy = 215.0# * Fy
                        mFu = 360.0# * Fy
                    Case Is <= 80.0
                        mFy = 215.0# * Fy
                        mFu = 360.0# * Fy
                    Case Is <= 100.0
                        mFy = 215.0# * Fy
                        mFu = 360.0# * Fy
                    Case Is <= 150.0
                        mFy = 195.0# * Fy
                        mFu = 350.0# * Fy
                    Case Is <= 200.0
                        mFy = 185.0# * Fy
                        mFu = 340.0# * Fy
                    Case Is <= 250.0
                        mFy = 175.0# * Fy
                        mFu = 340.0# * Fy
                    Case Is <= 400.0
                        mFy = 165.0# * Fy
                        mFu = 330.0# * Fy
                End Select
            Case Is = "S 275"
                Select Case t
                    Case Is <= 16.0
                        mFy = 275.0# * Fy
                        mFu = 410.0# * Fy
                    Case Is <= 40.0
                        mFy = 265.0# * Fy
                        mFu = 410.0# * Fy
                    Case Is <= 63.0
                        mFy = 255.0# * Fy
                        mFu = 410.0# * Fy
                    Case Is <= 80.0
                        mFy = 245.0# * Fy
                        mFu = 410.0# * Fy
                    Case Is <= 100.0
                        mFy = 235.0# * Fy
                        mFu = 410.0# * Fy
                    Case Is <= 150.0
                        mFy = 225.0# * Fy
                        mFu = 400.0# * Fy
                    Case Is <= 200.0
                        mFy = 215.0# * Fy
                        mFu = 400.0# * Fy
                    Case Is <= 250.0
                        mFy = 205.0# * Fy
                        mFu = 380.0# * Fy
                    Case Is <= 400.0
                        mFy = 195.0# * Fy
                        mFu = 380.0# * Fy
                End Select
            Case Is = "S 355"
                Select Case t
                    Case Is <= 16.0
                        mFy = 355.0# * Fy
                        mFu = 510.0# * Fy
                    Case Is <= 40.0
                        mFy = 345.0# * Fy
                        mFu = 510.0# * Fy
                    Case Is <= 63.0
                        mFy = 335.0# * Fy
                        mFu = 510.0# * Fy
                    Case Is <= 80.0
                        mFy = 325.0# * Fy
                        mFu = 510.0# * Fy
                    Case Is <= 100.0
                        mFy = 315.0# * Fy
                        mFu = 470.0# * Fy
                    Case Is <= 150.0
                        mFy = 295.0# * Fy
                        mFu = 450.0# * Fy
                    Case Is <= 200.0
                        mFy = 285.0# * Fy
                        mFu = 450.0# * Fy
                    Case Is <= 250.0
                        mFy = 275.0# * Fy
                        mFu = 450.0# * Fy
                    Case Is <= 400.0
                        mFy = 265.0# * Fy
                        mFu = 450.0# * Fy
                End Select
            ' This grade's bands stop at 150, unlike the three grades above.
            Case Is = "S 460"
                Select Case t
                    Case Is <= 16.0
                        mFy = 460.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 40.0
                        mFy = 440.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 63.0
                        mFy = 420.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 80.0
                        mFy = 400.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 100.0
                        mFy = 390.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 150.0
                        mFy = 390.0# * Fy
                        mFu = 530.0# * Fy
                End Select
            Case Is = "S 500"
                Select Case t
                    Case Is <= 16.0
                        mFy = 500.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 40.0
                        mFy = 480.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 63.0
                        mFy = 460.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 80.0
                        mFy = 450.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 100.0
                        mFy = 450.0# * Fy
                        mFu = 550.0# * Fy
                    Case Is <= 150.0
                        mFy = 450.0# * Fy
                        mFu = 530.0# * Fy
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Same band layout, but with ElseIf chains that set only mFy and a final Else, so any
    ''' thickness above the last limit still gets a value; for example, S 355 above 150 gives 285.
    ''' It covers S 420, which SetFyEN10025 lacks, and not S 500.
    ''' </summary>
    Private Sub SetFyEN10025_old()
        ' from Table2.1 page 284 SCI
        'values for mpa
        Dim Fy, t As Single
        t = mThickness
        Fy = 1.0#
        Select Case mGrade
            Case Is = "S 235"
                If t <= 16.0 Then
                    mFy = 235.0# * Fy
                ElseIf t <= 40.0 Then
                    mFy = 225.0# * Fy
                ElseIf t <= 63.0 Then
                    mFy = 215.0# * Fy
                ElseIf t <= 80.0 Then
                    mFy = 215.0# * Fy
                ElseIf t <= 100.0 Then
                    mFy = 215.0# * Fy
                ElseIf t <= 150.0 Then
                    mFy = 195.0# * Fy
                ElseIf t <= 200.0 Then
                    mFy = 185.0# * Fy
                Else
                    mFy = 175.0# * Fy
                End If
            Case Is = "S 275"
                If t <= 16.0 Then
                    mFy = 275.0# * Fy
                ElseIf t <= 40.0 Then
                    mFy = 265.0# * Fy
                ElseIf t <= 63.0 Then
                    mFy = 255.0# * Fy
                ElseIf t <= 80.0 Then
                    mFy = 245.0# * Fy
                ElseIf t <= 100.0 Then
                    mFy = 235.0# * Fy
                ElseIf t <= 150.0 Then
                    mFy = 225.0# * Fy
                ElseIf t <= 200.0 Then
                    mFy = 215.0# * Fy
                Else
                    mFy = 205.0# * Fy
                End If
            Case Is = "S 355"
                If t <= 16.0 Then
                    mFy = 355.0# * Fy
                ElseIf t <= 40.0 Then
                    mFy = 345.0# * Fy
                ElseIf t <= 63.0 Then
                    mFy = 335.0# * Fy
                ElseIf t <= 80.0 Then
                    mFy = 325.0# * Fy
                ElseIf t <= 100.0 Then
                    mFy = 315.0# * Fy
                ElseIf t <= 150.0 Then
                    mFy = 295.0# * Fy
                Else
                    mFy = 285.0# * Fy
                End If
            Case Is = "S 420"
                If t <= 16.0 Then
                    mFy = 420.0# * Fy
                ElseIf t <= 40.0 Then
                    mFy = 400.0# * Fy
                ElseIf t <= 63.0 Then
                    mFy = 390.0# * Fy
                ElseIf t <= 80.0 Then
                    mFy = 370.0# * Fy
                ElseIf t <= 100.0 Then
                    mFy = 360.0# * Fy
                ElseIf t <= 150.0 Then
                    mFy = 340.0# * Fy
                Else
                    mFy = 330.0# * Fy
                End If
            Case Is = "S 460"
                If t <= 16.0 Then
                    mFy = 460.0# * Fy
                ElseIf t <= 40.0 Then
                    mFy = 440.0# * Fy
                ElseIf t <= 63.0 Then
                    mFy = 430.0# * Fy
                ElseIf t <= 80.0 Then
                    mFy = 410.0# * Fy
                ElseIf t <= 100.0 Then
                    mFy = 400.0# * Fy
                ElseIf t <= 150.0 Then
                    mFy = 380.0# * Fy
                Else
                    mFy = 370.0# * Fy
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets only mFy. Thicknesses above 100 fall to the Else, so every thickness gets a value for
    ''' the three listed grades; for S 460 that value equals the 80 to 100 figure of 400. Any other
    ''' grade, including "43", "50" or "55", leaves mFy unchanged and shows no message.
    ''' </summary>
    Private Sub SetFyBS5950_2000()
        ' from Table9 page 35 NSC
        'values for mpa
        Dim Fy, t As Single
        t = mThickness
        Fy = 1.0#
        Select Case mGrade
            Case Is = "S 275"
                If t <= 16.0 Then
                    mFy = 275.0# * Fy
                ElseIf t <= 40.0 Then
                    mFy = 265.0# * Fy
                ElseIf t <= 63.0 Then
                    mFy = 255.0# * Fy
                ElseIf t <= 80.0 Then
                    mFy = 245.0# * Fy
                ElseIf t <= 100.0 Then
                    mFy = 235.0# * Fy
                Else
                    mFy = 225.0# * Fy
                End If
            Case Is = "S 355"
                If t <= 16.0 Then
                    mFy = 355.0# * Fy
                ElseIf t <= 40.0 Then
                    mFy = 345.0# * Fy
                ElseIf t <= 63.0 Then
                    mFy = 335.0# * Fy
                ElseIf t <= 80.0 Then
                    mFy = 325.0# * Fy
                ElseIf t <= 100.0 Then
                    mFy = 315.0# * Fy
                Else
                    mFy = 295.0# * Fy
                End If
            Case Is = "S 460"
                If t <= 16.0 Then
                    mFy = 460.0# * Fy
                ElseIf t <= 40.0 Then
                    mFy = 440.0# * Fy
                ElseIf t <= 63.0 Then
                    mFy = 430.0# * Fy
                ElseIf t <= 80.0 Then
                    mFy = 410.0# * Fy
                ElseIf t <= 100.0 Then
                    mFy = 400.0# * Fy
                Else
                    mFy = 400.0# * Fy
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Same grade names and figures as SetFyBS4360, each multiplied by the local Fy of 1, but an
    ''' unknown grade shows no message and leaves mFy as it was.
    ''' </summary>
    Private Sub SetFyBS5950_1990()
        ' from Table9 page 35 NSC
        'values for mpa
        Dim Fy, t As Single
        t = mThickness
        Fy = 1.0#
        Select Case mGrade
            Case Is = "43"
                If t <= 16.0 Then mFy = 275.0# * Fy
                If t > 16.0 And t <= 40.0 Then mFy = 265.0# * Fy
                If t > 40.0 And t <= 63.0 Then mFy = 255.0# * Fy
                If t > 63.0 And t <= 80.0 Then mFy = 245.0# * Fy
                If t > 80.0 Then mFy = 235.0# * Fy
            Case Is = "50"
                If t <= 16.0 Then mFy = 355.0# * Fy
                If t > 16.0 And t <= 40.0 Then mFy = 345.0# * Fy
                If t > 40.0 And t <= 63.0 Then mFy = 340.0# * Fy
                If t > 63.0 Then mFy = 325.0# * Fy
            Case Is = "55"
                If t <= 16.0 Then mFy = 450.0# * Fy
                If t > 16.0 And t <= 25.0 Then mFy = 430.0# * Fy
                If t > 25.0 And t <= 40.0 Then mFy = 415.0# * Fy
                If t > 40.0 And t <= 63.0 Then mFy = 400.0# * Fy
                If t > 63.0 Then mFy = 400.0# * Fy
        End Select

    End Sub

    ''' <summary>
    ''' Clears old items first so repeated calls do not duplicate entries, then adds exactly the
    ''' grade strings SetFyAISC tests.
    ''' </summary>
    Public Sub LoadListBoxAISC(ByRef lst As ListBox)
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
    Public Sub LoadListBoxBS4360(ByRef lst As ListBox)
        With lst
            .Items.Clear()
            .Items.Add("43")
            .Items.Add("50")
            .Items.Add("55")
        End With

    End Sub

    ''' <summary>
    ''' These three are the only grades SetFyBS5950_2000 handles.
    ''' </summary>
    Public Sub LoadListBoxBS5950_2000(ByRef lst As ListBox)
        With lst
            .Items.Clear()
            .Items.Add("S 275")
            .Items.Add("S 355")
            .Items.Add("S 460")
        End With
    End Sub
    ''' <summary>
    ''' Written with a space, as the Case labels in SetFyEN10025 expect.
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
    ''' NORSOK grade names carry no space, matching SetFyNORSOK rather than the EN10025 lists.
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
    ''' Norsok is appended last and only when AddNorsok is True, so the first three entries keep the
    ''' same indexes either way.
    ''' </summary>
    Public Sub LoadListBoxSteelCodes(ByRef lst As ListBox, Optional ByRef AddNorsok As Boolean = False)
        With lst
            .Items.Clear()
            .Items.Add("US")
            .Items.Add("EN10025")
            .Items.Add("BS5950")
            If AddNorsok = True Then .Items.Add("Norsok")
        End With

    End Sub
    ''' <summary>
    ''' Fy comes from the thickness bands in FyForT_16_40_63_80, while Fu is one value per grade
    ''' whatever the thickness. For S275 at t = 50 the result is Fy 245 and Fu 410.
    ''' </summary>
    Private Sub SetFyNORSOK()
        'values for mpa
        Dim Fy, t As Single
        t = mThickness
        Fy = 1.0#
        Select Case mGrade
            Case Is = "S235"
                FyForT_16_40_63_80(t, 235.0#, 225.0#, 215.0#, 215.0#)
                mFu = 340.0#
            Case Is = "S275"
                FyForT_16_40_63_80(t, 275.0#, 265.0#, 245.0#, 235.0#)
                mFu = 410.0#
            Case Is = "S355"
                FyForT_16_40_63_80(t, 355.0#, 345.0#, 335.0#, 325.0#)
                mFu = 490.0#
            Case Is = "S420"
                FyForT_16_40_63_80(t, 420.0#, 410.0#, 400.0#, 400.0#)
                mFu = 500.0#
            Case Is = "S460"
                FyForT_16_40_63_80(t, 460.0#, 440.0#, 430.0#, 430.0#)
                mFu = 540.0#
            Case Else
                MsgBox("Grade " & mGrade & " not recognised in SetFyNORSOK", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Sub
    ''' <summary>
    ''' Checks the bands upward and stops at the first limit met. Any t above 80 reuses fy80, so the
    ''' four values cover every thickness; zero or negative thicknesses take fy16. The ByRef
    ''' arguments are read but never written.
    ''' </summary>
    Private Sub FyForT_16_40_63_80(ByRef t As Single, ByRef fy16 As Single, ByRef fy40 As Single, ByRef fy63 As Single, ByRef fy80 As Single)
        If t <= 16.0 Then
            mFy = fy16
        ElseIf t <= 40.0 Then
            mFy = fy40
        ElseIf t <= 63.0 Then
            mFy = fy63
        ElseIf t <= 80.0 Then
            mFy = fy80
        Else
            mFy = fy80
        End If
    End Sub

End Class
