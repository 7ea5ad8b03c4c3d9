Imports Xunit
Imports Norsok004_2013

Namespace Norsok004

    ''' <summary>
    ''' The tubular joint check of N-004 6.4 (frmNorsokPunch), opened from the main form's menu.
    ''' Hand-worked T/Y joint: chord 1000 x 25, brace 500 x 12.5, Fy 355, 90 deg, ULS (gammaM 1.15):
    ''' beta 0.5, gamma 20; Qu(C) = 2.8 + 36 x 0.5^1.6 = 14.676, Qu(T) = 15;
    ''' N.Rd(C) = 355 x 25² x 14.676 / 1.15 = 2831.4 kN, N.Rd(T) = 2894.0 kN.
    ''' </summary>
    Public Class NorsokJointTests

        Private Shared Function OpenJoint(main As frmMain) As frmNorsokPunch
            main.mnuCHSjoints.PerformClick()
            Pump()
            Return Application.OpenForms.OfType(Of frmNorsokPunch)().Last()
        End Function

        Private Shared Sub TYJoint(j As frmNorsokPunch, chordN As String, braceN As String)
            j.optJoint_1.Checked = True
            j.txtInput_0.Text = "1000"
            j.txtInput_1.Text = "25"
            j.InputBox2.Text = "355"
            j.txtInput_4.Text = chordN
            j.txtInput_5.Text = "0"
            j.txtInput_6.Text = "0"
            j.InputBox7.Text = "500"
            j.InputBox8.Text = "12.5"
            j.InputBox9.Text = "355"
            j.txtInput_10.Text = braceN
            j.txtInput_11.Text = "0"
            j.txtInput_12.Text = "0"
            j.InputBox13.Text = "90"
            j.InputBox14.Text = "0"
            Pump()
        End Sub

        <Fact>
        Public Sub TYJointResistanceAndCheck()
            Dim main = NorsokMemberTests.Start()
            Dim j = OpenJoint(main)
            Try
                TYJoint(j, "0", "1000")
                Assert.Equal("2894.02", j.lbl_cap_0.Text)
                Assert.Equal("2831.43", j.lbl_cap_1.Text)
                Assert.Equal("0.35", j.IrLabel4.Text)
                Assert.Equal("", j.lblPass_Fail_0.Text)

                j.txtInput_10.Text = "4000"
                Pump()
                Assert.Equal("X", j.lblPass_Fail_0.Text)
            Finally
                j.Close()
                main.Close()
            End Try
        End Sub

        ''' <summary>
        ''' 6.4.3.4 with a chord in compression, 10000 kN on A = 76576 mm²: sa/fy = -0.3679,
        ''' A² = 0.1353, Qf = 1 + 0.3 x (-0.3679) - 0.8 x 0.1353 = 0.781 (T/Y, Table 6-4), so
        ''' N.Rd(C) = 2831.4 x 0.781 = 2212.4 kN.
        ''' </summary>
        <Fact>
        Public Sub ChordActionFactorFromChordCompression()
            Dim main = NorsokMemberTests.Start()
            Dim j = OpenJoint(main)
            Try
                TYJoint(j, "10000", "1000")
                Assert.Equal("0.781", j.QuestionLabel5.Text)
                Assert.Equal("2212.45", j.lbl_cap_1.Text)
            Finally
                j.Close()
                main.Close()
            End Try
        End Sub
        ''' <summary>
        ''' 6.4.3.5 chord can, T/Y joint: can Tc = 40, Lc = 1250: gamma = 12.5, Qu(C) = 2.8 + 30 x 0.5^1.6 = 12.696,
        ''' basic N.Rd(C) = 355 x 40² x 12.696 / 1.15 = 6270.9 kN; r = 1250 / 2500 = 0.5, factor
        ''' 0.5 + 0.5 x (25/40)² = 0.695, so N.Rd(C) = 4360.2 kN. The details window shows the steps.
        ''' </summary>
        <Fact>
        Public Sub ChordCanAndCalculationDetails()
            Dim main = NorsokMemberTests.Start()
            Dim j = OpenJoint(main)
            Try
                TYJoint(j, "0", "1000")
                j.chkchordCan.Checked = True
                Assert.True(j.InputBox3.Visible)
                j.InputBox3.Text = "40"
                j.txtInput_15.Text = "1250"
                Pump()
                Assert.Equal("4360.22", j.lbl_cap_1.Text)

                j.cmdCalcDetails.PerformClick()
                Pump()
                Dim cd = Application.OpenForms.OfType(Of Norsok004_2013.frmCodeData)().Last()
                Assert.Contains("6.4.3.4", cd.txtData.Text)
                Assert.Contains("Can factor = 0.695", cd.txtData.Text)
                cd.Close()

                j.mnuFileExit.PerformClick()
                Pump()
                Assert.True(j.IsDisposed OrElse Not j.Visible)
            Finally
                j.Close()
                main.Close()
            End Try
        End Sub
        <Fact>
        Public Sub JointReportToWord()
            Dim main = NorsokMemberTests.Start()
            Dim j = OpenJoint(main)
            Try
                TYJoint(j, "0", "1000")
                Dim before = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").ToList()
                Dismissing(Sub() j.mnuPrintMSWord.PerformClick())
                Dim made = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Except(before).ToList()
                Assert.NotEmpty(made)
                Dim text = IO.File.ReadAllText(made.Last())
                Assert.Contains("Design loads (compression positive)", text)
                Assert.Contains("Nc.Rd       = 2831.4", text)
            Finally
                j.Close()
                main.Close()
            End Try
        End Sub

        ''' <summary>
        ''' (6.57) takes the out-of-plane moment by its size: Mop.Rd = 355 x 25² x 500 x Quop / 1.15
        ''' with Quop = 2.5 + 8.5 x 0.5^2.6 = 3.902, so 376.4 kNm; 0.35 + 300 / 376.4 = 1.15 fails
        ''' whichever way the 300 kNm turns.
        ''' </summary>
        <Fact>
        Public Sub OutOfPlaneMomentOfEitherSignCounts()
            Dim main = NorsokMemberTests.Start()
            Dim j = OpenJoint(main)
            Try
                TYJoint(j, "0", "1000")
                j.txtInput_12.Text = "-300"
                Pump()
                Assert.Equal("X", j.lblPass_Fail_0.Text)
            Finally
                j.Close()
                main.Close()
            End Try
        End Sub
    End Class
End Namespace
