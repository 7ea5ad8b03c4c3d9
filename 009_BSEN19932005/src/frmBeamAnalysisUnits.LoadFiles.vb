' Saves and restores the beam's loading as a line-by-line text file, prints a one-page results
' summary, sets unit labels, and forwards the form's control events to shared routines.
' SaveLoadData writes the header, span, end conditions, self-weight flag, load count and then
' eight lines per load. RestoreLoadData reads those lines back in the same order, so the two must
' change together. After a restore the grid is refilled and Recalculate_All runs;
' PrintOutputSummary then reads the arrays (SF_tot, BM_tot, delta_tot) and maxima that the
' recalculation leaves behind. Most handlers only copy a textbox value into a form field, or pass
' an index to a shared routine, and then trigger a recheck or recalculation.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Printing

Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

#Region "Control events"
    ''' <summary>
    ''' Val reads the leading number of the text, so "12m" gives 12 and empty or non-numeric text
    ''' gives 0. All pictures and readout labels are cleared first so no result from the previous
    ''' span stays on screen.
    ''' </summary>
    Private Sub txt_span_TextChanged()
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

        ' A span of zero or less, including empty text, leaves the combinations picture blank.
        If mSpan > 0 Then
            pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        End If

        ' Results are only recalculated when loads exist; otherwise the error label shows a
        ' message in their place.
        If mLoadsExist Then
            Recalculate_All()
        Else
            DisplayError(lbl_error, "No loads applied")
        End If

    End Sub

#End Region

#Region "Print Reports"          ' Print Reports
    ''' <summary>
    ''' Writes the current span, end conditions, self-weight flag and every load to fname. If the
    ''' file cannot be opened, it returns without changing the title or mCurrentInputDataFile.
    ''' </summary>
    Private Sub SaveLoadData(ByRef fname As String)
        ' Saves current loading data

        Dim i As Short
        Dim Fnum As Short                   ' File number
        Dim bLoad As BeamLoad               ' For accessing collection members

        Fnum = FreeFile()                                   ' Allocate output file number
        ' Resume Next only guards FileOpen; a non-zero Err.Number means the open failed, so the
        ' routine leaves before any state is touched.
        On Error Resume Next
        FileOpen(Fnum, fname, OpenMode.Output, OpenAccess.Default, OpenShare.Default) ' Open file for output
        If Err.Number > 0 Then Exit Sub
        On Error GoTo 0


        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname

        ' The file-name line is read and discarded by RestoreLoadData, and the "Beam analysis
        ' loads" line is the signature it checks before accepting the file.
        PrintLine(Fnum, "file: " & fname)
        PrintLine(Fnum, "Beam analysis loads")
        PrintLine(Fnum, txt_span.Text)
        ' End conditions are stored as text; on restore only "pin", "fixed", "free" and "slide"
        ' select an option button.
        PrintLine(Fnum, ec_start)
        PrintLine(Fnum, ec_end)
        ' The flag is written as "True" or "False"; on restore any text other than "TRUE" in any
        ' case reads as False.
        If mAddSelfWeight Then
            PrintLine(Fnum, "True")
        Else
            PrintLine(Fnum, "False")
        End If

        ' Save the collection members
        ' 1st item is(numloads)
        PrintLine(Fnum, mcLoads.Count)
        ' Each load writes exactly eight lines after the count line, in the order the restore
        ' reads them; three loads give 24 lines after the count.
        For Each bLoad In mcLoads
            With bLoad
                ' Save each member
                PrintLine(Fnum, .Index)
                PrintLine(Fnum, .Description)
                PrintLine(Fnum, .Key)
                PrintLine(Fnum, .PointValue)
                PrintLine(Fnum, .UDL1)
                PrintLine(Fnum, .UDL2)
                PrintLine(Fnum, .Dist_a)
                PrintLine(Fnum, .Dist_b)
            End With
        Next bLoad
        FileClose(Fnum)

    End Sub

    ''' <summary>
    ''' Returns False when the file cannot be opened or its second line is not the signature.
    ''' Otherwise it returns True and replaces the form's loading with the file contents, reading
    ''' lines in the same order SaveLoadData writes them. A read or conversion failure in the load
    ''' section closes the file and re-raises the error to the caller.
    ''' </summary>
    Private Function RestoreLoadData(ByRef fname As String) As Boolean

        Dim i, numLoads As Short
        Dim Fnum As Short                   ' File number
        Dim bLoad As BeamLoad               ' For accessing collection members
        Dim inLine As String                ' Input line

        Fnum = FreeFile()

        ' Open file for input
        On Error Resume Next
        FileOpen(Fnum, fname, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        If Err.Number > 0 Then   'No file of that name, so exit
            Return False
        End If
        On Error GoTo 0

        ' The first line holds the saved file name and is skipped; only the second line is
        ' checked.
        inLine = LineInput(Fnum)
        inLine = LineInput(Fnum)
        If inLine <> "Beam analysis loads" Then
            RestoreLoadData = False
            MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical, "DATA ERROR")
            FileClose(Fnum)
            Exit Function
        End If
        ' The result is True as soon as the signature matches, before the rest of the file is
        ' parsed.
        RestoreLoadData = True

        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname

        ' The existing loads are cleared before the new span and end conditions are applied;
        ' mCcLoads is then replaced by a fresh collection below.
        cmd_clear_loads_Click()

        inLine = LineInput(Fnum)
        txt_span.Text = inLine
        ec_start = LineInput(Fnum)
        ec_end = LineInput(Fnum)

        ' Checking an option fires its CheckedChanged handler further down, which forwards the
        ' index to opt_ec_start_CheckedChanged. Unrecognised text leaves the buttons as they were,
        ' while ec_start keeps the text that was read.
        Select Case ec_start
            Case "pin" : opt_ec_start_0.Checked = True
            Case "fixed" : opt_ec_start_1.Checked = True
            Case "free" : opt_ec_start_2.Checked = True
            Case "slide" : opt_ec_start_3.Checked = True
        End Select

        Select Case ec_end
            Case "pin" : opt_ec_end_0.Checked = True
            Case "fixed" : opt_ec_end_1.Checked = True
            Case "free" : opt_ec_end_2.Checked = True
            Case "slide" : opt_ec_end_3.Checked = True
        End Select

        inLine = LineInput(Fnum)
        If inLine.ToUpper = "TRUE" Then
            mAddSelfWeight = True
            chkSelfWeight.Checked = True
        Else
            mAddSelfWeight = False
            chkSelfWeight.Checked = False
        End If

        mcLoads = New Collection

        ' Get the members
        ' 1st is the number of loads
        On Error GoTo CloseFile
        ' From here any read or conversion failure, such as CShort on non-numeric text or running
        ' out of lines, jumps to CloseFile. Loads added before the failure stay in mcLoads.
        numLoads = CShort(LineInput(Fnum))
        For i = 1 To numLoads
            ' Get the stored data
            Dim newLoad As BeamLoad = Nothing
            ' The fields are read in save order. Index then becomes the collection key, so a
            ' duplicate index in the file makes Add fail and jumps to CloseFile.
            newLoad.Index = CShort(LineInput(Fnum))
            newLoad.Description = LineInput(Fnum)
            newLoad.Key = CShort(LineInput(Fnum))
            newLoad.PointValue = CDbl(LineInput(Fnum))
            newLoad.UDL1 = CDbl(LineInput(Fnum))
            newLoad.UDL2 = CDbl(LineInput(Fnum))
            newLoad.Dist_a = CDbl(LineInput(Fnum))
            newLoad.Dist_b = CDbl(LineInput(Fnum))
            ' Add the item to the collection.
            mcLoads.Add(newLoad, newLoad.Index)
        Next i
CloseFile:
        FileClose(Fnum)
        ' The error is re-raised with its original number and description, so the caller sees the
        ' failure only after the file has been closed.
        If Err.Number > 0 Then Err.Raise(Err.Number, , Err.Description)
        On Error GoTo 0

        ' Show the loads on the grid
        LoadGridFromCollection()

        ' The single-load entry fields and their unit labels are hidden, so none shows a value
        ' left over from before the restore.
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

        ' Recalculation, the load flags and the MRU entry only happen if at least one load was
        ' read. A file with zero loads still returns True, and this routine does not set
        ' mLoadsExist.
        If mcLoads.Count > 0 Then
            RestoreLoadData = True
            mHaveLoadError = False
            mLoadsExist = True
            Recalculate_All()
            ' Add the file to the MRU list if it's not there already.
            m_MruList.Add(fname)
        End If

    End Function
    ''' <summary>
    ''' Draws one page: the sheet header, an analysis summary and the load table, then shear and
    ''' moment diagrams with their end values, the design loads, the section data and the
    ''' interaction ratios. Every figure comes from the last Recalculate_All. If the header cannot
    ''' be printed, nothing else is drawn.
    ''' </summary>
    Private Sub PrintOutputSummary(ByVal e As PrintPageEventArgs)
        ' This prints a summary of the key results

        ' *****************************************************************
        ' WARNING !!!!  
        ' THIS SUMMARY SHOULD MATCH THAT DESCRIBED ON THE PRINT PREVIEW SCREEN
        ' *****************************************************************

        Dim i As Integer
        Dim newFont As Font, boldFont As Font
        Dim FontHgt As Single
        Dim dim_width As Double
        Dim txt As String
        Dim x As Integer
        Dim y As Single
        Dim bounds As RectangleF, pic_size As SizeF
        Dim x0, col_width As Integer
        Dim x1 As Single, x2 As Single, x3 As Single
        Dim x4 As Single, x5 As Single, x6 As Single
        Dim y1 As Single
        Dim maxDelta As Double

        ' Text columns sit on a grid of tenths of the margin width; for a width of 650, col_width
        ' is 65 and x4 is 260 right of the margin.
        col_width = CInt(e.MarginBounds.Width / 10)
        x0 = e.MarginBounds.X
        x1 = x0 + col_width
        x2 = x0 + 2 * col_width
        x3 = x0 + 3 * col_width
        x4 = x0 + 4 * col_width
        x5 = x0 + 5 * col_width
        x6 = x0 + 6 * col_width

        newFont = New Font("Courier New", 10, FontStyle.Regular)
        boldFont = New Font("Courier New", 10, FontStyle.Bold)
        FontHgt = newFont.GetHeight(e.Graphics)
        pic_size = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        bounds = New RectangleF()

        ' In US units the span is multiplied by 12 when forming span/deflection, matching
        ' SetScreen's feet span and inch deflection labels. Other units use 1.
        If mUnits = "US" Then
            dim_width = 12
        Else
            dim_width = 1
        End If

        ' === PRINT SHEET HEADER =================================

        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            ' The body starts at the fixed height 180 below the header. If the header fails, both
            ' fonts are disposed before leaving.
            y = 180
        Else
            newFont.Dispose()
            boldFont.Dispose()
            Exit Sub
        End If
        ' Get the max abs deflection
        maxDelta = Abs(delta_tot(1))
        ' The scan runs from index 1 to i_points, so the result arrays are used as 1-based with
        ' i_points entries.
        For i = 1 To i_points
            If Abs(delta_tot(i)) > maxDelta Then maxDelta = Abs(delta_tot(i))
        Next i

        e.Graphics.DrawString("Analysis", boldFont, Brushes.Black, x0, y)
        y += FontHgt
        e.Graphics.DrawString("Section " & lbl_section.Text, boldFont, Brushes.Black, x0, y)
        e.Graphics.DrawString("I = " & Format(mS.Ixx, "#,0"), newFont, Brushes.Black, x4, y)
        y += FontHgt
        e.Graphics.DrawString("Beam span = " & CStr(mSpan), newFont, Brushes.Black, x0, y)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, newFont, Brushes.Black, x4, y)
        y += FontHgt
        e.Graphics.DrawString("Distances are measured from left hand support.", newFont, Brushes.Black, x0, y)
        e.Graphics.DrawString("Max deflection = " & Format(maxDelta / mcvL, "0.00e+00"), newFont, Brushes.Black, x6, y)
        y += FontHgt

        If mAddSelfWeight Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", newFont, Brushes.Black, x0, y)
            y += FontHgt
        End If

        PrintLoadData(e, y)

        ' === FORCE DIAGRAMS ==================================
        y += 3 * FontHgt
        ' Each diagram is 40% of the margin width and a quarter of that in height, placed at
        ' column x4; a 650 width gives 260 by 65.
        bounds.Width = 0.4 * e.MarginBounds.Width : bounds.Height = bounds.Width / 4
        bounds.X = x4
        y1 = y


        e.Graphics.DrawString("Max shear force = " & Format(mMaxSF, "0.00"), newFont, Brushes.Black, x0, y)
        y = y + FontHgt
        ' The cursor's point index is turned into a distance along the span; a value of 50 with
        ' 100 points on a span of 6 prints 3.0. SF_tot is indexed by the same value.
        txt = "Shear at " & Format(hsc_cursor.Value / i_points * mSpan, "0.0") & " = " & Format(SF_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(txt, newFont, Brushes.Black, x0, y)
        ' The R1 and R2 labels sit halfway down the diagram at its left and right edges, with the
        ' end shear values SF_tot(1) and SF_tot(i_points) one line below.
        y = y1 + bounds.Height / 2
        e.Graphics.DrawString("R1", newFont, Brushes.Black, x3, y)
        e.Graphics.DrawString(" R2", newFont, Brushes.Black, bounds.X + bounds.Width, y)
        y = y + FontHgt
        e.Graphics.DrawString(Format(SF_tot(1), "0.00"), newFont, Brushes.Black, x3, y)
        e.Graphics.DrawString(Format(SF_tot(i_points), "0.00"), newFont, Brushes.Black, bounds.X + bounds.Width, y)
        bounds.Y = y1
        e.Graphics.DrawImage(ShearForceBMP(bounds.Width, bounds.Height, True), bounds)

        ' y moves to the bottom of the diagram plus two lines, so the moment block starts clear of
        ' the shear image.
        y = y1 + bounds.Height
        y = y + 2 * FontHgt

        ' sagging moments
        y1 = y
        e.Graphics.DrawString("Max moment = " & Format(mMaxBM, "0.00"), newFont, Brushes.Black, x0, y)
        y = y + FontHgt
        txt = "Moment at " & Format(hsc_cursor.Value / i_points * mSpan, "0.0") & " = " & Format(BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(txt, newFont, Brushes.Black, x0, y)
        y = y + 3 * FontHgt

        txt = "Max deflection " & mchrDelta & " = " & Format(mMaxDefn / mcvL, "0.00e+00")
        e.Graphics.DrawString(txt, newFont, Brushes.Black, x0, y)
        y = y + FontHgt

        ' Zero deflection prints "inf." instead of dividing by zero, and ratios above 2000 print
        ' as "> 2000". A US span of 20 with mMaxDefn 0.5 gives 20 × 12 / 0.5 = 480, printed as
        ' 480.0.
        If mMaxDefn <> 0 Then
            If mSpan * dim_width / mMaxDefn > 2000 Then
                txt = "Span/" & mchrDelta & " > 2000 "
            Else
                txt = "Span/" & mchrDelta & " = " & (mSpan * dim_width / mMaxDefn).ToString("0.0")
            End If
        Else
            txt = "Span/" & mchrDelta & " = inf."
        End If
        e.Graphics.DrawString(txt, newFont, Brushes.Black, x0, y)

        ' The end moments BM_tot(1) and BM_tot(i_points) are placed at mid-height beside the
        ' moment diagram, without R labels.
        y = y1 + bounds.Height / 2
        e.Graphics.DrawString(Format(BM_tot(1), "0.00"), newFont, Brushes.Black, x3, y)
        e.Graphics.DrawString(Format(BM_tot(i_points), "0.00"), newFont, Brushes.Black, bounds.X + bounds.Width, y)
        bounds.Y = y1
        e.Graphics.DrawImage(BendingMomentBMP(bounds.Width, bounds.Height, True, True), bounds)

        y = y1 + bounds.Height
        y = y + 2 * FontHgt

        ' === PRINT LOAD DESCRIPTION =================================
        mCallingObject.PrintDesignLoads(e, y)
        y += 2 * FontHgt

        e.Graphics.DrawString("Section data", boldFont, Brushes.Black, x0, y)
        y += FontHgt

        y1 = y

        e.Graphics.DrawString(mS.UserDescription, newFont, Brushes.Black, x0, y)
        e.Graphics.DrawString("Fy =" & mCallingObject.YieldStress, newFont, Brushes.Black, x4, y)
        y += FontHgt
        With mS
            ' A shape of "O" prints diameter, thickness and D/t. Every other shape prints flange
            ' and web sizes and adds the web stiffener note at column x6 on the same row as the
            ' section description.
            If .Shape = "O" Then
                e.Graphics.DrawString("Dia = " & Format(.Depth, "0.0"), newFont, Brushes.Black, x0, y)
                e.Graphics.DrawString("t =" & .tweb, newFont, Brushes.Black, x2, y)
                e.Graphics.DrawString("D/t = " & Format(.Depth / .tweb, "0.00"), newFont, Brushes.Black, x4, y)
                y += FontHgt
            Else
                e.Graphics.DrawString("D = " & Format(.Depth, "0.0"), newFont, Brushes.Black, x0, y)
                e.Graphics.DrawString("Bf = " & Format(.Bflange, "0.0"), newFont, Brushes.Black, x2, y)
                e.Graphics.DrawString("Tf = " & Format(.Tflange, "0.0"), newFont, Brushes.Black, x4, y)
                e.Graphics.DrawString("tw = " & Format(.tweb, "0.0"), newFont, Brushes.Black, x6, y)
                y += FontHgt
                If mS.WebStiffenerCentres = 0 Then
                    e.Graphics.DrawString("Web unstiffened", newFont, Brushes.Black, x6, y1)
                Else
                    e.Graphics.DrawString("Web stiffeners at " & Format(mS.WebStiffenerCentres, "0"), newFont, Brushes.Black, x6, y1)
                End If
            End If

        End With
        y += FontHgt

        ' ==== SECTION CAPACITY INTERACTION RATIOS ==============================================
        mCallingObject.PrintCodeCheckInterActionRatios(e, y)

        ' Both fonts are disposed here on the normal path, as they are on the early exit when the
        ' header fails.
        newFont.Dispose()
        boldFont.Dispose()
        Exit Sub


    End Sub

    ''' <summary>
    ''' Only "US" and "UK" change the labels; any other mUnits value leaves them as they are.
    ''' </summary>
    Private Sub SetScreen()
        ' Alters the labels according to the selected units (metres or feet).
        'Labels are changed manually as they're only a few.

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
#End Region

