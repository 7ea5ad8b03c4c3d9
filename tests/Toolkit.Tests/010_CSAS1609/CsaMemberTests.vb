Imports Xunit
Imports CSA_S16_09

Namespace CsaS1609

    ''' <summary>
    ''' frmMain of CSA_S16_09 as the start shows it (its default instance: the other forms write to
    ''' it), filled in as a user would, in SI units (mm, kN, kNm).
    ''' </summary>
    Public Class CsaMemberTests

        Friend Shared Function Start() As frmMain
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            Dim f = CSA_S16_09.My.MyProject.Forms.frmMain
            f.Show()
            Pump()
            Return f
        End Function

        Friend Shared Sub SelectSection(f As frmMain, id As String)
            f.Combo_sect.Text = "American"
            f.cmdShape_All.PerformClick()
            Pump()
            Dim i = f.lstSections.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString().Trim() = id)
            Assert.True(i >= 0, id & " not in the section list")
            f.lstSections.SelectedIndex = i
            Pump()
        End Sub

        Friend Shared Function Fails(f As frmMain) As Boolean
            Dim labels = {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4}
            Return labels.Any(Function(l) l.Visible AndAlso l.Text = "X")
        End Function

        Friend Shared Function Passes(f As frmMain) As Boolean
            Dim labels = {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4}
            Return labels.Any(Function(l) l.Visible) AndAlso Not Fails(f)
        End Function

        Friend Shared Sub Loads(f As frmMain, Lb As String, Cf As String, Mfx As String)
            f.txtInput_3.Text = Lb
            f.txtInput_4.Text = "3000"
            f.txtInput_5.Text = "3000"
            f.txtInput_6.Text = "3000"
            f.txtInput_7.Text = Cf
            f.txtInput_8.Text = Mfx
            f.txtInput_9.Text = "0"
            f.txtInput_10.Text = "10"
            Pump()
        End Sub

        <Fact>
        Public Sub AdequateMemberPassesAndOverloadedOneFails()
            Dim f = Start()
            Try
                SelectSection(f, "W8X31")
                Loads(f, "3000", "50", "10")
                Assert.True(Passes(f))
                Assert.Equal("111.3", f.lbl_Mx_dat.Text)     ' Mrx of W8X31, 3 m unbraced

                Loads(f, "3000", "1500", "150")
                Assert.True(Fails(f))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub CalculationDetailsShowTheClauses()
            Dim f = Start()
            Try
                SelectSection(f, "W8X31")
                Loads(f, "6000", "50", "10")
                f.cmdMoreData.PerformClick()
                Pump()
                Dim cd = Application.OpenForms.OfType(Of CSA_S16_09.frmCodeData)().Last()
                Assert.Contains("13.6", cd.txtData.Text)
                Assert.Contains("13.8", cd.txtData.Text)
                cd.Close()
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub ShapeFilterAndSectionView()
            Dim f = Start()
            Try
                f.cmdShape_All.PerformClick()
                Pump()
                Dim all = f.lstSections.Items.Count
                f.cmdShape_I.PerformClick()
                Pump()
                Dim ids = f.lstSections.Items.Cast(Of Object)().Select(Function(o) o.ToString().Trim()).ToList()
                Assert.Contains("W8X31", ids)
                Assert.True(ids.Count < all)
                Assert.DoesNotContain(ids, Function(i) i.StartsWith("HSS"))

                SelectSection(f, "W8X31")
                f.cmdViewSection.PerformClick()
                Pump()
                Dim plot = Application.OpenForms.OfType(Of CSA_S16_09.frmPlotSection)().Last()
                plot.Close()
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub PipeInOwnDataFileIsCheckedAsRoundTube()
            Dim f = Start()
            Try
                Dim fname = Ui.FileIn("tk010_pipe.dat")
                IO.File.WriteAllLines(fname, {"_HSS6.625X.280   168.3 6.629", "PIPE6STD         168.3 6.629"})
                Ui.WithFile(f.dlgOpen, fname, Sub() f.Combo_sect.Text = "Your data file")
                Pump()
                Dim shown As New List(Of String)
                For Each id In {"PIPE6STD", "_HSS6.625X.280"}
                    f.lstSections.SelectedIndex = f.lstSections.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString().Trim() = id)
                    Pump()
                    Loads(f, "3000", "50", "10")
                    shown.Add(f.lbl_sec_data_1.Text & " " & f.lbl_sec_data_5.Text & " " & f.lbl_Mx_dat.Text)
                Next
                Assert.StartsWith("D = 168.30", shown(1))
                Assert.Equal(shown(1), shown(0))      ' same tube, whichever name it has
            Finally
                f.Combo_sect.Text = "American"
                Pump()
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub WordReport()
            Dim f = Start()
            Try
                SelectSection(f, "W8X31")
                Loads(f, "3000", "50", "10")
                Dim before = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").ToList()
                Dismissing(Sub() f.mnuPrintMSWord.PerformClick())
                Dim made = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Except(before).ToList()
                Assert.NotEmpty(made)
                Assert.Contains("W8X31", IO.File.ReadAllText(made.Last()))
            Finally
                f.Close()
            End Try
        End Sub
    End Class
End Namespace
