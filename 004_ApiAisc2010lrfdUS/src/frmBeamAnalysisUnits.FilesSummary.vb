' Saves and restores the beam-load input of the analysis form as a line-per-value text file,
' prints a one-page summary of the results, sets the unit labels and forwards control events to
' shared handlers. Input events write into form fields such as mSpan, mLoad_w1, ec_start, ec_end,
' mAddSelfWeight and the mcLoads collection, then call check_load_data or Recalculate_All; the
' printing code only reads result arrays (delta_tot, SF_tot, BM_tot) and maxima filled by that
' recalculation. SaveLoadData and RestoreLoadData share one fixed line order, so a change to one
' must be matched in the other. Restoring a file rebuilds mcLoads, reloads the grid and then
' recalculates, which is the same order the grid-edit path follows.
#Region " Imports "

Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Drawing.Printing


#End Region

Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The eight outputs are written back through ByRef. All of them are reset to zero first, so a
    ''' t outside 1 to 3 returns eight zeros and each case only has to set the entries it needs.
    ''' </summary>
    Private Sub memRelease(ByRef t As Short, ByRef k1 As Short, ByRef k2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)

        k1 = 0
        k2 = 0
        k3 = 0
        k4 = 0
        k5 = 0
        k6 = 0
        k7 = 0
        k8 = 0

        ' For t = 2 only k1, k2, k4 and k5 are set, and for t = 3 only k1, k3, k7 and k8; the
        ' other entries keep the zero from the reset above.
        Select Case t
            Case 1
                'FIXED PINNED
                k1 = 12
                k2 = 6
                k3 = 6
                k4 = 4
                k5 = -6
                k6 = 2
                k7 = -6
                k8 = 4
            Case 2
                'PINNED PINNED
                k1 = 3
                k2 = 3
                k4 = 3
                k5 = -3
            Case 3
                'FIXED FREE
                k1 = 3
                k3 = 3
                k7 = -3
                k8 = 3
        End Select

    End Sub

    '
    'UPGRADE_NOTE: txt_span.TextChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub txt_span_TextChanged() Handles txt_span.TextChanged
        ' Val reads only the leading numeric part of the text, so "12ft" gives 12 and "abc" or an
        ' empty box gives 0, which then fails the positive-span test below.
        mSpan = Val(txt_span.Text)

        'erase results and output plots
        '--------------------------------------------------
        pic_comb.Image = Nothing
        pic_SFD.Image = Nothing
        pic_BMD.Image = Nothing
        lbl_dist.Text = ""
        lbl_shear.Text = ""
        lbl_moment.Text = ""
        lbl_deflection.Text = ""
        lbl_rotation.Text = ""
        DisplayError(lbl_error, "clear")

        ' The combinations picture is drawn only for a positive span; with zero or a negative span
        ' it stays empty.
        If mSpan > 0 Then
            pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        End If

        If mLoadsExist Then
            Recalculate_All()
        Else
            DisplayError(lbl_error, "No loads applied")
        End If

    End Sub

    ''' <summary>
    ''' File layout: a "file:" line with the path, the marker line, the span text, the start and end
    ''' conditions, the self-weight flag, the load count, and then eight lines per load in the order
    ''' written below.
    ''' </summary>
    Private Sub SaveLoadData(ByRef fname As String)

        Dim ff As Short
        Dim bm As BeamLoad

        ' FreeFile returns the next unused file number; this file must be closed with the same
        ' number.
        ff = CShort(FreeFile())

        ' If the open fails, the method returns without any message, and the current file name and
        ' title are left as they were.
        Try
            FileOpen(ff, fname, OpenMode.Output)
        Catch ex As Exception
            Exit Sub
        End Try
        If Err.Number > 0 Then
            Exit Sub
        End If

        ' The current file and window title are updated before any data is written.
        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname

        ' RestoreLoadData reads this first line and throws it away, so its content is free text.
        PrintLine(ff, "file: " & fname)

        PrintLine(ff, "Beam analysis loads")
        PrintLine(ff, txt_span.Text)
        PrintLine(ff, ec_start)
        PrintLine(ff, ec_end)
        ' The flag is written as the literal "True" or "False"; the reader compares it in upper
        ' case, so it accepts either spelling.
        If mAddSelfWeight Then
            PrintLine(ff, "True")
        Else
            PrintLine(ff, "False")
        End If

        ' The count comes before the records so that the reader knows how many eight-line blocks
        ' follow.
        PrintLine(ff, mcLoads.Count)

        ' A Collection is enumerated in insertion order, so loads are reread in the same order
        ' they are written.
        For Each bm In mcLoads

            PrintLine(ff, bm.Index)
            PrintLine(ff, bm.Description)
            PrintLine(ff, bm.Key)
            PrintLine(ff, bm.PointValue)
            PrintLine(ff, bm.UDL1)
            PrintLine(ff, bm.UDL2)
            PrintLine(ff, bm.Dist_a)
            PrintLine(ff, bm.Dist_b)
        Next bm

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Returns False when the file cannot be opened, the marker line is wrong, or a count or load
    ''' line fails to convert. It returns True for a good file even with zero loads, but then it
    ''' skips the flags, the recalculation and the file history below.
    ''' </summary>
    Private Function RestoreLoadData(ByRef fname As String) As Boolean

        Dim ff As Short
        Dim x, y As Short
        Dim bm As BeamLoad

        ff = CShort(FreeFile())

        Try
            FileOpen(ff, fname, OpenMode.Input)
        Catch ex As Exception
            Return False
        End Try
        If Err.Number > 0 Then
            RestoreLoadData = False
            Exit Function
        End If

        Dim s As String

        ' The first read discards the "file:" line written by SaveLoadData; the second read gets
        ' the marker that is checked next.
        s = LineInput(ff)
        s = LineInput(ff)

        'check that this is a beam load file
        '--------------------------------------------------
        If s <> "Beam analysis loads" Then

            ' On a wrong marker the file is closed before anything on the form changes, so the
            ' current file, the title and the loads stay as they were.
            RestoreLoadData = False

            MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical, "DATA ERROR")

            FileClose(ff)
            Exit Function

        End If

        'set default
        RestoreLoadData = True

        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname

        'remove loads if already there
        cmd_clear_loads_Click()

        '
        s = LineInput(ff)
        ' Setting the text raises txt_span_TextChanged whenever the value differs, which sets
        ' mSpan and clears the output plots.
        txt_span.Text = s
        ec_start = LineInput(ff)
        ec_end = LineInput(ff)
        ' Checking a radio button raises its CheckedChanged handler, which passes its index to the
        ' shared support handler. A string other than the four listed leaves the radio buttons
        ' unchanged while ec_start still holds the text from the file.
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

        s = LineInput(ff)
        ' Any text other than "true" in any letter case turns self weight off.
        If s.ToUpper = "TRUE" Then
            mAddSelfWeight = True
            chkSelfWeight.Checked = True
        Else
            mAddSelfWeight = False
            chkSelfWeight.Checked = False
        End If

        mcLoads = New Collection()

        'load in beam loads from file
        '--------------------------------------------------
        Const first_row As Integer = 1
        Try
            ' Example: a count line of "3" makes the loop read 24 more lines. LineInput throws at
            ' the end of the file, and CShort and CDbl throw on text that is not numeric or is out
            ' of range; all of these land in the Catch below.
            x = CShort(LineInput(ff)) ' get number of loads on file
            ' A count of 0 or less skips the loop, so the collection stays empty.
            For y = first_row To x Step 1

                bm = New BeamLoad
                bm.Index = CShort(LineInput(ff))
                bm.Description = LineInput(ff)
                bm.Key = CShort(LineInput(ff))
                bm.PointValue = CDbl(LineInput(ff))
                bm.UDL1 = CDbl(LineInput(ff))
                bm.UDL2 = CDbl(LineInput(ff))
                bm.Dist_a = CDbl(LineInput(ff))
                bm.Dist_b = CDbl(LineInput(ff))
                ' The Collection key is the load Index as text, so a file holding two loads with the
                ' same Index makes Add throw ArgumentException partway through the read; the file
                ' is then closed, the loads read so far are discarded and False is returned.
                mcLoads.Add(bm, CStr(bm.Index))

            Next y
        Catch
            ' After a failed read the loads are emptied and False is returned, but the span text,
            ' the support radios and the self-weight box already set above keep the values from
            ' the file.
            FileClose(ff)
            mcLoads = New Collection()
            RestoreLoadData = False
            Exit Function
        End Try

        FileClose(ff)

        '....Position in the tabs for inputting data
        LoadGridFromCollection()

        ' The single-load entry boxes and their unit labels are hidden, so after a restore the
        ' loads are edited through the grid.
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

        'set boolean to state loads have been entered
        If mcLoads.Count > 0 Then
            ' This path sets mLoadsExist, so later span changes in txt_span_TextChanged will
            ' recalculate instead of showing "No loads applied".
            RestoreLoadData = True
            mHaveLoadError = False
            mLoadsExist = True

            'get the data values
            Recalculate_All()

            'add file name to file history
            '--------------------------------------------------
            m_MruList.Add(fname)

        End If

    End Function
    '=====================================================================================
    Private Sub PrintOutputSummary(ByVal e As PrintPageEventArgs)
        '=====================================================================================
        Dim i As Integer
        ' Lays out the page in ten equal columns across the margin width and moves a running
        ' vertical position r down by one font line height per text row. It reads the result
        ' arrays and maxima produced by the last recalculation, and hands parts of the page to
        ' PrintLoadData and to mCallingObject.
        Dim ff As Font
        Dim fb As Font
        '
        Dim incr As Double            '1 for SI units, 12 for US.
        Dim r As Single
        Dim dmax As Double
        Dim rect_image As RectangleF
        Dim rect_space As SizeF
        Dim msg As String
        Dim ur As Single
        'print first page
        '-----------------
        Dim x0 As Integer
        Dim x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        Dim y1 As Single


        x0 = e.MarginBounds.X

        ' Example: a margin width of 650 gives IncX = 65, so x4 is x0 + 260 and x6 is x0 + 390.
        Dim IncX As Integer = CInt(e.MarginBounds.Width / 10)

        x1 = x0 + IncX
        x2 = x0 + 2 * IncX
        x3 = x0 + 3 * IncX
        x4 = x0 + 4 * IncX
        x5 = x0 + 5 * IncX
        x6 = x0 + 6 * IncX
        x7 = x0 + 7 * IncX
        x8 = x0 + 8 * IncX
        x9 = x0 + 9 * IncX


        ff = New Font("Courier New", 10, FontStyle.Regular)
        fb = New Font("Courier New", 10, FontStyle.Bold)
        ' One line height of the regular font on this printer's Graphics; all row steps below are
        ' multiples of it.
        y1 = ff.GetHeight(e.Graphics)
        rect_space = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        'convert feet to inches for US units
        '-----------------------------------
        If mUnits = "US" Then
            incr = 12
        Else
            incr = 1
        End If

        ' If the header routine returns False, both fonts are disposed and nothing else is drawn
        ' on the page; otherwise drawing starts 180 units down, below the header.
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            ' header printed on this page
            r = 180
        Else
            ff.Dispose()
            fb.Dispose()
            Return
        End If

        'max deflection
        '--------------------------------------------------
        dmax = Abs(delta_tot(1))
        For i = 1 To i_points
            If Abs(delta_tot(i)) > dmax Then
                dmax = Abs(delta_tot(i))
            End If
        Next
        e.Graphics.DrawString("Analysis", fb, Brushes.Black, CSng(x0), r)
        r = r + CSng(y1)

        e.Graphics.DrawString("Section " & lbl_section.Text, fb, Brushes.Black, CSng(x0), r)
        e.Graphics.DrawString("I = " & Format(mS.Ixx, "#,0"), ff, Brushes.Black, x4, r)
        r = r + CSng(y1)


        e.Graphics.DrawString("Beam span = " & mSpan, ff, Brushes.Black, CSng(x0), r)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, ff, Brushes.Black, x4, r)
        r = r + CSng(y1)

        e.Graphics.DrawString("Distances are measured from left hand support.", ff, Brushes.Black, CSng(x0), r)
        e.Graphics.DrawString("Max deflection = " & Format(dmax / mcvL, "0.00e+00"), ff, Brushes.Black, x6, r)
        r = r + CSng(y1)


        If mAddSelfWeight Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", ff, Brushes.Black, CSng(x0), r)
            r = r + CSng(y1)
        End If

        ' The load table is drawn from the current r. The plots that follow are placed three lines
        ' further down.
        PrintLoadData(e, r)

        'plot shear force and moment
        '---------------------------

        'add 2 extra lines
        r = r + 3 * CSng(y1)

        ' The plots are 40% of the margin width with a 4:1 aspect ratio and a left edge at x4.
        ' Example: width 650 gives 260 by 65, spanning x0 + 260 to x0 + 520.
        rect_image.Width = CSng(0.4 * e.MarginBounds.Width)
        rect_image.Height = rect_image.Width / 4
        rect_image.X = x4

        'first column
        '------------
        ur = r
        ' ur keeps the top of this block, so the plot and its end values can be placed relative to
        ' it however many text lines are drawn on the left.
        e.Graphics.DrawString("Max shear force = " & Format(mMaxSF, "0.00"), ff, Brushes.Black, x0, r) : r = r + CSng(y1)

        'display shear force at end 
        '--------------------------------------------------
        msg = "Shear at " & Format(hsc_cursor.Value / i_points * mSpan, "0.0") & " = " & Format(SF_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(msg, ff, Brushes.Black, x0, r)

        ' The end labels sit half a plot height below the block top, at x3 and just past the
        ' plot's right edge. Their values one line lower are the shear at the first point and at
        ' the last point.
        r = ur + rect_image.Height / 2
        e.Graphics.DrawString("R1", ff, Brushes.Black, x3, r)
        e.Graphics.DrawString(" R2", ff, Brushes.Black, rect_image.X + rect_image.Width, r)
        r = r + CSng(y1)
        e.Graphics.DrawString(Format(SF_tot(1), "0.00"), ff, Brushes.Black, x3, r)
        e.Graphics.DrawString(Format(SF_tot(CInt(i_points)), "0.00"), ff, Brushes.Black, rect_image.X + rect_image.Width, r)

        rect_image.Y = ur
        ' Using disposes the generated bitmap as soon as it has been drawn onto the page.
        Using bmpSF As Image = ShearForceBMP(rect_image.Width, rect_image.Height, True)
            e.Graphics.DrawImage(bmpSF, rect_image)
        End Using

        ' r jumps to the bottom of the plot, whatever text rows were drawn beside it.
        r = ur + rect_image.Height
        '--------------------------------
        'increase final result by 2 lines
        '--------------------------------

        r = r + 2 * CSng(y1)
        ur = r

        e.Graphics.DrawString("Max moment = " & Format(mMaxBM, "0.00"), ff, Brushes.Black, x0, r) : r = r + CSng(y1)

        'display bending moment at cursor
        '--------------------------------------------------
        msg = "Moment at " & Format(hsc_cursor.Value / i_points * mSpan, "0.0") & " = " & Format(mBMplot * BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(msg, ff, Brushes.Black, x0, r)

        r = r + 3 * CSng(y1)
        msg = "Max deflection " & mchrDelta & " = " & Format(mMaxDefn / mcvL, "0.00e+00")
        e.Graphics.DrawString(msg, ff, Brushes.Black, x0, r) : r = r + CSng(y1)

        ' A zero maximum deflection prints "inf.", and ratios over 2000 print as "> 2000".
        ' Example: a 20 ft span gives 240 in, and with mMaxDefn = 0.5 the line reads "= 480.0".
        If mMaxDefn <> 0.0 Then
            If (mSpan * incr / mMaxDefn) > 2000.0 Then
                msg = "Span/" & mchrDelta & " > 2000 "
            Else
                msg = "Span/" & mchrDelta & " = " & (mSpan * incr / mMaxDefn).ToString("0.0")
            End If
        Else
            msg = "Span/" & mchrDelta & " = inf."
        End If
        e.Graphics.DrawString(msg, ff, Brushes.Black, x0, r)

        r = ur + rect_image.Height / 2
        e.Graphics.DrawString(Format(mBMplot * BM_tot(1), "0.00"), ff, Brushes.Black, x3, r)
        e.Graphics.DrawString(Format(mBMplot * BM_tot(CInt(i_points)), "0.00"), ff, Brushes.Black, rect_image.X + rect_image.Width, r)

        rect_image.Y = ur
        Using bmpBM As Image = BendingMomentBMP(rect_image.Width, rect_image.Height, True, True)
            e.Graphics.DrawImage(bmpBM, rect_image)
        End Using

        'bottom of images
        r = ur + rect_image.Height

        'if reactions reported then add
        '--------------------------------
        r = r + 2 * CSng(y1)
        ' The design loads and later the interaction ratios come from mCallingObject, which is
        ' given the current r on this page.
        mCallingObject.PrintDesignLoads(e, r)
        r = r + 2 * CSng(y1)

        'section data
        '------------
        e.Graphics.DrawString("Section data", fb, Brushes.Black, CSng(x0), r)
        r = r + CSng(y1)
        ur = r

        e.Graphics.DrawString(mS.UserDescription, ff, Brushes.Black, CSng(x0), r)
        e.Graphics.DrawString("Fy =" & mCallingObject.YieldStress, ff, Brushes.Black, x4, r)

        r = r + CSng(y1)
        With mS
            ' Shape "O" prints diameter, thickness and D/t on one row. Any other shape prints D,
            ' Bf, Tf and tw, and puts the web stiffener note at x6 on the earlier row saved in ur,
            ' beside the description and Fy.
            If .Shape = "O" Then
                e.Graphics.DrawString("Dia = " & Format(.Depth, "0.0"), ff, Brushes.Black, CSng(x0), r)
                e.Graphics.DrawString("t =" & CStr(.tweb), ff, Brushes.Black, CSng(x2), r)
                e.Graphics.DrawString("D/t = " & Format(.Depth / .tweb, "0.00"), ff, Brushes.Black, CSng(x4), r)
                r = r + CSng(y1)
            Else
                e.Graphics.DrawString("D = " & Format(.Depth, "0.0"), ff, Brushes.Black, CSng(x0), r)
                e.Graphics.DrawString("Bf = " & Format(.Bflange, "0.0"), ff, Brushes.Black, CSng(x2), r)
                e.Graphics.DrawString("Tf = " & Format(.Tflange, "0.0"), ff, Brushes.Black, CSng(x4), r)
                e.Graphics.DrawString("tw = " & Format(.tweb, "0.0"), ff, Brushes.Black, CSng(x6), r)
                r = r + CSng(y1)
                ' A stiffener spacing of exactly zero is reported as an unstiffened web.
                If mS.WebStiffenerCentres = 0.0 Then
                    e.Graphics.DrawString("Web unstiffened", ff, Brushes.Black, CSng(x6), ur)
                Else
                    e.Graphics.DrawString("Web stiffeners at " & Format(mS.WebStiffenerCentres, "0"), ff, Brushes.Black, CSng(x6), ur)
                End If
            End If
        End With

        r = r + CSng(y1)
        mCallingObject.PrintCodeCheckInterActionRatios(e, r)

        ' Both exits from this method dispose the two fonts.
        ff.Dispose()
        fb.Dispose()

    End Sub

    ''' <summary>
    ''' Only "US" and "UK" change the labels; any other mUnits value leaves the designer text in
    ''' place.
    ''' </summary>
    Private Sub SetScreen()
        'SET DIFFERENT SCREEN FOR SI units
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

    '
    'UPGRADE_NOTE: hsc_cursor.ValueChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub hsc_cursor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hsc_cursor.ValueChanged
        ' Passes the new slider position to the shared cursor routine, which uses it as the point
        ' index that the print summary also reads from hsc_cursor.
        hsc_cursor_Change(hsc_cursor.Value)
    End Sub
    '
    'UPGRADE_NOTE: txt_dist_l_0.TextChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub txt_dist_l_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dist_l_0.TextChanged
        ' Each of the four load text boxes parses its text with Val, where non-numeric text gives
        ' 0, into its own field, and then calls the same check_load_data.
        mDist_l1 = Val(txt_dist_l_0.Text)
        check_load_data()
    End Sub
    '
    'UPGRADE_NOTE: txt_dist_l_1.TextChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub txt_dist_l_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dist_l_1.TextChanged
        mDist_l2 = Val(txt_dist_l_1.Text)
        check_load_data()
    End Sub
    '
    'UPGRADE_NOTE: txt_load_w_0.TextChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub txt_load_w_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_load_w_0.TextChanged
        mLoad_w1 = Val(txt_load_w_0.Text)
        check_load_data()
    End Sub
    '
    'UPGRADE_NOTE: txt_load_w_1.TextChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub txt_load_w_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_load_w_1.TextChanged
        mLoad_w2 = Val(txt_load_w_1.Text)
        check_load_data()
    End Sub
    '
    'UPGRADE_NOTE: mnuBMplot_0.Click() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub mnuBMplot_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBMplot_0.Click
        ' The two menu items pass their index to one shared handler.
        mnuBMplot_Click(0)
    End Sub
    '
    'UPGRADE_NOTE: mnuBMplot_1.Click() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub mnuBMplot_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBMplot_1.Click
        mnuBMplot_Click(1)
    End Sub
    '
    'UPGRADE_NOTE: opt_ec_start_0.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub opt_ec_start_0_CheckedChanged() Handles opt_ec_start_0.CheckedChanged
        ' Each support radio passes its index to a shared handler. Within one group CheckedChanged
        ' is raised both on the button being cleared and on the one being set, so the handler sees
        ' both indices.
        opt_ec_start_CheckedChanged(0)
    End Sub
    '
    'UPGRADE_NOTE: opt_ec_start_1.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub opt_ec_start_1_CheckedChanged() Handles opt_ec_start_1.CheckedChanged
        opt_ec_start_CheckedChanged(1)
    End Sub
    '
    'UPGRADE_NOTE: opt_ec_start_2.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub opt_ec_start_2_CheckedChanged() Handles opt_ec_start_2.CheckedChanged
        opt_ec_start_CheckedChanged(2)
    End Sub
    '
    'UPGRADE_NOTE: opt_ec_start_3.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub opt_ec_start_3_CheckedChanged() Handles opt_ec_start_3.CheckedChanged
        opt_ec_start_CheckedChanged(3)
    End Sub
    '
    'UPGRADE_NOTE: opt_ec_end_0.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub opt_ec_end_0_CheckedChanged() Handles opt_ec_end_0.CheckedChanged
        opt_ec_end_CheckedChanged(0)
    End Sub
    '
    'UPGRADE_NOTE: opt_ec_end_1.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub opt_ec_end_1_CheckedChanged() Handles opt_ec_end_1.CheckedChanged
        opt_ec_end_CheckedChanged(1)
    End Sub
    '
    'UPGRADE_NOTE: opt_ec_end_2.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub opt_ec_end_2_CheckedChanged() Handles opt_ec_end_2.CheckedChanged
        opt_ec_end_CheckedChanged(2)
    End Sub
    '
    'UPGRADE_NOTE: opt_ec_end_3.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub opt_ec_end_3_CheckedChanged() Handles opt_ec_end_3.CheckedChanged
        opt_ec_end_CheckedChanged(3)
    End Sub
    '
    'UPGRADE_NOTE: mnuFullPrint.Click() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub mnuFullPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullPrint.Click
        ' The four print menu items differ only in these two flags, which PrintOutputReport reads:
        ' mIsPrintPreview picks preview or printer, and mPrintFull picks the full or summary
        ' report.
        mIsPrintPreview = False
        mPrintFull = True
        PrintOutputReport()
    End Sub
    '
    'UPGRADE_NOTE: mnuFullPrintPreview.Click() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub mnuFullPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullPrintPreview.Click
        mIsPrintPreview = True
        mPrintFull = True
        PrintOutputReport()
    End Sub
    '
    'UPGRADE_NOTE: mnuSummaryPrint.Click() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-e310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub mnuSummaryPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSummaryPrint.Click
        mIsPrintPreview = False
        mPrintFull = False
        PrintOutputReport()
    End Sub
    '
    'UPGRADE_NOTE: mnuSummaryPrintPreview.Click() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub mnuSummaryPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSummaryPrintPreview.Click
        mIsPrintPreview = True
        mPrintFull = False
        PrintOutputReport()
    End Sub
    '
    'UPGRADE_NOTE: cmdDeleteLoadCase.Click() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub cmdDeleteLoadCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLoadCase.Click


        'delete current load case
        '--------------------------------------------------
        If mcLoads.Count = 0 Then
            ' With no loads there is nothing to delete, and with exactly one load deletion goes
            ' through the clear-all path.
            Beep()
        Else
            If mcLoads.Count = 1 Then
                cmd_clear_loads_Click()
            Else
                ' Grid rows count from 0 and Collection positions from 1, so grid row 2 removes
                ' the third load. The row comes from the last cell or row-header click.
                mcLoads.Remove(mgrdLoading_row + 1)
                ' The grid and the load array are both rebuilt from the shortened collection, in
                ' that order.
                LoadGridFromCollection()
                LoadArrayFromCollection()
            End If
        End If

    End Sub
    '
    'UPGRADE_NOTE: grdLoading.CellContentClick() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub grdLoading_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdloading.CellContentClick
        ' Remembers the last clicked cell so that cmdDeleteLoadCase_Click knows which load to
        ' remove.
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex
    End Sub
    '
    'UPGRADE_NOTE: grdLoading.RowHeaderMouseClick() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub grdLoading_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdloading.RowHeaderMouseClick
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex
    End Sub
    '
    Private Sub grdloading_CellEndEdit() Handles grdloading.CellEndEdit

        ' Recalculation runs only if bError is still False after LoadCollectionFromGrid has read
        ' the edited grid into the collection.
        Dim bError As Boolean
        bError = False

        'transfer data from grid boxes
        '-----------------------------
        LoadCollectionFromGrid(bError)

        If Not bError Then
            Recalculate_All()
        End If
    End Sub
    '
    'UPGRADE_NOTE: optBendingMajor.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub optBendingMajor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBendingMajor.CheckedChanged
        ' Both bending-axis options just recalculate, so the choice is read inside
        ' Recalculate_All.
        Recalculate_All()
    End Sub
    '
    'UPGRADE_NOTE: optBendingMinor.CheckedChanged() was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E2ED315-E310-458E-B0E9-CDD74FE4FF5D"'
    Private Sub optBendingMinor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBendingMinor.CheckedChanged
        Recalculate_All()
    End Sub
    '
    '=====================================================================================
    Private Sub DisplayError(ByRef ErrorLbl As System.Windows.Forms.Label, ByRef txt As String)
        '=====================================================================================
        With ErrorLbl
            ' "clear" in any letter case hides the label and resets its colour. Any other text is
            ' shown as the message in white on red.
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

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdRefreshSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefreshSection.Click
        Dim T As cSectionProperties
        ' The section comes from the main form's section object through CopySection.
        ' ConvertSection runs on the new mS before Recalculate_All so that the results use it.
        T = frmMain.SectionObject
        mS = T.CopySection
        lbl_section.Text = mS.UserDescription
        ConvertSection()
        Recalculate_All()
    End Sub


    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        ' Picking a file from the history uses the same restore path as loading; the Boolean
        ' result is not used here.
        RestoreLoadData(file_name)
    End Sub
    '
    '=====================================================================================
    Private Sub mnuFileSave_Click() Handles mnuFileSave.Click
        '=====================================================================================
        With dlgSave
            ' On OK the data is saved and the name is added to the history. SaveLoadData returns
            ' nothing, so the history is updated whatever happened when the file was opened.
            .Title = "Save load data"

            If .ShowDialog() = DialogResult.OK Then
                SaveLoadData(.FileName)

                'add file name to file history
                '-----------------------------
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub
End Class
