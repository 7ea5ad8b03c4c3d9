' Handles the wave, load-factor, current and marine growth inputs of the 2D loading form. Each
' text box writes a positive value straight into gWaveData or gLRDF_LoadFactors as it is typed.
' The current and growth grids are read only when their Apply button is pressed: the rows are
' copied into a global collection, the levels are checked for strict descending order, a status
' label and colour box are updated, and the profile is drawn into a picture box. Both plots scale
' by gWaveData.StillWaterDepth, so the depth must be entered before Apply can draw anything.
' Errors go through DisplayError, which shows one message per label at a time.
Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every data row of the growth grid and, only if every level and thickness cell is
    ''' filled, rebuilds gcolGrowthDataSets from the rows in grid order. HaveError is set here but
    ''' never cleared, so the caller must pass False. Each DisplayError call overwrites the label,
    ''' so only the last problem found is shown.
    ''' </summary>
    Private Sub ReadMarineGrowthGrid(ByRef HaveError As Boolean)
        Dim j As Short
        Dim i As Short
        Dim txt As String
        Dim tmp As String
        Dim oMarineGrowth As cMarineGrowth

        DisplayError(lblErrorGrowth, "CLEAR")

        ' numbering starts at 0 in a gridview
        If grdMarineGrowth.RowCount = 1 Then
            HaveError = True
            txt = "No marine growth entered."
            DisplayError(lblErrorGrowth, txt)
            Exit Sub
        End If

        For i = 0 To grdMarineGrowth.RowCount - 2
            j = 0
            ' Column 0 holds the level and column 1 the growth thickness.
            tmp = DGV_GetCellContents(grdMarineGrowth, i, j)
            If Len(tmp) = 0 Then
                txt = "Row " & CStr(i + 1) & ". No level entered."
                DisplayError(lblErrorGrowth, txt)
                HaveError = True
            End If
            j = 1
            tmp = DGV_GetCellContents(grdMarineGrowth, i, j)
            If Len(tmp) = 0 Then
                txt = "Row " & CStr(i + 1) & ". No growth thickness."
                DisplayError(lblErrorGrowth, txt)
                HaveError = True
            End If
        Next i

        ' Do this AFTER validation  
        If HaveError = False Then
            ' The collection is replaced only after validation passes, so a failed read keeps the
            ' previous sets. Val takes the leading number of the text: "12.5m" gives 12.5, and
            ' non-numeric text gives 0.
            gcolGrowthDataSets = New Collection
            For i = 0 To grdMarineGrowth.RowCount - 2
                oMarineGrowth = New cMarineGrowth
                oMarineGrowth.Level = Val(DGV_GetCellContents(grdMarineGrowth, i, 0))
                oMarineGrowth.Thickness = Val(DGV_GetCellContents(grdMarineGrowth, i, 1))
                gcolGrowthDataSets.Add(oMarineGrowth)
            Next i
        End If

    End Sub

    ' - - - - - - - wave data - - - - - - - - 
    Private Sub txtWaveHeight_TextChanged(sender As Object, e As EventArgs) Handles txtWaveHeight.TextChanged
        ' Every keystroke re-parses the box. A positive value is stored in gWaveData. Zero, a
        ' negative value or non-numeric text (which Val turns into 0) beeps, shows the error and
        ' leaves the previously stored value in place. The period, depth and velocity-factor
        ' handlers below follow the same rule.
        DisplayError(lbl_error, "CLEAR")
        If Val(txtWaveHeight.Text) > 0 Then
            gWaveData.WaveHeight = Val(txtWaveHeight.Text)
        Else
            Beep()
            DisplayError(lbl_error, "Wave height <=0")
        End If
    End Sub

    Private Sub txtWavePeriod_TextChanged(sender As Object, e As EventArgs) Handles txtWavePeriod.TextChanged
        DisplayError(lbl_error, "CLEAR")
        If Val(txtWavePeriod.Text) > 0 Then
            gWaveData.WavePeriod = Val(txtWavePeriod.Text)
        Else
            Beep()
            DisplayError(lbl_error, "Wave period <=0")
        End If
    End Sub

    Private Sub txtStillWaterDepth_TextChanged(sender As Object, e As EventArgs) Handles txtStillWaterDepth.TextChanged
        DisplayError(lbl_error, "CLEAR")
        If Val(txtStillWaterDepth.Text) > 0 Then
            gWaveData.StillWaterDepth = Val(txtStillWaterDepth.Text)
        Else
            Beep()
            DisplayError(lbl_error, "Still water depth <=0")
        End If
    End Sub

    Private Sub txtCrest_Xcoord_TextChanged(sender As Object, e As EventArgs) Handles txtCrest_Xcoord.TextChanged
        ' Unlike the other wave fields, the crest x-coordinate and the seabed y-coordinate accept
        ' any value, including zero and negatives, with no error shown.
        gWaveData.CrestXcoord = Val(txtCrest_Xcoord.Text)
    End Sub

    Private Sub txtSeaBed_Ycoord_TextChanged(sender As Object, e As EventArgs) Handles txtSeaBed_Ycoord.TextChanged
        gWaveData.SeaBedYcoord = Val(txtSeaBed_Ycoord.Text)
    End Sub

    Private Sub txtCurrentVelFactor_TextChanged(sender As Object, e As EventArgs) Handles txtCurrentVelFactor.TextChanged
        DisplayError(lbl_error, "CLEAR")
        ' The stored value becomes the horizontal velocity enhancement of gWaveData.
        If Val(txtCurrentVelFactor.Text) > 0 Then
            gWaveData.VelocityEnhancementHoriz = Val(txtCurrentVelFactor.Text)
        Else
            Beep()
            DisplayError(lbl_error, "Velocity enhancement factor <=0")
        End If
    End Sub

    ' - - - - - - - - Load factors - - - - - - - - - - - -
    Private Sub txtLoadFactor_D1_TextChanged(sender As Object, e As EventArgs) Handles txtLoadFactor_D1.TextChanged
        ' Load factors follow the same positive-only rule and are stored in gLRDF_LoadFactors.
        DisplayError(lbl_error, "CLEAR")
        If Val(txtLoadFactor_D1.Text) > 0 Then
            gLRDF_LoadFactors.FactorD1 = Val(txtLoadFactor_D1.Text)
        Else
            Beep()
            DisplayError(lbl_error, "Load factor D1 <=0")
        End If
    End Sub

    Private Sub txtLoadFactor_W_TextChanged(sender As Object, e As EventArgs) Handles txtLoadFactor_W.TextChanged
        DisplayError(lbl_error, "CLEAR")
        If Val(txtLoadFactor_W.Text) > 0 Then
            gLRDF_LoadFactors.FactorW = Val(txtLoadFactor_W.Text)
        Else
            Beep()
            DisplayError(lbl_error, "Load factor W <=0")
        End If
    End Sub

    ''' <summary>
    ''' "CLEAR" in any letter case resets the label to the button-face colour with empty text, but
    ''' leaves it visible and keeps its fore colour. Any other text is shown white on red and
    ''' replaces the previous message.
    ''' </summary>
    Private Sub DisplayError(ByRef ErrorLbl As Label, ByRef txt As String)
        With ErrorLbl                          ' allows Intellisense
            If UCase(txt) = "CLEAR" Then
                .BackColor = SystemColors.ButtonFace
                .Text = ""
            Else
                .Visible = True
                .BackColor = Color.Red
                .ForeColor = Color.White
                .Text = txt
            End If
        End With
    End Sub

    ''' <summary>
    ''' Works the same way as DisplayError, but shows the message as black text on yellow.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
        With lbl                          ' allows Intellisense
            If UCase(txt) = "CLEAR" Then
                .BackColor = SystemColors.ButtonFace
                .Text = ""
            Else
                .Visible = True
                .BackColor = Color.Yellow
                .ForeColor = Color.Black
                .Text = txt
            End If
        End With
    End Sub


    ' - - - - - Current - - - - - 
    Private Sub cmdCurrentClear_Click(sender As Object, e As EventArgs) Handles cmdCurrentClear.Click
        ' Resets the current input completely: plot, grid rows, global collection and applied
        ' indicator. The next Apply therefore starts from an empty set.
        picPlotCurrent.Image = Nothing
        grdCurrent.Rows.Clear()
        gcolCurrentDataSets = New Collection
        lblCurrentApplied.Text = "Current not applied"
        picCurrentApplied.BackColor = Color.Red
    End Sub

    Private Sub cmdCurrentNewLevel_Click(sender As Object, e As EventArgs)
        grdCurrent.Rows.Add()
    End Sub

    ''' <summary>
    ''' Runs read, check and plot in that order. A read error leaves the status indicator untouched,
    ''' and a check error marks current as not applied. Only a fully valid set turns the indicator
    ''' green and draws the profile. HaveError starts False and carries through both calls.
    ''' </summary>
    Private Sub cmdCurrentApply_Click() Handles cmdCurrentApply.Click
        Dim HaveError As Boolean
        ReadCurrentGrid(HaveError)
        If HaveError Then Exit Sub
        CheckCurrent(HaveError)
        If HaveError Then
            lblCurrentApplied.Text = "Current not applied"
            picCurrentApplied.BackColor = Color.Red
            Exit Sub
        End If
        lblCurrentApplied.Text = "Current is applied"
        picCurrentApplied.BackColor = Color.LightGreen
        PlotCurrentProfile()

    End Sub

    ''' <summary>
    ''' Requires at least two levels, each strictly above the next. Collection indexes are 1-based,
    ''' so the pairs run from (1,2) to (Count-1,Count). Levels 10, 5, 0 pass; 10, 10, 0 fails on the
    ''' first pair. HaveError is only ever set True here, so the caller must pass it in as False.
    ''' </summary>
    Private Sub CheckCurrent(ByRef HaveError As Boolean)
        '	validity check on the current data

        Dim i As Integer

        DisplayError(lblErrorCurrent, "CLEAR")

        If gcolCurrentDataSets.Count <= 1 Then
            DisplayError(lblErrorCurrent, "There must be at least 2 levels.")
            HaveError = True
            Exit Sub
        End If

        For i = 1 To gcolCurrentDataSets.Count - 1
            If gcolCurrentDataSets(i).level <= gcolCurrentDataSets(i + 1).level Then
                HaveError = True
            End If
        Next
        If HaveError Then ' do this outise the loop above as it appears that output should not go to the grid here
            DisplayError(lblErrorCurrent, "Levels must be in descending order.")
        End If
    End Sub

    ' - - - - - Marine growth - - - - - - 
    Private Sub cmdGrowthApply_Click() Handles cmdGrowthApply.Click
        ' Follows the same read, check and plot sequence as the current Apply button, using the
        ' marine growth grid and indicator.
        Dim HaveError As Boolean
        ReadMarineGrowthGrid(HaveError)
        If HaveError Then Exit Sub
        CheckGrowth(HaveError)
        If HaveError Then
            lblGrowthApplied.Text = "Marine growth not applied"
            picGrowthApplied.BackColor = Color.Red
            Exit Sub
        End If
        lblGrowthApplied.Text = "Marine growth is applied"
        picGrowthApplied.BackColor = Color.LightGreen
        PlotMarineGrowthProfile()
    End Sub

    ''' <summary>
    ''' Applies the same two-level and strictly-descending rule as CheckCurrent, except that
    ''' HaveError is reset to False first, so any value passed in is discarded.
    ''' </summary>
    Private Sub CheckGrowth(ByRef HaveError As Boolean)
        Dim i As Integer

        HaveError = False
        DisplayError(lblErrorGrowth, "CLEAR")

        If gcolGrowthDataSets.Count <= 1 Then
            DisplayError(lblErrorGrowth, "There must be at least 2 levels.")
            HaveError = True
            Exit Sub
        End If

        For i = 1 To gcolGrowthDataSets.Count - 1
            If gcolGrowthDataSets(i).level <= gcolGrowthDataSets(i + 1).level Then
                HaveError = True
            End If
        Next
        If HaveError Then ' do this outise the loop above as it appears that output should not go to the grid here
            DisplayError(lblErrorGrowth, "Levels must be in descending order.")
        End If
    End Sub

    ''' <summary>
    ''' Copies the check box state into the global gAddSelfWeight flag on every change.
    ''' </summary>
    Private Sub chkIncludeSelfWeight_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludeSelfWeight.CheckedChanged
        If chkIncludeSelfWeight.Checked Then
            gAddSelfWeight = True
        Else
            gAddSelfWeight = False
        End If
    End Sub

    Private Sub chkIncludeBouyancy_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludeBuoyancy.CheckedChanged
        ' Copies the check box state into the global gAddBuoyancy flag on every change.
        If chkIncludeBuoyancy.Checked Then
            gAddBuoyancy = True
        Else
            gAddBuoyancy = False
        End If
    End Sub

    ''' <summary>
    ''' Draws each current level as a black horizontal line whose length is proportional to its
    ''' velocity, and joins the line ends of neighbouring levels in blue. Levels are treated as
    ''' fractions of StillWaterDepth: 1.0 plots at the top of the vertical axis and 0 at the origin.
    ''' The collection must hold at least one entry, and the depth must be above zero.
    ''' </summary>
    Private Sub PlotCurrentProfile()
        Dim i As Short
        Dim xmax As Double
        Dim myCan As Bitmap
        Dim g As Graphics
        Dim penblack As Pen
        Dim pen1 As Pen
        Dim pen2 As Pen
        Dim fnt As Font
        Dim brsh As SolidBrush
        Dim brshblk As SolidBrush
        Dim w As Single, h As Single
        Dim Scalex As Single, Scaley As Single
        Dim txtmeas As SizeF

        Dim x11 As Single, y11 As Single, x12 As Single, y12 As Single
        Dim x21 As Single, y21 As Single, x22 As Single, y22 As Single
        Dim tmpCurrent1 As cCurrentData
        Dim tmpCurrent2 As cCurrentData
        ' ----

        Dim oldImage As Image = picPlotCurrent.Image
        picPlotCurrent.Image = Nothing
        ' The previous bitmap is detached and disposed first, so on the early exit below the
        ' picture box is left empty.
        If oldImage IsNot Nothing Then oldImage.Dispose()

        If gWaveData.StillWaterDepth <= 0 Then
            DisplayError(lblErrorCurrent, "SWL not set")
            Exit Sub
        End If

        w = CSng(picPlotCurrent.Width)
        h = CSng(picPlotCurrent.Height)

        myCan = New Bitmap(w, h, Imaging.PixelFormat.Format32bppPArgb)
        g = Graphics.FromImage(myCan)
        g.Clear(Color.White)

        penblack = New Pen(Color.Black, 0)
        pen1 = New Pen(Color.Red, 1)
        pen2 = New Pen(Color.Blue, 1)                   ' to link levels where there is no current

        fnt = New Font("Arial", 7, FontStyle.Regular)

        brsh = New SolidBrush(Color.Red)
        brshblk = New SolidBrush(Color.Black)

        ' Moves the origin to 28% across and 90% down the box. Heights are negated below so that
        ' higher levels plot further up, and the space to the left of the axis holds the level
        ' labels.
        g.TranslateTransform(CSng(0.28 * w), CSng(0.9 * h))

        txtmeas = New SizeF
        ' The height of a two-character string is used to centre each label vertically on its
        ' level line.
        txtmeas = g.MeasureString("xx", fnt)

        ' The largest velocity sets the horizontal scale.
        tmpCurrent1 = gcolCurrentDataSets(1)
        xmax = tmpCurrent1.Velocity
        For i = 2 To gcolCurrentDataSets.Count
            tmpCurrent1 = gcolCurrentDataSets(i)
            xmax = Math.Max(xmax, tmpCurrent1.Velocity)
        Next i

        ' With h = 200 and a depth of 50, Scaley is 3.2, so level 1.0 sits 160 px above the
        ' origin. With w = 300 and xmax = 2, Scalex is 75, so a velocity of 2 draws a 150 px line.
        ' If every velocity is 0, Scalex stays 0 and all level lines have zero length.
        Scaley = CSng(0.8 * h / gWaveData.StillWaterDepth)
        If xmax <> 0 Then Scalex = CSng(0.5 * w / xmax)

        x11 = CSng(-0.05 * w)
        y11 = 0.0
        x12 = CSng(0.05 * w)
        y12 = 0.0
        g.DrawLine(penblack, x11, y11, x12, y12)   ' zero velocity line

        x11 = 0.0
        y11 = 0.0
        x12 = 0.0
        y12 = CSng(-Scaley * gWaveData.StillWaterDepth)              ' zero height
        g.DrawLine(penblack, x11, y11, x12, y12)

        tmpCurrent1 = gcolCurrentDataSets(1)

        ' Labels the first (top) level here, because the loop below labels only the second level
        ' of each pair.
        g.DrawString(Format(tmpCurrent1.Level * gWaveData.StillWaterDepth, "0.0"), fnt, brshblk, CSng(-0.2 * w), CSng(-Scaley * tmpCurrent1.Level * gWaveData.StillWaterDepth) - txtmeas.Height / 2)

        For i = 1 To gcolCurrentDataSets.Count - 1
            tmpCurrent1 = gcolCurrentDataSets(i)
            tmpCurrent2 = gcolCurrentDataSets(i + 1)

            x11 = 0
            y11 = CSng(-Scaley * tmpCurrent1.Level * gWaveData.StillWaterDepth) ' rescaale level relative to SWL
            x12 = CSng(Scalex * tmpCurrent1.Velocity)
            y12 = y11
            g.DrawLine(penblack, x11, y11, x12, y12)

            x21 = 0
            y21 = CSng(-Scaley * tmpCurrent2.Level * gWaveData.StillWaterDepth)
            x22 = CSng(Scalex * tmpCurrent2.Velocity)
            y22 = y21
            g.DrawLine(penblack, x21, y21, x22, y22)
            g.DrawLine(pen2, x12, y12, x22, y22)                            ' link curent levels with blue line where velcoity = 0

            ' add level
            g.DrawString(Format(tmpCurrent2.Level * gWaveData.StillWaterDepth, "0.0"), fnt, brshblk, CSng(-0.2 * w), y22 - txtmeas.Height / 2)
        Next i

        ' Disposes every GDI object except the bitmap. The picture box holds the bitmap
        ' afterwards, and the next plot call disposes it.
        g.Dispose()
        penblack.Dispose()
        pen1.Dispose()
        pen2.Dispose()
        fnt.Dispose()
        brsh.Dispose()
        brshblk.Dispose()
        picPlotCurrent.Image = myCan
    End Sub

    ' - - - - - - - - Marine growth - - - - - - - 
    Private Sub PlotMarineGrowthProfile()
        ' Draws the growth profile the same way as the current plot, with thickness in place of
        ' velocity. Here levels are added to StillWaterDepth rather than multiplied by it, so they
        ' act as offsets from the still water line. The first (highest) level plus the depth sets
        ' the top of the vertical axis.
        Dim i As Short
        Dim xmax As Double
        Dim myCan As Bitmap
        Dim g As Graphics
        Dim penblack As Pen
        Dim pen1 As Pen
        Dim pen2 As Pen
        Dim fnt As Font
        Dim brsh As SolidBrush
        Dim brshblk As SolidBrush
        Dim w As Single, h As Single
        Dim Scalex As Single, Scaley As Single
        Dim txtmeas As SizeF

        Dim x11 As Single, y11 As Single, x12 As Single, y12 As Single
        Dim x21 As Single, y21 As Single, x22 As Single, y22 As Single
        Dim tmpGrowth1 As cMarineGrowth
        Dim tmpGrowth2 As cMarineGrowth
        ' ----

        Dim oldImage As Image = picPlotMG.Image
        picPlotMG.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()

        If gWaveData.StillWaterDepth <= 0 Then
            DisplayError(lblErrorGrowth, "SWL not set")
            Exit Sub
        End If

        w = CSng(picPlotMG.Width)
        h = CSng(picPlotMG.Height)

        myCan = New Bitmap(w, h, Imaging.PixelFormat.Format32bppPArgb)
        g = Graphics.FromImage(myCan)
        g.Clear(Color.White)

        penblack = New Pen(Color.Black, 0)
        pen1 = New Pen(Color.Red, 1)
        pen2 = New Pen(Color.Blue, 1)                   ' to link levels where there is no current

        fnt = New Font("Arial", 7, FontStyle.Regular)

        brsh = New SolidBrush(Color.Red)
        brshblk = New SolidBrush(Color.Black)

        g.TranslateTransform(CSng(0.28 * w), CSng(0.9 * h))

        txtmeas = New SizeF
        txtmeas = g.MeasureString("xx", fnt)

        tmpGrowth1 = gcolGrowthDataSets(1)
        xmax = tmpGrowth1.Thickness
        For i = 2 To gcolGrowthDataSets.Count
            tmpGrowth1 = gcolGrowthDataSets(i)
            xmax = Math.Max(xmax, tmpGrowth1.Thickness)
        Next i

        If xmax <> 0 Then Scalex = CSng(0.5 * w / xmax)
        ' With a depth of 50, a top level of 10 and h = 300, Scaley = 240 / 60 = 4, so a level of
        ' -20 plots 4 × 30 = 120 px above the origin. The thickness scale works like the velocity
        ' scale of the current plot.
        Scaley = 0.8 * h / (gWaveData.StillWaterDepth + gcolGrowthDataSets(1).level)
        x11 = CSng(-0.05 * w)
        y11 = 0.0
        x12 = CSng(0.05 * w)
        y12 = 0.0
        g.DrawLine(penblack, x11, y11, x12, y12)   ' zero velocity line

        x11 = 0.0
        y11 = 0.0
        x12 = 0.0
        y12 = CSng(-Scaley * (gWaveData.StillWaterDepth + gcolGrowthDataSets(1).level))  ' zero height let
        g.DrawLine(penblack, x11, y11, x12, y12)

        tmpGrowth1 = gcolGrowthDataSets(1)

        ' The top label sits on the end of the vertical axis, which is the same height as the
        ' first level.
        g.DrawString(Format(tmpGrowth1.Level + gWaveData.StillWaterDepth, "0.0"), fnt, brshblk, CSng(-0.2 * w), y12 - txtmeas.Height / 2)

        For i = 1 To gcolGrowthDataSets.Count - 1
            tmpGrowth1 = gcolGrowthDataSets(i)
            tmpGrowth2 = gcolGrowthDataSets(i + 1)

            x11 = 0
            y11 = CSng(-Scaley * (tmpGrowth1.Level + gWaveData.StillWaterDepth)) ' rescaale level relative to SWL
            x12 = CSng(Scalex * tmpGrowth1.Thickness)
            y12 = y11
            g.DrawLine(penblack, x11, y11, x12, y12)

            x21 = 0
            y21 = CSng(-Scaley * (tmpGrowth2.Level + gWaveData.StillWaterDepth))
            x22 = CSng(Scalex * tmpGrowth2.Thickness)
            y22 = y21
            g.DrawLine(penblack, x21, y21, x22, y22)
            g.DrawLine(pen2, x12, y12, x22, y22)                            ' link curent levels with blue line where velcoity = 0

            ' add level
            g.DrawString(Format(tmpGrowth2.Level + gWaveData.StillWaterDepth, "0.0"), fnt, brshblk, CSng(-0.2 * w), y22 - txtmeas.Height / 2)
        Next i

        g.Dispose()
        penblack.Dispose()
        pen1.Dispose()
        pen2.Dispose()
        fnt.Dispose()
        brsh.Dispose()
        brshblk.Dispose()
        picPlotMG.Image = myCan
    End Sub

    Private Sub grdMarineGrowth_CellEndEdit(sender As Object, e As Windows.Forms.DataGridViewCellEventArgs) Handles grdMarineGrowth.CellEndEdit
        ' A cell left empty after editing beeps and is set to 0. As a result, the empty-cell
        ' checks in ReadMarineGrowthGrid find only cells that were never edited.
        If Len(fncDVGCellContents(grdMarineGrowth, e.RowIndex, e.ColumnIndex)) = 0 Then
            Beep()
            grdMarineGrowth.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0

        End If
    End Sub

    Private Sub grdCurrent_CellEndEdit(sender As Object, e As Windows.Forms.DataGridViewCellEventArgs) Handles grdCurrent.CellEndEdit
        ' Applies the same empty-to-zero rule to the current grid.
        If Len(fncDVGCellContents(grdCurrent, e.RowIndex, e.ColumnIndex)) = 0 Then
            Beep()
            grdCurrent.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0

        End If
    End Sub

    ''' <summary>
    ''' Resets the marine growth input the same way cmdCurrentClear resets the current input.
    ''' </summary>
    Private Sub cmdMG_Clear_Click(sender As Object, e As EventArgs) Handles cmdMG_Clear.Click
        picPlotMG.Image = Nothing
        grdMarineGrowth.Rows.Clear()
        gcolGrowthDataSets = New Collection
        lblGrowthApplied.Text = "Marine growth not applied"
        picGrowthApplied.BackColor = Color.Red
    End Sub

    Private Sub cmdViewTorreZaData_Click(sender As Object, e As EventArgs)
        ' debugging
        Dim f As New frmDisplay
        Dim msg As String
        Dim i As Integer
        Dim nd As cNode

        ' Builds a tab-separated table in msg, with one row per node in gcolNodes. Each row gives
        ' the height above the seabed y-coordinate, the distance from the crest x-coordinate, and
        ' the Uvel, Vvel, Udot and Vdot values. The crest values and the wave length are appended
        ' at the end.
        msg = "Node" & vbTab & "Ht above mud" & vbTab & "Dist to Crest" & vbTab & "u" & vbTab & "v" & vbTab & "u*" & vbTab & "v*" & vbCrLf
        For i = 1 To gcolNodes.Count
            nd = gcolNodes(i)
            msg &= CStr(nd.ID) & vbTab & Format(nd.Y - gWaveData.SeaBedYcoord, "0.000") & vbTab & vbTab & Format(nd.X - gWaveData.CrestXcoord, "0.000") & vbTab & vbTab & Format(nd.Uvel, "0.00") & vbTab & Format(nd.Vvel, "0.00") & vbTab & Format(nd.Udot, "0.00") & vbTab & Format(nd.Vdot, "0.00") & vbCrLf
        Next i
        msg &= vbCrLf & vbCrLf & "Crest" & vbTab & Format(gWaveData.CrestHeight, "0.00") & vbTab & " " & vbTab & vbTab & vbTab & Format(gWaveData.UvelCrest, "0.00") & vbTab & Format(gWaveData.VvelCrest, "0.00") & vbTab & Format(gWaveData.UdotCrest, "0.00") & vbTab & Format(gWaveData.VdotCrest, "0.00") & vbCrLf & vbCrLf
        msg &= "wave length = " & Format(gWaveData.WaveLength, "0.0m") & vbCrLf

        f.Text = "Wave loading data"
        f.Show()

    End Sub

    Private Sub cmdCurrentApply_Click(sender As Object, e As EventArgs) Handles cmdCurrentApply.Click

    End Sub

    ''' <summary>
    ''' A recent file is opened on the structure screen, which reads structure files.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        ' The structure form is shown and given the file before this form closes.
        frm2DStructure.Show()
        frm2DStructure.OpenFile(file_name)
        Me.Close()
    End Sub
End Class
