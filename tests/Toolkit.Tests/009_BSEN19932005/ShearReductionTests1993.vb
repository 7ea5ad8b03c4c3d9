Imports Xunit

''' <summary>BS_EN_1993_2005's member check through its main form: shear in z and the moment resistances.</summary>
<Collection("BS EN programs")>
Public Class ShearReductionTests1993

    ''' <summary>
    ''' Shear in z reduces Mc,y,Rd only (6.2.8): a UB 203x133x25 in S 275 has Vpl,z about 204 kN,
    ''' so 150 kN takes rho = 0.22 off Mc,y,Rd and leaves Mc,z,Rd as it was without shear.
    ''' </summary>
    <Fact>
    Public Sub ShearInZReducesTheMajorAxisMomentResistanceOnly()
        Dim f = MemberCheckTests1993.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_3.Text = "0"
        f.txtInput_4.Text = "2000"
        f.txtInput_5.Text = "2000"
        f.txtInput_7.Text = "0"
        f.txtInput_8.Text = "10"
        f.txtInput_9.Text = "2"
        f.txtInput_10.Text = "0"
        Ui.Pump()
        Dim mcy = f.lblSecRd_4.Text
        Dim mcz = f.lblSecRd_5.Text
        f.txtInput_10.Text = "150"
        Ui.Pump()
        Assert.NotEqual(mcy, f.lblSecRd_4.Text)
        Assert.Equal(mcz, f.lblSecRd_5.Text)
        f.Close()
    End Sub
End Class
