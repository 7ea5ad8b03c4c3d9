Option Strict Off
Option Explicit On

Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form

    ' Next row of the displacement, member force and reaction tables after a page break.
    Private mNextDisplacementNode As Short
    Private mNextForceMember As Short
    Private mNextReactionNode As Short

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
    ' Static, so it survives page breaks and holds the index of the next node to print on the
    ' continuation page.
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

    ' Marks the nodes section, so that after an overflow Print_Output calls PrintNodes again.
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
      Counter = cn
      ' On a continuation page, the continuation header replaces the table heading and rows
      ' restart at y = 180.
      Call PrintCalcSheetContinuationHeaderNET(e, False)
      y = 180
    End If

    For NodeIdx = Counter To gcolNodes.Count

      e.Graphics.DrawString(gcolNodes(NodeIdx).ID, FixedFont, Brushes.Black, _
                           LeftMargin, y)
      e.Graphics.DrawString(Format(gcolNodes(NodeIdx).X, "0.000"), FixedFont, Brushes.Black, _
                           Offset2, y)
      e.Graphics.DrawString(Format(gcolNodes(NodeIdx).Y, "0.000"), FixedFont, Brushes.Black, _
                           Offset4, y)

      y = y + CharHeight

      ' Breaks at 90% of the bottom margin position. Nodes from cn onward go to the next page.
      If y >= 0.9 * e.MarginBounds.Bottom Then
        e.HasMorePages = True
        cn = NodeIdx + 1
        mPageCount = mPageCount + 1
        FixedFont.Dispose() : BoldFixedFont.Dispose() : BlackPen.Dispose() : RedPen.Dispose() : SmallFont.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
        Exit Sub
      End If


    Next
    ' A blank line separates the node table from the member table, which continues on the same
    ' page through the ByRef y.
    y = y + CharHeight

  ' Cleared so PrintMembers starts with its own heading.
  mPageCount = 0
  FixedFont.Dispose() : BoldFixedFont.Dispose() : BlackPen.Dispose() : RedPen.Dispose() : SmallFont.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
  Call PrintMembers(e, y)
  End Sub
    Private Sub PrintMembers(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'prints the Members data section
        Dim LeftEdge As Integer
        ' The page width is split into 10 equal columns. j1 to j9 are the left edges of columns 2
        ' to 10.
        Const NCols As Integer = 10 'using set fonts width sections with 10 columns
        Dim hMargin As Integer
        Dim CurrentRow As Single
        Dim R2L As Integer
        Dim MathFont6 As System.Drawing.Font
        Dim MathFont7 As System.Drawing.Font
        Dim r2Font8 As System.Drawing.Font
        Dim RedPen As System.Drawing.Pen
        Dim BlackPen As System.Drawing.Pen
        Dim RedBrush As System.Drawing.SolidBrush
        Dim BlackBrush As System.Drawing.SolidBrush
        Dim rectF1 As RectangleF
        Dim strSize As SizeF
        Dim r As Short
        ' Static, so the resume row survives between PrintPage calls. Each table method has its
        ' own copy, and it is reset to 1 only when that table starts fresh.
        Static pi2 As Short
        Dim j1, j2, j3, j4, j5, j6, j7, j8, j9 As Single
        ' "/" gives a Double, which is rounded into the Integer. Width 650 gives 65 per column,
        ' and width 655 gives 66 (65.5 rounds to the even 66).
        hMargin = e.MarginBounds.Width / NCols
        LeftEdge = e.MarginBounds.X
        j1 = LeftEdge + 1 * hMargin
        j2 = LeftEdge + 2 * hMargin
        j3 = LeftEdge + 3 * hMargin
        j4 = LeftEdge + 4 * hMargin
        j5 = LeftEdge + 5 * hMargin
        j6 = LeftEdge + 6 * hMargin
        j7 = LeftEdge + 7 * hMargin
        j8 = LeftEdge + 8 * hMargin
        j9 = LeftEdge + 9 * hMargin
        R2L = e.MarginBounds.Width / 20 'units along the page
        MathFont7 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MathFont6 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        RedPen = New System.Drawing.Pen(Color.Black, 1)
        BlackPen = New System.Drawing.Pen(Color.Red, 1)
        r2Font8 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        'Fill with Red
        RedBrush = New System.Drawing.SolidBrush(Color.Red)
        BlackBrush = New System.Drawing.SolidBrush(Color.Black)
        ' Row height comes from the regular font measured on the printer Graphics, so spacing
        ' follows the printer's units.
        CurrentRow = MathFont7.GetHeight(e.Graphics)
        strSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        'Page Number 2
        mPageNumber = 2
        If mPageCount = 0 Then
            r = 1
            pi2 = 1
        Else
            r = pi2
            PrintCalcSheetContinuationHeaderNET(e, False)
            ' After a continuation header the table restarts at a fixed y of 180 rather than
            ' continuing from the incoming y.
            y = 180
        End If
        'column positions for the members table
        j1 = LeftEdge
        ' Members uses its own narrower column grid instead of the even tenths set above. With
        ' hMargin = 65, the columns sit at LeftEdge plus 0, 52, 104, 136.5, 162.5, 188.5, 351,
        ' 422.5 and 520.
        j2 = j1 + 0.8 * hMargin
        j3 = j2 + 0.8 * hMargin
        j4 = j3 + 0.5 * hMargin
        j5 = j4 + 0.4 * hMargin
        j6 = j5 + 0.4 * hMargin
        j7 = j6 + 2.5 * hMargin
        j8 = j7 + 1.1 * hMargin
        j9 = j8 + 1.5 * hMargin
        e.Graphics.DrawString("Members", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
        y = y + CurrentRow
        e.Graphics.DrawString("(end moment releases are :-  0= pinned, 1=continuous)", _
             MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
        y = y + CurrentRow
        e.Graphics.DrawString("releases", MathFont7, System.Drawing.Brushes.Black, j4, y)
        y = y + CurrentRow
        e.Graphics.DrawString("Memb", MathFont7, System.Drawing.Brushes.Black, j1, y)
        e.Graphics.DrawString("Start", MathFont7, System.Drawing.Brushes.Black, j2, y)
        e.Graphics.DrawString("End", MathFont7, System.Drawing.Brushes.Black, j3, y)
        e.Graphics.DrawString("s", MathFont7, System.Drawing.Brushes.Black, j4, y)
        e.Graphics.DrawString("e", MathFont7, System.Drawing.Brushes.Black, j5, y)
        e.Graphics.DrawString("Description", MathFont7, System.Drawing.Brushes.Black, j6, y)
        e.Graphics.DrawString("Area", MathFont7, System.Drawing.Brushes.Black, j7, y)
        e.Graphics.DrawString("I bend.", MathFont7, System.Drawing.Brushes.Black, j8, y)
        e.Graphics.DrawString("Length", MathFont7, System.Drawing.Brushes.Black, j9, y)
        y = y + CurrentRow
        ' Collection indices are 1-based. An empty collection skips the loop, but the Members
        ' headings are still printed. Indices are Short, so the resume row cannot pass 32767.
        For i As Short = r To gcolMembers.Count 'loops through Members
            e.Graphics.DrawString(gcolMembers(i).Number, MathFont7, System.Drawing.Brushes.Black, j1, y)
            e.Graphics.DrawString(gcolMembers(i).startN, MathFont7, System.Drawing.Brushes.Black, j2, y)
            e.Graphics.DrawString(gcolMembers(i).endN, MathFont7, System.Drawing.Brushes.Black, j3, y)
            e.Graphics.DrawString(gcolMembers(i).startRelease, MathFont7, System.Drawing.Brushes.Black, j4, y)
            e.Graphics.DrawString(gcolMembers(i).endRelease, MathFont7, System.Drawing.Brushes.Black, j5, y)
            e.Graphics.DrawString(Trim(gcolMembers(i).ID), MathFont7, System.Drawing.Brushes.Black, j6, y)
            ' Scientific format with up to three decimals and trailing zeros dropped: 25000 prints
            ' as "2.5E+4".
            e.Graphics.DrawString(Format(gcolMembers(i).Area, "0.###E+0"), MathFont7, System.Drawing.Brushes.Black, j7, y)
            e.Graphics.DrawString(Format(gcolMembers(i).Ibend, "0.###E+0"), MathFont7, System.Drawing.Brushes.Black, j8, y)
            e.Graphics.DrawString(Format(gcolMembers(i).Length, "0.000"), MathFont7, System.Drawing.Brushes.Black, j9, y)
            y = y + CurrentRow 'increments y and checks to see if new page needed
            ' The row has already been drawn before this test, so every row starting above the
            ' limit is printed. MarginBounds.Bottom is an absolute page coordinate, not a height:
            ' with Bottom = 1050 the break falls at y >= 945.
            If y >= 0.9 * e.MarginBounds.Bottom Then 'Is a new page needed?
                e.HasMorePages = True
                ' Saves the next unprinted row. Exit Sub stops the chain of tables here, and the
                ' rest of this table and all later tables wait for the next page.
                pi2 = i + 1
                mPageCount = mPageCount + 1
                MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
                Exit Sub
            End If
        Next i
        y = y + CurrentRow
        mPageCount = 0
        MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
        ' The sections chain on the same page. y is passed ByRef, so each table starts where the
        ' previous one ended.
        PrintSupports(e, y) 'write next table
    End Sub
    Private Sub PrintSupports(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'prints the support data section
        Dim LeftEdge As Integer
        Const NCols As Integer = 10 'using set fonts width sections with 10 columns
        Dim hMargin As Integer
        Dim CurrentRow As Single
        Dim MathFont6 As System.Drawing.Font
        Dim MathFont7 As System.Drawing.Font
        Dim r2Font8 As System.Drawing.Font
        Dim RedPen As System.Drawing.Pen
        Dim BlackPen As System.Drawing.Pen
        Dim RedBrush As System.Drawing.SolidBrush
        Dim BlackBrush As System.Drawing.SolidBrush
        Dim rectF1 As RectangleF
        Dim strSize As SizeF
        Dim r As Short
        Static pi2 As Short
        Dim j1, j2, j3, j4, j5, j6, j7, j8, j9 As Single
        'define page columns for this data section
        hMargin = e.MarginBounds.Width / NCols
        LeftEdge = e.MarginBounds.X
        j1 = LeftEdge + 1 * hMargin
        j2 = LeftEdge + 2 * hMargin
        j3 = LeftEdge + 3 * hMargin
        j4 = LeftEdge + 4 * hMargin
        j5 = LeftEdge + 5 * hMargin
        j6 = LeftEdge + 6 * hMargin
        j7 = LeftEdge + 7 * hMargin
        j8 = LeftEdge + 8 * hMargin
        j9 = LeftEdge + 9 * hMargin
        MathFont7 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MathFont6 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        RedPen = New System.Drawing.Pen(Color.Black, 1)
        BlackPen = New System.Drawing.Pen(Color.Red, 1)
        r2Font8 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        'Fill with Red
        RedBrush = New System.Drawing.SolidBrush(Color.Red)
        BlackBrush = New System.Drawing.SolidBrush(Color.Black)
        CurrentRow = MathFont7.GetHeight(e.Graphics) 'row height set by font size
        strSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' Supports record themselves as table 3 for page tracking.
        mPageNumber = 3
        If mPageCount = 0 Then
            r = 1
            pi2 = 1
        Else
            r = pi2
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If
        ' With no supports, neither the heading nor any rows are printed, and the chain moves
        ' straight on.
        If gcolSupports.Count > 0 Then
            e.Graphics.DrawString("Supports", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
            e.Graphics.DrawString("Node", MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
            e.Graphics.DrawString("Restraints", MathFont7, System.Drawing.Brushes.Black, j2, y)
            y = y + CurrentRow
            For i As Short = r To gcolSupports.Count
                e.Graphics.DrawString(gcolSupports(i).node, MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString(gcolSupports(i).Description, MathFont7, System.Drawing.Brushes.Black, j2, y)
                y = y + CurrentRow
                If y >= 0.9 * e.MarginBounds.Bottom Then 'is a new page needed?
                    e.HasMorePages = True
                    pi2 = i + 1
                    mPageCount = mPageCount + 1
                    MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
                    Exit Sub
                End If
            Next i
        End If 'skip support header if zero supports
        mPageCount = 0
        MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
        PrintSprings(e, y) 'write next table
    End Sub
    Private Sub PrintSprings(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'prints springs section
        Dim LeftEdge As Integer
        Const NCols As Integer = 10 'using set fonts width sections with 10 columns
        Dim hMargin As Integer
        Dim CurrentRow As Single
        Dim MathFont6 As System.Drawing.Font
        Dim MathFont7 As System.Drawing.Font
        Dim r2Font8 As System.Drawing.Font
        Dim RedPen As System.Drawing.Pen
        Dim BlackPen As System.Drawing.Pen
        Dim RedBrush As System.Drawing.SolidBrush
        Dim BlackBrush As System.Drawing.SolidBrush
        Dim rectF1 As RectangleF
        Dim strSize As SizeF
        Dim r As Short
        Static pi2 As Short
        Dim j1, j2, j3, j4, j5, j6, j7, j8, j9 As Single
        'define columns for this data section
        hMargin = e.MarginBounds.Width / NCols
        LeftEdge = e.MarginBounds.X
        j1 = LeftEdge + 1 * hMargin
        j2 = LeftEdge + 2 * hMargin
        j3 = LeftEdge + 3 * hMargin
        j4 = LeftEdge + 4 * hMargin
        j5 = LeftEdge + 5 * hMargin
        j6 = LeftEdge + 6 * hMargin
        j7 = LeftEdge + 7 * hMargin
        j8 = LeftEdge + 8 * hMargin
        j9 = LeftEdge + 9 * hMargin
        MathFont7 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MathFont6 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        RedPen = New System.Drawing.Pen(Color.Black, 1)
        BlackPen = New System.Drawing.Pen(Color.Red, 1)
        r2Font8 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        'Fill with Red
        RedBrush = New System.Drawing.SolidBrush(Color.Red)
        BlackBrush = New System.Drawing.SolidBrush(Color.Black)
        CurrentRow = MathFont7.GetHeight(e.Graphics)
        strSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' Springs record themselves as table 4.
        mPageNumber = 4
        If mPageCount = 0 Then
            r = 1
            pi2 = 1
        Else
            r = pi2
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If
        If gcolSprings.Count > 0 Then
            e.Graphics.DrawString("Springs", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
            e.Graphics.DrawString("Node", MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
            e.Graphics.DrawString("Direction", MathFont7, System.Drawing.Brushes.Black, j2, y)
            e.Graphics.DrawString("Stiffness", MathFont7, System.Drawing.Brushes.Black, j4, y)
            y = y + CurrentRow
            For i As Short = r To gcolSprings.Count
                e.Graphics.DrawString(gcolSprings(i).node, MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString(gcolSprings(i).Description, MathFont7, System.Drawing.Brushes.Black, j2, y)
                e.Graphics.DrawString(gcolSprings(i).ks, MathFont7, System.Drawing.Brushes.Black, j4, y)
                y = y + CurrentRow
                If y >= 0.9 * e.MarginBounds.Bottom Then 'is a new page needed?
                    e.HasMorePages = True
                    pi2 = i + 1
                    mPageCount = mPageCount + 1
                    MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
                    Exit Sub
                End If
            Next i
        End If 'skip if no springs
        ' Adds a blank row before the next table, whether or not any springs were printed.
        y = y + CurrentRow
        mPageCount = 0
        MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
        PrintNodeLoads(e, y) 'write next table
    End Sub
    Private Sub PrintNodeLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'prints node loads factored section
        Dim LeftEdge As Integer
        Const NCols As Integer = 10 'using set fonts width sections with 10 columns
        Dim hMargin As Integer
        Dim CurrentRow As Single
        Dim MathFont6 As System.Drawing.Font
        Dim MathFont7 As System.Drawing.Font
        Dim r2Font8 As System.Drawing.Font
        Dim RedPen As System.Drawing.Pen
        Dim BlackPen As System.Drawing.Pen
        Dim RedBrush As System.Drawing.SolidBrush
        Dim BlackBrush As System.Drawing.SolidBrush
        Dim rectF1 As RectangleF
        Dim strSize As SizeF
        Dim r As Short
        Static pi2 As Short
        Dim s As String
        Dim j1, j2, j3, j4, j5, j6, j7, j8, j9 As Single
        hMargin = e.MarginBounds.Width / NCols
        LeftEdge = e.MarginBounds.X
        j1 = LeftEdge + 1 * hMargin
        j2 = LeftEdge + 2 * hMargin
        j3 = LeftEdge + 3 * hMargin
        j4 = LeftEdge + 4 * hMargin
        j5 = LeftEdge + 5 * hMargin
        j6 = LeftEdge + 6 * hMargin
        j7 = LeftEdge + 7 * hMargin
        j8 = LeftEdge + 8 * hMargin
        j9 = LeftEdge + 9 * hMargin
        MathFont7 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MathFont6 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        RedPen = New System.Drawing.Pen(Color.Black, 1)
        BlackPen = New System.Drawing.Pen(Color.Red, 1)
        r2Font8 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        'Fill with Red
        RedBrush = New System.Drawing.SolidBrush(Color.Red)
        BlackBrush = New System.Drawing.SolidBrush(Color.Black)
        CurrentRow = MathFont7.GetHeight(e.Graphics)
        strSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' Node loads record themselves as table 5.
        mPageNumber = 5
        If mPageCount = 0 Then
            r = 1
            pi2 = 1
        Else
            r = pi2
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If
        ' This note sits outside the first-page test, so it is printed whenever this method runs,
        ' including on continuation pages and when there are no node loads.
        s = "The node and member loads below are factored by " + CStr(gLoadFactor2D_All) + " for analysis and code checking."
        e.Graphics.DrawString(s, MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
        y = y + CurrentRow
        If gcolNodeLoads.Count > 0 Then
            e.Graphics.DrawString("Node loads (unfactored)", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
            e.Graphics.DrawString("Node", MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
            e.Graphics.DrawString("FX", MathFont7, System.Drawing.Brushes.Black, j2, y)
            e.Graphics.DrawString("FY", MathFont7, System.Drawing.Brushes.Black, j4, y)
            e.Graphics.DrawString("MZ", MathFont7, System.Drawing.Brushes.Black, j6, y)
            y = y + CurrentRow
            For i As Short = r To gcolNodeLoads.Count
                ' Option Strict Off with an Object variable means Direction and Load are resolved
                ' at run time. A renamed property fails only when printing, not when compiling.
                Dim MyLoad As Object
                MyLoad = gcolNodeLoads.Item(i)
                e.Graphics.DrawString(gcolNodeLoads(i).NodeID, MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                ' Each load has a single Direction that picks its column: 1 = FX, 2 = FY, 3 = MZ.
                ' Any other value prints only the node. A node with several loads takes one row
                ' per load.
                If MyLoad.Direction = 1 Then e.Graphics.DrawString(Format(MyLoad.Load, "0.000"), MathFont7, System.Drawing.Brushes.Black, j2, y)
                If MyLoad.Direction = 2 Then e.Graphics.DrawString(Format(MyLoad.Load, "0.000"), MathFont7, System.Drawing.Brushes.Black, j4, y)
                If MyLoad.Direction = 3 Then e.Graphics.DrawString(Format(MyLoad.Load, "0.000"), MathFont7, System.Drawing.Brushes.Black, j6, y)
                y = y + CurrentRow
                MyLoad = Nothing
                If y >= 0.9 * e.MarginBounds.Bottom Then 'is a new page needed
                    e.HasMorePages = True
                    pi2 = i + 1
                    mPageCount = mPageCount + 1
                    MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
                    Exit Sub
                End If
            Next i
        End If 'skip if no, node loads
        y = y + CurrentRow
        mPageCount = 0
        MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
        PrintTorreZaData(e, y) 'write next table
    End Sub

    Private Sub PrintMemberLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'prints member loads (factored)
        Dim LeftEdge As Integer
        Const NCols As Integer = 10 'using set fonts width sections with 10 columns
        Dim hMargin As Integer
        Dim CurrentRow As Single
        Dim MathFont6 As System.Drawing.Font
        Dim MathFont7 As System.Drawing.Font
        Dim r2Font8 As System.Drawing.Font
        Dim RedPen As System.Drawing.Pen
        Dim BlackPen As System.Drawing.Pen
        Dim RedBrush As System.Drawing.SolidBrush
        Dim BlackBrush As System.Drawing.SolidBrush
        Dim rectF1 As RectangleF
        Dim strSize As SizeF
        Dim r As Short
        Static pi2 As Short
        Dim s As String
        Dim j1, j2, j3, j4, j5, j6, j7, j8, j9 As Single
        'define columns for this table
        hMargin = e.MarginBounds.Width / NCols
        LeftEdge = e.MarginBounds.X
        j1 = LeftEdge + 1 * hMargin
        j2 = LeftEdge + 2 * hMargin
        j3 = LeftEdge + 3 * hMargin
        j4 = LeftEdge + 4 * hMargin
        j5 = LeftEdge + 5 * hMargin
        j6 = LeftEdge + 6 * hMargin
        j7 = LeftEdge + 7 * hMargin
        j8 = LeftEdge + 8 * hMargin
        j9 = LeftEdge + 9 * hMargin
        MathFont7 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MathFont6 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        RedPen = New System.Drawing.Pen(Color.Black, 1)
        BlackPen = New System.Drawing.Pen(Color.Red, 1)
        r2Font8 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        'Fill with Red
        RedBrush = New System.Drawing.SolidBrush(Color.Red)
        BlackBrush = New System.Drawing.SolidBrush(Color.Black)
        CurrentRow = MathFont7.GetHeight(e.Graphics)
        strSize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' Member loads record themselves as table 9.
        mPageNumber = 9
        If mPageCount = 0 Then
            r = 1
            pi2 = 1
        Else
            r = pi2
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If
        ' The self-weight notes are printed only on the first page of this table, never on
        ' continuation pages, and only when gAddSelfWeight is set.
        If mPageCount = 0 Then 'first time on this page
            r = 1
            If gAddSelfWeight Then
                s = "Structure self weight, factored, (force units) = " + Format(gStructureWeight, "0.0") + ". Applied in global (-)Y direction."
                e.Graphics.DrawString(s, MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                y = y + CurrentRow
                s = "Material density (units=F/L3) used is " + Format(gMaterialDensity, "0.0")
                e.Graphics.DrawString(s, MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                y = y + CurrentRow
                s = "Load factor applied to self weight is " + Format(gLoadFactor2D_SW, "0.00")
                e.Graphics.DrawString(s, MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                ' A double step leaves a blank line between the self-weight notes and the member
                ' loads table.
                y = y + 2 * CurrentRow
            End If
        Else
            r = pi2
            y = 180
        End If
        If gcolMemberLoads.Count > 0 Then
            e.Graphics.DrawString("Member loads (unfactored)", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
            e.Graphics.DrawString("Member", MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
            e.Graphics.DrawString("Type", MathFont7, System.Drawing.Brushes.Black, j2, y)
            e.Graphics.DrawString("Axes", MathFont7, System.Drawing.Brushes.Black, j3, y)
            e.Graphics.DrawString("P,M,w1", MathFont7, System.Drawing.Brushes.Black, j4, y)
            e.Graphics.DrawString("a", MathFont7, System.Drawing.Brushes.Black, j5, y)
            e.Graphics.DrawString("w2", MathFont7, System.Drawing.Brushes.Black, j6, y)
            e.Graphics.DrawString("b", MathFont7, System.Drawing.Brushes.Black, j7, y)
            y = y + CurrentRow
            For i As Short = r To gcolMemberLoads.Count
                Dim MyLoad As Object
                MyLoad = gcolMemberLoads.Item(i)
                e.Graphics.DrawString(MyLoad.Member, MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString(MyLoad.Description, MathFont7, System.Drawing.Brushes.Black, j2, y)
                ' G_L and X_Y are joined into one short code for the Axes column.
                e.Graphics.DrawString(MyLoad.G_L & MyLoad.X_Y, MathFont7, System.Drawing.Brushes.Black, j3, y)
                e.Graphics.DrawString(MyLoad.val1, MathFont7, System.Drawing.Brushes.Black, j4, y)
                e.Graphics.DrawString(Format(MyLoad.Ls, "0.000"), MathFont7, System.Drawing.Brushes.Black, j5, y)
                ' Loads described as "P" or "M" fill only the P,M,w1 and a columns. The w2 and b
                ' columns stay blank for them.
                If MyLoad.Description = "P" Or MyLoad.Description = "M" Then
                Else
                    e.Graphics.DrawString(MyLoad.val2, MathFont7, System.Drawing.Brushes.Black, j6, y)
                    ' Late-bound access through the collection item. The property name l must
                    ' exist on every member load object or printing fails at run time.
                    e.Graphics.DrawString(Format(gcolMemberLoads.Item(i).l, "0.000"), MathFont7, System.Drawing.Brushes.Black, j7, y)
                End If
                MyLoad = Nothing
                y = y + CurrentRow
                If y >= 0.9 * e.MarginBounds.Bottom Then 'is a new page needed
                    e.HasMorePages = True
                    pi2 = i + 1
                    mPageCount = mPageCount + 1
                    MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
                    Exit Sub
                End If
            Next i
        End If 'skip if not member loads
        y = y + CurrentRow
        mPageCount = 0
        MathFont7.Dispose() : MathFont6.Dispose() : RedPen.Dispose() : BlackPen.Dispose() : r2Font8.Dispose() : RedBrush.Dispose() : BlackBrush.Dispose()
        ' Displacements follow as the next table, only after every member load row fits.
        PrintDisplacements(e, y) 'write next table
    End Sub

    ''' <summary>
    ''' Prints the wave, load factor, self weight and buoyancy data (table 6), then the current
    ''' profile on the same page.
    ''' </summary>
    Private Sub PrintTorreZaData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim LeftEdge As Integer
        Const NCols As Integer = 10 'using set fonts width sections with 10 columns
        Dim hMargin As Integer
        Dim CurrentRow As Single
        Dim MathFont6 As System.Drawing.Font
        Dim MathFont7 As System.Drawing.Font
        Dim j4 As Single
        hMargin = e.MarginBounds.Width / NCols
        LeftEdge = e.MarginBounds.X
        j4 = LeftEdge + 4 * hMargin
        MathFont7 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MathFont6 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        CurrentRow = MathFont7.GetHeight(e.Graphics)
        mPageNumber = 6
        If mPageCount <> 0 Then
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If
        e.Graphics.DrawString("Load factors (API RP2A-LRFD)", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
        y = y + CurrentRow
        e.Graphics.DrawString("Dead load D1 = " & Format(gLRDF_LoadFactors.FactorD1, "0.00"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
        e.Graphics.DrawString("Wave/current W = " & Format(gLRDF_LoadFactors.FactorW, "0.00"), MathFont7, System.Drawing.Brushes.Black, j4, y)
        y = y + CurrentRow
        If gAddSelfWeight Then
            e.Graphics.DrawString("Self weight added, material density = " & Format(gMaterialDensity, "0.0"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
        End If
        If gAddBuoyancy Then
            e.Graphics.DrawString("Buoyancy added (sea water density " & density_sea & ")", MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
        End If
        If gcolTorreZas.Count > 0 Then
            y = y + CurrentRow
            e.Graphics.DrawString("Wave data", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
            With gWaveData
                e.Graphics.DrawString("Wave height = " & Format(.WaveHeight, "0.000"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString("Period = " & Format(.WavePeriod, "0.000"), MathFont7, System.Drawing.Brushes.Black, j4, y)
                y = y + CurrentRow
                e.Graphics.DrawString("Still water depth = " & Format(.StillWaterDepth, "0.000"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString("Wave theory = " & .WaveTheory, MathFont7, System.Drawing.Brushes.Black, j4, y)
                y = y + CurrentRow
                e.Graphics.DrawString("Crest X = " & Format(.CrestXcoord, "0.000"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString("Sea bed Y = " & Format(.SeaBedYcoord, "0.000"), MathFont7, System.Drawing.Brushes.Black, j4, y)
                y = y + CurrentRow
                e.Graphics.DrawString("Wave length = " & Format(.WaveLength, "0.000"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString("Crest height = " & Format(.CrestHeight, "0.000"), MathFont7, System.Drawing.Brushes.Black, j4, y)
                y = y + CurrentRow
                e.Graphics.DrawString("Horizontal velocity factor = " & Format(.VelocityEnhancementHoriz, "0.00"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                y = y + CurrentRow
            End With
        End If
        y = y + CurrentRow
        mPageCount = 0
        MathFont7.Dispose() : MathFont6.Dispose()
        PrintCurrentProfile(e, y) 'write next table
    End Sub

    ''' <summary>
    ''' Prints the current profile (table 7), then the marine growth profile.
    ''' </summary>
    Private Sub PrintCurrentProfile(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim LeftEdge As Integer
        Const NCols As Integer = 10 'using set fonts width sections with 10 columns
        Dim hMargin As Integer
        Dim CurrentRow As Single
        Dim MathFont6 As System.Drawing.Font
        Dim MathFont7 As System.Drawing.Font
        Dim r As Short
        Static pi2 As Short
        Dim j2, j4 As Single
        Dim cd As cCurrentData
        hMargin = e.MarginBounds.Width / NCols
        LeftEdge = e.MarginBounds.X
        j2 = LeftEdge + 2 * hMargin
        j4 = LeftEdge + 4 * hMargin
        MathFont7 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MathFont6 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        CurrentRow = MathFont7.GetHeight(e.Graphics)
        mPageNumber = 7
        If mPageCount = 0 Then
            r = 1
            pi2 = 1
        Else
            r = pi2
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If
        If gcolCurrentDataSets.Count > 0 Then
            e.Graphics.DrawString("Current profile", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
            e.Graphics.DrawString("Level", MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
            e.Graphics.DrawString("Velocity", MathFont7, System.Drawing.Brushes.Black, j2, y)
            e.Graphics.DrawString("Velocity x blockage", MathFont7, System.Drawing.Brushes.Black, j4, y)
            y = y + CurrentRow
            For i As Short = r To gcolCurrentDataSets.Count
                cd = gcolCurrentDataSets.Item(i)
                e.Graphics.DrawString(Format(cd.Level, "0.000"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString(Format(cd.Velocity, "0.000"), MathFont7, System.Drawing.Brushes.Black, j2, y)
                e.Graphics.DrawString(Format(cd.Vel_X_blockage, "0.000"), MathFont7, System.Drawing.Brushes.Black, j4, y)
                y = y + CurrentRow
                If y >= 0.9 * e.MarginBounds.Bottom Then 'is a new page needed
                    e.HasMorePages = True
                    pi2 = i + 1
                    mPageCount = mPageCount + 1
                    MathFont7.Dispose() : MathFont6.Dispose()
                    Exit Sub
                End If
            Next i
            y = y + CurrentRow
        End If
        mPageCount = 0
        MathFont7.Dispose() : MathFont6.Dispose()
        PrintGrowthProfile(e, y) 'write next table
    End Sub

    ''' <summary>
    ''' Prints the marine growth profile (table 8), then the member loads.
    ''' </summary>
    Private Sub PrintGrowthProfile(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim LeftEdge As Integer
        Const NCols As Integer = 10 'using set fonts width sections with 10 columns
        Dim hMargin As Integer
        Dim CurrentRow As Single
        Dim MathFont6 As System.Drawing.Font
        Dim MathFont7 As System.Drawing.Font
        Dim r As Short
        Static pi2 As Short
        Dim j2 As Single
        Dim mg As cMarineGrowth
        hMargin = e.MarginBounds.Width / NCols
        LeftEdge = e.MarginBounds.X
        j2 = LeftEdge + 2 * hMargin
        MathFont7 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        MathFont6 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        CurrentRow = MathFont7.GetHeight(e.Graphics)
        mPageNumber = 8
        If mPageCount = 0 Then
            r = 1
            pi2 = 1
        Else
            r = pi2
            PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If
        If gcolGrowthDataSets.Count > 0 Then
            e.Graphics.DrawString("Marine growth profile", MathFont6, System.Drawing.Brushes.Black, LeftEdge, y)
            y = y + CurrentRow
            e.Graphics.DrawString("Level", MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
            e.Graphics.DrawString("Thickness", MathFont7, System.Drawing.Brushes.Black, j2, y)
            y = y + CurrentRow
            For i As Short = r To gcolGrowthDataSets.Count
                mg = gcolGrowthDataSets.Item(i)
                e.Graphics.DrawString(Format(mg.Level, "0.000"), MathFont7, System.Drawing.Brushes.Black, LeftEdge, y)
                e.Graphics.DrawString(Format(mg.Thickness, "0.000"), MathFont7, System.Drawing.Brushes.Black, j2, y)
                y = y + CurrentRow
                If y >= 0.9 * e.MarginBounds.Bottom Then 'is a new page needed
                    e.HasMorePages = True
                    pi2 = i + 1
                    mPageCount = mPageCount + 1
                    MathFont7.Dispose() : MathFont6.Dispose()
                    Exit Sub
                End If
            Next i
            y = y + CurrentRow
        End If
        mPageCount = 0
        MathFont7.Dispose() : MathFont6.Dispose()
        PrintMemberLoads(e, y) 'write next table
    End Sub

End Class
