' Handles the beam-loading form's file storage, input events, printed summary and error display.
' Text boxes, option buttons and the loads grid copy user input into the form's fields, then call
' check_load_data or Recalculate_All. SaveLoadData writes a plain line-per-value file that
' RestoreLoadData reads back in exactly the same order, so the two must change together.
' RestoreLoadData rebuilds mcLoads, refreshes the grid and recalculates. Printing sets
' mIsPrintPreview and mPrintFull before calling PrintOutputReport; PrintOutputSummary lays out one
' page from the analysis arrays SF_tot, BM_tot and delta_tot.
Option Explicit On

Imports UserData_NET
Imports System.Drawing.Printing
Imports System.Drawing.text


Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

#Region "Private Constants and variables"

    'collection stores individual load cases
    Private Structure BeamLoad
        ''' <summary>
        ''' Index is used as the Collection key when loads are restored, so two loads in one file
        ''' with the same Index make Collection.Add raise an error.
        ''' </summary>
        Public Index As Integer
        Public Description As String
        ''' <summary>
        ''' IsSelfWeight is neither written by SaveLoadData nor read by RestoreLoadData, so every
        ''' restored load has it False.
        ''' </summary>
        Public IsSelfWeight As Boolean
        ''' <summary>
        ''' Key is saved and read back as a Short; CShort fails on restore if the stored line is not
        ''' numeric.
        ''' </summary>
        Public Key As Short
        Public PointValue As Double
        Public UDL1 As Double
        Public UDL2 As Double
        Public Dist_a As Double
        Public Dist_b As Double
    End Structure

    'output arrays - analysis

#End Region

#Region "Controls"

#End Region

