' Prints a one-page calculation sheet for a single-angle code check and handles the form's input
' events. Print_Output first draws the shared header through PrintCalcSheetHeaderNET. It then lays
' out loads, axes, effective lengths and section properties, passes its running vertical position
' to PrintCodeCheck by reference, and finishes with images and footer at the position
' PrintCodeCheck leaves. Both print methods only read class state (mUnits, mS, mA, mIR,
' mUseGeometricAxesF10, mE5_case) that is filled elsewhere in the class. The input handlers write
' into that state and call RecalculateAll after each change, while DisplayError and DisplayWarning
' share the single lblError label.
#Region "Imports directives"
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports SecureOnCloudClient
#End Region
Partial Public Class frmAISC_360_angle
	Inherits System.Windows.Forms.Form

#Region "Data members"


#End Region

#Region "Controls"
#End Region

#Region "Printing"
	''' <summary>
	''' PrintPage handler for the sheet; it never sets e.HasMorePages, so the output is one page. y0
	''' is the running top edge of the next text line and grows by hFont per line, or 2*hFont where
	''' a blank line separates blocks.
	''' </summary>
	Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		Dim dx As Integer  'width of a column
		Dim y0 As Single

		Dim wF As Single
		Dim wa As Single
		Dim wC As Single
		Dim wP As Single
		Dim wQ As Single
		Dim wC1 As Single
		Dim wC2 As Single
		Dim wC3 As Single
		Dim wC4 As Single


		Dim Fo_text As Font
		Dim Fo_title As Font
		Dim hFont As Single

		Dim label_M As String
		Dim label_A As String
		Dim label_S As String
		Dim label_I As String

		Dim label_Fy As String				'ksi or MPa
		Dim s As String						'temporary string
		Dim i As Integer

		' If the header routine returns False, nothing else is drawn on the page; otherwise the
		' body starts at y0 = 180 page units, below the header.
		If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
			y0 = 180
		Else
			Exit Sub
		End If

        'label weigth
        Dim label_w As String
        ' Any mUnits other than "UK" takes the US branch. The weight divides the area into square
        ' metres or square feet and multiplies by a steel density. For example, 1000 mm2 gives
        ' 0.001 * 7850 = 7.85, shown as "8" kg/m, and 1.44 in2 gives 0.01 * 7.85 * 62.5 = 4.9,
        ' shown as "5" lb/ft.
        If mUnits = "UK" Then
            label_M = "mm"
            label_A = "mm2"
            label_S = "mm3"
            label_I = "mm4"
            label_Fy = " MPa"
            label_w = "w = " & Format$(mS.Area / 1000 ^ 2 * 7850, "0") & " kg/m"
        Else
            label_M = "in"
            label_A = "in2"
            label_S = "in3"
            label_I = "in4"
            label_Fy = " ksi"
            label_w = "w = " & Format$(mS.Area / 12 ^ 2 * 7.85 * 62.5, "0") & " lb/ft"
        End If


        ' The printable width is split into ten equal columns from the left margin; e.g. width 650
        ' and margin 100 give dx = 65, wF = 165, wC = 230 and wC4 = 685. PrintCodeCheck builds the
        ' same grid but assigns wa and wC1 to different columns, so equal names do not mean equal
        ' x positions across the two methods.
        dx = CInt(e.MarginBounds.Width / 10)
        i = e.MarginBounds.X  ' left margin
        wF = i + dx
        wC = i + 2 * dx
        wQ = i + 3 * dx
        wP = i + 4 * dx
        wC1 = i + 5 * dx
        wC2 = i + 6 * dx
        wC3 = i + 7 * dx
        wa = i + 8 * dx
        wC4 = i + 9 * dx

        ' Courier New is monospaced, so the padded labels such as "D    = " line up in columns.
        ' Both fonts are created per page and disposed at the end of this method.
        Fo_text = New Font("Courier New", 10, FontStyle.Regular)
        Fo_title = New Font("Courier New", 10, FontStyle.Bold)
        hFont = Fo_text.GetHeight(e.Graphics)


        'print section
        e.Graphics.DrawString("Code check single angle to AISC 360-10 " & mDesignMethod, Fo_title, Brushes.Black, i, y0)
        y0 = y0 + 2 * hFont

        e.Graphics.DrawString("Design loads", Fo_title, Brushes.Black, i, y0)
        If mUnits = "UK" Then
            e.Graphics.DrawString("kN", Fo_text, Brushes.Black, wC, y0)
            e.Graphics.DrawString("kN-m", Fo_text, Brushes.Black, wC2, y0)
        Else
            e.Graphics.DrawString("kip", Fo_text, Brushes.Black, wC, y0)
            e.Graphics.DrawString("kip-in", Fo_text, Brushes.Black, wC2, y0)
        End If

        y0 = y0 + hFont
        ' "##,##0.00" prints thousands separators and two decimals, e.g. 12345.6 becomes
        ' "12,345.60".
        e.Graphics.DrawString("Axial load    (Pr) = " & Format(mPax, "##,##0.00"), Fo_text, Brushes.Black, i, y0)
        e.Graphics.DrawString("Moment x-x (Mrx) = " & Format(mMxx, "##,##0.00"), Fo_text, Brushes.Black, wC1, y0)

        y0 = y0 + hFont
        e.Graphics.DrawString("(short leg)  (Vrx) = " & Format(mFvv_X, "##,##0.00"), Fo_text, Brushes.Black, i, y0)
        e.Graphics.DrawString("Moment y-y (Mry) = " & Format(mMyy, "##,##0.00"), Fo_text, Brushes.Black, wC1, y0)

        y0 = y0 + hFont
        e.Graphics.DrawString("(long leg)   (Vry) = " & Format(mFvv_Y, "##,##0.00"), Fo_text, Brushes.Black, i, y0)
        y0 = y0 + 2 * hFont

        ' In the principal-axes branch, theta is held in radians and shown in degrees, e.g. 0.4636
        ' rad prints as "26.56". The resolved moments mA.Muu and mA.Mvv are printed as Mw-w and
        ' Mz-z.
        If mUseGeometricAxesF10 = False Then 'using principal axes now
            s = "Moments resolved about principal axes (F10).     Theta = " & Format(mS.theta * 180 / Math.PI, "0.00")
            e.Graphics.DrawString(s, Fo_text, Brushes.Black, i, y0)
            y0 = y0 + hFont
            e.Graphics.DrawString("Mw-w = " & Format(mA.Muu, "##,##0.00"), Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("Mz-z = " & Format(mA.Mvv, "##,##0.00"), Fo_text, Brushes.Black, wP, y0)
        Else
            s = "Angle is checked (F10) using geometric axes."
            e.Graphics.DrawString(s, Fo_text, Brushes.Black, i, y0)
        End If
        y0 = y0 + 2 * hFont

        'effective lengths
        e.Graphics.DrawString("Effective lengths", Fo_title, Brushes.Black, i, y0)
        y0 = y0 + hFont
        e.Graphics.DrawString("Lb (F10) = " & mF10_L, Fo_text, Brushes.Black, i, y0)
        ' E5 cases "a" and "b" print a single slenderness KL/rx'. Any other case prints the two
        ' effective lengths K.Lw and K.Lz.
        If mE5_case = "a" Then
            e.Graphics.DrawString("E5.(a)   KL/rx' = " & mE5_L1, Fo_text, Brushes.Black, wC, y0)
        ElseIf mE5_case = "b" Then
            e.Graphics.DrawString("E5.(b)   KL/rx' = " & mE5_L1, Fo_text, Brushes.Black, wC, y0)
        Else
            e.Graphics.DrawString("K.Lw = " & mE5_L1, Fo_text, Brushes.Black, wC, y0)
            e.Graphics.DrawString("K.Lz = " & mE5_L2, Fo_text, Brushes.Black, wP, y0)
        End If

        y0 = y0 + 2 * hFont
        'Section data
        e.Graphics.DrawString("Section data", Fo_title, Brushes.Black, i, y0)
        y0 = y0 + hFont
        ' With a user-entered Fy no grade is printed; otherwise the grade sits in the wP column
        ' and Fy moves to wC2.
        If mIsUserFy Then
            e.Graphics.DrawString(mS.ID, Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " " & label_Fy, Fo_text, Brushes.Black, wP, y0)
        Else
            e.Graphics.DrawString(mS.ID, Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("Grade " & mGrade, Fo_text, Brushes.Black, wP, y0)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " " & label_Fy, Fo_text, Brushes.Black, wC2, y0)
        End If
        y0 = y0 + hFont
        e.Graphics.DrawString("D    = " & Format(mS.Depth, "0.00"), Fo_text, Brushes.Black, i, y0)
        e.Graphics.DrawString("B  = " & Format(mS.Breadth, "0.00"), Fo_text, Brushes.Black, wC, y0)
        e.Graphics.DrawString("tw = " & Format(mS.thickness, "0.00"), Fo_text, Brushes.Black, wP, y0)
        e.Graphics.DrawString("Area = " & Format(mS.Area, "#,0.000") & "   " & label_A, Fo_text, Brushes.Black, wC2, y0)

        y0 = y0 + hFont
        'section moduli
        e.Graphics.DrawString("Points", Fo_text, Brushes.Black, i, y0) : e.Graphics.DrawString("1", Fo_text, Brushes.Black, wC, y0) : e.Graphics.DrawString("2", Fo_text, Brushes.Black, wP, y0)
        y0 = y0 + hFont
        ' Sx and Sy rows print the moduli at points 1 and 2 under the "Points" header, with the
        ' unit label in column wC3.
        e.Graphics.DrawString("Sx", Fo_text, Brushes.Black, i, y0) : e.Graphics.DrawString(Format(mS.Zxx1, "#,0.000"), Fo_text, Brushes.Black, wC, y0)
        e.Graphics.DrawString(Format(mS.Zxx2, "#,0.000"), Fo_text, Brushes.Black, wP, y0) : e.Graphics.DrawString(label_S, Fo_text, Brushes.Black, wC3, y0)
        y0 = y0 + hFont
        e.Graphics.DrawString("Sy", Fo_text, Brushes.Black, i, y0) : e.Graphics.DrawString(Format(mS.Zyy1, "#,0.000"), Fo_text, Brushes.Black, wC, y0)
        e.Graphics.DrawString(Format(mS.Zyy2, "#,0.000"), Fo_text, Brushes.Black, wP, y0) : e.Graphics.DrawString(label_S, Fo_text, Brushes.Black, wC3, y0)


        'print geometric axes
        y0 = y0 + hFont
        ' Geometric-axes checks print Ix, Iy, rx and ry. Principal-axes checks print Iw, Iz, rw
        ' and rz, the slenderness ratios, and a second moduli table with up to three points.
        If mUseGeometricAxesF10 = True Then
            e.Graphics.DrawString("Ix   = " & Format(mS.Ixx, "0.000"), Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("Iy  = " & Format(mS.Iyy, "0.000") & "    " & label_I, Fo_text, Brushes.Black, wP, y0)
            y0 = y0 + hFont
            e.Graphics.DrawString("rx   = " & Format(mS.rxx, "0.00"), Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("ry  = " & Format(mS.ryy, "0.00") & "    " & label_M, Fo_text, Brushes.Black, wP, y0)
            y0 = y0 + 2 * hFont
        Else
            e.Graphics.DrawString("Iw   = " & Format(mS.Iuu, "0.000"), Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("Iz  = " & Format(mS.Ivv, "0.000") & "    " & label_I, Fo_text, Brushes.Black, wP, y0)
            y0 = y0 + hFont 'rw
            e.Graphics.DrawString("rw   = " & Format(mS.ruu, "0.00"), Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("rz  = " & Format(mS.rvv, "0.00") & "    " & label_M, Fo_text, Brushes.Black, wP, y0)
            y0 = y0 + hFont 'L/rw
            ' Slenderness is the effective length divided by the principal radius, e.g. mE5_L1 =
            ' 120 and ruu = 1.2 give "100.00".
            e.Graphics.DrawString("Lw/rw = " & Format(mE5_L1 / mS.ruu, "0.00"), Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("Lz/rz = " & Format(mE5_L2 / mS.rvv, "0.00"), Fo_text, Brushes.Black, wP, y0)

            'section moduli about principal axes
            y0 = y0 + 2 * hFont
            e.Graphics.DrawString("Points", Fo_text, Brushes.Black, i, y0)
            e.Graphics.DrawString("1", Fo_text, Brushes.Black, wC, y0)
            e.Graphics.DrawString("2", Fo_text, Brushes.Black, wP, y0)
            e.Graphics.DrawString("3", Fo_text, Brushes.Black, wC2, y0)
            y0 = y0 + hFont
            ' For an equal-leg angle (Depth = Breadth) the Sw row stops after point 2 and column 3
            ' stays blank. An unequal angle also prints Zuu3.
            If mS.Depth = mS.Breadth Then
                e.Graphics.DrawString("Sw", Fo_text, Brushes.Black, i, y0)
                e.Graphics.DrawString(Format(mS.Zuu1, "#,0.000"), Fo_text, Brushes.Black, wC, y0)
                e.Graphics.DrawString(Format(mS.Zuu2, "#,0.000"), Fo_text, Brushes.Black, wP, y0)
                e.Graphics.DrawString(label_S, Fo_text, Brushes.Black, wC3, y0)
            Else
                e.Graphics.DrawString("Sw", Fo_text, Brushes.Black, i, y0)
                e.Graphics.DrawString(Format(mS.Zuu1, "#,0.000"), Fo_text, Brushes.Black, wC, y0)
                e.Graphics.DrawString(Format(mS.Zuu2, "#,0.000"), Fo_text, Brushes.Black, wP, y0)
                e.Graphics.DrawString(Format(mS.Zuu3, "#,0.000"), Fo_text, Brushes.Black, wC2, y0)
                e.Graphics.DrawString(label_S, Fo_text, Brushes.Black, wC3, y0)
            End If

            y0 = y0 + hFont
            e.Graphics.DrawString("Sz", Fo_text, Brushes.Black, i, y0) : e.Graphics.DrawString(Format(mS.Zvv1, "#,0.000"), Fo_text, Brushes.Black, wC, y0)
            e.Graphics.DrawString(Format(mS.Zvv2, "#,0.000"), Fo_text, Brushes.Black, wP, y0) : e.Graphics.DrawString(Format(mS.Zvv3, "#,0.000"), Fo_text, Brushes.Black, wC2, y0)
            e.Graphics.DrawString(label_S, Fo_text, Brushes.Black, wC3, y0)

            y0 = y0 + 2 * hFont

        End If

        ' y0 is passed ByRef, so after this call it points below the code-check block, and the
        ' images are placed under it.
        PrintCodeCheck(y0, e)

        y0 = y0 + 2 * hFont
        ' The section picture is always drawn at column wC1. The connection picture is added one
        ' line lower at wF only for E5 cases "a" and "b", the same cases that printed KL/rx'.
        e.Graphics.DrawImage(picSection.Image, wC1, y0)
        If mE5_case = "a" Or mE5_case = "b" Then
            e.Graphics.DrawImage(picConnexion_hidden.Image, wF, y0 + hFont)
        End If

        'print footer
        y0 = e.MarginBounds.Bottom - 4 * hFont
        e.Graphics.DrawString(Footer1, Fo_text, Brushes.Black, i, y0) : y0 = y0 + hFont
        e.Graphics.DrawString(Footer2, Fo_text, Brushes.Black, i, y0) : y0 = y0 + hFont

        e.Graphics.DrawString(Footer3, Fo_text, Brushes.Black, i, y0)
        Fo_text.Dispose()
        Fo_title.Dispose()
    End Sub


    ''' <summary>
    ''' Draws the strengths and interaction results starting at y and advances y past them, so the
    ''' caller can continue below. It owns three fonts, which it disposes at its end.
    ''' </summary>
    Private Sub PrintCodeCheck(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim dx As Integer  'width of a column
        Dim Fo_text As Font
        Dim Fo_bold As Font
		Dim Fo_b_u As Font
		Dim hFont As Single

		Dim wF As Single
		Dim wa As Single
		Dim wM As Integer
		Dim wC As Single
		Dim wP As Single
		Dim wQ As Single
		Dim wC1 As Single
		Dim wC2 As Single
		Dim wC3 As Single
		Dim wC4 As Single

		' Same ten-column grid as Print_Output, but here wa is column 5 and wC1 is column 6, which
		' places the interaction sums in column 6.
		dx = CInt(e.MarginBounds.Width / 10)
		wM = e.MarginBounds.X  ' left margin
		wF = wM + dx
		wC = wM + 2 * dx
		wQ = wM + 3 * dx
		wP = wM + 4 * dx
		wa = wM + 5 * dx
		wC1 = wM + 6 * dx
		wC2 = wM + 7 * dx
		wC3 = wM + 8 * dx
		wC4 = wM + 9 * dx

		Fo_text = New Font("Courier New", 10, FontStyle.Regular)
		Fo_bold = New Font("Courier New", 10, FontStyle.Bold)
		Fo_b_u = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
		hFont = Fo_text.GetHeight(e.Graphics)

		' Geometric axes print member design strengths. Principal axes print available stresses at
		' points 1 to 3, and the axial stress is Pc * mcvP / Area, identical at all three points;
		' e.g. Pc_C = 100, mcvP = 1 and Area = 5 give 20.0 in each column.
		If mUseGeometricAxesF10 = True Then
			e.Graphics.DrawString("Section design strengths", Fo_bold, Brushes.Black, wM, y)
			y = y + hFont
			e.Graphics.DrawString("Axial.", Fo_text, Brushes.Black, wM, y)
			e.Graphics.DrawString("Pc(c) = " & Format(mA.Pc_C, "0.0"), Fo_text, Brushes.Black, wF, y)
			e.Graphics.DrawString("Pc(t) = " & Format(mA.Pc_T, "0.0"), Fo_text, Brushes.Black, wP, y)
			y = y + hFont
			e.Graphics.DrawString("Mcx = " & mA.Mcx.ToString("0.00"), Fo_text, Brushes.Black, wF, y)
			e.Graphics.DrawString("Mcy = " & mA.Mcy.ToString("0.00"), Fo_text, Brushes.Black, wP, y)
		Else
			e.Graphics.DrawString("Section available stresses", Fo_bold, Brushes.Black, wM, y) : y = y + hFont
			With mA
				e.Graphics.DrawString("Point 1", Fo_text, Brushes.Black, wF, y)
				e.Graphics.DrawString("Point 2", Fo_text, Brushes.Black, wQ, y)
				e.Graphics.DrawString("Point 3", Fo_text, Brushes.Black, wa, y) : y = y + hFont
				e.Graphics.DrawString("Fa(c) = " & Format(.Pc_C * mcvP / mS.Area, "0.0"), Fo_text, Brushes.Black, wM, y)
				e.Graphics.DrawString(Format(.Pc_C * mcvP / mS.Area, "0.0"), Fo_text, Brushes.Black, wQ, y)
				e.Graphics.DrawString(Format(.Pc_C * mcvP / mS.Area, "0.0"), Fo_text, Brushes.Black, wa, y) : y = y + hFont
				e.Graphics.DrawString("Fa(t) = " & Format(.Pc_T * mcvP / mS.Area, "0.0"), Fo_text, Brushes.Black, wM, y)
				e.Graphics.DrawString(Format(.Pc_T * mcvP / mS.Area, "0.0"), Fo_text, Brushes.Black, wQ, y)
				e.Graphics.DrawString(Format(.Pc_T * mcvP / mS.Area, "0.0"), Fo_text, Brushes.Black, wa, y) : y = y + hFont
				e.Graphics.DrawString("Fbw   = " & .Fbw1.ToString("0.0"), Fo_text, Brushes.Black, wM, y)
				e.Graphics.DrawString(.Fbw2.ToString("0.0"), Fo_text, Brushes.Black, wQ, y)
				e.Graphics.DrawString(.Fbw3.ToString("0.0"), Fo_text, Brushes.Black, wa, y) : y = y + hFont
				e.Graphics.DrawString("Fbz   = " & .Fbz1.ToString("0.0"), Fo_text, Brushes.Black, wM, y)
				e.Graphics.DrawString(.Fbz2.ToString("0.0"), Fo_text, Brushes.Black, wQ, y)
				e.Graphics.DrawString(.Fbz3.ToString("0.0"), Fo_text, Brushes.Black, wa, y)
			End With
		End If

        'code check
        Dim Ri_000 As Double
        ' All three ratios start at 0, so in the geometric-axes branch, which sets only Ri_000,
        ' Ri_018 and Ri_090 stay 0 and pass the final <= 1 test.
        Dim Ri_018 As Double
        Dim Ri_090 As Double

        y = y + 2 * hFont
        e.Graphics.DrawString("Code check results", Fo_bold, Brushes.Black, wM, y)

        y = y + hFont
        e.Graphics.DrawString("Cb = " & mF10_Cb, Fo_text, Brushes.Black, wM, y)
        y = y + hFont

        Ri_000 = 0
        Ri_018 = 0
        Ri_090 = 0

        If mUseGeometricAxesF10 = True Then
            ' mIR(1) >= 0.2 selects H1-1a with the full axial ratio; otherwise H1-1b halves it.
            ' For example, 0.30 + 0.40 + 0.20 = 0.90, while mIR(1) = 0.10 gives 0.05 + 0.40 + 0.20
            ' = 0.65. A value of exactly 0.2 takes H1-1a.
            If mIR(1) >= 0.2 Then
                Ri_000 = mIR(1) + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1a)", Fo_text, Brushes.Black, wM, y)
                e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", Fo_text, Brushes.Black, wQ, y)
                e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", Fo_text, Brushes.Black, wP, y)
                e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", Fo_text, Brushes.Black, wa, y)
                e.Graphics.DrawString(Format(Ri_000, "#0.00"), Fo_text, Brushes.Black, wC1, y)
            Else
                Ri_000 = mIR(1) / 2 + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1b)", Fo_text, Brushes.Black, wM, y)
                e.Graphics.DrawString(Format(mIR(1) / 2, "#0.00") & " + ", Fo_text, Brushes.Black, wQ, y)
                e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", Fo_text, Brushes.Black, wP, y)
                e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", Fo_text, Brushes.Black, wa, y)
                e.Graphics.DrawString(Format(Ri_000, "#0.00"), Fo_text, Brushes.Black, wC1, y)
            End If
            y = y + hFont
        Else
            ' At each point the axial ratio mIR(1) is added to that point's two bending ratios:
            ' indices 12/13 for point 1, 22/23 for point 2 and 32/33 for point 3. The absolute
            ' value is taken, so a negative sum counts by its size, e.g. 0.30 - 0.90 + 0.10 =
            ' -0.50 is reported as 0.50.
            e.Graphics.DrawString("(H2-1)", Fo_text, Brushes.Black, wM, y)
            Ri_000 = Math.Abs(mIR(1) + mIR(12) + mIR(13))
            e.Graphics.DrawString("point 1", Fo_text, Brushes.Black, wF, y)
            e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", Fo_text, Brushes.Black, wQ, y)
            e.Graphics.DrawString(Format(mIR(12), "#0.00") & " + ", Fo_text, Brushes.Black, wP, y)
            e.Graphics.DrawString(Format(mIR(13), "#0.00") & " = ", Fo_text, Brushes.Black, wa, y)
            e.Graphics.DrawString(Format(Ri_000, "#0.00"), Fo_text, Brushes.Black, wC1, y)
            y = y + hFont
            Ri_018 = Math.Abs(mIR(1) + mIR(22) + mIR(23))
            e.Graphics.DrawString("point 2", Fo_text, Brushes.Black, wF, y)
            e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", Fo_text, Brushes.Black, wQ, y)
            e.Graphics.DrawString(Format(mIR(22), "#0.00") & " + ", Fo_text, Brushes.Black, wP, y)
            e.Graphics.DrawString(Format(mIR(23), "#0.00") & " = ", Fo_text, Brushes.Black, wa, y)
            e.Graphics.DrawString(Format(Ri_018, "#0.00"), Fo_text, Brushes.Black, wC1, y)
            y = y + hFont
            Ri_090 = Math.Abs(mIR(1) + mIR(32) + mIR(33))
            e.Graphics.DrawString("point 3", Fo_text, Brushes.Black, wF, y)
            e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", Fo_text, Brushes.Black, wQ, y)
            e.Graphics.DrawString(Format(mIR(32), "#0.00") & " + ", Fo_text, Brushes.Black, wP, y)
            e.Graphics.DrawString(Format(mIR(33), "#0.00") & " = ", Fo_text, Brushes.Black, wa, y)
            e.Graphics.DrawString(Format(Ri_090, "#0.00"), Fo_text, Brushes.Black, wC1, y)
            y = y + hFont
        End If

        y = y + hFont
        'print shear
        e.Graphics.DrawString("Shear", Fo_text, Brushes.Black, wM, y) : y = y + hFont

        e.Graphics.DrawString(" On short leg", Fo_text, Brushes.Black, wM, y)
        ' mIR(10) and mIR(11) are the short-leg and long-leg shear ratios; they are printed only
        ' and are not added into the interaction sums.
        e.Graphics.DrawString("Vr.x /Vc.x   = ", Fo_text, Brushes.Black, wQ, y) : e.Graphics.DrawString(Format(mIR(10), "#0.00"), Fo_text, Brushes.Black, wC1, y)
        y = y + hFont

        e.Graphics.DrawString(" On long leg", Fo_text, Brushes.Black, wM, y)
        e.Graphics.DrawString("Vr.y /Vc.y   = ", Fo_text, Brushes.Black, wQ, y) : e.Graphics.DrawString(Format(mIR(11), "#0.00"), Fo_text, Brushes.Black, wC1, y)
        y = y + 3 * hFont

        'check overall section for shear
        If Ri_000 <= 1 And Ri_018 <= 1 And Ri_090 <= 1 And mIR(10) <= 1 And mIR(11) <= 1 Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.ID, Fo_b_u, Brushes.Black, wQ, y)
        Else
            e.Graphics.DrawString("Section FAILS", Fo_bold, Brushes.Black, wQ, y)
        End If

        y = y + hFont
        Fo_text.Dispose()
        Fo_bold.Dispose()
        Fo_b_u.Dispose()

	End Sub
#End Region


#Region "Display Error and Warning"

	''' <summary>
	''' Shows t on lblError in bold white on red. The text "CLEAR", in any letter case, instead
	''' blanks the text and restores the system background, leaving the font and fore colour as last
	''' set.
	''' </summary>
	Private Sub DisplayError(ByRef t As String)
		If UCase(t) = "CLEAR" Then
			lblError.BackColor = System.Drawing.SystemColors.Control
			lblError.Text = ""
		Else
			lblError.Visible = True
			lblError.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)
			lblError.BackColor = Color.Red
			lblError.ForeColor = Color.White
			lblError.Text = t
		End If
	End Sub

	''' <summary>
	''' Shares lblError with DisplayError but uses regular black text on yellow. The "CLEAR"
	''' handling is the same, so either method can clear a message set by the other.
	''' </summary>
	Private Sub DisplayWarning(ByRef t As String)
		If UCase(t) = "CLEAR" Then
			lblError.BackColor = System.Drawing.SystemColors.Control
			lblError.Text = ""
		Else
			lblError.Visible = True
			lblError.Font = New Font("Microsoft Sans Serif", 8.25!)
			lblError.BackColor = Color.Yellow
			lblError.ForeColor = Color.Black
			lblError.Text = t
		End If
	End Sub

