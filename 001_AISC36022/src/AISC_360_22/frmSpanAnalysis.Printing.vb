' Prints the continuous-beam analysis report and rebuilds the per-span load sets used for the
' loading sketch. PrintOutput lets the user pick a printer, then either previews or prints a
' PrintDocument whose PrintPage events go through Print_Output to PrintReport. PrintReport keeps
' its page state in mPageCount across PrintPage calls. Page 0 draws the calc-sheet header, the
' span and load tables (using PrintLoadcase for each load) and the loading image from
' mcBeams_DrawLoads, which DrawLoading must have filled. The results, the force and moment graphs
' and the PrintDeflections block follow on the same page or on a continuation page.
Imports System.Drawing.Imaging.ColorMatrix
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing.Printing


Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ' List of all loads inserted manually + 
    ' custom Combinations


    ' Analysis result used in the Summary


#Region " Report "

    ''' <summary>
    ''' Draws two blocks from the current y downward: each span's maximum deflection, then each
    ''' span's span-to-deflection ratio. Spans 1 to 3 share one row at grid columns 0, 3 and 5, and
    ''' spans 4 and 5 share the next row at columns 0 and 3. y is passed ByRef, so the caller sees
    ''' where the block ended.
    ''' </summary>
    Private Sub PrintDeflections(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' Splits the printable width into ten equal columns, rounded to whole units. A 750-unit
        ' margin width gives 75 per column, so column 3 starts at X + 225.
        Dim xGridColwidth As Integer = CType(e.MarginBounds.Width / 10, Integer)
        Dim xGridCol0 As Integer = e.MarginBounds.X
        Dim xGridCol1 As Single = xGridCol0 + xGridColwidth
        Dim xGridCol2 As Single = xGridCol0 + 2 * xGridColwidth
        Dim xGridCol3 As Single = xGridCol0 + 3 * xGridColwidth
        Dim xGridCol4 As Single = xGridCol0 + 4 * xGridColwidth
        Dim xGridCol5 As Single = xGridCol0 + 5 * xGridColwidth
        Dim xGridCol6 As Single = xGridCol0 + 6 * xGridColwidth
        Dim xGridCol7 As Single = xGridCol0 + 7 * xGridColwidth
        Dim xGridCol8 As Single = xGridCol0 + 8 * xGridColwidth
        Dim xGridCol9 As Single = xGridCol0 + 9 * xGridColwidth

        Dim fontAnalysisOutput As New Font("Courier New", 10, FontStyle.Regular)
        Dim fontAnalysisOutput_bold As New Font("Courier New", 10, FontStyle.Bold)

        ' Calculate the size of the font with this method
        Dim sizfAnalysisOutput As Single = fontAnalysisOutput.GetHeight(e.Graphics)

        Dim sf As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim rf As New RectangleF

        Dim cBm As cBeam
        Dim str As String

        Dim Deflection_ratio As Integer

        Dim scale_Deflect As Double
        ' MaxDeflection is multiplied by 1000 for the mm label and by 12 for the in label.
        If mUnits = "SI" Then scale_Deflect = 1000 Else scale_Deflect = 12

        ' Ratios above this limit are printed as "> 1000" rather than as a number.
        Deflection_ratio = 1000

        If mUnits = "SI" Then
            e.Graphics.DrawString("Maximum span deflections (" & mchrDelta & ")  mm", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
        Else
            e.Graphics.DrawString("Maximum span deflections (" & mchrDelta & ")  in", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
        End If

        ' The loop below only moves y after span 3, so the row for spans 4 and 5 starts one line
        ' lower.
        y = y + sizfAnalysisOutput

        ' numbspans or mcBeams.Count are the same
        For i = 1 To mNumbSpans
            ' Scientific format with two decimals: a deflection of 0.0123 times 1000 gives 12.3,
            ' which prints as 1.23e+1.
            If i = 1 Then
                cBm = mcBeams.Item(1)
                str = mchrDelta & "1=" & (cBm.MaxDeflection * scale_Deflect).ToString("0.00e+0")
                e.Graphics.DrawString(str, fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            End If
            If i = 2 Then
                cBm = mcBeams.Item(2)
                str = mchrDelta & "2=" & (cBm.MaxDeflection * scale_Deflect).ToString("0.00e+0")
                e.Graphics.DrawString(str, fontAnalysisOutput, Brushes.Black, xGridCol3, y)
            End If
            If i = 3 Then
                cBm = mcBeams.Item(3)
                str = mchrDelta & "3=" & (cBm.MaxDeflection * scale_Deflect).ToString("0.00e+0")
                e.Graphics.DrawString(str, fontAnalysisOutput, Brushes.Black, xGridCol5, y)
                ' Span 3 ends the first row; spans 4 and 5 go on the next one.
                y = y + sizfAnalysisOutput
            End If
            If i = 4 Then
                cBm = mcBeams.Item(4)
                str = mchrDelta & "4=" & (cBm.MaxDeflection * scale_Deflect).ToString("0.00e+0")
                e.Graphics.DrawString(str, fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            End If
            If i = 5 Then
                cBm = mcBeams.Item(5)
                str = mchrDelta & "5=" & (cBm.MaxDeflection * scale_Deflect).ToString("0.00e+0")
                e.Graphics.DrawString(str, fontAnalysisOutput, Brushes.Black, xGridCol3, y)
            End If
        Next i
        ' Two line heights separate the deflection values from the ratio block.
        y = y + 2.0 * sizfAnalysisOutput

        e.Graphics.DrawString("Span/" & mchrDelta, fontAnalysisOutput, Brushes.Black, xGridCol0, y)
        y = y + sizfAnalysisOutput

        For i = 1 To mNumbSpans
            If i = 1 Then
                cBm = mcBeams.Item(1)
                ' Span and MaxAbsDeflection are divided unscaled. For example, span 6 with
                ' deflection 0.004 gives 1500, which prints "S1/Δ1 > 1000", while 0.012 gives 500,
                ' which prints "= 500". A zero deflection would make the division meaningless, so
                ' "inf." is printed instead.
                If cBm.MaxAbsDeflection > 0 Then
                    If (cBm.Span / cBm.MaxAbsDeflection) > Deflection_ratio Then
                        str = "S1/" & mchrDelta & "1 > " & Deflection_ratio
                    Else
                        str = "S1/" & mchrDelta & "1 = " & (cBm.Span / cBm.MaxAbsDeflection).ToString("0")
                    End If
                Else
                    str = "S1/" & mchrDelta & "1 = inf."
                End If

                e.Graphics.DrawString(str, fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            End If
            If i = 2 Then
                cBm = mcBeams.Item(2)
                If cBm.MaxAbsDeflection > 0 Then
                    If (cBm.Span / cBm.MaxAbsDeflection) > Deflection_ratio Then
                        e.Graphics.DrawString("S2/" & mchrDelta & "2 > " & Deflection_ratio, fontAnalysisOutput, Brushes.Black, xGridCol3, y)
                    Else
                        e.Graphics.DrawString("S2/" & mchrDelta & "2 = " & (cBm.Span / cBm.MaxAbsDeflection).ToString("0"), fontAnalysisOutput, Brushes.Black, xGridCol3, y)
                    End If
                Else
                    e.Graphics.DrawString("S2/" & mchrDelta & "2 = inf.", fontAnalysisOutput, Brushes.Black, xGridCol3, y)
                End If
            End If
            If i = 3 Then
                cBm = mcBeams.Item(3)
                If cBm.MaxAbsDeflection > 0 Then
                    If (cBm.Span / cBm.MaxAbsDeflection) > Deflection_ratio Then
                        e.Graphics.DrawString("S3/" & mchrDelta & "3 > " & Deflection_ratio, fontAnalysisOutput, Brushes.Black, xGridCol5, y)
                    Else
                        e.Graphics.DrawString("S3/" & mchrDelta & "3 = " & (cBm.Span / cBm.MaxAbsDeflection).ToString("0"), fontAnalysisOutput, Brushes.Black, xGridCol5, y)
                    End If
                Else
                    e.Graphics.DrawString("S3/" & mchrDelta & "3 = inf.", fontAnalysisOutput, Brushes.Black, xGridCol5, y)
                End If
                ' As in the values block, y moves down only after the third span's ratio.
                y = y + sizfAnalysisOutput
            End If
            If i = 4 Then
                cBm = mcBeams.Item(4)
                If cBm.MaxAbsDeflection > 0 Then
                    If (cBm.Span / cBm.MaxAbsDeflection) > Deflection_ratio Then
                        e.Graphics.DrawString("S4/" & mchrDelta & "4 > " & Deflection_ratio, fontAnalysisOutput, Brushes.Black, xGridCol0, y)
                    Else
                        e.Graphics.DrawString("S4/" & mchrDelta & "4 = " & (cBm.Span / cBm.MaxAbsDeflection).ToString("0"), fontAnalysisOutput, Brushes.Black, xGridCol0, y)
                    End If
                Else
                    e.Graphics.DrawString("S4/" & mchrDelta & "4 = inf.", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
                End If
            End If
            If i = 5 Then
                cBm = mcBeams.Item(5)
                If cBm.MaxAbsDeflection > 0 Then
                    If (cBm.Span / cBm.MaxAbsDeflection) > Deflection_ratio Then
                        e.Graphics.DrawString("S5/" & mchrDelta & "5 > " & Deflection_ratio, fontAnalysisOutput, Brushes.Black, xGridCol3, y)
                    Else
                        e.Graphics.DrawString("S5/" & mchrDelta & "5 = " & (cBm.Span / cBm.MaxAbsDeflection).ToString("0"), fontAnalysisOutput, Brushes.Black, xGridCol3, y)
                    End If
                Else
                    e.Graphics.DrawString("S5/" & mchrDelta & "5 = inf.", fontAnalysisOutput, Brushes.Black, xGridCol3, y)
                End If
            End If
        Next i

    End Sub


    ''' <summary>
    ''' IsPrintPreview chooses between the preview dialog and sending the pages straight to the
    ''' printer. If the printer dialog is cancelled, nothing is printed.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)

        Dim myPrintDoc As PrintDocument = New PrintDocument
        ' StandardPrintController sends pages without the printing-progress status dialog.
        myPrintDoc.PrintController = New StandardPrintController

        If dlgPrint.ShowDialog() = DialogResult.OK Then
            myPrintDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: 0.4 in on the left and 0.1 in on the others.
            ' With OriginAtMargins the drawing origin moves to the margin's top-left corner.
            myPrintDoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 10, 10)
            myPrintDoc.OriginAtMargins = True
        Else
            myPrintDoc = Nothing
            Exit Sub
        End If

        ' The handler must be attached before Print or the preview opens, because both raise
        ' PrintPage once for each page.
        AddHandler myPrintDoc.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            dlgPrintPreview.Document = myPrintDoc
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            ' The call blocks until the preview closes. Printing from inside the preview still
            ' reaches Print_Output, because the handler is removed only afterwards.
            dlgPrintPreview.ShowDialog()
        Else
            myPrintDoc.Print()
        End If

        ' Never forget to remove the delegate or we'll 'print' the preview as well
        RemoveHandler myPrintDoc.PrintPage, AddressOf Print_Output

    End Sub

    ''' <summary>
    ''' PrintPage event handler; it passes the page arguments on to PrintReport.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        PrintReport(e)
    End Sub

    ''' <summary>
    ''' Draws one page. PrintDocument calls it again while e.HasMorePages is True. mPageCount = 0
    ''' selects the first page, with the header, the input tables and the loading sketch. Any other
    ''' value selects a continuation page that has only the short header. The results section is
    ''' drawn when there is room for it, and then mPageCount is reset.
    ''' </summary>
    Private Sub PrintReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim xGridColwidth As Integer = CType(e.MarginBounds.Width / 10, Integer)
        Dim xGridCol0 As Integer = e.MarginBounds.X
        Dim xGridCol1 As Single = xGridCol0 + xGridColwidth
        Dim xGridCol2 As Single = xGridCol0 + 2 * xGridColwidth
        Dim xGridCol3 As Single = xGridCol0 + 3 * xGridColwidth
        Dim xGridCol4 As Single = xGridCol0 + 4 * xGridColwidth
        Dim xGridCol5 As Single = xGridCol0 + 5 * xGridColwidth
        Dim xGridCol6 As Single = xGridCol0 + 6 * xGridColwidth
        Dim xGridCol7 As Single = xGridCol0 + 7 * xGridColwidth
        Dim xGridCol8 As Single = xGridCol0 + 8 * xGridColwidth
        Dim xGridCol9 As Single = xGridCol0 + 9 * xGridColwidth

        Dim fontAnalysisOutput As New Font("Courier New", 10, FontStyle.Regular)
        Dim fontAnalysisOutput_bold As New Font("Courier New", 10, FontStyle.Bold)

        ' Calculate the size of the font with this method
        Dim sizfAnalysisOutput As Single = fontAnalysisOutput.GetHeight(e.Graphics)

        Dim y As Single
        Dim yTrailPrev, yTrailNext As Single
        Dim sf As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim rf As New RectangleF
        Dim str As String
        Dim cBm As cBeam
        Dim cBMLoad As cBeamLoad
        ' Scale passed to the shear-force and bending-moment drawing routines.
        Dim scale_BM_SF As Double = 1 / 1000

        Dim SF_u, BM_u, SF_d, BM_d, deflection_u As String
        ' Unit suffixes: SF_u labels the displacement (mm or in), SF_d labels the shear force and
        ' BM_d labels the moments.
        If mUnits = "SI" Then
            SF_u = " mm"
            SF_d = " kN"
            BM_d = " kNm"
        Else
            SF_u = " in"
            SF_d = " kip"
            BM_d = " kip.ft"
        End If

        If mPageCount = 0 Then

            ' If the header routine returns False, the page is left blank and, with HasMorePages
            ' not set, printing ends. Otherwise the body starts at y = 12 * 15 = 180.
            If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
                y = 12 * 15
            Else
                Exit Sub
            End If

            e.Graphics.DrawString("Continuous beam analysis", fontAnalysisOutput_bold, Brushes.Black, xGridCol0, y)
            y = y + sizfAnalysisOutput

            If mUnits = "SI" Then
                str = "Beam sections and span (m)"
            Else
                str = "Beam sections and span (ft)"
            End If
            e.Graphics.DrawString(str, fontAnalysisOutput_bold, Brushes.Black, xGridCol0, y)
            y = y + sizfAnalysisOutput

            ' Builds one text block with spans 1 to 3 on the first line and 4 and 5 after a line
            ' break. It is drawn with a single DrawString, so y then moves three lines to clear
            ' both text lines.
            For i = 1 To mNumbSpans
                Select Case i
                    Case 1
                        str = "1: " & mcBeams(1).description & " Span= " & mcBeams(1).span
                    Case 2
                        str = str & ".   2: " & mcBeams(2).description & " Span= " & mcBeams(2).span
                    Case 3
                        str = str & ".   3: " & mcBeams(3).description & " Span= " & mcBeams(3).span
                    Case 4
                        str = str & vbNewLine & "4: " & mcBeams(4).description & " Span= " & mcBeams(4).span
                    Case 5
                        str = str & ".   5: " & mcBeams(5).description & " Span= " & mcBeams(5).span
                End Select
            Next i
            e.Graphics.DrawString(str, fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            y = y + 3 * sizfAnalysisOutput


            If mUnits = "SI" Then
                str = "Loading (kN, kNm, kN/m)"
            Else
                str = "Loading (kip, kip-ft, kip/ft)"
            End If
            e.Graphics.DrawString(str, fontAnalysisOutput_bold, Brushes.Black, xGridCol0, y)
            y = y + sizfAnalysisOutput

            ' Column headings for the load table. PrintLoadcase writes values under these same
            ' grid columns: P/M in column 2, w1 in 3, w2 in 4, a in 5 and b in 6.
            e.Graphics.DrawString("Beam", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            e.Graphics.DrawString("Type", fontAnalysisOutput, Brushes.Black, xGridCol1, y)
            e.Graphics.DrawString("P/M", fontAnalysisOutput, Brushes.Black, xGridCol2, y)
            e.Graphics.DrawString("w1", fontAnalysisOutput, Brushes.Black, xGridCol3, y)
            e.Graphics.DrawString("w2", fontAnalysisOutput, Brushes.Black, xGridCol4, y)
            e.Graphics.DrawString("a", fontAnalysisOutput, Brushes.Black, xGridCol5, y)
            e.Graphics.DrawString("b", fontAnalysisOutput, Brushes.Black, xGridCol6, y)
            y = y + sizfAnalysisOutput

            For i = 1 To mNumbSpans
                ' "span i" is drawn on the row of that span's first load. Each PrintLoadcase call
                ' moves y down one line, and a span with no loads still takes one blank row.
                cBm = mcBeams.Item(i)
                e.Graphics.DrawString("span " & i, fontAnalysisOutput, Brushes.Black, xGridCol0, y)

                ' Print all loads on this span
                If cBm.cLoads.Count > 0 Then ' this will be true only if user has entered loads
                    For Each cBMLoad In cBm.cLoads ' load data
                        PrintLoadcase(e, y, cBm, cBMLoad)
                    Next
                Else
                    ' print no loads
                    y = y + sizfAnalysisOutput
                End If
            Next


            ' Draw the loading
            y = y + 2.0 * sizfAnalysisOutput

            ' The loading sketch sits at column 1 in a fixed 500 by 80 box. It is drawn from
            ' mcBeams_DrawLoads, which DrawLoading fills.
            yTrailPrev = y


            rf.X = xGridCol1
            rf.Y = yTrailPrev
            rf.Width = 500
            rf.Height = 80

            e.Graphics.DrawImage(DrawCombinationsBMP(rf.Width, rf.Height, mcBeams_DrawLoads, True, True, False), rf)
            y = y + rf.Height
            y = y + 1.0 * sizfAnalysisOutput

        Else
            ' On a continuation page only the short header is drawn, and the results start at the
            ' same y of 180.
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = 12 * 15
        End If

        ' Check whether the Results fit on this page
        If y >= e.MarginBounds.Bottom * 0.5 Then

            ' request new page
            e.HasMorePages = True
            ' Results never start below half the page bottom. In that case another page is
            ' requested, and the next PrintPage call takes the continuation branch because
            ' mPageCount is now non-zero.
            mPageCount += 1

        Else

            ' print the results
            e.Graphics.DrawString("Analysis output", fontAnalysisOutput_bold, Brushes.Black, xGridCol0, y)

            ' These maxima are read from fields set elsewhere, and each value is aligned at grid
            ' column 3.
            y = y + 1.0 * sizfAnalysisOutput
            e.Graphics.DrawString("Maximum Shear force  ", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            e.Graphics.DrawString("= " & mSF_max.ToString("0.00") & SF_d, fontAnalysisOutput, Brushes.Black, xGridCol3, y)

            y = y + sizfAnalysisOutput
            e.Graphics.DrawString("Maximum positive moment", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            e.Graphics.DrawString("= " & mBM_pos_max.ToString("0.00") & BM_d, fontAnalysisOutput, Brushes.Black, xGridCol3, y)

            y = y + sizfAnalysisOutput
            e.Graphics.DrawString("Maximum negative moment", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            e.Graphics.DrawString("= " & mBM_neg_max.ToString("0.00") & BM_d, fontAnalysisOutput, Brushes.Black, xGridCol3, y)

            y = y + sizfAnalysisOutput
            e.Graphics.DrawString("Maximum support moment", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            e.Graphics.DrawString("= " & mBM_support_max.ToString("0.00") & BM_d, fontAnalysisOutput, Brushes.Black, xGridCol3, y)

            y = y + sizfAnalysisOutput
            e.Graphics.DrawString("Maximum displacement  ", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            ' mDy_max uses the same 1000 or 12 scaling as the deflections, e.g. 0.0085 in SI
            ' prints "= 8.50 mm".
            e.Graphics.DrawString("= " & (mDy_max * If(mUnits = "SI", 1000, 12)).ToString("0.00") & SF_u, fontAnalysisOutput, Brushes.Black, xGridCol3, y)

            y = y + 2.0 * sizfAnalysisOutput
            e.Graphics.DrawString("Shear Force", fontAnalysisOutput, Brushes.Black, xGridCol0, y)


            ' display graphs - let's do it from 0
            ' Shear Force
            y = y + 2 * sizfAnalysisOutput
            ' The shear and moment graphs reuse the 500 by 80 box at column 1, and each is placed
            ' at the current y.
            yTrailPrev = y
            rf.X = xGridCol1
            rf.Y = yTrailPrev
            rf.Width = 500
            rf.Height = 80
            e.Graphics.DrawImage(DrawShearforceBMP(rf.Width, rf.Height, scale_BM_SF), rf)
            y = y + rf.Height
            y = y + 2.0 * sizfAnalysisOutput

            ' Bending moment
            e.Graphics.DrawString("Bending moment and displaced shape", fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            y = y + 2.0 * sizfAnalysisOutput
            ' Only Y changes here; X, Width and Height carry over from the shear-force graph.
            yTrailNext = y
            rf.Y = yTrailNext
            e.Graphics.DrawImage(DrawBendingMomentBMP(rf.Width, rf.Height, scale_BM_SF, True), rf)
            y = y + rf.Height
            y = y + 1.0 * sizfAnalysisOutput

            ' Deflection results
            PrintDeflections(e, y)


            ' footer
            y = e.MarginBounds.Bottom - 4.0 * sizfAnalysisOutput
            ' The footers are anchored four line heights above the bottom margin rather than after
            ' the content, so all three lines always sit in the same place.
            e.Graphics.DrawString(Footer1, fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            y = y + sizfAnalysisOutput
            e.Graphics.DrawString(Footer2, fontAnalysisOutput, Brushes.Black, xGridCol0, y)
            y = y + sizfAnalysisOutput
            e.Graphics.DrawString(Footer3, fontAnalysisOutput, Brushes.Black, xGridCol0, y)

            ' Resetting the counter lets the next print or preview run start again with the
            ' first-page layout.
            mPageCount = 0


        End If



    End Sub

    ''' <summary>
    ''' Writes one table row for a single load at the current y, and picks the columns by load type.
    ''' Positions are printed relative to the span start: Dist_a 7.5 on a span with StartOffset 6
    ''' prints 1.5. y is Integer here, so each row advance is rounded to whole units.
    ''' </summary>
    Private Sub PrintLoadcase(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Integer, ByVal bm As cBeam, ByVal ld As cBeamLoad)

        Dim xGridColwidth As Integer = CType(e.MarginBounds.Width / 10, Integer)
        Dim xGridCol0 As Integer = e.MarginBounds.X
        Dim xGridCol1 As Single = xGridCol0 + xGridColwidth
        Dim xGridCol2 As Single = xGridCol0 + 2 * xGridColwidth
        Dim xGridCol3 As Single = xGridCol0 + 3 * xGridColwidth
        Dim xGridCol4 As Single = xGridCol0 + 4 * xGridColwidth
        Dim xGridCol5 As Single = xGridCol0 + 5 * xGridColwidth
        Dim xGridCol6 As Single = xGridCol0 + 6 * xGridColwidth
        Dim xGridCol7 As Single = xGridCol0 + 7 * xGridColwidth
        Dim xGridCol8 As Single = xGridCol0 + 8 * xGridColwidth
        Dim xGridCol9 As Single = xGridCol0 + 9 * xGridColwidth

        Dim fontAnalysisOutput As New Font("Courier New", 10, FontStyle.Regular)

        ' Calculate the size of the font with this method
        Dim sizfAnalysisOutput As Single = fontAnalysisOutput.GetHeight(e.Graphics)

        ' A point load or a moment fills P/M and a. A UDL fills w1, a and b. A trapezoidal load
        ' fills w1, w2, a and b. Any other key draws no values but still moves down a row.
        Select Case ld.Key
            Case TrackBeamLoadType.ePoint
                e.Graphics.DrawString("point", fontAnalysisOutput, Brushes.Black, xGridCol1, y)
                e.Graphics.DrawString(ld.PointValue, fontAnalysisOutput, Brushes.Black, xGridCol2, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, fontAnalysisOutput, Brushes.Black, xGridCol5, y)


            Case TrackBeamLoadType.eMoment
                e.Graphics.DrawString("moment", fontAnalysisOutput, Brushes.Black, xGridCol1, y)
                e.Graphics.DrawString(ld.PointValue, fontAnalysisOutput, Brushes.Black, xGridCol2, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, fontAnalysisOutput, Brushes.Black, xGridCol5, y)

            Case TrackBeamLoadType.eUDL
                e.Graphics.DrawString("UDL", fontAnalysisOutput, Brushes.Black, xGridCol1, y)
                e.Graphics.DrawString(ld.UDL1, fontAnalysisOutput, Brushes.Black, xGridCol3, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, fontAnalysisOutput, Brushes.Black, xGridCol5, y)
                e.Graphics.DrawString(ld.Dist_b - bm.StartOffset, fontAnalysisOutput, Brushes.Black, xGridCol6, y)

            Case TrackBeamLoadType.eTrapz
                e.Graphics.DrawString("Trapz", fontAnalysisOutput, Brushes.Black, xGridCol1, y)
                e.Graphics.DrawString(ld.UDL1, fontAnalysisOutput, Brushes.Black, xGridCol3, y)
                e.Graphics.DrawString(ld.UDL2, fontAnalysisOutput, Brushes.Black, xGridCol4, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, fontAnalysisOutput, Brushes.Black, xGridCol5, y)
                e.Graphics.DrawString(ld.Dist_b - bm.StartOffset, fontAnalysisOutput, Brushes.Black, xGridCol6, y)
        End Select
        y = y + sizfAnalysisOutput
        ' Only this font is created and disposed in this routine.
        fontAnalysisOutput.Dispose()

    End Sub

#End Region

    ''' <summary>
    ''' Builds a fresh cBeam for each span from the span grids, with the span length taken from
    ''' mcBeams. Each span's loads are checked through CheckLoads, using the hasNegativeDistance
    ''' flag. Only when that flag stays False are the results published to mcBeams_DrawLoads and
    ''' drawn in picLoading. The built collection is returned either way.
    ''' </summary>
    Private Function DrawLoading() As Collection
        ' Draw beamsketch
        ' --- as it is in BMBasic_ADMS
        ' --- as it is on the form

        Dim bmLoad1 As New cBeam
        Dim bmLoad2 As New cBeam
        Dim bmLoad3 As New cBeam
        Dim bmLoad4 As New cBeam
        Dim bmLoad5 As New cBeam
        Dim bmLoad As cBeamLoad
        Dim cLoads As Collection
        Dim cBeams_DrawLoads As New Collection

        Dim i As Int16
        Dim ch As Char
        Dim hasNegativeDistance As Boolean = False

        ' Clears any earlier message before the new set of load checks runs.
        DisplayError(lblError, "clear")

        For i = 1 To mNumbSpans

            Select Case i
                Case Is = 1
                    ' Store info on data collection
                    bmLoad1.Span = mcBeams(1).span

                    ' add lead collection to bem
                    cLoads = New Microsoft.VisualBasic.Collection
                    ' The load list for this span is read from its grid, and the beam keeps a
                    ' reference to it.
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan1)
                    bmLoad1.cLoads = cLoads

                    ' Add beam to collection
                    cBeams_DrawLoads.Add(bmLoad1)

                    ' The span number and the shared flag are passed along with the loads. The
                    ' flag is read after every span has been handled.
                    CheckLoads(cLoads, bmLoad1.Span, 1, hasNegativeDistance)

                Case Is = 2
                    bmLoad2.Span = mcBeams(2).span

                    cLoads = New Microsoft.VisualBasic.Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan2)
                    bmLoad2.cLoads = cLoads


                    ' Add beam to collection
                    cBeams_DrawLoads.Add(bmLoad2)

                    CheckLoads(cLoads, bmLoad2.Span, 2, hasNegativeDistance)

                Case Is = 3
                    bmLoad3.Span = mcBeams(3).span

                    cLoads = New Microsoft.VisualBasic.Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan3)

                    bmLoad3.cLoads = cLoads


                    ' Add beam to collection
                    cBeams_DrawLoads.Add(bmLoad3)

                    CheckLoads(cLoads, bmLoad3.Span, 3, hasNegativeDistance)

                Case Is = 4
                    bmLoad4.Span = mcBeams(4).span

                    cLoads = New Microsoft.VisualBasic.Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan4)
                    bmLoad4.cLoads = cLoads

                    ' Add beam to collection
                    cBeams_DrawLoads.Add(bmLoad4)

                    CheckLoads(cLoads, bmLoad4.Span, 4, hasNegativeDistance)

                Case Is = 5
                    bmLoad5.Span = mcBeams(5).span

                    cLoads = New Microsoft.VisualBasic.Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan5)
                    bmLoad5.cLoads = cLoads

                    ' Add beam to collection
                    cBeams_DrawLoads.Add(bmLoad5)

                    CheckLoads(cLoads, bmLoad5.Span, 5, hasNegativeDistance)

            End Select
        Next


        ' Draw loading diagram
        If Not hasNegativeDistance Then

            ' This is the collection the printed report draws its loading sketch from, so it is
            ' replaced only when the check has passed.
            mcBeams_DrawLoads = cBeams_DrawLoads

            ' Total length is the sum of all span lengths, e.g. 6 + 4.5 + 6 = 16.5, and it is set
            ' before the diagram is drawn.
            mTotalLength = 0
            For i = 1 To mNumbSpans
                mTotalLength += mcBeams.Item(i).span
            Next

            ' Draw the loading
            picLoading.Image = DrawCombinationsBMP(picLoading.Width, picLoading.Height, cBeams_DrawLoads, False, False, False)

        End If


        Return cBeams_DrawLoads
    End Function

    ''' <summary>
    ''' Refills a grid from a load collection, one row per load in collection order. The six cells
    ''' are: description, point value, w1, w2, a and b. Cells a load type does not use get a single
    ''' space.
    ''' </summary>
    Private Sub LoadGridFromCollection_nu(ByVal cLoads As Microsoft.VisualBasic.Collection, ByVal dgv As DataGridView)

        ' load data from a collection class into the datagrid
        Dim bmLoad As cBeamLoad
        Dim idx As Int16
        Dim ex As Exception

        ' If the rows cannot be cleared, the routine exits and leaves the grid as it was.
        Try
            dgv.Rows.Clear()

        Catch ex
            Exit Sub
        End Try


        idx = 0
        ' idx counts up from 0, so each row is inserted after the previous one, keeping the
        ' collection's order.
        For Each bmLoad In cLoads
            Select Case bmLoad.Key
                ' Point loads and moments share one layout, with the value in the second cell and
                ' only the a distance.
                Case TrackBeamLoadType.ePoint, _
                     TrackBeamLoadType.eMoment
                    dgv.Rows.Insert(idx, bmLoad.Description, bmLoad.PointValue, " ", " ", bmLoad.Dist_a, " ")
                Case TrackBeamLoadType.eUDL
                    dgv.Rows.Insert(idx, bmLoad.Description, " ", bmLoad.UDL1, " ", bmLoad.Dist_a, bmLoad.Dist_b)
                Case TrackBeamLoadType.eTrapz
                    dgv.Rows.Insert(idx, bmLoad.Description, " ", bmLoad.UDL1, bmLoad.UDL2, bmLoad.Dist_a, bmLoad.Dist_b)
            End Select
            idx += 1
        Next

    End Sub

End Class
End Namespace
