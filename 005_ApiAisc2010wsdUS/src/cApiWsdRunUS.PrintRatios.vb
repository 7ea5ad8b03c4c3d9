' Option Strict Off permits the late-bound calls on mobjWord.selection. The code writes the member
' code-check interaction ratios either onto a printed page, through the PrintPageEventArgs
' graphics, or into a Word document, through the automation selection, and ends with a pass or
' fail verdict. Both public routines follow the same flow. They print a heading, let the hydro or
' non-hydro routine print its equations and return up to four ratio sums by reference, print the
' shear ratio mCC.ir10, then judge the section. The page routines advance the caller's y by line
' heights, so the next block starts below the last drawn line.
Option Strict Off
Option Explicit On

Imports System.IO.File
Imports System.Math
Partial Friend Class cApiWsdRunUS

#Region "Output to printer"
    ''' <summary>
    ''' Draws the ratio block at the caller's y and leaves y two lines below the verdict.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' The margin width is split into ten columns. For example, a width of 650 gives iCol 65,
        ' so x4 sits 195 units right of the left margin.
        Dim iCol As Integer = CInt(e.MarginBounds.Width / 10)
        'Location of margins
        Dim x1 As Integer = e.MarginBounds.X
        Dim x2 As Single = x1 + iCol
        Dim x3 As Single = x1 + 2 * iCol
        Dim x4 As Single = x1 + 3 * iCol
        Dim x5 As Single = x1 + 4 * iCol
        Dim x6 As Single = x1 + 5 * iCol
        Dim x7 As Single = x1 + 6 * iCol
        Dim x8 As Single = x1 + 7 * iCol
        Dim x9 As Single = x1 + 8 * iCol
        Dim x10 As Single = x1 + 9 * iCol
        'Set font style
        Dim drgFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim oneBoldFont As New Font("Courier New", 10, FontStyle.Bold)
        Dim underlineFont As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Dim lineHeight As Single = drgFont.GetHeight(e.Graphics)
        Dim regionF As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' The sums start at 0. Any sum the chosen routine does not set stays 0 and so passes the
        ' "<= 1" test below.
        Dim TestBar As Single = 0
        Dim TestComp As Single = 0
        Dim sumBar As Single = 0
        Dim sumComp As Single = 0
        e.Graphics.DrawString("Code check results", oneBoldFont, Brushes.Black, x1, y)
        y += lineHeight
        If Me.mApplyAPIhydro = True Then
            ' The hydro routine fills all four sums by reference and moves y past its own lines.
            Me.PrintAPIhydro(e, y, TestBar, TestComp, sumBar, sumComp)
        Else
            ' Only two sums are returned here. The Single locals are passed to Double ByRef
            ' parameters, so VB converts them in and copies them back after the call.
            Me.PrintAPIcodecheck(e, y, TestBar, TestComp)
        End If
        y = y + lineHeight
        e.Graphics.DrawString("Shear (y)::          fv / Fv   = " + Format(Me.mCC.ir10, "#0.00"), drgFont, Brushes.Black, x1, y)
        y += 2 * lineHeight
        ' The section passes only when every ratio is at most 1. For example, sums of 0.90 and
        ' 0.95 with ir10 0.30 print "Section O.K.", while a sum of 1.02 prints "Section fails".
        If (TestBar <= 1.0 And TestComp <= 1.0 And sumBar <= 1.0 And sumComp <= 1.0) And Me.mCC.ir10 <= 1 Then
            e.Graphics.DrawString("Section O.K.    use  " + Me.mS.UserDescription, underlineFont, Brushes.Black, x4, y)
        Else
            e.Graphics.DrawString("Section fails", oneBoldFont, Brushes.Black, x4, y)
        End If
        y = y + 2 * lineHeight
        ' The fonts are created per call and released here, after their last use on this page.
        drgFont.Dispose()
        oneBoldFont.Dispose()
        underlineFont.Dispose()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Writes the same block into Word at the current selection, toggling bold and underline around
    ''' the emphasised text.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatiosWord()
        'Word version
        'set up dims for function calls
        Dim tb As Single
        Dim tc As Single
        Dim sb As Single
        Dim sc As Single
        ' Bold is switched on only for the heading and is turned off before the ratio lines are
        ' typed.
        With Me.mobjWord.selection
            .font.Bold = True
            .typetext("Code check results" & vbNewLine)
            .font.Bold = False
        End With
        If Me.mApplyAPIhydro = True Then
            Me.PrintAPIHydroWord(tb, tc, sb, sc)
        Else
            PrintAPIcodecheckWord(tb, tc)
        End If
        With Me.mobjWord.selection
            .typetext(vbNewLine)
            .typetext(" Shear (y)" & vbTab & "fv / Fv   = " & Format(Me.mCC.ir10, "#0.00"))
            .typetext(vbNewLine)
            .typetext(vbNewLine)
            ' This is the same verdict rule as the page version, so both outputs agree for the
            ' same results.
            If (tb <= 1.0 And tc <= 1.0 And sb <= 1.0 And sc <= 1.0) And Me.mCC.ir10 <= 1 Then
                .typetext(vbTab)
                .font.Bold = True
                .font.underline = True
                .typetext("Section O.K.    use  " & Me.mS.UserDescription)
                .font.underline = False
                .font.Bold = False
            Else
                .font.Bold = True
                .typetext(vbTab & "Section fails")
                .font.Bold = False
            End If
            .typetext(vbNewLine)
        End With
    End Sub
    ''' <summary>
    ''' Prints the non-hydro equations and returns their sums through sum1 and sum2. Which sums are
    ''' written depends on the sign of mPax and on the size of ir4.
    ''' </summary>
    Private Sub PrintAPIcodecheck(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef sum1 As Double, ByRef sum2 As Double)
        Dim iCol As Integer = CInt(e.MarginBounds.Width / 10)
        'Location of margins
        Dim x1 As Integer = e.MarginBounds.X
        Dim x2 As Single = x1 + iCol
        Dim x3 As Single = x1 + 2 * iCol
        Dim x4 As Single = x1 + 3 * iCol
        Dim x5 As Single = x1 + 4 * iCol
        Dim x6 As Single = x1 + 5 * iCol
        Dim x7 As Single = x1 + 6 * iCol
        Dim x8 As Single = x1 + 7 * iCol
        Dim x9 As Single = x1 + 8 * iCol
        Dim x10 As Single = x1 + 9 * iCol
        'Set font style
        Dim drgFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim oneBoldFont As New Font("Courier New", 10, FontStyle.Bold)
        Dim lineHeight As Single = drgFont.GetHeight(e.Graphics)
        Dim regionF As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' A negative mPax takes the branch labelled tension. Only sum1 is set, and sum2 keeps
        ' whatever the caller passed in.
        If Me.mPax < 0 Then
            sum1 = Me.mCC.ir1 + Me.mCC.ir2
            e.Graphics.DrawString("(3.3.1-2)    tension ", drgFont, Brushes.Black, x1, y)
            y = y + lineHeight
            e.Graphics.DrawString("fa/0.6*Fy + [fbx^2 + fby^2]^0.5 / Fb = " + Format(Me.mCC.ir1, "#0.00") + " + " + Format(Me.mCC.ir2, "#0.00") + " = " + Format(sum1, "#0.00"), drgFont, Brushes.Black, x1, y)
        Else
            ' The Cm factors are joined with "&" and not passed to Format, so they print with
            ' their full default precision.
            e.Graphics.DrawString(" Cm(x) = " & Me.mCmx & "     Cm(y) = " & Me.mCmy, drgFont, Brushes.Black, x1, y)
            y += lineHeight
            'PART 2 compression equations
            If Me.mCC.ir4 <= 0.15 Then
                'eq. 3.3.1-3
                sum2 = Me.mCC.ir4 + Me.mCC.ir5
                ' When ir4 is at or below 0.15, only the 3.3.1-3 sum is computed, and sum1 is left
                ' unchanged.
                e.Graphics.DrawString("(3.3.1-3)      fa/Fa <= 0.15", drgFont, Brushes.Black, x1, y)
                y += lineHeight
                e.Graphics.DrawString("fa/Fa + [fbx^2 + fby^2]^0.5 / Fb = " + Format(Me.mCC.ir4, "#0.00") + " + " + Format(Me.mCC.ir5, "#0.00") + " = " + Format(sum2, "#0.00"), drgFont, Brushes.Black, x1, y)
                y += lineHeight

            Else
                'eq. 3.3.1-2
                sum1 = Me.mCC.ir1 + Me.mCC.ir2
                ' Above 0.15, both 3.3.1-2 and 3.3.1-4 are printed, so both sums are returned.
                e.Graphics.DrawString("(3.3.1-2)", drgFont, Brushes.Black, x1, y)
                y = y + lineHeight
                e.Graphics.DrawString("fa/0.6*Fy + [fbx^2 + fby^2]^0.5 / Fb ", drgFont, Brushes.Black, x1, y)
                y = y + lineHeight
                ' The "#0.00" format rounds to two places. For example, ir1 0.40 and ir2 0.50
                ' print "0.40 + 0.50 = 0.90".
                e.Graphics.DrawString(Format(Me.mCC.ir1, "#0.00") & " + " & Format(Me.mCC.ir2, "#0.00") & " = " & Format(sum1, "#0.00"), drgFont, Brushes.Black, x1, y)
                y = y + 2 * lineHeight
                'eq 3.3.1-4
                sum2 = Me.mCC.ir4 + Me.mCC.ir5
                e.Graphics.DrawString("(3.3.1-4)", drgFont, Brushes.Black, x1, y)
                y = y + lineHeight
                Dim line As String = "fa/Fa + {[Cmx.fbx/(magn.)]^2 + [Cmy.fby/[(magn.)]^2}^0.5 /Fb "
                e.Graphics.DrawString(line, drgFont, Brushes.Black, x1, y)
                y = y + lineHeight
                e.Graphics.DrawString(Format(Me.mCC.ir4, "#0.00") & " + " & Format(Me.mCC.ir5, "#0.00") & " = " & Format(sum2, "#0.00"), drgFont, Brushes.Black, x1, y)
                y = y + lineHeight

            End If
        End If
        ' This adds a blank line before the caller prints the shear ratio.
        y = y + lineHeight
        drgFont.Dispose()
        oneBoldFont.Dispose()
    End Sub
#End Region
    
End Class
