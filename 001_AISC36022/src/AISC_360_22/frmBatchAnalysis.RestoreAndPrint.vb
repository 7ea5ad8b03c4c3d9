' Restores a batch-analysis input file into the form's grids and end-condition options, and prints
' or previews a calculation sheet built from the form's beam, section, factor, load and result
' data. RestoreData reads the file in a fixed line order, and the recent-files handler adds a file
' to the list only when that restore succeeds. PrintOutput resets the shared page fields
' mPageNumber and mPageCount and attaches Print_Output, which the print engine calls once per
' page. Page 0 is drawn by PrintCodeCheckData, which passes one y coordinate ByRef through
' PrintBasicLoads and then PrintResultsSummary so that each block starts below the one before it;
' page 1 is drawn by PrintCombsOutput.
Option Explicit On

Imports System
Imports System.IO
Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataGridView

Namespace AISC_360_22
Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    ' Module variables ' 

    Private mPageNumber As Short
    ''' <summary>
    ''' Zero means the current block needs no continuation page; PrintCodeCheckData always leaves it
    ''' at 0, and Print_Output reads it to set HasMorePages.
    ''' </summary>
    Private mPageCount As Short

    ' Design/resistance factors 

    ' Design/resistance factors 

    ' Record Restore ' 
    Private Function RestoreData(ByRef fname As String) As Boolean

        Dim strInput As String
        Dim i, j, intResponse As Short


        strInput = ""

        ' get next free file number ' 
        intResponse = FreeFile()

        ' open file ' 
        Try
            ' A missing or locked file fails here, before any form state has been touched.
            FileOpen(intResponse, fname, OpenMode.Input)
        Catch exc As Exception
            MsgBox(exc.ToString, MsgBoxStyle.Critical, "File read error")
            Return False
        End Try

        'read data from file 
        Try
        strInput = LineInput(intResponse)
        strInput = LineInput(intResponse)
        ' The grids are cleared only after this check passes, so an incompatible file leaves the
        ' loaded data as it was.
        If strInput <> "Batch analysis loads" Then
            RestoreData = False
            MsgBox("File is incompatible with this application.", MsgBoxStyle.Critical, "DATA ERROR")
            FileClose(intResponse)
            Exit Function
        End If

        ' The file name and caption are set before the rows are read, so a later read error leaves
        ' them pointing at this file.
        mCurrentInputDataFile = fname
        Me.Text = "Batch analysis.   File: " & mCurrentInputDataFile

        grdLoads.Rows.Clear()
        grdLoadCombs.Rows.Clear()

        strInput = LineInput(intResponse)
        txt_span.Text = strInput

        ' The raw text is kept in the fields even when it matches none of the four lowercase
        ' words; in that case no option button changes, but the text is still printed on the
        ' sheet.
        mEC_start = LineInput(intResponse)
        mEC_end = LineInput(intResponse)
        Select Case mEC_start
            Case Is = "pin"
                Opt_ec_start_P.Checked = True
                ' Setting Checked to the value it already has raises no CheckedChanged event, so
                ' the handler is called directly to make its work run for the restored value.
                Opt_ec_start_P_CheckedChanged(Opt_ec_start_P, New System.EventArgs())
            Case Is = "fixed"
                Opt_ec_start_F.Checked = True
                Opt_ec_start_F_CheckedChanged(Opt_ec_start_F, New System.EventArgs())
            Case Is = "free"
                Opt_ec_start_N.Checked = True
                Opt_ec_start_N_CheckedChanged(Opt_ec_start_N, New System.EventArgs())
            Case Is = "slide"
                Opt_ec_start_S.Checked = True
                Opt_ec_start_S_CheckedChanged(Opt_ec_start_S, New System.EventArgs())
        End Select
        Select Case mEC_end
            Case Is = "pin"
                Opt_ec_end_P.Checked = True
                Opt_ec_end_P_CheckedChanged(Opt_ec_end_P, New System.EventArgs())
            Case Is = "fixed"
                Opt_ec_end_F.Checked = True
                Opt_ec_end_F_CheckedChanged(Opt_ec_end_F, New System.EventArgs())
            Case Is = "free"
                Opt_ec_end_N.Checked = True
                Opt_ec_end_N_CheckedChanged(Opt_ec_end_N, New System.EventArgs())
            Case Is = "slide"
                Opt_ec_end_S.Checked = True
                Opt_ec_end_S_CheckedChanged(Opt_ec_end_S, New System.EventArgs())
        End Select

        ' Line skipped between the end conditions and the record count.
        strInput = LineInput(intResponse)
        ' Eleven slots; loads use indexes 0 to 8 and combinations use 0 to 2.
        Dim line As String() = New String(10) {}
        Dim myRecordCount As Short
        ' Val returns 0 for non-numeric text, and then the first pass reads no load rows.
        myRecordCount = val(LineInput(intResponse))
        i = 0
        Do
            For j = 0 To myRecordCount - 1
                For k As Short = 0 To 8
                    line(k) = LineInput(intResponse).Trim
                    strInput = line(k)
                Next
                grdLoads.Rows.Insert(j, line(0), line(1), line(2), line(3), line(4), line(5), line(6), line(7), line(8))
            Next
            strInput = LineInput(intResponse)
        Loop Until (UCase(Strings.Left(Trim(strInput), 4)) = "COMB") Or EOF(intResponse)
        i = 0
        ' Each combination takes three lines. A file that ends partway through a triple makes
        ' LineInput raise an error, and the Catch below returns False with the grids partly
        ' filled.
        Do While Not EOF(intResponse)
            For j = 0 To 2
                line(j) = LineInput(intResponse).Trim
            Next
            grdLoadCombs.Rows.Insert(i, line(0), line(1), line(2))
            i += 1
        Loop
        Catch exc As Exception
            ' The file is closed before the message box so that the handle does not stay open
            ' while the dialog waits.
            FileClose(intResponse)
            MsgBox(exc.ToString, MsgBoxStyle.Critical, "File read error")
            Return False
        End Try

        FileClose(intResponse)

        ' Called only once the file is closed and both grids are filled, so it sees the fully
        ' restored rows.
        cmdSaveBasicLoads_Click()

        ' Clear previous output '
        grdResults.Rows.Clear()

        RestoreData = True

    End Function

    ''' <summary>
    ''' Write-only: the value is used only when the sheet prints Fy to one decimal place in MPa.
    ''' </summary>
    Public WriteOnly Property Fy() As Double
        Set(ByVal Value As Double)
            mFy = Value
        End Set
    End Property

    Private Sub m_MruList_OpenFile(ByVal file_name As String) _
        Handles m_MruList.OpenFile
        ' The name enters the recent-files list only when RestoreData reports success.
        If RestoreData(file_name) Then m_MruList.Add(file_name)
    End Sub

    ''' <summary>
    ''' Both page fields are reset so that each run starts on the code-check page. If the printer
    ''' dialog is cancelled, nothing is printed, and only the chosen printer name is copied from the
    ''' dialog.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)

        mPageNumber = 0
        mPageCount = 0

        Dim oPrintReport As New PrintDocument()
        ' StandardPrintController prints without the page-progress dialog that the default
        ' controller shows.
        oPrintReport.PrintController = New System.Drawing.Printing.StandardPrintController()
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            oPrintReport.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: left 40, right 10, top 15, bottom 10.
            Dim marg As New Margins(40, 10, 15, 10)
            oPrintReport.DefaultPageSettings.Margins = marg
            oPrintReport.OriginAtMargins = True
        Else
            oPrintReport = Nothing
            Exit Sub
        End If

        AddHandler oPrintReport.PrintPage, New PrintPageEventHandler(AddressOf Print_Output)

        If IsPrintPreview Then  ' Show print preview '
            PrintPreviewDialog1.Document = oPrintReport
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' ShowDialog blocks while the preview renders pages through Print_Output, so the
            ' handler is still attached throughout and is removed only after the preview closes.
            PrintPreviewDialog1.ShowDialog()
        Else
            oPrintReport.Print()   ' Print to default windows printer '
        End If

        RemoveHandler oPrintReport.PrintPage, New PrintPageEventHandler(AddressOf Print_Output)

    End Sub

    ''' <summary>
    ''' Two-state page sequencer. Page 0 always requests a following page, because
    ''' PrintCodeCheckData leaves mPageCount at 0. Page 1 ends the document unless PrintCombsOutput
    ''' leaves mPageCount non-zero.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        If mPageNumber = 0 Then

            PrintCodeCheckData(e)
            If mPageCount = 0 Then
                mPageNumber += 1
                e.HasMorePages = True
            End If

        ElseIf mPageNumber = 1 Then

            PrintCombsOutput(e)
            If mPageCount = 0 Then
                ' Returning to 0 lets a reprint, such as Print from the preview window, start
                ' again on the first page.
                mPageNumber = 0
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

        Else

        End If

    End Sub

    ''' <summary>
    ''' Draws the first page: the calculation header, the code heading, beam and section data, and
    ''' resistance or safety factors, then the basic loads and the results summary. The columns cx1
    ''' to cx10 split the margin width into tenths. For example, a width of 750 gives cx = 75 and
    ''' cx6 = X + 375; the Integer assignment rounds 74.5 to 74.
    ''' </summary>
    Private Sub PrintCodeCheckData(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' PRINT CODE CHECK' '

        Dim cx As Integer = (e.MarginBounds.Width) / 10
        Dim cx1 As Integer = e.MarginBounds.X
        Dim cx2 As Single = cx1 + cx
        Dim cx3 As Single = cx1 + 2 * cx
        Dim cx4 As Single = cx1 + 3 * cx
        Dim cx5 As Single = cx1 + 4 * cx
        Dim cx6 As Single = cx1 + 5 * cx
        Dim cx7 As Single = cx1 + 6 * cx
        Dim cx8 As Single = cx1 + 7 * cx
        Dim cx9 As Single = cx1 + 8 * cx
        Dim cx10 As Single = cx1 + 9 * cx
        Dim fixedFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim boldFont As New Font("Courier New", 10, FontStyle.Bold)
        Dim blackpen As New Pen(Color.Black, 1)
        Dim redpen As New Pen(Color.Red, 1)
        Dim smallFont As New Font("Arial", 8, FontStyle.Regular)
        Dim Redbrush As New SolidBrush(Color.Red)
        Dim blackbrush As New SolidBrush(Color.Black)

        ' Row height is the font's line spacing on this printer, so rows keep their spacing at any
        ' resolution.
        Dim intSPACE As Single = fixedFont.GetHeight(e.Graphics)

        Dim DrawRectangle As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim TodayDate As Date

        Dim y As Single


        ' get date
        TodayDate = Today()

        PrintCalcSheetHeaderNET(frmMain.RegisteredUser, e, False)

        ' Fixed start below the header drawn by PrintCalcSheetHeaderNET.
        y = 180

        ' A shape "O" section that is not limited to AISC takes the API heading, and every other
        ' case takes AISC. The same test at the factor block skips factors for the API case.
        If (mS.Shape = "O") And (Not mDesignToAISConly) Then
            If (mDesignMethod = "ASD") Then
                e.Graphics.DrawString("Code check to API WSD 21st Ed, supp 3, 2007  ", boldFont, System.Drawing.Brushes.Black, cx1, y)
            Else
                e.Graphics.DrawString("Code check to API RP 2A-LRFD : 1993-2003", boldFont, System.Drawing.Brushes.Black, cx1, y)
            End If
        Else
            If (mDesignMethod = "ASD") Then
                e.Graphics.DrawString("ANSI/AISC 360-10 (ASD)", boldFont, System.Drawing.Brushes.Black, cx1, y)
            Else
                e.Graphics.DrawString("ANSI/AISC 360-10 (LRFD)", boldFont, System.Drawing.Brushes.Black, cx1, y)
            End If
        End If
        y = y + intSPACE


        e.Graphics.DrawString("Beam:     Span = " & mSpan & " m", fixedFont, System.Drawing.Brushes.Black, cx1, y)
        e.Graphics.DrawString("Supports (left/right) = " & mEC_start & " / " & mEC_end, fixedFont, System.Drawing.Brushes.Black, cx6, y)
        y = y + intSPACE

        e.Graphics.DrawString("Section  " & mS.UserDescription, fixedFont, System.Drawing.Brushes.Black, cx1, y)
        e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & " MPa", fixedFont, System.Drawing.Brushes.Black, cx6, y)
        y = y + intSPACE

        ' Every dimension below is labelled in mm, so a section with Units "inch" is converted
        ' with the "in_mm" option before its values are read.
        If (mS.Units = "inch") Then mS.ConvertUnits("in_mm")

        If (mS.Shape = "O") Then
            e.Graphics.DrawString(" Dia  = " & mS.Depth, fixedFont, System.Drawing.Brushes.Black, cx1, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb, fixedFont, System.Drawing.Brushes.Black, cx4, y)
            e.Graphics.DrawString("D/t = " & Format(mS.Depth / mS.tweb, "####.#"), fixedFont, System.Drawing.Brushes.Black, cx6, y)
            y = y + intSPACE
            e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & "   mm^2", fixedFont, System.Drawing.Brushes.Black, cx1, y)
            ' Mass per metre: area in mm² divided by 1000² gives m², multiplied by a steel density
            ' of 7850 kg/m³. For example, 5000 mm² gives 0.005 × 7850 = 39.25, which prints as
            ' "39".
            e.Graphics.DrawString("w = " & Format(mS.Area / 1000 ^ 2 * 7850, "0") & " kg/m", fixedFont, System.Drawing.Brushes.Black, cx6, y)
            y = y + intSPACE
            e.Graphics.DrawString(" rx,y = " & Format(mS.rxx, "###0.0 "), fixedFont, System.Drawing.Brushes.Black, cx1, y)
            e.Graphics.DrawString("Elastic Mod x,y   = " & Format(mS.Zxx, "###,###,###") & "  mm^3", fixedFont, System.Drawing.Brushes.Black, cx6, y)
            y = y + intSPACE
            e.Graphics.DrawString("KxLx = " & mLcolx, fixedFont, System.Drawing.Brushes.Black, cx1, y)
            e.Graphics.DrawString("KyLy = " & mLcoly, fixedFont, System.Drawing.Brushes.Black, cx6, y)
            y = y + intSPACE
            ' Cm values are printed only when the API checks apply.
            If Not mDesignToAISConly Then
                e.Graphics.DrawString("Cmx = " & mCmx.ToString("0.00"), fixedFont, System.Drawing.Brushes.Black, cx1, y)
                e.Graphics.DrawString("Cmy = " & mCmy.ToString("0.00"), fixedFont, System.Drawing.Brushes.Black, cx6, y)
                y = y + intSPACE
            End If
        Else
            e.Graphics.DrawString(" Area = " & Format(mS.Area, "###,### ") & "   mm^2", fixedFont, System.Drawing.Brushes.Black, cx1, y)
            y = y + intSPACE
            e.Graphics.DrawString(" Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###"), fixedFont, System.Drawing.Brushes.Black, cx1, y)
            e.Graphics.DrawString("Plastic Mod y-y = " & Format(mS.Syy, "##,###,###") & "  mm^3", fixedFont, System.Drawing.Brushes.Black, cx6, y)
            y = y + intSPACE
            e.Graphics.DrawString(" Lb = " & mLb, fixedFont, System.Drawing.Brushes.Black, cx1, y)
            e.Graphics.DrawString("Kx.Lx = " & mLcolx, fixedFont, System.Drawing.Brushes.Black, cx4, y)
            e.Graphics.DrawString("Ky.Ly = " & mLcoly, fixedFont, System.Drawing.Brushes.Black, cx6, y)
            y = y + intSPACE
            e.Graphics.DrawString(" Cb = " & mCb, fixedFont, System.Drawing.Brushes.Black, cx1, y)
            y = y + intSPACE
        End If

        y = y + intSPACE
        If (mS.Shape = "O") And (Not mDesignToAISConly) Then
        Else
            ' LRFD puts its title on a line of its own above the four φ values; ASD puts its title
            ' on the same line, in column 1, with the Ω values shifted right by one column.
            If (mDesignMethod = "LRFD") Then
                e.Graphics.DrawString("Resistance factors", fixedFont, System.Drawing.Brushes.Black, cx1, y)
                y = y + intSPACE
                e.Graphics.DrawString(mchrPhi & ".t = " & mPhi_t, fixedFont, System.Drawing.Brushes.Black, cx1, y)
                e.Graphics.DrawString(mchrPhi & ".c = " & mPhi_c, fixedFont, System.Drawing.Brushes.Black, cx3, y)
                e.Graphics.DrawString(mchrPhi & ".f = " & mPhi_b, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(mchrPhi & ".v = " & mPhi_v, fixedFont, System.Drawing.Brushes.Black, cx7, y)
            Else
                e.Graphics.DrawString("Safety factors", fixedFont, System.Drawing.Brushes.Black, cx1, y)
                e.Graphics.DrawString(mchrOmega & ".t = " & mOmega_t, fixedFont, System.Drawing.Brushes.Black, cx3, y)
                e.Graphics.DrawString(mchrOmega & ".c = " & mOmega_c, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(mchrOmega & ".f = " & mOmega_b, fixedFont, System.Drawing.Brushes.Black, cx7, y)
                e.Graphics.DrawString(mchrOmega & ".v = " & mOmega_v, fixedFont, System.Drawing.Brushes.Black, cx9, y)
            End If
        End If

        y = y + 2 * intSPACE
        e.Graphics.DrawLine(System.Drawing.Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)
        y = y + intSPACE

        ' y is passed ByRef, so the summary starts wherever the basic-loads block ended.
        PrintBasicLoads(y, e)

        PrintResultsSummary(y, e)

        ' Marks the first block as complete, so Print_Output moves on to page 1.
        mPageCount = 0

        fixedFont.Dispose()
        boldFont.Dispose()
        blackpen.Dispose()
        redpen.Dispose()
        smallFont.Dispose()
        Redbrush.Dispose()
        blackbrush.Dispose()

    End Sub
    ''' <summary>
    ''' Draws a header row and one row per entry of mcolLoadCombinations on the ten-column grid, and
    ''' leaves y at the closing rule. Moment, shear and both utilisation figures are formatted,
    ''' while axial force and minor moment are drawn as stored.
    ''' </summary>
    Private Sub PrintResultsSummary(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' PRINT CODE CHECK' '

        Dim cx As Integer = (e.MarginBounds.Width) / 10
        Dim cx1 As Integer = e.MarginBounds.X
        Dim cx2 As Single = cx1 + cx
        Dim cx3 As Single = cx1 + 2 * cx
        Dim cx4 As Single = cx1 + 3 * cx
        Dim cx5 As Single = cx1 + 4 * cx
        Dim cx6 As Single = cx1 + 5 * cx
        Dim cx7 As Single = cx1 + 6 * cx
        Dim cx8 As Single = cx1 + 7 * cx
        Dim cx9 As Single = cx1 + 8 * cx
        Dim cx10 As Single = cx1 + 9 * cx
        Dim fixedFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim boldFont As New Font("Courier New", 10, FontStyle.Bold)
        Dim blackpen As New Pen(Color.Black, 1)
        Dim redpen As New Pen(Color.Red, 1)
        Dim smallFont As New Font("Arial", 8, FontStyle.Regular)
        Dim Redbrush As New SolidBrush(Color.Red)
        Dim blackbrush As New SolidBrush(Color.Black)

        Dim intSPACE As Single = fixedFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("Summary of code checks", boldFont, System.Drawing.Brushes.Black, cx1, y)
        y += intSPACE

        e.Graphics.DrawString("Load combination", fixedFont, System.Drawing.Brushes.Black, cx1, y)
        e.Graphics.DrawString("Axial", fixedFont, System.Drawing.Brushes.Black, cx3, y)
        e.Graphics.DrawString("M(xx)", fixedFont, System.Drawing.Brushes.Black, cx4, y)
        e.Graphics.DrawString("M(yy)", fixedFont, System.Drawing.Brushes.Black, cx5, y)
        e.Graphics.DrawString("Shear", fixedFont, System.Drawing.Brushes.Black, cx6, y)
        e.Graphics.DrawString("UF A+M", fixedFont, System.Drawing.Brushes.Black, cx7, y)
        e.Graphics.DrawString("UF shear", fixedFont, System.Drawing.Brushes.Black, cx8, y)
        y += intSPACE

        Dim objLoad As cBatchAnalysisLoadComb
        For Each objLoad In mcolLoadCombinations
            e.Graphics.DrawString(objLoad.LoadCombNumber, fixedFont, System.Drawing.Brushes.Black, cx1, y)
            e.Graphics.DrawString(objLoad.Axial, fixedFont, System.Drawing.Brushes.Black, cx3, y)
            e.Graphics.DrawString(Format(objLoad.MomentMajor, "0.0"), fixedFont, System.Drawing.Brushes.Black, cx4, y)
            e.Graphics.DrawString(objLoad.MomentMinor, fixedFont, System.Drawing.Brushes.Black, cx5, y)
            e.Graphics.DrawString(Format(objLoad.Shear, "0.00"), fixedFont, System.Drawing.Brushes.Black, cx6, y)
            e.Graphics.DrawString(Format(objLoad.MaxUF, "0.00"), fixedFont, System.Drawing.Brushes.Black, cx7, y)
            e.Graphics.DrawString(Format(objLoad.MaxUFshear, "0.00"), fixedFont, System.Drawing.Brushes.Black, cx8, y)
            y += intSPACE
        Next
        y += 2 * intSPACE
        e.Graphics.DrawLine(System.Drawing.Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)

        fixedFont.Dispose()
        boldFont.Dispose()
        blackpen.Dispose()
        redpen.Dispose()
        smallFont.Dispose()
        Redbrush.Dispose()
        blackbrush.Dispose()

    End Sub
    ''' <summary>
    ''' Draws the basic-load table, with two rows per load, and four load-type pictures at the
    ''' right. The cx2 to cx8 values set from the twentieth-width grid are then overwritten with
    ''' uneven columns: for a width of 800, cx = 40 gives cx2 = X+80, cx3 = X+160, cx4 = X+240, cx5
    ''' = X+300, cx6 = X+380, cx7 = X+432 and cx8 = X+484.
    ''' </summary>
    Private Sub PrintBasicLoads(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim cx As Integer = (e.MarginBounds.Width) / 20
        Dim cx1 As Integer = e.MarginBounds.X
        Dim cx2 As Single = cx1 + cx
        Dim cx3 As Single = cx1 + 2 * cx
        Dim cx4 As Single = cx1 + 3 * cx
        Dim cx5 As Single = cx1 + 4 * cx
        Dim cx6 As Single = cx1 + 5 * cx
        Dim cx7 As Single = cx1 + 6 * cx
        Dim cx8 As Single = cx1 + 7 * cx
        Dim cx9 As Single = cx1 + 8 * cx
        Dim cx10 As Single = cx1 + 9 * cx
        Dim cx11 As Single = cx1 + 10 * cx
        Dim cx12 As Single = cx1 + 11 * cx
        Dim cx13 As Single = cx1 + 12 * cx
        Dim cx14 As Single = cx1 + 13 * cx
        Dim cx15 As Single = cx1 + 14 * cx
        Dim cx16 As Single = cx1 + 15 * cx
        Dim cx17 As Single = cx1 + 16 * cx
        Dim cx18 As Single = cx1 + 17 * cx
        Dim cx19 As Single = cx1 + 18 * cx
        Dim cx20 As Single = cx1 + 19 * cx
        Dim cx21 As Single = cx1 + 20 * cx

        Dim fixedFont As New Font("Courier New", 9, FontStyle.Regular)
        Dim boldFont As New Font("Courier New", 9, FontStyle.Bold)
        Dim blackpen As New Pen(Color.Black, 1)
        Dim redpen As New Pen(Color.Red, 1)
        Dim smallFont As New Font("Arial", 8, FontStyle.Regular)
        Dim Redbrush As New SolidBrush(Color.Red)
        Dim blackbrush As New SolidBrush(Color.Black)

        Dim intSPACE As Single = fixedFont.GetHeight(e.Graphics)

        Dim DrawRectangle As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim imageRectangle As New System.Drawing.RectangleF
        Dim TodayDate As Date

        Dim xpic1, xpic2, ypic1 As Single

        ' get date
        TodayDate = Today()

        cx2 = cx1 + 2 * cx
        cx3 = cx2 + 2 * cx
        cx4 = cx3 + 2 * cx
        cx5 = cx4 + 1.5 * cx
        cx6 = cx5 + 2 * cx
        cx7 = cx6 + 1.3 * cx
        cx8 = cx7 + 1.3 * cx

        ' The top of the block is kept so that the pictures line up with the title row.
        ypic1 = y

        ' Print basic load condition title
        e.Graphics.DrawString("Basic load cases: ", boldFont, System.Drawing.Brushes.Black, cx1, y)
        y = y + intSPACE

        ' Print basic loads table
        e.Graphics.DrawString("Load", fixedFont, System.Drawing.Brushes.Black, cx1, y)
        e.Graphics.DrawString("Axial ", fixedFont, System.Drawing.Brushes.Black, cx2, y)
        e.Graphics.DrawString("M(yy)", fixedFont, System.Drawing.Brushes.Black, cx3, y)
        e.Graphics.DrawString("Type", fixedFont, System.Drawing.Brushes.Black, cx4, y)
        e.Graphics.DrawString("P,M,w1", fixedFont, System.Drawing.Brushes.Black, cx5, y)
        e.Graphics.DrawString("w2", fixedFont, System.Drawing.Brushes.Black, cx6, y)
        e.Graphics.DrawString("a", fixedFont, System.Drawing.Brushes.Black, cx7, y)
        e.Graphics.DrawString("b", fixedFont, System.Drawing.Brushes.Black, cx8, y)
        y = y + intSPACE

        Dim objLoad As cBatchAnalysisLoad
        For Each objLoad In mcolBasicLoads

            e.Graphics.DrawString(objLoad.LoadID, fixedFont, System.Drawing.Brushes.Black, cx1, y)
            e.Graphics.DrawString(objLoad.Description, fixedFont, System.Drawing.Brushes.Black, cx3, y)
            y = y + intSPACE

            e.Graphics.DrawString(objLoad.Axial, fixedFont, System.Drawing.Brushes.Black, cx2, y)
            e.Graphics.DrawString(objLoad.MomentMinor, fixedFont, System.Drawing.Brushes.Black, cx3, y)

            ' Keys 1 to 4 print as P, M, U and T, each with its own set of value and distance
            ' columns. Any other key prints only the axial and minor-moment values.
            Select Case objLoad.LoadKey
            Case 1
                e.Graphics.DrawString("P", fixedFont, System.Drawing.Brushes.Black, cx4, y)
                e.Graphics.DrawString(objLoad.LoadValue1, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(objLoad.LoadDistance_a, fixedFont, System.Drawing.Brushes.Black, cx7, y)
            Case 2
                e.Graphics.DrawString("M", fixedFont, System.Drawing.Brushes.Black, cx4, y)
                e.Graphics.DrawString(objLoad.LoadValue1, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(objLoad.LoadDistance_a, fixedFont, System.Drawing.Brushes.Black, cx7, y)
            Case 3
                e.Graphics.DrawString("U", fixedFont, System.Drawing.Brushes.Black, cx4, y)
                e.Graphics.DrawString(objLoad.LoadValue1, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(objLoad.LoadDistance_a, fixedFont, System.Drawing.Brushes.Black, cx7, y)
                e.Graphics.DrawString(objLoad.LoadDistance_b, fixedFont, System.Drawing.Brushes.Black, cx8, y)
            Case 4
                e.Graphics.DrawString("T", fixedFont, System.Drawing.Brushes.Black, cx4, y)
                e.Graphics.DrawString(objLoad.LoadValue1, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(objLoad.LoadValue2, fixedFont, System.Drawing.Brushes.Black, cx6, y)
                e.Graphics.DrawString(objLoad.LoadDistance_a, fixedFont, System.Drawing.Brushes.Black, cx7, y)
                e.Graphics.DrawString(objLoad.LoadDistance_b, fixedFont, System.Drawing.Brushes.Black, cx8, y)
            End Select
            y = y + intSPACE
        Next

        ' Each picture is 70 wide and about 54.09 high. With a margin width of 800, xpic1 = 800 −
        ' 140 − 60 = 600 and xpic2 = 700, which gives a two-by-two block with a 30 gap between
        ' columns.
        imageRectangle.Width = 70
        imageRectangle.Height = 0.7727272727272727 * imageRectangle.Width

        xpic1 = e.MarginBounds.Width - 2 * imageRectangle.Width - 60
        xpic2 = xpic1 + imageRectangle.Width + 30

        imageRectangle.X = xpic1
        imageRectangle.Y = ypic1
        e.Graphics.DrawImage(picPoint.Image, imageRectangle)

        imageRectangle.X = xpic2
        e.Graphics.DrawImage(picMoment.Image, imageRectangle)

        imageRectangle.X = xpic1
        ' The second row of pictures sits 10 below the first.
        imageRectangle.Y = ypic1 + imageRectangle.Height + 10
        e.Graphics.DrawImage(picUDL.Image, imageRectangle)
        imageRectangle.X = xpic2
        e.Graphics.DrawImage(picTrap.Image, imageRectangle)

        ' With fewer than three loads, y moves to just below the picture block (ypic1 + 2 × 54.09
        ' + 20). With three or more loads, the table's own y is kept.
        If mcolBasicLoads.Count < 3 Then
            y = ypic1 + 2 * imageRectangle.Height + 20
        Else
        End If
        y = y + intSPACE
        e.Graphics.DrawLine(System.Drawing.Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)
        y = y + intSPACE

        fixedFont.Dispose()
        boldFont.Dispose()
        blackpen.Dispose()
        redpen.Dispose()
        smallFont.Dispose()
        Redbrush.Dispose()
        blackbrush.Dispose()

    End Sub
End Class
End Namespace
