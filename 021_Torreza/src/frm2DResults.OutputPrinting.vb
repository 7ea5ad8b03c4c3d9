' Prints the 2D frame results through a PrintDocument whose PrintPage events are handled by
' Print_Output, a page-by-page state machine keyed on the shared field mPageNumber. PrintOutput
' resets that state, shows the print dialog and then either previews or prints. Each page event
' calls one section routine, and it moves to the next section only when mPageCount is 0.
' print_output_file draws the calculation-sheet header and run details on the first page, then
' starts the node listing. Print_Plot_nu draws a diagram for each member from a member-by-point
' value array, offset at right angles to the member.
Imports System.IO
Imports System.Drawing.Printing

Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form


    Private Sub Print_Plot_nu(ByVal flgValues As Boolean, ByRef PlotData(,) As Double)
        '   Plots pressure plots for sorted data values in array PlotData
        '	   e.g. stresses, displacements, forces
        Dim p As Object
        ' Member indexes the collection and PlotData from 1, while Counter runs from 0 to g2DNpts
        ' inclusive, giving g2DNpts + 1 stations per member.
        Dim Member As Short
        Dim Counter As Short
        p = New Object
        Dim SF As Double
        Dim MaxPress As Double
        Dim MaxMember As Double
        ' The first pass finds the largest absolute value over all members so that every diagram
        ' shares one scale.
        MaxPress = 0
        For Member = 1 To mod2D.gcolMembers.Count
            For Counter = 0 To mod2D.g2DNpts
                If Math.Abs(PlotData(Member, Counter)) > MaxPress Then MaxPress = Math.Abs(PlotData(Member, Counter))
            Next
        Next
        ' When every value is zero, SF is 0, so the diagram lies on the member and no division by
        ' zero occurs.
        If MaxPress = 0 Then
            SF = 0
        Else
            ' SF makes the largest value plot at mScaleFactor times one twentieth of the drawing
            ' width. For example, with a width of 2000, mScaleFactor 1 and MaxPress 50, SF is 2,
            ' so a value of 50 is drawn 100 units from the member.
            SF = mScaleFactor * p.ScaleWidth / (20 * MaxPress)
        End If

        Dim Xn, Xfinal, Yfinal, X1, X2, Y1, Y2, ds, MemLength As Double
        Dim Xpath As Object
        Dim Ypath As Object
        Dim Px As Object
        Dim Py As Object
        Dim Member2 As CMember
        '   loop around plots for each member
        For Member = 1 To mod2D.gcolMembers.Count
            ReDim Xpath(mod2D.g2DNpts)
            ReDim Ypath(mod2D.g2DNpts)
            ReDim Px(mod2D.g2DNpts)
            ReDim Py(mod2D.g2DNpts)
            Member2 = New CMember
            Member2 = mod2D.gcolMembers.Item(Member)
            X1 = Member2.startNX
            Y1 = mod2D.gcolMembers.Item(Member).startNY
            X2 = mod2D.gcolMembers.Item(Member).endNX
            Y2 = mod2D.gcolMembers.Item(Member).endNY
            Xfinal = X2 - X1
            Yfinal = Y2 - Y1
            MemLength = mod2D.gcolMembers.Item(Member).Length
            ' Counter * ds / MemLength reduces to Counter / g2DNpts, so the stations divide the
            ' member into equal steps from its start node to its end node.
            ds = MemLength / mod2D.g2DNpts

            '  find path of line
            For Counter = 0 To mod2D.g2DNpts
                Xpath(Counter) = X1 + Xfinal * Counter * ds / MemLength
                Ypath(Counter) = Y1 + Yfinal * Counter * ds / MemLength
                ' (-Yfinal, Xfinal) / MemLength is the unit normal, which is the member direction
                ' turned a quarter turn anticlockwise. For a member from (0,0) to (10,0) with a
                ' value of 3 and SF 1, the offset point is (x, 3).
                Px(Counter) = Xpath(Counter) - SF * PlotData(Member, Counter) * Yfinal / MemLength
                Py(Counter) = Ypath(Counter) + SF * PlotData(Member, Counter) * Xfinal / MemLength

                ' Each station gets a line from the member to its offset point, and only the two
                ' end stations can also get a value label, formatted to one decimal place.
                If Counter = 0 Or Counter = g2DNpts Then
                    p.Line(Xpath(Counter), Ypath(Counter), Px(Counter), Py(Counter))
                    If flgValues = True Then
                        p.Print(Format(PlotData(Member, Counter), "0.0"))
                    End If
                Else    ' draw in between points
                    p.Line (Xpath(Counter), Ypath(Counter), Px(Counter), Py(Counter))
                End If
                ' Joining each offset point to the one before it draws the outline of the diagram.
                If Counter > 0 Then
                    p.Line (Px(Counter - 1), Py(Counter - 1), Px(Counter), Py(Counter))
                End If
            Next Counter
        Next Member
    End Sub

    Private Sub PrintOutput()
        ' Both counters are cleared so that every preview or print job starts with the first-page
        ' section.
        mPageNumber = 0
        mPageCount = 0
        Dim doc As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the default page-progress dialog.
        doc.PrintController = New System.Drawing.Printing.StandardPrintController
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            doc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' The margins are left, right, top and bottom in hundredths of an inch, and
            ' OriginAtMargins moves the drawing origin to the top-left margin corner.
            doc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            doc.OriginAtMargins = True
        Else
            ' If the dialog is cancelled, nothing is printed and the handler is never attached.
            doc = Nothing
            Exit Sub
        End If
        AddHandler doc.PrintPage, AddressOf Print_Output
        If mIsPrintPreview = True Then
            PrintPreviewDialog1.Document = doc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            doc.Print()
        End If
        ' The handler is detached once preview or printing returns. The page state machine lives
        ' in Print_Output.
        RemoveHandler doc.PrintPage, AddressOf Print_Output
