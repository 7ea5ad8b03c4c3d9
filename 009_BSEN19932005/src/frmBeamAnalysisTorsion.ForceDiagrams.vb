' Handles load-type and support choices, draws the shear, moment and deflection diagrams, and
' prints the torsion-beam report. Clicking a load image sets mLoadType and mLoadKey and changes
' which input boxes and unit labels show. Changing either end condition sets ec_start or ec_end
' and calls Recalculate_All once loads exist. The drawing functions read the shared arrays SF_tot,
' BM_tot and delta_tot over stations 1 to i_points, and they refresh mMaxSF, mMaxBM and mMaxDefn
' as they go. Printing sends each PrintPage to the full or summary layout, and the full layout
' prints those maxima before it redraws the diagrams, so it shows values from the last drawing.
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Friend Class frmBeamAnalysisTorsion
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Point load needs one magnitude (P, in the second input row) and one distance a. mLoadKey 1
	''' here, 3 for UDL and 4 for trapezoid are the same codes PrintLoadData branches on in loadcomb
	''' column 2.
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
		' A unit system other than US or UK leaves the unit label text as it was.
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
	''' Trapezoid is the only load type that shows both magnitude rows and both distances. The first
	''' row is labelled w2 and the second w1, and focus goes to the first row.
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
	''' UDL uses one intensity w in the second row, from distance a to distance b.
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
	''' Builds the tab-separated one-line summary in load_info from the current input fields, each
	''' value to one decimal place. P, W and M all come from mLoad_w2; only the trapezoid also uses
	''' mLoad_w1. Any other mLoadType leaves load_info unchanged.
	''' </summary>
	Private Sub input_loads()

		Select Case mLoadType
			Case "point"
				load_info = " P = " & VB.Format(mLoad_w2, "##0.0") & ChrW(9)
				load_info = load_info & "   a = " & VB.Format(mDist_l1, "##0.0")
			Case "udl" 'UDL
				load_info = " W = " & VB.Format(mLoad_w2, "##0.0") & ChrW(9)
				load_info = load_info & "   a = " & VB.Format(mDist_l1, "##0.0") & ChrW(9)
				load_info = load_info & "   b = " & VB.Format(mDist_l2, "##0.0")
			Case "trap" 'Trap
				load_info = " W1 = " & VB.Format(mLoad_w1, "##0.0") & ChrW(9)
				load_info = load_info & "W2 = " & VB.Format(mLoad_w2, "##0.0") & ChrW(9)
				load_info = load_info & "    a = " & VB.Format(mDist_l1, "##0.0") & ChrW(9)
				load_info = load_info & "    b = " & VB.Format(mDist_l2, "##0.0")
			Case "mom"
				load_info = " M  = " & VB.Format(mLoad_w2, "##0.0") & ChrW(9)
				load_info = load_info & "    a = " & VB.Format(mDist_l1, "##0.0")
		End Select
	End Sub


	''' <summary>
	''' Sends the menu item to the same close path as File &gt; Exit.
	''' </summary>
	Public Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
		mnuFileExit_Click(mnuFileExit, New System.EventArgs())
	End Sub


	''' <summary>
	''' Starts the Windows calculator with normal focus and returns without waiting for it.
	''' </summary>
	Public Sub mnuCalculator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim temp As Integer
		temp = Shell("calc.exe", AppWinStyle.NormalFocus)
	End Sub

	''' <summary>
	''' Estimates the period as 2π·√(Σ W·δ² / (g·Σ W·δ)) over all stations, using nodal_load as W
	''' and delta_tot as δ. For example, one station with W = 10, δ = 0.01 and g = 9.81 gives
	''' √(0.001/0.981) ≈ 0.0319, so the period is ≈ 0.200.
	''' </summary>
	Private Sub natural_freq()
		Dim delta_square As Double
		Dim delta_temp As Double
		Dim i As Short

		For i = 1 To i_points
			delta_square = delta_square + (nodal_load(i) * delta_tot(i) ^ 2)
			delta_temp = delta_temp + (nodal_load(i) * delta_tot(i))
		Next i

		' Either sum being zero would divide by zero or give a zero period, so the period is set
		' to 0 instead.
		If delta_temp = 0 Or delta_square = 0 Then
			period = 0
		Else
			' Abs keeps the square root real when the deflections and loads have mixed signs.
			period = 2 * CSng(System.Math.PI) * System.Math.Sqrt(Abs(delta_square) / (mGravity * Abs(delta_temp)))
		End If
	End Sub


	Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		Me.Close()
	End Sub


	''' <summary>
	''' Index 0 to 3 maps to pin, fixed, free and slide. Free shows no support image. Any other
	''' index leaves ec_end unchanged but still triggers the recalculation below.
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
		' force recalc, if existing loads
		If mLoadsExist = True Then Recalculate_All()
	End Sub

	''' <summary>
	''' Handles the left support the same way as the right-hand handler, setting ec_start and the
	''' im_ec_st_ images.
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

		' Recalculates only when loads exist, so switching supports on an empty beam does no
		' analysis.
		If mLoadsExist = True Then
			Recalculate_All()
		End If
	End Sub

	''' <summary>
	''' Draws SF_tot as a red polyline on a white bitmap whose origin sits at mid-height. As a side
	''' effect it sets mMaxSF and the max-shear label.
	''' </summary>
	Private Function ShearForceBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal DrawBorder As Boolean = False) As Bitmap
		Dim bm As Bitmap
		Dim gr As Graphics
		Dim f_mark As Font
		Dim mark_brush As SolidBrush
		Dim i As Integer
		Dim dark_gray As Pen
		Dim dark_gray_filled As SolidBrush
		Dim blue_arrow As Pen
		Dim red_line As Pen
		Dim black_line As Pen
		Dim rect As Rectangle
		Dim skale_x As Double
		Dim scalefact_z As Single
		Dim i_x1, i_x2, i_y1, i_y2 As Integer
		f_mark = New Drawing.Font("Arial", 10.0, FontStyle.Regular)
		mark_brush = New SolidBrush(System.Drawing.Color.Red)
		dark_gray = New Pen(Color.DarkGray)
		dark_gray.Width = 2.0
		dark_gray_filled = New SolidBrush(System.Drawing.Color.DarkGray)
		blue_arrow = New Pen(Color.DarkGray)
		blue_arrow.Width = 3.0
		blue_arrow.StartCap = LineCap.ArrowAnchor
		red_line = New Pen(Color.Red)
		red_line.Width = 1.0
		black_line = New Pen(Color.Black)
		black_line.Width = 1.0

		' The caller owns the returned bitmap and disposes it (PrintOutputFull wraps it in Using).
		bm = New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
		gr = Graphics.FromImage(bm)
		gr.Clear(Color.White)
		' Moving the origin to mid-height makes the zero line the horizontal axis, with negative y
		' above it.
		gr.TranslateTransform(0, hgt / 2.0)
		gr.DrawLine(black_line, 0, 0, wid, 0)
		'Setup the rectangle
		rect.Height = CInt(hgt - 2)
		rect.Width = CInt(wid - 2)
		rect.X = 0
		rect.Y = -hgt / 2

		' The border lines run from -hgt to hgt, past the bitmap edges, so they are clipped to
		' full height.
		If DrawBorder Then
			gr.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
			gr.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
		End If

		' Station i is drawn at x = i·wid/i_points, so the last station lands on the right edge.
		' For example, wid 400 and 100 points give 4 px per station, with station 1 at x = 4.
		skale_x = wid / i_points
		mMaxSF = Abs(SF_tot(1))
		For i = 1 To i_points
			If Abs(SF_tot(i)) > mMaxSF Then
				mMaxSF = Abs(SF_tot(i))
			End If
		Next i
		lbl_max_shear.Text = VB.Format(mMaxSF, "##0.00")

		' A peak below 0.0099 in size counts as no shear, which skips the plot and avoids dividing
		' by a near-zero maximum.
		If -0.0099 < mMaxSF And mMaxSF < 0.0099 Then
		Else
			' Scales the peak to 40% of the height, which stays inside the half-height above or
			' below the axis. For example, hgt 200 and mMaxSF 50 give 1.6 px per unit.
			scalefact_z = 0.4 * hgt / (mMaxSF)

			For i = 1 To i_points - 1
				i_x1 = i * skale_x
				' Negating SF_tot draws positive shear above the axis.
				i_y1 = -SF_tot(i) * scalefact_z
				i_x2 = (i + 1) * skale_x
				i_y2 = -SF_tot(i + 1) * scalefact_z
				gr.DrawLine(red_line, i_x1, i_y1, i_x2, i_y2)
			Next i
		End If
		ShearForceBMP = bm
	End Function

	''' <summary>
	''' Draws BM_tot the same way as the shear diagram, but with positive moment below the axis. It
	''' then optionally overlays the deflected shape and sets mMaxBM, max_mom_loc and the max-moment
	''' label.
	''' </summary>
	Private Function BendingMomentBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal DrawBorder As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = True) As Bitmap
		Dim bm As Bitmap
		Dim gr As Graphics
		Dim f_mark As Font
		Dim mark_size, defn_mark_size As Single
		Dim mark_brush As SolidBrush
		Dim i As Integer
		Dim grey_line As Pen
		Dim grey_solid As SolidBrush
		Dim blue_arrow As Pen
		Dim black_line, red_line As Pen
		Dim rect As Rectangle
		Dim skale_x As Double
		Dim scalefact_z As Single
		Dim i_x1, i_x2, i_y1, i_y2 As Integer
		f_mark = New Drawing.Font("Arial", 10.0, FontStyle.Regular)
		mark_brush = New SolidBrush(System.Drawing.Color.Red)
		grey_line = New Pen(Color.DarkGray)
		grey_line.Width = 2.0
		grey_solid = New SolidBrush(System.Drawing.Color.DarkGray)
		blue_arrow = New Pen(Color.DarkGray)
		blue_arrow.Width = 3.0
		blue_arrow.StartCap = LineCap.ArrowAnchor
		black_line = New Pen(Color.Black)
		black_line.Width = 1.0
		red_line = New Pen(Color.Red)
		red_line.Width = 0.0

		bm = New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
		gr = Graphics.FromImage(bm)
		gr.Clear(Color.White)
		gr.TranslateTransform(0, hgt / 2.0)
		gr.DrawLine(black_line, 0, 0, wid, 0)
		'Setup the rectangle
		rect.Height = CInt(hgt - 2)
		rect.Width = CInt(wid - 2)
		rect.X = 0
		rect.Y = -hgt / 2

		If DrawBorder Then
			gr.DrawLine(Pens.Black, 0, -hgt, 0, hgt)
			gr.DrawLine(Pens.Black, wid - 2, -hgt, wid - 2, hgt)
		End If

		mark_size = 0.1 * wid
		defn_mark_size = 0.1 * hgt
		skale_x = wid / i_points

		' Multiplies BM_tot itself by mBMplot, so everything that reads BM_tot after this call,
		' including the printed moments, sees the scaled values.
		For i = 1 To i_points
			BM_tot(i) = mBMplot * BM_tot(i)
		Next i
		max_mom_loc = 1
		mMaxBM = Abs(BM_tot(1))
		' The strict comparison keeps the first station where the largest size occurs in
		' max_mom_loc.
		For i = 1 To i_points
			If Abs(BM_tot(i)) > mMaxBM Then
				mMaxBM = Abs(BM_tot(i))
				max_mom_loc = i
			End If
		Next i
		lbl_max_moment.Text = VB.Format(mMaxBM, "##0.00")

		'If all BM = 0 then
		If -0.0099 < mMaxBM And mMaxBM < 0.0099 Then
		Else
			' Uses the same 40%-of-height scaling as the shear diagram, and the threshold check
			' above rules out dividing by zero.
			scalefact_z = 0.4 * hgt / (mMaxBM)

			For i = 1 To i_points - 1
				i_x1 = i * skale_x
				' Without negation, a positive moment plots downward because the y axis points
				' down.
				i_y1 = BM_tot(i) * scalefact_z
				i_x2 = (i + 1) * skale_x
				i_y2 = BM_tot(i + 1) * scalefact_z
				gr.DrawLine(red_line, i_x1, i_y1, i_x2, i_y2)
			Next i
		End If
		' Drawn on the same Graphics and scaled to the same stations, so the deflection lines up
		' with the moment curve.
		If blnDrawDeflectedShape Then
			DrawDeflectedShape(wid, hgt, skale_x, gr)
		End If
		BendingMomentBMP = bm
	End Function
	''' <summary>
	''' Sets mMaxDefn to the largest size in delta_tot and draws the deflection in blue, scaled so
	''' the peak reaches a quarter of the height.
	''' </summary>
	Private Sub DrawDeflectedShape(ByVal wid As Single, ByVal hgt As Single, ByVal skalex As Single, ByVal g As Graphics)
		Dim scaley As Single
		Dim i As Integer
		mMaxDefn = Abs(delta_tot(1))
		For i = 1 To i_points
			If Abs(delta_tot(i)) > mMaxDefn Then mMaxDefn = Abs(delta_tot(i))
		Next
		' Any exception while scaling or drawing, for example with a zero maximum deflection, is
		' swallowed, so the moment bitmap is still returned.
		Try
			scaley = 0.25 * hgt / mMaxDefn
			' Step 2 draws only the segments that start at odd stations (1–2, 3–4, …), so the
			' curve appears as a dashed line.
			For i = 1 To i_points - 1 Step 2

				g.DrawLine(Pens.Blue, i * skalex, CSng(delta_tot(i) * scaley), (i + 1) * skalex, CSng(delta_tot(i + 1) * scaley))
			Next i
		Catch
		End Try

	End Sub
	''' <summary>
	''' Asks for a printer, then either previews or prints one document. Cancelling the dialog
	''' returns without printing.
	''' </summary>
	Private Sub PrintOutputReport()
		Dim docToPrint As New Drawing.Printing.PrintDocument
		'Set the printer name
		docToPrint.PrintController = New StandardPrintController
		' StandardPrintController, set just above, prints without the default progress dialog.
		If dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
			docToPrint.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
			' The margins are in hundredths of an inch, with extra room on the left.
			' OriginAtMargins puts graphics coordinate (0,0) at the margin corner.
			docToPrint.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 10, 10)
			docToPrint.OriginAtMargins = True
		Else
			docToPrint = Nothing
			Exit Sub
		End If

		' PrintOutput must be attached before preview or Print, because both render pages only
		' through this event.
		AddHandler docToPrint.PrintPage, AddressOf PrintOutput

		' ShowDialog is modal, so the handler is removed only after the preview window closes.
		If mIsPrintPreview Then
			PrintPreviewDialog1.Document = docToPrint
			PrintPreviewDialog1.UseAntiAlias = True
			PrintPreviewDialog1.WindowState = FormWindowState.Maximized
			PrintPreviewDialog1.ShowDialog()
		Else
			docToPrint.Print()
		End If

		RemoveHandler docToPrint.PrintPage, AddressOf PrintOutput
	End Sub
	''' <summary>
	''' Chooses the page layout from mPrintFull. No layout sets HasMorePages, so each job is a
	''' single page.
	''' </summary>
	Private Sub PrintOutput(ByVal sender As Object, ByVal e As PrintPageEventArgs)
		If mPrintFull Then
			PrintOutputFull(e)
		Else
			PrintOutputSummary(e)
		End If

	End Sub

	''' <summary>
	''' Lays out a single page: the header, section and span data, the load table, then deflection,
	''' shear and moment blocks, each with a diagram in the right-hand column, and finally the
	''' footers.
	''' </summary>
	Private Sub PrintOutputFull(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		' The ten x positions split the printable width into equal tenths and serve as column
		' stops.
		Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
		Dim MarginLeft As Integer = e.MarginBounds.X
		Dim myBodyFont, myBoldFont As Font
		Dim lineHeight As Single
		Dim kFactor As Double
		Dim mySize As SizeF
		Dim myRect As RectangleF
		Dim yPos As Single
		Dim myString, myString_u, alt_unit, s2 As String
		Dim x1 As Single = MarginLeft
		Dim x2 As Single = MarginLeft + 1 * colWidth
		Dim x3 As Single = MarginLeft + 2 * colWidth
		Dim x4 As Single = MarginLeft + 3 * colWidth
		Dim x5 As Single = MarginLeft + 4 * colWidth
		Dim x6 As Single = MarginLeft + 5 * colWidth
		Dim x7 As Single = MarginLeft + 6 * colWidth
		Dim x8 As Single = MarginLeft + 7 * colWidth
		Dim x9 As Single = MarginLeft + 8 * colWidth
		Dim x10 As Single = MarginLeft + 9 * colWidth
		myBodyFont = New Font("Courier New", 10, FontStyle.Regular)
		myBoldFont = New Font("Courier New", 10, FontStyle.Bold)
		lineHeight = myBodyFont.GetHeight(e.Graphics)
		mySize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		myRect = New RectangleF

		' kFactor is 12 for US units and 1000 otherwise. It divides mMaxDefn in the printed
		' deflection and the span ratio.
		Select Case mUnits
			Case "US"
				kFactor = 12
				s2 = " ft"
				myString_u = " in"
				alt_unit = " in4"
			Case Else
				kFactor = 1000
				s2 = " m"
				myString_u = " mm"
				alt_unit = " mm4"
		End Select
		' If the header cannot be printed, the fonts are released and the page stays blank past
		' the header.
		If Not PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
			myBodyFont.Dispose()
			myBoldFont.Dispose()
			Exit Sub
		End If
		' The body starts at a fixed y of 180, whatever height the header took.
		yPos = 180

		e.Graphics.DrawString("Analysis", myBoldFont, Brushes.Black, x1, yPos)
		yPos = yPos + lineHeight
		e.Graphics.DrawString("Section " & lbl_section.Text, myBoldFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString("I = " & VB.Format(mS.Ixx, "#,0") & alt_unit, myBodyFont, Brushes.Black, x5, yPos)
		yPos = yPos + lineHeight
		e.Graphics.DrawString("Beam span = " & mSpan & s2, myBodyFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString("Supports (left/right) = " & ec_start & " / " & ec_end, myBodyFont, Brushes.Black, x5, yPos)
		yPos = yPos + 2 * lineHeight
		' PrintLoadData takes yPos ByRef and leaves it below the load-summation row.
		PrintLoadData(e, yPos)
		yPos = yPos + 3 * lineHeight
		Dim y As Single = yPos
		e.Graphics.DrawString("Section " & lbl_section.Text, myBodyFont, Brushes.Black, x1, yPos)
		yPos = yPos + lineHeight
		' mMaxDefn comes from the last DrawDeflectedShape call; it is not recomputed here.
		e.Graphics.DrawString("max deflection " & mchrDelta & " = " & VB.Format(mMaxDefn / kFactor, "0.000") & myString_u, myBodyFont, Brushes.Black, x1, yPos)
		yPos = yPos + lineHeight
		If mMaxDefn <> 0 Then
			' Zero deflection prints "inf." rather than dividing by zero, and any ratio above 2000
			' prints as "> 2000".
			Dim span_ratio As Double = mSpan * kFactor / (mMaxDefn / kFactor)
			' if span_ratio>2000 then write a > 2000, else write actual ratio
			If span_ratio > CDbl(2000) Then
				myString = "Span/" & mchrDelta & " > 2000 "
			Else
				myString = "Span/" & mchrDelta & " = " & span_ratio.ToString("0.00")
			End If
		Else
			myString = "Span/" & mchrDelta & " = inf."
		End If

		e.Graphics.DrawString(myString, myBodyFont, Brushes.Black, x1, yPos)
		' The diagram area is 40% of the printable width and a quarter as tall, placed at column
		' x5 level with the current text line.
		myRect.Width = 0.4 * e.MarginBounds.Width
		myRect.Height = myRect.Width / 4
		myRect.X = x5
		myRect.Y = yPos
		Using bmpComb As Image = CombinationsBMP(myRect.Width, myRect.Height, True, True, True)
			e.Graphics.DrawImage(bmpComb, myRect)
		End Using
		yPos = yPos + myRect.Height
		yPos = yPos + 3 * lineHeight
		y = yPos
		e.Graphics.DrawString("Max shear force = " & VB.Format(mMaxSF, "0.00"), myBodyFont, Brushes.Black, x1, yPos)
		yPos = yPos + lineHeight
		' The scroll value is a point index, mapped as on screen: (value - 1)/(i_points - 1)·span.
		' For example, 51 of 101 on a span of 8 gives 4.0.
		myString = "Shear at " & VB.Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & VB.Format(SF_tot(hsc_cursor.Value), "0.00")
		e.Graphics.DrawString(myString, myBodyFont, Brushes.Black, x1, yPos)
		' The reaction labels sit at the diagram's mid-height, with R1 at column x4 and R2 just
		' right of the diagram. The first and last SF_tot values are printed under them.
		yPos = y + myRect.Height / 2
		e.Graphics.DrawString("R1", myBodyFont, Brushes.Black, x4, yPos)
		e.Graphics.DrawString(" R2", myBodyFont, Brushes.Black, myRect.X + myRect.Width, yPos)
		yPos = yPos + lineHeight
		e.Graphics.DrawString(VB.Format(SF_tot(1), "0.00"), myBodyFont, Brushes.Black, x4, yPos)
		e.Graphics.DrawString(VB.Format(SF_tot(i_points), "0.00"), myBodyFont, Brushes.Black, myRect.X + myRect.Width, yPos)
		' Resetting Y to the block's top makes the shear diagram line up with the "Max shear
		' force" line, not the reaction labels.
		myRect.Y = y
		Using bmpSF As Image = ShearForceBMP(myRect.Width, myRect.Height, DrawBorder:=True)
			e.Graphics.DrawImage(bmpSF, myRect)
		End Using
		yPos = yPos + myRect.Height
		yPos = yPos + 3 * lineHeight
		y = yPos
		e.Graphics.DrawString("Max moment = " & VB.Format(mMaxBM, "0.00"), myBodyFont, Brushes.Black, x1, yPos)
		yPos = yPos + lineHeight
		' Uses the same cursor station as the shear line, so both values refer to the same point
		' on the span.
		myString = "Moment at " & VB.Format((hsc_cursor.Value - 1) / (i_points - 1) * mSpan, "0.0") & " = " & VB.Format(BM_tot(hsc_cursor.Value), "0.00")
		e.Graphics.DrawString(myString, myBodyFont, Brushes.Black, x1, yPos)
		yPos = y + myRect.Height / 2
		e.Graphics.DrawString(VB.Format(BM_tot(1), "0.00"), myBodyFont, Brushes.Black, x4, yPos)
		e.Graphics.DrawString(VB.Format(BM_tot(i_points), "0.00"), myBodyFont, Brushes.Black, myRect.X + myRect.Width, yPos)
		myRect.Y = y
		Using bmpBM As Image = BendingMomentBMP(myRect.Width, myRect.Height, DrawBorder:=True)
			e.Graphics.DrawImage(bmpBM, myRect)
		End Using

		' The three footer lines are anchored to the bottom margin, whatever height the page
		' content reached.
		yPos = e.MarginBounds.Bottom - (4 * lineHeight)
		e.Graphics.DrawString(Footer1, myBodyFont, Brushes.Black, x1, yPos)
		yPos = yPos + lineHeight
		e.Graphics.DrawString(Footer2, myBodyFont, Brushes.Black, x1, yPos)
		yPos = yPos + lineHeight
		e.Graphics.DrawString(Footer3, myBodyFont, Brushes.Black, x1, yPos)
		myBodyFont.Dispose()
		myBoldFont.Dispose()
	End Sub
	''' <summary>
	''' Prints the loading table starting at y and advances y past it. Columns come from loadcomb: 2
	''' is the type code, 3 is w1, 4 is P, M, w or w2, 5 is a and 6 is b.
	''' </summary>
	Private Sub PrintLoadData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
		Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
		Dim MarginLeft As Integer = e.MarginBounds.X
		Dim myBodyFont, myBoldFont As Font
		Dim lineHeight As Single
		Dim mySize As SizeF
		Dim myRect As RectangleF
		Dim myString As String
		Dim x1 As Single = MarginLeft
		Dim x2 As Single = MarginLeft + 1 * colWidth
		Dim x3 As Single = MarginLeft + 2 * colWidth
		Dim x4 As Single = MarginLeft + 3 * colWidth
		Dim x5 As Single = MarginLeft + 4 * colWidth
		Dim x6 As Single = MarginLeft + 5 * colWidth
		Dim x7 As Single = MarginLeft + 6 * colWidth
		Dim x8 As Single = MarginLeft + 7 * colWidth
		Dim x9 As Single = MarginLeft + 8 * colWidth
		Dim x10 As Single = MarginLeft + 9 * colWidth
		Dim k As Short
		myBodyFont = New Font("Courier New", 10, FontStyle.Regular)
		myBoldFont = New Font("Courier New", 10, FontStyle.Bold)
		lineHeight = myBodyFont.GetHeight(e.Graphics)
		mySize = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		myRect = New RectangleF

		e.Graphics.DrawString("Loading", myBoldFont, Brushes.Black, x1, y)
		y = y + lineHeight
		e.Graphics.DrawString("Distances are measured from left hand support.", myBodyFont, Brushes.Black, x1, y)
		y = y + lineHeight
		If mUnits = "US" Then
			myString = "Units are kip, kip-ft, kip/ft for loads and feet for distances a and b."
		Else
			myString = "Units are kN, kNm, kN/m for loads and m for distances a and b."
		End If

		e.Graphics.DrawString(myString, myBodyFont, Brushes.Black, x1, y)
		y = y + lineHeight
		' The self-weight note adds a line only when self weight is included, so the rows below
		' shift down by one line.
		If Me.mAddSelfWeight Then
			e.Graphics.DrawString("Beam self weight is included in the analysis.", myBodyFont, Brushes.Black, x1, y)
			y = y + lineHeight
		End If
		y = y + lineHeight
		e.Graphics.DrawString("Type", myBodyFont, Brushes.Black, x1, y)
		e.Graphics.DrawString("P,M", myBodyFont, Brushes.Black, x2, y)
		e.Graphics.DrawString("w1", myBodyFont, Brushes.Black, x3, y)
		e.Graphics.DrawString("w2", myBodyFont, Brushes.Black, x4, y)
		e.Graphics.DrawString("dist. a", myBodyFont, Brushes.Black, x5, y)
		e.Graphics.DrawString("dist. b", myBodyFont, Brushes.Black, x7, y)
		e.Graphics.DrawString("load ", myBodyFont, Brushes.Black, x9, y)
		y = y + lineHeight
		' Rows 1 to array_count are printed. A type code other than 1 to 4 leaves a blank row,
		' because y still advances.
		For k = 1 To array_count
			Select Case loadcomb(k, 2)
				Case 1 'pointload
					e.Graphics.DrawString("point", myBodyFont, Brushes.Black, x1, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 4)), myBodyFont, Brushes.Black, x2, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 5)), myBodyFont, Brushes.Black, x5, y)
					e.Graphics.DrawString(VB.Format(loadcomb(k, 4), "0.00"), myBodyFont, Brushes.Black, x9, y)
				Case 2 'moment
					e.Graphics.DrawString("moment", myBodyFont, Brushes.Black, x1, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 4)), myBodyFont, Brushes.Black, x2, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 5)), myBodyFont, Brushes.Black, x5, y)
					e.Graphics.DrawString("0", myBodyFont, Brushes.Black, x9, y)
				Case 3 'UDL
					e.Graphics.DrawString("UDL", myBodyFont, Brushes.Black, x1, y)
					e.Graphics.DrawString(VB.Format(loadcomb(k, 4), "0.0"), myBodyFont, Brushes.Black, x3, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 5)), myBodyFont, Brushes.Black, x5, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 6)), myBodyFont, Brushes.Black, x7, y)
					' The UDL total is (b − a)·w. For example, a = 1, b = 4 and w = 5 give 15.00.
					e.Graphics.DrawString(VB.Format((loadcomb(k, 6) - loadcomb(k, 5)) * loadcomb(k, 4), "0.00"), myBodyFont, Brushes.Black, x9, y)
				Case 4 'Trap
					e.Graphics.DrawString("Trapz", myBodyFont, Brushes.Black, x1, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 3)), myBodyFont, Brushes.Black, x3, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 4)), myBodyFont, Brushes.Black, x4, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 5)), myBodyFont, Brushes.Black, x5, y)
					e.Graphics.DrawString(CStr(loadcomb(k, 6)), myBodyFont, Brushes.Black, x7, y)
					' The trapezoid total is (b − a)·(w1 + w2)/2. For example, a = 0, b = 6, w1 =
					' 2 and w2 = 4 give 18.00.
					e.Graphics.DrawString(VB.Format((loadcomb(k, 6) - loadcomb(k, 5)) * (loadcomb(k, 3) + loadcomb(k, 4)) / CDbl(2), "0.00"), myBodyFont, Brushes.Black, x9, y)
			End Select
			y = y + lineHeight
		Next k
		e.Graphics.DrawString("Load summation, all loads  = ", myBodyFont, Brushes.Black, x5, y)
		' The sum is read from the shear diagram as the first station's shear minus the last. For
		' example, 10 at the start and −10 at the end prints 20.00.
		e.Graphics.DrawString(VB.Format(SF_tot(1) - SF_tot(i_points), "0.00"), myBodyFont, Brushes.Black, x9, y)
		myBodyFont.Dispose()
		myBoldFont.Dispose()
	End Sub


End Class
