Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frm2DResults
	Inherits System.Windows.Forms.Form
	
	'plotting variables
	
	'printing variables
	
	Private Sub calc_local_arrays()
		
		' performs superposition to calculate the member forces along the member axis in local coordinates
		Dim K_neg_X As Short
		Dim N_increments As Short
		Dim i As Short
		Dim J As Short
		Dim Ls, Del_l As Double
		Dim Lx As Double
		Dim Ly As Double
		Dim AX_plot_temp As Double(,)
		Dim M_plot_temp As Double(,)
		Dim SofnegX_plot_temp As Double(,)
		Dim SF_plot_temp As Double(,)
		
		' adds the effects of all member loads, both element and member
		If BMD_plotted = True Then GoTo 1000
		' obtain the number of members
		N_increments = gcolMembers.Count
		
		' Rows are indexed by member position from 1, so row 0 stays unused. The temp arrays start
		' at zero so that every load for a member adds into the same row.
		ReDim AX_plot_temp(N_increments, g2DNpts)
		ReDim SF_plot_temp(N_increments, g2DNpts)
		ReDim M_plot_temp(N_increments, g2DNpts)
		ReDim SofnegX_plot_temp(N_increments, g2DNpts)
		
		ReDim gAxial_plot(N_increments, g2DNpts)
		ReDim gShearF_plot(N_increments, g2DNpts)
		ReDim gBendM_plot(N_increments, g2DNpts)
	
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Get the effects of element loads (divided into g2DNpts sections)
		For i = 1 To gcolMembers.Count
			
			Ls = gcolMembers.Item(i).Length
			' Each member is split into g2DNpts equal steps, giving g2DNpts + 1 stations including
			' both ends; e.g. Ls = 5 with 20 sections gives Del_l = 0.25. g2DNpts must be above
			' zero, which cmd_Npts_Click checks.
			Del_l = Ls / g2DNpts
			Lx = gcolMembers.Item(i).endNX - gcolMembers.Item(i).startNX
			Ly = gcolMembers.Item(i).endNY - gcolMembers.Item(i).startNY
			
			' obtain local forces for all superimposed member loadings
			For K_neg_X = 1 To gcolMemberLoads.Count
				
				' if load is for this Member
				If gcolMemberLoads.Item(K_neg_X).Memberi = i Then
					
					' Only "P", "M", "U" and "T" loads are superposed; any other description adds
					' nothing to the member.
					Select Case gcolMemberLoads.Item(K_neg_X).Description
						Case "P"
							GetLocalForces_P(i, Del_l, Ls, Lx, Ly, gcolMemberLoads.Item(K_neg_X), AX_plot_temp, SF_plot_temp, SofnegX_plot_temp, M_plot_temp)
						Case "M"
							GetLocalForces_M(i, Del_l, Ls, Lx, Ly, gcolMemberLoads.Item(K_neg_X), AX_plot_temp, SF_plot_temp, SofnegX_plot_temp, M_plot_temp)
						Case "U", "T"
							GetLocalForces_UT(i, Del_l, Ls, Lx, Ly, gcolMemberLoads.Item(K_neg_X), AX_plot_temp, SF_plot_temp, SofnegX_plot_temp, M_plot_temp)
					End Select
					
				End If
			Next K_neg_X
			
			' accumulate member results
			For J = 0 To g2DNpts
				
				' Axial force is the end 1 force less the axial load accumulated up to the
				' section.
				gAxial_plot(i, J) = gAxial(i, 1) - AX_plot_temp(i, J)
				' Members running towards -x, or vertical members running towards -y, take shear
				' from the end 2 value and the loads beyond the section (SofnegX). All others use
				' the end 1 value and the loads before the section.
				If (Lx < 0) Or (Lx = 0 And Ly < 0) Then
					gShearF_plot(i, J) = gShearF(i, 2) - SofnegX_plot_temp(i, J)
				Else
					gShearF_plot(i, J) = gShearF(i, 1) - SF_plot_temp(i, J)
				End If
				' End moments are interpolated linearly and the member loads are added on top. The
				' fraction J*Del_l/Ls runs from 0 to 1, so with M1 = 10 and M2 = 6 the value is 10
				' at the start, 2 at midspan and -6 at the end.
				gBendM_plot(i, J) = gBendM(i, 1) - J * Del_l * (gBendM(i, 1) + gBendM(i, 2)) / Ls + M_plot_temp(i, J)
			Next J
			
		Next i
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
		
