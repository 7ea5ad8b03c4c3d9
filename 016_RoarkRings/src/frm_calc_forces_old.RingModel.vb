Option Strict Off
Option Explicit On

''' <summary>
''' The supports and loads of the 2D ring model and the analysis run: the form's start, its
''' buttons and lists, and the member-load routines stiff_analysis calls.
''' </summary>
Partial Public Class frm_calc_forces
    Inherits System.Windows.Forms.Form

    ' The support condition codes of img_support0 to img_support5, as DrawSupport draws them:
    ' each digit restrains one dof of the node (1 = x, 2 = y, 3 = rotation).
    Private ReadOnly mSupportCodes() As Short = {12, 2, 1, 123, 23, 13}
    Private mSelectedNode As Short

#Region "Form start and model picture"
    Private Sub frm_calc_forces_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSupport = 0
        mSelectedNode = 0
        gNumbReleases = 0
        ReDim gRS_supp_node(no_points)
        ReDim gRS_supp_cond(no_points)
        ReDim g2Dreactions(no_points, 3)
        lbl_warn.Text = " "
        lst_reactions.Items.Clear()
        DrawModel()
    End Sub

    ''' <summary>
    ''' The ring with its loads and supports (deflected once analysed) in pic_comb.
    ''' </summary>
    Private Sub DrawModel()
        If gcRing Is Nothing OrElse gcRing.RadiusToCentroid <= 0 Then Exit Sub
        If gNode_Array Is Nothing Then Exit Sub
        pic_comb.Image = DrawCombinationBMP(pic_comb.Width, pic_comb.Height)
        DrawDeflectedShape(pic_comb)
        pic_comb.Refresh()
    End Sub

    Private Sub DisplayWarn(ByVal txt As String)
        lbl_warn.Text = txt
        lbl_warn.BackColor = If(txt.Trim = "", SystemColors.Control, Color.Red)
        lbl_warn.ForeColor = Color.White
    End Sub
#End Region

#Region "Supports"
    Private Sub SelectSupport(ByVal index As Short, ByVal img As PictureBox)
        mSupport = mSupportCodes(index)
        pic_support.Image = img.Image
        For Each p As PictureBox In New PictureBox() {img_support0, img_support1, img_support2, img_support3, img_support4, img_support5}
            p.BorderStyle = If(p Is img, BorderStyle.Fixed3D, BorderStyle.FixedSingle)
        Next
    End Sub

    Private Sub img_support0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_support0.Click
        SelectSupport(0, img_support0)
    End Sub
    Private Sub img_support1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_support1.Click
        SelectSupport(1, img_support1)
    End Sub
    Private Sub img_support2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_support2.Click
        SelectSupport(2, img_support2)
    End Sub
    Private Sub img_support3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_support3.Click
        SelectSupport(3, img_support3)
    End Sub
    Private Sub img_support4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_support4.Click
        SelectSupport(4, img_support4)
    End Sub
    Private Sub img_support5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_support5.Click
        SelectSupport(5, img_support5)
    End Sub

    Private Sub lst_nodes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_nodes.SelectedIndexChanged
        ' list index i is node i; index 0 is the heading
        mSelectedNode = CShort(Math.Max(lst_nodes.SelectedIndex, 0))
    End Sub

    Private Sub lst_nodes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lst_nodes.KeyPress
        ' Enter places the support at the selected node
        If e.KeyChar = ChrW(Keys.Return) Then
            cmd_add_supp.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub cmd_add_supp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_add_supp.Click
        Dim i As Short

        If mSelectedNode < 1 Then
            DisplayWarn("Select a node")
            Exit Sub
        End If
        If mSupport = 0 Then
            DisplayWarn("Select a support condition")
            Exit Sub
        End If
        DisplayWarn(" ")

        ' a node already supported takes the new condition
        For i = 1 To gNumbReleases
            If gRS_supp_node(i) = mSelectedNode Then
                gRS_supp_cond(i) = mSupport
                DrawModel()
                Exit Sub
            End If
        Next i

        gNumbReleases = gNumbReleases + 1
        gRS_supp_node(gNumbReleases) = mSelectedNode
        gRS_supp_cond(gNumbReleases) = mSupport
        DrawModel()
    End Sub

    Private Sub cmdClearSupports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClearSupports.Click
        gNumbReleases = 0
        ReDim gRS_supp_node(no_points)
        ReDim gRS_supp_cond(no_points)
        DrawModel()
    End Sub
#End Region

#Region "Loads"
    ''' <summary>
    ''' Adds one load case to the combination, typed as a line of the batch file: case, W, theta,
    ''' phi, phase (kN, kNm, kN/m; degrees).
    ''' </summary>
    Private Sub cmd_new_load_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_new_load.Click
        Dim msg As String
        Dim inp As String
        Dim vals() As String

        msg = "Enter:  case  W  theta  phi  phase" & vbCrLf & vbCrLf
        msg &= "90  X force at the node at theta" & vbCrLf
        msg &= "91  Y force at the node at theta" & vbCrLf
        msg &= "92  radial force at phase" & vbCrLf
        msg &= "93  load (kN) spread over the ring beyond theta each side of phase" & vbCrLf
        msg &= "94  as 93, theta 90-180" & vbCrLf
        msg &= "95  moment (kNm) at phase"
        inp = InputBox(msg, "New load case", "92  100  0  0  0")
        If Trim(inp) = "" Then Exit Sub

        vals = System.Text.RegularExpressions.Regex.Split(Trim(inp), "\s+")
        If vals.Length < 5 Then
            DisplayWarn("Enter all 5 fields")
            Exit Sub
        End If
        Select Case CInt(Val(vals(0)))
            Case 90 To 95
            Case Else
                DisplayWarn("Load case must be 90 to 95")
                Exit Sub
        End Select
        DisplayWarn(" ")

        If comb_ Is Nothing OrElse UBound(comb_, 1) < array_count + 1 Then
            Dim old(,) As Double = comb_
            ReDim comb_(array_count + 1, 6)
            If old IsNot Nothing Then
                For r As Integer = 0 To Math.Min(UBound(old, 1), array_count)
                    For c As Integer = 0 To 6
                        comb_(r, c) = old(r, c)
                    Next c
                Next r
            End If
        End If
        array_count = array_count + 1
        comb_(array_count, 1) = array_count
        comb_(array_count, conCOMBCASE) = Val(vals(0))
        comb_(array_count, conCOMBLOAD) = Val(vals(1))
        comb_(array_count, conCOMBTHETA) = Val(vals(2)) * Math.PI / 180
        comb_(array_count, conCOMBPHI) = Val(vals(3)) * Math.PI / 180
        comb_(array_count, conCOMBPHASE) = Val(vals(4)) * Math.PI / 180
        DrawModel()
    End Sub

    ''' <summary>
    ''' Starts a new loading: all load cases and results are cleared.
    ''' </summary>
    Private Sub mnuNewLoading_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewLoading.Click
        array_count = 0
        ReDim comb_(0, 6)
        cmdClearAnalysis.PerformClick()
    End Sub
