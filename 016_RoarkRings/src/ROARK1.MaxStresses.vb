' Fills the moments grid, works out peak stresses in a ring stiffener, sets the default 5-degree
' point layout, and draws load arrows on the ring picture. Every routine shares module-level
' arrays: SetDefaultVariables sizes the force, stress and node arrays from no_points, the analysis
' fills axial_tot, moment_tot, shear_tot and their _e twins, and get_max_stresses turns those into
' per-point stresses and signed peaks shown on a form. Main must run first, because it sets mPi,
' creates gcRing and then calls SetDefaultVariables. A_2D selects between the node-based layout
' (indices 1 to no_points) and the angle-step layout (indices from 0).
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports System.IO

Partial Module ROARK1

    ' Version Properties

    Sub LoadMomentsGrid()
        ' Populate the moments grid

        Dim ChartRow As Short
        Dim text_s, text_moment, text_axial, text_shear As String
        Dim text_moment_144, text_axial_144, text_shear_144 As String
        Dim col As System.Windows.Forms.DataGridViewColumn

        ' With the default 5-degree step, no_points is 72, so no_rows is 73 and the 2D loop covers
        ' rows 1 to 72.
        Dim no_rows As Integer = no_points + 1

        With frm_view_mom.grdMoments
            .RowHeadersVisible = False

            ' The 2D layout shows two sets of moment, axial and shear values per angle; the other
            ' layout shows one set.
            If A_2D Then
                .ColumnCount = 7
                .Columns(0).Name = "Angle"
                .Columns(1).Name = "moment_s"
                .Columns(2).Name = "axial_s"
                .Columns(3).Name = "shear_s"
                .Columns(4).Name = "moment_e"
                .Columns(5).Name = "axial_e"
                .Columns(6).Name = "shear_e"

                .Columns(0).Width = 40
                .Columns(1).Width = 60
                .Columns(2).Width = 60
                .Columns(3).Width = 60
                .Columns(4).Width = 60
                .Columns(5).Width = 60
                .Columns(6).Width = 60

                ' Only the wider 2D grid resizes the form, to 10 percent more than the grid width.
                frm_view_mom.Width = CInt(1.1 * frm_view_mom.grdMoments.Width)
            Else
                .ColumnCount = 4
                .Columns(0).Name = "Angle"
                .Columns(1).Name = "moment"
                .Columns(2).Name = "axial"
                .Columns(3).Name = "shear"

                .Columns(0).Width = 40
                .Columns(1).Width = 60
                .Columns(2).Width = 60
                .Columns(3).Width = 60
            End If

            ' Sorting is turned off on every column so the rows keep their angle order.
            For Each col In .Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Called after the columns are named and sized, so it sees the final column set.
            Call DGV_ColumnHeaders(frm_view_mom.grdMoments)

            ' Each 2D row reads the angle in degrees from column 2 of gNode_Numbers for the same
            ' index.
            If A_2D Then
                For ChartRow = 1 To no_rows - 1
                    text_s = Format(gNode_Numbers(ChartRow, 2), "0")

                    ' The _e values sit one index behind the node, and the zero-degree node takes
                    ' the last one instead. For example, with 72 points, row 1 (0 degrees) uses
                    ' index 72 and row 2 (5 degrees) uses index 1.
                    If gNode_Numbers(ChartRow, 2) = 0 Then
                        text_moment_144 = Format(moment_tot_e(no_points) / 1000, "###0.00")
                        text_axial_144 = Format(axial_tot_e(no_points), "###0.0")
                        text_shear_144 = Format(shear_tot_e(no_points), "###0.0")

                        text_moment = Format(moment_tot(ChartRow) / 1000, "###0.00")
                        text_axial = Format(axial_tot(ChartRow), "###0.0")
                        text_shear = Format(shear_tot(ChartRow), "###0.0")

                    Else
                        text_moment_144 = Format(moment_tot_e(ChartRow - 1) / 1000, "###0.00")
                        text_axial_144 = Format(axial_tot_e(ChartRow - 1), "###0.0")
                        text_shear_144 = Format(shear_tot_e(ChartRow - 1), "###0.0")

                        text_moment = Format(moment_tot(ChartRow) / 1000, "###0.00")
                        text_axial = Format(axial_tot(ChartRow), "###0.0")
                        text_shear = Format(shear_tot(ChartRow), "###0.0")

                    End If

                    With .Rows
                        ' Rows go in at ChartRow - 1, so grid rows run from 0 to no_points - 1.
                        ' The three _e values fill columns 1 to 3, and the plain totals fill
                        ' columns 4 to 6.
                        .Insert((ChartRow - 1), text_s, text_moment_144, text_axial_144, text_shear_144, text_moment, text_axial, text_shear)
                    End With
                Next ChartRow

            Else
                For ChartRow = 0 To no_points - 1
                    ' The angle comes from the step instead of the node table. With step_phase
                    ' equal to 2π/72, row 3 shows 15.
                    text_s = Format(ChartRow * step_phase * 180.0# / mPi, "##0")

                    ' Moments are divided by 1000 and shown with two decimals. Axial and shear
                    ' keep one decimal.
                    text_moment = Format(moment_tot(ChartRow) / 1000, "###0.00")
                    text_axial = Format(axial_tot(ChartRow), "###0.0")
                    text_shear = Format(shear_tot(ChartRow), "###0.0")

                    With .Rows
                        .Insert(ChartRow, text_s, text_moment, text_axial, text_shear)
                    End With
                Next ChartRow
            End If
        End With

    End Sub

    ''' <summary>
    ''' For each point, turns the force totals into axial, bending, combined and shear stresses and
    ''' stores them in the f_ arrays. It keeps the signed value with the largest magnitude for each
    ''' peak, shows the peaks on a form, and then finds the force and deflection peaks.
    ''' </summary>
    Sub get_max_stresses()

        'the max stress will be the addition of outer and axial or inner and axial
        'something between either the inner or outer or the average of a range

        Dim it As Short
        Dim col_index As Short
        ' These local maxima start at zero on each call, so the deflection peaks come only from
        ' this call's arrays.
        Dim max_fbc_ As Double
        Dim max_dx_ As Double
        Dim max_dy_ As Double

        ' A zero or negative centroid radius stops the routine before any maximum is reset, so the
        ' labels keep their old values.
        If gcRing.RadiusToCentroid <= 0 Then Exit Sub

        max_fa = 0.0#
        max_fb = 0.0#
        max_comb = 0.0#
        max_fv = 0.0#

        max_axial = 0.0#
        max_moment = 0.0#
        max_shear = 0
        max_torsion = 0.0#

        Dim loop_start, loop_end As Short
        ' The 2D layout starts at index 1, while the other starts at 0. Both end at no_points,
        ' which is within the bounds SetDefaultVariables gives.
        If A_2D Then
            loop_start = 1
            loop_end = no_points
        Else
            loop_start = 0
            loop_end = no_points
        End If

        For it = loop_start To loop_end
            If A_2D Then
                ' In the 2D layout, the moments are negated and multiplied by 1000 in place, so
                ' each call changes the stored totals again. The later peak search and
                ' LoadMomentsGrid both read the changed values.
                moment_tot(it) = -moment_tot(it) * 1000.0#
                moment_tot_e(it) = -moment_tot_e(it) * 1000.0#
            End If

            Dim cr As cRingStiffener = gcRing

            ' Axial stress is the same for both faces, so the _e and _s copies just reuse fa.
            Dim fa As Double = axial_tot(it) * 1000 / cr.AreaForAxialLoad
            Dim fa_e As Double = fa
            Dim fa_s As Double = fa

            ' The curved-beam factor scales the plain M/Z stress. For moment_tot, the outer face
            ' takes the negative sign and the inner face the positive one. The _e moments use the
            ' opposite signs.
            Dim fb_outer As Double = -cr.CurvedBeamKouter * moment_tot(it) * 1000 / cr.ElasticModZOuter
            Dim fb_inner As Double = cr.CurvedBeamKinner * moment_tot(it) * 1000 / cr.ElasticModZInner
            Dim fb_outer_e As Double = cr.CurvedBeamKouter * moment_tot_e(it) * 1000 / cr.ElasticModZOuter
            Dim fb_inner_e As Double = -cr.CurvedBeamKinner * moment_tot_e(it) * 1000 / cr.ElasticModZInner
            Dim fb As Double
            Dim fb_e As Double

            'Find max shear stress

            Dim tau As Double = 0
            ' The shear stress is the product with the largest magnitude, taken over column 2 of
            ' the inner flange, web and outer flange factor tables, with its sign kept. For
            ' example, factors 0.2 and -0.5 with a shear of 3 give 600 and -1500, so tau is -1500.
            For col_index = 1 To UBound(cr.StressFactorsInnerFlange, 1)
                If Math.Abs(cr.StressFactorsInnerFlange(col_index, 2) * 1000 * shear_tot(it)) > Math.Abs(tau) Then
                    tau = cr.StressFactorsInnerFlange(col_index, 2) * 1000 * shear_tot(it)
                End If
            Next col_index

            For col_index = 1 To UBound(cr.StressFactorsWeb, 1)
                If Math.Abs(cr.StressFactorsWeb(col_index, 2) * 1000 * shear_tot(it)) > Math.Abs(tau) Then
                    tau = cr.StressFactorsWeb(col_index, 2) * 1000 * shear_tot(it)
                End If
            Next col_index

            For col_index = 1 To UBound(cr.StressFactorsOuterFlange, 1)
                If Math.Abs(cr.StressFactorsOuterFlange(col_index, 2) * 1000 * shear_tot(it)) > Math.Abs(tau) Then
                    tau = cr.StressFactorsOuterFlange(col_index, 2) * 1000 * shear_tot(it)
                End If
            Next col_index

            cr = Nothing

            Dim inner_shear As Double = tau
            Dim outer_shear As Double = tau

            ' When the magnitudes are equal, the inner-face value wins. The same tie rule holds in
            ' each comparison below.
            If Math.Abs(fb_outer) > Math.Abs(fb_inner) Then
                fb = fb_outer
            Else
                fb = fb_inner
            End If

            If Math.Abs(fb_outer_e) > Math.Abs(fb_inner_e) Then
                fb_e = fb_outer_e
            Else
                fb_e = fb_inner_e
            End If

            If Math.Abs(fb) > Math.Abs(fb_e) Then
                max_fbc_ = fb
            Else
                max_fbc_ = fb_e
            End If

            ' Each side's combined stress adds axial to the larger-magnitude face. For example, fa
            ' = 10, fb_outer = -30 and fb_inner = 25 give -20 and 35, so comb_top is 35.
            Dim outer_top As Double = fa + fb_outer
            Dim inner_top As Double = fa + fb_inner
            Dim comb_top As Double

            If Math.Abs(outer_top) > Math.Abs(inner_top) Then
                comb_top = outer_top
            Else
                comb_top = inner_top
            End If

            Dim outer_bot As Double = fa + fb_outer_e
            Dim inner_bot As Double = fa + fb_inner_e
            Dim comb_bot As Double

            If Math.Abs(outer_bot) > Math.Abs(inner_bot) Then
                comb_bot = outer_bot
            Else
                comb_bot = inner_bot
            End If

            Dim comb_max As Double

            If Math.Abs(comb_top) > Math.Abs(comb_bot) Then
                comb_max = comb_top
            Else
                comb_max = comb_bot
            End If

            ' The running peaks keep their signs. A value replaces the stored one only when its
            ' magnitude is strictly larger.
            If Math.Abs(fa_s) > Math.Abs(max_fa) Then max_fa = fa_s
            If Math.Abs(max_fbc_) > Math.Abs(max_fb) Then max_fb = max_fbc_
            If Math.Abs(comb_max) > Math.Abs(max_comb) Then max_comb = comb_max
            If Math.Abs(outer_shear) > Math.Abs(max_fv) Then max_fv = outer_shear

            ' These per-point arrays keep the plain-moment results, and the _e arrays below keep
            ' the results from the _e moments.
            f_ax_(it) = fa
            f_bo_(it) = fb_outer
            f_bi_(it) = fb_inner
            f_v_(it) = tau
            f_axbo_(it) = fa + fb_outer
            f_axbi_(it) = fa + fb_inner
            ' f_comb_ stores the combined value for the plain moment only, and f_comb_e stores the
            ' value for the _e moment.
            f_comb_(it) = comb_top

            f_ax_e(it) = fa_e
            f_bo_e(it) = fb_outer_e
            f_bi_e(it) = fb_inner_e
            f_v_e(it) = inner_shear
            f_axbo_e(it) = fa_e + fb_outer_e
            f_axbi_e(it) = fa_e + fb_inner_e
            f_comb_e(it) = comb_bot
        Next it

        ' The stress peaks go to the forces form in 2D mode and to the geometry form otherwise,
        ' each with two decimals.
        If A_2D Then
            frm_calc_forces.lbl_max_fa.Text = Format(max_fa, "####0.00")
            frm_calc_forces.lbl_max_fb.Text = Format(max_fb, "####0.00")
            frm_calc_forces.lbl_max_comb.Text = Format(max_comb, "####0.00")
            frm_calc_forces.lbl_max_fv.Text = Format(max_fv, "####0.00")
        Else
            frm_geometry.lbl_max_fa.Text = Format(max_fa, "####0.00")
            frm_geometry.lbl_max_fb.Text = Format(max_fb, "####0.00")
            frm_geometry.lbl_max_comb.Text = Format(max_comb, "####0.00")
            frm_geometry.lbl_max_fv.Text = Format(max_fv, "####0.00")
        End If

        ' When array_count is zero, as SetDefaultVariables leaves it, the force and deflection
        ' peaks are not updated.
        If array_count = 0 Then Exit Sub

        For it = loop_start To loop_end
            If Math.Abs(axial_tot(it)) > Math.Abs(max_axial) Then max_axial = axial_tot(it)
            If Math.Abs(moment_tot(it)) > Math.Abs(max_moment) Then max_moment = moment_tot(it)
            ' One moment peak covers both the plain and the _e moments.
            If Math.Abs(moment_tot_e(it)) > Math.Abs(max_moment) Then max_moment = moment_tot_e(it)
            If Math.Abs(shear_tot(it)) > Math.Abs(max_shear) Then max_shear = shear_tot(it)
            If Math.Abs(torsion_tot(it)) > Math.Abs(max_torsion) Then max_torsion = torsion_tot(it)
        Next it

        If A_2D Then
            For it = 1 To no_points
                If Math.Abs(delta_x(it)) > Math.Abs(max_dx_) Then max_dx_ = delta_x(it)
                If Math.Abs(delta_y(it)) > Math.Abs(max_dy_) Then max_dy_ = delta_y(it)
            Next it

            ' max_delta is whichever of the x and y peaks has the larger magnitude, with its sign
            ' kept. The y value wins a tie.
            If Math.Abs(max_dx_) > Math.Abs(max_dy_) Then
                max_delta = max_dx_
            Else
                max_delta = max_dy_
            End If
        End If

        ' max_moment is divided by 1000 here, which undoes the in-place 2D scaling applied above.
        max_moment_kNm = max_moment / 1000
    End Sub

    ''' <summary>
    ''' Resets the point layout and sizes every shared array to match it. It must run before any
    ''' routine that indexes those arrays.
    ''' </summary>
    Sub SetDefaultVariables()
        array_count = 0

        ReDim comb_(24, 6)

        Dim int_ As Short
        Dim step_size As Short = 5

        ' A 5-degree step gives 72 points, and step_phase is then 2π/72 radians.
        no_points = Int(360 / step_size)
        step_phase = 2.0# * mPi / no_points

        frm_Main.txt_degrees.Text = step_size

        ' The node table has 2*no_points + 1 rows. Column 1 holds node numbers and column 2 holds
        ' angles in degrees.
        ReDim gNode_Numbers(2 * no_points + 1, 2)
        ReDim gMember_Array(no_points, 2)

        ' Rows 1 to 72 are numbered 1 to 72, and rows 73 to 145 are numbered 1 to 73 again. The
        ' angle is (row - 1) times 5, so it runs from 0 to 720.
        For int_ = 1 To 2 * no_points + 1
            If int_ <= no_points Then
                gNode_Numbers(int_, 1) = int_
            Else
                gNode_Numbers(int_, 1) = int_ - no_points
            End If

            If int_ = 1 Then
                gNode_Numbers(int_, 2) = 0.0#
            Else
                gNode_Numbers(int_, 2) = (int_ - 1) * step_phase * 180.0# / mPi
            End If
        Next int_

        ' The last row is set back to node 1, which closes the second lap onto the first node.
        gNode_Numbers(2 * no_points + 1, 1) = 1

        ReDim f_ax_(no_points)
        ReDim f_bo_(no_points)
        ReDim f_bi_(no_points)
        ReDim f_v_(no_points)
        ReDim f_axbo_(no_points)
        ReDim f_axbi_(no_points)
        ReDim f_comb_(no_points)

        ReDim f_ax_e(no_points)
        ReDim f_bo_e(no_points)
        ReDim f_bi_e(no_points)
        ReDim f_v_e(no_points)
        ReDim f_axbo_e(no_points)
        ReDim f_axbi_e(no_points)
        ReDim f_comb_e(no_points)

        ' The force and deflection totals get one more slot than the stress arrays, so index
        ' no_points + 1 is valid for them.
        ReDim axial_tot(no_points + 1)
        ReDim moment_tot(no_points + 1)
        ReDim shear_tot(no_points + 1)
        ReDim torsion_tot(no_points)

        ReDim axial_tot_e(no_points + 1)
        ReDim moment_tot_e(no_points + 1)
        ReDim shear_tot_e(no_points + 1)

        ReDim delta_x(no_points + 1)
        ReDim delta_y(no_points + 1)
        ReDim delta_z(no_points + 1)
    End Sub

    ''' <summary>
    ''' Runs at startup. It sets mPi before anything else, because SetDefaultVariables and the
    ''' drawing routines use it.
    ''' </summary>
    Public Sub Main()

        ' The following code was added by Visual Basic No-Cost Security Check Software (V1.12)
        mPi = Math.PI

        Dim blnLicensed As Boolean = False

        SecurityCheck(blnLicensed)
        ' If the licence check does not pass, End stops the application at once.
        If Not blnLicensed Then
            End
        Else
            ' Set user id and days remaining to be accessed through the registration dialog box
            mRegisteredUser = modSecurityCheck.RegisteredUser
            mDaysRemaining = modSecurityCheck.DaysRemaining

            ' The licence details are passed to the main form only when the licence data file is
            ' present.
            If System.IO.File.Exists(LicenceDataFileName) Then
                frm_Main.Client = Client
                frm_Main.LicenceDataFileName = LicenceDataFileName
            End If
        End If

        ' End of section added by Visual Basic No-Cost Security Check Software (V1.12)

        ' Version Properties
        mAppName = My.Application.Info.ProductName
        ' Builds the version string from all four version parts, in the form
        ' Major.Minor.Build.Revision.
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppAboutMessage = " "
        ' The help file is expected in the folder the application started from.
        mAppHelpFileName = Application.StartupPath & "\roarkrings.chm"

        gcRing = New cRingStiffener
        gcRingStiffeners = New Collection

        ' Called last, because it writes to frm_Main and needs mPi to be set.
        SetDefaultVariables()
    End Sub

    ''' <summary>
    ''' Draws a labelled load arrow at the angle set by Phase, plus a fan of tick lines spread
    ''' symmetrically around it. The sign of w decides whether these are drawn inside or outside the
    ''' ring of the given radius. All offsets scale with the width of sz, so a width of 400 gives
    ''' offsets of 10, 60 and 30.
    ''' </summary>
    Sub picture_12(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)

        Dim a, b, c, d As Single
        Dim w_offset As Single = 0.025 * sz.Width
        Dim x_offset As Single = 0.15 * sz.Width

        Dim offset As Single = 0.075 * sz.Width
        Dim a_offset As Single = 0.015 * sz.Width
        Dim y_offset As Single = 2 * a_offset

        Dim alpha, beta_, delta As Double
        Dim convert_angle_value As Double
        Dim i As Short

        ' Angles are measured from the top of the picture. Every y coordinate is negated, because
        ' screen y grows downward.
        beta_ = -Phase + mPi / 2

        ' If w is zero or positive, the arrow lies inside the ring and the ticks point outward. If
        ' w is negative, both are reversed. The value of w is drawn at the far end of the arrow.
        If w >= 0 Then
            a = (radius - w_offset) * Math.Cos(beta_ + mPi)
            b = -(radius - w_offset) * Math.Sin(beta_ + mPi)
            c = (radius - x_offset) * Math.Cos(beta_ + mPi)
            d = -(radius - x_offset) * Math.Sin(beta_ + mPi)
        Else
            a = (radius + w_offset) * Math.Cos(beta_ + mPi)
            b = -(radius + w_offset) * Math.Sin(beta_ + mPi)
            c = (radius + x_offset) * Math.Cos(beta_ + mPi)
            d = -(radius + x_offset) * Math.Sin(beta_ + mPi)
        End If

        g.DrawLine(pen, a, b, c, d)
        g.DrawString(w, txtFont, Brushes.Black, c, d)

        ' The tick fan spans 2(π - Theta), centred on the arrow angle. A wider span gets more
        ' ticks: 3, 5, 9 or 11. For example, Theta = 3π/4 gives a span of π/2, which means 5 ticks
        ' spaced π/8 apart.
        delta = 2 * (mPi - Theta)
        If delta <= mPi / 4 Then
            convert_angle_value = 3
        ElseIf delta > mPi / 4 And delta <= mPi / 2 Then
            convert_angle_value = 5
        ElseIf delta > mPi / 2 And delta <= mPi Then
            convert_angle_value = 9
        Else
            convert_angle_value = 11
        End If

        alpha = delta / (convert_angle_value - 1)

        For i = 0 To convert_angle_value - 1
            If w >= 0 Then
                a = (radius + offset) * Math.Cos(beta_ + Theta + i * alpha)
                b = -(radius + offset) * Math.Sin(beta_ + Theta + i * alpha)
                c = radius * Math.Cos(beta_ + Theta + i * alpha)
                d = -radius * Math.Sin(beta_ + Theta + i * alpha)
            Else
                a = (radius - offset) * Math.Cos(beta_ + Theta + i * alpha)
                b = -(radius - offset) * Math.Sin(beta_ + Theta + i * alpha)
                c = radius * Math.Cos(beta_ + Theta + i * alpha)
                d = -radius * Math.Sin(beta_ + Theta + i * alpha)
            End If
            g.DrawLine(pen, c, d, a, b)
        Next i
    End Sub

    ''' <summary>
    ''' Takes the same arguments and draws the same figure as picture_12, step for step.
    ''' </summary>
    Sub picture_1220(ByVal g As Graphics, ByVal pen As Pen, ByVal txtFont As Font, ByVal radius As Double, ByRef sz As SizeF, ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)

        Dim a, b, c, d As Single
        Dim w_offset As Single = 0.025 * sz.Width
        Dim x_offset As Single = 0.15 * sz.Width

        Dim offset As Single = 0.075 * sz.Width
        Dim a_offset As Single = 0.015 * sz.Width
        Dim y_offset As Single = 2 * a_offset

        Dim alpha, beta_, delta As Double
        Dim convert_angle_value As Double
        Dim i As Short

        beta_ = -Phase + mPi / 2

        If w >= 0 Then
            a = (radius - w_offset) * Math.Cos(beta_ + mPi)
            b = -(radius - w_offset) * Math.Sin(beta_ + mPi)
            c = (radius - x_offset) * Math.Cos(beta_ + mPi)
            d = -(radius - x_offset) * Math.Sin(beta_ + mPi)
        Else
            a = (radius + w_offset) * Math.Cos(beta_ + mPi)
            b = -(radius + w_offset) * Math.Sin(beta_ + mPi)
            c = (radius + x_offset) * Math.Cos(beta_ + mPi)
            d = -(radius + x_offset) * Math.Sin(beta_ + mPi)
        End If

        g.DrawLine(pen, a, b, c, d)
        g.DrawString(w, txtFont, Brushes.Black, c, d)

        ' The span and tick count follow the same thresholds. Theta = π gives a span of zero, so
        ' all 3 ticks land on the same angle.
        delta = 2 * (mPi - Theta)
        If delta <= mPi / 4 Then
            convert_angle_value = 3
        ElseIf delta > mPi / 4 And delta <= mPi / 2 Then
            convert_angle_value = 5
        ElseIf delta > mPi / 2 And delta <= mPi Then
            convert_angle_value = 9
        Else
            convert_angle_value = 11
        End If

        alpha = delta / (convert_angle_value - 1)

        For i = 0 To convert_angle_value - 1
            If w >= 0 Then
                a = (radius + offset) * Math.Cos(beta_ + Theta + i * alpha)
                b = -(radius + offset) * Math.Sin(beta_ + Theta + i * alpha)
                c = radius * Math.Cos(beta_ + Theta + i * alpha)
                d = -radius * Math.Sin(beta_ + Theta + i * alpha)
            Else
                a = (radius - offset) * Math.Cos(beta_ + Theta + i * alpha)
                b = -(radius - offset) * Math.Sin(beta_ + Theta + i * alpha)
                c = radius * Math.Cos(beta_ + Theta + i * alpha)
                d = -radius * Math.Sin(beta_ + Theta + i * alpha)
            End If
            g.DrawLine(pen, c, d, a, b)
        Next i
    End Sub

End Module