#Region "Form_load and Form_unload"

    ''' <summary>
    ''' Val reads only the leading numeric part of the text, so blank or non-numeric input gives a
    ''' span of 0. The diagrams and cursor readouts are cleared first, so stale results never sit
    ''' beside a new span.
    ''' </summary>
    Private Sub txt_span_TextChanged() Handles txt_span.TextChanged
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

        'redraw load combination beam
        If mSpan > 0 Then
            ' The combination picture is redrawn only for a positive span; with zero span it stays
            ' cleared.
            pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)

        End If

        ' Recalculation runs only once loads exist; otherwise the error label asks for loads.
        If mLoadsExist Then
            Recalculate_All()
        Else
            DisplayError(lbl_error, "No loads applied")
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The file layout is: a "file:" line, the marker line checked on restore, span text, start and
    ''' end support names, self-weight True/False, the load count, then eight lines for each load.
    ''' </summary>
    Private Sub SaveLoadData(ByRef fname As String)

        'saves loading data to file in the form of a string array

        Dim iFile As Short
        Dim bl As BeamLoad

        ' Any runtime error from here on jumps to SaveError, which closes the handle and returns
        ' without a message.
        On Error GoTo SaveError
        iFile = FreeFile()
        FileOpen(iFile, fname, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        If Err.Number > 0 Then
            Exit Sub
            'write the complete run to file - libeam
        Else
            ' The current file name and window title are set before any data line is written.
            mCurrentInputDataFile = fname
            Me.Text = "Calculate member forces.   File: " & fname
            PrintLine(iFile, "file: " & fname)
            PrintLine(iFile, "Beam analysis loads")


            PrintLine(iFile, txt_span.Text)
            PrintLine(iFile, ec_start)
            PrintLine(iFile, ec_end)
            If mAddSelfWeight Then
                PrintLine(iFile, "True")

            Else
                PrintLine(iFile, "False")

            End If
            ' The count is written ahead of the loads so that RestoreLoadData knows how many
            ' eight-line blocks follow.
            PrintLine(iFile, mcLoads.Count)

            ' Each load writes Index, Description, Key, PointValue, UDL1, UDL2, Dist_a and Dist_b,
            ' in the order RestoreLoadData reads them.
            For Each bl In mcLoads
                PrintLine(iFile, bl.Index)

                PrintLine(iFile, bl.Description)
                PrintLine(iFile, bl.Key)
                PrintLine(iFile, bl.PointValue)
                PrintLine(iFile, bl.UDL1)
                PrintLine(iFile, bl.UDL2)
                PrintLine(iFile, bl.Dist_a)
                PrintLine(iFile, bl.Dist_b)

            Next

        End If

        FileClose(iFile)
        Exit Sub

SaveError:
        FileClose(iFile)

    End Sub

    ''' <summary>
    ''' Returns False when the file cannot be opened or lacks the marker line; otherwise it replaces
    ''' all current loads and supports with those from the file.
    ''' </summary>
    Private Function RestoreLoadData(ByRef fname As String) As Boolean

        'reads loading data for beam from fname
        'returns true if sucessfully read data from the file

        Dim iFile As Short
        Dim i As Short
        Dim j As Short
        Dim bl As BeamLoad
        Dim s_in As String

        iFile = FreeFile()
        ' Resume Next is active only for FileOpen, so an open failure shows up in Err.Number
        ' instead of raising an error.
        On Error Resume Next
        FileOpen(iFile, fname, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        If Err.Number > 0 Then
            RestoreLoadData = False
            Exit Function

            'read the complete run from file
        Else
            ' Normal error handling is restored here, so a malformed numeric line later in the
            ' file raises an error to the caller.
            On Error GoTo 0
            s_in = LineInput(iFile)
            ' The first line, the saved file name, is discarded; only the second line is checked.
            s_in = LineInput(iFile)

            'simple check
            If s_in <> "Beam analysis loads" Then
                RestoreLoadData = False
                MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical, "DATA ERROR")
                FileClose(iFile)
                Exit Function

            End If

            RestoreLoadData = True
            mCurrentInputDataFile = fname
            Me.Text = "Calculate member forces.   File: " & fname

            ' Existing loads are cleared before the new ones are read. Setting txt_span.Text
            ' raises txt_span_TextChanged, which updates mSpan and the diagrams.
            cmd_clear_loads_Click()
            s_in = LineInput(iFile)
            txt_span.Text = s_in


            ec_start = LineInput(iFile)
            ec_end = LineInput(iFile)


            ' Only "pin", "fixed", "free" and "slide" select a button; any other stored name
            ' leaves the buttons unchanged, although ec_start still holds the file's text.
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

            s_in = LineInput(iFile)
            ' The test ignores case, and any text other than TRUE turns self weight off.
            If s_in.ToUpper = "TRUE" Then
                mAddSelfWeight = True

                chkSelfWeight.Checked = True

            Else
                mAddSelfWeight = False

                chkSelfWeight.Checked = False

            End If

            ' A new Collection replaces the old one, so no earlier loads survive even if clearing
            ' left some behind.
            mcLoads = New Collection

            ' A count of zero or less skips the loop, leaving an empty collection.
            j = CShort(LineInput(iFile))
            For i = 1 To j
                ' A fresh structure is used for each load, so any field not read from the file
                ' keeps its default value.
                bl = New BeamLoad
                bl.Index = CShort(LineInput(iFile))
                bl.Description = LineInput(iFile)
                bl.Key = CShort(LineInput(iFile))
                bl.PointValue = CDbl(LineInput(iFile))
                bl.UDL1 = CDbl(LineInput(iFile))
                bl.UDL2 = CDbl(LineInput(iFile))
                bl.Dist_a = CDbl(LineInput(iFile))
                bl.Dist_b = CDbl(LineInput(iFile))

                'keep track of the total number of loads to analyse
                mcLoads.Add(bl, bl.Index)
            Next


            FileClose(iFile)

            ' The grid is rebuilt from the new collection before the single-load entry boxes are
            ' hidden.
            LoadGridFromCollection()

            'grd_loading  
            lbl_load_w_0.Visible = False
            ' Hides the width, length and unit inputs used for typing a single load; restored
            ' loads are edited through the grid.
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

            ' For a file with zero loads the function still returns True, but no recalculation is
            ' done and the file is not added to the recent-files list.
            If mcLoads.Count > 0 Then

                'reset alerts (if any)
                RestoreLoadData = True
                mHaveLoadError = False
                mLoadsExist = True

                Recalculate_All()

                m_MruList.Add(fname)

            End If
        End If

    End Function

#Region "Printing -- libeam"

    ''' <summary>
    ''' Column positions come from the page's MarginBounds, which is split into ten equal columns x1
    ''' to x9. For example, a margin width of 650 gives gw = 65, so x4 sits 260 to the right of the
    ''' left margin.
    ''' </summary>
    Private Sub PrintOutputSummary(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ypos1 As Single
        Dim ypos2 As Single

        Const tsize As Integer = 9
        Const gtop As Integer = 10
        Dim gleft As Integer
        Dim gw As Integer

        Dim x1 As Single
        Dim x2 As Single
        Dim x3 As Single
        Dim x4 As Single
        Dim x5 As Single
        Dim x6 As Single
        Dim x7 As Single
        Dim x8 As Single
        Dim x9 As Single

        Dim fnt As Font
        Dim fntBold As Font
        Dim fntHeight As Single

        Dim rect As RectangleF

        Dim x_units As Double
        Dim TextToDisplay As String
        Dim Textsize As SizeF

        Dim Delta_max As Double
        Dim i As Integer

        'calculate format data

        gw = CInt(e.MarginBounds.Width / 10)

        gleft = e.MarginBounds.X
        x1 = gleft + (gw)
        x2 = gleft + (2 * gw)
        x3 = gleft + (3 * gw)
        x4 = gleft + (4 * gw)
        x5 = gleft + (5 * gw)
        x6 = gleft + (6 * gw)
        x7 = gleft + (7 * gw)
        x8 = gleft + (8 * gw)
        x9 = gleft + (9 * gw)

        'fonts
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        fntHeight = fnt.GetHeight(e.Graphics)
        Textsize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        rect = New RectangleF

        ' US spans are in feet and deflections in inches (see SetScreen), so the span is
        ' multiplied by 12 before the span/deflection ratio is taken.
        If mUnits = "US" Then
            x_units = 12
        Else
            x_units = 1
        End If

        'heading etc.
        If Not General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then Exit Sub
        ypos1 = 180

        'deflections
        Delta_max = Math.Abs(delta_tot(1))
        For i = 1 To i_points
            If Math.Abs(delta_tot(i)) > Delta_max Then Delta_max = Math.Abs(delta_tot(i))
        Next i

        'print captions only
        e.Graphics.DrawString("Analysis", fntBold, Brushes.Black, gleft, ypos1)
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        e.Graphics.DrawString("Section " & lbl_section.Text, fntBold, Brushes.Black, gleft, ypos1)

        e.Graphics.DrawString("I = " & Format$(mS.Ixx, "#,0"), fnt, Brushes.Black, x4, ypos1)
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)

        e.Graphics.DrawString("Beam span = " & mSpan, fnt, Brushes.Black, gleft, ypos1)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, fnt, Brushes.Black, x4, ypos1)

        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        e.Graphics.DrawString("Distances are measured from left hand support.", fnt, Brushes.Black, gleft, ypos1)
        ' The maximum deflection is printed divided by mcvL, in exponent format.
        e.Graphics.DrawString("Max deflection = " & Format$(Delta_max / mcvL, "0.00e+00"), fnt, Brushes.Black, x6, ypos1)

        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        If mAddSelfWeight = True Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", fnt, Brushes.Black, gleft, ypos1)
            ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        End If

        'print loads
        PrintLoadData(e, ypos1)

        'skip a line before the output
        ypos1 = ypos1 + 3 * (fnt.GetHeight(e.Graphics))
        ' Each diagram is 40% of the margin width with a 4:1 aspect, placed from column x4. A
        ' margin width of 650 gives a rectangle of 260 by 65.
        rect.Width = 0.4 * e.MarginBounds.Width
        rect.Height = rect.Width / 4
        rect.X = x4

        'shear force
        ypos2 = ypos1
        e.Graphics.DrawString("Max shear force = " & Format$(mMaxSF, "0.00"), fnt, Brushes.Black, gleft, ypos1)
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        ' The cursor position, mapped as on screen (index 1 to 0, index i_points to the span), gives
        ' the distance from the left support. For example, value 51 with 101 points on an 8 span
        ' gives 4.0.
        TextToDisplay = "Shear at " & Format$((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format$(SF_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(TextToDisplay, fnt, Brushes.Black, gleft, ypos1)

        'reactions
        ypos1 = ypos2 + rect.Height / 2
        e.Graphics.DrawString("R1", fnt, Brushes.Black, x3, ypos1)
        e.Graphics.DrawString(" R2", fnt, Brushes.Black, rect.X + rect.Width, ypos1)
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        TextToDisplay = Format$(SF_tot(1), "0.00")
        e.Graphics.DrawString(TextToDisplay, fnt, Brushes.Black, x3, ypos1)
        e.Graphics.DrawString(Format$(SF_tot(i_points), "0.00"), fnt, Brushes.Black, rect.X + rect.Width, ypos1)

        'shear diagram
        rect.Y = ypos2
        e.Graphics.DrawImage(ShearForceBMP(rect.Width, rect.Height, True), rect)
        ypos1 = ypos2 + rect.Height
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics) * 2

        'moment
        ypos2 = ypos1
        e.Graphics.DrawString("Max moment = " & Format$(mMaxBM, "0.00"), fnt, Brushes.Black, gleft, ypos1)
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        ' Uses the same cursor-to-distance mapping as the shear line above.
        TextToDisplay = "Moment at " & Format$((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format$(BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(TextToDisplay, fnt, Brushes.Black, gleft, ypos1)

        'deflection
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics) * 3
        TextToDisplay = "Max deflection " & mchrDelta & " = " & Format$(mMaxDefn / mcvL, "0.00e+00")
        e.Graphics.DrawString(TextToDisplay, fnt, Brushes.Black, gleft, ypos1)
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)

        'Span/d10
        If mMaxDefn <> 0 Then
            If mSpan * x_units / mMaxDefn > 2000 Then
                TextToDisplay = "Span/" & mchrDelta & " > 2000 "
            Else
                TextToDisplay = "Span/" & mchrDelta & " = " & (mSpan * x_units / mMaxDefn).ToString("0.0")
            End If
        Else
            TextToDisplay = "Span/" & mchrDelta & " = inf."
        End If

        e.Graphics.DrawString(TextToDisplay, fnt, Brushes.Black, gleft, ypos1)

        'bending moment diagram
        ypos1 = ypos2 + rect.Height / 2
        e.Graphics.DrawString(Format$(BM_tot(1), "0.00"), fnt, Brushes.Black, x3, ypos1)
        e.Graphics.DrawString(Format$(BM_tot(i_points), "0.00"), fnt, Brushes.Black, rect.X + rect.Width, ypos1)
        rect.Y = ypos2
        e.Graphics.DrawImage(BendingMomentBMP(rect.Width, rect.Height, True, True), rect)
        ypos1 = ypos2 + rect.Height
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics) * 2

        'print section details
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics) * 2
        e.Graphics.DrawString("Section data", fntBold, Brushes.Black, gleft, ypos1)

        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        ypos2 = ypos1

        'section description
        e.Graphics.DrawString(mS.UserDescription, fnt, Brushes.Black, gleft, ypos1)
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
        With mS
            ' Shape "O" prints diameter, thickness and D/t; all other shapes print depth, flange
            ' and web sizes plus the stiffener note.
            If .Shape = "O" Then
                'circular hollow section
                e.Graphics.DrawString("Dia = " & Format$(.Depth, "0.0"), fnt, Brushes.Black, gleft, ypos1)
                e.Graphics.DrawString("t =" & (.tweb), fnt, Brushes.Black, x2, ypos1)
                e.Graphics.DrawString("D/t = " & Format$(.Depth / .tweb, "0.00"), fnt, Brushes.Black, x4, ypos1)
                ypos1 = ypos1 + fnt.GetHeight(e.Graphics)
            Else
                'db
                e.Graphics.DrawString("D = " & Format$(.Depth, "0.0"), fnt, Brushes.Black, gleft, ypos1)
                e.Graphics.DrawString("Bf = " & Format$(.Bflange, "0.0"), fnt, Brushes.Black, x2, ypos1)
                e.Graphics.DrawString("Tf = " & Format$(.Tflange, "0.0"), fnt, Brushes.Black, x4, ypos1)
                e.Graphics.DrawString("tw = " & Format$(.tweb, "0.0"), fnt, Brushes.Black, x6, ypos1)
                ypos1 = ypos1 + fnt.GetHeight(e.Graphics)

                ' The stiffener note is drawn at ypos2, on the description's line in column x6; a
                ' spacing of 0 is reported as unstiffened.
                If mS.WebStiffenerCentres = 0 Then
                    e.Graphics.DrawString("Web unstiffened", fnt, Brushes.Black, x6, ypos2)
                Else
                    e.Graphics.DrawString("Web stiffeners at " & Format$(mS.WebStiffenerCentres, "0"), fnt, Brushes.Black, x6, ypos2)
                End If
            End If
        End With
        ypos1 = ypos1 + fnt.GetHeight(e.Graphics)

    End Sub

    ''' <summary>
    ''' Only "US" and "UK" are handled; any other mUnits value leaves the labels as they were.
    ''' </summary>
    Private Sub SetScreen()

        'configures screen form when units change
        Select Case mUnits

            Case "US"
                lbl_gen_3.Text = "Beam span   (feet)"

                lbl_gen_5.Text = "Shear  (kip)"
                lbl_gen_6.Text = "Moment(kip.ft)"
                lbl_gen_7.Text = "Deflection (in)"

                lbl_load_units_2.Text = "ft" 'dist
                lbl_load_units_3.Text = "ft" 'len

            Case "UK"
                lbl_gen_3.Text = "Beam span   (m)"

                lbl_gen_5.Text = "Shear  (kN)"
                lbl_gen_6.Text = "Moment(kN-m)"
                lbl_gen_7.Text = "Deflection (mm)"

                lbl_load_units_2.Text = "m" 'dist
                lbl_load_units_3.Text = "m" 'len
        End Select

    End Sub

#End Region

#Region "Private procedures"

    ''' <summary>
    ''' Passes the slider position, the 1-based point index used for the readouts, to
    ''' hsc_cursor_Change.
    ''' </summary>
    Private Sub hsc_cursor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles hsc_cursor.ValueChanged

        hsc_cursor_Change(hsc_cursor.Value)

    End Sub

    Private Sub txt_dist_l_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txt_dist_l_0.TextChanged

        ' Val gives 0 for non-numeric input; each entry box stores its value and then calls
        ' check_load_data.
        mDist_l1 = Val(txt_dist_l_0.Text)
        check_load_data()

    End Sub

    Private Sub txt_dist_l_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txt_dist_l_1.TextChanged

        mDist_l2 = Val(txt_dist_l_1.Text)
        check_load_data()

    End Sub

    Private Sub txt_load_w_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txt_load_w_0.TextChanged

        mLoad_w1 = Val(txt_load_w_0.Text)
        check_load_data()

    End Sub

    Private Sub txt_load_w_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txt_load_w_1.TextChanged

        mLoad_w2 = Val(txt_load_w_1.Text)
        check_load_data()

    End Sub


    ''' <summary>
    ''' Each start-support button passes its index 0 to 3 to one shared handler. CheckedChanged
    ''' fires for the button losing its check as well as the one gaining it, so a change calls the
    ''' shared handler twice.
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
    ''' With no loads it only beeps; with one load it clears everything. Otherwise the selected load
    ''' is removed by position.
    ''' </summary>
    Private Sub cmdDeleteLoadCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdDeleteLoadCase.Click

        If mcLoads.Count = 0 Then
            Beep()
        ElseIf mcLoads.Count = 1 Then
            cmd_clear_loads_Click()
        Else
            'delete the selected row 
            'need to use the "row header" column to select the row 
            mcLoads.Remove(mgrdLoading_row + 1)

            LoadGridFromCollection()
            'transfer load information from the grid to a collection that is easier to handle
            LoadArrayFromCollection()

            Recalculate_All()

        End If

    End Sub

    Private Sub grdLoading_CellDoubleClick(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles grdloading.CellDoubleClick

        ' Static keeps the toggle between calls. The first double-click enlarges the grid from
        ' frame_load's top to a height of 255, and the next restores top 266 and height 139.
        Static blnGridResized As Boolean

        blnGridResized = Not blnGridResized

        With grdloading

            If blnGridResized Then
                .Top = frame_load.Top
                .Height = 255

            Else
                .Top = 266
                .Height = 139

            End If

        End With

    End Sub

    Private Sub grdLoading_CellContentClick(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles grdloading.CellContentClick

        ' Records the last clicked cell; cmdDeleteLoadCase_Click uses the row.
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex

    End Sub

    Private Sub grdLoading_RowHeaderMouseClick(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
    Handles grdloading.RowHeaderMouseClick

        'required for selection of individual rows
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex

    End Sub

    ''' <summary>
    ''' The edited grid is copied back into the collection, and recalculation runs only when
    ''' LoadCollectionFromGrid reports no error.
    ''' </summary>
    Private Sub grdloading_CellEndEdit() Handles grdloading.CellEndEdit

        'user changed data in the grid...
        Dim bError As Boolean = False                                               'simple check to test for complete data...

        LoadCollectionFromGrid(bError)

        If bError = False Then
            Recalculate_All()
        End If

    End Sub

#End Region

#Region "EventProc to redirect analysis calculations"

    ''' <summary>
    ''' Switching between major and minor raises CheckedChanged on both buttons, so the analysis
    ''' runs twice per switch.
    ''' </summary>
    Private Sub optBendingMajor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles optBendingMajor.CheckedChanged

        Recalculate_All()

    End Sub

    Private Sub optBendingMinor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles optBendingMinor.CheckedChanged

        Recalculate_All()

    End Sub

#End Region

#Region "Error routines"

    ''' <summary>
    ''' "clear" is matched in any case and hides the label; any other text is shown white on red.
    ''' </summary>
    Private Sub DisplayError(ByRef ErrorLbl As Windows.Forms.Label, ByRef txt As String)

        'display error message and remove image

        With ErrorLbl

            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .BackColor = System.Drawing.SystemColors.Control ' &H8000000F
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

#End Region

#Region "Menu items"

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opening a recent file goes straight to RestoreLoadData; its result is ignored.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile

        RestoreLoadData(file_name)

    End Sub

    ''' <summary>
    ''' SaveLoadData returns no result, so the name is added to the recent-files list even when
    ''' writing failed.
    ''' </summary>
    Private Sub mnuFileSave_Click() Handles mnuFileSave.Click

        With dlgSave
            .Title = "Save load data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                SaveLoadData(.FileName)
                m_MruList.Add(dlgSave.FileName)
            End If
        End With

    End Sub

    ''' <summary>
    ''' The recent-files list is updated inside RestoreLoadData, and only when the file holds at
    ''' least one load.
    ''' </summary>
    Private Sub mnuFileOpen_Click() Handles mnuFileOpen.Click

        With dlgOpen
            .Title = "Open existing load data file"
            .Filter = "All files (*.*)|*.*"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                RestoreLoadData(.FileName)
            End If
        End With

    End Sub

#End Region

#Region "Printing"

    ''' <summary>
    ''' Print and preview set the same mPrintFull flag and differ only in mIsPrintPreview, which is
    ''' set before PrintOutputReport runs.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuPrint.Click

        mIsPrintPreview = False
        mPrintFull = True
        PrintOutputReport()

    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuPrintPreview.Click

        mIsPrintPreview = True
        mPrintFull = True
        PrintOutputReport()

    End Sub

#End Region
   

End Class
End Namespace
