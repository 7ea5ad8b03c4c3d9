' Event handlers for a single-angle design form under AISC 360-16: user edits to option buttons,
' text boxes, the section combo and the menus are copied into the form's m-prefixed fields, and
' most handlers then call RecalculateAll. Lateral-torsional buckling input flows through
' F10_options, which sets mF10_LTBcase and mF10_L from the restraint options and the length box.
' Only F10_options and the section-combo handler exit early while IsInitializing is True; the
' text-box handlers recalculate unconditionally.
Imports BaseCode.General1

Namespace AISC_360_16_10
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

#Region "Local variables"

    'notes

#End Region

#Region "Controls"
#End Region

#Region "Form procedures"

    ''' <summary>
    ''' Maps the three restraint options to mF10_LTBcase values 0 (C), 1 (M) or 2 (N). Case C hides
    ''' the length input and forces mF10_L to zero; the other cases show it and re-read it, so a
    ''' length typed earlier is restored when leaving case C.
    ''' </summary>
    Private Sub F10_options()
        If IsInitializing = True Then Exit Sub

        If optF10_Rest_C.Checked Then
            mF10_LTBcase = 0
            lblF10_L.Visible = False
            txtF10_L.Visible = False
            mF10_L = 0.0
        Else
            ' If neither M nor N is checked, mF10_LTBcase keeps its previous value.
            If optF10_Rest_M.Checked Then mF10_LTBcase = 1
            If optF10_Rest_N.Checked Then mF10_LTBcase = 2
            lblF10_L.Visible = True
            txtF10_L.Visible = True
            ' Val reads only the leading number, so "12abc" gives 12 and blank or non-numeric text
            ' gives 0.
            mF10_L = Val(txtF10_L.Text)
        End If
        RecalculateAll()

    End Sub
#End Region

#Region "Control events"

#Region "Ribbon"
    ''' <summary>
    ''' When the selection moves between option buttons, both the unchecked and the newly checked
    ''' button raise CheckedChanged, so F10_options and RecalculateAll run twice per switch.
    ''' </summary>
    Private Sub optF10_Rest_C_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optF10_Rest_C.CheckedChanged
        F10_options()
        optF10_Rest_C.TabStop = False
    End Sub

    Private Sub optF10_Rest_M_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optF10_Rest_M.CheckedChanged
        F10_options()
        optF10_Rest_M.TabStop = False
    End Sub
    Private Sub optF10_Rest_N_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optF10_Rest_N.CheckedChanged
        F10_options()
        optF10_Rest_N.TabStop = False
    End Sub

#End Region

    Private Sub txtF10_Cb_Enter() Handles txtF10_Cb.Enter
        Got_focus_txt(txtF10_Cb)
    End Sub
    Private Sub txtF10_Cb_Leave() Handles txtF10_Cb.Leave
        Lost_focus_txt(txtF10_Cb)
    End Sub

    Private Sub txtF10_Cb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF10_Cb.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtF10_Cb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtF10_Cb.TextChanged
        ' Runs on every keystroke, so each partial entry is parsed with Val and recalculated.
        mF10_Cb = Val(txtF10_Cb.Text)
        RecalculateAll()
    End Sub

    Private Sub txtF10_L_Enter() Handles txtF10_L.Enter
        Got_focus_txt(txtF10_L)
    End Sub
    Private Sub txtF10_L_Leave() Handles txtF10_L.Leave
        Lost_focus_txt(txtF10_L)
    End Sub
    Private Sub txtF10_L_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF10_L.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtF10_L_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtF10_L.TextChanged
        mF10_L = Val(txtF10_L.Text)
        RecalculateAll()
    End Sub

    Private Sub cmdRun_Click() Handles cmdRun.Click
        ' The flag is set before recalculating, so this run is treated as a user-defined section.
        mIsUserSection = True
        RecalculateAll()
    End Sub

    Private Sub cmdViewCalcs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCalcs.Click
        Dim frmD As New frmMainTextEditor
        With frmD
            .Show()
            .BringToFront()
            ' The report is the stored section data followed by the calculation details from mA,
            ' set after the editor is shown.
            .rtbDoc.Text = mSectionData & vbCrLf & mA.CalculationDetails
        End With
    End Sub

    Private Sub cboSection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSection.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' The index is stored before the section file is read, and the list is reloaded before its
        ' first entry is selected, since selecting index 0 needs the reloaded items.
        mcboSectionsIndex = cboSection.SelectedIndex
        Read_Input_File(SectionsListBoxSelected(cboSection.Text, dlgOpen), dlgOpen, False)
        LoadSectionListBoxByShape(lstSections)
        lstSections.SelectedIndex = 0

    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintOutput(False)
    End Sub
    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        With dlgSave
            .Title = "Save input data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileSave(.FileName)
                ' The path is added to the recent-files list only after the save call returns, and
                ' only when the dialog was confirmed.
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"
            ' Any file type may be chosen, and OpenFile runs only on OK.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then OpenFile(.FileName)
        End With
    End Sub
    Private Sub optDesignMethodLRFD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDesignMethodLRFD.CheckedChanged
        ' Both design-method handlers fire when the selection changes, and each sets the method,
        ' the title and recalculates.
        If optDesignMethodLRFD.Checked Then mDesignMethod = "LRFD" Else mDesignMethod = "ASD"
        mTitle = "Single angles - AISC 360-16 LRFD"
        Me.Text = mTitle
        RecalculateAll()
    End Sub

    Private Sub optDesignMethodASD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDesignMethodASD.CheckedChanged
        If optDesignMethodASD.Checked Then mDesignMethod = "ASD" Else mDesignMethod = "LRFD"
        mTitle = "Single angles - AISC 360-16 ASD"
        Me.Text = mTitle
        RecalculateAll()
    End Sub

    Private Sub cmdHelpMoments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpMoments.Click
        Dim strHelp As String = ""
        ' These lines state the sign convention for moments about X, Y and W in terms of point 1.
        strHelp = "A positive moment about the X axis puts point 1 into tension." & vbCrLf & vbCrLf
        strHelp += "A positive moment about the Y axis puts point 1 into tension." & vbCrLf & vbCrLf
        strHelp += "The X, Y moments are converted to W and Z moments using the right hand rule." & vbCrLf
        strHelp += "A positive moment about the W axis puts point 1 into tension." & vbCrLf
        MsgBox(strHelp, MsgBoxStyle.OkOnly, "Help on Moment input")
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Help display is left to DisplayHelp, and this handler does nothing else.
        DisplayHelp()

    End Sub

#End Region
End Class
End Namespace
