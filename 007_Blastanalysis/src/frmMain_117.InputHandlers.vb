' Routes focus and key events from the section arrangement text boxes, and from the SDOF forcing
' frequency controls, into shared form helpers and form-level fields. Each section, cover plate
' and check-in box sends its Enter and Leave events to Got_focus_txt and Lost_focus_txt with the
' box itself, and its KeyPress events to KeyPress_TAB with the event arguments. Changes to focus
' or key behaviour for all these boxes therefore belong in those three helpers. The forcing group
' keeps mIsUsingForcing, mForcingF and mForcingT in step with its option buttons and text boxes,
' and calls DisplaySDOFperiod when the period or a user SDOF box changes.
Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

#Region "section arrangement tab"

    ''' <summary>
    ''' txtSection_0 is wired for Leave and KeyPress only; no Enter handler for it appears here,
    ''' unlike sections 1 to 4.
    ''' </summary>
    Private Sub txtSection_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_0.Leave
        Lost_focus_txt(txtSection_0)
    End Sub

    Private Sub txtSection_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_0.KeyPress
        ' Only the event arguments are passed, not the box, so KeyPress_TAB works from the key
        ' event alone; every KeyPress handler in this region makes this same call.
        KeyPress_TAB(e)
    End Sub


    ''' <summary>
    ''' Enter and Leave pass the control itself rather than sender, so the helpers receive the box
    ''' directly without casting.
    ''' </summary>
    Private Sub txtSection_1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_1.Enter
        Got_focus_txt(txtSection_1)
    End Sub
    Private Sub txtSection_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_1.Leave
        Lost_focus_txt(txtSection_1)
    End Sub
    Private Sub txtSection_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_1.KeyPress
        KeyPress_TAB(e)
    End Sub


    Private Sub txtSection_2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_2.Enter
        Got_focus_txt(txtSection_2)
    End Sub
    Private Sub txtSection_2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_2.Leave
        Lost_focus_txt(txtSection_2)
    End Sub
    Private Sub txtSection_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_2.KeyPress
        KeyPress_TAB(e)
    End Sub


    Private Sub txtSection_3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_3.Enter
        Got_focus_txt(txtSection_3)
    End Sub
    Private Sub txtSection_3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_3.Leave
        Lost_focus_txt(txtSection_3)
    End Sub
    Private Sub txtSection_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_3.KeyPress
        KeyPress_TAB(e)
    End Sub


    ''' <summary>
    ''' Sections 1 to 4 each carry the full Enter, Leave and KeyPress set; the Handles clause, not
    ''' the method name, ties each handler to its box.
    ''' </summary>
    Private Sub txtSection_4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_4.Enter
        Got_focus_txt(txtSection_4)
    End Sub
    Private Sub txtSection_4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSection_4.Leave
        Lost_focus_txt(txtSection_4)
    End Sub

    Private Sub txtSection_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_4.KeyPress
        KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' These handlers drop the sender and e parameters; Visual Basic's relaxed delegate conversion
    ''' still lets Handles bind them to the Enter and Leave events.
    ''' </summary>
    Private Sub txtcoverPlate_0_Enter() Handles txtcoverPlate_0.Enter
        Got_focus_txt(txtcoverPlate_0)
    End Sub

    Private Sub txtcoverPlate_0_Leave() Handles txtcoverPlate_0.Leave
        Lost_focus_txt(txtcoverPlate_0)
    End Sub

    Private Sub txtcoverPlate_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcoverPlate_0.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtcoverPlate_1_Enter() Handles txtcoverPlate_1.Enter
        Got_focus_txt(txtcoverPlate_1)
    End Sub

    Private Sub txtcoverPlate_1_Leave() Handles txtcoverPlate_1.Leave
        Lost_focus_txt(txtcoverPlate_1)
    End Sub

    Private Sub txtcoverPlate_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcoverPlate_1.KeyPress
        KeyPress_TAB(e)
    End Sub
    'check in
    Private Sub txtCodeCheckIn_0_Enter() Handles txtCodeCheckIn_0.Enter
        ' The thirteen check-in boxes, 0 through 12, repeat the three-handler pattern; adding a
        ' box means adding all three handlers with matching Handles clauses.
        Got_focus_txt(txtCodeCheckIn_0)
    End Sub

    Private Sub txtCodeCheckIn_0_Leave() Handles txtCodeCheckIn_0.Leave
        Lost_focus_txt(txtCodeCheckIn_0)
    End Sub

    Private Sub txtCodeCheckIn_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_0.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtCodeCheckIn_1_Enter() Handles txtCodeCheckIn_1.Enter
        Got_focus_txt(txtCodeCheckIn_1)
    End Sub

    Private Sub txtCodeCheckIn_1_Leave() Handles txtCodeCheckIn_1.Leave
        Lost_focus_txt(txtCodeCheckIn_1)
    End Sub

    Private Sub txtCodeCheckIn_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_1.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtCodeCheckIn_2_Enter() Handles txtCodeCheckIn_2.Enter
        Got_focus_txt(txtCodeCheckIn_2)
    End Sub

    Private Sub txtCodeCheckIn_2_Leave() Handles txtCodeCheckIn_2.Leave
        Lost_focus_txt(txtCodeCheckIn_2)
    End Sub

    Private Sub txtCodeCheckIn_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_2.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtCodeCheckIn_3_Enter() Handles txtCodeCheckIn_3.Enter
        Got_focus_txt(txtCodeCheckIn_3)
    End Sub

    Private Sub txtCodeCheckIn_3_Leave() Handles txtCodeCheckIn_3.Leave
        Lost_focus_txt(txtCodeCheckIn_3)
    End Sub

    Private Sub txtCodeCheckIn_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_3.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtCodeCheckIn_4_Enter() Handles txtCodeCheckIn_4.Enter
        Got_focus_txt(txtCodeCheckIn_4)
    End Sub

    Private Sub txtCodeCheckIn_4_Leave() Handles txtCodeCheckIn_4.Leave
        Lost_focus_txt(txtCodeCheckIn_4)
    End Sub

    Private Sub txtCodeCheckIn_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_4.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtCodeCheckIn_5_Enter() Handles txtCodeCheckIn_5.Enter
        Got_focus_txt(txtCodeCheckIn_5)
    End Sub

    Private Sub txtCodeCheckIn_5_Leave() Handles txtCodeCheckIn_5.Leave
        Lost_focus_txt(txtCodeCheckIn_5)
    End Sub

    Private Sub txtCodeCheckIn_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_5.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtCodeCheckIn_6_Enter() Handles txtCodeCheckIn_6.Enter
        Got_focus_txt(txtCodeCheckIn_6)
    End Sub

    Private Sub txtCodeCheckIn_6_Leave() Handles txtCodeCheckIn_6.Leave
        Lost_focus_txt(txtCodeCheckIn_6)
    End Sub

    Private Sub txtCodeCheckIn_6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_6.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtCodeCheckIn_7_Enter() Handles txtCodeCheckIn_7.Enter
        Got_focus_txt(txtCodeCheckIn_7)
    End Sub

    Private Sub txtCodeCheckIn_7_Leave() Handles txtCodeCheckIn_7.Leave
        Lost_focus_txt(txtCodeCheckIn_7)
    End Sub

    Private Sub txtCodeCheckIn_7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_7.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtCodeCheckIn_8_Enter() Handles txtCodeCheckIn_8.Enter
        Got_focus_txt(txtCodeCheckIn_8)
    End Sub

    Private Sub txtCodeCheckIn_8_Leave() Handles txtCodeCheckIn_8.Leave
        Lost_focus_txt(txtCodeCheckIn_8)
    End Sub

    Private Sub txtCodeCheckIn_8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_8.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtCodeCheckIn_9_Enter() Handles txtCodeCheckIn_9.Enter
        Got_focus_txt(txtCodeCheckIn_9)
    End Sub

    Private Sub txtCodeCheckIn_9_Leave() Handles txtCodeCheckIn_9.Leave
        Lost_focus_txt(txtCodeCheckIn_9)
    End Sub

    Private Sub txtCodeCheckIn_9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_9.KeyPress
        KeyPress_TAB(e)
    End Sub
    ''' <summary>
    ''' The method name carries an extra 1, but the Handles clause binds it to txtCodeCheckIn_10, so
    ''' it still runs for that box; the same holds for the 11 and 12 Enter handlers.
    ''' </summary>
    Private Sub txtCodeCheckIn1_10_Enter() Handles txtCodeCheckIn_10.Enter
        Got_focus_txt(txtCodeCheckIn_10)
    End Sub

    Private Sub txtCodeCheckIn_10_Leave() Handles txtCodeCheckIn_10.Leave
        Lost_focus_txt(txtCodeCheckIn_10)
    End Sub

    Private Sub txtCodeCheckIn_10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_10.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtCodeCheckIn1_11_Enter() Handles txtCodeCheckIn_11.Enter
        Got_focus_txt(txtCodeCheckIn_11)
    End Sub

    Private Sub txtCodeCheckIn_11_Leave() Handles txtCodeCheckIn_11.Leave
        Lost_focus_txt(txtCodeCheckIn_11)
    End Sub

    Private Sub txtCodeCheckIn_11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_11.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtCodeCheckIn1_12_Enter() Handles txtCodeCheckIn_12.Enter
        Got_focus_txt(txtCodeCheckIn_12)
    End Sub

    Private Sub txtCodeCheckIn_12_Leave() Handles txtCodeCheckIn_12.Leave
        Lost_focus_txt(txtCodeCheckIn_12)
    End Sub

    Private Sub txtCodeCheckIn_12_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_12.KeyPress
        KeyPress_TAB(e)
    End Sub


