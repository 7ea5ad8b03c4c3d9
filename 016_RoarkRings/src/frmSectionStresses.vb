' Shows, for the section picked in the list, a table of stresses at each stress point of gcRing.
' The section's moment, axial and shear totals are scaled by 1000, then combined with per-point
' factors and the cross-section area into tab-separated rows.
Partial Public Class frmSectionStresses
    Inherits System.Windows.Forms.Form
    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged

        Dim i As Short
        Dim moment_temp, axial_temp, shear_temp As Double
        Dim test As String

        ' SelectedIndex indexes moment_tot, axial_tot and shear_tot directly, so those arrays must
        ' line up with the list entries.
        moment_temp = moment_tot(lstSections.SelectedIndex) * 1000.0#
        axial_temp = axial_tot(lstSections.SelectedIndex) * 1000.0#
        shear_temp = shear_tot(lstSections.SelectedIndex) * 1000.0#


        txtStresses.Text = ""

        Dim Tabstops(2) As Integer
        Dim Deci As Integer
        Dim tab As String

        Tabstops(0) = 20
        Tabstops(1) = 44
        Tabstops(2) = 68

        tab = Chr(9)

        ' The count 3 matches the three Tabstops entries passed from Tabstops(0).
        Deci = SendMessage(txtStresses.Handle.ToInt32, 203, 3, Tabstops(0))


        With gcRing
            ' Runs from the last row down to row 1, so row 0 is never listed and rows appear in
            ' reverse order; the axial stress is the same on every row.
            For i = UBound(.StressFactorsAll) To 1 Step -1
                test = .StressFactorsAll(i, 1) & tab
                test = test & Format(.StressFactorsAll(i, 3) * moment_temp, "0.00") & tab
                'axial
                test = test & Format(axial_temp / .AreaXSA, "0.00") & tab
                'shear
                test = test & Format(.StressFactorsAll(i, 2) * shear_temp, "0.00") & vbCrLf
                txtStresses.Text = txtStresses.Text & test
            Next i

        End With

    End Sub

    Sub mnuDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDone.Click
        Me.Close()
    End Sub

    Private Sub frmSectionStresses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
