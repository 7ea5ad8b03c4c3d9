' Works out the prying force per bolt and the flange thickness needed for a bolted tension flange,
' and shows, logs and prints the results. A change to any of the nine input boxes, or to the
' design-method option, stores the parsed value in a form field and then reruns
' boltPryRecalculateAll. That routine validates the inputs through DataCheck and derives δ, tc, ρ,
' β, α', α, q and the required thickness. It then fills the result labels and rebuilds the
' mCalcDetails text log. All errors and warnings share the one label lblError. The print routine
' reads the fields as the last complete recalculation left them, whereas the log is emptied at the
' start of every run.
Imports System.Drawing.Printing
Imports AISC_360_22.General1

Namespace AISC_360_22
Public Class frmBoltPryingForces_360
	'Connection applied load TENSION per bolt, excluding prying, B = (D/n)*Abg
	'n-----the design strength of the bolt in shear or the bearing
	'capacity of the plate having the smallest thickness of plate
	'(web or flange of angle) under consideration, whichever is
	'lower for the LRFD/ASD methodology used
	'Abg---the bolt gross area
	'D---Total downward load on a connection, kips due to LRFD/ASD as appropriate
	'B---allowable tension per bolt
	'P---tributary length of flange to each bolt, in.
	'tf---thickness of flange
	'In accordance with PG9-11—"Alternative Method of Designing End-Plate Connections" Manual 13th ed section 9.3.2.4
	Dim IsInitialising As Boolean 'Because several text box value changed events called when form initialising
	Dim mFu As Double
	''' <summary>
	''' Flange thickness provided (tf). It is compared against mTfRequired to give the pass or fail
	''' result.
	''' </summary>
	Dim mTf As Double
	Dim mDhole As Double
	''' <summary>
	''' Bolt diameter d, which the calculation and print output use, not the total load D described
	''' above. It sets b' = b - d/2.
	''' </summary>
	Dim mD As Double
	''' <summary>
	''' Tributary flange length per bolt (p). It must exceed the hole diameter so that δ = 1 - d'/p
	''' stays above zero.
	''' </summary>
	Dim mP As Double
	''' <summary>
	''' Distance from the face of the web to the bolt centre line (b).
	''' </summary>
	Dim mBoltOffset As Double
	''' <summary>
	''' Flange outstand from the web (b+a). The edge distance a is found as this value minus
	''' mBoltOffset.
	''' </summary>
	Dim mFlangeOutstand As Double
	''' <summary>
	''' Required bolt tension T, excluding prying. The ratios B/T and T/B drive β and α.
	''' </summary>
	Dim mT As Double
	Dim mB As Double
	''' <summary>
	''' Thickness tc that develops the full available tension B with no prying. It is recomputed on
	''' every run from mB, not from mT.
	''' </summary>
	Dim mtc As Double
	Dim mBf As Double
	Dim mBoltCC As Double
	Dim mtw As Double
	Dim mRegisteredUser As String
	Dim mDesignMethod As String 'LRFD or ASD

	Dim mDelta As Double
	Dim mFlangemoment As Double
	''' <summary>
	''' Raw α from the tf provided. It can be negative or above 1 and is shown alongside the clamped
	''' mAlphaUsed.
	''' </summary>
	Dim mAlpha As Double 'Strength material factor
	Dim mAlphaUsed As Double

	Dim mBc As Double 'allowable bearing strength
	Dim mTfRequired As Double
	Dim mTfRequired_1 As Double
	Dim mTfRequired_2 As Double
	Dim mQ As Double 'prying force
	''' <summary>
	''' Text log rebuilt by each recalculation and shown by cmdViewCalcDetails. It stays empty when
	''' the inputs fail validation, because it is reset before the checks run.
	''' </summary>
	Dim mCalcDetails As String

	''' <summary>
	''' Greek symbols used in the log text, the print output and the label captions set in the Load
	''' handler.
	''' </summary>
	Dim mchrRho As String = "ρ"
	Dim mchrAlpha As String = "α"
	Dim mchrDelta As String = "δ"
	Dim mchrBeta As String = "β"

	''' <summary>
	''' Appends one line to the log. Callers that add a trailing vbCrLf get a blank line after their
	''' entry.
	''' </summary>
	Private Sub AddCalcDetails(txt As String)
		mCalcDetails &= txt & vbCrLf
	End Sub

	''' <summary>
	''' Runs the whole prying calculation in order: validate, check the geometry, find tc and δ,
	''' then β and α', then α, the required thickness and q, and finally the log, the labels and the
	''' pass flag. It returns early on any error, so the result labels keep the values from the
	''' previous successful run.
	''' </summary>
	Private Sub boltPryRecalculateAll()

		Dim DataError As Boolean = False
		Dim Temp1 As Double
		Dim aDist As Double
		Dim bc As Double
		Dim bdash As Double
		Dim rho As Double
		Dim beta As Double
		Dim AlphaDash As Double

		' Cleared first so that a run which exits on bad data leaves no stale log text.
		mCalcDetails = ""

		' DataError starts False here because DataCheck only ever sets it to True.
		Call DataCheck(DataError)
		If DataError Then Exit Sub

		' Edge distance a. For example, an outstand of 4 with b = 2 gives a = 2, which is within
		' 1.25b = 2.5, so no warning is raised.
		aDist = mFlangeOutstand - mBoltOffset
		If aDist > 1.25 * mBoltOffset Then
			' This warning is not cleared later in the same run, because the closing ElseIf that
			' hides the label only fires when a <= 1.25b.
			DisplayWarning(lblError, "Warning.   a > 1.25b")
		End If

		' b' = b - d/2. With b = 2 and d = 0.75, b' = 1.625.
		bc = mBoltOffset - mD / 2
		' Outstand minus b' equals a + d/2. With the numbers above this gives a' = 4 - 1.625 =
		' 2.375.
		bdash = (mFlangeOutstand - bc)

		If bc <= 0 Then
			DisplayError(lblError, "b - d/2 <=0. Check data")
			Exit Sub
		ElseIf bdash >= mFlangeOutstand Then
			DisplayError(lblError, "a + d/2 >= flange outstand. Check data")
			Exit Sub
		ElseIf mDhole >= mP Then
			DisplayError(lblError, "Bolt hole D >= trib length of flange.")
			Exit Sub
		ElseIf aDist <= 1.25 * mBoltOffset Then
			DisplayError(lblError, "CLEAR")
		End If

		' An unset design method (neither option checked) lands in Case Else, and mTfRequired_1
		' keeps its previous value.
		Select Case mDesignMethod
			Case "LRFD"
				' LRFD uses the constant 4.44 and ASD uses 6.66, so ASD always needs a thicker
				' flange for the same input. With T = 10, b' = 1.625, p = 3.5 and Fu = 65, this
				' gives sqrt(72.15/227.5) ≈ 0.563.
				mTfRequired_1 = Math.Sqrt((4.44 * mT * bc) / (mP * mFu)) 'conservative, p9-9
			Case "ASD"
				mTfRequired_1 = Math.Sqrt((6.66 * mT * bc) / (mP * mFu)) 'conservative, p9-9
			Case Else : MsgBox("Fall through in boltPryRecalculateAll, select mDesignMethod", vbCritical)
		End Select

		' With d' = 0.8125 and p = 3.5, δ = 1 - 0.232 = 0.768. DataCheck and the check above keep
		' p > d', so δ is positive.
		mDelta = 1 - mDhole / mP
		' Any method other than "LRFD" falls through to the ASD constant here, unlike the Select
		' Case blocks. With B = 20 and the values above, LRFD gives tc = sqrt(144.3/227.5) ≈
		' 0.796.
		If mDesignMethod = "LRFD" Then
			mtc = Math.Sqrt(4.44 * mB * bc / (mP * mFu)) 'p9-12
		Else
			mtc = Math.Sqrt(6.66 * mB * bc / (mP * mFu)) 'p9-12
		End If

		'alternative method p9-11...
		rho = bc / bdash
		'beta is the ratio of tc/ tf
		beta = 1 / rho * (mB / mT - 1)

		' With ρ = 1.625/2.375 = 0.684 and B/T = 2, β = 1.46, so α' = 1. With T = 18 instead, β =
		' 0.162 and Temp1 = (1/0.768)(0.162/0.838) ≈ 0.25, which becomes α'. When β is 1 or more,
		' the division by 1 - β is skipped.
		If beta >= 1 Then
			AlphaDash = 1
		Else
			Temp1 = (1 / mDelta) * (beta / (1 - beta))
			AlphaDash = Math.Min(Temp1, 1.0)
		End If

		' α from the tf provided: (1/δ)((T/B)(tc/tf)² - 1). With tf = 0.5, (tc/tf)² = 2.537, so α
		' = 1.302 × 0.269 ≈ 0.350. With tf = 0.9 the inner term drops below 1 and α becomes
		' negative.
		mAlpha = (1 / mDelta) * (mT / mB * (mtc / mTf) ^ 2 - 1)

		' α is clamped to the range 0 to 1. A negative α (thick flange) gives α used = 0 and
		' therefore q = 0.
		If mAlpha < 0 Then
			mAlphaUsed = 0
		Else
			mAlphaUsed = Math.Min(mAlpha, 1.0)
		End If

		Select Case mDesignMethod
			Case "LRFD"
				' Required thickness that includes the 1 + δα' term. With α' = 1 the denominator
				' becomes 227.5 × 1.768, giving tmin = sqrt(72.15/402.2) ≈ 0.424.
				mTfRequired_2 = Math.Sqrt((4.44 * mT * bc) / (mP * mFu * (1 + mDelta * AlphaDash)))
			Case "ASD"
				mTfRequired_2 = Math.Sqrt((6.66 * mT * bc) / (mP * mFu * (1 + mDelta * AlphaDash)))
			Case Else : MsgBox("Fall through in boltPryRecalculateAll, select mDesignMethod", vbCritical)
		End Select

		' q = B δ α ρ (tf/tc)². With the numbers above this is 20 × 0.768 × 0.350 × 0.684 × 0.394
		' ≈ 1.45, so T + q ≈ 11.45.
		mQ = mB * mDelta * mAlphaUsed * rho * (mTf / mtc) ^ 2
		' The result reported and checked is the thickness from the alternative method.
		mTfRequired = mTfRequired_2

		AddCalcDetails("Calculate prying forces using the alternative method, p9-11")
		AddCalcDetails("Design method is: " & mDesignMethod & vbCrLf)
		AddCalcDetails("Input")
		AddCalcDetails("Fu= " & mFu)
		AddCalcDetails("Flange outstand (b+a) = " & mFlangeOutstand)
		AddCalcDetails("Web to CL bolt  (b)   = " & mBoltOffset)
		AddCalcDetails("Bolt diameter   (d)   = " & mD)
		AddCalcDetails("Bolt hole dia   (d')   = " & mDhole)
		AddCalcDetails("Required bolt strength (T)   = " & mT)
		AddCalcDetails("Available tension/bolt (B)   = " & mB)
		AddCalcDetails("Tributary length of flange (p)   = " & mP & vbCrLf)

		AddCalcDetails("Output")
		AddCalcDetails(mchrDelta & " = 1- d'/p = " & mDelta.ToString("0.000"))
		AddCalcDetails("tc (p9-12) = " & mtc.ToString("0.000"))
		AddCalcDetails(mchrRho & " = b'/a' = " & rho.ToString("0.000"))
		AddCalcDetails(mchrBeta & " = " & beta.ToString("0.000"))

		AddCalcDetails(mchrAlpha & "' = " & AlphaDash.ToString("0.000"))
		AddCalcDetails(mchrAlpha & " calculated = " & mAlpha.ToString("0.000"))
		AddCalcDetails(mchrAlpha & " used = " & mAlphaUsed.ToString("0.000"))
		AddCalcDetails("q = " & mQ.ToString("0.000"))
		AddCalcDetails("Tf min = " & mTfRequired.ToString("0.000"))
		AddCalcDetails("tf provided = " & mTf.ToString("0.000"))

		' Label 2 shows α calculated and α used together, separated by "::". Label 4 shows the
		' total bolt load T + q.
		lblResults_0.Text = Format(mDelta, "0.000")
		lblResults_1.Text = Format(mtc, "0.00")
		lblResults_2.Text = Format(mAlpha, "0.000") & " :: " & Format(mAlphaUsed, "0.000")
		lblResults_3.Text = Format(mQ, "0.00")
		lblResults_4.Text = Format(mQ + mT, "0.00")
		lblResults_5.Text = Format(mTfRequired, "0.00")

		' The pass flag turns red with an X when tmin exceeds tf, and green otherwise. With tmin
		' 0.424 against tf 0.5 it shows green.
		If mTfRequired > mTf Then
			lblResults_6.BackColor = Color.Red
			lblResults_6.Text = "X"
		Else
			lblResults_6.BackColor = Color.MediumSpringGreen
			lblResults_6.Text = ""
		End If

		' These values go only to the debug output window, including the conservative thickness,
		' which is not shown to the user.
		Debug.Print("frmBoltPrying, A = " & aDist)
		Debug.Print("frmBoltPrying, B = " & mBoltOffset)
		Debug.Print("frmBoltPrying, A' = " & bdash)
		Debug.Print("frmBoltPrying, B' = " & bc)
		Debug.Print("beta = " & beta & "temp1 " & Temp1 & "  alphadash " & AlphaDash)
		Debug.Print("mtc = " & mtc & "  mp " & mP & "  mB " & mB)
		Debug.Print("mTfRequired_1 (conservative) = " & mTfRequired_1.ToString("0.00"))
		Debug.Print("mTfRequired_2 (alternative) = " & mTfRequired_2.ToString("0.00"))

	End Sub

	''' <summary>
	''' Sets DataError to True on bad input and reports the first failing check in lblError. While
	''' IsInitialising is set, it returns with no checks, so the caller goes on to calculate with
	''' whatever the fields hold.
	''' </summary>
	Private Sub DataCheck(ByRef DataError As Boolean)
		If IsInitialising Then Exit Sub

		' Val turns an empty or non-numeric box into 0, so an unfilled box fails here and the
		' "Input data incomplete" message is shown.
		If mFu <= 0 Then DataError = True
		If mFlangeOutstand <= 0 Then DataError = True
		If mBoltOffset <= 0 Then DataError = True
		If mTf <= 0 Then DataError = True
		If mD <= 0 Then DataError = True
		If mDhole <= 0 Then DataError = True
		If mT <= 0 Then DataError = True
		If mB <= 0 Then DataError = True
		If mP <= 0 Then DataError = True

		If DataError Then
			DisplayError(lblError, "Input data incomplete")
		ElseIf mDhole >= mFlangeOutstand Then
			DisplayError(lblError, "Bolt hole D >= flange outstand.")
			DataError = True
		ElseIf mBoltOffset + mDhole / 2 >= mFlangeOutstand Then
			DisplayError(lblError, "Bolt offset + D/2 >= flange outstand.")
			DataError = True
		ElseIf mBoltOffset - mDhole / 2 <= 0 Then
			DisplayError(lblError, "Bolt offset - D/2 <= zero.")
			DataError = True
		ElseIf mD > mDhole Then
			DisplayError(lblError, "Bolt diam > bolt hole D.")
			DataError = True
		Else
			' This passes the text "clear", which DisplayError compares case-insensitively, so it
			' hides the label.
			DisplayError(lblError, "clear")
		End If

	End Sub

	''' <summary>
	''' Sets the captions that contain the Greek letters when the form loads.
	''' </summary>
	Private Sub frmBoltPryingForces_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load

		lblGeneral_6.Text = mchrDelta & ", ratio net  to gross area"
		lblGeneral_8.Text = mchrAlpha & "'                         calculated :: used"

	End Sub

	''' <summary>
	''' Prints or previews through a fresh PrintDocument. If the printer dialog is cancelled, the
	''' routine returns before anything is drawn.
	''' </summary>
	Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
		Dim DefPoint As New PrintDocument
		DefPoint.PrintController = New StandardPrintController()

		If DlgPrint.ShowDialog() = DialogResult.OK Then
			DefPoint.PrinterSettings.PrinterName = DlgPrint.PrinterSettings.PrinterName
			' Margins are given in hundredths of an inch. OriginAtMargins moves the drawing origin
			' to the margin corner.
			DefPoint.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 15, 10)
			DefPoint.OriginAtMargins = True
		Else
			DefPoint = Nothing
			Exit Sub
		End If

		'Link printing to subroutine Print_Output
		AddHandler DefPoint.PrintPage, AddressOf Print_Output

		' ShowDialog blocks until the preview is closed, so the PrintPage handler stays attached
		' while the preview renders its page.
		If IsPrintPreview Then
			DlgPrintPreview.Document = DefPoint
			DlgPrintPreview.UseAntiAlias = True
			DlgPrintPreview.WindowState = FormWindowState.Maximized
			DlgPrintPreview.ShowDialog()
		Else
			DefPoint.Print()
		End If

		'Unlink printing action
		RemoveHandler DefPoint.PrintPage, AddressOf Print_Output

	End Sub

	''' <summary>
	''' Draws a single page: a header, the input table, the results, a pass or fail line and two
	''' pictures. It exits without drawing anything further when PrintCalcSheetHeaderNET returns
	''' False.
	''' </summary>
	Public Sub Print_Output(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs)

		Dim yPos As Single

		If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
			yPos = 180
		Else
			Exit Sub
		End If

		' incr is one tenth of the printable width. x1 to x10 mark ten equal columns, and xdata
		' (x6) places the values at half the width.
		Dim incr As Integer = CInt(e.MarginBounds.Width / 10) 'works as 1 pc of area
		Dim x1 As Integer = e.MarginBounds.X
		Dim x2 As Single = x1 + incr
		Dim x3 As Single = x1 + 2 * incr
		Dim x4 As Single = x1 + 3 * incr
		Dim x5 As Single = x1 + 4 * incr
		Dim x6 As Single = x1 + 5 * incr
		Dim x7 As Single = x1 + 6 * incr
		Dim x8 As Single = x1 + 7 * incr
		Dim x9 As Single = x1 + 8 * incr
		Dim x10 As Single = x1 + 9 * incr

		Dim mNumFont As New Font("Courier New", 10, FontStyle.Regular)
		Dim mBoldFont As New Font("Courier New", 10, FontStyle.Bold)
		' Each row advances yPos by one line height of the 10 pt Courier font.
		Dim yIncr As Single = mNumFont.GetHeight(e.Graphics)

		Dim mAreaHeading As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

		Cursor.Current = Cursors.WaitCursor
		e.Graphics.DrawString("Bolt prying forces to AISC 360-10. Design manual 13th Ed", mBoldFont, Brushes.Black, x1, yPos) : yPos += 3 * yIncr

		Dim xdata As Integer = CInt(x6)

		e.Graphics.DrawString("Input data. ", mBoldFont, Brushes.Black, x1, yPos) : yPos += yIncr
		e.Graphics.DrawString("In consistent units( kip, in or N, mm etc.)", mNumFont, Brushes.Black, x1, yPos) : yPos += 2 * yIncr

		e.Graphics.DrawString(" Design method is " & mDesignMethod, mNumFont, Brushes.Black, x1, yPos) : yPos += 2 * yIncr

		e.Graphics.DrawString(" Flange yield stress           ", mNumFont, Brushes.Black, x1, yPos)
		' The values are Doubles passed straight to DrawString and printed in their default text
		' form, while the results below are formatted.
		e.Graphics.DrawString(mFu, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" Flange outstand from web (b+a) ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mFlangeOutstand, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" Flange thickness         (tf)  ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mTf, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" Face of web to CL bolt   (b)   ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mBoltOffset, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" Diameter of bolt         (d)   ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mD, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" Diameter of bolt hole    (d')  ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mDhole, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr

		e.Graphics.DrawString(" Applied bolt tension     (T)   ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mT, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" (excludes tightening)", mNumFont, Brushes.Black, x1, yPos) : yPos += yIncr
		e.Graphics.DrawString(" Allowable bolt tension   (B)   ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mB, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" Tributary length of flange", mNumFont, Brushes.Black, x1, yPos) : yPos += yIncr
		e.Graphics.DrawString(" per bolt                 (p)   ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mP, mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr : yPos += yIncr

		e.Graphics.DrawString("Results", mBoldFont, Brushes.Black, x1, yPos) : yPos += yIncr

		e.Graphics.DrawString(" " & mchrDelta & " area ratio                  ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mDelta.ToString("0.00"), mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" (net at bolt line to gross at face of web)", mNumFont, Brushes.Black, x1, yPos) : yPos += yIncr

		e.Graphics.DrawString(" Flange thickness to develop B in   ", mNumFont, Brushes.Black, x1, yPos) : yPos += yIncr
		e.Graphics.DrawString(" bolts with no prying action       ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mtc.ToString("0.000"), mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr

		e.Graphics.DrawString(" " & mchrAlpha & " calculated    ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mAlpha.ToString("0.000"), mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr
		e.Graphics.DrawString(" " & mchrAlpha & " used in calculation (0<alpha<=1)", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mAlphaUsed.ToString("0.000"), mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr

		e.Graphics.DrawString(" Prying force per bolt         (q) ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mQ.ToString("0.00"), mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr

		e.Graphics.DrawString(" Total load per bolt         (T+q) ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString((mQ + mT).ToString("0.00"), mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr

		e.Graphics.DrawString(" Required flange thickness    (tmin) ", mNumFont, Brushes.Black, x1, yPos)
		e.Graphics.DrawString(mTfRequired.ToString("0.00"), mNumFont, Brushes.Black, xdata, yPos) : yPos += yIncr : yPos += 3 * yIncr

		Dim res As String
		' The same comparison as the on-screen flag, written as <=, so equal thicknesses print OK.
		If mTfRequired <= mTf Then
			res = "Actual flange Tf (" & mTf & ") >= required (" & mTfRequired.ToString("0.000") & ")     OK"
			e.Graphics.DrawString(res, mBoldFont, Brushes.Black, x3, yPos) : yPos += yIncr
		Else
			res = "Actual flange Tf (" & mTf & ") < required (" & mTfRequired.ToString("0.000") & ")     FAIL"
			e.Graphics.DrawString(res, mBoldFont, Brushes.Black, x3, yPos) : yPos += yIncr
		End If

		' The pictures are drawn at a fixed height of 800 regardless of where the text ended.
		Dim ypic As Integer = 800
		e.Graphics.DrawImage(picTee.Image, CInt(x2), ypic)
		e.Graphics.DrawImage(picAngle.Image, CInt(x5), ypic)

		' The fonts are created for each page and disposed here, after all drawing is done.
		mNumFont.Dispose()
		mBoldFont.Dispose()
		Cursor.Current = Cursors.Default

	End Sub

	''' <summary>
	''' Maps a box index (0 to 8) to its field and recalculates. Every keystroke triggers a full
	''' recalculation.
	''' </summary>
	Private Sub txtInput_TextChanged(index As Integer)

		Select Case index
			Case 0 : mFu = Val(txtInput_0.Text)
			Case 1 : mFlangeOutstand = Val(txtInput_1.Text)
			Case 2 : mTf = Val(txtInput_2.Text)
			Case 3 : mBoltOffset = Val(txtInput_3.Text)
			Case 4 : mD = Val(txtInput_4.Text)
			Case 5 : mDhole = Val(txtInput_5.Text)
			Case 6 : mT = Val(txtInput_6.Text)
			Case 7 : mB = Val(txtInput_7.Text)
			Case 8 : mP = Val(txtInput_8.Text)
			Case Else : MsgBox("Boltpryfrm, txtInput. Fallthrough", MsgBoxStyle.OkOnly)
		End Select

		Call boltPryRecalculateAll()

	End Sub

	''' <summary>
	''' Shows txt on a red label, or hides the label when txt is "clear" in any case. It does
	''' nothing while IsInitialising is set.
	''' </summary>
	Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
		Dim bc As Label

		If IsInitialising Then Exit Sub

		bc = lbl 'To make code easier to read

		If UCase(txt) = "CLEAR" Then
			bc.Visible = False
		Else
			bc.Visible = True
			bc.BackColor = Color.Red
			bc.ForeColor = Color.White
			bc.Text = txt
		End If

		bc = Nothing

	End Sub

	''' <summary>
	''' Shows a yellow warning on the label. Unlike DisplayError, it does not check IsInitialising.
	''' </summary>
	Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
		Dim bc As Label

		bc = lbl 'To make code easier to read

		If UCase(txt) = "CLEAR" Then
			bc.Visible = False
		Else
			bc.Visible = True
			bc.BackColor = Color.Yellow
			bc.ForeColor = Color.Black
			bc.Text = txt
		End If

		bc = Nothing

	End Sub

	''' <summary>
	''' Closes the form, the same as the Done button.
	''' </summary>
	Private Sub mnuExit_Click(eventSender As Object, eventArgs As System.EventArgs) Handles mnuExit.Click

		Me.Close()

	End Sub

	''' <summary>
	''' Prints straight to the printer chosen in the dialog.
	''' </summary>
	Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click

		'Print without prev
		PrintOutput(False)

	End Sub

	''' <summary>
	''' Opens the maximised preview window instead of printing.
	''' </summary>
	Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click

		PrintOutput(True)

	End Sub

	Private Sub cmdDone_Click(eventSender As Object, eventArgs As System.EventArgs) Handles cmdDone.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Each of the nine input boxes is wired the same way. Focus and key handling go to the shared
	''' helpers, and TextChanged passes the box's index to txtInput_TextChanged.
	''' </summary>
	Private Sub txtInput_0_GotFocus(sender As Object, e As EventArgs) Handles txtInput_0.GotFocus
		Got_focus_txt(txtInput_0)
	End Sub

	Private Sub txtInput_0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_0.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_0_LostFocus(sender As Object, e As EventArgs) Handles txtInput_0.LostFocus
		Lost_focus_txt(txtInput_0)
	End Sub

	''' <summary>
	''' Index 0 feeds mFu.
	''' </summary>
	Private Sub txtInput_0_TextChanged(sender As Object, e As EventArgs) Handles txtInput_0.TextChanged
		txtInput_TextChanged(0)
	End Sub

	Private Sub txtInput_1_GotFocus(sender As Object, e As EventArgs) Handles txtInput_1.GotFocus
		Got_focus_txt(txtInput_1)
	End Sub

	Private Sub txtInput_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_1.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_1_LostFocus(sender As Object, e As EventArgs) Handles txtInput_1.LostFocus
		Lost_focus_txt(txtInput_1)
	End Sub

	Private Sub txtInput_1_TextChanged(sender As Object, e As EventArgs) Handles txtInput_1.TextChanged
		txtInput_TextChanged(1)
	End Sub

	Private Sub txtInput_2_GotFocus(sender As Object, e As EventArgs) Handles txtInput_2.GotFocus
		Got_focus_txt(txtInput_2)
	End Sub

	Private Sub txtInput_2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_2.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_2_LostFocus(sender As Object, e As EventArgs) Handles txtInput_2.LostFocus
		Lost_focus_txt(txtInput_2)
	End Sub

	Private Sub txtInput_2_TextChanged(sender As Object, e As EventArgs) Handles txtInput_2.TextChanged
		txtInput_TextChanged(2)
	End Sub

	Private Sub txtInput_3_GotFocus(sender As Object, e As EventArgs) Handles txtInput_3.GotFocus
		Got_focus_txt(txtInput_3)
	End Sub

	Private Sub txtInput_3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_3.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_3_LostFocus(sender As Object, e As EventArgs) Handles txtInput_3.LostFocus
		Lost_focus_txt(txtInput_3)
	End Sub

	Private Sub txtInput_3_TextChanged(sender As Object, e As EventArgs) Handles txtInput_3.TextChanged
		txtInput_TextChanged(3)
	End Sub

	Private Sub txtInput_4_GotFocus(sender As Object, e As EventArgs) Handles txtInput_4.GotFocus
		Got_focus_txt(txtInput_4)
	End Sub

	Private Sub txtInput_4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_4.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_4_LostFocus(sender As Object, e As EventArgs) Handles txtInput_4.LostFocus
		Lost_focus_txt(txtInput_4)
	End Sub

	Private Sub txtInput_4_TextChanged(sender As Object, e As EventArgs) Handles txtInput_4.TextChanged
		txtInput_TextChanged(4)
	End Sub

	Private Sub txtInput_5_GotFocus(sender As Object, e As EventArgs) Handles txtInput_5.GotFocus
		Got_focus_txt(txtInput_5)
	End Sub

	Private Sub txtInput_5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_5.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_5_LostFocus(sender As Object, e As EventArgs) Handles txtInput_5.LostFocus
		Lost_focus_txt(txtInput_5)
	End Sub

	Private Sub txtInput_5_TextChanged(sender As Object, e As EventArgs) Handles txtInput_5.TextChanged
		txtInput_TextChanged(5)
	End Sub

	Private Sub txtInput_6_GotFocus(sender As Object, e As EventArgs) Handles txtInput_6.GotFocus
		Got_focus_txt(txtInput_6)
	End Sub

	Private Sub txtInput_6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_6.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_6_LostFocus(sender As Object, e As EventArgs) Handles txtInput_6.LostFocus
		Lost_focus_txt(txtInput_6)
	End Sub

	Private Sub txtInput_6_TextChanged(sender As Object, e As EventArgs) Handles txtInput_6.TextChanged
		txtInput_TextChanged(6)
	End Sub

	Private Sub txtInput_7_GotFocus(sender As Object, e As EventArgs) Handles txtInput_7.GotFocus
		Got_focus_txt(txtInput_7)
	End Sub

	Private Sub txtInput_7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_7.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_7_LostFocus(sender As Object, e As EventArgs) Handles txtInput_7.LostFocus
		Lost_focus_txt(txtInput_7)
	End Sub

	Private Sub txtInput_7_TextChanged(sender As Object, e As EventArgs) Handles txtInput_7.TextChanged
		txtInput_TextChanged(7)
	End Sub

	Private Sub txtInput_8_GotFocus(sender As Object, e As EventArgs) Handles txtInput_8.GotFocus
		Got_focus_txt(txtInput_8)
	End Sub

	Private Sub txtInput_8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput_8.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_8_LostFocus(sender As Object, e As EventArgs) Handles txtInput_8.LostFocus
		Lost_focus_txt(txtInput_8)
	End Sub

	''' <summary>
	''' Index 8 feeds mP, the last input.
	''' </summary>
	Private Sub txtInput_8_TextChanged(sender As Object, e As EventArgs) Handles txtInput_8.TextChanged
		txtInput_TextChanged(8)
	End Sub

	''' <summary>
	''' Shows a one-line message about the method used.
	''' </summary>
	Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click
		Dim msg As String
		msg = "This program determines tmin using the alternative method of p 9-11."
		MsgBox(msg, MsgBoxStyle.Information, "Help")
	End Sub

	''' <summary>
	''' CheckedChanged fires when a button is unchecked as well as checked. The guard changes
	''' mDesignMethod only when checking, yet both calls recalculate with whatever method is
	''' current.
	''' </summary>
	Private Sub optDesign_LRFD_CheckedChanged(sender As Object, e As EventArgs) Handles optDesign_LRFD.CheckedChanged
		If optDesign_LRFD.Checked Then mDesignMethod = "LRFD"
		Call boltPryRecalculateAll()
	End Sub

	''' <summary>
	''' This mirrors the LRFD handler, so switching methods runs the recalculation twice.
	''' </summary>
	Private Sub optDesign_ASD_CheckedChanged(sender As Object, e As EventArgs) Handles optDesign_ASD.CheckedChanged
		If optDesign_ASD.Checked Then mDesignMethod = "ASD"
		Call boltPryRecalculateAll()
	End Sub

	''' <summary>
	''' Opens a new editor window on each click with a copy of the log as it is now. Later
	''' recalculations do not update windows that are already open.
	''' </summary>
	Private Sub cmdViewCalcDetails_Click(sender As Object, e As EventArgs) Handles cmdViewCalcDetails.Click
		With New frmMainTextEditor
			.Show()
			.BringToFront()
			.rtbDoc.Text = mCalcDetails
		End With
	End Sub

End Class
End Namespace
