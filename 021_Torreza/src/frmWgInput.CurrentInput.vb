' Handles the current-profile and wave-parameter parts of the input form. The Apply button runs
' ReadCurrentGrid, then CheckCurrent, then PlotCurrentProfile, in that order: the grid rows become
' cCurrentData items in mcolCurrentDataSets, the levels are checked to be in strictly descending
' order, and only then is the profile drawn and mHaveCurrentData set. GetCurrent later reads the
' same collection, scaling each Level by mWave.StillWaterDepth. PlotWaveLimits draws the wave
' stored in mWave as a point on a chart of nondimensional depth against height. The text-box
' handlers parse their input with Val and write it into mWave or into the grid fields.
#Region "Imports"

#End Region

Partial Friend Class frmWgInput
    Inherits Form

#Region "Structures & variables"

#End Region

#Region "Non wave routines"

    ''' <summary>
    ''' Draws onto a fresh bitmap and swaps it into picWaveLimits. The axes run from Xmin=-0.05 to
    ''' Xmax=0.6 and from Ymin=-0.01 to Ymax=0.05, so a 300x200 box gives Xrange of about 461.5 px
    ''' and Yrange of about 3333 px per nondimensional unit.
    ''' </summary>
    Private Sub PlotWaveLimits()
        'Plots a line from the origin to the current point.

        Dim g As Single

        With Me.picWaveLimits
            Dim w1 As Single = .Width
            Dim h1 As Single = .Height
            Dim flBitMap As New Bitmap(CInt(w1), CInt(h1), Imaging.PixelFormat.Format32bppPArgb)
            Dim fl As Graphics = Graphics.FromImage(flBitMap)
            fl.Clear(Color.White)
            fl.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            fl.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            fl.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            Dim penK As New Pen(Color.Black, 1) : Dim brushK As New SolidBrush(Color.Black)
            Dim penR As New Pen(Color.Red, 1) : Dim brushR As New SolidBrush(Color.Red)
            Dim penB As New Pen(Color.Blue, 1) : Dim brushB As New SolidBrush(Color.Blue)
            Dim penBl As New Pen(Color.Black, 1) : Dim brushBl As New SolidBrush(Color.Black) : penBl.DashStyle = Drawing2D.DashStyle.Dash
            Dim penP As New Pen(Color.Purple, 1) : Dim brushP As New SolidBrush(Color.Purple)
            Dim penT As New Pen(Color.Tomato, 2) : Dim brushT As New SolidBrush(Color.Tomato)
            Dim fnt8ah As Font = New Font("Arial", 8, FontStyle.Regular)

            Dim sizF As New SizeF
            sizF = fl.MeasureString("X", fnt8ah)
            Dim sizeC As Single = sizF.Height

            Dim Xmin, Xmax As Single, Xrange As Double
            Dim Ymin, Ymax As Single, Yrange As Double
            Ymin = -0.01
            Xmin = -0.05


            Xmax = 0.6
            Ymax = 0.05

            Dim Y_data_range As Single = Ymax - Ymin
            Dim X_data_range As Single = Xmax - Xmin

            ' g is 5% of the box width, for example 15 px at w1=300. It is the half-width of the
            ' wave marker, and centre (the same value) is its half-height.
            g = 0.05 * w1
            Dim centre As Single = g
            Xrange = 1 * w1 / X_data_range
            Yrange = 1 * h1 / Y_data_range

            ' Moves the origin 10% of the width in from the left and down by Ymax*Yrange (about
            ' 166.7 px in the example). Because screen y grows downward, every data height below
            ' is drawn as a negative y.
            fl.TranslateTransform(0.1 * w1, Ymax * Yrange)        'Calculate the x offset value and translate to origin

            'Plot axes
            Dim xStart As Single, yStart As Single, xEnd As Single, yEnd As Single

            xStart = 0 : yStart = 0 : xEnd = w1 : yEnd = 0
            fl.DrawLine(penK, xStart, yStart, xEnd, yEnd)
            fl.DrawString("   D/gT^2", fnt8ah, brushK, xStart, yStart)

            xEnd = 0 : yEnd = -Ymax * Yrange
            fl.DrawLine(penK, xStart, yStart, xEnd, yEnd)
            fl.DrawString(" H/gT^2", fnt8ah, brushK, xEnd, yEnd)

            'Draw arbitrary horizontal scale
            xStart = 0.5 * Xrange : yStart = -centre / 2 : xEnd = xStart : yEnd = centre / 2
            fl.DrawLine(penK, xStart, yStart, xEnd, yEnd)
            fl.DrawString("0.5", fnt8ah, brushK, xEnd, yEnd)


            'Draw deep water breaking limit.
            xStart = 0 : yStart = -0.025 * Yrange : xEnd = w1 : yEnd = yStart
            fl.DrawLine(penR, xStart, yStart, xEnd, yEnd)
            xStart = 0.25 * w1 : yStart -= (2 * sizeC)
            fl.DrawString("Deep water breaking", fnt8ah, brushR, xStart, yStart)
            yStart += (1 * sizeC)
            fl.DrawString("limit=0.025", fnt8ah, brushR, xStart, yStart)


            'Draw Airy limit.
            xStart = 0 : yStart = 0 : xEnd = 0.04 * Xrange : yEnd = -0.0013 * Yrange
            fl.DrawLine(penB, xStart, yStart, xEnd, yEnd)
            xStart = xEnd : yStart = yEnd : xEnd = 1 * Xrange : yEnd = -0.0125 * Yrange
            fl.DrawLine(penB, xStart, yStart, xEnd, yEnd)

            xStart = 0.6 * w1 : yStart = -sizeC
            fl.DrawString("Airy", fnt8ah, brushB, xStart, yStart)

            ' Dashed reference line from the origin to (0.055, 0.0429), labelled H/D=0.78.
            xStart = 0 : yStart = 0 : xEnd = 0.055 * Xrange : yEnd = -0.0429 * Yrange
            fl.DrawLine(penBl, xStart, yStart, xEnd, yEnd)
            fl.DrawString(" H/D=0.78", fnt8ah, brushBl, xEnd, yEnd)

            'Draw Stokes limit.
            xStart = 0 : yStart = 0 : xEnd = 0.09 * Xrange : yEnd = -0.023 * Yrange
            fl.DrawLine(penP, xStart, yStart, xEnd, yEnd)
            xStart = xEnd : yStart = yEnd : xEnd = 1 * Xrange : yEnd = yStart
            fl.DrawLine(penP, xStart, yStart, xEnd, yEnd)
            fl.DrawString(" Stokes", fnt8ah, brushP, 0.25 * w1, yEnd + 1 * sizeC)

            'Draw a symbol to show wave height.
            Dim y1 As Single     'So y1 is the twice the normalised wave height from SWL.
            Dim x1 As Single     'Normalised depth
            Dim y2 As Single     'Ratio of wave height to depth
            ' Uses g=9.807. For example, H=2, T=10 and D=20 give y1 of about 0.00204 and x1 of
            ' about 0.0204, which places the marker near (9.4, -6.8) px in the 300x200 example. A
            ' zero WavePeriod would make both values non-finite.
            y1 = mWave.WaveHeight / (9.807 * mWave.WavePeriod ^ 2)
            x1 = mWave.StillWaterDepth / (9.807 * mWave.WavePeriod ^ 2)

            y2 = mWave.WaveHeight / mWave.StillWaterDepth
            ' Shows the two nondimensional coordinates in scientific notation, so small values
            ' such as 0.0204 stay readable.
            Me.lblTheory_0.Text = Format(x1, "0.00e+00")
            Me.lblTheory_1.Text = Format(y1, "0.00e+00")

            ' Any theory key other than Airy or Stokes_5 is shown as "not set".
            Select Case mWave.WaveTheoryKey
                Case eWaveTheoryIDs.Airy : Me.lblTheory_2.Text = "Airy"
                Case eWaveTheoryIDs.Stokes_5 : Me.lblTheory_2.Text = "Stokes 5th"
                Case Else : Me.lblTheory_2.Text = "not set"
            End Select

            ' The marker is a cross centred on the wave point: a horizontal bar 2g wide and a
            ' vertical bar 2*centre tall.
            xStart = x1 * Xrange - g : yStart = -1 * y1 * Yrange
            xEnd = x1 * Xrange + g : yEnd = yStart
            fl.DrawLine(penT, xStart, yStart, xEnd, yEnd)
            xStart = x1 * Xrange : yStart = -1 * y1 * Yrange - centre
            xEnd = xStart : yEnd = -1 * y1 * Yrange + centre
            fl.DrawLine(penT, xStart, yStart, xEnd, yEnd)
            fl.DrawString(" Wave", fnt8ah, brushK, xStart, yStart)
            ' The drawing objects are disposed once drawing is finished. The bitmap itself is not
            ' disposed, because it becomes the picture box image.
            fl.Dispose() : fnt8ah.Dispose()
            penK.Dispose() : brushK.Dispose() : penR.Dispose() : brushR.Dispose() : penB.Dispose() : brushB.Dispose()
            penBl.Dispose() : brushBl.Dispose() : penP.Dispose() : brushP.Dispose() : penT.Dispose() : brushT.Dispose()

            ' The old image is disposed only after the new one is assigned, so the picture box
            ' never holds a disposed image.
            Dim oldImage As Image = .Image
            .Image = flBitMap
            If oldImage IsNot Nothing Then oldImage.Dispose()

        End With
    End Sub

#End Region

#Region "Current specifications input"
    ''' <summary>
    ''' Two passes over the grid. The first flags every row with a blank depth-ratio or velocity
    ''' cell, showing the latest message. The second runs only if no error was found and rebuilds
    ''' mcolCurrentDataSets. If a blank cell is found, the collection is left new and empty.
    ''' </summary>
    Private Sub ReadCurrentGrid(ByRef HaveError As Boolean)

        Dim c As Short, r As Short, Val1 As String
        Dim TempCurrent As cCurrentData
        Dim ErrorTxt As String
        DisplayError(lbl_error, "CLEAR_")
        ' The loop stops one short of RowCount, so the final grid row (the blank entry row when
        ' the grid allows adding rows) is never read.
        For r = 0 To grdWGCurrent.RowCount - 2
            c = 0 : Val1 = DGV_GetCellContents(grdWGCurrent, r, c)
            If Len(Val1) = 0 Then
                ErrorTxt = "Row " & r + 1 & ". No depth ratio."
                DisplayError(lbl_error, ErrorTxt)
                HaveError = True
            End If

            c = 1 : Val1 = DGV_GetCellContents(grdWGCurrent, r, c)
            If Len(Val1) = 0 Then
                ErrorTxt = "Row " & r + 1 & ". No current velocity."
                DisplayError(lbl_error, ErrorTxt)
                HaveError = True
            End If

        Next
        'Retrieve the data, for the current waveset, from the grid and save in the collection object.
        mcolCurrentDataSets = New Collection
        If HaveError = False Then
            For r = 0 To grdWGCurrent.RowCount - 2
                TempCurrent = New cCurrentData
                ' Val reads only a leading number, so "0.5m" gives 0.5 and non-numeric text gives
                ' 0 instead of raising an error.
                TempCurrent.Level = Val(DGV_GetCellContents(grdWGCurrent, r, 0))
                TempCurrent.Velocity = Val(DGV_GetCellContents(grdWGCurrent, r, 1))
                mcolCurrentDataSets.Add(TempCurrent)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The profile is valid only when it has at least two levels and each Level is strictly greater
    ''' than the one after it. For example, levels 1.0, 0.5, 0.5 fail because of the equal pair.
    ''' GetCurrent and PlotCurrentProfile both rely on this top-down order.
    ''' </summary>
    Private Sub CheckCurrent(ByRef HaveError As Boolean)
        'To check that there are no inversions in the current profile.
        'clear previous error message
        DisplayError(lbl_error, "CLEAR")

        Dim i As Integer
        ' Exits early so that a single level is never paired with a missing second item in the
        ' loop.
        If mcolCurrentDataSets.Count <= 1 Then
            DisplayError(lbl_error, "There must be at least 2 levels.")
            HaveError = True
            Exit Sub
        End If

        ' VB Collection indexes start at 1, so the loop stops at Count-1, where i+1 is still a
        ' valid index.
        For i = 1 To mcolCurrentDataSets.Count - 1
            If mcolCurrentDataSets(i).level <= mcolCurrentDataSets(i + 1).level Then
                HaveError = True
            End If
        Next
        If HaveError = True Then
            DisplayError(lbl_error, "Levels must be in descending order.")
        End If
    End Sub

    ''' <summary>
    ''' Walks adjacent pairs from the last item, the lowest level, upward to item 1, converting each
    ''' Level to a distance by multiplying by StillWaterDepth. The result is the blockage-adjusted
    ''' velocity. Above the top level it is the top item's vel_x_blockage. Inside a pair it comes
    ''' from LinearInterp on the pair. Below the lowest level, or with fewer than two items, it is
    ''' 0.
    ''' </summary>
    Private Function GetCurrent(ByVal Vpos As Double) As Double
        'For current collection object, mcolCurrentDataSets 
        'returns the current at level Vpos.
        'The array should have its 1st element corresponding 
        'to the highest position.

        Dim Vpaircurr1 As New cCurrentData
        Dim Vpaircurr2 As New cCurrentData
        Dim x0, x1 As Double
        Dim CurrVal As Double, i As Integer

        If mcolCurrentDataSets.Count > 1 Then
            For i = mcolCurrentDataSets.Count To 2 Step -1
                Vpaircurr1 = mcolCurrentDataSets(i)
                Vpaircurr2 = mcolCurrentDataSets(i - 1)
                ' In each pair, x0 is the lower level and x1 the upper one. For example, with
                ' depth 20 and levels 1.0 and 0.0, a Vpos of 10 falls between x0=0 and x1=20.
                x0 = Vpaircurr1.Level * mWave.StillWaterDepth
                x1 = Vpaircurr2.Level * mWave.StillWaterDepth

                ' This test does not depend on the loop index, so for a point above the top level
                ' every pass sets the same value.
                If Vpos >= mcolCurrentDataSets(1).Level * mWave.StillWaterDepth Then
                    CurrVal = mcolCurrentDataSets(1).vel_x_blockage

                ElseIf Vpos >= x0 And Vpos < x1 Then
                    CurrVal = LinearInterp(x0, Vpaircurr1.Velocity, x1, Vpaircurr2.Velocity, Vpos)
                    CurrVal = LinearInterp(x0, Vpaircurr1.Vel_X_blockage, x1, Vpaircurr2.Vel_X_blockage, Vpos)
                    Debug.Print("getcurr, after interp. jv=" & Format(Vpos, "0.00") & _
                                "  currval- " & Format(CurrVal, "0.00"))
                Else

                End If
            Next
        Else
            CurrVal = 0
        End If

        GetCurrent = CurrVal
    End Function

    ''' <summary>
    ''' Reads a two-dimensional current table in which column 1, times StillWaterDepth, gives a
    ''' height above the bed. No assignment to the return value is shown, so it returns the Double
    ''' default of 0.
    ''' </summary>
    Private Function GetCurrent_nu(ByVal DistAboveSeabed As Double) As Double
        'For current profile from Nu test case
        'mCurrentProfileArray(,) has z or nu (on y-axis) and V (x-axis) 
        'for example - mCurrentProfileArray(1,0) may be the wave crest level or
        '1.3 wave heights above bottom depending on the test case.
        'at a value in the array
        'returns the current at level DistAbove SL.

        Dim Vpos As Double
        Dim x0, x1 As Double
        Dim i As Integer

        Vpos = DistAboveSeabed
        Dim MaxArrayElement As Double
        ' Any runtime error, for example UBound on an array that was never dimensioned, jumps to
        ' errorhandle and leaves the function with its default result.
        On Error GoTo errorhandle
        MaxArrayElement = UBound(mCurrentProfileArray)

        ' The last row is treated as the top of the profile. A point above it leaves the function
        ' at once.
        If Vpos > mCurrentProfileArray(MaxArrayElement, 1) * mWave.StillWaterDepth Then
            Exit Function
        End If

        'If we don't exit function then attempt to interplate the curr. profile

        For i = 1 To MaxArrayElement - 1
            x0 = mCurrentProfileArray(i, 1) * mWave.StillWaterDepth
            x1 = mCurrentProfileArray(i + 1, 1) * mWave.StillWaterDepth

            If Vpos >= x0 And Vpos < x1 Then
            Else

            End If
        Next


        Exit Function
errorhandle:
        Exit Function
    End Function

    ''' <summary>
    ''' Only the exact text "CLEAR" resets the label to the control colour and empties it. Any other
    ''' string is shown as white text on red.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)

        If txt = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.Text = ""
        Else
            lbl.BackColor = Color.Red
            lbl.ForeColor = Color.White
            lbl.Text = txt
        End If
    End Sub

    ''' <summary>
    ''' Draws the profile in picWGplotCurrent as a horizontal bar per level from the zero-velocity
    ''' axis, with blue segments joining the bar tips. It needs at least one item in
    ''' mcolCurrentDataSets, because item 1 is read without a count check. The Apply handler calls
    ''' it only after CheckCurrent has confirmed at least two levels.
    ''' </summary>
    Private Sub PlotCurrentProfile()
        Dim CurrScale, Hscale As Single
        Dim CurrMax As Double
        With Me.picWGplotCurrent
            ' The previous plot is removed and disposed first, so a depth of zero or less leaves
            ' an empty box next to the error message.
            Dim oldImage As Image = .Image
            .Image = Nothing
            If oldImage IsNot Nothing Then oldImage.Dispose()
            If mWave.StillWaterDepth <= 0 Then
                DisplayError(Me.lbl_error, "SWL not set")
                Exit Sub
            End If

            Dim w1 As Single = .Width
            Dim h1 As Single = .Height
            Dim flBitMap As New Bitmap(CInt(w1), CInt(h1), Imaging.PixelFormat.Format32bppPArgb)
            Dim fl As Graphics = Graphics.FromImage(flBitMap)
            fl.Clear(Color.White)
            Dim axispen As New Pen(Color.Black, 0)           'Axis pen
            Dim profilepen As New Pen(Color.Red, 1)           'Profile pen
            Dim profilepen2 As New Pen(Color.Blue, 1)           'Profile pen
            Dim fnt7arial As New Font("Arial", 7, FontStyle.Regular)
            Dim brushR As New SolidBrush(Color.Red)
            Dim brushK As New SolidBrush(Color.Black)
            Dim stringSize As New SizeF

            'Assumes a reasonable string height of approx 1 character.
            stringSize = fl.MeasureString("xx", fnt7arial)

            Dim v_pair1 As cCurrentData, v_pair2 As cCurrentData
            v_pair1 = mcolCurrentDataSets(1)
            ' CurrMax ends as the largest absolute velocity over all levels. vdir records only the
            ' sign of the top level's velocity.
            CurrMax = Math.Abs(v_pair1.Velocity)
            Dim vdir As Double = If(v_pair1.Velocity < 0, -1.0, 1.0)
            Dim i As Short

            For i = 2 To mcolCurrentDataSets.Count
                v_pair1 = mcolCurrentDataSets.Item(i)
                CurrMax = Math.Max(CurrMax, Math.Abs(v_pair1.Velocity))
            Next

            ' CurrScale makes the largest bar half the box width. For example, w1=200 and a top
            ' speed of 2 give 50 px per unit of velocity. If every velocity is 0, the scale is 0
            ' and all bars collapse onto the axis.
            CurrScale = If(CurrMax > 0, 0.5 * w1 / CurrMax, 0)
            ' Hscale makes the full depth fill 80% of the height. For example, h1=250 and depth 20
            ' give 10 px per unit of depth.
            Hscale = 0.8 * h1 / mWave.StillWaterDepth

            ' CurrMax is never negative, so this tests the sign of the top velocity when CurrMax
            ' is above 0. A negative top velocity moves the origin to 70% of the width, leaving
            ' room for bars that point left.
            If CurrMax * vdir >= 0.0 Then
                fl.TranslateTransform(0.28 * w1, 0.9 * h1)        'Calculate the x offset value and translate to origin
            Else
                fl.TranslateTransform(0.7 * w1, 0.9 * h1)        'Calculate the x offset value and translate to origin
            End If

            Dim x1, y1, x2, y2, x3, y3, x4, y4 As Single

            'Draw zero velocity line.       
            x1 = -0.05 * w1 : y1 = 0.0 : x2 = 0.05 * w1 : y2 = 0.0
            fl.DrawLine(axispen, x1, y1, x2, y2)

            'draw water surface.
            x1 = 0.0 : y1 = 0.0 : x2 = 0.0 : y2 = -Hscale * mWave.StillWaterDepth
            fl.DrawLine(axispen, x1, y1, x2, y2)
            v_pair1 = mcolCurrentDataSets.Item(1)
            ' Depth labels sit 20% of the width left of the axis. Half the text height is
            ' subtracted so each label is centred on its level.
            fl.DrawString(Format(v_pair1.Level * mWave.StillWaterDepth, "0.0"), fnt7arial, brushK, _
                        -0.2 * w1, -Hscale * v_pair1.Level * mWave.StillWaterDepth - (stringSize.Height / 2))


            ' Each pass draws the bars for levels i and i+1 and joins their tips. Inner levels are
            ' therefore drawn twice, which gives the same result.
            For i = 1 To mcolCurrentDataSets.Count - 1
                v_pair1 = mcolCurrentDataSets.Item(i)
                v_pair2 = mcolCurrentDataSets.Item(i + 1)
                x1 = 0.0
                y1 = -Hscale * v_pair1.Level * mWave.StillWaterDepth
                x2 = CurrScale * v_pair1.Velocity
                y2 = y1
                fl.DrawLine(axispen, x1, y1, x2, y2)

                x3 = 0.0
                y3 = -Hscale * v_pair2.Level * mWave.StillWaterDepth
                x4 = CurrScale * v_pair2.Velocity
                y4 = y3
                fl.DrawLine(axispen, x3, y3, x4, y4)

                'Draw the magnitude.
                fl.DrawLine(profilepen2, x2, y2, x4, y4)
                fl.DrawString(Format(v_pair2.Level * mWave.StillWaterDepth, "0.0"), fnt7arial, brushK, _
                        -0.2 * w1, y4 - (stringSize.Height / 2))
            Next
            fl.Dispose() : fnt7arial.Dispose() : brushR.Dispose() : brushK.Dispose()
            axispen.Dispose() : profilepen.Dispose() : profilepen2.Dispose()
            .Image = flBitMap
        End With
    End Sub

