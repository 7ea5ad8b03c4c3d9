' Prints the factored analysis results as paged tables and handles the interactive controls of the
' results form. Three print routines run as a chain: displacements, then member forces, then
' reactions. The first two each hand the shared page position y to the next one, and they call it
' only when their own rows are finished. Paging is kept in shared fields. An mPageCount of zero
' means a section starts fresh; otherwise the section resumes from the row index it saved in
' ccpgcount, cnpgcount or cbpgcount before it set HasMorePages and exited. The other handlers
' change the view scale and offsets and redraw, check member-number input and deflection size, and
' open related forms and print routines.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prints the displacement table, one row per node of gcolNodes, with X, Y and RZ read from
    ''' gDelta_X, gDelta_Y and gDelta_RZ by 1-based node position. y is passed ByRef, so the caller
    ''' and the following sections continue from where this table ends. When mPageCount is zero the
    ''' table starts at node 1 at the incoming y; otherwise it resumes at ccpgcount beneath a
    ''' continuation header. If the page fills, it asks for another page and returns; once all nodes
    ''' are printed, it resets mPageCount and hands y to PrintMemberForces.
    ''' </summary>
    Private Sub PrintDisplacements(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)


        'dim elements
        Dim cxdisp As Integer
        Dim nodecount As Short
        Dim txtHeight As Single
        Dim normalText As System.Drawing.Font
        Dim boldText As System.Drawing.Font
        Dim cbrush As SolidBrush
        Dim negbrush As SolidBrush
        Dim bluepen As Pen
        Dim redpen As Pen
        Dim smalltext As Font
        Dim mysize2 As SizeF
        Dim sixe_xdisp, sixe_ydisp, sixe_rzdisp As SizeF
        Dim x_left, x_icol1, x_icol2, x_icol3, x_icol4, x_icol5, x_icol6, x_icol7, x_icol8, x_icol9 As Single


        'set out x locations for element data
        cxdisp = CInt(e.MarginBounds.Width / 10)
        ' Columns are whole multiples of cxdisp, which is the margin width divided by ten and
        ' rounded by CInt. With a 650-unit margin width, cxdisp is 65, so X prints at
        ' MarginBounds.X + 130, Y at + 260 and RZ at + 390.
        x_left = e.MarginBounds.X
        x_icol1 = x_left + cxdisp
        x_icol2 = x_left + 2 * cxdisp
        x_icol3 = x_left + 3 * cxdisp
        x_icol4 = x_left + 4 * cxdisp
        x_icol5 = x_left + 5 * cxdisp
        x_icol6 = x_left + 6 * cxdisp
        x_icol7 = x_left + 7 * cxdisp
        x_icol8 = x_left + 8 * cxdisp
        x_icol9 = x_left + 9 * cxdisp


        normalText = New Font("Courier New", 10, FontStyle.Regular)
        boldText = New Font("Courier New", 10, FontStyle.Bold)
        smalltext = New Font("Arial", 8, FontStyle.Regular)
        negbrush = New SolidBrush(Color.Red)
        cbrush = New SolidBrush(Color.Black)
        bluepen = New Pen(Color.Black, 1)
        redpen = New Pen(Color.Red, 1)

        ' Every row advances y by the height of the 10-point regular font measured on this page's
        ' Graphics, so row spacing follows the output device.
        txtHeight = normalText.GetHeight(e.Graphics)
        smalltext.Dispose()
        negbrush.Dispose()
        cbrush.Dispose()
        bluepen.Dispose()
        redpen.Dispose()

        mysize2 = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'print heading
        mPageNumber = 7
        ' ccolcount is the local start index for this call; the value that survives between calls
        ' is kept in ccpgcount.
        Dim ccolcount As Short

        ' An mPageCount of zero marks the first page of this table, so printing starts at node 1
        ' and ccpgcount is reset. Any other value means an earlier call stopped part-way and
        ' stored the next node in ccpgcount.
        If mPageCount = 0 Then
            ccolcount = 1
            ccpgcount = 1
        Else

            ccolcount = ccpgcount

            'print page number

            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            ' On a continuation page the header is drawn first, and drawing restarts at a fixed
            ' vertical position below it, replacing the incoming y.
            y = 180

        End If

        ' The heading and column titles are drawn on every page of the table, continuation pages
        ' included.
        e.Graphics.DrawString("Displacements (factored)", boldText, Brushes.Black, x_left, y)

        'skip 1 line
        y = y + txtHeight

        'print column titles
        e.Graphics.DrawString("Node", boldText, Brushes.Black, x_left, y)
        e.Graphics.DrawString("X", boldText, Brushes.Black, x_icol2, y)
        e.Graphics.DrawString("Y", boldText, Brushes.Black, x_icol4, y)
        e.Graphics.DrawString("RZ", boldText, Brushes.Black, x_icol6, y)

        'skip 1 line
        y = y + txtHeight

        ' Runs from the start index to the last node; with 40 nodes and a resume index of 31, this
        ' page prints nodes 31 to 40.
        For nodecount = ccolcount To gcolNodes.Count

            'mark location for soft page break at end
            sixe_xdisp = e.Graphics.MeasureString(Format(gDelta_X(nodecount), "0.000000"), normalText)
            sixe_ydisp = e.Graphics.MeasureString(Format(gDelta_Y(nodecount), "0.000000"), normalText)
            sixe_rzdisp = e.Graphics.MeasureString(Format(gDelta_RZ(nodecount), "0.000000"), normalText)

            'print node id, displacements
            e.Graphics.DrawString(CStr(gcolNodes.Item(nodecount).ID), normalText, Brushes.Black, x_left, y)
            ' Values under one million in magnitude print with six fixed decimals. Larger ones are
            ' narrowed to Single and printed with CStr, which keeps about seven significant
            ' digits, so 1234567.891 prints as 1234568.
            If Math.Abs(gDelta_X(nodecount)) < 1000000.0# Then
                e.Graphics.DrawString(Format(gDelta_X(nodecount), "0.000000"), normalText, Brushes.Black, x_icol2, y)
            Else
                e.Graphics.DrawString(CStr(CSng(gDelta_X(nodecount))), normalText, Brushes.Black, x_icol2, y)
            End If
            If Math.Abs(gDelta_Y(nodecount)) < 1000000.0# Then
                e.Graphics.DrawString(Format(gDelta_Y(nodecount), "0.000000"), normalText, Brushes.Black, x_icol4, y)
            Else
                e.Graphics.DrawString(CStr(CSng(gDelta_Y(nodecount))), normalText, Brushes.Black, x_icol4, y)
            End If
            If Math.Abs(gDelta_RZ(nodecount)) < 1000000.0# Then
                e.Graphics.DrawString(Format(gDelta_RZ(nodecount), "0.000000"), normalText, Brushes.Black, x_icol6, y)
            Else
                e.Graphics.DrawString(CStr(CSng(gDelta_RZ(nodecount))), normalText, Brushes.Black, x_icol6, y)
            End If

            y = y + txtHeight

            'continue on next page if page is full
            If y >= 0.9 * e.MarginBounds.Bottom Then

                ' The test above compares y with 90 percent of MarginBounds.Bottom, which is
                ' measured from the page top, so with a bottom of 1000 a new page is requested
                ' once y reaches 900. The next node index is saved so the following call resumes
                ' there, and mPageCount is raised so that call takes the continuation branch. The
                ' fonts are disposed before the early exit because each call creates its own.
                e.HasMorePages = True
                ccpgcount = nodecount + 1
                mPageCount = mPageCount + 1
                normalText.Dispose()
                boldText.Dispose()
                Exit Sub

            End If

        Next nodecount

        'print member forces

        y = y + txtHeight
        ' All nodes are done. Resetting mPageCount lets PrintMemberForces start its own table at
        ' member 1 instead of taking the continuation branch.
        mPageCount = 0
        normalText.Dispose()
        boldText.Dispose()

        ' Member forces continue on the same page at the current y, after one blank line, rather
        ' than starting a new page.
        Call PrintMemberForces(e, y)

    End Sub
    ''' <summary>
    ''' Prints the member force table with two lines per member. The first line has the start node
    ''' and the first three values of that member's row in gElemForces; the second has the end node
    ''' and the last three. It uses the same paging scheme as the displacement table, with the
    ''' resume index kept in cnpgcount. When finished it resets mPageCount and calls PrintReactions
    ''' with the current y.
    ''' </summary>
    Private Sub PrintMemberForces(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)


        'dim elements
        Dim cxforce As Integer
        Dim maxfx, maxfy, maxmz, maxfx1, maxfy1, maxmz1 As Double
        Dim nlimit As Double
        Dim nolimit As Boolean
        Dim i As Short
        Dim txtHeight As Single
        Dim normalText As System.Drawing.Font
        Dim boldText As System.Drawing.Font
        Dim cbrush As SolidBrush
        Dim negbrush As SolidBrush
        Dim bluepen As Pen
        Dim redpen As Pen
        Dim smalltext As Font
        Dim mysize2 As SizeF

        Dim x_left, x_icol1, x_icol2, x_icol3, x_icol4, x_icol5, x_icol6, x_icol7, x_icol8, x_icol9 As Single


        'set out x locations for element data
        cxforce = CInt(e.MarginBounds.Width / 10)
        x_left = e.MarginBounds.X
        x_icol1 = x_left + cxforce
        x_icol2 = x_left + 2 * cxforce
        x_icol3 = x_left + 3 * cxforce
        x_icol4 = x_left + 4 * cxforce
        x_icol5 = x_left + 5 * cxforce
        x_icol6 = x_left + 6 * cxforce
        x_icol7 = x_left + 7 * cxforce
        x_icol8 = x_left + 8 * cxforce
        x_icol9 = x_left + 9 * cxforce


        boldText = New Font("Courier New", 10, FontStyle.Bold)
        normalText = New Font("Courier New", 10, FontStyle.Regular)

        smalltext = New Font("Arial", 8, FontStyle.Regular)
        negbrush = New SolidBrush(Color.Red)
        cbrush = New SolidBrush(Color.Black)
        bluepen = New Pen(Color.Black, 1)
        redpen = New Pen(Color.Red, 1)

        txtHeight = normalText.GetHeight(e.Graphics)

        mySize2 = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'print heading
        mPageNumber = 8
        Dim ccolcount As Short

        ' A zero mPageCount starts at member 1; any other value resumes, after the continuation
        ' header, at the member stored in cnpgcount by the previous page.
        If mPageCount = 0 Then
            ccolcount = 1
            cnpgcount = 1
        Else

            ccolcount = cnpgcount

            'print page number
            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180

        End If

        e.Graphics.DrawString("Member forces (factored)", boldText, Brushes.Black, x_left, y)

        'skip 1 line
        y = y + txtHeight

        'print column titles
        e.Graphics.DrawString("Member", normalText, Brushes.Black, x_left, y)
        e.Graphics.DrawString("Node", normalText, Brushes.Black, x_icol1, y)
        e.Graphics.DrawString("FX", normalText, Brushes.Black, x_icol2, y)
        e.Graphics.DrawString("FY", normalText, Brushes.Black, x_icol4, y)
        e.Graphics.DrawString("MZ", normalText, Brushes.Black, x_icol6, y)


        'skip 1 line
        y = y + txtHeight

        'scan values to find max member forces
        maxfx = Math.Abs(gElemForces(1, 1))
        maxfy = Math.Abs(gElemForces(1, 2))
        maxmz = Math.Abs(gElemForces(1, 3))
        maxfx1 = Math.Abs(gElemForces(1, 4))
        maxfy1 = Math.Abs(gElemForces(1, 5))
        maxmz1 = Math.Abs(gElemForces(1, 6))
        ' Each of the six force columns keeps its own largest magnitude. The maxima are seeded
        ' from row 1 and compared with rows 2 onward, so gElemForces needs at least one row; with
        ' a single member the loop body never runs and the row 1 values stand. The scan covers
        ' every member, not only those on this page, so the number format stays the same on
        ' continuation pages.
        For i = 2 To gcolMembers.Count

            If Math.Abs(gElemForces(i, 1)) > maxfx Then maxfx = Math.Abs(gElemForces(i, 1))
            If Math.Abs(gElemForces(i, 2)) > maxfy Then maxfy = Math.Abs(gElemForces(i, 2))
            If Math.Abs(gElemForces(i, 3)) > maxmz Then maxmz = Math.Abs(gElemForces(i, 3))
            If Math.Abs(gElemForces(i, 4)) > maxfx1 Then maxfx1 = Math.Abs(gElemForces(i, 4))
            If Math.Abs(gElemForces(i, 5)) > maxfy1 Then maxfy1 = Math.Abs(gElemForces(i, 5))
            If Math.Abs(gElemForces(i, 6)) > maxmz1 Then maxmz1 = Math.Abs(gElemForces(i, 6))

        Next i


        'set limit beyond which numerical overflow appears
        nlimit = 1.0E+10
        ' If any one of the six column maxima exceeds 1e10, the whole table switches to exponent
        ' format, not just the large column. For example, a largest end moment of 2.5e10 makes an
        ' axial force of 12.5 print as 1.250e+01 instead of 12.500.
        If maxfx > nlimit Or maxfy > nlimit Then
            nolimit = True
        ElseIf maxmz > nlimit Or maxfx1 > nlimit Then
            nolimit = True
        ElseIf maxfy1 > nlimit Or maxmz1 > nlimit Then
            nolimit = True
        Else
            nolimit = False
        End If


        ' Resumes at the saved member when this is a continuation page; each member draws its
        ' start-node line and then its end-node line.
        For i = ccolcount To gcolMembers.Count

            'print member num, fx, etc
            e.Graphics.DrawString(CStr(gcolMembers.Item(i).Number), normalText, Brushes.Black, x_left, y)
            e.Graphics.DrawString(CStr(gcolMembers.Item(i).startN), normalText, Brushes.Black, x_icol1, y)
            If nolimit Then
                e.Graphics.DrawString(Format(CSng(gElemForces(i, 1)), "0.000e+00"), normalText, Brushes.Black, x_icol2, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(i, 1), "0.000"), normalText, Brushes.Black, x_icol2, y)
            End If
            If nolimit Then
                e.Graphics.DrawString(Format(CSng(gElemForces(i, 2)), "0.000e+00"), normalText, Brushes.Black, x_icol4, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(i, 2), "0.000"), normalText, Brushes.Black, x_icol4, y)
            End If
            If nolimit Then
                e.Graphics.DrawString(Format(CSng(gElemForces(i, 3)), "0.000e+00"), normalText, Brushes.Black, x_icol6, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(i, 3), "0.000"), normalText, Brushes.Black, x_icol6, y)
            End If

            y = y + txtHeight

            'print node
            e.Graphics.DrawString(CStr(gcolMembers.Item(i).endN), normalText, Brushes.Black, x_icol1, y)
            If nolimit Then
                e.Graphics.DrawString(Format(CSng(gElemForces(i, 4)), "0.000e+00"), normalText, Brushes.Black, x_icol2, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(i, 4), "0.000"), normalText, Brushes.Black, x_icol2, y)
            End If
            If nolimit Then
                e.Graphics.DrawString(Format(CSng(gElemForces(i, 5)), "0.000e+00"), normalText, Brushes.Black, x_icol4, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(i, 5), "0.000"), normalText, Brushes.Black, x_icol4, y)
            End If
            If nolimit Then
                e.Graphics.DrawString(Format(CSng(gElemForces(i, 6)), "0.000e+00"), normalText, Brushes.Black, x_icol6, y)
            Else
                e.Graphics.DrawString(Format(gElemForces(i, 6), "0.000"), normalText, Brushes.Black, x_icol6, y)
            End If

            ' The page-full test runs only after both lines of a member, so a member's start and
            ' end rows are never split across pages, and the last member on a page can run past
            ' the 90 percent mark.
            y = y + txtHeight

            'continue on next page if page is full
            If y >= 0.9 * e.MarginBounds.Bottom Then

                e.HasMorePages = True
                ' cnpgcount stores the next member, not the next line, because members are kept
                ' whole.
                cnpgcount = i + 1
                mPageCount = mPageCount + 1
                normalText.Dispose() : boldText.Dispose() : smalltext.Dispose() : negbrush.Dispose() : cbrush.Dispose() : bluepen.Dispose() : redpen.Dispose()
                Exit Sub

            End If

        Next i

        'print reactions

        y = y + txtHeight
        ' Completing the table resets mPageCount so reactions start fresh, and all seven drawing
        ' objects are disposed before the hand-over.
        mPageCount = 0
        normalText.Dispose() : boldText.Dispose() : smalltext.Dispose() : negbrush.Dispose() : cbrush.Dispose() : bluepen.Dispose() : redpen.Dispose()
        Call PrintReactions(e, y)


    End Sub
    ''' <summary>
    ''' Prints the reaction table from gcolSupportReactions, one row per support with its node and
    ''' FX, FY and MZ. The collection is walked with For Each, so nodecount counts positions from 1,
    ''' and rows before the resume position cnt are skipped rather than indexed directly. This is
    ''' the last section in the chain: when finished it resets mPageCount and calls nothing further.
    ''' </summary>
    Private Sub PrintReactions(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)


        'dim elements
        Dim cxdisp As Integer
        Dim cnt As Short
        Dim nodecount As Short
        Dim support As CSupport
        Dim txtHeight As Single
        Dim normalText As System.Drawing.Font
        Dim boldText As System.Drawing.Font
        Dim cbrush As SolidBrush
        Dim negbrush As SolidBrush
        Dim bluepen As Pen
        Dim redpen As Pen
        Dim smalltext As Font
        Dim mysize2 As SizeF
        Dim x_left, x_icol1, x_icol2, x_icol3, x_icol4, x_icol5, x_icol6, x_icol7, x_icol8, x_icol9 As Single
        Dim str_node As String


        'set out x locations for element data
        cxdisp = CInt(e.MarginBounds.Width / 10)
        x_left = e.MarginBounds.X
        x_icol1 = x_left + cxdisp
        x_icol2 = x_left + 2 * cxdisp
        x_icol3 = x_left + 3 * cxdisp
        x_icol4 = x_left + 4 * cxdisp
        x_icol5 = x_left + 5 * cxdisp
        x_icol6 = x_left + 6 * cxdisp
        x_icol7 = x_left + 7 * cxdisp
        x_icol8 = x_left + 8 * cxdisp
        x_icol9 = x_left + 9 * cxdisp

        normalText = New Font("Courier New", 10, FontStyle.Regular)
        boldText = New Font("Courier New", 10, FontStyle.Bold)

        smalltext = New Font("Arial", 8, FontStyle.Regular)
        negbrush = New SolidBrush(Color.Red)
        cbrush = New SolidBrush(Color.Black)
        bluepen = New Pen(Color.Black, 1)
        redpen = New Pen(Color.Red, 1)

        txtHeight = normalText.GetHeight(e.Graphics)

        mySize2 = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'print heading
        mPageNumber = 9

        ' A zero mPageCount starts at the first support; any other value resumes at the position
        ' saved in cbpgcount, below the continuation header.
        If mPageCount = 0 Then
            cnt = 1
            cbpgcount = 1
        Else

            cnt = cbpgcount

            'print page number

            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180

        End If

        e.Graphics.DrawString("Reactions (factored)", boldText, Brushes.Black, x_left, y)

        'skip 1 line
        y = y + txtHeight

        'print column titles
        e.Graphics.DrawString("Node", normalText, Brushes.Black, x_left, y)
        e.Graphics.DrawString("FX", normalText, Brushes.Black, x_icol2, y)
        e.Graphics.DrawString("FY", normalText, Brushes.Black, x_icol4, y)
        e.Graphics.DrawString("MZ", normalText, Brushes.Black, x_icol6, y)

        'skip 1 line
        y = y + txtHeight
        For Each support In gcolSupportReactions
            ' nodecount starts at zero, its default, so the first support is position 1. On a page
            ' resuming at 12, positions 1 to 11 are counted and passed over.
            nodecount = nodecount + 1
            If nodecount < cnt Then Continue For
            e.Graphics.DrawString(CStr(support.node), normalText, Brushes.Black, x_left, y)
            ' Values below one million in magnitude print with four decimals; larger ones use a
            ' two-decimal exponent form, so 2500000 prints as 2.50e+06. Unlike the member force
            ' table, the format here is chosen for each value separately.
            If Math.Abs(support.FX) < 1000000.0# Then
                e.Graphics.DrawString(Format(support.FX, "0.0000"), normalText, Brushes.Black, x_icol2, y)
            Else
                e.Graphics.DrawString(Format(CSng(support.FX), "0.00e+00"), normalText, Brushes.Black, x_icol2, y)
            End If
            If Math.Abs(support.FY) < 1000000.0# Then
                e.Graphics.DrawString(Format(support.FY, "0.0000"), normalText, Brushes.Black, x_icol4, y)
            Else
                e.Graphics.DrawString(Format(CSng(support.FY), "0.00e+00"), normalText, Brushes.Black, x_icol4, y)
            End If
            If Math.Abs(support.MZ) < 1000000.0# Then
                e.Graphics.DrawString(Format(support.MZ, "0.0000"), normalText, Brushes.Black, x_icol6, y)
            Else
                e.Graphics.DrawString(Format(CSng(support.MZ), "0.00e+00"), normalText, Brushes.Black, x_icol6, y)
            End If
            y = y + txtHeight

            'continue on next page if page is full

            If y >= 0.9 * e.MarginBounds.Bottom Then

                e.HasMorePages = True
                ' Saves the position after the last printed support, so the next call skips that
                ' many entries before it draws.
                cbpgcount = nodecount + 1
                mPageCount = mPageCount + 1
                normalText.Dispose() : boldText.Dispose() : smalltext.Dispose() : negbrush.Dispose() : cbrush.Dispose() : bluepen.Dispose() : redpen.Dispose()
                Exit Sub

            End If
        Next
        ' With every support printed, mPageCount returns to zero, and on this path the method does
        ' not set HasMorePages.
        mPageCount = 0
        normalText.Dispose() : boldText.Dispose() : smalltext.Dispose() : negbrush.Dispose() : cbrush.Dispose() : bluepen.Dispose() : redpen.Dispose()


    End Sub


    ''' <summary>
    ''' Checks the member number typed into txt_memb on every edit by comparing its Val with each
    ''' Number in gcolMembers. Val reads the leading number and ignores trailing text, so "12abc"
    ''' matches member 12, and empty text gives 0, which matches only a member numbered 0. The whole
    ''' collection is scanned even after a match. A match clears the label; no match shows "Not a
    ''' member" on red.
    ''' </summary>
    Private Sub txt_memb_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_memb.TextChanged
        Dim cmem As Short, mem_found As Boolean
        'check membernum to display forces is found in member collection
        mem_found = False
        For cmem = 1 To gcolMembers.Count
            If Val(txt_memb.Text) = gcolMembers.Item(cmem).Number Then mem_found = True
        Next cmem

        If mem_found = True Then

            memb_lbl_error.BackColor = System.Drawing.SystemColors.Control
            memb_lbl_error.Text = ""

        Else

            memb_lbl_error.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
            memb_lbl_error.Text = "Not a member"

        End If


    End Sub
    Private Sub txt_Npts_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Npts.TextChanged


    End Sub

    ''' <summary>
    ''' Warns when the X or Y displacement of any node exceeds one million in magnitude; rotations
    ''' in gDelta_RZ are not checked. Dmax starts at zero, so with no nodes the warning is cleared.
    ''' The result goes to lbl_error: a three-line message on yellow, or blank text with the
    ''' standard control colour.
    ''' </summary>
    Public Sub CheckForLargeDeflection()
        Dim Dmax As Double
        Dim c As Short
        Dim errmsg As String
        For c = 1 To gcolNodes.Count
            If Math.Abs(gDelta_X(c)) > Dmax Then Dmax = Math.Abs(gDelta_X(c))
            If Math.Abs(gDelta_Y(c)) > Dmax Then Dmax = Math.Abs(gDelta_Y(c))
        Next c
        If Dmax > 1000000.0# Then
            errmsg = "WARNING" & vbCrLf
            errmsg = errmsg & "Maximum deflection > 1e6." & vbCrLf
            errmsg = errmsg & "Check support conditions"
            lbl_error.Text = errmsg
            lbl_error.BackColor = System.Drawing.Color.Yellow
        Else
            lbl_error.Text = ""
            lbl_error.BackColor = System.Drawing.SystemColors.Control
        End If

    End Sub
    ''' <summary>
    ''' Each zoom-in step multiplies the scale by 1.05 and shifts both offsets by 1 percent of the
    ''' picture width, with Y moving opposite to X. Zoom-out uses 0.95, and 1.05 times 0.95 is
    ''' 0.9975, so one step in followed by one step out leaves the scale 0.25 percent smaller.
    ''' </summary>
    Private Sub cmd_zoom_0_Click() Handles cmd_zoom_0.Click

        'zoom in
        mScaleFactor = mScaleFactor * 1.05
        mOffsetX = mOffsetX - pic_plots.Width * 0.01
        mOffsetY = mOffsetY + pic_plots.Width * 0.01
        DrawFrame()

    End Sub
    ''' <summary>
    ''' Pressing the button enables Timer0, whose ticks repeat the zoom step until MouseUp disables
    ''' it; the other arrow buttons work the same way with Timer1 to Timer5. A press therefore
    ''' applies one step from the click plus one for each tick that elapses while the button is
    ''' held.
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
    Private Sub cmd_zoom_1_Click() Handles cmd_zoom_1.Click

        'zoom out
        mScaleFactor = mScaleFactor * 0.95
        ' Offsets move by the same 1 percent of width as zoom-in, in the reverse directions.
        mOffsetX = mOffsetX + pic_plots.Width * 0.01
        mOffsetY = mOffsetY - pic_plots.Width * 0.01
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
    ''' <summary>
    ''' Panning moves the X offset by 3 percent of the picture width per step. With a 600-pixel
    ''' picture, each click or timer tick shifts the view 18 pixels.
    ''' </summary>
    Private Sub cmd_zoom_2_Click() Handles cmd_zoom_2.Click

        'move to left
        mOffsetX = mOffsetX - pic_plots.Width * 0.03
        DrawFrame()

    End Sub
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

        'move to right
        mOffsetX = mOffsetX + pic_plots.Width * 0.03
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
    ''' <summary>
    ''' Vertical panning also steps by the picture width, not its height, so vertical steps match
    ''' horizontal ones.
    ''' </summary>
    Private Sub cmd_zoom_4_Click() Handles cmd_zoom_4.Click

        'move down
        mOffsetY = mOffsetY - pic_plots.Width * 0.03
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

        'move up
        mOffsetY = mOffsetY + pic_plots.Width * 0.03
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
    ''' <summary>
    ''' Recomputes the view from the picture width with a plot fraction of 0.15 through
    ''' GetFramePlottingScale, then redraws with whatever mScaleFactor, mOffsetX and mOffsetY hold
    ''' afterward.
    ''' </summary>
    Private Sub cmd_zoom_6_Click() Handles cmd_zoom_6.Click

        Dim plot_frac As Single
        plot_frac = 0.15

        'center
        GetFramePlottingScale(pic_plots.Width, plot_frac, mScaleFactor, mOffsetX, mOffsetY)
        DrawFrame()

    End Sub
    ''' <summary>
    ''' Does the same as cmd_zoom_6 and also clears nine display check boxes. Each box that was
    ''' checked fires its CheckedChanged handler, which calls DrawFrame, so intermediate redraws can
    ''' occur. The final DrawFrame makes sure one redraw happens even when no box was checked.
    ''' </summary>
    Public Sub cmdRedraw_Click() Handles cmdRedraw.Click

        'recenter and redraw
        Dim plot_frac As Single
        plot_frac = 0.15

        'center
        GetFramePlottingScale(pic_plots.Width, plot_frac, mScaleFactor, mOffsetX, mOffsetY)

        'uncheck check boxes that might be checked
        chkMoment.Checked = False

        chkShear.Checked = False
        chkAxial.Checked = False
        chkDeflections.Checked = False
        chkLoads.Checked = False
        chkNodes.Checked = False
        chkMembers.Checked = False
        chkMemberDesc.Checked = False
        chkSupports.Checked = False

        'draw frame
        DrawFrame()

    End Sub
    ''' <summary>
    ''' Each display check box below calls DrawFrame whenever its state changes, whether the user
    ''' changed it or cmdRedraw_Click did.
    ''' </summary>
    Private Sub chkMoment_CheckedChanged() Handles chkMoment.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chkShear_CheckedChanged() Handles chkShear.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chkAxial_CheckedChanged() Handles chkAxial.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chkDeflections_CheckedChanged() Handles chkDeflections.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chkLoads_CheckedChanged() Handles chkLoads.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chkNodes_CheckedChanged() Handles chkNodes.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chkMembers_CheckedChanged() Handles chkMembers.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chkMemberDesc_CheckedChanged() Handles chkMemberDesc.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chkSupports_CheckedChanged() Handles chkSupports.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub
    Private Sub chk_plot_values_CheckedChanged() Handles chk_plot_values.CheckedChanged

        'redraw frame
        DrawFrame()

    End Sub

    ''' <summary>
    ''' BMD_plotted is cleared and the loading form is shown before this form closes. mToLoading is
    ''' True only during the Close call, so code run by the close sees it set, and it reads False
    ''' again once Close returns.
    ''' </summary>
    Private Sub cmd_to_loading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_to_loading.Click

        'return to loading screen
        BMD_plotted = False
        frm2DLoading.Show()

        'flag form unload to not unload application
        mToLoading = True
        Me.Close()
        'unflag form unload to not unload application
        mToLoading = False

    End Sub
    Private Sub mnuViewResultsFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewResultsFile.Click

        Dim filename As String

        ' The file name is gs_SaveDir joined directly to a fixed name, so gs_SaveDir must already
        ' end with a path separator. The viewer form is shown before its FileToOpen is assigned.
        filename = gs_SaveDir & "frame2d$_out.txt"

        'show results form
        frmViewResults_rchtxt.Show()

        'pass filename
        frmViewResults_rchtxt.FileToOpen = filename

    End Sub
    ''' <summary>
    ''' The shared lstDisplay list on frmDisplay is filled before the form is shown and brought
    ''' forward; the member and support commands use the same list control.
    ''' </summary>
    Private Sub mnuViewNodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewNodes.Click

        'display nodal properties
        DisplayNodeProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()

        'bring display form to front
        frmDisplay.BringToFront()

    End Sub
    Private Sub mnuViewMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewMembers.Click

        'display member properties
        DisplayMemberProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()

        'bring display form to front
        frmDisplay.BringToFront()

    End Sub
    Private Sub mnuViewSupports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSupports.Click

        'display supports properties
        DisplaySupportProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()

        'bring display form to front
        frmDisplay.BringToFront()

    End Sub
    ''' <summary>
    ''' Sets mIsPrintPreview before the call; this flag is the only difference between the print and
    ''' preview commands, for both the plot and the output.
    ''' </summary>
    Private Sub mnuPlotPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlotPrint.Click

        mIsPrintPreview = False
        PrintFrameOutput()

    End Sub
    Private Sub mnuPlotPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlotPrintPreview.Click

        mIsPrintPreview = True
        PrintFrameOutput()

    End Sub
    Private Sub mnuOutputPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOutputPrint.Click

        mIsPrintPreview = False
        PrintOutput()

    End Sub
    Private Sub mnuOutputPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOutputPrintPreview.Click

        mIsPrintPreview = True
        PrintOutput()
    End Sub
    ''' <summary>
    ''' PreviousForm is assigned after the code check form is shown, and it gives that form this one
    ''' as its return target.
    ''' </summary>
    Private Sub cmdCodeCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCodeCheck.Click

        'go to code check

        'display code check input form
        frmCodeCheckIn.Show()

        'pass the form to go to after code check
        frmCodeCheckIn.PreviousForm = Me

    End Sub

    Private Sub mnuCopyPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyPlot.Click

        Clipboard.SetImage(pic_plots.Image)

    End Sub

    ''' <summary>
    ''' Only a left press starts a selection. The start and last points are set equal, so the rubber
    ''' band begins with zero size.
    ''' </summary>
    Private Sub pic_plots_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_plots.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            m_StartPoint = e.Location
            m_LastPoint = e.Location

        End If

    End Sub

    Private Sub pic_plots_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_plots.MouseMove

        ' Converts screen to frame coordinates: X subtracts the offset and divides by the scale,
        ' and Y uses mOffsetY minus the pixel row because screen rows grow downward. With mOffsetX
        ' 50, mScaleFactor 2 and e.X 150, the frame X is 50.
        Dim Lx_interest As Single
        Dim Ly_interest As Single

        'compute global x,y coordinates of cursor location
        Lx_interest = (e.X - mOffsetX) / mScaleFactor
        Ly_interest = (mOffsetY - e.Y) / mScaleFactor

        ' While the left button is held, the old band area, widened by one pixel, is invalidated,
        ' and Update repaints it at once. This erases the old band before the new one is drawn to
        ' the updated last point.
        If e.Button = Windows.Forms.MouseButtons.Left Then

            'we may be drawing a selection rectangle
            'erase the previous rubber band
            Dim old_rect As Rectangle = NormalizeSelectRectangle
            ' Make the rectangle slightly larger
            ' due to rounding.
            old_rect.Width += 1
            old_rect.Height += 1
            pic_plots.Invalidate(old_rect)
            pic_plots.Update()

            'set most recent point
            m_LastPoint = e.Location

            'draw a new rubber band
            DrawRubberBand()

        End If

    End Sub

    ''' <summary>
    ''' A right release opens the context menu at the cursor. A release of any other button is
    ''' treated as the end of a selection and zooms to it.
    ''' </summary>
    Private Sub pic_plots_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_plots.MouseUp

        'grab region selected by user, zoom to region

        If e.Button = Windows.Forms.MouseButtons.Right Then

            'display context menu
            ContextMenuStrip1.Show(pic_plots, New Point(e.X, e.Y))

        Else

            'draw_rect is a rectangle in screen coords
            Dim draw_rect As System.Drawing.Rectangle = NormalizeSelectRectangle()

            'plotrect is the plotting rectangle in global coords
            Dim plotrect As System.Drawing.Rectangle
            ' The selection's top-left corner is converted as in MouseMove, and its size is
            ' divided by the scale. Rectangle fields are integers, so with Option Strict Off each
            ' value is rounded by banker's rounding: a 30-pixel width at scale 20 gives 1.5,
            ' stored as 2, and a 50-pixel width gives 2.5, also stored as 2.
            plotrect.X = (draw_rect.X - mOffsetX) / mScaleFactor
            plotrect.Y = (mOffsetY - draw_rect.Y) / mScaleFactor
            plotrect.Width = draw_rect.Width / mScaleFactor
            plotrect.Height = draw_rect.Height / mScaleFactor

            'compute plotting scale factor, offset to view plotrect
            GetFramePlottingScale(pic_plots.Width, plotrect, mScaleFactor, mOffsetX, mOffsetY)

            'replot using new scale factor and origin offset
            Try
                ' A click without dragging gives a zero-size region. The scale computed from it is
                ' still stored, but the frame is redrawn only while the scale is below 1e50, and
                ' any exception from DrawFrame is reported to the user.
                Dim maxscale As Double
                maxscale = 1.0E+50
                If mScaleFactor < maxscale Then Call DrawFrame()
            Catch exc As Exception
                MessageBox.Show(exc.Message)
            End Try

        End If

    End Sub

End Class
