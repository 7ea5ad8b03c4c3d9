' Drives the beam-analysis form's load-entry panel, support selectors, cursor readout and shear,
' moment and deflection pictures, and prints the full analysis report. Every result array (SF_tot,
' BM_tot, delta_tot, rotation_tot) is indexed 1 to i_points along the span, and all readers map
' index 1 to the left support and i_points to the right. The drawing functions scale each curve to
' its largest absolute value and store that maximum in mMaxSF, mMaxBM or mMaxDefn. The printed
' report reads those fields, so they hold whatever the most recent drawing stored. The load
' buttons set mLoadType and mLoadKey, and input_loads later builds its summary text from them.
Imports System.Math
Imports System.Drawing.Printing

Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the six-column grid used to list entered loads: a read-only type column, then the
    ''' load value(s) and the distances a and b.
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
            ' Sorting is turned off on every column, so clicking a header cannot reorder the rows
            ' away from entry order.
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
        ' Runs after the columns exist, because it receives the fully configured grid.
        DGV_ColumnHeaders(grdloading)

    End Sub

    ''' <summary>
    ''' Moves the red cursor line to the scroll position and shows the results at that index;
    ''' newScrollValue is used directly as an index into the 1-based result arrays.
    ''' </summary>
    Private Sub hsc_cursor_Change(ByVal newScrollValue As Integer)

        Dim intLineX As Single
        With pic_cursor
            ' A fresh bitmap is drawn each time and swapped in, rather than drawing on the picture
            ' box itself.
            Dim bm As Drawing.Bitmap = New Drawing.Bitmap(.Width, .Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
            Dim gr As Drawing.Graphics = Drawing.Graphics.FromImage(bm)

            gr.Clear(Color.White)
            ' For example, with i_points = 100, width 400 and value 51, this gives 50/100*400 - 1
            ' = 199; value 1 gives -1, which the next line clamps to 0.
            intLineX = ((newScrollValue - 1) / i_points) * .Width - 1
            If intLineX <= 0 Then intLineX = 0
            gr.DrawLine(Pens.Red, intLineX, 0, intLineX, .Height)
            gr.Dispose()
            Dim oldImage As Drawing.Image = .Image
            .Image = bm
            ' The old image is disposed only after the new one is assigned, so the picture box
            ' never shows a disposed bitmap.
            If oldImage IsNot Nothing Then oldImage.Dispose()

            ' The distance uses i_points - 1 as the divisor, so index 1 reads 0 and index i_points
            ' reads mSpan; for example, value 51 with i_points = 100 and mSpan = 10 reads 50/99*10
            ' = 5.05.
            lbl_dist.Text = Format(((newScrollValue - 1) / (i_points - 1)) * mSpan, "#0.00")
            lbl_shear.Text = Format(SF_tot(newScrollValue), "#0.00")
            ' The moment takes the mBMplot sign, as the moment diagram does.
            lbl_moment.Text = Format(mBMplot * BM_tot(newScrollValue), "#0.00")

            lbl_deflection.Text = Format(delta_tot(newScrollValue) / mcvL, "#0.00")
            lbl_rotation.Text = Format(rotation_tot(newScrollValue), "#0.000E+00")

        End With

    End Sub

    ''' <summary>
    ''' Sets up the panel for a concentrated moment: one value box (M) and one distance (a), with
    ''' the second distance and its units hidden.
    ''' </summary>
    Private Sub img_moment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_moment.Click

        mLoadType = "mom"
        ' mLoadKey is the numeric twin of mLoadType: point 1, moment 2, udl 3, trap 4.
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

        ' Any other mUnits value leaves the units label text as it was.
        Select Case mUnits
            Case "US"
                lbl_load_units_1.Text = "kip-ft"
            Case "UK"
                lbl_load_units_1.Text = "kN-m"
        End Select

        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = False

    End Sub

    ''' <summary>
    ''' Same layout as the moment button, but the single value is a force P.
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
    ''' Only the trapezoidal load shows both intensity boxes (w1, w2) and both distances. Focus goes
    ''' to the first intensity box.
    ''' </summary>
    Private Sub img_trap_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_trap_load.Click

        mLoadType = "trap"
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

    ''' <summary>
    ''' Shows one intensity box (w) and both distances a and b; the intensity uses the same box as P
    ''' and M.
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
    ''' Builds the one-line text for the current load in load_info. Point, udl and moment loads take
    ''' their single value from mLoad_w2; only trap also reads mLoad_w1.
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
            Case Else
                ' An unrecognised load type leaves load_info as it was.
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Routes the menu command through the same handler as File Exit, so both close the form the
    ''' same way.
    ''' </summary>
    Public Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
        mnuFileExit_Click(mnuFileExit, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' mBMplot is only ever 1 or -1. It is the sign the moment diagram and labels apply to BM_tot.
    ''' </summary>
    Public Sub mnuBMplot_Click(ByVal index As Short)

        ' Both items are cleared first, so that at most one stays checked. An index other than 0
        ' or 1 leaves both unchecked and mBMplot unchanged, but still recalculates.
        mnuBMplot_0.Checked = False
        mnuBMplot_1.Checked = False

        Select Case index
            Case 0 : mBMplot = 1 : mnuBMplot_0.Checked = True
            Case 1 : mBMplot = -1 : mnuBMplot_1.Checked = True
        End Select

        Recalculate_All()

    End Sub

    Public Sub mnuCalculator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalculator.Click
        Dim retval As Integer
        retval = Shell("calc.exe", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Estimates the period from the nodal loads and the total deflections by a Rayleigh-type
    ''' ratio: 2π·sqrt(Σ W·y² / (g·Σ W·y)).
    ''' </summary>
    Private Sub natural_freq()

        ' i is a Short, so i_points above 32767 would overflow the loop counter.
        Dim i As Short
        Dim numer As Double
        Dim denom As Double

        For i = 1 To i_points
            ' numer and denom start at zero as uninitialised VB locals, so each call sums afresh.
            numer = numer + nodal_load(i) * delta_tot(i) ^ 2
            denom = denom + nodal_load(i) * delta_tot(i)
        Next i

        ' A zero sum would mean dividing by zero or a zero period, so period is set to 0 instead.
        If denom = 0.0# Or numer = 0.0# Then
            period = 0.0#
        Else
            ' Abs keeps the square root real whatever the sign convention of the deflections. For
            ' example, loads of 10 at deflections 0.01 and 0.02 give numer 0.005 and denom 0.3.
            ' With mGravity 9.81 the period is 2π·sqrt(0.005/(9.81·0.3)) ≈ 0.259.
            period = 6.2831854820251465 * Sqrt(Abs(numer) / (mGravity * Abs(denom)))
        End If

    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the right-hand support type and shows its picture. "free" hides all three pictures,
    ''' because a free end has no support.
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

        ' Skips recalculation until a load exists, so changing supports on an empty beam does
        ' nothing else.
        If mLoadsExist Then Recalculate_All()

    End Sub

    ''' <summary>
    ''' Same as the right-hand selector, for the left support, ec_start.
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

        If mLoadsExist Then Recalculate_All()

    End Sub

    ''' <summary>
    ''' Returns a wid by hgt picture of the shear force curve about a horizontal axis at mid-height.
    ''' As a side effect it stores the largest absolute shear in mMaxSF and shows it in
    ''' lbl_max_shear.
    ''' </summary>
    Private Function ShearForceBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal DrawBorder As Boolean = False) As Bitmap

        Dim f1 As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim b1 As SolidBrush = New SolidBrush(Color.Red)
        Dim p1 As Pen = New System.Drawing.Pen(Color.DarkGray, 2)
        Dim b2 As SolidBrush = New SolidBrush(Color.DarkGray)
        Dim p2 As Pen = New System.Drawing.Pen(Color.DarkGray, 3)
        p2.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim p3 As Pen = New Pen(Color.Red, 1)

        Dim p4 As New System.Drawing.Pen(Color.Black, 1)

        Dim sy As Integer
        Dim sx1 As Double
        Dim x1, y1, x2, y2 As Integer
        Dim bounds As Rectangle
        Dim bm As Bitmap = New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bm)

        g.Clear(Color.White)

        ' The origin is moved to mid-height, so y = 0 is the zero-shear axis and the curve can go
        ' above or below it.
        g.TranslateTransform(0, hgt / 2.0)
        g.DrawLine(p4, 0, 0, wid, 0)

        bounds.Height = hgt - 2
        bounds.Width = wid - 2
        bounds.X = 0
        bounds.Y = -hgt / 2.0

        If DrawBorder Then
            g.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
            g.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
        End If

        ' Point sy is drawn at x = sy*sx1, so index i_points lands on the right edge and index 1
        ' sits one step in from the left.
        sx1 = wid / i_points

        mMaxSF = Abs(SF_tot(1))
        For sy = 1 To i_points
            If Abs(SF_tot(sy)) > mMaxSF Then mMaxSF = Abs(SF_tot(sy))
        Next sy
        lbl_max_shear.Text = Format(mMaxSF, "##0.00")

        ' mMaxSF is non-negative, so this only skips plotting when the peak is below 0.0099, which
        ' avoids dividing by a near-zero maximum.
        If Not (mMaxSF > -0.0099 And mMaxSF < 0.0099) Then

            Dim s1 As Single
            ' The peak is scaled to 40% of the height, leaving a margin at top and bottom; for
            ' example, hgt 200 and peak 50 give s1 = 1.6.
            s1 = 0.4 * hgt / mMaxSF

            For sy = 1 To i_points - 1
                x1 = sy * sx1
                ' Negated because screen y grows downward, so positive shear plots above the axis;
                ' shear 25 with s1 = 1.6 becomes y = -40.
                y1 = -SF_tot(sy) * s1
                x2 = (sy + 1) * sx1
                y2 = -SF_tot(sy + 1) * s1
                g.DrawLine(p3, x1, y1, x2, y2)
            Next sy

        End If

        f1.Dispose()
        b1.Dispose()
        p1.Dispose()
        b2.Dispose()
        p2.Dispose()
        p3.Dispose()
        p4.Dispose()
        g.Dispose()

        ShearForceBMP = bm

    End Function

    ''' <summary>
    ''' Returns a picture of the signed bending moment curve, optionally with the deflected shape
    ''' laid over it. It stores the largest absolute moment in mMaxBM and its index in max_mom_loc.
    ''' </summary>
    Private Function BendingMomentBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal DrawBorder As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = True) As Bitmap

        Dim f1 As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim b1 As SolidBrush = New SolidBrush(Color.Red)
        Dim p1 As Pen = New System.Drawing.Pen(Color.DarkGray, 2)
        Dim b2 As SolidBrush = New SolidBrush(Color.DarkGray)
        Dim p2 As Pen = New System.Drawing.Pen(Color.DarkGray, 3)
        p2.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim p3 As Pen = New Pen(Color.Black, 1)

        Dim p4 As New System.Drawing.Pen(Color.Red, 0)

        Dim sy As Integer
        Dim sx1 As Double
        Dim x1, y1, x2, y2 As Integer
        Dim xmargin, ymargin As Single

        Dim i As Integer
        Dim bounds As Rectangle
        Dim bm As Bitmap = New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bm)

        g.Clear(Color.White)

        g.TranslateTransform(0, hgt / 2.0)
        g.DrawLine(p3, 0, 0, wid, 0)

        bounds.Height = hgt - 2
        bounds.Width = wid - 2
        bounds.X = 0
        bounds.Y = -hgt / 2.0

        If DrawBorder Then
            g.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
            g.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
        End If

        xmargin = 0.1 * wid
        ymargin = 0.1 * hgt
        sx1 = wid / i_points

        ' The sign goes into a local copy, so BM_tot keeps the analysed moments and every call
        ' plots the same values.
        Dim BM_plot(i_points) As Double
        For i = 1 To i_points
            BM_plot(i) = mBMplot * BM_tot(i)
        Next i


        ' max_mom_loc keeps the first index that reaches the maximum, because only a strictly
        ' larger value replaces it.
        max_mom_loc = 1
        mMaxBM = Abs(BM_plot(1))
        For sy = 1 To i_points
            If Abs(BM_plot(sy)) > mMaxBM Then
                mMaxBM = Abs(BM_plot(sy))
                max_mom_loc = sy
            End If
        Next sy
        lbl_max_moment.Text = Format(mMaxBM, "##0.00")

        If Not (mMaxBM > -0.0099 And mMaxBM < 0.0099) Then

            Dim s1 As Single
            ' Same 40%-of-height scaling as the shear diagram.
            s1 = 0.4 * hgt / mMaxBM

            For sy = 1 To i_points - 1
                x1 = sy * sx1
                ' Not negated, unlike shear, so a positive BM_plot value is drawn below the axis;
                ' choosing mBMplot = -1 flips the whole curve.
                y1 = BM_plot(sy) * s1
                x2 = (sy + 1) * sx1
                y2 = BM_plot(sy + 1) * s1

                g.DrawLine(p4, x1, y1, x2, y2)

            Next sy

        End If

        ' Must run before g is disposed, since it draws on the same translated Graphics and shares
        ' the x step sx1.
        If blnDrawDeflectedShape Then DrawDeflectedShape(wid, hgt, sx1, g)

        f1.Dispose()
        b1.Dispose()
        p1.Dispose()
        b2.Dispose()
        p2.Dispose()
        p3.Dispose()
        p4.Dispose()
        g.Dispose()

        BendingMomentBMP = bm

    End Function

    ''' <summary>
    ''' Draws delta_tot as a blue dashed curve on an existing Graphics whose origin is already at
    ''' mid-height. It stores the largest absolute deflection in mMaxDefn for the report and labels.
    ''' </summary>
    Private Sub DrawDeflectedShape(ByVal wid As Single, ByVal hgt As Single, ByVal skalex As Single, ByVal g As Drawing.Graphics)

        Dim sy As Integer
        Dim x1, y1, x2, y2 As Single
        Dim s1 As Single

        mMaxDefn = Abs(delta_tot(1))

        For sy = 1 To i_points
            If Abs(delta_tot(sy)) > mMaxDefn Then mMaxDefn = Abs(delta_tot(sy))
        Next sy

        Try
            ' The shape is scaled to 25% of the height; positive deflection is drawn downward.
            s1 = 0.25 * hgt / mMaxDefn

            ' Step 2 draws only every other segment, 1–2, 3–4 and so on, which gives the dashed
            ' look; with i_points = 5 it draws 1–2 and 3–4.
            For sy = 1 To i_points - 1 Step 2

                x1 = sy * skalex
                y1 = delta_tot(sy) * s1
                x2 = (sy + 1) * skalex
                y2 = delta_tot(sy + 1) * s1

                g.DrawLine(Pens.Blue, x1, y1, x2, y2)

            Next sy
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Asks for a printer, then either previews or prints one report page through PrintOutput.
    ''' Cancelling the dialog prints nothing.
    ''' </summary>
    Private Sub PrintOutputReport()

        Dim PrintDoc As New Printing.PrintDocument
        ' StandardPrintController prints without the default printing-status dialog.
        PrintDoc.PrintController = New Printing.StandardPrintController

        mCallingObject = frmMain.CodeCheckObject

        If dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            PrintDoc.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 10, 10)
            ' With OriginAtMargins, page drawing coordinates start at the margin corner rather
            ' than the paper edge.
            PrintDoc.OriginAtMargins = True
        Else
            PrintDoc = Nothing
            Exit Sub
        End If

        ' The handler is attached only after the dialog succeeds and is detached once preview or
        ' printing ends, so the form no longer holds the document.
        AddHandler PrintDoc.PrintPage, AddressOf Me.PrintOutput

        If mIsPrintPreview Then
            PrintPreviewDialog1.Document = PrintDoc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            PrintDoc.Print()
        End If

        RemoveHandler PrintDoc.PrintPage, AddressOf Me.PrintOutput

    End Sub

    ''' <summary>
    ''' Chooses the full or the summary layout for each page from mPrintFull.
    ''' </summary>
    Private Sub PrintOutput(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        If mPrintFull Then PrintOutputFull(e) Else PrintOutputSummary(e)

    End Sub

    ''' <summary>
    ''' Lays out the full report top to bottom: section and span data, loads, deflection check with
    ''' the combinations picture, then the shear and moment diagrams, with footers at the bottom. It
    ''' never sets HasMorePages, so the report is one page.
    ''' </summary>
    Private Sub PrintOutputFull(ByVal e As PrintPageEventArgs)

        Dim y_save As Single
        Dim y_current As Single

        Dim sp_wid As Integer
        Dim pos_left, pos_1, pos_2, pos_3, pos_4 As Single
        Dim pos_5, pos_6, pos_7, pos_8, pos_9 As Single

        ' The page is split into ten equal columns; the text goes at pos_left and the pictures
        ' start at pos_4.
        sp_wid = e.MarginBounds.Width / 10
        pos_left = e.MarginBounds.X
        pos_1 = pos_left + sp_wid
        pos_2 = pos_left + 2 * sp_wid
        pos_3 = pos_left + 3 * sp_wid
        pos_4 = pos_left + 4 * sp_wid
        pos_5 = pos_left + 5 * sp_wid
        pos_6 = pos_left + 6 * sp_wid
        pos_7 = pos_left + 7 * sp_wid
        pos_8 = pos_left + 8 * sp_wid
        pos_9 = pos_left + 9 * sp_wid

        Dim p1 As New Font("Courier New", 10, FontStyle.Regular)
        Dim p5 As New Font("Courier New", 10, FontStyle.Bold)
        Dim t_height As Single
        Dim printMargin As SizeF
        Dim rect As RectangleF
        Dim span_divisor As Double

        t_height = p1.GetHeight(e.Graphics)
        printMargin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        rect = New RectangleF

        ' For US units the span is multiplied by 12 in the span/deflection ratio.
        If mUnits = "US" Then span_divisor = 12 Else span_divisor = 1

        ' If the header does not print, the rest of the page is left blank; otherwise the body
        ' starts 180 units below the margin.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = True Then
            y_current = 180
        Else
            Exit Sub
        End If

        '*** Analysis results
        e.Graphics.DrawString("Analysis", p5, Brushes.Black, pos_left, y_current)
        y_current = y_current + t_height
        e.Graphics.DrawString("Section " & lbl_section.Text, p5, Brushes.Black, pos_left, y_current)
        e.Graphics.DrawString("I = " & Format(mS.Ixx, "#,0"), p1, Brushes.Black, pos_4, y_current)
        y_current = y_current + t_height

        e.Graphics.DrawString("Beam span = " & CStr(mSpan), p1, Brushes.Black, pos_left, y_current)
        e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, p1, Brushes.Black, pos_4, y_current)
        y_current = y_current + t_height * 2

        e.Graphics.DrawString("Distances are measured from left hand support.", p1, Brushes.Black, pos_left, y_current)
        y_current = y_current + t_height

        If mAddSelfWeight Then
            e.Graphics.DrawString("Beam self weight is included in the analysis.", p1, Brushes.Black, pos_left, y_current)
            y_current = y_current + t_height
        End If

        PrintLoadData(e, y_current)
        y_current = y_current + t_height * 3

        y_save = y_current
        e.Graphics.DrawString("Section " & lbl_section.Text, p1, Brushes.Black, pos_left, y_current)

        y_current = y_current + t_height
        ' mMaxDefn is not computed here; it holds what the most recent deflected-shape drawing
        ' stored.
        e.Graphics.DrawString("max deflection " & mchrDelta & " = " & Format(mMaxDefn, "0.000"), p1, Brushes.Black, pos_left, y_current)

        y_current = y_current + t_height
        Dim mDef As String
        If mMaxDefn <> 0 Then
            ' For example, US units with mSpan 20 and mMaxDefn 0.5 give 240/0.5 = 480, printed as
            ' "480.0". Ratios above 2000 print as "> 2000", and zero deflection prints "inf."
            ' instead of dividing by zero.
            If mSpan * span_divisor / mMaxDefn > 2000 Then
                mDef = "Span/" & mchrDelta & " > 2000 "
            Else
                mDef = "Span/" & mchrDelta & " = " & (mSpan * span_divisor / mMaxDefn).ToString("0.0")
            End If
        Else
            mDef = "Span/" & mchrDelta & " = inf."
        End If
        e.Graphics.DrawString(mDef, p1, Brushes.Black, pos_left, y_current)

        ' Every diagram uses this box: 40% of the printable width wide and a quarter of that high.
        rect.Width = 0.4 * e.MarginBounds.Width
        rect.Height = rect.Width / 4
        rect.X = pos_4

        rect.Y = y_current
        e.Graphics.DrawImage(CombinationsBMP(rect.Width, rect.Height, True, True, True), rect)

        y_current = y_current + rect.Height
        y_current = y_current + 3 * t_height

        '*** Shear Force diagram
        y_save = y_current
        ' Printed before ShearForceBMP runs below, so this is the mMaxSF left by the previous
        ' shear drawing.
        e.Graphics.DrawString("Max shear force = " & Format(mMaxSF, "0.00"), p1, Brushes.Black, pos_left, y_current)

        y_current = y_current + t_height

        Dim mVal As String
        ' The printed position is mapped as on screen, index 1 to 0 and index i_points to mSpan.
        ' The values come from the same index as the on-screen cursor.
        mVal = "Shear at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(SF_tot(hsc_cursor.Value), "0.00")

        e.Graphics.DrawString(mVal, p1, Brushes.Black, pos_left, y_current)
        ' The end labels and values sit at the vertical middle of the diagram, to the left of it
        ' at pos_3 and just past its right edge.
        y_current = y_save + rect.Height / 2
        e.Graphics.DrawString("R1", p1, Brushes.Black, pos_3, y_current)
        e.Graphics.DrawString(" R2", p1, Brushes.Black, rect.X + rect.Width, y_current)

        y_current = y_current + t_height
        ' The end shears are read from the first and last points of SF_tot.
        e.Graphics.DrawString(Format(SF_tot(1), "0.00"), p1, Brushes.Black, pos_3, y_current)
        e.Graphics.DrawString(Format(SF_tot(i_points), "0.00"), p1, Brushes.Black, rect.X + rect.Width, y_current)

        rect.Y = y_save
        e.Graphics.DrawImage(ShearForceBMP(rect.Width, rect.Height, True), rect)

        y_current = y_current + rect.Height
        y_current = y_current + 3 * t_height

        '*** Bending Moment diagram
        y_save = y_current
        ' As with shear, mMaxBM comes from the previous moment drawing, since BendingMomentBMP
        ' runs only further down.
        e.Graphics.DrawString("Max moment = " & Format(mMaxBM, "0.00"), p1, Brushes.Black, pos_left, y_current)
        y_current = y_current + t_height


        mVal = "Moment at " & Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & Format(mBMplot * BM_tot(hsc_cursor.Value), "0.00")
        e.Graphics.DrawString(mVal, p1, Brushes.Black, pos_left, y_current)

        y_current = y_save + rect.Height / 2
        ' The end moments take the mBMplot sign, as the moment diagram does.
        e.Graphics.DrawString(Format(mBMplot * BM_tot(1), "0.00"), p1, Brushes.Black, pos_3, y_current)
        e.Graphics.DrawString(Format(mBMplot * BM_tot(i_points), "0.00"), p1, Brushes.Black, rect.X + rect.Width, y_current)

        rect.Y = y_save
        ' With its defaults this also draws the deflected shape, refreshing mMaxBM, max_mom_loc
        ' and mMaxDefn for later use.
        e.Graphics.DrawImage(BendingMomentBMP(rect.Width, rect.Height, True), rect)

        ' The footers are placed four text lines above the bottom margin, whatever the height of
        ' the content above.
        y_current = e.MarginBounds.Bottom - (4 * t_height)
        e.Graphics.DrawString(Footer1, p1, Brushes.Black, pos_left, y_current)
        y_current = y_current + t_height
        e.Graphics.DrawString(Footer2, p1, Brushes.Black, pos_left, y_current)
        y_current = y_current + t_height
        e.Graphics.DrawString(Footer3, p1, Brushes.Black, pos_left, y_current)

    End Sub

End Class
