' Moves values typed into the form's text boxes, option buttons and loading tabs into shared
' module-level variables, then starts recalculation. Each control event is passed to a handler
' that parses its text with Val and stores it. Anode, chord, doubler and angle inputs then call
' recalculate_all_Anode. Loading inputs call recalculate_all_Load, which checks that the inputs
' needed by the mode in gAnalysis are present and calls calc_results only when they are; otherwise
' it shows an error and sets flg_loading_err. The selected tab sets gAnalysis, and the File menu
' items pass file paths from the shared dialogs to the save and restore routines.
Imports System.Math
Imports System.IO
Partial Friend Class frm_struct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the inputs required by the current loading mode and, only if they pass, runs
    ''' calc_results. Every failing branch shows its message in lbl_error_L, sets flg_loading_err
    ''' and leaves with Exit Sub, so calc_results never runs on incomplete data. Callers that read
    ''' results should check flg_loading_err first.
    ''' </summary>
    Private Sub recalculate_all_Load()

        Dim i As Short

        Dim Flg_fatigue_L As Boolean = True

        ' The flag is reset and the label cleared before any check runs, so an error from an
        ' earlier edit does not stay on screen once the data has been corrected.
        flg_loading_err = False

        DisplayError(lbl_error_L, "CLEAR")

        ' gAnalysis is set by tabLoading_SelectedIndexChanged and must be exactly "pile",
        ' "hydro_s" or "hydro_f"; any other value, including its value before a tab has been
        ' chosen, falls to Case Else.
        Select Case gAnalysis

            Case "hydro_s"

                ' Storm mode reads slot 0 of the wave arrays, which holds the single storm wave
                ' entered on the storm tab. A zero or negative height, period, water depth or
                ' anode depth is rejected; a blank box counts as zero because Val returns 0 for
                ' it.
                If (w_H(0) <= 0) Or (w_T(0) <= 0) Or (w_d(0) <= 0) Or (a_depth <= 0) Then
                    DisplayError(lbl_error_L, "Insufficient hydro input data")
                    flg_loading_err = True
                    Exit Sub
                ElseIf a_depth > w_d(0) Then
                    DisplayError(lbl_error_L, "Anode above storm SWL")
                    flg_loading_err = True
                    Exit Sub
                End If

                ' Both hydrodynamic modes force the angle to 90. a_theta is set first, and
                ' assigning the text box then raises txt_theta_TextChanged, which parses "90"
                ' again and calls recalculate_all_Anode. If the box already reads "90" the text
                ' does not change and no event is raised.
                a_theta = 90
                txt_theta.Text = "90"

            Case "hydro_f"

                Dim Flg_haz_L As Boolean = False

                ' Every fatigue wave from slot 2 onward takes the depth entered in slot 1, so all
                ' waves share one water depth. When numb_waves is below 2, for example after the
                ' grid has been cleared, the loop does not run.
                For i = 2 To numb_waves
                    w_d(i) = w_d(1)
                Next

                ' Fatigue mode checks slot 1, the depth entered on the fatigue tab, together with
                ' the shared a_depth. Flg_haz_L is set to False just above, so only the first two
                ' conditions can trigger this message.
                If (w_d(1) <= 0) Or (a_depth <= 0) Or Flg_haz_L Then
                    DisplayError(lbl_error_L, "Insufficient hydro fatigue data")
                    flg_loading_err = True
                    Exit Sub
                ElseIf a_depth > w_d(1) Then
                    DisplayError(lbl_error_L, "Anode is above fatigue SWL")
                    flg_loading_err = True
                    Exit Sub
                End If

                ' The angle is forced to 90 here just as in storm mode, with the same knock-on
                ' call to recalculate_all_Anode through the text box event.
                a_theta = 90
                txt_theta.Text = "90"

            Case "pile"

                ' Pile mode needs a positive blow count, vertical acceleration and duration. The
                ' horizontal acceleration is not checked, and a_theta is left as it is.
                If (p_blows <= 0) Or (g_fat_vert <= 0) Or (g_dur <= 0) Then
                    DisplayError(lbl_error_L, "Insufficient pile driving fatigue data")
                    flg_loading_err = True
                    Exit Sub
                End If

            ' No mode is selected, so nothing is calculated.
            Case Else

                DisplayError(lbl_error_L, "Analysis type not set")
                flg_loading_err = True
                Exit Sub


        End Select


        '
        ' All data entry checks done 
        '

        calc_results()

    End Sub


    ''' <summary>
    ''' Shared handler for the eight anode dimension boxes. The index picks which shared variable is
    ''' written, and any other index writes nothing but still triggers a recalculation.
    ''' </summary>
    Private Sub txt_a_in_TextChanged(ByVal index As Short)

        ' While Initializing is set, for example while the form fills its boxes, text changes are
        ' ignored. This stops half-loaded values from being stored or recalculated.
        If Initializing Then Exit Sub

        Select Case index

            Case 0

                ' Val reads leading numeric characters and stops at the first character it cannot
                ' parse, so "12.5mm" gives 12.5 and "" or "abc" gives 0; no error reaches the
                ' user.
                a_L = Val(txt_a_in_0.Text)

            Case 1

                a_La = Val(txt_a_in_1.Text)

            Case 2

                a_D1 = Val(txt_a_in_2.Text)


            Case 3

                a_T1 = Val(txt_a_in_3.Text)


            Case 4

                a_D2 = Val(txt_a_in_4.Text)


            Case 5

                a_t2 = Val(txt_a_in_5.Text)


            Case 6

                a_h = Val(txt_a_in_6.Text)


            Case 7

                a_Fy = Val(txt_a_in_7.Text)


        End Select

        ' Every anode edit is followed by a full anode recalculation, so results always match the
        ' latest keystroke.
        recalculate_all_Anode()

    End Sub


    ''' <summary>
    ''' Unlike the handlers for the indexed anode boxes, this one has no Initializing check, so it
    ''' also updates a_dia and recalculates while the form is being filled.
    ''' </summary>
    Private Sub txt_anode_d_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_anode_d.TextChanged


        a_dia = Val(txt_anode_d.Text)

        recalculate_all_Anode()

    End Sub


    ''' <summary>
    ''' Shared handler for the three chord boxes: diameter, wall and yield in index order. It has no
    ''' Initializing check.
    ''' </summary>
    Private Sub txt_c_TextChanged(ByVal index As Integer)

        Select Case index

            Case 0

                c_dia = Val(txt_c_0.Text)

            Case 1

                c_tw = Val(txt_c_1.Text)


            Case 2

                c_Fy = Val(txt_c_2.Text)

        End Select

        recalculate_all_Anode()

    End Sub

    ''' <summary>
    ''' Stores one doubler value and then rebuilds area_doubler and z_doubler from all three current
    ''' values, so changing any one box keeps both derived properties in step.
    ''' </summary>
    Private Sub txt_dbl_TextChanged(ByVal index As Short)


        Select Case index

            Case 0

                d_dia = Val(txt_dbl_0.Text)

            Case 1

                d_tw = Val(txt_dbl_1.Text)

            Case 2

                ' The entered value is divided by √2 before it is stored; an entry of 10 is stored
                ' as about 7.071.
                d_weld = Val(txt_dbl_2.Text) / Sqrt(2.0#)

        End Select

        ' Ring area between diameter d_dia and d_dia + 2·d_weld. With d_dia = 100 and d_weld =
        ' 7.071, the outer diameter is 114.142 and the area is π/4·(13028.4 − 10000), about
        ' 2378.5.
        area_doubler = (Math.PI / 4.0#) * ((d_dia + (2 * d_weld)) ^ 2 - d_dia ^ 2)

        ' Second moment of area of the same ring, using π/64·(Do⁴ − Di⁴). With the figures above
        ' this is about 0.04909·(1.6974e8 − 1e8), roughly 3.42e6.
        Dim jp As Double = (Math.PI / 64) * ((d_dia + (2 * d_weld)) ^ 4 - d_dia ^ 4)

        ' The outer radius is the divisor below. When both inputs are zero, for example before
        ' anything has been typed, z_doubler is set to 0 and no division by zero occurs. With the
        ' example figures, 3.42e6 / 57.071 gives about 60,000.
        If ((d_dia / 2) + d_weld = 0) Then
            z_doubler = 0
        Else
            z_doubler = jp / ((d_dia / 2) + d_weld)
        End If

        recalculate_all_Anode()

    End Sub

    Private Sub txt_SCF_Change(ByRef Index As Short)

    End Sub

    ''' <summary>
    ''' Stores the angle and recalculates the anode. This handler also runs when
    ''' recalculate_all_Load writes "90" into the box.
    ''' </summary>
    Private Sub txt_theta_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_theta.TextChanged


        a_theta = Val(txt_theta.Text)

        recalculate_all_Anode()

    End Sub

    ''' <summary>
    ''' Opens the rich-text results window with its caption changed to "Text editor".
    ''' </summary>
    Private Sub mnuFileEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEdit.Click

        frmViewResults_rchtxt.Text = "Text editor"
        frmViewResults_rchtxt.Show()

    End Sub

    ''' <summary>
    ''' dlgSave is shared by both save menu items, so the title is set on every call to show which
    ''' data set is being saved. If the user cancels, nothing is written.
    ''' </summary>
    Private Sub mnuFileSaveAnode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAnode.Click

        'Set dlgSave properties
        With dlgSave
            .Title = "Save anode data"
            'Display the Save dialog
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Get the name of the file in which to store data
                Call anode_save(dlgSave.FileName)
            End If
        End With

    End Sub

    ''' <summary>
    ''' dlgOpen is shared by both open menu items in the same way as the save dialog. The chosen
    ''' path goes to anode_restore only when the user confirms.
    ''' </summary>
    Private Sub mnuFileOpenAnode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpenanode.Click

        With dlgOpen

            .Title = "Open anode data"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Call anode_restore(dlgOpen.FileName)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Same save flow as the anode data, but the path goes to loads_save.
    ''' </summary>
    Private Sub mnuFileSaveFatigueWaves_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveFatigueWaves.Click

        'Set dlgSave properties
        With dlgSave
            .Title = "Save fatigue data"
            'Display the Save dialog
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Get the name of the file in which to store data
                Call loads_save(dlgSave.FileName)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same open flow as the anode data, but the path goes to loads_restore.
    ''' </summary>
    Private Sub mnuFileOpenFatigueWaves_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpenFatigueWaves.Click

        With dlgOpen

            .Title = "Open fatigue data"
            'Display the Open dialog
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                'Get the name of the file to load from
                Call loads_restore(dlgOpen.FileName)
            End If
        End With

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the button being cleared as well as the one being set. The Checked
    ''' test means only the newly selected shape writes a_shape, so one recalculation runs per
    ''' switch.
    ''' </summary>
    Private Sub opt_a_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_a_0.CheckedChanged

        If opt_a_0.Checked Then

            a_shape = 0
            recalculate_all_Anode()

        End If

    End Sub
    Private Sub opt_a_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_a_1.CheckedChanged

        If opt_a_1.Checked Then

            a_shape = 1
            recalculate_all_Anode()

        End If

    End Sub
    ''' <summary>
    ''' The orientation buttons store 90 for the first option and 0 for the second, using the same
    ''' Checked test as the shape buttons.
    ''' </summary>
    Private Sub opt_orient_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_orient_0.CheckedChanged

        If opt_orient_0.Checked Then

            a_orient = 90
            recalculate_all_Anode()

        End If

    End Sub
    Private Sub opt_orient_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_orient_1.CheckedChanged

        If opt_orient_1.Checked Then

            a_orient = 0
            recalculate_all_Anode()

        End If

    End Sub
    ''' <summary>
    ''' The check box works in reverse: ticking it sets a_included to False and clearing it sets
    ''' True. It does not trigger a recalculation.
    ''' </summary>
    Private Sub chk_anode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_anode.CheckedChanged

        If chk_anode.Checked Then a_included = False Else a_included = True

    End Sub


    ''' <summary>
    ''' Each anode text box wires four events in the same way: Enter and Leave go to the shared
    ''' focus helpers, KeyPress goes to KeyPress_TAB, and TextChanged calls txt_a_in_TextChanged
    ''' with the box's own index.
    ''' </summary>
    Private Sub txt_a_in_0_Enter() Handles txt_a_in_0.Enter

        Got_focus_txt(txt_a_in_0)

    End Sub
    Private Sub txt_a_in_0_Leave() Handles txt_a_in_0.Leave

        Lost_focus_txt(txt_a_in_0)

    End Sub
    Private Sub txt_a_in_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_a_in_0.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_a_in_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_a_in_0.TextChanged

        txt_a_in_TextChanged(0)

    End Sub
    Private Sub txt_a_in_1_Enter() Handles txt_a_in_1.Enter

        Got_focus_txt(txt_a_in_1)

    End Sub
    Private Sub txt_a_in_1_Leave() Handles txt_a_in_1.Leave

        Lost_focus_txt(txt_a_in_1)

    End Sub
    Private Sub txt_a_in_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_a_in_1.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_a_in_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_a_in_1.TextChanged

        txt_a_in_TextChanged(1)

    End Sub
    Private Sub txt_a_in_2_Enter() Handles txt_a_in_2.Enter

        Got_focus_txt(txt_a_in_2)

    End Sub
    Private Sub txt_a_in_2_Leave() Handles txt_a_in_2.Leave

        Lost_focus_txt(txt_a_in_2)

    End Sub
    Private Sub txt_a_in_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_a_in_2.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_a_in_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_a_in_2.TextChanged

        txt_a_in_TextChanged(2)

    End Sub
    Private Sub txt_a_in_3_Enter() Handles txt_a_in_3.Enter

        Got_focus_txt(txt_a_in_3)

    End Sub
    Private Sub txt_a_in_3_Leave() Handles txt_a_in_3.Leave


        Lost_focus_txt(txt_a_in_3)

    End Sub
    Private Sub txt_a_in_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_a_in_3.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_a_in_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_a_in_3.TextChanged

        txt_a_in_TextChanged(3)

    End Sub
    Private Sub txt_a_in_4_Enter() Handles txt_a_in_4.Enter

        Got_focus_txt(txt_a_in_4)

    End Sub
    Private Sub txt_a_in_4_Leave() Handles txt_a_in_4.Leave

        Lost_focus_txt(txt_a_in_4)

    End Sub
    Private Sub txt_a_in_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_a_in_4.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_a_in_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_a_in_4.TextChanged

        txt_a_in_TextChanged(4)

    End Sub
    Private Sub txt_a_in_5_Enter() Handles txt_a_in_5.Enter

        Got_focus_txt(txt_a_in_5)

    End Sub
    Private Sub txt_a_in_5_Leave() Handles txt_a_in_5.Leave

        Lost_focus_txt(txt_a_in_5)


    End Sub
    Private Sub txt_a_in_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_a_in_5.KeyPress

        KeyPress_TAB(e)


    End Sub
    Private Sub txt_a_in_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_a_in_5.TextChanged

        txt_a_in_TextChanged(5)

    End Sub
    Private Sub txt_a_in_6_Enter() Handles txt_a_in_6.Enter

        Got_focus_txt(txt_a_in_6)


    End Sub
    Private Sub txt_a_in_6_Leave() Handles txt_a_in_6.Leave

        Lost_focus_txt(txt_a_in_6)

    End Sub
    Private Sub txt_a_in_6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_a_in_6.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_a_in_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_a_in_6.TextChanged

        txt_a_in_TextChanged(6)

    End Sub
    ''' <summary>
    ''' The chord boxes repeat the same four-event wiring, with TextChanged passing indexes 0 to 2
    ''' to txt_c_TextChanged.
    ''' </summary>
    Private Sub txt_c_0_Enter() Handles txt_c_0.Enter

        Got_focus_txt(txt_c_0)

    End Sub
    Private Sub txt_c_0_Leave() Handles txt_c_0.Leave

        Lost_focus_txt(txt_c_0)

    End Sub
    Private Sub txt_c_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_c_0.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_c_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_c_0.TextChanged

        txt_c_TextChanged(0)

    End Sub
    Private Sub txt_c_1_Enter() Handles txt_c_1.Enter

        Got_focus_txt(txt_c_1)

    End Sub
    Private Sub txt_c_1_Leave() Handles txt_c_1.Leave

        Lost_focus_txt(txt_c_1)

    End Sub
    Private Sub txt_c_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_c_1.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_c_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_c_1.TextChanged

        txt_c_TextChanged(1)

    End Sub
    Private Sub txt_c_2_Enter() Handles txt_c_2.Enter

        Got_focus_txt(txt_c_2)

    End Sub
    Private Sub txt_c_2_Leave() Handles txt_c_2.Leave

        Lost_focus_txt(txt_c_2)

    End Sub
    Private Sub txt_c_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_c_2.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_c_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_c_2.TextChanged

        txt_c_TextChanged(2)


    End Sub
    ''' <summary>
    ''' The doubler boxes use the same wiring. Their TextChanged passes 0 to 2 to
    ''' txt_dbl_TextChanged, which recomputes area and section modulus each time.
    ''' </summary>
    Private Sub txt_dbl_0_Enter() Handles txt_dbl_0.Enter

        Got_focus_txt(txt_dbl_0)

    End Sub
    Private Sub txt_dbl_0_Leave() Handles txt_dbl_0.Leave

        Lost_focus_txt(txt_dbl_0)

    End Sub
    Private Sub txt_dbl_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dbl_0.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_dbl_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dbl_0.TextChanged

        txt_dbl_TextChanged(0)

    End Sub
    Private Sub txt_dbl_1_Enter() Handles txt_dbl_1.Enter

        Got_focus_txt(txt_dbl_1)

    End Sub
    Private Sub txt_dbl_1_Leave() Handles txt_dbl_1.Leave

        Lost_focus_txt(txt_dbl_1)

    End Sub
    Private Sub txt_dbl_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dbl_1.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_dbl_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dbl_1.TextChanged

        txt_dbl_TextChanged(1)

    End Sub
    Private Sub txt_dbl_2_Enter() Handles txt_dbl_2.Enter

        Got_focus_txt(txt_dbl_2)

    End Sub
    Private Sub txt_dbl_2_Leave() Handles txt_dbl_2.Leave

        Lost_focus_txt(txt_dbl_2)

    End Sub
    Private Sub txt_dbl_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dbl_2.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_dbl_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dbl_2.TextChanged

        txt_dbl_TextChanged(2)

    End Sub
    ''' <summary>
    ''' The selected tab sets the loading mode: 0 is pile, 1 is storm and 2 is fatigue. Focus moves
    ''' to the first entry box of that tab. An index outside 0 to 2 leaves gAnalysis unchanged.
    ''' </summary>
    Private Sub tabLoading_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tabLoading.SelectedIndexChanged

        Static Index As Short = tabLoading.SelectedIndex

        Select Case tabLoading.SelectedIndex

            Case 0

                gAnalysis = "pile"
                txt_accel_0.Focus()


            Case 1

                gAnalysis = "hydro_s"
                txt_hydro_0.Focus()

            Case 2

                gAnalysis = "hydro_f"
                txt_hydro_8.Focus()

        End Select

        ' Switching tabs checks the data again for the new mode at once, so the error label and
        ' calc_results reflect the tab now shown.
        recalculate_all_Load()

        Index = tabLoading.SelectedIndex

    End Sub

    ''' <summary>
    ''' Acceleration boxes use indexes 0, 1 and 4. Index 1 is stored and triggers a check even
    ''' though recalculate_all_Load's pile check does not test it.
    ''' </summary>
    Private Sub txt_accel_TextChanged(ByVal index As Short)

        If Initializing Then Exit Sub

        Select Case index

            Case 0

                g_fat_vert = Val(txt_accel_0.Text)

            Case 1

                g_fat_horiz = Val(txt_accel_1.Text)


            Case 4

                g_dur = Val(txt_accel_4.Text)


        End Select

        recalculate_all_Load()


    End Sub

    ''' <summary>
    ''' This value, chord_A and DAF_min are shared by all modes. Each edit is ignored during
    ''' initialisation and otherwise runs the full loading check.
    ''' </summary>
    Private Sub txt_allow_SF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_allow_SF.TextChanged

        If Initializing Then Exit Sub

        Allow_SF = Val(txt_allow_SF.Text)

        recalculate_all_Load()


    End Sub


    Private Sub txt_chord_A_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_chord_A.TextChanged

        If Initializing Then Exit Sub

        chord_A = Val(txt_chord_A.Text)

        recalculate_all_Load()


    End Sub

    Private Sub txt_DAFmin_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_DAFmin.TextChanged

        If Initializing Then Exit Sub

        DAF_min = Val(txt_DAFmin.Text)

        recalculate_all_Load()


    End Sub
    ''' <summary>
    ''' Routes the thirteen hydrodynamic boxes into the shared variables. Indexes 0 to 7 belong to
    ''' the storm tab and use slot 0 of the wave arrays; 8 to 12 belong to the fatigue tab and use
    ''' slot 1 or their own fatigue coefficients.
    ''' </summary>
    Private Sub HydroInput(ByVal index As Short)

        If Initializing Then Exit Sub

        Select Case index

            Case 0

                w_H(0) = Val(txt_hydro_0.Text)


            Case 1

                w_T(0) = Val(txt_hydro_1.Text)

            Case 2

                w_d(0) = Val(txt_hydro_2.Text)


            Case 3

                ' a_depth is written by both index 3 and index 11, so the box edited last sets the
                ' anode depth for both modes.
                a_depth = Val(txt_hydro_3.Text)


            Case 4

                Cd_s = Val(txt_hydro_4.Text)

            Case 5

                Cm_s = Val(txt_hydro_5.Text)

            Case 6

                w_current = Val(txt_hydro_6.Text)


            Case 7

                ' a_growth is likewise shared by indexes 7 and 12; the last edit wins.
                a_growth = Val(txt_hydro_7.Text)

            Case 8

                ' Slot 1 holds the fatigue water depth, which recalculate_all_Load copies to every
                ' later wave slot.
                w_d(1) = Val(txt_hydro_8.Text)


            Case 9

                Cd_f = Val(txt_hydro_9.Text)

            Case 10

                Cm_f = Val(txt_hydro_10.Text)

            Case 11

                a_depth = Val(txt_hydro_11.Text)

            Case 12

                a_growth = Val(txt_hydro_12.Text)


        End Select

        ' Every hydro edit checks the data again, so the error label updates as soon as a required
        ' value turns positive.
        recalculate_all_Load()

    End Sub
    ''' <summary>
    ''' Stores the pile blow count, one of the three values the pile check needs to be positive.
    ''' </summary>
    Private Sub txt_pile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_pile.TextChanged

        If Initializing Then Exit Sub

        p_blows = Val(txt_pile.Text)

        recalculate_all_Load()


    End Sub
    ''' <summary>
    ''' The acceleration boxes use the shared focus and key wiring, and their TextChanged events
    ''' pass 0, 1 and 4.
    ''' </summary>
    Private Sub txt_accel_0_Enter() Handles txt_accel_0.Enter

        Got_focus_txt(txt_accel_0)

    End Sub
    Private Sub txt_accel_0_Leave() Handles txt_accel_0.Leave

        Lost_focus_txt(txt_accel_0)

    End Sub
    Private Sub txt_accel_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_accel_0.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_accel_0_TextChanged() Handles txt_accel_0.TextChanged

        txt_accel_TextChanged(0)

    End Sub
    Private Sub txt_accel_1_Enter() Handles txt_accel_1.Enter

        Got_focus_txt(txt_accel_1)

    End Sub
    Private Sub txt_accel_1_Leave() Handles txt_accel_1.Leave

        Lost_focus_txt(txt_accel_1)

    End Sub
    Private Sub txt_accel_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_accel_1.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_accel_1_TextChanged() Handles txt_accel_1.TextChanged

        txt_accel_TextChanged(1)

    End Sub
    Private Sub txt_accel_4_Enter() Handles txt_accel_4.Enter

        Got_focus_txt(txt_accel_4)

    End Sub
    Private Sub txt_accel_4_Leave() Handles txt_accel_4.Leave

        Lost_focus_txt(txt_accel_4)


    End Sub
    Private Sub txt_accel_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_accel_4.KeyPress

        KeyPress_TAB(e)


    End Sub
    Private Sub txt_accel_4_TextChanged() Handles txt_accel_4.TextChanged


        txt_accel_TextChanged(4)


    End Sub
    ''' <summary>
    ''' The storm-tab hydro boxes use the same wiring, each passing its own index to HydroInput.
    ''' </summary>
    Private Sub txt_hydro_0_Enter() Handles txt_hydro_0.Enter

        Got_focus_txt(txt_hydro_0)

    End Sub
    Private Sub txt_hydro_0_Leave() Handles txt_hydro_0.Leave

        Lost_focus_txt(txt_hydro_0)

    End Sub
    Private Sub txt_hydro_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_0.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_0_TextChanged() Handles txt_hydro_0.TextChanged

        HydroInput(0)

    End Sub
    Private Sub txt_hydro_1_Enter() Handles txt_hydro_1.Enter

        Got_focus_txt(txt_hydro_1)

    End Sub
    Private Sub txt_hydro_1_Leave() Handles txt_hydro_1.Leave

        Lost_focus_txt(txt_hydro_1)

    End Sub
    Private Sub txt_hydro_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_1.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_1_TextChanged() Handles txt_hydro_1.TextChanged

        HydroInput(1)

    End Sub
    Private Sub txt_hydro_2_Enter() Handles txt_hydro_2.Enter

        Got_focus_txt(txt_hydro_2)

    End Sub
    Private Sub txt_hydro_2_Leave() Handles txt_hydro_2.Leave

        Lost_focus_txt(txt_hydro_2)


    End Sub
    Private Sub txt_hydro_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_2.KeyPress

        KeyPress_TAB(e)


    End Sub
    Private Sub txt_hydro_2_TextChanged() Handles txt_hydro_2.TextChanged

        HydroInput(2)

    End Sub
    Private Sub txt_hydro_3_Enter() Handles txt_hydro_3.Enter

        Got_focus_txt(txt_hydro_3)


    End Sub
    Private Sub txt_hydro_3_Leave() Handles txt_hydro_3.Leave

        Lost_focus_txt(txt_hydro_3)

    End Sub
    Private Sub txt_hydro_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_3.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_3_TextChanged() Handles txt_hydro_3.TextChanged

        HydroInput(3)

    End Sub
    Private Sub txt_hydro_4_Enter() Handles txt_hydro_4.Enter

        Got_focus_txt(txt_hydro_4)


    End Sub
    Private Sub txt_hydro_4_Leave() Handles txt_hydro_4.Leave

        Lost_focus_txt(txt_hydro_4)

    End Sub
    Private Sub txt_hydro_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_4.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_4_TextChanged() Handles txt_hydro_4.TextChanged

        HydroInput(4)

    End Sub
    Private Sub txt_hydro_5_Enter() Handles txt_hydro_5.Enter

        Got_focus_txt(txt_hydro_5)


    End Sub
    Private Sub txt_hydro_5_Leave() Handles txt_hydro_5.Leave

        Lost_focus_txt(txt_hydro_5)

    End Sub
    Private Sub txt_hydro_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_5.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_5_TextChanged() Handles txt_hydro_5.TextChanged

        HydroInput(5)

    End Sub
    Private Sub txt_hydro_6_Enter() Handles txt_hydro_6.Enter

        Got_focus_txt(txt_hydro_6)

    End Sub
    Private Sub txt_hydro_6_Leave() Handles txt_hydro_6.Leave

        Lost_focus_txt(txt_hydro_6)

    End Sub
    Private Sub txt_hydro_6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_6.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_6_TextChanged() Handles txt_hydro_6.TextChanged

        HydroInput(6)

    End Sub
    Private Sub txt_hydro_7_Enter() Handles txt_hydro_7.Enter

        Got_focus_txt(txt_hydro_7)

    End Sub
    Private Sub txt_hydro_7_Leave() Handles txt_hydro_7.Leave

        Lost_focus_txt(txt_hydro_7)

    End Sub
    Private Sub txt_hydro_7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_7.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_7_TextChanged() Handles txt_hydro_7.TextChanged

        HydroInput(7)

    End Sub
    ''' <summary>
    ''' The fatigue-tab boxes start here, with indexes 8 to 12 feeding the slot-1 and
    ''' fatigue-specific variables.
    ''' </summary>
    Private Sub txt_hydro_8_Enter() Handles txt_hydro_8.Enter

        Got_focus_txt(txt_hydro_8)

    End Sub
    Private Sub txt_hydro_8_Leave() Handles txt_hydro_8.Leave

        Lost_focus_txt(txt_hydro_8)

    End Sub
    Private Sub txt_hydro_8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_8.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_8_TextChanged() Handles txt_hydro_8.TextChanged

        HydroInput(8)

    End Sub
    Private Sub txt_hydro_9_Enter() Handles txt_hydro_9.Enter

        Got_focus_txt(txt_hydro_9)


    End Sub
    Private Sub txt_hydro_9_Leave() Handles txt_hydro_9.Leave

        Lost_focus_txt(txt_hydro_9)

    End Sub
    Private Sub txt_hydro_9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_9.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_9_TextChanged() Handles txt_hydro_9.TextChanged

        HydroInput(9)

    End Sub
    Private Sub txt_hydro_10_Enter() Handles txt_hydro_10.Enter

        Got_focus_txt(txt_hydro_10)


    End Sub
    Private Sub txt_hydro_10_Leave() Handles txt_hydro_10.Leave

        Lost_focus_txt(txt_hydro_10)

    End Sub
    Private Sub txt_hydro_10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_10.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_10_TextChanged() Handles txt_hydro_10.TextChanged

        HydroInput(10)

    End Sub
    Private Sub txt_hydro_11_Enter() Handles txt_hydro_11.Enter

        Got_focus_txt(txt_hydro_11)


    End Sub
    Private Sub txt_hydro_11_Leave() Handles txt_hydro_11.Leave

        Lost_focus_txt(txt_hydro_11)

    End Sub
    Private Sub txt_hydro_11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_11.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_11_TextChanged() Handles txt_hydro_11.TextChanged

        HydroInput(11)

    End Sub
    Private Sub txt_hydro_12_Enter() Handles txt_hydro_12.Enter

        Got_focus_txt(txt_hydro_12)


    End Sub
    Private Sub txt_hydro_12_Leave() Handles txt_hydro_12.Leave

        Lost_focus_txt(txt_hydro_12)

    End Sub
    Private Sub txt_hydro_12_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hydro_12.KeyPress

        KeyPress_TAB(e)

    End Sub
    Private Sub txt_hydro_12_TextChanged() Handles txt_hydro_12.TextChanged

        HydroInput(12)

    End Sub

    ''' <summary>
    ''' Appends one empty row to the fatigue grid. numb_waves is not changed here.
    ''' </summary>
    Private Sub cmdNewGrdFatigueLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grid_fatigue.Rows.Add()

    End Sub

    ''' <summary>
    ''' Resets the fatigue wave table: all grid rows are removed and the wave count goes back to
    ''' zero.
    ''' </summary>
    Private Sub cmd_clear_fatigue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_clear_fatigue.Click

        grid_fatigue.Rows.Clear()

        ' With the count at zero, the depth-copy loop in recalculate_all_Load does nothing until
        ' waves are entered again.
        numb_waves = 0

        ' Re-enables the wave entry button so a new set of waves can be entered.
        cmd_fat_wave_enter.Enabled = True

    End Sub
    ''' <summary>
    ''' Returns the text of one fatigue grid cell, or "" when the cell is empty or reading it fails.
    ''' Any exception, for example a row or column index outside the grid, is caught and turned into
    ''' "", so callers never receive an error and cannot tell a failed read from a blank cell.
    ''' </summary>
    Private Function fncCellContents(ByVal row As Integer, ByVal cell As Integer) As String

        fncCellContents = ""

        Try

            ' Value is an Object and is converted to a string for this test; a failed conversion
            ' is caught below.
            If String.IsNullOrEmpty(grid_fatigue.Rows(row).Cells(cell).Value) Then

            Else
                fncCellContents = grid_fatigue.Rows(row).Cells(cell).Value

            End If

        Catch ex As Exception
            fncCellContents = ""
        Finally

        End Try

        ' Debug.Print writes only to the debug output, and only in builds with DEBUG defined, so
        ' it does not change the returned value.
        Debug.Print("fncCellContents")

        Debug.Print("row = " + CStr(row) + "   cell = " + CStr(cell) + "   text = " + fncCellContents)


    End Function

End Class
