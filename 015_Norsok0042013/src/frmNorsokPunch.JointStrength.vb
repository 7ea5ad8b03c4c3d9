' Computes a tubular joint's strength factors and its can-adjusted axial resistances, writing each
' step as a report line through AddCalcDetails, and handles the form's file, menu and input-box
' events. Both calculations read and write form-level fields shared with the rest of the partial
' class, such as mBeta, mGamma, mGap, the chord and brace sizes and mJointType, so those fields
' must be set before either one runs. Data files are plain text with one value per line.
' OpenDataFile reads the values back in the order SaveDataFile writes them and pushes each into an
' input box, whose TextChanged handler then calls InputData with the box's index. Choosing the K,
' T/Y or X option sets mJointType and calls Recalculate_All.
Option Strict Off
Option Explicit On

Partial Friend Class frmNorsokPunch
    Inherits System.Windows.Forms.Form

    ' module level variables

    ' inputs - Geometry

    ' inputs - Geometry

    ' geometry

    ' loads
    ' outputs

    ' Axial Resistance

    Private Sub c6_4_3_3_strength_Qu()
        ' calculates strength factor Qu, defined in Table 6-3

        Dim Qgap_max As Double
        Dim Qgap_min As Double
        Dim gBt As Double
        Dim tcoeff As Double
        Dim txt As String

        txt = "6.4.3.3 Strength factor Qu"
        AddCalcDetails (txt)
        txt = "Table 6-3"
        AddCalcDetails (txt)

        ' Qbeta is 1 up to beta 0.6 and rises above it; at 0.6 the formula gives 0.3/(0.6*0.5002)
        ' ≈ 0.9996, so the two branches nearly meet. Example: beta 0.8 gives 0.3/(0.8*0.3336) ≈
        ' 1.1241. Only the X compression factor uses it.
        If mBeta <= 0.6 Then
            _qBeta = 1.0
        Else
            _qBeta = 0.3 / (mBeta * (1 - 0.833 * mBeta))
        End If

        txt = "Qbeta = " & Format(_qBeta, "0.0000")
        AddCalcDetails (txt)

        'calculate Qgap
        gBt = mGap / mChordD
        ' tcoeff is the brace-to-chord thickness ratio times the yield-strength ratio, and it
        ' feeds only Qgap_min, the value used at the negative end of the g/D range.
        tcoeff = (mBraceT / mChordT) * mBraceFy / mChordFy

        ' Qgap_max works out g/D inline. The Max clamp holds it at 1 once 2.8*g/D exceeds 1 (g/D
        ' above about 0.357), where the cubed term turns negative. Example: g/D = 0.05 gives 1 +
        ' 0.2*0.86^3 ≈ 1.127.
        Qgap_max = System.Math.Max(1.0# + 0.2 * (1 - 2.8 * mGap / mChordD) ^ 3, 1.0#)
        ' Qgap_min grows with the square root of gamma; for example tcoeff 0.5 and gamma 16 give
        ' 0.13 + 0.65*0.5*4 = 1.43.
        Qgap_min = 0.13 + 0.65 * tcoeff * mGamma ^ 0.5
        ' At or beyond ±0.05 the end values are used as they are; inside the band, g/D and the two
        ' end points (-0.05, Qgap_min) and (0.05, Qgap_max) go to LinearInterp. Both values are
        ' computed for every joint type, though only the K branch below uses _qGap.
        If gBt >= 0.05 Then
            _qGap = Qgap_max
        ElseIf gBt <= -0.05 Then
            _qGap = Qgap_min
        Else
            _qGap = LinearInterp(-0.05, Qgap_min, 0.05, Qgap_max, gBt)
        End If

        txt = "Qg    gap = " & mGap
        AddCalcDetails (txt)
        txt = "g/D = " & Format(gBt, "0.000") & _
        "     Qg for g/T > 0.05 = " & Format(Qgap_max, "0.000") & _
        "     Qg for g/T < -0.05 = " & Format(Qgap_min, "0.000")
        AddCalcDetails (txt)
        txt = "Qg  =  " & Format(_qGap, "0.000")
        AddCalcDetails (txt)

        ' Only "K", "T/Y" and "X" produce factors. Any other string shows a message and leaves
        ' the factors as they were.
        Select Case mJointType
            Case "K"
                ' For K joints tension and compression share one factor. The Min caps 16 +
                ' 1.2*gamma at 40, reached at gamma 20; e.g. gamma 20 and beta 0.5 give 40*0.5^1.2
                ' ≈ 17.41, which is then multiplied by Qg.
                _utilisationTension = System.Math.Min(16.0# + 1.2 * mGamma, 40.0#) * mBeta ^ 1.2 * _qGap
                _utilisationCompression = System.Math.Min(16.0# + 1.2 * mGamma, 40.0#) * mBeta ^ 1.2 * _qGap
            Case "T/Y"
                ' T/Y tension is linear in beta. T/Y compression adds 2.8 to a beta^1.6 term whose
                ' coefficient is capped at 36 from gamma 20 upward.
                _utilisationTension = 30.0# * mBeta
                _utilisationCompression = 2.8 + System.Math.Min(20.0# + 0.8 * mGamma, 36.0#) * mBeta ^ 1.6
            Case "X"
                ' X tension raises gamma to a power that grows with beta squared; X compression is
                ' the only factor scaled by _qBeta.
                _utilisationTension = 6.4 * mGamma ^ (0.6 * mBeta ^ 2)
                _utilisationCompression = (2.8 + (12 + 0.1 * mGamma) * mBeta) * _qBeta
            Case Else
                MsgBox("Fall through in Qu, sub Calc_member_cap")
                Exit Sub
        End Select

        ' The in-plane and out-of-plane bending factors do not depend on joint type, but because
        ' Case Else exits first they are refreshed only for a recognised type.
        mQuip = (5 + 0.7 * mGamma) * mBeta ^ 1.2
        mQuop = 2.5 + (4.5 + 0.2 * mGamma) * mBeta ^ 2.6
        txt = "Qu T  =  " & Format(_utilisationTension, "0.000")
        AddCalcDetails (txt)
        txt = "Qu C  =  " & Format(_utilisationCompression, "0.000")
        AddCalcDetails (txt)
        txt = "Qu ip =  " & Format(mQuip, "0.000")
        AddCalcDetails (txt)
        txt = "Qu op =  " & Format(mQuop, "0.000") & vbCrLf
        AddCalcDetails (txt)


    End Sub

    ''' <summary>
    ''' Scales the basic axial resistances mNrd_T and mNrd_C in place by a can factor for T/Y and X
    ''' joints that have a chord can, and sets mCanFactor to 1 otherwise. Because the multiplication
    ''' overwrites the basic values, it must run after they are computed and only once per
    ''' recalculation, since a second call would apply the factor again.
    ''' </summary>
    Private Sub c6_4_3_5_XY_cans()

        Dim rfactor As Double
        Dim txt As String

        ' The joint type and can flag are logged for every joint type, before the type test.
        txt = "Joint type = " & mJointType
        AddCalcDetails (txt)
        txt = "Chord can = " & CStr(mHaveChordCan) & vbCrLf
        AddCalcDetails (txt)

        If (mJointType = "T/Y") Or (mJointType = "X") Then
            txt = "6.4.3.5 Design axial resistance for X & Y joints with cans"
            AddCalcDetails (txt)

            'display basic resistance
            txt = "Basic axial resistances"
            AddCalcDetails (txt)
            txt = "N.Rd (C) = " & Format(mNrd_C, "0.000")
            AddCalcDetails (txt)
            txt = "N.Rd (T) = " & Format(mNrd_T, "0.000")
            AddCalcDetails (txt)

            If (mHaveChordCan) Then

                ' r is the can length over a multiple of the chord diameter. The branches meet at
                ' beta 0.9, where (4*0.9-3)/1.5 = 0.4 = 1/2.5. Example: beta 0.8, Lc 1000 and D
                ' 800 give r = 1000/2000 = 0.5.
                If (mBeta <= 0.9) Then
                    rfactor = mChordCanL / (2.5 * mChordD)
                Else
                    rfactor = ((4 * mBeta - 3) * mChordCanL) / (1.5 * mChordD)
                End If

                ' With r capped at 1 the can factor below comes out as exactly 1, so a long enough
                ' can leaves the resistances unchanged.
                If (rfactor > 1.0) Then
                    txt = " r > 1. Let r = 1"
                    AddCalcDetails (txt)
                    rfactor = 1.0
                End If

                ' The factor blends 1 and the squared nominal-to-can thickness ratio by r.
                ' Continuing the example with Tn 20 and Tc 40: 0.5 + 0.5*0.25 = 0.625. mChordTcan
                ' must be non-zero here.
                mCanFactor = rfactor + (1 - rfactor) * (mChordTnom / mChordTcan) ^ 2
                txt = "r = " & Format(rfactor, "0.000") & "  Tn/Tc = " & Format(mChordTnom / mChordTcan, "0.00")
                AddCalcDetails (txt)
                txt = "Chord length Lc = " & mChordCanL
                AddCalcDetails (txt)
                txt = "Can factor = " & Format(mCanFactor, "0.000") & vbCrLf
                AddCalcDetails (txt)

                mNrd_T = mNrd_T * mCanFactor
                mNrd_C = mNrd_C * mCanFactor
                txt = "Can axial resistances (= Basic resistance * can factor)"
                AddCalcDetails (txt)
                txt = "N.Rd (C) = " & Format(mNrd_C, "0.000")
                AddCalcDetails (txt)
                txt = "N.Rd (T) = " & Format(mNrd_T, "0.000") & vbCrLf
                AddCalcDetails (txt)

            Else
                txt = "No can specified"
                AddCalcDetails (txt)
                ' Without a can the resistances keep their basic values and only the factor is
                ' reset.
                mCanFactor = 1.0
            End If
        Else
            ' K and any other type also get factor 1, with no section heading and no change to the
            ' resistances.
            mCanFactor = 1.0
        End If

    End Sub
    ''' <summary>
    ''' Writes one value per line: the file's own path, a fixed header, the joint type, seven chord
    ''' values, six brace values, the angle, the gap and the can length. OpenDataFile depends on
    ''' this exact order and count, so a new field must be added to both at the same position.
    ''' </summary>
    Private Sub SaveDataFile(ByRef fname As String)

        Dim local_file As Short

        ' FreeFile returns an unused file number for the Visual Basic file functions. Output mode
        ' replaces any existing content.
        local_file = FreeFile()
        FileOpen(local_file, fname, OpenMode.Output)
        PrintLine(local_file, fname)
        PrintLine(local_file, "NORSOK N-004 r3 2013 punch input")
        PrintLine(local_file, mJointType)

        PrintLine(local_file, mChordD)
        PrintLine(local_file, mChordTnom)
        PrintLine(local_file, mChordFy)
        PrintLine(local_file, mChordTcan)
        PrintLine(local_file, mChordAx)
        PrintLine(local_file, mChordMip)
        PrintLine(local_file, mChordMop)


        PrintLine(local_file, mBraceD)
        PrintLine(local_file, mBraceT)
        PrintLine(local_file, mBraceFy)
        PrintLine(local_file, mBraceAx)
        PrintLine(local_file, mBraceMip)
        PrintLine(local_file, mBraceMop)
        ' The angle is stored in degrees with one decimal rather than in the radians held by
        ' mTheta; e.g. mTheta = mPi/4 is written as 45.0.
        PrintLine(local_file, Format(mTheta * 180.0# / mPi, "0.0"))
        PrintLine(local_file, mGap)
        PrintLine(local_file, mChordCanL)

        FileClose(local_file)
        ' The title bar and recent-file list are updated only when every write has completed and
        ' the file is closed.
        Me.Text = mTitle & "  :: " & fname
        m_MruList.Add(fname)

    End Sub
    ''' <summary>
    ''' Choosing an entry in the recent-file list reopens it by the same path the Open menu uses.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenDataFile(file_name)
    End Sub
    ''' <summary>
    ''' Loads values into the controls rather than into the fields. Each TextChanged handler then
    ''' calls InputData with its box's index, so the fields are refreshed through the normal input
    ''' path.
    ''' </summary>
    Private Sub OpenDataFile(ByRef fname As String)
        Dim local_file As Short
        Dim str As String

        local_file = FreeFile()
        FileOpen(local_file, fname, OpenMode.Input)
        Try
        ' The first two lines, the saved path and the header, are read and discarded, so a moved
        ' or renamed file still loads. The third line is the joint type.
        str = LineInput(local_file)
        str = LineInput(local_file)
        str = LineInput(local_file)
        mJointType = str

        ' Checking a button raises its CheckedChanged handler, and for K, T/Y and X that writes
        ' mJointType and recalculates. Windows Forms raises it only when the state changes, so a
        ' button that is already checked triggers nothing. An unrecognised string checks no
        ' button. The optJoint_3 handler is empty, so both that string and "X with" stay in
        ' mJointType as read.
        Select Case mJointType
            Case "K"
                optJoint_0.Checked = True
            Case "T/Y"
                optJoint_1.Checked = True
            Case "X"
                optJoint_2.Checked = True
            Case "X with"
                optJoint_3.Checked = True
        End Select

        ' Values arrive in saved order, so the Nth value line goes to the box numbered N, from 0
        ' to 15. Box 13 therefore receives the angle in degrees. The names mix txtInput_ and
        ' InputBox, but the numbers follow that order.
        str = LineInput(local_file)
        txtInput_0.Text = str
        str = LineInput(local_file)
        txtInput_1.Text = str
        str = LineInput(local_file)
        InputBox2.Text = str
        str = LineInput(local_file)
        InputBox3.Text = str
        str = LineInput(local_file)
        txtInput_4.Text = str
        str = LineInput(local_file)
        txtInput_5.Text = str
        str = LineInput(local_file)
        txtInput_6.Text = str
        str = LineInput(local_file)
        InputBox7.Text = str
        str = LineInput(local_file)
        InputBox8.Text = str
        str = LineInput(local_file)
        InputBox9.Text = str
        str = LineInput(local_file)
        txtInput_10.Text = str
        str = LineInput(local_file)
        txtInput_11.Text = str
        str = LineInput(local_file)
        txtInput_12.Text = str
        str = LineInput(local_file)
        InputBox13.Text = str
        str = LineInput(local_file)
        InputBox14.Text = str
        str = LineInput(local_file)
        txtInput_15.Text = str

        Finally
            ' Closing in Finally frees the file number even when a short or malformed file makes
            ' LineInput throw. The exception still propagates, so the title and recent-file list
            ' are not updated after a failed load.
            FileClose(local_file)
        End Try
        Me.Text = mTitle & "  :: " & fname
        m_MruList.Add(fname)
    End Sub

    ''' <summary>
    ''' Each joint handler acts only when its button becomes checked, because unchecking the
    ''' previous button also raises CheckedChanged. That keeps each change to one call of
    ''' Recalculate_All.
    ''' </summary>
    Private Sub optJoint_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optJoint_0.CheckedChanged
        If optJoint_0.Checked Then
            mJointType = "K"
            Recalculate_All()
        End If
    End Sub

    Private Sub optJoint_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optJoint_1.CheckedChanged
        If optJoint_1.Checked Then
            mJointType = "T/Y"
            Recalculate_All()
        End If
    End Sub

    Private Sub optJoint_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optJoint_2.CheckedChanged
        If optJoint_2.Checked Then
            mJointType = "X"
            Recalculate_All()
        End If
    End Sub

    Private Sub optJoint_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optJoint_3.CheckedChanged

    End Sub
    Private Sub mnuFileOpen_Click() Handles mnuFileOpen.Click
        With dlgOpen
            .Title = "Open existing load data file"
            .Filter = "All files (*.*)|*.*"
            ' Cancelling the dialog leaves the form unchanged.
            If .ShowDialog() = DialogResult.OK Then OpenDataFile(.FileName)
        End With
    End Sub

    Private Sub mnuFileSave_Click() Handles mnuFileSave.Click
        ' save data
        With dlgSave
            .Title = "Save load data"
            If .ShowDialog() = DialogResult.OK Then SaveDataFile(.FileName)
        End With
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' frmMain.RegisteredUser, shown here, is set by Main at start-up.
        DisplayAboutForm(Me, frmMain.AppName, frmMain.AppVersion, frmMain.AppVersionDate, frmMain.AppAboutMessage, frmMain.RegisteredUser)
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' The print-preview handler below calls the same routine with True.
        PrintOutput(False)
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)
    End Sub

    Private Sub mnuPrintMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintMSWord.Click
        PrintOutputWord()
    End Sub

    ''' <summary>
    ''' All sixteen input boxes send their key presses to KeyPress_TAB, so key handling is the same
    ''' for each.
    ''' </summary>
    Private Sub txtInput_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InputBox2.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InputBox3.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InputBox7.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InputBox8.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InputBox9.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_11.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_12.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InputBox13.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InputBox14.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_15.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' Each box has the same three handlers: TextChanged passes its fixed index to InputData, while
    ''' Enter and Leave pass the box itself to Got_focus_txt and Lost_focus_txt. The indices match
    ''' the order in which OpenDataFile fills the boxes.
    ''' </summary>
    Private Sub txtInput_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.TextChanged
        InputData(0)
    End Sub
    Private Sub txtInput_0_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.Enter
        Got_focus_txt(txtInput_0)
    End Sub
    Private Sub txtInput_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.Leave
        Lost_focus_txt(txtInput_0)
    End Sub

    Private Sub txtInput_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.TextChanged
        InputData(1)
    End Sub
    Private Sub txtInput_1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.Enter
        Got_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.Leave
        Lost_focus_txt(txtInput_1)
    End Sub

    ''' <summary>
    ''' InputBox2 and the other InputBox controls are wired to handlers named txtInput_N, keeping
    ''' the same index N.
    ''' </summary>
    Private Sub txtInput_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox2.TextChanged
        InputData(2)
    End Sub
    Private Sub txtInput_2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox2.Enter
        Got_focus_txt(InputBox2)
    End Sub
    Private Sub txtInput_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox2.Leave
        Lost_focus_txt(InputBox2)
    End Sub

    Private Sub txtInput_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox3.TextChanged
        InputData(3)
    End Sub
    Private Sub txtInput_3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox3.Enter
        Got_focus_txt(InputBox3)
    End Sub
    Private Sub txtInput_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox3.Leave
        Lost_focus_txt(InputBox3)
    End Sub

    Private Sub txtInput_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.TextChanged
        InputData(4)
    End Sub
    Private Sub txtInput_4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.Enter
        Got_focus_txt(txtInput_4)
    End Sub
    Private Sub txtInput_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.Leave
        Lost_focus_txt(txtInput_4)
    End Sub

    Private Sub txtInput_5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.TextChanged
        InputData(5)
    End Sub
    Private Sub txtInput_5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.Enter
        Got_focus_txt(txtInput_5)
    End Sub
    Private Sub txtInput_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.Leave
        Lost_focus_txt(txtInput_5)
    End Sub

    Private Sub txtInput_6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.TextChanged
        InputData(6)
    End Sub
    Private Sub txtInput_6_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.Enter
        Got_focus_txt(txtInput_6)
    End Sub
    Private Sub txtInput_6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.Leave
        Lost_focus_txt(txtInput_6)
    End Sub

    Private Sub txtInput_7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox7.TextChanged
        InputData(7)
    End Sub
    Private Sub txtInput_7_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox7.Enter
        Got_focus_txt(InputBox7)
    End Sub
    Private Sub txtInput_7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox7.Leave
        Lost_focus_txt(InputBox7)
    End Sub

    Private Sub txtInput_8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox8.TextChanged
        InputData(8)
    End Sub
    Private Sub txtInput_8_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox8.Enter
        Got_focus_txt(InputBox8)
    End Sub
    Private Sub txtInput_8_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox8.Leave
        Lost_focus_txt(InputBox8)
    End Sub

    Private Sub txtInput_9_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox9.TextChanged
        InputData(9)
    End Sub
    Private Sub txtInput_9_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox9.Enter
        Got_focus_txt(InputBox9)
    End Sub
    Private Sub txtInput_9_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox9.Leave
        Lost_focus_txt(InputBox9)
    End Sub

    Private Sub txtInput_10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.TextChanged
        InputData(10)
    End Sub
    Private Sub txtInput_10_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.Enter
        Got_focus_txt(txtInput_10)
    End Sub
    Private Sub txtInput_10_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.Leave
        Lost_focus_txt(txtInput_10)
    End Sub

    Private Sub txtInput_11_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.TextChanged
        InputData(11)
    End Sub
    Private Sub txtInput_11_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.Enter
        Got_focus_txt(txtInput_11)
    End Sub
    Private Sub txtInput_11_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.Leave
        Lost_focus_txt(txtInput_11)
    End Sub

    Private Sub txtInput_12_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.TextChanged
        InputData(12)
    End Sub
    Private Sub txtInput_12_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.Enter
        Got_focus_txt(txtInput_12)
    End Sub
    Private Sub txtInput_12_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.Leave
        Lost_focus_txt(txtInput_12)
    End Sub

    Private Sub txtInput_13_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox13.TextChanged
        InputData(13)
    End Sub
    Private Sub txtInput_13_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox13.Enter
        Got_focus_txt(InputBox13)
    End Sub
    Private Sub txtInput_13_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox13.Leave
        Lost_focus_txt(InputBox13)
    End Sub

    Private Sub txtInput_14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox14.TextChanged
        InputData(14)
    End Sub
    Private Sub txtInput_14_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox14.Enter
        Got_focus_txt(InputBox14)
    End Sub
    Private Sub txtInput_14_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InputBox14.Leave
        Lost_focus_txt(InputBox14)
    End Sub

    Private Sub txtInput_15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.TextChanged
        InputData(15)
    End Sub
    Private Sub txtInput_15_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.Enter
        Got_focus_txt(txtInput_15)
    End Sub
    Private Sub txtInput_15_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.Leave
        Lost_focus_txt(txtInput_15)
    End Sub

    ''' <summary>
    ''' Shows fixed help text about the sign of the in-plane moment and changes no state.
    ''' </summary>
    Private Sub cmdHelp_Mip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp_Mip.Click

        Dim str As String
        str = "A +ve moment puts the joint footprint in compression." & vbCrLf
        str = str & "See 6.4.3.4." & vbCrLf
        str = str & "This only affects K joints." & vbCrLf
        MsgBox(str, MsgBoxStyle.Information, "HELP")

    End Sub

End Class
