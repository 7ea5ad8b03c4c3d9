' Builds the single-angle section to be checked and prints a one-page calculation sheet for it.
' CreateSection fills the form-level section object mS, either from dimensions typed by the user
' or from a catalog lookup, and both branches finish by marking mS.Units as "inch". PrintOutput
' asks for a printer, attaches Print_Output to the PrintPage event and then either previews or
' prints. Print_Output draws the loads, member input and section properties, then hands the
' running Y position to PrintCodeCheck by reference, and finally draws the section picture and
' footer. Printing only reads form state (mS, mA, mIR, mUnits and the load fields), so those must
' already hold computed results.
Option Explicit On
Option Strict On


Namespace AISC_360_16_10
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replaces mS with a new section object on every call, so no value from a previously selected
    ''' section survives.
    ''' </summary>
    Private Sub CreateSection()
        '-------------------------------------------------------------------------------
        'creates an angle section either from user defined values or
        'from the drop down list
        '-------------------------------------------------------------------------------

        mS = New cSectionAngle              'create a new angle section
        Dim SectionID As String             'section identifier for display
        ' With "US" the typed values are used as they are; with "UK" they are divided by 25.4, so
        ' 254 typed becomes 10. Any other mUnits value leaves k at its default of 0, which makes
        ' all three dimensions 0.
        Dim k As Single                     'conversion factor

        If mIsUserSection Then          'converting units if needed

            Select Case mUnits
                Case "US" : k = 1
                Case "UK" : k = 1 / 25.4F
            End Select

            ' Val reads only the leading numeric part of the text, so "150mm" gives 150 and text
            ' with no leading number gives 0.
            mS.Depth = CSng(Val(txtUserData_0.Text) * k)            'depth
            mS.Breadth = CSng(Val(txtUserData_1.Text) * k)            'width
            mS.thickness = CSng(Val(txtUserData_2.Text) * k)     'thickness


            mS.SetProperties()

            'create a section identifier, this must be unique
            SectionID = txtUserData_0.Text & "x" & Val(txtUserData_1.Text) & "x" & Val(txtUserData_2.Text) & " RSA"
            ' The identifier uses the numbers as typed, before conversion. For example, inputs
            ' 150, 100 and 10 give "150x100x10 RSA" even though the stored dimensions are in
            ' inches.
            mS.ID = SectionID
            lblSection.Text = SectionID
            ' The dimensions were already scaled by k above, so the section is tagged as inches
            ' whatever units were typed.
            mS.Units = "inch"           'for user section make into special case. could be kg/mm or kip/in

        Else        'get section from drop down list

            ' If the lookup throws, the error is shown and mS stays the empty section created at
            ' the top, and the steps below still run on it.
            Try
                'get the section details from the section data module
                'this depends on the name of the module containing the section data
                mS = modAngleSectionPropertiesData.SectionByID(lstSections.SelectedItem.ToString)
            Catch ex As Exception
                MsgBox(lstSections.SelectedItem.ToString.Trim & vbNewLine & ex.ToString)
            End Try

            'convert to inch units if necessary - use the conversion to mm to avoid small errors
            If mS.Units <> "inch" Then mS.ConvertUnits("mm_in")
            ' Any catalog section not in inches is converted with "mm_in" and then tagged "inch".
            ' From here on, mS is in inches on both paths.
            mS.Units = "inch"
            lblSection.Text = mS.ID
        End If


    End Sub
