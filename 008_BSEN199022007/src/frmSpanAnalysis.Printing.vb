' Renders the continuous beam analysis report to a printer or to print preview, and rebuilds the
' on-screen loading diagram from the span grids. PrintOutput sets up a PrintDocument and routes
' each PrintPage event through Print_Output to PrintReport. On the first page PrintReport draws
' the beam definitions, a load table with one row per load from PrintLoadcase, and the load
' diagram; it then draws the results, the shear and moment diagrams and the deflection table from
' PrintDeflections. The form field mPageCount carries page state between PrintPage calls, and it
' returns to 0 once the results are drawn. The printed load diagram uses mcBeams_DrawLoads, which
' DrawLoading assigns only when CheckLoads reports no error.
Imports System.Drawing.Printing

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes each span's maximum deflection and its span-to-deflection ratio, three spans to a
    ''' row, starting at y and leaving y below the last row drawn. Only spans 1 to 5 have a case
    ''' here, so any later span prints nothing.
    ''' </summary>
    Private Sub PrintDeflections(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
                           ByRef y As Single)
        Dim strOutput As String
        Dim b As cBeam

        ' The printable width is split into ten equal columns. For a MarginBounds width of 750,
        ' intMargin is 75, so X4 sits 225 units right of the margin and X6 sits 375 units right of
        ' it.
        Dim intMargin = CInt(e.MarginBounds.Width / 10)
        Dim intStart = e.MarginBounds.X

        Dim intStep2 = intStart + intMargin
        Dim intStep3 = intStart + 2 * intMargin

        Dim X1 = intStart
        Dim X2 = X1 + intMargin
        Dim X3 = X1 + 2 * intMargin
        Dim X4 = X1 + 3 * intMargin
        Dim X5 = X1 + 4 * intMargin
        Dim X6 = X1 + 5 * intMargin
        Dim X7 = X1 + 6 * intMargin
        Dim X8 = X1 + 7 * intMargin
        Dim X9 = X1 + 8 * intMargin

        Dim FontCourProp As New Font("Courier New", 10, FontStyle.Regular)
        Dim FontCourBold As Font = New Font("Courier New", 10, FontStyle.Bold)

        Dim lineheight As Single = FontCourProp.GetHeight(e.Graphics)

        Dim PrintArea As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim PrintRect As New RectangleF
        Dim conversion As Double

        ' Multiplies by 1000 or 12 to go from the span units in the section heading (m or ft) to
        ' the mm or in named in the heading below.
        If mUnits = "SI" Then conversion = 1000 Else conversion = 12

        ' Ratios above this are printed as "> 1000" instead of as a number.
        Dim deflectionslimit As Integer = 1000

        If mUnits = "SI" Then
            e.Graphics.DrawString("Maximum span deflections (" & mchrDelta & ")  mm", FontCourProp, Brushes.Black, X1, y)
        Else
            e.Graphics.DrawString("Maximum span deflections (" & mchrDelta & ")  in", FontCourProp, Brushes.Black, X1, y)
        End If
        y = y + lineheight

        ' Spans 1 to 3 share one row at X1, X4 and X6. Because y only advances after span 3, spans
        ' 4 and 5 land on the next row at X1 and X4.
        For i = 1 To mNumbSpans
            If i = 1 Then
                b = mcBeams(1)
                ' The "0.00e+0" format gives three significant figures in exponent form. For
                ' example, 0.0123 × 1000 = 12.3 prints as 1.23e+1 after the label.
                strOutput = mchrDelta & "1=" & (b.MaxDeflection * conversion).ToString("0.00e+0")
                e.Graphics.DrawString(strOutput, FontCourProp, Brushes.Black, X1, y)
            End If
            If i = 2 Then
                b = mcBeams(2)
                strOutput = mchrDelta & "2=" & (b.MaxDeflection * conversion).ToString("0.00e+0")
                e.Graphics.DrawString(strOutput, FontCourProp, Brushes.Black, X4, y)
            End If
            If i = 3 Then
                b = mcBeams(3)
                strOutput = mchrDelta & "3=" & (b.MaxDeflection * conversion).ToString("0.00e+0")
                e.Graphics.DrawString(strOutput, FontCourProp, Brushes.Black, X6, y)
                y = y + lineheight
            End If
            If i = 4 Then
                b = mcBeams(4)
                strOutput = mchrDelta & "4=" & (b.MaxDeflection * conversion).ToString("0.00e+0")
                e.Graphics.DrawString(strOutput, FontCourProp, Brushes.Black, X1, y)
            End If
            If i = 5 Then
                b = mcBeams(5)
                strOutput = mchrDelta & "5=" & (b.MaxDeflection * conversion).ToString("0.00e+0")
                e.Graphics.DrawString(strOutput, FontCourProp, Brushes.Black, X4, y)
            End If
        Next
        ' With one or two spans y has not moved inside the loop, so this step is also what ends
        ' their row.
        y = y + 2 * lineheight
        e.Graphics.DrawString("Span/" & mchrDelta, FontCourProp, Brushes.Black, X1, y)
        y = y + lineheight


        For i = 1 To mNumbSpans
            If i = 1 Then
                b = mcBeams(1)
                ' Zero deflection prints "inf." instead of dividing. Span and MaxAbsDeflection are
                ' divided without conversion, so the ratio carries no units. A span of 6 with
                ' 0.015 gives 400 and prints "= 400", while 6 with 0.003 gives 2000 and prints ">
                ' 1000".
                If b.MaxAbsDeflection > 0 Then
                    If b.Span / b.MaxAbsDeflection > deflectionslimit Then
                        strOutput = "S1/" & mchrDelta & "1 > " & deflectionslimit
                    Else
                        strOutput = "S1/" & mchrDelta & "1 = " & (b.Span / b.MaxAbsDeflection).ToString("0")
                    End If
                Else
                    strOutput = "S1/" & mchrDelta & "1 = inf."
                End If
                ' Only span 1 builds strOutput first; spans 2 to 5 draw their text directly, using
                ' the same three cases.
                e.Graphics.DrawString(strOutput, FontCourProp, Brushes.Black, X1, y)
            End If
            If i = 2 Then
                b = mcBeams(2)
                If b.MaxAbsDeflection > 0 Then
                    If b.Span / b.MaxAbsDeflection > deflectionslimit Then
                        e.Graphics.DrawString("S2/" & mchrDelta & "2 > " & deflectionslimit, FontCourProp, Brushes.Black, X4, y)
                    Else
                        e.Graphics.DrawString("S2/" & mchrDelta & "2 = " & (b.Span / b.MaxAbsDeflection).ToString("0"), FontCourProp, Brushes.Black, X4, y)
                    End If
                Else
                    e.Graphics.DrawString("S2/" & mchrDelta & "2 = inf.", FontCourProp, Brushes.Black, X4, y)
                End If
            End If
            ' Span 3 advances y again, so the ratios for spans 4 and 5 go on the next row, as the
            ' deflections did.
            If i = 3 Then
                b = mcBeams(3)
                If b.MaxAbsDeflection > 0 Then
                    If b.Span / b.MaxAbsDeflection > deflectionslimit Then
                        e.Graphics.DrawString("S3/" & mchrDelta & "3 > " & deflectionslimit, FontCourProp, Brushes.Black, X6, y)
                    Else
                        e.Graphics.DrawString("S3/" & mchrDelta & "3 = " & (b.Span / b.MaxAbsDeflection).ToString("0"), FontCourProp, Brushes.Black, X6, y)
                    End If
                Else
                    e.Graphics.DrawString("S3/" & mchrDelta & "3 = inf.", FontCourProp, Brushes.Black, X6, y)
                End If
                y = y + lineheight
            End If
            If i = 4 Then
                b = mcBeams(4)
                If b.MaxAbsDeflection > 0 Then
                    If b.Span / b.MaxAbsDeflection > deflectionslimit Then
                        e.Graphics.DrawString("S4/" & mchrDelta & "4 > " & deflectionslimit, FontCourProp, Brushes.Black, X1, y)
                    Else
                        e.Graphics.DrawString("S4/" & mchrDelta & "4 = " & (b.Span / b.MaxAbsDeflection).ToString("0"), FontCourProp, Brushes.Black, X1, y)
                    End If
                Else
                    e.Graphics.DrawString("S4/" & mchrDelta & "4 = inf.", FontCourProp, Brushes.Black, X1, y)
                End If
            End If
            If i = 5 Then
                b = mcBeams(5)
                If b.MaxAbsDeflection > 0 Then
                    If b.Span / b.MaxAbsDeflection > deflectionslimit Then
                        e.Graphics.DrawString("S5/" & mchrDelta & "5 > " & deflectionslimit, FontCourProp, Brushes.Black, X4, y)
                    Else
                        e.Graphics.DrawString("S5/" & mchrDelta & "5 = " & (b.Span / b.MaxAbsDeflection).ToString("0"), FontCourProp, Brushes.Black, X4, y)
                    End If
                Else
                    e.Graphics.DrawString("S5/" & mchrDelta & "5 = inf.", FontCourProp, Brushes.Black, X4, y)
                End If
            End If
        Next
        ' The fonts are created on every call, so they are disposed before returning.
        FontCourProp.Dispose()
        FontCourBold.Dispose()
    End Sub
    ''' <summary>
    ''' Asks for a printer first; if the dialog is cancelled, nothing is printed or previewed. The
    ''' PrintPage handler is attached only for this job and removed once Print or the preview dialog
    ''' returns.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim document As New PrintDocument
        ' StandardPrintController prints without the page-progress window that the default
        ' controller shows.
        document.PrintController = New StandardPrintController()

        'PrintDialog then PrintPreviewDialog
        If Me.dlgPrint.ShowDialog() = DialogResult.OK Then
            document.PrinterSettings.PrinterName = Me.dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: 0.4 in on the left and 0.1 in on the other
            ' sides. OriginAtMargins moves the graphics origin to the top-left corner of the
            ' margins.
            document.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 10, 10)
            document.OriginAtMargins = True
        Else
            document = Nothing
            Exit Sub
        End If

        Dim print_handler As New PrintPageEventHandler(AddressOf Print_Output)
        AddHandler document.PrintPage, print_handler
        ' The preview dialog raises PrintPage itself while it renders, so both branches end up in
        ' PrintReport.
        If IsPrintPreview Then
            Me.dlgPrintPreview.Document = document
            Me.dlgPrintPreview.UseAntiAlias = True
            Me.dlgPrintPreview.WindowState = FormWindowState.Maximized
            Me.dlgPrintPreview.ShowDialog()
        Else
            document.Print()
        End If
        RemoveHandler document.PrintPage, print_handler
    End Sub
    ''' <summary>
    ''' PrintPage callback, where each event draws one page.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        PrintReport(e)
    End Sub
    ''' <summary>
    ''' Draws one page per call. When mPageCount is 0 the page gets the calc-sheet header, beam
    ''' sections, load table and load diagram; otherwise it gets only a continuation header. If y
    ''' has reached half of MarginBounds.Bottom, the results move to a new page through HasMorePages
    ''' and mPageCount is incremented. Otherwise the results follow on the same page and mPageCount
    ''' is reset.
    ''' </summary>
    Private Sub PrintReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Single
        ' Uses the same ten-column grid as PrintDeflections and PrintLoadcase, so table columns
        ' line up across them.
        Dim intMargin = CInt(e.MarginBounds.Width / 10)
        Dim intStart = e.MarginBounds.X
        Dim Xa = intStart
        Dim Xb = Xa + intMargin
        Dim Xc = Xa + 2 * intMargin
        Dim Xd = Xa + 3 * intMargin
        Dim Xe = Xa + 4 * intMargin
        Dim Xf = Xa + 5 * intMargin
        Dim Xg = Xa + 6 * intMargin
        Dim Xh = Xa + 7 * intMargin
        Dim Xi = Xa + 8 * intMargin
        Dim Xj = Xa + 9 * intMargin
        Dim FontCourProp As New Font("Courier New", 10, FontStyle.Regular)
        Dim FontCourBold As Font = New Font("Courier New", 10, FontStyle.Bold)
        ' Vertical position where content starts under either header, in the page's drawing units.
        Dim intHeaderHeight As Integer = 180
        Dim lineheight As Single = FontCourProp.GetHeight(e.Graphics)
        Dim PrintArea As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim PrintRect As New RectangleF
        Dim strOutput As String
        Dim b As cBeam, ld As cBeamLoad
        Dim conversion As Double = 1 / 1000
        Dim unit_length As String
        Dim unit_force As String
        Dim unit_moment As String

        If mUnits = "SI" Then
            unit_length = " mm"
            unit_force = " kN"
            unit_moment = " kNm"
        Else
            unit_length = " in"
            unit_force = " kip"
            unit_moment = " kip.ft"
        End If
        If mPageCount = 0 Then
            'Beam definitions
            If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
                y = intHeaderHeight
            Else
                FontCourProp.Dispose()
                FontCourBold.Dispose()
                Exit Sub
            End If

            e.Graphics.DrawString("Continuous beam analysis", FontCourBold, Brushes.Black, Xa, y)
            y = y + lineheight
            If mUnits = "SI" Then
                strOutput = "Beam sections and span (m)"
            Else
                strOutput = "Beam sections and span (ft)"
            End If
            e.Graphics.DrawString(strOutput, FontCourBold, Brushes.Black, Xa, y)
            y = y + lineheight

            ' Spans 1 to 3 are joined into one string. Span 4 starts with vbNewLine, so DrawString
            ' renders a second line, which is why y then advances three lines.
            For i = 1 To mNumbSpans
                Select Case i
                    Case 1
                        strOutput = "1: " & mcBeams(1).description & " Span= " & mcBeams(1).span
                    Case 2
                        strOutput = strOutput & ".   2: " & mcBeams(2).description & " Span= " & mcBeams(2).span
                    Case 3
                        strOutput = strOutput & ".   3: " & mcBeams(3).description & " Span= " & mcBeams(3).span
                    Case 4
                        strOutput = strOutput & vbNewLine & "4: " & mcBeams(4).description & " Span= " & mcBeams(4).span
                    Case 5
                        strOutput = strOutput & ".   5: " & mcBeams(5).description & " Span= " & mcBeams(5).span
                End Select
            Next
            e.Graphics.DrawString(strOutput, FontCourProp, Brushes.Black, Xa, y)
            y = y + 3 * lineheight


            If mUnits = "SI" Then
                strOutput = "Loading (kN, kNm, kN/m)"
            Else
                strOutput = "Loading (kip, kip-ft, kip/ft)"
            End If
            e.Graphics.DrawString(strOutput, FontCourBold, Brushes.Black, Xa, y)
            y = y + lineheight

            e.Graphics.DrawString("Beam", FontCourProp, Brushes.Black, Xa, y)
            e.Graphics.DrawString("Type", FontCourProp, Brushes.Black, Xb, y)
            e.Graphics.DrawString("P/M", FontCourProp, Brushes.Black, Xc, y)
            e.Graphics.DrawString("w1", FontCourProp, Brushes.Black, Xd, y)
            e.Graphics.DrawString("w2", FontCourProp, Brushes.Black, Xe, y)
            e.Graphics.DrawString("a", FontCourProp, Brushes.Black, Xf, y)
            e.Graphics.DrawString("b", FontCourProp, Brushes.Black, Xg, y)
            y = y + lineheight

            ' The "span i" label shares its row with the span's first load. Each load then takes
            ' its own row through PrintLoadcase, which advances y; a span with no loads still uses
            ' one line for its label.
            For i = 1 To mNumbSpans
                b = mcBeams(i)
                e.Graphics.DrawString("span " & i, FontCourProp, Brushes.Black, Xa, y)
                If b.cLoads.Count > 0 Then
                    For Each ld In b.cLoads
                        PrintLoadcase(e, y, b, ld)
                    Next
                Else
                    y = y + lineheight
                End If
            Next
            y = y + 2 * lineheight

            Dim yoffset As Single = y
            PrintRect.X = Xb
            PrintRect.Y = yoffset
            PrintRect.Width = 500
            PrintRect.Height = 80
            ' The load diagram is drawn at 500 × 80 into a rectangle starting at column Xb. It
            ' uses mcBeams_DrawLoads as last set by DrawLoading.
            e.Graphics.DrawImage(DrawCombinationsBMP(PrintRect.Width, PrintRect.Height, mcBeams_DrawLoads, True, True, False), PrintRect)
            y = y + PrintRect.Height
            y = y + 1 * lineheight
        Else
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = intHeaderHeight
        End If

        ' For example, a Bottom of 1090 gives a threshold of 545. On the next page mPageCount is
        ' no longer 0, so only the continuation header is drawn before this test runs again with y
        ' = 180.
        If y >= 0.5 * e.MarginBounds.Bottom Then
            e.HasMorePages = True
            mPageCount = mPageCount + 1
            FontCourProp.Dispose()
            FontCourBold.Dispose()
            Exit Sub
        Else
            e.Graphics.DrawString("Analysis output", FontCourBold, Brushes.Black, Xa, y)
            y = y + 1 * lineheight

            e.Graphics.DrawString("Maximum Shear force  ", FontCourProp, Brushes.Black, Xa, y)

            e.Graphics.DrawString("= " & mSF_max.ToString("0.00") & unit_force, FontCourProp, Brushes.Black, Xd, y)
            y = y + lineheight

            e.Graphics.DrawString("Maximum positive moment", FontCourProp, Brushes.Black, Xa, y)
            e.Graphics.DrawString("= " & mBM_pos_max.ToString("0.00") & unit_moment, FontCourProp, Brushes.Black, Xd, y)
            y = y + lineheight
            e.Graphics.DrawString("Maximum negative moment", FontCourProp, Brushes.Black, Xa, y)
            e.Graphics.DrawString("= " & mBM_neg_max.ToString("0.00") & unit_moment, FontCourProp, Brushes.Black, Xd, y)

            y = y + lineheight
            e.Graphics.DrawString("Maximum support moment", FontCourProp, Brushes.Black, Xa, y)
            e.Graphics.DrawString("= " & mBM_support_max.ToString("0.00") & unit_moment, FontCourProp, Brushes.Black, Xd, y)
            y = y + lineheight

            e.Graphics.DrawString("Maximum displacement  ", FontCourProp, Brushes.Black, Xa, y)
            ' Converted by 1000 or 12, the same factors PrintDeflections uses, to match
            ' unit_length.
            e.Graphics.DrawString("= " & (mDy_max * If(mUnits = "SI", 1000, 12)).ToString("0.00") & unit_length, FontCourProp, Brushes.Black, Xd, y)
            y = y + 2 * lineheight
            e.Graphics.DrawString("Shear Force", FontCourProp, Brushes.Black, Xa, y)
            y = y + 2 * lineheight

            Dim yoffset As Single = y

            PrintRect.X = Xb
            PrintRect.Y = yoffset
            PrintRect.Width = 500
            PrintRect.Height = 80
            e.Graphics.DrawImage(DrawShearforceBMP(PrintRect.Width, PrintRect.Height, conversion), PrintRect)
            y = y + PrintRect.Height
            y = y + 2 * lineheight
            e.Graphics.DrawString("Bending moment and displaced shape", FontCourProp, Brushes.Black, Xa, y)
            y = y + 2 * lineheight

            yoffset = y

            PrintRect.Y = yoffset
            e.Graphics.DrawImage(DrawBendingMomentBMP(PrintRect.Width, PrintRect.Height, conversion, True), PrintRect)
            y = y + PrintRect.Height
            y = y + 1 * lineheight
            ' PrintDeflections moves y, but the footer is then placed four lines above the bottom
            ' margin no matter where the deflection table ended.
            PrintDeflections(e, y)
            y = e.MarginBounds.Bottom - 4 * lineheight
            e.Graphics.DrawString(Footer1, FontCourProp, Brushes.Black, Xa, y)
            y = y + lineheight
            e.Graphics.DrawString(Footer2, FontCourProp, Brushes.Black, Xa, y)
            y = y + lineheight
            e.Graphics.DrawString(Footer3, FontCourProp, Brushes.Black, Xa, y)
            ' Resetting to 0 makes the next print or preview start again with the first-page
            ' layout.
            mPageCount = 0
            FontCourProp.Dispose()
            FontCourBold.Dispose()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Draws one row of the load table at y and then advances y by one line. Key picks the layout:
    ''' 1 (point) and 2 (moment) put the value under P/M, 3 (UDL) puts it under w1, and 4
    ''' (trapezoid) uses w1 and w2. Positions a and b are printed relative to the span start, so
    ''' Dist_a 5.5 on a span with StartOffset 4 prints 1.5. Any other Key leaves the row blank but
    ''' still advances y. Because y is an Integer here, the caller's Single y is passed in and
    ''' written back as a whole number.
    ''' </summary>
    Private Sub PrintLoadcase(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Integer, ByVal bm As cBeam, ByVal ld As cBeamLoad)
        Dim intMargin = CInt(e.MarginBounds.Width / 10)
        Dim intStart = e.MarginBounds.X
        Dim Xa = intStart
        Dim Xb = Xa + intMargin
        Dim Xc = Xa + 2 * intMargin
        Dim Xd = Xa + 3 * intMargin
        Dim Xe = Xa + 4 * intMargin
        Dim Xf = Xa + 5 * intMargin
        Dim Xg = Xa + 6 * intMargin
        Dim Xh = Xa + 7 * intMargin
        Dim Xi = Xa + 8 * intMargin
        Dim Xj = Xa + 9 * intMargin

        Dim FontCourProp As New Font("Courier New", 10, FontStyle.Regular)
        Dim lineheight As Single = FontCourProp.GetHeight(e.Graphics)

        Select Case (ld.Key)
            Case 1    'SS_POINT = 1
                e.Graphics.DrawString("point", FontCourProp, Brushes.Black, Xb, y)
                ' Numeric values are passed straight to DrawString and turned into text with
                ' default formatting, unlike the fixed formats used for the results.
                e.Graphics.DrawString(ld.PointValue, FontCourProp, Brushes.Black, Xc, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, FontCourProp, Brushes.Black, Xf, y)

            Case 2
                e.Graphics.DrawString("moment", FontCourProp, Brushes.Black, Xb, y)
                e.Graphics.DrawString(ld.PointValue, FontCourProp, Brushes.Black, Xc, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, FontCourProp, Brushes.Black, Xf, y)

            Case 3
                e.Graphics.DrawString("UDL", FontCourProp, Brushes.Black, Xb, y)
                e.Graphics.DrawString(ld.UDL1, FontCourProp, Brushes.Black, Xd, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, FontCourProp, Brushes.Black, Xf, y)
                e.Graphics.DrawString(ld.Dist_b - bm.StartOffset, FontCourProp, Brushes.Black, Xg, y)

            Case 4
                e.Graphics.DrawString("Trapz", FontCourProp, Brushes.Black, Xb, y)
                e.Graphics.DrawString(ld.UDL1, FontCourProp, Brushes.Black, Xd, y)
                e.Graphics.DrawString(ld.UDL2, FontCourProp, Brushes.Black, Xe, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, FontCourProp, Brushes.Black, Xf, y)
                e.Graphics.DrawString(ld.Dist_b - bm.StartOffset, FontCourProp, Brushes.Black, Xg, y)
        End Select
        y = y + lineheight
        FontCourProp.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds a beam list for drawing from the span grids. Each new cBeam copies only the span
    ''' length from mcBeams and takes its loads from BuildLoadCollectionFromDGV, and CheckLoads is
    ''' called for every span with the shared load_error flag. When no error results, the list
    ''' becomes mcBeams_DrawLoads for printing, mTotalLength is recomputed and picLoading is
    ''' redrawn. The list is returned either way.
    ''' </summary>
    Private Function DrawLoading() As Collection
        Dim cSpan1 As New cBeam
        Dim cSpan2 As New cBeam
        Dim cSpan3 As New cBeam
        Dim cSpan4 As New cBeam
        Dim cSpan5 As New cBeam
        Dim load As cBeamLoad
        Dim cLoads As Collection
        Dim cLoads_DrawLoads As New Collection
        Dim i As Short
        Dim load_error As Boolean = False

        DisplayError(lblError, "clear")

        ' Spans are added in order, so position n in the returned collection holds span n.
        For i = 1 To mNumbSpans
            Select Case (i)
                Case 1
                    cSpan1.Span = mcBeams(1).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan1)
                    cSpan1.cLoads = cLoads
                    cLoads_DrawLoads.Add(cSpan1)
                    CheckLoads(cLoads, cSpan1.Span, 1, load_error)

                Case 2
                    cSpan2.Span = mcBeams(2).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan2)
                    cSpan2.cLoads = cLoads
                    cLoads_DrawLoads.Add(cSpan2)
                    CheckLoads(cLoads, cSpan2.Span, 2, load_error)
                Case 3
                    cSpan3.Span = mcBeams(3).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan3)
                    cSpan3.cLoads = cLoads
                    cLoads_DrawLoads.Add(cSpan3)
                    CheckLoads(cLoads, cSpan3.Span, 3, load_error)
                Case 4
                    cSpan4.Span = mcBeams(4).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan4)
                    cSpan4.cLoads = cLoads
                    cLoads_DrawLoads.Add(cSpan4)
                    CheckLoads(cLoads, cSpan4.Span, 4, load_error)

                Case 5
                    cSpan5.Span = mcBeams(5).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan5)
                    cSpan5.cLoads = cLoads
                    cLoads_DrawLoads.Add(cSpan5)
                    CheckLoads(cLoads, cSpan5.Span, 5, load_error)
            End Select
        Next
        If Not load_error Then
            mcBeams_DrawLoads = cLoads_DrawLoads
            ' The total is summed from mcBeams, not from the copies; spans of 4, 6 and 5 give 15.
            mTotalLength = 0
            For i = 1 To mNumbSpans
                mTotalLength += mcBeams(i).span
            Next i
            ' The old bitmap is disposed only after the new one is assigned, so the PictureBox
            ' never holds a disposed image.
            Dim oldImage As Image = Me.picLoading.Image
            Me.picLoading.Image = DrawCombinationsBMP(Me.picLoading.Width, Me.picLoading.Height, cLoads_DrawLoads, False, False, False)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If

        Return cLoads_DrawLoads

    End Function
    ''' <summary>
    ''' Fills a grid from a load collection, one row per load in collection order. The columns are
    ''' description, point value, w1, w2, a and b, and unused cells get a single space. If clearing
    ''' the rows throws, the grid is left unchanged and nothing is added.
    ''' </summary>
    Private Sub LoadGridFromCollection_nu(ByVal cLoads As Collection, ByVal dgv As DataGridView)
        Dim ld As cBeamLoad
        Dim i As Short
        Try
            dgv.Rows.Clear()
        Catch exn As Exception
            Exit Sub
        End Try
        i = 0
        For Each ld In cLoads
            ' Keys 1 and 2 share one layout, with the value in the point column and only a filled
            ' in.
            Select Case (ld.Key)
                Case 1, 2
                    dgv.Rows.Insert(i, ld.Description, ld.PointValue, " ", " ", ld.Dist_a, " ")
                Case 3
                    dgv.Rows.Insert(i, ld.Description, " ", ld.UDL1, " ", ld.Dist_a, ld.Dist_b)
                Case 4
                    dgv.Rows.Insert(i, ld.Description, " ", ld.UDL1, ld.UDL2, ld.Dist_a, ld.Dist_b)
            End Select
            i = i + 1
        Next
    End Sub


End Class
