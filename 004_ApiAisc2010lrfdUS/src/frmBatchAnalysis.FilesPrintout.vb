' Saves the batch-analysis inputs (span, end conditions, basic-load grid and load-combination
' grid) to a line-based text file, reads them back into the form, and prints a code-check report.
' SaveData and RestoreData must agree on the line order: a header pair, the span, the two end
' conditions, a "Basic loads" marker and row count with nine lines per load, then a combinations
' marker with three lines per combination up to end of file. PrintOutput starts a print job whose
' PrintPage events go to Print_Output. Print_Output uses the shared mPageNumber and mPageCount
' fields to choose between the code-check page and the combinations output. The code-check page
' runs the header, section data, basic loads and results summary in order, passing one vertical
' position down the page.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Windows.Forms.FileDialog
Imports System.ComponentModel

Partial Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    '***************************************************************************************************
    'mS             : reference to the cSectionProperties object that contains data & props for the selected section
    'mFy            : the yield strength of the material of the beam
    'mLcolx         : effective length in the x-y plane of the beam (buckling about the major axis)
    'mLb            : effective laterally unbraced length of the beam that is used in checking beam strength
    'mLcoly         : effective length in the x-z plane of the beam (buckling about the minor axis)
    'mCmx          : the equivalent moment factor for strong(x) axis bending. This is used to multiply the
    '               factored bending moment and can have an effect of reducing the resulting strength ratio
    'mCb         : This is used to determine the bending capacity of the beam. In automated design, it equates
    '            : to 1.0 or 1.14 (for segments with 2 pin connections where the bending moment reverses direction
    '            : between the 2 supports)
    'mCmy        : the equivalent moment factor for weak(y) axis bending. This is used to multiply the
    '               factored bending moment and can have an effect of reducing the resulting strength ratio

    'mDesignMethod : define whether the default design method is LRFD or ASD
    '***************************************************************************************************

    'String used to show the omega or phi symbols used in the printout, based on the chosen design method


    'Most Recently used file list object

    Public WriteOnly Property Fy() As Double
        Set(ByVal Value As Double)
            ' Only stores the value; PrintCodeCheckData later prints mFy with one decimal and an
            ' MPa label.
            mFy = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes the form's current inputs to fname in the order RestoreData reads them, and makes
    ''' fname the current file shown in the title bar.
    ''' </summary>
    Private Sub SaveData(ByVal fname As String)
        Dim f As Short
        ' FreeFile returns an unused file number, so this handle does not clash with other files
        ' opened through the VB file functions.
        f = FreeFile()
        FileOpen(f, fname, OpenMode.Output)
        If Err.Number > 0 Then Exit Sub
        mCurrentInputDataFile = fname
        Me.Text = "Batch analysis.   File: " & mCurrentInputDataFile

        PrintLine(f, "file: " & fname)
        PrintLine(f, "Batch analysis loads")
        PrintLine(f, mSpan)
        PrintLine(f, mEC_start)
        PrintLine(f, mEC_end)

        PrintLine(f, "Basic loads")
        ' The row count is written ahead of the load rows because RestoreData reads it to know how
        ' many nine-line groups follow.
        PrintLine(f, grdLoads.RowCount)
        If grdLoads.RowCount > 0 Then
            SaveLoads(f)
        End If

        PrintLine(f, "Combinations")
        ' Combinations are written only when the grid has more than one row, and SaveCombs skips
        ' the grid's last row; with two rows, only row 0 is saved.
        If grdLoadCombs.RowCount > 1 Then
            SaveCombs(f)
        End If
        FileClose(f)
    End Sub
    ''' <summary>
    ''' Writes each basic-load row as nine separate lines, one for each of cells 0 to 8, matching
    ''' the nine values that RestoreData inserts per row.
    ''' </summary>
    Private Sub SaveLoads(ByVal f As Integer)
        Dim i As Integer
        With grdLoads
            For i = 0 To grdLoads.RowCount - 1
                PrintLine(f, grdLoads.Rows(i).Cells(0).Value)
                PrintLine(f, grdLoads.Rows(i).Cells(1).Value)
                PrintLine(f, grdLoads.Rows(i).Cells(2).Value)
                PrintLine(f, grdLoads.Rows(i).Cells(3).Value)
                PrintLine(f, grdLoads.Rows(i).Cells(4).Value)
                PrintLine(f, grdLoads.Rows(i).Cells(5).Value)
                PrintLine(f, grdLoads.Rows(i).Cells(6).Value)
                PrintLine(f, grdLoads.Rows(i).Cells(7).Value)
                PrintLine(f, grdLoads.Rows(i).Cells(8).Value)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Writes three lines per combination row (cells 0 to 2). No count is written, because
    ''' RestoreData reads combination triples until end of file.
    ''' </summary>
    Private Sub SaveCombs(ByVal f As Integer)
        Dim i As Integer
        With grdLoadCombs
            For i = 0 To .RowCount - 2
                PrintLine(f, grdLoadCombs.Rows(i).Cells(0).Value)
                PrintLine(f, grdLoadCombs.Rows(i).Cells(1).Value)
                PrintLine(f, grdLoadCombs.Rows(i).Cells(2).Value)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Loads a file written by SaveData into the grids and option buttons and returns True on
    ''' success. It returns False after a message if the file cannot be opened or its second line is
    ''' not the expected marker.
    ''' </summary>
    Private Function RestoreData(ByRef fname As String) As Boolean
        Dim s As String = ""
        Dim f As Short = FreeFile()

        Try
            FileOpen(f, fname, OpenMode.Input)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "File read error")
            Return False
        End Try

        ' The first line holds the saved file name and is discarded; only the second line is
        ' checked to recognise the format.
        s = LineInput(f)
        s = LineInput(f)

        If s <> "Batch analysis loads" Then
            MsgBox("File is incompatible with this application.", Microsoft.VisualBasic.MsgBoxStyle.Critical, "DATA ERROR")
            FileClose(f)
            Return False
        End If

        mCurrentInputDataFile = fname
        Me.Text = "Batch analysis.   File: " & mCurrentInputDataFile

        ' Both grids are cleared only after the marker check passes, so an incompatible file
        ' leaves the current data untouched.
        grdLoads.Rows.Clear()
        grdLoadCombs.Rows.Clear()

        s = LineInput(f)
        txt_span.Text = s

        mEC_start = LineInput(f)
        mEC_end = LineInput(f)

        ' Setting Checked raises CheckedChanged only when the value changes, so the handler is
        ' also called directly to apply the end condition when the button was already checked. An
        ' unrecognised string leaves the buttons as they were.
        Select Case mEC_start
            Case "pin"
                Opt_ec_start_P.Checked = True
                Opt_ec_start_P_CheckedChanged(Opt_ec_start_P, New System.EventArgs)
            Case "fixed"
                Opt_ec_start_F.Checked = True
                Opt_ec_start_F_CheckedChanged(Opt_ec_start_F, New System.EventArgs)
            Case "free"
                Opt_ec_start_N.Checked = True
                Opt_ec_start_N_CheckedChanged(Opt_ec_start_N, New System.EventArgs)
            Case "slide"
                Opt_ec_start_S.Checked = True
                Opt_ec_start_S_CheckedChanged(Opt_ec_start_S, New System.EventArgs)
        End Select

        Select Case mEC_end
            Case "pin"
                Opt_ec_end_P.Checked = True
                Opt_ec_end_P_CheckedChanged(Opt_ec_end_P, New System.EventArgs)
            Case "fixed"
                Opt_ec_end_F.Checked = True
                Opt_ec_end_F_CheckedChanged(Opt_ec_end_F, New System.EventArgs)
            Case "free"
                Opt_ec_end_N.Checked = True
                Opt_ec_end_N_CheckedChanged(Opt_ec_end_N, New System.EventArgs)
            Case "slide"
                Opt_ec_end_S.Checked = True
                Opt_ec_end_S_CheckedChanged(Opt_ec_end_S, New System.EventArgs)
        End Select

        ' This line is the "Basic loads" marker; its value is not checked.
        s = LineInput(f)
        ' Val returns 0 for non-numeric text, so an unreadable count gives zero load rows.
        Dim numRows As Short = CShort(Val(LineInput(f)))
        Dim i As Short = 0
        Dim j As Short
        Dim strArr(10) As String

        ' Example: for a count of 2, eighteen lines are read as two rows of nine, and then the
        ' next line is read. If that line is "Combinations", its first four characters upper-cased
        ' give COMB and the loop ends. End of file also ends it.
        Do
            For i = 0 To numRows - 1
                For j = 0 To 8
                    ' Values are trimmed, so stray spaces around the saved text do not reach the
                    ' grid.
                    strArr(j) = LineInput(f).Trim
                    s = strArr(j)
                Next
                grdLoads.Rows.Insert(i, strArr(0), strArr(1), strArr(2), strArr(3), strArr(4), strArr(5), strArr(6), strArr(7), strArr(8))
            Next
            s = LineInput(f)
        Loop Until UCase(Strings.Left(Trim(s), 4)) = "COMB" Or EOF(f)

        i = 0
        ' Combinations have no count line, so triples are read until end of file and inserted in
        ' file order.
        Do While Not EOF(f)
            For j = 0 To 2
                strArr(j) = LineInput(f).Trim
            Next
            grdLoadCombs.Rows.Insert(i, strArr(0), strArr(1), strArr(2))
            i += 1
        Loop
        FileClose(f)
        ' The loaded basic loads are processed through the same routine as the button, and stale
        ' results are cleared so they do not appear against the new inputs.
        cmdSaveBasicLoads_Click()
        grdResults.Rows.Clear()
        Return True
    End Function

    ''' <summary>
    ''' A file chosen from the recent-files list is added back to that list only if it loads
    ''' successfully.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String)
        If RestoreData(file_name) Then m_MruList.Add(file_name)
    End Sub

    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        'this sub sends the page to the printer. Its implementation is actually event-based.
        'the call to my_Document.print() fires up the PrintDocument.PrintPage event with
        'a PrintPageEvents object. It is in the PrintPage event-handler sub that the page description
        'is defined
        mPageNumber = 0
        ' Both page counters are reset before each job so Print_Output starts on the code-check
        ' page.
        mPageCount = 0
        Dim my_Document As New PrintDocument
        my_Document.PrintController = New StandardPrintController
        ' If the print dialog is cancelled, nothing is printed or previewed.
        If PrintDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then
            my_Document = Nothing
            Exit Sub
        End If
        my_Document.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
        ' Margins are in hundredths of an inch, giving a wider left margin than top, right and
        ' bottom.
        my_Document.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
        my_Document.OriginAtMargins = True

        ' The handler is attached for this job only and detached after the preview dialog closes
        ' or Print returns.
        AddHandler my_Document.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            PrintPreviewDialog1.Document = my_Document
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            my_Document.Print()
        End If

        RemoveHandler my_Document.PrintPage, AddressOf Print_Output
    End Sub
    ''' <summary>
    ''' Acts as a small page state machine over mPageNumber. Page 0 draws the code-check data, and
    ''' page 1 draws the combinations output.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'This sub sends text to the printer. It is an event-based implementation, driven by the StandardPrintController.
        'Note that this sub is executed repeatedly when PrintPreviewDialog.ShowDialog is called.
        If mPageNumber = 0 Then
            ' PrintCodeCheckData sets mPageCount to 0, so this branch always moves to page 1 and
            ' requests another page.
            Call PrintCodeCheckData(e)
            If mPageCount = 0 Then
                mPageNumber += 1
                e.HasMorePages = True
            End If
        ElseIf mPageNumber = 1 Then
            Call PrintCombsOutput(e)
            ' When mPageCount is 0 after the combinations output, mPageNumber is reset to 0 so the
            ' next rendering of the document starts again from the first page.
            If mPageCount = 0 Then
                mPageNumber = 0
                e.HasMorePages = False
            Else
                ' A non-zero mPageCount keeps mPageNumber at 1, so the next event continues the
                ' combinations output.
                e.HasMorePages = True
            End If
        Else


        End If
    End Sub
    ''' <summary>
    ''' Draws the first page: the calculation-sheet header, the design code title, beam and section
    ''' data, resistance or safety factors, and then the basic loads and results summary below them.
    ''' </summary>
    Private Sub PrintCodeCheckData(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'Set up font and pens. 
        Dim CellWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim myDate As Date

        Dim y As Single
        With e.MarginBounds
            Dim x0 As Integer = .X
            Dim x1 As Single = x0 + CellWidth
            Dim x2 As Single = x0 + 2 * CellWidth
            Dim x3 As Single = x0 + 3 * CellWidth
            Dim x4 As Single = x0 + 4 * CellWidth
            Dim x5 As Single = x0 + 5 * CellWidth
            Dim x6 As Single = x0 + 6 * CellWidth
            Dim x7 As Single = x0 + 7 * CellWidth
            Dim x8 As Single = x0 + 8 * CellWidth
            Dim x9 As Single = x0 + 9 * CellWidth

            Dim FontArial12 As New Font("Courier New", 10, FontStyle.Regular)
            Dim FontArial12Bold As New Font("Courier New", 10, FontStyle.Bold)
            Dim Pen1 As New Pen(Color.Black, 1)
            Dim PenRed1 As New Pen(Color.Red, 1)
            Dim FontArial10 As New Font("Arial", 8, FontStyle.Regular)
            Dim brushRed As New SolidBrush(Color.Red)
            Dim brushBlack As New SolidBrush(Color.Black)

            ' The line height comes from the regular font on this page's Graphics, so line spacing
            ' follows the printer's resolution.
            Dim LineHeight As Single = FontArial12.GetHeight(e.Graphics)

            Dim ptF As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

            myDate = Today()
            Call PrintCalcSheetHeaderNET(frmMain.RegisteredUser, e, False)

            ' Text starts at a fixed y of 180, below the header drawn by PrintCalcSheetHeaderNET.
            y = 180

            ' The API title is used only for shape "O" when AISC-only design is off. Every other
            ' case gets the AISC 360-10 title for the chosen method.
            If mS.Shape = "O" And Not mDesignToAISConly Then
                If mDesignMethod = "ASD" Then
                    e.Graphics.DrawString("Code check to API WSD 21st Ed, supp 3, 2007  ", FontArial12Bold, Brushes.Black, x0, y)
                Else
                    e.Graphics.DrawString("Code check to API RP 2A-LRFD : 1993-2003", FontArial12Bold, Brushes.Black, x0, y)
                End If
            Else
                If mDesignMethod = "ASD" Then
                    e.Graphics.DrawString("ANSI/AISC 360-10 (ASD)", FontArial12Bold, Brushes.Black, x0, y)
                Else
                    e.Graphics.DrawString("ANSI/AISC 360-10 (LRFD)", FontArial12Bold, Brushes.Black, x0, y)
                End If
            End If
            y += LineHeight

            e.Graphics.DrawString("Beam:     Span = " & mSpan & " m", FontArial12, Brushes.Black, CSng(x0), CSng(y))
            e.Graphics.DrawString("Supports (left/right) = " & mEC_start & " / " & mEC_end, FontArial12, Brushes.Black, CSng(x5), CSng(y))
            y += LineHeight

            e.Graphics.DrawString("Section  " & mS.UserDescription, FontArial12, Brushes.Black, CSng(x0), CSng(y))
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & " MPa", FontArial12, Brushes.Black, CSng(x5), CSng(y))
            y += LineHeight


            ' The conversion is requested only when Units reads inch, before dimensions are
            ' printed with mm labels.
            If mS.Units = "inch" Then mS.ConvertUnits("in_mm")

            ' Shape "O" prints diameter, wall thickness, D/t and the x,y radius of gyration and
            ' modulus as single values. Other shapes print separate x-x and y-y moduli, Lb and Cb.
            If mS.Shape = "O" Then
                e.Graphics.DrawString(" Dia  = " & mS.Depth, FontArial12, Brushes.Black, CSng(x0), CSng(y))
                e.Graphics.DrawString("t.wall = " & mS.tweb, FontArial12, Brushes.Black, CSng(x3), CSng(y))
                e.Graphics.DrawString("D/t = " & Format(mS.Depth / mS.tweb, "####.#"), FontArial12, Brushes.Black, CSng(x5), CSng(y))
                y += LineHeight

                e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & "   mm^2", FontArial12, Brushes.Black, CSng(x0), CSng(y))

                ' The mass per metre converts area from mm^2 to m^2 and multiplies by 7850 kg/m^3.
                ' Example: 12,000 mm^2 gives 0.012 * 7850 = 94.2, printed as 94 kg/m.
                e.Graphics.DrawString("w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m", FontArial12, Brushes.Black, CSng(x5), CSng(y))
                y += LineHeight
                e.Graphics.DrawString(" rx,y = " & Format(mS.rxx, "###0.0 "), FontArial12, Brushes.Black, CSng(x0), CSng(y))
                e.Graphics.DrawString("Elastic Mod x,y   = " & Format(mS.Zxx, "###,###,###") & "  mm^3", FontArial12, Brushes.Black, CSng(x5), CSng(y))
                y += LineHeight

                e.Graphics.DrawString("KxLx = " & mLcolx, FontArial12, Brushes.Black, CSng(x0), CSng(y))
                e.Graphics.DrawString("KyLy = " & mLcoly, FontArial12, Brushes.Black, CSng(x5), CSng(y))
                y += LineHeight
                ' The Cm factors are printed only for API design of the "O" shape.
                If Not mDesignToAISConly Then
                    'For simplicity, we assume here that for API design, Cm_x = Cm_Y = 1.0
                    e.Graphics.DrawString("Cmx = " & mCmx.ToString("0.00"), FontArial12, Brushes.Black, CSng(x0), CSng(y))
                    e.Graphics.DrawString("Cmy = " & mCmy.ToString("0.00"), FontArial12, Brushes.Black, CSng(x5), CSng(y))
                    y += LineHeight
                End If

            Else
                e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & "   mm^2", FontArial12, Brushes.Black, CSng(x0), CSng(y))
                y += LineHeight
                e.Graphics.DrawString(" Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###"), FontArial12, Brushes.Black, CSng(x0), CSng(y))
                e.Graphics.DrawString("Plastic Mod y-y = " & Format(mS.Syy, "##,###,###") & "  mm^3", FontArial12, Brushes.Black, CSng(x5), CSng(y))
                y += LineHeight

                e.Graphics.DrawString(" Lb = " & mLb, FontArial12, Brushes.Black, CSng(x0), CSng(y))
                e.Graphics.DrawString("Kx.Lx = " & mLcolx, FontArial12, Brushes.Black, CSng(x3), CSng(y))
                e.Graphics.DrawString("Ky.Ly = " & mLcoly, FontArial12, Brushes.Black, CSng(x5), CSng(y))
                y += LineHeight

                e.Graphics.DrawString(" Cb = " & mCb, FontArial12, Brushes.Black, CSng(x0), CSng(y))
                y += LineHeight

            End If
            y += LineHeight

            ' The API case prints no factor row; only AISC design shows phi or omega factors.
            If mS.Shape = "O" And Not mDesignToAISConly Then

            Else
                ' For LRFD the label sits on its own line with the factors below it at columns 0,
                ' 2, 4 and 6. For ASD the label and factors share one line at columns 0, 2, 4, 6
                ' and 8.
                If mDesignMethod = "LRFD" Then
                    '   LRFD resistance factors (Phi)
                    e.Graphics.DrawString("Resistance factors", FontArial12, Brushes.Black, CSng(x0), CSng(y))
                    y += LineHeight
                    e.Graphics.DrawString(mchrPhi & ".t = " & mPhi_t, FontArial12, Brushes.Black, CSng(x0), CSng(y))
                    e.Graphics.DrawString(mchrPhi & ".c = " & mPhi_c, FontArial12, Brushes.Black, CSng(x2), CSng(y))
                    e.Graphics.DrawString(mchrPhi & ".f = " & mPhi_b, FontArial12, Brushes.Black, CSng(x4), CSng(y))
                    e.Graphics.DrawString(mchrPhi & ".v = " & mPhi_v, FontArial12, Brushes.Black, CSng(x6), CSng(y))
                Else
                    '   ASD Safety factors (Omega)
                    e.Graphics.DrawString("Safety factors", FontArial12, Brushes.Black, CSng(x0), CSng(y))
                    e.Graphics.DrawString(mchrOmega & ".t = " & mOmega_t, FontArial12, Brushes.Black, CSng(x2), CSng(y))
                    e.Graphics.DrawString(mchrOmega & ".c = " & mOmega_c, FontArial12, Brushes.Black, CSng(x4), CSng(y))
                    e.Graphics.DrawString(mchrOmega & ".f = " & mOmega_b, FontArial12, Brushes.Black, CSng(x6), CSng(y))
                    e.Graphics.DrawString(mchrOmega & ".v = " & mOmega_v, FontArial12, Brushes.Black, CSng(x8), CSng(y))
                End If
            End If
            ' A two-line gap and a rule separate the inputs from the loads.
            y += 2 * LineHeight
            e.Graphics.DrawLine(Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)
            y += LineHeight

            '   Print basic loads
            Call PrintBasicLoads(y, e)
            '   Print summary of results
            Call PrintResultsSummary(y, e)

            ' Zero tells Print_Output that this page needs no continuation.
            mPageCount = 0

            ' The fonts, pens and brushes are disposed because a new set is created on every page
            ' event.
            FontArial12.Dispose()
            FontArial12Bold.Dispose()
            Pen1.Dispose()
            PenRed1.Dispose()
            FontArial10.Dispose()
            brushRed.Dispose()
            brushBlack.Dispose()

        End With

    End Sub
    ''' <summary>
    ''' Prints a table with one row per entry in mcolLoadCombinations below the current y and
    ''' advances y past it for the caller.
    ''' </summary>
    Private Sub PrintResultsSummary(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim CellWidth As Integer = CInt(e.MarginBounds.Width / 10)

        Dim LineHeight As Single

        With e.MarginBounds
            Dim x0 As Integer = .X
            Dim x1 As Single = x0 + CellWidth
            Dim x2 As Single = x0 + 2 * CellWidth
            Dim x3 As Single = x0 + 3 * CellWidth
            Dim x4 As Single = x0 + 4 * CellWidth
            Dim x5 As Single = x0 + 5 * CellWidth
            Dim x6 As Single = x0 + 6 * CellWidth
            Dim x7 As Single = x0 + 7 * CellWidth
            Dim x8 As Single = x0 + 8 * CellWidth
            Dim x9 As Single = x0 + 9 * CellWidth

            Dim FontArial12 As New Font("Courier New", 10, FontStyle.Regular)
            Dim FontArial12Bold As New Font("Courier New", 10, FontStyle.Bold)
            Dim Pen1 As New Pen(Color.Black, 1)
            Dim PenRed1 As New Pen(Color.Red, 1)
            Dim FontArial10 As New Font("Arial", 8, FontStyle.Regular)
            Dim brushRed As New SolidBrush(Color.Red)
            Dim brushBlack As New SolidBrush(Color.Black)

            ' The line height is measured from the same font as PrintCodeCheckData uses, so row
            ' spacing matches the rest of the page.
            LineHeight = FontArial12.GetHeight(e.Graphics)

            Dim bCmd As cBatchAnalysisLoadComb

            e.Graphics.DrawString("Summary of code checks", FontArial12Bold, Brushes.Black, CSng(x0), y)
            y = y + LineHeight
            e.Graphics.DrawString("Load combination", FontArial12, Brushes.Black, CSng(x0), y)
            e.Graphics.DrawString("Axial", FontArial12, Brushes.Black, CSng(x2), y)
            e.Graphics.DrawString("M(xx)", FontArial12, Brushes.Black, CSng(x3), y)
            e.Graphics.DrawString("M(yy)", FontArial12, Brushes.Black, CSng(x4), y)
            e.Graphics.DrawString("Shear", FontArial12, Brushes.Black, CSng(x5), y)
            e.Graphics.DrawString("UF A+M", FontArial12, Brushes.Black, CSng(x6), y)
            e.Graphics.DrawString("UF shear", FontArial12, Brushes.Black, CSng(x7), y)

            y = y + LineHeight

            For Each bCmd In mcolLoadCombinations
                ' Axial and the minor-axis moment are printed as stored. The major moment has one
                ' decimal, and shear and the two utilisation factors have two. Example: a MaxUF of
                ' 0.8765 prints as 0.88.
                e.Graphics.DrawString(bCmd.LoadCombNumber, FontArial12, Brushes.Black, CSng(x0), y)
                e.Graphics.DrawString(bCmd.Axial, FontArial12, Brushes.Black, CSng(x2), y)
                e.Graphics.DrawString(Format(bCmd.MomentMajor, "0.0"), FontArial12, Brushes.Black, CSng(x3), y)
                e.Graphics.DrawString(bCmd.MomentMinor, FontArial12, Brushes.Black, CSng(x4), y)
                e.Graphics.DrawString(Format(bCmd.Shear, "0.00"), FontArial12, Brushes.Black, CSng(x5), y)
                e.Graphics.DrawString(Format(bCmd.MaxUF, "0.00"), FontArial12, Brushes.Black, CSng(x6), y)
                e.Graphics.DrawString(Format(bCmd.MaxUFshear, "0.00"), FontArial12, Brushes.Black, CSng(x7), y)
                y = y + LineHeight
            Next
            ' The closing rule is drawn two line heights below the last row, and y is left at the
            ' rule for any later drawing.
            y = y + 2 * LineHeight
            e.Graphics.DrawLine(Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)

            FontArial12.Dispose()
            FontArial12Bold.Dispose()
            Pen1.Dispose()
            PenRed1.Dispose()
            FontArial10.Dispose()
            brushRed.Dispose()
            brushBlack.Dispose()
        End With
    End Sub

End Class
