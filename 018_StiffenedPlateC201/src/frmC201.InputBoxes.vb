' Binds the form's numeric input boxes to the fields used by the calculation. Every box gets the
' same four handlers. KeyPress passes the key event to KeyPress_TAB. GotFocus and LostFocus pass
' the box itself to Got_focus_txt and Lost_focus_txt. TextChanged parses the text with Val into
' one field and then calls RecalculateAll. Each field is written before RecalculateAll runs, so
' each recalculation sees the newest value of the box that just changed.
Partial Public Class frmC201
    Inherits System.Windows.Forms.Form

#Region "Declare Variables of data input "
#End Region
#Region "check Value of Moment "
    'For moment 1
#Region "check Value of Moment 1"
    ''' <summary>
    ''' The key event arguments go to the shared helper, so any handling of the key done there
    ''' applies to this box as it does to every other box.
    ''' </summary>
    Private Sub txtM1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtM1.KeyPress
        KeyPress_TAB(e)
    End Sub
    ''' <summary>
    ''' The box itself is passed, so one focus helper serves every input box without needing to know
    ''' which control fired.
    ''' </summary>
    Private Sub txtM1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM1.GotFocus
        Got_focus_txt(txtM1)
    End Sub
    Private Sub txtM1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM1.LostFocus
        Lost_focus_txt(txtM1)
    End Sub
    ''' <summary>
    ''' TextChanged fires on every keystroke and also when the text is set from code, so
    ''' RecalculateAll runs once per character typed, including for partial entries such as "-" or
    ''' "1.".
    ''' </summary>
    Private Sub txtM1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM1.TextChanged
        ' Val reads leading numeric text and stops at the first character it cannot use: "12kN"
        ' gives 12, "1,5" gives 1, and an empty or non-numeric box gives 0, so no parse error is
        ' ever raised here.
        mMomentM1_User = Val(txtM1.Text)
        ' This call must stay after the assignment; swapped, the recalculation would use the
        ' previous M1 value.
        RecalculateAll()
    End Sub
#End Region
    'For moment 2
#Region "check Value of Moment 2"
    Private Sub txtM2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtM2.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtM2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM2.GotFocus
        Got_focus_txt(txtM2)
    End Sub
    Private Sub txtM2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM2.LostFocus
        Lost_focus_txt(txtM2)
    End Sub
    ''' <summary>
    ''' Same as M1, but it writes a separate field, so the two moments are entered independently and
    ''' either can be zero.
    ''' </summary>
    Private Sub txtM2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtM2.TextChanged
        ' Like M1, the sign is kept as typed, so a negative moment reaches the calculation
        ' negative.
        mMomentM2_User = Val(txtM2.Text)
        RecalculateAll()
    End Sub
#End Region
#End Region
#Region "Check the value of Shear "
#Region "Check shear value"
    Private Sub txtVshear_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVshear.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtVshear_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVshear.GotFocus
        Got_focus_txt(txtVshear)
    End Sub
    Private Sub txtVshear_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVshear.LostFocus
        Lost_focus_txt(txtVshear)
    End Sub
    ''' <summary>
    ''' A blank shear box stores 0 and still triggers a full recalculation.
    ''' </summary>
    Private Sub txtVshear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVshear.TextChanged
        mVshear_User = Val(txtVshear.Text)
        RecalculateAll()
    End Sub
#End Region
#End Region
#Region "Check the value of ratio hole"
    Private Sub txtRatHole_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRatHole.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtRatHole_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRatHole.GotFocus
        Got_focus_txt(txtRatHole)
    End Sub
    Private Sub txtRatHole_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRatHole.LostFocus
        Lost_focus_txt(txtRatHole)
    End Sub
    ''' <summary>
    ''' With Val, "0.3" gives 0.3 but "0,3" gives 0, because a comma ends the number whatever the
    ''' system's decimal separator is.
    ''' </summary>
    Private Sub txtRatHole_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRatHole.TextChanged
        mRatHole = Val(txtRatHole.Text)
        RecalculateAll()
    End Sub
#End Region
#Region "Check span value of girder M1M2"
    Private Sub txtSpan_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpan.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSpan_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpan.GotFocus
        Got_focus_txt(txtSpan)
    End Sub
    Private Sub txtSpan_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpan.LostFocus
        Lost_focus_txt(txtSpan)
    End Sub
    ''' <summary>
    ''' The span is stored exactly as typed, with no scaling, unlike the pressure box below.
    ''' </summary>
    Private Sub txtSpan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpan.TextChanged
        mSpan = Val(txtSpan.Text)
        RecalculateAll()
    End Sub
#End Region
#Region "Check value of tauxy"
    Private Sub txt_tauxy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_tauxy.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txt_tauxy_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tauxy.GotFocus
        Got_focus_txt(txt_tauxy)
    End Sub
    Private Sub txt_tauxy_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tauxy.LostFocus
        Lost_focus_txt(txt_tauxy)
    End Sub
    ''' <summary>
    ''' Only this stress input is made positive before storing.
    ''' </summary>
    Private Sub txt_tauxy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tauxy.TextChanged
        ' Math.Abs drops the sign, so "-30" and "30" both store 30. For this input the calculation
        ' only ever sees the magnitude.
        mTauXY_Sd = Math.Abs(Val(txt_tauxy.Text))
        RecalculateAll()
    End Sub
