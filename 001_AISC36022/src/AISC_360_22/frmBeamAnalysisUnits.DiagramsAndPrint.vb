' Handles the beam analysis form's loading grid, its load-entry panel, its end-support options,
' its diagrams and its printed report, all working from the shared station arrays SF_tot, BM_tot
' and delta_tot, which hold values at stations 1 to i_points along the span. The click handlers
' for the load icons set mLoadType and mLoadKey and show only the boxes that load needs;
' input_loads later turns the stored values into a text line chosen by mLoadType. ShearForceBMP,
' BendingMomentBMP and DrawDeflectedShape scale those arrays into bitmaps, and as a side effect
' they set mMaxSF, mMaxBM, max_mom_loc and mMaxDefn. PrintOutputReport attaches PrintOutput to a
' new PrintDocument, and for a full report PrintOutputFull prints these maxima before it redraws
' the diagrams, so the printed figures are the ones left by the most recent drawing. The moment
' sign flag mBMplot is applied only when values are displayed, never to BM_tot itself.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the six-column load table: load type, first magnitude, w or w1, w2, and distances a
    ''' and b. The type column is read-only, and sorting is off on every column, so rows stay in the
    ''' order they were entered.
    ''' </summary>
    Private Sub SetupgrdLoading()
        'code written by user


        With grdloading

            .RowHeadersWidth = 20
            ' ColumnCount must be set before the Columns(0) to Columns(5) lines below, because
            ' those indexes only exist once it is set.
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

        'this centres column labels
        General1.DGV_ColumnHeaders((grdloading))

    End Sub


    ''' <summary>
    ''' Moves the cursor line to the station given by newScrollValue and shows the values at that
    ''' station. newScrollValue indexes the 1-based station arrays directly, so it must lie between
    ''' 1 and i_points. Example: with i_points = 101, a width of 400 and a value of 51, the line
    ''' lands at 50/101*400 - 1 ≈ 197 px, and the distance label shows 50/100 * mSpan, which is half
    ''' the span.
    ''' </summary>
    Private Sub hsc_cursor_Change(ByVal newScrollValue As Integer)

        Dim intX As Single
        Dim intIndex As Integer

        Const lngOffset As Short = 5

        With pic_cursor
            ' A new bitmap is drawn on every change instead of drawing on the control, so the
            ' picture keeps its line when it repaints.
            Dim bitMap As New Bitmap(.Width, .Height, Imaging.PixelFormat.Format32bppPArgb)

            Dim g As Graphics = Graphics.FromImage(bitMap)

            'clear
            g.Clear(Color.White)

            'calcuate position along 
            intX = (newScrollValue - 1) / i_points * .Width - 1

            ' At value 1 the formula gives -1, so it is clamped to 0 to keep the line on the left
            ' edge.
            If intX <= 0 Then
                intX = 0
            End If

            'draw red line
            g.DrawLine(Pens.Red, intX, 0, intX, .Height)
            g.Dispose()

            ' The old image is kept and disposed only after the new one is assigned, so the
            ' control never shows a disposed bitmap and replaced bitmaps do not pile up.
            Dim oldImage As System.Drawing.Image = .Image
            .Image = bitMap
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End With

        'update values in labels
        lbl_dist.Text = Format((newScrollValue - 1) / (i_points - 1) * mSpan, "#0.00")
        lbl_shear.Text = Format(SF_tot(newScrollValue), "#0.00")
        ' The moment takes the mBMplot sign, so the label agrees with the diagram's chosen
        ' convention, while BM_tot itself stays unsigned by choice.
        lbl_moment.Text = Format(mBMplot * BM_tot(newScrollValue), "#0.00")
        lbl_deflection.Text = Format(delta_tot(newScrollValue) / mcvL, "#0.00")
        ' Exponent format shows very small rotations with three decimals, for example 1.234E-03.
        lbl_rotation.Text = Format(rotation_tot(newScrollValue), "#0.000E+00")

    End Sub


    ''' <summary>
    ''' Sets up the moment entry: one magnitude box (txt_load_w_1) and one distance box (dist. a).
    ''' mLoadType "mom" pairs with mLoadKey 2, and the other handlers use point = 1, udl = 3 and
    ''' trap = 4; input_loads selects on the string, not the key.
    ''' </summary>
    Private Sub img_moment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_moment.Click
        'set up form for input of moment load

        mLoadType = "mom"
        mLoadKey = 2

        lbl_load_w_0.Visible = False : lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True : lbl_load_l_1.Visible = False

        txt_load_w_0.Visible = False : txt_load_w_1.Visible = True : txt_load_w_1.Focus()

        txt_dist_l_0.Visible = True : txt_dist_l_1.Visible = False


        lbl_load_w_1.Text = "M"
        lbl_load_l_0.Text = "dist. a"


        lbl_load_units_0.Visible = False : lbl_load_units_1.Visible = True

        ' Only "US" and "UK" are handled; any other mUnits value leaves the unit label with the
        ' text it already had.
        Select Case mUnits
            Case "US"
                lbl_load_units_1.Text = "kip-ft"
            Case "UK"
                lbl_load_units_1.Text = "kN-m"
        End Select

        lbl_load_units_2.Visible = True : lbl_load_units_3.Visible = False

    End Sub


    ''' <summary>
    ''' Uses the same layout as the moment entry, with one magnitude and one distance; only the
    ''' label texts and units differ.
    ''' </summary>
    Private Sub img_point_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_point_load.Click
        'set up form for input of point load

        mLoadType = "point"
        mLoadKey = 1

        lbl_load_w_0.Visible = False : lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True : lbl_load_l_1.Visible = False

        txt_load_w_0.Visible = False : txt_load_w_1.Visible = True : txt_load_w_1.Focus()

        txt_dist_l_0.Visible = True : txt_dist_l_1.Visible = False


        lbl_load_w_1.Text = "P"
        lbl_load_l_0.Text = "dist. a"

        lbl_load_units_0.Visible = False : lbl_load_units_1.Visible = True

        Select Case mUnits
            Case "US"
                lbl_load_units_1.Text = "kip"
            Case "UK"
                lbl_load_units_1.Text = "kN"
        End Select

        lbl_load_units_2.Visible = True : lbl_load_units_3.Visible = False

    End Sub

    ''' <summary>
    ''' The trapezoidal entry is the only one that shows both magnitude boxes and both distance
    ''' boxes, and focus goes to the first magnitude, w1.
    ''' </summary>
    Private Sub img_trap_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_trap_load.Click
        'set up form for input of trapezoidal load
        mLoadType = "trap"
        mLoadKey = 4

        lbl_load_w_0.Visible = True : lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True : lbl_load_l_1.Visible = True

        lbl_load_w_0.Text = "w1"
        lbl_load_w_1.Text = "w2"
        lbl_load_l_0.Text = "dist. a"
        lbl_load_l_1.Text = "dist. b"

        txt_load_w_0.Visible = True : txt_load_w_0.Focus()
        txt_load_w_1.Visible = True

        txt_dist_l_0.Visible = True
        txt_dist_l_1.Visible = True


        lbl_load_units_0.Visible = True : lbl_load_units_1.Visible = True
        lbl_load_units_2.Visible = True : lbl_load_units_3.Visible = True

        ' Only the two magnitude unit labels are set here; lbl_load_units_2 and lbl_load_units_3
        ' are made visible but keep whatever text they had.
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
    ''' Sets up the uniform load entry: one magnitude box with two distances, a and b, which mark
    ''' the loaded stretch.
    ''' </summary>
    Private Sub img_UDL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_UDL.Click
        'set up form for input of udl

        mLoadType = "udl"
        mLoadKey = 3

        lbl_load_w_0.Visible = False : lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True : lbl_load_l_1.Visible = True

        lbl_load_w_1.Text = "w"
        lbl_load_l_0.Text = "dist. a"
        lbl_load_l_1.Text = "dist. b"

        txt_load_w_0.Visible = False : txt_load_w_1.Visible = True : txt_load_w_1.Focus()

        txt_dist_l_0.Visible = True : txt_dist_l_1.Visible = True

        lbl_load_units_0.Visible = False : lbl_load_units_1.Visible = True
        lbl_load_units_2.Visible = True : lbl_load_units_3.Visible = True

        Select Case mUnits
            Case "US"
                lbl_load_units_1.Text = "kip/ft"
            Case "UK"
                lbl_load_units_1.Text = "kN/m"
        End Select

    End Sub

    ''' <summary>
    ''' Builds load_info from the stored values for the current mLoadType. Single-value loads read
    ''' mLoad_w2, and only the trapezoidal case also reads mLoad_w1. An unrecognised type leaves
    ''' load_info unchanged. Example: a point load with mLoad_w2 = 12.34 and mDist_l1 = 3 gives " P
    ''' = 12.3", a tab, then "   a = 3.0".
    ''' </summary>
    Private Sub input_loads()

        Select Case mLoadType
            Case "point"  'point load

                load_info = " P = " & Format(mLoad_w2, "##0.0") & vbTab
                load_info = load_info & "   a = " & Format(mDist_l1, "##0.0")

            Case "udl"  'udl
                load_info = " W = " & Format(mLoad_w2, "##0.0") & vbTab
                load_info = load_info & "   a = " & Format(mDist_l1, "##0.0") & vbTab
                load_info = load_info & "   b = " & Format(mDist_l2, "##0.0")

            Case "trap"  'trapezoidal
                load_info = " W1 = " & Format(mLoad_w1, "##0.0") & vbTab
                load_info = load_info & "W2 = " & Format(mLoad_w2, "##0.0") & vbTab
                load_info = load_info & "    a = " & Format(mDist_l1, "##0.0") & vbTab
                load_info = load_info & "    b = " & Format(mDist_l2, "##0.0")

            Case "mom"  'moment
                load_info = " M  = " & Format(mLoad_w2, "##0.0") & vbTab
                load_info = load_info & "    a = " & Format(mDist_l1, "##0.0")

        End Select

    End Sub

    ''' <summary>
    ''' Passes the click to mnuFileExit_Click, so both exit menu items close the form in the same
    ''' way.
    ''' </summary>
    Public Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
        mnuFileExit_Click(mnuFileExit, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Index 0 sets mBMplot to +1 and index 1 sets it to -1. Any other index unchecks both menu
    ''' items and leaves mBMplot unchanged, and Recalculate_All still runs.
    ''' </summary>
    Public Sub mnuBMplot_Click(ByVal index As Short)
        'changes mBMplot flag to control moment and bending moment
        '+ve (concave down) or -ve

        Dim strUnits As String
        'change menu
        mnuBMplot_0.Checked = False
        mnuBMplot_1.Checked = False


        Select Case index
            Case 0 'positive
                mBMplot = 1
                mnuBMplot_0.Checked = True
            Case 1  'negative
                mBMplot = -1
                mnuBMplot_1.Checked = True
        End Select

        ' Unlike the end-condition handlers, this calls Recalculate_All whether or not mLoadsExist
        ' is set.
        Recalculate_All()

    End Sub


    ''' <summary>
    ''' Shell starts the calculator as a separate process and returns its process ID at once,
    ''' without waiting for it.
    ''' </summary>
    Public Sub mnuCalculator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalculator.Click
        Dim lngReturn As Integer
        'starts windows calculator function
        lngReturn = Shell("calc.exe", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Estimates the period from the nodal loads and deflections as 2π·sqrt(Σ P·δ² / (mGravity·Σ
    ''' P·δ)). Example: two nodes with load 10 and deflection 0.5 give num = 5 and demon = 10, so
    ''' with mGravity = 9.81 the period is 2π·sqrt(0.5/9.81) ≈ 1.42.
    ''' </summary>
    Private Sub natural_freq()
        Dim i As Short
        Dim num As Double
        Dim demon As Double

        For i = 1 To i_points
            num = num + nodal_load(i) * (delta_tot(i) ^ 2)
            demon = demon + nodal_load(i) * delta_tot(i)
        Next i
        ' If either sum is zero, period is set to 0 and the division is skipped; Abs below keeps
        ' the square root real when loads and deflections have opposite signs.
        If demon = 0 Or num = 0 Then
            period = 0
            Exit Sub
        End If
        period = 2 * CSng(System.Math.PI) * Math.Sqrt(System.Math.Abs(num) / (mGravity * System.Math.Abs(demon)))
    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0 to 3 maps to pin, fixed, free and slide. "free" hides all three support images, so a
    ''' free end is drawn with no support. The beam is recalculated only once loads exist.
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

        If mLoadsExist Then
            Recalculate_All()
        End If
    End Sub


    ''' <summary>
    ''' Mirrors opt_ec_end_CheckedChanged for the left support: the same index mapping, image rules
    ''' and mLoadsExist check.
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

        If mLoadsExist Then
            Recalculate_All()
        End If

    End Sub

    ''' <summary>
    ''' Returns a wid × hgt shear diagram with the origin moved to the left end of the vertical
    ''' centre line. Station i is placed at x = i·wid/i_points, so with 100 stations and a width of
    ''' 400 station 1 is at 4 and the last station is at the right edge. Ownership of the returned
    ''' bitmap passes to the caller.
    ''' </summary>
    Private Function ShearForceBMP(ByVal wid As Single, ByVal hgt As Single,
                    Optional ByVal DrawBorder As Boolean = False) As Bitmap

        Dim skale_x As Double
        Dim skale_y As Single

        Dim intX1 As Integer
        Dim intY1 As Integer
        Dim intX2 As Integer
        Dim intY2 As Integer

        Dim font As New Font("Arial", CType(10, Single), FontStyle.Regular)
        Dim brush As New SolidBrush(Color.Red)
        Dim ArrowBrush As New Pen(Color.DarkGray, 2)
        Dim brHatch As New SolidBrush(Color.DarkGray)
        Dim ArrowPen As New Pen(Color.DarkGray, 3)
        ArrowPen.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor

        Dim RedPen As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        Dim DimPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)

        Dim i As Integer
        Dim boxWrap As Rectangle

        Dim bitMap As New Bitmap(wid, hgt, Imaging.PixelFormat.Format32bppPArgb)

        Dim g As Graphics = Graphics.FromImage(bitMap)

        'clear
        g.Clear(Color.White)

        'translate origin to left, centre
        g.TranslateTransform(0, hgt / 2)

        'draw line to represent beam span
        g.DrawLine(DimPen, 0, 0, wid, 0)

        boxWrap.Height = hgt - 2
        boxWrap.Width = wid - 2
        boxWrap.X = 0
        boxWrap.Y = -hgt / 2


        'draw box around graph
        If DrawBorder = True Then
            ' The border lines run from -hgt to +hgt past the bitmap and are clipped to its edges;
            ' the right one is at wid - 2 so it stays visible.
            g.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
            g.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
        End If

        skale_x = wid / i_points

        ' The search starts from station 1, and the strict > keeps the first station when values
        ' tie. mMaxSF and lbl_max_shear are updated on every call, even when nothing is plotted.
        mMaxSF = System.Math.Abs((SF_tot(1)))
        Dim j As Integer

        'find maximum
        For i = 1 To i_points
            If System.Math.Abs((SF_tot(i))) > mMaxSF Then
                mMaxSF = System.Math.Abs(SF_tot(i))
            End If
        Next i

        lbl_max_shear.Text = Format(mMaxSF, "##0.00")

        'work out scale factor for y
        If mMaxSF > -0.0099 And mMaxSF < 0.0099 Then
        Else
            ' Since mMaxSF is an absolute value, the test above only skips near-zero maxima (below
            ' 0.0099), which would give a huge scale. The largest shear reaches 0.4·hgt from the
            ' axis, leaving 0.1·hgt clear; for example, hgt = 100 and mMaxSF = 20 give a scale of
            ' 2.
            skale_y = (0.4 * hgt) / mMaxSF 'calculate scale factor

            'scale shear force and draw line
            For i = 1 To i_points - 1

                intX1 = i * skale_x
                ' Screen y grows downward, so negating the value puts positive shear above the
                ' beam line; a shear of 10 at scale 2 plots 20 px above. Assigning to Integer
                ' rounds to whole pixels.
                intY1 = (-SF_tot(i) * skale_y)
                intX2 = (i + 1) * skale_x
                intY2 = (-SF_tot(i + 1) * skale_y)
                g.DrawLine(RedPen, intX1, intY1, intX2, intY2)

            Next i
        End If

        ' Every pen, brush, font and the Graphics object are disposed before returning; only the
        ' bitmap survives.
        font.Dispose()
        brush.Dispose()
        ArrowBrush.Dispose()
        brHatch.Dispose()
        ArrowPen.Dispose()
        RedPen.Dispose()
        DimPen.Dispose()
        g.Dispose()

        Return bitMap

    End Function

    ''' <summary>
    ''' Draws the moment diagram in the same frame and x scale as ShearForceBMP. Unless
    ''' blnDrawDeflectedShape is False, the deflected shape is drawn on the same Graphics.
    ''' </summary>
    Private Function BendingMomentBMP(ByVal wid As Single, ByVal hgt As Single,
                    Optional ByVal DrawBorder As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = True) As Bitmap

        Dim skale_x As Double
        Dim skale_y As Single

        Dim intX1 As Integer
        Dim intY1 As Integer
        Dim intX2 As Integer
        Dim intY2 As Integer

        Dim intXa As Single
        Dim intYa As Single
        Dim BM_plot(i_points) As Double
        Dim font As New Font("Arial", CType(10, Single), FontStyle.Regular)
        Dim brush As New SolidBrush(Color.Red)
        Dim ArrowBrush As New Pen(Color.DarkGray, 2)
        Dim brHatch As New SolidBrush(Color.DarkGray)
        Dim ArrowPen As New Pen(Color.DarkGray, 3)
        ArrowPen.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor

        Dim DimPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim RedPen As New System.Drawing.Pen(System.Drawing.Color.Red, 0)

        Dim i As Integer
        Dim boxWrap As Rectangle

        Dim bitMap As New Bitmap(wid, hgt, Imaging.PixelFormat.Format32bppPArgb)

        Dim g As Graphics = Graphics.FromImage(bitMap)

        'clear
        g.Clear(Color.White)

        'translate origin to left, centre
        g.TranslateTransform(0, hgt / 2)

        'draw line to represent beam span
        g.DrawLine(DimPen, 0, 0, wid, 0)

        boxWrap.Height = hgt - 2
        boxWrap.Width = wid - 2
        boxWrap.X = 0
        boxWrap.Y = -hgt / 2

        'draw box around graph
        If DrawBorder = True Then
            g.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
            g.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
        End If

        intXa = 0.1 * wid
        intYa = 0.1 * hgt


        skale_x = wid / i_points

        'multiply by key mBMplot=+1 for moment, -1 for bending moment
        'conventions differ depending on who is using it
        'in the end it is user choice which is used
        For i = 1 To i_points
            ' The sign is applied to a local copy, so the stored moments in BM_tot stay as
            ' calculated and every call plots the same values.
            BM_plot(i) = mBMplot * (BM_tot(i))
        Next i

        max_mom_loc = 1
        ' The maximum is taken from the unsigned BM_tot, so mMaxBM and max_mom_loc do not depend
        ' on mBMplot; max_mom_loc keeps the first station of the largest magnitude.
        mMaxBM = System.Math.Abs((BM_tot(1)))

        'find maximum
        For i = 1 To i_points
            If System.Math.Abs((BM_tot(i))) > mMaxBM Then
                mMaxBM = System.Math.Abs(BM_tot(i))
                max_mom_loc = i
            End If
        Next i
        lbl_max_moment.Text = Format(mMaxBM, "##0.00")

        'work out scale factor for y
        If mMaxBM > -0.0099 And mMaxBM < 0.0099 Then
        Else
            ' Example: hgt = 100 and mMaxBM = 100 give a scale of 0.4, so BM_plot = 50 plots 20 px
            ' below the axis when mBMplot = +1 and 20 px above when it is -1.
            skale_y = (0.4 * hgt) / mMaxBM 'calculate scale factor

            'scale moment and draw line
            For i = 1 To i_points - 1

                intX1 = i * skale_x
                ' Unlike shear, moment is not negated, so positive values of BM_plot plot below the
                ' beam line.
                intY1 = BM_plot(i) * skale_y
                intX2 = (i + 1) * skale_x
                intY2 = BM_plot(i + 1) * skale_y
                g.DrawLine(RedPen, intX1, intY1, intX2, intY2)

            Next i

        End If

        'draw deflected shape
        'add up defns
        If blnDrawDeflectedShape Then DrawDeflectedShape(wid, hgt, skale_x, g)

        font.Dispose()
        brush.Dispose()
        ArrowBrush.Dispose()
        brHatch.Dispose()
        ArrowPen.Dispose()
        DimPen.Dispose()
        RedPen.Dispose()
        g.Dispose()

        Return bitMap

    End Function

    ''' <summary>
    ''' Draws delta_tot onto the caller's Graphics with the largest deflection scaled to 0.25·hgt,
    ''' and sets mMaxDefn as a side effect. Positive deflections plot below the axis because they
    ''' are not negated.
    ''' </summary>
    Private Sub DrawDeflectedShape(ByVal wid As Single, ByVal hgt As Single, ByVal skalex As Single, g As Graphics)

        'draws deflected shape from deflection totals
        Dim skale_y As Single
        Dim intX1 As Single
        Dim intY1 As Single
        Dim intX2 As Single
        Dim intY2 As Single
        Dim i As Integer

        'calcuate max deflection
        mMaxDefn = System.Math.Abs(delta_tot(1))

        For i = 1 To i_points
            If System.Math.Abs(delta_tot(i)) > mMaxDefn Then
                mMaxDefn = System.Math.Abs(delta_tot(i))
            End If
        Next i

        'work out scale factor for y
        Try
            skale_y = (0.25 * hgt) / mMaxDefn 'calculate scale factor

            'scale disgplacments and draw line
            For i = 1 To i_points - 1 Step 2
                intX1 = i * skalex
                intY1 = delta_tot(i) * skale_y

                intX2 = (i + 1) * skalex
                intY2 = delta_tot(i + 1) * skale_y
                g.DrawLine(System.Drawing.Pens.Blue, intX1, intY1, intX2, intY2)

            Next i

        Catch
            'division by zero
        End Try


    End Sub



    ''' <summary>
    ''' Lets the user pick a printer, then either previews or prints one report page through
    ''' PrintOutput. A cancelled dialog returns before any handler is attached.
    ''' </summary>
    Private Sub PrintOutputReport()

        Dim PrintDoc As New PrintDocument()
        ' StandardPrintController prints without the status window that the default controller
        ' shows.
        PrintDoc.PrintController = New StandardPrintController() 'avoids the print dialog standard 2005

        'register the object from which this was called for printer properties
        mCallingObject = frmMain.CodeCheckObject

        'This form displays a dialog box that prompts the user to choose a printer and
        'gives the user the opportunity to select which pages to print:
        If dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Sets the value of ChosenPrinter to the name of the printer chosen by the user:
            PrintDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            'sets printer margins
            PrintDoc.DefaultPageSettings.Margins = New Margins(40, 10, 10, 10)
            ' Margins are in hundredths of an inch; with OriginAtMargins the drawing origin sits
            ' at the top-left margin.
            PrintDoc.OriginAtMargins = True
        Else
            'dialogue cancelled
            PrintDoc = Nothing
            Exit Sub
        End If

        AddHandler PrintDoc.PrintPage, AddressOf PrintOutput

        If mIsPrintPreview Then
            ' ShowDialog is modal, so the preview asks PrintOutput for its pages before the
            ' handler is removed below.
            PrintPreviewDialog1.Document = PrintDoc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            'enables form to be shown maximised
            PrintPreviewDialog1.ShowDialog()
        Else
            'prints without showing preview
            PrintDoc.Print()
        End If

        'remove handler do can print again
        RemoveHandler PrintDoc.PrintPage, AddressOf PrintOutput

    End Sub


    ''' <summary>
    ''' Chooses the report layout from mPrintFull. HasMorePages is never set here, so each job is
    ''' one page.
    ''' </summary>
    Private Sub PrintOutput(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        If mPrintFull Then
            PrintOutputFull(e)
        Else
            PrintOutputSummary(e)
        End If

    End Sub

    ''' <summary>
    ''' Lays out the full report in columns, each a tenth of the margin width: text in the left
    ''' half, diagrams from column X5 rightward. Example: a margin width of 750 gives tabWidth 75
    ''' and X5 = leftMargin + 300.
    ''' </summary>
    Private Sub PrintOutputFull(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim fontHeight As Single
        Dim leftMargin As Integer
        Dim tabWidth As Integer 'tab size to allow for section widths

        Dim X2 As Single
        Dim X3 As Single
        Dim X4 As Single
        Dim X5 As Single
        Dim X6 As Single
        Dim X7 As Single
        Dim X8 As Single
        Dim X9 As Single
        Dim X10 As Single
        Dim YPos As Single
        Dim sngBM_Y_Pos As Single
        Dim sngSF_Y_Pos As Single
        Dim stHeaderFont As New Font("Courier New", CType(10, Single), FontStyle.Regular)
        Dim stNumFont As New Font("Courier New", CType(10, Single), FontStyle.Bold)

        Dim boxWrap As New RectangleF

        tabWidth = CInt(e.MarginBounds.Width / 10)
        leftMargin = e.MarginBounds.X
        X2 = leftMargin + tabWidth
        X3 = leftMargin + 2 * tabWidth
        X4 = leftMargin + 3 * tabWidth
        X5 = leftMargin + 4 * tabWidth
        X6 = leftMargin + 5 * tabWidth
        X7 = leftMargin + 6 * tabWidth
        X8 = leftMargin + 7 * tabWidth
        X9 = leftMargin + 8 * tabWidth
        X10 = leftMargin + 9 * tabWidth

        fontHeight = stHeaderFont.GetHeight(e.Graphics)

        Dim X_headr As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim tstr As String
        Dim k As Double

        'factor to bring the span to deflection units
        If mUnits = "US" Then
            k = 12
        Else
            k = 1
        End If

        'check on success of printing header
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then
            Exit Sub
        Else
            'calculate y position
            YPos = 180
        End If

        tstr = "Analysis"
        e.Graphics.DrawString(tstr, stNumFont, Brushes.Black, leftMargin, YPos)
        YPos += fontHeight

        tstr = "Section " & lbl_section.Text
        e.Graphics.DrawString(tstr, stNumFont, Brushes.Black, leftMargin, YPos)
        tstr = "I = " & Format(mS.Ixx, "#,0")
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, X5, YPos)
        YPos += fontHeight

        tstr = "Beam span = " & mSpan
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)
        tstr = "Supports (left/right) = " & ec_start & " / " & ec_end
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, X5, YPos)
        YPos += 2 * fontHeight

        'add load data 
        tstr = "Distances are measured from left hand support."
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)
        YPos += fontHeight

        If mAddSelfWeight Then
            tstr = "Beam self weight is included in the analysis."
            e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)
            YPos += fontHeight
        End If

        Call PrintLoadData(e, YPos)
        YPos += 3 * fontHeight

        sngBM_Y_Pos = YPos  'ref for BM

        'add results
        tstr = "Section " & lbl_section.Text
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)
        YPos += fontHeight

        tstr = "max deflection " & mchrDelta & " = " & Format(mMaxDefn, "0.000")
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)
        YPos += fontHeight

        If Not mMaxDefn = 0 Then

            ' Example for US units: a 20 ft span with mMaxDefn = 0.5 gives 20·12/0.5 = 480,
            ' printed as "480.0". Ratios above 2000 print as "> 2000", and zero deflection prints
            ' "inf." without dividing.
            If mSpan * k / mMaxDefn > 2000 Then
                tstr = "Span/" & mchrDelta & " > 2000 "
            Else
                tstr = "Span/" & mchrDelta & " = " & (mSpan * k / mMaxDefn).ToString("0.0")
            End If

        Else
            tstr = "Span/" & mchrDelta & " = inf."
        End If

        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)

        'get deflected shape
        ' total defn
        boxWrap.Width = 0.4 * e.MarginBounds.Width
        boxWrap.Height = boxWrap.Width / 4
        boxWrap.X = X5
        boxWrap.Y = YPos

        e.Graphics.DrawImage(CombinationsBMP(boxWrap.Width, boxWrap.Height, True, True, True), boxWrap)
        YPos += boxWrap.Height


        '== shear force ==============================================
        YPos += 3 * fontHeight


        sngSF_Y_Pos = YPos 'ref for SF

        tstr = "Max shear force = " & Format(mMaxSF, "0.00")
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)
        YPos += fontHeight

        ' This position uses the same formula as the on-screen distance label, so the two agree
        ' for the same cursor.
        tstr = "Shear at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(SF_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)
        'shear values at start and end of beam
        YPos = sngSF_Y_Pos + boxWrap.Height / 2

        e.Graphics.DrawString("R1", stHeaderFont, Brushes.Black, X4, YPos)
        e.Graphics.DrawString(" R2", stHeaderFont, Brushes.Black, boxWrap.X + boxWrap.Width, YPos)
        YPos += fontHeight

        e.Graphics.DrawString(Format(SF_tot(1), "0.00"), stHeaderFont, Brushes.Black, X4, YPos)
        e.Graphics.DrawString(Format(SF_tot(i_points), "0.00"), stHeaderFont, Brushes.Black, boxWrap.X + boxWrap.Width, YPos)


        'reset
        boxWrap.Y = sngSF_Y_Pos

        e.Graphics.DrawImage(ShearForceBMP(boxWrap.Width, boxWrap.Height, True), boxWrap)
        ' YPos was start + h/2 + one line, so the next section begins at start + 1.5h + one line,
        ' plus the three-line gap below.
        YPos += boxWrap.Height


        '== moment ==============================================
        YPos += 3 * fontHeight

        sngBM_Y_Pos = YPos  'ref for BM

        tstr = "Max moment = " & Format(mMaxBM, "0.00")
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)
        YPos += fontHeight

        ' Applies the mBMplot sign like the on-screen label; the maximum above is unsigned.
        tstr = "Moment at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(mBMplot * BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(tstr, stHeaderFont, Brushes.Black, leftMargin, YPos)

        YPos = sngBM_Y_Pos + boxWrap.Height / 2

        e.Graphics.DrawString(Format(mBMplot * BM_tot(1), "0.00"), stHeaderFont, Brushes.Black, X4, YPos)
        e.Graphics.DrawString(Format(mBMplot * BM_tot(i_points), "0.00"), stHeaderFont, Brushes.Black, boxWrap.X + boxWrap.Width, YPos)
        'reset
        boxWrap.Y = sngBM_Y_Pos

        ' This call also draws the deflected shape and refreshes mMaxBM and mMaxDefn, after both
        ' have already been printed above, so the printed figures are those from the previous
        ' drawing.
        e.Graphics.DrawImage(BendingMomentBMP(boxWrap.Width, boxWrap.Height, True), boxWrap)


        'footer
        YPos = e.MarginBounds.Bottom - 4 * fontHeight
        e.Graphics.DrawString(Footer1, stHeaderFont, Brushes.Black, leftMargin, YPos)
        YPos += fontHeight
        e.Graphics.DrawString(Footer2, stHeaderFont, Brushes.Black, leftMargin, YPos)
        YPos += fontHeight
        e.Graphics.DrawString(Footer3, stHeaderFont, Brushes.Black, leftMargin, YPos)

    End Sub

End Class
End Namespace
