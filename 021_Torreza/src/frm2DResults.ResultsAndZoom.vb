' Prints the structural results tables as one chain that can span several pages, and handles the
' zoom, pan and layer controls of the on-screen frame plot. The print chain runs displacements,
' then member forces with load summations, then reactions. Each routine passes the running y
' position by reference to the next and resets the shared mPageCount to zero before handing on.
' When a table overflows, its routine saves its next row in its own field, bumps mPageCount and
' sets HasMorePages, so the next page resumes that table under a continuation header. The view
' handlers only change mScaleFactor, mOffsetX, mOffsetY or checkbox state and then call DrawFrame
' to repaint.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form

#Region "Printing"

    ''' <summary>
    ''' Prints the node displacement table for one page. When it finishes, it goes straight on to
    ''' the member forces on the same page, passing y along by reference. Between pages it resumes
    ''' from the node saved in mNextDisplacementNode. mPageCount is 0 on a first call and non-zero after a
    ''' page break.
    ''' </summary>
    Private Sub PrintDisplacements(ByVal e As Printing.PrintPageEventArgs, ByRef y As Single)

        Dim printFont As Font
        Dim printFontContinued As Font
        Dim printFontSubsc As Font
        Dim printFontBold As Font
        Dim lineFont As Font
        Dim lineheight As Single
        Dim pen As Pen
        Dim penred As Pen

        Dim brushred As SolidBrush
        Dim brushblack As SolidBrush

        Dim node As Short

        Dim size As SizeF

        Dim col1 As Single
        Dim col2 As Single
        Dim col3 As Single
        Dim col4 As Single
        Dim col5 As Single
        Dim col6 As Single
        Dim col7 As Single
        Dim col8 As Single
        Dim col9 As Single
        Dim col10 As Single

        Dim colwidth As Integer

        '********************************************
        'SET PRINTER PARAMETERS
        '********************************************

        colwidth = e.MarginBounds.Width / 10

        ' colwidth is an Integer, so a tenth of the margin width is rounded to the nearest whole
        ' number, halves to even. A width of 650 gives 65, which puts col3, col5 and col7, the
        ' value columns used here, at X+130, X+260 and X+390; a width of 655 gives 65.5, which
        ' becomes 66.
        col1 = e.MarginBounds.X
        col2 = e.MarginBounds.X + colwidth
        col3 = e.MarginBounds.X + 2 * colwidth
        col4 = e.MarginBounds.X + 3 * colwidth
        col5 = e.MarginBounds.X + 4 * colwidth
        col6 = e.MarginBounds.X + 5 * colwidth
        col7 = e.MarginBounds.X + 6 * colwidth
        col8 = e.MarginBounds.X + 7 * colwidth
        col9 = e.MarginBounds.X + 8 * colwidth
        col10 = e.MarginBounds.X + 9 * colwidth


        ' Each call builds its own fonts, pens and brushes and releases them through
        ' DisposePrintObjects on every exit path, so the chained routines share no drawing
        ' objects.
        printFont = New Font("Courier New", 9, FontStyle.Regular)
        printFontContinued = New Font("Courier New", 9, FontStyle.Bold)

        lineFont = New Font("Courier New", 10, FontStyle.Regular)
        printFontBold = New Font("Courier New", 10, FontStyle.Bold)

        pen = New Pen(Color.Black, 1)
        penred = New Pen(Color.Red, 1)

        printFontSubsc = New Font("Arial", 8, FontStyle.Regular)
        brushred = New SolidBrush(Color.Red)
        brushblack = New SolidBrush(Color.Black)

        ' Row spacing is the 9-point regular font's height measured on the target Graphics, so it
        ' is in the same units the page is drawn in.
        lineheight = printFont.GetHeight(e.Graphics)

        size = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        '********************************************
        ' START PRINTING STUFF
        '********************************************

        mPageNumber = 10

        Dim start_position As Short

        ' An mPageCount of zero means the table starts fresh at node 1 at whatever y it was given.
        ' Otherwise this is a continuation page: the header is drawn, y moves to a fixed 180 below
        ' it, and printing resumes at the saved node.
        If mPageCount = 0 Then
            start_position = 1
            mNextDisplacementNode = start_position
        Else
            start_position = mNextDisplacementNode
            PrintCalcSheetContinuationHeaderNET(e, False) ' False means dont use large foramt
            y = 180
        End If

        ' The section title and column headings are redrawn on every page the table spans,
        ' continuation pages included.
        e.Graphics.DrawString("Displacements m,rad", printFontContinued, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("(under factored loads)", printFont, Brushes.Black, col4, y)
        y = y + lineheight

        e.Graphics.DrawString("Node", printFontContinued, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("X", printFontContinued, Brushes.Black, col3, y)
        e.Graphics.DrawString("Y", printFontContinued, Brushes.Black, col5, y)
        e.Graphics.DrawString("RZ", printFontContinued, Brushes.Black, col7, y)
        y = y + lineheight

        ' Nodes are taken by their 1-based position in gcolNodes, and the same index selects the
        ' gDelta_X, gDelta_Y and gDelta_RZ entries, so those arrays must follow collection order.
        For node = start_position To gcolNodes.Count

            Dim size1 As SizeF = e.Graphics.MeasureString(Format(gDelta_X(node), "0.000000"), printFont)
            Dim size2 As SizeF = e.Graphics.MeasureString(Format(gDelta_Y(node), "0.000000"), printFont)
            Dim size3 As SizeF = e.Graphics.MeasureString(Format(gDelta_RZ(node), "0.000000"), printFont)

            ' The node's ID is printed, not its position, so IDs need not run 1, 2, 3.
            e.Graphics.DrawString(gcolNodes.Item(node).ID, printFont, Brushes.Black, e.MarginBounds.X, y)
            ' Values under a million in magnitude print with six fixed decimals. Larger ones are
            ' passed as a Single, which is converted implicitly to its default text and switches
            ' to exponent form, so 25000000 prints as 2.5E+07.
            If System.Math.Abs(gDelta_X(node)) < 1000000.0# Then
                e.Graphics.DrawString(Format(gDelta_X(node), "0.000000"), printFont, Brushes.Black, col3, y)
            Else
                e.Graphics.DrawString(CSng(gDelta_X(node)), printFont, Brushes.Black, col3, y)
            End If
            If System.Math.Abs(gDelta_Y(node)) < 1000000.0# Then
                e.Graphics.DrawString(Format(gDelta_Y(node), "0.000000"), printFont, Brushes.Black, col5, y)
            Else
                e.Graphics.DrawString(CSng(gDelta_Y(node)), printFont, Brushes.Black, col5, y)
            End If
            If System.Math.Abs(gDelta_RZ(node)) < 1000000.0# Then
                e.Graphics.DrawString(Format(gDelta_RZ(node), "0.000000"), printFont, Brushes.Black, col7, y)
            Else
                e.Graphics.DrawString(CSng(gDelta_RZ(node)), printFont, Brushes.Black, col7, y)
            End If

            y = y + lineheight

            ' The check runs after a row is drawn, so the row that crosses 90% of the bottom
            ' margin stays on this page and the following node is saved. With Bottom at 1000, the
            ' break comes once y reaches 900. If that row was the last node, the saved index is
            ' Count + 1, and the next page prints only the headings before chaining on.
            If y >= 0.9 * e.MarginBounds.Bottom Then
                e.HasMorePages = True
                mNextDisplacementNode = node + 1
                mPageCount = mPageCount + 1
                DisposePrintObjects(printFont, printFontContinued, printFontSubsc, printFontBold, lineFont, pen, penred, brushred, brushblack)
                Exit Sub
            End If
        Next

        ' A blank line separates the displacement table from the member forces that follow on the
        ' same page.
        y = y + lineheight

        ' This must be reset before chaining, or PrintMemberForces would treat its first call as a
        ' continuation and use a stale mNextForceMember.
        mPageCount = 0

        ' The current y is handed on, so the member forces start directly under the displacements;
        ' this routine's drawing objects stay alive until the call returns.
        PrintMemberForces(e, y)

        DisposePrintObjects(printFont, printFontContinued, printFontSubsc, printFontBold, lineFont, pen, penred, brushred, brushblack)

    End Sub

    ''' <summary>
    ''' Prints the member end forces on two lines per member, start node then end node, then the
    ''' unfactored load summations, then chains to PrintReactions. When mPageCount is non-zero it
    ''' resumes from mNextForceMember, with the same continuation header and y of 180 as the
    ''' displacement table.
    ''' </summary>
    Private Sub PrintMemberForces(ByVal e As Printing.PrintPageEventArgs, ByRef y As Single)

        Dim printFont As Font
        Dim printFontContinued As Font
        Dim printFontSubsc As Font
        Dim printFontBold As Font
        Dim lineFont As Font
        Dim lineheight As Single
        Dim pen As Pen
        Dim penred As Pen

        Dim brushred As SolidBrush
        Dim brushblack As SolidBrush

        Dim member As Short

        Dim size As SizeF

        Dim FX1_max As Double
        Dim FY1_max As Double
        Dim MZ1_max As Double
        Dim FX2_max As Double
        Dim FY2_max As Double
        Dim MZ2_max As Double
        Dim use_exponent As Boolean
        Dim epsilon As Double
        Dim col1 As Single
        Dim col2 As Single
        Dim col3 As Single
        Dim col4 As Single
        Dim col5 As Single
        Dim col6 As Single
        Dim col7 As Single
        Dim col8 As Single
        Dim col9 As Single
        Dim col10 As Single

        Dim SearchMember As Short
        Dim colwidth As Integer

        '********************************************
        'SET PRINTER PARAMETERS
        '********************************************

        colwidth = e.MarginBounds.Width / 10

        col1 = e.MarginBounds.X
        col2 = e.MarginBounds.X + colwidth
        col3 = e.MarginBounds.X + 2 * colwidth
        col4 = e.MarginBounds.X + 3 * colwidth
        col5 = e.MarginBounds.X + 4 * colwidth
        col6 = e.MarginBounds.X + 5 * colwidth
        col7 = e.MarginBounds.X + 6 * colwidth
        col8 = e.MarginBounds.X + 7 * colwidth
        col9 = e.MarginBounds.X + 8 * colwidth
        col10 = e.MarginBounds.X + 9 * colwidth

        printFont = New Font("Courier New", 9, FontStyle.Regular)
        printFontContinued = New Font("Courier New", 9, FontStyle.Bold)

        lineFont = New Font("Courier New", 10, FontStyle.Regular)
        printFontBold = New Font("Courier New", 10, FontStyle.Bold)

        pen = New Pen(Color.Black, 1)
        penred = New Pen(Color.Red, 1)

        printFontSubsc = New Font("Arial", 8, FontStyle.Regular)
        brushred = New SolidBrush(Color.Red)
        brushblack = New SolidBrush(Color.Black)

        lineheight = printFont.GetHeight(e.Graphics)

        size = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        '********************************************
        ' START PRINTING STUFF
        '********************************************

        mPageNumber = 11 'Start number is 11 as know number of pages before members.

        Dim start_position As Short

        If mPageCount = 0 Then
            start_position = 1
            mNextForceMember = start_position
        Else
            start_position = mNextForceMember
            PrintCalcSheetContinuationHeaderNET(e, False) ' False means dont use large foramt
            y = 180
        End If



        e.Graphics.DrawString("Member forces kN,m", printFontContinued, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("(under factored loads)", printFont, Brushes.Black, col4, y)
        y = y + lineheight

        e.Graphics.DrawString("Member", printFont, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("Node", printFont, Brushes.Black, col2, y)
        e.Graphics.DrawString("FX", printFont, Brushes.Black, col3, y)
        e.Graphics.DrawString("FY", printFont, Brushes.Black, col5, y)
        e.Graphics.DrawString("MZ", printFont, Brushes.Black, col7, y)
        y = y + lineheight

        'First determine the maximum BM, axial, front viewe shear, side view shear
        FX1_max = System.Math.Abs(gElemForces(1, 1))
        FY1_max = System.Math.Abs(gElemForces(1, 2))
        MZ1_max = System.Math.Abs(gElemForces(1, 3))
        FX2_max = System.Math.Abs(gElemForces(1, 4))
        FY2_max = System.Math.Abs(gElemForces(1, 5))
        MZ2_max = System.Math.Abs(gElemForces(1, 6))

        ' The largest magnitude of each of the six force columns is found over every member, not
        ' only those on this page, so the number format chosen below is the same on every page of
        ' the table. Row 1 is read before this loop, so at least one member must exist.
        For SearchMember = 2 To gcolMembers.Count
            If System.Math.Abs(gElemForces(SearchMember, 1)) > FX1_max Then
                FX1_max = System.Math.Abs(gElemForces(SearchMember, 1))
            End If
            If System.Math.Abs(gElemForces(SearchMember, 2)) > FY1_max Then
                FY1_max = System.Math.Abs(gElemForces(SearchMember, 2))
            End If
            If System.Math.Abs(gElemForces(SearchMember, 3)) > MZ1_max Then
                MZ1_max = System.Math.Abs(gElemForces(SearchMember, 3))
            End If
            If System.Math.Abs(gElemForces(SearchMember, 4)) > FX2_max Then
                FX2_max = System.Math.Abs(gElemForces(SearchMember, 4))
            End If
            If System.Math.Abs(gElemForces(SearchMember, 5)) > FY2_max Then
                FY2_max = System.Math.Abs(gElemForces(SearchMember, 5))
            End If
            If System.Math.Abs(gElemForces(SearchMember, 6)) > MZ2_max Then
                MZ2_max = System.Math.Abs(gElemForces(SearchMember, 6))
            End If
        Next SearchMember

        ' If any single force exceeds 1e10 in magnitude, the whole table switches to exponent
        ' format. For example, one FY of 2e10 makes a member's FX of 1234.6 print as 1.235e+03
        ' instead of 1234.600. The ElseIf chain is the same as an Or across all six maxima.
        epsilon = 1.0E+10

        If ((FX1_max > epsilon) Or (FY1_max > epsilon)) Then
            use_exponent = True
        ElseIf ((MZ1_max > epsilon) Or (FX2_max > epsilon)) Then
            use_exponent = True
        ElseIf ((FY2_max > epsilon) Or (MZ2_max > epsilon)) Then
            use_exponent = True
        Else
            use_exponent = False
        End If

        ' Columns 1 to 3 of gElemForces go on the start-node line and columns 4 to 6 on the
        ' end-node line, each under FX, FY and MZ.
        For member = start_position To gcolMembers.Count

            e.Graphics.DrawString(gcolMembers.Item(member).Number, printFont, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString(gcolMembers.Item(member).startN, printFont, Brushes.Black, col2, y)

            If (use_exponent = True) Then
                e.Graphics.DrawString(Format(CSng(gElemForces(member, 1)), "0.000e+00"), printFont, Brushes.Black, col3, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(member, 1), "0.000"), printFont, Brushes.Black, col3, y)
            End If

            If (use_exponent = True) Then
                e.Graphics.DrawString(Format(CSng(gElemForces(member, 2)), "0.000e+00"), printFont, Brushes.Black, col5, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(member, 2), "0.000"), printFont, Brushes.Black, col5, y)
            End If

            If (use_exponent = True) Then
                e.Graphics.DrawString(Format(CSng(gElemForces(member, 3)), "0.000e+00"), printFont, Brushes.Black, col7, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(member, 3), "0.000"), printFont, Brushes.Black, col7, y)
            End If
            y = y + lineheight

            e.Graphics.DrawString(gcolMembers.Item(member).endN, printFont, Brushes.Black, col2, y)
            If (use_exponent = True) Then
                e.Graphics.DrawString(Format(CSng(gElemForces(member, 4)), "0.000e+00"), printFont, Brushes.Black, col3, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(member, 4), "0.000"), printFont, Brushes.Black, col3, y)
            End If

            If (use_exponent = True) Then
                e.Graphics.DrawString(Format(CSng(gElemForces(member, 5)), "0.000e+00"), printFont, Brushes.Black, col5, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(member, 5), "0.000"), printFont, Brushes.Black, col5, y)
            End If

            If (use_exponent = True) Then
                e.Graphics.DrawString(Format(CSng(gElemForces(member, 6)), "0.000e+00"), printFont, Brushes.Black, col7, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(member, 6), "0.000"), printFont, Brushes.Black, col7, y)
            End If

            y = y + lineheight

            ' The threshold here is 85%, against 90% in the displacement and reaction tables,
            ' where each row takes one line. With Bottom at 1000, the break comes once y reaches
            ' 850, and the whole member pair just drawn stays on this page.
            If y >= 0.85 * e.MarginBounds.Bottom Then
                e.HasMorePages = True
                mNextForceMember = member + 1
                mPageCount = mPageCount + 1
                DisposePrintObjects(printFont, printFontContinued, printFontSubsc, printFontBold, lineFont, pen, penred, brushred, brushblack)
                Exit Sub
            End If
        Next

        y = y + lineheight

        ' The summations are drawn once, after the last member row, on the page where the member
        ' table ends.
        e.Graphics.DrawString("Load summations ", printFontContinued, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("(unfactored, Global directions)", printFont, Brushes.Black, col3, y)
        e.Graphics.DrawString("FX (kN)", printFont, Brushes.Black, col7, y)
        e.Graphics.DrawString("FY (kN)", printFont, Brushes.Black, col8, y)
        y = y + lineheight

        e.Graphics.DrawString("Node loads ", printFont, Brushes.Black, e.MarginBounds.X, y)
        ' The node load sums from frm2DLoading are shown as they are, while the self weight,
        ' buoyancy and wave sums below are divided by their load factors so that they report
        ' unfactored values.
        e.Graphics.DrawString(Format(frm2DLoading.SumNodeFX, "0.0"), printFont, Brushes.Black, col7, y)
        e.Graphics.DrawString(Format(frm2DLoading.SumNodeFY, "0.0"), printFont, Brushes.Black, col8, y)
        y = y + lineheight

        If gAddSelfWeight = True Then
            e.Graphics.DrawString("Structure self weight (in air)  ", printFont, Brushes.Black, e.MarginBounds.X, y)
            ' Self weight and buoyancy have only a vertical total, so they fill the FY column
            ' alone. Both are divided by FactorD1: a stored 120 with FactorD1 of 1.2 prints 100.0.
            e.Graphics.DrawString(Format(gSelfWeightValue / gLRDF_LoadFactors.FactorD1, "0.0"), printFont, Brushes.Black, col8, y)
            y = y + lineheight
        End If

        If gAddBuoyancy = True Then
            e.Graphics.DrawString("Structure buoyancy  ", printFont, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString(Format(gBuoyancyValue / gLRDF_LoadFactors.FactorD1, "0.0"), printFont, Brushes.Black, col8, y)
            y = y + lineheight
        End If

        e.Graphics.DrawString("Wave + current loads ", printFont, Brushes.Black, e.MarginBounds.X, y)
        ' The wave and current totals are divided by FactorW instead, in both columns.
        e.Graphics.DrawString(Format(frm2DLoading.SumWaveFX / gLRDF_LoadFactors.FactorW, "0.0"), printFont, Brushes.Black, col7, y)
        e.Graphics.DrawString(Format(frm2DLoading.SumWaveFY / gLRDF_LoadFactors.FactorW, "0.0"), printFont, Brushes.Black, col8, y)
        y = y + lineheight

        y = y + lineheight

        ' This reset makes PrintReactions start its table at the first support instead of resuming
        ' from mNextReactionNode.
        mPageCount = 0

        PrintReactions(e, y)

        DisposePrintObjects(printFont, printFontContinued, printFontSubsc, printFontBold, lineFont, pen, penred, brushred, brushblack)

    End Sub

    ''' <summary>
    ''' Prints the support reactions, resuming from mNextReactionNode on continuation pages, and
    ''' ends the chain: after the last support it resets mPageCount and calls nothing further.
    ''' </summary>
    Private Sub PrintReactions(ByVal e As Printing.PrintPageEventArgs, ByRef y As Single)

        Dim printFont As Font
        Dim printFontContinued As Font
        Dim printFontSubsc As Font
        Dim printFontBold As Font
        Dim lineFont As Font
        Dim lineheight As Single
        Dim pen As Pen
        Dim penred As Pen

        Dim brushred As SolidBrush
        Dim brushblack As SolidBrush

        Dim node As Short
        Dim csupport As CSupport

        Dim size As SizeF

        Dim col1 As Single
        Dim col2 As Single
        Dim col3 As Single
        Dim col4 As Single
        Dim col5 As Single
        Dim col6 As Single
        Dim col7 As Single
        Dim col8 As Single
        Dim col9 As Single
        Dim col10 As Single

        Dim colwidth As Integer

        '********************************************
        'SET PRINTER PARAMETERS
        '********************************************

        colwidth = e.MarginBounds.Width / 10

        col1 = e.MarginBounds.X
        col2 = e.MarginBounds.X + colwidth
        col3 = e.MarginBounds.X + 2 * colwidth
        col4 = e.MarginBounds.X + 3 * colwidth
        col5 = e.MarginBounds.X + 4 * colwidth
        col6 = e.MarginBounds.X + 5 * colwidth
        col7 = e.MarginBounds.X + 6 * colwidth
        col8 = e.MarginBounds.X + 7 * colwidth
        col9 = e.MarginBounds.X + 8 * colwidth
        col10 = e.MarginBounds.X + 9 * colwidth

        printFont = New Font("Courier New", 9, FontStyle.Regular)
        printFontContinued = New Font("Courier New", 9, FontStyle.Bold)

        lineFont = New Font("Courier New", 10, FontStyle.Regular)
        printFontBold = New Font("Courier New", 10, FontStyle.Bold)

        pen = New Pen(Color.Black, 1)
        penred = New Pen(Color.Red, 1)

        printFontSubsc = New Font("Arial", 8, FontStyle.Regular)
        brushred = New SolidBrush(Color.Red)
        brushblack = New SolidBrush(Color.Black)

        lineheight = printFont.GetHeight(e.Graphics)

        size = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        '********************************************
        ' START PRINTING STUFF
        '********************************************

        mPageNumber = 12

        Dim start_position As Short

        If mPageCount = 0 Then
            start_position = 1
            mNextReactionNode = start_position
        Else
            start_position = mNextReactionNode
            PrintCalcSheetContinuationHeaderNET(e, False) ' False means dont use large foramt
            y = 180
        End If

        e.Graphics.DrawString("Reactions  kN,m", printFontContinued, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("(for factored loads)", printFont, Brushes.Black, col4, y)
        y = y + lineheight

        e.Graphics.DrawString("Node", printFont, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("FX", printFont, Brushes.Black, col3, y)
        e.Graphics.DrawString("FY", printFont, Brushes.Black, col5, y)
        e.Graphics.DrawString("MZ", printFont, Brushes.Black, col7, y)
        y = y + lineheight

        ' The collection is walked with For Each, so node acts as a 1-based position counter that
        ' starts at 0 as a fresh local, and rows before start_position are skipped rather than
        ' reached by index. mNextReactionNode therefore stores a position in gcolSupportReactions,
        ' not a node ID.
        For Each csupport In gcolSupportReactions

            node = node + 1
            If node < start_position Then Continue For

            e.Graphics.DrawString(csupport.node, printFont, Brushes.Black, e.MarginBounds.X, y)
            ' Reactions of a million or more switch to a two-decimal exponent, so 2500000 prints
            ' as 2.50e+06, unlike the displacement table's default Single text.
            If System.Math.Abs(csupport.FX) < 1000000.0# Then
                e.Graphics.DrawString(Format(csupport.FX, "0.000"), printFont, Brushes.Black, col3, y)
            Else
                e.Graphics.DrawString(Format(CSng(csupport.FX), "0.00e+00"), printFont, Brushes.Black, col3, y)
            End If
            If System.Math.Abs(csupport.FY) < 1000000.0# Then
                e.Graphics.DrawString(Format(csupport.FY, "0.000"), printFont, Brushes.Black, col5, y)
            Else
                e.Graphics.DrawString(Format(CSng(csupport.FY), "0.00e+00"), printFont, Brushes.Black, col5, y)
            End If
            If System.Math.Abs(csupport.MZ) < 1000000.0# Then
                e.Graphics.DrawString(Format(csupport.MZ, "0.000"), printFont, Brushes.Black, col7, y)
            Else
                e.Graphics.DrawString(Format(CSng(csupport.MZ), "0.00e+00"), printFont, Brushes.Black, col7, y)
            End If

            y = y + lineheight

            If y >= 0.9 * e.MarginBounds.Bottom Then
                e.HasMorePages = True
                mNextReactionNode = node + 1
                mPageCount = mPageCount + 1
                DisposePrintObjects(printFont, printFontContinued, printFontSubsc, printFontBold, lineFont, pen, penred, brushred, brushblack)
                Exit Sub
            End If
        Next

        ' With mPageCount back at zero, a later call to PrintDisplacements starts again at node 1.
        mPageCount = 0

        DisposePrintObjects(printFont, printFontContinued, printFontSubsc, printFontBold, lineFont, pen, penred, brushred, brushblack)

    End Sub

    ''' <summary>
    ''' Releases whatever fonts, pens and brushes are passed in and skips Nothing entries, so
    ''' callers can hand over their full list in one call.
    ''' </summary>
    Private Sub DisposePrintObjects(ByVal ParamArray items() As IDisposable)
        For Each item As IDisposable In items
            If item IsNot Nothing Then item.Dispose()
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Flags the member box when its number matches no member. Val reads only the leading numeric
    ''' part, so "12abc" is checked as 12 and text with no leading digits as 0. Every member is
    ''' compared even after a match, and an empty member collection always shows the error.
    ''' </summary>
    Private Sub txt_memb_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_memb.TextChanged
        Dim i As Short
        Dim selected_value As Boolean
        selected_value = False
        For i = 1 To gcolMembers.Count
            If Val(txt_memb.Text) = gcolMembers.Item(i).Number Then
                selected_value = True
            End If
        Next i
        If selected_value = True Then
            memb_lbl_error.BackColor = SystemColors.Control
            memb_lbl_error.Text = ""
        Else
            memb_lbl_error.BackColor = Color.Red
            memb_lbl_error.Text = "Not a member"
        End If

    End Sub

    Private Sub txt_Npts_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Npts.TextChanged

    End Sub

    ''' <summary>
    ''' Finds the largest X or Y displacement magnitude over all nodes, leaving rotations out. Above
    ''' 1e6 it shows a yellow warning; that is the same bound at which the displacement printout
    ''' leaves fixed-decimal format. max_def starts at 0, so with no nodes the label is cleared.
    ''' </summary>
    Public Sub CheckForLargeDeflection()
        Dim i As Short
        Dim max_def As Double
        Dim msg As String

        For i = 1 To gcolNodes.Count
            If System.Math.Abs(gDelta_X(i)) > max_def Then max_def = System.Math.Abs(gDelta_X(i))
            If System.Math.Abs(gDelta_Y(i)) > max_def Then max_def = System.Math.Abs(gDelta_Y(i))
        Next

        If max_def > 1000000.0# Then
            msg = "WARNING" & vbCrLf
            msg = msg & "Maximum deflection > 1e6." & vbCrLf
            msg = msg & "Check support conditions"
            lbl_error.Text = msg
            lbl_error.BackColor = Color.Yellow
        Else
            lbl_error.Text = ""
            lbl_error.BackColor = SystemColors.Control
        End If

    End Sub

    Private Sub cmd_zoom_0_Click() Handles cmd_zoom_0.Click
        ' Zooms in by 5% and shifts both offsets by 1% of the plot width, so with a width of 600
        ' the offsets move by 6. A following zoom-out step multiplies by 0.95, which leaves the
        ' scale at 0.9975 of its start while the offsets return exactly.
        mScaleFactor = 1.05 * mScaleFactor
        mOffsetX = mOffsetX - (0.01 * pic_plots.Width)
        mOffsetY = mOffsetY + (0.01 * pic_plots.Width)
        DrawFrame()

    End Sub

    ''' <summary>
    ''' Holding the button runs Timer0, whose ticks repeat the click step until the mouse is
    ''' released; an ordinary click also fires Click once by itself.
    ''' </summary>
    Private Sub cmd_zoom_0_MouseDown() Handles cmd_zoom_0.MouseDown
        Timer0.Enabled = True
    End Sub

    Private Sub cmd_zoom_0_MouseUp() Handles cmd_zoom_0.MouseUp
        Timer0.Enabled = False
    End Sub

    Private Sub Timer0_Tick() Handles Timer0.Tick
        cmd_zoom_0_Click()
    End Sub

    ''' <summary>
    ''' Mirror of the zoom-in step: the scale shrinks by 5% and the offsets shift 1% the other way,
    ''' repeated by Timer1 while the button is held.
    ''' </summary>
    Private Sub cmd_zoom_1_Click() Handles cmd_zoom_1.Click
        mScaleFactor = 0.95 * mScaleFactor
        mOffsetX = mOffsetX + (0.01 * pic_plots.Width)
        mOffsetY = mOffsetY - (0.01 * pic_plots.Width)
        DrawFrame()

    End Sub

    Private Sub cmd_zoom_1_MouseDown() Handles cmd_zoom_1.MouseDown
        Timer1.Enabled = True
    End Sub

    Private Sub cmd_zoom_1_MouseUp() Handles cmd_zoom_1.MouseUp
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick() Handles Timer1.Tick
        cmd_zoom_1_Click()
    End Sub

    Private Sub cmd_zoom_2_Click() Handles cmd_zoom_2.Click
        ' Each horizontal pan step moves the offset by 3% of the plot width, so 18 for a width of
        ' 600.
        mOffsetX = mOffsetX - (0.03 * pic_plots.Width)
        DrawFrame()
    End Sub

    ''' <summary>
    ''' Every pan button follows the same hold-to-repeat pattern, each with its own timer enabled
    ''' between MouseDown and MouseUp.
    ''' </summary>
    Private Sub cmd_zoom_2_MouseDown() Handles cmd_zoom_2.MouseDown
        Timer2.Enabled = True
    End Sub

    Private Sub cmd_zoom_2_MouseUp() Handles cmd_zoom_2.MouseUp
        Timer2.Enabled = False
    End Sub

    Private Sub Timer2_Tick() Handles Timer2.Tick
        cmd_zoom_2_Click()
    End Sub

    Private Sub cmd_zoom_3_Click() Handles cmd_zoom_3.Click
        mOffsetX = mOffsetX + (0.03 * pic_plots.Width)
        DrawFrame()
    End Sub

    Private Sub cmd_zoom_3_MouseDown() Handles cmd_zoom_3.MouseDown
        Timer3.Enabled = True
    End Sub

    Private Sub cmd_zoom_3_MouseUp() Handles cmd_zoom_3.MouseUp
        Timer3.Enabled = False
    End Sub

    Private Sub Timer3_Tick() Handles Timer3.Tick
        cmd_zoom_3_Click()
    End Sub

    Private Sub cmd_zoom_4_Click() Handles cmd_zoom_4.Click
        ' Vertical pans also step by 3% of the width, not the height.
        mOffsetY = mOffsetY - (0.03 * pic_plots.Width)
        DrawFrame()
    End Sub

    Private Sub cmd_zoom_4_MouseDown() Handles cmd_zoom_4.MouseDown
        Timer4.Enabled = True
    End Sub

    Private Sub cmd_zoom_4_MouseUp() Handles cmd_zoom_4.MouseUp
        Timer4.Enabled = False
    End Sub

    Private Sub Timer4_Tick() Handles Timer4.Tick
        cmd_zoom_4_Click()
    End Sub

    Private Sub cmd_zoom_5_Click() Handles cmd_zoom_5.Click
        mOffsetY = mOffsetY + (0.03 * pic_plots.Width)
        DrawFrame()
    End Sub

    Private Sub cmd_zoom_5_MouseDown() Handles cmd_zoom_5.MouseDown
        Timer5.Enabled = True
    End Sub

    Private Sub cmd_zoom_5_MouseUp() Handles cmd_zoom_5.MouseUp
        Timer5.Enabled = False
    End Sub

    Private Sub Timer5_Tick() Handles Timer5.Tick
        cmd_zoom_5_Click()
    End Sub

    Private Sub cmd_zoom_6_Click() Handles cmd_zoom_6.Click
        ' Recomputes scale and offsets from the plot width with the same 0.15 argument that
        ' cmdRedraw uses, but leaves the display checkboxes as they are.
        GetFramePlottingScale(pic_plots.Width, 0.15, mScaleFactor, mOffsetX, mOffsetY)
        DrawFrame()
    End Sub

    Public Sub cmdRedraw_Click() Handles cmdRedraw.Click
        'Scale factor has to be calculated initially in pixels not in inches.
        GetFramePlottingScale(pic_plots.Width, 0.15, mScaleFactor, mOffsetX, mOffsetY)
        ' Each box that was checked raises CheckedChanged, whose handler calls DrawFrame, so
        ' clearing them can repaint several times before the final DrawFrame below.
        ' chk_plot_values is not cleared here.
        chkMoment.Checked = False
        chkShear.Checked = False
        chkAxial.Checked = False
        chkDeflections.Checked = False
        chkLoads.Checked = False
        chkNodes.Checked = False
        chkMembers.Checked = False
        chkMemberDesc.Checked = False
        chkSupports.Checked = False
        chkWaveProfile.Checked = False
        DrawFrame()
    End Sub

    ''' <summary>
    ''' Each display toggle only repaints and leaves scale and offsets untouched.
    ''' </summary>
    Private Sub chkMoment_CheckedChanged() Handles chkMoment.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkShear_CheckedChanged() Handles chkShear.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkAxial_CheckedChanged() Handles chkAxial.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkDeflections_CheckedChanged() Handles chkDeflections.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkLoads_CheckedChanged() Handles chkLoads.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkNodes_CheckedChanged() Handles chkNodes.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkMembers_CheckedChanged() Handles chkMembers.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkMemberDesc_CheckedChanged() Handles chkMemberDesc.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkSupports_CheckedChanged() Handles chkSupports.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chk_plot_values_CheckedChanged() Handles chk_plot_values.CheckedChanged
        DrawFrame()
    End Sub


    Private Sub chkWaveProfile_CheckedChanged() Handles chkWaveProfile.CheckedChanged

        DrawFrame()


    End Sub

    Private Sub cmd_to_loading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_to_loading.Click
        ' BMD_plotted is cleared before leaving, and the loading form is shown before this one
        ' closes.
        BMD_plotted = False
        frm2DLoading.Show()
        Me.Close()
    End Sub

    Private Sub mnuViewResultsFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewResultsFile.Click
        Dim frm As New frmViewResults_rchtxt
        Dim FileAndPath As String

        ' The save directory is joined to the file name with no separator added, so gs_SaveDir
        ' must already end with one for the path to resolve.
        FileAndPath = gs_SaveDir & "frame2d" & "$_out.txt"

        With frm
            .Width = 700
            .Height = 800
            .Show()
            ' FileToOpen is assigned after Show, so the window is already visible when it receives
            ' the path.
            .FileToOpen = FileAndPath
        End With

    End Sub

    Private Sub mnuViewNodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewNodes.Click
        ' The three view menus all fill the same list on the shared frmDisplay instance, then show
        ' that form and bring it to the front even if it was already open.
        DisplayNodeProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub

    Private Sub mnuViewMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewMembers.Click
        DisplayMemberProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub

    Private Sub mnuViewSupports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSupports.Click
        DisplaySupportProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub


End Class
