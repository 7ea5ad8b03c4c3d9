' Saves and restores a beam's span, end supports, self-weight flag and load list as a
' line-per-value text file, prints a one-page analysis summary, and routes form events to shared
' handlers. SaveLoadData writes values in a fixed order, and RestoreLoadData reads them back in
' that same order into mcLoads. RestoreLoadData then refreshes the grid and calls Recalculate_All.
' Text boxes, support options and grid edits update form-level fields and then call
' check_load_data or Recalculate_All. The printout reads the result arrays delta_tot, SF_tot and
' BM_tot, indexed from 1 to i_points, along with the maxima mMaxSF, mMaxBM and mMaxDefn.
Option Explicit On

Imports BS_EN_1993_2005.General1
Imports BS_EN_1993_2005.Analysis
Imports BS_EN_1993_2005.Material_Section
Imports BS_EN_1993_2005.NationalAnnexes

Partial Friend Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One load record. Being a structure, each copy added to mcLoads is boxed separately, so
    ''' reusing one variable per record in RestoreLoadData does not alias earlier loads.
    ''' </summary>
    Private Structure BeamLoad
        ''' <summary>
        ''' Restored loads use this as their collection key, so two records with the same Index in a
        ''' file raise an error and are handled as an incompatible file.
        ''' </summary>
        Dim Index As Integer
        Dim Description As String
        Dim IsSelfWeight As Boolean
        Dim Key As Short
        Dim PointValue As Double
        Dim UDL1 As Double
        Dim UDL2 As Double
        Dim Dist_a As Double
        Dim Dist_b As Double
    End Structure

