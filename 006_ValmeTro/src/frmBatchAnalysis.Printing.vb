' Restores a saved batch-analysis file into the form's grids and end-condition options, and prints
' a code-check report for the beam. RestoreData reads the file line by line in a fixed order, and
' the MRU handler adds a file to the recent list only when that read succeeds. PrintOutput asks
' for a printer, attaches Print_Output to the document's PrintPage event, then either previews or
' prints. Print_Output uses the shared fields mPageNumber and mPageCount to decide which page to
' draw and whether more follow. PrintCodeCheckData draws the header and section data, then calls
' PrintBasicLoads and PrintResultsSummary, which advance a shared ByRef y cursor so each table
' starts where the previous one ended. The printed values come from mS, mcolBasicLoads and
' mcolLoadCombinations, not from the grids filled by RestoreData.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These picture boxes supply the four load-type images drawn as a legend beside the basic-load
    ''' table, so each Image must be set before a page is rendered.
    ''' </summary>
    Public WithEvents picPoint As System.Windows.Forms.PictureBox
    Public WithEvents picUDL As System.Windows.Forms.PictureBox
    Public WithEvents picTrap As System.Windows.Forms.PictureBox
    Public WithEvents picMoment As System.Windows.Forms.PictureBox


    ''' <summary>
    ''' mPageNumber is the page Print_Output draws next, with 0 meaning the code-check page;
    ''' mPageCount is reset to 0 by PrintCodeCheckData and read to decide whether pages follow.
    ''' </summary>
    Private mPageNumber As Short
    Private mPageCount As Short

    ''' <summary>
    ''' The file is read as plain lines in this order: one ignored line, the marker "Batch analysis
    ''' loads", span, left and right end conditions, one skipped line, the load count, nine lines
    ''' per load, a line starting "COMB", then four lines per combination until end of file. The
    ''' result is True only after a full read; a failed open or a wrong marker leaves the default
    ''' False.
    ''' </summary>
    Private Function RestoreData(ByRef fname As String) As Boolean
        Dim ff As Short
        Dim ii As Short
        Dim arL(10) As String
        Dim vdum As String
        Dim ll As Short

        ' FreeFile supplies an unused file number; if the open fails, Exit Function returns the
        ' default False without touching the form.
        ff = FreeFile()
        Try
            FileOpen(ff, fname, OpenMode.Input)
        Catch
            Exit Function
        End Try
        If Err.Number > 0 Then Exit Function
        Try
        ' The first line is discarded; only the second line identifies the file type.
        vdum = LineInput(ff)
        vdum = LineInput(ff)

        If vdum <> "Batch analysis loads" Then
            RestoreData = False

            MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical, "DATA ERROR")
            FileClose(ff)
        Else
            ' The file name and title change only after the marker check passes; both grids are
            ' cleared first so the restored rows replace any existing rows instead of being added
            ' to them.
            mCurrentInputDataFile = fname
            Me.Text = "Batch analysis.   File: " & mCurrentInputDataFile
            grdLoads.Rows.Clear()
            grdLoadCombs.Rows.Clear()

            vdum = LineInput(ff)
            txt_span.Text = vdum

            Me.mEC_start = LineInput(ff)  'left
            Me.mEC_end = LineInput(ff) 'right

            ' The handler is called explicitly after setting Checked because CheckedChanged does
            ' not fire when the option was already checked, and its side effects must still run. A
            ' string matching no Case leaves the options as they were, although mEC_start still
            ' holds that string.
            Select Case mEC_start
                Case "pin" : Opt_ec_start_P.Checked = True : Opt_ec_start_P_CheckedChanged(Opt_ec_start_P, New System.EventArgs())
                Case "fixed" : Opt_ec_start_F.Checked = True : Opt_ec_start_F_CheckedChanged(Opt_ec_start_F, New System.EventArgs())
                Case "free" : Opt_ec_start_N.Checked = True : Opt_ec_start_N_CheckedChanged(Opt_ec_start_N, New System.EventArgs())
                Case "slide" : Opt_ec_start_S.Checked = True : Opt_ec_start_S_CheckedChanged(Opt_ec_start_S, New System.EventArgs())
            End Select


            Select Case mEC_end
                Case "pin" : Opt_ec_end_P.Checked = True : Opt_ec_end_P_CheckedChanged(Opt_ec_end_P, New System.EventArgs())
                Case "fixed" : Opt_ec_end_F.Checked = True : Opt_ec_end_F_CheckedChanged(Opt_ec_end_F, New System.EventArgs())
                Case "free" : Opt_ec_end_N.Checked = True : Opt_ec_end_N_CheckedChanged(Opt_ec_end_N, New System.EventArgs())
                Case "slide" : Opt_ec_end_S.Checked = True : Opt_ec_end_S_CheckedChanged(Opt_ec_end_S, New System.EventArgs())
            End Select

            ' The first line is skipped; the second is parsed with Val and stored back into the
            ' string vdum, so "3" becomes 3 and then "3" again.
            vdum = LineInput(ff) 'no of loads.
            vdum = Val(LineInput(ff)) 'no of loads. 
            ll = 0
            Do
                ' The For bounds are evaluated once when the loop starts, so reusing vdum inside
                ' it does not change the count; with a count of 2, eighteen lines are read and
                ' rows 0 and 1 are inserted.
                For ll = 0 To vdum - 1
                    For ii = 0 To 8
                        arL(ii) = LineInput(ff)
                        vdum = arL(ii)
                    Next ii
                    grdLoads.Rows.Insert(ll, arL(0), arL(1), arL(2), arL(3), arL(4), arL(5), arL(6), arL(7), arL(8))
                Next ll
                ' After the loads, one line is read as the section marker; a line whose trimmed
                ' first four characters are "COMB", in any case, or the end of the file stops the
                ' loop.
                vdum = LineInput(ff)
            Loop Until UCase(VB.Left(Trim(vdum), 4)) = "COMB" Or EOF(ff)


            ll = 0
            ' Each combination takes four lines and becomes one row; ll increases so rows keep
            ' file order. If the file ends partway through a group, LineInput throws, and the
            ' Catch below handles it.
            Do While Not EOF(ff)
                For ii = 0 To 3
                    arL(ii) = LineInput(ff)

                Next ii

                grdLoadCombs.Rows.Insert(ll, arL(0), arL(1), arL(2), arL(3))
                ll = ll + 1

            Loop

            FileClose(ff)


            RestoreData = True
        End If
        Catch
            ' The file number is released before the exception is passed on, so a failed read does
            ' not leave the file open.
            FileClose(ff)
            Throw
        End Try
    End Function

    'MRU file open
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        ' Only a file that restores successfully is added to the MRU list; a False result, from an
        ' unopenable or wrong-type file, leaves the list unchanged.
        If RestoreData(file_name) Then
            m_MruList.Add(file_name)
        End If
    End Sub
#Region "printing"
   

    ''' <summary>
    ''' The counters are reset before each job so Print_Output starts at the code-check page.
    ''' StandardPrintController prints without the default progress dialog.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)

        Dim PrintDocument1 As System.Drawing.Printing.PrintDocument
        'Set printing variable FIRSTS
        mPageNumber = 0
        mPageCount = 0

        PrintDocument1 = New System.Drawing.Printing.PrintDocument
        PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController

        'pick the printer. 
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Only the printer name is copied from the dialog to the document; other choices made
            ' in the dialog are not transferred here.
            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName

            'Set the margins of the page (left margin, right margin, top margin, bottom margin)
            PrintDocument1.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            'Use the margin's as origin. You will not be printing in the white area.
            'That is Width minus 40 for left,10 for right; same for height
            PrintDocument1.OriginAtMargins = True

            'Connect to the document's PrintPage event.
            'PrintPage is raised for each page to be printed.
            'So add your PrintPage Event handler to this document
        Else
            ' Cancelling the printer dialog ends the call before any handler is attached, so
            ' nothing is drawn or sent.
            PrintDocument1 = Nothing
            Return
        End If

        ' The handler is attached only after a printer is chosen and is removed after the modal
        ' preview or print returns.
        AddHandler PrintDocument1.PrintPage, AddressOf Print_Output

        'If print preview is set to true, show the preview window with the print quality set in your class variable
        If IsPrintPreview Then

            PrintPreviewDialog1.Document = PrintDocument1
            'Without anti-alias, your text will be pixelated when it prints
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' ShowDialog is modal, so the RemoveHandler below runs only after the preview window
            ' closes; the preview renders the pages through the same handler and counters.
            PrintPreviewDialog1.ShowDialog()


        Else
            'If no print preview, print what's in the printer preferences

            PrintDocument1.Print()
        End If

        'Remove the EventHandler to put it back in neutral state
        RemoveHandler PrintDocument1.PrintPage, AddressOf Print_Output



    End Sub

    ''' <summary>
    ''' Page 0 draws the code-check sheet; because PrintCodeCheckData sets mPageCount to 0,
    ''' mPageNumber becomes 1 and another page is requested. Page 1 draws the combinations output;
    ''' if mPageCount is still 0, mPageNumber goes back to 0 and the job ends, so a second rendering
    ''' of the same document starts again at page 0.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As System.Object, _
                             ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        If mPageNumber = 0 Then
            PrintCodeCheckData(e)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = True
            End If

        ElseIf mPageNumber = 1 Then
            PrintCombsOutput(e)

            If mPageCount = 0 Then
                'there is no more print content
                mPageNumber = 0
                e.HasMorePages = False
            Else
                'there is more to print.
                e.HasMorePages = True
            End If
        Else
            'may be you need a printpageeventarg again.
        End If
    End Sub


    ''' <summary>
    ''' Columns are tenths of the margin width: for a width of 760, w is 76, so COL6 = X + 380. w is
    ''' an Integer, so 765 / 10 = 76.5 rounds to 76.
    ''' </summary>
    Private Sub PrintCodeCheckData(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim w, COL1 As Integer
        Dim COL2, COL3, COL4, COL5, COL6, COL7, COL8, COL9, COL10 As Single

        Dim pen_black As Pen, pen_red As Pen
        Dim ft As Font, ft1 As Font, ft2 As Font
        Dim pageSize As SizeF
        Dim lineheight As Single
        Dim dateOfPrint As Date
        Dim rgb_red As SolidBrush
        Dim rgb_black As SolidBrush
        Dim y As Single
        
        w = e.MarginBounds.Width / 10
        COL1 = e.MarginBounds.X
        COL2 = COL1 + w
        COL3 = COL1 + 2 * w
        COL4 = COL1 + 3 * w
        COL5 = COL1 + 4 * w
        COL6 = COL1 + 5 * w
        COL7 = COL1 + 6 * w
        COL8 = COL1 + 7 * w
        COL9 = COL1 + 8 * w
        COL10 = COL1 + 9 * w
        'font for the left status columns
        ft1 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        ft2 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        'pens
        pen_black = New Pen(Color.Black, 1)
        pen_red = New Pen(Color.Red, 1)
        ft = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        rgb_red = New SolidBrush(Color.Red)
        rgb_black = New SolidBrush(Color.Black)
        ' The regular Courier height sets the spacing of every row on this sheet, including the
        ' bold heading rows.
        lineheight = ft1.GetHeight(e.Graphics)
        pageSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        dateOfPrint = Today
        ' The sheet header is drawn first, and the body starts at a fixed y of 180 below it.
        Call PrintCalcSheetHeaderNET("mregistereduser", e, False)
        y = 180
        ' Shape "O" selects the API heading here and the tube property block below; every other
        ' shape uses the AISC heading and layout.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Code check to API RP 2A-WSD : 21st Ed, supp 3, 2007", ft2, Brushes.Black, COL1, y)
        Else
            e.Graphics.DrawString("AISC Allowable stress design : 1989", ft2, Brushes.Black, COL1, y)
        End If
        y = y + lineheight

        e.Graphics.DrawString("Beam:     Span = " & mSpan & " m", ft1, Brushes.Black, COL1, y)
        e.Graphics.DrawString("Supports (left/right) = " & mEC_start & " / " & mEC_end, ft1, Brushes.Black, COL6, y)
        y = y + lineheight


        'section
        e.Graphics.DrawString("Section  " & mS.UserDescription, ft1, Brushes.Black, COL1, y)
        e.Graphics.DrawString("Fy =" & mFy & " MPa", ft1, Brushes.Black, COL6, y)
        y = y + lineheight

        ' An inch section is converted to millimetres before its values are printed, so the
        ' numbers match the mm labels; this changes mS itself, which then stays in millimetres.
        If mS.Units = "inch" Then mS.ConvertUnits("in_mm")

        If mS.Shape = "O" Then
            e.Graphics.DrawString(" Dia  = " & mS.Depth, ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb, ft1, Brushes.Black, COL4, y)
            ' For example, a depth of 508 and a wall of 12 give 42.333, printed as "42.3".
            e.Graphics.DrawString("D / t = " & Format(mS.Depth / mS.tweb, "####.#"), ft1, Brushes.Black, COL6, y)
            y = y + lineheight
            e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & "   mm^2", ft1, Brushes.Black, COL1, y)
            ' Mass per metre is the area in mm² divided by 1,000,000 to get m², times a steel
            ' density of 7850 kg/m³; 12,000 mm² gives 94.2, printed as "94".
            e.Graphics.DrawString("w = " & Format(((mS.Area / 1000000) * 7850), "0") & " kg/m", ft1, Brushes.Black, COL6, y)
            y = y + lineheight
            e.Graphics.DrawString(" rx,y = " & Format(mS.rxx, "###0.0 "), ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString("Elastic Mod x,y   = " & Format(mS.Zxx, "###,###,###") & "  mm^3", ft1, Brushes.Black, COL6, y)
            y = y + lineheight
            e.Graphics.DrawString("KxLx = " & mLcolx, ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString("KyLy = " & mLcoly, ft1, Brushes.Black, COL6, y)
            y = y + lineheight
            e.Graphics.DrawString("Cmx = " & mCmx, ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString("Cmy = " & mCmy, ft1, Brushes.Black, COL6, y)
            y = y + lineheight

        Else
            e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & "   mm^2", ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString("rt = " & Format(mS.rt, "###0.0 "), ft1, Brushes.Black, COL5, y)
            If mS.Shape = "I" Then
                ' The rt label follows the option currently selected on frmMain, not a value
                ' stored with the section.
                If frmMain.optRT_F1_3.Checked = True Then
                    e.Graphics.DrawString("  F1.3  mm", ft1, Brushes.Black, COL7, y)
                Else
                    e.Graphics.DrawString("  (C-F1-1)  mm", ft1, Brushes.Black, COL7, y)
                End If
            ElseIf mS.Shape = "[" Or mS.Shape = "[]" Then
                e.Graphics.DrawString("  mm", ft1, Brushes.Black, COL6, y)
            End If

            y = y + lineheight
            e.Graphics.DrawString(" Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###"), ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###") & "  mm^3", ft1, Brushes.Black, COL6, y)
            y = y + lineheight

            e.Graphics.DrawString(" Lb = " & mLb, ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString("KxLx = " & mLcolx, ft1, Brushes.Black, COL4, y)
            e.Graphics.DrawString("KyLy = " & mLcoly, ft1, Brushes.Black, COL6, y)
            y = y + lineheight

            e.Graphics.DrawString(" Cb = " & mCb, ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString("Cmx = " & mCmx, ft1, Brushes.Black, COL4, y)
            e.Graphics.DrawString("Cmy = " & mCmy, ft1, Brushes.Black, COL6, y)
            y = y + lineheight

        End If
        y = y + lineheight
       

        ' A separator is drawn at the current y, and y then moves one line below it before the
        ' load table starts.
        e.Graphics.DrawLine(Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)
        y = y + lineheight


        ' y is passed ByRef, so PrintBasicLoads returns the cursor below its table and the summary
        ' continues from there on the same page.
        PrintBasicLoads(y, e)

        PrintResultsSummary(y, e)

        ' Setting mPageCount to 0 tells Print_Output that page 0 is finished and page 1 comes
        ' next.
        mPageCount = 0
    End Sub

    ''' <summary>
    ''' Draws one row per load combination under a header row, using the same tenth-of-width columns
    ''' as the sheet above, and moves y two lines past the last row before drawing a closing rule.
    ''' </summary>
    Private Sub PrintResultsSummary(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim w, COL1 As Integer
        Dim COL2, COL3, COL4, COL5, COL6, COL7, COL8, COL9, COL10 As Single

        Dim pen_black As Pen, pen_red As Pen
        Dim ft As Font, ft1 As Font, ft2 As Font
        Dim lineheight As Single
        Dim rgb_red As SolidBrush
        Dim rgb_black As SolidBrush
        Dim asf As cBatchAnalysisLoadComb


        w = e.MarginBounds.Width / 10
        COL1 = e.MarginBounds.X
        COL2 = COL1 + w
        COL3 = COL1 + 2 * w
        COL4 = COL1 + 3 * w
        COL5 = COL1 + 4 * w
        COL6 = COL1 + 5 * w
        COL7 = COL1 + 6 * w
        COL8 = COL1 + 7 * w
        COL9 = COL1 + 8 * w
        COL10 = COL1 + 9 * w
        'font for the left status columns
        ft1 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        ft2 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        'pens
        pen_black = New Pen(Color.Black, 1)
        pen_red = New Pen(Color.Red, 1)
        ft = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        rgb_red = New SolidBrush(Color.Red)
        rgb_black = New SolidBrush(Color.Black)
        lineheight = ft1.GetHeight(e.Graphics)


        e.Graphics.DrawString("Summary of code checks", ft2, Brushes.Black, COL1, y)
        y = y + lineheight : 
        e.Graphics.DrawString("Load combination", ft1, Brushes.Black, COL1, y)
        e.Graphics.DrawString("ASF", ft1, Brushes.Black, COL3, y)
        e.Graphics.DrawString("Axial", ft1, Brushes.Black, COL4, y)
        e.Graphics.DrawString("M(xx)", ft1, Brushes.Black, COL5, y)
        e.Graphics.DrawString("M(yy)", ft1, Brushes.Black, COL6, y)
        e.Graphics.DrawString("Shear", ft1, Brushes.Black, COL7, y)

        e.Graphics.DrawString("UF A+M", ft1, Brushes.Black, COL8, y)
        e.Graphics.DrawString("UF shear", ft1, Brushes.Black, COL9, y)
        y = y + lineheight

        For Each asf In mcolLoadCombinations
            e.Graphics.DrawString(asf.LoadCombNumber, ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString(asf.AllowableStressFactor, ft1, Brushes.Black, COL3, y)
            e.Graphics.DrawString(asf.Axial, ft1, Brushes.Black, COL4, y)
            ' The major moment is shown with one decimal place, and shear and both utilisation
            ' factors with two; ASF, axial and minor moment are printed as they convert to text.
            e.Graphics.DrawString(Format(asf.MomentMajor, "0.0"), ft1, Brushes.Black, COL5, y)
            e.Graphics.DrawString(asf.MomentMinor, ft1, Brushes.Black, COL6, y)
            e.Graphics.DrawString(Format(asf.Shear, "0.00"), ft1, Brushes.Black, COL7, y)
            e.Graphics.DrawString(Format(asf.MaxUF, "0.00"), ft1, Brushes.Black, COL8, y)
            e.Graphics.DrawString(Format(asf.MaxUFshear, "0.00"), ft1, Brushes.Black, COL9, y)
            y = y + lineheight
        Next
        y = y + 2 * lineheight

        e.Graphics.DrawLine(Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)


    End Sub
    ''' <summary>
    ''' The base step is a twentieth of the margin width, but COL2 to COL8 are recomputed below with
    ''' uneven widths. With w = 38: COL2 = X+76, COL3 = X+152, COL4 = X+228, COL5 = X+285, COL6 =
    ''' X+361, COL7 = X+410.4, COL8 = X+459.8.
    ''' </summary>
    Private Sub PrintBasicLoads(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim w, COL1 As Integer
        Dim COL2, COL3, COL4, COL5, COL6, COL7, COL8, COL9, COL10 As Single
        Dim COL11, COL12, COL13, COL14, COL15, COL16, COL17, COL18, COL19, COL20, COL21 As Single

        Dim pen_black As Pen, pen_red As Pen
        Dim ft As Font, ft1 As Font, ft2 As Font
        Dim pageSize As SizeF
        Dim lineheight As Single
        Dim dateOfPrint As Date
        Dim rgb_red As SolidBrush
        Dim rgb_black As SolidBrush

        w = e.MarginBounds.Width / 20
        COL1 = e.MarginBounds.X
        COL2 = COL1 + w
        COL3 = COL1 + 2 * w
        COL4 = COL1 + 3 * w
        COL5 = COL1 + 4 * w
        COL6 = COL1 + 5 * w
        COL7 = COL1 + 6 * w
        COL8 = COL1 + 7 * w
        COL9 = COL1 + 8 * w
        COL10 = COL1 + 9 * w
        COL11 = COL1 + 10 * w
        COL12 = COL1 + 11 * w
        COL13 = COL1 + 12 * w
        COL14 = COL1 + 13 * w
        COL15 = COL1 + 14 * w
        COL16 = COL1 + 15 * w
        COL17 = COL1 + 16 * w
        COL18 = COL1 + 17 * w
        COL19 = COL1 + 18 * w
        COL20 = COL1 + 19 * w
        COL21 = COL1 + 20 * w

        ft1 = New System.Drawing.Font("Courier New", 9, FontStyle.Regular)
        ft2 = New System.Drawing.Font("Courier New", 9, FontStyle.Bold)


        pen_black = New Pen(Color.Black, 1)
        pen_red = New Pen(Color.Red, 1)
        ft = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        rgb_red = New SolidBrush(Color.Red)
        rgb_black = New SolidBrush(Color.Black)
        lineheight = ft1.GetHeight(e.Graphics)
        pageSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        dateOfPrint = Today

        COL2 = COL1 + 2 * w
        COL3 = COL2 + 2 * w
        COL4 = COL3 + 2 * w
        COL5 = COL4 + 1.5 * w
        COL6 = COL5 + 2 * w
        COL7 = COL6 + 1.3 * w
        COL8 = COL7 + 1.3 * w

  
        Dim yy As Single

        ' yy records the top of the table so the legend images line up with it, whatever y becomes
        ' after the rows.
        yy = y
        'loadcases
        e.Graphics.DrawString("Basic load cases: ", ft2, Brushes.Black, COL1, y)
        y = y + lineheight : 
        e.Graphics.DrawString("Load", ft1, Brushes.Black, COL1, y)
        e.Graphics.DrawString("Axial ", ft1, Brushes.Black, COL2, y)
        e.Graphics.DrawString("M(yy)", ft1, Brushes.Black, COL3, y)
        e.Graphics.DrawString("Type", ft1, Brushes.Black, COL4, y)
        e.Graphics.DrawString("P,M,w1", ft1, Brushes.Black, COL5, y)
        e.Graphics.DrawString("w2", ft1, Brushes.Black, COL6, y)
        e.Graphics.DrawString("a", ft1, Brushes.Black, COL7, y)
        e.Graphics.DrawString("b", ft1, Brushes.Black, COL8, y)


        y = y + lineheight
        Dim a_load As cBatchAnalysisLoad
        ' Each load takes two rows: the ID and description, then axial, minor moment and the
        ' fields for its type. P and M show value1 and a, U adds b, and T shows both values with a
        ' and b; any other key shows only axial and moment.
        For Each a_load In mcolBasicLoads
            e.Graphics.DrawString(a_load.LoadID, ft1, Brushes.Black, COL1, y)
            e.Graphics.DrawString(a_load.Description, ft1, Brushes.Black, COL3, y)
            y = y + lineheight
            e.Graphics.DrawString(a_load.Axial, ft1, Brushes.Black, COL2, y)
            e.Graphics.DrawString(a_load.MomentMinor, ft1, Brushes.Black, COL3, y)
           
            Select Case a_load.LoadKey
                Case cBasicLoad.eLoadKey.VconcentratedLoad
             
                    e.Graphics.DrawString("P", ft1, Brushes.Black, COL4, y)
                    e.Graphics.DrawString(a_load.LoadValue1, ft1, Brushes.Black, COL5, y)
                    e.Graphics.DrawString(a_load.LoadDistance_a, ft1, Brushes.Black, COL7, y)
                Case cBasicLoad.eLoadKey.Moment
               
                    e.Graphics.DrawString("M", ft1, Brushes.Black, COL4, y)
                    e.Graphics.DrawString(a_load.LoadValue1, ft1, Brushes.Black, COL5, y)
                    e.Graphics.DrawString(a_load.LoadDistance_a, ft1, Brushes.Black, COL7, y)
               
                Case cBasicLoad.eLoadKey.UniformVLoad

                    e.Graphics.DrawString("U", ft1, Brushes.Black, COL4, y)
                    e.Graphics.DrawString(a_load.LoadValue1, ft1, Brushes.Black, COL5, y)
                    e.Graphics.DrawString(a_load.LoadDistance_a, ft1, Brushes.Black, COL7, y)
                    e.Graphics.DrawString(a_load.LoadDistance_b, ft1, Brushes.Black, COL8, y)
               
                Case cBasicLoad.eLoadKey.TrapezoidalVLoad
              
                    e.Graphics.DrawString("T", ft1, Brushes.Black, COL4, y)
                    e.Graphics.DrawString(a_load.LoadValue1, ft1, Brushes.Black, COL5, y)
                    e.Graphics.DrawString(a_load.LoadValue2, ft1, Brushes.Black, COL6, y)
                    e.Graphics.DrawString(a_load.LoadDistance_a, ft1, Brushes.Black, COL7, y)
                    e.Graphics.DrawString(a_load.LoadDistance_b, ft1, Brushes.Black, COL8, y)
            End Select

            y = y + lineheight
        Next

        Dim rec As RectangleF
        rec.Width = 70
        ' The height keeps a 19.04:24.64 aspect ratio, so a width of 70 gives a height of about
        ' 54.1.
        rec.Height = rec.Width * (19.04 / 24.64)
        Dim x1 As Single
        Dim x2 As Single
        ' The two image columns sit near the right edge, 30 apart; for a margin width of 760, x1
        ' is 560 and x2 is 660.
        x1 = e.MarginBounds.Width - (2 * rec.Width) - 60
        x2 = x1 + rec.Width + 30
       
        rec.X = x1
        rec.Y = yy
        e.Graphics.DrawImage(picPoint.Image, rec)
        rec.X = x2
        e.Graphics.DrawImage(picMoment.Image, rec)
        rec.X = x1
        ' The second row of images starts 10 below the first, so the 2×2 block spans about 2 ×
        ' 54.1 + 10 from yy.
        rec.Y = yy + rec.Height + 10
        e.Graphics.DrawImage(picUDL.Image, rec)
        rec.X = x2
        e.Graphics.DrawImage(picTrap.Image, rec)

        ' With fewer than three loads, y is set to 20 below the top of the image block, about 128
        ' below yy, so the closing rule is drawn beneath the images; with three or more, y stays
        ' below the last table row.
        If mcolBasicLoads.Count < 3 Then
            y = yy + (2 * rec.Height) + 20
        Else

        End If

        y = y + lineheight


        ' The closing rule is drawn at the adjusted y, and y moves one more line so the summary
        ' heading starts clear of it.
        e.Graphics.DrawLine(Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)

        y = y + lineheight


    End Sub

#End Region
End Class