#End Region

	''' <summary>
	''' A non-empty selection from the section list clears mIsUserSection before recalculating.
	''' </summary>
	Private Sub lstSections_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
			lstSections.SelectedIndexChanged
		If lstSections.SelectedItem <> "" Then
			mIsUserSection = False
			RecalculateAll()
		End If
	End Sub

	''' <summary>
	''' The two unit buttons route to optUnits_Changed with their index and then take themselves out
	''' of the tab order.
	''' </summary>
	Private Sub optUnits_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
			optUnits_0.CheckedChanged
		Call optUnits_Changed(0)
		optUnits_0.TabStop = False
	End Sub

	Private Sub optUnits_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
			optUnits_1.CheckedChanged
		Call optUnits_Changed(1)
		optUnits_1.TabStop = False
	End Sub

	''' <summary>
	''' Returns at once while IsInitializing is True. Index 0 sets "US" and index 1 sets "UK"; any
	''' other index leaves mUnits unchanged but still refreshes. SetScreenForUnits runs before
	''' RecalculateAll.
	''' </summary>
	Private Sub optUnits_Changed(ByVal index As Short)
		If IsInitializing = True Then Exit Sub
		Select Case index
			Case 0  ' "US Units" 
				mUnits = "US"
			Case 1  ' "UK units" 
				mUnits = "UK"
		End Select
		SetScreenForUnits()
		RecalculateAll()
	End Sub

	''' <summary>
	''' Choosing a grade leaves user-Fy mode: mIsUserFy becomes False and lblSetFy is disabled until
	''' txtFy is entered again. The grade text is copied to mGrade and shown on lblGrade.
	''' </summary>
	Private Sub lstGrade_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstGrade.SelectedIndexChanged
		If IsInitializing = True Then
			Exit Sub
		End If
		' user select a yield stress already
		lblSetFy.Enabled = False 'don't allow user to change the Fy in text box
		mIsUserFy = False 'user changed grade
		mGrade = lstGrade.Text
		lblGrade.Text = mGrade
		RecalculateAll()
	End Sub

	''' <summary>
	''' Typing an Fy switches to user-Fy mode and marks the grade "n.a.". Val reads only the leading
	''' number, so "36ksi" gives 36 and "" or "abc" gives 0, which is then used for the
	''' recalculation.
	''' </summary>
	Private Sub txtFy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.TextChanged
		If IsInitializing = True Then Exit Sub
		mIsUserFy = True  'user enters his own Fy
		mFy = Val(txtFy.Text)
		lblGrade.Text = "n.a."
		lblShowFy.Text = mFy
		RecalculateAll()
	End Sub

	''' <summary>
	''' Entering the Fy box re-enables lblSetFy, undoing the disable done when a grade is picked.
	''' </summary>
	Private Sub txtFy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Enter
		lblSetFy.Enabled = True
		Call General1.Got_focus_txt(txtFy)
	End Sub


	Private Sub txtFy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Leave
		Call General1.Lost_focus_txt(txtFy)
	End Sub


	''' <summary>
	''' Focus enter and leave on the load boxes are delegated to General1, as they are for txtFy.
	''' </summary>
	Private Sub txtPax_Enter() Handles txtPax.Enter
		Call General1.Got_focus_txt(txtPax)
	End Sub

	Private Sub txtPax_Leave() Handles txtPax.Leave
		Call General1.Lost_focus_txt(txtPax)
	End Sub


	''' <summary>
	''' Key presses are passed to General1.KeyPress_TAB, which receives the event args and can act
	''' on the key before the box sees it.
	''' </summary>
	Private Sub txtPax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPax.KeyPress
		Call General1.KeyPress_TAB(e)
	End Sub

	''' <summary>
	''' Unlike the unit, grade and Fy handlers, this has no IsInitializing guard, so every text
	''' change, including each keystroke, recalculates. Val turns "12.5" into 12.5 and "" into 0.
	''' </summary>
	Private Sub txtPax_TextChanged() Handles txtPax.TextChanged
		mPax = Val(txtPax.Text)
		RecalculateAll()
	End Sub

	Private Sub txtMxx_Enter() Handles txtMxx.Enter
		Call General1.Got_focus_txt(txtMxx)
	End Sub

	Private Sub txtMxx_Leave() Handles txtMxx.Leave
		Call General1.Lost_focus_txt(txtMxx)
	End Sub

	Private Sub txtMxx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMxx.KeyPress
		Call General1.KeyPress_TAB(e)
	End Sub

	''' <summary>
	''' Same pattern for the x-x moment: the text is parsed with Val into mMxx and recalculated on
	''' each change.
	''' </summary>
	Private Sub txtMxx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMxx.TextChanged
		mMxx = Val(txtMxx.Text)
		RecalculateAll()
	End Sub


	Private Sub txtMyy_Enter() Handles txtMyy.Enter
		Call General1.Got_focus_txt(txtMyy)
	End Sub

	Private Sub txtMyy_Leave() Handles txtMyy.Leave
		Call General1.Lost_focus_txt(txtMyy)
	End Sub

	Private Sub txtMyy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMyy.KeyPress
		Call General1.KeyPress_TAB(e)
	End Sub

	''' <summary>
	''' Same pattern for the y-y moment, stored in mMyy.
	''' </summary>
	Private Sub txtMyy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMyy.TextChanged
		mMyy = Val(txtMyy.Text)
		RecalculateAll()
	End Sub


End Class
