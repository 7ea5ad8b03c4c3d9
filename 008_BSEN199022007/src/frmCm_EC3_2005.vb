''' <summary>
''' Works out a moment factor Cm from two end moments and an optional span moment, draws the moment
''' diagram, and hands the result back to frmMain. Calculate (index 1) reads the text boxes into the
''' fields with ReadInputData, then GetCm sets mCM and mMo, then DrawMoments uses both, so that
''' order must hold. Apply (index 2) copies mCM into one of three frmMain fields chosen by radio
''' button and closes the form. Every input handler re-enables Calculate and disables Apply, so
''' Apply is only offered straight after a Calculate that finished without error.
''' </summary>
Friend Class frmCm_EC3_2005
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' True when the span carries load; it selects both the Cm formulas in GetCm and the diagram
	''' shape in DrawMoments.
	''' </summary>
	Dim mSpanIsLoaded As Boolean
	Dim mHaveUDL As Boolean
	Dim mHavePointLoad As Boolean
	
	Dim mMomentEnd1 As Double
	Dim mMomentEnd2 As Double
	Dim mMomentSpan As Double
	
	Dim mCM As Double
	''' <summary>
	''' Span moment measured from the straight line joining the two end moments; GetCm sets it and
	''' DrawMoments reads it.
	''' </summary>
	Dim mMo As Double
	
	''' <summary>
	''' Index comes from the three button Click handlers: 0 closes, 1 calculates, 2 applies.
	''' </summary>
	Private Sub cmdExit_Click(ByVal Index As Short)
		Dim HaveError As Boolean
		
		Select Case Index
			Case 0
				Me.Close()
				
			Case 1
				ReadInputData()
				
				' With all three moments zero, MoMax in DrawMoments would be zero and the drawing
				' scale would divide by it.
				If mMomentEnd1 = 0 And mMomentEnd2 = 0 And mMomentSpan = 0 Then
					lblError.Text = "No moments"
					lblError.Visible = True
					Beep()
					Exit Sub
				Else
					lblError.Visible = False
				End If
				
				GetCm(HaveError)
				
				' GetCm sets HaveError only when a loaded span has a zero span moment; the old
				' diagram and button state are then kept.
				If HaveError Then
					Exit Sub
				End If
				
				DrawMoments(picMoments)
				
				DisableCalculateButton()
				
			Case 2
				' The first checked option decides which frmMain field receives mCM; if none is
				' checked, nothing is written but the form still closes.
				Select Case True
					Case optBeta_0.Checked
						frmMain.cMlt = mCM
					Case optBeta_1.Checked
						frmMain.Cmy = mCM
					Case optBeta_2.Checked
						frmMain.Cmz = mCM
				End Select
				
				Me.Close()
				
		End Select
		
	End Sub
	
	Private Sub DisableCalculateButton()
		cmdExit_1.Enabled = False
		cmdExit_2.Enabled = True
	End Sub
	
	Private Sub EnableCalculateButton()
		cmdExit_1.Enabled = True
		cmdExit_2.Enabled = False
	End Sub
	
	Private Sub DisableApplyButton()
		cmdExit_2.Enabled = False
	End Sub
	
	''' <summary>
	''' Draws into an off-screen bitmap and assigns it to pic.Image. The origin moves to 10% of the
	''' width and half the height, and the beam takes 80% of the width. Because GDI+ y grows
	''' downward, positive moments are drawn below the beam.
	''' </summary>
	Private Sub DrawMoments(ByVal pic As PictureBox)
		Dim picBuffer As Bitmap
		picBuffer = New Bitmap(pic.Width, pic.Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
		Dim g As Graphics
		g = Graphics.FromImage(picBuffer)
		g.Clear(Color.White)
		Dim pn As New Pen(Color.Black, 0)
		Dim pnrd As New Pen(Color.Red, 0)
		Dim pnrdd As New Pen(Color.Red, 0)
		pnrdd.DashStyle = Drawing2D.DashStyle.Dash
		Dim pnb As New Pen(Color.Blue, 0)
		Dim ftBeam As New Font("Arial", 8, FontStyle.Regular)
		Dim Br As New SolidBrush(Color.Black)
		g.TranslateTransform(0.1 * picBuffer.Width, picBuffer.Height / 2)
		Dim x1, x2, y1, y2 As Single
		Dim lSpan As Single
		lSpan = pic.Width * 0.8
		Dim AbsME1 As Double
		Dim AbsME2 As Double
		Dim AbsMs As Double
		Dim MomentFactor As Double
		Dim MoMax As Double
		Dim pME1 As Double
		Dim pME2 As Double
		Dim pMs As Double
		Dim MSPL As Double
		Dim mSpan21 As Single
		Dim Cords(,) As Single
		AbsME1 = System.Math.Abs(mMomentEnd1)
		AbsME2 = System.Math.Abs(mMomentEnd2)
		AbsMs = System.Math.Abs(mMomentSpan)
		If AbsME1 > AbsME2 Then
			MoMax = AbsME1
		Else
			MoMax = AbsME2
		End If
		If AbsMs > MoMax Then
			MoMax = AbsMs
		End If
		' The largest absolute moment is scaled to a quarter of the width; for a 400 px box, the
		' span is 320 px and the largest moment is 100 px.
		MomentFactor = 0.25 * picBuffer.Width / MoMax
		pME1 = MomentFactor * mMomentEnd1
		pME2 = MomentFactor * mMomentEnd2
		pMs = MomentFactor * mMomentSpan
		x1 = 0 : y1 = 0 : x2 = lSpan : y2 = CSng(y1)
		g.DrawLine(Pens.Black, x1, y1, x2, y2)
		g.DrawString("1", ftBeam, Brushes.Black, x1, y1)
		g.DrawString("2", ftBeam, Brushes.Black, x2 - 5, y1)
		If mSpanIsLoaded = False Then
			' Unloaded span: red outline from the beam down to end 1, straight across to end 2,
			' then back up.
			x1 = 0 : y1 = 0 : x2 = CSng(x1) : y2 = CSng(pME1)
			g.DrawLine(pnrd, x1, y1, x2, y2)
			x1 = 0 : y1 = CSng(y2) : x2 = lSpan : y2 = CSng(pME2)
			g.DrawLine(pnrd, x1, y1, x2, y2)
			x1 = x2 : y1 = CSng(y2) : x2 = lSpan : y2 = 0
			g.DrawLine(pnrd, x1, y1, x2, y2)
		Else
			' Loaded span: a dashed red chord joins the end moments, and a blue curve or peak is
			' drawn from end 1 to end 2.
			x1 = 0 : y1 = 0 : x2 = 0 : y2 = CSng(pME1)
			g.DrawLine(pnrdd, x1, y1, x2, y2)
			x1 = lSpan : y1 = 0 : x2 = lSpan : y2 = CSng(pME2)
			g.DrawLine(pnrdd, x1, y1, x2, y2)
			x1 = 0 : y1 = CSng(pME1) : x2 = lSpan : y2 = CSng(pME2)
			g.DrawLine(pnrdd, x1, y1, x2, y2)
			If mHaveUDL = True Then
				' Rows 1 to 11 hold the x fraction and the parabola ordinate 4x(1-x); for example
				' x = 0.2 gives 0.64. Index 0 is unused.
				ReDim Cords(11, 2)
				Cords(1, 1) = 0 : Cords(1, 2) = 0 : Cords(2, 1) = 0.1
				Cords(2, 2) = 0.36
				Cords(3, 1) = 0.2 : Cords(3, 2) = 0.64
				Cords(4, 1) = 0.3 : Cords(4, 2) = 0.84
				Cords(5, 1) = 0.4 : Cords(5, 2) = 0.96
				Cords(6, 1) = 0.5 : Cords(6, 2) = 1
				Cords(7, 1) = 0.6 : Cords(7, 2) = 0.96
				Cords(8, 1) = 0.7 : Cords(8, 2) = 0.84
				Cords(9, 1) = 0.8 : Cords(9, 2) = 0.64
				Cords(10, 1) = 0.9 : Cords(10, 2) = 0.36
				Cords(11, 1) = 1 : Cords(11, 2) = 0
				' Mean end moment plus mMo equals mMomentSpan, so this is the scaled span moment
				' that is added to the chord at each parabola point.
				MSPL = MomentFactor * ((mMomentEnd1 + mMomentEnd2) / 2 + mMo)
				mSpan21 = pME1 - pME2
				For i As Short = 1 To 10
					x1 = Cords(i, 1) * lSpan
					y1 = pME1 - Cords(i, 1) * mSpan21 + Cords(i, 2) * MSPL
					x2 = Cords(i + 1, 1) * lSpan
					y2 = pME1 - Cords(i + 1, 1) * mSpan21 + Cords(i + 1, 2) * MSPL
					g.DrawLine(pnb, x1, y1, x2, y2)
				Next i
			Else
				' Point load: two straight lines meeting at midspan, at a height equal to the
				' scaled span moment.
				x1 = 0 : y1 = CSng(pME1) : x2 = lSpan / 2 : y2 = CSng((pME1 + pME2) / 2 + 1 * MomentFactor * mMo)
				g.DrawLine(pnb, x1, y1, x2, y2)
				x1 = x2 : y1 = y2 : x2 = lSpan : y2 = CSng(pME2)
				g.DrawLine(pnb, x1, y1, x2, y2)
			End If
		End If
		pic.Image = picBuffer
	End Sub
	
	Private Sub frmBetaFactors_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The form starts in the loaded-span state, with Apply disabled until the first Calculate.
		mSpanIsLoaded = True
		cmdExit_2.Enabled = False
	End Sub
	
	Private Sub GetCm(ByRef HaveError As Boolean)
		Dim pMSmax As Double
		Dim pMSmin As Double
		' pMSmax is the end moment with the larger magnitude, with ties going to end 2, so psi
		' stays within -1 to 1.
		If System.Math.Abs(mMomentEnd1) > System.Math.Abs(mMomentEnd2) Then
			pMSmax = mMomentEnd1
			pMSmin = mMomentEnd2
		Else
			pMSmax = mMomentEnd2
			pMSmin = mMomentEnd1
		End If
		
		Dim psi As Double
		Dim psiMs As Double
		Dim Mmax As Double
		
		If pMSmax = 0 And pMSmin = 0 Then
			' Both ends zero gives psi = 1, which avoids 0/0.
			psi = 1
		Else
			psi = pMSmin / pMSmax
		End If
		
		If psi < - 1 Or psi > 1 Then
			lblError.Text = "-1 <= psi >=1"
		Else
			lblError.Text = ""
		End If
		
		Mmax = mMomentSpan
		mMo = mMomentSpan - (mMomentEnd1 + mMomentEnd2) / 2
		
		If mSpanIsLoaded = False Then
			' Example: end moments 100 and -50 give psi = -0.5 and Cm = 0.6 - 0.2 = 0.4, exactly
			' at the floor.
			mCM = 0.6 + 0.4 * psi
			If mCM < 0.4 Then
				mCM = 0.4
			End If
		Else
			' A loaded span needs a span moment; on error, mCM and lblBeta keep their previous
			' values.
			If Mmax = 0 Then
				HaveError = True
				lblError.Text = "No span moment"
				lblError.Visible = True
				Beep()
				Exit Sub
			End If
			' With no end moments, psiMs is 0, so Cm is 0.95 for a uniform load and 0.9 otherwise.
			If pMSmax = 0 And pMSmin = 0 Then
				psiMs = 0
				If mHaveUDL = True Then
					mCM = 0.95 + 0.05 * psiMs
				Else
					mCM = 0.9 + 0.1 * psiMs
				End If
			Else
				' Table B.3 takes alpha_h = Mh/Ms where |Mh| < |Ms|, and alpha_s = Ms/Mh otherwise.
				If System.Math.Abs(pMSmax) < System.Math.Abs(Mmax) Then
					' Example: ends 20 and -10, span 100, uniform load: psiMs = 0.2 > 0, so Cm =
					' 0.95 + 0.01 = 0.96.
					psiMs = pMSmax / Mmax
					If psiMs > 0 Then
						If mHaveUDL = True Then
							mCM = 0.95 + 0.05 * psiMs
						Else
							mCM = 0.9 + 0.1 * psiMs
						End If
					Else
						If psi > 0 Then
							If mHaveUDL = True Then
								mCM = 0.95 + 0.05 * psiMs
							Else
								mCM = 0.9 + 0.1 * psiMs
							End If
						Else
							If mHaveUDL = True Then
								mCM = 0.95 + 0.05 * psiMs * (1 + 2 * psi)
							Else
								mCM = 0.9 + 0.1 * psiMs * (1 + 2 * psi)
							End If
						End If
					End If
				Else
					' The span moment is no larger than the bigger end moment. Example: ends 100
					' and -50, span -40, uniform load: psiMs = -0.4 and psi = -0.5, so Cm = 0.1 ×
					' 1.5 + 0.32 = 0.47.
					psiMs = Mmax / pMSmax
					If psiMs > 0 Then
						mCM = 0.2 + 0.8 * psiMs
					Else
						If psi > 0 Then
							If mHaveUDL = True Then
								mCM = 0.1 - 0.8 * psiMs
							Else
								mCM = -0.8 * psiMs
							End If
						Else
							If mHaveUDL = True Then
								mCM = 0.1 * (1 - psi) - 0.8 * psiMs
							Else
								mCM = 0.2 * -psi - 0.8 * psiMs
							End If
						End If
					End If
					' The 0.4 floor applies only to the alpha_s rows; the alpha_h results are not
					' clamped.
					If mCM < 0.4 Then
						mCM = 0.4
					End If
				End If
			End If
		End If
		' Shows the result with two decimals.
		lblBeta.Text = "Cm = " & Format(mCM, "0.00")
	End Sub
	
	''' <summary>
	''' Shows or hides the span moment box and the load-type frame to match. ReadInputData reads the
	''' radio button again at Calculate time, so the flag set here matters mainly for visibility.
	''' </summary>
	Private Sub optLoaded(ByVal Index As Short)
		Select Case Index
			Case 0
				mSpanIsLoaded = True
				lblMoments_1.Visible = True
				txtMoments_1.Visible = True
				fraLoadType.Visible = True
				
			Case 1
				mSpanIsLoaded = False
				lblMoments_1.Visible = False
				txtMoments_1.Visible = False
				fraLoadType.Visible = False
				
		End Select
		EnableCalculateButton()
		DisableApplyButton()
	End Sub
	
	''' <summary>
	''' Val reads the leading number in the text and gives 0 for blank or non-numeric text, so an
	''' empty box counts as a zero moment.
	''' </summary>
	Private Sub ReadInputData()
		If optLoaded_0.Checked = True Then
			mSpanIsLoaded = True
		Else
			mSpanIsLoaded = False
		End If
		If optLoadType_0.Checked = True Then
			mHaveUDL = True
		Else
			mHaveUDL = False
		End If
		If optLoadType_1.Checked = True Then
			mHavePointLoad = True
		Else
			mHavePointLoad = False
		End If
		mMomentEnd1 = Val(txtMoments_0.Text)
		mMomentSpan = Val(txtMoments_1.Text)
		mMomentEnd2 = Val(txtMoments_2.Text)
	End Sub
	
	''' <summary>
	''' The three button handlers only forward a fixed index to cmdExit_Click.
	''' </summary>
	Private Sub cmdExit_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit_0.Click
		cmdExit_Click(0)
	End Sub
	
	Private Sub cmdExit_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit_1.Click
		cmdExit_Click(1)
	End Sub
	
	Private Sub cmdExit_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit_2.Click
		cmdExit_Click(2)
	End Sub
	
	''' <summary>
	''' Any edit makes the shown Cm stale, so Calculate is enabled again and Apply is disabled.
	''' </summary>
	Private Sub txtMoments_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMoments_0.TextChanged
		EnableCalculateButton()
	End Sub
	
	Private Sub txtMoments_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMoments_1.TextChanged
		EnableCalculateButton()
	End Sub
	
	Private Sub txtMoments_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMoments_2.TextChanged
		EnableCalculateButton()
	End Sub
	
	Private Sub optLoadType_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLoadType_0.CheckedChanged
		EnableCalculateButton()
	End Sub
	
	Private Sub optLoadType_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLoadType_1.CheckedChanged
		EnableCalculateButton()
	End Sub
	
	Private Sub optLoaded_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLoaded_0.CheckedChanged
		optLoaded(0)
	End Sub
	
	Private Sub optLoaded_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLoaded_1.CheckedChanged
		optLoaded(1)
	End Sub
	
	''' <summary>
	''' Changing the target field also forces a new Calculate before Apply can be used.
	''' </summary>
	Private Sub optBeta_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBeta_0.CheckedChanged
		EnableCalculateButton()
	End Sub
	
	Private Sub optBeta_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBeta_1.CheckedChanged
		EnableCalculateButton()
	End Sub
	
	Private Sub optBeta_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBeta_2.CheckedChanged
		EnableCalculateButton()
	End Sub
End Class
