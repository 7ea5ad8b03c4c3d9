' Prints a continuous-beam analysis report and turns the per-span load grids into load collections
' that are checked before use. PrintReport is called once per printed page and uses mPageCount to
' choose between the full first page and a continuation page, resetting it to zero once the report
' is complete. PrintLoadcase writes one row of the loading table and advances the caller's line
' position. DrawLoading and LoadCollectionFromGrid read the grids and pass the loads to
' CheckLoads, which shares one ByRef error flag across calls. Only a load set with no errors
' reaches mcBeams_DrawLoads, which PrintReport later draws.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    '
    '
    'used for printing
    '
    '
    Private Sub PrintReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Draws one report page from the PrintPage event. On the first page it prints the header,
        ' the beam and loading tables and the loading picture. If less than the top half of the
        ' page is used it then prints the results, the diagrams and the footer. Otherwise it asks
        ' for another page and prints them there.
        Dim span_i As Integer
        Dim ld_j As cBeamLoad               'load object
        Dim bm_p As cBeam                   'beam object
        Dim str1 As String
        Dim LengthUnits As String
        Dim ForceUnits As String
        Dim BMUnits As String
        '
        Dim LeftMargin As Integer = e.MarginBounds.X
        '
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        ' Columns are tenths of the margin width, so with a left margin of 100 and a width of 650
        ' the width rounds to 65 and col3 sits at 295. PrintLoadcase uses the same grid so its
        ' values line up under these headings.
        Dim col1 As Single = LeftMargin + colWidth
        Dim col2 As Single = LeftMargin + 2 * colWidth
        Dim col3 As Single = LeftMargin + 3 * colWidth
        Dim col4 As Single = LeftMargin + 4 * colWidth
        Dim col5 As Single = LeftMargin + 5 * colWidth
        Dim col6 As Single = LeftMargin + 6 * colWidth
        Dim col7 As Single = LeftMargin + 7 * colWidth
        Dim col8 As Single = LeftMargin + 8 * colWidth
        Dim col9 As Single = LeftMargin + 9 * colWidth
        Dim printFont = New Font("Courier New", 10, FontStyle.Regular)
        Dim boldFont = New Font("Courier New", 10, FontStyle.Bold)
        ' LineHeight is the single step used for all vertical spacing on the page.
        Dim LineHeight As Single = printFont.GetHeight(e.Graphics)
        Dim yPos As Single

        Dim dims As SizeF = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim rect As RectangleF = Nothing
        Dim height As Single
        Dim Stub As Double = 0.001      '1mm absolute or no stub actually used on this sheet.

        ' The unit suffixes only label the output values. Any setting other than "SI" gives the
        ' imperial labels.
        If mUnits = "SI" Then
            LengthUnits = " mm"
            ForceUnits = " kN"
            BMUnits = " kNm"
        Else
            LengthUnits = " in"
            ForceUnits = " kip"
            BMUnits = " kip.ft"
        End If

        'if first page of a new report
        If mPageCount = 0 Then
            'print the 'new page' header
            If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
                ' The header takes the top of the sheet, so page content starts at a fixed 180
                ' units.
                yPos = 180
            Else
                ' If the header cannot be printed, the fonts are released and HasMorePages stays
                ' unset, so the print job ends with this page.
                printFont.Dispose()
                boldFont.Dispose()
                Exit Sub
            End If

            e.Graphics.DrawString("Continuous beam analysis", boldFont, Brushes.Black, LeftMargin, yPos)
            yPos = yPos + LineHeight

            If mUnits = "SI" Then
                str1 = "Beam sections and span (m)"
            Else
                str1 = "Beam sections and span (ft)"
            End If

            e.Graphics.DrawString(str1, boldFont, Brushes.Black, LeftMargin, yPos)
            yPos = yPos + LineHeight

            ' Builds the span summary as one string. Spans 1 to 3 share a line separated by ".
            ' ", and span 4 starts a second line with vbCrLf. Span numbers above 5 match no case
            ' and are not listed.
            For span_i = 1 To mNumbSpans
                Select Case span_i
                    ' The first span replaces the earlier "Beam sections" heading that is still
                    ' held in str1, rather than appending to it.
                    Case 1
                        str1 = "1: " & mcBeams(1).description & " Span= " & mcBeams(1).span
                    Case 2
                        str1 = str1 & ".   " & "2: " & mcBeams(2).description & " Span= " & mcBeams(2).span
                    Case 3
                        str1 = str1 & ".   " & "3: " & mcBeams(3).description & " Span= " & mcBeams(3).span
                    Case 4
                        str1 = str1 & vbCrLf & "4: " & mcBeams(4).description & " Span= " & mcBeams(4).span
                    Case 5
                        str1 = str1 & ".   " & "5: " & mcBeams(5).description & " Span= " & mcBeams(5).span
                End Select
            Next

            e.Graphics.DrawString(str1, printFont, Brushes.Black, LeftMargin, yPos)
            ' Three line steps leave room for the possible second summary line plus a blank line.
            yPos = yPos + 3 * LineHeight

            If mUnits = "SI" Then
                str1 = "Loading (kN, kNm, kN/m)"
            Else
                str1 = "Loading (kip, kip-ft, kip/ft)"
            End If

            e.Graphics.DrawString(str1, boldFont, Brushes.Black, LeftMargin, yPos)
            yPos = yPos + LineHeight

            ' Column headings for the loading table. P/M holds point or moment values, w1 and w2
            ' hold distributed intensities, and a and b hold distances.
            e.Graphics.DrawString("Beam", printFont, Brushes.Black, LeftMargin, yPos)
            e.Graphics.DrawString("Type", printFont, Brushes.Black, col1, yPos)
            e.Graphics.DrawString("P/M", printFont, Brushes.Black, col2, yPos)
            e.Graphics.DrawString("w1", printFont, Brushes.Black, col3, yPos)
            e.Graphics.DrawString("w2", printFont, Brushes.Black, col4, yPos)
            e.Graphics.DrawString("a", printFont, Brushes.Black, col5, yPos)
            e.Graphics.DrawString("b", printFont, Brushes.Black, col6, yPos)
            yPos = yPos + LineHeight
            '
            For span_i = 1 To mNumbSpans
                ' The "span n" label shares a line with the span's first load. PrintLoadcase
                ' advances yPos after each load, and a span with no loads still uses one line.
                bm_p = mcBeams(span_i)
                e.Graphics.DrawString("span " & span_i, printFont, Brushes.Black, LeftMargin, yPos)
                If bm_p.cLoads.Count > 0 Then
                    For Each ld_j In bm_p.cLoads
                        ' yPos is a Single passed to an Integer ByRef parameter, so it comes back
                        ' rounded to a whole unit after each load row.
                        PrintLoadcase(e, yPos, bm_p, ld_j)
                    Next ' load in beam
                Else
                    yPos = yPos + LineHeight
                End If
            Next ' beam


            'draw loading on a picturebox
            yPos = yPos + 2 * LineHeight
            ' The loading picture is 500 by 80 units at col1. It is drawn from mcBeams_DrawLoads,
            ' which DrawLoading sets only after a load set passes every check.
            height = yPos
            rect.X = col1
            rect.Y = height
            rect.Width = 500
            rect.Height = 80
            e.Graphics.DrawImage(DrawCombinationsBMP(rect.Width, rect.Height, mcBeams_DrawLoads, True, True, False), rect)
            yPos = yPos + rect.Height
            yPos = yPos + 1 * LineHeight
        Else ' new page but not first page
            ' A page after the first prints only the continuation header and starts at the same
            ' 180 offset. It therefore always falls below the half-page test and prints the
            ' results.
            PrintCalcSheetContinuationHeaderNET(e, False)
            yPos = 180
        End If
        '
        '*******************************************************
        'print analysis output text
        '********************************************************
        'if not enought room on current print page for reaction header then
        'signal a new page and pix will be printed on next print page.
        '
        If yPos >= 0.5 * e.MarginBounds.Bottom Then
            ' If the first page is already half full, HasMorePages asks for another PrintPage
            ' call. Raising mPageCount sends that call to the continuation branch, where the
            ' results are printed. For example, with MarginBounds.Bottom of 1000, the results move
            ' to a new page once yPos reaches 500.
            e.HasMorePages = True
            mPageCount = mPageCount + 1
            printFont.Dispose()
            boldFont.Dispose()
            Exit Sub
            'otherwise print the reactions in the current print page
        Else
            e.Graphics.DrawString("Analysis output", boldFont, Brushes.Black, LeftMargin, yPos)
            yPos = yPos + 1 * LineHeight

            e.Graphics.DrawString("Maximum Shear force  ", printFont, Brushes.Black, LeftMargin, yPos)
            ' Each result value goes in col3 to the right of its label, with two decimals and the
            ' matching unit suffix.
            e.Graphics.DrawString("= " & mSF_max.ToString("0.00") & ForceUnits, printFont, Brushes.Black, col3, yPos)
            yPos = yPos + LineHeight
            e.Graphics.DrawString("Maximum positive moment", printFont, Brushes.Black, LeftMargin, yPos)
            e.Graphics.DrawString("= " & mBM_pos_max.ToString("0.00") & BMUnits, printFont, Brushes.Black, col3, yPos)
            yPos = yPos + LineHeight
            e.Graphics.DrawString("Maximum negative moment", printFont, Brushes.Black, LeftMargin, yPos)
            e.Graphics.DrawString("= " & mBM_neg_max.ToString("0.00") & BMUnits, printFont, Brushes.Black, col3, yPos)
            yPos = yPos + LineHeight
            e.Graphics.DrawString("Maximum support moment", printFont, Brushes.Black, LeftMargin, yPos)
            e.Graphics.DrawString("= " & mBM_support_max.ToString("0.00") & BMUnits, printFont, Brushes.Black, col3, yPos)
            yPos = yPos + LineHeight
            e.Graphics.DrawString("Maximum displacement  ", printFont, Brushes.Black, LeftMargin, yPos)
            ' The stored displacement (m or ft) is shown in mm or in, so 0.0125 m prints as 12.50
            ' in SI.
            e.Graphics.DrawString("= " & (mDy_max * If(mUnits = "SI", 1000, 12)).ToString("0.00") & LengthUnits, printFont, Brushes.Black, col3, yPos)
            yPos = yPos + 2 * LineHeight
            '
            'draw the shear force diagram
            'print the shear force diagram to a picturebox
            e.Graphics.DrawString("Shear Force", printFont, Brushes.Black, LeftMargin, yPos)
            yPos = yPos + 2 * LineHeight
            height = yPos
            rect.X = col1
            rect.Y = height
            rect.Width = 500
            rect.Height = 80
            ' The shear-force diagram uses the same 500 by 80 box at col1 as the loading picture.
            ' Stub is passed through to the diagram drawing.
            e.Graphics.DrawImage(DrawShearforceBMP(rect.Width, rect.Height, Stub), rect)
            yPos = yPos + rect.Height
            yPos = yPos + 2 * LineHeight
            '
            'draw the bending moment diagram
            e.Graphics.DrawString("Bending moment and displaced shape", printFont, Brushes.Black, LeftMargin, yPos)
            yPos = yPos + 2 * LineHeight
            height = yPos
            ' Only Y changes here. The bending-moment diagram reuses the X, width and height set
            ' for the shear diagram.
            rect.Y = height
            e.Graphics.DrawImage(DrawBendingMomentBMP(rect.Width, rect.Height, Stub, True), rect)
            yPos = yPos + rect.Height
            yPos = yPos + 1 * LineHeight
            'print the deflections along the beam(s)
            PrintDeflections(e, yPos)
            ' The footer is placed from the bottom margin rather than from yPos, so its position
            ' does not depend on how far the deflections ran.
            yPos = e.MarginBounds.Bottom - 4 * LineHeight
            e.Graphics.DrawString(General1.Footer1, printFont, Brushes.Black, LeftMargin, yPos)
            yPos = yPos + LineHeight
            e.Graphics.DrawString(General1.Footer2, printFont, Brushes.Black, LeftMargin, yPos)
            yPos = yPos + LineHeight
            e.Graphics.DrawString(General1.Footer3, printFont, Brushes.Black, LeftMargin, yPos)

            ' Resetting the counter makes the next print job start again with the first-page
            ' header. HasMorePages is left unset, so printing stops here.
            mPageCount = 0

        End If
        printFont.Dispose()
        boldFont.Dispose()

    End Sub
    '
    Private Sub PrintLoadcase(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Integer, _
                ByVal bm As cBeam, ByVal ld As cBeamLoad)
        '*******************************
        'PRINT ONE LOAD
        'y = ref to current line position on print page
        Dim LeftMargin As Integer = e.MarginBounds.X
        ' Rebuilds the same ten-column grid as PrintReport so each value falls under its table
        ' heading.
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim col1 As Single = LeftMargin + colWidth
        Dim col2 As Single = LeftMargin + 2 * colWidth
        Dim col3 As Single = LeftMargin + 3 * colWidth
        Dim col4 As Single = LeftMargin + 4 * colWidth
        Dim col5 As Single = LeftMargin + 5 * colWidth
        Dim col6 As Single = LeftMargin + 6 * colWidth
        Dim col7 As Single = LeftMargin + 7 * colWidth
        Dim col8 As Single = LeftMargin + 8 * colWidth
        Dim col9 As Single = LeftMargin + 9 * colWidth
        Dim PrintFont = New Font("Courier New", 10, FontStyle.Regular)
        Dim LineHeight As Single = PrintFont.GetHeight(e.Graphics)
        ' The load Key chooses which columns are filled. A Key outside 1 to 4 prints nothing on
        ' the row, but the line still advances.
        Select Case ld.Key
            Case 1                                                  '1=point load
                e.Graphics.DrawString("point", PrintFont, Brushes.Black, col1, y)
                e.Graphics.DrawString(ld.PointValue, PrintFont, Brushes.Black, col2, y)
                ' Distances are printed after subtracting the beam's StartOffset. For example,
                ' Dist_a of 3.5 with a StartOffset of 1.0 prints as 2.5.
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, PrintFont, Brushes.Black, col5, y)
            Case 2                                                  '2=moment
                e.Graphics.DrawString("moment", PrintFont, Brushes.Black, col1, y)
                e.Graphics.DrawString(ld.PointValue, PrintFont, Brushes.Black, col2, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, PrintFont, Brushes.Black, col5, y)
            Case 3                                                  '3=udl
                e.Graphics.DrawString("UDL", PrintFont, Brushes.Black, col1, y)
                e.Graphics.DrawString(ld.UDL1, PrintFont, Brushes.Black, col3, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, PrintFont, Brushes.Black, col5, y)
                e.Graphics.DrawString(ld.Dist_b - bm.StartOffset, PrintFont, Brushes.Black, col6, y)
            Case 4                                                  '4=trapezoidal
                e.Graphics.DrawString("Trapz", PrintFont, Brushes.Black, col1, y)
                e.Graphics.DrawString(ld.UDL1, PrintFont, Brushes.Black, col3, y)
                e.Graphics.DrawString(ld.UDL2, PrintFont, Brushes.Black, col4, y)
                e.Graphics.DrawString(ld.Dist_a - bm.StartOffset, PrintFont, Brushes.Black, col5, y)
                e.Graphics.DrawString(ld.Dist_b - bm.StartOffset, PrintFont, Brushes.Black, col6, y)
        End Select
        ' Advances the caller's line position, so the next load prints on the following row.
        y = y + LineHeight
        PrintFont.Dispose()
    End Sub
    '
    '
    '
    Private Function DrawLoading() As Collection
        '***************************************************
        'draw the loads on the beam before sending to calculation module
        '
        Dim span_i As Short
        ' Uses a separate cBeam for each span so that every entry added to cBeams is its own
        ' object with its own span and loads.
        Dim tBeam As New cBeam
        Dim tBeam1 As New cBeam
        Dim tBeam2 As New cBeam
        Dim tBeam3 As New cBeam
        Dim tBeam4 As New cBeam
        Dim cLoads As Collection
        Dim cBeams As New Collection    'collection of beams and loads to be passed to the drawing module
        ' HaveError is shared ByRef with every CheckLoads call. Any failing span leaves it True,
        ' because CheckLoads never resets it.
        Dim HaveError As Boolean = False
        '
        DisplayError(lblError, "clear")
        '
        For span_i = 1 To mNumbSpans

            ' Each span reads its own grid, dgvSpan1 to dgvSpan5, and takes its length from
            ' mcBeams. Span numbers above 5 add nothing.
            Select Case span_i
                Case 1
                    tBeam.span = mcBeams(1).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan1)
                    tBeam.cLoads = cLoads
                    cBeams.Add(tBeam)
                    CheckLoads(cLoads, tBeam.span, span_i, HaveError)
                Case 2
                    tBeam1.span = mcBeams(2).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan2)
                    tBeam1.cLoads = cLoads
                    cBeams.Add(tBeam1)
                    CheckLoads(cLoads, tBeam1.span, span_i, HaveError)
                Case 3
                    tBeam2.span = mcBeams(3).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan3)
                    tBeam2.cLoads = cLoads
                    cBeams.Add(tBeam2)
                    CheckLoads(cLoads, tBeam2.span, span_i, HaveError)
                Case 4
                    tBeam3.span = mcBeams(4).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan4)
                    tBeam3.cLoads = cLoads
                    cBeams.Add(tBeam3)
                    CheckLoads(cLoads, tBeam3.span, span_i, HaveError)
                Case 5
                    tBeam4.span = mcBeams(5).span
                    cLoads = New Collection
                    cLoads = BuildLoadCollectionFromDGV(dgvSpan5)
                    tBeam4.cLoads = cLoads
                    cBeams.Add(tBeam4)
                    CheckLoads(cLoads, tBeam4.span, span_i, HaveError)
            End Select
        Next

        ' The drawing state and the preview change only when every span passed its checks. After
        ' an error, the previous mcBeams_DrawLoads and picture stay in place.
        If Not HaveError Then

            ' PrintReport uses this collection for the printed loading picture.
            mcBeams_DrawLoads = cBeams

            'picture loading to large picturebox
            '
            mTotalLength = 0
            For span_i = 1 To mNumbSpans
                ' The total length is the sum of the span lengths from mcBeams, for example 4 + 6
                ' + 5 = 15 for three spans.
                mTotalLength += mcBeams(span_i).span
            Next
            picLoading.Image = DrawCombinationsBMP(picLoading.Width, picLoading.Height, cBeams, False, False, False)
            'cBeams_DrawLoads will be used to draw mBMp, BM diagram and displaced self
        End If

        ' The collection is returned even when a check failed, so callers cannot tell from the
        ' result alone whether the loads were accepted.
        Return cBeams

    End Function
    '
    Private Sub LoadGridFromCollection_nu(ByVal cLoads As Collection, ByVal dgv As DataGridView)
        '***********************************
        'load the dgv of loads from the cLoads collection
        Dim ld_i As Short                       'loop counter
        ' Fills a load grid from a collection, one row per load in collection order. Column 0
        ' holds the description, 1 the point or moment value, 2 and 3 the intensities, and 4 and 5
        ' the distances.
        Dim ld_j As cBeamLoad
        '
        Try
            ' If clearing the grid throws, the method returns and leaves the grid as it was.
            dgv.Rows.Clear()
        Catch ex As Exception
            Exit Sub
        End Try
        '
        ld_i = 0
        For Each ld_j In cLoads
            Select Case ld_j.Key
                Case 1, 2    'point, moment
                    ' Columns that do not apply to the load type are filled with a single space.
                    dgv.Rows.Insert(ld_i, ld_j.Description, ld_j.PointValue, " ", " ", ld_j.Dist_a, " ")
                Case 3    'udl
                    dgv.Rows.Insert(ld_i, ld_j.Description, " ", ld_j.UDL1, " ", ld_j.Dist_a, ld_j.Dist_b)
                Case 4    'trapz
                    dgv.Rows.Insert(ld_i, ld_j.Description, " ", ld_j.UDL1, ld_j.UDL2, ld_j.Dist_a, ld_j.Dist_b)
            End Select
            ld_i = ld_i + 1
        Next
        '
    End Sub
    '
    Private Sub LoadCollectionFromGrid(ByRef dgv As DataGridView, ByRef cLoads As Collection, ByVal spanL As Double, _
                ByVal spannumber As Short)
        '*********************************
        'transfer the data held in the dgv for spannumber to the
        'load collection held in memeory
        '
        Dim col As Short
        ' Loads are built in cTemp so that the caller's collection changes only when every row
        ' passes CheckLoads.
        Dim cTemp As New Collection
        Dim HaveError As Boolean = False
        Dim ld As cBeamLoad
        '
        DisplayError(lblError, "CLEAR")
        '
        With dgv
            For row As Short = 0 To dgv.RowCount - 1
                ld = New cBeamLoad
                ' Index is the grid row plus one. CheckLoads uses it for the row number in its
                ' messages, and it also becomes the collection key.
                ld.Index = row + 1
                ld.Description = dgv.Rows(row).Cells(0).Value.ToString

                ' Only the exact texts "point", "moment", "UDL" and "trapz." set a Key. Note that
                ' the trapezoidal text includes the trailing full stop.
                Select Case ld.Description
                    Case "point"
                        ld.Key = 1                                             '1=point load
                    Case "moment"
                        ld.Key = 2                                      '2=moment
                    Case "UDL"
                        ld.Key = 3                                      '3=udl
                    Case "trapz."
                        ld.Key = 4                                     '4=trapezoidal
                End Select
                'each DGV has 0 description of load 1 value, 2 udl1, 3 udl2, 4 dist_a and 5 dist_b
                col = 1
                ' Val reads the leading number of the cell text and gives 0 for text that does not
                ' start with a number. For example, "12.5kN" reads as 12.5.
                ld.PointValue = Val(DGV_GetCellContents(dgv, row, col))
                col = 2
                ld.UDL1 = Val(DGV_GetCellContents(dgv, row, col))
                col = 3
                ld.UDL2 = Val(DGV_GetCellContents(dgv, row, col))
                col = 4
                ld.Dist_a = Val(DGV_GetCellContents(dgv, row, col))
                col = 5
                ld.Dist_b = Val(DGV_GetCellContents(dgv, row, col))
                cTemp.Add(ld)
            Next
        End With
        '
        CheckLoads(cTemp, spanL, spannumber, HaveError)
        'if no error then transfer the temp collection to the passed collection
        If Not HaveError Then
            ' On success the ByRef cLoads is replaced by a new collection keyed by Index. On
            ' failure the caller's collection is left untouched, and the messages have already
            ' been sent to lblError.
            cLoads = New Collection
            For Each ld In cTemp
                cLoads.Add(ld, ld.Index)
            Next
        End If

    End Sub
    '
    Private Sub CheckLoads(ByVal col As Collection, ByVal spanL As Double, ByVal span_i As Short, ByRef HaveError As Boolean)
        '*****************************************
        'check the entered data in one loadcase for logic errors
        'col = load collection
        'spanL = length of the span
        'span_i = the number of the span i.e. span 1 then span_i = 1
        Dim row As Short
        ' Checks every load and reports every failing test, so one row can produce several
        ' messages. HaveError is only ever set to True and never cleared.
        Dim ld1 As cBeamLoad
        For Each ld1 In col
            ' Loads from LoadCollectionFromGrid have Index = grid row + 1, so grid row 0 is
            ' reported as Row 1.
            row = ld1.Index                              'row of grid
            Select Case ld1.Key
                Case 1, 2                                   'point or moment
                    ' A point load or moment needs 0 <= Dist_a <= spanL and a non-zero value. A
                    ' negative value passes.
                    If ld1.Dist_a < 0 Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " distance a < zero")
                        HaveError = True
                    End If
                    If ld1.Dist_a > spanL Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " distance a > span")
                        HaveError = True
                    End If
                    If ld1.PointValue = 0 Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " load value = zero")
                        HaveError = True
                    End If
                ' Every Key other than 1 and 2, not just 3 and 4, gets the distributed-load
                ' checks.
                Case Else                                  'UDL,trapezoidal
                    If ld1.Dist_a < 0 Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " distance a < zero")
                        HaveError = True
                    End If
                    If ld1.Dist_a > spanL Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " distance a > span")
                        HaveError = True
                    End If
                    If ld1.Dist_b < 0 Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " distance b < zero")
                        HaveError = True
                    End If
                    ' Both ends must lie within the span and a must not exceed b. For example, on
                    ' a span of 6, a = 2 and b = 7 fails with "distance b > span". a = b is
                    ' accepted.
                    If ld1.Dist_b > spanL Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " distance b > span")
                        HaveError = True
                    End If
                    If ld1.Dist_a > ld1.Dist_b Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " distance a > distance b")
                        HaveError = True
                    End If
                    ' The load is rejected only when both intensities are zero. A trapezoid that
                    ' starts or ends at zero is allowed.
                    If ld1.UDL1 = 0 And ld1.UDL2 = 0 Then
                        DisplayError(lblError, "Span " & span_i & " Row " & row & " load value = zero")
                        HaveError = True
                    End If
            End Select
        Next
        '
    End Sub
    '
End Class
