Imports System.Drawing.Imaging

Partial Class frmBeamAnalysisTorsion
	Inherits System.Windows.Forms.Form
	
	
	
	Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double) 'Calculates nodal loads from a trapezoidal load
		
		Dim delta_w As Double 'Change in load intensity along the load length (B-A)
		Dim d, P, nl As Double ' length of the real segment (including mid-pt),dist a and dist b
		Dim i As Short
		Dim area, ax, bx, w As Double
		If w1 = 0 And w2 = 0 Then Exit Sub
		' delta_w is the change in intensity per unit length, e.g. w1 = 2, w2 = 8 over A = 1 to B
		' = 4 gives 2 per unit; A must differ from B or this divides by zero.
		delta_w = (w1 - w2) / (A - B)
		d = 0
		' Segments run between consecutive nodes, so there are i_points - 1 of them; ND(i, 1) is
		' the position of node i.
		For i = 1 To i_points - 1 'runs thru all real sections
			
			P = ND(i + 1, 1) - ND(i, 1) 'gets length of the current segment
			d = ND(i, 1)
			
			'Trap load within this segment
			If A >= ND(i, 1) And A < ND(i + 1, 1) Then
				
				'Does the load cover the end node
				If B <= ND(i + 1, 1) Then
					
					'Update member load data
					mLoadcount = mLoadcount + 1
					' MLD row layout: 1 and 2 segment nodes, 3 set to 1, 4 and 5 start and end
					' intensity, 6 offset of load start from node i, 7 loaded length; mLoadcount
					' is raised first, so rows start at 1.
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w1
					w = w1 + delta_w * (B - A)
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - d
					MLD(mLoadcount, 7) = B - A
					area = (w1 + w) / 2 * (B - A) 'calc magnitude of the load
					' Centroid from the load start is (w1*L^2/2 + (w-w1)*L^2/3)/area, e.g. w1 = 0,
					' w = 6, L = 3 gives area 9, moment 18, bx = 2 (two thirds along).
					bx = (w1 * (B - A) ^ 2 / 2 + 1 / 3 * (w - w1) * (B - A) ^ 2) / area
					bx = A - d + bx 'c.g. of this load
					ax = P - bx
					' Resultant split by the lever rule: node i takes area*ax/P and node i+1 takes
					' area*bx/P, bx being the centroid distance from node i, so the two shares
					' always sum to area.
					nodal_load(i) = nodal_load(i) + area * ax / P
					nodal_load(i + 1) = nodal_load(i + 1) + area * bx / P
				End If
				
				'Does the load cover the start mid point
				If B > ND(i + 1, 1) Then
					
					'Update member load data
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w1
					' Intensity where the load leaves this segment at node i+1; later segments
					' pick up the rest through the ElseIf branches.
					w = w1 + delta_w * (ND(i + 1, 1) - A)
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - d
					MLD(mLoadcount, 7) = ND(i + 1, 1) - A
					area = (w1 + w) / 2 * (ND(i + 1, 1) - A) 'calc magnitude of the load
					bx = (w1 * (ND(i + 1, 1) - A) ^ 2 / 2 + 1 / 3 * (w - w1) * (ND(i + 1, 1) - A) ^ 2) / area
					bx = A - d + bx 'c.g. of this load
					ax = P - bx
					nodal_load(i) = nodal_load(i) + area * ax / P
					nodal_load(i + 1) = nodal_load(i + 1) + area * bx / P
					
				End If
				
				'Are we covering the whole segment
			ElseIf A <= ND(i, 1) And B >= ND(i + 1, 1) Then
				
				'Get full length of the load
				mLoadcount = mLoadcount + 1
				MLD(mLoadcount, 1) = i
				MLD(mLoadcount, 2) = i + 1
				MLD(mLoadcount, 3) = 1
				' Intensity at the segment start d, found by stepping from A along the slope,
				' since the load began in an earlier segment.
				w = w1 + delta_w * (d - A)
				nl = w + delta_w * P
				MLD(mLoadcount, 4) = w
				MLD(mLoadcount, 5) = nl
				MLD(mLoadcount, 6) = 0
				MLD(mLoadcount, 7) = P
				area = (w + nl) / 2 * P
				' Load starts on node i here (offset 0), so bx is already measured from node i and
				' needs no A - d shift.
				bx = (w * P ^ 2 / 2 + 1 / 3 * (nl - w) * P ^ 2) / area
				ax = P - bx
				nodal_load(i) = nodal_load(i) + area * ax / P
				nodal_load(i + 1) = nodal_load(i + 1) + area * bx / P
				
				'Does the load start within the segment
			ElseIf A <= ND(i, 1) And B > ND(i, 1) And B < ND(i + 1, 1) Then
				
				'Get partial load length (start only)
				mLoadcount = mLoadcount + 1
				MLD(mLoadcount, 1) = i
				MLD(mLoadcount, 2) = i + 1
				MLD(mLoadcount, 3) = 1
				w = w1 + delta_w * (d - A)
				MLD(mLoadcount, 4) = w
				MLD(mLoadcount, 5) = w2
				MLD(mLoadcount, 6) = 0
				MLD(mLoadcount, 7) = B - d
				' Load ends inside this segment at intensity w2, over length B - d.
				area = (w + w2) / 2 * (B - d) 'calc magnitude of the load
				bx = (w * (B - d) ^ 2 / 2 + 1 / 3 * (w2 - w) * (B - d) ^ 2) / area
				ax = P - bx
				nodal_load(i) = nodal_load(i) + area * ax / P
				nodal_load(i + 1) = nodal_load(i + 1) + area * bx / P
			End If
		Next 
	End Sub 'calc_trap
	
	Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double)
		
		Dim length, area, ax, bx As Double
		Dim P, d As Double ' length of the segment, distance of the left hand node of the segment
		Dim i As Short
		If w = 0 Then Exit Sub
		d = 0
		For i = 1 To i_points - 1 'runs thru all real sections
			P = ND(i + 1, 1) - ND(i, 1) 'gets length of the current segment
			d = ND(i, 1)
			
			'UDL within this segment
			If (A >= ND(i, 1)) And (A < ND(i + 1, 1)) Then
				
				'Does the UDL cover the end node
				If B <= ND(i + 1, 1) Then
					
					'Update member load data
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - d
					MLD(mLoadcount, 7) = B - A
					
					area = w * (B - A)
					bx = A - d + (B - A) / 2
					ax = P - bx
					' Same lever rule as the trapezoid case, with the centroid at mid length of
					' the loaded part.
					nodal_load(i) = nodal_load(i) + area * ax / P
					nodal_load(i + 1) = nodal_load(i + 1) + area * bx / P
				End If
				
				'Does the UDL cover the start mid point
				If B > ND(i + 1, 1) Then
					
					'Update member load data
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - d
					MLD(mLoadcount, 7) = ND(i + 1, 1) - A
					area = w * (ND(i + 1, 1) - A)
					bx = A - d + (ND(i + 1, 1) - A) / 2
					ax = P - bx
					nodal_load(i) = nodal_load(i) + area * ax / P
					nodal_load(i + 1) = nodal_load(i + 1) + area * bx / P
				End If
				
				
				'Are we covering the whole segment
			ElseIf (A <= ND(i, 1)) And (B >= ND(i + 1, 1)) Then
				
				mLoadcount = mLoadcount + 1
				MLD(mLoadcount, 1) = i
				MLD(mLoadcount, 2) = i + 1
				MLD(mLoadcount, 3) = 1
				MLD(mLoadcount, 4) = w
				MLD(mLoadcount, 5) = w
				MLD(mLoadcount, 6) = 0
				MLD(mLoadcount, 7) = P
				area = w * P
				' Full uniform cover puts the centroid at mid segment, so each node takes half,
				' e.g. w = 3, P = 2 gives 3 at each node.
				nodal_load(i) = nodal_load(i) + area / 2
				nodal_load(i + 1) = nodal_load(i + 1) + area / 2
				
				'Does the load start within the segment
			ElseIf A <= ND(i, 1) And B > ND(i, 1) And B < ND(i + 1, 1) Then
				
				'Update member load data
				mLoadcount = mLoadcount + 1
				MLD(mLoadcount, 1) = i
				MLD(mLoadcount, 2) = i + 1
				MLD(mLoadcount, 3) = 1
				MLD(mLoadcount, 4) = w
				MLD(mLoadcount, 5) = w
				MLD(mLoadcount, 6) = 0
				MLD(mLoadcount, 7) = B - d
				length = B - d
				area = w * length
				' The load starts on node i, so the centroid sits at half the loaded length from
				' it.
				bx = length / 2
				ax = P - bx
				nodal_load(i) = nodal_load(i) + area * ax / P
				nodal_load(i + 1) = nodal_load(i + 1) + area * bx / P
			End If
		Next 
	End Sub 'calc_UDL
	
	Private Sub check_load_data() 'Check input data is sensible
		
		DisplayError(lbl_error, "clear")
		' Span is checked first because every later test compares distances against it.
		If mSpan <= 0 Then 'Check that span has been defined
			DisplayError(lbl_error, "span <= 0")
			mHaveLoadError = True
			Exit Sub
		End If
		
		Select Case mLoadType
			
			Case "point", "mom"
				
				' Point and moment loads use only distance a and the value in mLoad_w2.
				If mDist_l1 > mSpan Then 'Point load data
					DisplayError(lbl_error, "distance a > span")
					mHaveLoadError = True
				ElseIf mLoad_w2 = 0 Then 'Point load data
					DisplayError(lbl_error, "no load entered")
					mHaveLoadError = True
				Else
					Exit Sub
				End If
				
			Case "udl", "trap" 'distributed load data
				
				If mDist_l1 > mSpan Then
					DisplayError(lbl_error, "distance a > span")
					mHaveLoadError = True
				ElseIf mDist_l2 > mSpan Then
					DisplayError(lbl_error, "distance b > span")
					mHaveLoadError = True
				ElseIf mDist_l1 >= mDist_l2 Then
					DisplayError(lbl_error, "distance a >= distance b")
					mHaveLoadError = True
				ElseIf mLoad_w1 = 0 And mLoad_w2 = 0 Then
					DisplayError(lbl_error, "no loads entered")
					mHaveLoadError = True
				Else
					Exit Sub
				End If
				
			Case Else
				DisplayError(lbl_error, "load case (icon) not selected")
				mHaveLoadError = True
				Exit Sub
		End Select
		
    End Sub 'check_load_data
	
	Private Sub chkSelfWeight_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSelfWeight.CheckStateChanged
		If chkSelfWeight.Checked Then
			mAddSelfWeight = True
		Else
			mAddSelfWeight = False
		End If
		' Results are recalculated at once so plots and values follow the checkbox.
		Recalculate_All()
	End Sub
	
	Private Sub cmd_add_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_add_load.Click
		
		' check_load_data only ever sets the flag to True, so it must be cleared before each
		' check.
		mHaveLoadError = False
		check_load_data() 'Check input data is OK
		If mHaveLoadError = True Then Exit Sub
		add_loadcomb() 'Transfer data to global variables
		input_loads()
		mLoadsExist = True
	End Sub
	
	Private Sub cmd_clear_loads_Click() Handles cmd_clear_loads.Click
		
		mLoadsExist = False
		
		'Clear SFD and BMD plots
		pic_comb.Image = Nothing
		pic_SFD.Image = Nothing
		pic_BMD.Image = Nothing
		
		'remove numbers from display
		lbl_shear.Text = ""
		lbl_moment.Text = ""
		
		'Enable option to add self weight
		chkSelfWeight.Enabled = True 'Add self weight checkbox
		
		grdloading.Rows.Clear()
		array_count = 0
		' ReDim gives new zeroed arrays of the same i_points size used by the cursor display.
		ReDim SF_tot(i_points)
		ReDim BM_tot(i_points)
		ReDim delta_tot(i_points)
		ReDim rotation_tot(i_points)
		
		mcLoads = New Collection
		
	End Sub
	
	Private Sub count_memb_loads() 'Counts the number of loaded members and nodes
		
		Dim a, b, w As Double
		Dim i, j As Short
		
		' Counters are not reset here; they add to whatever mMember_loads and mNode_loads already
		' hold.
		For i = 1 To array_count
			
			a = loadcomb(i, 5)
			b = loadcomb(i, 6)
			' loadcomb columns: 2 load type (1 point, 2 moment, 3 udl, 4 trap), 3 w or w1, 4 P, M
			' or w2, 5 a, 6 b; loads with zero value are skipped.
			Select Case loadcomb(i, 2)
				Case 1 'Point load
					If loadcomb(i, 4) = 0 Then
						GoTo next_load
					End If
					
					For j = 1 To i_points - 1
						' A load at a = 0 is counted once and the search stops; otherwise it
						' belongs to the segment with a > ND(j) and a <= ND(j+1), so a load on an
						' interior node goes to the segment on its left.
						If a = 0 Then
							mMember_loads = mMember_loads + 1
							Exit For
						End If
						If a > ND(j, 1) And a <= ND(j + 1, 1) Then
							mMember_loads = mMember_loads + 1
						End If
					Next 
					
				Case 2 'Moment
					If loadcomb(i, 4) = 0 Then
						GoTo next_load
					End If
					
					For j = 1 To i_points - 1
						If a = 0 Then
							mNode_loads = mNode_loads + 1
							Exit For
						End If
						If a > ND(j, 1) And a <= ND(j + 1, 1) Then
							mNode_loads = mNode_loads + 1
						End If
					Next 
					
				Case 3, 4 'udl, trapezoidal
					
					If loadcomb(i, 3) = 0 And loadcomb(i, 4) = 0 Then
						GoTo next_load
					End If
					
					For j = 1 To i_points - 1
						' These branches mirror those in calc_UDL, so the count matches the number
						' of member records written per distributed load.
						If (a >= ND(j, 1)) And (a < ND(j + 1, 1)) Then
							If b <= ND(j + 1, 1) Then 'Is it on the real section
								mMember_loads = mMember_loads + 1
							End If
							If b > ND(j + 1, 1) Then 'Is it on the mid-point node
								mMember_loads = mMember_loads + 1
							End If
						ElseIf (a <= ND(j, 1)) And (b >= ND(j + 1, 1)) Then
							mMember_loads = mMember_loads + 1
						ElseIf (a <= ND(j, 1)) And (b > ND(j, 1) And b < ND(j + 1, 1)) Then
							mMember_loads = mMember_loads + 1
						End If
					Next 
			End Select