1000:
		
	End Sub
	
	Private Sub GetLocalForces_P(ByVal i As Short, ByVal del_L As Double, ByVal l As Double, ByVal Lx As Double, ByVal Ly As Double, ByVal LD As CMemberLoad, ByRef AX_loc As Double(,), ByRef SF_loc As Double(,), ByRef SF_negX As Double(,), ByRef M_loc As Double(,))
		
		' obtain the Member local forces, at del_l increments along the length of the member, for Point Loads
		' Note: vert positive down, moment positive clock-wise
		'       x + to right, y + down
		'       sense is that local forces are positive when acting with
		'       the vertical faces as per the global s.o.f
		
		Dim Pr_x As Double
		Dim Pr_y As Double
		Dim Ls As Double
		Dim K As Short
		Dim B As Double
		Dim l1 As Double
		
		' A global load is resolved with the direction cosines Lx/Ls and Ly/Ls. Pr_x acts across
		' the member and drives shear and moment; Pr_y acts along it and drives axial force. E.g.
		' Lx = 3, Ly = 4, val1 = 10 for "X" gives Pr_x = -8 and Pr_y = 6.
		If LD.G_L = "G" Then
			Ls = System.Math.Sqrt(System.Math.Pow(Lx, 2) + System.Math.Pow(Ly, 2))
			If LD.X_Y = "X" Then
				Pr_x = (-LD.val1 * Ly) / Ls
				Pr_y = (LD.val1 * Lx) / Ls
			Else
				Pr_x = (LD.val1 * Lx) / Ls
				Pr_y = (LD.val1 * Ly) / Ls
			End If
		Else
			If LD.X_Y = "X" Then
				Pr_x = 0.0#
				Pr_y = LD.val1
			Else
				Pr_x = LD.val1
				Pr_y = 0.0#
			End If
		End If
		
		B = LD.Ls
		
		' l1 is the simply supported start reaction P*(l - B)/l; e.g. P = 10, l = 5, B = 2 gives
		' 6, so the moment at x = 2 is 12.
		l1 = Pr_x * (l - B) / l
		
		For K = 0 To g2DNpts
			
			' The comparison is strict, so a station exactly at B already carries the load.
			If K * del_L < B Then
				AX_loc(i, K) = AX_loc(i, K)
				SF_loc(i, K) = SF_loc(i, K)
				SF_negX(i, K) = SF_negX(i, K) - Pr_x
				M_loc(i, K) = M_loc(i, K) + l1 * (K * del_L)
			Else
				AX_loc(i, K) = AX_loc(i, K) - Pr_y
				SF_loc(i, K) = SF_loc(i, K) - Pr_x
				SF_negX(i, K) = SF_negX(i, K)
				M_loc(i, K) = M_loc(i, K) + l1 * (K * del_L) - Pr_x * (K * del_L - B)
			End If
		Next K
	End Sub
	
	Private Sub GetLocalForces_M(ByVal i As Integer, ByVal del_L As Double, ByVal l As Double, ByVal Lx As Double, ByVal Ly As Double, ByVal LD As CMemberLoad, ByRef AX_loc As Double(,), ByRef SF_loc As Double(,), ByRef SF_negX As Double(,), ByRef M_loc As Double(,))
		
		' obtain the Member local forces, at del_l increments along the length of the member, for Couples
		' Note: vert positive down, moment positive clock-wise
		'      x + to right, y + down
		'       sense is that local forces are positive when acting with
		'       the vertical faces as per the global s.o.f
		
		Dim Pm_l As Double
		Dim K As Short
		Dim a As Double
		Dim B As Double
		
		Pm_l = LD.val1
		B = LD.Ls
		
		' A couple is balanced by end reactions of Pm_l/l, and the moment jumps by Pm_l at B. E.g.
		' Pm_l = 12, l = 4 gives a = 3, so just past B = 1 the moment is -3 + 12 = 9.
		a = Pm_l / l
		' local < B force is a
		
		' on segment left of the section
		' moment, local < B = - a * K * del_l
		' moment, local > B = - a * K * del_l + Pm_l
		' local < B force AXIAL = + 0
		' local < B force SHEAR = + 0
		
		For K = 0 To g2DNpts
			
			
			If K * del_L < B Then
				AX_loc(i, K) = AX_loc(i, K)
				SF_loc(i, K) = SF_loc(i, K)
				If Lx < 0 Then
					SF_negX(i, K) = SF_negX(i, K)
				End If
				M_loc(i, K) = M_loc(i, K) - a * (K * del_L)
			Else
				AX_loc(i, K) = AX_loc(i, K)
				If Lx < 0 Then
					SF_negX(i, K) = SF_negX(i, K)
				End If
				SF_loc(i, K) = SF_loc(i, K)
				M_loc(i, K) = M_loc(i, K) - a * (K * del_L) + Pm_l
			End If
		Next K
		
	End Sub
	
	Private Sub GetLocalForces_UT(ByVal i As Integer, ByVal del_L As Double, ByVal l As Double, ByVal Lx As Double, ByVal Ly As Double, ByVal LD As CMemberLoad, ByRef AX_loc As Double(,), ByRef SF_loc As Double(,), ByRef SF_negX As Double(,), ByRef M_loc As Double(,))
		
		' obtain the Member local forces, at del_l increments along the length of the member, for UNIFORM and  TRAPEZOIDAL
		Dim L2, Le, Wa, Wb, Wxa, Wxb As Double
		Dim Wy_u, Wx_u As Double 'uniform parts of the y and x loads
		Dim B As Double 'distance from member start to start of load
		Dim K As Short 'counter
		Dim Myi, Myj, Mys, Mye1, Mye2 As Double ' moments about the y-axis
		Dim Ax_tri, Ax_rect, Sy_tri, Sy_rect, Sneg_tri, Sneg_rect As Double
		Dim Mm1, Mm2 As Double
		Dim slope_y, slope_x As Double 'slopes of member y and x loading diagrams
		
		L2 = System.Math.Sqrt(System.Math.Pow(Lx, 2) + System.Math.Pow(Ly, 2))
		
		B = LD.Ls
		Le = LD.l
		Wa = LD.val1
		Wb = LD.val2
		
		If LD.G_L = "G" Then
			If LD.X_Y = "X" Then
				' For a global X load the intensity is scaled by (Ly/L2)*|Ly/L2|, and Wxa is taken
				' from the load before that scaling. E.g. Lx = 3, Ly = 4, Wa = 10 gives Wa = -6.4
				' and Wxa = 4.8.
				Wxa = (Wa * System.Math.Abs(Ly / L2)) * (Lx / L2)
				Wxb = (Wb * System.Math.Abs(Ly / L2)) * (Lx / L2)
				Wa = (-Wa * (Ly / L2)) * (System.Math.Abs(Ly / L2))
				Wb = (-Wb * (Ly / L2)) * (System.Math.Abs(Ly / L2))
			Else
				' A vertical member (Lx = 0) takes a global Y distributed load wholly along its axis, as
				' the analysis does, which also keeps |Lx| out of the divisor.
				If Lx <> 0 Then
					Wxa = Wa * System.Math.Abs(Lx / L2) * Ly / L2
					Wxb = Wb * System.Math.Abs(Lx / L2) * Ly / L2
					Wa = (Wa * Lx / System.Math.Abs(Lx)) * System.Math.Pow(Lx / L2, 2)
					Wb = (Wb * Lx / System.Math.Abs(Lx)) * System.Math.Pow(Lx / L2, 2)
				Else
					Wxa = Wa * Ly / L2
					Wxb = Wb * Ly / L2
					Wa = 0
					Wb = 0
				End If
			End If
		Else
			If LD.X_Y = "X" Then
				Wxa = Wa
				Wxb = Wb
				Wa = 0
				Wb = 0
			Else
				Wxa = 0
				Wxb = 0
			End If
		End If
		
		' First, obtain all the moments about the y-axis:

		If System.Math.Abs(Wa) >= System.Math.Abs(Wb) Then
			
			' uniform force Wb
			Wy_u = Wb
			' The load is split into a uniform block at the smaller end intensity (Myi) and a
			' triangle (Myj). Mys is the start reaction from moments about the far end. E.g. Wa =
			' 6, Wb = 2, B = 0, Le = l = 3 gives Myi = 6, Myj = 6 and Mys = 7.
			Myi = Wb * (Le - B)
			Myj = ((Wa - Wb) * (Le - B)) / 2.0#
			Mys = (Myi * ((Le - B) / 2.0# + (l - Le)) + Myj * ((Le - B) * 2.0# / 3.0# + (l - Le))) / l
			
			' uniform force Wxb
			Wx_u = Wxb
			Mye1 = Wxb * (Le - B)
			Mye2 = ((Wxa - Wxb) * (Le - B)) / 2.0#
			
		Else
			
			' uniform force Wa
			Wy_u = Wa
			Myi = Wa * (Le - B)
			Myj = ((Wb - Wa) * (Le - B)) / 2.0#
			' Here the triangle peaks at Le, so its centroid sits 1/3 of the loaded length from Le
			' instead of 2/3.
			Mys = (Myi * ((Le - B) / 2.0# + (l - Le)) + Myj * ((Le - B) * 1.0# / 3.0# + (l - Le))) / l
			
			' uniform force Wxa
			Wx_u = Wxa
			Mye1 = Wxa * (Le - B)
			Mye2 = ((Wxb - Wxa) * (Le - B)) / 2.0#
			
		End If
		
		' Le must exceed B; an equal pair makes both slopes infinite or NaN, and that value flows
		' into every station inside the load.
		slope_y = (Wa - Wb) / (Le - B)
		slope_x = (Wxa - Wxb) / (Le - B)
		
		For K = 0 To g2DNpts
			
			' There are three regions: before the load, within [B, Le] (partial trapezoid up to
			' the section), and past Le (full resultants at their centroids).
			If K * del_L < B Then
				
				' local force is - (f * Del_l)  i.e. up to the reaction
				AX_loc(i, K) = AX_loc(i, K)
				SF_negX(i, K) = SF_negX(i, K) - Myi - Myj
				SF_loc(i, K) = SF_loc(i, K)
				M_loc(i, K) = M_loc(i, K) + Mys * (K * del_L)
				
			ElseIf (K * del_L >= B) And (K * del_L <= Le) Then
				
				If System.Math.Abs(Wa) >= System.Math.Abs(Wb) Then ' curve from Wa down to Wb
					
					' Slope equations for the trapezoidal loads are accumulated here
					' the values could be pre-calculated if gMember contained this information
					' have not done this since it would break the code for only these instances
					Ax_tri = ((slope_x * ((K * del_L) - B) * ((K * del_L) - B)) / 2.0#)
					Ax_rect = (Wxa - slope_x * ((K * del_L) - B)) * ((K * del_L) - B)
					Sy_tri = ((slope_y * ((K * del_L) - B) * ((K * del_L) - B)) / 2.0#)
					Sy_rect = (Wa - slope_y * ((K * del_L) - B)) * ((K * del_L) - B)
					AX_loc(i, K) = AX_loc(i, K) - Ax_tri - Ax_rect
					SF_loc(i, K) = SF_loc(i, K) - Sy_tri - Sy_rect
					Sneg_tri = (slope_y * (Le - (K * del_L)) * (Le - (K * del_L))) / 2.0#
					Sneg_rect = Wb * (Le - (K * del_L))
					SF_negX(i, K) = SF_negX(i, K) - Sneg_tri - Sneg_rect
					' These are the moments of the partial triangle and rectangle about the
					' section, taken at their centroids.
					Mm1 = Sy_tri * ((K * del_L) - B) * 2.0# / 3.0#
					Mm2 = Sy_rect * ((K * del_L) - B) / 2.0#
					
				Else ' curve from Wa up to Wb
					
					Ax_tri = ((-slope_x * ((K * del_L) - B) * ((K * del_L) - B)) / 2.0#)
					Ax_rect = Wxa * ((K * del_L) - B)
					Sy_tri = ((-slope_y * ((K * del_L) - B) * ((K * del_L) - B)) / 2.0#)
					Sy_rect = Wa * ((K * del_L) - B)
					AX_loc(i, K) = AX_loc(i, K) - Ax_tri - Ax_rect
					SF_loc(i, K) = SF_loc(i, K) - Sy_tri - Sy_rect
					Sneg_tri = ((-slope_y * (Le - (K * del_L)) * (Le - (K * del_L))) / 2.0#)
					Sneg_rect = (Wb + slope_y * (Le - (K * del_L))) * (Le - (K * del_L))
					SF_negX(i, K) = SF_negX(i, K) - Sneg_tri - Sneg_rect
					Mm1 = Sy_tri * ((K * del_L) - B) * 1.0# / 3.0#
					Mm2 = Sy_rect * ((K * del_L) - B) / 2.0#
				End If
				M_loc(i, K) = M_loc(i, K) + Mys * (K * del_L) - Mm1 - Mm2
				
			ElseIf K * del_L > Le Then
				
				AX_loc(i, K) = AX_loc(i, K) - Mye1 - Mye2
				SF_negX(i, K) = SF_negX(i, K)
				SF_loc(i, K) = SF_loc(i, K) - Myi - Myj
				' Past the load, the full uniform resultant acts at its midpoint and the triangle
				' acts at the same centroid used for Mys.
				Mm1 = Myi * ((K * del_L) - Le + ((Le - B) / 2.0#))
				
				If System.Math.Abs(Wa) >= System.Math.Abs(Wb) Then
					Mm2 = (Myj * ((K * del_L) - Le + 2.0# / 3.0# * (Le - B)))
				Else
					Mm2 = (Myj * ((K * del_L) - Le + 1.0# / 3.0# * (Le - B)))
				End If
				M_loc(i, K) = M_loc(i, K) + Mys * (K * del_L) - Mm1 - Mm2
				
			End If
		Next K
	End Sub
	
	Private Sub cmd_member_plot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_member_plot.Click
		
		'if a number is entered, then this member will be plotted separately
		' counters
		Dim i As Short
		
		' local variables
		Dim selected_member_found As Boolean
		
		selected_member_found = False
		For i = 1 To gcolMembers.Count
			' Val turns non-numeric text into 0. SelMemberi keeps the 1-based collection position,
			' not the member number.
			If Val(txt_memb.Text) = gcolMembers.Item(i).Number Then
				selected_member_found = True
				SelMemberi = i
				Exit For
			End If
		Next i
		If selected_member_found Then
			memb_lbl_error.BackColor = System.Drawing.SystemColors.Control
			memb_lbl_error.Text = ""
		Else
			memb_lbl_error.BackColor = System.Drawing.Color.Red
			memb_lbl_error.Text = "Not a member"
			Exit Sub
		End If
		
		' Results are computed, or reused when cached, before the member dialog opens.
		calc_local_arrays()
		
		'display selected member results in new window
		lblSelMemberi.Text = SelMemberi
		With frmPlotIndividualMemberResults
			.lblSelMemberi.Text = txt_memb.Text & "  " & gcolMembers.Item(SelMemberi).ID
			.lbl_nodeS.Text = gcolMembers.Item(SelMemberi).startN
			.lbl_nodeE.Text = gcolMembers.Item(SelMemberi).endN
		End With
		frmPlotIndividualMemberResults.ShowDialog()
	End Sub
	
	Private Sub cmd_Npts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Npts.Click
		
		' Non-numeric input gives 0, which the check below rejects.
		g2DNpts = Val(txt_Npts.Text)
		
		If g2DNpts <= 0 Then
			lbl_error.BackColor = System.Drawing.Color.Red
			lbl_error.ForeColor = System.Drawing.Color.White
			lbl_error.Text = "Use at least 1 section"
			Exit Sub
		End If
		' The flag is cleared so the new section count is applied, then set so redraws reuse the
		' result.
		BMD_plotted = False 'forces recalculation
		calc_local_arrays()
		BMD_plotted = True 'don't recalculate the bending moments, shear force or axial forces unless verified
	End Sub
	
	Private Sub DrawFrame()
		
		' The frame image is rebuilt first and each overlay is drawn on it in order, so later
		' overlays sit on top.
		calc_local_arrays()
		
		'recreate the image without the deformations
		pic_plots.Image = PlotFrame((pic_plots.Width), (pic_plots.Height), mOffsetX, mOffsetY, mScaleFactor)
		
		'plot the results if any are required
		With Me.pic_plots
			If Me.chkMoment.Checked Then
				PlotMemberForces(.Image, gBendM_plot, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked, (pic_plots.Width), System.Drawing.Color.Blue)
			End If
			If Me.chkShear.Checked Then
				PlotMemberForces(.Image, gShearF_plot, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked, (pic_plots.Width), System.Drawing.Color.Green)
			End If
			If Me.chkAxial.Checked Then
				PlotMemberForces(.Image, gAxial_plot, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked, (pic_plots.Width), System.Drawing.Color.Magenta)
			End If
			If Me.chkDeflections.Checked Then
				PlotDeflections(.Image, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked, (pic_plots.Width))
			End If
			If Me.chkLoads.Checked Then
				PlotNodeLoads(.Image, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked, System.Drawing.Color.Red)
				PlotMemberLoads(.Image, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked, System.Drawing.Color.Blue)
			End If
			If Me.chkMembers.Checked Then
				PlotMemberNumbers(.Image, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked)
			End If
			If Me.chkMemberDesc.Checked Then
				PlotMemberDescriptions(.Image, mOffsetX, mOffsetY, mScaleFactor)
			End If
			If Me.chkNodes.Checked Then
				PlotNodes(.Image, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked, System.Drawing.Color.Red)
			End If
			If Me.chkSupports.Checked Then
				PlotSupports(.Image, mOffsetX, mOffsetY, mScaleFactor, Me.chk_plot_values.Checked, System.Drawing.Color.Red)
			End If
		End With
		
		' Set after drawing so checkbox redraws do not repeat the superposition.
		BMD_plotted = True 'don't recalculate the bending moments, shear force or axial forces unless verified
		
	End Sub
	
	Private Sub PrintFrameOutput()
		
		' default action is to print
		
		Dim pd As System.Drawing.Printing.PrintDocument
		pd = New System.Drawing.Printing.PrintDocument
		' StandardPrintController prints without showing the page-progress dialog.
		pd.PrintController = New System.Drawing.Printing.StandardPrintController() 'prevents capture by PrintController Dialog box
		
		If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
			' Margins are in hundredths of an inch.
			pd.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
			' Drawing coordinates start at the margin corner rather than the page corner.
			pd.OriginAtMargins = True
		Else
			pd = Nothing
			Exit Sub
		End If
		
		AddHandler pd.PrintPage, AddressOf PrintFrame
		If mIsPrintPreview Then
			PrintPreviewDialog1.Document = pd
			PrintPreviewDialog1.UseAntiAlias = True
			PrintPreviewDialog1.WindowState = System.Windows.Forms.FormWindowState.Maximized
			PrintPreviewDialog1.ShowDialog()
		Else
			pd.Print()
		End If
		RemoveHandler pd.PrintPage, AddressOf PrintFrame
		
	End Sub
	
	Private Sub PrintFrame(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim x_col_variable As Integer
		Dim PrintFont_Normal As System.Drawing.Font
		Dim PrintFont_Bold As System.Drawing.Font
		Dim PrintPen As System.Drawing.Pen
		Dim PrintPen_red As System.Drawing.Pen
		Dim PrintFont_Small As System.Drawing.Font
		Dim SharedRed As System.Drawing.SolidBrush
		Dim SharedBlack As System.Drawing.SolidBrush
		Dim LnHeight As Single
		Dim logorect As New RectangleF
		Dim sizerect As New SizeF
		Dim ch As Single
		Dim cx1 As Single
		Dim cx2 As Single
		Dim cx3 As Single
		Dim cx4 As Single
		Dim cx5 As Single
		Dim cx6 As Single
		Dim cx7 As Single
		Dim cx8 As Single
		Dim cx9 As Single
		Dim YPos As Single
		
		' When the calc sheet header cannot be printed, nothing else is drawn on the page.
		If PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False) = False Then Exit Sub
		YPos = 180 'move down on page
		
		x_col_variable = (e.MarginBounds.Width / 10)
		
		ch = e.MarginBounds.X
		cx1 = ch + x_col_variable
		cx2 = ch + 2 * x_col_variable
		cx3 = ch + 3 * x_col_variable
		cx4 = ch + 4 * x_col_variable
		cx5 = ch + 5 * x_col_variable
		cx6 = ch + 6 * x_col_variable
		cx7 = ch + 7 * x_col_variable
		cx8 = ch + 8 * x_col_variable
		cx9 = ch + 9 * x_col_variable
		
		PrintFont_Small = New System.Drawing.Font("Courier New", 10.0!, FontStyle.Regular)
		PrintFont_Bold = New System.Drawing.Font("Courier New", 10.0!, FontStyle.Bold)
		
		
		PrintPen = New System.Drawing.Pen(Color.Black, 1.0)
		PrintPen_red = New System.Drawing.Pen(Color.Red, 1.0)
		PrintFont_Normal = New System.Drawing.Font("Arial", 8.0!, FontStyle.Regular)
		
		SharedRed = New System.Drawing.SolidBrush(Color.Red)
		SharedBlack = New System.Drawing.SolidBrush(Color.Black)
		
		LnHeight = PrintFont_Small.GetHeight(e.Graphics)
		
		sizerect = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		
		
		e.Graphics.DrawString("Frame", PrintFont_Bold, System.Drawing.Brushes.Black, ch, YPos)
		YPos = YPos + 2 * LnHeight
		
		' The footer is placed from the bottom margin, four lines up, independent of the body
		' position.
		YPos = e.MarginBounds.Bottom - 4 * LnHeight
		e.Graphics.DrawString(Footer1, PrintFont_Small, System.Drawing.Brushes.Black, ch, YPos)
		YPos = YPos + LnHeight
		e.Graphics.DrawString(Footer2, PrintFont_Small, System.Drawing.Brushes.Black, ch, YPos)
		YPos = YPos + LnHeight
		e.Graphics.DrawString(Footer3, PrintFont_Small, System.Drawing.Brushes.Black, ch, YPos)
		
		logorect.X = 0
		' The plot is drawn in a square 95% of the margin width wide.
		logorect.Y = (e.MarginBounds.Height - pic_plots.Height / 2) / 2
		logorect.Width = 0.95 * e.MarginBounds.Width
		logorect.Height = logorect.Width
		
		With e.Graphics
			If Me.chkPrintPlotLandscape.Checked Then
				' Landscape prints rotate the plot -90 degrees, and the translation moves it back
				' onto the page.
				.RotateTransform(-90.0F)
				.TranslateTransform(-0.85 * e.MarginBounds.Height, -logorect.Width + 0.45 * pic_plots.Width)
			End If
			
			.DrawImage(pic_plots.Image, logorect)
		End With
		PrintFont_Small.Dispose() : PrintFont_Bold.Dispose() : PrintFont_Normal.Dispose() : PrintPen.Dispose() : PrintPen_red.Dispose() : SharedRed.Dispose() : SharedBlack.Dispose()
		
	End Sub
	
	Private Sub frm2DResults_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Closing ends the program unless the form is closing to go back to loading.
		If mToLoading Then
			e.Cancel = False
			
		Else
			' end program
			EndProgram()
		End If
	End Sub
	
	Private Sub frm2DResults_ImeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ImeModeChanged
		
	End Sub
	
	Private Sub frm2DResults_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' loads the form
		
		GetFramePlottingScale((pic_plots.Width), 0.15!, mScaleFactor, mOffsetX, mOffsetY)
		If IsFreeVersion Then cmdCodeCheck.Enabled = False
		
		
		'initialise general 2D variables
		g2DNpts = 20
		txt_Npts.Text = g2DNpts
		
		'initialise the plotting variables
		mScaleFactor = 1.0
		mRotatedTextAngleForces = -45 'default angle through v-c
		mRotatedTextAngleMemberLoads = 0 'default angle through v-c
		mRotatedTextNodeDisplacements = 0 'default angle through v-c
		mRotatedTextMemberDesc = -99 'default angle through v-c
		mFontHeight = 8 'fixed font size ... will change to dependent on plot size
		
	End Sub
	
	Private Sub frm2DResults_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' resizes form controls
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' The form height is kept large enough to hold the picture box.
		If Me.ClientRectangle.Height < 100 Then Me.Height = 100
		If Me.ClientRectangle.Height < pic_plots.Top Then Me.Height = pic_plots.Top + 100
		pic_plots.Height = Me.ClientRectangle.Height - pic_plots.Top - 10
		' The plot area stays square, filling the client height less a 10 pixel gap.
		pic_plots.Width = pic_plots.Height
		
	End Sub
	
	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		EndProgram() ' end program
	End Sub
	
	Public Sub mnuMemberDescrFont_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMemberDescrFont.Click
		fraMemberDescr.Visible = True
	End Sub
	
	Public Sub mnuScreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' shows results form
		Dim Index As Short = Array.IndexOf(New Object() {_mnuScreen_0, _mnuScreen_1, _mnuScreen_2}, eventSender)
		
		' Every screen change except code check clears BMD_plotted so results recompute on return.
		' Code check computes the results first.
		Select Case Index '...determine which screen to show
			Case 0 'structure
				BMD_plotted = False
				frm2DStructure.Show()
				Me.Hide()
			Case 1 'geometry
				BMD_plotted = False
				frm2DGeometry.Show()
				Me.Hide()
			Case 2 'loading
				BMD_plotted = False
				frm2DLoading.Show()
				Me.Hide()
			Case 3 'code check
				calc_local_arrays()
				BMD_plotted = False
				frmCodeCheckIn.PreviousForm = Me
				frmCodeCheckIn.Show()
				Me.Hide()
		End Select
	End Sub
	
End Class