#Region "print"
    ''' <summary>
    ''' Creates a new PrintDocument on each call. The caller chooses between an on-screen preview
    ''' and direct printing.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim pd1 As New System.Drawing.Printing.PrintDocument

        ' StandardPrintController prints without the default progress dialog that PrintDocument
        ' would otherwise show.
        pd1.PrintController = New System.Drawing.Printing.StandardPrintController()
        ' Cancelling the printer dialog returns before any handler is attached, so nothing is
        ' printed or previewed.
        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            pd1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch (left, right, top, bottom), so the left margin
            ' is 0.4 inch and the others are 0.1 inch.
            pd1.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 10, 10)
            pd1.OriginAtMargins = True          'sets the origin to include the margins
        Else
            pd1 = Nothing
            Exit Sub
        End If

        ' The handler is attached only for this document's lifetime and detached once the preview
        ' or print call returns.
        AddHandler pd1.PrintPage, AddressOf Print_Output

        ' Either preview or print the document.

        If IsPrintPreview Then
            PrintPreviewDialog1.Document = pd1
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' ShowDialog blocks until the preview closes. The preview raises PrintPage itself to
            ' render the page.
            PrintPreviewDialog1.ShowDialog()
        Else
            pd1.Print()
        End If
        ' The handler is removed after the blocking preview or print, so the document keeps no
        ' reference to this form's handler.
        RemoveHandler pd1.PrintPage, AddressOf Print_Output

    End Sub
    ''' <summary>
    ''' Draws exactly one page, because e.HasMorePages is never set. The content runs top to bottom
    ''' with Y advanced in multiples of the 10-point line height.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '-------------------------------------------------------------------------------
        'set up the page
        '-------------------------------------------------------------------------------


        Dim Line1 As Single                     'height of one line of text - used to space the lines
        Dim pFont10 As Font                 'courier new 10
        Dim pFont10B As Font                'courier new 10 bold
        Dim pFont12 As Font                 'courier new 12
        Dim KeepTogetherText As String
        Dim Y As Single                         'y coordinate for current line of text
        Dim pHeight12 As Single             'height of 12 point text

        Dim Lunit As String = "in"
        Dim Aunit As String = "in2"
        Dim Sunit As String = "in3"
        Dim Iunit As String = "in4"
        Dim Fyunit As String = " ksi"
        Dim weight As String            'weight per m of section

        ' The shared header routine draws the sheet header. When it returns False the handler
        ' exits and draws no body. Otherwise the body starts at Y = 180, below the header.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            Y = 180
        Else : Exit Sub
        End If

        'get dhe section area property - choose correct units
        If mUnits = "UK" Then
            Lunit = "mm"
            Aunit = "mm2"
            Sunit = "mm3"
            Iunit = "mm4"
            Fyunit = " MPa"
            'area in m2 times density of steel = weight in kg/m
            weight = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"
        Else
            'convert to lb/ft =  area in feet2 * conversion factor to lb/ft3
            weight = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If

        'set tab stops
        ' we'll have tabs every 1/10 of the page width
        Dim iTabWidth As Integer = CInt(e.MarginBounds.Width / 10)
        ' There are ten stops, each a tenth of the margin width past the left margin. For example,
        ' with MarginBounds.X = 40 and width 750, the stops are 115, 190, … 790, and the last
        ' falls on the right margin edge.
        Dim tabStops(9) As Single
        Dim x As Integer = e.MarginBounds.X
        Dim j As Integer
        For j = 0 To 9
            tabStops(j) = CSng(x + (j + 1) * iTabWidth)
        Next j

        pFont10 = New Font("Courier New", 10, FontStyle.Regular)
        pFont10B = New Font("Courier New", 10, FontStyle.Bold)
        pFont12 = New Font("Courier New", 12, FontStyle.Regular)

        ' The 12-point height is used only to lift the larger theta symbol so it lines up with the
        ' 10-point text.
        pHeight12 = pFont12.GetHeight(e.Graphics)

        Line1 = pFont10.GetHeight(e.Graphics)

        ' mDesignMethod is appended to the title, so the heading shows the chosen design method
        ' alongside the code name.
        e.Graphics.DrawString("Code check single angle to AISC 360-16 " & mDesignMethod, pFont10B, Brushes.Black, x, Y)
        Y = Y + 2 * Line1
        e.Graphics.DrawString("Design loads", pFont10B, Brushes.Black, x, Y)
        ' The unit captions sit over the load columns at tabStops(1) and tabStops(5), matching the
        ' left and right columns drawn below.
        If mUnits = "UK" Then
            e.Graphics.DrawString("kN", pFont10, Brushes.Black, tabStops(1), Y)
            e.Graphics.DrawString("kN-m", pFont10, Brushes.Black, tabStops(5), Y)
        Else
            e.Graphics.DrawString("kip", pFont10, Brushes.Black, tabStops(1), Y)
            e.Graphics.DrawString("kip-in", pFont10, Brushes.Black, tabStops(5), Y)
        End If
        Y = Y + Line1
        e.Graphics.DrawString("Axial load    (Pr) = " & Format(mPax, "##,##0.00"), pFont10, Brushes.Black, x, Y)
        e.Graphics.DrawString("Moment x-x (Mrx) = " & Format(mMxx, "##,##0.00"), pFont10, Brushes.Black, tabStops(4), Y)
        Y = Y + Line1
        e.Graphics.DrawString("(short leg)  (Vrx) = " & Format(mFvv_X, "##,##0.00"), pFont10, Brushes.Black, x, Y)
        e.Graphics.DrawString("Moment y-y (Mry) = " & Format(mMyy, "##,##0.00"), pFont10, Brushes.Black, tabStops(4), Y)
        Y = Y + Line1
        e.Graphics.DrawString("(long leg)   (Vry) = " & Format(mFvv_Y, "##,##0.00"), pFont10, Brushes.Black, x, Y)
        e.Graphics.DrawString("Torsion    (Mrt) = " & Format(mMtorsion, "##,##0.00"), pFont10, Brushes.Black, tabStops(4), Y)
        Y = Y + 2 * Line1

        'resolution of moment at angle theta
        If mA.UsingGeometricAxes Then
            KeepTogetherText = "Angle is checked (F10) using geometric axes."
            e.Graphics.DrawString(KeepTogetherText, pFont10, Brushes.Black, x, Y)
        Else        'printing resolution of moments
            ' The run of spaces leaves a gap before "=" where the theta symbol is drawn at
            ' tabStops(5). theta is stored in radians, so 0.4 is printed as "22.92 deg."
            KeepTogetherText = "Moments resolved about principal axes (F10).             = " & Format(mS.theta * 180 / Math.PI, "0.00 deg.")
            e.Graphics.DrawString(KeepTogetherText, pFont10, Brushes.Black, x, Y)
            ' Moves the 12-point symbol up by 15% of its own height so it sits level with the
            ' surrounding 10-point line.
            Dim YY As Single = CSng(Y - 0.15 * pHeight12)
            e.Graphics.DrawString(mchrTheta, pFont12, Brushes.Black, tabStops(5), YY)
            Y = Y + Line1
            e.Graphics.DrawString("Mrw = " & Format(mA.Muu, "##,##0.00"), pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString("Mrz = " & Format(mA.Mvv, "##,##0.00"), pFont10, Brushes.Black, tabStops(3), Y)
        End If
        Y = Y + 2 * Line1

        e.Graphics.DrawString("Member input", pFont10B, Brushes.Black, x, Y)
        Y = Y + Line1
        ' Case "a" or "b" prints the working-point length mE5_L1, and case "c" prints mE5_L2. Any
        ' other value leaves this part blank, but the F10 values below are still printed on the
        ' same line.
        If mE5_case = "a" Then
            e.Graphics.DrawString("E5.(a)  L wp-wp = " & mE5_L1, pFont10, Brushes.Black, x, Y)
        ElseIf mE5_case = "b" Then
            e.Graphics.DrawString("E5.(b)  L wp-wp = " & mE5_L1, pFont10, Brushes.Black, x, Y)
        ElseIf mE5_case = "c" Then
            e.Graphics.DrawString("E5.  Lc.z = " & mE5_L2, pFont10, Brushes.Black, x, Y)
        End If

        e.Graphics.DrawString("F10.2.  Cb = " & CStr(mF10_Cb), pFont10, Brushes.Black, tabStops(2), Y)
        e.Graphics.DrawString("F10.2.  Lb = " & CStr(mF10_L), pFont10, Brushes.Black, tabStops(5), Y)

        ' Warns whenever a case other than "c" is chosen and either bending moment is nonzero,
        ' whatever its sign.
        If mE5_case <> "c" And (Math.Abs(mMxx) > 0 Or Math.Abs(mMyy) > 0) Then
            Y = Y + 2 * Line1
            e.Graphics.DrawString("WARNING. E5.(a) or (b) selected but moments are applied. Limit of E5.0 (3) exceeded", pFont10, Brushes.Black, x, Y)
        End If

        Y = Y + 2 * Line1
        e.Graphics.DrawString("Section data", pFont10B, Brushes.Black, x, Y)
        Y = Y + Line1

        ' A user-defined yield stress is printed without a grade. Otherwise the grade sits at
        ' tabStops(3) and Fy moves to tabStops(5).
        If mIsUserFy Then       'user defined yield stress
            e.Graphics.DrawString(mS.ID, pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " " & Fyunit, pFont10, Brushes.Black, tabStops(3), Y)
        Else        'yield stress from metal grade unless N/A for RHS
            e.Graphics.DrawString(mS.ID, pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString("Grade " & mGrade, pFont10, Brushes.Black, tabStops(3), Y)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " " & Fyunit, pFont10, Brushes.Black, tabStops(5), Y)
        End If
        Y = Y + Line1

        e.Graphics.DrawString("D    = " & Format(mS.Depth, "0.00"), pFont10, Brushes.Black, x, Y)
        e.Graphics.DrawString("B  = " & Format(mS.Breadth, "0.00"), pFont10, Brushes.Black, tabStops(1), Y)
        e.Graphics.DrawString("tw = " & Format(mS.thickness, "0.00"), pFont10, Brushes.Black, tabStops(3), Y)
        e.Graphics.DrawString("Area = " & Format(mS.Area, "#,0.000") & "   " & Aunit, pFont10, Brushes.Black, tabStops(5), Y)
        Y = Y + Line1

        e.Graphics.DrawString("Points", pFont10, Brushes.Black, x, Y)
        e.Graphics.DrawString("1", pFont10, Brushes.Black, tabStops(1), Y)
        e.Graphics.DrawString("2", pFont10, Brushes.Black, tabStops(3), Y)
        Y = Y + Line1

        e.Graphics.DrawString("Sx", pFont10, Brushes.Black, x, Y)
        ' In UK units the section moduli get one decimal place and in US units three, because the
        ' same properties are numerically far larger in mm3.
        If mUnits = "UK" Then
            e.Graphics.DrawString(Format(mS.Zxx1, "#,0.0"), pFont10, Brushes.Black, tabStops(1), Y)
            e.Graphics.DrawString(Format(mS.Zxx2, "#,0.0"), pFont10, Brushes.Black, tabStops(3), Y)
        Else
            e.Graphics.DrawString(Format(mS.Zxx1, "#,0.000"), pFont10, Brushes.Black, tabStops(1), Y)
            e.Graphics.DrawString(Format(mS.Zxx2, "#,0.000"), pFont10, Brushes.Black, tabStops(3), Y)
        End If
        e.Graphics.DrawString(Sunit, pFont10, Brushes.Black, tabStops(6), Y)
        Y = Y + Line1


        e.Graphics.DrawString("Sy", pFont10, Brushes.Black, x, Y)
        If mUnits = "UK" Then
            e.Graphics.DrawString(Format(mS.Zyy1, "#,0.0"), pFont10, Brushes.Black, tabStops(1), Y)
            e.Graphics.DrawString(Format(mS.Zyy2, "#,0.0"), pFont10, Brushes.Black, tabStops(3), Y)
        Else
            e.Graphics.DrawString(Format(mS.Zyy1, "#,0.000"), pFont10, Brushes.Black, tabStops(1), Y)
            e.Graphics.DrawString(Format(mS.Zyy2, "#,0.000"), pFont10, Brushes.Black, tabStops(3), Y)
        End If
        e.Graphics.DrawString(Sunit, pFont10, Brushes.Black, tabStops(6), Y)
        Y = Y + 2 * Line1

        ' The geometric-axes check prints Ix, Iy, rx and ry. The principal-axes check prints the
        ' w/z properties instead, plus section moduli at up to three points.
        If mA.UsingGeometricAxes Then

            e.Graphics.DrawString("Ix   = " & Format(mS.Ixx, "0.000"), pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString("Iy  = " & Format(mS.Iyy, "0.000") & "    " & Iunit, pFont10, Brushes.Black, tabStops(3), Y)
            Y = Y + Line1

            e.Graphics.DrawString("rx   = " & Format(mS.rxx, "0.00"), pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString("ry  = " & Format(mS.ryy, "0.00") & "    " & Lunit, pFont10, Brushes.Black, tabStops(3), Y)
            Y = Y + 2 * Line1
        Else
            e.Graphics.DrawString("Iw   = " & Format(mS.Iuu, "0.000"), pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString("Iz  = " & Format(mS.Ivv, "0.000"), pFont10, Brushes.Black, tabStops(3), Y)
            e.Graphics.DrawString(Iunit, pFont10, Brushes.Black, tabStops(6), Y)
            Y = Y + Line1

            e.Graphics.DrawString("rw   = " & Format(mS.ruu, "0.00"), pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString("rz  = " & Format(mS.rvv, "0.00"), pFont10, Brushes.Black, tabStops(3), Y)
            e.Graphics.DrawString(Lunit, pFont10, Brushes.Black, tabStops(6), Y)
            Y = Y + Line1
            If mE5_case = "c" Then
                ' The slenderness ratio is shown only for case "c", the only case whose length
                ' mE5_L2 is printed above.
                e.Graphics.DrawString("Lz/rz = " & Format(mE5_L2 / mS.rvv, "0.00"), pFont10, Brushes.Black, tabStops(3), Y)
            End If
            Y = Y + 2 * Line1

            e.Graphics.DrawString("Points", pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString("1", pFont10, Brushes.Black, tabStops(1), Y)
            e.Graphics.DrawString("2", pFont10, Brushes.Black, tabStops(3), Y)
            e.Graphics.DrawString("3", pFont10, Brushes.Black, tabStops(5), Y)
            Y = Y + Line1

            ' For an equal angle only two Sw values are printed, and "N.A." fills the third
            ' point's column. The unit still goes at tabStops(7) so the columns line up with the
            ' unequal-angle row.
            If mS.IsEqualAngle Then
                e.Graphics.DrawString("Sw", pFont10, Brushes.Black, x, Y)
                e.Graphics.DrawString(Format(mS.Zuu1, "#,0.000"), pFont10, Brushes.Black, tabStops(1), Y)
                e.Graphics.DrawString(Format(mS.Zuu2, "#,0.000"), pFont10, Brushes.Black, tabStops(3), Y)
                e.Graphics.DrawString("N.A.", pFont10, Brushes.Black, tabStops(5), Y)
                e.Graphics.DrawString(Sunit, pFont10, Brushes.Black, tabStops(7), Y)
            Else
                e.Graphics.DrawString("Sw", pFont10, Brushes.Black, x, Y)
                e.Graphics.DrawString(Format(mS.Zuu1, "#,0.000"), pFont10, Brushes.Black, tabStops(1), Y)
                e.Graphics.DrawString(Format(mS.Zuu2, "#,0.000"), pFont10, Brushes.Black, tabStops(3), Y)
                e.Graphics.DrawString(Format(mS.Zuu3, "#,0.000"), pFont10, Brushes.Black, tabStops(5), Y)
                e.Graphics.DrawString(Sunit, pFont10, Brushes.Black, tabStops(7), Y)
            End If
            Y = Y + Line1

            e.Graphics.DrawString("Sz", pFont10, Brushes.Black, x, Y)
            e.Graphics.DrawString(Format(mS.Zvv1, "#,0.000"), pFont10, Brushes.Black, tabStops(1), Y)
            e.Graphics.DrawString(Format(mS.Zvv2, "#,0.000"), pFont10, Brushes.Black, tabStops(3), Y)
            e.Graphics.DrawString(Format(mS.Zvv3, "#,0.000"), pFont10, Brushes.Black, tabStops(5), Y)
            e.Graphics.DrawString(Sunit, pFont10, Brushes.Black, tabStops(7), Y)
            Y = Y + 2 * Line1
        End If

        ' Y is passed by reference, so after this call Y sits below the code-check results, and
        ' the picture is placed under them.
        PrintCodeCheck(Y, e)

        'drawing the section
        Y = Y + 2 * Line1
        ' The section picture is drawn at its own size, with its top-left corner at tabStops(4)
        ' and the current Y.
        e.Graphics.DrawImage(Me.picSection.Image, tabStops(4), Y)

        'page footer
        Y = e.MarginBounds.Bottom - 4 * Line1
        ' The footer is positioned upward from the bottom margin, so its place does not depend on
        ' how far the body reached.
        e.Graphics.DrawString(General1.Footer1, pFont10, Brushes.Black, x, Y)
        Y = Y + Line1

        e.Graphics.DrawString(General1.Footer2, pFont10, Brushes.Black, x, Y)
        Y = Y + Line1
        e.Graphics.DrawString(General1.Footer3, pFont10, Brushes.Black, x, Y)

        ' The fonts are created fresh on each page call and disposed here, once all drawing that
        ' uses them is done.
        pFont10.Dispose()
        pFont10B.Dispose()
        pFont12.Dispose()

    End Sub
    ''' <summary>
    ''' Continues the sheet at the caller's Y and leaves Y on the line after the verdict. The tab
    ''' stops are computed the same way as in Print_Output, so the columns match.
    ''' </summary>
    Private Sub PrintCodeCheck(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' we'll have tabs every 1/10 of the page width
        Dim iTabWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim tabStops(9) As Single
        Dim x As Integer = e.MarginBounds.X
        Dim j As Integer
        For j = 0 To 9
            tabStops(j) = CSng(x + (j + 1) * iTabWidth)
        Next j

        Dim pFont10 As Font
        Dim pFont10B As Font                'courier new 10 bold
        Dim pFont10Bu As Font                'courier new 10 bold underlined
        Dim Line1 As Single         'Height of one line of text in points
        Dim KeepTogetherText As String
        Dim KL, MX, MY As Double
        Dim Pc_C, Pc_T As Double
        Dim fc_C, fc_T As Double

        Pc_C = mA.Pc_C
        Pc_T = mA.Pc_T
        If mUnits = "UK" Then
            fc_C = Pc_C * 1000 / mS.Area
            fc_T = Pc_T * 1000 / mS.Area
        Else
            fc_C = Pc_C / mS.Area
            fc_T = Pc_T / mS.Area
        End If

        pFont10 = New Font("Courier New", 10, FontStyle.Regular)
        pFont10B = New Font("Courier New", 10, FontStyle.Bold)
        pFont10Bu = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Line1 = pFont10.GetHeight(e.Graphics)

        ' Any mDesignMethod other than "LRFD" is labelled ASD.
        If mDesignMethod = "LRFD" Then
            e.Graphics.DrawString("Available strengths   (LRFD)", pFont10B, Brushes.Black, x, y)
        Else
            e.Graphics.DrawString("Available strengths   (ASD)", pFont10B, Brushes.Black, x, y)
        End If
        y = y + Line1

        ' The capacities are printed as stored in mA, with no unit label on these lines.
        KeepTogetherText = "Pc(c) = " & Format(mA.Pc_C, "0.0")
        e.Graphics.DrawString(KeepTogetherText, pFont10, Brushes.Black, x, y)
        KeepTogetherText = "Pc(t) = " & Format(mA.Pc_T, "0.0")
        e.Graphics.DrawString(KeepTogetherText, pFont10, Brushes.Black, tabStops(3), y)
        y = y + Line1

        KeepTogetherText = "Mcw = " & mA.Mcw.ToString("0.00")
        e.Graphics.DrawString(KeepTogetherText, pFont10, Brushes.Black, x, y)
        KeepTogetherText = "Mcz = " & mA.Mcz.ToString("0.00")
        e.Graphics.DrawString(KeepTogetherText, pFont10, Brushes.Black, tabStops(3), y)

        y = y + 2 * Line1
        e.Graphics.DrawString("Code check results.", pFont10B, Brushes.Black, x, y)

        y = y + Line1

        ' IsEqualAngle chooses the heading: H1 for an equal angle and H2 for an unequal one. The
        ' same test picks the interaction formula below.
        If mS.IsEqualAngle Then         'singly symmetric member
            e.Graphics.DrawString("H1. Singly symmetric member", pFont10, Brushes.Black, x, y)
        Else                    'unsymmetric member
            e.Graphics.DrawString("H2. Unsymmetric member", pFont10, Brushes.Black, x, y)
        End If

        y = y + Line1

        ' MX and MY are set to 0 and never changed, so their terms in the final pass test always
        ' hold. The verdict then rests on KL and the two shear ratios.
        KL = 0
        MX = 0
        MY = 0
        If mS.IsEqualAngle Then
            ' The first ratio decides the formula. For ratios 0.30, 0.40 and 0.20 it is at least
            ' 0.2, so (H1-1a) sums them to 0.90. For 0.15, 0.40 and 0.20, (H1-1b) halves the first
            ' term, giving 0.075 + 0.40 + 0.20 = 0.675.
            If mIR(1) >= 0.2 Then
                KL = mIR(1) + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1a)", pFont10, Brushes.Black, x, y)
                e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", pFont10, Brushes.Black, tabStops(2), y)
                e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", pFont10, Brushes.Black, tabStops(3), y)
                e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", pFont10, Brushes.Black, tabStops(4), y)
                e.Graphics.DrawString(Format(KL, "#0.00"), pFont10, Brushes.Black, tabStops(5), y)
            Else
                KL = mIR(1) / 2 + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1b)", pFont10, Brushes.Black, x, y)
                e.Graphics.DrawString(Format(mIR(1) / 2, "#0.00") & " + ", pFont10, Brushes.Black, tabStops(2), y)
                e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", pFont10, Brushes.Black, tabStops(3), y)
                e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", pFont10, Brushes.Black, tabStops(4), y)
                e.Graphics.DrawString(Format(KL, "#0.00"), pFont10, Brushes.Black, tabStops(5), y)
            End If
            y = y + Line1
        Else        'unsymmetric angle
            ' For an unequal angle the three ratios are summed with no threshold test. For
            ' example, 0.15, 0.40 and 0.20 give 0.75.
            KL = mIR(1) + mIR(2) + mIR(3)
            e.Graphics.DrawString("(H2-1)", pFont10, Brushes.Black, x, y)
            e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", pFont10, Brushes.Black, tabStops(2), y)
            e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", pFont10, Brushes.Black, tabStops(3), y)
            e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", pFont10, Brushes.Black, tabStops(4), y)
            e.Graphics.DrawString(Format(KL, "#0.00"), pFont10, Brushes.Black, tabStops(5), y)
            y = y + Line1
        End If

        y = y + Line1
        ' The shear ratios for the short and long legs come from mIR(10) and mIR(11), so the loads
        ' and capacities behind them must already be in mIR.
        e.Graphics.DrawString("Shear", pFont10, Brushes.Black, x, y)
        y = y + Line1
        e.Graphics.DrawString(" On short leg", pFont10, Brushes.Black, x, y)
        e.Graphics.DrawString("fvrx /Fvcx   = ", pFont10, Brushes.Black, tabStops(2), y)
        e.Graphics.DrawString(Format(mIR(10), "#0.00"), pFont10, Brushes.Black, tabStops(5), y)
        y = y + Line1
        e.Graphics.DrawString(" On long leg", pFont10, Brushes.Black, x, y)
        e.Graphics.DrawString("fvry /Fvcy   = ", pFont10, Brushes.Black, tabStops(2), y)
        e.Graphics.DrawString(Format(mIR(11), "#0.00"), pFont10, Brushes.Black, tabStops(5), y)

        y = y + 3 * Line1
        ' The section passes only when the interaction sum and both shear ratios are each at most
        ' 1. For example, a sum of 0.675 with shear ratios of 0.30 and 0.50 passes, while a sum of
        ' 1.01 fails even if the shear is low.
        If KL <= 1 And MX <= 1 And MY <= 1 And mIR(10) <= 1 And mIR(11) <= 1 Then
            ' A pass is drawn bold and underlined with the section identifier, and a failure is
            ' drawn bold without it.
            e.Graphics.DrawString("Section O.K.    use  " & mS.ID, pFont10Bu, Brushes.Black, tabStops(2), y)
        Else
            e.Graphics.DrawString("Section FAILS", pFont10B, Brushes.Black, tabStops(2), y)
        End If
        y = y + Line1

        ' The three fonts belong to this call and are disposed before returning, since the caller
        ' uses its own font objects.
        pFont10.Dispose()
        pFont10B.Dispose()
        pFont10Bu.Dispose()
    End Sub

#End Region

End Class
End Namespace
