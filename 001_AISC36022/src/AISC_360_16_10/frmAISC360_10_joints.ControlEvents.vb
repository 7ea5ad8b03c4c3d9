' Event handlers that keep this form's field state and its results in step with the controls. Each
' input control copies its value into a form-level field such as mUnits, mDesignMethod, mGap,
' mOverlapRatio, a section object or a flag, and then usually calls Recalculate_All, so the
' results follow every edit. The numbered txtIn boxes share one pattern: Enter and Leave go to
' Got_focus_txt and Lost_focus_txt, KeyPress goes to KeyPress_TAB, and TextChanged passes the
' box's number to txtIn_TextChanged. The section combo boxes fill dimension boxes from a section
' looked up by ID, which raises those boxes' TextChanged handlers before the final recalculation.
' Menu handlers open and save data files, print or preview when mIsPrintAllowed is set, and show
' calculation details or help text in separate windows.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Compatibility

Imports System.IO

Namespace AISC_360_16_10
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Units switch. mUnits is taken from this button's own Checked state, so whichever handler of
    ''' the US/UK pair fires, mUnits ends with the same value as long as exactly one button is
    ''' checked. When one click raises both handlers, the units setup, screen refresh and
    ''' recalculation run twice on identical state. SetUpUnits is called before SetScreenForUnits
    ''' and Recalculate_All, so the two later calls run after the units setup for the new value.
    ''' </summary>
    Private Sub optUnits_US_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUnits_US.CheckedChanged
        If optUnits_US.Checked Then
            mUnits = "US"
        Else
            mUnits = "UK"
        End If
        SetUpUnits()
        SetScreenForUnits()
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' Mirror of the US handler with the test inverted. Both handlers write the literal codes "US"
    ''' and "UK". The section handlers below compare mUnits against "UK", so the codes must stay the
    ''' same in every place.
    ''' </summary>
    Private Sub optUnits_UK_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUnits_UK.CheckedChanged
        If optUnits_UK.Checked Then
            mUnits = "UK"
        Else
            mUnits = "US"
        End If
        SetUpUnits()
        SetScreenForUnits()
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' Design method switch, built like the units pair: the value comes from this button's state,
    ''' so either handler of the LRFD/ASD pair leaves the same string. The window caption is rebuilt
    ''' as mAppName, three spaces, then the method. For example, an mAppName of "X" with LRFD
    ''' checked gives "X   LRFD".
    ''' </summary>
    Private Sub optDesignMethodLRFD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDesignMethodLRFD.CheckedChanged
        If optDesignMethodLRFD.Checked Then
            mDesignMethod = "LRFD"
        Else
            mDesignMethod = "ASD"
        End If
        mTitle = mAppName & "   " & mDesignMethod
        Me.Text = mTitle
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' Counterpart of the LRFD handler. Any change to the caption format has to be made in both
    ''' handlers, or the title will depend on which button was clicked last.
    ''' </summary>
    Private Sub optDesignMethodASD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDesignMethodASD.CheckedChanged
        If optDesignMethodASD.Checked Then
            mDesignMethod = "ASD"
        Else
            mDesignMethod = "LRFD"
        End If
        mTitle = mAppName & "   " & mDesignMethod
        Me.Text = mTitle
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' The gap box's focus routines pass the box itself to the shared Got_focus_txt and
    ''' Lost_focus_txt helpers, so one routine serves every input box.
    ''' </summary>
    Private Sub txtIn_gap_Enter()
        Call Got_focus_txt(txtIn_gap)
    End Sub
    Private Sub txtIn_gap_Leave()
        Call Lost_focus_txt(txtIn_gap)
    End Sub

    ''' <summary>
    ''' Every keystroke goes to KeyPress_TAB with this box's own event args. Anything that routine
    ''' sets on e, such as Handled, therefore applies to this box.
    ''' </summary>
    Private Sub txtIn_gap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_gap.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' The gap is divided by mcvL before it is stored, so mGap holds the converted value, not the
    ''' number as typed. Val reads only the leading number: "12.5 abc" gives 12.5, and text with no
    ''' leading digits gives 0. That 0 flows into Recalculate_All with no warning. Because
    ''' recalculation runs on each keystroke, partial entries are also calculated, such as "1" on
    ''' the way to "12".
    ''' </summary>
    Private Sub txtIn_gap_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_gap.TextChanged
        mGap = Val(txtIn_gap.Text) / mcvL
        Recalculate_All()
    End Sub

    Private Sub txtIn_olap_Enter()
        Call Got_focus_txt(txtIn_olap)
    End Sub

    Private Sub txtIn_olap_Leave()
        Call Lost_focus_txt(txtIn_olap)
    End Sub

    Private Sub txtIn_olap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_olap.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_olap_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_olap.TextChanged
        ' The overlap ratio is stored as typed, with no mcvL division, so switching units does not
        ' rescale it. The same Val rules apply, and a blank box gives 0.
        mOverlapRatio = Val(txtIn_olap.Text)
        Recalculate_All()
    End Sub


    ''' <summary>
    ''' Each click creates a new editor window. mCalcDetails is copied in after Show as a snapshot,
    ''' so later recalculations do not update a window that is already open.
    ''' </summary>
    Private Sub cmdViewCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCalcDetails.Click
        Dim frm As New frmMainTextEditor
        With frm
            .Show()
            .BringToFront()
            .rtbDoc.Text = mCalcDetails
        End With
    End Sub

    ''' <summary>
    ''' Any file can be picked, because the filter accepts *.*. The extra parentheses around
    ''' .FileName make VB pass a copy of the value, so OpenFile cannot write back to the dialog's
    ''' property even if its parameter is ByRef. Cancel does nothing.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click
        With dlgOpen
            .Title = "Open existing joint data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                OpenFile((.FileName))
            End If
        End With
    End Sub

    ''' <summary>
    ''' The file name is added to m_MruList only after FileSaveData returns. If saving raises an
    ''' exception, the recent-files list stays unchanged. Cancelling the dialog skips both steps.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        With dlgSave
            .Title = "Save joint data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileSaveData(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub
    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        ' Form fields supply the application name, version, version date, about text and
        ' registered user, and this form is passed as the first argument.
        DisplayAboutForm(Me, mAppName, mVersion, mVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub
    Private Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
        ' Printing is gated on mIsPrintAllowed. When the flag is False, the user gets a critical
        ' message box and PrintOutput is not called. The Boolean passed to PrintOutput is the only
        ' difference between this path and the preview path.
        If mIsPrintAllowed Then
            PrintOutput(False)
        Else
            Dim ans As String = "Cannot print. Insufficient data. Have you any input errors?"
            MsgBox(ans, MsgBoxStyle.Critical, "Printing error")
        End If
    End Sub
    Private Sub mnuPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintPreview.Click
        If mIsPrintAllowed Then
            ' Same gate and message as Print, but PrintOutput receives True instead of False.
            PrintOutput(True)
        Else
            Dim ans As String = "Cannot print. Insufficient data. Have you any input errors?"
            MsgBox(ans, MsgBoxStyle.Critical, "Printing error")
        End If
    End Sub

    ''' <summary>
    ''' Numbered input boxes: the two-digit suffix is the index passed to txtIn_TextChanged. The
    ''' section handlers below write boxes 01 to 03 from the chord, 11 to 13 from brace 1 and 21 to
    ''' 23 from brace 2, so the tens digit groups the boxes by member.
    ''' </summary>
    Private Sub txtIn_01_Enter() Handles txtIn_01.Enter
        Call Got_focus_txt(txtIn_01)
    End Sub

    Private Sub txtIn_01_Leave() Handles txtIn_01.Leave
        Call Lost_focus_txt(txtIn_01)
    End Sub

    Private Sub txtIn_01_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_01.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_01_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_01.TextChanged
        ' The literal must match this box's suffix, because it is the only value telling
        ' txtIn_TextChanged which box changed. This handler also runs when cboSectionChord writes
        ' the box, not only when the user types.
        txtIn_TextChanged(1)
    End Sub

    Private Sub txtIn_02_Enter() Handles txtIn_02.Enter
        Call Got_focus_txt(txtIn_02)
    End Sub

    Private Sub txtIn_02_Leave() Handles txtIn_02.Leave
        Call Lost_focus_txt(txtIn_02)
    End Sub

    Private Sub txtIn_02_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_02.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_02_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_02.TextChanged
        ' Box 02 receives the chord's Bflange1 from cboSectionChord, so selecting a chord section
        ' raises this handler too.
        txtIn_TextChanged(2)
    End Sub

    Private Sub txtIn_03_Enter() Handles txtIn_03.Enter
        Call Got_focus_txt(txtIn_03)
    End Sub

    Private Sub txtIn_03_Leave() Handles txtIn_03.Leave
        Call Lost_focus_txt(txtIn_03)
    End Sub

    Private Sub txtIn_03_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_03.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_03_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_03.TextChanged
        ' Box 03 receives the chord's tweb. It is the last of the three boxes written before the
        ' chord handler calls Recalculate_All.
        txtIn_TextChanged(3)
    End Sub

    Private Sub txtIn_04_Enter()
        Call Got_focus_txt(txtIn_04)
    End Sub

    Private Sub txtIn_04_Leave()
        Call Lost_focus_txt(txtIn_04)
    End Sub

    Private Sub txtIn_04_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_04.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_04_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_04.TextChanged
        ' Box 04 belongs to the chord group but is not written by the section lookup. Its value
        ' comes only from what is typed or from other writes to the box.
        txtIn_TextChanged(4)
    End Sub


    Private Sub txtIn_06_Enter()
        Call Got_focus_txt(txtIn_06)
    End Sub

    Private Sub txtIn_06_Leave()
        Call Lost_focus_txt(txtIn_06)
    End Sub

    Private Sub txtIn_06_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_06.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_06_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_06.TextChanged
        ' Same pattern as the other numbered boxes. Index 6 is passed as it stands.
        txtIn_TextChanged(6)
    End Sub

    Private Sub txtIn_07_Enter()
        Call Got_focus_txt(txtIn_07)
    End Sub

    Private Sub txtIn_07_Leave()
        Call Lost_focus_txt(txtIn_07)
    End Sub

    Private Sub txtIn_07_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_07.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_07_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_07.TextChanged
        ' Same pattern. Index 7 is passed to the shared routine.
        txtIn_TextChanged(7)
    End Sub

    Private Sub txtIn_11_Enter()
        Call Got_focus_txt(txtIn_11)
    End Sub

    Private Sub txtIn_11_Leave()
        Call Lost_focus_txt(txtIn_11)
    End Sub

    Private Sub txtIn_11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_11.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_11_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_11.TextChanged
        ' Start of the brace 1 group. Boxes 11 to 13 are also written by cboSectionBrace1, which
        ' raises this handler for each box before its own recalculation.
        txtIn_TextChanged(11)
    End Sub

    Private Sub txtIn_12_Enter()
        Call Got_focus_txt(txtIn_12)
    End Sub

    Private Sub txtIn_12_Leave()
        Call Lost_focus_txt(txtIn_12)
    End Sub

    Private Sub txtIn_12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_12.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_12_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_12.TextChanged
        ' Box 12 receives brace 1's Bflange1 when a brace 1 section is chosen.
        txtIn_TextChanged(12)
    End Sub

    Private Sub txtIn_13_Enter()
        Call Got_focus_txt(txtIn_13)
    End Sub

    Private Sub txtIn_13_Leave()
        Call Lost_focus_txt(txtIn_13)
    End Sub


    Private Sub txtIn_13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_13.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_13_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_13.TextChanged
        ' Box 13 receives brace 1's tweb when a brace 1 section is chosen.
        txtIn_TextChanged(13)
    End Sub

    Private Sub txtIn_14_Enter() Handles txtIn_14.Enter
        Call Got_focus_txt(txtIn_14)
    End Sub

    Private Sub txtIn_14_Leave() Handles txtIn_14.Leave
        Call Lost_focus_txt(txtIn_14)
    End Sub

    Private Sub txtIn_14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_14.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_14.TextChanged
        ' Box 14 is not written by the section lookup. The shared routine gets only the index 14.
        txtIn_TextChanged(14)
    End Sub

    Private Sub txtIn_15_Enter()
        Call Got_focus_txt(txtIn_15)
    End Sub

    Private Sub txtIn_15_Leave()
        Call Lost_focus_txt(txtIn_15)
    End Sub

    Private Sub txtIn_15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_15.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_15.TextChanged
        txtIn_TextChanged(15)
    End Sub

    Private Sub txtIn_16_Enter()
        Call Got_focus_txt(txtIn_16)
    End Sub

    Private Sub txtIn_16_Leave()
        Call Lost_focus_txt(txtIn_16)
    End Sub

    Private Sub txtIn_16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_16.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_16_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_16.TextChanged
        txtIn_TextChanged(16)
    End Sub

    Private Sub txtIn_17_Enter()
        Call Got_focus_txt(txtIn_17)
    End Sub

    Private Sub txtIn_17_Leave()
        Call Lost_focus_txt(txtIn_17)
    End Sub

    Private Sub txtIn_17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_17.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_17_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_17.TextChanged
        txtIn_TextChanged(17)
    End Sub

    Private Sub txtIn_18_Enter()
        Call Got_focus_txt(txtIn_18)
    End Sub
    Private Sub txtIn_18_Leave()
        Call Lost_focus_txt(txtIn_18)
    End Sub

    Private Sub txtIn_18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_18.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_18_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_18.TextChanged
        txtIn_TextChanged(18)
    End Sub

    Private Sub txtIn_21_Enter()
        Call Got_focus_txt(txtIn_21)
    End Sub

    Private Sub txtIn_21_Leave()
        Call Lost_focus_txt(txtIn_21)
    End Sub

    Private Sub txtIn_21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_21.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_21_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_21.TextChanged
        ' Start of the brace 2 group. Boxes 21 to 23 are also written by cboSectionBrace2, with
        ' the same depth, flange width and web thickness order as brace 1.
        txtIn_TextChanged(21)
    End Sub

    Private Sub txtIn_22_Enter()
        Call Got_focus_txt(txtIn_22)
    End Sub
    Private Sub txtIn_22_Leave()
        Call Lost_focus_txt(txtIn_22)
    End Sub

    Private Sub txtIn_22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_22.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_22_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_22.TextChanged
        txtIn_TextChanged(22)
    End Sub

    Private Sub txtIn_23_Enter()
        Call Got_focus_txt(txtIn_23)
    End Sub

    Private Sub txtIn_23_Leave()
        Call Lost_focus_txt(txtIn_23)
    End Sub

    Private Sub txtIn_23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_23.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_23_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_23.TextChanged
        txtIn_TextChanged(23)
    End Sub

    Private Sub txtIn_24_Enter()
        Call Got_focus_txt(txtIn_24)
    End Sub

    Private Sub txtIn_24_Leave()
        Call Lost_focus_txt(txtIn_24)
    End Sub

    Private Sub txtIn_24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_24.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_24_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_24.TextChanged
        ' Boxes 24 and above in this group are not written by the section lookup. Only the index
        ' passed differs from the other handlers.
        txtIn_TextChanged(24)
    End Sub

    Private Sub txtIn_25_Enter()
        Call Got_focus_txt(txtIn_25)
    End Sub
    Private Sub txtIn_25_Leave()
        Call Lost_focus_txt(txtIn_25)
    End Sub

    Private Sub txtIn_25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_25.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_25_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_25.TextChanged
        txtIn_TextChanged(25)
    End Sub

    Private Sub txtIn_26_Enter()
        Call Got_focus_txt(txtIn_26)
    End Sub

    Private Sub txtIn_26_Leave()
        Call Lost_focus_txt(txtIn_26)
    End Sub

    Private Sub txtIn_26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_26.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_26_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_26.TextChanged
        txtIn_TextChanged(26)
    End Sub

    Private Sub txtIn_27_Enter() Handles txtIn_27.Enter
        Call Got_focus_txt(txtIn_27)
    End Sub

    Private Sub txtIn_27_Leave() Handles txtIn_27.Leave
        Call Lost_focus_txt(txtIn_27)
    End Sub

    Private Sub txtIn_27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_27.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_27_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_27.TextChanged
        txtIn_TextChanged(27)
    End Sub

    Private Sub txtIn_28_Enter() Handles txtIn_28.Enter
        Call Got_focus_txt(txtIn_28)
    End Sub

    Private Sub txtIn_28_Leave() Handles txtIn_28.Leave
        Call Lost_focus_txt(txtIn_28)
    End Sub

    Private Sub txtIn_28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_28.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_28_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_28.TextChanged
        txtIn_TextChanged(28)
    End Sub

    Private Sub txtIn_31_Enter()
        Call Got_focus_txt(txtIn_31)
    End Sub
    Private Sub txtIn_31_Leave()
        Call Lost_focus_txt(txtIn_31)
    End Sub
    Private Sub txtIn_31_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_31.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_31_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_31.TextChanged
        ' Start of the 3x group. No section handler in this file writes to these boxes.
        txtIn_TextChanged(31)
    End Sub

    Private Sub txtIn_32_Enter()
        Call Got_focus_txt(txtIn_32)
    End Sub
    Private Sub txtIn_32_Leave()
        Call Lost_focus_txt(txtIn_32)
    End Sub
    Private Sub txtIn_32_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_32.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_32_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_32.TextChanged
        txtIn_TextChanged(32)
    End Sub

    Private Sub txtIn_33_Enter()
        Call Got_focus_txt(txtIn_33)
    End Sub
    Private Sub txtIn_33_Leave()
        Call Lost_focus_txt(txtIn_33)
    End Sub
    Private Sub txtIn_33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_33.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_33_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_33.TextChanged
        txtIn_TextChanged(33)
    End Sub

    Private Sub txtIn_34_Enter()
        Call Got_focus_txt(txtIn_34)
    End Sub

    Private Sub txtIn_34_Leave()
        Call Lost_focus_txt(txtIn_34)
    End Sub

    Private Sub txtIn_34_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_34.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_34_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_34.TextChanged
        txtIn_TextChanged(34)
    End Sub

    Private Sub txtIn_35_Enter()
        Call Got_focus_txt(txtIn_35)
    End Sub

    Private Sub txtIn_35_Leave()
        Call Lost_focus_txt(txtIn_35)
    End Sub

    Private Sub txtIn_35_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_35.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_35_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_35.TextChanged
        txtIn_TextChanged(35)
    End Sub

    Private Sub txtIn_36_Enter()
        Call Got_focus_txt(txtIn_36)
    End Sub

    Private Sub txtIn_36_Leave()
        Call Lost_focus_txt(txtIn_36)
    End Sub

    Private Sub txtIn_36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_36.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_36_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_36.TextChanged
        txtIn_TextChanged(36)
    End Sub

    Private Sub txtIn_37_Enter() Handles txtIn_37.Enter
        Call Got_focus_txt(txtIn_37)
    End Sub

    Private Sub txtIn_37_Leave() Handles txtIn_37.Leave
        Call Lost_focus_txt(txtIn_37)
    End Sub

    Private Sub txtIn_37_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_37.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_37_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_37.TextChanged
        ' Same pattern. The number passed must stay 37 if the control is renamed.
        txtIn_TextChanged(37)
    End Sub
    Private Sub txtIn_38_Enter() Handles txtIn_38.Enter
        Call Got_focus_txt(txtIn_38)
    End Sub

    Private Sub txtIn_38_Leave() Handles txtIn_38.Leave
        Call Lost_focus_txt(txtIn_38)
    End Sub

    Private Sub txtIn_38_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_38.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_38_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_38.TextChanged
        ' Last numbered box in this group. Index 38 is passed to the shared routine.
        txtIn_TextChanged(38)
    End Sub

    Private Sub cmdHelpChordStress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelpChordStress.Click
        ' The help text is built by appending lines with vbCrLf separators, starting with a blank
        ' line. frmCodeData is used through its default form instance, so repeated clicks reuse
        ' one window and overwrite its text instead of opening new windows.
        Dim st As String = ""
        st = vbCrLf & "The chord stress state factor U (K1-5b, K1-6) determines the stress" & vbCrLf
        st = st & "in the chord on the connected surface." & vbCrLf
        st = st & "A positive compression load (Pro) puts the chord into compression." & vbCrLf
        st = st & "A positive moment (Mro) puts the top flange (the connected face) into compression." & vbCrLf
        st = st & "A negative moment (Mro) puts the top flange (the connected face) into tension." & vbCrLf
        With frmCodeData
            .Show()
            .Text = "Help on U factor"
            .txtData.Text = st
        End With
    End Sub

    Private Sub chkCordIsFabricated_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCordIsFabricated.CheckedChanged
        ' The check state is copied into mChordIsFabricated and the results are recalculated. Both
        ' branches only mirror Checked.
        If chkCordIsFabricated.Checked Then
            mChordIsFabricated = True
        Else
            mChordIsFabricated = False
        End If
        Recalculate_All()
    End Sub

    Private Sub optStandardSection_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optStandardSection.CheckedChanged
        ' This acts only when the button becomes checked. The unchecking event of the pair is
        ' ignored, so mIsStandardRHS and the panel's visibility are set by whichever button is now
        ' on. No recalculation is triggered here, so results change only on the next input change.
        If optStandardSection.Checked Then
            mIsStandardRHS = True
            pnlStandardSections.Visible = True
        End If
    End Sub
    Private Sub optUserSection_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUserSection.CheckedChanged
        ' User section mode hides the standard section panel and clears mIsStandardRHS. The
        ' dimension boxes keep their current values.
        If optUserSection.Checked Then
            mIsStandardRHS = False
            pnlStandardSections.Visible = False
        End If
    End Sub

    Private Sub cboSectionFile_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionFile.SelectedIndexChanged
        Dim strSectionFile As String = ""
        ' The combo text picks the data file: "British" maps to Sect_UK.dat and "American" to
        ' Sect_US.dat. Any other text matches no case.
        Select Case cboSectionFile.Text
            Case "British"
                strSectionFile = "Sect_UK.dat"
            Case "American"
                strSectionFile = "Sect_US.dat"
        End Select

        Call Read_Input_File(strSectionFile, dlgOpen, False)
        ' After the file is read, all three member lists are reloaded with the "[]" shape. Each is
        ' then set to the "Select section" prompt, so earlier choices must be made again.
        Call LoadSectionsComboBoxByShape("[]", cboSectionChord, False)
        Call LoadSectionsComboBoxByShape("[]", cboSectionBrace1, False)
        Call LoadSectionsComboBoxByShape("[]", cboSectionBrace2, False)

        cboSectionChord.Text = "Select section"
        cboSectionBrace1.Text = "Select section"
        cboSectionBrace2.Text = "Select section"
    End Sub

    Private Sub cboSectionChord_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionChord.SelectedIndexChanged
        ' While mIsLoading is set, list changes do not push section sizes into the boxes or
        ' trigger recalculation.
        If mIsLoading Then Exit Sub
        ' With Option Strict Off, this compares Object to String late-bound. A Nothing
        ' SelectedItem compares equal to "", so having no selection also exits.
        If cboSectionChord.SelectedItem = "" Then Exit Sub
        ' A blank section is created first. If SectionByID throws, the message is shown and this
        ' blank object stays in mS_chord0, so the code below still runs and fills the boxes from
        ' it.
        mS_chord0 = New cSectionProperties
        Try
            mS_chord0 = SectionByID(Trim(cboSectionChord.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        Dim scv As Double
        ' In UK units, scv is 25.4 ^ 0 = 1, so stored values are shown unchanged as whole numbers.
        ' In US units, values are divided by 25.4 and shown to two decimals. Example: a Depth of
        ' 200 shows "200" in UK units, and 200 / 25.4 = 7.874, shown as "7.87", in US units. The
        ' box keeps that rounded text.
        If mUnits = "UK" Then
            scv = 25.4 ^ 0
            ' Writing each box raises its TextChanged handler, so txtIn_TextChanged runs for
            ' indexes 1, 2 and 3 before Recalculate_All below.
            txtIn_01.Text = (mS_chord0.Depth / scv).ToString("0")
            txtIn_02.Text = (mS_chord0.Bflange1 / scv).ToString("0")
            txtIn_03.Text = (mS_chord0.tweb / scv).ToString("0")
        Else
            scv = 25.4 ^ 1
            txtIn_01.Text = (mS_chord0.Depth / scv).ToString("0.00")
            txtIn_02.Text = (mS_chord0.Bflange1 / scv).ToString("0.00")
            txtIn_03.Text = (mS_chord0.tweb / scv).ToString("0.00")
        End If
        ' Only the chord handler sets mIsChordSet, after the boxes are filled. The brace handlers
        ' set no matching flag.
        mIsChordSet = True
        Recalculate_All()

    End Sub

    ''' <summary>
    ''' Same flow as the chord handler, for brace 1: the mIsLoading and empty-selection guards, a
    ''' blank object left in place on lookup failure, then boxes 11 to 13. The initial 25.4 for scv
    ''' is replaced in both branches.
    ''' </summary>
    Private Sub cboSectionBrace1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionBrace1.SelectedIndexChanged
        If mIsLoading Then Exit Sub
        If cboSectionBrace1.SelectedItem = "" Then Exit Sub
        mS_brace1 = New cSectionProperties
        Try
            mS_brace1 = SectionByID(Trim(cboSectionBrace1.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        Dim scv As Double = 25.4
        If mUnits = "UK" Then
            scv = 25.4 ^ 0
            txtIn_11.Text = (mS_brace1.Depth / scv).ToString("0")
            txtIn_12.Text = (mS_brace1.Bflange1 / scv).ToString("0")
            txtIn_13.Text = (mS_brace1.tweb / scv).ToString("0")
        Else
            scv = 25.4 ^ 1
            txtIn_11.Text = (mS_brace1.Depth / scv).ToString("0.00")
            txtIn_12.Text = (mS_brace1.Bflange1 / scv).ToString("0.00")
            txtIn_13.Text = (mS_brace1.tweb / scv).ToString("0.00")
        End If
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' Same flow for brace 2, writing boxes 21 to 23 from mS_brace2, with the same unit scaling and
    ''' formats as the other two members.
    ''' </summary>
    Private Sub cboSectionBrace2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionBrace2.SelectedIndexChanged
        If mIsLoading Then Exit Sub
        If cboSectionBrace2.SelectedItem = "" Then Exit Sub
        mS_brace2 = New cSectionProperties
        Try
            mS_brace2 = SectionByID(Trim(cboSectionBrace2.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        Dim scv As Double = 25.4
        If mUnits = "UK" Then
            scv = 25.4 ^ 0
            txtIn_21.Text = (mS_brace2.Depth / scv).ToString("0")
            txtIn_22.Text = (mS_brace2.Bflange1 / scv).ToString("0")
            txtIn_23.Text = (mS_brace2.tweb / scv).ToString("0")
        Else
            scv = 25.4 ^ 1
            txtIn_21.Text = (mS_brace2.Depth / scv).ToString("0.00")
            txtIn_22.Text = (mS_brace2.Bflange1 / scv).ToString("0.00")
            txtIn_23.Text = (mS_brace2.tweb / scv).ToString("0.00")
        End If
        Recalculate_All()
    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        ' Close raises the form's closing events, so any handlers for those events run before the
        ' form goes away.
        Me.Close()
    End Sub

End Class
End Namespace
