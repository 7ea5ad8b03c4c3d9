Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Printing

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "Member variables"

#End Region

    ''' <summary>
    ''' Spans 1 to 3 share one row at columns 1, 4 and 6, and spans 4 and 5 go on the next row at
    ''' columns 1 and 4. Select Case skips any span above 5. y is ByRef so the caller continues
    ''' below this block.
    ''' </summary>
    Private Sub PrintDeflections(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' column width is a tenth of the printable width
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)

        Dim Col1X As Integer = e.MarginBounds.X
        Dim Col2X As Single = Col1X + colWidth
        Dim Col3X As Single = Col1X + 2 * colWidth
        Dim Col4X As Single = Col1X + 3 * colWidth
        Dim Col5X As Single = Col1X + 4 * colWidth
        Dim Col6X As Single = Col1X + 5 * colWidth
        Dim Col7X As Single = Col1X + 6 * colWidth
        Dim Col8X As Single = Col1X + 7 * colWidth
        Dim Col9X As Single = Col1X + 8 * colWidth
        Dim Col10X As Single = Col1X + 9 * colWidth

        ' Set up the fonts to be used
        Dim RegFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim ReportFont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        ' This calculates the leading for the font (i.e., how much to move down for each line)
        Dim lineHeight As Single = 1.0 * RegFont.GetHeight(e.Graphics)

        Dim posline As RectangleF
        Dim psize As SizeF
        Dim str As String

        psize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        posline = New RectangleF

        ' multiplier to convert m to mm
        Dim SF As Double
        If mUnits = "SI" Then
            SF = 1000
        Else
            ' Imperial deflections are scaled from ft to in. For example, 0.0125 m times 1000
            ' gives 12.5, which prints as "1.25e+1".
            SF = 12
        End If

        ' Span/delta ratio checked at spanratio
        Dim spanratio As Integer
        ' Ratios above this value print as "> 1000" instead of the number.
        spanratio = 1000

        ' Max deflections
        If mUnits = "SI" Then
            e.Graphics.DrawString("Maximum span deflections (" + mchrDelta + ")  mm", RegFont, Brushes.Black, Col1X, y)
        Else
            e.Graphics.DrawString("Maximum span deflections (" + mchrDelta + ")  in", RegFont, Brushes.Black, Col1X, y)
        End If
        y += lineHeight
        ' Results
        For i As Integer = 1 To mNumbSpans
            Select Case (i)
                Case 1
                    With CType(mcBeams(1), cBeam)
                        ' The "0.00e+0" format keeps three significant figures at any size.
                        str = mchrDelta & "1=" & (.MaxDeflection * SF).ToString("0.00e+0")
                        e.Graphics.DrawString(str, RegFont, Brushes.Black, Col1X, y)
                    End With
                Case 2
                    With CType(mcBeams(2), cBeam)
                        str = mchrDelta & "2=" & (.MaxDeflection * SF).ToString("0.00e+0")
                        e.Graphics.DrawString(str, RegFont, Brushes.Black, Col4X, y)
                    End With
                Case 3
                    With CType(mcBeams(3), cBeam)
                        str = mchrDelta & "3=" & (.MaxDeflection * SF).ToString("0.00e+0")
                        e.Graphics.DrawString(str, RegFont, Brushes.Black, Col6X, y)
                        ' The only row break between spans; with fewer than three spans, the row
                        ' ends at the gap below.
                        y += lineHeight
                    End With
                Case 4
                    With CType(mcBeams(4), cBeam)
                        str = mchrDelta & "4=" & (.MaxDeflection * SF).ToString("0.00e+0")
                        e.Graphics.DrawString(str, RegFont, Brushes.Black, Col1X, y)
                    End With
                Case 5
                    With CType(mcBeams(5), cBeam)
                        str = mchrDelta & "5=" & (.MaxDeflection * SF).ToString("0.00e+0")
                        e.Graphics.DrawString(str, RegFont, Brushes.Black, Col4X, y)
                    End With
            End Select
        Next
        ' Leaves a blank line between the deflection values and the ratios.
        y += 2 * lineHeight
        e.Graphics.DrawString("Span" + "/" + mchrDelta, RegFont, Brushes.Black, Col1X, y)
        y += lineHeight
        ' Results
        For i As Integer = 1 To mNumbSpans
            Select Case (i)
                Case 1
                    With CType(mcBeams(1), cBeam)
                        ' Guards the division. A span with zero maximum deflection prints "inf."
                        ' instead of a ratio.
                        If .MaxAbsDeflection > 0 Then
                            ' Span and MaxAbsDeflection are divided unscaled, so the ratio has no
                            ' unit. For example, 6 / 0.012 prints "= 500", while 6 / 0.004 = 1500
                            ' prints "> 1000".
                            If (.Span / .MaxAbsDeflection > spanratio) Then
                                str = "S1/" + mchrDelta + "1 > " & spanratio
                            Else
                                str = "S1/" + mchrDelta + "1 = " & (.Span / .MaxAbsDeflection).ToString("0")
                            End If
                        Else
                            str = "S1/" + mchrDelta + "1 = inf."
                        End If
                        e.Graphics.DrawString(str, RegFont, Brushes.Black, Col1X, y)
                    End With
                Case 2
                    With CType(mcBeams(2), cBeam)
                        If .MaxAbsDeflection > 0 Then
                            If (.Span / .MaxAbsDeflection > spanratio) Then
                                e.Graphics.DrawString("S2/" + mchrDelta + "2 > " & spanratio, RegFont, Brushes.Black, Col4X, y)
                            Else
                                e.Graphics.DrawString("S2/" + mchrDelta + "2 = " & (.Span / .MaxAbsDeflection).ToString("0"), RegFont, Brushes.Black, Col4X, y)
                            End If
                        Else
                            e.Graphics.DrawString("S2/" + mchrDelta + "2 = inf.", RegFont, Brushes.Black, Col4X, y)
                        End If
                    End With
                Case 3
                    With CType(mcBeams(3), cBeam)
                        If .MaxAbsDeflection > 0 Then
                            If (.Span / .MaxAbsDeflection > spanratio) Then
                                e.Graphics.DrawString("S3/" + mchrDelta + "3 > " & spanratio, RegFont, Brushes.Black, Col6X, y)
                            Else
                                e.Graphics.DrawString("S3/" + mchrDelta + "3 = " & (.Span / .MaxAbsDeflection).ToString("0"), RegFont, Brushes.Black, Col6X, y)
                            End If
                        Else
                            e.Graphics.DrawString("S3/" + mchrDelta + "3 = inf.", RegFont, Brushes.Black, Col6X, y)
                        End If
                        y += lineHeight
                    End With
                Case 4
                    With CType(mcBeams(4), cBeam)
                        If .MaxAbsDeflection > 0 Then
                            If (.Span / .MaxAbsDeflection > spanratio) Then
                                e.Graphics.DrawString("S4/" + mchrDelta + "4 > " & spanratio, RegFont, Brushes.Black, Col1X, y)
                            Else
                                e.Graphics.DrawString("S4/" + mchrDelta + "4 = " & (.Span / .MaxAbsDeflection).ToString("0"), RegFont, Brushes.Black, Col1X, y)
                            End If
                        Else
                            e.Graphics.DrawString("S4/" + mchrDelta + "4 = inf.", RegFont, Brushes.Black, Col1X, y)
                        End If
                    End With
                Case 5
                    With CType(mcBeams(5), cBeam)
                        If .MaxAbsDeflection > 0 Then
                            If (.Span / .MaxAbsDeflection > spanratio) Then
                                e.Graphics.DrawString("S5/" + mchrDelta + "5 > " & spanratio, RegFont, Brushes.Black, Col4X, y)
                            Else
                                e.Graphics.DrawString("S5/" + mchrDelta + "5 = " & (.Span / .MaxAbsDeflection).ToString("0"), RegFont, Brushes.Black, Col4X, y)
                            End If
                        Else
                            e.Graphics.DrawString("S5/" + mchrDelta + "5 = inf.", RegFont, Brushes.Black, Col4X, y)
                        End If
                    End With
            End Select
        Next

    End Sub
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim PrintDoc As New PrintDocument()
        ' StandardPrintController prints without the printing-progress dialog that PrintDocument
        ' shows by default.
        Dim sc As New System.Drawing.Printing.StandardPrintController
        PrintDoc.PrintController = sc

        Dim chkprint As Boolean
        ' Cancelling the print dialog ends both printing and preview, and nothing is drawn.
        chkprint = dlgPrint.ShowDialog() = DialogResult.OK
        If chkprint Then
            ' Only the printer name is taken from the dialog.
            PrintDoc.PrinterSettings.PrinterName() = dlgPrint.PrinterSettings.PrinterName()
            ' Margins are in hundredths of an inch, so the left margin is 0.4 in and the others
            ' 0.1 in.
            PrintDoc.DefaultPageSettings.Margins = New Margins(40, 10, 10, 10)
            PrintDoc.OriginAtMargins = True
        Else
            PrintDoc = Nothing
            Exit Sub
        End If

        ' A new PrintDocument is made on each call, and its handler is removed after the modal
        ' preview or print returns.
        AddHandler PrintDoc.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            Me.dlgPrintPreview.Document = PrintDoc
            Me.dlgPrintPreview.UseAntiAlias = True

            'to make it full screen
            Me.dlgPrintPreview.WindowState = FormWindowState.Maximized

            ' showing the print preview dialog
            Me.dlgPrintPreview.ShowDialog()
        Else
            PrintDoc.Print()
        End If
        RemoveHandler PrintDoc.PrintPage, AddressOf Print_Output
    End Sub

    Private Sub Print_Output(ByVal sender As Object, _
       ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        PrintReport(e)
    End Sub

    ''' <summary>
    ''' Handles one PrintPage event. The first page gets the header, span list, load table and
    ''' loading picture. The results go on the same page, or on a continuation page when the first
    ''' page is past the half-page limit.
    ''' </summary>
    Private Sub PrintReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Figure out the columns positions in the printout
        ' columns are spaced a tenth of the printable width apart
        '   Span / type / P/M / w1 / w2 / a / b / 
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim Col1X As Integer = e.MarginBounds.X
        Dim Col2X As Single = Col1X + colWidth
        Dim Col3X As Single = Col1X + 2 * colWidth
        Dim Col4X As Single = Col1X + 3 * colWidth
        Dim Col5X As Single = Col1X + 4 * colWidth
        Dim Col6X As Single = Col1X + 5 * colWidth
        Dim Col7X As Single = Col1X + 6 * colWidth
        Dim Col8X As Single = Col1X + 7 * colWidth
        Dim Col9X As Single = Col1X + 8 * colWidth
        Dim Col10X As Single = Col1X + 9 * colWidth

        ' Set up the fonts to be used
        Dim RegFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim ReportFont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        ' This calculates the leading for the font (i.e., how much to move down for each line)
        Dim lineHeight As Single = 1.0 * RegFont.GetHeight(e.Graphics)

        Dim posline As RectangleF
        Dim psize As SizeF
        Dim str As String

        psize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        posline = New RectangleF

        ' for drawing the image showing loading
        Dim posline_pic As RectangleF
        Dim psize_pic As SizeF

        Dim y As Single   ' this is the current position on the page, i.e., how far down to write next
        Dim yp As Single
        Dim str1, str_force, str_moment As String
        Dim SF As Double = 0.001    ' used to scale loading to screen
        Dim Conv_m_ft As Double     ' deflection to mm or inches, as the form's label shows it

        ' multipliers to change units (or not)
        If mUnits = "SI" Then
            str1 = " mm"
            Conv_m_ft = 1000
            str_force = " kN"
            str_moment = " kNm"
        Else
            str1 = " in"
            Conv_m_ft = 12
            str_force = " kip"
            str_moment = " kip.ft"
        End If

        If mPageCount = 0 Then

            ' A False return from the header ends the page without HasMorePages, so the job stops
            ' there. y = 180 is the fixed start below the header, in page units.
            If Not General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then
                y = 180
            Else
                Exit Sub
            End If
            e.Graphics.DrawString("Continuous beam analysis", ReportFont, Brushes.Black, Col1X, y)
            y += lineHeight
            If mUnits = "SI" Then
                str = "Beam sections and span (m)"
            Else
                str = "Beam sections and span (ft)"
            End If
            e.Graphics.DrawString(str, ReportFont, Brushes.Black, Col1X, y)
            y += lineHeight
            ' Spans 1 to 3 are joined on one line, and span 4 starts a second line through CR LF.
            ' That is why y then moves down three lines.
            For i As Integer = 1 To mNumbSpans
                Select Case (i)
                    Case 1
                        ' str restarts at span 1, so it must come first in the loop.
                        str = ("1: " & mcBeams(1).description & " Span= " & mcBeams(1).span)
                    Case 2
                        str = str & (".   2: " & mcBeams(2).description & " Span= " & mcBeams(2).span)
                    Case 3
                        str = str & (".   3: " & mcBeams(3).description & " Span= " & mcBeams(3).span)
                    Case 4
                        str = str & ((Chr(13) & Chr(10)) & "4: " & mcBeams(4).description & " Span= " & mcBeams(4).span)
                    Case 5
                        str = str & (".   5: " & mcBeams(5).description & " Span= " & mcBeams(5).span)
                End Select
            Next

            ' print out a string listing the segments
            e.Graphics.DrawString(str, RegFont, Brushes.Black, Col1X, y)
            ' Leaves room for the two-line span list plus a gap.
            y += 3 * lineHeight

            ' Loading
            If mUnits = "SI" Then
                str = "Loading (kN, kNm, kN/m)"
            Else
                str = "Loading (kip, kip-ft, kip/ft)"
            End If
            e.Graphics.DrawString(str, ReportFont, Brushes.Black, Col1X, y)
            y += lineHeight

            e.Graphics.DrawString("Beam", RegFont, Brushes.Black, Col1X, y)
            e.Graphics.DrawString("Type", RegFont, Brushes.Black, Col2X, y)
            e.Graphics.DrawString("P/M", RegFont, Brushes.Black, Col3X, y)
            e.Graphics.DrawString("w1", RegFont, Brushes.Black, Col4X, y)
            e.Graphics.DrawString("w2", RegFont, Brushes.Black, Col5X, y)
            e.Graphics.DrawString("a", RegFont, Brushes.Black, Col6X, y)
            e.Graphics.DrawString("b", RegFont, Brushes.Black, Col7X, y)
            y += lineHeight

            Dim bm As cBeam
            Dim ld As cBeamLoad
            For i As Integer = 1 To mNumbSpans
                bm = mcBeams.Item(i)
                e.Graphics.DrawString("span " + CStr(i), RegFont, Brushes.Black, Col1X, y)
                ' A span without loads still gets its own "span i" row.
                If bm.cLoads.Count > 0 Then
                    For Each ld In bm.cLoads
                        ' PrintLoadcase takes y ByRef As Integer. The Single y is copied in and
                        ' back, so it is rounded to a whole unit after each load.
                        PrintLoadcase(e, y, bm, ld)
                    Next
                Else
                    y += lineHeight
                End If
            Next i

            ' Draw the image of the combinations
            y += 2 * lineHeight
            yp = y
            posline_pic.X = Col2X
            posline_pic.Y = yp
            ' The picture box on the page is 500 by 80 page units, at the second column.
            posline_pic.Width = 500

            posline_pic.Height = 80
            e.Graphics.DrawImage(DrawCombinationsBMP(posline_pic.Width, posline_pic.Height, mcBeams_DrawLoads, True, True, False), posline_pic)
            y += posline_pic.Height

            y += 1 * lineHeight

        Else
            ' not the first page
            ' Print the header
            Call General1.PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If

        ' need to see if we print another page
        If y >= 0.5 * e.MarginBounds.Bottom Then
            e.HasMorePages = True
            mPageCount += 1
        Else
            ' this is the end of the first page of the report

            ' Results
            e.Graphics.DrawString("Analysis output", ReportFont, Brushes.Black, Col1X, y)
            y += 1 * lineHeight

            e.Graphics.DrawString("Maximum Shear force  ", RegFont, Brushes.Black, Col1X, y)
            e.Graphics.DrawString("= " + mSF_max.ToString("0.00") + str_force, RegFont, Brushes.Black, Col4X, y)
            y += lineHeight
            e.Graphics.DrawString("Maximum positive moment", RegFont, Brushes.Black, Col1X, y)
            e.Graphics.DrawString("= " + mBM_pos_max.ToString("0.00") + str_moment, RegFont, Brushes.Black, Col4X, y)
            y += lineHeight
            e.Graphics.DrawString("Maximum negative moment", RegFont, Brushes.Black, Col1X, y)
            e.Graphics.DrawString("= " + mBM_neg_max.ToString("0.00") + str_moment, RegFont, Brushes.Black, Col4X, y)
            y += lineHeight
            e.Graphics.DrawString("Maximum support moment", RegFont, Brushes.Black, Col1X, y)
            e.Graphics.DrawString("= " + mBM_support_max.ToString("0.00") + str_moment, RegFont, Brushes.Black, Col4X, y)
            y += lineHeight
            e.Graphics.DrawString("Maximum displacement  ", RegFont, Brushes.Black, Col1X, y)
            e.Graphics.DrawString("= " + (mDy_max * Conv_m_ft).ToString("0.00") + str1, RegFont, Brushes.Black, Col4X, y)
            y += 2 * lineHeight

            ' Draw the image of the shear force
            e.Graphics.DrawString("Shear Force", RegFont, Brushes.Black, Col1X, y)
            y += 2 * lineHeight
            yp = y
            posline_pic.X = Col2X
            posline_pic.Y = yp
            posline_pic.Width = 500
            posline_pic.Height = 80
            e.Graphics.DrawImage(DrawShearforceBMP(posline_pic.Width, posline_pic.Height, SF), posline_pic)

            y += posline_pic.Height
            y += 2 * lineHeight

            ' Draw the image of the beam moment
            e.Graphics.DrawString("Bending moment and displaced shape", RegFont, Brushes.Black, Col1X, y)
            y += 2 * lineHeight
            yp = y
            ' X, Width and Height are kept from the shear picture, so both diagrams line up.
            posline_pic.Y = yp
            e.Graphics.DrawImage(DrawBendingMomentBMP(posline_pic.Width, posline_pic.Height, SF, True), posline_pic)

            y += posline_pic.Height
            y += 1 * lineHeight

            ' print the deflections
            PrintDeflections(e, y)

            ' Print the footer
            y = e.MarginBounds.Bottom - 4 * lineHeight
            e.Graphics.DrawString(General1.Footer1, RegFont, Brushes.Black, Col1X, y)
            y += lineHeight
            e.Graphics.DrawString(General1.Footer2, RegFont, Brushes.Black, Col1X, y)
            y += lineHeight
            e.Graphics.DrawString(General1.Footer3, RegFont, Brushes.Black, Col1X, y)
            ' Reset page count and Exit printing the Report
            mPageCount = 0
        End If

    End Sub
    ''' <summary>
    ''' Writes one load row and always moves y down one line, even for an unknown Key. Key 1 is
    ''' point, 2 moment, 3 UDL and 4 trapezoidal; any other Key leaves the row blank. The span label
    ''' from the caller shares the first load's row.
    ''' </summary>
    Private Sub PrintLoadcase(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
        ByRef y As Integer, _
        ByVal bm As cBeam, ByVal ld As cBeamLoad)

        ' Figure out the columns positions in the printout
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim Col1_span As Integer = e.MarginBounds.X
        Dim Col2_type As Single = Col1_span + colWidth
        Dim Col3_pm As Single = Col1_span + 2 * colWidth
        Dim Col4_w1 As Single = Col1_span + 3 * colWidth
        Dim Col5_w2 As Single = Col1_span + 4 * colWidth
        Dim Col6_a As Single = Col1_span + 5 * colWidth
        Dim Col7_b As Single = Col1_span + 6 * colWidth
        Dim Col8_c As Single = Col1_span + 7 * colWidth
        Dim Col9_d As Single = Col1_span + 8 * colWidth
        Dim Col10 As Single = Col1_span + 9 * colWidth

        ' Set up the fonts to be used
        Dim RegFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim lineHeight As Single = 1.0 * RegFont.GetHeight(e.Graphics)

        Select Case (ld.Key)
            Case (1)
                e.Graphics.DrawString("point", RegFont, Brushes.Black, Col2_type, y)
                e.Graphics.DrawString(CStr(ld.PointValue), RegFont, Brushes.Black, Col3_pm, y)
                ' Positions print relative to the span start. For example, Dist_a 7.5 with
                ' StartOffset 6 prints 1.5.
                e.Graphics.DrawString(CStr(ld.Dist_a - bm.StartOffset), RegFont, Brushes.Black, Col6_a, y)
            Case (2)
                e.Graphics.DrawString("moment", RegFont, Brushes.Black, Col2_type, y)
                e.Graphics.DrawString(CStr(ld.PointValue), RegFont, Brushes.Black, Col3_pm, y)
                e.Graphics.DrawString(CStr(ld.Dist_a - bm.StartOffset), RegFont, Brushes.Black, Col6_a, y)
            Case (3)
                e.Graphics.DrawString("UDL", RegFont, Brushes.Black, Col2_type, y)
                e.Graphics.DrawString(CStr(ld.UDL1), RegFont, Brushes.Black, Col4_w1, y)
                e.Graphics.DrawString(CStr(ld.Dist_a - bm.StartOffset), RegFont, Brushes.Black, Col6_a, y)
                e.Graphics.DrawString(CStr(ld.Dist_b - bm.StartOffset), RegFont, Brushes.Black, Col7_b, y)
            Case (4)
                e.Graphics.DrawString("Trapz", RegFont, Brushes.Black, Col2_type, y)
                e.Graphics.DrawString(CStr(ld.UDL1), RegFont, Brushes.Black, Col4_w1, y)
                e.Graphics.DrawString(CStr(ld.UDL2), RegFont, Brushes.Black, Col5_w2, y)
                e.Graphics.DrawString(CStr(ld.Dist_a - bm.StartOffset), RegFont, Brushes.Black, Col6_a, y)
                e.Graphics.DrawString(CStr(ld.Dist_b - bm.StartOffset), RegFont, Brushes.Black, Col7_b, y)

        End Select
        y += lineHeight
    End Sub
    ''' <summary>
    ''' Builds a new cBeam for each span with its span length from mcBeams and its loads read from
    ''' that span's grid, then checks them. The returned collection holds every span even when a
    ''' check fails.
    ''' </summary>
    Private Function DrawLoading() As Collection
        ' this simply collects the loads and the beams together
        ' to be used in checking and for general analysis
        Dim bm As New cBeam
        Dim bm1 As New cBeam
        Dim bm2 As New cBeam
        Dim bm3 As New cBeam
        Dim bm4 As New cBeam
        Dim cL As Collection
        Dim cBs As Collection = New Collection
        Dim chrerror As Boolean = False

        ' clear error in both tabs
        DisplayError(Me.lblError, "clear")

        ' go through the panels and get the information out of it
        For i As Int16 = 1 To mNumbSpans
            Select Case (i)

                ' span 1
                Case (1)
                    bm.Span = mcBeams(1).span
                    cL = New Collection

                    ' Create a collection of the beam loads on the datagridview
                    cL = BuildLoadCollectionFromDGV(dgvSpan1)

                    bm.cLoads = cL
                    ' The beam is added before its loads are checked, so spans with bad loads are
                    ' still returned.
                    cBs.Add(bm)
                    ' check the loads here as this museet to span specific information
                    ' if this load appears in a load  combination then the error
                    ' will appear regardless of whether that combination is selected

                    CheckLoads(cL, bm.Span, 1, chrerror) ' this beam is a span

                ' ============================================================== 
                ' span 2
                Case (2)

                    bm1.Span = mcBeams(2).span
                    cL = New Collection

                    ' Create a collection of the beam loads on the datagridview
                    cL = BuildLoadCollectionFromDGV(dgvSpan2)

                    bm1.cLoads = cL
                    cBs.Add(bm1)
                    ' check the loads here as this museet to span specific information
                    ' if this load appears in a load  combination then the error
                    ' will appear regardless of whether that combination is selected

                    CheckLoads(cL, bm1.Span, 2, chrerror) ' this beam is a span

                ' ============================================================== 
                ' span 3
                Case (3)
                    bm2.Span = mcBeams(3).span
                    cL = New Collection

                    ' Create a collection of the beam loads on the datagridview
                    cL = BuildLoadCollectionFromDGV(dgvSpan3)

                    bm2.cLoads = cL
                    cBs.Add(bm2)

                    ' check the loads here as this museet to span specific information
                    ' if this load appears in a load  combination then the error
                    ' will appear regardless of whether that combination is selected

                    CheckLoads(cL, bm2.Span, 3, chrerror) ' this beam is a span

                ' ============================================================== 
                ' span 4
                Case (4)
                    bm3.Span = mcBeams(4).span
                    cL = New Collection

                    ' Create a collection of the beam loads on the datagridview
                    cL = BuildLoadCollectionFromDGV(dgvSpan4)

                    bm3.cLoads = cL
                    cBs.Add(bm3)
                    ' check the loads here as this museet to span specific information
                    ' if this load appears in a load  combination then the error
                    ' will appear regardless of whether that combination is selected

                    CheckLoads(cL, bm3.Span, 4, chrerror) ' this beam is a span

                ' ==============================================================  
                ' span 5
                Case (5)
                    bm4.Span = mcBeams(5).span
                    cL = New Collection

                    ' Create a collection of the beam loads on the datagridview
                    cL = BuildLoadCollectionFromDGV(dgvSpan5)

                    bm4.cLoads = cL
                    cBs.Add(bm4)

                    ' check the loads here as this museet to span specific information
                    ' if this load appears in a load  combination then the error
                    ' will appear regardless of whether that combination is selected

                    CheckLoads(cL, bm4.Span, 5, chrerror) ' this beam is a span

            End Select

        Next i

        ' OK
        If chrerror = False Then
            mcBeams_DrawLoads = cBs  ' save this globally

            ' Determine the total length of the beam
            mTotalLength = 0.0
            For i As Int16 = 1 To mNumbSpans
                mTotalLength = mTotalLength + mcBeams.Item(i).span
            Next

            ' draw the image in the picturebox
            picLoading.Image = DrawCombinationsBMP(picLoading.Width, picLoading.Height, cBs, False, False, False)
        End If
        Return cBs
    End Function

End Class
