' Holds the form's command handlers. The fatigue button reads the wave grid into shared arrays
' (numb_waves, w_H, w_T, w_occur, w_d) before recalculating, so the recalculation sees the new
' waves. The load save and restore buttons forward to the fatigue-wave menu handlers. The print
' entries share one routine that differs only by its preview flag. The help entries and the
' details viewer show shared text in other windows.
#Region "Imports"
#End Region

Partial Class frm_struct
    Inherits System.Windows.Forms.Form

#Region "Window controls"

#Region "General"

#End Region

#Region "Fatigue"

    ''' <summary>
    ''' Only rows whose height, period and occurrence cells are all positive by Val become waves,
    ''' packed into arrays from index 1 with no gaps; numb_waves counts the rows accepted, 0 when
    ''' none is.
    ''' </summary>
    Sub ReadFatigueWaveGrid()
        '10/9/98 Translated to Save heights and periods into arrays known to program
        Dim gridIndex As Short
        Dim iWave As Short
        Dim numbRows As Short
        numbRows = CShort(grid_fatigue.RowCount)
        numb_waves = 0
        iWave = 1
        For gridIndex = 0 To numbRows
            If (Val(fncCellContents(gridIndex, 0)) > 0) And (Val(fncCellContents(gridIndex, 1)) > 0) And (Val(fncCellContents(gridIndex, 2)) > 0) Then
                numb_waves = iWave
                ReDim Preserve w_H(numb_waves)
                ReDim Preserve w_T(numb_waves)
                ReDim Preserve w_occur(numb_waves)
                w_H(iWave) = CDbl(grid_fatigue.Rows(gridIndex).Cells(0).Value.ToString)
                w_T(iWave) = CDbl(grid_fatigue.Rows(gridIndex).Cells(1).Value.ToString)
                w_occur(iWave) = CDbl(grid_fatigue.Rows(gridIndex).Cells(2).Value.ToString)
                iWave = iWave + 1
            End If
        Next
        ' The resize keeps the depth already in w_d(1), and w_d has one slot more than the wave
        ' count.
        ReDim Preserve w_d(numb_waves + 1)
        ' This is called only after numb_waves is final, so it sees this reading's count.
        Redim_sec_arrays()
        ' Every wave takes the depth of wave 1; with 3 waves and w_d(1)=10, w_d(2) and w_d(3)
        ' become 10. With 0 or 1 waves the loop is skipped.
        If numb_waves >= 2 Then
            For iWave = 2 To numb_waves
                w_d(iWave) = w_d(1)
            Next iWave
        End If
    End Sub

    Private Sub cmd_fat_wave_enter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_fat_wave_enter.Click
        Dim iWave As Integer
        Call ReadFatigueWaveGrid()
        Debug.Print("i     D      H     T    occ ")
        ' Index 0 is printed too, although the grid reader fills waves from index 1.
        For iWave = 0 To numb_waves
            Debug.Print(iWave & "   " & w_d(iWave) & "   " & w_H(iWave) & "    " & w_T(iWave) & "    " & w_occur(iWave))
        Next
        cmd_fat_wave_enter.Enabled = False
        ' Recalculation runs only after ReadFatigueWaveGrid has refilled the wave arrays and
        ' count.
        recalculate_all_Load()
    End Sub

#End Region

#Region "File"
    Private Sub cmd_load_save_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmd_load_save.Click
        mnuFileSaveFatigueWaves_Click(Sender, e)
    End Sub

    Private Sub cmd_load_restore_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmd_load_restore.Click
        mnuFileOpenFatigueWaves_Click(Sender, e)

    End Sub
#End Region

#Region "Printing"
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' False asks PrintOutput for direct printing; the preview entry below passes True with the
        ' same dialogs.
        Call PrintOutput(False, Me.PrintDialog1, Me.PrintPreviewDialog1)
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Call PrintOutput(True, Me.PrintDialog1, Me.PrintPreviewDialog1)
    End Sub

#End Region

#Region "Help"
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        Call General1.ShowHelpFile(Me, gHelpFile)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Call General1.DisplayAboutForm(Me, gAppName, gVersion, gVersionDate, gAppAboutMessage, gRegisteredUser)
    End Sub

#End Region

#Region "View Calculation"

    Private Sub cmdViewCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCalcDetails.Click
        ' Each click creates a new window, so several detail windows can be open at once.
        Dim frmWithEvents As New frmCodeData
        With frmWithEvents
            .Width = 700
            .Height = 500
            .Show()
            .BringToFront()
            ' This shows the gCalcDetails text as it stands at the time of the click.
            .txtData.Text = gCalcDetails
            .Text = "Anode calculation details"
        End With
    End Sub
#End Region

#End Region

End Class
