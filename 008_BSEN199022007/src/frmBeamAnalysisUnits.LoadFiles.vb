' Handles the beam analysis form's load files, its printed summary page, its unit labels and the
' small event handlers that feed changes back into the analysis. SaveLoadData writes a fixed text
' layout: a name line, a signature line, the span, both end conditions, the self-weight flag, a
' load count, then eight lines per load. RestoreLoadData reads the same lines in the same order,
' rebuilds mcLoads and the grid, then calls Recalculate_All, so any change to the layout must be
' made in both methods together. Span edits, grid edits and bending-axis options lead to
' Recalculate_All, and load text boxes lead to check_load_data. PrintOutputSummary reads the
' result arrays SF_tot, BM_tot and delta_tot over indices 1 to i_points.
Option Strict Off
Option Explicit On

Imports System.Math
Imports LicenceVB_DLL.General1

Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' One applied load, kept in mcLoads. The fields from Index to Dist_b match the eight lines
    ''' each load takes in a saved file, in the same order, and Key uses the enumLoadType values.
    ''' </summary>
    Private Structure BeamLoad
		Dim Index As Integer
		Dim Description As String
		Dim IsSelfWeight As Boolean
		Dim Key As Short
		Dim PointValue As Double
		Dim UDL1 As Double
		Dim UDL2 As Double
        Dim Dist_a As Double
        Dim Dist_b As Double
        ' The values of Key: 1 point load, 2 moment, 3 uniform load, 4 trapezoidal load.
        Enum enumLoadType As Short
            tlPoint = 1
            tlMoment = 2
            tlUDL = 3
            tlTrapezoid = 4
        End Enum
    End Structure
    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text, so a blank span gives mSpan = 0 and no
    ''' combination diagram is drawn.
    ''' </summary>
    Private Sub txt_span_TextChanged() Handles txt_span.TextChanged
        mSpan = Val(txt_span.Text)

        ' Diagrams and cursor readouts are cleared first so none of them still shows the previous
        ' span.
        pic_comb.Image = Nothing
        pic_SFD.Image = Nothing
        pic_BMD.Image = Nothing

        lbl_dist.Text = ""
        lbl_shear.Text = ""
        lbl_moment.Text = ""
        lbl_deflection.Text = ""
        lbl_rotation.Text = ""

        DisplayError(lbl_error, "clear")

        ' Only a positive span gets a combination image, which avoids drawing a zero-length beam.
        If mSpan > 0 Then
            pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        End If

        ' With no loads there is nothing to analyse, so the error label explains why the diagrams
        ' stay empty.
        If mLoadsExist = True Then
            Recalculate_All()

        Else
            DisplayError(lbl_error, "No loads applied")
        End If
    End Sub

    ''' <summary>
    ''' Writes the load set as plain lines that RestoreLoadData reads back in the same order.
    ''' IsSelfWeight is not written, so a load read back from the file has it False.
    ''' </summary>
    Private Sub SaveLoadData(ByRef fname As String)

        Dim fid As Short
        Dim Ld As BeamLoad

        fid = FreeFile()
        On Error Resume Next
        FileOpen(fid, fname, OpenMode.Output)
        ' If the file cannot be opened the method returns with no message, and the current file
        ' name and window title stay unchanged.
        If Err().Number > 0 Then Exit Sub
        On Error GoTo 0

        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname

        ' RestoreLoadData skips this first line and checks the second one as the file signature.
        PrintLine(fid, "file: " & fname)
        PrintLine(fid, "Beam analysis loads")
        PrintLine(fid, txt_span.Text)
        PrintLine(fid, ec_start)
        PrintLine(fid, ec_end)

        ' Written as the text True or False, which RestoreLoadData compares in upper case.
        If mAddSelfWeight = True Then
            PrintLine(fid, "True")
        Else
            PrintLine(fid, "False")
        End If

        ' The count comes before the records so the reader knows how many eight-line groups
        ' follow.
        PrintLine(fid, mcLoads.Count)

        For Each Ld In mcLoads
            PrintLine(fid, Ld.Index)
            PrintLine(fid, Ld.Description)
            PrintLine(fid, Ld.Key)
            PrintLine(fid, Ld.PointValue)
            PrintLine(fid, Ld.UDL1)
            PrintLine(fid, Ld.UDL2)
            PrintLine(fid, Ld.Dist_a)
            PrintLine(fid, Ld.Dist_b)

        Next

        FileClose(fid)

    End Sub
    ''' <summary>
    ''' Returns False when the file cannot be opened or its second line is not the signature.
    ''' Otherwise it returns True, even when the file holds no loads.
    ''' </summary>
    Private Function RestoreLoadData(ByRef fname As String) As Boolean

        Dim i As Short
        Dim fid As Short
        Dim ln_text As String
        Dim ls_count As Short
        Dim Ld As BeamLoad

        fid = FreeFile()
        On Error Resume Next
        FileOpen(fid, fname, OpenMode.Input)
        If Err().Number > 0 Then Return False
        On Error GoTo 0

        ' The first line, the saved file name, is read and discarded; the second line is the one
        ' checked.
        ln_text = LineInput(fid)
        ln_text = LineInput(fid)

        If ln_text <> "Beam analysis loads" Then
            RestoreLoadData = False
            MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical, "DATA ERROR")
            FileClose(fid)
            Exit Function
        End If

        RestoreLoadData = True
        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname

        ' Current loads are cleared only after the signature check, so opening a wrong file leaves
        ' the existing loads in place.
        cmd_clear_loads_Click()

        ln_text = LineInput(fid)
        ' Setting the text raises txt_span_TextChanged, which sets mSpan from it and clears the
        ' diagrams.
        txt_span.Text = ln_text

        ec_start = LineInput(fid)
        ec_end = LineInput(fid)

        ' Each end-condition word checks the matching option button (index 0 pin, 1 fixed, 2 free,
        ' 3 slide). An unknown word leaves the buttons as they were, but ec_start still keeps that
        ' word.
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

        ln_text = LineInput(fid)
        ' Compared in upper case so True, TRUE or true all switch self weight on.
        If ln_text.ToUpper = "TRUE" Then
            mAddSelfWeight = True
            chkSelfWeight.Checked = True
        Else
            mAddSelfWeight = False
            chkSelfWeight.Checked = False
        End If

        ' A new collection replaces the old one, so no load from before survives.
        mcLoads = New Collection

        ' The count and each load value are converted implicitly under Option Strict Off, so a
        ' non-numeric line throws here; the file is closed before the error is passed on.
        On Error GoTo CloseFile
        ' A count of 0 runs no loop passes and leaves mcLoads empty.
        ls_count = LineInput(fid)
        For i = 1 To ls_count

            Ld = New BeamLoad

            Ld.Index = CShort(LineInput(fid))
            Ld.Description = LineInput(fid)
            Ld.Key = LineInput(fid)
            Ld.PointValue = LineInput(fid)
            Ld.UDL1 = LineInput(fid)
            Ld.UDL2 = LineInput(fid)
            Ld.Dist_a = LineInput(fid)
            Ld.Dist_b = LineInput(fid)

            ' Each load is keyed by its Index text, so a file with two loads of the same index
            ' fails on the second Add and jumps to CloseFile.
            mcLoads.Add(Ld, CStr(Ld.Index))

        Next