#End Region

#Region "Analysis"
    Private Sub cmd_analyse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_analyse.Click
        Dim i As Short

        If gNumbReleases < 1 Then
            DisplayWarn("Add at least one support")
            Exit Sub
        End If
        If array_count < 1 Then
            DisplayWarn("Add a load case")
            Exit Sub
        End If
        DisplayWarn(" ")

        ' the 2D results run from node 1 to no_points
        ReDim axial_tot(no_points + 1)
        ReDim moment_tot(no_points + 1)
        ReDim shear_tot(no_points + 1)
        ReDim axial_tot_e(no_points + 1)
        ReDim moment_tot_e(no_points + 1)
        ReDim shear_tot_e(no_points + 1)
        ReDim delta_x(no_points + 1)
        ReDim delta_y(no_points + 1)
        ReDim delta_z(no_points + 1)
        ReDim g2Dreactions(gNumbReleases, 3)

        Cursor.Current = Cursors.WaitCursor
        stiff_analysis()
        get_max_stresses()
        Cursor.Current = Cursors.Default

        lst_reactions.Items.Clear()
        lst_reactions.Items.Add("Node" & vbTab & "FX" & vbTab & "FY" & vbTab & "MZ")
        For i = 1 To gNumbReleases
            lst_reactions.Items.Add(Format(g2Dreactions(i, 0), "0") & vbTab & Format(g2Dreactions(i, 1), "0.00") & vbTab & _
                                    Format(g2Dreactions(i, 2), "0.00") & vbTab & Format(g2Dreactions(i, 3), "0.00"))
        Next i

        DrawModel()
    End Sub

    Private Sub cmdClearAnalysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClearAnalysis.Click
        clear_all_nu()
        lst_reactions.Items.Clear()
        lbl_max_fa.Text = " "
        lbl_max_fb.Text = " "
        lbl_max_comb.Text = " "
        lbl_max_fv.Text = " "
        max_delta = 0
        DrawModel()
    End Sub

    Private Sub cmd_view_plots_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_view_plots.Click
        flag_plots = True
        frm_plots.ShowDialog()
    End Sub

    Private Sub cmd_von_mises_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_von_mises.Click
        frm_vonmises.Show()
    End Sub

    Private Sub cmdToGeometry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdToGeometry.Click
        frm_section.Show()
        Me.Hide()
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        EndProgram()
    End Sub

    Private Sub mnu_exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_exit.Click
        frm_Main.Show()
        Me.Hide()
    End Sub
