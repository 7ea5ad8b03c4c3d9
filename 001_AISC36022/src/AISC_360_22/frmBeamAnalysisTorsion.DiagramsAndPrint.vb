' Handles the beam form's load-type selection, support-condition choices, natural period estimate,
' diagram drawing and printed report. The load buttons set mLoadType and mLoadKey and show only
' the input boxes that type uses. The support options set ec_start or ec_end and rerun
' Recalculate_All once loads exist. The diagram functions read the shared 1-based arrays SF_tot,
' BM_tot and delta_tot over 1..i_points and store their peaks in mMaxSF, mMaxBM and mMaxDefn,
' which the report prints. Printing runs from PrintOutputReport through the PrintPage handler
' PrintOutput into the full or summary layout.
Imports System.Drawing.Printing
Imports AISC_360_22.General1
Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Point load: only the single intensity box (P) and distance a are shown. Key 1 matches the
    ''' code PrintLoadData prints as "point" for loadcomb(i, 2).
    ''' </summary>
    Private Sub img_point_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_point_load.Click
        mLoadType = "point"
        mLoadKey = 1

        lbl_load_w_0.Visible = False
        lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True
        lbl_load_l_1.Visible = False

        txt_load_w_0.Visible = False
        txt_load_w_1.Visible = True
        txt_load_w_1.Focus()
        txt_dist_l_0.Visible = True
        txt_dist_l_1.Visible = False

        lbl_load_w_1.Text = "P"
        lbl_load_l_0.Text = "dist. a"


        lbl_load_units_0.Visible = False
        lbl_load_units_1.Visible = True
        ' A unit setting other than "US" or "UK" leaves the label with its previous text.
        Select Case mUnits
            Case "US"
                lbl_load_units_1.Text = "kip"
            Case "UK"
                lbl_load_units_1.Text = "kN"
        End Select

        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = False
    End Sub
    ''' <summary>
    ''' Trapezoid (key 4) shows both intensities and both distances, and focus goes to the first
    ''' box. Field 0 is labelled w2 and field 1 is labelled w1.
    ''' </summary>
    Private Sub img_trap_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_trap_load.Click
        mLoadType = "trap"
        mLoadKey = 4
        lbl_load_w_0.Visible = True
        lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True
        lbl_load_l_1.Visible = True
        lbl_load_w_0.Text = "w2"
        lbl_load_w_1.Text = "w1"
        lbl_load_l_0.Text = "dist. a"
        lbl_load_l_1.Text = "dist. b"

        txt_load_w_0.Visible = True
        txt_load_w_0.Focus()
        txt_load_w_1.Visible = True
        txt_dist_l_0.Visible = True
        txt_dist_l_1.Visible = True

        lbl_load_units_0.Visible = True
        lbl_load_units_1.Visible = True
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = True

        Select Case mUnits
            Case "US"
                lbl_load_units_0.Text = "kip/ft"
                lbl_load_units_1.Text = "kip/ft"
            Case "UK"
                lbl_load_units_0.Text = "kN/m"
                lbl_load_units_1.Text = "kN/m"
        End Select
    End Sub
    ''' <summary>
    ''' Uniform load (key 3) uses the single intensity box plus both distances a and b. The start
    ''' intensity box is hidden.
    ''' </summary>
    Private Sub img_UDL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_UDL.Click
        mLoadType = "udl"
        mLoadKey = 3
        lbl_load_w_0.Visible = False
        lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True
        lbl_load_l_1.Visible = True
        lbl_load_w_1.Text = "w"
        lbl_load_l_0.Text = "dist. a"
        lbl_load_l_1.Text = "dist. b"

        txt_load_w_0.Visible = False
        txt_load_w_1.Visible = True
        txt_load_w_1.Focus()
        txt_dist_l_0.Visible = True
        txt_dist_l_1.Visible = True

        lbl_load_units_0.Visible = False
        lbl_load_units_1.Visible = True
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = True

        Select Case mUnits
            Case "US"
                lbl_load_units_1.Text = "kip/ft"
            Case "UK"
                lbl_load_units_1.Text = "kN/m"
        End Select

    End Sub
    ''' <summary>
    ''' Builds the one-line load_info text from the current load fields. "##0.0" gives one decimal,
    ''' so P = 12.345 with a = 3 gives " P = 12.3", a tab, then "   a = 3.0". A load type not listed
    ''' leaves load_info unchanged.
    ''' </summary>
    Private Sub input_loads()

        Select Case mLoadType
            Case "point"
                load_info = " P = " & Format(mLoad_w2, "##0.0") & vbTab
                load_info = load_info & "   a = " & Format(mDist_l1, "##0.0")
            Case "udl"
                load_info = " W = " & Format(mLoad_w2, "##0.0") & vbTab
                load_info = load_info & "   a = " & Format(mDist_l1, "##0.0") & vbTab
                load_info = load_info & "   b = " & Format(mDist_l2, "##0.0")
            Case "trap"
                load_info = " W1 = " & Format(mLoad_w1, "##0.0") & vbTab
                load_info = load_info & "W2 = " & Format(mLoad_w2, "##0.0") & vbTab
                load_info = load_info & "    a = " & Format(mDist_l1, "##0.0") & vbTab
                load_info = load_info & "    b = " & Format(mDist_l2, "##0.0")
            Case "mom"
                load_info = " M  = " & Format(mLoad_w2, "##0.0") & vbTab
                load_info = load_info & "    a = " & Format(mDist_l1, "##0.0")

        End Select

    End Sub
    Public Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
        mnuFileExit_Click(mnuFileExit, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Shell starts calc.exe in a normal focused window and returns without waiting for it to
    ''' close.
    ''' </summary>
    Public Sub mnuCalculator_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Dim RetVal As Integer

        RetVal = Shell("calc.exe", AppWinStyle.NormalFocus)
    End Sub
    ''' <summary>
    ''' Estimates the period by the Rayleigh method, T = 2π·√(ΣWδ² / (g·ΣWδ)), using nodal_load and
    ''' delta_tot at each point. Example: two nodes with load 10 and deflection 0.5 give denom 5 and
    ''' numer 10, so T = 2π·√(0.5/mGravity).
    ''' </summary>
    Private Sub natural_freq()

        Dim i As Short
        Dim denom As Double
        Dim numer As Double

        ' denom and numer start at zero as VB locals. The loop counter is Short, so i_points must
        ' stay within 32767.
        For i = 1 To i_points
            denom = denom + nodal_load(i) * (delta_tot(i) ^ 2)
            numer = numer + nodal_load(i) * delta_tot(i)
        Next
        ' A zero sum would divide by zero, so period 0 is used to mean no result. Abs keeps the
        ' square root real when deflections carry a negative sign.
        If numer = 0 Or denom = 0 Then
            period = 0
        Else
            period = 2 * 3.1415927F * Math.Sqrt(Math.Abs(denom) / (mGravity * Math.Abs(numer)))
        End If
    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        'Close current form instance
        Close()

    End Sub

    ''' <summary>
    ''' Option index 0..3 maps to pin, fixed, free and slide. "free" hides every end image. Any
    ''' other index leaves ec_end unchanged but still triggers the recalculation.
    ''' </summary>
    Private Sub opt_ec_end_CheckedChanged(ByVal index As Short)

        Select Case index

            Case 0
                ec_end = "pin"
                im_ec_end_p.Visible = True
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = False

            Case 1
                ec_end = "fixed"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = True
                im_ec_end_s.Visible = False
            Case 2
                ec_end = "free"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = False
            Case 3
                ec_end = "slide"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = True
        End Select

        ' Recalculation runs only after loads exist, so changing supports on an empty beam just
        ' updates the picture.
        If mLoadsExist = True Then Recalculate_All()

    End Sub

    ''' <summary>
    ''' Mirrors opt_ec_end_CheckedChanged for the left support, setting ec_start and the im_ec_st_*
    ''' images.
    ''' </summary>
    Private Sub opt_ec_start_CheckedChanged(ByVal index As Short)

        Select Case index

            Case 0
                ec_start = "pin"
                im_ec_st_p.Visible = True
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = False
            Case 1
                ec_start = "fixed"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = True
                im_ec_st_s.Visible = False
            Case 2
                ec_start = "free"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = False

            Case 3
                ec_start = "slide"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = True
        End Select

        If mLoadsExist = True Then Recalculate_All()


    End Sub


    ''' <summary>
    ''' Returns a new bitmap of the shear diagram, which the caller must dispose. The origin is
    ''' moved to mid-height so y = 0 is the axis, and the axis line is drawn across the full width.
    ''' </summary>
    Private Function ShearForceBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal DrawBorder As Boolean = False) As Bitmap

        Dim font1 As New Font("Arial", 10, FontStyle.Regular)
        Dim solidBrush1 As New SolidBrush(Color.Red)
        Dim pen1 As New Pen(Color.DarkGray, 2)
        Dim solidBrush3 As New SolidBrush(Color.DarkGray)
        Dim pen2 As New Pen(Color.DarkGray, 3)
        pen2.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim pen3 As New Pen(Color.Red, 1)
        Dim pen0 As New Pen(Color.Black, 1)
        Dim i As Integer
        Dim rectF1 As Rectangle
        Dim bmp As New Bitmap(wid, hgt, Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.TranslateTransform(0, hgt / 2)
        g.DrawLine(pen0, 0, 0, wid, 0)

        rectF1.Height = hgt - 2
        rectF1.Width = wid - 2
        rectF1.X = 0
        rectF1.Y = -hgt / 2

        If DrawBorder Then
            ' These lines run from -hgt to hgt, beyond the bitmap, and are clipped to its edges.
            g.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
            g.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
        End If

        'calculate the scale of the shear diagram
        Dim skalex As Double = wid / i_points


        ' Starts from SF_tot(1), so the arrays are 1-based and i_points must be at least 1. The
        ' peak magnitude is kept in mMaxSF for the report.
        mMaxSF = Math.Abs(SF_tot(1))
        For i = 1 To i_points
            If Math.Abs(SF_tot(i)) > mMaxSF Then mMaxSF = Math.Abs(SF_tot(i))
        Next
        lbl_max_shear.Text = Format(mMaxSF, "##0.00")

        ' mMaxSF is non-negative, so in effect this skips the plot when the peak is below 0.0099,
        ' avoiding a huge or infinite scale.
        If Not (-0.0099 < mMaxSF And mMaxSF < 0.0099) Then

            ' The peak is scaled to 40% of the height, leaving a margin. Example: hgt 100 and peak
            ' 20 give 2 px per unit, so the peak sits 40 px from the axis.
            Dim skaley As Single = 0.4 * hgt / mMaxSF

            Dim x1, y1, x2, y2 As Integer
            For i = 1 To i_points - 1
                x1 = i * skalex
                ' Negated because GDI y grows downward, so positive shear plots above the axis.
                ' Assigning to Integer rounds to the nearest pixel.
                y1 = -SF_tot(i) * skaley
                x2 = (i + 1) * skalex
                y2 = -SF_tot(i + 1) * skaley
                g.DrawLine(pen3, x1, y1, x2, y2)
            Next i
        End If

        g.Dispose()
        font1.Dispose() : solidBrush1.Dispose() : solidBrush3.Dispose()
        pen0.Dispose() : pen1.Dispose() : pen2.Dispose() : pen3.Dispose()
        Return bmp
    End Function


    ''' <summary>
    ''' Same bitmap layout as ShearForceBMP, with the option to overlay the deflected shape using
    ''' the same x scale.
    ''' </summary>
    Private Function BendingMomentBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal DrawBorder As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = True) As Bitmap

        Dim font1 As New Font("Arial", 10, FontStyle.Regular)
        Dim solidBrush1 As New SolidBrush(Color.Red)
        Dim pen1 As New Pen(Color.DarkGray, 2)
        Dim solidBrush3 As New SolidBrush(Color.DarkGray)
        Dim pen2 As New Pen(Color.DarkGray, 3)
        pen2.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim pen0 As New Pen(Color.Black, 1)
        ' A pen width of 0 draws a one-pixel line at any scale.
        Dim pen3 As New Pen(Color.Red, 0)
        Dim i As Integer
        Dim rectF1 As Rectangle
        Dim bmp As New Bitmap(wid, hgt, Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.TranslateTransform(0, hgt / 2)
        g.DrawLine(pen0, 0, 0, wid, 0)
        rectF1.Height = hgt - 2
        rectF1.Width = wid - 2
        rectF1.X = 0
        rectF1.Y = -hgt / 2

        If DrawBorder Then
            g.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
            g.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
        End If

        'calculate the scale of the moment diagram
        Dim skalex As Double = wid / i_points
        Dim x, y As Single
        x = 0.1 * wid
        y = 0.1 * hgt

        ' The mBMplot factor is written back into BM_tot itself. Every later reader of BM_tot, and
        ' every later call of this function, sees the scaled values.
        For i = 1 To i_points
            BM_tot(i) = mBMplot * BM_tot(i)
        Next

        ' Strict > keeps the first index when several points share the largest magnitude. That
        ' index goes into max_mom_loc.
        max_mom_loc = 1
        mMaxBM = Math.Abs(BM_tot(1))
        For i = 1 To i_points
            If Math.Abs(BM_tot(i)) > mMaxBM Then
                mMaxBM = Math.Abs(BM_tot(i))
                max_mom_loc = i
            End If
        Next
        lbl_max_moment.Text = Format(mMaxBM, "##0.00")

        If Not (-0.0099 < mMaxBM And mMaxBM < 0.0099) Then

            Dim skaley As Single = 0.4 * hgt / mMaxBM

            Dim x1, y1, x2, y2 As Integer
            For i = 1 To i_points - 1
                x1 = i * skalex
                ' Not negated, unlike shear, so positive moment plots below the axis.
                y1 = BM_tot(i) * skaley
                x2 = (i + 1) * skalex
                y2 = BM_tot(i + 1) * skaley
                g.DrawLine(pen3, x1, y1, x2, y2)
            Next i
        End If


        If blnDrawDeflectedShape Then
            DrawDeflectedShape(wid, hgt, skalex, g)
        End If

        g.Dispose()
        font1.Dispose() : solidBrush1.Dispose() : solidBrush3.Dispose()
        pen0.Dispose() : pen1.Dispose() : pen2.Dispose() : pen3.Dispose()


        Return bmp

    End Function
    ''' <summary>
    ''' Draws the deflected shape on the caller's Graphics and stores the peak deflection magnitude
    ''' in mMaxDefn. The vertical scale is independent and puts the peak at 25% of the height.
    ''' </summary>
    Private Sub DrawDeflectedShape(ByVal wid As Single, ByVal hgt As Single, ByVal skalex As Single, ByVal g As Graphics)

        Dim skaley As Single
        Dim x1, y1, x2, y2 As Single
        Dim i As Integer

        mMaxDefn = Math.Abs(delta_tot(1))

        For i = 1 To i_points
            If Math.Abs(delta_tot(i)) > mMaxDefn Then mMaxDefn = Math.Abs(delta_tot(i))
        Next i

        ' With zero deflection the scale becomes infinite. Any exception from scaling or drawing
        ' is caught silently, so the moment diagram is still returned.
        Try
            skaley = 0.25 * hgt / mMaxDefn

            ' Step 2 draws segments 1–2, 3–4, 5–6 and so on, leaving gaps between them, so the
            ' shape appears dashed. A positive deflection is drawn below the axis.
            For i = 1 To i_points - 1 Step 2
                x1 = i * skalex
                y1 = delta_tot(i) * skaley
                x2 = (i + 1) * skalex
                y2 = delta_tot(i + 1) * skaley
                g.DrawLine(Pens.Blue, x1, y1, x2, y2)
            Next i
        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Prints or previews the report on one chosen printer. StandardPrintController prints without
    ''' the page-progress dialog. Cancelling the printer dialog exits before any handler is
    ''' attached.
    ''' </summary>
    Private Sub PrintOutputReport()
        Dim document1 As New Printing.PrintDocument

        document1.PrintController = New StandardPrintController
        If dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the printer name is copied from the dialog, so other dialog choices are not
            ' passed on. Margins are in hundredths of an inch, wider on the left.
            document1.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            document1.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 10, 10)
            document1.OriginAtMargins = True
        Else
            document1 = Nothing
            Exit Sub
        End If

        ' The handler must be attached before Print or the preview runs, because both raise
        ' PrintPage. ShowDialog is modal, so the handler is removed only after the preview closes.
        AddHandler document1.PrintPage, AddressOf PrintOutput
        If mIsPrintPreview = True Then
            PrintPreviewDialog1.Document = document1
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized


            PrintPreviewDialog1.ShowDialog()
        Else
            document1.Print()
        End If
        RemoveHandler document1.PrintPage, AddressOf PrintOutput
    End Sub
    ''' <summary>
    ''' HasMorePages is never set, so the report is always a single page. mPrintFull chooses the
    ''' layout.
    ''' </summary>
    Private Sub PrintOutput(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        If mPrintFull Then
            PrintOutputFull(e)
        Else
            PrintOutputSummary(e)
        End If
    End Sub
    ''' <summary>
    ''' Lays out the full one-page report: header, section data, load table, then three blocks. Each
    ''' block has text on the left and a diagram on the right, starting at the same y.
    ''' </summary>
    Private Sub PrintOutputFull(ByVal e As PrintPageEventArgs)

        Dim oneColumnWidth, y1, y2 As Single
        Dim lngWidth, lngX1, lngX2, lngX3 As Integer
        Dim X1, X2, X3, X4, X5, X6, X7, X8, X9, X10 As Integer
        Dim blnIsPrinted As Boolean
        ' The margin width is split into ten columns, with X1..X9 as their left edges. Example:
        ' width 750 at X = 40 gives 75-px columns and X4 = 340.
        lngWidth = e.MarginBounds.Width / 10
        lngX1 = e.MarginBounds.X
        X1 = lngX1 + lngWidth
        X2 = lngX1 + 2 * lngWidth
        X3 = lngX1 + 3 * lngWidth
        X4 = lngX1 + 4 * lngWidth
        X5 = lngX1 + 5 * lngWidth
        X6 = lngX1 + 6 * lngWidth
        X7 = lngX1 + 7 * lngWidth
        X8 = lngX1 + 8 * lngWidth
        X9 = lngX1 + 9 * lngWidth
        Dim pfont As New Font("Courier New", 10, FontStyle.Regular)
        Dim headerfont As New Font("Courier New", 10, FontStyle.Bold)
        Dim i_height As Single = pfont.GetHeight(e.Graphics)
        Dim p0 As New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim rectF1 As RectangleF
        rectF1 = New RectangleF
        Dim s As String
        Dim unity As Double
        Dim unitLabel, unitLabel2, unitLabel3 As String


        ' unity is 12 for US and 1000 otherwise, and is used in the deflection line and span
        ' ratio. The unit labels follow the same switch.
        If mUnits = "US" Then
            unity = 12
            unitLabel = " ft"
            unitLabel2 = " in"
            unitLabel3 = " in4"
        Else
            unity = 1000
            unitLabel = " m"
            unitLabel2 = " mm"
            unitLabel3 = " mm4"
        End If
        ' When the header is not printed, the page is abandoned after releasing the fonts.
        ' Otherwise the body starts at a fixed y of 180, below the header.
        blnIsPrinted = PrintCalcSheetHeaderNET(mRegisteredUser, e, False)
        If blnIsPrinted Then
            y1 = 180
        Else
            pfont.Dispose() : headerfont.Dispose()
            Exit Sub
        End If

        e.Graphics.DrawString("Analysis", headerfont, Brushes.Black, lngX1, y1)
        y1 = y1 + i_height
        e.Graphics.DrawString("Section " & lbl_section.Text, headerfont, Brushes.Black, lngX1, y1)
        e.Graphics.DrawString("I = " & Format(mS.Ixx, "#,0") & unitLabel3, pfont, Brushes.Black, X4, y1)
        y1 = y1 + i_height
        e.Graphics.DrawString("Beam span = " & mSpan & unitLabel, pfont, Brushes.Black, lngX1, y1)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, pfont, Brushes.Black, X4, y1)
        y1 = y1 + 2 * i_height


        ' y1 is passed ByRef and comes back positioned below the load table.
        PrintLoadData(e, y1)

        y1 = y1 + 3 * i_height
        y2 = y1
        e.Graphics.DrawString("Section " & lbl_section.Text, pfont, Brushes.Black, lngX1, y1)

        'section name 
        y1 = y1 + i_height

        'max deflection
        e.Graphics.DrawString("max deflection " & mchrDelta & " = " & Format(mMaxDefn / unity, "0.000") & unitLabel2, pfont, Brushes.Black, lngX1, y1)
        y1 = y1 + i_height
        ' Ratio = (mSpan·unity)/(mMaxDefn/unity). Example US: span 20 with mMaxDefn 12 gives 240/1
        ' = 240, printed "240.00". Ratios over 2000 print as "> 2000", and zero deflection prints
        ' "inf." instead of dividing by zero.
        If mMaxDefn <> 0 Then
            Dim deflection As Double = (mSpan * unity) / (mMaxDefn / unity)
            If deflection > 2000 Then
                s = "Span/" & mchrDelta & " > 2000 "
            Else
                s = "Span/" & mchrDelta & " = " & deflection.ToString("0.00")
            End If
        Else
            s = "Span/" & mchrDelta & " = inf."
        End If
        e.Graphics.DrawString(s, pfont, Brushes.Black, lngX1, y1)

        'draw the moment diagram
        rectF1.Width = 0.4 * e.MarginBounds.Width
        rectF1.Height = rectF1.Width / 4
        rectF1.X = X4

        rectF1.Y = y1

        ' Using disposes the bitmap once it is drawn onto the page.
        Using bmpComb As Image = CombinationsBMP(rectF1.Width, rectF1.Height, True, True, True)
            e.Graphics.DrawImage(bmpComb, rectF1)
        End Using

        ' y2 saves the top of the next block so its diagram lines up with the text started there.
        y1 = y1 + rectF1.Height + 3 * i_height
        y2 = y1

        'max shear
        e.Graphics.DrawString("Max shear force = " & Format(mMaxSF, "0.00"), pfont, Brushes.Black, lngX1, y1)
        y1 = y1 + i_height
        ' hsc_cursor.Value indexes SF_tot directly, so it must stay within 1..i_points. The position
        ' is mapped as on screen: Value 51 of 101 points on a 20 span prints position 10.0.
        s = "Shear at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & _
         Format((SF_tot(hsc_cursor.Value)), "0.00")
        e.Graphics.DrawString(s, pfont, Brushes.Black, lngX1, y1)

        ' The end shears SF_tot(1) and SF_tot(i_points) are labelled R1 and R2 at the diagram's
        ' mid-height. R1 sits at column X3 and R2 just past the diagram's right edge.
        y1 = y2 + rectF1.Height / 2
        e.Graphics.DrawString("R1", pfont, Brushes.Black, X3, y1)
        e.Graphics.DrawString(" R2", pfont, Brushes.Black, rectF1.X + rectF1.Width, y1)
        y1 = y1 + i_height
        e.Graphics.DrawString(Format((SF_tot(1)), "0.00"), pfont, Brushes.Black, X3, y1)
        e.Graphics.DrawString(Format((SF_tot(i_points)), "0.00"), pfont, Brushes.Black, rectF1.X + rectF1.Width, y1)

        rectF1.Y = y2

        ' This call recomputes mMaxSF and lbl_max_shear after the text above was printed.
        Using bmpSF As Image = ShearForceBMP(rectF1.Width, rectF1.Height, True)
            e.Graphics.DrawImage(bmpSF, rectF1)
        End Using
        y1 = y1 + rectF1.Height
        y1 = y1 + 3 * i_height

        y2 = y1
        'max moment
        e.Graphics.DrawString("Max moment = " & Format(mMaxBM, "0.00"), pfont, Brushes.Black, lngX1, y1)
        y1 = y1 + i_height
        ' The cursor moment is read before BendingMomentBMP below applies mBMplot again to BM_tot.
        s = "Moment at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(s, pfont, Brushes.Black, lngX1, y1)

        'draw the deflected shape of the beam
        y1 = y2 + rectF1.Height / 2
        e.Graphics.DrawString(Format(BM_tot(1), "0.00"), pfont, Brushes.Black, X3, y1)
        e.Graphics.DrawString(Format(BM_tot(i_points), "0.00"), pfont, Brushes.Black, rectF1.X + rectF1.Width, y1)

        rectF1.Y = y2

        ' This call scales BM_tot and recomputes mMaxBM, max_mom_loc and mMaxDefn, all after the
        ' values above were printed.
        Using bmpBM As Image = BendingMomentBMP(rectF1.Width, rectF1.Height, True, True)
            e.Graphics.DrawImage(bmpBM, rectF1)
        End Using

        ' The footers are placed from the bottom margin, whatever height the content above
        ' reached.
        y1 = e.MarginBounds.Bottom - 4 * i_height
        e.Graphics.DrawString(Footer1, pfont, Brushes.Black, lngX1, y1)
        y1 = y1 + i_height
        e.Graphics.DrawString(Footer2, pfont, Brushes.Black, lngX1, y1)
        y1 = y1 + i_height
        e.Graphics.DrawString(Footer3, pfont, Brushes.Black, lngX1, y1)
        pfont.Dispose() : headerfont.Dispose()


    End Sub

    ''' <summary>
    ''' Prints the load table using the same ten-column grid as PrintOutputFull. y1 is ByRef, so the
    ''' caller continues below the last line written.
    ''' </summary>
    Private Sub PrintLoadData(ByVal e As PrintPageEventArgs, ByRef y1 As Single)

        Dim oneColumnWidth As Single
        Dim lngWidth, lngX1, lngX2, lngX3 As Integer
        Dim i As Short
        Dim X1, X2, X3, X4, X5, X6, X7, X8, X9, X10 As Integer
        Dim blnIsPrinted As Boolean
        lngWidth = e.MarginBounds.Width / 10
        lngX1 = e.MarginBounds.X
        X1 = lngX1 + lngWidth
        X2 = lngX1 + 2 * lngWidth
        X3 = lngX1 + 3 * lngWidth
        X4 = lngX1 + 4 * lngWidth
        X5 = lngX1 + 5 * lngWidth
        X6 = lngX1 + 6 * lngWidth
        X7 = lngX1 + 7 * lngWidth
        X8 = lngX1 + 8 * lngWidth
        X9 = lngX1 + 9 * lngWidth
        Dim pfont As New Font("Courier New", 10, FontStyle.Regular)
        Dim headerfont As New Font("Courier New", 10, FontStyle.Bold)
        Dim i_height As Single = pfont.GetHeight(e.Graphics)
        Dim p0 As New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim rectF1 As RectangleF
        rectF1 = New RectangleF

        e.Graphics.DrawString("Loading", headerfont, Brushes.Black, lngX1, y1)
        y1 += i_height
        e.Graphics.DrawString("Distances are measured from left hand support.", pfont, Brushes.Black, lngX1, y1)
        y1 += i_height
        Dim strT As String
        If mUnits = "US" Then
            strT = "Units are kip, kip-ft, kip/ft for loads and feet for distances a and b."
        Else
            strT = "Units are kN, kNm, kN/m for loads and m for distances a and b."
        End If
        e.Graphics.DrawString(strT, pfont, Brushes.Black, lngX1, y1)
        y1 += i_height
        If mAddSelfWeight = True Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", pfont, Brushes.Black, lngX1, y1)
            y1 += i_height
        End If
        y1 += i_height

        e.Graphics.DrawString("Type", pfont, Brushes.Black, lngX1, y1)
        e.Graphics.DrawString("P,M", pfont, Brushes.Black, X1, y1)
        e.Graphics.DrawString("w1", pfont, Brushes.Black, X2, y1)
        e.Graphics.DrawString("w2", pfont, Brushes.Black, X3, y1)
        e.Graphics.DrawString("dist. a", pfont, Brushes.Black, X4, y1)
        e.Graphics.DrawString("dist. b", pfont, Brushes.Black, X6, y1)
        e.Graphics.DrawString("load ", pfont, Brushes.Black, X8, y1)
        y1 = y1 + i_height

        ' loadcomb columns, as used here: 2 is the type code, 3 is w1, 4 is P, M or w2, 5 is
        ' distance a, 6 is distance b. array_count must stay within Short range.
        For i = 1 To array_count

            'now it's time to calculate the forces along the member
            Select Case loadcomb(i, 2)
                ' The raw P goes in the P,M column and, formatted, in the load total column.
                ' Unformatted values rely on implicit conversion to text.
                Case 1 'case of point load
                    e.Graphics.DrawString("point", pfont, Brushes.Black, lngX1, y1)
                    e.Graphics.DrawString(loadcomb(i, 4), pfont, Brushes.Black, X1, y1)
                    e.Graphics.DrawString(loadcomb(i, 5), pfont, Brushes.Black, X4, y1)
                    e.Graphics.DrawString(Format(loadcomb(i, 4), "0.00"), pfont, Brushes.Black, X8, y1)

                Case 2
                    e.Graphics.DrawString("moment", pfont, Brushes.Black, lngX1, y1)
                    e.Graphics.DrawString(loadcomb(i, 4), pfont, Brushes.Black, X1, y1)
                    e.Graphics.DrawString(loadcomb(i, 5), pfont, Brushes.Black, X4, y1)
                    ' A moment adds no vertical force, so its total is 0.
                    e.Graphics.DrawString("0", pfont, Brushes.Black, X8, y1)

                Case 3 'case of udl
                    e.Graphics.DrawString("UDL", pfont, Brushes.Black, lngX1, y1)
                    e.Graphics.DrawString(Format(loadcomb(i, 4), "0.0"), pfont, Brushes.Black, X2, y1)
                    e.Graphics.DrawString(loadcomb(i, 5), pfont, Brushes.Black, X4, y1)
                    e.Graphics.DrawString(loadcomb(i, 6), pfont, Brushes.Black, X6, y1)
                    ' Total UDL = (b − a)·w. Example: w 2 from a = 1 to b = 6 gives 10.00.
                    e.Graphics.DrawString(Format((loadcomb(i, 6) - loadcomb(i, 5)) * loadcomb(i, 4), "0.00"), pfont, Brushes.Black, X8, y1)

                Case 4 'case of trapezoid
                    e.Graphics.DrawString("Trapz", pfont, Brushes.Black, lngX1, y1)
                    e.Graphics.DrawString(loadcomb(i, 3), pfont, Brushes.Black, X2, y1)
                    e.Graphics.DrawString(loadcomb(i, 4), pfont, Brushes.Black, X3, y1)
                    e.Graphics.DrawString(loadcomb(i, 5), pfont, Brushes.Black, X4, y1)
                    e.Graphics.DrawString(loadcomb(i, 6), pfont, Brushes.Black, X6, y1)
                    ' Trapezoid total = (b − a)·(w1 + w2)/2. Example: w1 2, w2 4 over 0..3 gives
                    ' 9.00. A type code not listed prints nothing but still advances a row.
                    e.Graphics.DrawString(Format((loadcomb(i, 6) - loadcomb(i, 5)) * (loadcomb(i, 3) + loadcomb(i, 4)) / 2, "0.00"), pfont, Brushes.Black, X8, y1)

            End Select
            y1 = y1 + i_height

        Next i

        ' Shear falls by the applied load between two points, so SF_tot(1) − SF_tot(i_points) is
        ' the total vertical load between the ends. It can be compared with the load column plus
        ' any self weight.
        e.Graphics.DrawString("Load summation, all loads  = ", pfont, Brushes.Black, X4, y1)
        e.Graphics.DrawString(Format((SF_tot(1) - SF_tot(i_points)), "0.00"), pfont, Brushes.Black, X8, y1)
        pfont.Dispose() : headerfont.Dispose()

    End Sub

End Class
End Namespace
