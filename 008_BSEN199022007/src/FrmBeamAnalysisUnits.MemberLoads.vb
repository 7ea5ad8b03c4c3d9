' Turns the beam loads entered on this form into analysis input and draws them. check_load_data
' validates the entry, and cmd_add_load_Click passes it on only if it is valid. calc_point,
' calc_mom, calc_UDL and calc_trap split one load over the spans between node positions in column
' 1 of ND. They append element records to MLD (moment records to NLD) and add the equivalent
' forces into nodal_load. count_memb_loads predicts the same record counts with the same span
' tests, and CombinationsBMP draws the loads and end supports to a bitmap.
Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Records a moment as a node load (NLD column 2 = 3) on the node nearest A, rather than on an
	''' element. Spans are tested as half-open intervals (ND(i), ND(i+1)], so A lying exactly on
	''' node i+1 is matched by span i.
	''' </summary>
	Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double)

		If Mom = 0 Then Exit Sub

		Dim i As Short
		Dim acloser As Short
		For i = 1 To i_points - 1
			' A = 0 falls outside every (ND(i), ND(i+1)] interval, so it is caught here and
			' attached to node 1 before any span test.
			If A = 0 Then
				mNode_loadcount = mNode_loadcount + 1
				NLD(mNode_loadcount, 1) = 1
				NLD(mNode_loadcount, 2) = 3
				NLD(mNode_loadcount, 3) = Mom
				Exit For
			ElseIf A > ND(i, 1) And A <= ND(i + 1, 1) Then
				mNode_loadcount = mNode_loadcount + 1
				' On a tie the left node wins. Example: nodes at 0.5 and 1.0 with A = 0.75 gives
				' 0.25 <= 0.25, so acloser = i.
				If A - ND(i, 1) <= ND(i + 1, 1) - A Then
					acloser = i
				Else
					acloser = i + 1
				End If
				NLD(mNode_loadcount, 1) = acloser
				NLD(mNode_loadcount, 2) = 3
				NLD(mNode_loadcount, 3) = Mom
			End If
		Next i
	End Sub

	''' <summary>
	''' Records a point load as one element record (MLD column 3 = 2) and lumps it onto the two end
	''' nodes of its span by the lever rule. MLD column 6 holds the offset from the span's start
	''' node.
	''' </summary>
	Private Sub calc_point(ByVal p As Double, ByVal A As Double)

		If p = 0 Then Exit Sub

		Dim cumd As Double
		Dim i As Short
		Dim rl As Double
		Dim wdl, wdr As Double

		' A = 0 matches no (ND(i), ND(i+1)] span, so the whole load goes on element 1-2 at offset
		' 0 and straight onto node 1.
		If A = 0 Then
			mLoadcount = mLoadcount + 1
			MLD(mLoadcount, 1) = 1
			MLD(mLoadcount, 2) = 2
			MLD(mLoadcount, 3) = 2
			MLD(mLoadcount, 4) = p
			MLD(mLoadcount, 6) = A
			wdl = (A - cumd)
			wdr = (rl - wdl)
			nodal_load(1) = nodal_load(1) + p
		Else
			For i = 1 To i_points - 1
				rl = ND(i + 1, 1) - ND(i, 1)
				cumd = ND(i, 1)
				' A point exactly on node i+1 belongs to span i, where wdl = rl sends the full
				' load to node i+1.
				If A > ND(i, 1) And A <= ND(i + 1, 1) Then
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 2
					MLD(mLoadcount, 4) = p
					MLD(mLoadcount, 6) = A - cumd
					wdl = (A - cumd)
					wdr = (rl - wdl)
					' Each node takes the share of the distance to the other node. Example: rl = 2
					' and A - cumd = 0.5 give wdl = 0.5 and wdr = 1.5, so p = 10 puts 7.5 on node
					' i and 2.5 on node i+1.
					nodal_load(i) = nodal_load(i) + (p * wdr / rl)
					nodal_load(i + 1) = nodal_load(i + 1) + (p * wdl / rl)
				End If
			Next i
		End If
	End Sub

	''' <summary>
	''' Splits a load varying linearly from w1 at A to w2 at B into one element record per span it
	''' touches (MLD column 3 = 1). Column 4 is the start intensity, 5 the end intensity, 6 the
	''' offset from the span start and 7 the loaded length. For each piece, its resultant is lumped
	''' onto the span's nodes by the lever rule at the piece's centroid.
	''' </summary>
	Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double)

		If w1 = 0 And w2 = 0 Then Exit Sub

		Dim acgd, dratio, rl As Double
		' dratio is the slope of intensity along the beam, and A = B would divide by zero here;
		' check_load_data rejects A >= B for udl and trap.
		dratio = (w1 - w2) / (A - B)
		Dim aload As Double
		Dim i As Short
		Dim rr, rl1, rc, rc1, rc2, wStart As Double
		For i = 1 To i_points - 1
			rl = ND(i + 1, 1) - ND(i, 1)
			acgd = ND(i, 1)
			' This is the span holding the load's start. It uses [ND(i), ND(i+1)), so a load
			' starting exactly on a node belongs to the span to its right.
			If A >= ND(i, 1) And A < ND(i + 1, 1) Then
				' The whole load ends within this span, so aload evaluates to w2.
				If B <= ND(i + 1, 1) Then
					'GD
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1

					MLD(mLoadcount, 4) = w1
					aload = w1 + dratio * (B - A)
					MLD(mLoadcount, 5) = aload
					MLD(mLoadcount, 6) = A - acgd
					''changed dist_b to dist_b - dist_a
					MLD(mLoadcount, 7) = B - A

					''calculate nodal loads
					rr = (w1 + aload) / 2 * (B - A)
					' rr is the trapezoid area, and rc is its centroid measured from A. Example:
					' w1 = 2, aload = 4 over length 3 gives rr = 9 and rc = (9 + 6) / 9 = 1.667.
					rc = (((w1 * (B - A) ^ 2) / 2) + ((1 / 3) * (aload - w1) * (B - A) ^ 2)) / rr
					''revert to original coordinates before taking moments
					rc = A - acgd + rc
					rl1 = rl - rc
					nodal_load(i) = nodal_load(i) + (rr * rl1 / rl)
					nodal_load(i + 1) = nodal_load(i + 1) + (rr * rc / rl)
				End If
				' The load runs past node i+1, so only the part from A to the node is recorded
				' here; later spans are caught by the branches below.
				If B > ND(i + 1, 1) Then
					'gd to right, alwatys uses gd because stage 2
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w1
					' aload is the intensity at node i+1 found along the same slope, not w2.
					aload = w1 + dratio * (ND(i + 1, 1) - A)
					MLD(mLoadcount, 5) = aload
					MLD(mLoadcount, 6) = A - acgd
					MLD(mLoadcount, 7) = ND(i + 1, 1) - A
					'calculate nodal loads portions after b
					''calculate nodal loads
					rr = (w1 + aload) / 2 * (ND(i + 1, 1) - A)
					rc = (((w1 * (ND(i + 1, 1) - A) ^ 2) / 2) + ((1 / 3) * (aload - w1) * (ND(i + 1, 1) - A) ^ 2)) / rr
					''revert to original coordinates before taking moments
					rc = A - acgd + rc
					rl1 = rl - rc
					nodal_load(i) = nodal_load(i) + (rr * rl1 / rl)
					nodal_load(i + 1) = nodal_load(i + 1) + (rr * rc / rl)
				End If
			ElseIf A <= ND(i, 1) And B >= ND(i + 1, 1) Then
				'full span avg,changed to avg from end a to lower end b= 0 in calc beam
				mLoadcount = mLoadcount + 1
				MLD(mLoadcount, 1) = i
				MLD(mLoadcount, 2) = i + 1
				MLD(mLoadcount, 3) = 1
				' The span lies wholly under the load, so the intensities at both of its nodes are
				' read off the line through (A, w1).
				wStart = (w1 + dratio * (acgd - A))
				aload = wStart + dratio * rl

				MLD(mLoadcount, 4) = wStart
				MLD(mLoadcount, 5) = aload
				MLD(mLoadcount, 6) = 0
				MLD(mLoadcount, 7) = rl
				''calculate nodal loads
				rr = (wStart + aload) / 2 * rl
				' rc1 needs no shift because this piece starts at node i (offset 0).
				rc1 = (wStart * rl ^ 2 / 2 + 1 / 3 * (aload - wStart) * rl ^ 2) / rr
				rl1 = rl - rc1
				nodal_load(i) = nodal_load(i) + (rr * rl1 / rl)
				nodal_load(i + 1) = nodal_load(i + 1) + (rr * rc1 / rl)
			ElseIf A <= ND(i, 1) And B > ND(i, 1) And B < ND(i + 1, 1) Then
				'gd to left
				mLoadcount = mLoadcount + 1
				MLD(mLoadcount, 1) = i
				MLD(mLoadcount, 2) = i + 1
				MLD(mLoadcount, 3) = 1
				' The load starts before node i and ends inside this span, so the piece runs from
				' node i to B and ends at w2.
				wStart = w1 + dratio * (acgd - A)
				MLD(mLoadcount, 4) = wStart
				MLD(mLoadcount, 5) = w2
				MLD(mLoadcount, 6) = 0
				MLD(mLoadcount, 7) = B - acgd

				''calculate nodal loads
				rr = (wStart + w2) / 2 * (B - acgd)
				rc2 = ((wStart * (B - acgd) ^ 2 / 2) + (1 / 3) * (w2 - wStart) * (B - acgd) ^ 2) / rr
				rl1 = rl - rc2
				nodal_load(i) = nodal_load(i) + (rr * rl1 / rl)
				nodal_load(i + 1) = nodal_load(i + 1) + (rr * rc2 / rl)
			End If
		Next i
	End Sub

	''' <summary>
	''' Uniform-load version of calc_trap, with the same three span cases and the same MLD layout,
	''' and column 4 equal to column 5. For each span it touches, it appends one record and lumps
	''' the resultant onto the span's nodes by the lever rule.
	''' </summary>
	Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double)
		If w = 0 Then Exit Sub
		Dim rl, acgd As Double
		Dim i As Short
		Dim rr, rc, rl2 As Double
		For i = 1 To i_points - 1
			rl = ND(i + 1, 1) - ND(i, 1)
			acgd = ND(i, 1)
			If A >= ND(i, 1) And A < ND(i + 1, 1) Then
				If B <= ND(i + 1, 1) Then
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - acgd
					MLD(mLoadcount, 7) = B - A
					rr = w * (B - A)
					' The centroid of a uniform piece is its midpoint, shifted by the offset from
					' node i.
					rc = (A - acgd) + (B - A) / 2
					rl2 = rl - rc
					nodal_load(i) = nodal_load(i) + (rr * rl2 / rl)
					nodal_load(i + 1) = nodal_load(i + 1) + (rr * rc / rl)
				End If
				' Only one of this test and the previous one can be true for a given B, so each
				' span still gets one record.
				If B > ND(i + 1, 1) Then
					mLoadcount = mLoadcount + 1
					MLD(mLoadcount, 1) = i
					MLD(mLoadcount, 2) = i + 1
					MLD(mLoadcount, 3) = 1
					MLD(mLoadcount, 4) = w
					MLD(mLoadcount, 5) = w
					MLD(mLoadcount, 6) = A - acgd
					MLD(mLoadcount, 7) = ND(i + 1, 1) - A
					rr = w * (ND(i + 1, 1) - A)
					rc = (A - acgd) + (ND(i + 1, 1) - A) / 2
					rl2 = rl - rc
					nodal_load(i) = nodal_load(i) + (rr * rl2 / rl)
					nodal_load(i + 1) = nodal_load(i + 1) + (rr * rc / rl)
				End If
			ElseIf A <= ND(i, 1) And B >= ND(i + 1, 1) Then
				'full span load
				mLoadcount = mLoadcount + 1
				MLD(mLoadcount, 1) = i
				MLD(mLoadcount, 2) = i + 1
				MLD(mLoadcount, 3) = 1
				MLD(mLoadcount, 4) = w
				MLD(mLoadcount, 5) = w
				MLD(mLoadcount, 6) = 0
				MLD(mLoadcount, 7) = rl
				' A full-span uniform load is symmetric, so each node takes half.
				rr = w * rl
				nodal_load(i) = nodal_load(i) + rr / 2
				nodal_load(i + 1) = nodal_load(i + 1) + rr / 2

			ElseIf A <= ND(i, 1) And B > ND(i, 1) And B < ND(i + 1, 1) Then
				mLoadcount = mLoadcount + 1
				MLD(mLoadcount, 1) = i
				MLD(mLoadcount, 2) = i + 1
				MLD(mLoadcount, 3) = 1
				MLD(mLoadcount, 4) = w
				MLD(mLoadcount, 5) = w
				MLD(mLoadcount, 6) = 0
				MLD(mLoadcount, 7) = B - acgd
				rr = w * (B - acgd)
				rc = (B - acgd) / 2
				rl2 = rl - rc
				nodal_load(i) = nodal_load(i) + (rr * rl2) / rl
				nodal_load(i + 1) = nodal_load(i + 1) + (rr * rc) / rl
			End If
		Next i
	End Sub

	''' <summary>
	''' Checks the load entry and sets mHaveLoadError only to True, so the caller must clear it
	''' first, as cmd_add_load_Click does. It stops at the first failing check, and that check's
	''' message is left in lbl_error.
	''' </summary>
	Private Sub check_load_data()
		DisplayError(lbl_error, "clear")
		If mSpan <= 0 Then
			DisplayError(lbl_error, "span <= 0")
			mHaveLoadError = True
			Exit Sub
		End If
		' Point and moment loads are checked only against A and mLoad_w2, while distributed loads
		' need A < B <= span and at least one nonzero intensity. Any other mLoadType value is
		' reported as no icon selected.
		Select Case mLoadType
			Case "point", "mom"
				If mDist_l1 > mSpan Then
					DisplayError(lbl_error, "distance a > span")
					mHaveLoadError = True
					Exit Sub
				ElseIf mLoad_w2 = 0 Then
					DisplayError(lbl_error, "no load entered")
					mHaveLoadError = True
					Exit Sub
				End If
			Case "udl", "trap"
				If mDist_l1 > mSpan Then
					DisplayError(lbl_error, "distance a > span")
					mHaveLoadError = True
					Exit Sub
				ElseIf mDist_l2 > mSpan Then
					DisplayError(lbl_error, "distance b > span")
					mHaveLoadError = True
					Exit Sub
				ElseIf mDist_l1 >= mDist_l2 Then
					DisplayError(lbl_error, "distance a >= distance b")
					mHaveLoadError = True
					Exit Sub
				ElseIf mLoad_w1 = 0 And mLoad_w2 = 0 Then
					DisplayError(lbl_error, "no loads entered")
					mHaveLoadError = True
					Exit Sub
				End If
			Case Else
				DisplayError(lbl_error, "load case (icon) not selected")
				mHaveLoadError = True
				Exit Sub
		End Select
	End Sub

	''' <summary>
	''' Any change of the box recalculates at once, so the self-weight setting takes effect without
	''' re-adding loads.
	''' </summary>
	Private Sub chkSelfWeight_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSelfWeight.CheckStateChanged
		If chkSelfWeight.Checked Then
			mAddSelfWeight = True
		Else
			mAddSelfWeight = False
		End If
		Recalculate_All()
	End Sub

	''' <summary>
	''' add_loadcomb and input_loads run only when check_load_data has raised no error.
	''' </summary>
	Private Sub cmd_add_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_add_load.Click
		mHaveLoadError = False
		check_load_data()
		If mHaveLoadError Then Exit Sub
		add_loadcomb()
		input_loads()
		mLoadsExist = True
	End Sub

	''' <summary>
	''' Resets the drawings, labels, load grid and load list.
	''' </summary>
	Private Sub cmd_clear_loads_Click() Handles cmd_clear_loads.Click
		mLoadsExist = False
		pic_comb.Image = Nothing
		pic_SFD.Image = Nothing
		pic_BMD.Image = Nothing

		lbl_shear.Text = ""
		lbl_moment.Text = ""
		chkSelfWeight.Enabled = True
		grdloading.Rows.Clear()
		array_count = 0

		'clear load arrays
		SF_tot = New Double(i_points) {}
		BM_tot = New Double(i_points) {}
		delta_tot = New Double(i_points) {}
		rotation_tot = New Double(i_points) {}
		mcLoads = New Collection
	End Sub

	Private Sub cmd_moment_x_Click() Handles cmd_moment_x.Click

		Try
			' Val reads the leading number from the label text, and Abs drops the sign. Any
			' exception raised while doing this is discarded.
			frmMain.MomentMajor = System.Math.Abs(Val(lbl_moment.Text))
		Catch ex As Exception
		End Try

	End Sub

	Private Sub cmd_moment_y_Click() Handles cmd_moment_y.Click

		Try
			frmMain.MomentMinor = System.Math.Abs(Val(lbl_moment.Text))
		Catch ex As Exception
		End Try

	End Sub

	''' <summary>
	''' Copies the absolute value of the shear shown in lbl_shear into the main form's input box.
	''' </summary>
	Private Sub cmd_shear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_shear.Click
		'up limit is ok as shear can be positive or negative depending on global axis orientation
		frmMain.txtInput_10.Text = System.Math.Abs(Val(lbl_shear.Text))
	End Sub

	''' <summary>
	''' Predicts how many element records (mMember_loads) and node records (mNode_loads) the
	''' loadcomb rows will produce. It uses the same span tests as calc_point, calc_mom, calc_UDL
	''' and calc_trap. Here aload holds the distance a (column 5) and atotalload the distance b
	''' (column 6). The counters are only incremented, so they keep earlier values unless zeroed
	''' before the call.
	''' </summary>
	Private Sub count_memb_loads()
		Dim loadRow As Short
		Dim q As Short
		Dim aload As Double
		Dim atotalload As Double

		For loadRow = 1 To array_count

			aload = loadcomb(loadRow, 5)
			atotalload = loadcomb(loadRow, 6)

			' Column 2 picks the rule: 1 counts like calc_point, 2 like calc_mom, and 3 or 4 like
			' the distributed-load routines. A zero in column 4 counts nothing, matching those
			' routines' early exit on a zero load.
			Select Case loadcomb(loadRow, 2)
				Case 1
					If loadcomb(loadRow, 4) = 0 Then Continue For
					For q = 1 To i_points - 1
						' A distance of 0 yields exactly one record, so the GoTo skips to the next
						' row.
						If aload = 0 Then
							mMember_loads = mMember_loads + 1
							GoTo ContinueFor1
						ElseIf aload > ND(q, 1) And aload <= ND(q + 1, 1) Then
							mMember_loads = mMember_loads + 1
						End If
					Next q
				Case 2
					If loadcomb(loadRow, 4) = 0 Then Continue For
					For q = 1 To i_points - 1
						If aload = 0 Then
							mNode_loads = mNode_loads + 1
							GoTo ContinueFor1
						ElseIf aload > ND(q, 1) And aload <= ND(q + 1, 1) Then
							mNode_loads = mNode_loads + 1
						End If
					Next q
				Case 3, 4
					If loadcomb(loadRow, 3) = 0 And loadcomb(loadRow, 4) = 0 Then Continue For
					For q = 1 To i_points - 1
						' A distributed load yields one record per span it touches. Example: nodes
						' 0, 1, 2, 3 with a = 0.5 and b = 2.5 count 1 + 1 + 1 = 3.
						If aload >= ND(q, 1) And aload < ND(q + 1, 1) Then
							'GD
							If atotalload <= ND(q + 1, 1) Then  'half span
								mMember_loads = mMember_loads + 1
							End If
							If atotalload > ND(q + 1, 1) Then  'past centre span
								mMember_loads = mMember_loads + 1
							End If
						ElseIf aload <= ND(q, 1) And atotalload >= ND(q + 1, 1) Then 'full span avg
							mMember_loads = mMember_loads + 1
						ElseIf aload <= ND(q, 1) And atotalload > ND(q, 1) And atotalload < ND(q + 1, 1) Then
							mMember_loads = mMember_loads + 1
						End If
					Next q
			End Select
