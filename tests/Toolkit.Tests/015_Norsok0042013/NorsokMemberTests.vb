Imports Xunit
Imports Norsok004_2013

Namespace Norsok004

    ''' <summary>
    ''' frmMain of Norsok004_2013 as the start shows it (its default instance: the shared forms
    ''' write to it), filled in as a user would.
    ''' </summary>
    Public Class NorsokMemberTests

        Friend Shared Function Start() As frmMain
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            Dim f = Norsok004_2013.My.MyProject.Forms.frmMain
            f.Show()
            Pump()
            Return f
        End Function

        Friend Shared Sub SelectSection(f As frmMain, id As String)
            f.Combo_sect.Text = "British"
            f.cmdShape_All.PerformClick()
            Pump()
            Dim i = f.lstSections.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString().Trim() = id)
            Assert.True(i >= 0, id & " not in the section list")
            f.lstSections.SelectedIndex = i
            Pump()
        End Sub

        Friend Shared Function Fails(f As frmMain) As Boolean
            Dim labels = {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4, f.lblPass_Fail_5, f.lblPass_Fail_6}
            Return labels.Any(Function(l) l.Visible AndAlso l.Text = "X")
        End Function

        Friend Shared Function Passes(f As frmMain) As Boolean
            Dim labels = {f.lblPass_Fail_0, f.lblPass_Fail_1, f.lblPass_Fail_2, f.lblPass_Fail_3, f.lblPass_Fail_4, f.lblPass_Fail_5, f.lblPass_Fail_6}
            Return labels.Any(Function(l) l.Visible) AndAlso Not Fails(f)
        End Function

        Private Shared Sub Loads(f As frmMain, N As String, My_ As String)
            f.LbInput.Text = "3000"
            f.LcolMajorInput.Text = "3000"
            f.LcolMinorInput.Text = "3000"
            f.txtLcrT.Text = "3000"
            f.NsdInput.Text = N
            f.MysdInput.Text = My_
            f.MzsdInput.Text = "0"
            f.VsdInput.Text = "10"
            Pump()
        End Sub

        ''' <summary>
        ''' Answers the modal dialogs a job opens: a dialog of type T is worked by work from its own
        ''' message loop (so what it opens in turn is answered too); any other (a message box) gets OK.
        ''' </summary>
        Friend Shared Function Driving(Of T As Form)(job As Action, work As Action(Of T)) As Answered
            Dim done As New HashSet(Of Form)
            Return Dismissing(Function()
                                  job()
                                  Return Nothing
                              End Function,
                              answerFor:=Function(d)
                                             If Not TypeOf d Is T Then Return DialogResult.OK
                                             If done.Add(d) Then d.BeginInvoke(New Action(Sub() work(CType(d, T))))
                                             Return DialogResult.None
                                         End Function)
        End Function

        ''' <summary>CHS goes to the N-004 check, other shapes to EC3; each passes light loads and fails heavy ones.</summary>
        <Fact>
        Public Sub TubularToNorsokOtherShapesToEC3()
            Dim f = Start()
            Try
                SelectSection(f, "CHS 219.1x8.0")
                Loads(f, "100", "5")
                Assert.Equal("cNorsok2004run", f.CodeCheckObject.GetType().Name)
                Assert.True(Passes(f))
                Loads(f, "3000", "300")
                Assert.True(Fails(f))

                SelectSection(f, "UB 203x133x25")
                Loads(f, "10", "5")
                Assert.Equal("cEurocode3_2005_Run", f.CodeCheckObject.GetType().Name)
                Assert.True(Passes(f))
                Loads(f, "1000", "200")
                Assert.True(Fails(f))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub LoadStateSetsGammaFactors()
            Dim f = Start()
            Try
                f.optALS_SLS.Checked = True
                Pump()
                Assert.Equal(1.0, f.GammaM0)
                Assert.Equal(1.0, f.GammaM1)
                f.optULS.Checked = True
                Pump()
                Assert.Equal(1.15, f.GammaM0)
                Dim help = Dismissing(Sub() f.cmdHelpGammaFactors.PerformClick())
                Assert.Contains(help.Texts, Function(t) t.Contains("9.1"))
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Cm without transverse load, end moments 100 and 50 (single curvature): 0.6 + 0.4 x 0.5 = 0.8,
        ''' applied to the tubular Cmy box.
        ''' </summary>
        <Fact>
        Public Sub CmFactorGoesToTheTubularCheck()
            Dim f = Start()
            Try
                SelectSection(f, "CHS 219.1x8.0")
                Loads(f, "100", "5")
                Driving(Of frmCmFactors)(Sub() f.cmdCalcCm.PerformClick(),
                                         Sub(d)
                                             d.optLoaded_1.Checked = True
                                             d.txtMoments_0.Text = "100"
                                             d.txtMoments_1.Text = "50"
                                             d.cmdCalculate.PerformClick()
                                             d.optCm_0.Checked = True
                                             d.cmdApply.PerformClick()
                                         End Sub)
                Assert.Equal("0.8", f.ChsCmyInput.Text)
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>Hydrostatic pressure entered in frmHydroData switches the tubular check to 6.3.9.</summary>
        <Fact>
        Public Sub HydrostaticPressureTurnsOnTheHydroCheck()
            Dim f = Start()
            Try
                SelectSection(f, "CHS 219.1x8.0")
                Loads(f, "100", "5")
                Assert.Contains("No hydrostatic", f.lbl_res_5.Text)
                Driving(Of frmHydroData)(Sub() f.cmdHydroData.PerformClick(),
                                         Sub(d)
                                             d.txtHydroPresUnfact.Text = "200"
                                             d.txtLoadFactor.Text = "1.3"
                                             d.cmdApply.PerformClick()
                                         End Sub)
                Pump()
                Assert.True(f.HydroOptionFirst.Checked)
                Assert.True(f.Enabled)                                  ' the dialog has let go
                Assert.Equal("6.3.5 Shear", f.lbl_res_0.Text)         ' the hydrostatic layout
                Assert.DoesNotContain("No hydrostatic", f.lbl_res_5.Text)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub CalculationDetailsAndSectionFilter()
            Dim f = Start()
            Try
                SelectSection(f, "CHS 219.1x8.0")
                Loads(f, "100", "5")
                f.cmdViewCalcData.PerformClick()
                Pump()
                Dim cd = Application.OpenForms.OfType(Of Norsok004_2013.frmCodeData)().Last()
                Assert.Contains("6.3", cd.txtData.Text)
                cd.Close()

                f.cmdShape_CHS.PerformClick()
                Pump()
                Dim ids = f.lstSections.Items.Cast(Of Object)().Select(Function(o) o.ToString().Trim()).ToList()
                Assert.NotEmpty(ids)
                Assert.True(ids.All(Function(i) i.StartsWith("CHS")))
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Single-span beam from the main form: 6 m, 10 kN/m, end shear wL/2 = 30 kN sent back to the
        ''' shear box (the beam form writes it as txtInput_10).
        ''' </summary>
        <Fact>
        Public Sub BeamAnalysisShearGoesToTheCheck()
            Dim f = Start()
            Try
                SelectSection(f, "UB 254x146x31")
                Loads(f, "10", "5")
                f.cmdBeamAnalysis.PerformClick()
                Pump()
                Dim b = Application.OpenForms.OfType(Of frmBeamAnalysisUnits)().Last()
                b.txt_span.Text = "6"
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b.img_UDL, {EventArgs.Empty})
                b.txt_load_w_1.Text = "10"
                b.txt_dist_l_0.Text = "0"
                b.txt_dist_l_1.Text = "6"
                b.cmd_add_load.PerformClick()
                Pump()
                b.hsc_cursor.Value = 1
                Pump()
                Assert.Equal(30.0, Math.Abs(Val(b.lbl_shear.Text)), 1)
                b.cmd_shear.PerformClick()
                Assert.Equal("30", f.VsdInput.Text)
                b.Close()
            Finally
                f.Close()
            End Try
        End Sub
        <Fact>
        Public Sub ContinuousBeamOpens()
            Dim f = Start()
            Try
                SelectSection(f, "UB 254x146x31")
                f.cmdContinuousBeam.PerformClick()
                Pump()
                Dim s = Application.OpenForms.OfType(Of frmSpanAnalysis)().Last()
                Assert.True(s.Visible)
                s.Close()
            Finally
                f.Close()
            End Try
        End Sub
        <Fact>
        Public Sub MemberReportToWord()
            Dim f = Start()
            Try
                SelectSection(f, "CHS 219.1x8.0")
                Loads(f, "100", "5")
                Dim before = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").ToList()
                Dismissing(Sub() f.mnuPrintMSWord.PerformClick())
                Dim made = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Word_*.txt").Except(before).ToList()
                Assert.NotEmpty(made)
                Assert.Contains("CHS 219.1x8.0", IO.File.ReadAllText(made.Last()))
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>A moment of either sign is a load: a negative moment alone is checked on both routes.</summary>
        <Fact>
        Public Sub NegativeMomentAloneIsChecked()
            Dim f = Start()
            Try
                For Each sect In {"CHS 219.1x8.0", "UB 203x133x25"}
                    SelectSection(f, sect)
                    Loads(f, "0", "-5")
                    f.VsdInput.Text = "0"
                    f.txtShearVy.Text = "0"
                    Pump()
                    Assert.True(Passes(f), sect)
                    Loads(f, "0", "-300")
                    f.VsdInput.Text = "0"
                    Pump()
                    Assert.True(Fails(f), sect)
                Next
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' The end cap option "Yes (code check uses Method B)" gives the method B check (cap load
        ''' in N.Sd), as the option says.
        ''' </summary>
        <Fact>
        Public Sub CapLoadInAxialLoadUsesMethodB()
            Dim f = Start()
            Try
                SelectSection(f, "CHS 219.1x8.0")
                Loads(f, "100", "5")
                Driving(Of frmHydroData)(Sub() f.cmdHydroData.PerformClick(),
                                         Sub(d)
                                             d.txtHydroPresUnfact.Text = "200"
                                             d.txtLoadFactor.Text = "1.3"
                                             d.optCapForce_1.Checked = True
                                             d.cmdApply.PerformClick()
                                         End Sub)
                Pump()
                Assert.Contains("method B", f.lbl_res_5.Text)
            Finally
                f.Close()
            End Try
        End Sub
    End Class
End Namespace
