' Turns text box entries into stored values in internal units (N, N-mm and lengths for "UK"; kips,
' kip-in and inches otherwise), relabels the form for the chosen units and design method, and
' draws a one-page torsion calc sheet. PrintOutput asks for a printer, hooks Print_Output to the
' PrintPage event, then either previews or prints. Print_Output draws the header and title, then
' calls PrintDesignLoads and then PrintSectionData, passing y ByRef so each block starts where the
' previous one stopped, and pins the footer to the page bottom. The input and print code share the
' form-level fields such as mLoadUnits, mTorque, mLb, mS and the check point collections, so
' printed figures are the stored values divided back out by each printer's own unit factors.
' Print_Output never sets HasMorePages, so each print job is one page.
Imports System.Drawing.Printing

Namespace AISC_360_16_10
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    '  Variable to stop multiple calls of the Leave event when MsgBox is used.
    '
    '
    '
    '
    '
    '

    '
    Private Sub InputTextChanged(ByVal Index As Short)
        'Fires when underlying control value changes. Gets the value from the actual control and put it in the module variables.

        Dim Length_Factor As Double             'to handle switching from feet to metres
        Dim Moment_Factor As Double             'to handle switching from kip-ft to KNm
        Dim Shear_Factor As Double             'to handle switching from kips to KN

        ' Returning here keeps values the form itself writes into the text boxes during set-up
        ' from being copied back into the module variables.
        If IsInitialising Then Exit Sub 'we have an event from caused by setting input values up in this class

        ' The test is case-sensitive and only an exact "UK" selects metric; any other value,
        ' including "uk", falls to the imperial factors.
        If mLoadUnits = "UK" Then
            Length_Factor = 1.0#        'to store values in metres; input in metres
            Shear_Factor = 1000.0#      'to store values in N; input in kN
            Moment_Factor = 1000000.0#  'to store values in N-mm

        Else 'US Imperial units
            Length_Factor = 12.0#       'to store values in inches; input in feet
            Shear_Factor = 1.0#         'to store values in kips; input in kips
            Moment_Factor = 12.0        'to store values in kip-in; input in kip-ft
        End If

        ' Index names the control that changed, and only that one value is re-read. Val reads the
        ' leading numeric part of the text with "." as the decimal point and gives 0 for text that
        ' does not start with a number, so a blank box stores 0.
        Select Case Index
            Case 0
                ' Cb is a plain factor, so it is stored without any unit scaling.
                mCb = Val(txtInput_0.Text)

            Case 1
                ' Example: 25 kNm under "UK" is stored as 25 * 1,000,000 = 25,000,000 N-mm; 10
                ' kip-ft under US is stored as 10 * 12 = 120 kip-in.
                mTorque = Val(txtTorque.Text) * Moment_Factor

            Case 2
                ' US example: 5 ft is stored as 5 * 12 = 60 in. Under "UK" the factor is 1, so the
                ' typed number is stored unchanged.
                mZtorque = Val(txtAlphaL.Text) * Length_Factor

            Case 3
                ' Lb is scaled the same way as the other lengths. PrintSectionData later
                ' multiplies it by its own Length_Factor to print it.
                mLb = Val(txt_Lb_LTB.Text) * Length_Factor


            Case 4
                ' Span length feeds the "distance" line that PrintDesignLoads prints for load
                ' cases 1 and 7.
                mSpanTorsion = Val(txtSpan.Text) * Length_Factor

            Case 5

            Case 6

            Case 7

            Case 8

            Case 9

            Case 10
        End Select

    End Sub
    Private Sub SetScreenForDesignMethod()
        'We are using labels as buttons so we need to do our own highlights

        Select Case mDesignMethod
            ' The window title, the menu caption and the warning label all switch between the phi
            ' and omega symbols, so one label serves both methods.
            Case "LRFD"
                mTitle = "AISC 360-16 Torsion I [ (LRFD) "
                Me.Text = mTitle
                mnuFactors.Text = "Set " & mchrPhi
                ' The label is shown only when the flag for the current method is set. A
                ' nonstandard omega does not show it while LRFD is selected, and the reverse holds
                ' for ASD.
                If mPhiNonstandard Then
                    lblPhiNonstandard.Visible = True
                Else
                    lblPhiNonstandard.Visible = False
                End If
                lblPhiNonstandard.Text = mchrPhi & " changed"
                ToolTip1.SetToolTip(Me.lblPhiNonstandard, "Warning: One or more " & mchrPhi & " values are not their AISC 360 value ")

            Case "ASD"
                mTitle = "AISC 360-16 Torsion I [ (ASD) "
                Me.Text = mTitle
                mnuFactors.Text = "Set " & mchrOmega
                If mOmegaNonstandard Then
                    lblPhiNonstandard.Visible = True
                Else
                    lblPhiNonstandard.Visible = False
                End If
                lblPhiNonstandard.Text = mchrOmega & " changed"
                ToolTip1.SetToolTip(Me.lblPhiNonstandard, "Warning: One or more " & mchrOmega & " values are not their AISC 360 value ")

            ' Any value other than "LRFD" or "ASD" shows this message and leaves the title, menu
            ' and label as they were.
            Case Else
                MsgBox("Fall through in SetScreenForDesignMethod")
        End Select
    End Sub
    Private Sub SetScreenForUnits()
        'Changes labels to Imperial and metric units

        Select Case UCase(mLoadUnits)
            Case "US"
                lbl_Fy_set.Text = "Specify Fy yourself   (ksi)"
                lblGeneral_7.Text = "Effective lengths  (feet)"
                lblAlphaL.Text = mchrAlpha & ".L  ft"
                lbl_L.Text = "L  ft"
                lblTorque.Text = "T  kip-ft"

                ' Grid column headers are set here as well, so they keep the same units as the
                ' input labels.
                dgvFlexPoints.Columns(0).HeaderText = "Z   ft"
                dgvFlexPoints.Columns(1).HeaderText = "Mr   kip - ft"
                dgvFlexPoints.Columns(2).HeaderText = "Vr   kip"
                dgvResults.Columns(0).HeaderText = "Z ft"
                dgvTop10.Columns(0).HeaderText = "Z ft"

            Case "UK"
                lbl_Fy_set.Text = "Specify Fy yourself   (MPa)"
                lblGeneral_7.Text = "Effective lengths  (mm)"
                lblAlphaL.Text = mchrAlpha & ".L  mm"
                lbl_L.Text = "L  mm"
                lblTorque.Text = "T  kNm"

                dgvFlexPoints.Columns(0).HeaderText = "Z   mm"
                dgvFlexPoints.Columns(1).HeaderText = "Mr   kNm"
                dgvFlexPoints.Columns(2).HeaderText = "Vr   kN"
                dgvResults.Columns(0).HeaderText = "Z mm"
                dgvTop10.Columns(0).HeaderText = "Z mm"

        End Select
    End Sub
    ''' <summary>
    ''' Builds a new PrintDocument on each call. Nothing is printed or previewed unless the print
    ''' dialog returns OK.
    ''' </summary>
    Private Sub PrintOutput(ByVal mIsPrintPreview As Boolean)
        ' This should pick up landscape- portrait orientation

        Dim thePrintDocument As New PrintDocument
        ' StandardPrintController prints without the page-progress dialog that PrintDocument
        ' otherwise shows.
        thePrintDocument.PrintController = New StandardPrintController

        'Show the print dialog with the print document.
        If dlgPrint.ShowDialog() = DialogResult.OK Then
            'If user clicks print then set the print setting and paper
            thePrintDocument.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName

            ' Margins are in hundredths of an inch in the order left, right, top, bottom, so this
            ' gives 0.40 in left and 0.10/0.15/0.10 in for the others. OriginAtMargins puts the
            ' graphics origin at the margin corner.
            thePrintDocument.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
            thePrintDocument.OriginAtMargins = True
        Else
            'otherwise just exit the events.
            thePrintDocument = Nothing
            ' On Cancel the method returns before the handler is attached, so Print_Output never
            ' runs.
            Exit Sub
        End If

        'Associate the print document with the print page event.
        AddHandler thePrintDocument.PrintPage, AddressOf Print_Output

        ' The preview dialog raises PrintPage itself to render the page, so the same Print_Output
        ' drawing serves both preview and print.
        If mIsPrintPreview Then
            dlgPrintPreview.Document = thePrintDocument
            dlgPrintPreview.UseAntiAlias = True 'use this to improve text rendering.
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            thePrintDocument.Print()
        End If

        'Remove the print document
        RemoveHandler thePrintDocument.PrintPage, AddressOf Print_Output

    End Sub
