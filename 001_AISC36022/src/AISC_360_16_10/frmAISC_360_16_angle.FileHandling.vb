' Covers the single-angle form's printed code-check block, saving and reopening a design as a text
' file with one value per line, status messages, and the input events that keep the form's fields
' in step with its controls. Most input handlers copy a control's value into a module field and
' then call RecalculateAll, so editing a wired box or option refreshes the results. FileSave and
' FileRead share one fixed line order. FileRead pushes values back into the controls, which fires
' those same handlers, and then restores the section either from user data or from the combo and
' list indices. PrintCodeCheck_stresses reads results from mA, mS and mIR and moves the caller's y
' down the page as it draws.
#Region "Imports"

Imports System.IO
Imports System.Runtime.InteropServices

#End Region

Namespace AISC_360_16_10
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

#Region "Printing"

    ''' <summary>
    ''' Draws the strengths block and the code-check block at the current y. y is ByRef so the
    ''' caller carries on printing below the last line drawn here. Results must already be in mA, mS
    ''' and mIR, because nothing is recalculated while printing.
    ''' </summary>
    Private Sub PrintCodeCheck_stresses(ByRef y As Single, ByVal e As Drawing.Printing.PrintPageEventArgs)

        ' The margin width is split into ten columns. With a 650-wide margin, w = 65, so at X =
        ' 100 the columns c1 to c9 fall at 165, 230, and so on up to 685.
        Dim w As Integer = e.MarginBounds.Width / 10 'column width of the columns used

        Dim X As Integer = e.MarginBounds.X
        Dim c1, c2, c3, c4, c5, c6, c7, c8, c9 As Single
        c1 = CInt(X + w * 1)
        c2 = CInt(X + w * 2)
        c3 = CInt(X + w * 3)
        c4 = CInt(X + w * 4)
        c5 = CInt(X + w * 5)
        c6 = CInt(X + w * 6)
        c7 = CInt(X + w * 7)
        c8 = CInt(X + w * 8)
        c9 = CInt(X + w * 9)

        Dim fontR As New Font("Courier New", 10, FontStyle.Regular)
        Dim fontB As New Font("Courier New", 10, FontStyle.Bold)
        Dim fontBUL As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Dim lineHeight = fontR.GetHeight(e.Graphics)

        Dim UK As Boolean = mUnits = "UK"
        Dim Pc_C As Double, Pc_T As Double
        ' In UK mode the capacity is multiplied by 1000 before it is divided by the area. For
        ' example, Pc_C = 200 and Area = 2500 print as 80.0, where US mode would print 0.1.
        If UK Then
            Pc_C = mA.Pc_C * 1000 / mS.Area
            Pc_T = mA.Pc_T * 1000 / mS.Area
        Else
            Pc_C = mA.Pc_C / mS.Area
            Pc_T = mA.Pc_T / mS.Area
        End If

        ' With geometric axes the capacities are printed as forces and moments. Otherwise the
        ' three-point stress table is printed.
        If mA.UsingGeometricAxes Then
            e.Graphics.DrawString("Section design strengths", fontB, Brushes.Black, X, y)
            y += lineHeight
            e.Graphics.DrawString("Axial.", fontR, Brushes.Black, X, y)
            e.Graphics.DrawString("Pc(c) = " & Format(mA.Pc_C, "0.0"), fontR, Brushes.Black, c1, y)

            e.Graphics.DrawString("Pc(t) = " & Format(mA.Pc_T, "0.0"), fontR, Brushes.Black, c4, y)
            y += lineHeight
            e.Graphics.DrawString("Mcx = " & mA.Mcx.ToString("0.00"), fontR, Brushes.Black, c1, y)
            e.Graphics.DrawString("Mcy = " & mA.Mcy.ToString("0.00"), fontR, Brushes.Black, c4, y)
        Else
            e.Graphics.DrawString("Section available stresses", fontB, Brushes.Black, X, y)
            y += lineHeight
            'print the header
            With mA
                e.Graphics.DrawString("Point 1", fontR, Brushes.Black, c1, y)
                e.Graphics.DrawString("Point 2", fontR, Brushes.Black, c3, y)
                e.Graphics.DrawString("Point 3", fontR, Brushes.Black, c5, y)
                y += lineHeight
                ' The axial stress is one value for the whole section, so the same Pc_C is
                ' repeated under each of the three point columns. Only the bending rows differ per
                ' point.
                e.Graphics.DrawString("Fca(c) = " & Format(Pc_C, "0.0"), fontR, Brushes.Black, X, y)
                e.Graphics.DrawString(Format(Pc_C, "0.0"), fontR, Brushes.Black, c3, y)
                e.Graphics.DrawString(Format(Pc_C, "0.0"), fontR, Brushes.Black, c5, y)
                y += lineHeight
                e.Graphics.DrawString("Fca(t) = " & Format(Pc_T, "0.0"), fontR, Brushes.Black, X, y)
                e.Graphics.DrawString(Format(Pc_T, "0.0"), fontR, Brushes.Black, c3, y)
                e.Graphics.DrawString(Format(Pc_T, "0.0"), fontR, Brushes.Black, c5, y)
                y += lineHeight
                e.Graphics.DrawString("Fcbw   = " & .Fbw1.ToString("0.0"), fontR, Brushes.Black, X, y)
                e.Graphics.DrawString(.Fbw2.ToString("0.0"), fontR, Brushes.Black, c3, y)
                e.Graphics.DrawString(.Fbw3.ToString("0.0"), fontR, Brushes.Black, c5, y)
                y += lineHeight
                e.Graphics.DrawString("Fcbz   = " & .Fbz1.ToString("0.0"), fontR, Brushes.Black, X, y)
                e.Graphics.DrawString(.Fbz2.ToString("0.0"), fontR, Brushes.Black, c3, y)
                e.Graphics.DrawString(.Fbz3.ToString("0.0"), fontR, Brushes.Black, c5, y)
            End With
        End If

        y += 2 * lineHeight
        e.Graphics.DrawString("Code check results", fontB, Brushes.Black, X, y)
        y += lineHeight

        'combined stresses

        Dim ratio1 As Double = 0
        ' For an equal-leg angle only ratio1 is set, so ratio2 and ratio3 stay 0 and never affect
        ' the pass check below.
        Dim ratio2 As Double = 0
        Dim ratio3 As Double = 0

        ' The axial ratio mIR(1) picks the formula. At 0.2 or above the three terms are added as
        ' they are. Below 0.2 the axial term is halved first: 0.1, 0.3 and 0.2 give 0.05 + 0.3 +
        ' 0.2 = 0.55.
        If mS.IsEqualAngle Then

            'H1
            If mIR(1) >= 0.2 Then
                ratio1 = mIR(1) + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1a)", fontR, Brushes.Black, X, y)
                e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", fontR, Brushes.Black, c3, y)
                e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", fontR, Brushes.Black, c4, y)
                e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", fontR, Brushes.Black, c5, y)
                e.Graphics.DrawString(Format(ratio1, "#0.00"), fontR, Brushes.Black, c6, y)
            Else
                ratio1 = mIR(1) / 2 + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1b)", fontR, Brushes.Black, X, y)
                e.Graphics.DrawString(Format(mIR(1) / 2, "#0.00") & " + ", fontR, Brushes.Black, c3, y)
                e.Graphics.DrawString(Format(mIR(2), "#0.00") & " + ", fontR, Brushes.Black, c4, y)
                e.Graphics.DrawString(Format(mIR(3), "#0.00") & " = ", fontR, Brushes.Black, c5, y)
                e.Graphics.DrawString(Format(ratio1, "#0.00"), fontR, Brushes.Black, c6, y)
            End If
            y += lineHeight

        Else
            'unequal leg angle

            e.Graphics.DrawString("(H2-1)", fontR, Brushes.Black, X, y)

            'point 1
            ratio1 = Math.Abs(mIR(1) + mIR(12) + mIR(13))
            ' Each point sums the shared axial term with that point's two bending terms, then
            ' takes the absolute value, so a negative total is checked by size. For example, 0.3 +
            ' (-0.8) + 0.1 = -0.4 is printed and checked as 0.40.
            e.Graphics.DrawString("point 1", fontR, Brushes.Black, c1, y)
            e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", fontR, Brushes.Black, c3, y)
            e.Graphics.DrawString(Format(mIR(12), "#0.00") & " + ", fontR, Brushes.Black, c4, y)
            e.Graphics.DrawString(Format(mIR(13), "#0.00") & " = ", fontR, Brushes.Black, c5, y)
            e.Graphics.DrawString(Format(ratio1, "#0.00"), fontR, Brushes.Black, c6, y)

            y += lineHeight

            'point 2
            ratio2 = Math.Abs(mIR(1) + mIR(22) + mIR(23))
            e.Graphics.DrawString("point 2", fontR, Brushes.Black, c1, y)
            e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", fontR, Brushes.Black, c3, y)
            e.Graphics.DrawString(Format(mIR(22), "#0.00") & " + ", fontR, Brushes.Black, c4, y)
            e.Graphics.DrawString(Format(mIR(23), "#0.00") & " = ", fontR, Brushes.Black, c5, y)
            e.Graphics.DrawString(Format(ratio2, "#0.00"), fontR, Brushes.Black, c6, y)

            y += lineHeight

            'point 3
            ratio3 = Math.Abs(mIR(1) + mIR(32) + mIR(33))
            e.Graphics.DrawString("point 3", fontR, Brushes.Black, c1, y)
            e.Graphics.DrawString(Format(mIR(1), "#0.00") & " + ", fontR, Brushes.Black, c3, y)
            e.Graphics.DrawString(Format(mIR(32), "#0.00") & " + ", fontR, Brushes.Black, c4, y)
            e.Graphics.DrawString(Format(mIR(33), "#0.00") & " = ", fontR, Brushes.Black, c5, y)
            e.Graphics.DrawString(Format(ratio3, "#0.00"), fontR, Brushes.Black, c6, y)

            y += lineHeight
        End If

        ' shear

        y += lineHeight
        e.Graphics.DrawString("Shear", fontR, Brushes.Black, X, y)
        y += lineHeight
        e.Graphics.DrawString(" On short leg", fontR, Brushes.Black, X, y)
        ' The shear ratios mIR(10) and mIR(11) are printed whatever the leg case and join the pass
        ' check.
        e.Graphics.DrawString("Vrx /Vcx   = ", fontR, Brushes.Black, c3, y)
        e.Graphics.DrawString(Format(mIR(10), "#0.00"), fontR, Brushes.Black, c6, y)
        y += lineHeight
        e.Graphics.DrawString(" On long leg", fontR, Brushes.Black, X, y)
        e.Graphics.DrawString("Vry /Vcy   = ", fontR, Brushes.Black, c3, y)
        e.Graphics.DrawString(Format(mIR(11), "#0.00"), fontR, Brushes.Black, c6, y)
        y += lineHeight * 3


        ' The section passes only when every ratio is at most 1.0, and a value of exactly 1.00
        ' still passes. Any ratio over 1.0 prints FAILS.
        If (ratio1 <= 1.0) And (ratio2 <= 1.0) And (ratio3 <= 1.0) And mIR(10) <= 1.0 And mIR(11) <= 1.0 Then
            e.Graphics.DrawString("Section O.K.    use  " + mS.ID, fontBUL, Brushes.Black, c3, y)
        Else
            e.Graphics.DrawString("Section FAILS", fontB, Brushes.Black, c3, y)
        End If

        y += lineHeight

        ' The three fonts are made on each call, so they are released here. y has already moved
        ' one line past the verdict.
        fontR.Dispose()
        fontB.Dispose()
        fontBUL.Dispose()
    End Sub

#End Region

#Region "File handling"
    ''' <summary>
    ''' A pick from the most-recently-used list takes the same route as a normal open.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)
    End Sub
    ''' <summary>
    ''' The MRU entry is added only after FileRead returns. A read that throws leaves the list
    ''' unchanged.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)
        FileRead(file_name)
        Me.m_MruList.Add(file_name)
    End Sub

    ''' <summary>
    ''' Writes one value per line in a fixed order, and FileRead consumes the lines in exactly that
    ''' order. Inserting, removing or reordering a line here means changing FileRead the same way,
    ''' or older files will load into the wrong fields.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)

        Dim fnum As Short

        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Output)
        ' The first two lines are a header: the file's own path and a label. FileRead reads both
        ' and discards them.
        PrintLine(fnum, fname)
        PrintLine(fnum, "AISC 360-16 SingleAngle")
        PrintLine(fnum, mUnits)
        PrintLine(fnum, mDesignMethod)
        PrintLine(fnum, Val(mIsUserSection))
        PrintLine(fnum, mS.ID)
        ' Depth, breadth and thickness take three lines. FileRead reads them back into the three
        ' user-data boxes.
        PrintLine(fnum, mS.Depth)
        PrintLine(fnum, mS.Breadth)
        PrintLine(fnum, mS.thickness)
        PrintLine(fnum, mcboSectionsIndex)
        PrintLine(fnum, mlstSectionsSelectedIndex)
        ' The load boxes are stored through Val, so only the leading number survives. For example,
        ' "12abc" is saved as 12, and text with no number is saved as 0.
        PrintLine(fnum, Val(txtPax.Text))
        PrintLine(fnum, Val(txtMxx.Text))
        PrintLine(fnum, Val(txtMyy.Text))
        PrintLine(fnum, Val(txtTorsion.Text))
        PrintLine(fnum, Val(txtFvv_X.Text))
        PrintLine(fnum, Val(txtFvv_Y.Text))
        PrintLine(fnum, Val(txtE5_L1.Text))
        PrintLine(fnum, Val(txtE5_L2.Text))
        PrintLine(fnum, Val(txtF10_Cb.Text))
        PrintLine(fnum, Val(txtF10_L.Text))

        ' The E5 case is stored as the letter set by the option handlers ("a", "b" or "c").
        PrintLine(fnum, mE5_case)
        PrintLine(fnum, Val(mE5_IsShortlegConnection))

        PrintLine(fnum, mFy)
        ' The F10 case is written last. FileRead treats it as optional, so files that end at the
        ' Fy line still open.
        PrintLine(fnum, mF10_LTBcase)

        FileClose(fnum)
    End Sub

    ''' <summary>
    ''' Restores a design saved by FileSave. Each assignment to a control raises that control's
    ''' change handler, so fields and results are rebuilt as the lines are read. The section is
    ''' restored last, once the loads and options are already in place.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)
        Dim tUserFy, tUserdata_1, tUserdata_2 As Double
        Dim tcboSectionsIndex, tlstSectionsSelectedIndex As Integer

        Dim fnum As Short
        Dim line As String

        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Input)
        ' The Finally block closes the file handle even when a line is missing and LineInput
        ' throws at end of file.
        Try

        'comments
        line = LineInput(fnum)
        ' The header lines (the path and the label) are skipped.
        line = LineInput(fnum)

        'units
        line = LineInput(fnum)
        mUnits = line
        ' Only the exact text "US" selects US units. Any other value, including a blank line,
        ' selects the UK option.
        If mUnits = "US" Then optUnits_0.Checked = True Else optUnits_1.Checked = True



        'design method
        line = LineInput(fnum)
        mDesignMethod = line
        ' Only "LRFD" selects LRFD. Anything else falls back to ASD.
        If mDesignMethod = "LRFD" Then optDesignMethodLRFD.Checked = True Else optDesignMethodASD.Checked = True

        'user section
        line = LineInput(fnum)
        ' A non-zero number becomes True and zero becomes False.
        mIsUserSection = Val(line)
        'section ID
        line = LineInput(fnum)
        mSectionID = line
        'section data
        line = LineInput(fnum)
        ' These three lines hold the depth, breadth and thickness written by FileSave. Despite the
        ' names, they are only held here until the user-section branch fills the data boxes.
        tUserFy = Val(line)
        line = LineInput(fnum)
        tUserdata_1 = Val(line)
        line = LineInput(fnum)
        tUserdata_2 = Val(line)
        'index in combo box
        line = LineInput(fnum)
        ' Both indices are held in locals and applied at the end, so selecting the section cannot
        ' happen before the loads are in place.
        tcboSectionsIndex = Val(line)
        'index in list box
        line = LineInput(fnum)
        tlstSectionsSelectedIndex = Val(line)

        'beam data

        line = LineInput(fnum)
        ' Each box gets the raw saved text. Boxes with a wired TextChanged handler, such as
        ' txtMxx, update their field and recalculate on assignment.
        txtPax.Text = (line)
        line = LineInput(fnum)
        txtMxx.Text = line
        line = LineInput(fnum)
        txtMyy.Text = line
        line = LineInput(fnum)
        txtTorsion.Text = line
        line = LineInput(fnum)
        txtFvv_X.Text = line
        line = LineInput(fnum)
        txtFvv_Y.Text = line

        line = LineInput(fnum)
        txtE5_L1.Text = line
        line = LineInput(fnum)
        txtE5_L2.Text = line
        line = LineInput(fnum)
        txtF10_Cb.Text = line
        line = LineInput(fnum)
        txtF10_L.Text = line

        line = LineInput(fnum)
        mE5_case = line

        line = LineInput(fnum)
        mE5_IsShortlegConnection = Val(line)

        line = LineInput(fnum)
        ' Fy comes before the F10 case. Setting txtFy.Text raises txtFy_TextChanged when the value
        ' differs, and that handler sets mIsUserFy to True and shows "n.a." as the grade.
        mFy = line
        txtFy.Text = mFy

        ' The match ignores case, because the handlers store lowercase letters. An unrecognised
        ' value leaves the current E5 option as it was.
        Select Case mE5_case.ToUpper()
            Case "A" : optE5_a.Checked = True
            Case "B" : optE5_b.Checked = True
            Case "C" : optE5_other.Checked = True
        End Select

        ' Assigning the check box runs chkE5_shortleg_CheckedChanged, which writes the same value
        ' back and recalculates.
        chkE5_shortleg.Checked = mE5_IsShortlegConnection

        ' The F10 restraint case comes last; a file saved before it was stored ends at Fy.
        If Not EOF(fnum) Then
            ' Each option is set from the stored number: 0, 1 or 2. Any other number leaves all
            ' three unchecked.
            line = LineInput(fnum)
            optF10_Rest_C.Checked = (Val(line) = 0)
            optF10_Rest_M.Checked = (Val(line) = 1)
            optF10_Rest_N.Checked = (Val(line) = 2)
        End If

        ' A user section switches to the second tab, fills the three data boxes, and runs the
        ' calculation directly.
        If mIsUserSection Then
            TabControl1.SelectedIndex = 1
            txtUserData_0.Text = tUserFy
            txtUserData_1.Text = tUserdata_1
            txtUserData_2.Text = tUserdata_2
            cmdRun_Click()
        Else
            ' The combo index is set before the list index. Setting the list index raises
            ' lstSections_SelectedIndexChanged, which stores the index, clears mIsUserSection and
            ' recalculates.
            cboSection.SelectedIndex = tcboSectionsIndex
            lstSections.SelectedIndex = tlstSectionsSelectedIndex
        End If

        Finally
            FileClose(fnum)
        End Try
    End Sub

