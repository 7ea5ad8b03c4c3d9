' Builds a report of wave-grid results in a new Word document through late-bound automation, which
' needs Option Strict Off. One method starts Word, adds a document from a template in the
' application folder and lets a shared header routine write the heading. It then types the wave
' parameters, the optional current profile, a surface table and a node table through the Word
' selection. All figures come from form-level fields and arrays that must already be filled: the
' wave object, the current data collection, and the grid arrays sized by x_points and y_points.
Option Strict Off
Option Explicit On
Imports UserData_NET
Partial Friend Class frmWgInput
    Inherits System.Windows.Forms.Form

    Public Sub PrintGridResultsWord()
        Dim extant As Boolean
        Dim currentData As cCurrentData
        Dim r As Short
        Dim c As Short
        Dim lf As Short

        ' Word is made visible so the user watches the report being typed.
        mobjWord = CreateObject("Word.application")
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If
        ' The new document is based on toolkit.dot in the executable's folder. Fonts and tab stops
        ' are then set on the selection rather than taken from the template.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath + "\" + "toolkit.dot")

        ' The header routine reports back through extant. When it comes back True, the fresh
        ' document is closed and no results are written.
        PrintCalcSheetHeaderMSWord(mobjWord, g2DRegisteredUser, extant, mFooter1, mFooter2, mFooter3, "")
        If extant Then
            mobjDoc.Close()

        Else

            Dim oSel As Object     ' Selection in Word document
            oSel = mobjWord.Selection

            With oSel

                .Paragraphs(1).tabstops.clearall

                .font.Name = "arial"
                .font.SIZE = 10

                ' Write this sample section to the Word document:
                .typetext(vbCrLf)
                .typetext("Program Wave.     version " & g2DFrameVersion & vbCrLf)
                .typetext(vbCrLf)

                .Paragraphs(1).tabstops.clearall

                ' Word tab positions are in points, so these two stops fall at 2 and 4 inches for
                ' the three-column header lines.
                .Paragraphs.tabstops.Add(position:=144)
                .Paragraphs.tabstops.Add(position:=288)

                If mUseCurrentData Then
                    .typetext("Current applied in same direction as wave. (includes blockage factor=" & mCurrentBlockageFactor & ")" & vbCrLf)
                    .typetext("From seabed" & vbTab & "velocity" & vbCrLf)

                    For Each currentData In mcolCurrentDataSets
                        ' Level times still water depth gives the height above the seabed. For
                        ' example, a level of 0.5 in 20 m of water prints 10.0.
                        .typetext(Format(currentData.Level * mWave.StillWaterDepth, "0.0") & vbTab & Format(currentData.Vel_X_blockage, "0.00") & vbCrLf)
                    Next

                    .typetext(vbCrLf)
                    .typetext("Wave height       =" & mWave.WaveHeight & vbTab & "Period input =" & mWave.WavePeriod & vbTab & "Period used =" & Format(mTused, "0.00") & vbCrLf)
                    .typetext("Still water depth =" & mWave.StillWaterDepth & vbTab & "Celerity   =" & Format(mWave.Celerity, "0.00") & vbCrLf)
                    .typetext("Wave theory = ")
                Else

                    .typetext("Wave height =" & mWave.WaveHeight & vbTab & "Period =" & Format(mTused, "0.00") & vbTab & "Still water depth =" & mWave.StillWaterDepth & _
                                            "   Celerity =" & Format(mWave.Celerity, "0.00") & vbCrLf)

                    .typetext("Wave theory = ")
                End If

                .typetext(mWave.WaveTheory & vbCrLf)
                .typetext("Wavelength = " & Format(mWave.WaveLength, "0.00") & vbTab)
                .typetext("Crest elev  = " & Format(mWave.CrestHeight, "0.00") & vbCrLf)
                ' Lambda and kd are printed only when the theory text is exactly "Stokes 5th".
                If mWave.WaveTheory = "Stokes 5th" Then
                    .typetext("Lambda = " & Format(mWave.Lambda, "0.00000") & vbTab & "kd = " & Format(mWave.K_D, "0.000") & vbCrLf)
                End If

                .typetext("Wave kinematics factor applied to horizontal wave velocity and acceleration = " & mWaveKinematicsFactor & vbCrLf)
                .typetext(vbCrLf)
                .typetext("u and v are the horizontal and vertical wave axes respectively." & vbCrLf)
                .typetext("Origin is on the seabed, beneath the crest." & vbCrLf)
                .typetext("Units are metres, sec" & vbCrLf)
                .typetext(" (normal = total component of u and v velocities, normal")
                .typetext(" to the water surface (for wave slam).)" & vbCrLf)

                .typetext(vbCrLf)

                .Paragraphs(1).tabstops.clearall
                ' Stops every 65 points, seven in all from 65 to 455, give eight columns to match
                ' the eight surface-table headings.
                lf = 65
                .Paragraphs.tabstops.Add(position:=lf)
                .Paragraphs.tabstops.Add(position:=2 * lf)
                .Paragraphs.tabstops.Add(position:=3 * lf)
                .Paragraphs.tabstops.Add(position:=4 * lf)
                .Paragraphs.tabstops.Add(position:=5 * lf)
                .Paragraphs.tabstops.Add(position:=6 * lf)
                .Paragraphs.tabstops.Add(position:=7 * lf)

                .font.Bold = True
                .typetext("Surface data" & vbCrLf)

                .font.Bold = False
                .typetext("u coord" & vbTab & "elevation" & vbTab & "u vel" & vbTab & "v vel" & vbTab & "u acc" & vbTab & "v acc" & vbTab & "slope" & vbTab & "normal" & vbCrLf)
                ' The surface arrays are read from index 1 to x_points, giving one row per surface
                ' point.
                For r = 1 To x_points
                    .typetext(Format(wgs_uloc(r), "0.000") & vbTab & Format(wgs_vloc(r), "0.000"))
                    .typetext(vbTab & Format(wgs_u(r), "0.000") & vbTab & Format(wgs_v(r), "0.000"))
                    .typetext(vbTab & Format(wgs_udot(r), "0.000") & vbTab & Format(wgs_vdot(r), "0.000"))
                    .typetext(vbTab & Format(wgs_slope(r), "0.000000"))
                    .typetext(vbTab & Format(wgs_normal(r), "0.00") & vbCrLf)

                Next
                .typetext(vbCrLf)

                .font.Bold = True
                .typetext("Node results" & vbCrLf)

                .font.Bold = False
                .typetext("u coord" & vbTab & "elev." & vbTab & "u vel" & vbTab & "v vel" & vbTab & "u acc" & vbTab & "v acc" & vbTab & "pressure kPa" & vbCrLf)

                ' The outer loop runs the grid rows from y_points down to 1. Each group of
                ' x_points lines is followed by a blank line.
                For c = y_points To 1 Step -1
                    For r = 1 To x_points
                        .typetext(Format(wg_uloc(c, r), "0.000") & vbTab & Format(wg_vloc(c, r), "0.000"))
                        .typetext(vbTab & Format(wg_u(c, r), "0.000") & vbTab & Format(wg_v(c, r), "0.000"))
                        .typetext(vbTab & Format(wg_udot(c, r), "0.000") & vbTab & Format(wg_vdot(c, r), "0.000"))
                        ' The stored pressure is divided by 1000 to fit the kPa heading, so 12345
                        ' prints as 12.3.
                        .typetext(vbTab & Format(wg_pressure(c, r) / 1000, "0.0") & vbCrLf)
                    Next
                    .typetext(vbCrLf)
                Next
            End With

            ' The selection reference is released and the cursor restored once typing ends; this
            ' step is skipped when the header routine reported extant.
            oSel = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If


    End Sub


End Class
