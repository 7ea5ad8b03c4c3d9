' Keeps a beam's span, end conditions, self-weight flag and load list in form state and in a
' line-based text file, and prints a one-page summary of the analysis results. Loads live in the
' mcLoads collection, keyed by their index. Loading a file fills that collection, copies it to the
' grid with LoadGridFromCollection and then calls Recalculate_All. Printing reads the result
' arrays SF_tot, BM_tot and delta_tot from index 1 to i_points. SaveLoadData writes its lines in
' exactly the order RestoreLoadData reads them, so any change to one must be made to the other.
' Most control events only store a value and hand off to a shared handler.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Math
Imports Microsoft.Win32
Imports System.Drawing
Imports ExtendedRichTextBox


Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    ' General code for beam analysis

    ' Beam data
    ' Loads in this structure
    Private Structure BeamLoad
        ''' <summary>
        ''' One applied load as stored in mcLoads. Being a structure, each For Each pass over the
        ''' collection works on a copy, not on the stored item.
        ''' </summary>
        Public Index As Integer
        Public Description As String
        Public IsSelfWeight As Boolean
        Public Key As Short
        Public PointValue As Double
        ''' <summary>
        ''' These four values are written to the file after PointValue and read back in the same
        ''' order.
        ''' </summary>
        Public UDL1, UDL2, Dist_a, Dist_b As Double
    End Structure
    ' Design loads

    ' User data grid


    Private Sub txt_span_TextChanged() Handles txt_span.TextChanged
        ' Begin processing a new beam situation after the span has been changed; don't clear all loads as yet
        ' Don't clear the load case list here, otherwise when a load case list is retrieved,
        ' this part of code will clear the collection

        mSpan = Val(txt_span.Text)
        ' Clear the display
        pic_comb.Image = Nothing
        pic_SFD.Image = Nothing
        pic_BMD.Image = Nothing
        lbl_dist.Text = ""
        lbl_shear.Text = ""
        lbl_moment.Text = ""
        lbl_deflection.Text = ""
        lbl_rotation.Text = ""
        Call DisplayError(lbl_error, "clear")

        ' The combinations image is redrawn only for a positive span, so a zero or non-numeric
        ' span (Val gives 0) leaves the picture cleared.
        If mSpan > 0 Then pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        ' Without loads there is nothing to analyse, so the error label is shown instead of
        ' recalculating.
        If mLoadsExist = True Then
            Call Recalculate_All()
        Else
            Call DisplayError(lbl_error, "No loads applied")
        End If

    End Sub
    ''' <summary>
    ''' Writes, one per line: the file name, the marker "Beam analysis loads", the span text, both
    ''' end conditions, True or False for self weight, the load count, then eight lines per load.
    ''' Two loads therefore give 7 + 16 = 23 lines.
    ''' </summary>
    Private Sub SaveLoadData(ByRef fname As String)
        ' Save all load data to file includes the load data grid, the chkselfweight
        ' Called by mnuFileSave_Click
        Dim I As Short
        Dim ic As Short
        Dim t1 As BeamLoad

        ' FreeFile supplies an unused file number. If the open fails the routine returns quietly,
        ' leaving the title and current file unchanged.
        ic = FreeFile()
        Try
            FileOpen(ic, fname, OpenMode.Output)
        Catch ex As Exception
            Exit Sub
        End Try
        If Err.Number > 0 Then Exit Sub
        ' The current file and window title change only once the file has opened for writing.
        mCurrentInputDataFile = fname
        Me.Text = "Calculate member forces.   File: " & fname

        PrintLine(ic, "file: " & fname)
        PrintLine(ic, "Beam analysis loads")
        PrintLine(ic, txt_span.Text)
        PrintLine(ic, ec_start)
        PrintLine(ic, ec_end)
        If mAddSelfWeight = True Then
            PrintLine(ic, "True")
        Else
            PrintLine(ic, "False")
        End If
        PrintLine(ic, mcLoads.Count)
        For Each t1 In mcLoads
            With t1
                PrintLine(ic, .Index)
                PrintLine(ic, .Description)
                PrintLine(ic, .Key)
                PrintLine(ic, .PointValue)
                PrintLine(ic, .UDL1)
                PrintLine(ic, .UDL2)
                PrintLine(ic, .Dist_a)
                PrintLine(ic, .Dist_b)
            End With
        Next
        FileClose(ic)

    End Sub

    ''' <summary>
    ''' Returns False if the file cannot be opened, if the second line is not the marker, or if any
    ''' load record fails to parse. A file that parses but has zero loads still returns True.
    ''' </summary>
    Private Function RestoreLoadData(ByRef fname As String) As Boolean
        ' Retrieve load data
        Dim i, ic, nLoads As Short
        Dim pLine As String
        Dim t1 As BeamLoad

        ic = FreeFile()
        Try
            FileOpen(ic, fname, OpenMode.Input)
        Catch ex As Exception
            Return False
        End Try
        If Err.Number > 0 Then
            RestoreLoadData = False
        Else
            ' The first line (the saved file name) is read and discarded; only the second line is
            ' checked.
            pLine = LineInput(ic)
            pLine = LineInput(ic)
            If pLine <> "Beam analysis loads" Then
                RestoreLoadData = False
                MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "DATA ERROR")
                FileClose(ic)
            Else
                RestoreLoadData = True
                mCurrentInputDataFile = fname
                Me.Text = "Calculate member forces.   File: " & fname
                ' Existing loads are cleared before the new data is read. Setting txt_span.Text
                ' next raises txt_span_TextChanged, which updates mSpan and redraws before any
                ' loads are read.
                cmd_clear_loads_Click()
                pLine = LineInput(ic)
                txt_span.Text = pLine
                ec_start = LineInput(ic)
                ec_end = LineInput(ic)
                ' Setting Checked raises the matching end-condition handlers. An unrecognised text
                ' leaves the radio buttons as they were, while ec_start still holds the file's
                ' text.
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

                pLine = LineInput(ic)
                ' The comparison ignores case; any text other than "true" turns self weight off.
                If pLine.ToUpper = "TRUE" Then
                    mAddSelfWeight = True
                    chkSelfWeight.Checked = True
                Else
                    mAddSelfWeight = False
                    chkSelfWeight.Checked = False
                End If

                mcLoads = New Collection

                ' CShort throws on a line that is not a whole number in Short range; the file
                ' is then closed and the loads are cleared.
                Try
                    ' A count of zero or less skips the loop. Running out of lines makes LineInput
                    ' throw, which the Catch below handles like a bad number.
                    nLoads = CShort(LineInput(ic))
                    For i = 1 To nLoads
                        t1 = New BeamLoad
                        With t1
                            .Index = CShort(LineInput(ic))
                            .Description = LineInput(ic)
                            .Key = CShort(LineInput(ic))
                            .PointValue = CDbl(LineInput(ic))
                            .UDL1 = CDbl(LineInput(ic))
                            .UDL2 = CDbl(LineInput(ic))
                            .Dist_a = CDbl(LineInput(ic))
                            .Dist_b = CDbl(LineInput(ic))
                        End With
                        ' The key is the Index as text. A duplicate Index in the file makes Add
                        ' throw, so the whole file is rejected and the collection is emptied.
                        mcLoads.Add(t1, CStr(t1.Index))
                    Next
                Catch ex As Exception
                    FileClose(ic)
                    mcLoads = New Collection
                    MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "DATA ERROR")
                    Return False
                End Try
                FileClose(ic)
                ' Load the load data grid
                LoadGridFromCollection()
                ' Turn the entry fields invisible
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

                ' Only a non-empty load list sets the flags, recalculates and adds the file to the
                ' recent-files list. An empty one still changes the title and current file.
                If mcLoads.Count > 0 Then
                    RestoreLoadData = True
                    mHaveLoadError = False
                    mLoadsExist = True
                    Recalculate_All()
                    m_MruList.Add(fname)
                End If
            End If
        End If


    End Function

    ''' <summary>
    ''' Draws one page: the header, beam data, load table, shear and moment diagrams with values
    ''' beside them, the deflection ratio, design loads, section data and code-check ratios. yc
    ''' tracks the vertical print position. If the header cannot be printed, the fonts are disposed
    ''' and nothing else is drawn.
    ''' </summary>
    Private Sub PrintOutputSummary(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Print simplified output

        Dim i_col(9) As Single
        Dim txt, str As String
        Dim i, i1 As Integer
        Dim yc As Single
        Dim ht As Single
        Dim MyFont As Font
        Dim bFont As Font
        Dim PrintRect As RectangleF
        Dim PrintLoc As SizeF
        Dim sz As Double

        ' Set tab stops
        i1 = CInt(e.MarginBounds.Width / 10)
        i_col(0) = e.MarginBounds.X
        i_col(1) = i_col(0) + i1
        i_col(2) = i_col(0) + 2 * i1
        i_col(3) = i_col(0) + 3 * i1
        i_col(4) = i_col(0) + 4 * i1
        i_col(5) = i_col(0) + 5 * i1
        i_col(6) = i_col(0) + 6 * i1
        i_col(7) = i_col(0) + 7 * i1
        i_col(8) = i_col(0) + 8 * i1
        i_col(9) = i_col(0) + 9 * i1

        MyFont = New Font("Courier New", 10, FontStyle.Regular)
        bFont = New Font("Courier New", 10, FontStyle.Bold)
        ht = MyFont.GetHeight(e.Graphics)
        PrintLoc = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        PrintRect = New RectangleF

        ' sz scales the span for the span/deflection ratio: 12 for US, where the span is in feet
        ' and deflection is labelled in inches, and 1 otherwise.
        If mUnits = "US" Then
            sz = 12
        Else
            sz = 1
        End If

        '   Print the header
        If (PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False) Then
            MyFont.Dispose()
            bFont.Dispose()
            Return
        Else
            ' Body text starts at a fixed yc of 180, below the header.
            yc = 180
        End If

        ' Search for biggest deflection 
        Dim max_delta As Double
        max_delta = Math.Abs(delta_tot(1))
        For i = 1 To i_points
            If Math.Abs(delta_tot(i)) > max_delta Then
                max_delta = Math.Abs(delta_tot(i))
            End If
        Next

        '   Summary
        e.Graphics.DrawString("Analysis", bFont, System.Drawing.Brushes.Black, i_col(0), yc)
        yc = yc + ht
        e.Graphics.DrawString("Section " & lbl_section.Text, bFont, Brushes.Black, i_col(0), yc)
        e.Graphics.DrawString("I = " & Format(mS.Ixx, "#,0"), MyFont, Brushes.Black, i_col(4), yc)
        yc = yc + ht
        e.Graphics.DrawString("Beam span = " & mSpan, MyFont, Brushes.Black, i_col(0), yc)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, MyFont, Brushes.Black, i_col(4), yc)
        yc = yc + ht
        e.Graphics.DrawString("Distances are measured from left hand support.", MyFont, Brushes.Black, i_col(0), yc)
        ' max_delta is divided by mcvL, the same divisor applied to mMaxDefn further down.
        e.Graphics.DrawString("Max deflection = " & Format(max_delta / mcvL, "0.00e+00"), MyFont, Brushes.Black, i_col(6), yc)
        yc = yc + ht
        If mAddSelfWeight = True Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", MyFont, Brushes.Black, i_col(0), yc)
            yc = yc + ht
        End If
        PrintLoadData(e, yc)
        yc = yc + 3 * ht

        ' Shear
        PrintRect.Width = 0.4 * e.MarginBounds.Width
        PrintRect.Height = 0.25 * PrintRect.Width
        PrintRect.X = i_col(4)

        Dim topVal As Single = yc

        e.Graphics.DrawString("Max shear force = " & Format(mMaxSF, "0.00"), MyFont, System.Drawing.Brushes.Black, i_col(0), yc)
        yc = yc + ht
        ' The scrollbar value indexes SF_tot directly and maps to a distance as (value - 1) /
        ' (i_points - 1) * span, as the screen label does. Example: value 26, i_points 101, span 8
        ' gives 2.0. The scrollbar range must stay within the array bounds.
        str = "Shear at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(SF_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(str, MyFont, System.Drawing.Brushes.Black, i_col(0), yc)

        ' The reaction labels sit at the diagram's mid-height, left and right of it. They show the
        ' end shears SF_tot(1) and SF_tot(i_points).
        yc = topVal + (PrintRect.Height / 2)
        e.Graphics.DrawString("R1", MyFont, System.Drawing.Brushes.Black, i_col(3), yc)
        e.Graphics.DrawString(" R2", MyFont, System.Drawing.Brushes.Black, PrintRect.X + PrintRect.Width, yc)
        yc = yc + ht
        e.Graphics.DrawString(Format(SF_tot(1), "0.00"), MyFont, System.Drawing.Brushes.Black, i_col(3), yc)
        e.Graphics.DrawString(Format(SF_tot(i_points), "0.00"), MyFont, System.Drawing.Brushes.Black, PrintRect.X + PrintRect.Width, yc)


        PrintRect.Y = topVal
        ' The bitmap is created at print size and disposed as soon as it has been drawn.
        Using sfBmp As Image = ShearForceBMP(PrintRect.Width, PrintRect.Height, True)
            e.Graphics.DrawImage(sfBmp, PrintRect)
        End Using
        ' Printing resumes below the diagram, whatever height the text lines beside it took up.
        yc = topVal + PrintRect.Height

        yc = yc + 2 * ht

        ' Moment
        topVal = yc

        e.Graphics.DrawString("Max moment = " & Format(mMaxBM, "0.00"), MyFont, System.Drawing.Brushes.Black, i_col(0), yc)
        yc = yc + ht
        ' Every printed moment value, here and at the two ends, is multiplied by mBMplot.
        str = "Moment at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(mBMplot * BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(str, MyFont, System.Drawing.Brushes.Black, i_col(0), yc)
        yc = yc + 3 * ht

        str = "Max deflection " & mchrDelta & " = " & Format(mMaxDefn / mcvL, "0.00e+00")
        e.Graphics.DrawString(str, MyFont, Brushes.Black, i_col(0), yc)
        yc = yc + ht
        ' Zero deflection prints "inf.", and ratios above 2000 are capped in the text. For
        ' example, a US span of 20 ft with a deflection of 0.8 gives 20 × 12 / 0.8 = 300.0.
        If mMaxDefn <> 0 Then
            If mSpan * sz / mMaxDefn > 2000 Then
                str = "Span/" & mchrDelta & " > 2000 "
            Else
                str = "Span/" & mchrDelta & " = " & (mSpan * sz / mMaxDefn).ToString("0.0")
            End If
        Else
            str = "Span/" & mchrDelta & " = inf."
        End If
        e.Graphics.DrawString(str, MyFont, Brushes.Black, i_col(0), yc)

        yc = topVal + (PrintRect.Height / 2)
        e.Graphics.DrawString(Format(mBMplot * BM_tot(1), "0.00"), MyFont, System.Drawing.Brushes.Black, i_col(3), yc)
        e.Graphics.DrawString(Format(mBMplot * BM_tot(i_points), "0.00"), MyFont, System.Drawing.Brushes.Black, PrintRect.X + PrintRect.Width, yc)
        PrintRect.Y = topVal
        Using bmBmp As Image = BendingMomentBMP(PrintRect.Width, PrintRect.Height, True, True)
            e.Graphics.DrawImage(bmBmp, PrintRect)
        End Using
        yc = topVal + PrintRect.Height
        yc = yc + 2 * ht


        ' The calling object draws its own design-load block starting at yc.
        mCallingObject.PrintDesignLoads(e, yc)
        yc = yc + 2 * ht

        '   Print the section data
        e.Graphics.DrawString("Section data", bFont, Brushes.Black, i_col(0), yc)
        yc = yc + ht
        topVal = yc

        e.Graphics.DrawString(mS.UserDescription, MyFont, Brushes.Black, i_col(0), yc)

        e.Graphics.DrawString("Fy =" & mCallingObject.YieldStress, MyFont, Brushes.Black, i_col(4), yc)
        yc = yc + ht

        With mS
            ' Shape "O" prints diameter, wall thickness (tweb) and D/t. Other shapes print four
            ' plate dimensions plus a stiffener note.
            If .Shape = "O" Then
                e.Graphics.DrawString("Dia = " & Format(.Depth, "0.0"), MyFont, Brushes.Black, i_col(0), yc)
                e.Graphics.DrawString("t =" & .tweb, MyFont, Brushes.Black, i_col(2), yc)
                e.Graphics.DrawString("D/t = " & Format(.Depth / .tweb, "0.00"), MyFont, Brushes.Black, i_col(4), yc)
                yc = yc + ht

            Else

                e.Graphics.DrawString("D = " & Format(.Depth, "0.0"), MyFont, Brushes.Black, i_col(0), yc)
                e.Graphics.DrawString("Bf = " & Format(.Bflange, "0.0"), MyFont, Brushes.Black, i_col(2), yc)
                e.Graphics.DrawString("Tf = " & Format(.Tflange, "0.0"), MyFont, Brushes.Black, i_col(4), yc)
                e.Graphics.DrawString("tw = " & Format(.tweb, "0.0"), MyFont, Brushes.Black, i_col(6), yc)
                yc = yc + ht

                ' A zero spacing means no web stiffeners. The note goes on the topVal row, beside
                ' the section description.
                If mS.WebStiffenerCentres = 0 Then
                    e.Graphics.DrawString("Web unstiffened", MyFont, Brushes.Black, i_col(6), topVal)
                Else
                    e.Graphics.DrawString("Web stiffeners at " & Format(mS.WebStiffenerCentres, "0"), MyFont, Brushes.Black, i_col(6), topVal)
                End If

            End If
        End With

        yc = yc + ht
        ' Code-check ratios are drawn last, one line below the section dimensions. Both fonts are
        ' released only after that.
        mCallingObject.PrintCodeCheckInterActionRatios(e, yc)
        MyFont.Dispose()
        bFont.Dispose()




    End Sub
    ''' <summary>
    ''' Only "US" and "UK" are handled; any other mUnits value leaves the labels as they are.
    ''' </summary>
    Private Sub SetScreen()
        ' Set the description and control items according to the current unit system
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

    ''' <summary>
    ''' Passes the new cursor position to the shared cursor handler.
    ''' </summary>
    Private Sub hsc_cursor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsc_cursor.ValueChanged
        Call hsc_cursor_Change(hsc_cursor.Value)
    End Sub

    ''' <summary>
    ''' Val turns partial or non-numeric text into 0, so each keystroke stores a number and
    ''' check_load_data re-checks the entry fields.
    ''' </summary>
    Private Sub txt_dist_l_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dist_l_0.TextChanged
        mDist_l1 = Val(txt_dist_l_0.Text)
        Call check_load_data()

    End Sub
    Private Sub txt_dist_l_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dist_l_1.TextChanged
        mDist_l2 = Val(txt_dist_l_1.Text)
        Call check_load_data()

    End Sub
    Private Sub txt_load_w_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_load_w_0.TextChanged
        mLoad_w1 = Val(txt_load_w_0.Text)
        Call check_load_data()
    End Sub
    Private Sub txt_load_w_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_load_w_1.TextChanged
        mLoad_w2 = Val(txt_load_w_1.Text)
        Call check_load_data()
    End Sub
    ''' <summary>
    ''' Each menu or radio-button handler passes the number from its control's name to one shared
    ''' handler.
    ''' </summary>
    Private Sub mnuBMplot_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBMplot_0.Click
        mnuBMplot_Click(0)
    End Sub
    Private Sub mnuBMplot_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBMplot_1.Click
        mnuBMplot_Click(1)
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both for the button being checked and for the one being unchecked. It
    ''' also fires when RestoreLoadData sets Checked.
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
    ''' PrintOutputReport takes no arguments, so the preview and full-report choices are passed
    ''' through these two fields, set first.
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
    ''' The grid row is 0-based and the collection is 1-based, so grid row 2 removes item 3. A
    ''' single load is cleared completely, and a row past the end only beeps.
    ''' </summary>
    Private Sub cmdDeleteLoadCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLoadCase.Click
        ' Delete the selected load case
        If mcLoads.Count = 0 Then
            Beep()
            Exit Sub
        End If
        If mcLoads.Count = 1 Then
            cmd_clear_loads_Click()
        ElseIf mgrdLoading_row + 1 > mcLoads.Count Then
            Beep()
        Else
            ' The grid and the load arrays are rebuilt from the collection after the removal.
            mcLoads.Remove(mgrdLoading_row + 1)
            Call LoadGridFromCollection()
            Call LoadArrayFromCollection()
        End If

    End Sub
    ''' <summary>
    ''' Stores the last clicked cell so cmdDeleteLoadCase_Click knows which load to remove.
    ''' </summary>
    Private Sub grdLoading_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdloading.CellContentClick
        ' Get the selected row and column
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex
    End Sub

    ''' <summary>
    ''' A row-header click reports a column index of -1, but the row is still stored for deletion.
    ''' </summary>
    Private Sub grdLoading_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdloading.RowHeaderMouseClick
        ' Get the selected row and column
        mgrdLoading_row = e.RowIndex
        mgrdLoading_col = e.ColumnIndex
    End Sub


    ''' <summary>
    ''' The collection is rebuilt from the edited grid, and recalculation runs only if that reported
    ''' no error.
    ''' </summary>
    Private Sub grdloading_CellEndEdit() Handles grdloading.CellEndEdit
        ' Value was changed, revaluate the loads
        Dim blnHasError As Boolean
        Call LoadCollectionFromGrid(blnHasError)
        If blnHasError = False Then
            Call Recalculate_All()
        End If
    End Sub

    Private Sub optBendingMajor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBendingMajor.CheckedChanged
        Call Recalculate_All()
    End Sub

    Private Sub optBendingMinor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBendingMinor.CheckedChanged
        Call Recalculate_All()
    End Sub

    ''' <summary>
    ''' "clear", in any case, hides and empties the label; any other text is shown white on red.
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

    ''' <summary>
    ''' The section is copied from the main form and converted before Recalculate_All, so the
    ''' analysis uses the converted properties.
    ''' </summary>
    Private Sub cmdRefreshSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefreshSection.Click
        Dim obj As cSectionProperties
        obj = frmMain.SectionObject
        mS = obj.CopySection
        lbl_section.Text = mS.UserDescription
        Call ConvertSection()
        Call Recalculate_All()
    End Sub

    ''' <summary>
    ''' The result is ignored; on failure RestoreLoadData shows its own message or does nothing.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        ' Open the specified file
        RestoreLoadData(file_name)

    End Sub

    ''' <summary>
    ''' The file is added to the recent-files list even if SaveLoadData could not open it.
    ''' </summary>
    Private Sub mnuFileSave_Click() Handles mnuFileSave.Click
        With dlgSave
            .Title = "Save load data"
            If .ShowDialog() = DialogResult.OK Then
                Call SaveLoadData(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Any file may be picked; RestoreLoadData rejects one whose second line is not the marker.
    ''' </summary>
    Private Sub mnuFileOpen_Click() Handles mnuFileOpen.Click

        With dlgOpen
            .Title = "Open existing load data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = DialogResult.OK Then
                RestoreLoadData(.FileName)
            End If

        End With
    End Sub


End Class
End Namespace
