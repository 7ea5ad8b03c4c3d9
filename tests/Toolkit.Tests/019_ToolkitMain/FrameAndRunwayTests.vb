Imports Xunit

''' <summary>Frame geometry and the BS 2853 runway beam, driven from their screens.</summary>
Public Class FrameAndRunwayTests

    Private Shared Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A square 10 x 10 m panel braced from leg 1-3 to leg 2-4: every corner angle is 90
    ''' degrees; the plot and a saved data file give the same geometry.</summary>
    <Fact>
    Public Sub FrameGeometryFromTypedNodesPlottedSavedAndReopened()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmFrameGeometry
        ToolTests.ShowTool(f)
        ClickOn(f.img_opt_1)
        Dim nodes = {"0", "0", "0", "10", "0", "0", "0", "10", "0", "10", "10", "0"}
        Dim boxes = {f.txt_node_0, f.txt_node_1, f.txt_node_2, f.txt_node_3, f.txt_node_4, f.txt_node_5,
                     f.txt_node_6, f.txt_node_7, f.txt_node_8, f.txt_node_9, f.txt_node_10, f.txt_node_11}
        For i = 0 To 11
            boxes(i).Text = nodes(i)
        Next
        f.txt_input_2.Text = "1.0" : f.txt_input_4.Text = "1.0"
        f.txt_input_6.Text = "0.8" : f.txt_input_7.Text = "0.8"
        f.txt_input_8.Text = "0.6" : f.txt_input_9.Text = "0.075" : f.txt_input_10.Text = "0.075"
        Assert.False(f.lbl_error.Visible, f.lbl_error.Text)
        Assert.Equal("2-1-3   90.000", f.lbl_angles_1.Text)
        Assert.Equal("3-4-2   90.000", f.lbl_angles_3.Text)
        Assert.StartsWith("1 (A) =", f.lbl_output_1.Text)
        Assert.StartsWith("At  A = ", f.lbl_Can_0.Text)
        Dim offsetA = f.lbl_output_1.Text

        Ui.Dismissing(Sub() f.cmd_view_0.PerformClick())
        Assert.True(f.pic_plot.Visible)
        Assert.NotNull(f.pic_plot.Image)

        Dim fname = ToolTests.TempFile("frame.dat")
        Ui.WithFile(f.dlgSave, fname, Sub() f.mnuSave.PerformClick())
        Assert.True(IO.File.Exists(fname))
        f.txt_node_3.Text = "12"
        Assert.NotEqual(offsetA, f.lbl_output_1.Text)
        Ui.WithFile(f.dlgOpen, fname, Sub() f.mnuOpen.PerformClick())
        Assert.Equal("10", f.txt_node_3.Text)
        Assert.Equal(offsetA, f.lbl_output_1.Text)

        f.Close()
        main.Close()
    End Sub

    ''' <summary>The same square panel from a node file ("number x y z" a line): nodes 11-14 of
    ''' the file are picked as nodes 1-4 and give the 90 degree corners.</summary>
    <Fact>
    Public Sub FrameGeometryFromANodeFile()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmFrameGeometry
        ToolTests.ShowTool(f)
        ClickOn(f.img_opt_1)
        Dim fname = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tk019_nodes.txt")
        IO.File.WriteAllLines(fname, {"Node  X  Y  Z", "5 3.0 4.0 7.5", "11 0 0 0", "12 10 0 0", "13 0 10 0", "14 10 10 0"})
        Ui.WithFile(f.dlgOpen, fname, Sub() f.optFile.Checked = True)
        Assert.True(f.fraNodes.Visible)
        f.txt_u_node_0.Text = "11" : f.txt_u_node_1.Text = "12"
        f.txt_u_node_2.Text = "13" : f.txt_u_node_3.Text = "14"
        f.txt_input_2.Text = "1.0" : f.txt_input_4.Text = "1.0"
        f.txt_input_6.Text = "0.8" : f.txt_input_7.Text = "0.8"
        f.txt_input_8.Text = "0.6" : f.txt_input_9.Text = "0.075" : f.txt_input_10.Text = "0.075"
        Ui.Dismissing(Sub() f.cmd_file_enter.PerformClick())
        Assert.False(f.lbl_error.Visible, f.lbl_error.Text)
        Assert.Equal("10", f.txt_node_3.Text)
        Assert.Equal("10", f.txt_node_10.Text)
        Assert.EndsWith("90.000", f.lbl_angles_1.Text)
        Assert.EndsWith("90.000", f.lbl_angles_3.Text)

        ' a node the file does not hold
        f.txt_u_node_3.Text = "15"
        Ui.Dismissing(Sub() f.cmd_file_enter.PerformClick())
        Assert.Equal("Node 15 doesn't exist", f.lbl_error.Text)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>A brace from member 1-2 near node 2 to member 1-3 near node 3 (P2-L3) in a panel
    ''' whose leg 1-3 leans, node 3 at (3, 10): the end B given for the brace lies on that leg
    ''' (x = 0.3 y), set back from node 3 towards node 1.</summary>
    <Fact>
    Public Sub FrameGeometryBraceEndOnALeaningLeg()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmFrameGeometry
        ToolTests.ShowTool(f)
        ClickOn(f.img_opt_8)
        Dim nodes = {"0", "0", "0", "10", "0", "0", "3", "10", "0", "10", "10", "0"}
        Dim boxes = {f.txt_node_0, f.txt_node_1, f.txt_node_2, f.txt_node_3, f.txt_node_4, f.txt_node_5,
                     f.txt_node_6, f.txt_node_7, f.txt_node_8, f.txt_node_9, f.txt_node_10, f.txt_node_11}
        For i = 0 To 11
            boxes(i).Text = nodes(i)
        Next
        f.txt_input_2.Text = "1.0" : f.txt_input_4.Text = "1.0"
        f.txt_input_6.Text = "0.8" : f.txt_input_7.Text = "0.8"
        f.txt_input_8.Text = "0.6" : f.txt_input_9.Text = "0.075" : f.txt_input_10.Text = "0.075"
        Assert.False(f.lbl_error.Visible, f.lbl_error.Text)
        Dim xB = Double.Parse(f.lbl_coords_6.Text, Globalization.CultureInfo.InvariantCulture)
        Dim yB = Double.Parse(f.lbl_coords_7.Text, Globalization.CultureInfo.InvariantCulture)
        Assert.InRange(yB, 5.0, 9.9)
        Assert.InRange(xB - 0.3 * yB, -0.005, 0.005)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>UB 305x165x40 (D 303.4, Ixx 85.03e6 mm4, A 5130 mm2) simply supported over 5 m,
    ''' SWL 20 kN electric (DAF 1.25) + trolley 2 kN on two wheels: P = 27 kN,
    ''' w = 5130 x 7.85e-6 x 9.81 = 0.395 N/mm, R1 = P + wL/2 = 28.0 kN,
    ''' M = PL/4 + wL^2/8 = 34.98 kNm, f1 = M / (Ixx / (D/2)) = 62.4 N/mm2 (passes),
    ''' static deflection 22000 L^3 / 48EI = 3.3 mm; SWL 200 kN overloads it.</summary>
    <Fact>
    Public Sub RunwayBeamCheckSavedAndRestored()
        Dim main = LauncherTests.StartLauncher()
        Dim f As New ToolkitMain.frmRunwayBeam_1
        ToolTests.ShowTool(f)
        f.lstSections.SelectedIndex = f.lstSections.Items.IndexOf("UB 305x165x40")
        f.txt_SWL.Text = "20"
        f.txt_trolley.Text = "2"
        f.txt_centres.Text = "0"
        f.txt_span.Text = "5000"
        Assert.Equal("28.0", f.lbl_R1.Text)
        Assert.Equal("62.4", f.lbl_f1.Text)
        Assert.Equal("PASS", f.lbl_Pass_fail_0.Text)
        Assert.Equal("3.3 mm", f.lbl_delta.Text)
        Assert.Equal("PASS", f.lbl_Pass_fail_3.Text)

        ' manual hoist: DAF 1.10, P = 24 kN, R1 = 25.0 kN
        f.optHoist_1.Checked = True
        Assert.Equal("25.0", f.lbl_R1.Text)

        Ui.Dismissing(Sub() f.cmdViewCalcs.PerformClick())
        Dim v = Application.OpenForms.OfType(Of ToolkitMain.frmViewResults_rchtxt)().FirstOrDefault()
        Assert.NotNull(v)
        Assert.Contains("f1 = M/Zxx", v.txtResults.Text)
        v.Close()

        Dim fname = ToolTests.TempFile("runway.dat")
        Ui.WithFile(f.dlgSave, fname, Sub() f.mnuSave.PerformClick())
        Assert.True(IO.File.Exists(fname))

        f.txt_SWL.Text = "200"
        Assert.Equal("FAIL", f.lbl_Pass_fail_0.Text)

        Ui.WithFile(f.dlgOpen, fname, Sub() f.mnuOpen.PerformClick())
        Assert.Equal("20", f.txt_SWL.Text)
        Assert.True(f.optHoist_1.Checked)
        Assert.Equal("25.0", f.lbl_R1.Text)
        Assert.Equal("PASS", f.lbl_Pass_fail_0.Text)
        f.Close()
        main.Close()
    End Sub
End Class