Cleanup:
        ' The wait cursor set by Print_Output is restored here. The cancel path exits before this
        ' line.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' This event is raised for each page that is rendered.

        Me.Cursor = Cursors.WaitCursor
        'calculate the dimensions of the printable area in the Graphics object
        'PrintDocument.MarginBounds gives the area within the margins

        Dim oFont As System.Drawing.Font
        Dim YPosition As Single
        Dim lineheight As Single
        Dim MarginSpace As RectangleF


        ' mPageNumber selects the section for this page. When the section leaves mPageCount at 0,
        ' the state advances and HasMorePages is set so that a further PrintPage event follows.
        ' When mPageCount is nonzero, the state stays the same and HasMorePages keeps whatever
        ' value the section gave it.
        If mPageNumber = 0 Then
            ' The first page passes mPageCount by reference to print_output_file, which also sets
            ' it to 0 before printing the nodes.
            print_output_file(e, mPageCount)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 1 Then
            ' YPosition is never assigned in this method, so each section routine receives 0 as
            ' its starting position.
            PrintNodes(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 2 Then
            PrintMembers(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 3 Then
            PrintSupports(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 4 Then
            PrintSprings(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 5 Then
            PrintNodeLoads(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 6 Then
            PrintTorreZaData(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 7 Then
            PrintCurrentProfile(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 8 Then
            PrintGrowthProfile(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 9 Then
            PrintMemberLoads(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 10 Then
            PrintDisplacements(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 11 Then
            ' Print member forces
            PrintMemberForces(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        ElseIf mPageNumber = 12 Then
            PrintReactions(e, YPosition)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                e.HasMorePages = 1
            End If

        Else
            ' After the last section, three footer lines are drawn, starting four line heights
            ' above the bottom margin.
            oFont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
            lineheight = oFont.GetHeight(e.Graphics)
            MarginSpace = e.MarginBounds
            YPosition = MarginSpace.Bottom - 4 * lineheight
            e.Graphics.DrawString(Footer1, oFont, Brushes.Black, e.MarginBounds.Left, YPosition)
            YPosition = YPosition + lineheight
            e.Graphics.DrawString(Footer2, oFont, Brushes.Black, e.MarginBounds.Left, YPosition)
            YPosition = YPosition + lineheight
            e.Graphics.DrawString(Footer3, oFont, Brushes.Black, e.MarginBounds.Left, YPosition)
            oFont.Dispose()

            ' Resetting mPageNumber and clearing HasMorePages ends the job and leaves the state
            ' ready for the next preview or print.
            mPageNumber = 0
            e.HasMorePages = 0

        End If

    End Sub

    ''' <summary>
    ''' Draws the first page: the calculation-sheet header, the version and run time, the structure
    ''' file name and Young's modulus, followed by the start of the node table. It sets mPageCount
    ''' to 0 itself before the node table, rather than through PageCount.
    ''' </summary>
    Private Sub print_output_file(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef PageCount As Short)
        ' We will print the page with the following heights. We will use this 
        ' information to decide when to move to a new page. We also need the font
        ' to determine the text height.
        ' Note that this code makes a few assumptions. It assumes that a single
        ' print job only prints on a single size of paper. It also assumes that
        ' all of the paper has the same margins. If you need to handle multiple
        ' page sizes or margins, the code must be modified appropriately.

        ' Start at the top of the printable area.
        Dim YPosition As Single
        Dim lineheight As Single
        Dim TabSpacing As Integer
        Dim Tab1 As Single
        Dim Tab2 As Single
        Dim Tab3 As Single
        Dim Tab4 As Single
        Dim Tab5 As Single
        Dim Tab6 As Single
        Dim Tab7 As Single
        Dim Tab8 As Single
        Dim Tab9 As Single
        Dim Tab10 As Single
        Dim MarginSpace As RectangleF
        Dim FontSize As Single
        Dim oFont As System.Drawing.Font
        Dim SmallFont As Font
        Dim MyCell As System.Drawing.Rectangle
        Dim MyPen As Pen
        Dim MyPen2 As Pen
        Dim HatchFont As Font
        Dim HatchBrush As SolidBrush
        Dim blackBrush As SolidBrush
        Dim PageSize As SizeF

        '   Print Calculation sheet header
        If PrintCalcSheetHeaderNET(g2DRegisteredUser, e, 0) = 0 Then
            'unsuccessful due to lack of printer, or cancelled
            Exit Sub
        End If

        '   Define tab positions
        TabSpacing = e.MarginBounds.Width / 10
        Tab1 = e.MarginBounds.X
        Tab2 = e.MarginBounds.X + TabSpacing
        Tab3 = e.MarginBounds.X + 2 * TabSpacing
        Tab4 = e.MarginBounds.X + 3 * TabSpacing
        Tab5 = e.MarginBounds.X + 4 * TabSpacing
        Tab6 = e.MarginBounds.X + 5 * TabSpacing
        Tab7 = e.MarginBounds.X + 6 * TabSpacing
        Tab8 = e.MarginBounds.X + 7 * TabSpacing
        Tab9 = e.MarginBounds.X + 8 * TabSpacing
        Tab10 = e.MarginBounds.X + 9 * TabSpacing

        SmallFont = New System.Drawing.Font("Courier New", 9, System.Drawing.FontStyle.Regular)
        oFont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        HatchFont = New Font("Courier New", 10, FontStyle.Bold)

        MyPen = New Pen(Color.Black, 1)
        MyPen2 = New Pen(Color.Red, 1)
        FontSize = 8
        ' The bold HatchFont is disposed before the name is reused for the 8-point Arial font, so
        ' the first font is not left undisposed.
        HatchFont.Dispose()
        HatchFont = New Font("Arial", FontSize, FontStyle.Regular)
        HatchBrush = New SolidBrush(Color.Red)
        blackBrush = New SolidBrush(Color.Black)

        ' Every row advances by the 9-point SmallFont height, and drawing starts at a fixed 180
        ' units below the origin to clear the header.
        lineheight = SmallFont.GetHeight(e.Graphics)
        PageSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        YPosition = 180

        Dim i As Integer

        ' report basic structure and control information
        Dim RunDate As Date
        RunDate = Today
        e.Graphics.DrawString("Wave load ver " & g2DFrameVersion, SmallFont, Brushes.Black, Tab1, YPosition)
        ' The run date and time share the first row, starting at the fifth column.
        e.Graphics.DrawString("Run on " & RunDate & "    " & Format(Now, "short time"), SmallFont, Brushes.Black, Tab5, YPosition)
        YPosition = YPosition + lineheight
        e.Graphics.DrawString("Structure input file : ", SmallFont, Brushes.Black, Tab1, YPosition)
        YPosition = YPosition + lineheight
        e.Graphics.DrawString(gs_StructureFile, SmallFont, Brushes.Black, Tab1, YPosition)
        YPosition = YPosition + lineheight
        ' The "0,0" format adds thousands separators, so 200000 prints as 200,000.
        e.Graphics.DrawString("Youngs Modulus " & Format(mod2D.gE_Young, "0,0"), SmallFont, Brushes.Black, Tab1, YPosition)

        Dim Title As String
        Dim strValue0 As String
        Dim strValue1, strValue2 As String

        YPosition = YPosition + 2 * lineheight
        mPageCount = 0
        PrintNodes(e, YPosition)

        ' The fonts, pens and brushes created in this method are released before it returns.
        SmallFont.Dispose()
        oFont.Dispose()
        HatchFont.Dispose()
        MyPen.Dispose()
        MyPen2.Dispose()
        HatchBrush.Dispose()
        blackBrush.Dispose()

    End Sub

End Class
