' Prints a single-page calculation sheet for the single-angle code check held in this form's
' fields. PrintOutput asks for a printer, builds a PrintDocument with fixed margins and sends its
' PrintPage event to Print_Output, either through a maximized preview or straight to the printer.
' Print_Output draws the shared sheet header, then loads, axis handling, member input and section
' properties, and hands its running y position to PrintCodeCheck by reference. It then draws the
' section picture and a footer. The section, analysis and ratio fields are only read here, so they
' must be filled before printing starts.
Imports ExtendedRichTextBox
Namespace AISC_360_22
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

#Region " Fields "

#End Region


#Region " Methods "

#Region " Print "

    ''' <summary>
    ''' The printer dialog is shown even when only a preview is wanted. Cancelling it drops the
    ''' document and returns without previewing or printing.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim o As New Printing.PrintDocument

        ' StandardPrintController prints without the progress dialog that PrintDocument shows by
        ' default.
        o.PrintController = New Printing.StandardPrintController

        If Me.PrintDialog1.ShowDialog() = DialogResult.OK Then
            o.PrinterSettings.PrinterName = Me.PrintDialog1.PrinterSettings.PrinterName

            ' Margins are in hundredths of an inch, giving a wider left margin of 40 and 10 on the
            ' other sides. OriginAtMargins moves the drawing origin to the margin corner.
            o.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 10, 10)
            o.OriginAtMargins = True
        Else
            o = Nothing
            Return
        End If

        ' The handler is attached only after the dialog is confirmed. It is detached once the
        ' modal preview closes or the synchronous Print call returns.
        AddHandler o.PrintPage, AddressOf Print_Output

        If IsPrintPreview Then
            Me.PrintPreviewDialog1.Document = o
            Me.PrintPreviewDialog1.UseAntiAlias = True
            Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' The preview raises PrintPage itself, so Print_Output runs while this dialog is open.
            Me.PrintPreviewDialog1.ShowDialog()

        Else
            o.Print()
        End If

        RemoveHandler o.PrintPage, AddressOf Print_Output

    End Sub


    ''' <summary>
    ''' Draws the whole sheet top-down, advancing y after each line. HasMorePages is never set, so
    ''' every document is one page.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Single


        ' If the header helper reports False, nothing else is drawn. Otherwise the body starts at
        ' y = 180, below the header.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then y = 180.0F Else Return


        Dim lblArea, lblZ, lblWb, lblI, lblR, lblMPa As String
        Dim MetricUnits As Boolean = False
        ' Only the exact value "UK" selects metric labels; any other value gets imperial labels.
        If mUnits = "UK" Then
            MetricUnits = True
            lblWb = "mm"
            lblArea = "mm2"
            lblZ = "mm3"
            lblI = "mm4"
            lblMPa = " MPa"
            ' Converts the area from mm² to m² by dividing by 1,000,000, then multiplies by a
            ' density of 7850 kg/m³. For example, 1000 mm² gives 0.001 × 7850 = 7.85, printed as
            ' "8 kg/m".
            lblR = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"
        Else
            lblWb = "in"
            lblArea = "in2"
            lblZ = "in3"
            lblI = "in4"
            lblMPa = " ksi"
            ' Divides in² by 144 to get ft², then multiplies by 7.85 × 62.5 = 490.625 lb/ft³. For
            ' example, 1.44 in² gives 0.01 × 490.625 ≈ 4.9, printed as "5 lb/ft".
            lblR = "w = " & Format(mS.Area / 12 ^ 2 * 7.85 * 62.5, "0") & " lb/ft"
        End If

        'Construct string formats for string tabs here
        Dim i10 As Integer = CInt(e.MarginBounds.Width / 10)
        ' The margin width is split into ten equal columns, and i1 through i10_ are their left
        ' edges. For example, a width of 750 makes the step 75, so i3 = X + 150. Note that i10
        ' holds the step, not a stop.
        Dim i1 As Integer = e.MarginBounds.X
        Dim i2 As Single = i1 + (i10)
        Dim i3 As Single = i1 + (2 * i10)
        Dim i4 As Single = i1 + (3 * i10)
        Dim i5 As Single = i1 + (4 * i10)
        Dim i6 As Single = i1 + (5 * i10)
        Dim i7 As Single = i1 + (6 * i10)
        Dim i8 As Single = i1 + (7 * i10)
        Dim i9 As Single = i1 + (8 * i10)
        Dim i10_ As Single = i1 + (9 * i10)

        ' Monospaced fonts keep the padded labels' "=" signs lined up. All three fonts are
        ' disposed at the end of this method.
        Dim pf10CR As New Font("Courier New", 10, FontStyle.Regular)
        Dim pf10CB As New Font("Courier New", 10, FontStyle.Bold)
        Dim pf12CR As New Font("Courier New", 12, FontStyle.Regular)


        ' hC is the normal line step. hCR is used only to nudge the larger theta glyph.
        Dim hCR As Single = pf12CR.GetHeight(e.Graphics)
        Dim hC As Single = pf10CR.GetHeight(e.Graphics)
        Dim h As Single

        Dim s As String

        e.Graphics.DrawString("Code check single angle to AISC 360-16 " & mDesignMethod, pf10CB, Brushes.Black, i1, y) : y += 2.0F * hC

        e.Graphics.DrawString("Design loads", pf10CB, Brushes.Black, i1, y)
        If mUnits = "UK" Then
            e.Graphics.DrawString("kN", pf10CR, Brushes.Black, i3, y)
            e.Graphics.DrawString("kN-m", pf10CR, Brushes.Black, i7, y)
        Else
            e.Graphics.DrawString("kip", pf10CR, Brushes.Black, i3, y)
            e.Graphics.DrawString("kip-in", pf10CR, Brushes.Black, i7, y)
        End If
        y += hC
        ' Loads use two decimals with thousands grouping. The unit captions above depend on the
        ' same mUnits test.
        e.Graphics.DrawString("Axial load    (Pr) = " & Format(mPax, "##,##0.00"), pf10CR, Brushes.Black, i1, y)
        e.Graphics.DrawString("Moment x-x (Mrx) = " & Format(mMxx, "##,##0.00"), pf10CR, Brushes.Black, i6, y)
        y += hC
        e.Graphics.DrawString("(short leg)  (Vrx) = " & Format(mFvv_X, "##,##0.00"), pf10CR, Brushes.Black, i1, y)
        e.Graphics.DrawString("Moment y-y (Mry) = " & Format(mMyy, "##,##0.00"), pf10CR, Brushes.Black, i6, y)
        y += hC
        e.Graphics.DrawString("(long leg)   (Vry) = " & Format(mFvv_Y, "##,##0.00"), pf10CR, Brushes.Black, i1, y)
        e.Graphics.DrawString("Torsion    (Mrt) = " & Format(mMtorsion, "##,##0.00"), pf10CR, Brushes.Black, i6, y)
        y += 2.0F * hC

        Dim s1 As String
        ' This flag also decides later which inertia, radius and modulus block is printed.
        If mA.UsingGeometricAxes Then
            s1 = "Angle is checked (F10) using geometric axes."
            e.Graphics.DrawString(s1, pf10CR, Brushes.Black, i1, y)

        Else
            ' The angle theta is stored in radians and converted to degrees here; for example,
            ' 0.4636 rad prints as 26.56 deg. The run of spaces leaves room for the symbol drawn
            ' at column i7.
            s1 = "Moments resolved about principal axes (F10).             = " & Format(mS.theta * 180 / Math.PI, "0.00 deg.")
            e.Graphics.DrawString(s1, pf10CR, Brushes.Black, i1, y)
            ' The 12 pt symbol is raised by 15% of its line height so it sits level with the 10 pt
            ' text.
            h = CSng(y - (0.15) * (hCR))
            e.Graphics.DrawString(mchrTheta, pf12CR, Brushes.Black, i7, h)
            y += hC
            e.Graphics.DrawString("Mrw = " & Format(mA.Muu, "##,##0.00"), pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString("Mrz = " & Format(mA.Mvv, "##,##0.00"), pf10CR, Brushes.Black, i5, y)
        End If
        y += 2.0F * hC


        Dim stmp As String
        stmp = "Member input"
        e.Graphics.DrawString(stmp, pf10CB, Brushes.Black, i1, y) : y += hC
        ' For case "c" the printed length is mE5_L2; otherwise it is mE5_L1. Any value other than
        ' "a", "b" or "c" prints no length, but Cb and Lb still print.
        If mE5_case = "a" Then
            e.Graphics.DrawString("E5.(a)  L wp-wp = " & mE5_L1, pf10CR, Brushes.Black, i1, y)
        ElseIf mE5_case = "b" Then
            e.Graphics.DrawString("E5.(b)  L wp-wp = " & mE5_L1, pf10CR, Brushes.Black, i1, y)
        ElseIf mE5_case = "c" Then
            e.Graphics.DrawString("E5.  Lc.z = " & mE5_L2, pf10CR, Brushes.Black, i1, y)
        End If
        e.Graphics.DrawString("F10.2.  Cb = " & mF10_Cb, pf10CR, Brushes.Black, i4, y)
        e.Graphics.DrawString("F10.2.  Lb = " & mF10_L, pf10CR, Brushes.Black, i7, y)


        ' The warning fires for any case other than "c" when either bending moment is non-zero.
        ' Torsion does not trigger it.
        If mE5_case <> "c" And (Math.Abs(mMxx) > 0 Or Math.Abs(mMyy) > 0) Then
            y += 2.0F * hC
            s = "WARNING. E5.(a) or (b) selected but moments are applied. Limit of E5.0 (3) exceeded"
            e.Graphics.DrawString(s, pf10CR, Brushes.Black, i1, y)


        End If

        y += 2.0F * hC
        e.Graphics.DrawString("Section data", pf10CB, Brushes.Black, i1, y) : y += hC
        ' A user-entered Fy prints alone at column i5. A graded steel prints its grade at i5 and
        ' Fy at i7.
        If mIsUserFy Then
            e.Graphics.DrawString(mS.ID, pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " " & lblMPa, pf10CR, Brushes.Black, i5, y)
        Else
            e.Graphics.DrawString(mS.ID, pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString("Grade " & mGrade, pf10CR, Brushes.Black, i5, y)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " " & lblMPa, pf10CR, Brushes.Black, i7, y)
        End If
        y += hC


        e.Graphics.DrawString("D    = " & Format(mS.Depth, "0.00"), pf10CR, Brushes.Black, i1, y)
        e.Graphics.DrawString("B  = " & Format(mS.Breadth, "0.00"), pf10CR, Brushes.Black, i3, y)
        e.Graphics.DrawString("tw = " & Format(mS.thickness, "0.00"), pf10CR, Brushes.Black, i5, y)
        e.Graphics.DrawString("Area = " & Format(mS.Area, "#,0.000") & "   " & lblArea, pf10CR, Brushes.Black, i7, y) : y += hC

        e.Graphics.DrawString("Points", pf10CR, Brushes.Black, i1, y)
        e.Graphics.DrawString("1", pf10CR, Brushes.Black, i3, y)
        e.Graphics.DrawString("2", pf10CR, Brushes.Black, i5, y)
        y += hC

        e.Graphics.DrawString("Sx", pf10CR, Brushes.Black, i1, y)
        ' Metric moduli print with one decimal and imperial moduli with three. The values are the
        ' same fields either way.
        If MetricUnits Then
            e.Graphics.DrawString(Format(mS.Zxx1, "#,0.0"), pf10CR, Brushes.Black, i3, y)
            e.Graphics.DrawString(Format(mS.Zxx2, "#,0.0"), pf10CR, Brushes.Black, i5, y)
        Else
            e.Graphics.DrawString(Format(mS.Zxx1, "#,0.000"), pf10CR, Brushes.Black, i3, y)
            e.Graphics.DrawString(Format(mS.Zxx2, "#,0.000"), pf10CR, Brushes.Black, i5, y)
        End If
        e.Graphics.DrawString(lblZ, pf10CR, Brushes.Black, i8, y)
        y += hC
        e.Graphics.DrawString("Sy", pf10CR, Brushes.Black, i1, y)
        If MetricUnits Then
            e.Graphics.DrawString(Format(mS.Zyy1, "#,0.0"), pf10CR, Brushes.Black, i3, y)
            e.Graphics.DrawString(Format(mS.Zyy2, "#,0.0"), pf10CR, Brushes.Black, i5, y)
        Else
            e.Graphics.DrawString(Format(mS.Zyy1, "#,0.000"), pf10CR, Brushes.Black, i3, y)
            e.Graphics.DrawString(Format(mS.Zyy2, "#,0.000"), pf10CR, Brushes.Black, i5, y)
        End If
        e.Graphics.DrawString(lblZ, pf10CR, Brushes.Black, i8, y)
        y += 2.0F * hC

        ' Geometric axes print Ix, Iy, rx and ry. Principal axes print the w/z properties plus
        ' section moduli at three points.
        If mA.UsingGeometricAxes Then
            e.Graphics.DrawString("Ix   = " & Format(mS.Ixx, "0.000"), pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString("Iy  = " & Format(mS.Iyy, "0.000") & "    " & lblI, pf10CR, Brushes.Black, i5, y) : y += hC

            e.Graphics.DrawString("rx   = " & Format(mS.rxx, "0.00"), pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString("ry  = " & Format(mS.ryy, "0.00") & "    " & lblWb, pf10CR, Brushes.Black, i5, y) : y += 2.0F * hC
        Else
            e.Graphics.DrawString("Iw   = " & Format(mS.Iuu, "0.000"), pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString("Iz  = " & Format(mS.Ivv, "0.000"), pf10CR, Brushes.Black, i5, y)
            e.Graphics.DrawString(lblI, pf10CR, Brushes.Black, i8, y)
            y += hC
            e.Graphics.DrawString("rw   = " & Format(mS.ruu, "0.00"), pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString("rz  = " & Format(mS.rvv, "0.00"), pf10CR, Brushes.Black, i5, y)
            e.Graphics.DrawString(lblWb, pf10CR, Brushes.Black, i8, y) : y += hC
            If mE5_case = "c" Then
                ' The slenderness is only shown for case "c". It divides mE5_L2 by rz; for
                ' example, 2000 / 20 = 100.00.
                e.Graphics.DrawString("Lz/rz = " & Format(mE5_L2 / mS.rvv, "0.00"), pf10CR, Brushes.Black, i5, y)
            End If
            y += 2.0F * hC
            e.Graphics.DrawString("Points", pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString("1", pf10CR, Brushes.Black, i3, y)
            e.Graphics.DrawString("2", pf10CR, Brushes.Black, i5, y)
            e.Graphics.DrawString("3", pf10CR, Brushes.Black, i7, y)
            y += hC
            ' For an equal angle the third Sw point prints "N.A." instead of a value. An unequal
            ' angle prints Zuu3.
            If mS.IsEqualAngle Then
                e.Graphics.DrawString("Sw", pf10CR, Brushes.Black, i1, y)
                e.Graphics.DrawString(Format(mS.Zuu1, "#,0.000"), pf10CR, Brushes.Black, i3, y)
                e.Graphics.DrawString(Format(mS.Zuu2, "#,0.000"), pf10CR, Brushes.Black, i5, y)
                e.Graphics.DrawString("N.A.", pf10CR, Brushes.Black, i7, y)
                e.Graphics.DrawString(lblZ, pf10CR, Brushes.Black, i9, y)
            Else
                e.Graphics.DrawString("Sw", pf10CR, Brushes.Black, i1, y)
                e.Graphics.DrawString(Format(mS.Zuu1, "#,0.000"), pf10CR, Brushes.Black, i3, y)
                e.Graphics.DrawString(Format(mS.Zuu2, "#,0.000"), pf10CR, Brushes.Black, i5, y)
                e.Graphics.DrawString(Format(mS.Zuu3, "#,0.000"), pf10CR, Brushes.Black, i7, y)
                e.Graphics.DrawString(lblZ, pf10CR, Brushes.Black, i9, y)
            End If
            y += hC
            e.Graphics.DrawString("Sz", pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString(Format(mS.Zvv1, "#,0.000"), pf10CR, Brushes.Black, i3, y)
            e.Graphics.DrawString(Format(mS.Zvv2, "#,0.000"), pf10CR, Brushes.Black, i5, y)
            e.Graphics.DrawString(Format(mS.Zvv3, "#,0.000"), pf10CR, Brushes.Black, i7, y) : e.Graphics.DrawString(lblZ, pf10CR, Brushes.Black, i9, y)
            y += 2.0F * hC
        End If


        ' y is passed by reference, so the picture below starts where the code-check block ended.
        PrintCodeCheck(y, e)

        y += 2.0F * hC
        ' The section picture is drawn at its own size from column i6. picSection.Image must hold
        ' an image, because DrawImage rejects Nothing.
        e.Graphics.DrawImage(Me.picSection.Image, i6, y)

        'Footer
        y = e.MarginBounds.Bottom - 4 * hC
        e.Graphics.DrawString(General1.Footer1, pf10CR, Brushes.Black, i1, y) : y += hC
        e.Graphics.DrawString(General1.Footer2, pf10CR, Brushes.Black, i1, y) : y += hC
        e.Graphics.DrawString(General1.Footer3, pf10CR, Brushes.Black, i1, y)
        pf10CR.Dispose() : pf10CB.Dispose() : pf12CR.Dispose()

    End Sub

    ''' <summary>
    ''' Continues the sheet from the caller's y and leaves y just below the pass/fail line. The
    ''' column stops are recomputed the same way as in Print_Output.
    ''' </summary>
    Private Sub PrintCodeCheck(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim a As Double, c As Double
        Dim f As Double

        'Construct string formats for string tabs here
        Dim i10 As Integer = CInt(e.MarginBounds.Width / 10)
        Dim i1 As Integer = e.MarginBounds.X
        Dim i2 As Single = i1 + (i10)
        Dim i3 As Single = i1 + (2 * i10)
        Dim i4 As Single = i1 + (3 * i10)
        Dim i5 As Single = i1 + (4 * i10)
        Dim i6 As Single = i1 + (5 * i10)
        Dim i7 As Single = i1 + (6 * i10)
        Dim i8 As Single = i1 + (7 * i10)
        Dim i9 As Single = i1 + (8 * i10)
        Dim i10_ As Single = i1 + (9 * i10)

        Dim pf10CR As New Font("Courier New", 10, FontStyle.Regular)
        Dim pf10CB As New Font("Courier New", 10, FontStyle.Bold)
        Dim pf10CU As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)

        Dim hC As Single = pf10CR.GetHeight(e.Graphics)
        Dim fc As Double, ft As Double

        ' Metric capacities are multiplied by 1000, from kN to N, so dividing by mm² gives MPa;
        ' for example, 100 kN over 1000 mm² gives 100. Imperial capacities are kip over in², which
        ' gives ksi.
        If mUnits = "UK" Then
            fc = mA.Pc_C * 1000 / mS.Area
            ft = mA.Pc_T * 1000 / mS.Area
        Else
            fc = mA.Pc_C / mS.Area
            ft = mA.Pc_T / mS.Area
        End If

        ' Any method other than "LRFD" is labelled ASD.
        If mDesignMethod = "LRFD" Then
            e.Graphics.DrawString("Available strengths   (LRFD)", pf10CB, Brushes.Black, i1, y)
        Else
            e.Graphics.DrawString("Available strengths   (ASD)", pf10CB, Brushes.Black, i1, y)
        End If


        y += hC
        e.Graphics.DrawString("Pc(c) = " & Format(mA.Pc_C, "0.0"), pf10CR, Brushes.Black, i1, y)
        e.Graphics.DrawString("Pc(t) = " & Format(mA.Pc_T, "0.0"), pf10CR, Brushes.Black, i5, y) : y += hC
        e.Graphics.DrawString("Mcw = " & mA.Mcw.ToString("0.00"), pf10CR, Brushes.Black, i1, y)
        e.Graphics.DrawString("Mcz = " & mA.Mcz.ToString("0.00"), pf10CR, Brushes.Black, i5, y) : y += 2.0F * hC


        e.Graphics.DrawString("Code check results.", pf10CB, Brushes.Black, i1, y) : y += hC
        If mS.IsEqualAngle Then
            e.Graphics.DrawString("H1. Singly symmetric member", pf10CR, Brushes.Black, i1, y)
        Else
            e.Graphics.DrawString("H2. Unsymmetric member", pf10CR, Brushes.Black, i1, y)
        End If
        y += hC

        ' c and f stay zero, so only the interaction sum a and the two shear ratios decide the
        ' verdict.
        a = 0.0 : c = 0.0
        f = 0.0

        If mS.IsEqualAngle Then
            ' mIR(1) is compared with 0.2 to choose the equation. For example, ratios 0.4, 0.3,
            ' 0.2 print H1-1a = 0.90. Ratios 0.1, 0.3, 0.2 halve the first term and print H1-1b =
            ' 0.05 + 0.3 + 0.2 = 0.55.
            If mIR(1) >= 0.2 Then
                a = mIR(1) + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1a)", pf10CR, Brushes.Black, i1, y) : e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", pf10CR, Brushes.Black, i4, y)
                e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", pf10CR, Brushes.Black, i5, y)
                e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", pf10CR, Brushes.Black, i6, y) : e.Graphics.DrawString(Format(a, "#0.00"), pf10CR, Brushes.Black, i7, y)
            Else
                a = mIR(1) / 2 + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1b)", pf10CR, Brushes.Black, i1, y)
                e.Graphics.DrawString(Format(mIR(1) / 2, "#0.00") & " + ", pf10CR, Brushes.Black, i4, y)
                e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", pf10CR, Brushes.Black, i5, y)
                e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", pf10CR, Brushes.Black, i6, y) : e.Graphics.DrawString(Format(a, "#0.00"), pf10CR, Brushes.Black, i7, y)
            End If
            y += hC
        Else
            ' Unequal angles always add all three ratios, with no threshold.
            a = mIR(1) + mIR(2) + mIR(3)
            e.Graphics.DrawString("(H2-1)", pf10CR, Brushes.Black, i1, y)
            e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", pf10CR, Brushes.Black, i4, y)
            e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", pf10CR, Brushes.Black, i5, y)
            e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", pf10CR, Brushes.Black, i6, y) : e.Graphics.DrawString(Format(a, "#0.00"), pf10CR, Brushes.Black, i7, y)
            y += hC
        End If

        y += hC
        e.Graphics.DrawString("Shear", pf10CR, Brushes.Black, i1, y) : y += hC
        e.Graphics.DrawString(" On short leg", pf10CR, Brushes.Black, i1, y)
        ' Shear ratios come from mIR(10) for the short leg and mIR(11) for the long leg.
        e.Graphics.DrawString("fvrx /Fvcx   = ", pf10CR, Brushes.Black, i4, y)
        e.Graphics.DrawString(Format(mIR(10), "#0.00"), pf10CR, Brushes.Black, i7, y)
        y += hC
        e.Graphics.DrawString(" On long leg", pf10CR, Brushes.Black, i1, y)
        e.Graphics.DrawString("fvry /Fvcy   = ", pf10CR, Brushes.Black, i4, y)
        e.Graphics.DrawString(Format(mIR(11), "#0.00"), pf10CR, Brushes.Black, i7, y)
        y += 3.0F * hC


        ' The section passes only if every ratio is at most 1, so exactly 1.00 passes. For
        ' example, a sum of 0.90 with shears of 0.5 passes, but any shear of 1.01 fails.
        If (a <= 1) And (c <= 1) And (f <= 1) And mIR(10) <= 1 And mIR(11) <= 1 Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.ID, pf10CU, Brushes.Black, i4, y)
        Else
            e.Graphics.DrawString("Section FAILS", pf10CB, Brushes.Black, i4, y)
        End If
        y += hC
        ' Only the fonts are released; hC was already taken from them, so it stays valid.
        pf10CR.Dispose() : pf10CB.Dispose() : pf10CU.Dispose()


    End Sub

#End Region

#End Region

End Class
End Namespace
