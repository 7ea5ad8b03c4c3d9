Friend Class frmPlotIndividualMemberResults
    Inherits System.Windows.Forms.Form

    Dim mSelMemberi As Single   '2D Member Number
    Dim mIsPrintPreview As Boolean
    Dim mArray_i As Short       'end point to plot i.e. Sfd[Sel_member_i, Array_i]
    ''' <summary>
    ''' Until the slider first ends a scroll, mArray_i and mDistance stay 0, so a sheet printed
    ''' before then reports the values at the start of the member.
    ''' </summary>
    Dim mDistance As Single

    Private Sub frmPlotIndividualMemberResults_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Populates the shear, moment and axial plots

        With hsc_cursor
            .LargeChange = 1
            .Minimum = 1            'in units equal to number of array points
            ' With LargeChange 1 the highest value a user can reach is Maximum itself, so the
            ' slider runs 1 to g2DNpts + 1 and value - 1 covers every plot point 0 to g2DNpts. A
            ' larger LargeChange would leave the last points out of reach.
            .Maximum = g2DNpts + 1  'one side of element on cursor window
        End With

        ' The member number is taken from the text of the results form's label. Val reads the
        ' leading number and gives 0 when the text does not start with one.
        mSelMemberi = CSng(Val(frm2DResults.lblSelMemberi.Text))
        ' mSelMemberi must be set before plotting, because PlotForce reads it to pick the member's
        ' row in each plot array.
        mPlotMemberResults()

    End Sub

    ''' <summary>
    ''' newScrollValue runs 1 to g2DNpts + 1, and point newScrollValue - 1 is the one shown.
    ''' </summary>
    Private Sub hsc_cursor_Change(ByVal newScrollValue As Integer)
        'Draws the cursor line and updates the distance, shear, moment and axial labels

        Dim picBitmap As System.Drawing.Bitmap
        Dim g As System.Drawing.Graphics
        Dim line_pixels As Single
        Dim picScale As Double

        With pic_cursor
            picBitmap = New System.Drawing.Bitmap(.Width, .Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
            g = System.Drawing.Graphics.FromImage(picBitmap)
            g.Clear(System.Drawing.Color.White)

            'Scale the Cursor line to fit on the design window
            'Work out the position for the line on the cursor window.
            'If Array_i = 1 then line is redered at extreme left.
            'If Array_i = g2DNpts  line is rendered at extreme right.
            picScale = CDbl(newScrollValue - 1) / g2DNpts
            ' Example: g2DNpts = 20, slider value 11 and width 212 give picScale 0.5 and a line at
            ' 106 pixels.
            line_pixels = CSng(picScale * .Width)

            ' At the last slider value picScale is 1 and line_pixels equals Width, which is past
            ' the bitmap's last pixel column. Holding it 5 pixels in keeps the end line visible
            ' inside the border.
            If line_pixels > .Width - 5 Then
                line_pixels = .Width - 5
            End If
            g.DrawLine(System.Drawing.Pens.Red, line_pixels, 0, line_pixels, .Height)
            g.Dispose()
            Dim oldImage As System.Drawing.Image = .Image
            .Image = picBitmap
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End With

        ' mArray_i runs 0 to g2DNpts and indexes the plot arrays. mDistance below is the same
        ' fraction of the member length. For example, g2DNpts = 20, value 6 and length 5.0 give
        ' point 5 at distance 1.25.
        mArray_i = CShort(newScrollValue - 1)

        'NOTE  gcolMembers.Item(Sel_member_i).Length
        '    ......is the full member length so must be scaled.
        mDistance = ((newScrollValue - 1) / g2DNpts * gcolMembers.Item(mSelMemberi).Length)

        lbl_distance.Text = Format(mDistance, "0.000")

        'And update the shear, moment and axial
        lbl_shear.Text = Format(gShearF_plot(mSelMemberi, mArray_i), "#0.0")
        lbl_moment.Text = Format(gBendM_plot(mSelMemberi, mArray_i), "#0.0")
        lbl_axial.Text = Format(gAxial_plot(mSelMemberi, mArray_i), "#0.0")

    End Sub

    Public Sub mnuDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Close()
    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    Private Sub mPlotMemberResults()
        '*********************************
        '  Member results display
        '*********************************
        pic_BMD.Image = PlotForce(pic_BMD, gBendM_plot, System.Drawing.Color.Blue)
        pic_SFD.Image = PlotForce(pic_SFD, gShearF_plot, System.Drawing.Color.Green)

        'Axial plot
        picAxial.Image = PlotForce(picAxial, gAxial_plot, System.Drawing.Color.Red)
    End Sub

    ''' <summary>
    ''' Draws one member's row of PlotArray, points 0 to g2DNpts, as a diagram about the box's mid
    ''' height spanning its full width. Returns a new bitmap the size of pic. mSelMemberi must
    ''' already be set.
    ''' </summary>
    Private Function PlotForce(ByVal pic As PictureBox, ByRef PlotArray(,) As Double, ByRef colour As System.Drawing.Color) As System.Drawing.Bitmap
        'Plots an individual member shear/moment/axial
        'Called from mPlotMemberResults

        Dim picPlotScale As Double
        Dim picBitmap As System.Drawing.Bitmap
        Dim picPenAxis As System.Drawing.Pen        'used to draw pic's central axis
        Dim picPenPlot As System.Drawing.Pen        'line/pen with which the SFD/BMD is to be plotted
        Dim picBrushText As System.Drawing.SolidBrush
        Dim picDeltaY As Double
        Dim picX1 As Single
        Dim picY1 As Single
        Dim picX2 As Single
        Dim picY2 As Single
        Dim picFont As System.Drawing.Font
        Dim isMemberIndex As Short
        Dim picGraphics As System.Drawing.Graphics

        Dim PeakForce As Double

        picBitmap = New System.Drawing.Bitmap(pic.Width, pic.Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

        picGraphics = System.Drawing.Graphics.FromImage(picBitmap)

        'Set the axis to be in mid height of each box 'PictureBox
        picGraphics.TranslateTransform(0, pic.Height / 2)

        'Set the line colour for the member axis
        picPenAxis = New System.Drawing.Pen(System.Drawing.Color.Black, 0)

        ' A pen width of 0 always draws one pixel wide, whatever transform is applied.
        picPenPlot = New System.Drawing.Pen(colour, 0)

        'Font & colour applied to text added to the plot
        picFont = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular)
        picBrushText = New System.Drawing.SolidBrush(System.Drawing.Color.Black)

        'picScale proportinal multiplier of the picture box and 1.0 unit
        picPlotScale = pic.Width / g2DNpts

        '************************************************
        ' Draw Axis
        ' Axis is drawn as a line along the central axis of the box
        '************************************************
        picX1 = 0
        picY1 = 0
        picX2 = pic.Width
        picY2 = 0
        picGraphics.DrawLine(picPenAxis, picX1, picY1, picX2, picY2)

        '***********************************
        'Method here:
        'Routine calclate the max value of the sheer/moment for the selected
        'member and uses this later when scaling the diagram.
        '***********************************

        PeakForce = 0

        ' The peak is taken over points 0 to g2DNpts, the same range that is drawn.
        For isMemberIndex = 0 To g2DNpts
            If System.Math.Abs(PlotArray(mSelMemberi, isMemberIndex)) > PeakForce Then
                PeakForce = System.Math.Abs(PlotArray(mSelMemberi, isMemberIndex))
            End If
        Next

        'Calculate picScaling Y factor
        'NOTE that 0.0099 is used in place of zero to eliminate
        'round off errors
        If -0.0099 < PeakForce And PeakForce < 0.0099 Then
            ' A peak below 0.0099 draws the diagram flat on the axis instead of dividing by a
            ' near-zero value.
            picDeltaY = 0   'Element is zero or near zero
        Else
            ' The largest magnitude reaches 40% of the height above or below the mid-height axis,
            ' leaving a margin at top and bottom. Example: height 88 and peak 50 give 0.704 pixels
            ' per unit, putting the peak 35.2 pixels from the axis.
            picDeltaY = 0.4 * pic.Height / PeakForce
        End If

        ' The loop stops one short of g2DNpts because each step also reads point isMemberIndex +
        ' 1. Points are picPlotScale apart. For example, width 209 and g2DNpts 20 give 10.45
        ' pixels, so the last point lands on the right edge.
        For isMemberIndex = 0 To g2DNpts - 1

            'Line from the current point to the next point
            picX1 = isMemberIndex * picPlotScale
            picY1 = PlotArray(mSelMemberi, isMemberIndex) * picDeltaY
            picX2 = (isMemberIndex + 1) * picPlotScale
            picY2 = PlotArray(mSelMemberi, isMemberIndex + 1) * picDeltaY
            ' Values are negated because GDI+ y grows downward. This puts positive values above
            ' the axis.
            picGraphics.DrawLine(picPenPlot, picX1, -picY1, picX2, -picY2)

            'Vertical line from the axis to the current point
            picX1 = isMemberIndex * picPlotScale
            picY1 = 0
            picX2 = picX1
            picY2 = PlotArray(mSelMemberi, isMemberIndex) * picDeltaY
            picGraphics.DrawLine(picPenPlot, picX1, -picY1, picX2, -picY2)
        Next

        picGraphics.Dispose()
        picPenAxis.Dispose()
        picPenPlot.Dispose()
        picFont.Dispose()
        picBrushText.Dispose()

        PlotForce = picBitmap

    End Function

    ''' <summary>
    ''' Prints or previews depending on mIsPrintPreview, which the menu handlers set just before
    ''' calling.
    ''' </summary>
    Private Sub PrintOutput()
        'Prints or previews the member output

        Dim fileDesigner As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument()

        ' StandardPrintController prints without the page-progress dialog that PrintDocument shows
        ' by default.
        fileDesigner.PrintController = New System.Drawing.Printing.StandardPrintController()

        'Display the Printing dialog
        If (PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            fileDesigner.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are left, right, top and bottom, in hundredths of an inch.
            fileDesigner.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            ' With OriginAtMargins set, the page graphics origin sits at the top-left margin
            ' corner, so drawing coordinates are measured from there.
            fileDesigner.OriginAtMargins = True
        Else
            ' Cancelling the print dialog ends here, before any page handler is attached.
            fileDesigner = Nothing
            Exit Sub
        End If

        AddHandler fileDesigner.PrintPage, AddressOf print_memb_output
        If mIsPrintPreview Then
            'Preview the report.
            PrintPreviewDialog1.Document = fileDesigner
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = System.Windows.Forms.FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            fileDesigner.Print()
        End If

        ' Print and the modal preview return only after their pages are rendered, so the handler
        ' can be detached here.
        RemoveHandler fileDesigner.PrintPage, AddressOf print_memb_output

    End Sub

    ''' <summary>
    ''' Each call draws one whole page. HasMorePages is never set, so the sheet is always a single
    ''' page.
    ''' </summary>
    Private Sub print_memb_output(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Prints the member details, shear and moment diagrams

        Dim LineHeight As Single
        Dim TextHeight As Single        'height of a line of HSheet text
        Dim Col1 As Single
        Dim Col2 As Single
        Dim Col3 As Single
        Dim Col4 As Single
        Dim Col5 As Single
        Dim Col6 As Single
        Dim Col7 As Single
        Dim Col8 As Single
        Dim Col9 As Single
        Dim MSheet As System.Drawing.Font
        Dim HSheet As System.Drawing.Font
        Dim PD As System.Drawing.Pen
        Dim SolidPD As System.Drawing.Pen
        Dim G_plotPD As System.Drawing.Pen
        Dim B_plotPD As System.Drawing.Pen
        Dim f As System.Drawing.Font
        Dim pstring As String
        Dim JJ As Short
        Dim clr As System.Drawing.SolidBrush
        Dim blk As System.Drawing.SolidBrush
        Dim dist As Single
        Dim line_scale As Single
        Dim Line_start_y As Single
        Dim Plot_start_x As Single
        Dim Plot_end_x As Single
        Dim then_x1 As Single
        Dim then_y As Single
        Dim now_x1 As Single
        Dim now_y1 As Single

        'Declares for page set up
        Dim Paper_Size As System.Drawing.SizeF
        Dim Right_margin As Integer
        Dim Left_margin As Integer

        Dim isPageSetUpOK As Boolean    'set my function print_CalcSheetHdr_NET


        'Now, set up a the printer page
        isPageSetUpOK = General1.PrintCalcSheetHeaderNET(mod_2D_mainW.g2DRegisteredUser, e, False)

        ' If the header setup fails, the page carries nothing more. Otherwise LineHeight starts at
        ' 180 to clear the header, in the page's default units of hundredths of an inch.
        If isPageSetUpOK = True Then
            LineHeight = 180
        Else
            Exit Sub
        End If

        ' Right_margin holds one tenth of the margin width, the step between columns Col1 to Col9.
        ' Example: margin width 750 and X 40 give a step of 75, so Col4 = 340.
        Right_margin = e.MarginBounds.Width / 10
        Left_margin = e.MarginBounds.X

        Col1 = Left_margin + Right_margin
        Col2 = Left_margin + 2 * Right_margin
        Col3 = Left_margin + 3 * Right_margin
        Col4 = Left_margin + 4 * Right_margin
        Col5 = Left_margin + 5 * Right_margin
        Col6 = Left_margin + 6 * Right_margin
        Col7 = Left_margin + 7 * Right_margin
        Col8 = Left_margin + 8 * Right_margin
        Col9 = Left_margin + 9 * Right_margin
        '-- set fonts
        HSheet = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        MSheet = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)

        'Pens used to plot F vs distance diagrams
        SolidPD = New System.Drawing.Pen(System.Drawing.Color.Black, 1)     'Solid thin
        PD = New System.Drawing.Pen(System.Drawing.Color.Black, 1)          'Dot thin
        G_plotPD = New System.Drawing.Pen(System.Drawing.Color.Green, 1)
        B_plotPD = New System.Drawing.Pen(System.Drawing.Color.Blue, 1)

        f = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular)

        'Brushes used for the text
        clr = New System.Drawing.SolidBrush(System.Drawing.Color.Red)
        blk = New System.Drawing.SolidBrush(System.Drawing.Color.Black)

        TextHeight = HSheet.GetHeight(e.Graphics)

        Paper_Size = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString("2D frame ver " & g2DFrameVersion, MSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)
        e.Graphics.DrawString("Run on " & Date.Now.ToString("dd MMM yyyy, hh:mm dddd"), HSheet, System.Drawing.Brushes.Black, Col3, LineHeight)

        LineHeight = LineHeight + TextHeight
        e.Graphics.DrawString("Structure file : " & gs_StructureFile, HSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)

        LineHeight = LineHeight + TextHeight

        e.Graphics.DrawString("Youngs Modulus " & Format(gE_Young, "0,0"), HSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)

        'Element details
        LineHeight = LineHeight + (2 * TextHeight)
        pstring = "Element number " & gcolMembers.Item(mSelMemberi).Number & "    " & gcolMembers.Item(mSelMemberi).ID
        e.Graphics.DrawString(pstring, MSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)

        'For member i, realse the start and end code
        'and display
        LineHeight = LineHeight + TextHeight
        e.Graphics.DrawString("Start node = " & gcolMembers.Item(mSelMemberi).startN, HSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)

        If gcolMembers.Item(mSelMemberi).startRelease = 0 Then
            e.Graphics.DrawString(", pinned", HSheet, System.Drawing.Brushes.Black, Col2, LineHeight)
        Else
            e.Graphics.DrawString(", continuous.", HSheet, System.Drawing.Brushes.Black, Col2, LineHeight)
        End If

        e.Graphics.DrawString("End node = " & gcolMembers.Item(mSelMemberi).endN, HSheet, System.Drawing.Brushes.Black, Col4, LineHeight)

        If gcolMembers.Item(mSelMemberi).endRelease = 0 Then
            e.Graphics.DrawString("pinned", HSheet, System.Drawing.Brushes.Black, Col6, LineHeight)
        Else
            e.Graphics.DrawString("continuous", HSheet, System.Drawing.Brushes.Black, Col6, LineHeight)
        End If

        'Print member length
        LineHeight = LineHeight + TextHeight
        pstring = "Member length = " & Format(gcolMembers.Item(mSelMemberi).Length, "0.000")

        e.Graphics.DrawString(pstring, HSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)

        LineHeight = LineHeight + TextHeight
        LineHeight = LineHeight + TextHeight

        'Section properties title line
        e.Graphics.DrawString("Section properties", MSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)
        LineHeight = LineHeight + TextHeight

        'YoungsMoludus
        pstring = "E = " & Format(gE_Young, "#,0")

        'Section area
        pstring = pstring & "    Area = " & Format(gcolMembers.Item(mSelMemberi).Area, "00.00e-00")

        'Iyy & Izz properties (these are the same value)
        pstring = pstring & "    Iz-z = " & Format(gcolMembers.Item(mSelMemberi).Ibend, "00.00e-00")

        e.Graphics.DrawString(pstring, HSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)
        LineHeight = LineHeight + TextHeight

        '----------------------------------------------------------
        'Sheer plots
        '----------------------------------------------------------
        Dim PeakForce As Double

        '---------------------------------------------------------------
        'Find the peak shear force
        PeakForce = 0
        For JJ = 0 To g2DNpts
            If System.Math.Abs(gShearF_plot(mSelMemberi, JJ)) > PeakForce Then
                PeakForce = System.Math.Abs(gShearF_plot(mSelMemberi, JJ))
            End If
        Next

        'Move to the next lineheight as the line widths
        'are determined by the value of the PeakForce

        LineHeight = 500
        ' The shear block starts at a fixed 500 and the moment block at 800, so their place on the
        ' sheet does not depend on how much text came before.
        LineHeight = LineHeight + TextHeight
        ' mDistance is joined unformatted, so it prints with all its digits, unlike the 0.000
        ' shown on screen.
        e.Graphics.DrawString("Shear at dist. " & mDistance & "  = " & Format(gShearF_plot(mSelMemberi, mArray_i), "#0.00"), HSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)

        LineHeight = LineHeight + TextHeight
        e.Graphics.DrawString("R1", HSheet, System.Drawing.Brushes.Black, Col4, LineHeight)
        e.Graphics.DrawString("R2", HSheet, System.Drawing.Brushes.Black, Col8, LineHeight)
        LineHeight = LineHeight + TextHeight

        e.Graphics.DrawString(Format(gShearF_plot(mSelMemberi, 0), "##0.00"), HSheet, System.Drawing.Brushes.Black, Col3, LineHeight)
        e.Graphics.DrawString(Format(-gShearF_plot(mSelMemberi, g2DNpts), "##0.00"), HSheet, System.Drawing.Brushes.Black, Col8, LineHeight)

        ' The axis is drawn on the R1/R2 row, one text line above the end values.
        Line_start_y = LineHeight - TextHeight

        Plot_start_x = Col4                            'start x
        Plot_end_x = Col7                              'end x

        e.Graphics.DrawLine(PD, Plot_start_x, Line_start_y, Plot_end_x, Line_start_y)

        'Divide the plot width into g2DNpts divisions.  Therefore the increment
        'between each line is:
        dist = (Plot_end_x - Plot_start_x) / g2DNpts

        'Scale the Forces to fit in a single column
        If -0.0099 < PeakForce And PeakForce < 0.0099 Then
            'Do not plot the peak shear force
        Else
            ' The peak shear lands 70 page units from the axis; a peak of 35 gives 2 units per
            ' unit of force. Positive values are drawn upward because they are subtracted from the
            ' axis y.
            line_scale = 70 / PeakForce    '70mm is 2/3rds of the height of the HSheet text

            'Plot the shear array
            For JJ = 0 To g2DNpts

                'Vertical line from the axis to the shear at local point JJ
                then_x1 = Plot_start_x + JJ * dist
                then_y = Line_start_y
                now_x1 = then_x1
                now_y1 = Line_start_y - CSng(gShearF_plot(mSelMemberi, JJ) * line_scale)
                e.Graphics.DrawLine(G_plotPD, then_x1, then_y, now_x1, now_y1)

                'Line to the shear at the next point
                If JJ <= g2DNpts - 1 Then
                    then_x1 = then_x1                            'start x
                    then_y = now_y1
                    now_x1 = Plot_start_x + ((JJ + 1) * dist)
                    now_y1 = Line_start_y - CSng(gShearF_plot(mSelMemberi, JJ + 1) * line_scale)
                    e.Graphics.DrawLine(G_plotPD, then_x1, then_y, now_x1, now_y1)
                End If

            Next
        End If

        '-----------------------------------------------------------------
        'Find the peak bending moment
        '-----------------------------------------------------------------
        PeakForce = 0
        For JJ = 0 To g2DNpts
            If System.Math.Abs(gBendM_plot(mSelMemberi, JJ)) > PeakForce Then
                PeakForce = System.Math.Abs(gBendM_plot(mSelMemberi, JJ))
            End If
        Next

        'Move to the next lineheight as the line widths
        'are determined by the value of the PeakForce

        LineHeight = 800
        LineHeight = LineHeight + TextHeight
        e.Graphics.DrawString("Moment at dist. " & mDistance & " = " & Format(gBendM_plot(mSelMemberi, mArray_i), "#0.00"), HSheet, System.Drawing.Brushes.Black, Left_margin, LineHeight)

        LineHeight = LineHeight + TextHeight
        e.Graphics.DrawString(Format(gBendM_plot(mSelMemberi, 0), "##0.00"), HSheet, System.Drawing.Brushes.Black, Col3, LineHeight)
        e.Graphics.DrawString(Format(-gBendM_plot(mSelMemberi, g2DNpts), "##0.00"), HSheet, System.Drawing.Brushes.Black, Col8, LineHeight)

        Line_start_y = LineHeight - TextHeight

        'Draw the x-cords for the bending moment box
        e.Graphics.DrawLine(PD, Plot_start_x, Line_start_y, Plot_end_x, Line_start_y)

        'Divide the plot width into g2DNpts divisions.  Therefore the increment
        'between each line is:
        dist = (Plot_end_x - Plot_start_x) / g2DNpts
        ' This value is replaced before use in the plot branch below. With PeakForce 0, the Double
        ' division gives Infinity rather than an error.
        line_scale = 70 / PeakForce    '70mm is 2/3rds of the height of the HSheet text

        'Scale the Forces to fit in a single column
        If -0.0099 < PeakForce And PeakForce < 0.0099 Then
            'Element is zero or near zero
        Else
            ' The moment diagram's peak lands 100 page units from the axis, taller than the shear
            ' diagram's 70.
            line_scale = 100 / PeakForce

            'Plot the BMD array
            For JJ = 0 To g2DNpts

                'Vertical line from the axis to the moment at local point JJ
                then_x1 = Plot_start_x + JJ * dist
                then_y = Line_start_y
                now_x1 = then_x1
                now_y1 = Line_start_y - CSng(gBendM_plot(mSelMemberi, JJ) * line_scale)
                e.Graphics.DrawLine(B_plotPD, then_x1, then_y, now_x1, now_y1)

                'Line to the moment at the next point
                If JJ <= g2DNpts - 1 Then
                    then_x1 = then_x1                  'start x
                    then_y = now_y1
                    now_x1 = Plot_start_x + ((JJ + 1) * dist)
                    now_y1 = Line_start_y - CSng(gBendM_plot(mSelMemberi, JJ + 1) * line_scale)
                    e.Graphics.DrawLine(B_plotPD, then_x1, then_y, now_x1, now_y1)
                End If

            Next  'M_plot
        End If

        HSheet.Dispose()
        MSheet.Dispose()
        SolidPD.Dispose()
        PD.Dispose()
        G_plotPD.Dispose()
        B_plotPD.Dispose()
        f.Dispose()
        clr.Dispose()
        blk.Dispose()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    '******************************************************************************
    '                Event Handlers
    '******************************************************************************
    Private Sub hsc_cursor_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsc_cursor.Scroll
        'Scroll bar moved by clicking on the arrow or depressing the
        'mouse button.

        'The event may fire more than once per slider move, so the
        'cursor is only updated when the scroll ends
        Select Case eventArgs.Type
            Case Windows.Forms.ScrollEventType.EndScroll
                ' EndScroll carries the final NewValue. Load does not call this, so the cursor
                ' line and value labels stay blank until the first scroll ends.
                hsc_cursor_Change((eventArgs.NewValue))
        End Select

    End Sub

    Private Sub hsc_cursor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hsc_cursor.ValueChanged

    End Sub

    Private Sub cmd_memb_done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_memb_done.Click
        'Closes the individual members form
        Me.Close()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        mIsPrintPreview = False
        PrintOutput()
    End Sub

    Private Sub mnuPrintPreview_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        mIsPrintPreview = True
        PrintOutput()
    End Sub

    Private Sub picAxial_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAxial.MouseUp
        'Put up a pop up menu to copy the plots to another appplication.
        'The standad clipboard is not supported (yet).

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The menu opens at the click point, which MouseEventArgs gives relative to picAxial.
            ' All three plots share ContextMenuStrip1.
            Me.ContextMenuStrip1.Show(Me.picAxial, New Point(e.X, e.Y))
        Else
            'No roght click
        End If

    End Sub

    Private Sub pic_SFD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_SFD.MouseUp
        'Put up a pop up menu to copy the plots to another appplication.
        'The standad clipboard is not supported (yet).

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip1.Show(Me.pic_SFD, New Point(e.X, e.Y))
        Else
            'No roght click
        End If

    End Sub

    Private Sub pic_BMD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_BMD.MouseUp
        'Put up a pop up menu to copy the plots to another appplication.
        'The standad clipboard is not supported (yet).

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip1.Show(Me.pic_BMD, New Point(e.X, e.Y))
        Else
            'No roght click
        End If

    End Sub
End Class