' Reached both after the loop and on an error. Err().Number is 0 on the normal path, so the error
' is raised again only after a failure, once the file has been closed.
CloseFile:
        FileClose(fid)
        If Err().Number > 0 Then Err().Raise(Err().Number, , Err().Description)
        On Error GoTo 0

        ' The grid is rebuilt from mcLoads and the single-load input boxes and their unit labels
        ' are hidden.
        LoadGridFromCollection()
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

        ' Only a file with at least one load sets the load flags, runs the analysis and is added
        ' to the recent-files list.
        If mcLoads.Count > 0 Then
            RestoreLoadData = True
            mHaveLoadError = False
            mLoadsExist = True
            Recalculate_All()
            m_MruList.Add(fname)
        End If

    End Function
    ''' <summary>
    ''' Draws the one-page summary. The margin width is split into ten equal columns c0 to c9, and
    ''' text rows step down by the font's line height from y = 180, below the sheet header.
    ''' </summary>
    Private Sub PrintOutputSummary(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim y As Single
        Dim yr As Single

        Dim j As Integer
        Dim last_y As Single

        Dim dw As Integer
        Dim c0 As Single
        Dim c1 As Single
        Dim c2 As Single
        Dim c3 As Single
        Dim c4 As Single
        Dim c5 As Single
        Dim c6 As Single
        Dim c7 As Single
        Dim c8 As Single
        Dim c9 As Single

        Dim fnt_reg As New Font("Courier New", 10, FontStyle.Regular)
        Dim fnt_bld As New Font("Courier New", 10, FontStyle.Bold)
        Dim line_h As Single = fnt_reg.GetHeight(e.Graphics)

        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim r1 As New System.Drawing.RectangleF

        Dim txt As String

        Dim Def_factor As Double

        ' For example, a margin width of 650 gives dw = 65, so c4 = X + 260.
        dw = e.MarginBounds.Width / 10

        c0 = e.MarginBounds.X
        c1 = c0 + dw
        c2 = c0 + 2 * dw
        c3 = c0 + 3 * dw
        c4 = c0 + 4 * dw
        c5 = c0 + 5 * dw
        c6 = c0 + 6 * dw
        c7 = c0 + 7 * dw
        c8 = c0 + 8 * dw
        c9 = c0 + 9 * dw

        ' US spans are in feet and deflections in inches, so the span is multiplied by 12 before
        ' it is divided by a deflection. Every other unit setting uses a factor of 1.
        Select Case mUnits
            Case "US" : Def_factor = 12
            Case Else : Def_factor = 1
        End Select

        ' If the header cannot be printed, the fonts are still disposed before the early return.
        If Not General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            fnt_reg.Dispose()
            fnt_bld.Dispose()
            Exit Sub
        End If
        y = 180


        Dim tot_defn As Double

        ' Largest absolute deflection over points 1 to i_points, starting from point 1.
        tot_defn = Abs(delta_tot(1))
        For j = 1 To i_points
            If Abs(delta_tot(j)) > tot_defn Then
                tot_defn = Abs(delta_tot(j))
            End If
        Next j

        e.Graphics.DrawString("Analysis", fnt_bld, Brushes.Black, c0, y)
        y += line_h
        txt = "Section " & lbl_section.Text
        e.Graphics.DrawString(txt, fnt_bld, Brushes.Black, c0, y)
        e.Graphics.DrawString("I = " & Format(mS.Ixx, "#,0"), fnt_reg, Brushes.Black, c4, y)
        y += line_h

        e.Graphics.DrawString("Beam span = " & CStr(mSpan), fnt_reg, Brushes.Black, c0, y)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, fnt_reg, Brushes.Black, c4, y)
        y += line_h
        e.Graphics.DrawString("Distances are measured from left hand support.", fnt_reg, Brushes.Black, c0, y)
        e.Graphics.DrawString("Max deflection = " & Format((tot_defn / mcvL), "0.00e+00"), fnt_reg, Brushes.Black, c6, y)
        y += line_h

        If mAddSelfWeight Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", fnt_reg, Brushes.Black, c0, y)
            y += line_h
        End If

        PrintLoadData(e, y)
        y += 3 * line_h

        ' Shear force
        '
        r1.Width = 0.4 * e.MarginBounds.Width
        ' Each diagram is 40% of the margin width and a quarter as tall as it is wide, placed from
        ' column c4. For example, a 650 width gives a 260 by 65 box.
        r1.Height = r1.Width / 4.0#
        r1.X = c4
        ' last_y keeps the top of the diagram so the text beside it and the image can be placed
        ' against the same row.
        last_y = y
        e.Graphics.DrawString("Max shear force = " & Format(mMaxSF, "0.00"), fnt_reg, Brushes.Black, c0, y)

        y += line_h
        ' Converts the cursor point index to a distance as the screen does, index 1 to 0 and index
        ' i_points to mSpan. For example, Value 51 of 101 points on a 6 m span gives 3.0.
        txt = "Shear at " & Format(CDbl(hsc_cursor.Value - 1) / CDbl(i_points - 1) * mSpan, "0.0") & " = " & Format(SF_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(txt, fnt_reg, Brushes.Black, c0, y)
        ' Reaction labels sit half way down the diagram, R1 in column c3 left of it and R2 just
        ' past its right edge.
        y = last_y + r1.Height / 2.0#
        e.Graphics.DrawString("R1", fnt_reg, Brushes.Black, c3, y)
        e.Graphics.DrawString(" R2", fnt_reg, Brushes.Black, r1.X + r1.Width, y)
        y += line_h
        ' The shear values at the first and last points are printed as the two reactions.
        e.Graphics.DrawString(Format(SF_tot(1), "0.00"), fnt_reg, Brushes.Black, c3, y)
        e.Graphics.DrawString(Format(SF_tot(i_points), "0.00"), fnt_reg, Brushes.Black, r1.X + r1.Width, y)

        r1.Y = last_y
        e.Graphics.DrawImage(ShearForceBMP(r1.Width, r1.Height, True), r1)

        y = last_y + r1.Height
        y += 2 * line_h

        last_y = y
        e.Graphics.DrawString("Max moment = " & Format(mMaxBM, "0.00"), fnt_reg, Brushes.Black, c0, y)
        y += line_h
        ' Moments are printed times mBMplot, the same factor used for the end moments printed
        ' beside the diagram below.
        txt = "Moment at " & Format(CDbl(hsc_cursor.Value - 1) / CDbl(i_points - 1) * mSpan, "0.0") & " = " & Format(mBMplot * BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(txt, fnt_reg, Brushes.Black, c0, y)
        y += 3 * line_h

        txt = "Max deflection " & mchrDelta & " = " & Format(mMaxDefn / mcvL, "0.00e+00")
        e.Graphics.DrawString(txt, fnt_reg, Brushes.Black, c0, y)
        y += line_h

        ' A zero deflection prints inf. instead of dividing by zero. For example, a US span of 20
        ' ft with mMaxDefn = 0.5 gives 240 / 0.5 = 480.0, and ratios above 2000 print only as >
        ' 2000.
        If mMaxDefn <> 0 Then
            If ((mSpan * Def_factor) / mMaxDefn) > 2000.0# Then
                txt = "Span/" & mchrDelta & " > 2000 "
            Else
                txt = "Span/" & mchrDelta & " = " & ((mSpan * Def_factor) / mMaxDefn).ToString("0.0")
            End If
        Else
            txt = "Span/" & mchrDelta & " = inf."
        End If
        e.Graphics.DrawString(txt, fnt_reg, Brushes.Black, c0, y)

        ' End moments go half way down the moment diagram, in the same places as the reactions on
        ' the shear diagram.
        y = last_y + r1.Height / 2.0#
        e.Graphics.DrawString(Format(mBMplot * BM_tot(1), "0.00"), fnt_reg, Brushes.Black, c3, y)
        e.Graphics.DrawString(Format(mBMplot * BM_tot(i_points), "0.00"), fnt_reg, Brushes.Black, r1.X + r1.Width, y)

        r1.Y = last_y
        e.Graphics.DrawImage(BendingMomentBMP(r1.Width, r1.Height, True, True), r1)

        '=============================================
        '
        ' Section data and resulting resistance
        '
        '=============================================

        y = last_y + r1.Height
        y += 2 * line_h
        'changed 2.7.2009 to allow the use of this function in the general class library
        mCallingObject.PrintDesignLoads(e, y)

        y += 2 * line_h
        e.Graphics.DrawString("Section data", fnt_bld, Brushes.Black, c0, y)

        y += line_h
        last_y = y

        e.Graphics.DrawString(mS.UserDescription, fnt_reg, Brushes.Black, c0, y)
        e.Graphics.DrawString("Fy =" & mCallingObject.YieldStress, fnt_reg, Brushes.Black, c4, y)
        y += line_h
        With mS
            ' A section of Shape O prints its diameter, thickness and D/t. Any other shape prints
            ' its flange and web sizes.
            If .Shape = "O" Then     ' CHS
                e.Graphics.DrawString("Dia = " & Format(.Depth, "0.0"), fnt_reg, Brushes.Black, c0, y)
                e.Graphics.DrawString("t =" & CStr(.tweb), fnt_reg, Brushes.Black, c2, y)
                e.Graphics.DrawString("D/t = " & Format(.Depth / .tweb, "0.00"), fnt_reg, Brushes.Black, c4, y)
                y += line_h
            Else
                e.Graphics.DrawString("D = " & Format(.Depth, "0.0"), fnt_reg, Brushes.Black, c0, y)
                e.Graphics.DrawString("Bf = " & Format(.Bflange, "0.0"), fnt_reg, Brushes.Black, c2, y)
                e.Graphics.DrawString("Tf = " & Format(.Tflange, "0.0"), fnt_reg, Brushes.Black, c4, y)
                e.Graphics.DrawString("tw = " & Format(.tweb, "0.0"), fnt_reg, Brushes.Black, c6, y)
                y += line_h
                ' The web note goes back up to the first section-data row (last_y) in column c6,
                ' beside the section description.
                If mS.WebStiffenerCentres = 0 Then
                    e.Graphics.DrawString("Web unstiffened", fnt_reg, Brushes.Black, c6, last_y)
                Else
                    e.Graphics.DrawString("Web stiffeners at " & Format(mS.WebStiffenerCentres, "0"), fnt_reg, Brushes.Black, c6, last_y)
                End If
            End If
        End With
        y += line_h

        'changed 2.7.2009 to allow the use of this function in the general class library
        mCallingObject.PrintCodeCheckInterActionRatios(e, y)

        ' The fonts are created for each page, so they are disposed here as well as on the early
        ' return.
        fnt_reg.Dispose()
        fnt_bld.Dispose()

    End Sub

    ''' <summary>
    ''' Only US and UK change the unit labels; any other mUnits value leaves them as they are.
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

    Private Sub hsc_cursor_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hsc_cursor.ValueChanged
        hsc_cursor_Change(hsc_cursor.Value)
    End Sub

    ''' <summary>
    ''' Val gives 0 for non-numeric text, and every keystroke checks the load data again.
    ''' </summary>
    Private Sub txt_dist_l_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_dist_l_0.TextChanged
        mDist_l1 = Val(txt_dist_l_0.Text)
        check_load_data()
    End Sub

    Private Sub txt_dist_l_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_dist_l_1.TextChanged
        mDist_l2 = Val(txt_dist_l_1.Text)
        check_load_data()
    End Sub

    Private Sub txt_load_w_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_load_w_0.TextChanged
        mLoad_w1 = Val(txt_load_w_0.Text)
        check_load_data()
    End Sub

    Private Sub txt_load_w_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_load_w_1.TextChanged
        mLoad_w2 = Val(txt_load_w_1.Text)
        check_load_data()
    End Sub

    ''' <summary>
    ''' Each menu item passes its own index to the shared handler.
    ''' </summary>
    Private Sub mnuBMplot_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBMplot_0.Click
        mnuBMplot_Click(0)
    End Sub

    Private Sub mnuBMplot_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBMplot_1.Click
        mnuBMplot_Click(1)
    End Sub

    ''' <summary>
    ''' Each button passes its index, in the same order RestoreLoadData uses to map the words.
    ''' CheckedChanged fires when a button is checked and again when it is unchecked, so switching
    ''' supports calls the shared handler for both buttons.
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
    ''' Both flags must be set before PrintOutputReport runs; they choose full or summary output and
    ''' preview or print.
    ''' </summary>
    Private Sub mnuFullPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFullPrint.Click
        mIsPrintPreview = False
        mPrintFull = True
        PrintOutputReport()
    End Sub

    Private Sub mnuFullPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFullPrintPreview.Click
        mIsPrintPreview = True
        mPrintFull = True
        PrintOutputReport()
    End Sub

    Private Sub mnuSummaryPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSummaryPrint.Click
        mIsPrintPreview = False
        mPrintFull = False
        PrintOutputReport()
    End Sub

    Private Sub mnuSummaryPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSummaryPrintPreview.Click
        mIsPrintPreview = True
        mPrintFull = False
        PrintOutputReport()
    End Sub

    ''' <summary>
    ''' With one load left the whole set is cleared instead of removed. Otherwise the grid's
    ''' zero-based row is turned into the collection's one-based position, so row 2 removes the
    ''' third load.
    ''' </summary>
    Private Sub cmdDeleteLoadCase_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteLoadCase.Click
        If mcLoads.Count = 0 Then
            Beep()
            Exit Sub
        ElseIf mcLoads.Count = 1 Then
            cmd_clear_loads_Click()
        Else
            mcLoads.Remove(mgrdLoading_row + 1)
            ' The grid and the load arrays are both rebuilt from the collection so they stay in
            ' step after the removal.
            LoadGridFromCollection()
            LoadArrayFromCollection()
        End If

    End Sub

    ''' <summary>
    ''' Stores the clicked row for cmdDeleteLoadCase_Click to use.
    ''' </summary>
    Private Sub grdLoading_CellContentClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdloading.CellContentClick

        mgrdLoading_row = eventArgs.RowIndex
        mgrdLoading_col = eventArgs.ColumnIndex

    End Sub
    Private Sub grdLoading_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdloading.RowHeaderMouseClick

        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex

    End Sub
    ''' <summary>
    ''' The analysis runs again only when LoadCollectionFromGrid leaves Cancel False.
    ''' </summary>
    Private Sub grdloading_CellEndEdit() Handles grdloading.CellEndEdit

        Dim Cancel As Boolean

        LoadCollectionFromGrid(Cancel)

        If Not Cancel Then
            Recalculate_All()
        End If
    End Sub
    ''' <summary>
    ''' Switching axis unchecks one option and checks the other, so Recalculate_All runs once for
    ''' each.
    ''' </summary>
    Private Sub optBendingMajor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBendingMajor.CheckedChanged
        Recalculate_All()
    End Sub
    Private Sub optBendingMinor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBendingMinor.CheckedChanged
        Recalculate_All()
    End Sub


    ''' <summary>
    ''' The text clear, in any case, hides the label; any other text is shown in white on red.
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
                .BackColor = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                .Visible = True
                .Text = txt
            End If
        End With

    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    Private Sub cmdRefreshSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefreshSection.Click
        '
        ' Update section data if designer has changed it in the frmMain window
        '
        mS = frmMain.SectionObject.CopySection

        ' Now do the same units conversions and update the text boxes
        '
        lbl_section.Text = mS.UserDescription

        ' ConvertSection runs before Recalculate_All, so the analysis works on the converted copy
        ' in mS.
        ConvertSection()
        Recalculate_All()

    End Sub
    ''' <summary>
    ''' A recent-list entry opens through the same path as the Open menu; the returned flag is not
    ''' used.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        RestoreLoadData(file_name)
    End Sub

    ''' <summary>
    ''' A cancelled dialog does nothing; otherwise the loads are saved and the name goes on the
    ''' recent-files list.
    ''' </summary>
    Private Sub mnuFileSave_Click() Handles mnuFileSave.Click

        With dlgSave
            .Title = "Save load data"
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Else
                SaveLoadData(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With

    End Sub
    Private Sub mnuFileOpen_Click() Handles mnuFileOpen.Click

        With dlgOpen
            .Title = "Open existing load data file"
            ' Any file can be chosen, so RestoreLoadData's signature check is what turns away
            ' files of another kind.
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() <> DialogResult.OK Then
            Else
                RestoreLoadData(.FileName)
            End If
        End With

    End Sub

End Class
