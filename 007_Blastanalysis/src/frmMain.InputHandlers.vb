' Routes focus and keystroke events from the form's numbered text boxes to shared helper routines,
' so every box in the section, cover plate and code-check groups behaves alike without repeating
' logic. When a box gains focus it is handed to General1.Got_focus_txt, when it loses focus to
' General1.Lost_focus_txt, and its KeyPress arguments go to KeyPress_TAB. The handlers hold no
' state of their own; anything the helpers change lives on the control or event object passed in.
' The Handles clauses, not the method names, decide which control each handler serves.
Option Explicit

Partial Class frmMain
    Inherits System.Windows.Forms.Form


    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub txtSection_0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_0.Leave

        ' Passes the box by its field rather than through sender, so the helper receives the typed
        ' control even though sender is declared as Object and would otherwise need a cast.
        Call General1.Lost_focus_txt(txtSection_0)

    End Sub

    Private Sub txtSection_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_0.KeyPress

        ' KeyPress_TAB receives the same KeyPressEventArgs object the framework raised, so any
        ' change it makes to e.Handled or e.KeyChar takes effect before the key reaches the box.
        KeyPress_TAB(e)

    End Sub

    Private Sub txtSection_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_1.Enter

        ' Enter fires whenever the box becomes the active control, whether by mouse click, Tab or
        ' code, so the helper runs on every route into the field.
        Call General1.Got_focus_txt(txtSection_1)

    End Sub

    Private Sub txtSection_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_1.Leave

        ' Leave fires before Validating and Validated when focus moves on, so anything
        ' Lost_focus_txt writes back into the box is what validation then sees.
        Call General1.Lost_focus_txt(txtSection_1)

    End Sub

    Private Sub txtSection_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_1.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtSection_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_2.Enter

        Call General1.Got_focus_txt(txtSection_2)

    End Sub

    Private Sub txtSection_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_2.Leave

        ' Each handler names its own field as the argument, so a handler copied for a new box must
        ' have that argument changed too, or the helper would act on the wrong control.
        Call General1.Lost_focus_txt(txtSection_2)

    End Sub

    Private Sub txtSection_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_2.KeyPress

        ' Every section box sends its keys through this one routine, so a change to key handling
        ' belongs in KeyPress_TAB rather than in these handlers.
        KeyPress_TAB(e)

    End Sub

    Private Sub txtSection_3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_3.Enter

        Call General1.Got_focus_txt(txtSection_3)

    End Sub

    Private Sub txtSection_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_3.Leave

        Call General1.Lost_focus_txt(txtSection_3)

    End Sub

    Private Sub txtSection_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_3.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtSection_4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_4.Enter

        Call General1.Got_focus_txt(txtSection_4)

    End Sub

    Private Sub txtSection_4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection_4.Leave

        Call General1.Lost_focus_txt(txtSection_4)

    End Sub

    Private Sub txtSection_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection_4.KeyPress

        KeyPress_TAB(e)

    End Sub

    '''''''''''

    Private Sub txtcoverPlate_0_Enter() Handles txtcoverPlate_0.Enter

        ' This sub takes no parameters; Visual Basic's relaxed delegate conversion lets a
        ' parameterless method satisfy the Enter event's signature, so it is wired the same way as
        ' the section handlers that declare sender and e.
        Call General1.Got_focus_txt(txtcoverPlate_0)

    End Sub

    Private Sub txtcoverPlate_0_Leave() Handles txtcoverPlate_0.Leave

        Call General1.Lost_focus_txt(txtcoverPlate_0)

    End Sub

    Private Sub txtcoverPlate_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcoverPlate_0.KeyPress

        ' Cover plate boxes use the same KeyPress_TAB routine as the section boxes, so key
        ' behaviour stays identical across both groups.
        KeyPress_TAB(e)

    End Sub

    Private Sub txtcoverPlate_1_Enter() Handles txtcoverPlate_1.Enter

        Call General1.Got_focus_txt(txtcoverPlate_1)

    End Sub

    Private Sub txtcoverPlate_1_Leave() Handles txtcoverPlate_1.Leave

        Call General1.Lost_focus_txt(txtcoverPlate_1)

    End Sub

    Private Sub txtcoverPlate_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcoverPlate_1.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_0_Enter() Handles txtCodeCheckIn_0.Enter

        ' The code-check boxes, numbered 0 to 12, each repeat this same Enter, Leave and KeyPress
        ' trio; a behaviour change for the group is made in the shared helpers, otherwise all
        ' thirteen copies must be edited.
        Call General1.Got_focus_txt(txtCodeCheckIn_0)

    End Sub

    Private Sub txtCodeCheckIn_0_Leave() Handles txtCodeCheckIn_0.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_0)

    End Sub

    Private Sub txtCodeCheckIn_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_0.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_1_Enter() Handles txtCodeCheckIn_1.Enter

        Call General1.Got_focus_txt(txtCodeCheckIn_1)

    End Sub

    Private Sub txtCodeCheckIn_1_Leave() Handles txtCodeCheckIn_1.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_1)

    End Sub

    Private Sub txtCodeCheckIn_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_1.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_2_Enter() Handles txtCodeCheckIn_2.Enter

        Call General1.Got_focus_txt(txtCodeCheckIn_2)

    End Sub

    Private Sub txtCodeCheckIn_2_Leave() Handles txtCodeCheckIn_2.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_2)

    End Sub

    Private Sub txtCodeCheckIn_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_2.KeyPress

        KeyPress_TAB(e)

    End Sub


    Private Sub txtCodeCheckIn_3_Enter() Handles txtCodeCheckIn_3.Enter

        ' Parameterless Enter and Leave handlers cannot reach sender, which is why the control is
        ' named directly in each call.
        Call General1.Got_focus_txt(txtCodeCheckIn_3)

    End Sub

    Private Sub txtCodeCheckIn_3_Leave() Handles txtCodeCheckIn_3.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_3)

    End Sub

    Private Sub txtCodeCheckIn_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_3.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_4_Enter() Handles txtCodeCheckIn_4.Enter

        Call General1.Got_focus_txt(txtCodeCheckIn_4)

    End Sub

    Private Sub txtCodeCheckIn_4_Leave() Handles txtCodeCheckIn_4.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_4)

    End Sub

    Private Sub txtCodeCheckIn_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_4.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_5_Enter() Handles txtCodeCheckIn_5.Enter

        Call General1.Got_focus_txt(txtCodeCheckIn_5)

    End Sub

    Private Sub txtCodeCheckIn_5_Leave() Handles txtCodeCheckIn_5.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_5)

    End Sub

    Private Sub txtCodeCheckIn_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_5.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_6_Enter() Handles txtCodeCheckIn_6.Enter

        Call General1.Got_focus_txt(txtCodeCheckIn_6)

    End Sub

    Private Sub txtCodeCheckIn_6_Leave() Handles txtCodeCheckIn_6.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_6)

    End Sub

    Private Sub txtCodeCheckIn_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_6.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_7_Enter() Handles txtCodeCheckIn_7.Enter

        Call General1.Got_focus_txt(txtCodeCheckIn_7)

    End Sub

    Private Sub txtCodeCheckIn_7_Leave() Handles txtCodeCheckIn_7.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_7)

    End Sub

    Private Sub txtCodeCheckIn_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_7.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_8_Enter() Handles txtCodeCheckIn_8.Enter

        Call General1.Got_focus_txt(txtCodeCheckIn_8)

    End Sub

    Private Sub txtCodeCheckIn_8_Leave() Handles txtCodeCheckIn_8.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_8)

    End Sub

    Private Sub txtCodeCheckIn_8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_8.KeyPress

        KeyPress_TAB(e)

    End Sub

    Private Sub txtCodeCheckIn_9_Enter() Handles txtCodeCheckIn_9.Enter

        Call General1.Got_focus_txt(txtCodeCheckIn_9)

    End Sub

    Private Sub txtCodeCheckIn_9_Leave() Handles txtCodeCheckIn_9.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_9)

    End Sub

    Private Sub txtCodeCheckIn_9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_9.KeyPress

        KeyPress_TAB(e)

    End Sub

    '10
    Private Sub txtCodeCheckIn1_10_Enter() Handles txtCodeCheckIn_10.Enter

        ' The sub's name does not match the box it serves, but only the Handles clause binds it to
        ' txtCodeCheckIn_10, so the name has no effect at run time.
        Call General1.Got_focus_txt(txtCodeCheckIn_10)

    End Sub

    Private Sub txtCodeCheckIn_10_Leave() Handles txtCodeCheckIn_10.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_10)

    End Sub

    Private Sub txtCodeCheckIn_10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_10.KeyPress

        KeyPress_TAB(e)

    End Sub

    '11
    Private Sub txtCodeCheckIn1_11_Enter() Handles txtCodeCheckIn_11.Enter

        ' The same holds here: the Handles clause ties this handler to txtCodeCheckIn_11 whatever
        ' the sub is called.
        Call General1.Got_focus_txt(txtCodeCheckIn_11)

    End Sub

    Private Sub txtCodeCheckIn_11_Leave() Handles txtCodeCheckIn_11.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_11)

    End Sub

    Private Sub txtCodeCheckIn_11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_11.KeyPress

        KeyPress_TAB(e)

    End Sub

    '12
    Private Sub txtCodeCheckIn1_12_Enter() Handles txtCodeCheckIn_12.Enter

        ' Renaming or removing txtCodeCheckIn_12 on the form breaks this Handles clause at compile
        ' time, because Handles requires a matching WithEvents field in frmMain.
        Call General1.Got_focus_txt(txtCodeCheckIn_12)

    End Sub

    Private Sub txtCodeCheckIn_12_Leave() Handles txtCodeCheckIn_12.Leave

        Call General1.Lost_focus_txt(txtCodeCheckIn_12)

    End Sub

    Private Sub txtCodeCheckIn_12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeCheckIn_12.KeyPress

        ' This is the last numbered code-check box; a box added after 12 needs its own Enter,
        ' Leave and KeyPress handlers here, or it will not get the shared focus and key behaviour.
        KeyPress_TAB(e)

    End Sub

    Private Sub chkAISCphi_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAISCphi.CheckedChanged


    End Sub

End Class
