Option Compare Binary
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic.ControlChars
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region " modChannels - Code, variables etc. specific to this app type "
    Private Sub txtInput_9_TextChanged() Handles txtInput_9.TextChanged
        'index.html#beams_restrained_torsionally_at_supports_c_2_c.htm
        'Effective length coefficients k
        'In this software, as in many other programs and in BS 5400: Part 3, k = LT/L.
        'Most types of restraint are expected to reduce twist at the member ends and thus a k factor of 0.7 or 0.85 is often used.
        'For precise conditions at supports, which would satisfy these factors, reference should be made, for example, to Allowable stress design. Part 2: Structural design, BS 5400.
    End Sub
    ''' <summary>
    ''' Flags the box cyan when rtn_IsDouble rejects its text. Nothing here turns the colour back;
    ''' the GotFocus handler clears it on entry, so a box left holding a valid number stays plain.
    ''' </summary>
    Private Sub txtLcrT_LostFocus() Handles txtLcrT.LostFocus
        If Not rtn_IsDouble(txtLcrT) Then txtLcrT.BackColor = Color.Cyan
    End Sub
    Private Sub txtLcrT_GotFocus() Handles txtLcrT.GotFocus
        txtLcrT.BackColor = System.Drawing.SystemColors.Window
    End Sub

#End Region
#Region " modChannels - textboxes calling procedures "

    ''' <summary>
    ''' Same pair as txtLcrT: the colour is cleared on entry and flagged on leaving.
    ''' </summary>
    Private Sub txtInput_10_GotFocus() Handles txtInput_10.GotFocus
        txtInput_10.BackColor = System.Drawing.SystemColors.Window
    End Sub
    Private Sub txtInput_10_LostFocus() Handles txtInput_10.LostFocus
        'input validation
        If Not rtn_IsDouble(txtInput_10) Then txtInput_10.BackColor = Color.Cyan
    End Sub
    Private Sub txtInput_10_TextChanged() Handles txtInput_10.TextChanged

    End Sub

    Private Sub txtInput_13_LostFocus() Handles txtInput_13.LostFocus
        If Not rtn_IsDouble(txtInput_13) Then txtInput_13.BackColor = Color.Cyan
    End Sub
    Private Sub txtInput_13_GotFocus() Handles txtInput_13.GotFocus
        txtInput_13.BackColor = System.Drawing.SystemColors.Window
    End Sub


    Private Sub txtShearVy_GotFocus() Handles txtShearVy.GotFocus
        txtShearVy.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' The flag only colours the box; the text itself is left as typed.
    ''' </summary>
    Private Sub txtShearVy_LostFocus() Handles txtShearVy.LostFocus
        If Not rtn_IsDouble(txtShearVy) Then txtShearVy.BackColor = Color.Cyan
    End Sub

#End Region

End Class
