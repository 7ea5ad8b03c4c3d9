Option Strict Off
Option Explicit On

Imports ToolkitMain.General1

''' <summary>
''' The handlers of the element entry boxes, buttons and menus, and the error label.
''' </summary>
Partial Friend Class frm_sect_comp

    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        'Show an error message in the label; "CLEAR" empties it
        With lbl
            If UCase(txt) = "CLEAR" Then
                .BackColor = SystemColors.Control
                .Text = ""
            Else
                .BackColor = Color.Red
                .ForeColor = Color.White
                .Visible = True
                .Text = txt
            End If
        End With
    End Sub

    Private Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        With dlgOpen
            .Title = "Open section elements file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                OpenFile(.FileName)
            End If
        End With
    End Sub

    Private Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        With dlgSave
            .Title = "Save section elements file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If elements_save(.FileName) Then m_MruList.Add(.FileName)
            End If
        End With
    End Sub

    Private Sub tabElement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabElement.Click
        'the tab chosen sets the type of the next element and its axes sketch
        Select Case tabElement.SelectedIndex
            Case 0 : mElementType = "R"
            Case 1 : mElementType = "C"
            Case 2 : mElementType = "A"
        End Select
        img_axes_0.Visible = (tabElement.SelectedIndex = 0)
        img_axes_1.Visible = (tabElement.SelectedIndex = 1)
        img_axes_2.Visible = (tabElement.SelectedIndex = 2)
    End Sub

    Private Sub cmd_elem_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_elem_0.Click
        mElementType = "R"
        AddElement(0)
    End Sub
    Private Sub cmd_elem_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_elem_1.Click
        mElementType = "C"
        AddElement(1)
    End Sub
    Private Sub cmd_elem_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_elem_2.Click
        mElementType = "A"
        AddElement(2)
    End Sub

    Private Sub cmdClear_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear_0.Click
        cmdClear_Click(0)
    End Sub
    Private Sub cmdClear_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear_1.Click
        cmdClear_Click(1)
    End Sub
    Private Sub cmdClear_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear_2.Click
        cmdClear_Click(2)
    End Sub

    Private Sub cmdArc_CofG_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdArc_CofG_0.Click
        cmdArc_CofG_Click(0)
    End Sub
    Private Sub cmdArc_CofG_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdArc_CofG_1.Click
        cmdArc_CofG_Click(1)
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintOutputNET(False)
    End Sub
    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutputNET(True)
    End Sub

    Private Sub mnuHelp_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp_0.Click
        DisplayThisScreenHelp()
    End Sub
    Private Sub mnuHelpAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, mAppName, mVersion, mVersionDate, mAboutMessage, My.Forms.frmOmniMain.RegisteredUser)
    End Sub

    Private Sub CopyAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyAllToolStripMenuItem.Click
        RTBresults.SelectAll()
        RTBresults.Copy()
    End Sub
    Private Sub CopySelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopySelectionToolStripMenuItem.Click
        RTBresults.Copy()
    End Sub

#Region "Element entry boxes"
    Private Sub txt_rect_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_rect_0.Enter, txt_rect_1.Enter, txt_rect_2.Enter, txt_rect_3.Enter, txt_rect_4.Enter,
            txt_circ_0.Enter, txt_circ_1.Enter, txt_circ_2.Enter, txt_circ_3.Enter,
            txt_arc_0.Enter, txt_arc_1.Enter, txt_arc_2.Enter, txt_arc_3.Enter, txt_arc_4.Enter, txt_arc_5.Enter
        Got_focus_txt(CType(sender, TextBox))
    End Sub
    Private Sub txt_rect_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_rect_0.Leave, txt_rect_1.Leave, txt_rect_2.Leave, txt_rect_3.Leave, txt_rect_4.Leave,
            txt_circ_0.Leave, txt_circ_1.Leave, txt_circ_2.Leave, txt_circ_3.Leave,
            txt_arc_0.Leave, txt_arc_1.Leave, txt_arc_2.Leave, txt_arc_3.Leave, txt_arc_4.Leave, txt_arc_5.Leave
        Lost_focus_txt(CType(sender, TextBox))
    End Sub
    Private Sub txt_rect_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_rect_0.KeyPress, txt_rect_1.KeyPress, txt_rect_2.KeyPress, txt_rect_3.KeyPress, txt_rect_4.KeyPress,
            txt_circ_0.KeyPress, txt_circ_1.KeyPress, txt_circ_2.KeyPress, txt_circ_3.KeyPress,
            txt_arc_0.KeyPress, txt_arc_1.KeyPress, txt_arc_2.KeyPress, txt_arc_3.KeyPress, txt_arc_4.KeyPress, txt_arc_5.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txt_arc_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_arc_0.MouseDown
        Got_focus_txt(txt_arc_0)
    End Sub
    Private Sub txt_rect_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_rect_2.TextChanged
        'theta of a rectangle lies within +/-90 degrees (as CheckInputData requires)
        If Val(txt_rect_2.Text) > 90 Or Val(txt_rect_2.Text) < -90 Then
            DisplayError(lbl_error, "Theta is >90 or <-90")
        Else
            DisplayError(lbl_error, "CLEAR")
        End If
    End Sub
#End Region

End Class
