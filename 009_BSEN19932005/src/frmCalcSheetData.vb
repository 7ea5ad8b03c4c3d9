' Collects the header and footnote text for a printed calculation sheet, such as project, subject,
' job number, title, author and three footnotes, and hands it to the caller through read-only
' properties once the dialog ends. On load, the last values are read from the PrintData settings
' section into private fields and copied into the controls. From then on, each control's
' TextChanged handler writes its text back into the matching field, applying a length limit.
' Pressing Print saves every field to settings. It also pushes the current project and subject
' onto five-entry recent lists that fill the two combo box drop-downs the next time the form
' loads.
Option Strict Off
Option Explicit On
Public Class frmCalcSheetData
    ''' <summary>
    ''' The backing fields always hold the latest control text, because each TextChanged or
    ''' SelectedIndexChanged handler copies the control into its field. The properties below simply
    ''' return these fields.
    ''' </summary>
    Private mCompany As String
    Private mProject As String
    Private mSubject As String
    Private mTitle As String
    Private mJobNo As String
    Private mCalcBy As String
    Private mFootnote1 As String
    Private mFootnote2 As String
    Private mFootnote3 As String
    ''' <summary>
    ''' This is False until a button sets it, so a caller that reads it before Print or Cancel is
    ''' pressed sees False.
    ''' </summary>
    Private mPrintCancelled As Boolean
    Public ReadOnly Property Company() As String
        Get
            Company = mCompany
        End Get
    End Property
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

    Public ReadOnly Property PrintCancelled() As Boolean
        Get
            PrintCancelled = mPrintCancelled
        End Get

    End Property

    Private Sub cboProject_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboProject.TextChanged
        ' Assigning the cut text back to Text raises this event again, now with 48 characters, so
        ' the limit branch does not run a second time. For example, pasting 50 characters gives
        ' one beep and keeps the first 48.
        mProject = cboProject.Text
        If Len(mProject) > 48 Then
            Beep()
            mProject = Strings.Left(mProject, 48)
            cboProject.Text = mProject
        End If
    End Sub
    Private Sub cboProject_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboProject.SelectedIndexChanged
        ' Picking an item from the list also updates the field here, in addition to any
        ' TextChanged that the selection raises.
        mProject = cboProject.Text
    End Sub
    Private Sub cboProject_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboProject.Enter
        ' The background is highlighted while the box has focus and set back to white in the Leave
        ' handler. The subject box below does the same.
        cboProject.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)

    End Sub
    Private Sub cboProject_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboProject.Leave
        cboProject.BackColor = System.Drawing.Color.White

    End Sub
    Private Sub cboSubject_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSubject.TextChanged
        mSubject = cboSubject.Text
        ' This is the same truncate-and-reassign pattern as the project box, with a limit of 38
        ' characters.
        If Len(mSubject) > 38 Then
            Beep()
            mSubject = Strings.Left(mSubject, 38)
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
    ''' Ends the dialog without closing it, for the same reason as Print; PrintCancelled stays True
    ''' until Print is pressed.
    ''' </summary>
    Private Sub Cmd_cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_cancel.Click
        mPrintCancelled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub cmd_clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_clear.Click
        ' Each assignment raises its control's TextChanged handler, which empties the matching
        ' field. Nothing is written to settings until Print is pressed.
        txtin_1.Text = ""
        txtin_3.Text = ""
        txtin_4.Text = ""
        txtFootNote_1.Text = ""
        txtFootNote_2.Text = ""
        txtFootNote_3.Text = ""
        cboProject.Text = ""
        cboSubject.Text = ""
    End Sub
    Private Sub Cmd_clear_footnotes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_clear_footnotes.Click
        txtFootNote_1.Text = ""
        txtFootNote_2.Text = ""
        txtFootNote_3.Text = ""
    End Sub

    Private Sub cmd_print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_print.Click
        ' The fields are saved exactly as they stand, untrimmed. They are read back into the same
        ' fields and controls by the Load handler.
        mPrintCancelled = False
        SaveSetting("EngineersToolkit", "PrintData", "Project", mProject)
        SaveSetting("EngineersToolkit", "PrintData", "JobNo", mJobNo)
        SaveSetting("EngineersToolkit", "PrintData", "Subject", mSubject)
        SaveSetting("EngineersToolkit", "PrintData", "Title", mTitle)
        SaveSetting("EngineersToolkit", "PrintData", "CalcBy", mCalcBy)
        SaveSetting("EngineersToolkit", "PrintData", "foot1", mFootnote1)
        SaveSetting("EngineersToolkit", "PrintData", "foot2", mFootnote2)
        SaveSetting("EngineersToolkit", "PrintData", "foot3", mFootnote3)
        'added for user data
        Call SaveString(mProjects, Trim(cboProject.Text))
        Dim iCounter As Short

        ' Slots 1 to 5 are written as Project1 to Project5, the same keys that GetProjects reads
        ' on the next load.
        For iCounter = 1 To UBound(mProjects)
            SaveSetting("EngineersToolkit", "PrintData", "Project" & CStr(iCounter), mProjects(iCounter))
        Next iCounter

        ' The subject list follows the same rules as the project list and is written to keys
        ' Subject1 to Subject5.
        Call SaveString(mSubjects, Trim(cboSubject.Text))
        For iCounter = 1 To UBound(mProjects)
            SaveSetting("EngineersToolkit", "PrintData", "Subject" & CStr(iCounter), mSubjects(iCounter))
        Next iCounter
        ' The dialog ends through DialogResult, not closed, so the caller can still read the
        ' properties and PrintCancelled afterwards.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' This lets pending window messages be processed right after the dialog result is set.
        System.Windows.Forms.Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Adds txt as the newest entry by shifting slots 1 to 4 down one place and overwriting slot 1,
    ''' so slot 5 is dropped. For example, with entries A, B, C, D, E and a new text F, the list
    ''' becomes F, A, B, C, D. If the text is already present, the list is left as it is, so an old
    ''' entry is not moved back to the top.
    ''' </summary>
    Private Sub SaveString(ByRef arr() As String, ByRef txt As String)
        Dim i As Short
        ' An empty txt matches any empty slot. In that case nothing is inserted while a slot is
        ' still blank.
        If Not HaveArrayString(arr, txt) Then
            For i = 5 To 2 Step -1
                arr(i) = arr(i - 1)
            Next i
            arr(1) = txt
        End If
    End Sub

    ''' <summary>
    ''' Searches slots 1 to UBound for an entry equal to txt and stops at the first match. Slot 0 is
    ''' never checked.
    ''' </summary>
    Private Function HaveArrayString(ByRef arr() As String, ByRef txt As String) As Boolean
        Dim I As Short
        Dim iMax As Integer
        iMax = UBound(arr)
        HaveArrayString = False
        For I = 1 To iMax
            If txt = arr(I) Then
                HaveArrayString = True
                Exit For
            End If
        Next I
    End Function

    Private Sub frmCalcSheetData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Each key defaults to an empty string when no setting has been stored yet, for example on
        ' the first run.
        mProject = GetSetting("EngineersToolkit", "PrintData", "Project", "")
        mJobNo = GetSetting("EngineersToolkit", "PrintData", "JobNo", "")
        mSubject = GetSetting("EngineersToolkit", "PrintData", "Subject", "")
        mTitle = GetSetting("EngineersToolkit", "PrintData", "Title", "")
        mCalcBy = GetSetting("EngineersToolkit", "PrintData", "CalcBy", "")
        mFootnote1 = GetSetting("EngineersToolkit", "PrintData", "foot1", "")
        mFootnote2 = GetSetting("EngineersToolkit", "PrintData", "foot2", "")
        mFootnote3 = GetSetting("EngineersToolkit", "PrintData", "foot3", "")
        ' The recent lists are loaded before the combo text is set below, so the drop-downs are
        ' already filled when the saved values are shown.
        Call GetSubjects()
        Call GetProjects()

        ' Setting each control's Text raises its TextChanged handler, which writes the same value
        ' back into the field. A stored value that is over a control's limit gets truncated there.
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
    ''' Only indexes 1 to 5 are used. Slot 1 holds the most recently added entry, and blank slots
    ''' are kept but not shown in the drop-down.
    ''' </summary>
    Private mSubjects(5) As String
    Private mProjects(5) As String

    Private Sub GetSubjects()
        Dim sKeyValue As String
        Dim iCounter As Short
        ' Values are trimmed as they are read, so an entry of only spaces becomes empty and is
        ' left out of the list below.
        For iCounter = 1 To 5
            sKeyValue = GetSetting("EngineersToolkit", "PrintData", "Subject" & CStr(iCounter), "")
            mSubjects(iCounter) = Trim(sKeyValue)
        Next iCounter

        For iCounter = 1 To UBound(mSubjects)
            If Len(mSubjects(iCounter)) > 0 Then
                cboSubject.Items.Add(mSubjects(iCounter))
            End If
        Next iCounter

    End Sub

    Private Sub GetProjects()
        Dim sKeyValue As String
        Dim iCounter As Short
        For iCounter = 1 To 5
            sKeyValue = GetSetting("EngineersToolkit", "PrintData", "Project" & CStr(iCounter), "")
            mProjects(iCounter) = Trim(sKeyValue)
        Next iCounter

        For iCounter = 1 To UBound(mProjects)
            If Len(mProjects(iCounter)) > 0 Then
                cboProject.Items.Add(mProjects(iCounter))
            End If
        Next iCounter

    End Sub


    Private Sub txtin_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtin_1.KeyPress
        ' Key handling, as well as the focus enter and leave handling below, is passed to General1
        ' in the same way for every text box on this form.
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtin_1_TextChanged() Handles txtin_1.TextChanged
        ' The job number has no length limit, unlike the title and footnotes.
        mJobNo = txtin_1.Text
    End Sub
    Private Sub txtin_1_Enter() Handles txtin_1.Enter
        General1.Got_focus_txt(txtin_1)


    End Sub
    Private Sub txtin_1_Leave() Handles txtin_1.Leave
        General1.Lost_focus_txt(txtin_1)
    End Sub
    Private Sub txtin_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtin_3.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtin_3_TextChanged() Handles txtin_3.TextChanged
        mCalcBy = txtin_3.Text
    End Sub
    Private Sub txtin_3_Enter() Handles txtin_3.Enter
        General1.Got_focus_txt(txtin_3)
    End Sub
    Private Sub txtin_3_Leave() Handles txtin_3.Leave
        General1.Lost_focus_txt(txtin_3)
    End Sub
    Private Sub txtin_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtin_4.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtin_4_TextChanged() Handles txtin_4.TextChanged
        mTitle = txtin_4.Text
        ' This is the same truncate-and-reassign pattern as the combo boxes, with a limit of 70
        ' characters.
        If Len(mTitle) > 70 Then
            Beep()
            mTitle = Strings.Left(mTitle, 70)
            txtin_4.Text = mTitle
        End If
    End Sub
    Private Sub txtin_4_Enter() Handles txtin_4.Enter
        General1.Got_focus_txt(txtin_4)
    End Sub

    Private Sub txtin_4_Leave() Handles txtin_4.Leave
        General1.Lost_focus_txt(txtin_4)
    End Sub
    Private Sub txtFootNote_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFootNote_1.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtFootNote_1_TextChanged() Handles txtFootNote_1.TextChanged
        mFootnote1 = txtFootNote_1.Text
        ' Over 70 characters, the text is kept but a Tab keystroke is sent so focus moves to the
        ' next control. As a result, the field stored and printed can still be longer than 70
        ' characters.
        If Len(mFootnote1) > 70 Then
            Beep()
            'send a tab to move to next line
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

    End Sub
    Private Sub txtFootNote_1_Enter() Handles txtFootNote_1.Enter
        General1.Got_focus_txt(txtFootNote_1)
    End Sub

    Private Sub txtFootNote_1_Leave() Handles txtFootNote_1.Leave
        General1.Lost_focus_txt(txtFootNote_1)
    End Sub
    Private Sub txtFootNote_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFootNote_2.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtFootNote_2_TextChanged() Handles txtFootNote_2.TextChanged
        mFootnote2 = txtFootNote_2.Text
        If Len(mFootnote2) > 70 Then
            Beep()
            'send a tab to move to next line
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

    End Sub
    Private Sub txtFootNote_2_Enter() Handles txtFootNote_2.Enter
        General1.Got_focus_txt(txtFootNote_2)
    End Sub

    Private Sub txtFootNote_2_Leave() Handles txtFootNote_2.Leave
        General1.Lost_focus_txt(txtFootNote_2)
    End Sub

    Private Sub txtFootNote_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFootNote_3.KeyPress
        General1.KeyPress_TAB(e)
    End Sub
    Private Sub txtFootNote_3_TextChanged() Handles txtFootNote_3.TextChanged
        mFootnote3 = txtFootNote_3.Text
        ' Over 70 characters, this box only beeps: the text is neither cut nor moved on from.
        If Len(mFootnote3) > 70 Then
            Beep() 'final line only - no need to skip
        End If
    End Sub
    Private Sub txtFootNote_3_Enter() Handles txtFootNote_3.Enter
        General1.Got_focus_txt(txtFootNote_3)
    End Sub
    Private Sub txtFootNote_3_Leave() Handles txtFootNote_3.Leave
        General1.Lost_focus_txt(txtFootNote_3)
    End Sub
End Class
