' Runs the single-angle member check for this form and prints its results. SectionInputData builds
' the section mS either from typed dimensions or from a row of the section table, and stores it in
' inches. SetFy derives a default yield strength for that section, and the text-box handlers store
' loads, lengths and factors before calling RecalculateAll. PerformCodeCheck converts these
' values, runs the CAngleCodeCheck object mA, and copies its stresses back into form fields. The
' printing routines then read mA, and the ratio array mIR passed to the check, to lay out
' allowable stresses, actual stresses, interaction sums and a pass or fail line.
Option Strict Off
Option Explicit On
Partial Friend Class frmAngleSection
	Inherits System.Windows.Forms.Form


#Region "Windows Form Designer generated code "
#End Region


	''' <summary>
	''' The form keeps its inputs in the units shown on screen, and each value is multiplied by its
	''' mcv factor on the way in. SetFy divides Fy by mcvF, so multiplying by mcvF here gives back
	''' the value in the units FyAISC returned.
	''' </summary>
	Private Sub PerformCodeCheck()
		' A new checker is made on every call, so no result from an earlier check carries over.
		mA = New CAngleCodeCheck
		With mA
			' mS must already have been built by SectionInputData, since the checker takes the
			' section from it.
			.AngleSection = mS
			.Fy = mFy * mcvF
			.Cb = mCb
			.Cmu = mCmu
			.Cmv = mCmv
			.Lb = mLb * mcvL
			.Lu = mLu * mcvL
			.Lv = mLv * mcvL
			.ASF = mASF
			.Pax = mPax * mcvP
			.Mxx = mMx * mcvM
			.Myy = mMy * mcvM
			.Fvv = mFv * mcvP
			.Units = mUnits
		End With
		' The WSD flag picks the method, and both methods are handed the same mIR array that the
		' printing routines later read.
		If mCodeCheckToAISC_WSD = True Then
			mA.CodeCheckAISC_WSD_L(mIR)
		Else
			mA.CodeCheckAISC_LRFD_L(mIR)
		End If
		' Only these results are copied into form fields; the printing routines read mA directly,
		' including the point 3 values that are not copied here.
		With mA
			mMuu = .Muu
			mMvv = .Mvv
			mfax = .Fax
			mfbuu1 = .Fbuu1
			mfbuu2 = .Fbuu2
			mfbvv1 = .Fbvv1
			mfbvv2 = .Fbvv2
			mfvShear = .FvShear
			mFacAllow = .FacAllow
			mFatAllow = .FatAllow
			mFvShearAllow = .FvShearAllow
			mFbtAllow = .FbtAllow
			mFbc1LTB = .Fbc1LTB
			mFbc2LTB = .Fbc2LTB
			mFbcuu1Allow = .Fbcuu1Allow
			mFbcuu2Allow = .Fbcuu2Allow
			mFbcvv1Allow = .Fbcvv1Allow
			mFbcvv2Allow = .Fbcvv2Allow
		End With
	End Sub


	''' <summary>
	''' Raises each length below 1.0 to exactly 1.0 and leaves the others as they are, e.g. an Lb of
	''' 0.25 becomes 1.0 while 12 stays 12. The floor applies in the form's own units, because mcvL
	''' scaling happens only in PerformCodeCheck.
	''' </summary>
	Private Sub SetMinLengths()
		'Reset the lengths to a minimum length
		Const minLength As Double = 1.0#
		If mLu < minLength Then
			mLu = minLength
		End If
		If mLv < minLength Then
			mLv = minLength
		End If
		If mLb < minLength Then
			mLb = minLength
		End If
	End Sub


	''' <summary>
	''' Replaces mS with a new section on each call, so SetFy, DisplaySectionProperties and
	''' PerformCodeCheck must run after it to see the current choice.
	''' </summary>
	Private Sub SectionInputData()
		'section properties input

		mS = New cSectionAngle

		Dim dataCount As Short
		Dim SectionID As String
		Dim cvDimension As Single


		If mUserSection = True Then
			'use user input
			Select Case mUnits
				Case "US"
					cvDimension = 1
				Case "UK"
					cvDimension = 0.03937008F
			End Select
			' Val reads the leading number and gives 0 for text that does not start with one. For
			' example, 150 typed in "UK" mode becomes about 5.906 inches.
			mS.Depth = CSng(Val(txtUserData_0.Text) * cvDimension)
			mS.Breadth = CSng(Val(txtUserData_1.Text) * cvDimension)
			mS.thickness = CSng(Val(txtUserData_2.Text) * cvDimension)
			mS.SetProperties()
			' The ID keeps the values as typed, in screen units, with depth as raw text and
			' breadth and thickness through Val, e.g. "150x90x10 RSA".
			SectionID = txtUserData_0.Text & "x" & Val(txtUserData_1.Text) & "x" & Val(txtUserData_2.Text) & " RSA"
			mS.ID = SectionID
			lblSection.Text = SectionID
			' The section is always held in inches, whatever mUnits says; SetFy relies on this
			' label.
			mS.Units = "inch"

		Else
			' Table dimensions are taken as millimetres in both unit modes.
			cvDimension = 0.03937008F
			dataCount = CShort(lstSections.SelectedIndex)

			'Calculate the basic parameters
			mS.ID = mSectID(lstSections.SelectedIndex)
			' Columns 2 to 4 hold depth, breadth and thickness, which SetProperties uses to
			' compute the remaining properties.
			mS.Depth = CSng(mProp(dataCount, 2) * cvDimension)
			mS.Breadth = CSng(mProp(dataCount, 3) * cvDimension)
			mS.thickness = CSng(mProp(dataCount, 4) * cvDimension)
			mS.SetProperties()
			'Replace the calculated with the tabulated values.
			If mProp(dataCount, 5) > 0 Then mS.cx = mProp(dataCount, 5) * cvDimension
			If mProp(dataCount, 6) > 0 Then mS.cy = mProp(dataCount, 6) * cvDimension
			' The table holds second moments in units of 10^6 mm^4, so a cell of 1.0 becomes 1.0e6
			' mm^4 times 0.03937008^4, about 2.40 in^4.
			If mProp(dataCount, 7) > 0 Then mS.Ixx = mProp(dataCount, 7) * 10 ^ 6 * (cvDimension ^ 4)
			If mProp(dataCount, 8) > 0 Then mS.Iyy = mProp(dataCount, 8) * 10 ^ 6 * (cvDimension ^ 4)
			If mProp(dataCount, 9) > 0 Then mS.Iuu = mProp(dataCount, 9) * 10 ^ 6 * (cvDimension ^ 4)
			If mProp(dataCount, 10) > 0 Then mS.Ivv = mProp(dataCount, 10) * 10 ^ 6 * (cvDimension ^ 4)
			If mProp(dataCount, 11) > 0 Then mS.Bw = mProp(dataCount, 11) * cvDimension
			' Area scales by the square of the factor, so a cell of 1000 mm^2 gives about 1.55
			' in^2.
			If mProp(dataCount, 12) > 0 Then mS.Area = mProp(dataCount, 12) * cvDimension ^ 2
			' The column holds the tangent of the principal axis angle, and Atan turns it into
			' radians, e.g. 0.5 gives about 0.4636 rad.
			If mProp(dataCount, 13) > 0 Then mS.theta = (System.Math.Atan(mProp(dataCount, 13)))
			lblSection.Text = mS.ID
			mS.Units = "inch"
		End If


	End Sub

	''' <summary>
	''' Writes the properties exactly as they are held on mS, with no unit conversion. Only the
	''' units line depends on mUnits.
	''' </summary>
	Private Sub DisplaySectionProperties()

		Dim TextOut As String


		TextOut = "Output, section props" & vbNewLine
		TextOut = TextOut & mS.ID & vbNewLine
		If mUnits = "US" Then
			TextOut = TextOut & "Units : inches, kips, ksi" & vbNewLine
		Else
			TextOut = TextOut & "Units : mm, kN, kN-m, MPa" & vbNewLine
		End If

		TextOut = TextOut & "D = " & Format(mS.Depth, "0.00") & "   B = " & Format(mS.Breadth, "0.00") & "   tw = " & Format(mS.thickness, "0.00") & vbNewLine
		TextOut = TextOut & "area = " & Format(mS.Area, "#,0.00") & vbNewLine
		TextOut = TextOut & "Ixx  = " & Format(mS.Ixx, "#,0.00") & vbNewLine
		TextOut = TextOut & "Iyy  = " & Format(mS.Iyy, "#,0.00") & vbNewLine
		TextOut = TextOut & "Ixy   = " & Format(mS.Ixy, "#,0.00") & vbNewLine
		' theta is stored in radians and shown in degrees, so 0.4636 rad prints as 26.57.
		TextOut = TextOut & "theta = " & Format(mS.theta * 180 / mPi, "0.00") & vbNewLine
		' The w-w and z-z labels show the uu and vv principal-axis values, and the ww and zz
		' moduli below follow the same mapping.
		TextOut = TextOut & "Iw-w = " & Format(mS.Iuu, "#,0.000") & vbNewLine
		TextOut = TextOut & "Iz-z = " & Format(mS.Ivv, "#,0.000") & vbNewLine

		TextOut = TextOut & "rww = " & Format(mS.ruu, "#,0.000") & vbNewLine
		TextOut = TextOut & "rzz = " & Format(mS.rvv, "#,0.000") & vbNewLine

		TextOut = TextOut & "Elastic section moduli at points" & vbNewLine
		TextOut = TextOut & "xx1 = " & Format(mS.Zxx1, "#,0.000") & vbNewLine
		TextOut = TextOut & "xx2 = " & Format(mS.Zxx2, "#,0.000") & vbNewLine
		TextOut = TextOut & "yy1 = " & Format(mS.Zyy1, "#,0.000") & vbNewLine
		TextOut = TextOut & "yy2 = " & Format(mS.Zyy2, "#,0.000") & vbNewLine
		TextOut = TextOut & "ww1 = " & Format(mS.Zuu1, "#,0.000") & vbNewLine
		TextOut = TextOut & "ww2 = " & Format(mS.Zuu2, "#,0.000") & vbNewLine
		TextOut = TextOut & "zz1 = " & Format(mS.Zvv1, "#,0.000") & vbNewLine
		TextOut = TextOut & "zz2 = " & Format(mS.Zvv2, "#,0.000") & vbNewLine
		TextOut = TextOut & "zz3 = " & Format(mS.Zvv3, "#,0.000") & vbNewLine
		TextOut = TextOut & "Z0 = " & Format(mS.Z0, "#,0.000") & vbNewLine
		TextOut = TextOut & "r0 = " & Format(mS.r0, "#,0.000") & vbNewLine
		TextOut = TextOut & "w0 = " & Format(mS.w0, "#,0.000") & vbNewLine
		TextOut = TextOut & "Bw = " & Format(mS.Bw, "#,0.000") & vbNewLine

		TextOut = TextOut & vbNewLine

		txtOut.Text = TextOut


	End Sub


	''' <summary>
	''' Needs both mS and mGrade set first. The grade's yield strength depends on plate thickness,
	''' so the thickness is passed in inches.
	''' </summary>
	Private Sub SetFy()

		Dim SteelYield As cSteelYield

		'Get default yield strength for the steel grade.
		SteelYield = New cSteelYield
		SteelYield.Grade = mGrade
		' SectionInputData always labels mS as "inch", so after it runs the thickness is passed
		' unchanged; a millimetre section would be divided by 25.4.
		If mS.Units <> "inch" Then
			SteelYield.thickness = CSng(mS.thickness / 25.4)
		Else
			SteelYield.thickness = mS.thickness
		End If

		mFy = SteelYield.FyAISC()
		' Converts the AISC value into screen units; PerformCodeCheck multiplies by mcvF again.
		mFy = mFy / mcvF

	End Sub

	Private Sub txtFy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.TextChanged

		' IsInitializing stops changes made while the form is set up from overwriting the stored
		' values or starting a recalculation.
		If IsInitializing Then Exit Sub
		' user override on Fy
		mUserSetFy = True

		' Text that does not start with a number gives 0 through Val. The grade label shows "n.a."
		' because Fy no longer comes from a grade.
		mFy = Val(txtFy.Text)
		lblGrade.Text = "n.a."
		lblShowFy.Text = CStr(mFy)
		RecalculateAll()

	End Sub

	Private Sub txtFy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Enter
		'When these return to the section the Fy is recalculated.

		lblSetFy.Enabled = True
		General1.Got_focus_txt(txtFy)
	End Sub

	Private Sub txtFy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Leave
		General1.Lost_focus_txt(txtFy)
	End Sub


	''' <summary>
	''' Takes a box index rather than handling an event itself. Each case stores one input in screen
	''' units, and every call, whatever the index, ends in a full recalculation.
	''' </summary>
	Private Sub txtInput_TextChanged(ByVal index As Short)

		If IsInitializing Then Exit Sub
		Select Case index
			Case 0 'cb
				mCb = Val(txtInput_0.Text)
			Case 1 'cmu
				mCmu = Val(txtInput_1.Text)
			Case 2 ' cmw
				mCmv = Val(txtInput_2.Text)
			Case 3 'Lb
				mLb = Val(txtInput_3.Text)
			Case 4 'Lu
				mLu = Val(txtInput_4.Text)
			Case 5 'Lv
				mLv = Val(txtInput_5.Text)
			Case 6 'ASF
				mASF = Val(txtInput_6.Text)
			Case 7 ' axial load effect
				mPax = Val(txtInput_7.Text)
			Case 8 ' moment x effect
				mMx = Val(txtInput_8.Text)
			Case 9 ' moment y effect
				mMy = Val(txtInput_9.Text)
			Case 10 ' shear effect
				mFv = Val(txtInput_10.Text)
		End Select
		RecalculateAll()

	End Sub


	''' <summary>
	''' y is passed ByRef and moved down line by line, so the caller can keep printing below the
	''' last line drawn here. It reads mA and mIR, so PerformCodeCheck must have run first.
	''' </summary>
	Private Sub PrintOutput_WSD(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		'print the output
		'this is in a sub to allow the close button to isolated and show where the
		'whole page is.

		Dim normalPitch As Integer
		Dim xLoc(9) As Single
		Dim PrintFont, FontBold As Font
		Dim normalLineHeight As Single
		Dim sum11, sum12, sum21, sum22, sum31, sum32 As Double
		Dim i As Short

		' The printable width is split into ten equal columns, e.g. a 650-unit margin width gives
		' a pitch of 65 with xLoc running from X to X+585.
		normalPitch = CInt(e.MarginBounds.Width / 10)
		For i = 0 To UBound(xLoc)
			xLoc(i) = e.MarginBounds.X + i * normalPitch
		Next i

		' The fonts are created for each call and disposed of at the end, since nothing else here
		' holds them.
		PrintFont = New Font("Courier New", 10, FontStyle.Regular)
		FontBold = New Font("Courier New", 10, FontStyle.Bold)
		normalLineHeight = CSng(PrintFont.GetHeight(e.Graphics))

		e.Graphics.DrawString("Allowable stresses", FontBold, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight
		e.Graphics.DrawString("Allowable stress factor = " & Format(mASF, "#0.00"), PrintFont, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight
		e.Graphics.DrawString("Stress", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString("Fat", PrintFont, Brushes.Black, xLoc(1), y)
		e.Graphics.DrawString("Fac", PrintFont, Brushes.Black, xLoc(2), y)
		e.Graphics.DrawString("Fbcw", PrintFont, Brushes.Black, xLoc(3), y)
		e.Graphics.DrawString("Fbcz", PrintFont, Brushes.Black, xLoc(4), y)
		e.Graphics.DrawString("Fbt", PrintFont, Brushes.Black, xLoc(5), y)
		e.Graphics.DrawString("Fv", PrintFont, Brushes.Black, xLoc(6), y)
		y = y + normalLineHeight

		e.Graphics.DrawString("Point 1", PrintFont, Brushes.Black, xLoc(0), y)
		' Axial, tension and shear allowables are the same on each row; only the bending
		' allowables differ between the three points.
		e.Graphics.DrawString(Format(mA.FatAllow, "0.0"), PrintFont, Brushes.Black, xLoc(1), y)
		e.Graphics.DrawString(Format(mA.FacAllow, "0.0"), PrintFont, Brushes.Black, xLoc(2), y)
		e.Graphics.DrawString(Format(mA.Fbcuu1Allow, "0.0"), PrintFont, Brushes.Black, xLoc(3), y)
		e.Graphics.DrawString(Format(mA.Fbcvv1Allow, "0.0"), PrintFont, Brushes.Black, xLoc(4), y)
		e.Graphics.DrawString(Format(mA.FbtAllow, "0.0"), PrintFont, Brushes.Black, xLoc(5), y)
		' The ".0" format drops the leading zero, so 0.46 prints as ".5".
		e.Graphics.DrawString(Format(mA.FvShearAllow, ".0"), PrintFont, Brushes.Black, xLoc(6), y)
		y = y + normalLineHeight

		e.Graphics.DrawString("Point 2", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString(Format(mA.FatAllow, "0.0"), PrintFont, Brushes.Black, xLoc(1), y)
		e.Graphics.DrawString(Format(mA.FacAllow, "0.0"), PrintFont, Brushes.Black, xLoc(2), y)
		e.Graphics.DrawString(Format(mA.Fbcuu2Allow, "0.0"), PrintFont, Brushes.Black, xLoc(3), y)
		e.Graphics.DrawString(Format(mA.Fbcvv2Allow, "0.0"), PrintFont, Brushes.Black, xLoc(4), y)
		e.Graphics.DrawString(Format(mA.FbtAllow, "0.0"), PrintFont, Brushes.Black, xLoc(5), y)
		e.Graphics.DrawString(Format(mA.FvShearAllow, ".0"), PrintFont, Brushes.Black, xLoc(6), y)
		y = y + normalLineHeight

		e.Graphics.DrawString("Point 3", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString(Format(mA.FatAllow, "0.0"), PrintFont, Brushes.Black, xLoc(1), y)
		e.Graphics.DrawString(Format(mA.FacAllow, "0.0"), PrintFont, Brushes.Black, xLoc(2), y)
		e.Graphics.DrawString(Format(mA.Fbcuu3Allow, "0.0"), PrintFont, Brushes.Black, xLoc(3), y)
		e.Graphics.DrawString(Format(mA.Fbcvv3Allow, "0.0"), PrintFont, Brushes.Black, xLoc(4), y)
		e.Graphics.DrawString(Format(mA.FbtAllow, "0.0"), PrintFont, Brushes.Black, xLoc(5), y)
		e.Graphics.DrawString(Format(mA.FvShearAllow, ".0"), PrintFont, Brushes.Black, xLoc(6), y)
		y = y + 2 * normalLineHeight

		e.Graphics.DrawString("Actual stresses", FontBold, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight
		' Shear is printed only on the point 1 row; points 2 and 3 show only axial and bending
		' stresses.
		e.Graphics.DrawString("  Compression is +ve.", PrintFont, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight
		e.Graphics.DrawString("Stress", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString("fa", PrintFont, Brushes.Black, xLoc(1), y)
		e.Graphics.DrawString("fbw", PrintFont, Brushes.Black, xLoc(2), y)
		e.Graphics.DrawString("fbz", PrintFont, Brushes.Black, xLoc(3), y)
		e.Graphics.DrawString("fv", PrintFont, Brushes.Black, xLoc(4), y)
		y = y + normalLineHeight

		e.Graphics.DrawString("Point 1", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString(Format(mA.Fax, "0.0"), PrintFont, Brushes.Black, xLoc(1), y)
		e.Graphics.DrawString(Format(mA.Fbuu1, "0.0"), PrintFont, Brushes.Black, xLoc(2), y)
		e.Graphics.DrawString(Format(mA.Fbvv1, "0.0"), PrintFont, Brushes.Black, xLoc(3), y)
		e.Graphics.DrawString(Format(mA.FvShear, "0.0"), PrintFont, Brushes.Black, xLoc(4), y)
		y = y + normalLineHeight

		e.Graphics.DrawString("Point 2", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString(Format(mA.Fax, "0.0"), PrintFont, Brushes.Black, xLoc(1), y)
		e.Graphics.DrawString(Format(mA.Fbuu2, "0.0"), PrintFont, Brushes.Black, xLoc(2), y)
		e.Graphics.DrawString(Format(mA.Fbvv2, "0.0"), PrintFont, Brushes.Black, xLoc(3), y)
		y = y + normalLineHeight

		e.Graphics.DrawString("Point 3", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString(Format(mA.Fax, "0.0"), PrintFont, Brushes.Black, xLoc(1), y)
		e.Graphics.DrawString(Format(mA.Fbuu3, "0.0"), PrintFont, Brushes.Black, xLoc(2), y)
		e.Graphics.DrawString(Format(mA.Fbvv3, "0.0"), PrintFont, Brushes.Black, xLoc(3), y)
		y = y + 2 * normalLineHeight

		e.Graphics.DrawString("Code check results", FontBold, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight
		' The sums start at zero, so any sum a branch leaves unset still passes the check against
		' 1.0 below.
		sum11 = 0#
		sum12 = 0#
		sum21 = 0#
		sum22 = 0#
		sum31 = 0#
		sum32 = 0#
		' Only a negative axial load is treated as tension; zero takes the compression branch.
		If mPax < 0 Then
			'tension
			PrintCodeResultsTension(sum11, sum12, sum21, sum22, sum31, y, e)
		Else
			'compression + bending
			PrintCodeResultsCompression(sum11, sum12, sum21, sum22, sum31, sum32, y, e)
		End If

		y = y + normalLineHeight
		e.Graphics.DrawString("Shear on long leg:          fv / Fv   = " & Format(mIR(50), "#0.00"), PrintFont, Brushes.Black, xLoc(0), y)
		y = y + 3 * normalLineHeight


		' The section passes only when every sum and the shear ratio is at or below 1.0, e.g. a
		' largest value of 0.98 passes and 1.01 fails.
		If sum11 <= 1.0# And sum12 <= 1.0# And sum21 <= 1.0# And sum22 <= 1.0# And sum31 <= 1.0# And sum32 <= 1.0# And mIR(50) <= 1.0# Then
			e.Graphics.DrawString("Section O.K.    use  " & mS.ID, FontBold, Brushes.Black, xLoc(3), y)
		Else
			e.Graphics.DrawString("Section FAILS", FontBold, Brushes.Black, xLoc(3), y)
		End If
		PrintFont.Dispose()
		FontBold.Dispose()


	End Sub

	''' <summary>
	''' Rebuilds the same ten-column grid and fonts as the caller so that its figures line up under
	''' the earlier tables. It sets only sum11, sum21 and sum31; sum12 and sum22 come back
	''' unchanged.
	''' </summary>
	Private Sub PrintCodeResultsTension(ByRef sum11 As Double, ByRef sum12 As Double, ByRef sum21 As Double, ByRef sum22 As Double, ByRef sum31 As Double, ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

		Dim normalPitch As Integer
		Dim xLoc(9) As Single
		Dim PrintFont, FontBold As Font
		Dim normalLineHeight As Single

		normalPitch = CInt(e.MarginBounds.Width / 10)
		For i As Short = 0 To UBound(xLoc)
			xLoc(i) = e.MarginBounds.X + i * normalPitch
		Next i

		PrintFont = New Font("Courier New", 10, FontStyle.Regular)
		FontBold = New Font("Courier New", 10, FontStyle.Bold)
		normalLineHeight = CSng(PrintFont.GetHeight(e.Graphics))

		'Show Cb as an input.
		e.Graphics.DrawString("Cb = " & CStr(mCb), PrintFont, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight

		e.Graphics.DrawString(" (H2-1)    tension ", PrintFont, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight

		e.Graphics.DrawString(" point 1 ", PrintFont, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight

		' Point n adds ratios mIR(n1), mIR(n2) and mIR(n3) for axial, w-axis and z-axis bending,
		' e.g. 0.40 + 0.35 + 0.20 gives 0.95.
		sum11 = mIR(11) + mIR(12) + mIR(13)
		e.Graphics.DrawString(" fa/Ft + fbw/Fbw + fbz/Fbz =", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString(Format(mIR(11), "#0.00") & " + ", PrintFont, Brushes.Black, xLoc(4), y)
		e.Graphics.DrawString(Format(mIR(12), "#0.00") & " + ", PrintFont, Brushes.Black, xLoc(5), y)
		e.Graphics.DrawString(Format(mIR(13), "#0.00") & " = ", PrintFont, Brushes.Black, xLoc(6), y)
		e.Graphics.DrawString(Format(sum11, "#0.00"), PrintFont, Brushes.Black, xLoc(7), y)
		y = y + normalLineHeight

		e.Graphics.DrawString("  point 2", PrintFont, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight
		' Point 2 uses mIR(21) to mIR(23), following the same tens-digit pattern as point 1.
		sum21 = mIR(21) + mIR(22) + mIR(23)
		e.Graphics.DrawString(" fa/Ft + fbw/Fbw + fbz/Fbz = ", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString(Format(mIR(21), "#0.00") & " + ", PrintFont, Brushes.Black, xLoc(4), y)
		e.Graphics.DrawString(Format(mIR(22), "#0.00") & " + ", PrintFont, Brushes.Black, xLoc(5), y)
		e.Graphics.DrawString(Format(mIR(23), "#0.00") & " = ", PrintFont, Brushes.Black, xLoc(6), y)
		e.Graphics.DrawString(Format(sum21, "#0.00"), PrintFont, Brushes.Black, xLoc(7), y)
		y = y + normalLineHeight

		e.Graphics.DrawString("  point 3", PrintFont, Brushes.Black, xLoc(0), y)
		y = y + normalLineHeight
		' Point 3 uses mIR(31) to mIR(33). Its sum feeds the caller's pass test alongside sum11
		' and sum21.
		sum31 = mIR(31) + mIR(32) + mIR(33)
		e.Graphics.DrawString(" fa/Ft + fbw/Fbw + fbz/Fbz = ", PrintFont, Brushes.Black, xLoc(0), y)
		e.Graphics.DrawString(Format(mIR(31), "#0.00") & " + ", PrintFont, Brushes.Black, xLoc(4), y)
		e.Graphics.DrawString(Format(mIR(32), "#0.00") & " + ", PrintFont, Brushes.Black, xLoc(5), y)
		e.Graphics.DrawString(Format(mIR(33), "#0.00") & " = ", PrintFont, Brushes.Black, xLoc(6), y)
		e.Graphics.DrawString(Format(sum31, "#0.00"), PrintFont, Brushes.Black, xLoc(7), y)
		y = y + normalLineHeight
		PrintFont.Dispose()
		FontBold.Dispose()

	End Sub

End Class
