' Prints or previews a report of the continuous beam analysis and redraws the on-screen loading
' diagram. PrintOutput asks for a printer, hooks Print_Output to the document's PrintPage event,
' then either previews or prints. Each page event runs PrintReport, which draws the header, span
' sections, a load table (one row per load through PrintLoadcase), the loading diagram, the result
' values, the shear and moment diagrams, and the deflection summary from PrintDeflections. The
' form field mPageCount carries page state between page events: 0 means the first page is being
' drawn, it becomes 1 when the results must move to a second page, and it goes back to 0 after the
' last page. DrawLoading rebuilds per-span load collections from the span grids and, if they pass
' CheckLoads, stores them in mcBeams_DrawLoads, the collection the printed loading diagram is
' drawn from.
Imports System.Windows.Forms
Imports CSA_S16_09.WindowsFormsApplication1


Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "    Variables"

    'Analysis/report variables
#End Region
#Region "    'REPORT"
    ''' <summary>
    ''' Draws two rows of results per span and returns y below them through the ByRef argument: the
    ''' maximum deflection of each span, then the ratio of span to absolute deflection. Spans sit
    ''' three to a row, in columns at the left margin, X3 and X5, so span 4 starts a new row. Only
    ''' spans 1 to 5 are printed; for higher span numbers no branch matches and nothing is drawn.
    ''' </summary>
    Private Sub PrintDeflections(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim aBeam As cBeam
        Dim intPointth As Integer
        ' Upper limit for the printed span/deflection ratio; any larger ratio is shown as "> 1000"
        ' rather than as a number.
        Dim intPts As Integer = 1000
        Dim fnt, fntBold As Font
        Dim lineheight As Single
        Dim dblFactor As Double
        Dim yOrigin As Single
        Dim intPointSeparator As Integer
        Dim rTitle As RectangleF
        Dim pTitle As SizeF
        Dim strTitle As String
        Dim X1, X2, X3, X4, X5, X6, X7, X8, X9 As Single

        'Format report
        intPointth = CInt((e.MarginBounds.Width) / 10)  'number of points per page section
        ' Columns are laid out in tenths of the margin width from the left margin. For example, a
        ' MarginBounds.Width of 750 gives intPointth = 75, so X3 = X + 225 and X5 = X + 375.
        intPointSeparator = e.MarginBounds.X
        X1 = intPointSeparator + intPointth  '------------------------- typical point
        X2 = intPointSeparator + 2 * intPointth '---------------------- typical point
        X3 = intPointSeparator + 3 * intPointth '---------------------- typical point
        X4 = intPointSeparator + 4 * intPointth '---------------------- typical point
        X5 = intPointSeparator + 5 * intPointth '---------------------- typical point
        X6 = intPointSeparator + 6 * intPointth '---------------------- typical point
        X7 = intPointSeparator + 7 * intPointth '---------------------- typical point
        X8 = intPointSeparator + 8 * intPointth '---------------------- typical point
        X9 = intPointSeparator + 9 * intPointth '---------------------- typical point

        'Format fonts
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        lineheight = fnt.GetHeight(e.Graphics)
        pTitle = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'Initiate default arguments
        rTitle = New RectangleF()

        'Resolve units
        If mUnits = "SI" Then
            ' SI deflections are scaled by 1000 and imperial ones by 12, matching the "mm" and
            ' "in" headings drawn below.
            dblFactor = 1000
        Else
            dblFactor = 12
        End If

        'Display deflections
        If mUnits = "SI" Then
            ' mchrDelta is the symbol used in every deflection label in this method.
            e.Graphics.DrawString("Maximum span deflections (" & mchrDelta & ")  mm", fnt, Brushes.Black, intPointSeparator, y)
        Else
            e.Graphics.DrawString("Maximum span deflections (" & mchrDelta & ")  in", fnt, Brushes.Black, intPointSeparator, y)
        End If
        y += lineheight
        ' The loop index only picks a fixed position for each span; it does not step through the
        ' columns.
        For i = 1 To mNumbSpans
            If i = 1 Then
                aBeam = mcBeams.Item(1)
                ' The value is scaled and printed in scientific notation with two decimals. For
                ' example, MaxDeflection 0.0123 with SI units gives 12.3, printed as "1.23e+1".
                e.Graphics.DrawString(mchrDelta & "1=" & (aBeam.MaxDeflection * dblFactor).ToString("0.00e+0"), fnt, Brushes.Black, intPointSeparator, y)
            End If
            If i = 2 Then
                aBeam = mcBeams.Item(2)
                e.Graphics.DrawString(mchrDelta & "2=" & (aBeam.MaxDeflection * dblFactor).ToString("0.00e+0"), fnt, Brushes.Black, X3, y)
            End If
            If i = 3 Then
                aBeam = mcBeams.Item(3)
                e.Graphics.DrawString(mchrDelta & "3=" & (aBeam.MaxDeflection * dblFactor).ToString("0.00e+0"), fnt, Brushes.Black, X5, y)
                ' After span 3 the row is full, so y moves down one line and spans 4 and 5 are
                ' drawn on the next row.
                y += lineheight
            End If
            If i = 4 Then
                aBeam = mcBeams.Item(4)
                e.Graphics.DrawString(mchrDelta & "4=" & (aBeam.MaxDeflection * dblFactor).ToString("0.00e+0"), fnt, Brushes.Black, intPointSeparator, y)
            End If
            If i = 5 Then
                aBeam = mcBeams.Item(5)
                e.Graphics.DrawString(mchrDelta & "5=" & (aBeam.MaxDeflection * dblFactor).ToString("0.00e+0"), fnt, Brushes.Black, X3, y)
            End If
        Next
        ' Leaves a blank line before the ratio block. With three or more spans, the row ending
        ' after span 3 adds one more line.
        y += 2 * lineheight
        ' Labels the ratio block; its rows use the same three-column layout as the deflections
        ' above.
        e.Graphics.DrawString("Span/" & mchrDelta, fnt, Brushes.Black, intPointSeparator, y)
        y += lineheight
        For i = 1 To mNumbSpans
            If i = 1 Then
                aBeam = mcBeams.Item(1)
                ' A positive absolute deflection is required before dividing, so a zero deflection
                ' prints "inf." instead of raising a division result.
                If aBeam.MaxAbsDeflection > 0 Then
                    ' The ratio is compared with the cap before formatting. For example, Span 6
                    ' and MaxAbsDeflection 0.015 give 400, printed "= 400"; Span 6 and 0.004 give
                    ' 1500, printed "> 1000".
                    If aBeam.Span / aBeam.MaxAbsDeflection > intPts Then
                        strTitle = "S1/" & mchrDelta & "1 > " & intPts
                    Else
                        strTitle = "S1/" & mchrDelta & "1 = " & (aBeam.Span / aBeam.MaxAbsDeflection).ToString("0")
                    End If
                Else
                    ' Covers a zero or negative MaxAbsDeflection.
                    strTitle = "S1/" & mchrDelta & "1 = inf."
                End If
                e.Graphics.DrawString(strTitle, fnt, Brushes.Black, intPointSeparator, y)
            End If
            If i = 2 Then
                aBeam = mcBeams.Item(2)
                If aBeam.MaxAbsDeflection > 0 Then
                    If aBeam.Span / aBeam.MaxAbsDeflection > intPts Then
                        e.Graphics.DrawString("S2/" & mchrDelta & "2 > " & intPts, fnt, Brushes.Black, X3, y)
                    Else
                        e.Graphics.DrawString("S2/" & mchrDelta & "2 = " & (aBeam.Span / aBeam.MaxAbsDeflection).ToString("0"), fnt, Brushes.Black, X3, y)
                    End If
                Else
                    e.Graphics.DrawString("S2/" & mchrDelta & "2 = inf.", fnt, Brushes.Black, X3, y)
                End If
            End If
            If i = 3 Then
                aBeam = mcBeams.Item(3)
                If aBeam.MaxAbsDeflection > 0 Then
                    If aBeam.Span / aBeam.MaxAbsDeflection > intPts Then
                        e.Graphics.DrawString("S3/" & mchrDelta & "3 > " & intPts, fnt, Brushes.Black, X5, y)
                    Else
                        e.Graphics.DrawString("S3/" & mchrDelta & "3 = " & (aBeam.Span / aBeam.MaxAbsDeflection).ToString("0"), fnt, Brushes.Black, X5, y)
                    End If
                Else
                    e.Graphics.DrawString("S3/" & mchrDelta & "3 = inf.", fnt, Brushes.Black, X5, y)
                End If
                ' Same row wrap as in the deflection block, so spans 4 and 5 print one line lower.
                y += lineheight
            End If
            If i = 4 Then
                aBeam = mcBeams.Item(4)
                If aBeam.MaxAbsDeflection > 0 Then
                    If aBeam.Span / aBeam.MaxAbsDeflection > intPts Then
                        e.Graphics.DrawString("S4/" & mchrDelta & "4 > " & intPts, fnt, Brushes.Black, intPointSeparator, y)
                    Else
                        e.Graphics.DrawString("S4/" & mchrDelta & "4 = " & (aBeam.Span / aBeam.MaxAbsDeflection).ToString("0"), fnt, Brushes.Black, intPointSeparator, y)
                    End If
                Else
                    e.Graphics.DrawString("S4/" & mchrDelta & "4 = inf.", fnt, Brushes.Black, intPointSeparator, y)
                End If
            End If
            If i = 5 Then
                aBeam = mcBeams.Item(5)
                If aBeam.MaxAbsDeflection > 0 Then
                    If aBeam.Span / aBeam.MaxAbsDeflection > intPts Then
                        e.Graphics.DrawString("S5/" & mchrDelta & "5 > " & intPts, fnt, Brushes.Black, X3, y)
                    Else
                        e.Graphics.DrawString("S5/" & mchrDelta & "5 = " & (aBeam.Span / aBeam.MaxAbsDeflection).ToString("0"), fnt, Brushes.Black, X3, y)
                    End If
                Else
                    e.Graphics.DrawString("S5/" & mchrDelta & "5 = inf.", fnt, Brushes.Black, X3, y)
                End If
            End If
        Next
        ' Both fonts are created on every call, so they are released here before returning to
        ' PrintReport.
        fnt.Dispose() : fntBold.Dispose()
    End Sub
    ''' <summary>
    ''' Entry point for printing: IsPrintPreview chooses the preview dialog or direct printing, and
    ''' a cancelled printer dialog ends the call without producing output.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        ' A new PrintDocument is built on each call. The StandardPrintController set below prints
        ' without the default page-progress window.
        Dim pd As New System.Drawing.Printing.PrintDocument

        ' Set the PrintController property.
        pd.PrintController = New Printing.StandardPrintController()

        ' Only an OK result continues. From the dialog, just the printer name is copied onto the
        ' document.
        Dim blSet_Print As Boolean = dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK
        If blSet_Print = True Then
            pd.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: 40 on the left and 10 on the other sides.
            ' OriginAtMargins moves the graphics origin to the top-left margin corner.
            pd.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 10, 10)
            pd.OriginAtMargins = True

        Else 'cancel
            ' Cancel leaves no handler attached, because AddHandler has not run yet.
            pd = Nothing
            Exit Sub
        End If

        ' Specify the method used to handle print page events during printing or previewing.
        AddHandler pd.PrintPage, AddressOf Print_Output

        ' Preview the document.
        If IsPrintPreview = True Then

            dlgPrintPreview.Document = pd
            dlgPrintPreview.UseAntiAlias = True ' Printing preview in a smooth way.
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            ' ShowDialog is modal, so the handler stays attached while the preview renders its
            ' pages. It also stays attached if printing is started from the preview window, and is
            ' removed only after the dialog closes.
            dlgPrintPreview.ShowDialog()
        Else
            ' Print the document.
            pd.Print()

        End If

        ' When printing/previewing is done,
        ' remove the print/printreview page handler.

        RemoveHandler pd.PrintPage, AddressOf Print_Output

    End Sub
    Private Sub Print_Output(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        ' Every page request, in preview or on paper, is drawn by PrintReport.
        PrintReport(e)
    End Sub
    ''' <summary>
    ''' Draws one page per call. When mPageCount is 0, it draws the first-page sections, then either
    ''' moves the results to a following page or finishes them on the same page. The later page gets
    ''' a continuation header and the results only. Drawing stops at the fixed footer.
    ''' </summary>
    Private Sub PrintReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim aBeam As cBeam
        Dim aLoad As cBeamLoad

        Dim intPointth As Integer
        Dim fnt, fntBold As Font
        Dim lineheight As Single
        Dim y, lngY As Single
        Dim strLength As String
        Dim intPointSeparator As Integer
        Dim rTitle As RectangleF
        Dim pTitle As SizeF
        Dim X1, X2, X3, X4, X5, X6, X7, X8, X9 As Single

        'Format report
        intPointth = CInt((e.MarginBounds.Width) / 10)  'number of points per page section
        intPointSeparator = e.MarginBounds.X
        X1 = intPointSeparator + intPointth  '------------------------- typical point
        X2 = intPointSeparator + 2 * intPointth '---------------------- typical point
        X3 = intPointSeparator + 3 * intPointth '---------------------- typical point
        X4 = intPointSeparator + 4 * intPointth '---------------------- typical point
        X5 = intPointSeparator + 5 * intPointth '---------------------- typical point
        X6 = intPointSeparator + 6 * intPointth '---------------------- typical point
        X7 = intPointSeparator + 7 * intPointth '---------------------- typical point
        X8 = intPointSeparator + 8 * intPointth '---------------------- typical point
        X9 = intPointSeparator + 9 * intPointth '---------------------- typical point

        'Format fonts
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        lineheight = fnt.GetHeight(e.Graphics)
        pTitle = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'Initiate default arguments
        rTitle = New RectangleF()

        'Resolve units
        Dim lngUnit_conv_factor As Double = 1 / 1000
        ' Unit suffixes for the result lines, chosen once from mUnits. Any value other than "SI"
        ' gets the imperial labels.
        Dim chrUnit_Dist, chrUnit_P, chrUnit_M As String
        If mUnits = "SI" Then
            chrUnit_Dist = " mm"
            chrUnit_P = " kN"
            chrUnit_M = " kNm"
        Else
            chrUnit_Dist = " in"
            chrUnit_P = " kip"
            chrUnit_M = " kip.ft"
        End If

        'Start printing
        '####################################################################################
        'Print title block for a new page as required----------------------------------------
        '####################################################################################

        If mPageCount = 0 Then
            ' header block

            If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
                ' When the full header has printed, content starts 180 units down the page.
                y = 180 'Mark line for measuring down ward lines
            Else
                ' If the header routine reports failure, the fonts are freed and nothing more is
                ' drawn. HasMorePages stays False, so the job ends with this page.
                fnt.Dispose() : fntBold.Dispose()
                Exit Sub
            End If
            'Continuous beam section
            e.Graphics.DrawString("Continuous beam analysis", fntBold, Brushes.Black, e.MarginBounds.X, y)
            y += lineheight
            'Draw analysis section

            '----sections-------
            If mUnits = "SI" Then
                strLength = "Beam sections and span (m)"
            Else
                strLength = "Beam sections and span (ft)"
            End If
            e.Graphics.DrawString(strLength, fntBold, Brushes.Black, e.MarginBounds.X, y)
            y += lineheight
            For i = 1 To mNumbSpans
                Select Case i
                    Case 1
                        ' Span descriptions are joined into one string, with spans 1 to 3
                        ' separated by ".   " and a line break before span 4. DrawString honours
                        ' the line break, so five spans fill two text lines.
                        strLength = "1: " & mcBeams.Item(1).description & " Span= " & mcBeams.Item(1).span
                    Case 2
                        strLength &= ".   2: " & mcBeams.Item(2).description & " Span= " & mcBeams.Item(2).span
                    Case 3
                        strLength &= ".   3: " & mcBeams.Item(3).description & " Span= " & mcBeams.Item(3).span
                    Case 4
                        strLength &= vbCrLf & "4: " & mcBeams.Item(4).description & " Span= " & mcBeams.Item(4).span
                    Case 5
                        strLength &= ".   5: " & mcBeams.Item(5).description & " Span= " & mcBeams.Item(5).span
                End Select
            Next
            e.Graphics.DrawString(strLength, fnt, Brushes.Black, e.MarginBounds.X, y)
            ' Three lines cover the possible second line of span text plus a gap.
            y += 3 * lineheight '--------------------------------------------------------------
            '----sections-------
            '----loading--------
            If mUnits = "SI" Then
                strLength = "Loading (kN, kNm, kN/m)"
            Else
                strLength = "Loading (kip, kip-ft, kip/ft)"
            End If
            e.Graphics.DrawString(strLength, fntBold, Brushes.Black, e.MarginBounds.X, y)
            y += lineheight
            ' The headings line up with the columns PrintLoadcase writes to: type at X1, point or
            ' moment value at X2, w1 at X3, w2 at X4, a at X5, b at X6.
            e.Graphics.DrawString("Beam", fnt, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString("Type", fnt, Brushes.Black, X1, y)
            e.Graphics.DrawString("P/M", fnt, Brushes.Black, X2, y)
            e.Graphics.DrawString("w1", fnt, Brushes.Black, X3, y)
            e.Graphics.DrawString("w2", fnt, Brushes.Black, X4, y)
            e.Graphics.DrawString("a", fnt, Brushes.Black, X5, y)
            e.Graphics.DrawString("b", fnt, Brushes.Black, X6, y)
            y += lineheight

            For i = 1 To mNumbSpans
                aBeam = mcBeams.Item(i)
                e.Graphics.DrawString("span " & i, fnt, Brushes.Black, e.MarginBounds.X, y)
                ' The first load row shares the line of its "span i" label. Each PrintLoadcase
                ' call moves y down one line, and a span with no loads still takes one line. The
                ' Single y is passed to PrintLoadcase's Integer ByRef parameter, so it comes back
                ' as a whole number.
                If aBeam.cLoads.Count > 0 Then
                    For Each aLoad In aBeam.cLoads
                        PrintLoadcase(e, y, aBeam, aLoad)
                    Next
                Else
                    y += lineheight
                End If
            Next
            y += 2 * lineheight
            '----loading--------

            '----loading diagram graphic---------------------------------------------------------------
            lngY = y
            rTitle.X = X1
            rTitle.Y = lngY
            ' The loading diagram is a fixed 500 by 80 box in page drawing units, starting at
            ' column X1. The shear and moment diagrams reuse the same size.
            rTitle.Width = 500
            rTitle.Height = 80
            ' The picture is drawn from mcBeams_DrawLoads, so it shows the loads from the last
            ' DrawLoading call that passed its checks.
            e.Graphics.DrawImage(DrawCombinationsBMP(rTitle.Width, rTitle.Height, mcBeams_DrawLoads, True, True, False), rTitle)
            y += rTitle.Height
            y += 1 * lineheight
            '----loading diagram graphic---------------------------------------------------------------
        Else
            ' A page drawn after a page break gets the shorter continuation header and starts at
            ' the same y of 180.
            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180 'Mark line for measuring down ward lines
        End If

        '####################################################################################
        '----Page break if remainder of page is < 0.5 ------------------------------------
        '####################################################################################

        If y >= 0.5 * e.MarginBounds.Bottom Then
            e.HasMorePages = True
            ' Incrementing the count makes the next PrintPage call take the continuation branch.
            ' There y restarts at 180, which keeps the results on that page.
            mPageCount += 1
        Else

            '####################################################################################
            'Continue with same page--------------------------------------------------------------
            '####################################################################################
            e.Graphics.DrawString("Analysis output", fntBold, Brushes.Black, e.MarginBounds.X, y)
            y += 1 * lineheight '-----------------------------------------------------------
            e.Graphics.DrawString("Maximum Shear force  ", fnt, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString("= " & mSF_max.ToString("0.00") & chrUnit_P, fnt, Brushes.Black, X3, y)
            y += lineheight
            e.Graphics.DrawString("Maximum positive moment", fnt, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString("= " & mBM_pos_max.ToString("0.00") & chrUnit_M, fnt, Brushes.Black, X3, y)
            y += lineheight
            e.Graphics.DrawString("Maximum negative moment", fnt, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString("= " & mBM_neg_max.ToString("0.00") & chrUnit_M, fnt, Brushes.Black, X3, y)
            y += lineheight
            e.Graphics.DrawString("Maximum support moment", fnt, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString("= " & mBM_support_max.ToString("0.00") & chrUnit_M, fnt, Brushes.Black, X3, y)
            y += lineheight
            e.Graphics.DrawString("Maximum displacement  ", fnt, Brushes.Black, e.MarginBounds.X, y)
            ' The maximum displacement uses the same scaling as PrintDeflections: ×1000 for SI or
            ' ×12 otherwise. For example, 0.0042 prints as "4.20 mm".
            e.Graphics.DrawString("= " & (mDy_max * If(mUnits = "SI", 1000, 12)).ToString("0.00") & chrUnit_Dist, fnt, Brushes.Black, X3, y)
            y += 2 * lineheight ' -------------------------------------------------------
            e.Graphics.DrawString("Shear Force", fnt, Brushes.Black, e.MarginBounds.X, y)
            y += 2 * lineheight '-------------------------------------------------------------------
            '----sf diagram---------------------------------------------------------------
            lngY = y
            rTitle.X = X1
            rTitle.Y = lngY
            rTitle.Width = 500
            rTitle.Height = 80
            ' lngUnit_conv_factor (1/1000) is passed to both diagram builders unchanged.
            e.Graphics.DrawImage(DrawShearforceBMP(rTitle.Width, rTitle.Height, lngUnit_conv_factor), rTitle)
            y += rTitle.Height
            '----sf diagram---------------------------------------------------------------
            y += 2 * lineheight '-------------------------------------------------------------------
            'Draw bmd ---------------------------------------------------------------------------------------
            e.Graphics.DrawString("Bending moment and displaced shape", fnt, Brushes.Black, e.MarginBounds.X, y)
            y += 2 * lineheight '-------------------------------------------------------------------
            '----bmd diagram------------------------------------------------------------------
            lngY = y
            ' Only Y changes; the X, width and height set for the shear diagram are reused for the
            ' moment diagram.
            rTitle.Y = lngY
            e.Graphics.DrawImage(DrawBendingMomentBMP(rTitle.Width, rTitle.Height, lngUnit_conv_factor, True), rTitle)
            y += rTitle.Height
            '----bmd diagram------------------------------------------------------------------
            y += 1 * lineheight '-------------------------------------------------------------------
            ' PrintDeflections moves y down through the ByRef parameter. The footer below does not
            ' depend on it, because it is anchored to the bottom margin.
            PrintDeflections(e, y)
            '----footer--------------------------------------------------------------------
            y = e.MarginBounds.Bottom - 4 * lineheight
            ' The three footer lines begin four line heights above the margin bottom, so they sit
            ' in the same place on every final page.
            e.Graphics.DrawString(General1.Footer1, fnt, Brushes.Black, e.MarginBounds.X, y)
            y += lineheight
            e.Graphics.DrawString(General1.Footer2, fnt, Brushes.Black, e.MarginBounds.X, y)
            y += lineheight
            e.Graphics.DrawString(General1.Footer3, fnt, Brushes.Black, e.MarginBounds.X, y)
            ' Resetting the count means the next print or preview run starts again with the full
            ' first page.
            mPageCount = 0
            '----footer--------------------------------------------------------------------
        End If
        fnt.Dispose() : fntBold.Dispose()

    End Sub
    ''' <summary>
    ''' Writes one row of the load table at y and then moves y down one line through the ByRef
    ''' Integer. The columns used depend on the load type.
    ''' </summary>
    Private Sub PrintLoadcase(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Integer, ByVal bm As cBeam, ByVal ld As cBeamLoad)
        Dim intPointth As Integer
        Dim intPointSeparator As Integer
        Dim fnt As Font
        Dim lineheight As Single
        Dim intPointIndex As Int16
        Dim X1, X2, X3, X4, X5, X6, X7, X8, X9 As Single

        'Format report
        intPointth = CInt((e.MarginBounds.Width) / 10)
        'number of points per page section
        intPointSeparator = e.MarginBounds.X
        X1 = intPointSeparator + intPointth  '------------------------- typical point
        X2 = intPointSeparator + 2 * intPointth '---------------------- typical point
        X3 = intPointSeparator + 3 * intPointth '---------------------- typical point
        X4 = intPointSeparator + 4 * intPointth '---------------------- typical point
        X5 = intPointSeparator + 5 * intPointth '---------------------- typical point
        X6 = intPointSeparator + 6 * intPointth '---------------------- typical point
        X7 = intPointSeparator + 7 * intPointth '---------------------- typical point
        X8 = intPointSeparator + 8 * intPointth '---------------------- typical point
        X9 = intPointSeparator + 9 * intPointth '---------------------- typical point

        'Format fonts
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        lineheight = fnt.GetHeight(e.Graphics)

        ' Point loads and moments fill the P/M and a columns. A uniform load fills w1, a and b,
        ' and a trapezoidal load also fills w2. A key that matches no case leaves the row blank
        ' but still advances y.
        Select Case ld.Key
            Case SectionLoadType.PointLoad
                e.Graphics.DrawString("point", fnt, Brushes.Black, X1, y)
                e.Graphics.DrawString(ld.PointValue, fnt, Brushes.Black, X2, y)
                ' Positions are printed relative to the start of this span. For example, Dist_a
                ' 5.5 with StartOffset 4 prints 1.5.
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, fnt, Brushes.Black, X5, y)
            Case SectionLoadType.Moment
                e.Graphics.DrawString("moment", fnt, Brushes.Black, X1, y)
                e.Graphics.DrawString(ld.PointValue, fnt, Brushes.Black, X2, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, fnt, Brushes.Black, X5, y)
            Case SectionLoadType.Trapz_1UDL
                e.Graphics.DrawString("UDL", fnt, Brushes.Black, X1, y)
                e.Graphics.DrawString(ld.UDL1, fnt, Brushes.Black, X3, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, fnt, Brushes.Black, X5, y)
                e.Graphics.DrawString(ld.Dist_b - bm.StartOffset, fnt, Brushes.Black, X6, y)
            Case SectionLoadType.Trapz_2UDL
                e.Graphics.DrawString("Trapz", fnt, Brushes.Black, X1, y)
                e.Graphics.DrawString(ld.UDL1, fnt, Brushes.Black, X3, y)
                e.Graphics.DrawString(ld.UDL2, fnt, Brushes.Black, X4, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, fnt, Brushes.Black, X5, y)
                e.Graphics.DrawString(ld.Dist_b - bm.StartOffset, fnt, Brushes.Black, X6, y)
        End Select
        y += lineheight
        ' The font is created for each row, so it is released before returning.
        fnt.Dispose()
        Return
    End Sub
    ''' <summary>
    ''' Builds a fresh beam for each span from the span length and the rows of its load grid, checks
    ''' the loads, and returns the collection for redrawing. The shared diagram state and the
    ''' picture change only when no check failed.
    ''' </summary>
    Private Function DrawLoading() As Collection
        ' With As New, each of the five variables holds its own new cBeam. Only spans up to
        ' mNumbSpans are filled and added.
        Dim aBeam1, aBeam2, aBeam3, aBeam4, aBeam5 As New cBeam
        Dim cBeams_DrawLoads As New Collection
        ' The loop only hands this flag to CheckLoads. If it comes back True, mcBeams_DrawLoads,
        ' mTotalLength and the picture keep their previous values.
        Dim bLoadError As Boolean = False
        Dim i As Int16
        ' Clears any earlier error message before the checks run again.
        DisplayError(lblError, "clear")
        For i = 1 To mNumbSpans
            Select Case i
                Case 1
                    aBeam1.Span = mcBeams.Item(1).span
                    Dim cLoads_Drawload As New Collection
                    cLoads_Drawload = BuildLoadCollectionFromDGV(dgvSpan1)
                    aBeam1.cLoads = cLoads_Drawload
                    cBeams_DrawLoads.Add(aBeam1)
                    ' Each span is added to the collection before its loads are checked, so the
                    ' returned collection holds every span even when a check fails.
                    CheckLoads(cLoads_Drawload, aBeam1.Span, 1, bLoadError)
                Case 2
                    aBeam2.Span = mcBeams.Item(2).span
                    Dim cLoads_Drawload As New Collection
                    cLoads_Drawload = BuildLoadCollectionFromDGV(dgvSpan2)
                    aBeam2.cLoads = cLoads_Drawload
                    cBeams_DrawLoads.Add(aBeam2)
                    CheckLoads(cLoads_Drawload, aBeam2.Span, 2, bLoadError)
                Case 3
                    aBeam3.Span = mcBeams.Item(3).span
                    Dim cLoads_Drawload As New Collection
                    cLoads_Drawload = BuildLoadCollectionFromDGV(dgvSpan3)
                    aBeam3.cLoads = cLoads_Drawload
                    cBeams_DrawLoads.Add(aBeam3)
                    CheckLoads(cLoads_Drawload, aBeam3.Span, 3, bLoadError)
                Case 4
                    aBeam4.Span = mcBeams.Item(4).span
                    Dim cLoads_Drawload As New Collection
                    cLoads_Drawload = BuildLoadCollectionFromDGV(dgvSpan4)
                    aBeam4.cLoads = cLoads_Drawload
                    cBeams_DrawLoads.Add(aBeam4)
                    CheckLoads(cLoads_Drawload, aBeam4.Span, 4, bLoadError)
                Case 5
                    aBeam5.Span = mcBeams.Item(5).span
                    Dim cLoads_Drawload As New Collection
                    cLoads_Drawload = BuildLoadCollectionFromDGV(dgvSpan5)
                    aBeam5.cLoads = cLoads_Drawload
                    cBeams_DrawLoads.Add(aBeam5)
                    CheckLoads(cLoads_Drawload, aBeam5.Span, 5, bLoadError)
            End Select
        Next
        If bLoadError = False Then
            ' Only a set of loads that passed every check replaces the collection used by the
            ' printed loading diagram.
            mcBeams_DrawLoads = cBeams_DrawLoads
            'Draw loads initially
            'Determine length of beam
            mTotalLength = 0
            ' The total beam length is summed from the analysed spans in mcBeams, not from the new
            ' copies. For example, spans 5 and 7 give mTotalLength 12.
            For i = 1 To mNumbSpans
                mTotalLength = mTotalLength + mcBeams.Item(i).span
            Next
            ' The old image is kept and disposed only after the new one is assigned, so the
            ' PictureBox never holds a disposed image.
            Dim OldImage As System.Drawing.Image = picLoading.Image
            picLoading.Image = DrawCombinationsBMP(picLoading.Width, picLoading.Height, cBeams_DrawLoads, False, False, False)
            If OldImage IsNot Nothing Then OldImage.Dispose()
        End If
        ' The collection is returned whether or not the checks passed.
        Return cBeams_DrawLoads  'for re-draw
    End Function
#End Region
End Class
