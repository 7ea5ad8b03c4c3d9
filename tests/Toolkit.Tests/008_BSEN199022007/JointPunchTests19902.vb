Imports Xunit

''' <summary>
''' Tubular joint strength to BS EN ISO 19902:2007 14.3 (frmJointPunch1, menu Tubular joints).
''' </summary>
<Collection("BS EN programs")>
Public Class JointPunchTests19902

    Private Shared Function OpenJoint() As BS_EN_19902_2007.frmJointPunch1
        Dim main = MemberCheckTests19902.OpenMain()
        main.mnuTubularJoints.PerformClick()
        Ui.Pump()
        Dim f = BS_EN_19902_2007.My.MyProject.Forms.frmJointPunch1
        ' Chord 1000 x 25, brace 500 x 12.5, both 355 MPa, at 90 degrees: beta 0.5, gamma 20.
        f.txtInput_0.Text = "1000"
        f.txtInput_1.Text = "25"
        f.txtInput_2.Text = "355"
        f.txtInput_7.Text = "500"
        f.txtInput_8.Text = "12.5"
        f.txtInput_9.Text = "355"
        f.txtInput_13.Text = "90"
        f.optJoint_1.Checked = True
        Ui.Pump()
        Return f
    End Function

    ''' <summary>
    ''' T/Y joint, hand-worked: Qu(T) = 30 beta = 15; Qu(C) = 2.8 + 36 x 0.5^1.6 = 14.68;
    ''' Puj(T) = 355 x 25^2 x 15 / 1000 = 3328.1 kN, Pd = 3328.1 / 1.05 = 3169.64 kN;
    ''' Qu(ip) = (5 + 0.7 x 20) x 0.5^1.2 = 8.27. With no chord load Qf = 1.
    ''' </summary>
    <Fact>
    Public Sub TYJointStrengthMatchesHandCalculationAndOverloadFails()
        Dim f = OpenJoint()
        Assert.Equal("", f.lblerror.Text)
        Assert.Equal("15.00", f.Lbl_q_0.Text)
        Assert.Equal("14.68", f.Lbl_q_1.Text)
        Assert.Equal("8.27", f.Lbl_q_2.Text)
        Assert.Equal("1.000", f.Lbl_q_5.Text)
        Assert.Equal("3169.64", f.lbl_cap_0.Text)

        f.txtInput_10.Text = "1000"
        Ui.Pump()
        ' 1000 / (355 x 625 x 14.6757 / 1000 / 1.05) = 0.32
        Assert.Equal("0.32", f.lbl_IRout_3.Text)
        Assert.Equal(Color.Lime, f.lblPass_Fail_0.BackColor)

        f.txtInput_10.Text = "4000"
        Ui.Pump()
        Assert.Equal(Color.Red, f.lblPass_Fail_0.BackColor)
        f.Close()
    End Sub

    ''' <summary>
    ''' 14.3.4: chord compression of 10000 kN on the T/Y joint: Py = pi/4 (1000^2 - 950^2) x 355 =
    ''' 27184.6 kN, qA = -1.05 x 10000 / 27184.6 = -0.3862, Qf = 1 + 0.3 qA - 0.8 qA^2 = 0.765.
    ''' </summary>
    <Fact>
    Public Sub ChordCompressionReducesQf()
        Dim f = OpenJoint()
        f.txtInput_4.Text = "10000"
        Ui.Pump()
        Assert.Equal("0.765", f.Lbl_q_5.Text)
        f.Close()
    End Sub

    ''' <summary>
    ''' 14.3.5: an X joint with a 40 mm can 1000 mm long: r = 1000 / 2500 = 0.4, factor
    ''' 0.4 + 0.6 (25/40)^2 = 0.634 on the strength computed with the can wall.
    ''' </summary>
    <Fact>
    Public Sub ChordCanScalesTheAxialStrength()
        Dim f = OpenJoint()
        f.optJoint_2.Checked = True
        f.chkchordCan.CheckState = CheckState.Checked   ' as a click does (Mono's Checked raises no CheckStateChanged)
        f.txtInput_3.Text = "40"
        f.txtInput_15.Text = "1000"
        Ui.Pump()
        ' Qu(T) = 23 x 0.5 = 11.5; Puj = 355 x 40^2 x 11.5 / 1000 x 0.634375 = 4143.7 kN; / 1.05
        Assert.Equal("3946.42", f.lbl_cap_0.Text)

        f.Close()
    End Sub

    ''' <summary>
    ''' 14.3.6 (14.3-12) takes the out-of-plane moment ratio by magnitude: with 2500 kN
    ''' compression (Pb/Pd about 0.81), a brace moment of 200 kNm out of plane (Md,opb about 412
    ''' kNm, ratio about 0.49) fails the T/Y joint whichever its sign.
    ''' </summary>
    <Fact>
    Public Sub NegativeOutOfPlaneMomentCountsByMagnitude()
        Dim f = OpenJoint()
        f.txtInput_10.Text = "2500"
        f.txtInput_12.Text = "200"
        Ui.Pump()
        Dim positive = f.lbl_IRout_3.Text
        Assert.Equal(Color.Red, f.lblPass_Fail_0.BackColor)
        f.txtInput_12.Text = "-200"
        Ui.Pump()
        Assert.Equal(positive, f.lbl_IRout_3.Text)
        Assert.Equal(Color.Red, f.lblPass_Fail_0.BackColor)
        f.Close()
    End Sub

    ''' <summary>
    ''' The factors form opened from the joint form's menu sends gamma R,j: Pd = 3328.1 / 1.20 =
    ''' 2773.44 kN for the T/Y joint.
    ''' </summary>
    <Fact>
    Public Sub ResistanceFactorsFromTheJointFormReachPd()
        Dim f = OpenJoint()
        f.mnuResistanceFactors.PerformClick()
        Ui.Pump()
        Dim g = ToolFormsTests19902.Opened(Of BS_EN_19902_2007.frm19902_Resistance_gammas)()
        g.txtGammaRj.Text = "1.20"
        g.cmdApply.PerformClick()
        Ui.Pump()
        Assert.Equal("2773.44", f.lbl_cap_0.Text)
        g.Close()
        f.Close()
    End Sub
End Class
