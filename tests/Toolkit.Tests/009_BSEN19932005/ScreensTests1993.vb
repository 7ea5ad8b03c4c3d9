Imports Xunit

''' <summary>
''' The screens BS_EN_1993_2005 opens from its main form: section plot and code data, factor
''' screens, beam analyses, web check, torsion, EN 1993-1-8 joints and the single-angle check.
''' </summary>
<Collection("BS EN programs")>
Public Class ScreensTests1993

    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    <Fact>
    Public Sub EveryToolScreenOpensFromTheMainForm()
        Dim f = MemberCheckTests1993.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        f.txtInput_8.Text = "30"
        Ui.Pump()
        Dim shown = Ui.Dismissing(Sub() f.cmdBetaFactors.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.StartsWith("Cm factors"))
        shown = Ui.Dismissing(Sub() f.mnuSettings.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.StartsWith("Settings"))

        For Each item In New ToolStripItem() {f.mnuWebTransverse, f.mnuTorsionToSCIP385, f.mnu_Part_8_joints, f.SingleAngleToolStripMenuItem}
            Ui.Dismissing(Sub() item.PerformClick())
        Next
        For Each b In New Button() {f.cmdPlotSection, f.cmdMoreData, f.cmdSN003, f.cmdBeamAnalysis, f.cmdContinuousBeam}
            Ui.Dismissing(Sub() b.PerformClick())
        Next
        Ui.Pump()
        Dim names = Application.OpenForms.Cast(Of Form)().Select(Function(x) x.GetType().Name).ToList()
        For Each n In {"frmPlotSection", "frmMainTextEditor", "frmC1C2", "frmBeamAnalysisUnits", "frmSpanAnalysis",
                       "frmShear1993_1_5", "frmTorsionDev", "BSEN_19931_8_joints", "frmAngleMain"}
            Assert.Contains(n, names)
        Next
        For Each x In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot f).ToList()
            x.Close()
        Next
        f.Close()
    End Sub

    ''' <summary>
    ''' The beam analysis form shared with BS_EN_19902_2007: 6 m span, 10 kN/m UDL plus a 20 kN
    ''' point load at mid-span: M = 10 x 36 / 8 + 20 x 6 / 4 = 75 kNm.
    ''' </summary>
    <Fact>
    Public Sub SingleSpanBeamAnalysisAddsLoads()
        Dim f = MemberCheckTests1993.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        f.cmdBeamAnalysis.PerformClick()
        Ui.Pump()
        Dim b = Opened(Of BS_EN_1993_2005.frmBeamAnalysisUnits)()
        b.txt_span.Text = "6"
        ToolFormsTests19902.ClickPicture(b.img_UDL)
        b.txt_load_w_1.Text = "10"
        b.txt_dist_l_0.Text = "0"
        b.txt_dist_l_1.Text = "6"
        b.cmd_add_load.PerformClick()
        ToolFormsTests19902.ClickPicture(b.img_point_load)
        b.txt_load_w_1.Text = "20"
        b.txt_dist_l_0.Text = "3"
        b.cmd_add_load.PerformClick()
        Ui.Pump()
        Assert.Equal("75.00", b.lbl_max_moment.Text)
        b.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' The torsion screen's "Run 2D analysis" opens the beam analysis with the 6 m span; 10 kN/m
    ''' over it gives wL²/8 = 45 kNm and wL/2 = 30 kN, and the diagrams are drawn.
    ''' </summary>
    <Fact>
    Public Sub TorsionTwoDAnalysisRunsAndPlots()
        Dim f = MemberCheckTests1993.OpenMain()
        f.mnuTorsionToSCIP385.PerformClick()
        Ui.Pump()
        Dim t = Opened(Of BS_EN_1993_2005.frmTorsionDev)()
        t.cboSections.SelectedIndex = 3
        t.lsvLoadCases.Items(1).Focused = True
        t.lsvLoadCases.Items(1).Selected = True
        t.txtSpan.Text = "6000"
        t.txtTorque.Text = "5"
        Ui.Reveal(t.cmdRun2Danalysis)
        t.cmdRun2Danalysis.PerformClick()
        Ui.Pump()
        Dim b = Opened(Of BS_EN_1993_2005.frmBeamAnalysisTorsion)()
        Assert.Equal("Span = 6  m", b.lblSpan.Text)
        ToolFormsTests19902.ClickPicture(b.img_UDL)
        b.txt_load_w_1.Text = "10"
        b.txt_dist_l_0.Text = "0"
        b.txt_dist_l_1.Text = "6"
        b.cmd_add_load.PerformClick()
        Ui.Pump()
        Assert.Equal("45.00", b.lbl_max_moment.Text)
        Assert.Equal("30.00", b.lbl_max_shear.Text)
        Assert.NotNull(b.pic_BMD.Image)
        Assert.NotNull(b.pic_SFD.Image)
        b.Close()
        t.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' The continuous beam form as a 3 m cantilever, fixed at the start and free at the end, under
    ''' 10 kN/m: the largest deflection is at the free end, so the maximum shown equals the
    ''' deflection the cursor reads at the tip.
    ''' </summary>
    <Fact>
    Public Sub CantileverMaximumDeflectionIsAtTheFreeEnd()
        Dim f = MemberCheckTests1993.OpenMain()
        f.cmdContinuousBeam.PerformClick()
        Dim b = Opened(Of BS_EN_1993_2005.frmSpanAnalysis)()
        b.cboSpans.SelectedIndex = 0
        b.txtSpanL1.Text = "3"
        b.cboSections.SelectedIndex = 3
        b.chkSectionAll.Checked = True
        b.cmdApplySections.PerformClick()
        b.opt_ec_start_1.Checked = True
        b.opt_ec_end_2.Checked = True
        ToolFormsTests19902.ClickPicture(b.picUDL)
        b.txt_load_w_0.Text = "10"
        b.txt_dist_l_0.Text = "0"
        b.txt_dist_l_1.Text = "3"
        b.cmdAddLoad.PerformClick()
        Ui.Dismissing(Sub() b.cmdRunAnalysis.PerformClick())
        GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b.hscCursor, {New ScrollEventArgs(ScrollEventType.ThumbPosition, b.hscCursor.Maximum)})
        Assert.NotEqual(0.0, Val(b.lblDeflection.Text))
        Assert.Equal(Format(Math.Abs(Val(b.lblDeflection.Text)), "#0.000"), b.lblDeflectionMax.Text)
        b.Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' The continuous beam form, one 3 m span: a UDL to 5 m is refused with its message and leaves
    ''' no row in the span's load grid.
    ''' </summary>
    <Fact>
    Public Sub RefusedSpanLoadStaysOutOfTheGrid()
        Dim f = MemberCheckTests1993.OpenMain()
        f.cmdContinuousBeam.PerformClick()
        Dim b = Opened(Of BS_EN_1993_2005.frmSpanAnalysis)()
        b.cboSpans.SelectedIndex = 0
        b.txtSpanL1.Text = "3"
        ToolFormsTests19902.ClickPicture(b.picUDL)
        b.txt_load_w_0.Text = "10"
        b.txt_dist_l_0.Text = "0"
        b.txt_dist_l_1.Text = "5"
        b.cmdAddLoad.PerformClick()
        Assert.Contains("> span", b.lblError.Text)
        Assert.Equal(0, b.dgvSpan1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        b.Close()
        f.Close()
    End Sub
End Class