#Region "General routines"

    ''' <summary>
    ''' Any edit to the span clears all diagrams and cursor readouts before anything is redrawn, so
    ''' stale results never stay on screen beside a new span.
    ''' </summary>
    Private Sub txt_span_TextChanged() Handles txt_span.TextChanged

        ' Val reads only the leading number, so "6m" gives 6 and text with no leading number gives
        ' 0.
        mSpan = Val(txt_span.Text)
        pic_comb.Image = Nothing
        pic_SFD.Image = Nothing
        pic_BMD.Image = Nothing
        lbl_dist.Text = ""
        lbl_shear.Text = ""
        lbl_moment.Text = ""
        lbl_deflection.Text = ""
        lbl_rotation.Text = ""
        DisplayError(lbl_error, "clear")
        ' The combinations picture is redrawn only for a positive span, so a zero or blank span
        ' leaves it empty.
        If mSpan > 0 Then pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        If mLoadsExist Then
            'new span very likely invalidates data requiring changes to load data
            Recalculate_All()
        Else
            ' With no loads there is nothing to recalculate, so the user only sees this message.
            DisplayError(lbl_error, "No loads applied")
        End If

    End Sub
    ''' <summary>
    ''' The file layout is: an info line, the signature line, span, start support, end support,
    ''' self-weight flag, load count, then eight lines per load. For example, two loads give 7 + 16
    ''' = 23 lines.
    ''' </summary>
    Private Sub SaveLoadData(ByRef fname As String)
        'save the load data to a text file and change the form text to the filename  
        Dim fn As Short                               'file number
        Dim c As BeamLoad                                   'load data

        fn = FreeFile()

        ' Error trapping covers only the open; if the file cannot be opened the sub returns
        ' without touching the title or mCurrentInputDataFile.
        On Error Resume Next
        FileOpen(fn, fname, OpenMode.Output)

        If Err.Number > 0 Then Exit Sub
        On Error GoTo 0

        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname
        ' This line is informational only, and RestoreLoadData reads and discards it.
        PrintLine(fn, "file: " & fname)
        ' RestoreLoadData checks this exact text to recognise a load file, so it must not change.
        PrintLine(fn, "Beam analysis loads")
        PrintLine(fn, txt_span.Text)              'beam span
        PrintLine(fn, ec_start)
        PrintLine(fn, ec_end)
        ' Stored as text, and read back case-insensitively by RestoreLoadData.
        If mAddSelfWeight Then
            PrintLine(fn, "True")
        Else
            PrintLine(fn, "False")
        End If

        ' The count comes first so the reader knows how many eight-line blocks follow.
        PrintLine(fn, mcLoads.Count)              'number of loads
        'print each line of data
        For Each c In mcLoads
            ' Field order here must match the read order in RestoreLoadData exactly, or values
            ' shift into the wrong fields.
            With c
                PrintLine(fn, CInt(.Index))
                PrintLine(fn, .Description)
                PrintLine(fn, .Key)
                PrintLine(fn, .PointValue)
                PrintLine(fn, .UDL1)
                PrintLine(fn, .UDL2)
                PrintLine(fn, .Dist_a)
                PrintLine(fn, .Dist_b)
            End With
        Next c

        FileClose(fn)


    End Sub

    ''' <summary>
    ''' Returns True once the signature matches, then False if a later read fails. A valid file with
    ''' zero loads returns True but runs no recalculation.
    ''' </summary>
    Private Function RestoreLoadData(ByRef fname As String) As Boolean
        'restore load data from a previously saved data file
        Dim fn As Short
        Dim i As Short
        Dim acc As Short
        Dim inp As String
        Dim w As BeamLoad

        fn = FreeFile()

        On Error Resume Next
        FileOpen(fn, fname, OpenMode.Input)

        ' If the open fails, False is returned without a message and the form is left unchanged.
        If Err.Number > 0 Then
            RestoreLoadData = False
            Exit Function
        End If
        On Error GoTo 0

        inp = LineInput(fn)  'info line
        inp = LineInput(fn)
        If inp <> "Beam analysis loads" Then
            'this string is the signature of a loading file
            RestoreLoadData = False
            MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical, "DATA ERROR")
            FileClose(fn)
            Exit Function
        Else
            RestoreLoadData = True
        End If
        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname
        ' Existing loads are cleared before any file values are applied to the controls.
        cmd_clear_loads_Click()
        inp = LineInput(fn)    'span
        ' Setting the text raises txt_span_TextChanged, which re-reads mSpan and clears the
        ' diagrams.
        txt_span.Text = inp
        ec_start = LineInput(fn)
        ec_end = LineInput(fn)
        ' An unrecognised support string leaves the options as they were, while ec_start keeps the
        ' string read from the file.
        Select Case ec_start
            Case "pin"
                opt_ec_start_0.Checked = True
            Case "fixed"
                opt_ec_start_1.Checked = True
            Case "free"
                opt_ec_start_2.Checked = True
            Case "slide"
                opt_ec_start_3.Checked = True
        End Select
        Select Case ec_end
            Case "pin"
                opt_ec_end_0.Checked = True
            Case "fixed"
                opt_ec_end_1.Checked = True
            Case "free"
                opt_ec_end_2.Checked = True
            Case "slide"
                opt_ec_end_3.Checked = True
        End Select
        inp = LineInput(fn)
        ' Any value other than "true" in any case is treated as False.
        If inp.ToUpper = "TRUE" Then
            mAddSelfWeight = True
            chkSelfWeight.Checked = True
        Else
            mAddSelfWeight = False
            chkSelfWeight.Checked = False
        End If

        mcLoads = New Collection
        ' From here, any conversion failure, early end of file or duplicate key jumps to
        ' LoadRead_Err.
        On Error GoTo LoadRead_Err
        ' A count of zero or less skips the loop and leaves mcLoads empty.
        acc = LineInput(fn)

        For i = 1 To acc
            ' Resetting w clears every field, so nothing carries over from the previous record.
            w = Nothing
            w.Index = CShort(LineInput(fn))
            w.Description = LineInput(fn)
            w.Key = LineInput(fn)
            w.PointValue = LineInput(fn)
            w.UDL1 = LineInput(fn)
            w.UDL2 = LineInput(fn)
            w.Dist_a = LineInput(fn)
            w.Dist_b = LineInput(fn)
            mcLoads.Add(w, w.Index)
        Next i
        On Error GoTo 0

        FileClose(fn)

        LoadGridFromCollection()

        ' The single-load entry inputs are hidden, because restored loads are edited through the
        ' grid.
        lbl_load_w_0.Visible = False
        lbl_load_w_1.Visible = False
        lbl_load_l_0.Visible = False
        lbl_load_l_1.Visible = False
        txt_load_w_0.Visible = False
        txt_load_w_1.Visible = False
        txt_dist_l_0.Visible = False
        txt_dist_l_1.Visible = False
        lbl_load_units_0.Visible = False
        lbl_load_units_1.Visible = False
        lbl_load_units_2.Visible = False
        lbl_load_units_3.Visible = False

        ' Only a non-empty load list marks loads as present, triggers the analysis and adds the
        ' file to the recent-file list.
        If mcLoads.Count > 0 Then
            RestoreLoadData = True
            mHaveLoadError = False
            mLoadsExist = True
            Recalculate_All()
            m_MruList.Add(fname)
        End If
        Exit Function

' The file is closed and partly read loads are discarded. The span, supports, self-weight flag and
' title already set from the file remain.
LoadRead_Err:
        FileClose(fn)
        mcLoads = New Collection
        RestoreLoadData = False
        MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical, "DATA ERROR")

    End Function

    ''' <summary>
    ''' Draws one printed page. The page is split into ten columns, post_x1 to post_x10, each a
    ''' tenth of the margin width apart, and rows advance by one line height of the regular font.
    ''' </summary>
    Private Sub PrintOutputSummary(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim i As Integer
        Dim fReg As Font
        Dim fBold As Font
        Dim yinc As Single
        Dim delta_max As Double
        Dim txtUy As Single
        Dim pBox1 As RectangleF
        Dim ptxt As SizeF
        Dim lStr As String
        Dim post_x1 As Integer
        Dim post_x2, post_x3, post_x4, post_x5, post_x6, post_x7, post_x8, post_x9, post_x10 As Single
        ' For example, a margin width of 650 gives 65, so post_x5 = X + 260. The Integer
        ' assignment rounds any fractional result.
        Dim nSpaces As Integer = e.MarginBounds.Width / 10
        post_x1 = e.MarginBounds.X
        post_x2 = post_x1 + nSpaces
        post_x3 = post_x1 + 2 * nSpaces
        post_x4 = post_x1 + 3 * nSpaces
        post_x5 = post_x1 + 4 * nSpaces
        post_x6 = post_x1 + 5 * nSpaces
        post_x7 = post_x1 + 6 * nSpaces
        post_x8 = post_x1 + 7 * nSpaces
        post_x9 = post_x1 + 8 * nSpaces
        post_x10 = post_x1 + 9 * nSpaces

        fReg = New Font("Courier New", 10, FontStyle.Regular)
        fBold = New Font("Courier New", 10, FontStyle.Bold)

        yinc = fReg.GetHeight(e.Graphics)
        ptxt.Width = e.MarginBounds.X
        ptxt.Height = e.MarginBounds.Y
        pBox1 = New RectangleF
        Dim lenSpace As Double

        ' For US units the span is multiplied by 12 before the span/deflection ratio is worked
        ' out.
        If mUnits = "US" Then lenSpace = 12 Else lenSpace = 1

        Dim llspaceY As Single

        ' If the header routine returns False, both fonts are released and nothing else is drawn.
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = True Then
            llspaceY = 180
        Else : fReg.Dispose() : fBold.Dispose() : Exit Sub
        End If

        ' Finds the largest deflection magnitude over points 1 to i_points; the arrays are used
        ' from index 1.
        delta_max = Math.Abs(delta_tot(1))
        For i = 1 To i_points
            If Math.Abs(delta_tot(i)) > delta_max Then delta_max = Math.Abs(delta_tot(i))
        Next

        e.Graphics.DrawString("Analysis", fBold, Brushes.Black, post_x1, llspaceY)        'title
        llspaceY = llspaceY + yinc
        e.Graphics.DrawString("Section " & lbl_section.Text, fBold, Brushes.Black, post_x1, llspaceY)
        e.Graphics.DrawString("I = " & Format(mS.Ixx, "#,0"), fReg, Brushes.Black, post_x5, llspaceY)
        llspaceY = llspaceY + yinc
        e.Graphics.DrawString("Beam span = " & mSpan, fReg, Brushes.Black, post_x1, llspaceY)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, fReg, Brushes.Black, post_x5, llspaceY)
        llspaceY = llspaceY + yinc
        e.Graphics.DrawString("Distances are measured from left hand support.", fReg, Brushes.Black, post_x1, llspaceY)
        e.Graphics.DrawString("Max deflection = " & Format(delta_max / mcvL, "0.00e+00"), fReg, Brushes.Black, post_x7, llspaceY)
        llspaceY = llspaceY + yinc
        If mAddSelfWeight Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", fReg, Brushes.Black, post_x1, llspaceY)
            llspaceY = llspaceY + yinc
        End If

        'List the loading
        PrintLoadData(e, llspaceY)

        llspaceY = llspaceY + 3 * yinc

        ' The diagram box is 40% of the margin width and a quarter as tall, so a 650 width gives a
        ' 260 by 65 box starting at column five.
        pBox1.Width = 0.4 * e.MarginBounds.Width
        pBox1.Height = pBox1.Width / 4
        pBox1.X = post_x5
        ' txtUy keeps the top of the shear block, so the end values and the diagram can be placed
        ' relative to it after the text lines move llspaceY.
        txtUy = llspaceY

        e.Graphics.DrawString("Max shear force = " & Format(mMaxSF, "0.00"), fReg, Brushes.Black, post_x1, llspaceY)
        llspaceY = llspaceY + yinc
        ' The cursor value is a point index, mapped as on screen: (value - 1) / (i_points - 1) ×
        ' span. For example, value 51 of 101 on a 6 m span gives 50 / 100 × 6 = 3.0.
        lStr = "Shear at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(SF_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(lStr, fReg, Brushes.Black, post_x1, llspaceY)

        ' R1 and R2 labels sit halfway down the diagram box, with R1 in column four and R2 just
        ' past the box's right edge.
        llspaceY = txtUy + pBox1.Height / 2
        e.Graphics.DrawString("R1", fReg, Brushes.Black, post_x4, llspaceY)
        e.Graphics.DrawString(" R2", fReg, Brushes.Black, pBox1.X + pBox1.Width, llspaceY)
        llspaceY = llspaceY + yinc

        ' The end values SF_tot(1) and SF_tot(i_points) are printed under the R1 and R2 labels.
        e.Graphics.DrawString(Format(SF_tot(1), "0.00"), fReg, Brushes.Black, post_x4, llspaceY)
        e.Graphics.DrawString(Format(SF_tot(i_points), "0.00"), fReg, Brushes.Black, pBox1.X + pBox1.Width, llspaceY)
        pBox1.Y = txtUy
        ' The Using block releases each diagram image once it has been drawn onto the page.
        Using sfImg As Image = ShearForceBMP(pBox1.Width, pBox1.Height, True)
            e.Graphics.DrawImage(sfImg, pBox1)
        End Using


        'spacing between net graphical results and max disp results----
        llspaceY = txtUy + pBox1.Height
        llspaceY = llspaceY + 2 * yinc

        txtUy = llspaceY
        e.Graphics.DrawString("Max moment = " & Format(mMaxBM, "0.00"), fReg, Brushes.Black, post_x1, llspaceY)
        llspaceY = llspaceY + yinc
        ' Uses the same cursor-to-distance mapping as the shear line above.
        lStr = "Moment at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(lStr, fReg, Brushes.Black, post_x1, llspaceY)

        llspaceY = llspaceY + 3 * yinc
        lStr = "Max deflection " & mchrDelta & " = " & Format(mMaxDefn / mcvL, "0.00e+00")
        e.Graphics.DrawString(lStr, fReg, Brushes.Black, post_x1, llspaceY)
        llspaceY = llspaceY + yinc
        ' A zero maximum deflection is printed as an infinite ratio, which avoids dividing by
        ' zero.
        If mMaxDefn <> 0 Then
            ' For example, a 20 ft span with 0.5 in deflection gives 240 / 0.5 = 480.0. Ratios
            ' above 2000 are printed as a bound instead of a number.
            If mSpan * lenSpace / mMaxDefn > 2000 Then      'ratio Span/Disp
                lStr = "Span/" & mchrDelta & " > 2000 "
            Else
                lStr = "Span/" & mchrDelta & " = " & (mSpan * lenSpace / mMaxDefn).ToString("0.0")
            End If
        Else
            lStr = "Span/" & mchrDelta & " = inf."
        End If
        e.Graphics.DrawString(lStr, fReg, Brushes.Black, post_x1, llspaceY)

        llspaceY = txtUy + pBox1.Height / 2
        e.Graphics.DrawString(Format(BM_tot(1), "0.00"), fReg, Brushes.Black, post_x4, llspaceY)
        e.Graphics.DrawString(Format(BM_tot(i_points), "0.00"), fReg, Brushes.Black, pBox1.X + pBox1.Width, llspaceY)
        pBox1.Y = txtUy
        Using bmImg As Image = BendingMomentBMP(pBox1.Width, pBox1.Height, True, True)
            e.Graphics.DrawImage(bmImg, pBox1)
        End Using

        'spacing between net graphical results and max disp results----
        llspaceY = txtUy + pBox1.Height
        llspaceY = llspaceY + 2 * yinc

        'section data---------------------------------------------------------
        llspaceY = llspaceY + 2 * yinc
        e.Graphics.DrawString("Section data", fBold, Brushes.Black, post_x1, llspaceY)
        llspaceY = llspaceY + yinc
        txtUy = llspaceY
        e.Graphics.DrawString(mS.UserDescription, fReg, Brushes.Black, post_x1, llspaceY)
        llspaceY = llspaceY + yinc

        With mS
            ' For Shape "O" the depth is printed as a diameter together with D/t; every other
            ' shape gets the four plate dimensions.
            If .Shape = "O" Then
                e.Graphics.DrawString("Dia = " & Format(.Depth, "0.0"), fReg, Brushes.Black, post_x1, llspaceY)
                e.Graphics.DrawString("t =" & .tweb, fReg, Brushes.Black, post_x3, llspaceY)
                e.Graphics.DrawString("D/t = " & Format((.Depth / .tweb), "0.00"), fReg, Brushes.Black, post_x5, llspaceY)
                llspaceY = llspaceY + yinc
            Else
                'I sections
                e.Graphics.DrawString("D = " & Format(.Depth, "0.0"), fReg, Brushes.Black, post_x1, llspaceY)
                e.Graphics.DrawString("Bf = " & Format(.Bflange, "0.0"), fReg, Brushes.Black, post_x3, llspaceY)
                e.Graphics.DrawString("Tf = " & Format(.Tflange, "0.0"), fReg, Brushes.Black, post_x5, llspaceY)
                e.Graphics.DrawString("tw = " & Format(.tweb, "0.0"), fReg, Brushes.Black, post_x7, llspaceY)

                llspaceY = llspaceY + yinc
                ' A stiffener spacing of zero is printed as an unstiffened web, on the same row as
                ' the section description (txtUy).
                If mS.WebStiffenerCentres = 0 Then
                    'unstiffened web
                    e.Graphics.DrawString("Web unstiffened", fReg, Brushes.Black, post_x7, txtUy)
                Else
                    e.Graphics.DrawString("Web stiffeners at " & Format(mS.WebStiffenerCentres, "0"), fReg, Brushes.Black, post_x7, txtUy)
                End If
            End If
        End With

        llspaceY = llspaceY + yinc

        fReg.Dispose()
        fBold.Dispose()

    End Sub

    ''' <summary>
    ''' Only "US" and "UK" change the unit labels; any other mUnits value leaves the labels as they
    ''' are.
    ''' </summary>
    Private Sub SetScreen()

        Select Case mUnits
            Case "US"
                lbl_gen_3.Text = "Beam span   (feet)"
                lbl_gen_5.Text = "Shear  (kip)"
                lbl_gen_6.Text = "Moment(kip.ft)"
                lbl_gen_7.Text = "Deflection (in)"
                lbl_load_units_2.Text = "ft"
                lbl_load_units_3.Text = "ft"
            Case "UK"
                lbl_gen_3.Text = "Beam span   (m)"
                lbl_gen_5.Text = "Shear  (kN)"
                lbl_gen_6.Text = "Moment(kN-m)"
                lbl_gen_7.Text = "Deflection (mm)"
                lbl_load_units_2.Text = "m"
                lbl_load_units_3.Text = "m"
        End Select


    End Sub

    Private Sub hsc_cursor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsc_cursor.ValueChanged

        hsc_cursor_Change(hsc_cursor.Value)

    End Sub

    ''' <summary>
    ''' Each load-entry box stores its parsed value and then re-runs check_load_data, so validation
    ''' follows every keystroke.
    ''' </summary>
    Private Sub txt_dist_l_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dist_l_0.TextChanged

        mDist_l1 = Val(txt_dist_l_0.Text)
        check_load_data()

    End Sub

    Private Sub txt_dist_l_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dist_l_1.TextChanged

        mDist_l2 = Val(txt_dist_l_1.Text)
        check_load_data()

    End Sub

    Private Sub txt_load_w_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_load_w_0.TextChanged

        mLoad_w1 = Val(txt_load_w_0.Text)
        check_load_data()

    End Sub

    Private Sub txt_load_w_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_load_w_1.TextChanged

        mLoad_w2 = Val(txt_load_w_1.Text)
        check_load_data()

    End Sub

    ''' <summary>
    ''' The start and end support options pass indexes 0 to 3, in the same pin, fixed, free, slide
    ''' order that RestoreLoadData uses to tick them.
    ''' </summary>
    Private Sub opt_ec_start_0_CheckedChanged() Handles opt_ec_start_0.CheckedChanged

        opt_ec_start_CheckedChanged(0)

    End Sub

    Private Sub opt_ec_start_1_CheckedChanged() Handles opt_ec_start_1.CheckedChanged

        opt_ec_start_CheckedChanged(1)

    End Sub

    Private Sub opt_ec_start_2_CheckedChanged() Handles opt_ec_start_2.CheckedChanged

        opt_ec_start_CheckedChanged(2)

    End Sub

    Private Sub opt_ec_start_3_CheckedChanged() Handles opt_ec_start_3.CheckedChanged

        opt_ec_start_CheckedChanged(3)

    End Sub

    Private Sub opt_ec_end_0_CheckedChanged() Handles opt_ec_end_0.CheckedChanged

        opt_ec_end_CheckedChanged(0)

    End Sub

    Private Sub opt_ec_end_1_CheckedChanged() Handles opt_ec_end_1.CheckedChanged

        opt_ec_end_CheckedChanged(1)

    End Sub

    Private Sub opt_ec_end_2_CheckedChanged() Handles opt_ec_end_2.CheckedChanged

        opt_ec_end_CheckedChanged(2)

    End Sub

    Private Sub opt_ec_end_3_CheckedChanged() Handles opt_ec_end_3.CheckedChanged

        opt_ec_end_CheckedChanged(3)

    End Sub

    ''' <summary>
    ''' mgrdLoading_row is a zero-based grid row, while the Collection is one-based, hence the +1.
    ''' For example, row 2 of three loads removes the third load. A single load goes through the
    ''' full clear, and a row index at or beyond the load count just beeps.
    ''' </summary>
    Private Sub cmdDeleteLoadCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLoadCase.Click

        If mcLoads.Count = 0 Then
            Beep()
        ElseIf mcLoads.Count = 1 Then
            cmd_clear_loads_Click()
        ElseIf mgrdLoading_row >= mcLoads.Count Then
            Beep()
        Else
            mcLoads.Remove(mgrdLoading_row + 1)
            LoadGridFromCollection()
            LoadArrayFromCollection()
            Recalculate_All()
        End If

    End Sub
    ''' <summary>
    ''' The Static flag keeps its value between calls, so each double-click switches between the
    ''' tall grid (at frame_load.Top, height 255) and the short grid (top 266, height 139).
    ''' </summary>
    Private Sub grdLoading_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdloading.CellDoubleClick
        'Call this subroutine whenever we double click anywhere on the grid
        Static b As Boolean   ' keeps the grid's state between double clicks
        b = Not b   'vScroll toggle
        With grdloading
            If b Then
                .Top = frame_load.Top
                .Height = 255
            Else
                .Top = 266
                .Height = 139
            End If
        End With

    End Sub

    ''' <summary>
    ''' The clicked row and column are remembered for cmdDeleteLoadCase_Click.
    ''' </summary>
    Private Sub grdLoading_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdloading.CellContentClick
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex

    End Sub

    Private Sub grdLoading_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdloading.RowHeaderMouseClick

        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex


    End Sub

    ''' <summary>
    ''' LoadCollectionFromGrid sets AllBlank through its ByRef argument; when every cell is blank
    ''' the analysis is skipped.
    ''' </summary>
    Private Sub grdloading_CellEndEdit() Handles grdloading.CellEndEdit


        Dim AllBlank As Boolean

        AllBlank = False
        LoadCollectionFromGrid(AllBlank)

        If AllBlank = False Then Recalculate_All()

    End Sub
    ''' <summary>
    ''' Switching between the two bending options raises both handlers, one for the option cleared
    ''' and one for the option set, so Recalculate_All runs twice.
    ''' </summary>
    Private Sub optBendingMajor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBendingMajor.CheckedChanged

        Recalculate_All()

    End Sub
    Private Sub optBendingMinor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBendingMinor.CheckedChanged

        Recalculate_All()

    End Sub

    ''' <summary>
    ''' The text "clear", in any case, hides and empties the label; any other text is shown white on
    ''' red.
    ''' </summary>
    Private Sub DisplayError(ByRef ErrorLbl As Label, ByRef txt As String)

        With ErrorLbl
            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Text = ""
            Else
                .Visible = True
                .BackColor = Color.Red
                .ForeColor = Color.White
                .Visible = True
                .Text = txt
            End If
        End With

    End Sub
#End Region
#Region "menu routines"
    '------------------------------------menu------------------------------
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        Close()    ''Unload Form

    End Sub
    ''' <summary>
    ''' Choosing a recent file goes through the same restore path as File Open.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile

        RestoreLoadData(file_name)

    End Sub
    ''' <summary>
    ''' The name is added to the recent list once SaveLoadData returns.
    ''' </summary>
    Private Sub mnuFileSave_Click() Handles mnuFileSave.Click
        '--------------------------------------save
        'saves a file filled with variables that need to be loaded

        With dlgSave
            .Title = "Save load data"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                SaveLoadData(.FileName)
                m_MruList.Add(dlgSave.FileName)
            End If

        End With


    End Sub
    Private Sub mnuFileOpen_Click() Handles mnuFileOpen.Click
        '--------------------------------------Load
        'Loads the data file
        With dlgOpen
            .Title = "Open existing load data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                RestoreLoadData(.FileName)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Both print commands set the preview flag and the full-print flag before calling
    ''' PrintOutputReport, which reads them.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

        mIsPrintPreview = False
        mPrintFull = True

        PrintOutputReport()


    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click

        mIsPrintPreview = True
        mPrintFull = True
        PrintOutputReport()

    End Sub

#End Region

End Class
