Option Strict Off
Option Explicit On
Imports System.IO

' The input handlers, data file, menus, print and Word report of the 2000 form, as in the
' 1993 form it was made from (frmApiPunchWSD_1993.FilesAndUnits.vb and .Printing.vb).
Partial Friend Class frmApiPunchWSD_2000
	Inherits System.Windows.Forms.Form

	Private Sub optJoint_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optJoint_3.CheckedChanged
		If eventSender.Checked Then
			Call optJoint_Click(3)
		End If
	End Sub
	
	Private Sub optJointconfig_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optJointconfig_0.CheckedChanged
		If eventSender.Checked Then
			Call optJointConfig_Click(0)
		End If
	End Sub
	
	Private Sub optJointconfig_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optJointconfig_1.CheckedChanged
		If eventSender.Checked Then
			Call optJointConfig_Click(1)
		End If
	End Sub
	

	Private Sub optUnitsSI_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUnitsSI.CheckedChanged
		If eventSender.Checked Then
			' SI passes index 1 and US index 0 to optUnits_Click.
			Call optUnits_Click(1)
		End If
	End Sub
	
	Private Sub optUnitsUS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUnitsUS.CheckedChanged
		If eventSender.Checked Then
			Call optUnits_Click(0)
		End If
	End Sub
	
	''' <summary>
	''' This box stores nothing here. It only triggers a recalculation.
	''' </summary>
	Private Sub txt_chord_A_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_chord_A.TextChanged
		Call Recalculate_All()
	End Sub
	
	''' <summary>
	''' Overlap edits recalculate but do not redraw the geometry, unlike the txtInput boxes.
	''' </summary>
	Private Sub txt_olap_L1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_olap_L1.TextChanged
		mOverlapL1 = Val(txt_olap_L1.Text)
		Call Recalculate_All()
	End Sub
	
	Private Sub txt_olap_L2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_olap_L2.TextChanged
		mOverlapL2 = Val(txt_olap_L2.Text)
		Call Recalculate_All()
	End Sub
	
	
	''' <summary>
	''' Index matches the numeric suffix of the txtInput box that changed. Val gives 0 for blank or
	''' non-numeric text and reads only the leading number, e.g. "12abc" gives 12, so a half-typed
	''' entry is used as it stands.
	''' </summary>
	Private Sub txtInput_Change(ByRef Index As Short)
		Select Case Index
			Case 0
				mChordD = Val(txtInput_0.Text)
			Case 1
				mChordT = Val(txtInput_1.Text)
			Case 2
				mChordFy = Val(txtInput_2.Text)
			Case 3
				mChordFut = Val(txtInput_3.Text)
			Case 4
				mChordAx = Val(txtInput_4.Text)
			Case 5
				mChordMip = Val(txtInput_5.Text)
			Case 6
				mChordMop = Val(txtInput_6.Text)
			Case 7
				mBraceD = Val(txtInput_7.Text)
			Case 8
				mBraceT = Val(txtInput_8.Text)
			Case 9
				mBraceFy = Val(txtInput_9.Text)
			Case 10
				mBraceAx = Val(txtInput_10.Text)
			Case 11
				mBraceMip = Val(txtInput_11.Text)
			Case 12
				mBraceMop = Val(txtInput_12.Text)
			Case 13
				mTheta = Val(txtInput_13.Text)
                ' Angles above 90 degrees are capped at 90 before the conversion, and the box is
                ' rewritten to show the capped value.
                If mTheta > 90.0# Then
                    txtInput_13.Text = 90
                    mTheta = 90.0#
                End If
                ' mTheta is held in radians from here on, e.g. 30 degrees becomes 30 × 3.14159265
                ' / 180 = 0.5236. SaveDataFile divides by the same mPi, so the file gets back the
                ' degrees typed, give or take floating rounding.
                mTheta = (mPi / 180.0#) * mTheta
			Case 14
				mGap = Val(txtInput_14.Text)
			Case 15
				mAllow_SF = Val(txtInput_15.Text)
			Case Else
				MsgBox("Fallthrough in txtInput_change")
		End Select
		
		'redraw the picture
		Call Draw_geometry(Pic_geom)
		
		' redo the calculations. This will insure the final results are up to date.
		Call Recalculate_All()
		
	End Sub
	
	''' <summary>
	''' The file is added to the list only after OpenDataFile returns. If reading throws, the list
	''' is left unchanged.
	''' </summary>
	Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
		Call OpenDataFile(file_name)
		m_MruList.Add(file_name)
	End Sub
	
	Private Sub SaveDataFile(ByRef fname As String)
		Dim fnum As Short
		
		' FreeFile returns the next unused file number, so this handle cannot collide with another
		' open file.
		fnum = FreeFile()
		' OpenMode.Output replaces any existing file of that name.
		FileOpen(fnum, fname, OpenMode.Output)
		' File layout: the path it was saved to, a header line, the joint type, then sixteen
		' values in txtInput index order 0 to 15. OpenDataFile reads them back by position, so the
		' two lists must change together.
		PrintLine(fnum, fname)
		PrintLine(fnum, "API WSD punch input")
		PrintLine(fnum, mJointType)
		' Values go out as typed, in the units shown on screen, because each field holds Val of
		' its box text with no conversion factor applied.
		PrintLine(fnum, mChordD)
		PrintLine(fnum, mChordT)
		PrintLine(fnum, mChordFy)
		PrintLine(fnum, mChordFut)
		PrintLine(fnum, mChordAx)
		PrintLine(fnum, mChordMip)
		PrintLine(fnum, mChordMop)
		PrintLine(fnum, mBraceD)
		PrintLine(fnum, mBraceT)
		PrintLine(fnum, mBraceFy)
		PrintLine(fnum, mBraceAx)
		PrintLine(fnum, mBraceMip)
		PrintLine(fnum, mBraceMop)
        ' Written in degrees so the line can go straight back into txtInput_13 on open, where it
        ' is converted again.
        PrintLine(fnum, mTheta * 180.0# / mPi)
		PrintLine(fnum, mGap)
		PrintLine(fnum, mAllow_SF)
		FileClose(fnum)
		
	End Sub
	
	Private Sub OpenDataFile(ByRef fname As String)
		Dim fnum As Short
		Dim pc As String
		fnum = FreeFile()
		FileOpen(fnum, fname, OpenMode.Input)
		
		' The first two lines, path and header, are read and thrown away without any check. The
		' third holds the joint type.
		pc = LineInput(fnum)
		pc = LineInput(fnum)
		pc = LineInput(fnum)
		mJointType = pc
		
		' Only these four strings select a joint button. Any other value is still kept in
		' mJointType, but the buttons are left as they were.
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
		
		
		' Each assignment raises TextChanged, which stores the field, redraws and recalculates.
		' Until the last line is read, the results mix new values with the old ones.
		pc = LineInput(fnum)
		txtInput_0.Text = pc
		pc = LineInput(fnum)
		txtInput_1.Text = pc
		pc = LineInput(fnum)
		txtInput_2.Text = pc
		pc = LineInput(fnum)
		txtInput_3.Text = pc
		pc = LineInput(fnum)
		txtInput_4.Text = pc
		pc = LineInput(fnum)
		txtInput_5.Text = pc
		pc = LineInput(fnum)
		txtInput_6.Text = pc
		pc = LineInput(fnum)
		txtInput_7.Text = pc
		pc = LineInput(fnum)
		txtInput_8.Text = pc
		pc = LineInput(fnum)
		txtInput_9.Text = pc
		pc = LineInput(fnum)
		txtInput_10.Text = pc
		pc = LineInput(fnum)
		txtInput_11.Text = pc
		pc = LineInput(fnum)
		txtInput_12.Text = pc
		pc = LineInput(fnum)
		' The file holds degrees here. The TextChanged path applies the 90 degree cap and the
		' radian conversion.
		txtInput_13.Text = pc
		pc = LineInput(fnum)
		txtInput_14.Text = pc
		pc = LineInput(fnum)
		txtInput_15.Text = pc
		
		FileClose(fnum)
		
	End Sub
	
	
	''' <summary>
	''' Any mUnits other than "US" gets the SI labels and factors.
	''' </summary>
	Private Sub SetUpScreenForUnits()
		Select Case mUnits
			Case "US"
				lblUnits_0.Text = "Dimensions are inch"
				lblUnits_1.Text = "Units are inch, ksi"
				lblUnits_2.Text = "Loads are kip, kip-inch. compression is +ve"
				
				mcvL = 1.0#
				mcvA = 1.0#
				mcvP = 1.0#
				mcvF = 1.0#
				mcvM = 1.0#
			Case Else
				lblUnits_0.Text = "Dimensions are mm"
				lblUnits_1.Text = "Units are mm, MPa"
				lblUnits_2.Text = "Loads are kN, kNm. compression is +ve"
				
				mcvL = 1.0#
				mcvA = 1.0#
				' With lengths in mm and stresses in MPa (N/mm²), loads are scaled to N and
				' moments to N·mm, e.g. 2.5 kNm × 1,000,000 = 2,500,000 N·mm. In US units every
				' factor is 1 because the inputs are already kip, inch and ksi.
				mcvP = 1000.0#
				mcvF = 1.0#
                mcvM = 1000000.0
		End Select
	End Sub
	
	Private Sub txtInput_0_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        KeyPress_TAB(e)
    End Sub

	Private Sub txtInput_1_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_2_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_3_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_4_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_5_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_6_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_7_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_8_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_9_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_10_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_11_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_11.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_12_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_12.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_13_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_13.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_14_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_14.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_15_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_15.KeyPress
        KeyPress_TAB(e)
    End Sub
	Private Sub txtInput_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.TextChanged
		Call txtInput_Change(0)
	End Sub
	
	Private Sub txtInput_0_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.Enter
		Call Got_focus_txt(txtInput_0)
	End Sub
	
	Private Sub txtInput_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.Leave
		Call Lost_focus_txt(txtInput_0)
	End Sub
	
	Private Sub txtInput_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.TextChanged
		Call txtInput_Change(1)
	End Sub
	
	Private Sub txtInput_1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.Enter
		Call Got_focus_txt(txtInput_1)
	End Sub
	
	Private Sub txtInput_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.Leave
		Call Lost_focus_txt(txtInput_1)
	End Sub
	
	Private Sub txtInput_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.TextChanged
		Call txtInput_Change(2)
	End Sub
	
	Private Sub txtInput_2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.Enter
		Call Got_focus_txt(txtInput_2)
	End Sub
	
	Private Sub txtInput_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.Leave
		Call Lost_focus_txt(txtInput_2)
	End Sub
	
	Private Sub txtInput_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.TextChanged
		Call txtInput_Change(3)
	End Sub
	
	Private Sub txtInput_3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.Enter
		Call Got_focus_txt(txtInput_3)
	End Sub
	
	Private Sub txtInput_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.Leave
		Call Lost_focus_txt(txtInput_3)
	End Sub
	
	Private Sub txtInput_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.TextChanged
		Call txtInput_Change(4)
	End Sub
	
	Private Sub txtInput_4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.Enter
		Call Got_focus_txt(txtInput_4)
	End Sub
	
	Private Sub txtInput_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.Leave
		Call Lost_focus_txt(txtInput_4)
	End Sub
	
	Private Sub txtInput_5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.TextChanged
		Call txtInput_Change(5)
	End Sub
	
	Private Sub txtInput_5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.Enter
		Call Got_focus_txt(txtInput_5)
	End Sub
	
	Private Sub txtInput_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.Leave
		Call Lost_focus_txt(txtInput_5)
	End Sub
	
	Private Sub txtInput_6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.TextChanged
		Call txtInput_Change(6)
	End Sub
	
	Private Sub txtInput_6_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.Enter
		Call Got_focus_txt(txtInput_6)
	End Sub
	
	Private Sub txtInput_6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.Leave
		Call Lost_focus_txt(txtInput_6)
	End Sub
	
	Private Sub txtInput_7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.TextChanged
		Call txtInput_Change(7)
	End Sub
	
	Private Sub txtInput_7_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.Enter
		Call Got_focus_txt(txtInput_7)
	End Sub
	
	Private Sub txtInput_7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.Leave
		Call Lost_focus_txt(txtInput_7)
	End Sub
	
	Private Sub txtInput_8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.TextChanged
		Call txtInput_Change(8)
	End Sub
	
	Private Sub txtInput_8_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.Enter
		Call Got_focus_txt(txtInput_8)
	End Sub
	
	Private Sub txtInput_8_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.Leave
		Call Lost_focus_txt(txtInput_8)
	End Sub
	
	Private Sub txtInput_9_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_9.TextChanged
		Call txtInput_Change(9)
	End Sub
	
	Private Sub txtInput_9_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_9.Enter
		Call Got_focus_txt(txtInput_9)
	End Sub
	
	Private Sub txtInput_9_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_9.Leave
		Call Lost_focus_txt(txtInput_9)
	End Sub
	
	Private Sub txtInput_10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.TextChanged
		Call txtInput_Change(10)
	End Sub
	
	Private Sub txtInput_10_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.Enter
		Call Got_focus_txt(txtInput_10)
	End Sub
	
	Private Sub txtInput_10_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.Leave
		Call Lost_focus_txt(txtInput_10)
	End Sub
	
	Private Sub txtInput_11_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.TextChanged
		Call txtInput_Change(11)
	End Sub
	
	Private Sub txtInput_11_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.Enter
		Call Got_focus_txt(txtInput_11)
	End Sub
	
	Private Sub txtInput_11_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.Leave
		Call Lost_focus_txt(txtInput_11)
	End Sub
	
	Private Sub txtInput_12_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.TextChanged
		Call txtInput_Change(12)
	End Sub
	
	Private Sub txtInput_12_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.Enter
		Call Got_focus_txt(txtInput_12)
	End Sub
	
	Private Sub txtInput_12_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.Leave
		Call Lost_focus_txt(txtInput_12)
	End Sub
	
	Private Sub txtInput_13_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_13.TextChanged
		Call txtInput_Change(13)
	End Sub
	
	Private Sub txtInput_13_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_13.Enter
		Call Got_focus_txt(txtInput_13)
	End Sub
	
	Private Sub txtInput_13_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_13.Leave
		Call Lost_focus_txt(txtInput_13)
	End Sub
	
	Private Sub txtInput_14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_14.TextChanged
		Call txtInput_Change(14)
	End Sub
	
	Private Sub txtInput_14_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_14.Enter
		Call Got_focus_txt(txtInput_14)
	End Sub
	
	Private Sub txtInput_14_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_14.Leave
		Call Lost_focus_txt(txtInput_14)
	End Sub
	
	Private Sub txtInput_15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.TextChanged
		Call txtInput_Change(15)
	End Sub
	
	Private Sub txtInput_15_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.Enter
		Call Got_focus_txt(txtInput_15)
	End Sub
	
	Private Sub txtInput_15_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.Leave
		Call Lost_focus_txt(txtInput_15)
	End Sub
	
	Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
		' The flag must be set before PrintOutput is called. It is the only difference between
		' printing and previewing.
		mIsPrintPreview = False
        PrintOutput()
	End Sub
	
	Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
		mIsPrintPreview = True
        PrintOutput()
	End Sub
	
	Private Sub mnuPrintMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintMSWord.Click
        APIpunchWSDPrintOutputWord()
    End Sub
	
	Private Sub mnuHelp_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_0.Click
	End Sub
	
	Private Sub mnuHelpProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpProg.Click
		Call DisplayThisScreenHelp()
	End Sub
	
	Private Sub mnuHelpUTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpUTS.Click
		Call DisplayUTSHelp()
	End Sub
	
	Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
		DisplayAboutForm(Me, mAppName, frmMain.AppVersion, frmMain.AppVersionDate, mAppAboutMessage, mRegisteredUser)
	End Sub
	
	Private Sub mnuFileOpen_Click() Handles mnuOpen.Click
  
        With dlgOpen
            .Title = "Open existing load data file"
            ' Any file can be chosen. OpenDataFile reads it purely by line position.
            .Filter = "All files (*.*)|*.*"
            
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                OpenDataFile(.FileName)
            End If
        End With
    End Sub
	
	Private Sub mnuFileSave_Click() Handles mnuSave.Click
        With dlgSave
			.Title = "Save load data"
			If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                SaveDataFile(.FileName)
                ' Added to the recent-files list only once the save has completed without an
                ' exception.
                m_MruList.Add(.FileName)
            End If
		End With
	End Sub
    ''' <summary>
    ''' PrintPage handler for PrintOutput: the calc sheet on one page, in the order of the Word
    ''' report (member data, joint geometry, Q factors, punching shear stresses, code check).
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Lineheight As Single
        Dim Units, Axialunits, Momentunits, Stressunits As String
        Dim Fonty, FontyB, FontyBU As Font
        Dim x As Single

        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            x = 155 + 25
        Else
            Exit Sub
        End If

        Dim w, width10 As Integer
        Dim c1, c2, c3, c4, c5, c6 As Single
        width10 = e.MarginBounds.Width / 10
        w = e.MarginBounds.X
        c1 = w + width10
        c2 = w + 2 * width10
        c3 = w + 3 * width10
        c4 = w + 4 * width10
        c5 = w + 5 * width10
        c6 = w + 6 * width10

        Fonty = New Font("Courier New", 10, FontStyle.Regular)
        FontyB = New Font("Courier New", 10, FontStyle.Bold)
        FontyBU = New Font("Courier New", 10, FontStyle.Underline Or FontStyle.Bold)
        Lineheight = Fonty.GetHeight(e.Graphics)

        If mUnits = "US" Then
            Units = "in" : Axialunits = "kip" : Momentunits = "kip-in" : Stressunits = "ksi"
        Else
            Units = "mm" : Axialunits = "kN" : Momentunits = "kNm" : Stressunits = "MPa"
        End If

        e.Graphics.DrawString(mAppName, FontyB, Brushes.Black, w, x)
        e.Graphics.DrawString("ver : " & mVersion, FontyB, Brushes.Black, c6, x)
        x += 2 * Lineheight
        e.Graphics.DrawString("Member data", FontyB, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Dia", Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString("t", Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString("Fy", Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("Pax", Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString("Mip", Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString("Mop", Fonty, Brushes.Black, c6, x)
        x += Lineheight
        e.Graphics.DrawString(Units, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(Units, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(Stressunits, Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(Axialunits, Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString(Momentunits, Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString(Momentunits, Fonty, Brushes.Black, c6, x)
        x += Lineheight
        e.Graphics.DrawString("Chord", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(mChordD, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(mChordT, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(mChordFy, Fonty, Brushes.Black, c3, x)
        ' As in the Word report, a user-set chord area leaves the chord load cells blank.
        If Not mUserSetA Then
            e.Graphics.DrawString(mChordAx, Fonty, Brushes.Black, c4, x)
            e.Graphics.DrawString(mChordMip, Fonty, Brushes.Black, c5, x)
            e.Graphics.DrawString(mChordMop, Fonty, Brushes.Black, c6, x)
        End If
        x += Lineheight
        e.Graphics.DrawString("Brace", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(mBraceD, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(mBraceT, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(mBraceFy, Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(mBraceAx, Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString(mBraceMip, Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString(mBraceMop, Fonty, Brushes.Black, c6, x)
        x += Lineheight
        e.Graphics.DrawString("Chord tensile strength, Futs = " & mChordFut & "   Fyc = " & Format(mChordFmin, "0.0"), Fonty, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Allowable stress factor = " & mAllow_SF, Fonty, Brushes.Black, w, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Joint geometry", FontyB, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("theta (deg) = " & Format(mTheta * 180 / mPi, "##0.0"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("gap = " & Format(mGap, "0.0"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("joint type = " & mJointType, Fonty, Brushes.Black, c5, x)
        x += Lineheight
        e.Graphics.DrawString("tau (t/T) = " & Format(mTau, "##0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("beta (d/D) = " & Format(mBeta, "##0.00"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("gamma (D/2T) = " & Format(mGamma, "##0.00"), Fonty, Brushes.Black, c5, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Q factors", FontyB, Brushes.Black, w, x)
        x += Lineheight
        If mChordTension And Not mUserSetA Then
            e.Graphics.DrawString("chord stress ratio  A = n.a., tension in chord", Fonty, Brushes.Black, w, x)
        Else
            e.Graphics.DrawString("chord stress ratio  A = " & Format(mChord_A, "##0.00"), Fonty, Brushes.Black, w, x)
            If mUserSetA Then e.Graphics.DrawString("(A has been set by user)", Fonty, Brushes.Black, c4, x)
        End If
        x += Lineheight
        e.Graphics.DrawString("Qq(Ax) = " & Format(mQqax, "##0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("Qq(ip) = " & Format(mQqip, "##0.00"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("Qq(op) = " & Format(mQqop, "##0.00"), Fonty, Brushes.Black, c5, x)
        x += Lineheight
        e.Graphics.DrawString("Qf(Ax) = " & Format(mQfax, "#0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("Qf(ip) = " & Format(mQfip, "#0.00"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("Qf(op) = " & Format(mQfop, "#0.00"), Fonty, Brushes.Black, c5, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Punching shear stresses (" & Stressunits & ")", FontyB, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Ax", Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString("ip", Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("op", Fonty, Brushes.Black, c4, x)
        x += Lineheight
        e.Graphics.DrawString("vp", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(Format(mvpAx, "##0.0"), Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(Format(mvpip, "##0.0"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(Format(mvpop, "##0.0"), Fonty, Brushes.Black, c4, x)
        x += Lineheight
        e.Graphics.DrawString("vpa", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(Format(mvpaAx, "##0.0"), Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(Format(mvpaip, "##0.0"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(Format(mvpaop, "##0.0"), Fonty, Brushes.Black, c4, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Code check results", FontyB, Brushes.Black, w, x)
        x += Lineheight
        Dim JointOK As Boolean
        If mOverlap = 0 Then
            e.Graphics.DrawString("eq (4.1-1)    = " & Format(mIR1, "#0.00"), Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("eq (4.3.1-3a) = " & Format(mIR2, "#0.00") & " + " & Format(mIR3, "#0.00") & " = " & Format(mIR2 + mIR3, "#0.00"), Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("eq (4.3.1-3b) = " & Format(mIR4, "#0.00") & " + " & Format(mIR5, "#0.00") & " = " & Format(mIR4 + mIR5, "#0.00"), Fonty, Brushes.Black, w, x)
            JointOK = mIR1 < 1.0 And (mIR2 + mIR3) < 1.0 And (mIR4 + mIR5) < 1.0
        Else
            e.Graphics.DrawString("Joint braces are overlapped: l1 = " & mOverlapL1 & "   l2 = " & mOverlapL2, Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("Perpendicular component of brace load = " & Format(mBraceAxPerp, "###0.0") & " " & Axialunits, Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("eq (4.3.2-1) allowable = " & Format(mOverlapAllowP, "###0.0") & " " & Axialunits & "   ratio = " & Format(mIR_Olap, "#0.00"), Fonty, Brushes.Black, w, x)
            JointOK = mIR_Olap < 1.0
        End If
        x += 2 * Lineheight
        If JointOK Then
            e.Graphics.DrawString(" Joint  O.K ", FontyBU, Brushes.Black, c5, x)
        Else
            e.Graphics.DrawString(" Joint  FAILS", FontyBU, Brushes.Black, c5, x)
        End If

        x += 2 * Lineheight
        e.Graphics.DrawString(Footer1, Fonty, Brushes.Black, w, x) : x += Lineheight
        e.Graphics.DrawString(Footer2, Fonty, Brushes.Black, w, x) : x += Lineheight
        e.Graphics.DrawString(Footer3, Fonty, Brushes.Black, w, x)
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' The same report typed into a new Word document: header, member data, Q factors, punching
    ''' shear stresses and the code check.
    ''' </summary>
    Public Sub APIpunchWSDPrintOutputWord()
        Dim result As Boolean
        Dim strfooter1 As String = ""
        Dim strfooter2 As String = ""
        Dim strfooter3 As String = ""
        Dim Stressunits As String

        mobjWord = CreateObject("Word.application", "")
        If Not (mobjWord Is Nothing) Then mobjWord.Visible = True
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, result, strfooter2, strfooter1, strfooter3, "")
        If result Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        End If

        If mUnits = "US" Then Stressunits = " ksi" Else Stressunits = " MPa"

        Dim objRan As Object = mobjWord.selection
        objRan.Paragraphs(1).tabstops.clearall()
        objRan.Font.Name = "arial"
        objRan.Font.Size = 10
        objRan.typetext(vbCrLf)
        objRan.typetext(mAppName & vbCrLf & vbCrLf)

        PrintDesignLoadsWord()
        PrintQfactorsWord()

        objRan.Font.Bold = True
        objRan.typetext("Punching shear stresses" & vbCrLf)
        objRan.Font.Bold = False
        objRan.typetext("vp  (Ax, ip, op) = " & Format(mvpAx, "##0.0") & ", " & Format(mvpip, "##0.0") & ", " & Format(mvpop, "##0.0") & Stressunits & vbCrLf)
        objRan.typetext("vpa (Ax, ip, op) = " & Format(mvpaAx, "##0.0") & ", " & Format(mvpaip, "##0.0") & ", " & Format(mvpaop, "##0.0") & Stressunits & vbCrLf & vbCrLf)

        PrintCodeCheckWord()

        objRan.typetext(vbCrLf & vbCrLf)
        objRan.typetext(strfooter2 & vbCrLf)
        objRan.typetext(strfooter1 & vbCrLf)
        objRan.typetext(strfooter3)
        objRan = Nothing
    End Sub

End Class