next_load: 
		Next 
	End Sub 'count_memb_loads
	
	Private Function CombinationsBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal ToPrinter As Boolean = False, Optional ByVal DrawSupports As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
		
		Dim bx, hx, actAngle_stop, angleBetDir As Single
		Dim c_mid, a_mid As Point
		Dim i, index As Integer
		Dim ldLoad As BeamLoad
		Dim ctr_support, top_support As RectangleF
		Dim bot_support As Rectangle
		Dim udlBrush, diagramBrush, textBrush As SolidBrush
		Dim plotFont As Font
		Dim shearBrush As SolidBrush
		Dim stressPen, deflectionsPen, linePen As Pen
		Dim momentPen, shearPen, axialPen As Pen
		Dim clock_start, clock_stop, lineAngle, diagramHeight, loadHeight, keepHigh, actDist_x, actDist_y As Single
		Dim centre, keepLow, keepHighDist_x, keepHighDist_y, keepAngle As Single
		Dim diagramPts() As PointF
		Dim bmp As Bitmap
		Dim g As Graphics
		Dim spanWidth As Double
		Dim udlWidth As Double
		Dim udlAverage As Double
		plotFont = New Font("Arial", 10, FontStyle.Regular)
		textBrush = New SolidBrush(Color.Red)
		
		'UDL brushes and pens
		stressPen = New Pen(Color.DarkGray, 2)
		udlBrush = New SolidBrush(Color.DarkGray)
		
		diagramBrush = New SolidBrush(Color.Black)
		
		'Loads
		momentPen = New Pen(Color.Black, 3)
		momentPen.StartCap = Drawing2D.LineCap.ArrowAnchor
		
		shearPen = New Pen(Color.Black, 2)
		shearPen.StartCap = Drawing2D.LineCap.ArrowAnchor
		
		axialPen = New Pen(Color.Black, 1)
		shearPen.StartCap = Drawing2D.LineCap.ArrowAnchor
		
		'Use smaller 1 point pen for member centre line
		linePen = New Pen(Color.Black, 1)

		'Actual points on diagram
		ReDim diagramPts(3)
		
		bmp = New Bitmap(CInt(wid), CInt(hgt), PixelFormat.Format32bppPArgb)
		g = Graphics.FromImage(bmp)
		
		If ToPrinter Then
			g.Clear(Color.White)
		Else
			g.Clear(SystemColors.Control)
		End If
		
		g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
		g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
		g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
		
		'Move origin to the mid point of the section
		g.TranslateTransform(0, hgt / 2)
		
		g.DrawLine(linePen, 0, 0, wid, 0)
		bx = 0.1 * wid 'length of support x
		hx = 0.25 * hgt 'height of support x
		
		'scale factors
		spanWidth = 0.99 * wid
		' Pixel width per calculation point, passed on to DrawDeflectedShape.
		udlWidth = wid / (i_points)
		
		' Pixels per unit of span; the 0.99 keeps a load at a = span inside the bitmap.
		spanWidth = 0.99 * wid / (mSpan)
		
		For index = 1 To mcLoads.Count
			
			ldLoad = mcLoads(index)
			If ldLoad.IsSelfWeight Then
				GoTo next_load
			End If
			
            
				Select Case ldLoad.Key
					Case 1  'Concentrated Load
						
						If ldLoad.PointValue = 0 Then
							GoTo next_load
						End If
						
						'Calculate position of the load line
						c_mid.X = spanWidth * ldLoad.Dist_a
						c_mid.Y = -hx
						
						'Auto set point load length
						c_mid.Y = -hx
						bot_support.X = c_mid.X
						bot_support.Y = c_mid.Y - hx
						
						'Draw tall + thick line upwards to end point of the load
						'use thick black pen for description
						
						If ldLoad.PointValue >= 0 Then
							g.DrawLine(momentPen, c_mid.X, c_mid.Y, c_mid.X, bot_support.Y)
						Else
							' A negative point load is mirrored about the beam line and drawn
							' below it.
							g.DrawLine(momentPen, c_mid.X, -c_mid.Y, c_mid.X, -bot_support.Y)
						End If
						
					Case 2 'Moment load
						
						' The row of loadcomb is taken at the same index as the collection entry,
						' so both must list loads in the same order.
						If loadcomb(index, 4) = 0 Then
							GoTo next_load
						End If
						
						'Calculate position of the moment arc
						c_mid.X = ldLoad.Dist_a * spanWidth
						
						'Arc Support rectangle
						ctr_support.X = c_mid.X - 0.5 * hx
						ctr_support.Y = -hx / 2
						ctr_support.Width = 1 * hx
						ctr_support.Height = 1 * hx
						' The sweep direction of the 275 degree arc shows the sign of the moment.
						If loadcomb(index, 4) < 0 Then
							g.DrawArc(shearPen, ctr_support, 90, -275)
						Else
							g.DrawArc(shearPen, ctr_support, 90, 275)
						End If
						
					Case 3  'Uniform Distributed Load
						
						If ldLoad.UDL1 = 0 Then
							GoTo next_load
						End If
						
						'top left of udl region
						ctr_support.X = ldLoad.Dist_a * spanWidth
						ctr_support.Y = -hx / 2
						'Width and height of udl block
						ctr_support.Width = spanWidth * (ldLoad.Dist_b - ldLoad.Dist_a)
						ctr_support.Height = hx / 2
						
						'Position of shading block direction
						If loadcomb(index, 4) >= 0 Then
							g.FillRectangle(udlBrush, ctr_support)
						Else
							' A negative load's block lies against the underside of the beam line.
							ctr_support.Y = 0
							g.FillRectangle(udlBrush, ctr_support)
						End If
						
					Case 4  'Trapezoidal Distributed Load
						
						If ldLoad.UDL1 = 0 And ldLoad.UDL2 = 0 Then
							GoTo next_load
						End If
						
						'Create a point array
						'Trap should be drawn with start point on black line
						
						udlAverage = Math.Max(Math.Abs(ldLoad.UDL1), Math.Abs(ldLoad.UDL2))
						
						diagramPts(0).X = ldLoad.Dist_a * spanWidth
						diagramPts(0).Y = 0
						
						diagramPts(1).X = ldLoad.Dist_a * spanWidth
						diagramPts(1).Y = -ldLoad.UDL1 / udlAverage * hx
						
						diagramPts(2).X = ldLoad.Dist_b * spanWidth
						diagramPts(2).Y = -ldLoad.UDL2 / udlAverage * hx
						
						diagramPts(3).X = ldLoad.Dist_b * spanWidth
						diagramPts(3).Y = 0
						
						g.FillPolygon(diagramBrush, diagramPts)
				End Select
			
