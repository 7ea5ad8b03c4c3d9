' Handles the torsion design form's screen and print work: it reads typed inputs into member
' fields in working units, finds the steel yield strength, relabels controls for the unit system
' and design method, shows messages in labels and list boxes, and draws a one-page calculation
' sheet. InputTextChanged scales US entries from feet to inches and UK entries from kN and kNm to
' N and N·mm. PrintDesignLoads divides those stored values back out for printing. PrintOutput
' attaches Print_Output to the print document's PrintPage event. Print_Output draws the header,
' then calls PrintDesignLoads and PrintSectionData, and places the footers at the bottom margin.
Option Strict Off
Option Explicit On

Namespace AISC_360_22
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------
    'Flexure
    '-------------------------------------------------------------------------

    'Set flexure load conversions using cCodeUnitConvert

    Private Sub GetFy()
        Dim cvFy As Double
        If mLoadUnits = "UK" Then
            cvFy = 6.895
        Else
            cvFy = 1.0#
        End If
        Dim SteelYield As New cSteelYield
        ' The table lookup runs only when the user has not typed Fy, so a user value in mFy is
        ' never overwritten here.
        If Not mIsUserFy Then
            SteelYield.OutputUnits = mLoadUnits
            SteelYield.Grade = mGrade
            ' Shape "O" takes its thickness from the web, and every other shape uses the flange
            ' thickness, before the yield stress is looked up by thickness.
            Select Case mS.Shape
                Case "O"
                    SteelYield.thickness = mS.tweb
                Case Else
                    SteelYield.thickness = mS.Tflange
            End Select
            Select Case mSteelThicknessCode
                Case "US"
                    mFy = SteelYield.FyByMaterialCode("AISC")
                Case "EN"
                    mFy = SteelYield.FyByMaterialCode("EN10025")
                Case "BS"
                    mFy = SteelYield.FyByMaterialCode("BS5950_2000")
                ' With an unknown thickness code, mFy keeps its previous value, and that value is
                ' what the label below shows.
                Case Else
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select
            lbl_Fy.Text = mFy.ToString("0.0")
        End If
    End Sub

    Private Sub GetInputLoadFactors()
        Dim cv As New cCodeUnitConvert
        ' A unit string other than "US" or "UK" leaves all five factors as they were.
        Select Case mLoadUnits
            Case "US"
                mcvL = 1.0!
                mcvA = 1.0!
                mcvP = 1.0!
                mcvF = 1.0!
                mcvM = 1.0!
            Case "UK"
                mcvL = cv.mm_inch
                mcvA = cv.mm2_inch2
                mcvP = cv.kN_kip
                mcvF = cv.MPa_ksi
                mcvM = cv.kNm_kipin
        End Select
    End Sub

    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)
        ' "CLEAR" in any letter case is a command, not a message, so that word itself can never be
        ' shown as a warning. The label is late-bound as Object, which works because Option Strict
        ' is Off.
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.SystemColors.Control
            lbl.BorderStyle = 0
            lbl.text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Yellow
            lbl.ForeColor = System.Drawing.Color.Black
            lbl.BorderStyle = 1
            lbl.text = txt
        End If
    End Sub

    Private Sub DisplayListError(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
        With lst
            ' Messages build up, one list item per call, until a "CLEAR" call empties the list and
            ' hides both the list and its caption.
            If UCase(txt) = "CLEAR" Then
                lbl_lstErrors.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                lbl_lstErrors.Visible = True
                .BackColor = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub

    Private Sub DisplayListWarning(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
        With lst
            ' Behaves like DisplayListError but uses the warnings caption, so warnings and errors
            ' can be cleared separately.
            If UCase(txt) = "CLEAR" Then
                Lbl_LstWarnings.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                Lbl_LstWarnings.Visible = True
                .BackColor = System.Drawing.Color.White
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub

    Private Sub InputTextChanged(ByVal Index As Short)
        ' Skipped while the form is still filling its controls, so those programmatic text changes
        ' do not overwrite the member values.
        If IsInitialising Then Exit Sub
        Dim cvLength, cvForce, cvMoment As Double
        ' Converts to working units. US: a torque of 10 kip-ft is stored as 120 kip-in, and 5 ft
        ' is stored as 60 in. UK: 10 kNm is stored as 10,000,000 N·mm, and lengths stay in mm.
        If mLoadUnits = "UK" Then
            cvLength = 1.0#
            cvForce = 1000.0#
            cvMoment = 1000000.0#
        Else
            cvLength = 12.0#
            cvForce = 1.0#
            cvMoment = 12.0#
        End If
        Select Case Index
            Case 0
                ' Val reads only the leading numeric part of the text, so blank or non-numeric
                ' text stores 0. Cb has no units and is not scaled.
                mCb = Val(txtInput_0.Text)
            Case 1
                mTorque = Val(txtTorque.Text) * cvMoment
            Case 2
                mZtorque = Val(txtAlphaL.Text) * cvLength
            Case 3
                mLb = Val(txt_Lb_LTB.Text) * cvLength
            Case 4
                mSpanTorsion = Val(txtSpan.Text) * cvLength
            Case 5
            ' Indexes 5 to 10 are accepted but change nothing.
            Case 6
            Case 7
            Case 8
            Case 9
            Case 10
        End Select
    End Sub

    Private Sub SetScreenForDesignMethod()
        Select Case mDesignMethod
            Case "LRFD"
                mTitle = "AISC 360-16 Torsion I [ (LRFD) "
                Me.Text = mTitle
                mnuFactors.Text = "Set " & mchrPhi
                ' The "changed" label is shown only when the flag for the current method is set.
                ' For LRFD that is the phi flag, and for ASD it is the omega flag.
                If mPhiNonstandard Then
                    lblPhiNonstandard.Visible = True
                Else
                    lblPhiNonstandard.Visible = False
                End If
                lblPhiNonstandard.Text = mchrPhi & " changed"
                ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more " & mchrPhi & " values are not their AISC 360 value ")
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
                ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more " & mchrOmega & " values are not their AISC 360 value ")
            Case Else
                MsgBox("Fall through in SetScreenForDesignMethod", MsgBoxStyle.OkOnly)
        End Select
    End Sub

    Private Sub SetScreenForUnits()
        ' These header settings assume each grid's first columns are in the order Z, Mr, Vr.
        Select Case UCase(mLoadUnits)
            Case "US"
                lbl_Fy_set.Text = "Specify Fy yourself   (ksi)"
                lblGeneral_7.Text = "Effective lengths  (feet)"
                lblAlphaL.Text = mchrAlpha & ".L  ft"
                lbl_L.Text = "L  ft"
                lblTorque.Text = "T  kip-ft"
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

    Private Sub PrintOutput(ByVal mIsPrintPreview As Boolean)
        Dim PrintDoc As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the default page-progress dialog.
        PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController
        If dlgPrint.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch, ordered left, right, top, bottom.
            ' OriginAtMargins moves the drawing origin to the margin corner.
            PrintDoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            PrintDoc.OriginAtMargins = True
        Else
            ' Cancelling the printer dialog ends the method, so neither preview nor print happens.
            PrintDoc = Nothing
            Exit Sub
        End If
        AddHandler PrintDoc.PrintPage, AddressOf Print_Output
        If mIsPrintPreview Then
            dlgPrintPreview.Document = PrintDoc
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = System.Windows.Forms.FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            PrintDoc.Print()
        End If
        ' The handler is removed only after the modal preview closes or Print returns, so every
        ' page is drawn while it is still attached.
        RemoveHandler PrintDoc.PrintPage, AddressOf Print_Output
    End Sub

    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim yPos As Single
        ' If the header routine returns False, nothing else is drawn. The event then ends with
        ' HasMorePages unset, so the output is a single page.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            yPos = 180
        Else
            Exit Sub
        End If
        ' Splits the margin width into ten equal columns. x1 to x9 are the column edges used to
        ' place text.
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim xLeft As Integer = e.MarginBounds.X
        Dim x1 As Single = xLeft + colWidth
        Dim x2 As Single = xLeft + 2 * colWidth
        Dim x3 As Single = xLeft + 3 * colWidth
        Dim x4 As Single = xLeft + 4 * colWidth
        Dim x5 As Single = xLeft + 5 * colWidth
        Dim x6 As Single = xLeft + 6 * colWidth
        Dim x7 As Single = xLeft + 7 * colWidth
        Dim x8 As Single = xLeft + 8 * colWidth
        Dim x9 As Single = xLeft + 9 * colWidth
        Dim fontRegular As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim fontBold As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        Dim lineHeight As Single = fontRegular.GetHeight(e.Graphics)
        Dim origin As New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Design for Torsion to AISC H3.3", fontBold, System.Drawing.Brushes.Black, xLeft, yPos)
        e.Graphics.DrawString("Design method is " & mDesignMethod, fontRegular, System.Drawing.Brushes.Black, x4, yPos)
        yPos += lineHeight
        ' PrintDesignLoads takes yPos ByRef and moves it down by the lines it draws, so the
        ' following section starts below the loads.
        PrintDesignLoads(e, yPos)
        PrintSectionData(e, yPos)
        yPos += 2 * lineHeight
        ' Footers are placed at a fixed spot four lines above the bottom margin. This replaces the
        ' running position, so the footer location does not depend on how much was printed above
        ' it.
        yPos = e.MarginBounds.Bottom - 4 * lineHeight
        e.Graphics.DrawString(General1.Footer1, fontRegular, System.Drawing.Brushes.Black, xLeft, yPos)
        yPos += lineHeight
        e.Graphics.DrawString(General1.Footer2, fontRegular, System.Drawing.Brushes.Black, xLeft, yPos)
        yPos += lineHeight
        e.Graphics.DrawString(General1.Footer3, fontRegular, System.Drawing.Brushes.Black, xLeft, yPos)
        Dim strLine As String
        ' The fonts are created for each page and disposed here to release their GDI handles.
        fontRegular.Dispose()
        fontBold.Dispose()
    End Sub

    Private Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim xLeft As Integer = e.MarginBounds.X
        Dim x1 As Single = xLeft + colWidth
        Dim x2 As Single = xLeft + 2 * colWidth
        Dim x3 As Single = xLeft + 3 * colWidth
        Dim x4 As Single = xLeft + 4 * colWidth
        Dim x5 As Single = xLeft + 5 * colWidth
        Dim x6 As Single = xLeft + 6 * colWidth
        Dim x7 As Single = xLeft + 7 * colWidth
        Dim x8 As Single = xLeft + 8 * colWidth
        Dim x9 As Single = xLeft + 9 * colWidth
        Dim fontRegular As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim fontBold As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        Dim lineHeight As Single = fontRegular.GetHeight(e.Graphics)
        Dim origin As New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim strForce, strLength, strMoment As String
        Dim cvMoment, cvLength As Single
        ' Divides out the InputTextChanged scaling for display. UK: 10,000,000 N·mm × 0.000001 =
        ' 10 kN-m, and 6000 mm × 0.001 = 6 m. US: 120 kip-in / 12 = 10 kip-ft.
        If mLoadUnits = "UK" Then
            strLength = "m"
            strForce = "kN"
            strMoment = "kN-m"
            cvMoment = 0.000001
            cvLength = 0.001
        Else
            strLength = "ft"
            strForce = "kip"
            strMoment = "kip-ft"
            cvMoment = 1 / 12
            cvLength = 1 / 12
        End If
        ' Starts with a blank line. Each later step adds one line height to the caller's y.
        y = y + lineHeight
        e.Graphics.DrawString("The torsion design load is Case " & CStr(mLoadCase), fontRegular, System.Drawing.Brushes.Black, xLeft, y)
        y = y + lineHeight
        ' "##,##0.00" adds thousands separators and two decimals, so 12345.6 prints as 12,345.60.
        e.Graphics.DrawString("Torque  = " & (mTorque * cvMoment).ToString("##,##0.00") & " " & strMoment, fontRegular, System.Drawing.Brushes.Black, xLeft, y)
        ' Cases 3 and 5 print the torque location mZtorque. Cases 1 and 7 print the span. Any
        ' other case prints no distance on this line.
        Select Case mLoadCase
            Case 3, 5
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mZtorque * cvLength).ToString("0.00") & " " & strLength, fontRegular, System.Drawing.Brushes.Black, x4, y)
            Case 1, 7
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mSpanTorsion * cvLength).ToString("0.00") & " " & strLength, fontRegular, System.Drawing.Brushes.Black, x4, y)
        End Select
        y = y + lineHeight
        Try
            ' The load-case picture goes at a fixed page position, whatever y is. Any drawing
            ' failure, such as having no image, is ignored, and the text output still prints.
            e.Graphics.DrawImage(picLoadcase.Image, 625, 200)
        Catch ex As Exception
        End Try
        fontRegular.Dispose()
        fontBold.Dispose()
    End Sub

End Class
End Namespace
