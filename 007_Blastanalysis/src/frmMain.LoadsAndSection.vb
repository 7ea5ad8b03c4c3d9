Partial Friend Class frmMain
        Inherits System.Windows.Forms.Form

    Private Sub SetLoadFactors(ByRef Index As Short)

        'SetLoadFactors sets the loading, supports and mass factors 
        '   to be used in determining the DLF from published test results. Note that the absolute values of the Lo and f(t, Fo) parameters need to be chosen to
        '   ensure the DLF selected definitely lies within the appropriate graph region.
        '   BE CAREFUL IN MODIFYING THE LOADING PATTERN

        optMass_0.Enabled = True
        ' These are reset on every call so that cases 9 and 10 do not leave optMass_1 and
        ' optMass_2 disabled, or optMass_3 shown, for a later non-cantilever case.
        optMass_1.Enabled = True
        optMass_2.Enabled = True
        optMass_3.Visible = False

        ' mLoading is stored before any mass option is checked, so the option handlers and
        ' SetMassFactors see the new loading case rather than the previous one.
        mLoading = Index
        Select Case Index
            Case 0
                'pin-pin
                mKlElastic = 0.64
                mKlPlastic = 0.5
                optMass_0.Checked = True
                optMass_0_CheckedChanged()
                mBeamLoading = MASS_UDL
                mBeamSupports = "pin-pin"
            Case 1
                'point load at centre pin pin
                mKlElastic = 1
                mKlPlastic = 1
                optMass_1.Checked = True
                optMass_1_CheckedChanged()
                mBeamLoading = MASS_CENTRAL
                mBeamSupports = "pin-pin"
            Case 2
                'pin-pin  thirds loads
                mKlElastic = 0.87
                mKlPlastic = 1
                optMass_2.Checked = True
                optMass_2_CheckedChanged()
                mBeamLoading = MASS_THIRD
                mBeamSupports = "pin-pin"
            Case 3
                'pin-FIXED 
                mKlElastic = 0.58       'elastic
                mKlElastoPlastic = 0.64
                mKlPlastic = 0.5
                optMass_0.Checked = True
                optMass_0_CheckedChanged()
                mBeamLoading = MASS_UDL
                mBeamSupports = "pin-fix"
            Case 4
                'centre point load pin-fix
                mKlElastic = 1      'load factor for deformation, effect of boundary condns' on deflection
                mKlElastoPlastic = 1
                mKlPlastic = 1
                optMass_1.Checked = True
                optMass_1_CheckedChanged()
                mBeamLoading = MASS_CENTRAL
                mBeamSupports = "pin-fix"
            Case 5
                'third loads pin-FIXED
                mKlElastic = 0.81   'effect of boundary condns' on deflection
                mKlElastoPlastic = 0.87
                mKlPlastic = 1
                optMass_2.Checked = True
                optMass_2_CheckedChanged()
                mBeamLoading = MASS_THIRD
                mBeamSupports = "pin-fix"
            Case 6
                'UDL fixed
                mKlElastic = 0.53
                mKlElastoPlastic = 0.64
                mKlPlastic = 0.5
                optMass_0.Checked = True
                optMass_0_CheckedChanged()
                mBeamLoading = MASS_UDL
                mBeamSupports = "fix-fix"
            Case 7
                'midpt  load fixfix
                mKlElastic = 1
                mKlPlastic = 1
                optMass_1.Enabled = True
                optMass_1.Checked = True
                optMass_1_CheckedChanged()
                mBeamLoading = MASS_CENTRAL
                mBeamSupports = "fix-fix"
            Case 8
                'third  load fixfix
                mKlElastic = 0.8
                mKlElastoPlastic = 0.87
                mKlPlastic = 1
                optMass_2.Checked = True
                optMass_2_CheckedChanged()
                mBeamLoading = MASS_THIRD
                mBeamSupports = "fix-fix"
            Case 9
                'optMass 3 reqd for cantilever 
                ' NO data in thesis
                mKlElastic = 1
                mKlElastoPlastic = 1
                mKlPlastic = 1
                optMass_1.Enabled = False
                optMass_2.Enabled = False
                optMass_3.Visible = True
                optMass_3.Checked = True
                optMass_3_CheckedChanged()
                mBeamLoading = MASS_END
                mBeamSupports = "free-fix"
            Case 10
                'UDL cantilever
                mKlElastic = 0.4
                mKlElastoPlastic = 0.5
                mKlPlastic = 0.5
                ' Case 10 checks the UDL mass option before disabling optMass_1 and optMass_2, and
                ' shows optMass_3 without selecting it.
                optMass_0.Checked = True
                optMass_0_CheckedChanged()
                optMass_1.Enabled = False
                optMass_2.Enabled = False
                optMass_3.Visible = True
                mBeamLoading = MASS_UDL
                mBeamSupports = "free-fix"

            ' Index 11 stores mLoading but sets no factors or options, and every branch of
            ' SetMassFactors then reports it as not selected.
            Case 11
        End Select
    End Sub

    ''' <summary>
    ''' Index 0 to 3 picks UDL, central, third-point or cantilever-end mass, and each is keyed by
    ''' mLoading, so SetLoadFactors must run first. An unmatched pair only shows a message and
    ''' leaves the Km factors at their previous values.
    ''' </summary>
    Private Sub SetMassFactors(ByRef Index As Short)

        mMassPattern = Index
        Select Case Index
            ' lots of NO individual tests

            Case 0
                mBeamMass = MASS_UDL
                ' Rows are mLoading 0 to 10, and 11 falls to Case Else.
                Select Case mLoading

                    Case 0      'effective mass factor  end shear
                        mKmElastic = 0.5
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33
                    Case 1      'pin pin point loading
                        mKmElastic = 0.49
                        mKmElastoPlastic = 0.33     'no test with udl
                        mKmPlastic = 0.33
                    Case 2      'pin pin  centre third loads
                        mKmElastic = 0.52
                        mKmElastoPlastic = 0.56
                        mKmPlastic = 0.56

                    Case 3      'pin fix  udl
                        mKmElastic = 0.45
                        mKmElastoPlastic = 0.5
                        mKmPlastic = 0.33

                    Case 4      'pin fix point loading
                        mKmElastic = 0.43      'case statebound to elastic action.
                        mKmElastoPlastic = 0.49   '==Kl

                        mKmPlastic = 0.33

                    Case 5      'pin fix  thirds load 
                        mKmElastic = 0.45       'plastic design
                        mKmElastoPlastic = 0.52
                        mKmPlastic = 0.56

                    Case 6      'fixfix UDL 
                        mKmElastic = 0.41
                        mKmElastoPlastic = 0.5
                        mKmPlastic = 0.33        ' no theory based for this
                    Case 7
                        'mid load
                        mKmElastic = 0.37
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33      ' no theory based for this


                    Case 8       ' fixfix  2@ thirdload
                        mKmElastic = 0.41
                        mKmElastoPlastic = 0.52
                        mKmPlastic = 0.56
                    Case 9
                        'free-fix point load at free end
                        mKmElastic = 0.24
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33
                    Case 10
                        'free-fix UDL
                        mKmElastic = 0.26
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33
                    Case Else
                        'ignore 11
                        MsgBox("Loading pattern not selected (index 0)", MsgBoxStyle.Critical, "ERROR")
                End Select
            Case 1
                mBeamMass = MASS_CENTRAL        'Point mass
                ' Point mass gives factor 1 for loadings 0 to 8, while cantilever loadings 9 and
                ' 10 are not listed and give the message.
                Select Case mLoading

                    Case 0      'effective mass factor  end shear
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 1      'pin pin point loading
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 2      'pin pin  thirds loads
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 3      'pin fixed udl
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 4      'pin fixed point load
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1


                    Case 5      'pin fixed   thirds loads
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 6      'fixfix UDL
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1


                    Case 7      'fixfix point
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 8      'fixfix 2@thirdloads
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case Else
                        'ignore 9
                        MsgBox("Loading pattern not selected (index 1)", MsgBoxStyle.Critical, "ERROR")
                End Select
            Case 2      ' mass factors for thirds
                mBeamMass = MASS_THIRD          ' Third loads
                Select Case mLoading

                    Case 0      'pin pin  udl
                        mKmElastic = 0.76
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 1      'pin  pin point loading
                        mKmElastic = 0.76
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 2      'pin pin thirds loads
                        mKmElastic = 0.76
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 3      'pinfix UDL
                        mKmElastic = 0.67
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1

                    Case 4      'pin fix  point load     non central loading
                        mKmElastic = 0.67
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1

                    Case 5      'pin fixed  thirds loads
                        mKmElastic = 0.67
                        mKmPlastic = 1
                        mKmElastoPlastic = 0.76

                    Case 6      'fixfix UDL
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 7      'fixfix pointld
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1

                    Case 8      'fixfix  2@ thirdloads
                        mKmElastic = 0.64
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1   ' plastic stuff rather than thesis for 2@ thirds.

                    Case Else
                        'ignore 9
                        MsgBox("Loading pattern not selected (index 2)", MsgBoxStyle.Critical, "ERROR")
                End Select

            Case 3      ' Cantilever Loads
                mBeamMass = MASS_END           ' Cantilever end loading
                ' End mass is accepted only with cantilever loadings 9 and 10.
                Select Case mLoading

                    Case 9      'free-fix point load
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 10      'free-fix UDL
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case Else
                        'ignore all others
                        MsgBox("Fall through in optMass, cantilever", MsgBoxStyle.Critical, "ERROR")
                End Select


            ' Any mass index outside 0 to 3 closes the form after the message.
            Case Else
                MsgBox("Fall through in optMass", MsgBoxStyle.Critical, "ERROR")
                Me.Close()
        End Select


        ' Debug.Print is compiled only into DEBUG builds, so this trace is absent in release.
        Debug.Print("// mloading= " & mLoading)
        Debug.Print(" mbeammass= " & mBeamMass)
        Debug.Print(" mKmelastic = " & mKmElastic)
        Debug.Print(" mKmelastoplastic = " & mKmElastoPlastic)
        Debug.Print(" mKmplastic = " & mKmPlastic)

    End Sub

    ''' <summary>
    ''' Index is an Object, so the assignment to the Short mMassPattern converts at run time, and a
    ''' non-numeric value raises a conversion error.
    ''' </summary>
    Private Sub SetMassFactors_old(ByRef Index As Object)

        mMassPattern = Index
        Select Case Index
            ' lots of NO individual tests

            Case 0
                mBeamMass = MASS_UDL
                Select Case mLoading

                    Case 0
                        'effective mass factor  end shear
                        mKmElastic = 0.5
                        mKmPlastic = 0.33
                    Case 1
                        'pin pin point loading
                        mKmElastic = 0.49
                        mKmPlastic = 0.33
                    Case 2
                        'pin pin  centre third loads
                        mKmElastic = 0.52
                        mKmPlastic = 0.56
                    Case 3
                        'pin fix udl
                        mKmElastic = 0.45
                        mKmElastoPlastic = 0.5
                        mKmPlastic = 0.33

                    Case 4
                        'pin fix point loading
                        mKmElastic = 0.43      'case statebound to elastic action.
                        mKmElastoPlastic = 0.49   '==Kl
                        mKmPlastic = 0.33

                    Case 5
                        'pin fix  thirdsloads
                        mKmElastic = 0.45       'plastic design
                        mKmElastoPlastic = 0.52
                        mKmPlastic = 0.56
                    Case 6
                        'fixfix   UDL
                        mKmElastic = 0.41
                        mKmElastoPlastic = 0.5
                        mKmPlastic = 0.33        ' no theory based for this
                    Case 7
                        'mid load
                        mKmElastic = 0.37
                        mKmPlastic = 0.33      ' no theory based for this


                    Case Else
                        MsgBox("Loading pattern not selected", MsgBoxStyle.Critical, "ERROR")
                End Select
            Case 1
                mBeamMass = MASS_CENTRAL
                ' The loading index is shifted down by one, so mLoading 1, 4 and 7 land on cases
                ' 0, 3 and 6; for example mLoading = 4 selects Case 3.
                Select Case mLoading - 1

                    Case 0      'pin pin point loading
                        mKmElastic = 1
                        mKmPlastic = 1
                    Case 3      'pin fix
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 6
                        mKmElastic = 1
                        mKmPlastic = 1
                    Case Else
                        MsgBox("Loading pattern not selected", MsgBoxStyle.Critical, "ERROR")

                End Select
            Case 2      ' mass factors for thirds

                mBeamMass = MASS_THIRD
                ' The loading index is shifted down by two, so mLoading 2 and 5 land on cases 0
                ' and 3.
                Select Case mLoading - 2

                    Case 0      'pin pin  udl
                        mKmElastic = 0.76
                        mKmPlastic = 1
                    Case 3      'pinfix UDL
                        mKmElastic = 0.67
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1
                    Case Else
                        MsgBox("Loading pattern not selected", MsgBoxStyle.Critical, "ERROR")

                End Select

            Case Else
                MsgBox("Fall through in optMass", MsgBoxStyle.Critical, "ERROR")
                Me.Close()
        End Select


    End Sub


    ''' <summary>
    ''' Checks run in order and stop at the first failure, so the label shows one message only, and
    ''' DataError is False unless a check fails.
    ''' </summary>
    Private Sub CheckLoadingData(ByRef DataError As Boolean)

        'check t1 (t) < t2(duration)
        '     fmin < fmax
        DataError = False
        DisplayError(lblErrorLoading, "clear")
        ' Equal times count as an error, because t1 must be strictly below t2.
        If mt1 >= mt2 Then
            DataError = True
            DisplayError(lblErrorLoading, "t1>= t2")
            Exit Sub
        End If
        If mfmax = 0 Then
            DataError = True
            DisplayError(lblErrorLoading, "Fmax not set")
            Exit Sub
        Else
        End If

        ' The second stage is checked only when fmin is nonzero and both t3 and t4 are positive,
        ' and if any of the three is zero the stage is skipped entirely. For example t1=0, t2=10,
        ' t3=12, t4=15, fmin=-2 passes, while t3=9 fails with "t3 <= t2".
        If Math.Abs(mfmin) > 0 And mt3 > 0 And mt4 > 0 Then
            If mt3 <= mt2 Then
                DataError = True
                DisplayError(lblErrorLoading, "t3 <= t2")
                Exit Sub
            End If
            If mt4 <= mt3 Then
                DataError = True
                DisplayError(lblErrorLoading, "t14 < = t3")
                Exit Sub
            Else
                ' OK
                If mfmin = 0 Then
                    DataError = True
                    DisplayError(lblErrorLoading, "Fmin not set")
                    Exit Sub
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Rows run from 1 to UBound, so row 0 and column 0 are never examined. mLoadTimeHistory must
    ''' be allocated, since UBound on an unallocated array raises an exception.
    ''' </summary>
    Private Sub CheckLoadingDataArray(ByRef DataError As Boolean)

        'check t1 (t) < t2(duration)
        '     fmin < fmax
        Dim i As Short
        Dim iCount As Short

        DataError = False
        DisplayError(lblErrorLoading, "clear")
        iCount = 0
        For i = 1 To UBound(mLoadTimeHistory, 1)
            ' iCount is used as a flag, and one nonzero time anywhere in column 1 is enough to
            ' pass.
            If Math.Abs(mLoadTimeHistory(i, 1)) > 0 Then iCount = 1
        Next i

        If iCount = 0 Then
            DataError = True
            DisplayError(lblErrorLoading, "t values are all zero")
            Exit Sub
        End If

        iCount = 0
        For i = 1 To UBound(mLoadTimeHistory, 1)
            ' Negative forces count as nonzero, because the test is on the absolute value.
            If Math.Abs(mLoadTimeHistory(i, 2)) > 0 Then iCount = 1
        Next i

        If iCount = 0 Then
            DataError = True
            DisplayError(lblErrorLoading, "F values are all zero")
            Exit Sub
        End If


        ' Times must strictly increase, so a repeated value such as 0.02 followed by 0.02 is
        ' rejected. Only the first offending pair is reported.
        For i = 1 To UBound(mLoadTimeHistory, 1) - 1
            If mLoadTimeHistory(i, 1) >= mLoadTimeHistory(i + 1, 1) Then
                DataError = True
                DisplayError(lblErrorLoading, "t (" & CStr(i) & ") >= t (" & CStr(i + 1) & ")")
                Exit Sub
            End If
        Next i

    End Sub

    ''' <summary>
    ''' "clear" is a case-insensitive command, so a message whose text is "Clear" in any case
    ''' empties the label instead of showing.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.SystemColors.Control
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Red
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            lbl.Text = txt
        End If
    End Sub

    ''' <summary>
    ''' The warning branch sets ForeColor to black, and the clear branch does not change ForeColor.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.SystemColors.Control
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
            lbl.ForeColor = Drawing.Color.Black
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            lbl.Text = txt
        End If
    End Sub

    Private Sub SSTabSection_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabSection.SelectedIndexChanged
        ' A Static initialiser runs only on the first call, so it takes the tab index at that
        ' moment, and later calls keep the value stored below.
        Static iOldSSTabIndex As Short = SSTabSection.SelectedIndex 'frmSection
        Select Case SSTabSection.SelectedIndex
            Case 0
            Case 1
                ' Focus moves to the first entry field of the selected tab, and tab 0 takes no
                ' action.
                txtSection_0.Focus()
            Case 2
                txtcoverPlate_0.Focus()
        End Select
        iOldSSTabIndex = SSTabSection.SelectedIndex

    End Sub

    ''' <summary>
    ''' Val reads only the leading numeric part and returns 0 for non-numeric text without an error,
    ''' so "12 m" gives 12 and "abc" gives 0. Index 2 and any other index change nothing.
    ''' </summary>
    Private Sub StructureInput(ByVal Index As Short) 'frmStructureInput
        Select Case Index

            Case 0
                mSpan = Val(txtStructure_0.Text)
            Case 1

                mMassTotal = Val(txtStructure_1.Text)
            Case 2
            Case 3

                mEyoung = Val(txtStructure_3.Text)
            Case 4

                ' Damping is entered as a percentage, so 5 becomes 0.05.
                mDampingRatio = Val(txtStructure_4.Text) / 100.0#
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' A new cSectionProperties replaces mS on every call, so nothing from the previous section
    ''' stays in mS. Units are always mm.
    ''' </summary>
    Private Sub ReadSectionData(ByRef SectionInputMethod As Short)

        'sets section variables according to input method Section selected from database =0 or section details entered =1
        Dim jlist As Short
        mS = New cSectionProperties
        mS.Units = "mm"
        Select Case SectionInputMethod

            Case 0 'input from database
                ' ListBox.SelectedIndex is -1 when no catalogue entry is selected.
                jlist = lstSections.SelectedIndex
                Call CalculateSectionProps(mS, jlist, "")
                mSectionID = mS.ID
                mDepth = mS.Depth
                mBreadth = mS.Bflange
                mtw = mS.tweb
                mTf = mS.Tflange
                mRadius = mS.radius
                mIxBasic = mS.Ixx 'clculateprops will give Ixfinal if yield is passed
                mIy = mS.Iyy
                mSx = mS.Sxx
                mSy = mS.Syy
                mJtorsion = mS.Jtorsion
                mAreaBasic = mS.Area
                mIw = mS.Iwarping
                ' Yield strength comes from txtFy_0 for catalogue sections and from txtFy_1 for
                ' user-entered sections.
                mFy = Val(txtFy_0.Text)

            Case 1 'user - defined section
                mSectionID = txtSection_0.Text
                mDepth = Val(txtSection_1.Text) : mBreadth = Val(txtSection_2.Text)
                ' User-entered sections are given no root radius.
                mTf = Val(txtSection_3.Text) : mtw = Val(txtSection_4.Text) : mRadius = 0
                mFy = Val(txtFy_1.Text)

                mS.ID = "UB " & mDepth & "x" & mBreadth & " Tf= " & mTf & " tw= " & mtw
                mS.SetDimensionsByShape(mS.Shape, mDepth, mBreadth, mTf, mBreadth, mTf, mtw)


            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The result is built from mFy and comes to mFy plus about 58.74; for example mFy = 275 gives
    ''' 275 - 25 + 100.217 - 16.473 = 333.74.
    ''' </summary>
    Private Function GetFyStrain(ByRef Fy As Double) As Double
        Dim Est As Double
        Dim dum As Double
        Dim ibuckle As Double

        Est = 16.473249299701383            'strain at strain hardening from tests
        dum = (mFy - 25) + 100.21737469055546
        ibuckle = dum - Est
        If ibuckle > mFy Then Return ibuckle Else Return mFy

    End Function

    ''' <summary>
    ''' This reads mEyoung, mFy and mBreadth from fields, so StructureInput and ReadSectionData must
    ''' have run first, and mFy = 0 divides by zero. The result is Wp1, the part over the flange
    ''' capped at mBreadth, plus Wp2, the outstand beyond the flange capped at Wmax - mBreadth.
    ''' </summary>
    Private Function GetPlateEffWidth(ByRef Tp As Single, ByRef Wmax As Single) As Single
        ' returns the effective width of one side of a capped plate from bending

        Dim R1 As Double    'ratio of mag app loading to yied strain (et/ey)
        Dim Wp1 As Double    'ratio mag of app loading to yield strain
        'Wp2 is the size of the cap plate
        Dim w As Double, Wp2 As Double      'ratio mag of app loading to yield strain
        Dim k As Double
        w = mEyoung : k = mBreadth
        ' For E = 200000, Fy = 250, Tp = 10 and mBreadth = 150: sqrt(800) = 28.28, 0.415/15*28.28
        ' = 0.7825, and R1 = 1.9*28.28*0.2175 = 11.69, so Tp*R1 = 116.9, which is under 150.
        R1 = 1.9 * (w / mFy) ^ 0.5 * (1 - 0.415 / (k / Tp) * (w / mFy) ^ 0.5)

        ' The effective width over the flange can never exceed the flange breadth.
        If Tp * R1 > mBreadth Then
            Wp1 = mBreadth
        Else
            Wp1 = Tp * R1
        End If
        ' This is the outstand beyond the flange. When Wmax equals mBreadth, k is 0 and the next
        ' line divides by zero. When Tp is 0, both widths come out 0.
        k = Wmax - mBreadth
        R1 = 1.9 * (w / mFy) ^ 0.5 * (1 - 0.415 / (k / Tp) * (w / mFy) ^ 0.5)

        If Tp * R1 > k Then
            Wp2 = k
        Else
            Wp2 = Tp * R1
        End If

        GetPlateEffWidth = Wp1 + Wp2

    End Function

    ''' <summary>
    ''' The caller owns the returned bitmap. It reads mS, mPlateT and mPlateWeff, so the section and
    ''' plate must already be set.
    ''' </summary>
    Private Function DrawSectionBMP(ByVal wid As Integer, ByVal hgt As Integer) As Bitmap
        Dim ibhgt As Single, itflg As Single, itflb As Single, itwideowfg As Single

        Dim sectdepth As Single, scaledby As Double
        Dim dum As Single, CPW As Single, CPT As Single

        Dim shbrush As SolidBrush      ' shading brush for bP
        Dim webbrush As SolidBrush
        Dim flangebrush As SolidBrush
        Dim whitebrush As SolidBrush
        Dim bmpF As Font
        ' font

        Dim faFont As String, faSize As Single, faType As System.Drawing.FontStyle
        Dim px As Single, py As Single
        Dim pwidth As Single, pdepth As Single
        Dim pcornertop As Single = 0
        Dim cleft As Single = 0

        faFont = "Arial" : faSize = 8 : faType = FontStyle.Regular
        Dim TMP As New Bitmap(wid, hgt)  ' creates as large a bitmap as given by drawingwub size

        Dim gr As Graphics = Graphics.FromImage(TMP) 'creates a new graphics object and at the heart is the bmp image

        ' GDI+ uses some unusual options by default.  If you think your drawing code is
        ' correct but it draws hard-edged bitmaps without antialiasing or interpolation,
        ' there are two likely possibilities:
        '    1. You forgot to set Graphics.PageUnit = GraphicsUnit.Document
        '    2. Your PictureBox is scaled (either Stretch=True or you assign an Image
        '       whose size is different from the PictureBox) and you forgot to set
        '       Graphics.InterpolationMode = InterpolationMode.HighQualityBicubic !
        ' Mention those at the start of any discussion on GDI+ drawing.

        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' The origin is (wid/2, hgt/2), which is the centre of the bitmap.
        gr.TranslateTransform(wid / 2, hgt / 2)  'define start point for system to draw

        Dim ContourPen As New System.Drawing.Pen(Drawing.Color.Black, 2) ' makes a new pen for the crack profile line width 2
        ContourPen.DashStyle = Drawing2D.DashStyle.Dash   ' Specifies a line pattern of dashes followed by a space.
        ContourPen.EndCap = Drawing2D.LineCap.ArrowAnchor ' makes for a nice arrow at the crack tip

        bmpF = New Font(faFont, faSize, faType)  ' for font used in text, dimensions etc., not for plot data
        shbrush = New SolidBrush(Color.Red)  ' For the bP shading  'required to stop shading transparency
        webbrush = New SolidBrush(Color.Black)
        flangebrush = New SolidBrush(Color.Red)  ' 'required to keep position indicator normal colour
        whitebrush = New SolidBrush(Color.Green)
        whitebrush.Dispose()
        whitebrush = New SolidBrush(Color.White)

        ibhgt = mS.Depth
        itflg = mS.Bflange ' flange breadth
        itflb = mS.Tflange  '  thickness of the flanges
        itwideowfg = mS.tweb  '  web thickness
        CPW = mPlateWeff
        CPT = mPlateT

        ' available area for beam drawing in panel is

        sectdepth = mS.Depth + mPlateT   ' depth of drawing is L
        dum = System.Math.Max(mPlateWeff, mS.Bflange)
        ' The larger of the overall depth and the wider of plate and flange fills 80% of wid. For
        ' example wid = 200, depth 300 plus plate 10, Weff 250 gives 160/310 = 0.516 px per mm. If
        ' all sizes are zero this divides by zero.
        scaledby = 0.8 * wid / System.Math.Max(dum, sectdepth)

        ibhgt = scaledby * ibhgt
        itflg = scaledby * itflg
        itflb = scaledby * itflb
        itwideowfg = scaledby * itwideowfg
        CPT = scaledby * CPT
        CPW = scaledby * CPW
        ' Coordinate system now as offset from centre pt  of the overall rectangle each position is halfwidth etc away from central pt and same above
        '   try (0,0) as midpt of x-sect and put beam 0->halfwidth& 0->halfdepght

        Select Case mS.Shape
            Case "I", "["
                If mS.Shape = "I" Then  'rather than center the webw the webcenterline is at centerbeam
                    px = -itwideowfg / 2 : py = -ibhgt / 2
                    pwidth = itwideowfg : pdepth = ibhgt
                    gr.FillRectangle(webbrush, px, py, pwidth, pdepth)
                Else
                    ' For "[" the web is placed at the left flange edge instead of on the
                    ' centreline.
                    px = -itflg / 2 : py = -ibhgt / 2
                    pwidth = itwideowfg : pdepth = ibhgt
                    gr.FillRectangle(webbrush, px, py, pwidth, pdepth)
                End If
                ' In GDI+ y grows downward, so the flange at -ibhgt/2 appears at the top of the
                ' bitmap, and the cover plate is drawn directly above it.
                px = -itflg / 2 : py = -ibhgt / 2
                pwidth = itflg : pdepth = itflb
                gr.FillRectangle(webbrush, px, py, pwidth, pdepth) 'bottom large

                px = -itflg / 2 : py = (ibhgt / 2 - itflb)
                pwidth = itflg : pdepth = itflb
                gr.FillRectangle(webbrush, px, py, pwidth, pdepth) 'top large

                'cover plate
                px = -CPW / 2 : py = -ibhgt / 2 - CPT
                pwidth = CPW : pdepth = CPT
                gr.FillRectangle(webbrush, px, py, pwidth, pdepth)
            Case "[]"  'single channel section beam drawing
                px = (itflg / 2) : py = -ibhgt / 2  'halfwidth
                pwidth = (itflb) : pdepth = ibhgt
                gr.FillRectangle(webbrush, px, py, pwidth, pdepth)

                px = (-itflg / 2 - itflb) : py = -ibhgt / 2
                pwidth = itflb : pdepth = ibhgt
                gr.FillRectangle(webbrush, px, py, pwidth, pdepth)

                px = (-itflg / 2) : py = -ibhgt / 2
                pwidth = itflg : pdepth = itflb
                gr.FillRectangle(webbrush, px, py, pwidth, pdepth)   'bottom

                px = (-itflg / 2) : py = (ibhgt / 2 - itflb) 'this draws strip at top of beam
                pwidth = (itflg) : pdepth = (itflb)
                gr.FillRectangle(webbrush, px, py, pwidth, pdepth)

                ' With no plate, CPW and CPT are zero, so this rectangle has no area.
                px = -CPW / 2 : py = -ibhgt / 2 - CPT  'coverplate remnant at top of beam
                pwidth = CPW : pdepth = CPT
                gr.FillRectangle(webbrush, px, py, pwidth, pdepth)
            ' Any other shape leaves the bitmap blank.
            Case Else
        End Select

        gr.Dispose()
        ContourPen.Dispose()
        bmpF.Dispose()
        shbrush.Dispose()
        webbrush.Dispose()
        flangebrush.Dispose()
        whitebrush.Dispose()
        Return TMP

    End Function

End Class
