Imports Xunit

''' <summary>
''' The EN 1993-1-1 member check of BS_EN_1993_2005 (frmMain) and the screens it opens.
''' </summary>
<Collection("BS EN programs")>
Public Class MemberCheckTests1993

    Friend Shared Function OpenMain() As BS_EN_1993_2005.frmMain
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' The start's main form is the default instance: the run object writes its results there.
        Dim f = BS_EN_1993_2005.My.MyProject.Forms.frmMain
        f.Show()
        Ui.Pump()
        Return f
    End Function

    <Fact>
    Public Sub LightBeamFailsInBendingAndShearInputsReachTheCheck()
        Dim f = OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_3.Text = "2000"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_8.Text = "30"
        Ui.Pump()
        Dim labels = {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4}
        Assert.False(labels.Any(Function(l) l.Visible AndAlso l.BackColor = Color.Red))

        ' Mc,y,Rd of a UB 203x133x25 in S 275 is about 71 kNm.
        f.txtInput_8.Text = "100"
        Ui.Pump()
        Assert.True(labels.Any(Function(l) l.Visible AndAlso l.BackColor = Color.Red))

        ' Minor-axis moment (box 9) and shear (box 10) now reach the check: 250 kN of shear
        ' exceeds Vz,Rd (about 204 kN).
        f.txtInput_8.Text = "0"
        f.txtInput_10.Text = "250"
        Ui.Pump()
        Assert.True(labels.Any(Function(l) l.Visible AndAlso l.BackColor = Color.Red))
        f.Close()
    End Sub
End Class
