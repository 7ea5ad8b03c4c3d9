' Builds the printed results report for a 2D frame and handles a few related view and plot
' actions. PrintOutput creates a PrintDocument and attaches Print_Output as its page handler.
' Print_Output runs once per page and uses the mPageNumber field to choose which section routine
' to call: page 0 starts with print_output_file, then nodes, members and later sections, and a
' footer page comes last. mPageNumber and mPageCount are shared by these routines. A section sets
' mPageCount when it runs out of room, so the next page resumes that section, and it chains
' straight into the following section when it finishes.
Partial Class frm2DResults
    Inherits System.Windows.Forms.Form

  Public Sub ViewProperties(ByVal eventSender As System.Object,
                        ByVal eventArgs As System.EventArgs)

    ' Array.IndexOf returns -1 when the sender is none of the three menu items, so no case matches
    ' and the dialog opens without new content.
    Dim kdx As Short = Array.IndexOf(New Object() {mnuViewNodes, mnuViewMembers, mnuViewSupports}, eventSender)

    Select Case kdx
      Case 0 ' Nodes
        Call DisplayNodeProperties(frmDisplay.lstDisplay)
      Case 1 ' Members
        Call DisplayMemberProperties(frmDisplay.lstDisplay)
      Case 2 ' Supports
        Call DisplaySupportProperties(frmDisplay.lstDisplay)
    End Select

    frmDisplay.ShowDialog()

      End Sub
  ''' <summary>
  ''' Draws a diagram of PlotData for each member, measured from the member's centre line. PlotData
  ''' is read with rows 1 to gcolMembers.Count and columns 0 to g2DNpts, so it must have at least
  ''' that size.
  ''' </summary>
  Private Sub Print_Plot_nu(ByVal flgValues As Boolean, ByRef PlotData(,) As Double)

    Dim gPtr As Object
    Dim totEl As Double
    Dim ScaleFactor As Double
    Dim mbrPtr As Short
    Dim npts As Short
    Dim Length, Dx, Dy, X1, Y1, X2, Y2, ptDx As Double

    'set up the graphics pointer
    gPtr = New Object

    ' totEl ends as the largest absolute value across all members, so one scale applies to every
    ' member and their diagrams stay comparable.
    totEl = 0
    'Get the total elements
    For mbrPtr = 1 To gcolMembers.Count
      For npts = 0 To g2DNpts
        'Save the absolute value of the element's max map data point
        If Math.Abs(PlotData(mbrPtr, npts)) > totEl Then totEl = Math.Abs(PlotData(mbrPtr, npts))
      Next
    Next mbrPtr

    ' With all-zero data the scale is zero, which collapses every map point onto the member and
    ' avoids dividing by zero.
    If totEl = 0 Then
      ScaleFactor = 0
    Else
      'Set the desired scale in terms of a percentage of the print width
      ScaleFactor = mScaleFactor * gPtr.ScaleWidth / (20 * totEl)
    End If

    'Scale the plot points
    For mbrPtr = 1 To gcolMembers.Count

      ' The arrays are declared inside the member loop, so each member gets fresh arrays sized 0
      ' to g2DNpts.
      Dim Xplot(g2DNpts), Yplot(g2DNpts), Xmap(g2DNpts), Ymap(g2DNpts) As Double

      'Reference the X and Y coordinates to a local Cartesian system with origin
      'at the starting node of the member
      X1 = gcolMembers(mbrPtr).startNX
      Y1 = gcolMembers(mbrPtr).startNY
      X2 = gcolMembers(mbrPtr).endNX
      Y2 = gcolMembers(mbrPtr).endNY
      Dx = X2 - X1
      Dy = Y2 - Y1
      'Get the member's length
      Length = gcolMembers(mbrPtr).Length
      'Set the step size along the member
      ptDx = Length / g2DNpts

      ' ptDx / Length equals 1 / g2DNpts, so point npts lies at the fraction npts / g2DNpts along
      ' the member. With g2DNpts = 10, npts = 5 is the midpoint.
      For npts = 0 To g2DNpts
        'Get the coordinates of the point along the member
        Xplot(npts) = X1 + Dx * npts * ptDx / Length
        Yplot(npts) = Y1 + Dy * npts * ptDx / Length
        'Get the coordinates of the map point in global (Cartesian) coordinates
        'relative to the point along the member
        Xmap(npts) = Xplot(npts) - ScaleFactor * PlotData(mbrPtr, npts) * Dy / Length
        Ymap(npts) = Yplot(npts) + ScaleFactor * PlotData(mbrPtr, npts) * Dx / Length
        ' Only the end points get a value label, which keeps the diagram readable. Both branches
        ' draw the same ordinate line.
        If npts = 0 Or npts = g2DNpts Then
          'set the line from the reference point to the map point
          gPtr.Line(Xplot(npts), Yplot(npts), Xmap(npts), Ymap(npts))
          'Print the data value at the map point
          If flgValues Then gPtr.Print(Format(PlotData(mbrPtr, npts), "0.0"))
        Else
          'Draw the plot
          gPtr.Line(Xplot(npts), Yplot(npts), Xmap(npts), Ymap(npts))
        End If
        'Draw the rest of the diagram if not at the start of the member
        If npts > 0 Then
          gPtr.Line(Xmap(npts - 1), Ymap(npts - 1), Xmap(npts), Ymap(npts))
        End If
      Next npts
    Next mbrPtr

  End Sub
  ''' <summary>
  ''' Resets the page state, asks for a printer and then previews or prints. Print_Output is
  ''' attached only while this runs.
  ''' </summary>
  Private Sub PrintOutput()

    mPageNumber = 0
    mPageCount = 0

    Dim PrntDoc As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument

    ' StandardPrintController prints without the default progress dialog.
    PrntDoc.PrintController = New System.Drawing.Printing.StandardPrintController

    ' Put up the dialog box and get user input.
    If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
      PrntDoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
      ' Margins are in hundredths of an inch (left, right, top, bottom). With OriginAtMargins,
      ' drawing coordinates start at the top-left margin corner.
      PrntDoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
      PrntDoc.OriginAtMargins = True
    Else
      ' If the dialog is cancelled, nothing is printed and no handler is attached.
      PrntDoc = Nothing
      Exit Sub
    End If

    AddHandler PrntDoc.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Me.Print_Output)

    If mIsPrintPreview Then
      ' Assign a built-in print preview dialog to the print preview dialog,
      ' set the UseAntiAlias property to True, and then call the Show method.
      PrintPreviewDialog1.Document = PrntDoc
      PrintPreviewDialog1.UseAntiAlias = True
      PrintPreviewDialog1.WindowState = FormWindowState.Maximized
      PrintPreviewDialog1.ShowDialog()
    Else
      'Print the output
      PrntDoc.Print()
    End If

    ' The handler is detached after printing or preview, so repeated calls don't attach
    ' Print_Output twice.
    RemoveHandler PrntDoc.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Me.Print_Output)

  End Sub
  ''' <summary>
  ''' The page router. Each branch calls the section for the current mPageNumber. A section can
  ''' change mPageNumber itself, as PrintNodes sets it to 1, so the increment applies to the value
  ''' the section left. When mPageCount is nonzero, the section is unfinished and mPageNumber stays,
  ''' so the next page returns to it. YPos starts at zero here, and sections that continue on a new
  ''' page set their own starting position.
  ''' </summary>
  Private Sub Print_Output(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

    Dim LineHeight, YPos As Single
    Dim StringFont As Font

    ' Page 0 prints the report heading and then flows into the node table on the same sheet.
    If mPageNumber = 0 Then
      Call print_output_file(e, mPageCount)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 1 Then
      Call PrintNodes(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 2 Then
      Call PrintMembers(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 3 Then
      Call PrintSupports(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 4 Then
      Call PrintSprings(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 5 Then
      Call PrintNodeLoads(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 6 Then
      Call PrintMemberLoads(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 7 Then
      Call PrintDisplacements(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 8 Then
      Call PrintMemberForces(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    ElseIf mPageNumber = 9 Then
      Call PrintReactions(e, YPos)
      If mPageCount = 0 Then
        mPageNumber = mPageNumber + 1
        e.HasMorePages = True
      End If
    Else 'For all other pages print the footer
      ' This page is reached only after every numbered section has advanced past 9. It draws three
      ' footer lines, starting four line heights above the bottom margin.
      StringFont = New Font("Courier New", 10, FontStyle.Regular)
      LineHeight = StringFont.GetHeight(e.Graphics)
      YPos = e.MarginBounds.Bottom - 4 * LineHeight
      e.Graphics.DrawString(Footer1, StringFont, Brushes.Black, _
      e.MarginBounds.Left, YPos)
      YPos = YPos + LineHeight
      e.Graphics.DrawString(Footer2, StringFont, Brushes.Black, _
      e.MarginBounds.Left, YPos)
      YPos = YPos + LineHeight
      e.Graphics.DrawString(Footer3, StringFont, Brushes.Black, _
      e.MarginBounds.Left, YPos)
      StringFont.Dispose()
      ' Resetting to 0 lets a later print or preview start again from the heading. HasMorePages =
      ' False ends the job.
      mPageNumber = 0
      e.HasMorePages = False

    End If

  End Sub
  ''' <summary>
  ''' Draws the run heading on the first sheet. It stops without drawing anything if the calc-sheet
  ''' header call returns False. The PageCount parameter is not used; the body works on mPageCount
  ''' directly.
  ''' </summary>
  Private Sub print_output_file(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                                ByRef PageCount As Short)

    Dim SmallFont, FixedFont, BoldFixedFont As Font
    Dim RedPen, BlackPen As Pen
    Dim RedBrush, BlackBrush As SolidBrush
    Dim CharHeight As Single
    Dim YPos As Single
    Dim LeftMargin As Integer
    Dim TabWidth As Integer
    Dim Offset1, Offset2, Offset3, Offset4, Offset5, Offset6, Offset7, Offset8, Offset9 As Single
    Dim PrintDate As Date

    If PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False) Then
      ' 180 is the first line position below the calc-sheet header, in page units measured from
      ' the margin origin.
      YPos = 180
    Else
      Exit Sub
    End If

    ' Columns are tenths of the margin width. For a width of 750, TabWidth is 75 and Offset4 is
    ' LeftMargin + 300.
    TabWidth = CType(e.MarginBounds.Width / 10, Integer)
    LeftMargin = e.MarginBounds.X
    Offset1 = LeftMargin + TabWidth
    Offset2 = LeftMargin + 2 * TabWidth
    Offset3 = LeftMargin + 3 * TabWidth
    Offset4 = LeftMargin + 4 * TabWidth
    Offset5 = LeftMargin + 5 * TabWidth
    Offset6 = LeftMargin + 6 * TabWidth
    Offset7 = LeftMargin + 7 * TabWidth
    Offset8 = LeftMargin + 8 * TabWidth
    Offset9 = LeftMargin + 9 * TabWidth

    FixedFont = New Font("Courier New", 10, FontStyle.Regular)
    BoldFixedFont = New Font("Courier New", 10, FontStyle.Bold)
    BlackPen = New Pen(Color.Black, 1)
    RedPen = New Pen(Color.Red, 1)
    SmallFont = New Font("Arial", 8, FontStyle.Regular)
    RedBrush = New SolidBrush(Color.Red)
    BlackBrush = New SolidBrush(Color.Black)
    CharHeight = FixedFont.GetHeight(e.Graphics)

    Dim ClipRec As RectangleF
    Dim NewOrigin As SizeF
    NewOrigin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
    PrintDate = Today

    e.Graphics.DrawString("2D frame ver " & _
                           g2DFrameVersion, BoldFixedFont, _
                           Brushes.Black, _
                           LeftMargin, _
                           YPos)

    e.Graphics.DrawString("Run on " & PrintDate & "    " & Format(Now, "short time"), FixedFont, Brushes.Black, _
                           Offset4, YPos)

    YPos = YPos + CharHeight

    e.Graphics.DrawString("Structure input file : " & gs_StructureFile, FixedFont, Brushes.Black, _
                           LeftMargin, _
                           YPos)

    YPos = YPos + CharHeight
    e.Graphics.DrawString("Young's Modulus " & _
                          Format(gE_Young, "0,0"), FixedFont, Brushes.Black, _
                          LeftMargin, _
                          YPos)

    YPos = YPos + 2 * CharHeight

    ' mPageCount is cleared so the node table starts as a fresh section, with a header, rather
    ' than as a continuation.
    mPageCount = 0
    SmallFont.Dispose() : FixedFont.Dispose() : BoldFixedFont.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
    Call PrintNodes(e, YPos)

  End Sub
  ''' <summary>
  ''' Prints the node table starting at y and advances y by reference. If the page fills, it records
  ''' where to resume and leaves the rest for the next page.
  ''' </summary>
  Private Sub PrintNodes(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                         ByRef y As Single)
    Dim SmallFont, FixedFont, BoldFixedFont As Font
    Dim RedPen, BlackPen As Pen
    Dim RedBrush, BlackBrush As SolidBrush
    Dim CharHeight As Single
    Dim LeftMargin As Integer
    Dim TabWidth As Integer
    Dim Offset1, Offset2, Offset3, Offset4, Offset5, Offset6, Offset7, Offset8, Offset9 As Single
    Dim NodeIdx As Short
    Dim Counter As Short
    ' cn is Static, so it keeps the index of the next node to print across page events.
    Static cn As Short

    TabWidth = CType(e.MarginBounds.Width / 10, Integer)
    LeftMargin = e.MarginBounds.X
    Offset1 = LeftMargin + TabWidth
    Offset2 = LeftMargin + 2 * TabWidth
    Offset3 = LeftMargin + 3 * TabWidth
    Offset4 = LeftMargin + 4 * TabWidth
    Offset5 = LeftMargin + 5 * TabWidth
    Offset6 = LeftMargin + 6 * TabWidth
    Offset7 = LeftMargin + 7 * TabWidth
    Offset8 = LeftMargin + 8 * TabWidth
    Offset9 = LeftMargin + 9 * TabWidth


    FixedFont = New Font("Courier New", 10, FontStyle.Regular)
    BoldFixedFont = New Font("Courier New", 10, FontStyle.Bold)
    BlackPen = New Pen(Color.Black, 1)
    RedPen = New Pen(Color.Red, 1)
    SmallFont = New Font("Arial", 8, FontStyle.Regular)
    RedBrush = New SolidBrush(Color.Red)
    BlackBrush = New SolidBrush(Color.Black)
    CharHeight = FixedFont.GetHeight(e.Graphics)

    Dim ClipRec As RectangleF
    Dim NewOrigin As SizeF
    NewOrigin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

    ' Sets mPageNumber to 1 so Print_Output sends the next page back here if the table overflows.
    mPageNumber = 1

    If mPageCount = 0 Then

      Counter = 1
      cn = 1

      e.Graphics.DrawString("Nodes", BoldFixedFont, Brushes.Black, _
                           LeftMargin, y)
      e.Graphics.DrawString("X", BoldFixedFont, Brushes.Black, _
                           Offset2, y)
      e.Graphics.DrawString("Y", BoldFixedFont, Brushes.Black, _
                           Offset4, y)
      y = y + CharHeight

    Else
      ' On a continuation page, the section title is replaced by the continuation header, and rows
      ' start again at 180.
      Counter = cn
      Call PrintCalcSheetContinuationHeaderNET(e, False)
      y = 180
    End If

    ' gcolNodes is indexed from 1. An empty collection prints only the title row.
    For NodeIdx = Counter To gcolNodes.Count

      e.Graphics.DrawString(gcolNodes(NodeIdx).ID, FixedFont, Brushes.Black, _
                           LeftMargin, y)
      e.Graphics.DrawString(Format(gcolNodes(NodeIdx).X, "0.000"), FixedFont, Brushes.Black, _
                           Offset2, y)
      e.Graphics.DrawString(Format(gcolNodes(NodeIdx).Y, "0.000"), FixedFont, Brushes.Black, _
                           Offset4, y)

      y = y + CharHeight

      ' The page is treated as full at 90% of the margin bottom. With Bottom = 1050, a row that
      ' pushes y to 945 or more ends the page.
      If y >= 0.9 * e.MarginBounds.Bottom Then
        e.HasMorePages = True
        ' The current row is already drawn, so printing resumes with the next node.
        cn = NodeIdx + 1
        mPageCount = mPageCount + 1
        SmallFont.Dispose() : FixedFont.Dispose() : BoldFixedFont.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
        Exit Sub
      End If


    Next
    ' Adds a blank line before the next section.
    y = y + CharHeight

  ' Clearing mPageCount marks the node section as complete. The members table then starts on the
  ' same page at the current y.
  mPageCount = 0
  SmallFont.Dispose() : FixedFont.Dispose() : BoldFixedFont.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
  Call PrintMembers(e, y)
  End Sub


End Class
