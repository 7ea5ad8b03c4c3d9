' Prints the J10 concentrated-force check results and handles this form's input events. Text-box
' handlers turn typed values into internal US units by dividing by the mcv conversion factors,
' store them in shared m-fields, and call RecalculateAll. The unit option buttons set those
' factors. The check boxes either show or hide a pass/fail label, or trigger a recalculation.
' Print360 reads the stored resistances and interaction ratios and multiplies them back by the
' same factors, so printed values appear in the units currently selected.
Namespace AISC_360_22
Partial Friend Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws up to five check sections (J10.1 to J10.5) down the page, each only when its check box
    ''' is ticked. Because y is ByRef, the caller's vertical position ends up below the last line
    ''' drawn. Each IR line leaves y unchanged so that OK or XX can be drawn on the same line at x3,
    ''' where OK means IR &lt;= 1.
    ''' </summary>
    Private Sub Print360(ByRef y As Single, e As Drawing.Printing.PrintPageEventArgs)
        Dim x0, dx As Integer
        Dim x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single

        ' Splits the margin width into ten equal columns. For example, a margin width of 650 gives
        ' dx = 65, so x3 = x0 + 195 and x4 = x0 + 260. Rounding dx with CInt can shift later
        ' columns by a few units.
        dx = CInt(e.MarginBounds.Width / 10)
        x0 = e.MarginBounds.X
        x1 = x0 + dx
        x2 = x0 + 2 * dx
        x3 = x0 + 3 * dx
        x4 = x0 + 4 * dx
        x5 = x0 + 5 * dx
        x6 = x0 + 6 * dx
        x7 = x0 + 7 * dx
        x8 = x0 + 8 * dx
        x9 = x0 + 9 * dx

        Dim FontPrint As Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim Printfont_Bold As Font = New Font("Courier New", 10, FontStyle.Bold)
        Dim drawPen As Pen = New Pen(Drawing.Color.Black, 1)
        Dim drawPen_Err As Pen = New Pen(Drawing.Color.Red, 1)
        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim drawBrush_Err As New SolidBrush(Drawing.Color.Red)
        Dim drawBrush_OK As New SolidBrush(Drawing.Color.Black)

        ' One line step for Courier New 10 on this page's Graphics. Every y increment below is a
        ' whole number of these steps.
        Dim FontHeight As Single = FontPrint.GetHeight(e.Graphics)
        Dim PrintSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim dtToday As Date = Today

        If chkFLB.Checked = True Then
            e.Graphics.DrawString("J10.1. Flange local bending ", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            If chkFLBend.Checked = True Then
                e.Graphics.DrawString("Load is within 10.tf of beam end.", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            Else
                e.Graphics.DrawString("Load is further than 10.tf from beam end.", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            End If
            ' Resistances are stored in kips internally, and multiplying by mcvP gives kN when SI
            ' is selected or leaves the value unchanged for US.
            e.Graphics.DrawString("Resistance (J10-1) = " & Format(mPlimLFB * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            e.Graphics.DrawString("IR = " & Format(mIR_LFB, "0.00"), FontPrint, Brushes.Black, x0, y)
            If mIR_LFB <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)
        End If


        ' This two-line gap is added whether or not the previous section was printed, so skipped
        ' checks leave blank space between sections.
        y = y + 2 * FontHeight
        If chkLWY.Checked = True Then
            e.Graphics.DrawString("J10.2. Web local yielding", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            If chkLWYend.Checked = True Then
                e.Graphics.DrawString("Load is within d of beam end.", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                e.Graphics.DrawString("Resistance (J10-3) = " & Format(mPlimLWYend * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                e.Graphics.DrawString("IR = " & Format(mIR_LWYend, "0.00"), FontPrint, Brushes.Black, x0, y)
                If mIR_LWYend <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)
            Else
                e.Graphics.DrawString("Load is further than d from beam end.", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                e.Graphics.DrawString("Resistance (J10-2) = " & Format(mPlimLWYspan * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                e.Graphics.DrawString("IR = " & Format(mIR_LWYspan, "0.00"), FontPrint, Brushes.Black, x0, y)
                If mIR_LWYspan <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)
            End If
        End If

        y = y + 2 * FontHeight
        If chkWC.CheckState = CheckState.Checked Then
            e.Graphics.DrawString("J10.3. Web local crippling", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            If chkWCend.Checked = True Then
                e.Graphics.DrawString("Load is within d/2 of beam end.", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                ' The bearing-length-to-depth ratio chooses between the two end-crippling results.
                ' For example, N = 4 and d = 20 gives 0.2, which prints J10-5a, while N = 5 gives
                ' 0.25, which prints J10-5b.
                If mNbearing / mS.Depth <= 0.2 Then
                    e.Graphics.DrawString("Resistance (J10-5a with Qf = 1) = " & Format(mPlimWCend1 * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                    e.Graphics.DrawString("IR = " & Format(mIR_WCend1, "0.00"), FontPrint, Brushes.Black, x0, y)
                    If mIR_WCend1 <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)
                Else
                    e.Graphics.DrawString("Resistance (J10-5b with Qf = 1) = " & Format(mPlimWCend2 * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                    e.Graphics.DrawString("IR = " & Format(mIR_WCend2, "0.00"), FontPrint, Brushes.Black, x0, y)
                    If mIR_WCend2 <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)
                End If
            Else
                ' In this branch the resistance line is printed before the load-position line, the
                ' reverse of the order in the other sections.
                e.Graphics.DrawString("Resistance (J10-4) = " & Format(mPlimWCspan * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                e.Graphics.DrawString("Load is further than d/2 from beam end.", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                e.Graphics.DrawString("IR = " & Format(mIR_WCspan, "0.00"), FontPrint, Brushes.Black, x0, y)
                If mIR_WCspan <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)
            End If
        End If


        y = y + 2 * FontHeight
        ' A positive mPlimWSB1 is taken to mean a sidesway buckling resistance was computed.
        ' Otherwise only the "check not required" line for the ticked restraint case is printed.
        If mPlimWSB1 > 0 Then
            If chkWSB.Checked Then
                e.Graphics.DrawString("J10.4.  Web sideway buckling  ", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                ' My is printed in moment units (mcvM) and Cr in stress units (mcvF), both on the
                ' same line, with Cr at column x4.
                e.Graphics.DrawString("My = " & Format(mMyield * mcvM, "0.00"), FontPrint, Brushes.Black, x0, y)
                e.Graphics.DrawString("Cr = " & Format(mCr_J10 * mcvF, "0.00"), FontPrint, Brushes.Black, x4, y) : y = y + FontHeight
                If chkWSBrestrained.CheckState = CheckState.Checked Then
                    e.Graphics.DrawString("Compression flange is restrained.", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                    e.Graphics.DrawString("Resistance (J10-6) = " & Format(mPlimWSB1 * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                    e.Graphics.DrawString("IR = " & Format(mIR_WSB1, "0.00"), FontPrint, Brushes.Black, x0, y)
                    If mIR_WSB1 <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)
                    ' Moves below the IR line so the optional note that follows does not overwrite
                    ' it.
                    y = y + FontHeight
                    If mEq_6_7_notreq = True Then
                        e.Graphics.DrawString("NB (h/tw)/(l/bf) >2.3, check not required", FontPrint, Brushes.Black, x0, y)
                    End If
                Else
                    e.Graphics.DrawString("Compression flange is not restrained.", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                    e.Graphics.DrawString("Resistance (J10-7) = " & Format(mPlimWSB2 * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                    e.Graphics.DrawString("IR = " & Format(mIR_WSB2, "0.00"), FontPrint, Brushes.Black, x0, y)
                    If mIR_WSB2 <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)
                    y = y + FontHeight
                    If mEq_6_7_notreq = True Then
                        e.Graphics.DrawString("NB (h/tw)/(l/bf) >1.7, check not required", FontPrint, Brushes.Black, x0, y)
                    End If
                End If
            End If
        Else
            If chkWSB.CheckState = CheckState.Checked Then
                e.Graphics.DrawString("J10.4. Web sideway buckling", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
                If chkWSBrestrained.CheckState = CheckState.Checked Then
                    ' When no resistance exists, no IR or OK/XX is printed for this check.
                    e.Graphics.DrawString("(J10-6) :: (h/tw)/(l/bf) >2.3, check not required", FontPrint, Brushes.Black, x0, y)
                Else
                    e.Graphics.DrawString("(J10-7) :: (h/tw)/(l/bf) >1.7, check not required", FontPrint, Brushes.Black, x0, y)
                End If
            End If
        End If


        y = y + 2 * FontHeight
        If chkCBW.CheckState = CheckState.Checked Then
            e.Graphics.DrawString("J10.5. Web compression buckling ", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            If chkCBWend.Checked = True Then
                e.Graphics.DrawString("Load is with d/2 of beam end", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            Else
                e.Graphics.DrawString("Load is further than d/2 from beam end", FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            End If
            e.Graphics.DrawString("Resistance (J10-8 with Qf = 1) = " & Format(mPlimCBW * mcvP, "0.00"), FontPrint, Brushes.Black, x0, y) : y = y + FontHeight
            e.Graphics.DrawString("IR = " & Format(mIR_CBW, "0.00"), FontPrint, Brushes.Black, x0, y)
            If mIR_CBW <= 1 Then e.Graphics.DrawString("OK", Printfont_Bold, Brushes.Black, x3, y) Else e.Graphics.DrawString("XX", Printfont_Bold, Brushes.Black, x3, y)

        End If

        ' Releases the fonts, pens and brushes created at the top of this routine. Brushes.Black
        ' is a shared system brush and is not disposed here.
        FontPrint.Dispose()
        Printfont_Bold.Dispose()
        drawPen.Dispose()
        drawPen_Err.Dispose()
        Font.Dispose()
        drawBrush_Err.Dispose()
        drawBrush_OK.Dispose()


    End Sub

    ''' <summary>
    ''' Hides the label when txt is "CLEAR" in any letter case. Any other text is shown as a
    ''' white-on-red message.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        With lbl
            If UCase(txt) = "CLEAR" Then
                .Visible = False
            Else
                .BackColor = Drawing.Color.Red
                .ForeColor = Drawing.Color.White
                .Visible = True
                .Text = txt
            End If
        End With
    End Sub

    ''' <summary>
    ''' An IR of -99 hides the label. Otherwise the label is shown blank on lime when IR &lt;= 1,
    ''' and red with "X" when IR is above 1, so an IR of exactly 1.00 passes.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Label, ByRef IR As Double)
        If IR = -99 Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            If IR <= 1 Then
                lbl.BackColor = Drawing.Color.Lime
                lbl.Text = ""
            Else
                lbl.BackColor = Drawing.Color.Red
                lbl.Text = "X"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends one line, ending in CR LF, to the running calculation log. The log is shown as a
    ''' whole by the calculation-details button.
    ''' </summary>
    Private Sub AddCalcDetails(txt As String)
        mCalcDetails = mCalcDetails & txt & vbCrLf
    End Sub
    ''' <summary>
    ''' The only check-box handler here that does nothing while IsInitialising is set. Like the
    ''' other main check boxes, it only toggles its pass/fail label and does not recalculate.
    ''' </summary>
    Private Sub chkCBW_CheckStateChanged(sender As Object, e As EventArgs) Handles chkCBW.CheckStateChanged
        If IsInitialising = True Then Exit Sub
        If chkCBW.CheckState = CheckState.Checked Then
            lblPassFail_CBW.Visible = True
        Else
            lblPassFail_CBW.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The "end" check boxes change which formula applies (near the beam end or in the span), so
    ''' they trigger a full recalculation rather than just a label toggle.
    ''' </summary>
    Private Sub chkCBWend_CheckStateChanged(sender As Object, e As EventArgs) Handles chkCBWend.CheckStateChanged
        RecalculateAll()
    End Sub
    Private Sub chkFLB_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFLB.CheckStateChanged
        If chkFLB.CheckState = CheckState.Checked Then
            lblPassFail_LFB.Visible = True
        Else
            lblPassFail_LFB.Visible = False
        End If
    End Sub
    Private Sub chkFLBend_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFLBend.CheckStateChanged
        RecalculateAll()
    End Sub

    Private Sub chkLWY_CheckStateChanged(sender As Object, e As EventArgs) Handles chkLWY.CheckStateChanged
        If chkLWY.CheckState = CheckState.Checked Then
            lblPassFail_LWY.Visible = True
        Else
            lblPassFail_LWY.Visible = False
        End If
    End Sub
    Private Sub chkLWYend_CheckStateChanged(sender As Object, e As EventArgs) Handles chkLWYend.CheckStateChanged
        RecalculateAll()
    End Sub

    Private Sub chkWC_CheckStateChanged(sender As Object, e As EventArgs) Handles chkWC.CheckStateChanged
        If chkWC.CheckState = CheckState.Checked Then
            lblPassFail_WC.Visible = True
        Else
            lblPassFail_WC.Visible = False
        End If
    End Sub
    Private Sub chkWCend_CheckStateChanged(sender As Object, e As EventArgs) Handles chkWCend.CheckStateChanged
        RecalculateAll()
    End Sub

    Private Sub chkWSB_CheckStateChanged(sender As Object, e As EventArgs) Handles chkWSB.CheckStateChanged
        If chkWSB.CheckState = CheckState.Checked Then
            lblPassFail_WSB.Visible = True
        Else
            lblPassFail_WSB.Visible = False
        End If
    End Sub

    Private Sub chkWSBrestrained_CheckStateChanged(sender As Object, e As EventArgs) Handles chkWSBrestrained.CheckStateChanged
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Builds fresh section properties from the selected list index and converts them to inches
    ''' when the section uses another unit, so that all internal lengths stay in US units. The
    ''' default k distance is flange thickness plus root radius. For example, tf = 0.5 in and r =
    ''' 0.3 in gives k = 0.8 in.
    ''' </summary>
    Private Sub lstSections_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSections.SelectedIndexChanged
        mS = New cSectionProperties
        mSectPropsData.CalculateSectionProps(mS, lstSections.SelectedIndex, "")
        If mS.Units <> "in" Then mS.ConvertUnits("mm_in")
        mkflange = mS.Tflange1 + mS.radius
        ' Writing the text, if it differs from the current text, raises txtDistanceK_TextChanged.
        ' That handler reloads mkflange from the rounded "0.00" display value divided by mcvL and
        ' recalculates once. RecalculateAll is then called again below.
        txtDistanceK.Text = Format(mkflange * mcvL, "0.00")

        RecalculateAll()
    End Sub

    Public Sub mnuExit_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Public Sub mnuSetFactors_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuSetFactors.Click
        fraPhiOmega.Visible = True
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set. The
    ''' sender.Checked guard makes only the newly selected option change the method and recalculate.
    ''' sender is an Object, so Checked is resolved late-bound.
    ''' </summary>
    Private Sub optASD_CheckedChanged(sender As Object, e As EventArgs) Handles optASD.CheckedChanged
        If sender.Checked Then

            mDesignMethod = "ASD"
            RecalculateAll()
        End If
    End Sub

    Private Sub optLRFD_CheckedChanged(sender As Object, e As EventArgs) Handles optLRFD.CheckedChanged
        If sender.Checked Then

            mDesignMethod = "LRFD"
            RecalculateAll()
        End If
    End Sub

    ''' <summary>
    ''' Internal values are already in US units, so every conversion factor is 1. Stored inputs such
    ''' as mNbearing are not re-read from their text boxes here and keep their values.
    ''' </summary>
    Private Sub optUnitsUS_CheckedChanged(sender As Object, e As EventArgs) Handles optUnitsUS.CheckedChanged
        If sender.Checked Then

            mLoadUnits = "US"
            mcvL = 1
            mcvA = 1
            mcvP = 1
            mcvF = 1
            mcvM = 1
            RecalculateAll()
        End If

    End Sub

    ''' <summary>
    ''' Takes the conversion factors from cCodeUnitConvert. Values typed by the user are divided by
    ''' these factors to store them, and stored values are multiplied by them for display and
    ''' printing.
    ''' </summary>
    Private Sub optUnitsSI_CheckedChanged(sender As Object, e As EventArgs) Handles optUnitsSI.CheckedChanged
        If sender.Checked Then
            Dim cvu As New cCodeUnitConvert
            'Set unit conversion values
            mcvL = cvu.inch_mm
            mcvA = cvu.inch2_mm2
            mcvP = cvu.kip_kN
            mcvF = cvu.ksi_MPa
            mcvM = cvu.kipin_kNm
            mLoadUnits = "SI"
            RecalculateAll()
        End If
    End Sub
    ''' <summary>
    ''' The GotFocus, KeyPress and LostFocus events of each input box are passed to the shared
    ''' helpers Got_focus_txt, KeyPress_TAB and Lost_focus_txt, which give every box the same
    ''' behaviour.
    ''' </summary>
    Private Sub txtBearingN_GotFocus(sender As Object, e As EventArgs) Handles txtBearingN.GotFocus
        Got_focus_txt(txtBearingN)
    End Sub
    Private Sub txtBearingN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBearingN.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtBearingN_LostFocus(sender As Object, e As EventArgs) Handles txtBearingN.LostFocus
        Lost_focus_txt(txtBearingN)
    End Sub
    Private Sub txtBearingN_TextChanged(sender As Object, e As EventArgs) Handles txtBearingN.TextChanged
        ' Val reads only the leading number, so "12.5 mm" gives 12.5, and empty or non-numeric
        ' text gives 0. Dividing by mcvL stores the bearing length in inches, and every keystroke
        ' triggers a recalculation.
        mNbearing = Val(txtBearingN.Text) / mcvL

        RecalculateAll()
    End Sub

    Private Sub txtDistanceK_GotFocus(sender As Object, e As EventArgs) Handles txtDistanceK.GotFocus
        Got_focus_txt(txtDistanceK)
    End Sub
    Private Sub txtDistanceK_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDistanceK.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtDistanceK_LostFocus(sender As Object, e As EventArgs) Handles txtDistanceK.LostFocus
        Lost_focus_txt(txtDistanceK)
    End Sub
    Private Sub txtDistanceK_TextChanged(sender As Object, e As EventArgs) Handles txtDistanceK.TextChanged
        ' A typed k distance replaces the value set from the section, until another section is
        ' selected.
        mkflange = Val(txtDistanceK.Text) / mcvL

        RecalculateAll()
    End Sub
    Private Sub txtFBForce_GotFocus(sender As Object, e As EventArgs) Handles txtFBForce.GotFocus
        Got_focus_txt(txtFBForce)
    End Sub
    Private Sub txtFBForce_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFBForce.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtFBForce_LostFocus(sender As Object, e As EventArgs) Handles txtFBForce.LostFocus
        Lost_focus_txt(txtFBForce)
    End Sub
    Private Sub txtFBForce_TextChanged(sender As Object, e As EventArgs) Handles txtFBForce.TextChanged
        ' Unlike the yield stresses, moment and length, the flange force is not passed through
        ' Math.Abs, so a negative entry keeps its sign.
        mFlangeForce = Val(txtFBForce.Text) / mcvP
        RecalculateAll()
    End Sub

    Private Sub txtFyf_GotFocus(sender As Object, e As EventArgs) Handles txtFyf.GotFocus
        Got_focus_txt(txtFyf)
    End Sub
    Private Sub txtFyf_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFyf.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtFyf_LostFocus(sender As Object, e As EventArgs) Handles txtFyf.LostFocus
        Lost_focus_txt(txtFyf)
    End Sub
    Private Sub txtFyf_TextChanged(sender As Object, e As EventArgs) Handles txtFyf.TextChanged
        ' Math.Abs makes a negative entry count as positive; for example, -50 is stored as 50
        ' divided by mcvF.
        mFyf = Math.Abs(Val(txtFyf.Text)) / mcvF

        RecalculateAll()
    End Sub

    Private Sub txtFyw_GotFocus(sender As Object, e As EventArgs) Handles txtFyw.GotFocus
        Got_focus_txt(txtFyw)
    End Sub
    Private Sub txtFyw_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFyw.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtFyw_LostFocus(sender As Object, e As EventArgs) Handles txtFyw.LostFocus
        Lost_focus_txt(txtFyw)
    End Sub
    Private Sub txtFyw_TextChanged(sender As Object, e As EventArgs) Handles txtFyw.TextChanged

        ' The web yield stress is kept separately from the flange yield stress mFyf and is handled
        ' in the same way: absolute value, then divided by mcvF.
        mFyw = Math.Abs(Val(txtFyw.Text)) / mcvF


        RecalculateAll()
    End Sub

    Private Sub txtMua_WSB_GotFocus(sender As Object, e As EventArgs) Handles txtMua_WSB.GotFocus
        Got_focus_txt(txtMua_WSB)
    End Sub
    Private Sub txtMua_WSB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMua_WSB.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtMua_WSB_LostFocus(sender As Object, e As EventArgs) Handles txtMua_WSB.LostFocus
        Lost_focus_txt(txtMua_WSB)
    End Sub
    Private Sub txtMua_WSB_TextChanged(sender As Object, e As EventArgs) Handles txtMua_WSB.TextChanged
        ' The moment is stored in kip-in by dividing by mcvM. Its sign is dropped by Math.Abs.
        mMua_WSB = Math.Abs(Val(txtMua_WSB.Text)) / mcvM
        RecalculateAll()
    End Sub

    Private Sub txtUnbracedL_GotFocus(sender As Object, e As EventArgs) Handles txtUnbracedL.GotFocus
        Got_focus_txt(txtUnbracedL)
    End Sub
    Private Sub txtUnbracedL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnbracedL.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtUnbracedL_LostFocus(sender As Object, e As EventArgs) Handles txtUnbracedL.LostFocus
        Lost_focus_txt(txtUnbracedL)
    End Sub
    Private Sub txtUnbracedL_TextChanged(sender As Object, e As EventArgs) Handles txtUnbracedL.TextChanged
        ' The unbraced length is stored in inches as an absolute value.
        mUnbraced_L = Math.Abs(Val(txtUnbracedL.Text)) / mcvL
        RecalculateAll()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Hides the phi/omega panel without applying the factors currently typed in it.
        fraPhiOmega.Visible = False
    End Sub

    ''' <summary>
    ''' Refills the five phi/omega pairs, some from literals and some from the CON constants, all
    ''' formatted to two decimals. It then calls cmdApply_Click directly so the defaults take effect
    ''' as if Apply had been clicked.
    ''' </summary>
    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click
        txtPhi_1.Text = Format(0.9, "0.00")
        txtOmega_1.Text = Format(1.67, "0.00")

        txtPhi_2.Text = Format(1.0, "0.00")
        txtOmega_2.Text = Format(CONOmega_2, "0.00")

        txtPhi_3.Text = Format(CONPhi_3, "0.00")
        txtOmega_3.Text = Format(2.0, "0.00")


        txtPhi_4.Text = Format(CONPhi_4, "0.00")
        txtOmega_4.Text = Format(CONOmega_4, "0.00")

        txtPhi_5.Text = Format(0.9, "0.00")
        txtOmega_5.Text = Format(1.67, "0.00")
        cmdApply_Click(cmdApply, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' False sends output straight to the printer path of PrintOutput, while the preview menu
    ''' passes True.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        PrintOutput(False)
    End Sub

    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)
    End Sub

    ''' <summary>
    ''' Opens the user-section dialog modally, with this form as CallingObject. The channel, CHS and
    ''' RHS shape options are disabled first, so only the remaining shapes can be chosen.
    ''' </summary>
    Private Sub cmdUserSection_Click(sender As Object, e As EventArgs) Handles cmdUserSection.Click
        With My.Forms.frmUserSection
            .CallingObject = Me

            .optShape_C.Enabled = False
            .optShape_CHS.Enabled = False
            .optShape_RHS.Enabled = False

            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Each click opens a new, non-modal window holding a snapshot of mCalcDetails. Later
    ''' recalculations do not update a window that is already open.
    ''' </summary>
    Private Sub cmdVeiwCalcDetails_Click(sender As Object, e As EventArgs) Handles cmdVeiwCalcDetails.Click
        Dim frmCalcDetails As New frmCodeData

        With frmCalcDetails
            .Show()
            .Text = "Calculation details"

            .txtData.Text = mCalcDetails

            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Reads the chosen .txt file through FileRead only when the user confirms. Cancelling leaves
    ''' the current inputs unchanged.
    ''' </summary>
    Private Sub mnuFileOpenInputData_Click(sender As Object, e As EventArgs) Handles mnuFileOpenInputData.Click
        Dim dlgFileOpen As OpenFileDialog
        dlgFileOpen = Me.dlgFileOpen

        With dlgFileOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.txt)|*.txt"

            If .ShowDialog() = DialogResult.OK Then
                FileRead(.FileName)
            End If
        End With
    End Sub

    ''' <summary>
    ''' On OK, writes the inputs to the chosen path and adds that path to the most-recently-used
    ''' list. Cancelling does nothing.
    ''' </summary>
    Private Sub mnuFileSaveInputData_Click(sender As Object, e As EventArgs) Handles mnuFileSaveInputData.Click
        Dim dlgSaveFile As SaveFileDialog = Me.dlgFileSave

        With dlgSaveFile
            .Title = "Save code check data"

            If .ShowDialog() = DialogResult.OK Then
                dlgFileSave.Filter = "All files (*.txt)|*.txt"
                FileSave(.FileName)
                m_MruList.Add(dlgSaveFile.FileName)
            End If

        End With
    End Sub

End Class

End Namespace
