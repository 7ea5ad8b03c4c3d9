' Recomputes a beam analysis and turns its results into on-screen diagrams and a printed report.
' Recalculate_All validates the span, end conditions and loads, builds mcLoadsAnalysis (with self
' weight added when requested), sizes SF_tot, BM_tot and delta_tot, runs stiff_analysis and
' natural_freq, then redraws the three picture boxes and moves the cursor to the peak moment.
' BendingMomentBMP and DrawDeflectedShape also store mMaxBM, max_mom_loc and mMaxDefn, which the
' cursor code and the report read afterwards. PrintOutputReport attaches PrintOutput to a
' PrintDocument, and PrintOutput renders either the full layout here or a summary.
Option Strict Off
Option Explicit On

Imports UserData_NET.General1

Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form


    'mcLoadsAnalysis contains all mcLoads plus the SelfWeightLoad if mAddSelfWeight is true

    Private Function BendingMomentBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal DrawBorder As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = True) As System.Drawing.Bitmap
        'returns bitmap of moment diagram

        Dim rect As Rectangle
        Dim MyFont As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim sfBrush As New SolidBrush(Color.Red)
        Dim pnCentre As New Pen(Color.DarkGray, 2)
        Dim sgBrush As New SolidBrush(Color.DarkGray)
        Dim pnArrow As New Pen(Color.DarkGray, 3)
        pnArrow.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim pn As New Pen(Color.Black, 1)
        ' A pen width of 0 always draws one pixel wide, whatever transform is in effect.
        Dim pnr As New Pen(Color.Red, 0)
        Dim bm As Bitmap
        bm = New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As Graphics
        gr = Graphics.FromImage(bm)
        gr.Clear(Color.White)
        ' Moves the origin to mid-height so that y = 0 is the beam axis; positive values plot
        ' downward. Example: hgt 200 puts the axis 100 px from the top.
        gr.TranslateTransform(0, hgt / 2)
        'draw support line
        gr.DrawLine(pn, 0, 0, wid, 0)

        rect.Height = hgt - 2

        rect.Width = wid - 2
        rect.X = 0
        rect.Y = -hgt / 2
        Dim clineLength1 As Single
        Dim clineLength2 As Single
        If DrawBorder Then
            ' Lines span -hgt to hgt, which overshoots the bitmap after the translate; the excess
            ' is simply clipped.
            gr.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
            gr.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)

        End If

        Dim sKale_ypositive As Single 'skalefactors
        clineLength1 = 0.1 * wid
        clineLength2 = 0.1 * hgt
        Dim skalex As Double
        ' Pixels per analysis point, so point i sits at x = i * skalex. Example: wid 400, i_points
        ' 100 gives 4 px, placing point 1 at 4 and point 100 at the right edge, 400.
        skalex = wid / i_points

        ' Index 0 exists but is never filled or drawn; the analysis arrays are used from 1 to
        ' i_points.
        Dim BM_plot(i_points) As Double
        For i = 1 To i_points
            ' The sign is applied to a local copy, so the stored moments in BM_tot stay as
            ' calculated and every call plots the same values.
            BM_plot(i) = mBMplot * BM_tot(i)
        Next i

        'find the max moment, set sKale_ypositive, so that max moment reaches 4/5 of space between horiz axis and edge of plot area

        'loop through array, find the max moments
        max_mom_loc = 1
        ' The search uses absolute values of BM_tot, so a sagging or hogging peak counts alike and
        ' mBMplot plays no part in the scale.
        mMaxBM = System.Math.Abs(BM_tot(1))
        For i = 1 To i_points
            If System.Math.Abs(BM_tot(i)) > mMaxBM Then
                mMaxBM = System.Math.Abs(BM_tot(i))
                ' Strict greater-than keeps the first index on ties; Recalculate_All reads
                ' max_mom_loc to place the cursor, so this must run before that.
                max_mom_loc = CShort(i)
            End If
        Next i

        lbl_max_moment.Text = Format(mMaxBM, "##0.00")

        ' A peak below 0.0099 is treated as no moment, which also keeps the scale on the next line
        ' from dividing by zero.
        If (-0.0099 < mMaxBM) And (mMaxBM < 0.0099) Then
            'no bending moments
        Else
            ' The peak reaches 0.4 * hgt from the axis, four fifths of the half height. Example:
            ' hgt 200, mMaxBM 50 gives 1.6 px per unit, so the peak sits 80 px out, 20 px short of
            ' the edge.
            sKale_ypositive = 0.4 * hgt / mMaxBM

            Dim x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer
            ' Joins consecutive points, giving i_points - 1 segments.
            For i = 1 To i_points - 1
                x1 = CInt(i * skalex)
                y1 = CInt(BM_plot(i) * sKale_ypositive)
                x2 = CInt((i + 1) * skalex)
                y2 = CInt(BM_plot(i + 1) * sKale_ypositive)
                gr.DrawLine(pnr, x1, y1, x2, y2)
            Next i
        End If

        If blnDrawDeflectedShape Then

            ' Draws onto the same Graphics, so it has to happen before gr is disposed below.
            DrawDeflectedShape(wid, hgt, skalex, gr)
        End If
        gr.Dispose()
        MyFont.Dispose()
        sfBrush.Dispose()
        pnCentre.Dispose()
        sgBrush.Dispose()
        pnArrow.Dispose()
        pn.Dispose()
        pnr.Dispose()
        ' The caller owns the bitmap; the printing code disposes it through Using and
        ' Recalculate_All disposes the one it replaces.
        Return bm
    End Function

    ''' <summary>
    ''' Besides drawing, this stores mMaxDefn, which PrintOutputFull later prints as the maximum
    ''' deflection.
    ''' </summary>
    Private Sub DrawDeflectedShape(ByVal wid As Single, ByVal hgt As Single, ByVal skalex As Single, ByVal g As Graphics)
        'loop through array, find the max deflection
        mMaxDefn = System.Math.Abs(delta_tot(1))
        For i = 1 To i_points
            If System.Math.Abs(delta_tot(i)) > mMaxDefn Then mMaxDefn = System.Math.Abs(delta_tot(i))
        Next i

        'make max deflection about 25% of plot height
        Dim scaley As Single
        ' Any exception raised while scaling or drawing is swallowed, so the moment diagram is
        ' still returned without the deflection line.
        Try
            ' The largest deflection reaches a quarter of the plot height. Example: hgt 200,
            ' mMaxDefn 0.5 gives a scale of 100, putting the peak 50 px from the axis.
            scaley = 0.25 * hgt / mMaxDefn

            Dim x1 As Single, y1 As Single, x2 As Single, y2 As Single
            ' Step 2 draws segments 1-2, 3-4, 5-6 and leaves the gaps 2-3, 4-5 open, so the
            ' deflected shape appears dashed next to the solid moment curve.
            For i = 1 To i_points - 1 Step 2
                x1 = i * skalex
                y1 = delta_tot(i) * scaley
                x2 = (i + 1) * skalex
                y2 = delta_tot(i + 1) * scaley
                g.DrawLine(Pens.Blue, x1, y1, x2, y2)
            Next i

        Catch
        End Try
    End Sub

    Private Sub PrintOutputReport()

        Dim PrintDoc As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the page-progress dialog.
        PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController

        mCallingObject = frmMain.CodeCheckObject

        ' Cancelling the dialog ends here with nothing printed or previewed.
        If dlgPrint.ShowDialog = DialogResult.OK Then
            PrintDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: 0.4 in on the left, 0.1 in elsewhere.
            PrintDoc.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 10, 10)
            PrintDoc.OriginAtMargins = True
        Else
            PrintDoc = Nothing
            Exit Sub
        End If

        ' The handler must stay attached while the preview dialog is open, because the preview
        ' renders pages through it; removing it afterwards stops handlers piling up on repeated
        ' calls.
        AddHandler PrintDoc.PrintPage, AddressOf PrintOutput

        If mIsPrintPreview Then
            PrintPreviewDialog1.Document = PrintDoc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()

        Else
            PrintDoc.Print()

        End If

        RemoveHandler PrintDoc.PrintPage, AddressOf PrintOutput
    End Sub

    ''' <summary>
    ''' HasMorePages is never set in the full layout, so that report is one page.
    ''' </summary>
    Private Sub PrintOutput(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        If mPrintFull Then
            PrintOutputFull(e)
        Else
            PrintOutputSummary(e)
        End If
    End Sub

    Private Sub PrintOutputFull(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim pw As Integer
        ' The printable width is split into ten columns. Example: a margin width of 760 gives pw
        ' 76, so leftMargin4 is 304 past the margin.
        pw = CInt(e.MarginBounds.Width / 10)
        Dim leftMargin0 As Integer = e.MarginBounds.X
        Dim leftMargin1 As Single = leftMargin0 + pw
        Dim leftMargin2 As Single = leftMargin0 + 2 * pw
        Dim leftMargin3 As Single = leftMargin0 + 3 * pw
        Dim leftMargin4 As Single = leftMargin0 + 4 * pw
        Dim leftMargin5 As Single = leftMargin0 + 5 * pw
        Dim leftMargin6 As Single = leftMargin0 + 6 * pw
        Dim leftMargin7 As Single = leftMargin0 + 7 * pw
        Dim leftMargin8 As Single = leftMargin0 + 8 * pw
        Dim leftMargin9 As Single = leftMargin0 + 9 * pw

        Dim y As Single          'Used to set start position of drawing object.
        Dim PrintFont As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim PrintFontBold As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)

        'How many lines were able to fit on the page.
        Dim LineHeight As Single = PrintFont.GetHeight(e.Graphics)
        Dim PrintSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim myRect As RectangleF = New RectangleF()

        Dim dbl As Double
        ' The span is multiplied by 12 when mUnits is "US" before forming span/deflection.
        ' Example: span 20, deflection 0.5 gives 240 / 0.5 = 480.0.
        If mUnits = "US" Then dbl = 12 Else dbl = 1
        ' If the header fails, the fonts are released and nothing else is drawn.
        If Not PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            PrintFont.Dispose()
            PrintFontBold.Dispose()
            Exit Sub
        End If
        ' Body text starts at a fixed 180, below the header.
        y = 180

        e.Graphics.DrawString("Analysis", PrintFontBold, Brushes.Black, leftMargin0, y)
        y = y + LineHeight

        e.Graphics.DrawString("Section " & lbl_section.Text, PrintFontBold, Brushes.Black, leftMargin0, y)
        e.Graphics.DrawString("I = " & Format(mS.Ixx, "#,0"), PrintFont, Brushes.Black, leftMargin4, y)
        y = y + LineHeight

        e.Graphics.DrawString("Beam span = " & mSpan, PrintFont, Brushes.Black, leftMargin0, y)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, PrintFont, Brushes.Black, leftMargin4, y)


        y = y + 2 * LineHeight
        e.Graphics.DrawString("Distances are measured from left hand support.", PrintFont, Brushes.Black, leftMargin0, y)
        y = y + LineHeight
        If mAddSelfWeight Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", PrintFont, Brushes.Black, leftMargin0, y)
            y = y + LineHeight
        End If
        ' y is passed ByRef, so the next section continues below the last load row.
        PrintLoadData(e, y)

        y = y + 3 * LineHeight

        Dim yMyDataTop As Single
        yMyDataTop = y

        e.Graphics.DrawString("Section " & lbl_section.Text, PrintFont, Brushes.Black, leftMargin0, y)
        y = y + LineHeight

        ' mMaxDefn here holds the value from the last deflected-shape drawing, since the moment
        ' bitmap for this page is only built further down.
        e.Graphics.DrawString("max deflection " & mchrDelta & " = " & Format(mMaxDefn, "0.000"), PrintFont, Brushes.Black, leftMargin0, y)

        y = y + LineHeight

        Dim mystring As String
        ' A zero deflection prints as infinite instead of dividing; ratios above 2000 print only
        ' as "> 2000".
        If Not (mMaxDefn = 0) Then
            If ((mSpan * dbl) / mMaxDefn) > 2000 Then
                mystring = "Span/" & mchrDelta & " > 2000 "
            Else
                mystring = "Span/" & mchrDelta & " = " & ((mSpan * dbl) / mMaxDefn).ToString("0.0")
            End If

        Else
            mystring = "Span/" & mchrDelta & " = inf."
        End If

        e.Graphics.DrawString(mystring, PrintFont, Brushes.Black, leftMargin0, y)

        ' Each chart is 40% of the margin width and a quarter as tall, placed from column 4 so it
        ' spans 40% to 80% across. Example: width 760 gives a 304 by 76 chart.
        myRect.Width = 0.4 * e.MarginBounds.Width
        myRect.Height = myRect.Width / 4
        myRect.X = leftMargin4
        myRect.Y = y

        ' The bitmap is built at print size and disposed as soon as it is drawn.
        Using bmpComb As Image = CombinationsBMP(myRect.Width, myRect.Height, True, True, True)
            e.Graphics.DrawImage(bmpComb, myRect)
        End Using
        y = y + myRect.Height
        y = y + 3 * LineHeight

        Dim yMyDataTop2 As Single
        yMyDataTop2 = y


        e.Graphics.DrawString("Max shear force = " & Format(mMaxSF, "0.00"), PrintFont, Brushes.Black, leftMargin0, y)

        y = y + LineHeight

        ' Cursor index to distance: (value - 1) / (i_points - 1) * span, so index 1 maps to 0 and
        ' index i_points to the full span. Example: i_points 101, value 51, span 20 gives 10.0.
        mystring = "Shear at " & Format((((hsc_cursor.Value - 1) / (i_points - 1))) * mSpan, "0.0") & " = " & Format(SF_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(mystring, PrintFont, Brushes.Black, leftMargin0, y)
        ' y jumps to the chart's mid-height so R1 prints left of the chart (column 3) and R2 just
        ' past its right edge.
        y = yMyDataTop2 + 0.5 * myRect.Height
        e.Graphics.DrawString("R1", PrintFont, Brushes.Black, leftMargin3, y)
        e.Graphics.DrawString(" R2", PrintFont, Brushes.Black, myRect.X + myRect.Width, y)
        y = y + LineHeight
        ' End reactions are read as the shear at the first and last analysis points.
        e.Graphics.DrawString(Format(SF_tot(1), "0.00"), PrintFont, Brushes.Black, leftMargin3, y)
        e.Graphics.DrawString(Format(SF_tot(i_points), "0.00"), PrintFont, Brushes.Black, myRect.X + myRect.Width, y)

        ' The chart's top aligns with the shear text, beside it.
        myRect.Y = yMyDataTop2


        Using bmpSF As Image = ShearForceBMP(myRect.Width, myRect.Height, True)
            e.Graphics.DrawImage(bmpSF, myRect)
        End Using
        y = y + myRect.Height


        y = y + 3 * LineHeight

        Dim yMyDataTop3 As Single
        yMyDataTop3 = y


        e.Graphics.DrawString("Max moment = " & Format(mMaxBM, "0.00"), PrintFont, Brushes.Black, leftMargin0, y)

        y = y + LineHeight

        ' Moments are shown with mBMplot applied, matching the sign of the plotted curve.
        mystring = "Moment at " & Format((((hsc_cursor.Value - 1) / (i_points - 1))) * mSpan, "0.0") & " = " & Format(mBMplot * BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(mystring, PrintFont, Brushes.Black, leftMargin0, y)
        y = yMyDataTop3 + 0.5 * myRect.Height
        e.Graphics.DrawString(Format(mBMplot * BM_tot(1), "0.00"), PrintFont, Brushes.Black, leftMargin3, y)
        e.Graphics.DrawString(Format(mBMplot * BM_tot(i_points), "0.00"), PrintFont, Brushes.Black, myRect.X + myRect.Width, y)

        myRect.Y = yMyDataTop3
        ' This call recomputes mMaxBM and max_mom_loc.
        Using bmpBM As Image = BendingMomentBMP(myRect.Width, myRect.Height, True, True)
            e.Graphics.DrawImage(bmpBM, myRect)
        End Using


        ' Footers are anchored four lines above the bottom margin, whatever height the content
        ' above reached.
        y = e.MarginBounds.Bottom - 4 * LineHeight
        e.Graphics.DrawString(Footer1, PrintFont, Brushes.Black, leftMargin0, y)
        y = y + LineHeight
        e.Graphics.DrawString(Footer2, PrintFont, Brushes.Black, leftMargin0, y)
        y = y + LineHeight
        e.Graphics.DrawString(Footer3, PrintFont, Brushes.Black, leftMargin0, y)
        PrintFont.Dispose()
        PrintFontBold.Dispose()

    End Sub
    ''' <summary>
    ''' y is ByRef so the caller resumes below the table. loadcomb rows use column 2 for the type
    ''' code, 3 and 4 for magnitudes, 5 and 6 for the distances a and b.
    ''' </summary>
    Private Sub PrintLoadData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim pw As Integer
        pw = CInt(e.MarginBounds.Width / 10)
        Dim leftMargin0 As Integer = e.MarginBounds.X
        Dim leftMargin1 As Single = leftMargin0 + pw
        Dim leftMargin2 As Single = leftMargin0 + 2 * pw
        Dim leftMargin3 As Single = leftMargin0 + 3 * pw
        Dim leftMargin4 As Single = leftMargin0 + 4 * pw
        Dim leftMargin5 As Single = leftMargin0 + 5 * pw
        Dim leftMargin6 As Single = leftMargin0 + 6 * pw
        Dim leftMargin7 As Single = leftMargin0 + 7 * pw
        Dim leftMargin8 As Single = leftMargin0 + 8 * pw
        Dim leftMargin9 As Single = leftMargin0 + 9 * pw

        Dim PrintFont As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim PrintFontBold As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)

        'How many lines were able to fit on the page.
        Dim LineHeight As Single = PrintFont.GetHeight(e.Graphics)
        Dim PrintSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim myRect As RectangleF = New RectangleF()


        e.Graphics.DrawString("Loading", PrintFontBold, Brushes.Black, leftMargin0, y)
        y = y + LineHeight
        e.Graphics.DrawString("Type", PrintFont, Brushes.Black, leftMargin0, y)
        e.Graphics.DrawString("P,M", PrintFont, Brushes.Black, leftMargin1, y)
        e.Graphics.DrawString("w1", PrintFont, Brushes.Black, leftMargin2, y)
        e.Graphics.DrawString("w2", PrintFont, Brushes.Black, leftMargin3, y)
        e.Graphics.DrawString("dist. a", PrintFont, Brushes.Black, leftMargin4, y)
        e.Graphics.DrawString("dist. b", PrintFont, Brushes.Black, leftMargin6, y)
        e.Graphics.DrawString("load ", PrintFont, Brushes.Black, leftMargin8, y)

        y = y + LineHeight
        Dim i As Short

        For i = 1 To array_count

            ' Codes outside 1 to 4 print nothing but still advance one line.
            Select Case loadcomb(i, 2)
                Case 1
                    'point load
                    e.Graphics.DrawString("point", PrintFont, Brushes.Black, leftMargin0, y)

                    ' With Option Strict Off, the numeric array values passed to DrawString are
                    ' converted to text implicitly.
                    e.Graphics.DrawString(loadcomb(i, 4), PrintFont, Brushes.Black, leftMargin1, y)
                    e.Graphics.DrawString(loadcomb(i, 5), PrintFont, Brushes.Black, leftMargin4, y)
                    e.Graphics.DrawString(Format(loadcomb(i, 4), "0.00"), PrintFont, Brushes.Black, leftMargin8, y)


                Case 2
                    'moment
                    e.Graphics.DrawString("moment", PrintFont, Brushes.Black, leftMargin0, y)

                    e.Graphics.DrawString(loadcomb(i, 4), PrintFont, Brushes.Black, leftMargin1, y)
                    e.Graphics.DrawString(loadcomb(i, 5), PrintFont, Brushes.Black, leftMargin4, y)
                    e.Graphics.DrawString("0", PrintFont, Brushes.Black, leftMargin8, y)

                Case 3
                    e.Graphics.DrawString("UDL", PrintFont, Brushes.Black, leftMargin0, y)

                    e.Graphics.DrawString(Format(loadcomb(i, 4), "0.0"), PrintFont, Brushes.Black, leftMargin2, y)
                    e.Graphics.DrawString(loadcomb(i, 5), PrintFont, Brushes.Black, leftMargin4, y)
                    e.Graphics.DrawString(loadcomb(i, 6), PrintFont, Brushes.Black, leftMargin6, y)
                    ' Total UDL = (b - a) * w. Example: w 2 from a 1 to b 5 gives 8.00.
                    e.Graphics.DrawString(Format((loadcomb(i, 6) - loadcomb(i, 5)) * loadcomb(i, 4), "0.00"), PrintFont, Brushes.Black, leftMargin8, y)

                Case 4
                    'trapezoidal
                    e.Graphics.DrawString("Trapz", PrintFont, Brushes.Black, leftMargin0, y)

                    e.Graphics.DrawString(loadcomb(i, 3), PrintFont, Brushes.Black, leftMargin2, y)
                    e.Graphics.DrawString(loadcomb(i, 4), PrintFont, Brushes.Black, leftMargin3, y)
                    e.Graphics.DrawString(loadcomb(i, 5), PrintFont, Brushes.Black, leftMargin4, y)
                    e.Graphics.DrawString(loadcomb(i, 6), PrintFont, Brushes.Black, leftMargin6, y)
                    ' Trapezoid total = (b - a) * (w1 + w2) / 2. Example: w1 2, w2 4 from 0 to 6
                    ' gives 18.00.
                    e.Graphics.DrawString(Format((loadcomb(i, 6) - loadcomb(i, 5)) * (loadcomb(i, 3) + loadcomb(i, 4)) / 2, "0.00"), PrintFont, Brushes.Black, leftMargin8, y)

            End Select
            y = y + LineHeight
        Next i


        e.Graphics.DrawString("Load summation, all loads  = ", PrintFont, Brushes.Black, leftMargin4, y)
        ' The sum is taken from the analysis as the drop in shear from the first point to the
        ' last, not from the table. Example: 10 at the start and -8 at the end gives 18.00.
        e.Graphics.DrawString(Format(SF_tot(1) - SF_tot(i_points), "0.00"), PrintFont, Brushes.Black, leftMargin8, y)
        PrintFont.Dispose()
        PrintFontBold.Dispose()

    End Sub

    ''' <summary>
    ''' HaveError is only ever set to True, never cleared, so an error already flagged by the caller
    ''' survives. The first failing check shows its message and ends the sub.
    ''' </summary>
    Private Sub CheckStructure(ByRef HaveError As Boolean)

        DisplayError(lbl_error, "CLEAR")

        If mSpan <= 0 Then
            DisplayError(lbl_error, "span <= 0")
            HaveError = True
            'exit function, if one of these is not true
            Exit Sub
        End If

        ' Only the six listed end-condition pairs are rejected; any other pair, pin/pin included,
        ' passes.
        If (ec_start = "free") And (ec_end = "free") Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        ElseIf (ec_start = "free") And (ec_end = "pin") Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        ElseIf (ec_start = "pin") And (ec_end = "free") Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        ElseIf (ec_start = "slide") And (ec_end = "free") Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        ElseIf (ec_start = "slide") And (ec_end = "slide") Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        ElseIf (ec_start = "free") And (ec_end = "slide") Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        End If

        'if we get here then check out ok
    End Sub

    Private Sub Recalculate_All()

        ' Skips all work while the form is still being set up.
        If IsInitialising Then

            Exit Sub
        End If

        Dim blnHaveError As Boolean
        Dim i As Short
        Dim lLoad As BeamLoad
        Dim msg As String

        blnHaveError = False

        CheckStructure(blnHaveError)
        ' Loads are checked even when the structure failed, sharing the same flag.
        CheckLoads(mcLoads, blnHaveError)

        ' On error, the previous diagrams and labels stay as they were; only lbl_error changes.
        If blnHaveError Then GoTo Ending

        ' A new Collection on each run keeps the self-weight load from being added twice.
        mcLoadsAnalysis = New Collection

        'Give a copy of all loads (except self weight) to mcLoadsAnalysis
        For i = 1 To CShort(mcLoads.Count)
            lLoad = CType(mcLoads.Item(i), BeamLoad)
            mcLoadsAnalysis.Add(lLoad, Nothing, Nothing, Nothing)
        Next i

        'get self weight loading if needed
        If mAddSelfWeight Then
            ' Self weight is a full-span UDL, 0 to mSpan, of mwSteel * mArea, indexed and keyed
            ' one past the user loads.
            mLoadSelfWeight.Index = mcLoads.Count + 1
            mLoadSelfWeight.Key = BeamLoadType.UDL
            mLoadSelfWeight.UDL1 = mwSteel * mArea
            mLoadSelfWeight.UDL2 = mLoadSelfWeight.UDL1
            mLoadSelfWeight.Dist_a = 0
            mLoadSelfWeight.Dist_b = mSpan
            mLoadSelfWeight.IsSelfWeight = True
            mcLoadsAnalysis.Add(mLoadSelfWeight, CStr(mLoadSelfWeight.Index), Nothing, Nothing)
        End If

        LoadArrayFromCollection()

        ' ReDim discards the previous results and sizes each array 0 to i_points before the
        ' analysis runs.
        ReDim SF_tot(i_points), BM_tot(i_points), delta_tot(i_points)

        'decide if major or minor axis bending is being considered
        'set value of Ibend
        If optBendingMajor.Checked = True Then
            'bending x-x
            mIbend = mIxx
        Else
            'bending y-y
            mIbend = mIyy
        End If

        stiff_analysis()
        natural_freq()


        ' A zero period skips the frequency lines that would divide by it. Otherwise Hz = 1 / T
        ' and rad/sec = 6.2832 / T. Example: T 0.125 gives 8.000 Hz and 50.266 rad/sec.
        If period = 0 Then
            msg = "First mode." & vbCrLf
            msg = msg & Format(period, "0.000") & " secs"
            lbl_period.Text = msg
        Else

            msg = "First mode." & vbCrLf
            msg = msg & Format(period, "0.000") & " secs" & vbCrLf
            msg = msg & Format(1 / period, "0.000") & " Hz" & vbCrLf
            msg = msg & Format(6.2832F / period, "0.000") & " rad/sec"
            lbl_period.Text = msg

        End If

        ' Each new image is assigned before the old one is disposed, so the picture box never
        ' holds a disposed image.
        Dim imgOld As Image = pic_comb.Image
        pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        If imgOld IsNot Nothing Then imgOld.Dispose()
        imgOld = pic_SFD.Image
        pic_SFD.Image = ShearForceBMP(pic_SFD.Width, pic_SFD.Height, False)
        If imgOld IsNot Nothing Then imgOld.Dispose()
        imgOld = pic_BMD.Image
        ' This call sets max_mom_loc, so it has to come before the cursor is positioned on the
        ' next line.
        pic_BMD.Image = BendingMomentBMP(pic_BMD.Width, pic_BMD.Height, False, True)
        If imgOld IsNot Nothing Then imgOld.Dispose()

        hsc_cursor.Value = CInt(max_mom_loc)

        ' The labels read the arrays at the cursor index, using the same index-to-distance mapping
        ' as the printed report.
        lbl_dist.Text = Format((((hsc_cursor.Value - 1) / (i_points - 1))) * mSpan, "#0.00")
        lbl_shear.Text = Format(SF_tot(hsc_cursor.Value), "#0.0")
        lbl_moment.Text = Format(mBMplot * BM_tot(hsc_cursor.Value), "#0.0")
        lbl_deflection.Text = Format(delta_tot(hsc_cursor.Value) / mcvL, "#0.00")
        lbl_rotation.Text = Format(rotation_tot(hsc_cursor.Value), "#0.000E+00")
Ending:
    End Sub

End Class