next_load: 
		Next
		
		If DrawSupports Then
			' ctr_support is reused for every symbol, so each case sets all four fields before
			' drawing.
			ctr_support.Height = hx / 2
			ctr_support.Width = ctr_support.Height
			
			ctr_support.X = 0
			ctr_support.Y = -ctr_support.Height / 2
			
			Select Case ec_start
				Case "pin"
					ctr_support.Height = hx / 2
					ctr_support.Width = ctr_support.Height
					ctr_support.X = 0
					ctr_support.Y = -ctr_support.Height / 2
					g.DrawEllipse(Pens.Black, ctr_support)
				Case "fixed"
					ctr_support.Height = hx
					ctr_support.Width = hx / 4
					ctr_support.X = 0
					ctr_support.Y = -ctr_support.Height / 2
					g.FillRectangle(Brushes.Black, ctr_support)
				Case "free"
				Case "slide"
					'Output slide support structure to graphic
					ctr_support.Height = hx / 2
					ctr_support.Width = ctr_support.Height
					ctr_support.X = 0
					ctr_support.Y = -ctr_support.Height
					g.DrawEllipse(Pens.Black, ctr_support)
					
					ctr_support.Y = 0
					g.DrawEllipse(Pens.Black, ctr_support)
					
					ctr_support.Height = hx
					ctr_support.Width = ctr_support.Height / 4
					ctr_support.X = hx / 2
					ctr_support.Y = -ctr_support.Height / 2
					g.FillRectangle(Brushes.Black, ctr_support)
			End Select
			
			ctr_support.Height = hx / 2
			ctr_support.Width = ctr_support.Height
			' Right-hand symbols are placed back from the right edge by their own width so they
			' stay inside the bitmap.
			ctr_support.X = wid - ctr_support.Width
			ctr_support.Y = -ctr_support.Height / 2
			
			Select Case ec_end
				Case "pin"
					g.DrawEllipse(Pens.Black, ctr_support)
				Case "fixed"
					ctr_support.Height = hx
					ctr_support.Width = hx / 4
					ctr_support.X = wid - ctr_support.Width
					ctr_support.Y = -ctr_support.Height / 2
					g.FillRectangle(Brushes.Black, ctr_support)
				Case "free"
				Case "slide"
					'Output slide support structure to graphic
					ctr_support.Height = hx / 2
					ctr_support.Width = ctr_support.Height
					ctr_support.X = wid - ctr_support.Width
					ctr_support.Y = -ctr_support.Height
					g.DrawEllipse(Pens.Black, ctr_support)
					
					ctr_support.Y = 0
					g.DrawEllipse(Pens.Black, ctr_support)
					
					ctr_support.Height = hx
					ctr_support.Width = ctr_support.Height / 4
					ctr_support.X = wid - hx / 2 - ctr_support.Width
					ctr_support.Y = -ctr_support.Height / 2
					g.FillRectangle(Brushes.Black, ctr_support)
			End Select
			
		End If
		
		'***Draw more extensive plotting
		If blnDrawDeflectedShape Then DrawDeflectedShape(wid, hgt, udlWidth, g)
		
		g.Dispose() : plotFont.Dispose() : textBrush.Dispose() : stressPen.Dispose() : udlBrush.Dispose()
		diagramBrush.Dispose() : momentPen.Dispose() : shearPen.Dispose() : axialPen.Dispose() : linePen.Dispose()
		Return bmp
		
	End Function
	
	
	Private Sub frmBeamAnalysisTorsion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		m_MruList = New cMruList("BeamAnalysis_MRU", "frmBeamanalysis", mnuFileM, 5)
		
		mLoadsExist = False
		mBMplot = 1
		mIbend = mIxx 'Calculation is done about the X-X axis
		
		' 501 points give 500 equal segments; result arrays are sized so indices 1 to 501 are
		' valid.
		i_points = 501 'set up points for calculation curve
		ReDim SF_tot(i_points)
		ReDim BM_tot(i_points)
		ReDim delta_tot(i_points)
		ReDim rotation_tot(i_points)
		' Scroll range 1 to i_points matches the result array indices used directly in
		' hsc_cursor_Change.
		hsc_cursor.Maximum = i_points
		hsc_cursor.Minimum = 1
		hsc_cursor.LargeChange = 1
		
		' Default to a pin pin support condition
		ec_start = "pin"
		im_ec_st_p.Visible = True
		im_ec_st_f.Visible = False
		im_ec_st_s.Visible = False
		
		ec_end = "pin"
		im_ec_end_p.Visible = True
		im_ec_end_f.Visible = False
		im_ec_end_s.Visible = False
		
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
		
		Dim strHelp As String = "Click on appropriate icon(s) and enter data. All dimensions are from left end."
		
		'Set up the data grid view in frmBeamAnalysis
		SetupgrdLoading()
		
		'Sort out combination BMP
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
			
			'Set read only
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
    
	Private Sub hsc_cursor_Change(ByVal newScrollValue As Integer)
		
		Dim bx As Single
		Dim cur_dist, w, cur_shear, cur_mom As Double
		Dim e_delta, ke_delta, e_rot, ke_rot As Double
		Dim bmp As Bitmap
		Dim g As Graphics
		With pic_cursor
			bmp = New Bitmap(.Width, .Height, PixelFormat.Format32bppPArgb)
			g = Graphics.FromImage(bmp)
			g.Clear(Color.White)
			' (index of the value in the combination array, plus 1 = index of the data point on the inc + 1 arrays)
			bx = (CDbl(newScrollValue - 1) / CDbl(i_points)) * .Width - 1
			' Clamped so the cursor line never falls left of the picture.
			If bx <= 0 Then bx = 0
			
			g.DrawLine(Pens.Red, bx, 0, bx, .Height)
			g.Dispose()
			Dim oldImage As Image = .Image
			.Image = bmp
			If oldImage IsNot Nothing Then oldImage.Dispose()
		End With
		
		' Scroll value 1 maps to 0 and i_points to the full span, e.g. value 251 of 501 gives half
		' the span.
		cur_dist = (CDbl(newScrollValue - 1) / CDbl(i_points - 1)) * mSpan
		
		lbl_dist.Text = Format(cur_dist, "#0.00")
		cur_shear = SF_tot(newScrollValue)
		lbl_shear.Text = Format(cur_shear, "#0.00")
		cur_mom = BM_tot(newScrollValue)
		lbl_moment.Text = Format(cur_mom, "#0.00")
		lbl_deflection.Text = Format(delta_tot(newScrollValue) / mcvL, "#0.000")
		' Scientific format so small rotations do not show as zero.
		lbl_rotation.Text = Format(rotation_tot(newScrollValue), "#0.000E+00")
		
		
	End Sub
	
	Private Sub img_moment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles img_moment.Click
		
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
		' For any other unit setting the label text is left as it was.
		Select Case mUnits
			Case "US"
				lbl_load_units_1.Text = "kip-ft"
			Case "UK"
				lbl_load_units_1.Text = "kN-m"
			Case Else
		End Select
		
		lbl_load_units_2.Visible = True
		lbl_load_units_3.Visible = False
		
	End Sub
End Class
