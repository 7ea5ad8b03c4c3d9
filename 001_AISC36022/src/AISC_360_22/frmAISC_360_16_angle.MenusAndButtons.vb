' Handles the menus, buttons and option controls of the single-angle design form. Calculation
' details open in a separate text editor, and choosing a section category reloads the section list
' from an input file. Save and open go through file dialogs, and changing the design method
' recalculates the form. Help is shown in message boxes.
Option Explicit On
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.IO

Namespace AISC_360_22
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

    Private Sub cmdViewCalcs_Click(
                ByVal sender As System.Object,
                ByVal e As System.EventArgs) _
            Handles cmdViewCalcs.Click

        Dim frm As New frmMainTextEditor
        With frm
            .Show()
            .BringToFront()
            ' The report is the section data, a line break, then the calculation details held by
            ' mA.
            .rtbDoc.Text = mSectionData & vbCrLf & mA.CalculationDetails
        End With

    End Sub

    Private Sub cboSection_SelectedIndexChanged(
                ByVal sender As System.Object,
                ByVal e As System.EventArgs) _
            Handles cboSection.SelectedIndexChanged

        ' Skipping while the form initialises stops the category list being filled from triggering
        ' file reads before the form is ready.
        If Me.IsInitializing Then
            Exit Sub
        End If

        Me.mcboSectionsIndex = Me.cboSection.SelectedIndex

        ' The category comes from the combo text and is read from a file through dlgOpen, then
        ' lstSections is refilled. Selecting index 0 needs the refilled list to hold at least one
        ' entry.
        Dim SectionCategory As String = SectionsListBoxSelected(Me.cboSection.Text, Me.dlgOpen)
        Read_Input_File(SectionCategory, Me.dlgOpen, False)
        LoadSectionListBoxByShape(Me.lstSections)
        Me.lstSections.SelectedIndex = 0

    End Sub

    ' Form - File menu
    ' ------------------------------------------------------------------------------

    Private Sub mnuPrint_Click(
                    ByVal sender As System.Object,
                    ByVal e As System.EventArgs) _
                Handles mnuPrint.Click

        ' False prints directly, while the preview handler passes True.
        PrintOutput(False)

    End Sub

    Private Sub mnuPrintPreview_Click(
                    ByVal sender As System.Object,
                    ByVal e As System.EventArgs) _
                Handles mnuPrintPreview.Click

        PrintOutput(True)

    End Sub

    Private Sub mnuExit_Click(
                ByVal sender As System.Object,
                ByVal e As System.EventArgs) _
            Handles mnuExit.Click

        Me.Close()

    End Sub

    Private Sub mnuFileSave_Click(
                ByVal sender As System.Object,
                ByVal e As System.EventArgs) _
            Handles mnuFileSave.Click

        With Me.dlgSave
            .Title = "Save input data"
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' A path is saved and added to the recent-file list only when the dialog returns
                ' OK, so cancelling writes nothing.
                Me.FileSave(.FileName)
                Me.m_MruList.Add(.FileName)
            End If
        End With

    End Sub

    Private Sub mnuFileOpen_Click(
                ByVal sender As System.Object,
                ByVal e As System.EventArgs) _
            Handles mnuFileOpen.Click

        With Me.dlgOpen
            .Title = "Open existing data file"
            ' dlgOpen is also handed to section loading, so its filter is reset to all files each
            ' time before opening a data file.
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.OpenFile(.FileName)
            End If
        End With

    End Sub

    Private Sub optDesignMethodLRFD_CheckedChanged(
                ByVal sender As System.Object,
                ByVal e As System.EventArgs) _
            Handles optDesignMethodLRFD.CheckedChanged

        ' mDesignMethod follows this control's checked state, so unchecking it selects ASD. The
        ' recalculation then uses the new method.
        If optDesignMethodLRFD.Checked Then
            mDesignMethod = "LRFD"
        Else
            mDesignMethod = "ASD"
        End If
        mTitle = "Single angles - AISC 360-22 LRFD"
        Me.Text = mTitle
        Me.RecalculateAll()

    End Sub

    Private Sub optDesignMethodASD_CheckedChanged(
                    ByVal sender As System.Object,
                    ByVal e As System.EventArgs) _
                Handles optDesignMethodASD.CheckedChanged

        ' This mirrors the LRFD handler: checked selects ASD, otherwise LRFD, followed by a
        ' retitle and a full recalculation.
        If optDesignMethodASD.Checked Then
            mDesignMethod = "ASD"
        Else
            mDesignMethod = "LRFD"
        End If
        mTitle = "Single angles - AISC 360-22 ASD"
        Me.Text = mTitle
        Me.RecalculateAll()

    End Sub

    Private Sub cmdHelpMoments_Click(
                ByVal sender As System.Object,
                ByVal e As System.EventArgs) _
            Handles cmdHelpMoments.Click

        Dim msg As String = ""
        ' The help text states the sign convention: positive X, Y and W moments put point 1 into
        ' tension.
        msg = "A positive moment about the X axis puts point 1 into tension." & vbCrLf & vbCrLf
        msg = msg & "A positive moment about the Y axis puts point 1 into tension." & vbCrLf & vbCrLf
        msg = msg & "The X, Y moments are converted to W and Z moments using the right hand rule." & vbCrLf
        msg = msg & "A positive moment about the W axis puts point 1 into tension." & vbCrLf
        MsgBox(msg, , "Help on Moment input")

    End Sub

    Private Sub mnuHelp_Click(
                ByVal sender As System.Object,
                ByVal e As System.EventArgs) _
            Handles mnuHelp.Click

        ' The help content comes from DisplayHelp.
        Call DisplayHelp()

    End Sub


End Class
End Namespace