#End Region

#Region "Messages"
    ''' <summary>
    ''' Shows t as an error on lblError in bold white on red. The text "CLEAR", in any case, blanks
    ''' the label and restores the control colour, but it leaves the label visible and its font and
    ''' fore colour as they were.
    ''' </summary>
    Private Sub DisplayError(ByRef t As String)
        If UCase(t) = "CLEAR" Then
            lblError.BackColor = SystemColors.Control
            lblError.Text = ""
        Else
            lblError.Visible = True
            ' A new Font object is created on every error shown.
            lblError.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold)
            lblError.BackColor = Color.Red
            lblError.ForeColor = Color.White
            lblError.Text = t
        End If
    End Sub

    ''' <summary>
    ''' Uses the same label as DisplayError, in regular black on yellow, so a warning replaces any
    ''' error already shown and "CLEAR" removes either one.
    ''' </summary>
    Private Sub DisplayWarning(ByRef t As String)
        If UCase(t) = "CLEAR" Then
            lblError.BackColor = SystemColors.Control
            lblError.Text = ""
        Else
            lblError.Visible = True
            lblError.Font = New Font("Microsoft Sans Serif", 8.25F)
            lblError.BackColor = Color.Yellow
            lblError.ForeColor = Color.Black
            lblError.Text = t
        End If
    End Sub
#End Region

#Region "Sections tab page"
    Private Sub lstSections_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSections.SelectedIndexChanged
        ' Selections made while the form is initialising are ignored, so RecalculateAll does not
        ' run on partly loaded data.
        If IsInitializing Then Exit Sub
        mlstSectionsSelectedIndex = lstSections.SelectedIndex
        ' The index is stored even for a blank item. Only a non-blank item switches away from the
        ' user section and recalculates.
        If lstSections.SelectedItem <> "" Then
            mIsUserSection = False
            RecalculateAll()
        End If
    End Sub
#End Region

#Region "Design parameters tab page"

#Region "Units"


    ''' <summary>
    ''' Both unit options route to optUnits_Changed, with index 0 meaning US and 1 meaning UK.
    ''' </summary>
    Private Sub optUnits_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnits_0.CheckedChanged
        optUnits_Changed(0)
        optUnits_0.TabStop = False
    End Sub

    Private Sub optUnits_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnits_1.CheckedChanged
        optUnits_Changed(1)
        optUnits_1.TabStop = False
    End Sub
    ''' <summary>
    ''' Maps the option index to the units text that FileSave writes and FileRead compares. An index
    ''' other than 0 or 1 leaves mUnits unchanged but still refreshes the screen.
    ''' </summary>
    Private Sub optUnits_Changed(ByVal index As Short)
        If IsInitializing Then Exit Sub
        Select Case index
            Case 0
                mUnits = "US"
            Case 1
                mUnits = "UK"
        End Select

        ' The screen is set for the new units before the results are recalculated.
        SetScreenForUnits()
        RecalculateAll()
    End Sub