#End Region
#Region "Check value of sigmax"
    Private Sub txtSigmax_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSigmax.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSigmax_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmax.GotFocus
        Got_focus_txt(txtSigmax)
    End Sub
    Private Sub txtSigmax_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmax.LostFocus
        Lost_focus_txt(txtSigmax)
    End Sub
    ''' <summary>
    ''' Unlike the shear stress above, the sign typed here is kept, so "-120" stores -120.
    ''' </summary>
    Private Sub txtSigmax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmax.TextChanged
        mSigmaX_Sd = Val(txtSigmax.Text)
        RecalculateAll()
    End Sub
#End Region
#Region "Check value of sigmay1"
    Private Sub txtSigmaY1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSigmaY1.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSigmaY1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmaY1.GotFocus
        Got_focus_txt(txtSigmaY1)
    End Sub
    Private Sub txtSigmaY1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmaY1.LostFocus
        Lost_focus_txt(txtSigmaY1)
    End Sub
    ''' <summary>
    ''' Stored as typed, sign included, with no scaling.
    ''' </summary>
    Private Sub txtSigmaY1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmaY1.TextChanged
        mSigmaY1 = Val(txtSigmaY1.Text)
        RecalculateAll()
    End Sub
#End Region
#Region "Check value of sigmay2"
    Private Sub txtSigmaY2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSigmaY2.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSigmaY2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmaY2.GotFocus
        Got_focus_txt(txtSigmaY2)
    End Sub
    Private Sub txtSigmaY2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmaY2.LostFocus
        Lost_focus_txt(txtSigmaY2)
    End Sub
    ''' <summary>
    ''' Stored as typed, sign included, independent of the first y-stress value above.
    ''' </summary>
    Private Sub txtSigmaY2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSigmaY2.TextChanged
        mSigmaY2 = Val(txtSigmaY2.Text)
        RecalculateAll()
    End Sub
#End Region
#Region "Check value of pressure"
    Private Sub txt_pSd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_pSd.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txt_pSd_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pSd.GotFocus
        Got_focus_txt(txt_pSd)
    End Sub
    Private Sub txt_pSd_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pSd.LostFocus
        Lost_focus_txt(txt_pSd)
    End Sub
    ''' <summary>
    ''' This is the only box whose value is rescaled before it is stored.
    ''' </summary>
    Private Sub txt_pSd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pSd.TextChanged
        ' The parsed value is divided by 1000, so typing 250 stores 0.25. Any code that reads
        ' mP_Sd gets the scaled number, not what the box shows.
        mP_Sd = Val(txt_pSd.Text) / 1000
        RecalculateAll()
    End Sub
#End Region
#Region "Check value of Lk"
    Private Sub txt_Lk_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Lk.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txt_Lk_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Lk.GotFocus
        Got_focus_txt(txt_Lk)
    End Sub
    Private Sub txt_Lk_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Lk.LostFocus
        Lost_focus_txt(txt_Lk)
    End Sub
    ''' <summary>
    ''' A blank or non-numeric entry stores 0 here, and the recalculation still runs with that 0.
    ''' </summary>
    Private Sub txt_Lk_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Lk.TextChanged
        mLk = Val(txt_Lk.Text)
        RecalculateAll()
    End Sub
#End Region
#Region "Check value of Moving load"
    Private Sub txtUserSe_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserSe.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtUserSe_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserSe.GotFocus
        Got_focus_txt(txtUserSe)
    End Sub
    Private Sub txtUserSe_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserSe.LostFocus
        Lost_focus_txt(txtUserSe)
    End Sub
    ''' <summary>
    ''' Follows the common pattern: Val of the text, no sign change or scaling, then recalculate.
    ''' </summary>
    Private Sub txtUserSe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserSe.TextChanged
        mUserSe = Val(txtUserSe.Text)
        RecalculateAll()
    End Sub
#End Region
#Region "Check value of gamma m"
    Private Sub txtGammaM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGammaM.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtGammaM_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGammaM.GotFocus
        Got_focus_txt(txtGammaM)
    End Sub
    Private Sub txtGammaM_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGammaM.LostFocus
        Lost_focus_txt(txtGammaM)
    End Sub
    ''' <summary>
    ''' Clearing this box while editing stores 0 and recalculates at once, before a new value is
    ''' typed.
    ''' </summary>
    Private Sub txtGammaM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGammaM.TextChanged
        mGammaDNV = Val(txtGammaM.Text)
        RecalculateAll()
    End Sub

#End Region
#Region "Check value of longitudinal space for shear and moment"
    Private Sub txtLgirder_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLgirder.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtLgirder_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLgirder.GotFocus
        Got_focus_txt(txtLgirder)
    End Sub
    Private Sub txtLgirder_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLgirder.LostFocus
        Lost_focus_txt(txtLgirder)
    End Sub
    ''' <summary>
    ''' This is the last box wired with the four-handler pattern. A new input box needs all four
    ''' handlers and its own field so it behaves like these.
    ''' </summary>
    Private Sub txtLgirder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLgirder.TextChanged
        mLgirder = Val(txtLgirder.Text)
        RecalculateAll()
    End Sub
#End Region
End Class
