' Draws the beam sketch (applied loads, end supports and an optional deflected shape) and the
' shear force diagram into bitmaps, sets the form up on load, switches the load-entry controls for
' each load type, and shows values under a scroll cursor. All of these share form-level state:
' i_points sizes the result arrays SF_tot, BM_tot, delta_tot and rotation_tot, and mSpan,
' ec_start, ec_end and mBMplot feed both drawing and display. The load icons set mLoadType and
' mLoadKey, and those key numbers match the cases CombinationsBMP draws from mcLoads. Changing a
' support or the moment sign convention calls Recalculate_All to refresh results.
Option Strict Off
Option Explicit On

Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    ' - various quantities related to beam
    '- loading details
    ' 1 = load type
    ' 2 = load value 1
    ' 3 = load value 2
    ' 4 = load distance a
    ' 5 = load distance b
    '   (holds user input data for loading with "add load")

    '- plotting and response variables
    ' - orignally plotting
    '   dynamic analysis results

    Private Function CombinationsBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal ToPrinter As Boolean = False, Optional ByVal DrawSupports As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap

        Dim recSpot As RectangleF
        Dim fntHeader As Font
        Dim pnSF As Pen
        Dim pnBM As Pen
        Dim f As New Font("Arial", 10, FontStyle.Regular)
        Dim brRed As New SolidBrush(Color.Red)
        Dim pnSupp As New Pen(Color.DarkGray, 2)
        Dim brSF As New SolidBrush(Color.DarkGray)
        Dim brBM As New SolidBrush(Color.Black)
        Dim pnLoads As New Pen(Color.Black, 3)
        pnLoads.StartCap = Drawing2D.LineCap.ArrowAnchor

        Dim pnBmoment As New Pen(Color.Black, 2)
        pnBmoment.StartCap = Drawing2D.LineCap.ArrowAnchor

        Dim pnBpoint As New Pen(Color.Black, 1)
        pnBmoment.StartCap = Drawing2D.LineCap.ArrowAnchor

        Dim pnZero As New Pen(Color.Black, 1)
        ' Four corners of a trapezoidal load polygon, two on the axis and two at the load
        ' ordinates.
        Dim ptsBM(3) As PointF
        Dim imgB As Bitmap
        Dim grB As Graphics
        Dim i As Integer
        Dim llLS As BeamLoad
        Dim Horz As Integer
        Dim Vert As Integer
        Dim Scale As Double
        Dim IncrementalDelta As Double
        Dim TextX As Single
        Dim LoadHeight As Single

        '   The image bitmap
        imgB = New Bitmap(CInt(wid), CInt(hgt), Drawing.Imaging.PixelFormat.Format32bppPArgb)
        ' The sketch is drawn on a white background for printing and on the control colour for the
        ' screen.
        grB = Drawing.Graphics.FromImage(imgB)
        If ToPrinter Then
            grB.Clear(Color.White)
        Else
            grB.Clear(SystemColors.Control)
        End If
        grB.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        grB.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        grB.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' Moving the origin to mid-height puts the beam axis at y = 0, so negative y is above the
        ' beam and positive y is below it.
        grB.TranslateTransform(0, hgt / 2)

        '
        '   Plot Bending Moment and Shear Diagrams
        '   --------------------------------------

        '   Draw zero line through both boxes
        '   ---------------------------------
        grB.DrawLine(pnZero, 0, 0, wid, 0)
        '   Bending Moment Plot
        '   -------------------
        TextX = 0.1 * wid
        ' Every symbol is sized from LoadHeight. For example, hgt = 200 gives LoadHeight = 50.
        LoadHeight = 0.25 * hgt
        '   Draw upwards to show positive BM
        '   find increment in x direction
        '   Draw Applied Loading
        '   --------------------
        IncrementalDelta = wid / i_points
        '   find scaling for plotting purposes
        Scale = 0.99 * wid / mSpan
        ' mcLoads is walked with 1-based indices. Self-weight entries are skipped, so only the
        ' user's added loads appear in the sketch.
        For i = 1 To mcLoads.Count
            llLS = mcLoads.Item(i)
            If Not llLS.IsSelfWeight Then
                Select Case llLS.Key
                    Case Is = 1
                        '   Point load
                        If llLS.PointValue = 0 Then Exit Select
                        ' x positions are distances times Scale = 0.99 * wid / mSpan, so the right
                        ' end stays just inside the bitmap. For example, wid = 500 and mSpan = 20
                        ' give Scale = 24.75, and a load at a = 10 lands at x = 247.5, stored as
                        ' 248 in the Integer.
                        Horz = (Scale * llLS.Dist_a)
                        Vert = -LoadHeight
                        Dim VertDist As Integer = Vert - LoadHeight

                        ' The arrow cap sits at the line's start point. A positive load with
                        ' LoadHeight 50 is drawn from y = -50 up to -100, an arrow above the beam
                        ' pointing down at it. A negative load is mirrored to y = 50..100 below
                        ' the beam, pointing up.
                        If llLS.PointValue >= 0 Then
                            grB.DrawLine(pnLoads, Horz, Vert, Horz, VertDist)
                        Else
                            grB.DrawLine(pnLoads, Horz, -Vert, Horz, -VertDist)
                        End If

                        '   Moment
                    Case Is = 2
                        ' The moment case reads its value and its sign from loadcomb(i, 4) rather
                        ' than from the BeamLoad object.
                        If loadcomb(i, 4) = 0 Then Exit Select
                        Horz = (llLS.Dist_a * Scale)
                        ' The arc's square is LoadHeight wide, ends at the load position and is
                        ' centred on the axis. The arc starts at 90 degrees and sweeps 275
                        ' degrees, and the sign of the sweep sets the drawn direction of rotation.
                        recSpot.X = Horz - (1 * LoadHeight)
                        recSpot.Y = -LoadHeight / 2

                        recSpot.Height = 1 * LoadHeight
                        recSpot.Width = 1 * LoadHeight
                        If loadcomb(i, 4) < 0 Then
                            grB.DrawArc(pnBmoment, recSpot, 90, -275)
                        Else
                            grB.DrawArc(pnBmoment, recSpot, 90, 275)
                        End If
                    Case Is = 3
                        If llLS.UDL1 = 0 Then Exit Select
                        recSpot.X = CSng(llLS.Dist_a * Scale)
                        recSpot.Y = -LoadHeight / 2
                        recSpot.Width = CSng(Scale * (llLS.Dist_b - llLS.Dist_a))
                        ' A UDL is drawn as a filled band half of LoadHeight deep, sitting on top
                        ' of the axis from a to b.
                        recSpot.Height = LoadHeight / 2
                        ' A negative UDL is mirrored below the axis, with its top on the axis.
                        If loadcomb(i, 4) >= 0 Then
                            grB.FillRectangle(brSF, recSpot)
                        Else
                            recSpot.Y = 0
                            grB.FillRectangle(brSF, recSpot)
                        End If

                    Case Is = 4
                        ' Both ordinates are scaled by the larger magnitude, duh, so the bigger
                        ' end reaches LoadHeight. The Exit Select for two zero values keeps duh
                        ' from being zero. For example, UDL1 = 2 and UDL2 = -4 give duh = 4, y1 =
                        ' -0.5 * LoadHeight above the axis and y2 = +LoadHeight below it.
                        If llLS.UDL1 = 0 And llLS.UDL2 = 0 Then Exit Select
                        Dim duh As Double = Math.Max(Math.Abs(llLS.UDL1), Math.Abs(llLS.UDL2))
                        ptsBM(0).X = CSng(llLS.Dist_a * Scale)
                        ptsBM(0).Y = 0
                        ptsBM(1).X = CSng(llLS.Dist_a * Scale)
                        ptsBM(1).Y = CSng(-llLS.UDL1 / duh * LoadHeight)
                        ptsBM(2).X = CSng(llLS.Dist_b * Scale)
                        ptsBM(2).Y = CSng(-llLS.UDL2 / duh * LoadHeight)
                        ptsBM(3).X = CSng(llLS.Dist_b * Scale)
                        ptsBM(3).Y = 0
                        grB.FillPolygon(brBM, ptsBM)

                End Select
            End If
        Next i

        '   Add Supports
        '   --------------------------------------
        If DrawSupports Then
            recSpot.Height = LoadHeight / 2
            recSpot.Width = LoadHeight / 2
            recSpot.X = 0
            recSpot.Y = -recSpot.Height / 2
            ' The ec_start strings must match the values set in opt_ec_start_CheckedChanged. A pin
            ' is a circle LoadHeight/2 across on the axis, a fixed end is a solid bar, a slider is
            ' two stacked circles beside a bar, and a free end draws nothing.
            Select Case ec_start
                Case Is = "pin"
                    recSpot.Height = LoadHeight / 2
                    recSpot.Width = LoadHeight / 2
                    recSpot.X = 0
                    recSpot.Y = -recSpot.Height / 2
                    grB.DrawEllipse(Pens.Black, recSpot)
                Case Is = "fixed"
                    recSpot.Height = LoadHeight
                    recSpot.Width = LoadHeight / 4
                    recSpot.X = 0
                    recSpot.Y = -recSpot.Height / 2
                    grB.FillRectangle(Brushes.Black, recSpot)
                Case Is = "free"
                Case Is = "slide"
                    recSpot.Height = LoadHeight / 2
                    recSpot.Width = recSpot.Height
                    recSpot.X = 0
                    recSpot.Y = -recSpot.Height
                    grB.DrawEllipse(Pens.Black, recSpot)
                    recSpot.Y = 0
                    grB.DrawEllipse(Pens.Black, recSpot)
                    recSpot.Height = LoadHeight
                    recSpot.Width = recSpot.Height / 4
                    recSpot.X = LoadHeight / 2
                    recSpot.Y = -recSpot.Height / 2
                    grB.FillRectangle(Brushes.Black, recSpot)
            End Select
            ' The right-hand supports mirror the left ones, placed against x = wid by subtracting
            ' the symbol width.
            recSpot.Height = LoadHeight / 2
            recSpot.Width = recSpot.Height
            recSpot.X = wid - recSpot.Width
            recSpot.Y = -recSpot.Height / 2
            Select Case ec_end
                Case Is = "pin"
                    grB.DrawEllipse(Pens.Black, recSpot)
                Case Is = "fixed"
                    recSpot.Height = LoadHeight
                    recSpot.Width = LoadHeight / 4
                    recSpot.X = wid - recSpot.Width
                    recSpot.Y = -recSpot.Height / 2
                    grB.FillRectangle(Brushes.Black, recSpot)
                Case Is = "free"
                Case Is = "slide"
                    recSpot.Height = LoadHeight / 2
                    recSpot.Width = recSpot.Height
                    recSpot.X = wid - recSpot.Width
                    recSpot.Y = -recSpot.Height
                    grB.DrawEllipse(Pens.Black, recSpot)
                    recSpot.Y = 0
                    grB.DrawEllipse(Pens.Black, recSpot)
                    recSpot.Height = LoadHeight
                    recSpot.Width = recSpot.Height / 4
                    recSpot.X = wid - LoadHeight / 2 - recSpot.Width
                    recSpot.Y = -recSpot.Height / 2
                    grB.FillRectangle(Brushes.Black, recSpot)
            End Select
        End If
        '   Add deflected shape
        '   -------------------
        If blnDrawDeflectedShape Then DrawDeflectedShape(wid, hgt, CSng(IncrementalDelta), grB)
        '   Return completed image
        '   ----------------------
        grB.Dispose()
        f.Dispose()
        brRed.Dispose()
        pnSupp.Dispose()
        brSF.Dispose()
        brBM.Dispose()
        pnLoads.Dispose()
        pnBmoment.Dispose()
        pnBpoint.Dispose()
        pnZero.Dispose()
        CombinationsBMP = imgB
    End Function

    Private Sub frmBeamAnalysisUnits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' mBMplot = 1 is the default sign multiplier for displayed moments, and mnuBMplot_Click
        ' can flip it to -1. i_points = 501 sets the resolution shared by every result array and
        ' by the cursor.
        m_MruList = New cMruList("BeamAnalysis_MRU", "frmBeamanalysis", mnuFileM, 5)
        mLoadsExist = False
        mBMplot = 1
        mIbend = mIxx
        i_points = 501

        ' ReDim(i_points) gives indices 0..i_points, which matches the scroll range 1..i_points
        ' used directly as an index. They exist before the scroll bar is set, since Mono raises
        ' ValueChanged (which reads them) when Minimum moves the value.
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)
        ReDim delta_tot(i_points)
        ReDim rotation_tot(i_points)
        hsc_cursor.Maximum = i_points
        hsc_cursor.Minimum = 1
        hsc_cursor.LargeChange = 1

        '   set edge conditions
        ec_start = "pin"
        ' Both ends start as pins to match ec_start and ec_end. Only the pin images are shown.
        im_ec_st_p.Visible = True
        im_ec_st_f.Visible = False
        im_ec_st_s.Visible = False
        ec_end = "pin"
        im_ec_end_p.Visible = True
        im_ec_end_f.Visible = False
        im_ec_end_s.Visible = False
        '   set up loading text boxes
        '   -------------------------
        txt_load_w_0.Text = CStr(0)
        txt_load_w_1.Text = CStr(0)
        txt_dist_l_0.Text = CStr(0)
        txt_dist_l_1.Text = CStr(0)
        txt_load_w_0.Visible = False
        txt_load_w_1.Visible = False
        txt_dist_l_0.Visible = False
        txt_dist_l_1.Visible = False
        lbl_load_w_0.Visible = False
        lbl_load_w_1.Visible = False
        lbl_load_l_0.Visible = False
        lbl_load_l_1.Visible = False
        lbl_load_units_0.Visible = False
        lbl_load_units_1.Visible = False
        lbl_load_units_2.Visible = False
        lbl_load_units_3.Visible = False


        ' The span starts at zero, so the initial sketch is drawn with loads and supports left at
        ' their defaults.
        mSpan = 0

        Dim LoadMessage As String
        LoadMessage = "Click on appropriate icon(s)" & vbCrLf
        LoadMessage = LoadMessage + "and enter data." & vbCrLf
        LoadMessage = LoadMessage + "All dimensions are from left end." & vbCrLf & vbCrLf
        lbl_load_icons.Text = LoadMessage


        Me.SetupgrdLoading()

        ' This initial call uses the defaults, so no supports or deflected shape are drawn yet.
        pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height)

    End Sub

    ''' <summary>
    ''' Defines the six load-table columns (type, P or M, w or w1, w2, a and b). Type is read-only,
    ''' and no column is sortable, so clicking a header never reorders the rows.
    ''' </summary>
    Private Sub SetupgrdLoading()
        With grdloading
            .RowHeadersWidth = 20
            .ColumnCount = 6
            .Columns(0).Name = "Type"
            .Columns(1).Name = "P or M"
            .Columns(2).Name = "w or w1"
            .Columns(3).Name = "w2"
            .Columns(4).Name = "a"
            .Columns(5).Name = "b"

            .Columns(0).Width = 40
            .Columns(1).Width = 50
            .Columns(2).Width = 50
            .Columns(3).Width = 50
            .Columns(4).Width = 50
            .Columns(5).Width = 50


            .Columns(0).ReadOnly = True

            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With
        General1.DGV_ColumnHeaders(grdloading)
    End Sub

    ''' <summary>
    ''' Redraws the cursor strip and fills the value labels for the chosen point, using
    ''' newScrollValue directly as an index into the 1-based result arrays.
    ''' </summary>
    Private Sub hsc_cursor_Change(ByVal newScrollValue As Integer)
        Dim bm As Bitmap
        Dim g As Graphics
        Dim xPos As Single
        With pic_cursor
            bm = New Bitmap(.Width, .Height, Imaging.PixelFormat.Format32bppPArgb)
            g = Graphics.FromImage(bm)
            g.Clear(Color.White)
            ' For example, with pic_cursor 501 px wide, value 251 gives 250/501*501 - 1 = 249.
            ' Value 1 would give -1, so it is clamped to 0.
            xPos = ((newScrollValue - 1) / i_points * .Width) - 1
            If xPos <= 0 Then xPos = 0
            g.DrawLine(Pens.Red, xPos, 0, xPos, .Height)
            g.Dispose()

            ' The new image is assigned before the old one is disposed, so the PictureBox never
            ' refers to a disposed image.
            Dim oldImage As Image = .Image
            .Image = bm
            If oldImage IsNot Nothing Then oldImage.Dispose()
            ' The distance maps 1..i_points onto 0..mSpan. Value 1 gives 0, and value 501 gives
            ' the full span.
            lbl_dist.Text = Format(((newScrollValue - 1) / (i_points - 1)) * mSpan, "#0.00")
            lbl_shear.Text = Format((SF_tot(newScrollValue)), "#0.0")
            ' mBMplot multiplies the moment so the label follows the sign convention chosen in the
            ' menu.
            lbl_moment.Text = Format(mBMplot * (BM_tot(newScrollValue)), "#0.0")
            lbl_deflection.Text = Format((delta_tot(newScrollValue) / mcvL), "#0.00")
            lbl_rotation.Text = Format((rotation_tot(newScrollValue)), "#0.000E+00")
        End With
    End Sub

    Private Sub img_moment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_moment.Click
        ' Key 2 matches the moment case in CombinationsBMP. Only the single value box and distance
        ' a are shown, and the units label follows mUnits.
        mLoadType = "mom"
        mLoadKey = 2
        lbl_load_w_0.Visible = False
        lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True
        lbl_load_l_1.Visible = False
        txt_load_w_0.Visible = False
        txt_load_w_1.Visible = True
        txt_load_w_1.Focus()
        txt_dist_l_0.Visible = True
        txt_dist_l_1.Visible = False
        lbl_load_w_1.Text = "M"
        lbl_load_l_0.Text = "dist. a"

        lbl_load_units_0.Visible = False
        lbl_load_units_1.Visible = True
        Select Case mUnits
            Case "US"
                lbl_load_units_1.Text = "kip-ft"
            Case "UK"
                lbl_load_units_1.Text = "kN-m"
        End Select
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = False
    End Sub

    Private Sub img_point_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_point_load.Click
        '   clear everything
        '   ----------------
        mLoadType = "point"
        ' Key 1 matches the point-load case in CombinationsBMP. The value is entered in
        ' txt_load_w_1 at distance a.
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
        Select Case mUnits
            Case "US"
                lbl_load_units_1.Text = "kip"
            Case "UK"
                lbl_load_units_1.Text = "kN"
        End Select
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = False

    End Sub

    Private Sub img_trap_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_trap_load.Click
        '   clear everything
        '   ----------------
        mLoadType = "trap"
        ' Key 4 matches the trapezoid case in CombinationsBMP. It is the only load type that shows
        ' both value boxes and both distances, with focus starting on w1.
        mLoadKey = 4
        lbl_load_w_0.Visible = True
        lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True
        lbl_load_l_1.Visible = True
        lbl_load_w_0.Text = "w1"
        lbl_load_w_1.Text = "w2"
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

    Private Sub img_UDL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_UDL.Click
        '   clear everything
        '   ----------------
        mLoadType = "udl"
        ' Key 3 matches the UDL case in CombinationsBMP. It uses one value box with both distances
        ' a and b.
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
    ''' Builds the load_info text with tab-separated fields and one decimal place each. Single-value
    ''' loads show mLoad_w2, and the trapezoid shows mLoad_w1 then mLoad_w2. An unmatched mLoadType
    ''' leaves load_info unchanged.
    ''' </summary>
    Private Sub input_loads()

        Select Case mLoadType
            Case "point"
                '   Point load
                load_info = " P = " + Format((mLoad_w2), "##0.0") + Chr(9)
                load_info = load_info + "   a = " + Format((mDist_l1), "##0.0")
            Case "udl"
                '   uniform distributed load
                load_info = " W = " + Format((mLoad_w2), "##0.0") + Chr(9)
                load_info = load_info + "   a = " + Format((mDist_l1), "##0.0") + Chr(9)
                load_info = load_info + "   b = " + Format((mDist_l2), "##0.0")
            Case "trap"
                '   trapezoidal load
                load_info = " W1 = " + Format((mLoad_w1), "##0.0") + Chr(9)
                load_info = load_info + "W2 = " + Format((mLoad_w2), "##0.0") + Chr(9)
                load_info = load_info + "    a = " + Format((mDist_l1), "##0.0") + Chr(9)
                load_info = load_info + "    b = " + Format((mDist_l2), "##0.0")
            Case "mom"
                '  moment load
                load_info = " M  = " + Format((mLoad_w2), "##0.0") + Chr(9)
                load_info = load_info + "    a = " + Format((mDist_l1), "##0.0")
        End Select
    End Sub

    Public Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
        ' Routes through mnuFileExit_Click, so both exit menu items close the form the same way.
        mnuFileExit_Click(mnuFileExit, New System.EventArgs())
    End Sub

    Public Sub mnuBMplot_Click(ByVal index As Short)
        ' Both items are cleared first so that index 0 or 1 leaves exactly one checked. Any other
        ' index leaves both unchecked and mBMplot unchanged, though results are still
        ' recalculated.
        mnuBMplot_0.Checked = False
        mnuBMplot_1.Checked = False
        Select Case index
            Case 0
                mBMplot = 1
                mnuBMplot_0.Checked = True
            Case 1
                mBMplot = -1
                mnuBMplot_1.Checked = True
        End Select
        Recalculate_All()
    End Sub

    Public Sub mnuCalculator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalculator.Click
        Dim RetVal As Integer
        RetVal = Shell("calc.exe", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Uses Rayleigh's energy method: T = 2*pi*sqrt(sum(w*d^2) / (g*sum(w*d))) over the nodal loads
    ''' and deflections. For a single node this reduces to 2*pi*sqrt(d/g). For example, w = 10 and d
    ''' = 0.01 give sums 0.001 and 0.1, so T = 2*pi*sqrt(0.01/g).
    ''' </summary>
    Private Sub natural_freq()
        '   calculates natural frequency of beam for self weight and
        '   superimposed loading. Used for UDL loadings only. If point loads
        '   or trapezoidal loads then no frequency is calculated (sqrt of
        '   variables has already been taken first to reduce likelihood of
        '   underflow during calculation)
        Dim i As Short
        Dim numerator As Double
        Dim denominator As Double
        denominator = 0 : numerator = 0
        For i = 1 To i_points
            denominator = denominator + nodal_load(i) * delta_tot(i) ^ 2
            numerator = numerator + nodal_load(i) * delta_tot(i)
        Next i
        ' A zero sum in either place gives period = 0 and avoids dividing by zero. Abs keeps the
        ' root real when deflections are negative.
        If numerator = 0 Or denominator = 0 Then
            period = 0
        Else
            period = 2 * 3.1416! * System.Math.Sqrt(Math.Abs(denominator) / (mGravity * Math.Abs(numerator)))
        End If

    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' index 0 to 3 maps to pin, fixed, free and slide, and those strings are what CombinationsBMP
    ''' matches. A free end shows no support image.
    ''' </summary>
    Private Sub opt_ec_end_CheckedChanged(ByVal index As Short)

        Select Case index
            Case 0
                '   pin support
                '   ------------
                ec_end = "pin"
                im_ec_end_p.Visible = True
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = False
            Case 1
                '   fixed end
                '   ---------
                ec_end = "fixed"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = True
                im_ec_end_s.Visible = False
            Case 2
                '   Cantilevered end
                '   ----------------
                ec_end = "free"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = False
            Case 3
                '   slider end
                '   ----------
                ec_end = "slide"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = True
        End Select
        ' The recalculation runs only once loads exist, so changing a support on an empty beam
        ' just updates the icons.
        If mLoadsExist Then
            Recalculate_All()
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as the right end, applied to ec_start and the start images.
    ''' </summary>
    Private Sub opt_ec_start_CheckedChanged(ByVal index As Short)

        Select Case index
            Case 0
                '   pin support
                '   ------------
                ec_start = "pin"
                im_ec_st_p.Visible = True
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = False
            Case 1
                '   fixed end
                '   ---------
                ec_start = "fixed"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = True
                im_ec_st_s.Visible = False
            Case 2
                '   Cantilevered end
                '   ----------------
                ec_start = "free"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = False
            Case 3
                '   slider end
                '   ----------
                ec_start = "slide"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = True

        End Select

        If mLoadsExist Then
            Recalculate_All()
        End If
    End Sub

    Private Function ShearForceBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal DrawBorder As Boolean = False) As Bitmap

        Dim recSpot As Rectangle
        Dim fntHeader As Font
        Dim pnSF As Pen
        Dim pnBM As Pen
        Dim f As New Font("Arial", 10, FontStyle.Regular)
        Dim brRed As New SolidBrush(Color.Red)
        Dim pnSupp As New Pen(Color.DarkGray, 2)
        Dim brSF As New SolidBrush(Color.DarkGray)
        Dim pnLoads As New Pen(Color.DarkGray, 3)
        pnLoads.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim pnZero As New Pen(Color.Black, 1)
        Dim pnGrid As New Pen(Color.Red, 1)

        Dim imgB As Bitmap
        Dim grB As Graphics
        Dim i As Integer
        Dim duh As Integer
        ' duh added to ensure that maximum value is not lost along the way
        Dim Scale As Single
        Dim x1 As Integer
        Dim y1 As Integer
        Dim x2 As Integer
        Dim y2 As Integer
        Dim increment_dist As Double

        '   Plot Bending Moment and Shear Diagrams
        '   --------------------------------------
        '   create image and display
        imgB = New Bitmap(CInt(wid), CInt(hgt), Drawing.Imaging.PixelFormat.Format32bppPArgb)
        grB = Drawing.Graphics.FromImage(imgB)
        ' The diagram is always drawn on white. The origin moves to mid-height, so positive shear
        ' is plotted upward by negating y.
        grB.Clear(Color.White)

        '   work out shear force and bending moment diagrams
        '   translate origin to...
        grB.TranslateTransform(0, hgt / 2)
        '   Draw zero line through both boxes
        '   ---------------------------------
        grB.DrawLine(pnZero, 0, 0, wid, 0)

        '   Shear Force Plot
        '   ----------------
        recSpot.Height = CInt(hgt - 2)
        recSpot.Width = CInt(wid - 2)
        recSpot.X = 0
        recSpot.Y = CInt(-hgt / 2)

        If DrawBorder Then
            grB.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
            grB.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
        End If

        '   find increment in x direction
        '   -----------------------------
        increment_dist = (wid / i_points)
        '   find maximum SF
        '   ---------------
        mMaxSF = Math.Abs(SF_tot(1))
        For i = 1 To i_points
            If Math.Abs(SF_tot(i)) > mMaxSF Then
                mMaxSF = Math.Abs(SF_tot(i))
            End If
        Next i
        lbl_max_shear.Text = Format(mMaxSF, "##0.00")
        '   if maximum SF is zero then do not draw anything
        '   ------------------------------------------------
        If Not (mMaxSF > -0.0099 And mMaxSF < 0.0099) Then
            ' The peak is drawn at 0.4 * hgt from the axis, which is 80% of the half-height. For
            ' example, hgt = 200 and a peak of 50 give Scale = 1.6 and a peak 80 px out.
            Scale = CSng(0.4 * hgt / mMaxSF)
            For i = 1 To i_points - 1
                ' Point i is placed at x = i * wid / i_points, so the last point lands on the
                ' right edge and the first sits one increment in from the left.
                x1 = (i * increment_dist)
                y1 = (-SF_tot(i) * Scale)
                x2 = ((i + 1) * increment_dist)
                y2 = (-SF_tot(i + 1) * Scale)
                grB.DrawLine(pnGrid, x1, y1, x2, y2)

            Next i
        End If

        grB.Dispose()
        f.Dispose()
        brRed.Dispose()
        pnSupp.Dispose()
        brSF.Dispose()
        pnLoads.Dispose()
        pnZero.Dispose()
        pnGrid.Dispose()
        Return imgB

    End Function

End Class