#End Region

#Region "Grades"
    ''' <summary>
    ''' Picking a grade ends any user-entered Fy. The grade name replaces the "n.a." set by
    ''' txtFy_TextChanged, and lblSetFy is disabled again.
    ''' </summary>
    Private Sub lstGrade_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstGrade.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        lblSetFy.Enabled = False
        mIsUserFy = False
        mGrade = lstGrade.Text
        lblGrade.Text = mGrade
        RecalculateAll()
    End Sub

    'UPGRADE_WARNING: Event txtFy.TextChanged may fire when form is initialized.
    Private Sub txtFy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.TextChanged
        ' Typing an Fy overrides the grade. Val keeps the leading number, and the value is echoed
        ' to lblShowFy before recalculating.
        If IsInitializing Then Exit Sub
        mIsUserFy = True
        mFy = Val(txtFy.Text)
        lblGrade.Text = "n.a."
        lblShowFy.Text = mFy
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' lblSetFy is enabled only while the Fy box has been entered. A grade selection disables it.
    ''' </summary>
    Private Sub txtFy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Enter
        lblSetFy.Enabled = True
        General1.Got_focus_txt(txtFy)
    End Sub
    Private Sub txtFy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Leave
        General1.Lost_focus_txt(txtFy)
    End Sub
#End Region

#End Region

#Region "Beam data tab page"

#Region "Axial load"
    Private Sub txtPax_Enter()
        General1.Got_focus_txt(txtPax)
    End Sub

    Private Sub txtPax_Leave()
        General1.Lost_focus_txt(txtPax)
    End Sub

    Private Sub txtPax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPax.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtPax_TextChanged()
        mPax = Val(txtPax.Text)
        RecalculateAll()
    End Sub

#End Region

#Region "Moments and forces"
    'beam load
    Private Sub txtMxx_Enter()
        General1.Got_focus_txt(txtMxx)
    End Sub
    Private Sub txtMxx_Leave()
        General1.Lost_focus_txt(txtMxx)
    End Sub
    Private Sub txtMxx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMxx.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    'UPGRADE_WARNING: Event txtMxx.TextChanged may fire when form is initialized.
    Private Sub txtMxx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMxx.TextChanged
        ' The moment keeps its sign. An empty box gives 0.
        mMxx = Val(txtMxx.Text)
        RecalculateAll()
    End Sub

    'beam load
    Private Sub txtMyy_Enter()
        General1.Got_focus_txt(txtMyy)
    End Sub
    Private Sub txtMyy_Leave()
        General1.Lost_focus_txt(txtMyy)
    End Sub
    Private Sub txtMyy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMyy.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    'UPGRADE_WARNING: Event txtMyy.TextChanged may fire when form is initialized.
    Private Sub txtMyy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMyy.TextChanged
        mMyy = Val(txtMyy.Text)
        RecalculateAll()
    End Sub


    Private Sub txtTorsion_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTorsion.Enter
        General1.Got_focus_txt(txtTorsion)
    End Sub


    Private Sub txtTorsion_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTorsion.Leave
        General1.Lost_focus_txt(txtTorsion)
    End Sub

    Private Sub txtTorsion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTorsion.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtTorsion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTorsion.TextChanged
        ' Torsion is stored as its magnitude, so -5 and 5 give the same result.
        mMtorsion = Math.Abs(Val(txtTorsion.Text))
        RecalculateAll()
    End Sub
#End Region

#Region "Shear"
    Private Sub txtFvv_X_Enter()
        General1.Got_focus_txt(txtFvv_X)
    End Sub
    Private Sub txtFvv_X_Leave()
        General1.Lost_focus_txt(txtFvv_X)
    End Sub
    Private Sub txtFvv_X_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFvv_X.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    'UPGRADE_WARNING: Event txtFvv_X.TextChanged may fire when form is initialized.
    Private Sub txtFvv_X_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFvv_X.TextChanged
        ' The shear inputs are stored as magnitudes, in the same way as torsion.
        mFvv_X = Math.Abs(Val(txtFvv_X.Text))
        RecalculateAll()
    End Sub
    Private Sub txtFvv_Y_Enter()
        General1.Got_focus_txt(txtFvv_Y)
    End Sub
    Private Sub txtFvv_Y_Leave()
        General1.Lost_focus_txt(txtFvv_Y)
    End Sub
    Private Sub txtFvv_Y_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFvv_Y.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    'UPGRADE_WARNING: Event txtFvv_Y.TextChanged may fire when form is initialized.
    Private Sub txtFvv_Y_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFvv_Y.TextChanged
        mFvv_Y = Math.Abs(Val(txtFvv_Y.Text))
        RecalculateAll()
    End Sub

#End Region

#End Region

#Region "Single angle tab page"

#Region "members bent about geometric axes"
    'UPGRADE_WARNING: Event optE5_a.CheckedChanged may fire when form is initialized.
    Private Sub optE5_a_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optE5_a.CheckedChanged
        ' CheckedChanged also fires on the button that loses its check, so only the newly checked
        ' button updates the case.
        If Not optE5_a.Checked Then Exit Sub

        ' The lowercase letter is what FileSave writes and what FileRead matches with ToUpper.
        mE5_case = "a"
        optE5_a.TabStop = False
        SetScreenForUnits()
        RecalculateAll()
    End Sub

    'UPGRADE_WARNING: Event optE5_b.CheckedChanged may fire when form is initialized.
    Private Sub optE5_b_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optE5_b.CheckedChanged
        If Not optE5_b.Checked Then Exit Sub
        mE5_case = "b"
        optE5_b.TabStop = False
        SetScreenForUnits()
        RecalculateAll()
    End Sub

    'UPGRADE_WARNING: Event optE5_other.CheckedChanged may fire when form is initialized.
    Private Sub optE5_other_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optE5_other.CheckedChanged
        If Not optE5_other.Checked Then Exit Sub
        mE5_case = "c"
        optE5_other.TabStop = False
        SetScreenForUnits()
        RecalculateAll()
    End Sub

    Private Sub chkE5_shortleg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkE5_shortleg.CheckedChanged
        ' Mirrors the check box into the field saved by FileSave. FileRead sets the box, which
        ' brings the field back here.
        If chkE5_shortleg.Checked Then mE5_IsShortlegConnection = True Else mE5_IsShortlegConnection = False
        RecalculateAll()
    End Sub


    Private Sub txtE5_L1_Enter()
        General1.Got_focus_txt(txtE5_L1)
    End Sub

    Private Sub txtE5_L1_Leave()
        General1.Lost_focus_txt(txtE5_L1)
    End Sub

    Private Sub txtE5_L1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE5_L1.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    'UPGRADE_WARNING: Event txtE5_L1.TextChanged may fire when form is initialized.
    Private Sub txtE5_L1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE5_L1.TextChanged
        ' The length is read with Val, so "3.5 m" gives 3.5 and an empty box gives 0.
        mE5_L1 = Val(txtE5_L1.Text)
        RecalculateAll()
    End Sub

    Private Sub txtE5_L2_Enter()
        General1.Got_focus_txt(txtE5_L2)
    End Sub

    Private Sub txtE5_L2_Leave()
        General1.Lost_focus_txt(txtE5_L2)
    End Sub

    Private Sub txtE5_L2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE5_L2.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    'UPGRADE_WARNING: Event txtE5_L2.TextChanged may fire when form is initialized.
    Private Sub txtE5_L2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE5_L2.TextChanged
        mE5_L2 = Val(txtE5_L2.Text)
        RecalculateAll()
    End Sub

#End Region

#End Region

End Class
End Namespace