#Region "Print Code modules"
    ''' <summary>
    ''' PrintPage handler that lays out the whole sheet. It works on a grid of ten equal columns
    ''' across the margin width, with y as a running baseline that grows by one font line height per
    ''' row.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Do the work

        'Local variables
        Dim y As Single             ' used to track the last row printed on

        ' If the shared header routine returns False, nothing else is drawn on the page.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
        Else : Exit Sub
        End If
        ' Body text starts at a fixed y of 180 page units so it sits below the header area.
        y = 180

        Dim Column_Width As Integer
        ' Example: a margin width of 750 gives Column_Width = 75, so X4 = left_margin + 300. Every
        ' later column is a multiple of this width.
        Column_Width = CInt(e.MarginBounds.Width / 10)

        ' Set the left margin.
        Dim left_margin As Integer = e.MarginBounds.X
        Dim X1 As Single = left_margin + Column_Width
        Dim X2 As Single = left_margin + 2 * Column_Width
        Dim X3 As Single = left_margin + 3 * Column_Width
        Dim X4 As Single = left_margin + 4 * Column_Width
        Dim X5 As Single = left_margin + 5 * Column_Width
        Dim X6 As Single = left_margin + 6 * Column_Width
        Dim X7 As Single = left_margin + 7 * Column_Width
        Dim X8 As Single = left_margin + 8 * Column_Width
        Dim X9 As Single = left_margin + 9 * Column_Width
        'define fonts and pen
        Dim Arial10PlainFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim Arial10BoldFont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim LineHeight As Single = Arial10PlainFont.GetHeight(e.Graphics)
        Dim temp_string As String
        Dim mPrintPageBoundaries As SizeF = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'Body of  information to be printed.
        e.Graphics.DrawString("Design for Torsion to AISC H3.3", Arial10BoldFont, Brushes.Black, left_margin, y)
        e.Graphics.DrawString("Design method is " & mDesignMethod, Arial10PlainFont, Brushes.Black, X4, y)


        y += LineHeight

        'Loads and the load diagram
        Call PrintDesignLoads(e, y)

        ' Section properties
        Call PrintSectionData(e, y)

        y += 2 * LineHeight

        ' Print footer
        ' Set the top margin.
        y = e.MarginBounds.Bottom - 4 * LineHeight

        ' Write the report footer
        e.Graphics.DrawString(Footer1, Arial10PlainFont, Brushes.Black, left_margin, y)
        y += LineHeight
        e.Graphics.DrawString(Footer2, Arial10PlainFont, Brushes.Black, left_margin, y)
        y += LineHeight
        e.Graphics.DrawString(Footer3, Arial10PlainFont, Brushes.Black, left_margin, y)
        ' The fonts are created anew for each page and disposed here, because each helper makes
        ' and frees its own set.
        Arial10PlainFont.Dispose()
        Arial10BoldFont.Dispose()
    End Sub
    ''' <summary>
    ''' Prints the load case, the torque and the torque position in display units, then draws the
    ''' load diagram picture. It advances the caller's y by three lines.
    ''' </summary>
    Private Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'print design load and thenthe  span diagram

        Dim Column_Width As Integer
        Dim Length_Factor As Single         'in project units
        Dim Moment_Factor As Single         'Nm or kNm

        Column_Width = CInt(e.MarginBounds.Width / 10)

        ' Set the left margin.
        Dim left_margin As Integer = e.MarginBounds.X
        Dim X1 As Single = left_margin + Column_Width
        Dim X2 As Single = left_margin + 2 * Column_Width
        Dim X3 As Single = left_margin + 3 * Column_Width
        Dim X4 As Single = left_margin + 4 * Column_Width
        Dim X5 As Single = left_margin + 5 * Column_Width
        Dim X6 As Single = left_margin + 6 * Column_Width
        Dim X7 As Single = left_margin + 7 * Column_Width
        Dim X8 As Single = left_margin + 8 * Column_Width
        Dim X9 As Single = left_margin + 9 * Column_Width

        'define fonts and pen
        Dim Arial10PlainFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim Arial10BoldFont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim LineHeight As Single = Arial10PlainFont.GetHeight(e.Graphics)

        Dim mPrintPageBoundaries As SizeF = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim temp_string As String
        Dim UnitsLength As String           'ft or m
        Dim UnitsMoment As String           'kip-ft or kN-m
        Dim UnitsShear As String           'kips or kN

        ' Any value other than "UK" gets imperial labels. The factors undo the scaling that
        ' InputTextChanged applies on input.
        Select Case mLoadUnits
            Case "UK"
                UnitsLength = "m"
                UnitsShear = "kN"
                UnitsMoment = "kN-m"

                ' Example: a stored 25,000,000 N-mm * 1.0E-06 prints as 25.00 kN-m, and 120 kip-in
                ' * (1/12) prints as 10.00 kip-ft.
                Moment_Factor = 1.0E-06                 'to convert from N-mm to kN-m
                Length_Factor = 0.001                   'to convert from mm to m

            Case Else
                UnitsLength = "ft"
                UnitsShear = "kip"
                UnitsMoment = "kip-ft"

                Moment_Factor = 1.0 / 12.0              'to convert from kip-in to kip-ft
                Length_Factor = 1.0 / 12.0

        End Select


        ' Print we are doing torsion on I section    
        y += LineHeight
        e.Graphics.DrawString("The torsion design load is Case " & mLoadCase, Arial10PlainFont, Brushes.Black, left_margin, y)
        y += LineHeight

        ' Print the torque
        e.Graphics.DrawString("Torque  = " & (mTorque * Moment_Factor).ToString("##,##0.00") & " " & UnitsMoment, Arial10PlainFont, Brushes.Black, left_margin, y)

        ' The distance goes on the same line as the torque, at column X4. Cases 3 and 5 show
        ' mZtorque, cases 1 and 7 show the span, and other load cases show no distance.
        Select Case mLoadCase
            Case 3, 5
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mZtorque * Length_Factor).ToString("0.00") & " " & UnitsLength, Arial10PlainFont, Brushes.Black, X4, y)
            Case 1, 7
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mSpanTorsion * Length_Factor).ToString("0.00") & " " & UnitsLength, Arial10PlainFont, Brushes.Black, X4, y)
        End Select

        y += LineHeight

        Try

            ' The diagram is drawn at fixed page coordinates, not relative to y. If picLoadcase
            ' has no image, DrawImage throws and the empty Catch leaves the diagram off while the
            ' rest of the page still prints.
            e.Graphics.DrawImage(picLoadcase.Image, 625, 200)
        Catch
        End Try
        Arial10PlainFont.Dispose()
        Arial10BoldFont.Dispose()


    End Sub
    ''' <summary>
    ''' Prints section geometry and properties, effective length, the torsion constants, and a
    ''' results table taken from one of two check point collections. It advances y line by line.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' print Section data, Fy=, Z=  I= S= etc     
        Dim Column_Width As Integer
        Dim Length_Factor As Single         'in project units
        Dim LineHeight As Single
        Dim temp_string As String
        Dim extra_string As String
        Dim UnitsLength As String
        Dim UnitsArea As String
        Dim UnitsSectionModulus As String
        Dim UnitsInertia As String
        Dim UnitsWarping As String
        Dim UnitsStress As String           'N/mm^2, MPa, ksi
        Dim mPrintPageBoundaries As SizeF = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim Moment_Factor As Single                     'to scale moments to kip-ft or kN-m
        Dim Shear_Factor As Single                      'Scales vr from kN to Kips

        Column_Width = CInt(e.MarginBounds.Width / 10)

        ' Set the left margin.
        Dim left_margin As Integer = e.MarginBounds.X
        Dim X1 As Single = left_margin + Column_Width
        Dim X2 As Single = left_margin + 2 * Column_Width
        Dim X3 As Single = left_margin + 3 * Column_Width
        Dim X4 As Single = left_margin + 4 * Column_Width
        Dim X5 As Single = left_margin + 5 * Column_Width
        Dim X6 As Single = left_margin + 6 * Column_Width
        Dim X7 As Single = left_margin + 7 * Column_Width
        Dim X8 As Single = left_margin + 8 * Column_Width
        Dim X9 As Single = left_margin + 9 * Column_Width
        'define fonts and pen
        Dim Arial10PlainFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim Arial10BoldFont As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        LineHeight = Arial10PlainFont.GetHeight(e.Graphics)

        ' These unit strings only label the values. Section properties are printed as stored, with
        ' no scaling; only Lb and the table's Z, Mr and Vr use the factors below.
        Select Case mLoadUnits
            Case "UK"
                UnitsLength = "mm"
                UnitsArea = " mm2"
                UnitsSectionModulus = " mm3"
                UnitsInertia = " mm4"
                UnitsWarping = " mm6"
                UnitsStress = " MPa"

                ' "UK" factors turn N-mm into kN-m (1.0E-06) and N into kN (0.001). Example: Vr =
                ' 45,000 N prints as 45.00.
                Moment_Factor = 1.0E-06
                Length_Factor = 1.0
                Shear_Factor = 0.001

            Case Else
                UnitsLength = "in"
                UnitsArea = " in2"
                UnitsSectionModulus = " in3"
                UnitsInertia = " in4"
                UnitsWarping = " in6"
                UnitsStress = " ksi"

                Moment_Factor = 1.0 / 12.0
                Length_Factor = 1.0 / 12.0
                Shear_Factor = 1

        End Select

        ' Print Section Size
        y += 2 * LineHeight

        e.Graphics.DrawString("Section", Arial10BoldFont, Brushes.Black, left_margin, y)
        temp_string = mS.UserDescription & "  "
        e.Graphics.DrawString(temp_string, Arial10PlainFont, Brushes.Black, X1, y)

        ' With a user-set Fy only Fy is printed at X4. Otherwise the grade goes at X4 and Fy moves
        ' to X6 on the same line.
        If mIsUserFy Then
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & UnitsStress, Arial10PlainFont, Brushes.Black, X4, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, Arial10PlainFont, Brushes.Black, X4, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & UnitsStress, Arial10PlainFont, Brushes.Black, X6, y)
        End If

        y += LineHeight

        ' Shape "O" takes the round branch, which prints diameter, wall thickness and D/t.
        ' Example: Depth 168.3 with tweb 7.1 prints D/t as 23.7.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), Arial10PlainFont, Brushes.Black, left_margin, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb.ToString("0.00"), Arial10PlainFont, Brushes.Black, X4, y)
            e.Graphics.DrawString("D/t = " & Format(mS.Depth / mS.tweb, "####.#"), Arial10PlainFont, Brushes.Black, X7, y)
            y += LineHeight

            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,###.0 ") & UnitsArea, Arial10PlainFont, Brushes.Black, left_margin, y)
            e.Graphics.DrawString(extra_string, Arial10PlainFont, Brushes.Black, X4, y)

            y += LineHeight

            e.Graphics.DrawString("Elastic Mod = " & Format(mS.Zxx, "###,###,###"), Arial10PlainFont, Brushes.Black, left_margin, y)
            e.Graphics.DrawString("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & UnitsSectionModulus, Arial10PlainFont, Brushes.Black, X4, y)
            y += LineHeight

            e.Graphics.DrawString("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###.0") & UnitsSectionModulus, Arial10PlainFont, Brushes.Black, left_margin, y)
            y += LineHeight

        Else

            If mS.IsSingleSymmetricI Then
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), Arial10PlainFont, Brushes.Black, left_margin, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), Arial10PlainFont, Brushes.Black, X2, y)
                e.Graphics.DrawString("Bf top = " & Format(mS.Bflange1, "0.0"), Arial10PlainFont, Brushes.Black, X4, y)
                e.Graphics.DrawString("Tf top = " & Format(mS.Tflange1, "0.0"), Arial10PlainFont, Brushes.Black, X6, y)
                y += LineHeight

                If mS.CompressionFlangeIs = cCompressionFlangeType.Top Then
                    e.Graphics.DrawString("flex compression flange is top", Arial10PlainFont, Brushes.Black, left_margin, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", Arial10PlainFont, Brushes.Black, left_margin, y)
                End If

                e.Graphics.DrawString("Bf bot = " & Format(mS.Bflange2, "0.0"), Arial10PlainFont, Brushes.Black, X4, y)
                e.Graphics.DrawString("Tf bot = " & Format(mS.Tflange2, "0.0"), Arial10PlainFont, Brushes.Black, X6, y)

                y += LineHeight

            Else

                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), Arial10PlainFont, Brushes.Black, left_margin, y)
                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), Arial10PlainFont, Brushes.Black, X2, y)
                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), Arial10PlainFont, Brushes.Black, X4, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), Arial10PlainFont, Brushes.Black, X6, y)
                y += LineHeight
            End If

            ' fncFormat chooses the format string from each value, so each property can get its
            ' own number pattern.
            e.Graphics.DrawString("Area = " & Format(mS.Area, fncFormat(mS.Area)) & UnitsArea, Arial10PlainFont, Brushes.Black, left_margin, y)
            e.Graphics.DrawString("J = " & Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) & UnitsInertia, Arial10PlainFont, Brushes.Black, X4, y)
            y += LineHeight
            e.Graphics.DrawString("Ix = " & Format(mS.Ixx, fncFormat(mS.Ixx)) & UnitsInertia, Arial10PlainFont, Brushes.Black, left_margin, y)
            y += LineHeight
            e.Graphics.DrawString("Elastic Mod x-x = " & Format(mS.Zxx, fncFormat(mS.Zxx)) & UnitsSectionModulus, Arial10PlainFont, Brushes.Black, left_margin, y)
            y += LineHeight

        End If
        ' print effective lengths
        e.Graphics.DrawString("Effective lengths ", Arial10PlainFont, Brushes.Black, left_margin, y)
        y += LineHeight
        ' Lb is the only effective length printed, scaled by this routine's Length_Factor and
        ' shown with no unit text.
        e.Graphics.DrawString("Lb = " & (mLb * Length_Factor).ToString("0.00"), Arial10PlainFont, Brushes.Black, left_margin, y)
        y += LineHeight

        e.Graphics.DrawString("a (torsion bending constant) = " & Format(mAtorsionConst, "###0.0 ") & UnitsLength, Arial10PlainFont, Brushes.Black, left_margin, y)
        '

        y += LineHeight

        ' Both unit systems print the same two fields, mS.Jtorsion and mS.Iwarping. Only the
        ' labels change: It/Iw for "UK" and J/Cw otherwise.
        If mLoadUnits = "UK" Then
            e.Graphics.DrawString("It = " & Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) & UnitsInertia, Arial10PlainFont, Brushes.Black, left_margin, y)
            e.Graphics.DrawString("Iw = " & Format(mS.Iwarping, fncFormat(mS.Iwarping)) & UnitsWarping, Arial10PlainFont, Brushes.Black, X3, y)

        Else
            e.Graphics.DrawString("J = " & Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) & UnitsInertia, Arial10PlainFont, Brushes.Black, left_margin, y)
            e.Graphics.DrawString("Cw = " & Format(mS.Iwarping, fncFormat(mS.Iwarping)) & UnitsWarping, Arial10PlainFont, Brushes.Black, X3, y)
        End If

        y += LineHeight

        e.Graphics.DrawString("Wn0 = " & Format(mS.AISCtorsion_Wn0, fncFormat(mS.AISCtorsion_Wn0)), Arial10PlainFont, Brushes.Black, left_margin, y)
        e.Graphics.DrawString("Wn2 = " & Format(mS.AISCtorsion_Wn2, fncFormat(mS.AISCtorsion_Wn2)) & UnitsArea, Arial10PlainFont, Brushes.Black, X3, y)
        y += LineHeight

        e.Graphics.DrawString("Sw1 = " & Format(mS.AISCtorsion_Sw1, fncFormat(mS.AISCtorsion_Sw1)), Arial10PlainFont, Brushes.Black, left_margin, y)
        e.Graphics.DrawString("Sw2 = " & Format(mS.AISCtorsion_Sw2, fncFormat(mS.AISCtorsion_Sw2)), Arial10PlainFont, Brushes.Black, X3, y)
        e.Graphics.DrawString("Sw3 = " & Format(mS.AISCtorsion_Sw3, fncFormat(mS.AISCtorsion_Sw3)) & UnitsInertia, Arial10PlainFont, Brushes.Black, X6, y)
        y += LineHeight
        e.Graphics.DrawString("Qf = " & Format(mS.AISCtorsion_Qf, fncFormat(mS.AISCtorsion_Qf)), Arial10PlainFont, Brushes.Black, left_margin, y)
        e.Graphics.DrawString("Qw = " & Format(mS.AISCtorsion_Qw, fncFormat(mS.AISCtorsion_Qw)) & UnitsSectionModulus, Arial10PlainFont, Brushes.Black, X3, y)
        e.Graphics.DrawString("Eo = " & Format(mS.AISCtorsion_Eo, "#,##0.0 ") & UnitsLength, Arial10PlainFont, Brushes.Black, X6, y)
        'column headers for Top 10 table
        y += 2 * LineHeight

        ' mUseCheckPointsTable chooses which collection feeds the table and whether a theta column
        ' appears, so the headers here and the row loops below must follow the same flag.
        If mUseCheckPointsTable Then
            e.Graphics.DrawString("Code check results at significant points on the beam.", Arial10PlainFont, Brushes.Black, left_margin, y)
        Else
            e.Graphics.DrawString("Code check results from 2D analysis. The highest 10 IRs", Arial10PlainFont, Brushes.Black, left_margin, y)
        End If

        y += LineHeight
        e.Graphics.DrawString("Flange", Arial10PlainFont, Brushes.Black, X4, y)
        e.Graphics.DrawString("Web", Arial10PlainFont, Brushes.Black, X5, y)
        y += LineHeight
        e.Graphics.DrawString("Z", Arial10PlainFont, Brushes.Black, left_margin, y)
        e.Graphics.DrawString("Mr", Arial10PlainFont, Brushes.Black, X1, y)
        e.Graphics.DrawString("Vr", Arial10PlainFont, Brushes.Black, X2, y)
        e.Graphics.DrawString(mchrSigma & "w + " & mchrSigma & "b", Arial10PlainFont, Brushes.Black, X3, y)
        e.Graphics.DrawString(mchrtau & "t+" & mchrtau & "w+" & mchrtau & "b", Arial10PlainFont, Brushes.Black, X4, y)
        e.Graphics.DrawString(mchrtau & "t+" & mchrtau & "w+" & mchrtau & "b", Arial10PlainFont, Brushes.Black, X5, y)
        ' With the theta column present, IRmax moves from X6 to X7, and the FAIL marker in the row
        ' loop moves from X7 to X8 to match.
        If mUseCheckPointsTable Then
            e.Graphics.DrawString(mchrTheta & " deg", Arial10PlainFont, Brushes.Black, X6, y)
            e.Graphics.DrawString("IRmax", Arial10PlainFont, Brushes.Black, X7, y)
        Else
            e.Graphics.DrawString("IRmax", Arial10PlainFont, Brushes.Black, X6, y)
        End If
        y += LineHeight

        If mUseCheckPointsTable Then

            Dim Twisting As cTorsionCodeCheckPoint
            Try
                ' Rows are drawn in the order the collection gives them, one line each. Only Z, Mr
                ' and Vr are unit-scaled; stresses, theta and IRmax print as stored.
                For Each Twisting In mcolCheckPoints

                    e.Graphics.DrawString(((Twisting.Zdistance * Length_Factor)).ToString("0.0"), Arial10PlainFont, Brushes.Black, left_margin, y)
                    e.Graphics.DrawString((Twisting.Mrx * Moment_Factor).ToString("0.00"), Arial10PlainFont, Brushes.Black, X1, y)
                    e.Graphics.DrawString((Twisting.Vr * Shear_Factor).ToString("0.00"), Arial10PlainFont, Brushes.Black, X2, y)
                    e.Graphics.DrawString(Twisting.FbFlangeMax.ToString("0.00"), Arial10PlainFont, Brushes.Black, X3, y)
                    e.Graphics.DrawString(Twisting.FvFlangeMax.ToString("0.00"), Arial10PlainFont, Brushes.Black, X4, y)
                    e.Graphics.DrawString(Twisting.FvWebMax.ToString("0.00"), Arial10PlainFont, Brushes.Black, X5, y)
                    e.Graphics.DrawString(Twisting.ThetaDeg.ToString("0.0"), Arial10PlainFont, Brushes.Black, X6, y)
                    e.Graphics.DrawString(Twisting.IRmax.ToString("0.00"), Arial10PlainFont, Brushes.Black, X7, y)


                    ' The test is strictly greater than 1.0, so an IR of exactly 1.0 passes.
                    ' Example: 1.004 prints as "1.00" yet is still marked FAIL.
                    If Twisting.IRmax > 1.0 Then
                        e.Graphics.DrawString("FAIL", Arial10PlainFont, Brushes.Black, X8, y)
                    End If
                    y += LineHeight
                Next
            Catch ex As Exception

            End Try
        Else

            Try
                Dim Twisting As cTorsionCodeCheckPoint
                ' Same row layout as the check point table but without theta, so IRmax sits at X6
                ' and FAIL at X7.
                For Each Twisting In mcolIRTopTen

                    e.Graphics.DrawString(((Twisting.Zdistance * Length_Factor)).ToString("0.0"), Arial10PlainFont, Brushes.Black, left_margin, y)
                    e.Graphics.DrawString((Twisting.Mrx * Moment_Factor).ToString("0.00"), Arial10PlainFont, Brushes.Black, X1, y)
                    e.Graphics.DrawString((Twisting.Vr * Shear_Factor).ToString("0.00"), Arial10PlainFont, Brushes.Black, X2, y)
                    e.Graphics.DrawString(Twisting.FbFlangeMax.ToString("0.00"), Arial10PlainFont, Brushes.Black, X3, y)
                    e.Graphics.DrawString(Twisting.FvFlangeMax.ToString("0.00"), Arial10PlainFont, Brushes.Black, X4, y)
                    e.Graphics.DrawString(Twisting.FvWebMax.ToString("0.00"), Arial10PlainFont, Brushes.Black, X5, y)
                    e.Graphics.DrawString(Twisting.IRmax.ToString("0.00"), Arial10PlainFont, Brushes.Black, X6, y)

                    If Twisting.IRmax > 1.0 Then
                        e.Graphics.DrawString("FAIL", Arial10PlainFont, Brushes.Black, X7, y)
                    End If
                    y += LineHeight
                Next
            Catch ex As Exception

            End Try

        End If

        ' These fonts belong to this routine only. Print_Output disposes its own separate pair.
        Arial10PlainFont.Dispose()
        Arial10BoldFont.Dispose()

    End Sub

#End Region
End Class
End Namespace