#Region "Control event handlers"
    Private Sub hsc_cursor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hsc_cursor.ValueChanged
        hsc_cursor_Change(hsc_cursor.Value)
    End Sub

    ''' <summary>
    ''' Each change to the text stores the Val of the new text and runs check_load_data, so partly
    ''' typed numbers are checked as well.
    ''' </summary>
    Private Sub txt_dist_l_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dist_l_0.TextChanged
        mDist_l1 = Val(txt_dist_l_0.Text)
        'make the calculation
        check_load_data()

    End Sub

    Private Sub txt_dist_l_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dist_l_1.TextChanged
        mDist_l2 = Val(txt_dist_l_1.Text)
        'make the calculation
        check_load_data()

    End Sub

    Private Sub txt_load_w_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_load_w_0.TextChanged
        mLoad_w1 = Val(txt_load_w_0.Text)
        'make the calculation
        check_load_data()

    End Sub

    Private Sub txt_load_w_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_load_w_1.TextChanged
        mLoad_w2 = Val(txt_load_w_1.Text)
        'make the calculation
        check_load_data()
    End Sub

    ''' <summary>
    ''' The two menu items pass their index to one shared routine.
    ''' </summary>
    Private Sub mnuBMplot_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBMplot_0.Click
        mnuBMplot_Click(0)
    End Sub

    Private Sub mnuBMplot_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBMplot_1.Click
        mnuBMplot_Click(1)
    End Sub

    ''' <summary>
    ''' Each start-condition button passes its index; RestoreLoadData maps 0 to pin, 1 to fixed, 2
    ''' to free and 3 to slide. The event fires on both checking and unchecking.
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

    ''' <summary>
    ''' The end-condition buttons use the same 0 to 3 mapping as the start buttons.
    ''' </summary>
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
    ''' The four print menu items only set the preview and full-report flags that PrintOutputReport
    ''' reads.
    ''' </summary>
    Private Sub mnuFullPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullPrint.Click
        mIsPrintPreview = False
        mPrintFull = True
        PrintOutputReport()

    End Sub

    Private Sub mnuFullPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullPrintPreview.Click
        mIsPrintPreview = True
        mPrintFull = True
        PrintOutputReport()

    End Sub

    Private Sub mnuSummaryPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSummaryPrint.Click
        mIsPrintPreview = False
        mPrintFull = False
        PrintOutputReport()

    End Sub

    Private Sub mnuSummaryPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSummaryPrintPreview.Click
        mIsPrintPreview = True
        mPrintFull = False
        PrintOutputReport()

    End Sub

    ''' <summary>
    ''' With no loads it beeps; with one load it clears all loads. Otherwise it removes by position
    ''' mgrdLoading_row + 1, because grid rows start at 0 and the Collection at 1; a selected row 2
    ''' removes the third load.
    ''' </summary>
    Private Sub cmdDeleteLoadCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLoadCase.Click

        ' Delete the current load from the collection
        ' If already empty then return
        If mcLoads.Count = 0 Then
            Beep()
            Exit Sub
        ElseIf mcLoads.Count = 1 Then
            ' No need to delete this one.
            cmd_clear_loads_Click()
        Else
            mcLoads.Remove(mgrdLoading_row + 1)
            LoadGridFromCollection()
            LoadArrayFromCollection()
        End If

    End Sub

    ''' <summary>
    ''' The clicked cell is remembered so that cmdDeleteLoadCase_Click knows which row to remove.
    ''' </summary>
    Private Sub grdLoading_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLoading.CellContentClick
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex
    End Sub

    ''' <summary>
    ''' A row header click also records the row; the column index given for a row header is -1.
    ''' </summary>
    Private Sub grdLoading_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdLoading.RowHeaderMouseClick
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex
    End Sub

    ''' <summary>
    ''' Grid edits are copied back into the collection, and results are recalculated only if the
    ''' copy reports no error.
    ''' </summary>
    Private Sub grdloading_CellEndEdit() Handles grdLoading.CellEndEdit
        Dim HaveError As Boolean
        LoadCollectionFromGrid(HaveError)
        If Not HaveError Then Recalculate_All()

    End Sub

    Private Sub optBendingMajor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Recalculate_All()
    End Sub

    Private Sub optBendingMinor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' The text "clear", in any case, hides and empties the label; any other text is shown white on
    ''' a red background.
    ''' </summary>
    Private Sub DisplayError(ByRef ErrorLbl As Label, ByRef txt As String)
        With ErrorLbl
            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .BackColor = SystemColors.Control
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

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The section is copied from the main form's current section object, and Recalculate_All runs
    ''' last, after mS, its label and ConvertSection have been updated.
    ''' </summary>
    Private Sub cmdRefreshSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefreshSection.Click
        ' refresh the current section data
        Dim CurrSection As cSectionProperties

        CurrSection = frmMain.SectionObject
        mS = CurrSection.CopySection
        lbl_section.Text = mS.UserDescription
        ConvertSection()
        Recalculate_All()

    End Sub

    ''' <summary>
    ''' The Boolean result of the restore is not used here.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        ' Open the indicated file.
        RestoreLoadData(file_name)
    End Sub

    ''' <summary>
    ''' After a successful dialog the chosen name is saved and added to the MRU list.
    ''' </summary>
    Private Sub mnuFileSave_Click()
        ' Save a load data file
        With dlgSave
            .Title = "Save load data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                SaveLoadData(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Any file can be chosen; RestoreLoadData rejects files whose second line is not the signature
    ''' and adds the name to the MRU list only when loads were read.
    ''' </summary>
    Private Sub mnuFileOpen_Click()
        ' Get the new file name.
        With dlgOpen
            .Title = "Open existing load data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                RestoreLoadData(.FileName)
            End If
        End With

    End Sub
#End Region

End Class
