' Handles the span analysis form's screen events: assigning section properties to the cBeam
' objects in mcBeams, collecting each span's loads from its grid and starting
' RunStiffnessAnalysis, then reading results back through a scroll-bar cursor. Spans are numbered
' 1 to 5 and map onto tab indexes 0 to 4, the chkSection1 to chkSection5 boxes and dgvSpan1 to
' dgvSpan5. The form-level mUnits value ("SI" or "US") is shared by section assignment, the
' labels, the cursor readout and the section listing. Sections must be applied before an analysis
' run, because cmdRunAnalysis_Click stops if any span has a non-positive Ax or Ibend. The cursor
' readout interpolates the node arrays mNodesX, mBM_plot, mSF_plot and mDy.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The section comes either from the library tab (index 0, mBeamSection scaled for units) or
    ''' from the user-defined tab (text box values as typed). It goes to every beam when
    ''' chkSectionAll is ticked, and otherwise only to the spans whose own box is ticked. On success
    ''' the error label is cleared and the button colour is reset. Any exception shows a prompt to
    ''' check the spans instead.
    ''' </summary>
    Private Sub cmdApplySections_Click() Handles cmdApplySections.Click
        ' Called from ON INITIALISATION and from cmdRunAnalysis_Click()
        ' Assigns the section property from the cboSections object, to all or selected spans
        Try
            Dim mod_Ax As Double, mod_Ibend As Double, cBm As cBeam
            ' Scale is a length factor: 1 for SI and 0.0393700787... for US. It is squared for
            ' area and raised to the fourth power for Ibend, so Scale^2 ≈ 0.00155 turns an area of
            ' 10000 into about 15.5. Any other mUnits leaves Scale at 0, which gives zero
            ' properties that the run check then rejects.
            Dim Scale As Double
            If tabSection.SelectedIndex = 0 Then
                If mUnits = "SI" Then Scale = 1
                If mUnits = "US" Then Scale = 0.03937007874015748
                If chkSectionAll.Checked = True Then
                    For Each cBm In mcBeams
                        cBm.Description = cboSections.Text
                        ' Notes records how the section was assigned: "All = " here, or the span
                        ' number in the branches below.
                        cBm.Notes = "All = " & cboSections.Text
                        cBm.Ax = mBeamSection.Area * (Scale ^ 2)
                        cBm.Ibend = mBeamSection.Imajor * (Scale ^ 4)
                    Next cBm
                Else
                    ' The span boxes are checked independently, so one click can give the same
                    ' section to several spans. Spans left unticked keep their previous
                    ' properties.
                    If chkSection1.Checked = True Then
                        cBm = mcBeams(1)
                        cBm.Description = cboSections.Text
                        cBm.Notes = "1 = " & cboSections.Text
                        cBm.Ax = mBeamSection.Area * (Scale ^ 2)
                        cBm.Ibend = mBeamSection.Imajor * (Scale ^ 4)
                    End If
                    If chkSection2.Checked = True Then
                        cBm = mcBeams(2)
                        cBm.Description = cboSections.Text
                        cBm.Notes = "2 = " & cboSections.Text
                        cBm.Ax = mBeamSection.Area * (Scale ^ 2)
                        cBm.Ibend = mBeamSection.Imajor * (Scale ^ 4)
                    End If
                    If chkSection3.Checked = True Then
                        cBm = mcBeams(3)
                        cBm.Description = cboSections.Text
                        cBm.Notes = "3 = " & cboSections.Text
                        cBm.Ax = mBeamSection.Area * (Scale ^ 2)
                        cBm.Ibend = mBeamSection.Imajor * (Scale ^ 4)
                    End If
                    If chkSection4.Checked = True Then
                        cBm = mcBeams(4)
                        cBm.Description = cboSections.Text
                        cBm.Notes = "4 = " & cboSections.Text
                        cBm.Ax = mBeamSection.Area * (Scale ^ 2)
                        cBm.Ibend = mBeamSection.Imajor * (Scale ^ 4)
                    End If
                    If chkSection5.Checked = True Then
                        cBm = mcBeams(5)
                        cBm.Description = cboSections.Text
                        cBm.Notes = "5 = " & cboSections.Text
                        cBm.Ax = mBeamSection.Area * (Scale ^ 2)
                        cBm.Ibend = mBeamSection.Imajor * (Scale ^ 4)
                    End If
                End If
            Else
                ' Val reads only the leading numeric part of the text, so blank or non-numeric
                ' text gives 0, which cmdRunAnalysis_Click later reports as "has no section".
                mod_Ax = Val(txtUserArea.Text)
                mod_Ibend = Val(txtUserIbend.Text)
                If chkSectionAll.Checked = True Then
                    For Each cBm In mcBeams
                        cBm.Description = "User defined"
                        cBm.Notes = "All = User defined"
                        cBm.Ax = mod_Ax
                        cBm.Ibend = mod_Ibend
                    Next
                Else
                    If chkSection1.Checked = True Then
                        cBm = mcBeams(1)
                        cBm.Description = "User def."
                        cBm.Notes = "1 User defined"
                        cBm.Ax = mod_Ax
                        cBm.Ibend = mod_Ibend
                    End If
                    If chkSection2.Checked = True Then
                        cBm = mcBeams(2)
                        cBm.Description = "User def."
                        cBm.Notes = "2 User defined"
                        cBm.Ax = mod_Ax
                        cBm.Ibend = mod_Ibend
                    End If
                    If chkSection3.Checked = True Then
                        cBm = mcBeams(3)
                        cBm.Description = "User def."
                        cBm.Notes = "3 User defined"
                        cBm.Ax = mod_Ax
                        cBm.Ibend = mod_Ibend
                    End If
                    If chkSection4.Checked = True Then
                        cBm = mcBeams(4)
                        cBm.Description = "User def."
                        cBm.Notes = "4 User defined"
                        cBm.Ax = mod_Ax
                        cBm.Ibend = mod_Ibend
                    End If
                    If chkSection5.Checked = True Then
                        cBm = mcBeams(5)
                        cBm.Description = "User def."
                        cBm.Notes = "5 User defined"
                        cBm.Ax = mod_Ax
                        cBm.Ibend = mod_Ibend
                    End If
                End If
            End If
            ' This is reached only when every assignment succeeded. The button returns to its
            ' default visual-style background.
            DisplayError(lblError, "Clear")
            cmdApplySections.BackColor = System.Drawing.Color.FromKnownColor(Drawing.KnownColor.Control)
            cmdApplySections.UseVisualStyleBackColor = True
        Catch ex As Exception
            DisplayError(lblError, "Check spans to assign sections")
        End Try
    End Sub

    Private Sub cmdRunAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRunAnalysis.Click
        ' Assign the loads from the DGVs to the cBeam object for each span
        ' Next check the cBeam object has a section assigned, then a
        ' Then assign the 2D cLoads to the cBeamLoad object in cBeam object

        Dim cBm As cBeam, ErrorsFound As Boolean = False
        Dim i As Short
        Dim ucLoad As cBeamLoad

        ' The label is cleared first so that only messages from this run remain visible.
        DisplayError(lblError, "Clear")

        CheckSpanInput(ErrorsFound)

        ' Every span from 1 to mNumbSpans needs a positive Ax and Ibend. Any failure sets
        ' ErrorsFound, and the method exits below before any loads are touched.
        For i = 1 To mNumbSpans
            cBm = mcBeams(i)
            If cBm.Ax <= 0 Then ErrorsFound = True : DisplayError(lblError, "Span " & i & " has no section")
            If cBm.Ibend <= 0 Then ErrorsFound = True : DisplayError(lblError, "Span " & i & " has no section")

        Next i

        If ErrorsFound = True Then Exit Sub

        ' Load collections are rebuilt from the grids on every run. Because of this, the offsets
        ' added further down apply to fresh collections and do not pile up when the analysis is
        ' run again.
        For i = 1 To mNumbSpans
            If i = 1 Then mcBeams(i).cloads = BuildLoadCollectionFromDGV(dgvSpan1)
            If i = 2 Then mcBeams(i).cloads = BuildLoadCollectionFromDGV(dgvSpan2)
            If i = 3 Then mcBeams(i).cloads = BuildLoadCollectionFromDGV(dgvSpan3)
            If i = 4 Then mcBeams(i).cloads = BuildLoadCollectionFromDGV(dgvSpan4)
            If i = 5 Then mcBeams(i).cloads = BuildLoadCollectionFromDGV(dgvSpan5)
        Next i

        ' All offsets are zeroed first, then set cumulatively in the next loop.
        For i = 1 To mNumbSpans
            cBm = mcBeams(i)
            cBm.StartOffset = 0.0#
        Next i

        ' StartOffset is the sum of the lengths of the preceding spans. For spans of 5, 4 and 6,
        ' the offsets are 0, 5 and 9.
        For i = 1 To mNumbSpans
            cBm = mcBeams(i)
            If i = 1 Then cBm.StartOffset = 0.0#
            If i = 2 Then cBm.StartOffset = mcBeams(1).span
            If i = 3 Then cBm.StartOffset = mcBeams(1).span + mcBeams(2).span
            If i = 4 Then cBm.StartOffset = mcBeams(1).span + mcBeams(2).span + mcBeams(3).span
            If i = 5 Then cBm.StartOffset = mcBeams(1).span + mcBeams(2).span + mcBeams(3).span + mcBeams(4).span
        Next i

        ' Each load's Dist_a and Dist_b are shifted from positions within their span to positions
        ' along the whole beam. A load from 1.0 to 2.0 on span 3 with offset 9 becomes 10.0 to
        ' 11.0. This must happen after the offsets are set and before the stiffness analysis runs.
        For i = 1 To mNumbSpans
            cBm = mcBeams(i)
            For Each ucLoad In cBm.cLoads
                ucLoad.Dist_a = ucLoad.Dist_a + cBm.StartOffset
                ucLoad.Dist_b = ucLoad.Dist_b + cBm.StartOffset
            Next ucLoad
        Next i

        RunStiffnessAnalysis()         ' Run the stiffness analysis

    End Sub


    ''' <summary>
    ''' Each start and end option button forwards its fixed index (0 to 3) to the shared handler for
    ''' that end.
    ''' </summary>
    Private Sub opt_ec_start_0_CheckedChanged() Handles opt_ec_start_0.CheckedChanged
        opt_ec_start_CheckedChanged(0)
    End Sub

    Private Sub opt_ec_start_1_CheckedChanged() Handles opt_ec_start_1.CheckedChanged
        opt_ec_start_CheckedChanged(1)
    End Sub

    Private Sub opt_ec_start_2_CheckedChanged() Handles opt_ec_start_2.CheckedChanged
        opt_ec_start_CheckedChanged(2)
    End Sub

    Private Sub opt_ec_start_3_CheckedChanged() Handles opt_ec_start_3.CheckedChanged
        opt_ec_start_CheckedChanged(3)
    End Sub

    Private Sub opt_ec_end_0_CheckedChanged() Handles opt_ec_end_0.CheckedChanged
        opt_ec_end_CheckedChanged(0)
    End Sub

    Private Sub opt_ec_end_1_CheckedChanged() Handles opt_ec_end_1.CheckedChanged
        opt_ec_end_CheckedChanged(1)
    End Sub

    Private Sub opt_ec_end_2_CheckedChanged() Handles opt_ec_end_2.CheckedChanged
        opt_ec_end_CheckedChanged(2)
    End Sub

    Private Sub opt_ec_end_3_CheckedChanged() Handles opt_ec_end_3.CheckedChanged
        opt_ec_end_CheckedChanged(3)
    End Sub


    ''' <summary>
    ''' Index 0 to 3 maps to "pin", "fixed", "free" and "slide", stored in mEC_end, and shows only
    ''' the matching support image. "free" shows none of the three. The handler does nothing while
    ''' IsInitialising is set.
    ''' </summary>
    Private Sub opt_ec_end_CheckedChanged(ByVal index As Short)

        If IsInitialising Then Exit Sub

        Select Case index

            Case 0                           ' Pinned condition
                mEC_end = "pin"
                im_ec_end_p.Visible = True
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = False

            Case 1                           ' Fixed connection
                mEC_end = "fixed"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = True
                im_ec_end_s.Visible = False

            Case 2                           ' Free condition
                mEC_end = "free"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = False

            Case 3                           ' Sliding support
                mEC_end = "slide"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Same mapping as the end handler, stored in mEC_start. There is no IsInitialising check here,
    ''' so it also runs during form setup.
    ''' </summary>
    Private Sub opt_ec_start_CheckedChanged(ByVal index As Short)

        Select Case index

            Case 0                           ' Pinned condition
                mEC_start = "pin"
                im_ec_st_p.Visible = True
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = False

            Case 1                           ' Fixed connection
                mEC_start = "fixed"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = True
                im_ec_st_s.Visible = False

            Case 2                           ' Free condition
                mEC_start = "free"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = False

            Case 3                           ' Sliding support
                mEC_start = "slide"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Tab indexes 0 to 4 are reported as spans 1 to 5. Any other index leaves the label as it is.
    ''' </summary>
    Private Sub tabSpanLoads_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSpanLoads.SelectedIndexChanged

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select

    End Sub

    ''' <summary>
    ''' Deletes the selected rows from the grid on the current tab, then redraws the loading
    ''' diagram.
    ''' </summary>
    Private Sub cmdDeleteSpanLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteSpanLoad.Click
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DeleteDGVrows(dgvSpan1)
            Case 1
                DeleteDGVrows(dgvSpan2)
            Case 2
                DeleteDGVrows(dgvSpan3)
            Case 3
                DeleteDGVrows(dgvSpan4)
            Case 4
                DeleteDGVrows(dgvSpan5)
        End Select
        DrawLoading()
    End Sub
    ''' <summary>
    ''' Also used by cmdDeleteSpanLoad_Click, which redraws again after this method returns.
    ''' </summary>
    Private Sub DeleteDGVrows(ByVal dgv As DataGridView)
        ' Finction to delete rows from DGV
        ' DGV passed as DataGridView arg (ByRef would not work)
        Dim dgvR As DataGridViewRow, ex As Exception

        ' Each selected row is removed one at a time. A removal that throws is ignored, so the
        ' remaining selected rows are still attempted.
        For Each dgvR In dgv.SelectedRows
            Try
                dgv.Rows().Remove(dgvR)
            Catch ex
            End Try
        Next
        DrawLoading()
    End Sub

    ''' <summary>
    ''' Removes every row from the grid on the current tab, then redraws the loading diagram.
    ''' </summary>
    Private Sub cmdDeleteAllSpanLoads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAllSpanLoads.Click
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                dgvSpan1.Rows.Clear()
            Case 1
                dgvSpan2.Rows.Clear()
            Case 2
                dgvSpan3.Rows.Clear()
            Case 3
                dgvSpan4.Rows.Clear()
            Case 4
                dgvSpan5.Rows.Clear()
        End Select
        DrawLoading()
    End Sub

    Private Sub hscCursor_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hscCursor.Scroll
        ' Horizontal scroll bar associated with plotted Bending moment
        ' and Shear force diagrams, moves a red line down the diagram
        ' and displays the values at that point in the labels to the
        ' right edge of the form.
        ' Here the values are displayed which are closest to the location of
        ' the red line.
        Dim cBm As cBeam, penRed As Pen = New Pen(Color.Red, 3)
        Dim bmp As Bitmap, Lg As Graphics
        Dim i As Integer, iNode As Integer, X1, X1a, X1b, X2, X2a, X2b, X3, X3a, X3b, y As Double
        Dim SpanX1 As Integer, DistX1 As Double
        Dim Scale As Double

        ' Deflection is multiplied by 1000 for SI and 12 for US, matching the mm and in deflection
        ' labels against span lengths in m and ft.
        If mUnits = "SI" Then Scale = 1000 Else Scale = 12

        With picCursor
            bmp = New Bitmap(.Width, .Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
            Lg = Graphics.FromImage(bmp)
            Lg.Clear(Color.White)
            ' Pixel position of the red line. With Maximum 100, a picture 501 wide and NewValue
            ' 51, X1 = 50/100*501 - 1 = 249.5. Negative results are clamped to the left edge.
            X1 = CDbl(e.NewValue - 1) / hscCursor.Maximum * .Width - 1
            If X1 <= 0 Then X1 = 0
            Lg.DrawLine(penRed, CSng(X1), CSng(0), CSng(X1), CSng(.Height))
            Lg.Dispose()
            penRed.Dispose()

            ' The new bitmap replaces the old one first, and the old image is then disposed, so
            ' repeated scrolling does not keep earlier bitmaps alive.
            Dim oldImage As Image = .Image
            .Image = bmp
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End With
        ' This X1 is reused as a real distance along the whole beam. With mTotalLength 12,
        ' NewValue 50 and Maximum 100, it is 6.0.
        X1 = CDbl(e.NewValue) / hscCursor.Maximum * mTotalLength   ' X1 is real distance to cursor in metres

        ' Just use straight line interpolation
        For i = 1 To mNodesX.Length - 1
            ' iNode is the first node (from index 1) at or beyond the cursor. Values are read from
            ' the segment between nodes iNode-1 and iNode.
            If mNodesX(i) >= X1 Then iNode = i : Exit For
        Next i


        X1a = mNodesX(iNode - 1)
        X2a = mNodesX(iNode)
        X3a = X1
        X1b = mBM_plot(iNode - 1)
        X2b = mBM_plot(iNode)
        ' Moment is negated before display, unlike shear and deflection.
        y = -LinearInterp(X1a, X1b, X2a, X2b, X3a)
        lblMomentValue.Text = Format(y, "#0.00")
        X1b = mSF_plot(iNode - 1)
        X2b = mSF_plot(iNode)
        y = LinearInterp(X1a, X1b, X2a, X2b, X3a)
        lblShearValue.Text = Format(y, "#0.00")
        X1b = mDy(iNode - 1)
        X2b = mDy(iNode)
        y = LinearInterp(X1a, X1b, X2a, X2b, X3a) * Scale
        lblDeflection.Text = Format(y, "#0.000")

        ' Find out in which span the node gets located
        X2 = 0
        X3 = 0
        ' X3 and X2 are the start and end of span i. For spans of 5 and 4 and X1 = 6, span 2
        ' matches with DistX1 = 1.00. At X1 equal to the total length, no span satisfies X1 < X2,
        ' so SpanX1 and DistX1 stay 0.
        For i = 1 To mNumbSpans
            cBm = mcBeams(i)
            X2 = X2 + cBm.Span
            X3 = X2 - cBm.Span
            If X1 < X2 Then DistX1 = X1 - X3 : SpanX1 = i : Exit For
        Next i

        If mUnits = "SI" Then
            lblDistance.Text = "Span " & SpanX1 & ".   " & DistX1.ToString("0.00 m")
        Else
            lblDistance.Text = "Span " & SpanX1 & ".   " & DistX1.ToString("0.00 ft")
        End If
    End Sub

    ''' <summary>
    ''' Straight-line value through (x1,y1) and (x2,y2) at x3. For (2,10), (4,20) and x3 = 3, it
    ''' returns 15. Equal x values show a message box and return 0.
    ''' </summary>
    Private Function LinearInterp(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3_ToReturn_y3 As Double) As Double
        ' x1 = X1a : y1 = X1b
        ' x2 = X2a : y2 = X2b
        ' x3 is the coordinate of the cursor x position, and the return value y3 is the y location
        If x1 = x2 Then MsgBox("LinearInterpolation, distances x1 and x2 are equal") : Return 0
        Return y1 + ((y2 - y1) / (x2 - x1) * (x3_ToReturn_y3 - x1))
    End Function

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Units are stored with SaveSetting under this application, section and key, so they can
        ' be read back with GetSetting using the same three names.
        Call SaveSetting("SpanAnalysis", "frmSpanAnalysis", "Units", mUnits)
        Me.Close()
    End Sub

    Private Sub mnuPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrinter.Click
        ' Prints the part of the program which is on screen.
        ' e.g. section data, force to be used from BS785 (No 17/18), analysis results.
        Call PrintOutput(False)
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        ' Prints the part of the program which is on screen.
        ' e.g. section data, force to be used from BS785 (No 17/18), analysis results.
        Call PrintOutput(True)
    End Sub

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The file name chosen in the dialog is passed straight to OpenFile.
                OpenFile(.FileName)                ' responsible for adding to MRU
            End If
        End With
    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click

        With dlgSave
            .Title = "Save analysis data"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                SaveFile(.FileName)
                ' The file is added to the MRU list only after SaveFile returns.
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds one text line per span from mcBeams and shows the result in a new frmCodeData window.
    ''' </summary>
    Private Sub mnuViewSections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSections.Click
        Dim ii As Short
        Dim frmC As frmCodeData
        Dim sArea As Double, sIbend As Double, sLength As Double
        Dim StrDiag As String

        For ii = 1 To mNumbSpans
            sLength = mcBeams(ii).span  ' Assign values for convenience
            sArea = mcBeams(ii).ax
            sIbend = mcBeams(ii).Ibend

            Select Case mUnits
                Case "SI"
                    ' SI values are shown without decimals and US values with two. Any other
                    ' mUnits adds no line for that span.
                    StrDiag = StrDiag & "Span " & ii & "   " & sLength & "m  " & mcBeams(ii).description & "   Area (mm2)= " & sArea.ToString("0") & "   I bending (mm4)= " & sIbend.ToString("0") & vbCrLf
                Case "US"
                    StrDiag = StrDiag & "Span " & ii & "   " & sLength & "ft " & mcBeams(ii).description & "   Area (in2)= " & sArea.ToString("0.00") & "   I bending (in4)= " & sIbend.ToString("0.00") & vbCrLf
                Case Else
            End Select

        Next ii
        frmC = New frmCodeData              ' create a new instance of the form.
        frmC.Width = 800
        frmC.Text = "Span section data"
        frmC.Show()
        ' The text is set after Show, on the new instance just created.
        frmC.txtData.Text = StrDiag               ' Require a txtData text box 'Multiline' on the form.
    End Sub

    ''' <summary>
    ''' Switching units fires both option handlers. The one whose button is being cleared leaves
    ''' mUnits unchanged and only refreshes the labels.
    ''' </summary>
    Private Sub optUnitsSI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnitsSI.CheckedChanged
        If optUnitsSI.Checked = True Then mUnits = "SI"
        SetScreenForUnits()
    End Sub

    Private Sub optUnitsUS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnitsUS.CheckedChanged
        If optUnitsUS.Checked = True Then mUnits = "US"
        SetScreenForUnits()
    End Sub

    ''' <summary>
    ''' Sets the axis and input labels to match mUnits. Any value other than "SI" or "US" leaves
    ''' them unchanged.
    ''' </summary>
    Private Sub SetScreenForUnits()
        ' Called from    optUnitsSI_CheckedChanged() and optUnitsUS_CheckedChanged()
        ' and from       ON INITIALISATION
        Select Case mUnits
            Case "SI"
                lblSFD.Text = "Shear force (kN)"
                lblBMD.Text = "Bending moments (kNm)"
                lblDefn.Text = "Deflection (mm)"
                lblSpanLengths.Text = "Span lengths (m)"
                lbl2D_Ax.Text = "Area               (mm2)"
                lbl2D_Ibend.Text = "I bending axis (mm4)"
                lblDefln0.Text = "Maximum span deflection (" & mchrDelta & ") mm"
            Case "US"
                lblSFD.Text = "Shear force (kip)"
                lblBMD.Text = "Bending moments (kip-ft)"
                lblDefn.Text = "Deflection (in)"
                lblSpanLengths.Text = "Span lengths (ft)"
                lbl2D_Ax.Text = "Area               (in2)"
                lbl2D_Ibend.Text = "I bending axis (in4)"
                lblDefln0.Text = "Maximum span deflection (" & mchrDelta & ") in"
            Case Else
        End Select
    End Sub

    Private Sub cmdUseShearValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUseShearValue.Click
        ' The label was formatted in the current culture, but Val only recognises a period as the
        ' decimal point. For example, "12,50" becomes "12.50", then 12.5, and is written to the
        ' calling form as invariant "12.5".
        mCallingForm.txtInput_10.text = Val(lblShearValue.Text.Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, ".")).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub cmdUseMomentValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUseMomentValue.Click
        ' Same conversion as the shear value, but the moment goes into txtInput_8.
        mCallingForm.txtInput_8.text = Val(lblMomentValue.Text.Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, ".")).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    ''' <summary>
    ''' A right-click shows the shared ContextMenuStrip1 at the click point, relative to the clicked
    ''' picture. The two diagram pictures below do the same.
    ''' </summary>
    Private Sub picLoading_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLoading.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(picLoading, New Point(e.X, e.Y))

        End If
    End Sub

    Private Sub picPlot_SFD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPlot_SFD.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(picPlot_SFD, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub picPlot_BMD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPlot_BMD.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(picPlot_BMD, New Point(e.X, e.Y))

        End If
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' Passes the form and the application's name, version, date, message and registered user
        ' to DisplayAboutForm.
        Call DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub


End Class
