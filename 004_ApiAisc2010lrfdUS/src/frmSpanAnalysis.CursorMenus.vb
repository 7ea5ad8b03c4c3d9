' Handles the span analysis form's result cursor, menus, unit options and plot context menus.
' Moving the scroll bar redraws a red marker on picCursor and maps the slider value to a distance
' along the model. It then finds the two nodes in mNodesX on either side of that distance and
' linearly interpolates moment, shear and deflection from mBM_plot, mSF_plot and mDy. mDy must use
' the same indexing as mNodesX. The span and the offset within it come from adding up the span
' lengths in mcBeams. The unit radio buttons set mUnits, which selects the captions and the
' deflection scale, and it is saved on exit.
Imports UserData_NET

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'Application variables

    Private Sub hscCursor_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hscCursor.Scroll
        'To show the results at a given position along the model
        'Cursor position e.newvalue is a percentage of the maximum movement
        'of the slider bar

        Dim iLeft As Integer
        Dim iSpan As Integer
        Dim CurrentCursorPos As Double
        Dim oBeam As cBeam
        Dim bmpCurs As Bitmap
        Dim gfx As Graphics
        Dim i As Integer
        Dim Conv_m_ft As Double
        Dim pcb As PictureBox
        Dim penCursor As Pen = New Pen(Color.Red, 3)
        Dim XI As Double
        Dim YIa As Double
        Dim PositionX As Double
        Dim Delta_UDL As Single
        Dim mSF_i As Double
        Dim mSF_iPlus1 As Double
        Dim mBM_i As Double
        Dim mBM_iPlus1 As Double
        Dim mDy_i As Double
        Dim mDy_iPlus1 As Double
        Dim mXI_i As Double
        Dim mXI_iPlus1 As Double
        Dim j As Integer
        Dim Offset As Double

        ' The interpolated deflection is multiplied by this, so 1000 turns metres into millimetres
        ' for SI and 12 turns feet into inches for US.
        If mUnits = "SI" Then
            Conv_m_ft = 1000
        Else
            Conv_m_ft = 12 'inches per foot
        End If

        pcb = picCursor
        'Draw a bitmap for the Cursor
        bmpCurs = New Bitmap(pcb.Width, _
                             pcb.Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        gfx = System.Drawing.Graphics.FromImage(bmpCurs)
        gfx.Clear(Color.White)

        ' Pixel x of the marker: with NewValue 51, Maximum 100 and a 401-pixel-wide box, (51 - 1)
        ' / 100 × 401 - 1 = 199.5. Values at the far left would go negative, so they are clamped
        ' to 0.
        Delta_UDL = (e.NewValue - 1) / hscCursor.Maximum * pcb.Width - 1 'Smallest change in dist on hscCursor
        If Delta_UDL <= 0 Then Delta_UDL = 0
        gfx.DrawLine(penCursor, Delta_UDL, 0, Delta_UDL, CInt(pcb.Height))
        gfx.Dispose()
        penCursor.Dispose()
        ' The previous bitmap is disposed only after the new one is assigned, so the box never
        ' holds a disposed image, and each scroll releases the old GDI bitmap.
        Dim oldImage As Image = pcb.Image
        pcb.Image = bmpCurs
        If oldImage IsNot Nothing Then oldImage.Dispose()
        ' Model distance of the cursor: NewValue 50 of Maximum 100 on a 12-long model gives 6.0.
        CurrentCursorPos = e.NewValue / hscCursor.Maximum * mTotalLength
        'Find the data point above(mNumbSpans+1) and the first below the Cursor
        For i = 1 To mNodesX.Length - 1

            If mNodesX(i) >= CurrentCursorPos Then
                j = i
                Exit For
            End If

        Next

        mXI_i = mNodesX(j - 1)
        mXI_iPlus1 = mNodesX(j)
        'Stops the cursor following next load in, when reading results on rhs of screen
        PositionX = CurrentCursorPos

        'Calculate the moment at the cursor
        mBM_i = mBM_plot(j - 1)
        mBM_iPlus1 = mBM_plot(j)

        ' The moment is negated for display and shown to two decimals.
        lblMomentValue.Text = Format(-LinearInterp(mXI_i, mBM_i, mXI_iPlus1, mBM_iPlus1, PositionX), "#0.00")

        'Calculate the shear at the cursor
        mSF_i = mSF_plot(j - 1)
        mSF_iPlus1 = mSF_plot(j)

        lblShearValue.Text = Format(LinearInterp(mXI_i, mSF_i, mXI_iPlus1, mSF_iPlus1, PositionX), "#0.00")
        'Calculate the deflection at the cursor
        mDy_i = mDy(j - 1)
        mDy_iPlus1 = mDy(j)
        'Converts to mm or inches for the scroll bar output
        lblDeflection.Text = Format(LinearInterp(mXI_i, mDy_i, mXI_iPlus1, mDy_iPlus1, _
                                                 PositionX) * Conv_m_ft, "#0.000")

        XI = 0
        YIa = 0

        'Find out which span the cursor is on
        For iSpan = 1 To mNumbSpans
            oBeam = mcBeams.Item(iSpan)
            XI = XI + oBeam.Span
            'Find the first value < than current cursor position
            YIa = XI - oBeam.Span

            If CurrentCursorPos < XI Then
                Offset = CurrentCursorPos - YIa
                iLeft = iSpan
                Exit For
            End If
        Next

        If mUnits = "SI" Then
            ' In these numeric formats the letters m and ft are literal suffixes, so 1 shows as
            ' "1.00 m".
            lblDistance.Text = "Span " & CStr(iLeft) & ".   " & Offset.ToString("0.00 m")
        Else
            lblDistance.Text = "Span " & CStr(iLeft) & ".   " & Offset.ToString("0.00 ft")

        End If

    End Sub


    Private Function LinearInterp(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, _
                                ByVal x3_ToReturn_y3 As Double) As Double

        ' If two nodes share the same x, the slope would divide by zero. Instead a message is
        ' shown and 0 is returned, so the label reads 0.00.
        If x1 = x2 Then
            MsgBox("LinearInterpolation, distances x1 and x2 are equal")
            Return 0
        End If
        ' Straight-line interpolation: with x1 = 4, y1 = 10, x2 = 6, y2 = 20 and x3 = 5, the
        ' result is 10 + 10/2 × 1 = 15.
        Return y1 + (y2 - y1) / (x2 - x1) * (x3_ToReturn_y3 - x1)

    End Function

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click

        ' Writes the units choice to the Visual Basic application settings store before the form
        ' closes.
        SaveSetting("SpanAnalysis", "frmSpanAnalysis", "Units", mUnits)
        Me.Close()

    End Sub

    Private Sub mnuPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrinter.Click

        ' The Boolean passed to PrintOutput chooses printing directly (False) or showing a preview
        ' (True).
        PrintOutput(False)

    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click

        PrintOutput(True)

    End Sub

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click

        'Gets a user file with the required extension

        With dlgOpen
            .Title = "Open existing data file"
            ' Any file type is accepted, and OpenFile receives the path only when the dialog
            ' returns OK.
            .Filter = "All files (*.*)|*.*"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                OpenFile(.FileName)

            End If
        End With

    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click

        With dlgSave
            .Title = "Save analysis data"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveFile(.FileName)
                ' The path is added to the recent-files list only after SaveFile has returned.
                m_MruList.Add(.FileName)
            End If

        End With

    End Sub

    Private Sub mnuViewSections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSections.Click

        'Shows all section details for each span
        Dim i As Short
        Dim strData As String
        Dim Ax As Double
        Dim Ibend As Double
        Dim Span As Double
        Dim txtData As frmCodeData

        For i = 1 To mNumbSpans
            Span = mcBeams.Item(i).span
            Ax = mcBeams.Item(i).ax
            Ibend = mcBeams.Item(i).Ibend

            Select Case mUnits
                Case "SI"
                    strData &= "Span " & CStr(i) & "   " & CStr(Span) & "m  " & _
                        mcBeams.Item(i).description & _
                        "   Area (mm2)= " & Ax.ToString("0") & _
                        "   I bending (mm4)= " & Ibend.ToString("0") & vbCrLf
                Case "US"
                    strData &= "Span " & CStr(i) & "   " & CStr(Span) & "ft " & _
                        mcBeams.Item(i).description & _
                        "   Area (in2)= " & Ax.ToString("0.00") & _
                        "   I bending (in4)= " & Ibend.ToString("0.00") & vbCrLf
            End Select

        Next i

        txtData = New frmCodeData()
        txtData.Width = 800
        txtData.Text = "Span section data"
        txtData.Show()
        txtData.txtData.Text = strData

    End Sub

    Private Sub optUnitsSI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnitsSI.CheckedChanged

        ' Changing one radio button also fires the handler of the button being cleared. That
        ' handler leaves mUnits as it is, but it still refreshes the captions.
        If optUnitsSI.Checked = True Then mUnits = "SI"
        SetScreenForUnits()

    End Sub

    Private Sub optUnitsUS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnitsUS.CheckedChanged

        If optUnitsUS.Checked = True Then mUnits = "US"
        SetScreenForUnits()

    End Sub


    ''' <summary>
    ''' Only captions change here; numbers already plotted or shown in labels are not converted. A
    ''' value of mUnits other than SI or US leaves every caption as it was.
    ''' </summary>
    Private Sub SetScreenForUnits()

        'This routine sets the captions on the screen for the selected units.

        If mUnits = "SI" Then


            lblSFD.Text = "Shear force (kN)"
            lblBMD.Text = "Bending moments (kNm)"
            lblDefn.Text = "Deflection (mm)"
            lblSpanLengths.Text = "Span lengths (m)"
            lbl2D_Ax.Text = "Area               (mm2)"
            lbl2D_Ibend.Text = "I bending axis (mm4)"
            lblDefln0.Text = "Maximum span deflection (" & mchrDelta & ") mm"

        ElseIf mUnits = "US" Then


            lblSFD.Text = "Shear force (kip)"
            lblBMD.Text = "Bending moments (kip-ft)"
            lblDefn.Text = "Deflection (in)"
            lblSpanLengths.Text = "Span lengths (ft)"
            lbl2D_Ax.Text = "Area               (in2)"
            lbl2D_Ibend.Text = "I bending axis (in4)"
            lblDefln0.Text = "Maximum span deflection (" & mchrDelta & ") in"
        End If

    End Sub

    Private Sub cmdUseShearValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUseShearValue.Click

        ' The label text is read with the current culture, as it was formatted, and passed on with a
        ' period, as the main form reads it with Val; unreadable text gives 0.
        Dim dValue As Double
        Double.TryParse(lblShearValue.Text, dValue)
        mCallingForm.txtInput_10.text = dValue.ToString(Globalization.CultureInfo.InvariantCulture)

    End Sub

    Private Sub cmdUseMomentValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUseMomentValue.Click

        ' The moment label holds the sign-flipped value, so that displayed sign is what reaches
        ' txtInput_8.
        Dim dValue As Double
        Double.TryParse(lblMomentValue.Text, dValue)
        mCallingForm.txtInput_8.text = dValue.ToString(Globalization.CultureInfo.InvariantCulture)

    End Sub

    Private Sub picLoading_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLoading.MouseUp

        ' All three plot boxes share one context menu, shown at the click point in the clicked
        ' control's coordinates.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip1.Show(Me.picLoading, New System.Drawing.Point(e.X, e.Y))
        End If

    End Sub
    Private Sub picPlot_SFD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPlot_SFD.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip1.Show(Me.picPlot_SFD, New System.Drawing.Point(e.X, e.Y))
        End If

    End Sub
    Private Sub picPlot_BMD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPlot_BMD.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip1.Show(Me.picPlot_BMD, New System.Drawing.Point(e.X, e.Y))
        End If

    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        Dim strNotes As String

        ' The help text is built as one string with line breaks and shown in a single message box.
        strNotes = "This application analyses a continuous beam of up to 5 spans." & vbCrLf
        strNotes = strNotes & "Select the required number of spans, enter span lengths and then set the section for each span using the drop -down list in the 'Beam sections' input area." & vbCrLf
        strNotes = strNotes & "The selected section for each span is shown in the menu item 'View sections'." & vbCrLf
        strNotes = strNotes & "Apply span loads using the loading icons. The span loaded is the selected span tab." & vbCrLf & vbCrLf
        strNotes = strNotes & "Once the sections and loading are applied press the 'Run analysis' button." & vbCrLf & vbCrLf
        strNotes = strNotes & "The horizontal scroll bar can be used to show results at any (cursor) postion on the analysis model." & vbCrLf & vbCrLf
        strNotes = strNotes & "Right mouse click on the loading, shear force or bending moment plots to copy that plot for pasting elsewhere."

        MsgBox(strNotes, MsgBoxStyle.Question, "Help")

    End Sub

End Class