#End Region

    'forcing frequency group on SDOF tab
#Region "forcing frequency"

    Private Sub optF_Useblast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optF_Useblast.CheckedChanged
        ' The panel is hidden on any change to this button, whether it became checked or
        ' unchecked; only the flag waits for the checked state.
        pnlForce.Visible = False
        If optF_Useblast.Checked = True Then
            ' Clearing the flag only when checked means an uncheck leaves mIsUsingForcing as it
            ' was, for the force button's handler to set.
            mIsUsingForcing = False
        End If
    End Sub

    Private Sub optF_Useforce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optF_Useforce.CheckedChanged
        ' Mirror of the blast handler: the panel is shown on any change to this button, and the
        ' flag is set only when it is checked. If both buttons share a group and both handlers run
        ' on a swap, the panel ends in whatever state the later handler set.
        pnlForce.Visible = True
        If optF_Useforce.Checked = True Then
            mIsUsingForcing = True
        End If
    End Sub

    Private Sub txtForceF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForceF.TextChanged
        ' Val reads the leading number and ignores the rest, so "50Hz" stores 50, and empty or
        ' non-numeric text stores 0 rather than raising an error. The value updates on every
        ' keystroke, and unlike the period box this does not call DisplaySDOFperiod.
        mForcingF = Val(txtForceF.Text)
    End Sub

    Private Sub txtForceT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForceT.TextChanged
        ' Same Val parsing as the frequency box, for example "0.25 s" stores 0.25; assigning first
        ' means mForcingT already holds the new value when DisplaySDOFperiod runs.
        mForcingT = Val(txtForceT.Text)
        DisplaySDOFperiod()
    End Sub
    Private Sub txtUserSDOF_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserSDOF_0.TextChanged
        ' Nothing is parsed or stored here; an edit in either user SDOF box only requests the same
        ' refresh as the period box.
        DisplaySDOFperiod()
    End Sub
    Private Sub txtUserSDOF_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserSDOF_1.TextChanged
        ' Same refresh as txtUserSDOF_0, so edits to either box are treated alike.
        DisplaySDOFperiod()
    End Sub

#End Region
End Class
