' Saves and reloads the angle form's inputs as a plain text file, and turns each input control's
' changes into form fields that drive the design. FileSave writes one value per line, and FileRead
' reads the same lines back in the same order, assigning the values to the controls. Most handlers
' parse their control with Val, store the result in a field and call RecalculateAll, so nearly
' every edit or loaded value reruns the design at once. Handlers that test IsInitializing do
' nothing while that flag is set. Errors and warnings share the one lblError label, so the latest
' message replaces the one before it.
Option Strict Off
Option Explicit On

Namespace AISC_360_22
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opening from the recent-files list goes through OpenFile, so the chosen file is also added
    ''' to that list again.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)
    End Sub
    Private Sub OpenFile(ByVal file_name As String)
        ' The file is read before it is added to the list, so if FileRead throws, Add is never
        ' reached.
        FileRead(file_name)
        m_MruList.Add(file_name)


    End Sub

    ''' <summary>
    ''' Writes 24 lines with one value each and no labels. FileRead takes every value by its
    ''' position, so any line added, removed or moved here must be changed there in the same place.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)
        Dim a As Short

        ' FreeFile returns an unused file number for the VB file functions, and FileClose at the
        ' end releases it.
        a = FreeFile()
        FileOpen(a, fname, OpenMode.Output)
        ' The first two lines are a file name and a header. FileRead reads both and then discards
        ' them.
        PrintLine(a, fname)
        PrintLine(a, "AISC 360-22 SingleAngle")
        PrintLine(a, mUnits)
        PrintLine(a, mDesignMethod)
        PrintLine(a, Val(mIsUserSection))
        PrintLine(a, mS.ID)
        PrintLine(a, mS.Depth)
        PrintLine(a, mS.Breadth)
        PrintLine(a, mS.thickness)
        PrintLine(a, mcboSectionsIndex)
        PrintLine(a, mlstSectionsSelectedIndex)
        ' Val keeps only the leading number of the text, so "12.5 kip" is saved as 12.5 and "abc"
        ' is saved as 0.
        PrintLine(a, Val(txtPax.Text))
        PrintLine(a, Val(txtMxx.Text))
        PrintLine(a, Val(txtMyy.Text))
        PrintLine(a, Val(txtTorsion.Text))
        PrintLine(a, Val(txtFvv_X.Text))
        PrintLine(a, Val(txtFvv_Y.Text))
        PrintLine(a, Val(txtE5_L1.Text))
        PrintLine(a, Val(txtE5_L2.Text))
        PrintLine(a, Val(txtF10_Cb.Text))
        PrintLine(a, Val(txtF10_L.Text))
        ' The option handlers store the E5 case as a lower-case "a", "b" or "c", and it is written
        ' that way here.
        PrintLine(a, mE5_case)
        PrintLine(a, Val(mE5_IsShortlegConnection))
        PrintLine(a, mFy)
        ' The F10 restraint case must stay the last line, because FileRead reads it only when the
        ' file has not ended.
        PrintLine(a, mF10_LTBcase)

        FileClose(a)

    End Sub


    ''' <summary>
    ''' Reads a file in FileSave's layout. Setting text boxes and option buttons raises their change
    ''' handlers, so a load can run RecalculateAll many times before it finishes.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)
        Dim mystr As String
        Dim t_d As Double
        Dim t_bf As Double
        Dim t_tf As Double
        Dim cboSectionsIndex As Integer
        Dim lstSectionsSelectedIndex As Integer
        Dim a As Short

        a = FreeFile()
        ' FileOpen sits outside the Try, so a missing file raises before any field has changed,
        ' and the Finally does not run.
        FileOpen(a, fname, OpenMode.Input)
        Try
        mystr = LineInput(a)   ''# file name
        mystr = LineInput(a)   ''# code version            
        mystr = LineInput(a)   ''# units
        mUnits = mystr
        ' Any units text other than "US" selects the second units option.
        If mUnits = "US" Then
            optUnits_0.Checked = True
        Else
            optUnits_1.Checked = True
        End If
        mystr = LineInput(a)   ''# design method
        mDesignMethod = mystr
        If mDesignMethod = "LRFD" Then
            optDesignMethodLRFD.Checked = True
        Else
            optDesignMethodASD.Checked = True
        End If
        mystr = LineInput(a)   '' #IsUserSection
        mIsUserSection = Val(mystr)
        mystr = LineInput(a)   '' #mySection ID
        mSectionID = mystr

        ' The three section dimensions are held in locals and are applied only in the user-section
        ' branch at the end.
        mystr = LineInput(a)   ''# t_d
        t_d = Val(mystr)
        mystr = LineInput(a)   ''# t_bf
        t_bf = Val(mystr)
        mystr = LineInput(a)   ''# t_tf
        t_tf = Val(mystr)

        mystr = LineInput(a) '' cboSectionsIndex
        cboSectionsIndex = Val(mystr)

        mystr = LineInput(a) '' lstSectionsSelectedindex
        lstSectionsSelectedIndex = Val(mystr)

        mystr = LineInput(a)  '' Pax
        ' The stored text goes straight into the box, and that box's TextChanged handler parses it
        ' into its field.
        txtPax.Text = mystr

        mystr = LineInput(a)  '' mMxx
        txtMxx.Text = mystr

        mystr = LineInput(a)  '' mMyy
        txtMyy.Text = mystr

        mystr = LineInput(a)  '' torsional moment
        txtTorsion.Text = mystr

        mystr = LineInput(a)  '' fvv_x
        txtFvv_X.Text = mystr

        mystr = LineInput(a)  '' fvv_y
        txtFvv_Y.Text = mystr

        mystr = LineInput(a)  '' t_e5_L1
        txtE5_L1.Text = mystr

        mystr = LineInput(a)  '' t_e5_L2
        txtE5_L2.Text = mystr

        mystr = LineInput(a)  '' F10_b
        txtF10_Cb.Text = mystr

        mystr = LineInput(a)  '' F10_L
        txtF10_L.Text = mystr

        mystr = LineInput(a)  '' E5_case
        mE5_case = mystr

        mystr = LineInput(a)  '' E5_IsShortLegConn
        mE5_IsShortlegConnection = Val(mystr)

        mystr = LineInput(a)  ''  fy
        ' mFy gets the raw text and txtFy gets it back as text. Setting txtFy fires
        ' txtFy_TextChanged, which, unless initializing, marks Fy as user-entered and shows "n.a."
        ' as the grade.
        mFy = mystr
        txtFy.Text = CStr(mFy)

        '' Fy can be typed in or picked up from the optGrades
        '' The order is somewhat important since changing the Grade can change the Fy.
        Select Case mE5_case.ToUpper()
            ' FileSave writes the case in lower case, so ToUpper lets a saved "a" match "A". Any
            ' other value checks no option and leaves the current E5 choice unchanged.
            Case "A"
                optE5_a.Checked = True
            Case "B"
                optE5_b.Checked = True
            Case "C"
                optE5_other.Checked = True
        End Select
        ' Any non-zero stored value counts as a short-leg connection.
        If mE5_IsShortlegConnection Then
            chkE5_shortleg.Checked = True
        Else
            chkE5_shortleg.Checked = False
        End If
        ' The F10 restraint case comes last; a file saved before it was stored ends at fy.
        If Not EOF(a) Then
            ' The stored number 0, 1 or 2 checks C, M or N in turn, and any other number leaves
            ' all three unchecked.
            mystr = LineInput(a)  '' F10_LTBcase
            optF10_Rest_C.Checked = (Val(mystr) = 0)
            optF10_Rest_M.Checked = (Val(mystr) = 1)
            optF10_Rest_N.Checked = (Val(mystr) = 2)
        End If

        ' For a user section, the typed dimensions are put back on the user tab, and cmdRun_Click
        ' sets the user flag and recalculates. Otherwise the stored combo index is applied before
        ' the list index.
        If mIsUserSection Then
            ''  Set up using section information 
            TabControl1.SelectedIndex = 1
            txtUserData_0.Text = t_d
            txtUserData_1.Text = t_bf
            txtUserData_2.Text = t_tf
            cmdRun_Click()

        Else
            cboSection.SelectedIndex = cboSectionsIndex
            lstSections.SelectedIndex = lstSectionsSelectedIndex
        End If

        Finally
        ' The file number is closed even when a line is missing and LineInput throws, and the
        ' exception still reaches the caller.
        FileClose(a)
        End Try

    End Sub
    ''' <summary>
    ''' "CLEAR", in any letter case, empties the label and restores the control background colour;
    ''' Visible, Font and ForeColor are left as they were. Any other text is shown bold, white on
    ''' red.
    ''' </summary>
    Private Sub DisplayError(ByRef t As String)

        If UCase(t) = "CLEAR" Then
            lblError.BackColor = System.Drawing.SystemColors.Control
            lblError.Text = ""
        Else
            lblError.Visible = True
            lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            lblError.BackColor = Color.Red
            lblError.ForeColor = Color.White
            lblError.Text = t
        End If
    End Sub
    ''' <summary>
    ''' Works like DisplayError but uses regular weight, black on yellow, in the same lblError
    ''' label.
    ''' </summary>
    Private Sub DisplayWarning(ByRef t As String)

        If UCase(t) = "CLEAR" Then
            lblError.BackColor = System.Drawing.SystemColors.Control
            lblError.Text = ""
        Else
            lblError.Visible = True
            lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
            lblError.BackColor = Color.Yellow
            lblError.ForeColor = Color.Black
            lblError.Text = t
        End If
    End Sub
    Private Sub lstSections_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSections.SelectedIndexChanged

        If IsInitializing Then Exit Sub

        ' The index is recorded even when the selected item is blank. Only a non-empty item clears
        ' the user-section flag and reruns the design.
        mlstSectionsSelectedIndex = lstSections.SelectedIndex

        If lstSections.SelectedItem <> "" Then

            mIsUserSection = False

            RecalculateAll()
        End If


    End Sub


    Private Sub optUnits_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_0.CheckedChanged
        optUnits_Changed(0)
        optUnits_0.TabStop = False
    End Sub

    Private Sub optUnits_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_1.CheckedChanged
        optUnits_Changed(1)
        optUnits_1.TabStop = False
    End Sub
    ''' <summary>
    ''' Index 0 sets "US" and 1 sets "UK". Any other index leaves mUnits as it was but still redraws
    ''' for units and recalculates.
    ''' </summary>
    Private Sub optUnits_Changed(ByVal index As Short)

        ''# handle changing units
        If IsInitializing Then Exit Sub

        Select Case index
            Case 0
                mUnits = "US"
            Case 1
                mUnits = "UK"
        End Select

        SetScreenForUnits()

        RecalculateAll()

    End Sub
    ''' <summary>
    ''' Choosing a grade makes the grade the source of Fy: the user-Fy flag is cleared and lblSetFy
    ''' is disabled until txtFy is entered again.
    ''' </summary>
    Private Sub lstGrade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstGrade.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        lblSetFy.Enabled = False
        mIsUserFy = False
        mGrade = lstGrade.Text
        lblGrade.Text = mGrade
        RecalculateAll()


    End Sub

    Private Sub txtFy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.TextChanged
        If IsInitializing Then Exit Sub
        ''# this toggles the fy source
        mIsUserFy = True
        ' Every text change makes Fy user-entered, including the assignment made by FileRead. Text
        ' that is not a number gives an Fy of 0.
        mFy = Val(txtFy.Text)
        lblGrade.Text = "n.a."
        lblShowFy.Text = mFy
        RecalculateAll()
    End Sub

    Private Sub txtFy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Enter
        lblSetFy.Enabled = True

        General1.Got_focus_txt(txtFy)
    End Sub

    Private Sub txtFy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Leave
        General1.Lost_focus_txt(txtFy)

    End Sub
    Private Sub txtPax_Enter() Handles txtPax.Enter
        General1.Got_focus_txt(txtPax)
    End Sub

    Private Sub txtPax_Leave() Handles txtPax.Leave
        General1.Lost_focus_txt(txtPax)
    End Sub

    Private Sub txtPax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPax.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtPax_TextChanged() Handles txtPax.TextChanged
        ' Axial force and the two moments keep their sign. This handler has no IsInitializing
        ' test, so it also runs during initialization.
        mPax = Val(txtPax.Text)
        RecalculateAll()

    End Sub

    Private Sub txtMxx_Enter() Handles txtMxx.Enter
        General1.Got_focus_txt(txtMxx)
    End Sub

    Private Sub txtMxx_Leave() Handles txtMxx.Leave
        General1.Lost_focus_txt(txtMxx)
    End Sub

    Private Sub txtMxx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMxx.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtMxx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMxx.TextChanged
        mMxx = Val(txtMxx.Text)
        RecalculateAll()

    End Sub

    Private Sub txtMyy_Enter() Handles txtMyy.Enter
        General1.Got_focus_txt(txtMyy)
    End Sub

    Private Sub txtMyy_Leave() Handles txtMyy.Leave
        General1.Lost_focus_txt(txtMyy)
    End Sub

    Private Sub txtMyy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMyy.KeyPress
        General1.KeyPress_TAB(e)
    End Sub


    Private Sub txtMyy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyy.TextChanged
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
        ' Math.Abs drops the sign, so "-3.5" is stored as 3.5, and the direction of torsion has no
        ' effect.
        mMtorsion = Math.Abs(Val(txtTorsion.Text))
        RecalculateAll()
    End Sub

    Private Sub txtFvv_X_Enter() Handles txtFvv_X.Enter
        General1.Got_focus_txt(txtFvv_X)
    End Sub

    Private Sub txtFvv_X_Leave() Handles txtFvv_X.Leave
        General1.Lost_focus_txt(txtFvv_X)
    End Sub

    Private Sub txtFvv_X_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFvv_X.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtFvv_X_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFvv_X.TextChanged
        ' Shear is stored as a magnitude only, like torsion.
        mFvv_X = Math.Abs(Val(txtFvv_X.Text))
        RecalculateAll()

    End Sub

    Private Sub txtFvv_Y_Enter() Handles txtFvv_Y.Enter
        General1.Got_focus_txt(txtFvv_Y)
    End Sub

    Private Sub txtFvv_Y_Leave() Handles txtFvv_Y.Leave
        General1.Lost_focus_txt(txtFvv_Y)
    End Sub

    Private Sub txtFvv_Y_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFvv_Y.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtFvv_Y_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFvv_Y.TextChanged
        mFvv_Y = Math.Abs(Val(txtFvv_Y.Text))
        RecalculateAll()

    End Sub
    Private Sub optE5_a_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optE5_a.CheckedChanged
        ''F5(a)

        If optE5_a.Checked Then
            ' CheckedChanged also fires on the button that loses the check, so only the newly
            ' checked button sets the case. FileRead upper-cases this letter when it reads it
            ' back.
            mE5_case = "a"

            optE5_a.TabStop = False
            SetScreenForUnits()

            RecalculateAll()

        End If

    End Sub

    Private Sub optE5_b_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optE5_b.CheckedChanged
        ''F5(b)
        If optE5_b.Checked Then
            mE5_case = "b"
            optE5_b.TabStop = False
            SetScreenForUnits()
            RecalculateAll()

        End If
    End Sub

    Private Sub optE5_other_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optE5_other.CheckedChanged
        '' others
        If optE5_other.Checked Then
            mE5_case = "c"
            optE5_other.TabStop = False
            SetScreenForUnits()
            RecalculateAll()

        End If
    End Sub

    Private Sub chkE5_shortleg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkE5_shortleg.CheckedChanged
        If chkE5_shortleg.Checked Then
            ' The field simply follows the check box.
            mE5_IsShortlegConnection = True
        Else
            mE5_IsShortlegConnection = False
        End If
        RecalculateAll()

    End Sub

    Private Sub txtE5_L1_Enter() Handles txtE5_L1.Enter
        General1.Got_focus_txt(txtE5_L1)
    End Sub

    Private Sub txtE5_L1_Leave() Handles txtE5_L1.Leave
        General1.Lost_focus_txt(txtE5_L1)
    End Sub

    Private Sub txtE5_L1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE5_L1.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtE5_L1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE5_L1.TextChanged
        ' L1 and L2 are parsed separately, and each edit reruns the design.
        mE5_L1 = Val(txtE5_L1.Text)
        RecalculateAll()

    End Sub

    Private Sub txtE5_L2_Enter() Handles txtE5_L2.Enter
        General1.Got_focus_txt(txtE5_L2)
    End Sub

    Private Sub txtE5_L2_Leave() Handles txtE5_L2.Leave
        General1.Lost_focus_txt(txtE5_L2)
    End Sub

    Private Sub txtE5_L2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE5_L2.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtE5_L2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE5_L2.TextChanged
        mE5_L2 = Val(txtE5_L2.Text)
        RecalculateAll()

    End Sub

    ''' <summary>
    ''' Reads all three restraint buttons rather than relying on which one raised the event. C sets
    ''' case 0, hides the length input and sets mF10_L to 0. M or N set case 1 or 2, show the box
    ''' and read it; for example, N with "120" gives case 2 and a length of 120. If no button is
    ''' checked, the previous case is kept.
    ''' </summary>
    Private Sub F10_options()
        If IsInitializing Then Exit Sub

        If optF10_Rest_C.Checked Then
            mF10_LTBcase = 0
            lblF10_L.Visible = False
            txtF10_L.Visible = False
            mF10_L = 0
        Else
            If optF10_Rest_M.Checked Then
                mF10_LTBcase = 1
            End If
            If optF10_Rest_N.Checked Then
                mF10_LTBcase = 2
            End If
            lblF10_L.Visible = True
            txtF10_L.Visible = True
            mF10_L = Val(txtF10_L.Text)
        End If


        RecalculateAll()

    End Sub
    Private Sub optF10_Rest_C_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optF10_Rest_C.CheckedChanged
        ''F10(c)

        F10_options()
        ' A switch raises CheckedChanged on both the button losing the check and the one gaining
        ' it, so F10_options runs twice for each switch.
        optF10_Rest_C.TabStop = False

    End Sub

    Private Sub optF10_Rest_M_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optF10_Rest_M.CheckedChanged
        ''  (m)
        F10_options()
        optF10_Rest_M.TabStop = False

    End Sub

    Private Sub optF10_Rest_N_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optF10_Rest_N.CheckedChanged
        ''F10(d)

        F10_options()
        optF10_Rest_N.TabStop = False

    End Sub
    Private Sub txtF10_Cb_Enter() Handles txtF10_Cb.Enter
        General1.Got_focus_txt(txtF10_Cb)
    End Sub

    Private Sub txtF10_Cb_Leave() Handles txtF10_Cb.Leave
        General1.Lost_focus_txt(txtF10_Cb)
    End Sub

    Private Sub txtF10_Cb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF10_Cb.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtF10_Cb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtF10_Cb.TextChanged
        ' Cb is taken as typed; no range check is made here.
        mF10_Cb = Val(txtF10_Cb.Text)
        RecalculateAll()
    End Sub
    Private Sub txtF10_L_Enter() Handles txtF10_L.Enter
        General1.Got_focus_txt(txtF10_L)

    End Sub
    Private Sub txtF10_L_Leave() Handles txtF10_L.Leave
        General1.Lost_focus_txt(txtF10_L)

    End Sub
    Private Sub txtF10_L_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF10_L.KeyPress
        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtF10_L_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtF10_L.TextChanged
        ' This runs even while the box is hidden for case 0, so a typed length replaces the 0 that
        ' F10_options set.
        mF10_L = Val(txtF10_L.Text)
        RecalculateAll()

    End Sub
    Private Sub cmdRun_Click() Handles cmdRun.Click

        ' Used by the Run button and by FileRead. Selecting a list section later clears this flag
        ' again.
        mIsUserSection = True

        RecalculateAll()

    End Sub
End Class
End Namespace
