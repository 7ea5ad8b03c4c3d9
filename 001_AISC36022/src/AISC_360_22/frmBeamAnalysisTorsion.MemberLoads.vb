Option Strict Off
Option Explicit On

Imports ExtendedRichTextBox
Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisTorsion
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Splits a linearly varying load into one MLD row for each segment it touches, and adds each
	''' piece's end shares to nodal_load. It needs A &lt; B, which check_load_data enforces, and
	''' needs ND(.,1) ascending. The slope is (w2 - w1) / (B - A), so the intensity at x is w1 +
	''' slope * (x - A).
	''' </summary>
	Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double)
		
		'calculates the member loads given a
		'trapezoidal load w1 acting between distances A and B
		
		'Inputs
		'w1 is load at first end
		'w2 is load at second end
		'A is the distance from the first end of the load
		'B is the distance from the first end of the load
		
		Dim L1_Renamed As Double 'distance from end of member to start of load
		Dim Span As Double 'span of member containing the load
		Dim slope As Double 'slope of trapezoidal load
		Dim w As Double
		Dim w_end As Double 'load at the second end of the member
		Dim i As Short
		Dim Seg_area As Double 'Sum of areas under trapezoidal load
		Dim Dist As Double 'Horizontal distance from end of member to Seg_area's centroid
		Dim Dist_2 As Double 'Horizontal distance from Seg_area's centroid to second end of member
		
		'exit if udl is zero
		If w1 = 0 And w2 = 0 Then Exit Sub
		
		'calculate slope of load
		slope = (w1 - w2) / (A - B)
		
		'determine which member has the udl
		For i = 1 To i_points - 1
			' Each segment is one of four cases: the load starts here and ends inside, starts here
			' and runs past the next node, covers the whole segment, or starts earlier and ends
			' inside. Segments outside A..B add nothing.
			Span = ND(i + 1, 1) - ND(i, 1)
			L1_Renamed = ND(i, 1)
			If (A >= ND(i, 1)) And (A < ND(i + 1, 1)) Then
				If (B <= ND(i + 1, 1)) Then 
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w1
					w = w1 + slope * (B - A)
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - L1_Renamed
					MLD(mLoadcount, 7) = B - A
					
					Seg_area = (w1 + w) / 2 * (B - A)
					' The centroid is measured from the load start: the rectangle part w1*L^2/2
					' plus the triangle part (w - w1)*L^2/3, divided by the area. For w1 = 2, w =
					' 4, L = 3 the area is 9, the moment is 9 + 6 = 15 and Dist = 1.667.
					Dist = ((w1 * (B - A) ^ 2) / 2 + 1 / 3 * (w - w1) * (B - A) ^ 2) / Seg_area
					Dist = A - L1_Renamed + Dist
					Dist_2 = Span - Dist
					' This is the lever rule for a simply supported segment: each node takes the
					' area times the distance to the other node, divided by Span. An area of 9 at
					' Dist 4 on Span 10 gives node i 5.4 and node i + 1 3.6, so the total is kept.
					nodal_load(i) = nodal_load(i) + Seg_area * Dist_2 / Span
					nodal_load(i + 1) = nodal_load(i + 1) + Seg_area * Dist / Span
				End If
				
				If (B > ND(i + 1, 1)) Then 
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w1
					w = w1 + slope * (ND(i + 1, 1) - A)
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - L1_Renamed
					MLD(mLoadcount, 7) = ND(i + 1, 1) - A
					
					Seg_area = (w1 + w) / 2 * (ND(i + 1, 1) - A)
					Dist = ((w1 * (ND(i + 1, 1) - A) ^ 2) / 2 + 1 / 3 * (w - w1) * (ND(i + 1, 1) - A) ^ 2) / Seg_area
					Dist = A - L1_Renamed + Dist
					Dist_2 = Span - Dist
					nodal_load(i) = nodal_load(i) + Seg_area * Dist_2 / Span
					nodal_load(i + 1) = nodal_load(i + 1) + Seg_area * Dist / Span
				End If
			Else
				If (A <= ND(i, 1)) And (B >= ND(i + 1, 1)) Then 
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					' The intensity at the segment start, found by running the slope back from A.
					' The end value follows by adding slope * Span.
					w = w1 + slope * (L1_Renamed - A)
					w_end = w + slope * Span
					MLD(mLoadcount, 4) = w
					MLD(mLoadcount, 5) = w_end
					MLD(mLoadcount, 6) = 0
					MLD(mLoadcount, 7) = Span
					
					Seg_area = (w + w_end) / 2 * Span
					Dist = (w * Span ^ 2 / 2 + 1 / 3 * (w_end - w) * Span ^ 2) / Seg_area
					Dist_2 = Span - Dist
					nodal_load(i) = nodal_load(i) + Seg_area * Dist_2 / Span
					nodal_load(i + 1) = nodal_load(i + 1) + Seg_area * Dist / Span
				Else
					If (A <= ND(i, 1)) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then 
						mLoadcount = mLoadcount + 1
						MLD(mLoadcount, 1) = i
						MLD(mLoadcount, 2) = i + 1
						MLD(mLoadcount, 3) = 1
						w = w1 + slope * (L1_Renamed - A)
						MLD(mLoadcount, 4) = w
						' The load ends inside this segment, so its end value is w2 itself.
						MLD(mLoadcount, 5) = w2
						MLD(mLoadcount, 6) = 0
						MLD(mLoadcount, 7) = B - L1_Renamed
						Seg_area = (w + w2) / 2 * (B - L1_Renamed)
						Dist = (w * (B - L1_Renamed) ^ 2 / 2 + 1 / 3 * (w2 - w) * (B - L1_Renamed) ^ 2) / Seg_area
						Dist_2 = Span - Dist
						nodal_load(i) = nodal_load(i) + Seg_area * Dist_2 / Span
						nodal_load(i + 1) = nodal_load(i + 1) + Seg_area * Dist / Span
					End If
				End If
			End If
		Next i
		
	End Sub
	
	''' <summary>
	''' Does the same splitting as calc_trap for a constant intensity.
	''' </summary>
	Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double)
		
		'calculates the member loads given a udl w on member
		'starting at distance A and ending at distance B
		
		'Inputs
		'w is the value of the udl in kips per length, kN/m or kg/cm
		'A is the distance from the first end of the udl
		'B is the distance from the first end of the udl
		
		Dim L1_Renamed As Double 'distance from end of member to start of load
		Dim Span As Double 'span of member containing the load
		Dim i As Short
		Dim Seg_area As Double 'Sum of areas under the load
		Dim Dist As Double 'Horizontal distance from end of member to Seg_area's centroid
		Dim Dist_2 As Double 'Horizontal distance from Seg_area's centroid to second end of member
		
		'exit if udl is zero
		If w = 0 Then Exit Sub
		
		'determine which member has the udl
		For i = 1 To i_points - 1
			Span = ND(i + 1, 1) - ND(i, 1)
			L1_Renamed = ND(i, 1)
			If (A >= ND(i, 1)) And (A < ND(i + 1, 1)) Then
				If (B <= ND(i + 1, 1)) Then 
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - L1_Renamed
					MLD(mLoadcount, 7) = B - A
					
					'calculate and apply resulting forces on member ends
					Seg_area = w * (B - A)
					' The centroid is at mid-length of the loaded part, measured from node i. For
					' example, w = 2 from 1 to 4 on a segment from 0 to 10 gives an area of 6 at
					' 2.5, so node i gets 4.5 and node i + 1 gets 1.5.
					Dist = A - L1_Renamed + (B - A) / 2
					Dist_2 = Span - Dist
					nodal_load(i) = nodal_load(i) + Seg_area * Dist_2 / Span
					nodal_load(i + 1) = nodal_load(i + 1) + Seg_area * Dist / Span
				End If
				
				If (B > ND(i + 1, 1)) Then 
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - L1_Renamed
					MLD(mLoadcount, 7) = ND(i + 1, 1) - A
					
					'calculate and apply resulting forces on member ends
					Seg_area = w * (ND(i + 1, 1) - A)
					Dist = A - L1_Renamed + (ND(i + 1, 1) - A) / 2
					Dist_2 = Span - Dist
					nodal_load(i) = nodal_load(i) + Seg_area * Dist_2 / Span
					nodal_load(i + 1) = nodal_load(i + 1) + Seg_area * Dist / Span
				End If
			Else
				If (A <= ND(i, 1)) And (B >= ND(i + 1, 1)) Then 
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = 0
					MLD(mLoadcount, 7) = Span
					Seg_area = w * Span
					' A full-length constant load splits evenly between the two nodes.
					nodal_load(i) = nodal_load(i) + Seg_area / 2
					nodal_load(i + 1) = nodal_load(i + 1) + Seg_area / 2
				Else
					If (A <= ND(i, 1)) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then 
						mLoadcount = mLoadcount + 1
						MLD(mLoadcount, 1) = i
						MLD(mLoadcount, 2) = i + 1
						MLD(mLoadcount, 3) = 1
						MLD(mLoadcount, 4) = w
						MLD(mLoadcount, 5) = w
						MLD(mLoadcount, 6) = 0
						MLD(mLoadcount, 7) = B - L1_Renamed
						
						'calculate and apply resulting forces on member ends
						Seg_area = w * (B - L1_Renamed)
						Dist = (B - L1_Renamed) / 2
						Dist_2 = Span - Dist
						nodal_load(i) = nodal_load(i) + Seg_area * Dist_2 / Span
						nodal_load(i + 1) = nodal_load(i + 1) + Seg_area * Dist / Span
					End If
				End If
			End If
		Next i
		
	End Sub
	
	''' <summary>
	''' Stops at the first failure and only ever sets mHaveLoadError to True, so the caller must
	''' clear the flag before calling.
	''' </summary>
	Private Sub check_load_data() 'routine to check the user's udl input
		
		'turn off error reporting
		DisplayError(lbl_error, "clear")
		
		If mSpan <= 0 Then
			DisplayError(lbl_error, "span <= 0")
			mHaveLoadError = True
			Exit Sub
		End If
		
		'depending on loading type
		Select Case mLoadType
			' For point and moment loads, only mLoad_w2 is tested as the load value.
			Case "point", "mom"
				
				If mDist_l1 > mSpan Then 
					DisplayError(lbl_error, "distance a > span")
					mHaveLoadError = True
					Exit Sub
				End If
				
				If mLoad_w2 = 0 Then 
					DisplayError(lbl_error, "no load entered")
					mHaveLoadError = True
					Exit Sub
				End If
				
			Case "udl", "trap"
				'check load in terms of span
				If mDist_l1 > mSpan Then 
					DisplayError(lbl_error, "distance a > span")
					mHaveLoadError = True
					Exit Sub
				End If
				If mDist_l2 > mSpan Then 
					DisplayError(lbl_error, "distance b > span")
					mHaveLoadError = True
					Exit Sub
				End If
				' Rejects zero-length and reversed loads, since calc_UDL and calc_trap work on B -
				' A and rely on A < B.
				If mDist_l1 >= mDist_l2 Then
					DisplayError(lbl_error, "distance a >= distance b")
					mHaveLoadError = True
					Exit Sub
				End If
				If (mLoad_w1 = 0) And (mLoad_w2 = 0) Then
					DisplayError(lbl_error, "no loads entered")
					mHaveLoadError = True
					Exit Sub
				End If
			' mLoadType stays unset until a load icon is clicked.
			Case Else
				DisplayError(lbl_error, "load case (icon) not selected")
				mHaveLoadError = True
				Exit Sub
		End Select
		
	End Sub
	
	Private Sub chkSelfWeight_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSelfWeight.CheckStateChanged
		
		If chkSelfWeight.Checked Then
			' self weight is to be calculated
			mAddSelfWeight = True
		Else
			' self weight is not to be calculated
			mAddSelfWeight = False
		End If
		
		' Runs on every change of check state, including when Checked is set in code.
		Recalculate_All()
		
	End Sub
	Private Sub cmd_add_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_add_load.Click
		
		' The flag is reset first because check_load_data never sets it back to False.
		mHaveLoadError = False
		'check loads entered.
		check_load_data()
		If mHaveLoadError Then Exit Sub
		
		'add load_key to array loadcomb
		add_loadcomb()
		input_loads()
		' set switch showing that data has been changed and loads exist
		mLoadsExist = True
		
	End Sub
	Private Sub cmd_clear_loads_Click() Handles cmd_clear_loads.Click
		
		'resets to original
		mLoadsExist = False
		pic_comb.Image = Nothing
		pic_SFD.Image = Nothing
		pic_BMD.Image = Nothing
		lbl_shear.Text = ""
		lbl_moment.Text = ""
		
		'self weight is free to be calculated
		chkSelfWeight.Enabled = True
		
		' clear data grid
		grdloading.Rows.Clear()
		array_count = 0
		
		ReDim SF_tot(i_points)
		ReDim BM_tot(i_points)
		ReDim delta_tot(i_points)
		ReDim rotation_tot(i_points)
		' A new Collection drops all BeamLoad items, so CombinationsBMP draws no loads until more
		' are added.
		mcLoads = New Collection
		
	End Sub
	
	''' <summary>
	''' Adds to mMember_loads and mNode_loads without zeroing them, so both must be reset before a
	''' fresh count.
	''' </summary>
	Private Sub count_memb_loads()
		'counts the number of member loads on the member
		Dim k As Short
		Dim i As Short
		Dim A As Double
		Dim B As Double
		
		'do each loading
		For k = 1 To array_count
			A = loadcomb(k, 5) 'distance a
			B = loadcomb(k, 6) 'distance b
			
			'case of loading
			Select Case loadcomb(k, 2)
				Case 1 'point moment
					
					'skip if moment is zero
					If loadcomb(k, 4) = 0 Then
						Continue For
					End If
					
					For i = 1 To i_points - 1
						
						' A = 0 is counted once here and the loop is left, since the test below
						' leaves out each segment's start point. A load sitting on a node is
						' counted once, for the segment that ends there.
						If A = 0 Then ' end g
							mMember_loads = mMember_loads + 1
							Exit For
						End If
						
						If (A > ND(i, 1)) And (A <= ND(i + 1, 1)) Then
							mMember_loads = mMember_loads + 1
						End If
					Next i
					
				Case 2 'point
					
					'skip if point is zero
					If loadcomb(k, 4) = 0 Then
						Continue For
					End If
					
					For i = 1 To i_points - 1
						If A = 0 Then 
							mNode_loads = mNode_loads + 1
							Exit For
						End If
						
						If (A > ND(i, 1)) And (A <= ND(i + 1, 1)) Then
							mNode_loads = mNode_loads + 1
						End If
					Next i
				Case 3, 4 ' u.d.l.
					
					'skip if load is zero
					If loadcomb(k, 3) = 0 And loadcomb(k, 4) = 0 Then
						Continue For
					End If
					
					' These branches mirror calc_UDL, including B <= at the segment end, so the
					' count matches the MLD rows it adds.
					For i = 1 To i_points - 1
						If (A >= ND(i, 1)) And (A < ND(i + 1, 1)) Then
							If B <= ND(i + 1, 1) Then 
								mMember_loads = mMember_loads + 1
							End If
							
							If B > ND(i + 1, 1) Then 
								mMember_loads = mMember_loads + 1
							End If
						Else
							If A <= ND(i, 1) And B >= ND(i + 1, 1) Then 
								mMember_loads = mMember_loads + 1
							Else
								If A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then 
									mMember_loads = mMember_loads + 1
								End If
							End If
						End If
					Next i
				Case Else
			End Select
		Next k
		
	End Sub
	
	Private Function CombinationsBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal ToPrinter As Boolean = False, Optional ByVal DrawSupports As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
		
		'Draws the center line and the loads in the combinations picture box
		
		'Inputs
		' wid = width
		' hgt = height
		' ToPrinter = True - set the background image white for printing, false - leaves background transparent
		
		Dim bm As Integer
		Dim rf As RectangleF
		Dim b As BeamLoad
		Dim scaleF As Double 'factor to convert distances to pixel coordinates - for point, U.D.L. and moments
		Dim X As Integer, Y1 As Integer, Y2 As Integer
		Dim Load_incr As Double
		Dim loadscale As Single ' scale factor to find height
		
		Dim Font As New Font("Arial", 10, FontStyle.Regular)
		Dim solBrush As New SolidBrush(Color.Red)
		Dim pnLine As New Pen(Color.DarkGray, 2)
		Dim slBrush As New SolidBrush(Color.DarkGray) 'brush for drawing shear region
		Dim PtBrush As New SolidBrush(Color.Black) 'brush for point loading
		Dim pnLoad As New Pen(Color.Black, 3)
		pnLoad.StartCap = Drawing2D.LineCap.ArrowAnchor
		
		Dim pnMoment As New Pen(Color.Black, 2)
		pnMoment.StartCap = Drawing2D.LineCap.ArrowAnchor
		
		Dim pnSupport As New Pen(Color.Black, 1)
		pnMoment.StartCap = Drawing2D.LineCap.ArrowAnchor
		
		Dim pnCenterLine As New Pen(Color.Black, 1)
		
		
		Dim Pts(3) As PointF
		
		Dim b_size As Single 'width of pin, roller and fixed supports in pixels
		
		Dim mBM As New System.Drawing.Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb)
		Dim GC As Graphics = Graphics.FromImage(mBM) 'Create graphics context
		
		'clear the drawing
		If ToPrinter Then
			GC.Clear(Color.White)
		Else
			GC.Clear(SystemColors.Control)
		End If
		
		'quality interpolation
		GC.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
		
		'smooth lines
		GC.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
		
		'anti-aliased circles
		GC.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
		
		'move drawing up
		GC.TranslateTransform(0, hgt / 2)
		
		'draw axis
		GC.DrawLine(pnCenterLine, 0, 0, wid, 0)
		
		'calculate size of support
		b_size = 0.1 * wid
		
		' calculate the height of the loads and load scale factor
		loadscale = 0.25 * (hgt)
		
		' Pixels per analysis point, passed to DrawDeflectedShape. For example, a width of 500
		' over 501 points gives just under 1.
		Load_incr = wid / i_points
		
		' calculate the factor to convert between beam length in ft. to pixels
		scaleF = 0.99 * wid / mSpan
		
		'draw item for each beam load
		For bm = 1 To mcLoads.Count
			
			b = mcLoads.Item(bm)
			
			'Do not draw Self Weight on bitmap
			If b.IsSelfWeight Then
				GoTo Next_Load
			End If
			
			With b 'mcLoads.Item(bm)
				
				Select Case .Key
					
					Case 1 ' moment
						
						If .PointValue = 0 Then
							GoTo Next_Load
						End If
						
						'get position of load
						X = CInt(scaleF * .Dist_a)
						' The origin was moved to mid-height, so negative Y is above the axis.
						' With loadscale = hgt / 4 the arrow runs from hgt/4 to hgt/2 above the
						' axis and reaches the top edge. Negative values are mirrored below the
						' axis.
						Y1 = CInt(-loadscale)
						Y2 = CInt(Y1 - loadscale)
						
						If .PointValue >= 0 Then
							GC.DrawLine(pnLoad, X, Y1, X, Y2)
						Else
							GC.DrawLine(pnLoad, X, -Y1, X, -Y2)
						End If
						
					Case 2 ' point load
						
						' This relies on row bm of loadcomb holding the same load as item bm of
						' mcLoads.
						If loadcomb(bm, 4) = 0 Then
							GoTo Next_Load
						End If
						
						'get distance from left end
						X = CInt(.Dist_a * scaleF)
						
						' A square of side loadscale, centred on the axis and ending at X, so the
						' arc sits just left of the load point.
						rf.X = X - 1 * loadscale
						rf.Y = -loadscale / 2
						rf.Width = 1 * loadscale
						rf.Height = 1 * loadscale
						
						'loadcomb contains the torque
						If loadcomb(bm, 4) < 0 Then
							' The arc always starts at 90 degrees, the bottom of the square, where
							' the arrow cap is drawn. The sign of the sweep turns it the other way
							' for negative values.
							GC.DrawArc(pnMoment, rf, 90, -275)
						Else
							GC.DrawArc(pnMoment, rf, 90, 275)
						End If
						
					Case 3 ' udl
						
						If .UDL1 = 0 Then
							GoTo Next_Load
						End If
						
						'get distances of ends of load
						rf.X = .Dist_a * scaleF
						
						'get the length of the udl
						rf.Y = -loadscale / 2
						rf.Width = scaleF * (.Dist_b - .Dist_a)
						rf.Height = loadscale / 2
						
						If loadcomb(bm, 4) >= 0 Then
							'Draw UDL from Top of beam
							GC.FillRectangle(slBrush, rf)
						Else
							'Draw UDL from Bottom of beam
							rf.Y = 0
							GC.FillRectangle(slBrush, rf)
						End If
						
					Case 4 'linear varying load
						
						'exit if loads at both ends are zero
						If .UDL1 = 0 And .UDL2 = 0 Then
							GoTo Next_Load
						End If
						'get the largest of the 2 loads to set size to fit within fixed height
						Dim Load_Max As Double = Math.Max(Math.Abs(.UDL1), Math.Abs(.UDL2))
						
						'Draw the trapazoid shape
						Pts(0).X = .Dist_a * scaleF
						Pts(0).Y = 0
						Pts(1).X = .Dist_a * scaleF
						' Both ends are scaled by the larger magnitude, so the larger end is
						' loadscale tall. With UDL1 = 2 and UDL2 = -4, the start is drawn
						' loadscale/2 above the axis and the end loadscale below it.
						Pts(1).Y = -(.UDL1 / Load_Max) * loadscale
						Pts(2).X = .Dist_b * scaleF
						Pts(2).Y = -(.UDL2 / Load_Max) * loadscale
						Pts(3).X = .Dist_b * scaleF
						Pts(3).Y = 0
						
						GC.FillPolygon(PtBrush, Pts)
				End Select
			End With
Next_Load: 
		Next bm
		
		'draw the supports
		If DrawSupports Then
			
			' These are defaults that the "pin" case repeats; "free" draws nothing.
			rf.Height = loadscale / 2
			rf.Width = loadscale / 2
			rf.X = 0
			rf.Y = -rf.Height / 2
			
			Select Case ec_start
				
				Case "pin"
					rf.Height = loadscale / 2
					rf.Width = loadscale / 2
					rf.X = 0
					rf.Y = -rf.Height / 2
					GC.DrawEllipse(Pens.Black, rf)
				Case "fixed"
					rf.Height = loadscale
					rf.Width = loadscale / 4
					rf.X = 0
					rf.Y = -rf.Height / 2
					GC.FillRectangle(Brushes.Black, rf)
					
				Case "free"
				Case "slide"
					rf.Height = loadscale / 2
					rf.Width = rf.Height
					rf.X = 0
					rf.Y = -rf.Height
					GC.DrawEllipse(Pens.Black, rf)
					rf.Y = 0
					GC.DrawEllipse(Pens.Black, rf)
					rf.Height = loadscale
					rf.Width = rf.Height / 4
					rf.X = loadscale / 2
					rf.Y = -rf.Height / 2
					GC.FillRectangle(Brushes.Black, rf)
			End Select
			
			rf.Height = loadscale / 2
			rf.Width = rf.Height
			' Right-hand supports are placed against wid, while load positions use 0.99 * wid /
			' mSpan, so a load at the full span sits just inside the support.
			rf.X = wid - rf.Width
			rf.Y = -rf.Height / 2
			
			Select Case ec_end
				
				Case "pin"
					GC.DrawEllipse(Pens.Black, rf)
					
				Case "fixed"
					rf.Height = loadscale
					rf.Width = loadscale / 4
					rf.X = wid - rf.Width
					rf.Y = -rf.Height / 2
					GC.FillRectangle(Brushes.Black, rf)
					
				Case "free"
				Case "slide"
					rf.Height = loadscale / 2
					rf.Width = rf.Height
					rf.X = wid - rf.Width
					rf.Y = -rf.Height
					GC.DrawEllipse(Pens.Black, rf)
					rf.Y = 0
					GC.DrawEllipse(Pens.Black, rf)
					rf.Height = loadscale
					rf.Width = rf.Height / 4
					rf.X = wid - loadscale / 2 - rf.Width
					rf.Y = -rf.Height / 2
					GC.FillRectangle(Brushes.Black, rf)
					
			End Select
			
		End If
		
		If blnDrawDeflectedShape Then
			
			DrawDeflectedShape(wid, hgt, CSng(Load_incr), GC)
			
		End If
		
		GC.Dispose()
		Font.Dispose()
		solBrush.Dispose()
		pnLine.Dispose()
		slBrush.Dispose()
		PtBrush.Dispose()
		pnLoad.Dispose()
		pnMoment.Dispose()
		pnSupport.Dispose()
		pnCenterLine.Dispose()
		
		Return mBM
		
	End Function
	
	Private Sub frmBeamAnalysisTorsion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'Create the MRU list.
		m_MruList = New cMruList("BeamAnalysis_MRU", "frmBeamanalysis", mnuFileM, 5)
		
		'START: set control defaults at IDE mode --------------------------
		mLoadsExist = False 'so we can load another file
		
		'The default plot is the shear force diagram
		mBMplot = 1
		
		'SET THE DEFAULT INERTIA BENT ABOUT TO THE STRONG AXIS
		mIbend = mIxx
		
		'set the default number of elements to a default of 500.
		'This will be increased or decreased later
		i_points = 501
		
		ReDim SF_tot(i_points)
		ReDim BM_tot(i_points)
		ReDim delta_tot(i_points)
		ReDim rotation_tot(i_points)
		
		' set the slider to one step per point
		hsc_cursor.Maximum = i_points
		' With Minimum 1, Maximum i_points and LargeChange 1, the slider reaches every value from
		' 1 to i_points. These values index SF_tot, BM_tot, delta_tot and rotation_tot directly,
		' and the ReDim to i_points makes each one valid.
		hsc_cursor.Minimum = 1
		hsc_cursor.LargeChange = 1
		
		'Sets the default end conditions
		ec_start = "pin"
		im_ec_st_p.Visible = True
		im_ec_st_f.Visible = False
		im_ec_st_s.Visible = False
		ec_end = "pin"
		im_ec_end_p.Visible = True
		im_ec_end_f.Visible = False
		im_ec_end_s.Visible = False
		
		'initialise all text for loading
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
		
		Dim msg As String
		msg = "Click on appropriate icon(s) and enter data. All dimensions are from left end."
		
		SetupgrdLoading()
		
		' Draws only the axis at load time, because DrawSupports defaults to False.
		pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height)
		
	End Sub
	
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
			
			' Sorting is off so the grid rows stay in the order the loads were added.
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
		
		DGV_ColumnHeaders(grdloading)
		
	End Sub
	
	Private Sub hsc_cursor_Change(ByVal newScrollValue As Integer)
		'Draws the verticle red line on the cursor image and writes the other properties on the screen
		
		Dim mBM As Bitmap 'bitmap to draw on
		Dim GD As Graphics 'the graphics context
		
		Dim loc As Single 'horizontal location on drawing of vertical line
		
		'create a bitmap width and height of the picture box
		With pic_cursor
			
			mBM = New Bitmap(.Width, .Height, Imaging.PixelFormat.Format32bppPArgb)
			
			' get the drawing area
			GD = Graphics.FromImage(mBM)
			
			' set the background white
			GD.Clear(Color.White)
			
			'find number of pixels per unit length
			loc = ((newScrollValue - 1) / i_points) * .Width - 1
			' The first position gives loc = -1, which is clamped to 0. The line divides by
			' i_points while the distance divides by i_points - 1. So at the last position the
			' distance shows the full span, but the line sits at 500/501 of the width less one
			' pixel.
			If loc <= 0 Then loc = 0
			GD.DrawLine(Pens.Red, loc, 0, loc, .Height)
			GD.Dispose()
			
			Dim oldImage As Image = .Image
			.Image = mBM
			If oldImage IsNot Nothing Then oldImage.Dispose()
			
		End With
		
		'write the values at the cursor location
		
		lbl_dist.Text = Format(((newScrollValue - 1) / (i_points - 1)) * mSpan, "#0.00")
		lbl_shear.Text = Format(SF_tot(newScrollValue), "#0.00")
		lbl_moment.Text = Format(BM_tot(newScrollValue), "#0.00")
		lbl_deflection.Text = Format(delta_tot(newScrollValue) / mcvL, "#0.000")
		lbl_rotation.Text = Format(rotation_tot(newScrollValue), "#0.000E+00")
		
	End Sub
	
	
	Private Sub img_moment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_moment.Click
		
		'Each icon is placed in a label and it it picture clicked then it calls this
		
		mLoadType = "mom"
		
		' Key 2 is what count_memb_loads counts as a node load and what CombinationsBMP draws as
		' an arc.
		mLoadKey = 2
		
		With Me
			.lbl_load_w_0.Visible = False
			.lbl_load_w_1.Visible = True
			.lbl_load_l_0.Visible = True
			.lbl_load_l_1.Visible = False
			.txt_load_w_0.Visible = False
			.txt_load_w_1.Visible = True
			.txt_load_w_1.Focus()
			.txt_dist_l_0.Visible = True
			.txt_dist_l_1.Visible = False
			.lbl_load_w_1.Text = "M"
			.lbl_load_l_0.Text = "dist. a"
			.lbl_load_units_0.Visible = False
			.lbl_load_units_1.Visible = True
			' Any other mUnits value leaves the unit label text as it was.
			Select Case mUnits
				Case "US"
					.lbl_load_units_1.Text = "kip-ft"
				Case "UK"
					.lbl_load_units_1.Text = "kN-m"
			End Select
			.lbl_load_units_2.Visible = True
			.lbl_load_units_3.Visible = False
		End With
		
	End Sub
End Class
End Namespace
