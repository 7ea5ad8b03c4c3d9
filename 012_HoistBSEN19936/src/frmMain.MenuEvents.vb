' Turns the main form's user input into stored values and actions. Each edited wheel text box
' parses its text into a matching field and calls RecalculateAll, and the end-stop checkbox sets a
' flag and recalculates the same way. The print and file menus hand off to PrintOutput,
' RestoreData and SaveData. Focus and key handling for the text boxes goes through General1. Print
' and preview share PrintOutput, so each menu item sets mIsPrintPreview before calling it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    Private Sub txtTrolleyWeight_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTrolleyWeight.Enter
        General1.Got_focus_txt(Me.txtTrolleyWeight)
    End Sub
    Private Sub txtTrolleyWeight_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTrolleyWeight.Leave
        General1.Lost_focus_txt(Me.txtTrolleyWeight)
    End Sub
    Private Sub txtWheelCentres_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWheelCentres.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtWheelCentres_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWheelCentres.TextChanged
        ' Val reads only a leading number, so "1500mm" gives 1500 and a blank or non-numeric box
        ' gives 0. The recalculation then runs on every keystroke with whatever partial value has
        ' been typed.
        mWheelCentres = CDbl(Val(Me.txtWheelCentres.Text))
        RecalculateAll()
    End Sub
    Private Sub txtWheelCentres_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWheelCentres.Enter
        General1.Got_focus_txt(Me.txtWheelCentres)
    End Sub
    Private Sub txtWheelCentres_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWheelCentres.Leave
        General1.Lost_focus_txt(Me.txtWheelCentres)
    End Sub
    Private Sub txtWheelDistance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWheelDistance.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtWheelDistance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWheelDistance.TextChanged
        ' Each change triggers a full recalculation, so intermediate values are computed too, such
        ' as 1 while the user is typing 12.
        mWheelDistance = CDbl(Val(Me.txtWheelDistance.Text))
        RecalculateAll()
    End Sub
    Private Sub txtWheelDistance_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWheelDistance.Enter
        General1.Got_focus_txt(Me.txtWheelDistance)
    End Sub
    Private Sub txtWheelDistance_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWheelDistance.Leave
        General1.Lost_focus_txt(Me.txtWheelDistance)
    End Sub

    Private Sub chkEndStop_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEndStop.CheckStateChanged

        ' An indeterminate check state falls into the Else branch, so only a fully checked box
        ' enables end support.
        If Me.chkEndStop.CheckState = System.Windows.Forms.CheckState.Checked Then
            mHaveEndSupport = True
        Else
            mHaveEndSupport = False
        End If

        RecalculateAll()
    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        mIsPrintPreview = False

        PrintOutput()
    End Sub

    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        ' Preview and print differ only in this flag value, which PrintOutput sees when it runs.
        mIsPrintPreview = True

        PrintOutput()
    End Sub



#Region "File menu"
    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click
        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"

            ' Cancelling the dialog leaves the current data untouched.
            If .ShowDialog() = DialogResult.OK Then
                RestoreData(.FileName)
            End If
        End With
    End Sub

    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click
        With dlgSave
            .Title = "Save code check data"

            If .ShowDialog = DialogResult.OK Then
                SaveData(.FileName)

                ' The file is added to the recent-files list only after SaveData returns, so a
                ' save that throws skips this update.
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub

#End Region

End Class
