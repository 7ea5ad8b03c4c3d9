Imports Xunit

''' <summary>
''' The beam analyses BS_EN_1993_2005 opens from its main form and from its torsion
''' screen, driven as a user would.
''' </summary>
<Collection("BS EN programs")>
Public Class BeamAnalysisTests1993

    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>The torsion screen's "Run 2D analysis" with a 6 m span opens its beam analysis.</summary>
    Private Shared Function OpenTorsionBeam(f As BS_EN_1993_2005.frmMain) As BS_EN_1993_2005.frmBeamAnalysisTorsion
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
        Return Opened(Of BS_EN_1993_2005.frmBeamAnalysisTorsion)()
    End Function

    Private Shared Sub AddLoad(b As Form, picture As Control, w As String, a As String, Optional bEnd As String = Nothing)
        Dim c = Function(n As String) DirectCast(b.Controls.Find(n, True).Single(), Control)
        ToolFormsTests19902.ClickPicture(picture)
        c("txt_load_w_1").Text = w
        c("txt_dist_l_0").Text = a
        If bEnd IsNot Nothing Then c("txt_dist_l_1").Text = bEnd
        DirectCast(c("cmd_add_load"), Button).PerformClick()
        Ui.Pump()
    End Sub

    ''' <summary>
    ''' A 6 m beam fixed at the left and pinned at the right, 10 kN/m over the span and a 20 kNm
    ''' moment on the fixed end: the fixed support takes the moment, so the cursor at the left end
    ''' reads no deflection, in the torsion screen's beam analysis and in the main beam analysis.
    ''' </summary>
    <Fact>
    Public Sub MomentOnAFixedSupportLeavesTheSupportUndeflected()
        Dim f = MemberCheckTests1993.OpenMain()
        f.lstSections.SelectedItem = "UB 203x133x25"
        Ui.Pump()
        Dim t = OpenTorsionBeam(f)
        f.cmdBeamAnalysis.PerformClick()
        Ui.Pump()
        Dim u = Opened(Of BS_EN_1993_2005.frmBeamAnalysisUnits)()
        u.txt_span.Text = "6"
        For Each b As Form In New Form() {t, u}
            DirectCast(b.Controls.Find("opt_ec_start_1", True).Single(), RadioButton).Checked = True
            DirectCast(b.Controls.Find("opt_ec_end_0", True).Single(), RadioButton).Checked = True
            AddLoad(b, b.Controls.Find("img_UDL", True).Single(), "10", "0", "6")
            AddLoad(b, b.Controls.Find("img_moment", True).Single(), "20", "0")
            Dim bar = DirectCast(b.Controls.Find("hsc_cursor", True).Single(), HScrollBar)
            bar.Value = bar.Minimum + 1
            bar.Value = bar.Minimum
            Ui.Pump()
            Assert.Equal(0.0, Val(b.Controls.Find("lbl_deflection", True).Single().Text))
            b.Close()
        Next
        Opened(Of BS_EN_1993_2005.frmTorsionDev)().Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' Torsion and main beam analyses: loads added, then cleared: the cursor shows no deflection
    ''' and no rotation for the unloaded beam.
    ''' </summary>
    <Fact>
    Public Sub ClearedLoadsLeaveNoDeflectionAtTheCursor()
        Dim f = MemberCheckTests1993.OpenMain()
        Dim t = OpenTorsionBeam(f)
        f.cmdBeamAnalysis.PerformClick()
        Ui.Pump()
        Dim u = Opened(Of BS_EN_1993_2005.frmBeamAnalysisUnits)()
        u.txt_span.Text = "6"
        For Each b As Form In New Form() {t, u}
            Dim c = Function(n As String) b.Controls.Find(n, True).Single()
            Dim bar = DirectCast(c("hsc_cursor"), HScrollBar)
            AddLoad(b, c("img_UDL"), "10", "0", "6")
            bar.Value = bar.Maximum \ 2
            Ui.Pump()
            Assert.NotEqual(0.0, Val(c("lbl_deflection").Text))
            DirectCast(c("cmd_clear_loads"), Button).PerformClick()
            bar.Value = bar.Maximum \ 2 + 1
            Ui.Pump()
            Assert.Equal(0.0, Val(c("lbl_deflection").Text))
            Assert.Equal(0.0, Val(c("lbl_rotation").Text))
            b.Close()
        Next
        Opened(Of BS_EN_1993_2005.frmTorsionDev)().Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' Torsion beam analysis with three loads: the last row's header clicked and Delete pressed
    ''' twice. The first removes that load; the second, with the row gone, removes nothing.
    ''' </summary>
    <Fact>
    Public Sub DeletingTheLastLoadTwiceKeepsTheOthers()
        Dim f = MemberCheckTests1993.OpenMain()
        Dim b = OpenTorsionBeam(f)
        AddLoad(b, b.img_UDL, "10", "0", "6")
        AddLoad(b, b.img_point_load, "20", "3")
        AddLoad(b, b.img_point_load, "5", "2")
        Assert.Equal(3, b.grdloading.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        GetType(DataGridView).GetMethod("OnRowHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(b.grdloading, {New DataGridViewCellMouseEventArgs(-1, 2, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
        b.cmdDeleteLoadCase.PerformClick()
        b.cmdDeleteLoadCase.PerformClick()
        Ui.Pump()
        Assert.Equal(2, b.grdloading.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Assert.Equal(40.0, Math.Abs(Val(b.lbl_max_shear.Text)))
        b.Close()
        Opened(Of BS_EN_1993_2005.frmTorsionDev)().Close()
        f.Close()
    End Sub
End Class