#End Region

#Region "Member loads for stiff_analysis"
    ''' <summary>
    ''' Counts the node loads (mNodeLoads) and the most member loads (mMemberLoads) the load
    ''' cases can make, so NLD and MLD are sized before the load routines fill them.
    ''' </summary>
    Private Sub count_memb_loads()
        Dim i As Short
        mNodeLoads = 0
        mMemberLoads = 0
        For i = 1 To array_count
            If comb_(i, conCOMBLOAD) <> 0 Then
                Select Case comb_(i, conCOMBCASE)
                    Case 90, 91, 95
                        mNodeLoads = mNodeLoads + 1
                    Case 92
                        mNodeLoads = mNodeLoads + 2
                    Case 93
                        ' one local Y load on each member, twice round the ring
                        mMemberLoads = mMemberLoads + 2 * no_points
                    Case 94
                        ' local X and Y loads on each member, twice round the ring
                        mMemberLoads = mMemberLoads + 4 * no_points
                End Select
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Bending factors for member type 1 (both ends rigid), 2 (rotation released at node2) or 3
    ''' (rotation released at node1).
    ''' </summary>
    Private Sub memRelease(ByRef t As Short, ByRef k1 As Short, ByRef k2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)
        k1 = 0
        k2 = 0
        k3 = 0
        k4 = 0
        k5 = 0
        k6 = 0
        k7 = 0
        k8 = 0
        Select Case t
            Case 1
                k1 = 12
                k2 = 6
                k3 = 6
                k4 = 4
                k5 = -6
                k6 = 2
                k7 = -6
                k8 = 4
            Case 2
                k1 = 3
                k2 = 3
                k4 = 3
                k5 = -3
            Case 3
                k1 = 3
                k3 = 3
                k7 = -3
                k8 = 3
        End Select
    End Sub

    ''' <summary>
    ''' Case 93: the load W spread as a local (normal) UDL over the ring beyond theta either side
    ''' of the phase angle, per unit of chord, twice round the ring so the arc can wrap past 360.
    ''' </summary>
    Private Sub calc_UDL_loc(ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double, ByRef ND(,) As Double)
        Dim A, B, alpha, my_length, theta_o, w_m, a_m, b_m As Double
        Dim i As Short
        Dim node_start As Short

        A = (Theta + Phase) * 180 / mPi
        B = 360 - 2 * Theta * 180 / mPi

        my_length = Math.Sqrt((ND(1, 1) - ND(2, 1)) ^ 2 + (ND(1, 2) - ND(2, 2)) ^ 2)
        theta_o = 360 / no_points

        ' arc length over chord length, so the load per metre of chord keeps the arc's total
        w_m = 2 * mPi * gcRing.RadiusToCentroid * 0.001 / (my_length * no_points)
        w_m = w / (2 * gcRing.RadiusToCentroid * 0.001 * Math.Sin(Theta)) * w_m

        For i = 1 To 2 * no_points
            If i <= no_points Then
                node_start = i
            Else
                node_start = i - no_points
            End If

            b_m = gNode_Numbers(i, 2)

            If A >= gNode_Numbers(i, 2) And A < gNode_Numbers(i + 1, 2) Then
                If A + B <= gNode_Numbers(i + 1, 2) Then
                    ' starts and ends in this member
                    If i = no_points Or i = 2 * no_points Then
                        a_m = my_length - (A - b_m + B) / theta_o * my_length
                        alpha = B / theta_o * my_length
                        mLoadCount = mLoadCount + 1
                        AddMemberLoadUDL(mLoadCount, 1, node_start, w_m, w_m, my_length - alpha - a_m, alpha, "LY")
                    Else
                        a_m = (A - b_m) / theta_o * my_length
                        alpha = B / theta_o * my_length
                        mLoadCount = mLoadCount + 1
                        AddMemberLoadUDL(mLoadCount, node_start, node_start + 1, -w_m, -w_m, a_m, alpha, "LY")
                    End If
                Else
                    ' starts here and runs past the member end
                    a_m = (A - b_m) / theta_o * my_length
                    mLoadCount = mLoadCount + 1
                    If i = no_points Or i = 2 * no_points Then
                        AddMemberLoadUDL(mLoadCount, 1, node_start, w_m, w_m, 0, my_length - a_m, "LY")
                    Else
                        AddMemberLoadUDL(mLoadCount, node_start, node_start + 1, -w_m, -w_m, a_m, my_length - a_m, "LY")
                    End If
                End If
            ElseIf A <= gNode_Numbers(i, 2) And A + B >= gNode_Numbers(i + 1, 2) Then
                ' covers the whole member
                mLoadCount = mLoadCount + 1
                If i = no_points Or i = 2 * no_points Then
                    AddMemberLoadUDL(mLoadCount, 1, node_start, w_m, w_m, 0, my_length, "LY")
                Else
                    AddMemberLoadUDL(mLoadCount, node_start, node_start + 1, -w_m, -w_m, 0, my_length, "LY")
                End If
            ElseIf A + B > gNode_Numbers(i, 2) And A + B <= gNode_Numbers(i + 1, 2) Then
                ' ends in this member
                alpha = (A + B - b_m) / (gNode_Numbers(i + 1, 2) - gNode_Numbers(i, 2)) * my_length
                mLoadCount = mLoadCount + 1
                If i = no_points Or i = 2 * no_points Then
                    AddMemberLoadUDL(mLoadCount, 1, node_start, w_m, w_m, my_length - alpha, alpha, "LY")
                Else
                    AddMemberLoadUDL(mLoadCount, node_start, node_start + 1, -w_m, -w_m, 0, alpha, "LY")
                End If
            End If
        Next i

        mMemberLoads = mLoadCount
    End Sub

    ''' <summary>
    ''' UDL case 2: the load starts at A in member i (angles Sangle to Sangle + member_angle) and
    ''' runs past its end.
    ''' </summary>
    Private Sub UDL2(ByRef i As Short, ByRef k As Short, ByRef A As Double, ByRef b As Double, ByRef member_L As Double, ByRef member_angle As Double, ByRef Sangle As Double, ByRef w_mx As Double, ByRef w_my As Double)
        Dim a_dist As Double, bm As Double
        a_dist = (A - Sangle) / member_angle * member_L
        bm = member_L - a_dist
        If i = no_points Or i = 2 * no_points Then
            ' the closing member runs from node 1 to node k, the other way
            If w_my <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, 1, k, w_my, w_my, 0, bm, "LY")
            End If
            If w_mx <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, 1, k, w_mx, w_mx, 0, bm, "LX")
            End If
        Else
            If w_my <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, k, k + 1, -w_my, -w_my, a_dist, bm, "LY")
            End If
            If w_mx <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, k, k + 1, -w_mx, -w_mx, a_dist, bm, "LX")
            End If
        End If
    End Sub

    ''' <summary>
    ''' UDL case 3: the load covers the whole member.
    ''' </summary>
    Private Sub UDL3(ByRef i As Short, ByRef k As Short, ByRef A As Double, ByRef b As Double, ByRef member_L As Double, ByRef member_angle As Double, ByRef Sangle As Double, ByRef w_mx As Double, ByRef w_my As Double)
        If i = no_points Or i = 2 * no_points Then
            If w_my <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, 1, k, w_my, w_my, 0, member_L, "LY")
            End If
            If w_mx <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, 1, k, w_mx, w_mx, 0, member_L, "LX")
            End If
        Else
            If w_my <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, k, k + 1, -w_my, -w_my, 0, member_L, "LY")
            End If
            If w_mx <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, k, k + 1, -w_mx, -w_mx, 0, member_L, "LX")
            End If
        End If
    End Sub

    ''' <summary>
    ''' UDL case 4: the load began before this member and ends at A + b inside it.
    ''' </summary>
    Private Sub UDL4(ByRef i As Short, ByRef k As Short, ByRef A As Double, ByRef b As Double, ByRef member_L As Double, ByRef member_angle As Double, ByRef Sangle As Double, ByRef w_mx As Double, ByRef w_my As Double)
        Dim bm As Double
        bm = (A + b - Sangle) / member_angle * member_L
        If i = no_points Or i = 2 * no_points Then
            If w_my <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, 1, k, w_my, w_my, member_L - bm, bm, "LY")
            End If
            If w_mx <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, 1, k, w_mx, w_mx, member_L - bm, bm, "LX")
            End If
        Else
            If w_my <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, k, k + 1, -w_my, -w_my, 0, bm, "LY")
            End If
            If w_mx <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, k, k + 1, -w_mx, -w_mx, 0, bm, "LX")
            End If
        End If
    End Sub
#End Region

End Class
