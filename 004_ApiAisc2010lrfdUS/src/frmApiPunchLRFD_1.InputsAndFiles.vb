' Keeps the form's fifteen numbered input boxes and its overlap boxes tied to member values, and
' saves and reloads those inputs as a plain text file. Each numbered box's TextChanged handler
' passes its index to txtInput_TextChanged. That method parses the text with Val into the matching
' member, turns the brace angle into radians, then redraws the geometry and recalculates, unless
' IsInitializing is set. SaveDataFile writes one value per line in a fixed order, and OpenDataFile
' reads them back in the same order into the boxes, so loading a file runs the same update path
' once per box. Option buttons and menu items set the joint type, units and output mode, then hand
' off to routines elsewhere in the class.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmApiPunchLRFD_1
    Inherits System.Windows.Forms.Form

	Private Sub txt_olap_L2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_olap_L2.Enter
		Call Got_focus_txt(txt_olap_L2)
	End Sub
	
	Private Sub txt_olap_L2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_olap_L2.Leave
		Call Lost_focus_txt(txt_olap_L2)
	End Sub
	
	''' <summary>
	''' Stores the overlap value on every edit but, unlike the numbered boxes, neither redraws nor
	''' recalculates, so its effect shows only after some later recalculation.
	''' </summary>
	Private Sub txt_olap_tw_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_olap_tw.TextChanged
		If IsInitializing Then Exit Sub
		' Val reads only the leading number, so "0.5 in" gives 0.5, and an empty or non-numeric
		' box gives 0 rather than raising an error.
		mOlap_tw = Val(txt_olap_tw.Text)
	End Sub
	
	Private Sub txt_olap_tw_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_olap_tw.Enter
		Call Got_focus_txt(txt_olap_tw)
	End Sub
	
	Private Sub txt_olap_tw_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_olap_tw.Leave
		Call Lost_focus_txt(txt_olap_tw)
	End Sub
	
	''' <summary>
	''' Shared by all fifteen numbered boxes, where the index 0 to 14 picks the member to update.
	''' Since Val turns blank or non-numeric text into 0, a cleared box stores zero and still
	''' triggers a redraw and recalculation.
	''' </summary>
	Private Sub txtInput_TextChanged(ByVal index As Short)
		If IsInitializing Then Exit Sub
		Select Case index
			Case 0
                ' CHORD DIAMETER 
				mChordD = Val(txtInput_0.Text)
			Case 1
                ' CHORD THICKNESS 
				mChordT = Val(txtInput_1.Text)
			Case 2
                ' CHORD YIELD 
				mChordFy = Val(txtInput_2.Text)
			Case 3
                ' CHORD ULTIMATE 
				mChordFut = Val(txtInput_3.Text)
			Case 4
                ' CHORD AXIAL LOAD 
				mChordAx = Val(txtInput_4.Text)
			Case 5
                ' CHORD In-plane LOAD 
				mChordMip = Val(txtInput_5.Text)
			Case 6
                ' CHORD Out-of-plane LOAD 
				mChordMop = Val(txtInput_6.Text)
			Case 7
                ' BRACE DIAMETER 
				mBraceD = Val(txtInput_7.Text)
			Case 8
                ' BRACE THICKNESS 
				mBraceT = Val(txtInput_8.Text)
			Case 9
                ' BRACE YIELD 
				mBraceFy = Val(txtInput_9.Text)
			Case 10
                ' BRACE AXIAL LOAD 
				mBraceAx = Val(txtInput_10.Text)
			Case 11
                ' BRACE In-plane LOAD 
				mBraceMip = Val(txtInput_11.Text)
			Case 12
                ' BRACE Out-of-plane LOAD 
				mBraceMop = Val(txtInput_12.Text)
			Case 13
                ' BRACE ANGLE (degrees)
				mTheta = Val(txtInput_13.Text)
				' Only the upper end is limited. Writing 90 back into the box raises TextChanged
				' again; that inner call parses 90, passes this test, converts and recalculates,
				' and then this outer call sets 90 again and converts it once.
				If mTheta > 90 Then
					txtInput_13.Text = 90
					mTheta = 90
				End If
				' After this line mTheta holds radians, while the box and the saved file keep
				' degrees. For example 45 becomes 3.14159 / 180 * 45, about 0.7854.
				mTheta = 3.14159 / 180 * mTheta
			Case 14
                ' GAP
				mGap = Val(txtInput_14.Text)
			' No handler in this class passes an index outside 0 to 14. If one did, the message
			' appears and the redraw and recalculation below still run with unchanged values.
			Case Else
				MsgBox("Fallthrough in txtInput_change")
		End Select
		' Runs on every accepted edit of any numbered box, drawing first and recalculating second.
		Call Draw_geometry(Pic_geom)
		Call Recalculate_All()
	End Sub

	
	
	''' <summary>
	''' Writes eighteen lines: the file's own path, a fixed header, the joint type, then the fifteen
	''' box texts in index order 0 to 14. OpenDataFile depends on exactly this order.
	''' </summary>
	Private Sub SaveDataFile(ByRef fname As String)
		Dim fnum As Short
		
		' FreeFile supplies a file number not currently in use.
		fnum = FreeFile
		' Output mode creates the file or overwrites an existing one.
		FileOpen(fnum, fname, OpenMode.Output)
		' The path is recorded as the first line. OpenDataFile reads it and discards it.
		PrintLine(fnum, fname)
        PrintLine(fnum, "API LRFD punch input")
        ' mJointType is written as stored: "K", "T/Y", "X" or "Xwith", the values reading recognises.
        PrintLine(fnum, mJointType)
		' The raw box text is written, not the parsed member, so text such as "abc" is saved as
		' typed and reloads as 0 through Val.
		PrintLine(fnum, txtInput_0.Text)
		PrintLine(fnum, txtInput_1.Text)
		PrintLine(fnum, txtInput_2.Text)
		PrintLine(fnum, txtInput_3.Text)
		PrintLine(fnum, txtInput_4.Text)
		PrintLine(fnum, txtInput_5.Text)
		PrintLine(fnum, txtInput_6.Text)
		PrintLine(fnum, txtInput_7.Text)
		PrintLine(fnum, txtInput_8.Text)
		PrintLine(fnum, txtInput_9.Text)
		PrintLine(fnum, txtInput_10.Text)
		PrintLine(fnum, txtInput_11.Text)
		PrintLine(fnum, txtInput_12.Text)
		PrintLine(fnum, txtInput_13.Text)
		PrintLine(fnum, txtInput_14.Text)
		
		FileClose(fnum)
	End Sub
	''' <summary>
	''' Reads the eighteen-line layout written by SaveDataFile strictly by position, so any extra or
	''' missing line shifts every later value into the wrong box.
	''' </summary>
	Private Sub OpenDataFile(ByRef fname As String)
		Dim fnum As Short
		Dim s As String
		
		fnum = FreeFile
		FileOpen(fnum, fname, OpenMode.Input)
		' Finally closes the file even when a read fails, for example when a file with fewer than
		' eighteen lines reaches its end part way. Boxes filled before the failure keep their new
		' text, and the error still reaches the caller.
		Try
        s = LineInput(fnum) ' file path 
        s = LineInput(fnum) ' ID 
        s = LineInput(fnum) ' joint type 
		' The joint type text is stored before any option button changes.
		mJointType = s
		
		' A string matching none of the four cases changes no button, so mJointType keeps that
		' unmatched text.
		Select Case mJointType
			Case "K"
				optJoint_K.Checked = True
			Case "T/Y"
				optJoint_TY.Checked = True
			Case "X"
				optJoint_Xwo.Checked = True
			Case "Xwith"
				optJoint_Xwith.Checked = True
		End Select
		
		s = LineInput(fnum)
		' Each assignment raises the box's TextChanged event. Unless IsInitializing is set, every
		' one of the fifteen reads reparses its value, redraws and recalculates, and an angle over
		' 90 is rewritten as 90 in its box.
		txtInput_0.Text = s
		
		s = LineInput(fnum)
		txtInput_1.Text = s
		
		s = LineInput(fnum)
		txtInput_2.Text = s
		
		s = LineInput(fnum)
		txtInput_3.Text = s
		
		s = LineInput(fnum)
		txtInput_4.Text = s
		
		s = LineInput(fnum)
		txtInput_5.Text = s
		
		s = LineInput(fnum)
		txtInput_6.Text = s
		
		s = LineInput(fnum)
		txtInput_7.Text = s
		
		s = LineInput(fnum)
		txtInput_8.Text = s
		
		s = LineInput(fnum)
		txtInput_9.Text = s
		
		s = LineInput(fnum)
		txtInput_10.Text = s
		
		s = LineInput(fnum)
		txtInput_11.Text = s
		
		s = LineInput(fnum)
		txtInput_12.Text = s
		
		s = LineInput(fnum)
		txtInput_13.Text = s
		
		s = LineInput(fnum)
		txtInput_14.Text = s
		
		Finally
		FileClose(fnum)
		End Try
		
	End Sub
	
	''' <summary>
	''' CheckedChanged fires both when a button gains the check and when it loses it. The number
	''' passed identifies the button, not its new state.
	''' </summary>
	Private Sub optJointSimple_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJointSimple.CheckedChanged
		Call optJointConfig(0)
	End Sub
	
	Private Sub optJointOverlapped_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJointOverlapped.CheckedChanged
		Call optJointConfig(1)
	End Sub
	
	''' <summary>
	''' The numbers 0 to 3 follow the K, T/Y, X-without and X-with buttons, the same order that
	''' OpenDataFile matches against the joint type strings.
	''' </summary>
	Private Sub optJoint_K_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_K.CheckedChanged
		Call optJoint_Click(0)
	End Sub
	
	Private Sub optJoint_TY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_TY.CheckedChanged
		Call optJoint_Click(1)
	End Sub
	
	Private Sub optJoint_Xwo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_Xwo.CheckedChanged
		Call optJoint_Click(2)
	End Sub
	
	Private Sub optJoint_Xwith_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_Xwith.CheckedChanged
		Call optJoint_Click(3)
	End Sub
	
	Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
		' Opens mHelpFile at its table of contents, with this form as the parent window.
		Help.ShowHelp((Me), mHelpFile, HelpNavigator.TableOfContents)
	End Sub
	
	Private Sub mnuHelpUTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpUTS.Click
		Call DisplayUTSHelp()
	End Sub
	
	Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
		Call DisplayAboutForm(Me, mAppName, mVersion, mVersionDate, mAppAboutMessage, mRegisteredUser)
	End Sub
	
	Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
		' The flag is set before PrintOutput is called, so it is already in place when that
		' routine runs. The preview handler below differs only in setting it to True.
		mIsPrintPreview = False
		Call PrintOutput()
		' The printer, preview and Word handlers all reset this label's text to "F" once their
		' output call returns.
		lblPrintingFromXchord.Text = "F"
	End Sub
	Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
		mIsPrintPreview = True
		Call PrintOutput()
		lblPrintingFromXchord.Text = "F"
	End Sub
	Private Sub mnuMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMSWord.Click
		ApiPunchLRFDprintOutputWord()
		lblPrintingFromXchord.Text = "F"
	End Sub
	Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        With dlgOpen
            .Title = "Open existing load data file"
            ' The filter accepts any file name, so the user may pick a file that is not in the
            ' saved layout.
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The chosen path goes to OpenFile rather than directly to OpenDataFile.
                OpenFile(.FileName)
            End If
        End With
	End Sub
	
	Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        With dlgSave
            .Title = "Save load data"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                SaveDataFile(.FileName)
                ' The path is added to the recent-files list only after SaveDataFile returns, so a
                ' failed write leaves the list unchanged.
                m_MruList.Add(.FileName)
            End If
        End With
		
	End Sub
	
	Private Sub txtInput_0_Enter() Handles txtInput_0.Enter
		Call Got_focus_txt(txtInput_0)
	End Sub
	
	Private Sub txtInput_0_Leave() Handles txtInput_0.Leave
		Call Lost_focus_txt(txtInput_0)
	End Sub
	
	Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
		' Every numbered box passes its key events to KeyPress_TAB in the same way, and each box
		' also routes Enter and Leave to the shared focus routines.
		Call KeyPress_TAB(e)
	End Sub
	
	''' <summary>
	''' Each per-box TextChanged handler only forwards its own fixed index, so a new input box needs
	''' both a handler like this and a matching case in txtInput_TextChanged.
	''' </summary>
	Private Sub txtInput_0_TextChanged() Handles txtInput_0.TextChanged
        ' CHORD DIAMETER 
		Call txtInput_TextChanged(0)
	End Sub
	
	Private Sub txtInput_1_Enter() Handles txtInput_1.Enter
		Call Got_focus_txt(txtInput_1)
	End Sub
	
	Private Sub txtInput_1_Leave() Handles txtInput_1.Leave
		Call Lost_focus_txt(txtInput_1)
	End Sub
	
	Private Sub txtInput_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_1_TextChanged() Handles txtInput_1.TextChanged
        ' CHORD THICKNESS 
		Call txtInput_TextChanged(1)
	End Sub
	
	Private Sub txtInput_2_Enter() Handles txtInput_2.Enter
		Call Got_focus_txt(txtInput_2)
	End Sub
	
	Private Sub txtInput_2_Leave() Handles txtInput_2.Leave
		Call Lost_focus_txt(txtInput_2)
	End Sub
	
	Private Sub txtInput_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_2_TextChanged() Handles txtInput_2.TextChanged
        ' CHORD YIELD 
		Call txtInput_TextChanged(2)
	End Sub
	
	Private Sub txtInput_3_Enter() Handles txtInput_3.Enter
		Call Got_focus_txt(txtInput_3)
	End Sub
	
	Private Sub txtInput_3_Leave() Handles txtInput_3.Leave
		Call Lost_focus_txt(txtInput_3)
	End Sub
	
	Private Sub txtInput_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
		Call KeyPress_TAB(e)
	End Sub

    Private Sub txtInput_3_TextChanged() Handles txtInput_3.TextChanged
        ' CHORD ULTIMATE STRENGTH
        Call txtInput_TextChanged(3)
    End Sub

	Private Sub txtInput_4_Enter() Handles txtInput_4.Enter
		Call Got_focus_txt(txtInput_4)
	End Sub
	
	Private Sub txtInput_4_Leave() Handles txtInput_4.Leave
		Call Lost_focus_txt(txtInput_4)
	End Sub
	
	Private Sub txtInput_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_4_TextChanged() Handles txtInput_4.TextChanged
        ' CHORD AXIAL LOAD 
		Call txtInput_TextChanged(4)
	End Sub
	
	Private Sub txtInput_5_Enter() Handles txtInput_5.Enter
		Call Got_focus_txt(txtInput_5)
	End Sub
	
	Private Sub txtInput_5_Leave() Handles txtInput_5.Leave
		Call Lost_focus_txt(txtInput_5)
	End Sub
	
	Private Sub txtInput_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_5_TextChanged() Handles txtInput_5.TextChanged
        ' CHORD In-plane LOAD 
		Call txtInput_TextChanged(5)
	End Sub
	
	Private Sub txtInput_6_Enter() Handles txtInput_6.Enter
		Call Got_focus_txt(txtInput_6)
	End Sub
	
	Private Sub txtInput_6_Leave() Handles txtInput_6.Leave
		Call Lost_focus_txt(txtInput_6)
	End Sub
	
	Private Sub txtInput_6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_6_TextChanged() Handles txtInput_6.TextChanged
        ' CHORD Out-of-plane LOAD 
		Call txtInput_TextChanged(6)
	End Sub
	
	Private Sub txtInput_7_Enter() Handles txtInput_7.Enter
		Call Got_focus_txt(txtInput_7)
	End Sub
	
	Private Sub txtInput_7_Leave() Handles txtInput_7.Leave
		Call Lost_focus_txt(txtInput_7)
	End Sub
	
	Private Sub txtInput_7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_7_TextChanged() Handles txtInput_7.TextChanged
        ' BRACE DIAMETER 
		Call txtInput_TextChanged(7)
	End Sub
	
	Private Sub txtInput_8_Enter() Handles txtInput_8.Enter
		Call Got_focus_txt(txtInput_8)
	End Sub
	
	Private Sub txtInput_8_Leave() Handles txtInput_8.Leave
		Call Lost_focus_txt(txtInput_8)
	End Sub
	
	Private Sub txtInput_8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_8_TextChanged() Handles txtInput_8.TextChanged
        ' BRACE THICKNESS 
		Call txtInput_TextChanged(8)
	End Sub
	
	Private Sub txtInput_9_Enter() Handles txtInput_9.Enter
		Call Got_focus_txt(txtInput_9)
	End Sub
	
	Private Sub txtInput_9_Leave() Handles txtInput_9.Leave
		Call Lost_focus_txt(txtInput_9)
	End Sub
	
	Private Sub txtInput_9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_9_TextChanged() Handles txtInput_9.TextChanged
        ' BRACE YIELD 
		Call txtInput_TextChanged(9)
	End Sub
	
	Private Sub txtInput_10_Enter() Handles txtInput_10.Enter
		Call Got_focus_txt(txtInput_10)
	End Sub
	
	Private Sub txtInput_10_Leave() Handles txtInput_10.Leave
		Call Lost_focus_txt(txtInput_10)
	End Sub
	
	Private Sub txtInput_10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_10_TextChanged() Handles txtInput_10.TextChanged
        ' BRACE AXIAL LOAD 
		Call txtInput_TextChanged(10)
	End Sub
	
	Private Sub txtInput_11_Enter() Handles txtInput_11.Enter
		Call Got_focus_txt(txtInput_11)
	End Sub
	
	Private Sub txtInput_11_Leave() Handles txtInput_11.Leave
		Call Lost_focus_txt(txtInput_11)
	End Sub
	
	Private Sub txtInput_11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_11.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_11_TextChanged() Handles txtInput_11.TextChanged
        ' BRACE In-plane LOAD 
		Call txtInput_TextChanged(11)
	End Sub
	
	Private Sub txtInput_12_Enter() Handles txtInput_12.Enter
		Call Got_focus_txt(txtInput_12)
	End Sub
	
	Private Sub txtInput_12_Leave() Handles txtInput_12.Leave
		Call Lost_focus_txt(txtInput_12)
	End Sub
	
	Private Sub txtInput_12_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_12.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_12_TextChanged() Handles txtInput_12.TextChanged
        ' BRACE Out-of-plane LOAD 
		Call txtInput_TextChanged(12)
	End Sub
	
	Private Sub txtInput_13_Enter() Handles txtInput_13.Enter
		Call Got_focus_txt(txtInput_13)
	End Sub
	
	Private Sub txtInput_13_Leave() Handles txtInput_13.Leave
		Call Lost_focus_txt(txtInput_13)
	End Sub
	
	Private Sub txtInput_13_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_13.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_13_TextChanged() Handles txtInput_13.TextChanged
        ' BRACE ANGLE (degrees)
		Call txtInput_TextChanged(13)
	End Sub
	
	Private Sub txtInput_14_Enter() Handles txtInput_14.Enter
		Call Got_focus_txt(txtInput_14)
	End Sub
	
	Private Sub txtInput_14_Leave() Handles txtInput_14.Leave
		Call Lost_focus_txt(txtInput_14)
	End Sub
	
	Private Sub txtInput_14_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_14.KeyPress
		Call KeyPress_TAB(e)
	End Sub
	
	Private Sub txtInput_14_TextChanged() Handles txtInput_14.TextChanged
        ' GAP
		Call txtInput_TextChanged(14)
	End Sub
	
	Private Sub optUnits_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_0.CheckedChanged
        ' mUnits is set before SetUpScreenForUnits and Recalculate_All, so both see the new units.
        ' The stored input values are not converted here.
        mUnits = "US"
		SetUpScreenForUnits()
		Recalculate_All()
	End Sub
	
	Private Sub optUnits_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_1.CheckedChanged
		
		' Follows the same order as the US handler, so the screen setup and the recalculation both
		' run with "UK" already stored.
		mUnits = "UK"
		
		SetUpScreenForUnits()
		Recalculate_All()
	End Sub
End Class
