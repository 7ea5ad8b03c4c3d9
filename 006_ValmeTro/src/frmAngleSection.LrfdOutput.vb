' Formats angle-section code-check results for three outputs: printed pages drawn through a
' PrintPageEventArgs, on-screen labels with the txtOut text box, and the unit captions with their
' conversion factors. The result routines read shared form state: the ratio array mIR (indices
' 11–16, 21–26 and 31–36 grouped by point, 50 for shear), the axial load mPax whose sign selects
' tension or compression, the capacities in mA, and mCb. Print routines take y ByRef and advance
' it line by line, so calls can be chained down one page. PrintOutput_LRFD calls one of two
' equation-header helpers before printing its term rows. PrintOutputNET attaches PrintCommonNET as
' the page handler for printing or preview, and DisplayCodeCheckResultsLRFD resets the label grid
' through ClearCodeCheckLabels before filling and colouring it through PassFail.
Option Strict Off
Option Explicit On

Imports SS.DM
Imports SS.DM.UI
Imports System.IO
Imports System.Xml.Serialization
Imports System.Drawing.Printing

Partial Friend Class frmAngleSection
    Inherits System.Windows.Forms.Form
#Region "Code check output print, screen and file"
    ''' <summary>
    ''' Prints the Cb/Cm line and two check rows for each of three points. Each row shows three
    ''' ratios and their total. Each total is also handed back through its ByRef Object argument.
    ''' For example, mIR(14)=0.20, mIR(15)=0.30 and mIR(16)=0.25 give sum11 = 0.75, printed as "0.20
    ''' + 0.30 + 0.25 = 0.75".
    ''' </summary>
    Private Sub PrintCodeResultsCompression(ByRef sum11 As Object, ByRef sum12 As Object, ByRef sum21 As Object, ByRef sum22 As Object, ByRef sum31 As Object, ByRef sum32 As Object, ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Inc As Integer ' increment in columns
        Const mc As Char = "c"
        Dim fnt As Font
        Dim fntB As Font ' bold font small
        Dim lineheight As Single

        ' The margin width is split into ten equal columns. The Integer conversion rounds, so a
        ' width of 750 gives Inc = 75, and C3 sits 225 units right of the margin.
        Inc = CType(e.MarginBounds.Width / 10.0#, Integer)

        Dim StartX As Integer = e.MarginBounds.X
        Dim C1 As Single = StartX + Inc
        Dim C2 As Single = StartX + 2 * Inc
        Dim C3 As Single = StartX + 3 * Inc
        Dim C4 As Single = StartX + 4 * Inc
        Dim C5 As Single = StartX + 5 * Inc
        Dim C6 As Single = StartX + 6 * Inc
        Dim C7 As Single = StartX + 7 * Inc
        Dim C8 As Single = StartX + 8 * Inc
        Dim C9 As Single = StartX + 9 * Inc

        fnt = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        fntB = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        ' Line spacing is measured from the regular font on the page's own Graphics, so it follows
        ' the output device's resolution.
        lineheight = fnt.GetHeight(e.Graphics)
        e.Graphics.DrawString(" Cb = " & mCb & "   Cm(w) = " & mCmu & "   Cm(z) = " & mCmv, fnt, System.Drawing.Brushes.Black, StartX, y)
        y += lineheight

        ' The note line and the equation label chosen for all three points test only mIR(14), the
        ' first term of point 1.
        If mIR(14) > 0.15 Then
            e.Graphics.DrawString("      (fa/Fa > 0.15)", fnt, System.Drawing.Brushes.Black, StartX, y)
            y += lineheight
        End If

        e.Graphics.DrawString("Point 1", fnt, System.Drawing.Brushes.Black, StartX, y)
        y += lineheight

        If mIR(14) > 0.15 Then
            e.Graphics.DrawString(" (H1-1)  buckling", fnt, System.Drawing.Brushes.Black, StartX, y)
        Else
            e.Graphics.DrawString(" (H1-3)   fa/Fa <= 0.15", fnt, System.Drawing.Brushes.Black, StartX, y)
        End If
        ' In each point, the first row adds the ratios at indices x4 to x6 and the second row adds
        ' those at x1 to x3.
        sum11 = mIR(14) + mIR(15) + mIR(16)
        e.Graphics.DrawString(Format(mIR(14), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C3, y)
        e.Graphics.DrawString(Format(mIR(15), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C4, y)
        e.Graphics.DrawString(Format(mIR(16), "#0.00") & " = ", fnt, System.Drawing.Brushes.Black, C5, y)
        e.Graphics.DrawString(Format(sum11, "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += lineheight

        sum12 = mIR(11) + mIR(12) + mIR(13)
        e.Graphics.DrawString(" (H1-2)  yield", fnt, System.Drawing.Brushes.Black, StartX, y)
        e.Graphics.DrawString(Format(mIR(11), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C3, y)
        e.Graphics.DrawString(Format(mIR(12), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C4, y)
        e.Graphics.DrawString(Format(mIR(13), "#0.00") & " = ", fnt, System.Drawing.Brushes.Black, C5, y)
        e.Graphics.DrawString(Format(sum12, "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += lineheight

        e.Graphics.DrawString("Point 2", fnt, System.Drawing.Brushes.Black, StartX, y)
        y += lineheight

        If mIR(14) > 0.15 Then
            e.Graphics.DrawString(" (H1-1)  buckling", fnt, System.Drawing.Brushes.Black, StartX, y)
        Else
            e.Graphics.DrawString(" (H1-3)   fa/Fa <= 0.15", fnt, System.Drawing.Brushes.Black, StartX, y)
        End If
        ' Point 2 uses indices 21–26 in the same layout as point 1.
        sum21 = mIR(24) + mIR(25) + mIR(26)
        e.Graphics.DrawString(Format(mIR(24), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C3, y)
        e.Graphics.DrawString(Format(mIR(25), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C4, y)
        e.Graphics.DrawString(Format(mIR(26), "#0.00") & " = ", fnt, System.Drawing.Brushes.Black, C5, y)
        e.Graphics.DrawString(Format(sum21, "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += lineheight

        sum22 = mIR(21) + mIR(22) + mIR(23)
        e.Graphics.DrawString(" (H1-2)  yield", fnt, System.Drawing.Brushes.Black, StartX, y)
        e.Graphics.DrawString(Format(mIR(21), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C3, y)
        e.Graphics.DrawString(Format(mIR(22), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C4, y)
        e.Graphics.DrawString(Format(mIR(23), "#0.00") & " = ", fnt, System.Drawing.Brushes.Black, C5, y)
        e.Graphics.DrawString(Format(sum22, "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += lineheight

        e.Graphics.DrawString("Point 3", fnt, System.Drawing.Brushes.Black, StartX, y)
        y += lineheight

        If mIR(14) > 0.15 Then
            e.Graphics.DrawString(" (H1-1)  buckling", fnt, System.Drawing.Brushes.Black, StartX, y)
        Else
            e.Graphics.DrawString(" (H1-3)   fa/Fa <= 0.15", fnt, System.Drawing.Brushes.Black, StartX, y)
        End If
        ' Point 3 uses indices 31–36 in the same layout.
        sum31 = mIR(34) + mIR(35) + mIR(36)
        e.Graphics.DrawString(Format(mIR(34), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C3, y)
        e.Graphics.DrawString(Format(mIR(35), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C4, y)
        e.Graphics.DrawString(Format(mIR(36), "#0.00") & " = ", fnt, System.Drawing.Brushes.Black, C5, y)
        e.Graphics.DrawString(Format(sum31, "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += lineheight

        sum32 = mIR(31) + mIR(32) + mIR(33)
        e.Graphics.DrawString(" (H1-2)  yield", fnt, System.Drawing.Brushes.Black, StartX, y)
        e.Graphics.DrawString(Format(mIR(31), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C3, y)
        e.Graphics.DrawString(Format(mIR(32), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C4, y)
        e.Graphics.DrawString(Format(mIR(33), "#0.00") & " = ", fnt, System.Drawing.Brushes.Black, C5, y)
        e.Graphics.DrawString(Format(sum32, "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += lineheight

        ' Fonts are created on every call, so they are released here before returning.
        fnt.Dispose()
        fntB.Dispose()
    End Sub
    ''' <summary>
    ''' Prints the nominal capacities held in mA for two points, then the LRFD interaction check for
    ''' those points. It adds a shear ratio and a final verdict line. Lineheight and lineheight are
    ''' the same variable, because VB names are case-insensitive.
    ''' </summary>
    Private Sub PrintOutput_LRFD(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Inc As Integer ' increment in columns
        Dim mOp As Char = Chr(216)
        Dim fnt As Font
        Dim fntB As Font
        Dim fntU As Font
        Dim Lineheight As Single

        Inc = CType(e.MarginBounds.Width / 10.0#, Integer)

        Dim StartX As Integer = e.MarginBounds.X
        Dim C1 As Single = StartX + Inc
        Dim C2 As Single = StartX + 2 * Inc
        Dim C3 As Single = StartX + 3 * Inc
        Dim C4 As Single = StartX + 4 * Inc
        Dim C5 As Single = StartX + 5 * Inc
        Dim C6 As Single = StartX + 6 * Inc
        Dim C7 As Single = StartX + 7 * Inc
        Dim C8 As Single = StartX + 8 * Inc
        Dim C9 As Single = StartX + 9 * Inc

        fnt = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        fntB = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        fntU = New System.Drawing.Font("Courier New", 10, FontStyle.Underline Or FontStyle.Bold)

        Lineheight = fnt.GetHeight(e.Graphics)

        e.Graphics.DrawString("Section nominal capacities", fntB, System.Drawing.Brushes.Black, StartX, y)
        y += lineheight

        With mA
            ' Compression and tension capacities share one line, with the tension value starting
            ' at column 4.
            e.Graphics.DrawString("Axial.       Pn(c) = " & Format(.Pnc, "0.0"), fnt, System.Drawing.Brushes.Black, StartX, y)
            e.Graphics.DrawString("Pn(t) = " & Format(.Pnt, "0.0"), fnt, System.Drawing.Brushes.Black, C4, y)
            ' The double step leaves a blank line before the moment-capacity table.
            y += 2 * lineheight
            e.Graphics.DrawString("Mncu", fnt, System.Drawing.Brushes.Black, C1, y)
            e.Graphics.DrawString("Mncv", fnt, System.Drawing.Brushes.Black, C2, y)
            e.Graphics.DrawString("Mntu", fnt, System.Drawing.Brushes.Black, C3, y)
            e.Graphics.DrawString("Mntv", fnt, System.Drawing.Brushes.Black, C4, y)
            e.Graphics.DrawString("Fv", fnt, System.Drawing.Brushes.Black, C5, y)
            y += lineheight
            e.Graphics.DrawString("Point 1", fnt, System.Drawing.Brushes.Black, StartX, y)
            e.Graphics.DrawString(Format(.Mncuu1, "0.0"), fnt, System.Drawing.Brushes.Black, C1, y)
            e.Graphics.DrawString(Format(.Mncvv1, "0.0"), fnt, System.Drawing.Brushes.Black, C2, y)
            e.Graphics.DrawString(Format(.Mntuu1, "0.0"), fnt, System.Drawing.Brushes.Black, C3, y)
            e.Graphics.DrawString(Format(.Mntvv1, "0.0"), fnt, System.Drawing.Brushes.Black, C4, y)
            ' Both point rows show the same FvShearAllow value. The ".0" format drops a leading
            ' zero, so 0.5 prints as ".5".
            e.Graphics.DrawString(Format(.FvShearAllow, ".0"), fnt, System.Drawing.Brushes.Black, C5, y)
            y += lineheight
            e.Graphics.DrawString("Point 2", fnt, System.Drawing.Brushes.Black, StartX, y)
            e.Graphics.DrawString(Format(.Mncuu2, "0.0"), fnt, System.Drawing.Brushes.Black, C1, y)
            e.Graphics.DrawString(Format(.Mncvv2, "0.0"), fnt, System.Drawing.Brushes.Black, C2, y)
            e.Graphics.DrawString(Format(.Mntuu2, "0.0"), fnt, System.Drawing.Brushes.Black, C3, y)
            e.Graphics.DrawString(Format(.Mntvv2, "0.0"), fnt, System.Drawing.Brushes.Black, C4, y)
            e.Graphics.DrawString(Format(.FvShearAllow, ".0"), fnt, System.Drawing.Brushes.Black, C5, y)
            y += lineheight
        End With

        y += lineheight

        e.Graphics.DrawString("Code check results", fntB, System.Drawing.Brushes.Black, StartX, y)
        y += lineheight

        Dim Sum11 As Double = 0.0#
        Dim Sum12 As Double = 0.0#
        Dim Sum21 As Double = 0.0#
        Dim Sum22 As Double = 0.0#

        Dim PuPn As Double
        ' Tension is negative in mPax, so it is negated to give a positive ratio. For example,
        ' mPax = -50, Phi_t = 0.9 and Pnt = 200 give PuPn = 50 / 180 ≈ 0.28. Compression with mPax
        ' = 20, Phi_c = 0.85 and Pnc = 200 gives ≈ 0.12.
        If mPax < 0.0# Then 'tension
            PuPn = -mPax / (mA.Phi_t * mA.Pnt)
        Else 'compression
            PuPn = mPax / (mA.Phi_c * mA.Pnc)
        End If

        ' A ratio of 0.2 or more selects the (6-1a) header, and anything lower selects (6-1b). In
        ' the examples above, 0.28 gives 6-1a and 0.12 gives 6-1b. Either helper prints Cb and the
        ' formula text, and moves y down.
        If (PuPn >= 0.2) Then
            PrintResultsLRFD_61a(Sum11, Sum12, y, e)
            ' The totals are recomputed from mIR after the helper returns. The printed sums are
            ' therefore the same in both branches, whatever the helper writes back through its
            ' ByRef arguments.
            Sum11 = mIR(11) + mIR(12) + mIR(13)
            Sum21 = mIR(21) + mIR(22) + mIR(23)
        Else
            PrintResultsLRFD_61b(Sum11, Sum12, y, e)
            Sum11 = mIR(11) + mIR(12) + mIR(13)
            Sum21 = mIR(21) + mIR(22) + mIR(23)
        End If
        y += lineheight

        ' The point rows put the same mIR terms in the same columns as the totals, so terms and
        ' sum line up under C3 to C6.
        e.Graphics.DrawString("  point 1", fnt, System.Drawing.Brushes.Black, StartX, y)
        e.Graphics.DrawString(Format(mIR(11), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C3, y)
        e.Graphics.DrawString(Format(mIR(12), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C4, y)
        e.Graphics.DrawString(Format(mIR(13), "#0.00") & " = ", fnt, System.Drawing.Brushes.Black, C5, y)
        e.Graphics.DrawString(Format(Sum11, "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += lineheight

        e.Graphics.DrawString("  point 2", fnt, System.Drawing.Brushes.Black, StartX, y)
        e.Graphics.DrawString(Format(mIR(21), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C3, y)
        e.Graphics.DrawString(Format(mIR(22), "#0.00") & " + ", fnt, System.Drawing.Brushes.Black, C4, y)
        e.Graphics.DrawString(Format(mIR(23), "#0.00") & " = ", fnt, System.Drawing.Brushes.Black, C5, y)
        e.Graphics.DrawString(Format(Sum21, "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += lineheight

        ' The shear ratio mIR(50) is printed in column 6, in line with the interaction totals
        ' above it.
        e.Graphics.DrawString(" Shear on long leg:              fv /(" & Chr(216) & "v*0.6*Fy)   = ", fnt, System.Drawing.Brushes.Black, StartX, y)
        e.Graphics.DrawString(Format(mIR(50), "#0.00"), fnt, System.Drawing.Brushes.Black, C6, y)
        y += 3 * lineheight

        ' The section passes only if both point totals and the shear ratio are each at most 1.0,
        ' and exactly 1.0 passes. Totals of 0.95 and 1.02 with a shear ratio of 0.40 print
        ' "Section FAILS".
        If Sum11 <= 1.0# And Sum21 <= 1.0# And mIR(50) <= 1.0 Then
            ' The passing line names the section by mS.ID in bold underline.
            e.Graphics.DrawString("Section O.K.    use  " & mS.ID, fntU, System.Drawing.Brushes.Black, C3, y)
        Else
            e.Graphics.DrawString("Section FAILS", fntB, System.Drawing.Brushes.Black, C3, y)
        End If
        y += lineheight

        fnt.Dispose()
        fntB.Dispose()
        fntU.Dispose()
    End Sub
    ''' <summary>
    ''' Prints Cb, the (6-1a) tension or compression label and the formula text. It computes no
    ''' values and leaves both ByRef sums untouched, so the caller prints the numbers afterwards.
    ''' </summary>
    Private Sub PrintResultsLRFD_61a(ByRef sum11 As Double, ByRef sum21 As Double, ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Inc As Integer ' increment in columns
        Dim fnt As Font
        Dim fntB As Font
        Dim Lineheight As Single
        Dim mOp As Char
        Dim str As String

        Inc = CType(e.MarginBounds.Width / 10.0#, Integer)

        Dim StartX As Integer = e.MarginBounds.X
        Dim C1 As Single = StartX + Inc
        Dim C2 As Single = StartX + 2 * Inc
        Dim C3 As Single = StartX + 3 * Inc
        Dim C4 As Single = StartX + 4 * Inc
        Dim C5 As Single = StartX + 5 * Inc
        Dim C6 As Single = StartX + 6 * Inc
        Dim C7 As Single = StartX + 7 * Inc
        Dim C8 As Single = StartX + 8 * Inc
        Dim C9 As Single = StartX + 9 * Inc

        fnt = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        fntB = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        Lineheight = fnt.GetHeight(e.Graphics)
        ' Chr(216) is placed before the t, c and b subscripts of the printed resistance factors.
        mOp = Chr(216)

        e.Graphics.DrawString("Cb = " & mCb, fnt, System.Drawing.Brushes.Black, StartX, y)
        y += Lineheight
        ' Uses the same sign test on mPax as the caller, so the label matches the axial term used
        ' in the ratio.
        If mPax < 0.0# Then 'tension
            e.Graphics.DrawString(" (6-1a)    tension ", fnt, System.Drawing.Brushes.Black, StartX, y)
            y += lineheight
            str = " Pu/" & mOp & "t.Pnt + "
        Else 'compression
            e.Graphics.DrawString(" (6-1a)    compression ", fnt, System.Drawing.Brushes.Black, StartX, y)
            y += lineheight
            str = " Pu/" & mOp & "c.Pnc + "
        End If
        ' The bending part of the formula is the same for tension and compression, so it is
        ' appended after the branch.
        str = str & "8/9(Mu(u)/" & mOp & "b.Mn(u) + Mu(v)/" & mOp & "b.Mn(v)) = "
        e.Graphics.DrawString(str, fnt, System.Drawing.Brushes.Black, StartX, y)
        y += lineheight

        fnt.Dispose()
        fntB.Dispose()
    End Sub
    ''' <summary>
    ''' Same layout as the (6-1a) helper. It differs only in the "Pu/2." axial term and in writing
    ''' both ByRef sums.
    ''' </summary>
    Private Sub PrintResultsLRFD_61b(ByRef sum11 As Double, ByRef sum21 As Double, ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim Inc As Integer ' increment in columns
        Dim fnt As Font
        Dim fntB As Font
        Dim Lineheight As Single
        Dim mOp As Char
        Dim str As String

        Inc = CType(e.MarginBounds.Width / 10.0#, Integer)

        Dim StartX As Integer = e.MarginBounds.X
        Dim C1 As Single = StartX + Inc
        Dim C2 As Single = StartX + 2 * Inc
        Dim C3 As Single = StartX + 3 * Inc
        Dim C4 As Single = StartX + 4 * Inc
        Dim C5 As Single = StartX + 5 * Inc
        Dim C6 As Single = StartX + 6 * Inc
        Dim C7 As Single = StartX + 7 * Inc
        Dim C8 As Single = StartX + 8 * Inc
        Dim C9 As Single = StartX + 9 * Inc

        fnt = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        fntB = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        Lineheight = fnt.GetHeight(e.Graphics)
        mOp = Chr(216)

        e.Graphics.DrawString("Cb = " & mCb, fnt, System.Drawing.Brushes.Black, StartX, y)
        y += Lineheight

        ' These sums go back to whatever variables the caller passed. PrintOutput_LRFD overwrites
        ' its own totals afterwards anyway.
        sum11 = mIR(11) + mIR(12) + mIR(13)
        sum21 = mIR(21) + mIR(22) + mIR(23)
        If mPax < 0.0# Then 'tension
            e.Graphics.DrawString(" (6-1b)    tension ", fnt, System.Drawing.Brushes.Black, StartX, y)
            y += lineheight
            str = " Pu/2." & mOp & "t.Pnt + "
        Else 'compression
            e.Graphics.DrawString(" (6-1b)    compression ", fnt, System.Drawing.Brushes.Black, StartX, y)
            y += lineheight
            str = " Pu/2." & mOp & "c.Pnc + "
        End If
        str = str & "8/9(Mu(u)/" & mOp & "b.Mn(u) + Mu(v)/" & mOp & "b.Mn(v)) = "
        e.Graphics.DrawString(str, fnt, System.Drawing.Brushes.Black, StartX, y)
        y += lineheight

        fnt.Dispose()
        fntB.Dispose()
    End Sub
    ''' <summary>
    ''' Shows the check on the form. The raw point 1 and point 2 terms are appended to txtOut, then
    ''' the label grid is reset and refilled with terms, totals and pass/fail colours.
    ''' </summary>
    Private Sub DisplayCodeCheckResultsLRFD()

        Dim str As String = ""
        Dim PuPn As Double
        Dim Sum11 As Double
        Dim Sum21 As Double

        str = "Output, Code check" & vbCrLf
        str = str & "At point 1" & vbCrLf
        str = str & "Axial term  mir(11)  = " & Format(mIR(11), "0.00") & vbCrLf
        str = str & "Bending u1  mir(12)  = " & Format(mIR(12), "0.00") & vbCrLf
        str = str & "Bending v1  mir(13)  = " & Format(mIR(13), "0.00") & vbCrLf
        str = str & "At point 2" & vbCrLf
        str = str & "Axial term  mir(21)  = " & Format(mIR(21), "0.00") & vbCrLf
        str = str & "Bending u1  mir(22)  = " & Format(mIR(22), "0.00") & vbCrLf
        str = str & "Bending v1  mir(23)  = " & Format(mIR(23), "0.00") & vbCrLf
        str = str & vbCrLf
        ' Appends rather than replaces, so text from earlier runs stays in txtOut.
        txtOut.Text = txtOut.Text & str

        ' The whole grid is hidden and emptied first, so rows from an earlier check do not linger.
        ' Only the point 1 and point 2 rows are shown again below.
        ClearCodeCheckLabels()

        lblOut_13.Visible = True
        lblOut_15.Visible = True
        lblOut_17.Visible = True
        lblOut_33.Visible = True
        lblOut_35.Visible = True
        lblOut_37.Visible = True

        ' Uses the same ratio test as PrintOutput_LRFD. Here it only sets the equation label text,
        ' and the sums shown are the mIR values in both cases.
        If mPax < 0.0# Then 'tension
            PuPn = -mPax / (mA.Phi_t * mA.Pnt)
        Else  'compression
            PuPn = mPax / (mA.Phi_c * mA.Pnc)
        End If

        If PuPn >= 0.2 Then
            lblOut_19.Text = "(6-1a)"
            lblOut_39.Text = "(6-1a)"

            'Pu/pn + 8/9(Mu1/Mn1 + Mu2/Mn2) <= 1.0

        Else
            lblOut_19.Text = "(6-1b)"
            lblOut_39.Text = "(6-1b)"
            'Pu/2*pn + 8/9(Mu1/Mn1 + Mu2/Mn2) <= 1.0
        End If

        ' A point 1 total of 0.75 shows "0.75" with a green blank flag, while 1.10 shows a red
        ' "X".
        Sum11 = mIR(11) + mIR(12) + mIR(13)

        lblOut_11.Visible = True
        lblOut_12.Text = Format(mIR(11), "0.00")
        lblOut_14.Text = Format(mIR(12), "0.00")
        lblOut_16.Text = Format(mIR(13), "0.00")
        lblOut_18.Text = Format(Sum11, "0.00")
        PassFail(lblPassFail_11, Sum11)

        Sum21 = mIR(21) + mIR(22) + mIR(23)

        lblOut_31.Visible = True
        lblOut_32.Text = Format(mIR(21), "0.00")
        lblOut_34.Text = Format(mIR(22), "0.00")
        lblOut_36.Text = Format(mIR(23), "0.00")
        lblOut_38.Text = Format(Sum21, "0.00")
        ' Point 2 is checked against the same 1.0 limit through PassFail.
        PassFail(lblPassFail_21, Sum21)

        ' The shear ratio gets its own pass/fail flag.
        lblResults_0.Text = Format(mIR(50), "0.00")
        PassFail(lblPassFail_0, mIR(50))

    End Sub
#End Region
    ''' <summary>
    ''' Sets input captions and the five conversion factors mcvL, mcvA, mcvP, mcvF and mcvM for the
    ''' unit system in mUnits. UCase makes the match case-insensitive, so "us" also works. Any value
    ''' other than US or UK leaves captions and factors as they were.
    ''' </summary>
    Private Sub SetScreenForUnits()

        Dim UnitConvert As New cCodeUnitConvert

        Select Case UCase(mUnits)
            Case "US"
                lblSetFy.Text = "Specify Fy yourself      (ksi)"

                lblGeneral_6.Text = "Effective lengths  (inch)"
                lblGen_0.Text = "Axial load                 (kip)     compression is +ve"
                lblGen_1.Text = "Moment x-x            (kip-in)"
                lblGen_2.Text = "Moment y-y            (kip-in)"
                lblGen_3.Text = "Shear                   (kips)"

                lblAngle_0.Text = "D (>=B) (in)"
                lblAngle_1.Text = "B (<=D) (in)"
                lblAngle_2.Text = "T         (in)"

                ' For US units every factor is 1.0, so entered values pass through unchanged in
                ' inch, kip and ksi.
                mcvL = 1.0
                mcvA = 1.0
                mcvP = 1.0
                mcvF = 1.0
                mcvM = 1.0

            Case "UK"
                lblSetFy.Text = "Specify Fy yourself       (MPa)"

                lblGeneral_6.Text = "Effective lengths  (mm)"
                lblGen_0.Text = "Axial load                  (kN)     compression is +ve"
                lblGen_1.Text = "Moment x-x            (kN-m)"
                lblGen_2.Text = "Moment y-y            (kN-m)"
                lblGen_3.Text = "Shear                   (kN)"

                lblAngle_0.Text = "D (>=B) (mm)"
                lblAngle_1.Text = "B (<=D) (mm)"
                lblAngle_2.Text = "T         (mm)"
                ' For UK units each factor is read from cCodeUnitConvert. The member names pair
                ' each metric unit with its US counterpart.
                mcvL = UnitConvert.mm_inch
                mcvA = UnitConvert.mm2_inch2
                mcvP = UnitConvert.kN_kip
                mcvF = UnitConvert.MPa_ksi
                mcvM = UnitConvert.kNm_kipin
        End Select

    End Sub
    ''' <summary>
    ''' Makes the flag label visible and colours it by the ratio. At or below 1.0 the label is blank
    ''' on green, and above 1.0 it shows "X" on red. So 1.00 passes and 1.01 fails.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As System.Windows.Forms.Label, ByRef IR As Double)

        With lbl
            .Visible = True
            If IR <= 1.0# Then
                .Text = ""
                ' RGB builds a VB colour value, and ColorTranslator.FromOle turns it into a .NET
                ' Color.
                .BackColor = ColorTranslator.FromOle(RGB(5, 255, 5))
            Else
                .Text = "X"
                .BackColor = Color.Red
            End If
        End With
    End Sub
    ''' <summary>
    ''' Resets the result grid. Row and marker labels are hidden and value labels are emptied. The
    ''' six pass/fail flags are hidden until PassFail shows them again.
    ''' </summary>
    Private Sub ClearCodeCheckLabels()

        lblOut_11.Visible = False
        lblOut_12.Text = ""
        lblOut_13.Visible = False
        lblOut_14.Text = ""
        lblOut_15.Visible = False
        lblOut_16.Text = ""
        lblOut_17.Visible = False
        lblOut_18.Text = ""
        lblOut_19.Text = ""
        lblOut_20.Text = ""
        lblOut_21.Visible = False
        lblOut_22.Text = ""
        lblOut_23.Visible = False
        lblOut_24.Text = ""
        lblOut_25.Visible = False
        lblOut_26.Text = ""
        lblOut_27.Text = ""


        lblOut_31.Visible = False
        lblOut_32.Text = ""
        lblOut_33.Visible = False
        lblOut_34.Text = ""
        lblOut_35.Visible = False
        lblOut_36.Text = ""
        lblOut_37.Visible = False
        lblOut_38.Text = ""
        lblOut_39.Text = ""
        lblOut_40.Text = ""
        lblOut_41.Visible = False
        lblOut_42.Text = ""
        lblOut_43.Visible = False
        lblOut_44.Text = ""
        lblOut_45.Visible = False
        lblOut_46.Text = ""
        lblOut_47.Text = ""
        lblOut_49.Visible = False
        lblOut_50.Visible = False
        lblOut_51.Text = ""
        lblOut_52.Visible = False
        lblOut_53.Text = ""
        lblOut_54.Visible = False
        lblOut_55.Text = ""
        lblOut_56.Visible = False
        lblOut_57.Text = ""
        lblOut_58.Text = ""
        lblOut_59.Text = ""
        lblOut_60.Visible = False
        lblOut_61.Text = ""
        lblOut_62.Visible = False
        lblOut_63.Text = ""
        lblOut_64.Visible = False
        lblOut_65.Text = ""

        ' Flags stay hidden after this, so a check that does not reach PassFail shows no colour
        ' for that row.
        lblPassFail_11.Visible = False
        lblPassFail_12.Visible = False
        lblPassFail_21.Visible = False
        lblPassFail_22.Visible = False
        lblPassFail_31.Visible = False
        lblPassFail_32.Visible = False
    End Sub
#Region "Output print to .NET preview Print with no legacy printing"
    ' ####################################################################
    ' The following calls the .NET print & preview utilities directly.
    '#####################################################################

    Private Sub PrintOutputNET(ByVal IsPrintPreview As Boolean)
        ' A new document is built on every call, so handlers and settings never carry over between
        ' runs.
        Dim pd As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument

        ' The PrintController determines how the document is printed.
        pd.PrintController = New System.Drawing.Printing.StandardPrintController()

        ' Cancelling the dialog leaves without printing. Only the printer name is taken from the
        ' dialog's settings. Margins are in hundredths of an inch: 40 on the left and 10 on the
        ' other sides.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            pd.DefaultPageSettings.Margins = New Margins(40, 10, 10, 10)
            ' With OriginAtMargins, the page Graphics origin is moved to the margin corner.
            pd.OriginAtMargins = True
        Else
            pd = Nothing
            Exit Sub
        End If

        ' AddHandler ####################################################################
        ' set up handler to point to the print code which does the spooling to printer or viewer.
        AddHandler pd.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf PrintCommonNET)

        ' Print preview setup, showing on maximized screen.
        If IsPrintPreview Then
            ' The preview renders its pages by raising PrintPage on this document. ShowDialog
            ' blocks until the preview closes, so the handler is still attached while the pages
            ' are drawn.
            PrintPreviewDialog1.Document = pd
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            'Print directly to printer, no preview
            pd.Print()
        End If
        ' A new delegate to the same method on the same form compares equal to the one added, so
        ' this detaches the handler.
        RemoveHandler pd.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf PrintCommonNET)
    End Sub

#End Region

End Class