#End Region

#Region "User control events"

    Private Sub cmdWGCurrentNewLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles cmdWGCurrentNewLevel.Click
        ' Appends an empty row. The new row is not validated until Apply is pressed.
        Me.grdWGCurrent.Rows.Add()
    End Sub

    Private Sub cmdWGCurrentClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles cmdWGCurrentClear.Click
        ' Also resets the collection, so GetCurrent returns 0 and CheckCurrent reports an error
        ' until a new profile is applied.
        Me.grdWGCurrent.Rows.Clear()
        mcolCurrentDataSets = New Collection
    End Sub

    Private Sub cmdWGCurrentApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles cmdWGCurrentApply.Click
        ' HaveError starts False and is passed ByRef through both checks. If ReadCurrentGrid
        ' reports an error, mHaveCurrentData keeps its previous value and CheckCurrent is skipped.
        Dim HaveError As Boolean
        ReadCurrentGrid(HaveError)
        If Not HaveError Then
            CheckCurrent(HaveError)
            If HaveError Then
                mHaveCurrentData = False
            Else
                mHaveCurrentData = True
                PlotCurrentProfile()
            End If
        End If
    End Sub

    Private Sub optCurrentApply_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                 Handles optCurrentApply.CheckedChanged
        ' mUseCurrentData simply follows the option's checked state.
        If Me.optCurrentApply.Checked = True Then
            mUseCurrentData = True
        Else
            mUseCurrentData = False
        End If
    End Sub

    Private Sub txtWaveHeight_Enter() Handles txtWaveHeight.Enter
        Got_focus_txt(Me.txtWaveHeight)
    End Sub
    Private Sub txtWaveHeight_Leave() Handles txtWaveHeight.Leave
        Lost_focus_txt(Me.txtWaveHeight)
    End Sub
    Private Sub txtWaveHeight_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                                Handles txtWaveHeight.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtWaveHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                                Handles txtWaveHeight.TextChanged
        ' Clears any earlier message before checking the new text.
        DisplayError(Me.lbl_error, "CLEAR")

        ' A value is stored only when it parses as positive. For example, "2.5m" stores 2.5, while
        ' blank text gives 0, shows the error and keeps the previous WaveHeight.
        If Val(Me.txtWaveHeight.Text) > 0 Then
            mWave.WaveHeight = Val(Me.txtWaveHeight.Text)
        Else
            DisplayError(Me.lbl_error, "Wave height <=0")
        End If
    End Sub
    Private Sub txtWavePeriod_Enter() Handles txtWavePeriod.Enter
        Got_focus_txt(Me.txtWavePeriod)
    End Sub
    Private Sub txtWavePeriod_Leave() Handles txtWavePeriod.Leave
        Lost_focus_txt(Me.txtWavePeriod)
    End Sub
    Private Sub txtWavePeriod_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                                Handles txtWavePeriod.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtWavePeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                                Handles txtWavePeriod.TextChanged
        DisplayError(Me.lbl_error, "CLEAR")
        ' Same rule as wave height: a value of zero or less leaves the stored WavePeriod
        ' unchanged.
        If Val(Me.txtWavePeriod.Text) > 0 Then
            mWave.WavePeriod = Val(Me.txtWavePeriod.Text)
        Else
            DisplayError(Me.lbl_error, "Wave period <=0")
        End If
    End Sub

    Private Sub txtStillWaterDepth_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                    Handles txtStillWaterDepth.Enter
        Got_focus_txt(Me.txtStillWaterDepth)
    End Sub
    Private Sub txtStillWaterDepth_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                    Handles txtStillWaterDepth.Leave
        Lost_focus_txt(Me.txtStillWaterDepth)
    End Sub
    Private Sub txtStillWaterDepth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                    Handles txtStillWaterDepth.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtStillWaterDepth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                    Handles txtStillWaterDepth.TextChanged
        DisplayError(Me.lbl_error, "CLEAR")

        ' Same rule again. This matters because PlotCurrentProfile refuses to draw when
        ' StillWaterDepth is not positive, and every level conversion multiplies by it.
        If Val(Me.txtStillWaterDepth.Text) > 0 Then
            mWave.StillWaterDepth = Val(Me.txtStillWaterDepth.Text)
        Else
            DisplayError(Me.lbl_error, "Still water depth <=0")
        End If
    End Sub

    Private Sub txtGridSpacingU_Enter() Handles txtGridSpacingU.Enter
        Got_focus_txt(Me.txtGridSpacingU)
    End Sub
    Private Sub txtGridSpacingU_Leave() Handles txtGridSpacingU.Leave
        Lost_focus_txt(Me.txtGridSpacingU)
    End Sub
    Private Sub txtGridSpacingU_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                Handles txtGridSpacingU.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtGridSpacingU_TextChanged() Handles txtGridSpacingU.TextChanged
        ' Unlike the wave fields, the grid fields take the Val result unchecked, so non-numeric
        ' text sets 0.
        u_step = Val(Me.txtGridSpacingU.Text)
    End Sub

    Private Sub txtGridSpacingV_Enter() Handles txtGridSpacingV.Enter
        Got_focus_txt(Me.txtGridSpacingV)
    End Sub
    Private Sub txtGridSpacingV_Leave() Handles txtGridSpacingV.Leave
        Lost_focus_txt(Me.txtGridSpacingV)
    End Sub
    Private Sub txtGridSpacingV_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                Handles txtGridSpacingV.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtGridSpacingV_TextChanged() Handles txtGridSpacingV.TextChanged
        v_step = Val(Me.txtGridSpacingV.Text)
    End Sub

    Private Sub txtGridOrigin_U_Enter() Handles txtGridOrigin_U.Enter
        Got_focus_txt(Me.txtGridOrigin_U)
    End Sub
    Private Sub txtGridOrigin_U_Leave() Handles txtGridOrigin_U.Leave
        Lost_focus_txt(Me.txtGridOrigin_U)
    End Sub
    Private Sub txtGridOrigin_U_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                      Handles txtGridOrigin_U.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtGridOrigin_U_TextChanged() Handles txtGridOrigin_U.TextChanged
        u_offset = Val(Me.txtGridOrigin_U.Text)
    End Sub

    Private Sub txtGridOrigin_V_Enter() Handles txtGridOrigin_V.Enter
        Got_focus_txt(Me.txtGridOrigin_V)
    End Sub
    Private Sub txtGridOrigin_V_Leave() Handles txtGridOrigin_V.Leave
        Lost_focus_txt(Me.txtGridOrigin_V)
    End Sub
    Private Sub txtGridOrigin_V_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                                    Handles txtGridOrigin_V.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtGridOrigin_V_TextChanged() Handles txtGridOrigin_V.TextChanged
        v_offset = Val(Me.txtGridOrigin_V.Text)
    End Sub

    Private Sub txtGridPointsU_Enter() Handles txtGridPointsU.Enter
        Got_focus_txt(Me.txtGridPointsU)
    End Sub
    Private Sub txtGridPointsU_Leave() Handles txtGridPointsU.Leave
        Lost_focus_txt(Me.txtGridPointsU)
    End Sub
    Private Sub txtGridPointsU_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                                    Handles txtGridPointsU.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtGridPointsU_TextChanged() Handles txtGridPointsU.TextChanged
        ' Val returns a Double, which is converted to the type of x_points on assignment.
        x_points = Val(Me.txtGridPointsU.Text)
    End Sub

    Private Sub txtGridPointsV_Enter() Handles txtGridPointsV.Enter
        Got_focus_txt(Me.txtGridPointsV)
    End Sub
    Private Sub txtGridPointsV_Leave() Handles txtGridPointsV.Leave
        Lost_focus_txt(Me.txtGridPointsV)
    End Sub
    Private Sub txtGridPointsV_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                    Handles txtGridPointsV.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtGridPointsV_TextChanged() Handles txtGridPointsV.TextChanged
        y_points = Val(Me.txtGridPointsV.Text)
    End Sub

    Private Sub txtWaveKinematicFactor_Enter() Handles txtWaveKinematicFactor.Enter
        Got_focus_txt(Me.txtWaveKinematicFactor)
    End Sub
    Private Sub txtWaveKinematicFactor_Leave() Handles txtWaveKinematicFactor.Leave
        Lost_focus_txt(Me.txtWaveKinematicFactor)
    End Sub
    Private Sub txtWaveKinematicFactor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                Handles txtWaveKinematicFactor.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtBlockageFactor_Enter() Handles txtBlockageFactor.Enter
        Got_focus_txt(Me.txtBlockageFactor)
    End Sub
    Private Sub txtBlockageFactor_Leave() Handles txtBlockageFactor.Leave
        Lost_focus_txt(Me.txtBlockageFactor)
    End Sub
    Private Sub txtBlockageFactor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                                Handles txtBlockageFactor.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub frmWgInput_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
                                                                               Handles Me.Paint
    End Sub

#End Region

End Class
