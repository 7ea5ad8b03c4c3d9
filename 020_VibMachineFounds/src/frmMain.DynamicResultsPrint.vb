' Prints the dynamic-analysis results page of the foundation calculation sheet onto a print page.
' PrintDynamicResults first draws the continuation header, then writes its sections downward from
' a fixed y: uncoupled and coupled natural frequencies, a disturbing-load table, forcing
' frequencies, and frequency ratios. Frequencies come from mResultsObject and are divided by
' mTwoPi before printing. Load values come from the txtForcingLoads text boxes and the combined
' mPx to mMzz fields. The ByRef y hands the final drawing position back to the caller, and the
' page is flagged as having more pages to follow.
Option Strict On
Option Explicit On

Imports System.Xml.XPath
Imports VB = Microsoft.VisualBasic
Imports GeneralVB
Imports CalculationsVB
Imports UserDataVB
Imports SecureOnCloudClientVB

Imports System.Drawing.Drawing2D
Imports VibMachineFounds.Calculation
Imports UserData_NET
Imports VibMachineFounds.Foundation_Calc

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Class level declarations "

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Draws one full results page with e.Graphics. Whatever y holds on entry is ignored, because
    ''' it is overwritten with 180 after the header. On return, y is the top of the last row drawn
    ''' (the uncoupled ratio values), not the line below it, since there is no advance after that
    ''' row.
    ''' </summary>
    Private Sub PrintDynamicResults(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim LinesPerPage As Integer
        Dim strDate As Date
        Dim LineHeightSingle As Single
        Dim PrintFontBold As Font
        Dim PrintFont As Font
        Dim X1 As Integer
        Dim X2 As Single
        Dim X3 As Single
        Dim X4 As Single
        Dim X5 As Single
        Dim X6 As Single
        Dim X7 As Single
        Dim X8 As Single
        Dim X9 As Single
        Dim X10 As Single
        Dim Pen As Pen
        Dim Pen1 As Pen
        Dim _font As Font
        Dim brush As SolidBrush
        Dim brush2 As SolidBrush
        Dim _rect As RectangleF
        Dim _size As SizeF
        Dim ColumnWidthInteger As Integer

        '---Columns---
        ColumnWidthInteger = CInt(e.MarginBounds.Width / 10)
        ' Ten equal columns across the margin box. CInt rounds the width/10 quotient to the
        ' nearest integer, with halves going to even. With a MarginBounds.Width of 655, 65.5
        ' becomes 66. With X at 100, X2 = 166, X3 = 232, and so on up to X10 = 694. Only X1 to X8
        ' are used for drawing.
        X1 = e.MarginBounds.X
        X2 = X1 + ColumnWidthInteger
        X3 = X1 + 2 * ColumnWidthInteger
        X4 = X1 + 3 * ColumnWidthInteger
        X5 = X1 + 4 * ColumnWidthInteger
        X6 = X1 + 5 * ColumnWidthInteger
        X7 = X1 + 6 * ColumnWidthInteger
        X8 = X1 + 7 * ColumnWidthInteger
        X9 = X1 + 8 * ColumnWidthInteger
        X10 = X1 + 9 * ColumnWidthInteger
        ' Courier New is monospaced, so the space-padded headings such as "  fnx" line up over the
        ' values beneath them. These fonts, pens and brushes are created on every call and
        ' disposed before the method returns.
        PrintFont = New Font("Courier New", 10, FontStyle.Regular)
        PrintFontBold = New Font("Courier New", 10, FontStyle.Bold)
        Pen = New Pen(Color.Black, 1)
        Pen1 = New Pen(Color.Red, 1)

        '========
        '---Text
        '========
        _font = New Font("Arial", 8, FontStyle.Regular)
        brush = New SolidBrush(Color.Red)
        brush2 = New SolidBrush(Color.Black)
        ' Every row advance uses this height, measured for the printer's Graphics. An advance of
        ' twice this value leaves one blank line between sections.
        LineHeightSingle = PrintFont.GetHeight(e.Graphics)

        _size = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        strDate = Today
        ' The header is drawn before y is fixed at 180 in the page units of e.Graphics, so the
        ' body always starts at the same position on the page, however the header was laid out.
        PrintCalcSheetContinuationHeaderNET(e, False)
        y = 180


        '--------
        '---Code
        '--------

        With mResultsObject

            ' Inside this With block, members with a leading dot are read from mResultsObject.
            ' Names without a dot, such as mPx or mTwoPi, are members of the form.
            e.Graphics.DrawString("Foundation system natural frequencies (Hz)", PrintFontBold, System.Drawing.Brushes.Black, X1, y)
            y = y + (2 * LineHeightSingle)
            e.Graphics.DrawString("(a)    Uncoupled frequencies", PrintFont, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle

            e.Graphics.DrawString("  fnx", PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString("  fny", PrintFont, System.Drawing.Brushes.Black, X2, y)
            e.Graphics.DrawString("  fnz", PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString(" fnrx", PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString(" fnry", PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString(" fnrz", PrintFont, System.Drawing.Brushes.Black, X6, y)


            y = y + LineHeightSingle
            ' Each stored natural frequency is divided by mTwoPi and printed in "scientific"
            ' format, which gives two decimals and an exponent. For example, 20 divided by an
            ' mTwoPi of 6.2832 gives 3.1831, printed as 3.18E+00.
            e.Graphics.DrawString(Format((.FreqNatX / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString(Format((.FreqNatY / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X2, y)
            e.Graphics.DrawString(Format((.FreqNatZ / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString(Format((.FreqNatRx / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString(Format((.FreqNatRy / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString(Format((.FreqNatRz / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X6, y)

            y = y + (2 * LineHeightSingle)
            e.Graphics.DrawString("(b)    Coupled frequencies", PrintFont, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle
            ' Each coupled mode pair has two frequencies. They are printed at X5 and X7 on the
            ' same row as their label, leaving columns X1 to X4 for the label text.
            e.Graphics.DrawString("(b) (i)  Pitching and longitudinal (Py and Mx)", PrintFont, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle

            e.Graphics.DrawString("Coupled natural frequencies (Hz)", PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString("fn1 = " & Format((.FreqNatPyMxx1 / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString("fn2 = " & Format((.FreqNatPyMxx2 / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X7, y)


            y = y + LineHeightSingle
            e.Graphics.DrawString("(b) (ii) Rocking and lateral       (Px and My)", PrintFont, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle

            e.Graphics.DrawString("Coupled natural frequencies (Hz)", PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString("fn1 = " & Format((.FreqNatPxMyy1 / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString("fn2 = " & Format((.FreqNatPxMyy2 / mTwoPi), "scientific"), PrintFont, System.Drawing.Brushes.Black, X7, y)


            y = y + (2 * LineHeightSingle)
            e.Graphics.DrawString("Disturbing loads  (Primary + Secondary)  (L, F.L and Hertz)", PrintFontBold, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle

            ' The load table starts at X3, so that X1 and X2 stay free for row labels. Its six
            ' columns are forces Px, Py, Pz, then moments Mx, My, Mz.
            e.Graphics.DrawString("   Px", PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString("   Py", PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString("   Pz", PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString("   Mx", PrintFont, System.Drawing.Brushes.Black, X6, y)
            e.Graphics.DrawString("   My", PrintFont, System.Drawing.Brushes.Black, X7, y)
            e.Graphics.DrawString("   Mz", PrintFont, System.Drawing.Brushes.Black, X8, y)

            y = y + LineHeightSingle

            ' The text boxes are read out of index order. Within each group of six, the even
            ' indices (0, 2, 4) fill the force columns and the odd indices (1, 3, 5) fill the
            ' moment columns. This first value row is drawn without a row label, unlike the two
            ' rows after it.
            e.Graphics.DrawString(txtForcingLoads_0.Text, PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString(txtForcingLoads_2.Text, PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString(txtForcingLoads_4.Text, PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString(txtForcingLoads_1.Text, PrintFont, System.Drawing.Brushes.Black, X6, y)
            e.Graphics.DrawString(txtForcingLoads_3.Text, PrintFont, System.Drawing.Brushes.Black, X7, y)
            e.Graphics.DrawString(txtForcingLoads_5.Text, PrintFont, System.Drawing.Brushes.Black, X8, y)

            y = y + LineHeightSingle
            e.Graphics.DrawString("Secondary ", PrintFont, System.Drawing.Brushes.Black, X1, y)

            ' The secondary row repeats the same even/odd mapping, offset by six: 6, 8 and 10 go
            ' to the forces and 7, 9 and 11 to the moments.
            e.Graphics.DrawString(txtForcingLoads_6.Text, PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString(txtForcingLoads_8.Text, PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString(txtForcingLoads_10.Text, PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString(txtForcingLoads_7.Text, PrintFont, System.Drawing.Brushes.Black, X6, y)
            e.Graphics.DrawString(txtForcingLoads_9.Text, PrintFont, System.Drawing.Brushes.Black, X7, y)
            e.Graphics.DrawString(txtForcingLoads_11.Text, PrintFont, System.Drawing.Brushes.Black, X8, y)


            y = y + LineHeightSingle
            e.Graphics.DrawString("Load (P)+(S)", PrintFont, System.Drawing.Brushes.Black, X1, y)

            ' The combined loads are converted with CStr, which uses the current culture's default
            ' number text. They therefore print at full precision, unlike the fixed or scientific
            ' formats used elsewhere on the page.
            e.Graphics.DrawString(CStr(mPx), PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString(CStr(mPy), PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString(CStr(mPz), PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString(CStr(mMxx), PrintFont, System.Drawing.Brushes.Black, X6, y)
            e.Graphics.DrawString(CStr(mMyy), PrintFont, System.Drawing.Brushes.Black, X7, y)
            e.Graphics.DrawString(CStr(mMzz), PrintFont, System.Drawing.Brushes.Black, X8, y)

            y = y + LineHeightSingle

            e.Graphics.DrawString("Freqency", PrintFont, System.Drawing.Brushes.Black, X1, y)
            ' Forcing frequencies are divided by mTwoPi like the natural frequencies, but are
            ' shown with exactly two decimals ("0.00") under the same load columns X3 to X8.
            e.Graphics.DrawString(Format((.FreqForcingPx / mTwoPi), "0.00"), PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString(Format((.FreqForcingPy / mTwoPi), "0.00"), PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString(Format((.FreqForcingPz / mTwoPi), "0.00"), PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString(Format((.FreqForcingMx / mTwoPi), "0.00"), PrintFont, System.Drawing.Brushes.Black, X6, y)
            e.Graphics.DrawString(Format((.FreqForcingMy / mTwoPi), "0.00"), PrintFont, System.Drawing.Brushes.Black, X7, y)
            e.Graphics.DrawString(Format((.FreqForcingMz / mTwoPi), "0.00"), PrintFont, System.Drawing.Brushes.Black, X8, y)

            y = y + (2 * LineHeightSingle)
            e.Graphics.DrawString("Response to disturbing loads", PrintFontBold, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle
            e.Graphics.DrawString("(a) Frequency ratios", PrintFont, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle
            e.Graphics.DrawString("(a) (i)   Pitching and longitudinal (Py and Mx)", PrintFont, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle
            ' Ratios are printed as stored, without dividing by mTwoPi. Ratios against fn1 go at
            ' X1 and ratios against fn2 at X5 on the same row.
            e.Graphics.DrawString("fmx/fn1 = " & Format((.FreqRatioFMx1), "scientific"), PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString("fm(x)/fn2 = " & Format((.FreqRatioFMx2), "scientific"), PrintFont, System.Drawing.Brushes.Black, X5, y)
            y = y + LineHeightSingle
            e.Graphics.DrawString("fpy/fn1 = " & Format((.FreqRatioFPy1), "scientific"), PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString("fp(y)/fn2 = " & Format((.FreqRatioFPy2), "scientific"), PrintFont, System.Drawing.Brushes.Black, X5, y)

            y = y + (2 * LineHeightSingle)
            e.Graphics.DrawString("(a) (ii)  Rocking and lateral       (Px and My)", PrintFont, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle
            ' The rocking/lateral pair uses the same two-column layout as the
            ' pitching/longitudinal pair above it, with the My ratios first and the Px ratios
            ' second.
            e.Graphics.DrawString("fmy/fn1 = " & Format((.FreqRatioFMy1), "scientific"), PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString("fm(y)/fn2 = " & Format((.FreqRatioFMy2), "scientific"), PrintFont, System.Drawing.Brushes.Black, X5, y)
            y = y + LineHeightSingle
            e.Graphics.DrawString("fpx/fn1 = " & Format((.FreqRatioFPx1), "scientific"), PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString("fp(x)/fn2 = " & Format((.FreqRatioFPx2), "scientific"), PrintFont, System.Drawing.Brushes.Black, X5, y)

            y = y + (2 * LineHeightSingle)
            e.Graphics.DrawString("(a) (iii) Uncoupled ratios", PrintFont, System.Drawing.Brushes.Black, X1, y)
            y = y + LineHeightSingle
            ' The uncoupled ratio headings use columns X1 to X6, matching the uncoupled natural
            ' frequency columns at the top of the page. Each ratio therefore prints under the same
            ' column position as the frequency it divides by.
            e.Graphics.DrawString("fpx/fnx", PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString("fpy/fny", PrintFont, System.Drawing.Brushes.Black, X2, y)
            e.Graphics.DrawString("fpz/fnz", PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString("fmx/fnrx", PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString("fmy/fnry", PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString("fmz/fnrz", PrintFont, System.Drawing.Brushes.Black, X6, y)
            y = y + LineHeightSingle
            e.Graphics.DrawString(Format((.FreqRatioFx), "scientific"), PrintFont, System.Drawing.Brushes.Black, X1, y)
            e.Graphics.DrawString(Format((.FreqRatioFy), "scientific"), PrintFont, System.Drawing.Brushes.Black, X2, y)
            e.Graphics.DrawString(Format((.FreqRatioFz), "scientific"), PrintFont, System.Drawing.Brushes.Black, X3, y)
            e.Graphics.DrawString(Format((.FreqRatioMx), "scientific"), PrintFont, System.Drawing.Brushes.Black, X4, y)
            e.Graphics.DrawString(Format((.FreqRatioMy), "scientific"), PrintFont, System.Drawing.Brushes.Black, X5, y)
            e.Graphics.DrawString(Format((.FreqRatioMz), "scientific"), PrintFont, System.Drawing.Brushes.Black, X6, y)


        End With

        ' Only the objects created in this method are disposed. System.Drawing.Brushes.Black is a
        ' shared system brush, so it is used for drawing but not released here.
        PrintFont.Dispose()
        PrintFontBold.Dispose()
        Pen.Dispose()
        Pen1.Dispose()
        _font.Dispose()
        brush.Dispose()
        brush2.Dispose()

        ' Setting this to True means PrintDocument raises another PrintPage event after this page,
        ' unless the caller resets it after this method returns.
        e.HasMorePages = True

    End Sub


#End Region




End Class
