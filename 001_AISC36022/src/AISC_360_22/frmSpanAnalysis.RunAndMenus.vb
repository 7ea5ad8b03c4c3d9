Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

' The span analysis's start, run, plots and menus, as 008_BSEN199022007/src/frmSpanAnalysis.ScreenEvents.vb holds them
' (this form is AISC_360_22.frmSpanAnalysis, so that piece cannot be linked: a partial class
' merges only within its own namespace).
Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form


#Region "analysis"

    ''' <summary>
    ''' Checks sections, reloads the span loads from the grids, moves load positions from span-local
    ''' to whole-beam distances, then runs the stiffness analysis. The order of these steps matters.
    ''' </summary>
    Private Sub cmdRunAnalysis_Click(sender As Object, e As EventArgs) Handles cmdRunAnalysis.Click

        Dim b As Int16

        Dim bError As Boolean
        bError = False

        Dim beam As cBeam
        Dim bl As cBeamLoad

        DisplayError(lblError, "Clear")
        ' The checks below only ever set bError to True, so an error flagged here still stops the
        ' run.
        CheckSpanInput(bError)

        'check analysis properties have been set
        For b = 1 To mNumbSpans
            ' mcBeams is a VB Collection and is 1-based. It must hold at least mNumbSpans beams.
            beam = mcBeams(b)
            If beam.Ax <= 0 Then
                bError = True
                DisplayError(lblError, "Span " & b & " has no section")
            End If
            If beam.Ibend <= 0 Then
                bError = True
                DisplayError(lblError, "Span " & b & " has no section")
            End If
        Next

        ' Every span is checked before this exit, so all missing sections are reported, not just
        ' the first.
        If bError = True Then Exit Sub

        'set new span loads
        For b = 1 To mNumbSpans
            ' The offset step below adds to whatever Dist_a and Dist_b hold, so it must come after
            ' this reassignment from the grids.
            If b = 1 Then mcBeams(b).cloads = BuildLoadCollectionFromDGV(dgvSpan1)
            If b = 2 Then mcBeams(b).cloads = BuildLoadCollectionFromDGV(dgvSpan2)
            If b = 3 Then mcBeams(b).cloads = BuildLoadCollectionFromDGV(dgvSpan3)
            If b = 4 Then mcBeams(b).cloads = BuildLoadCollectionFromDGV(dgvSpan4)
            If b = 5 Then mcBeams(b).cloads = BuildLoadCollectionFromDGV(dgvSpan5)
        Next

        For b = 1 To mNumbSpans
            beam = mcBeams(b)
            beam.StartOffset = 0
        Next

        'find all span start offsets
        For b = 1 To mNumbSpans
            beam = mcBeams(b)
            If b = 1 Then beam.StartOffset = 0
            If b = 2 Then beam.StartOffset = mcBeams(1).span
            If b = 3 Then beam.StartOffset = mcBeams(1).span + mcBeams(2).span
            If b = 4 Then beam.StartOffset = mcBeams(1).span + mcBeams(2).span + mcBeams(3).span
            If b = 5 Then beam.StartOffset = mcBeams(1).span + mcBeams(2).span + mcBeams(3).span + mcBeams(4).span
        Next

        'adjust load positions by start offset
        For b = 1 To mNumbSpans
            beam = mcBeams(b)
            For Each bl In beam.cLoads

                bl.Dist_a = bl.Dist_a + beam.StartOffset
                bl.Dist_b = bl.Dist_b + beam.StartOffset

            Next
        Next

        ' The analysis takes load positions along the whole beam, as set above.
        RunStiffnessAnalysis()

    End Sub

#End Region