ContinueFor1:
		Next loadRow
	End Sub

	''' <summary>
	''' Draws the load diagram on a new bitmap that the caller receives and must dispose. Each load
	''' in mcLoads is drawn at its distance from the left end, and the end supports and deflected
	''' shape are added when requested.
	''' </summary>
	Private Function CombinationsBMP(ByVal wid As Single, ByVal hgt As Single, Optional ByVal ToPrinter As Boolean = False, Optional ByVal DrawSupports As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap

		Dim rctBounds As RectangleF
		Dim aload As BeamLoad
		Dim PointScale As Double
		Dim MomentScale As Double
		Dim xPos, yTop, yBottom As Integer
		Dim xPos1, LoadHeight As Single
		Dim D1font As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
		Dim PointBrush As New SolidBrush(Color.Red)
		Dim CouplePen As New Pen(Color.DarkGray, 2)
		Dim TrapBrush As New SolidBrush(Color.DarkGray)
		Dim UDLBrush As New SolidBrush(Color.Black)
		Dim PointLoadPen As New Pen(Color.Black, 3)
		PointLoadPen.StartCap = Drawing2D.LineCap.ArrowAnchor
		Dim ArrowPen As New Pen(Color.Black, 2)
		ArrowPen.StartCap = Drawing2D.LineCap.ArrowAnchor
		Dim arrowpen1 As New Pen(Color.Black, 1)
		ArrowPen.StartCap = Drawing2D.LineCap.ArrowAnchor
		Dim BeamPen As New Pen(Color.Black, 1)
		Dim vBeamOutline(3) As PointF
		Dim bmp As Bitmap, g As Graphics
		Dim aNum As Integer

		bmp = New Bitmap(wid, hgt, Drawing.Imaging.PixelFormat.Format32bppPArgb)

		g = Graphics.FromImage(bmp)

		If ToPrinter Then
			g.Clear(Color.White)
		Else
			g.Clear(System.Drawing.SystemColors.Control)
		End If

		g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
		g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
		g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

		'translate to middle
		g.TranslateTransform(0, hgt / 2)

		' After the translate, y = 0 is the beam line, negative y is above it and positive y below
		' it.
		g.DrawLine(BeamPen, 0, 0, wid, 0)

		xPos1 = 0.1 * wid

		LoadHeight = 0.25 * hgt

		MomentScale = wid / i_points
		' PointScale is pixels per unit of span length. With a span of 10 and wid = 500, a load at
		' 2 is drawn at x = 99.
		PointScale = 0.99 * wid / mSpan ' convert net width in m to pixels

		For aNum = 1 To mcLoads.Count
			aload = mcLoads(aNum)

			'ignore sw load that has been added to model
			If aload.IsSelfWeight Then GoTo contloop2
			Select Case aload.Key
				Case 1  ''point
					If aload.PointValue = 0 Then GoTo contloop2
					xPos = PointScale * aload.Dist_a
					yTop = -0.25 * hgt
					yBottom = yTop - (0.25 * hgt)
					' The arrow head sits at yTop, a quarter height above the beam. A negative
					' load mirrors the arrow below the beam.
					If aload.PointValue >= 0 Then
						g.DrawLine(PointLoadPen, xPos, yTop, xPos, yBottom)
					Else
						g.DrawLine(PointLoadPen, xPos, -yTop, xPos, -yBottom)
					End If
				Case 2  'couple 
					' The couple's value and sign come from loadcomb row aNum, so mcLoads must be
					' in the same order as the loadcomb rows.
					If loadcomb(aNum, 4) = 0 Then GoTo contloop2
					xPos = aload.Dist_a * PointScale
					rctBounds.X = xPos - 0.5 * (0.25 * hgt)
					rctBounds.Y = -0.25 * hgt / 2
					rctBounds.Width = 1 * (0.25 * hgt)
					rctBounds.Height = 1 * (0.25 * hgt)
					' The arc is centred on the beam and starts at 90 degrees, which points
					' downward with y increasing down. The sign of the sweep shows the direction
					' of the couple.
					If loadcomb(aNum, 4) < 0 Then
						g.DrawArc(ArrowPen, rctBounds, 90, -275)
					Else
						g.DrawArc(ArrowPen, rctBounds, 90, 275)
					End If
				Case 3  'UDL
					If aload.UDL1 = 0 Then GoTo contloop2
					rctBounds.X = aload.Dist_a * PointScale
					rctBounds.Y = -0.25 * hgt / 2
					rctBounds.Width = PointScale * (aload.Dist_b - aload.Dist_a)
					rctBounds.Height = 0.25 * hgt / 2
					' A uniform load is drawn as a fixed-height band: above the beam for a
					' positive value, below it for a negative one.
					If loadcomb(aNum, 4) >= 0 Then
						g.FillRectangle(TrapBrush, rctBounds)
					Else
						rctBounds.Y = 0
						g.FillRectangle(TrapBrush, rctBounds)
					End If
				Case 4  'TRAP
					If aload.UDL1 = 0 And aload.UDL2 = 0 Then GoTo contloop2
					' Heights are scaled so the larger magnitude reaches LoadHeight. Example: UDL1
					' = 5 and UDL2 = -10 put the start at half height above the beam and the end
					' at full height below it.
					Dim PixelNumber As Double = System.Math.Max(System.Math.Abs(aload.UDL1), System.Math.Abs(aload.UDL2))
					vBeamOutline(0).X = aload.Dist_a * PointScale
					vBeamOutline(0).Y = 0
					vBeamOutline(1).X = aload.Dist_a * PointScale
					vBeamOutline(1).Y = -aload.UDL1 / PixelNumber * LoadHeight
					vBeamOutline(2).X = aload.Dist_b * PointScale
					vBeamOutline(2).Y = -aload.UDL2 / PixelNumber * LoadHeight
					vBeamOutline(3).X = aload.Dist_b * PointScale
					vBeamOutline(3).Y = 0
					g.FillPolygon(UDLBrush, vBeamOutline)
			End Select
contloop2:
		Next aNum

		' Start and end supports share rctBounds: a pin is a circle, a fixed end is a solid bar,
		' and a slide is two stacked circles with a bar beside them. A free end draws nothing.
		If DrawSupports Then
			rctBounds.Height = 0.25 * hgt / 2
			rctBounds.Width = 0.25 * hgt / 2
			rctBounds.X = 0
			rctBounds.Y = -rctBounds.Height / 2
			Select Case ec_start
				Case "pin"
					rctBounds.Height = 0.25 * hgt / 2
					rctBounds.Width = 0.25 * hgt / 2
					rctBounds.X = 0
					rctBounds.Y = -rctBounds.Height / 2
					g.DrawEllipse(Pens.Black, rctBounds)
				Case "fixed"
					rctBounds.Height = 0.25 * hgt
					rctBounds.Width = 0.25 * hgt / 4
					rctBounds.X = 0
					rctBounds.Y = -rctBounds.Height / 2
					g.FillRectangle(Brushes.Black, rctBounds)
				Case "free"
				Case "slide"
					rctBounds.Height = 0.25 * hgt / 2
					rctBounds.Width = rctBounds.Height
					rctBounds.X = 0
					rctBounds.Y = -rctBounds.Height
					g.DrawEllipse(Pens.Black, rctBounds)
					rctBounds.Y = 0
					g.DrawEllipse(Pens.Black, rctBounds)


					rctBounds.Height = 0.25 * hgt
					rctBounds.Width = rctBounds.Height / 4
					rctBounds.X = 0.25 * hgt / 2
					rctBounds.Y = -rctBounds.Height / 2
					g.FillRectangle(Brushes.Black, rctBounds)
			End Select

			rctBounds.Height = 0.25 * hgt / 2
			rctBounds.Width = rctBounds.Height
			' End-side shapes are placed by subtracting their width from wid so they stay inside
			' the bitmap.
			rctBounds.X = wid - rctBounds.Width
			rctBounds.Y = -rctBounds.Height / 2

			Select Case ec_end
				Case "pin"
					g.DrawEllipse(Pens.Black, rctBounds)
				Case "fixed"
					rctBounds.Height = 0.25 * hgt
					rctBounds.Width = 0.25 * hgt / 4
					rctBounds.X = wid - rctBounds.Width
					rctBounds.Y = -rctBounds.Height / 2
					g.FillRectangle(Brushes.Black, rctBounds)
				Case "free"
				Case "slide"
					rctBounds.Height = 0.25 * hgt / 2
					rctBounds.Width = rctBounds.Height
					rctBounds.X = wid - rctBounds.Width
					rctBounds.Y = -rctBounds.Height
					g.DrawEllipse(Pens.Black, rctBounds)
					rctBounds.Y = 0
					g.DrawEllipse(Pens.Black, rctBounds)

					rctBounds.Height = 0.25 * hgt
					rctBounds.Width = rctBounds.Height / 4
					rctBounds.X = wid - 0.25 * hgt / 2 - rctBounds.Width
					rctBounds.Y = -rctBounds.Height / 2
					g.FillRectangle(Brushes.Black, rctBounds)
			End Select
		End If
		' MomentScale (wid / i_points) is the pixel spacing of the results points passed to the
		' deflected-shape drawing.
		If blnDrawDeflectedShape Then Call DrawDeflectedShape(wid, hgt, MomentScale, g)
		g.Dispose()
		D1font.Dispose()
		PointBrush.Dispose()
		CouplePen.Dispose()
		TrapBrush.Dispose()
		UDLBrush.Dispose()
		PointLoadPen.Dispose()
		ArrowPen.Dispose()
		arrowpen1.Dispose()
		BeamPen.Dispose()
		Return bmp
	End Function

	''' <summary>
	''' Sets the form's defaults: a recent-files list, 501 results points, pinned ends and hidden
	''' load inputs. It ends by showing the instructions and setting up the load grid.
	''' </summary>
	Private Sub frmBeamAnalysisUnits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		m_MruList = New cMruList("BeamAnalysis_MRU", "frmBeamanalysis", mnuFileM, 5)

		Dim aString As String
		mLoadsExist = False
		mBMplot = 1
		mIbend = mIxx
		' i_points fixes the size of every results array and the range of the cursor scroll bar.
		i_points = 501
		' New Double(n) {} gives indexes 0 to n, so index i_points is valid. They exist before the
		' scroll bar is set up, since setting its range can raise ValueChanged.
		SF_tot = New Double(i_points) {}
		BM_tot = New Double(i_points) {}
		delta_tot = New Double(i_points) {}
		rotation_tot = New Double(i_points) {}
		' The cursor scroll bar runs from 1 to i_points and moves one point per large step.
		hsc_cursor.Maximum = i_points
		hsc_cursor.Minimum = 1
		hsc_cursor.LargeChange = 1


		'restraint
		ec_start = "pin"
		im_ec_st_p.Visible = True
		im_ec_st_f.Visible = False
		im_ec_st_s.Visible = False
		ec_end = "pin"
		im_ec_end_p.Visible = True
		im_ec_end_f.Visible = False
		im_ec_end_s.Visible = False


		txt_load_w_0.Text = 0
		txt_load_w_1.Text = 0
		txt_dist_l_0.Text = 0
		txt_dist_l_1.Text = 0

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

		'points for diag
		mSpan = 0

		aString = "Click on appropriate icon(s)" & vbNewLine
		aString = aString & ("and enter data." & vbNewLine)
		aString = aString & ("All dimensions are from left end." & vbNewLine & vbNewLine)
		lbl_load_icons.Text = aString
		' The grid is prepared before the first drawing, which then puts a beam diagram with no
		' loads into pic_comb.
		SetupgrdLoading()

		'Plot blank image of beam loading to picture box
		'This allows drawing to image instead of picturebox

		pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height)
	End Sub
End Class
