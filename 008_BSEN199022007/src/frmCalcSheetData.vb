''' <summary>
''' Header-data dialog. The caller reads the properties and PrintCancelled after the dialog
''' returns.
''' </summary>
Public Class frmCalcSheetData
	Inherits System.Windows.Forms.Form
#Region "frmCalcSheetData"
	Public ReadOnly Property Company() As String
		Get
			Company = mCompany
		End Get
	End Property
	''' <summary>
	''' Project, Subject, title, JobNumber, Calcby and the three footnotes return fields that the
	''' control change handlers keep current, so the caller still gets the last edited text after
	''' the dialog has been dismissed.
	''' </summary>
	Public ReadOnly Property Project() As String
		Get
			Project = mProject
		End Get
	End Property
	Public ReadOnly Property Subject() As String
		Get
			Subject = mSubject

		End Get
	End Property
	Public ReadOnly Property title() As String
		Get
			title = mTitle
		End Get
	End Property
	Public ReadOnly Property JobNumber() As String
		Get
			JobNumber = mJobNo

		End Get
	End Property

	Public ReadOnly Property Calcby() As String
		Get

			Calcby = mCalcBy

		End Get
	End Property
	Public ReadOnly Property FootNote1() As String
		Get

			FootNote1 = mFootnote1

		End Get
	End Property
	Public ReadOnly Property FootNote2() As String
		Get

			FootNote2 = mFootnote2

		End Get
	End Property
	Public ReadOnly Property FootNote3() As String
		Get

			FootNote3 = mFootnote3

		End Get
	End Property


	''' <summary>
	''' Set True only by the Cancel button and False only by the Print button, so the caller can
	''' tell which of the two ended the dialog.
	''' </summary>
	Public ReadOnly Property PrintCancelled() As Boolean
		Get

			PrintCancelled = mPrintCancelled

		End Get
	End Property

#End Region
	Private mCompany As String
	Private mProject As String
	Private mSubject As String
	Private mTitle As String
	Private mJobNo As String
	Private mCalcBy As String
	Private mFootnote1 As String
	Private mFootnote2 As String
	Private mFootnote3 As String
	Private mPrintCancelled As Boolean
	''' <summary>
	''' Slots 1 to 5 hold a most-recent-first list of earlier entries, with slot 1 the newest; the
	''' loops in this class start at 1, so slot 0 is never filled or read.
	''' </summary>
	Private mSubjects(5) As String
	Private mProjects(5) As String

	''' <summary>
	''' Caps the project text at 48 characters: a longer value, for example 49 pasted characters,
	''' beeps and is cut to 48. Writing the cut text back fires this handler again, but the check
	''' then passes, so it does not loop.
	''' </summary>
	Private Sub cboProject_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboProject.TextChanged
		mProject = cboProject.Text
		If Len(mProject) > 48 Then
			Beep()

			mProject = Microsoft.VisualBasic.Left(mProject, 48)
			cboProject.Text = mProject
		End If
	End Sub

	''' <summary>
	''' Picking an item from the list copies its text straight into the field, without the length
	''' check.
	''' </summary>
	Private Sub cboProject_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboProject.SelectedIndexChanged
		mProject = cboProject.Text
	End Sub


	''' <summary>
	''' Highlights the combo with a fixed colour while it has focus; Leave puts the white background
	''' back.
	''' </summary>
	Private Sub cboProject_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboProject.Enter
		cboProject.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
	End Sub

	Private Sub cboProject_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboProject.Leave
		cboProject.BackColor = System.Drawing.Color.White
	End Sub


	''' <summary>
	''' Same truncation pattern as the project box, but with a 38-character limit.
	''' </summary>
	Private Sub cboSubject_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSubject.TextChanged

		mSubject = cboSubject.Text

		If Len(mSubject) > 38 Then
			Beep()

			mSubject = Microsoft.VisualBasic.Left(mSubject, 38)
			cboSubject.Text = mSubject
		End If
	End Sub

	Private Sub cboSubject_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSubject.SelectedIndexChanged
		mSubject = cboSubject.Text
	End Sub

	Private Sub cboSubject_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSubject.Enter
		cboSubject.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
	End Sub

	Private Sub cboSubject_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSubject.Leave
		cboSubject.BackColor = System.Drawing.Color.White
	End Sub


	''' <summary>
	''' Setting DialogResult on a modal form closes it, and the properties can still be read
	''' afterwards.
	''' </summary>
	Private Sub Cmd_cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_cancel.Click
		mPrintCancelled = True
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
	End Sub 'Cmd_cancel_Click
	''' <summary>
	''' Clearing a control's Text fires its TextChanged handler, so the matching fields are emptied
	''' as well.
	''' </summary>
	Private Sub cmd_clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_clear.Click
		txtin_1.Text = ""
		txtin_3.Text = ""
		txtin_4.Text = ""
		txtFootNote_1.Text = ""
		txtFootNote_2.Text = ""
		txtFootNote_3.Text = ""

		cboProject.Text = ""
		cboSubject.Text = ""

	End Sub 'cmd_clear_Click
	Private Sub Cmd_clear_footnotes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_clear_footnotes.Click

		txtFootNote_1.Text = ""
		txtFootNote_2.Text = ""
		txtFootNote_3.Text = ""
	End Sub 'Cmd_clear_footnotes_Click

	''' <summary>
	''' Stores the current header values under the EngineersToolkit/PrintData settings keys, where
	''' the Load handler reads them back next time.
	''' </summary>
	Private Sub cmd_print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_print.Click
		mPrintCancelled = False
		SaveSetting("EngineersToolkit", "PrintData", "Project", mProject)
		SaveSetting("EngineersToolkit", "PrintData", "JobNo", mJobNo)
		SaveSetting("EngineersToolkit", "PrintData", "Subject", mSubject)
		SaveSetting("EngineersToolkit", "PrintData", "Title", mTitle)
		SaveSetting("EngineersToolkit", "PrintData", "CalcBy", mCalcBy)
		SaveSetting("EngineersToolkit", "PrintData", "foot1", mFootnote1)
		SaveSetting("EngineersToolkit", "PrintData", "foot2", mFootnote2)
		SaveSetting("EngineersToolkit", "PrintData", "foot3", mFootnote3)
		' The recent-projects list must be updated before the loop below, so that the new entry is
		' written as Project1 and older ones move to Project2 to Project5.
		SaveString(mProjects, Trim(cboProject.Text))
		Dim i As Short
		For i = 1 To UBound(mProjects)
			SaveSetting("EngineersToolkit", "PrintData", "Project" & CStr(i), mProjects(i))
		Next 
		' Adds the subject to its own recent list, which the loop below then stores as Subject1 to
		' Subject5.
		SaveString(mSubjects, Trim(cboSubject.Text))
		For i = 1 To UBound(mProjects)
			SaveSetting("EngineersToolkit", "PrintData", "Subject" & CStr(i), mSubjects(i))
		Next 
		' Ended through DialogResult rather than closed, so the caller can still read the properties
		' after the dialog returns.
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		System.Windows.Forms.Application.DoEvents()
	End Sub 'cmd_print_Click

	''' <summary>
	''' Pushes txt onto the front of a five-slot recent list unless it is already there. For
	''' example, A,B,C,D,E plus F becomes F,A,B,C,D, and the oldest entry is dropped. A duplicate
	''' leaves the order unchanged, so a reused entry is not moved to the front.
	''' </summary>
	Private Sub SaveString(ByRef arr() As String, ByRef txt As String)

		If HaveArrayString(arr, txt) Then Exit Sub

		Dim i As Short
		i = 5

		' Copies from the top down (5←4, then 4←3, and so on down to 2←1) so that each value is
		' moved before it is overwritten.
		Do While i >= 2
			arr(i) = arr(i - 1)
			i = i - 1
		Loop 

		arr(1) = txt
	End Sub

	''' <summary>
	''' Linear, case-sensitive search of slots 1 to the upper bound. An empty txt counts as present
	''' when any slot is still empty, so SaveString does not store a blank entry until all five
	''' slots are filled.
	''' </summary>
	Private Function HaveArrayString(ByRef arr() As String, ByRef txt As String) As Boolean
		Dim i, ub As Short

		ub = UBound(arr)

		HaveArrayString = False
		For i = 1 To ub
			If txt = arr(i) Then
				HaveArrayString = True
				Exit For
			End If
		Next 

	End Function


	''' <summary>
	''' Loads the values saved by the last Print, using an empty string for any key that is not yet
	''' stored, and then shows them in the controls.
	''' </summary>
	Private Sub frmCalcSheetData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mProject = GetSetting("EngineersToolkit", "PrintData", "Project", "")
		mJobNo = GetSetting("EngineersToolkit", "PrintData", "JobNo", "")
		mSubject = GetSetting("EngineersToolkit", "PrintData", "Subject", "")
		mTitle = GetSetting("EngineersToolkit", "PrintData", "Title", "")
		mCalcBy = GetSetting("EngineersToolkit", "PrintData", "CalcBy", "")


		mFootnote1 = GetSetting("EngineersToolkit", "PrintData", "foot1", "")
		mFootnote2 = GetSetting("EngineersToolkit", "PrintData", "foot2", "")
		mFootnote3 = GetSetting("EngineersToolkit", "PrintData", "foot3", "")

		' The drop-down lists are filled before the combo text is set, and setting each control's
		' Text below fires its TextChanged handler. That handler writes the same value back to its
		' field and applies the length caps to stored text.
		GetSubjects()
		GetProjects()
		cboProject.Text = mProject

		txtin_1.Text = mJobNo
		cboSubject.Text = mSubject
		txtin_3.Text = mCalcBy
		txtin_4.Text = mTitle
		txtFootNote_1.Text = mFootnote1
		txtFootNote_2.Text = mFootnote2
		txtFootNote_3.Text = mFootnote3
	End Sub

	''' <summary>
	''' Reads Subject1 to Subject5, trims them, and adds only the non-empty ones to the drop-down,
	''' so it shows between zero and five items in most-recent-first order.
	''' </summary>
	Private Sub GetSubjects()
		Dim i As Short
		Dim s As String
		For i = 1 To 5
			s = GetSetting("EngineersToolkit", "PrintData", "Subject" & CStr(i), "")
			mSubjects(i) = Trim(s)
		Next 
		For i = 1 To UBound(mSubjects)
			If Len(mSubjects(i)) > 0 Then
				cboSubject.Items.Add((mSubjects(i)))
			End If
		Next 
	End Sub
	''' <summary>
	''' Same as GetSubjects, but for the Project1 to Project5 keys and the project combo.
	''' </summary>
	Private Sub GetProjects()
		Dim i As Short
		Dim s As String
		For i = 1 To 5
			s = GetSetting("EngineersToolkit", "PrintData", "Project" & CStr(i), "")
			mProjects(i) = Trim(s)
		Next 
		For i = 1 To UBound(mProjects)
			If Len(mProjects(i)) > 0 Then
				cboProject.Items.Add((mProjects(i)))
			End If
		Next 
	End Sub

	Private Sub txtin_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtin_1.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	''' <summary>
	''' Each text box copies its text into its field on every change, which keeps the properties
	''' current without a separate save step.
	''' </summary>
	Private Sub txtin_1_TextChanged() Handles txtin_1.TextChanged
		mJobNo = txtin_1.Text
	End Sub
	Private Sub txtin_1_Enter() Handles txtin_1.Enter
		General1.Got_focus_txt(Me.txtin_1)
	End Sub
	Private Sub txtin_1_Leave() Handles txtin_1.Leave
		General1.Lost_focus_txt(Me.txtin_1)
	End Sub

	Private Sub txtin_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtin_3.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	Private Sub txtin_3_TextChanged() Handles txtin_3.TextChanged
		mCalcBy = txtin_3.Text
	End Sub
	Private Sub txtin_3_Enter() Handles txtin_3.Enter
		General1.Got_focus_txt(Me.txtin_3)
	End Sub
	Private Sub txtin_3_Leave() Handles txtin_3.Leave
		General1.Lost_focus_txt(Me.txtin_3)
	End Sub

	Private Sub txtin_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtin_4.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	''' <summary>
	''' Title is capped at 70 characters by beeping, truncating and writing the text back, as the
	''' combo handlers do.
	''' </summary>
	Private Sub txtin_4_TextChanged() Handles txtin_4.TextChanged
		mTitle = txtin_4.Text
		If Len(mTitle) > 70 Then
			Beep()
			mTitle = Microsoft.VisualBasic.Left(mTitle, 70)
			txtin_4.Text = mTitle

		End If
	End Sub
	Private Sub txtin_4_Enter() Handles txtin_4.Enter
		General1.Got_focus_txt(Me.txtin_4)
	End Sub
	Private Sub txtin_4_Leave() Handles txtin_4.Leave
		General1.Lost_focus_txt(Me.txtin_4)
	End Sub

	Private Sub txtFootNote_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFootNote_1.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	''' <summary>
	''' Past 70 characters this handler beeps and sends a Tab keystroke to move focus onward. The
	''' text itself is not shortened, so the field keeps the full length.
	''' </summary>
	Private Sub txtFootNote_1_TextChanged() Handles txtFootNote_1.TextChanged
		mFootnote1 = txtFootNote_1.Text
		If Len(mFootnote1) > 70 Then
			Beep()
			SendKeys.Send("{TAB}")

		End If
	End Sub
	Private Sub txtFootNote_1_Enter() Handles txtFootNote_1.Enter
		General1.Got_focus_txt(Me.txtFootNote_1)
	End Sub
	Private Sub txtFootNote_1_Leave() Handles txtFootNote_1.Leave
		General1.Lost_focus_txt(Me.txtFootNote_1)
	End Sub

	Private Sub txtFootNote_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFootNote_2.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	''' <summary>
	''' Same over-70 behaviour as the first footnote: a beep plus a simulated Tab, with no
	''' truncation.
	''' </summary>
	Private Sub txtFootNote_2_TextChanged() Handles txtFootNote_2.TextChanged
		mFootnote2 = txtFootNote_2.Text
		If Len(mFootnote2) > 70 Then
			Beep()
			SendKeys.Send("{TAB}")

		End If
	End Sub
	Private Sub txtFootNote_2_Enter() Handles txtFootNote_2.Enter
		General1.Got_focus_txt(Me.txtFootNote_2)
	End Sub
	Private Sub txtFootNote_2_Leave() Handles txtFootNote_2.Leave
		General1.Lost_focus_txt(Me.txtFootNote_2)
	End Sub

	Private Sub txtFootNote_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFootNote_3.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	''' <summary>
	''' For the third footnote, going over 70 characters only beeps; focus stays in the box and the
	''' text is kept as typed.
	''' </summary>
	Private Sub txtFootNote_3_TextChanged() Handles txtFootNote_3.TextChanged
		mFootnote3 = txtFootNote_3.Text
		If Len(mFootnote3) > 70 Then
			Beep()
		End If
	End Sub
	Private Sub txtFootNote_3_Enter() Handles txtFootNote_3.Enter
		General1.Got_focus_txt(Me.txtFootNote_3)
	End Sub
	Private Sub txtFootNote_3_Leave() Handles txtFootNote_3.Leave
		General1.Lost_focus_txt(Me.txtFootNote_3)
	End Sub
End Class 'frmCalcSheetData