#Region "UI"

    ''' <summary>
    ''' Each radio button passes its index to the shared handler: 0 pin, 1 fixed, 2 free, 3 slide.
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
    ''' A free end has no support image, so all three pictures are hidden.
    ''' </summary>
    Private Sub opt_ec_end_CheckedChanged(ByVal index As Int16)

        If IsInitialising Then
            Exit Sub
        End If

        Select Case index
            Case 0
                mEC_end = "pin"
                im_ec_end_p.Visible = True
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = False
            Case 1
                mEC_end = "fixed"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = True
                im_ec_end_s.Visible = False
            Case 2
                mEC_end = "free"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = False
            Case 3
                mEC_end = "slide"
                im_ec_end_p.Visible = False
                im_ec_end_f.Visible = False
                im_ec_end_s.Visible = True

        End Select

    End Sub

    Private Sub opt_ec_start_CheckedChanged(ByVal index As Int16)

        Select Case index
            Case 0
                mEC_start = "pin"
                im_ec_st_p.Visible = True
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = False
            Case 1
                mEC_start = "fixed"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = True
                im_ec_st_s.Visible = False
            Case 2
                mEC_start = "free"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = False
            Case 3
                mEC_start = "slide"
                im_ec_st_p.Visible = False
                im_ec_st_f.Visible = False
                im_ec_st_s.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Tab index 0 to 4 maps to span 1 to 5, here and in both delete handlers.
    ''' </summary>
    Private Sub tabSpanLoads_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabSpanLoads.SelectedIndexChanged

        Select Case tabSpanLoads.SelectedIndex
            Case 0 : DisplayWarning(lblError, "Loading span 1")
            Case 1 : DisplayWarning(lblError, "Loading span 2")
            Case 2 : DisplayWarning(lblError, "Loading span 3")
            Case 3 : DisplayWarning(lblError, "Loading span 4")
            Case 4 : DisplayWarning(lblError, "Loading span 5")
        End Select

    End Sub

    Private Sub cmdDeleteSpanLoad_Click(sender As Object, e As EventArgs) Handles cmdDeleteSpanLoad.Click

        Select Case tabSpanLoads.SelectedIndex
            Case 0 : DeleteDGVrows(dgvSpan1)
            Case 1 : DeleteDGVrows(dgvSpan2)
            Case 2 : DeleteDGVrows(dgvSpan3)
            Case 3 : DeleteDGVrows(dgvSpan4)
            Case 4 : DeleteDGVrows(dgvSpan5)
        End Select

        DrawLoading()

    End Sub

    ''' <summary>
    ''' Removes the selected load rows from one span grid and redraws the loading.
    ''' </summary>
    Private Sub DeleteDGVrows(ByVal dgv As DataGridView)

        For Each r As DataGridViewRow In dgv.SelectedRows
            Try
                ' Remove throws for the uncommitted new row. The empty Catch skips such rows and
                ' the loop goes on.
                dgv.Rows.Remove(r)
            Catch ex As Exception
            End Try
        Next

        DrawLoading()

    End Sub

    Private Sub cmdDeleteAllSpanLoads_Click(sender As Object, e As EventArgs) Handles cmdDeleteAllSpanLoads.Click

        Select Case tabSpanLoads.SelectedIndex
            Case 0 : dgvSpan1.Rows.Clear()
            Case 1 : dgvSpan2.Rows.Clear()
            Case 2 : dgvSpan3.Rows.Clear()
            Case 3 : dgvSpan4.Rows.Clear()
            Case 4 : dgvSpan5.Rows.Clear()
        End Select

        DrawLoading()

    End Sub

#End Region

#Region "results"

    ''' <summary>
    ''' Redraws the cursor line, then reads moment, shear and deflection at the cursor by
    ''' interpolating between the two nodes either side of it.
    ''' </summary>
    Private Sub hscCursor_Scroll(sender As Object, e As ScrollEventArgs) Handles hscCursor.Scroll

        Dim p As New Pen(Color.Red, 3)

        Dim i As Integer
        Dim d1 As Double, d2 As Double, d3 As Double, va As Double, vb As Double, rv As Double, L As Double
        Dim DeflDivisor As Double
        ' This value multiplies the result: it turns m into mm, or ft into in, to match the
        ' deflection label.
        If mUnits = "SI" Then DeflDivisor = 1000 Else DeflDivisor = 12

        With picCursor
            Dim bit As New Bitmap(.Width, .Height, Imaging.PixelFormat.Format32bppPArgb)
            Dim grap = Graphics.FromImage(bit)
            grap.Clear(Color.White)

            Dim X As Single
            ' Maps the scroll value to a pixel column. With Maximum 100, NewValue 51 and width
            ' 400, X = 0.5 * 400 - 1 = 199. The first position is clamped to 0.
            X = (((e.NewValue - 1) / hscCursor.Maximum) * .Width) - 1
            If X <= 0 Then X = 0
            grap.DrawLine(p, X, 0, X, .Height)
            grap.Dispose()
            p.Dispose()
            Dim oldImage As Image = .Image
            .Image = bit
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End With

        'draw position on span
        'draw moment and moment value (BMD)
        'draw shear force value (SFD) position and value on span
        'draw deflection (span) value position and value on span

        ' for the scroll bar
        ' get d1 - lower node
        ' d2 - upper node
        ' d3 - cursor position

        Dim cBeam As cBeam

        ' Cursor distance along the whole beam. With Maximum 100, NewValue 25 and a 20 m beam, L =
        ' 5 m.
        L = (e.NewValue / hscCursor.Maximum) * mTotalLength

        Dim nReturn As Integer
        ' Finds the first node at or beyond L. The loop starts at 1, so the lower node index
        ' nReturn - 1 is at least 0 whenever a node is found.
        For i = 1 To UBound(mNodesX)
            If mNodesX(i) >= L Then
                nReturn = i
                Exit For
            End If
        Next

        d1 = mNodesX(nReturn - 1)
        d2 = mNodesX(nReturn)
        d3 = L
        va = mBM_plot(nReturn - 1)
        vb = mBM_plot(nReturn)
        ' Only the moment is negated for display; shear and deflection keep the sign of their
        ' arrays.
        rv = -LinearInterp(d1, va, d2, vb, d3)
        lblMomentValue.Text = Format(rv, "#0.00")

        va = mSF_plot(nReturn - 1)
        vb = mSF_plot(nReturn)
        rv = LinearInterp(d1, va, d2, vb, d3)
        lblShearValue.Text = Format(rv, "#0.00")

        va = mDy(nReturn - 1)
        vb = mDy(nReturn)
        rv = LinearInterp(d1, va, d2, vb, d3) * DeflDivisor
        lblDeflection.Text = Format(rv, "#0.000")

        Dim span_total As Double
        Dim span_start As Double
        Dim cursor_beam As Double
        span_total = 0
        Dim span_num As Integer

        ' Finds the span holding L and the distance into it. The test is strict, so a cursor on an
        ' inner support belongs to the next span. At L equal to the total length no span matches,
        ' and span_num and cursor_beam keep 0.
        For b As Integer = 1 To mNumbSpans
            cBeam = mcBeams(b)

            span_total = span_total + cBeam.span
            span_start = span_total - cBeam.span
            If L < span_total Then
                cursor_beam = L - span_start
                span_num = b
                Exit For
            End If

        Next

        If mUnits = "SI" Then
            lblDistance.Text = ("Span " & span_num & ".   " & cursor_beam.ToString("0.00 m"))
        Else
            lblDistance.Text = ("Span " & span_num & ".   " & cursor_beam.ToString("0.00 ft"))
        End If

    End Sub

    ''' <summary>
    ''' Straight-line value at x3 between (x1, y1) and (x2, y2). Equal x values show a message and
    ''' give 0.
    ''' </summary>
    Private Function LinearInterp(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3_ToReturn_y3 As Double) As Double

        If x1 = x2 Then

            'x values are equal
            MsgBox("LinearInterpolation, distances x1 and x2 are equal")
            Return 0

        End If

        ' For (0, 10) and (4, 30) at x3 = 1, this gives 10 + 20 / 4 * 1 = 15.
        LinearInterp = y1 + (y2 - y1) / (x2 - x1) * (x3_ToReturn_y3 - x1)

    End Function

#End Region

#Region "file menu"
    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click

        ' SaveSetting stores the units in the current user's VB program settings under
        ' "SpanAnalysis".
        SaveSetting("SpanAnalysis", "frmSpanAnalysis", "Units", mUnits)

        Me.Close()

    End Sub

    Private Sub mnuPrinter_Click(sender As Object, e As EventArgs) Handles mnuPrinter.Click

        PrintOutput(False)

    End Sub

    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click

        PrintOutput(True)

    End Sub

    Private Sub mnuFileOpen_Click(sender As Object, e As EventArgs) Handles mnuFileOpen.Click

        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                OpenFile(.FileName)
            End If
        End With

    End Sub

    Private Sub mnuFileSave_Click(sender As Object, e As EventArgs) Handles mnuFileSave.Click

        With dlgSave
            .Title = "Save analysis data"
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                SaveFile(.FileName)
                ' The path goes on the recent list only after SaveFile returns.
                m_MruList.Add(.FileName)

            End If
        End With

    End Sub

    Private Sub mnuViewSections_Click(sender As Object, e As EventArgs) Handles mnuViewSections.Click

        Dim s As String
        Dim a As Int16

        Dim lngSpan As Double
        Dim lngAx As Double
        Dim lngIbend As Double

        For a = 1 To mNumbSpans
            lngSpan = mcBeams(a).span
            lngAx = mcBeams(a).ax
            lngIbend = mcBeams(a).Ibend

            Select Case mUnits
                Case "SI"
                    s = s & "Span " & a & "   " & lngSpan & "m  " & mcBeams(a).description
                    s = s & "   Area (mm2)= " & lngAx.ToString("0")
                    s = s & "   I bending (mm4)= " & lngIbend.ToString("0") & vbCrLf

                Case "US"
                    s = s & "Span " & a & "   " & lngSpan & "ft " & mcBeams(a).description
                    s = s & "   Area (in2)= " & lngAx.ToString("0.00")
                    s = s & "   I bending (in4)= " & lngIbend.ToString("0.00") & vbCrLf

            End Select

        Next

        Dim fd As New frmCodeData
        fd.Width = 800
        fd.Text = "Span section data"
        fd.Show()
        ' The text is set after Show, on the form that is already visible.
        fd.txtData.Text = s

    End Sub

#End Region

#Region "units"

    Private Sub optUnitsSI_CheckedChanged(sender As Object, e As EventArgs) Handles optUnitsSI.CheckedChanged

        ' Switching units fires both radio handlers, but only the checked one sets mUnits. Only
        ' label texts change; no entered or computed value is converted.
        If optUnitsSI.Checked Then mUnits = "SI"
        SetScreenForUnits()

    End Sub

    Private Sub optUnitsUS_CheckedChanged(sender As Object, e As EventArgs) Handles optUnitsUS.CheckedChanged
        If optUnitsUS.Checked Then mUnits = "US"
        SetScreenForUnits()
    End Sub

    Private Sub SetScreenForUnits()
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

        End Select

    End Sub

#End Region

    Private Sub cmdUseShearValue_Click(sender As Object, e As EventArgs) Handles cmdUseShearValue.Click
        ' Val takes only a period as the decimal point, here and in the main form, so the label's
        ' separator becomes a period and the value goes on with one.
        mCallingForm.txtInput_10.text = Val(lblShearValue.Text.Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, ".")).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub cmdUseMomentValue_Click(sender As Object, e As EventArgs) Handles cmdUseMomentValue.Click
        mCallingForm.txtInput_8.text = Val(lblMomentValue.Text.Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, ".")).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

#Region "context menu strip"

    ''' <summary>
    ''' Right-click only. The shared menu opens at the click point relative to the picture box.
    ''' </summary>
    Private Sub picLoading_MouseUp(sender As Object, e As MouseEventArgs) Handles picLoading.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(picLoading, New System.Drawing.Point(e.X, e.Y))
        End If

    End Sub

    Private Sub picPlot_SFD_MouseUp(sender As Object, e As MouseEventArgs) Handles picPlot_SFD.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(picPlot_SFD, New System.Drawing.Point(e.X, e.Y))
        End If
    End Sub

    Private Sub picPlot_BMD_MouseUp(sender As Object, e As MouseEventArgs) Handles picPlot_BMD.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(picPlot_BMD, New System.Drawing.Point(e.X, e.Y))
        End If
    End Sub

#End Region

    Private Sub mnuHelpAbout_Click(sender As Object, e As EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub

    Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click

        Dim s As String

        s = "This application analyses a continuous beam of up to 5 spans." & vbCrLf
        s = s & "Select the required number of spans, enter span lengths and then set the section for each span using the drop -down list in the 'Beam sections' input area." & vbCrLf
        s = s & "The selected section for each span is shown in the menu item 'View sections'." & vbCrLf
        s = s & "Apply span loads using the loading icons. The span loaded is the selected span tab." & vbCrLf & vbCrLf
        s = s & "Once the sections and loading are applied press the 'Run analysis' button." & vbCrLf & vbCrLf
        s = s & "The horizontal scroll bar can be used to show results at any (cursor) postion on the analysis model." & vbCrLf & vbCrLf
        s = s & "Right mouse click on the loading, shear force or bending moment plots to copy that plot for pasting elsewhere."

        MsgBox(s, MsgBoxStyle.Question, "Help")

    End Sub


End Class
End Namespace
