''' <summary>
''' A rich-text editor form that loads, edits, formats, saves and prints one document held in
''' txtResults. Two flags track unsaved work: mIsDirty is set by any key press and by every
''' formatting change, while mIsFormatDirty is set only by formatting changes; both are cleared by
''' each successful save. Before loading another file, starting a new one or closing, the form
''' offers to save through SaveChangesQuery when a flag is set. Files are read as rich text with a
''' fallback to plain text, and saving picks the stream type from the extension. Printing copies the
''' plain text into mStringToPrint, which PrintText consumes one page at a time.
''' </summary>
Public Class frmViewResults_rchtxt

    ''' <summary>
    ''' Text still waiting to be printed; PrintOutput fills it and PrintText cuts the printed part
    ''' off after each page.
    ''' </summary>
    Private mStringToPrint As String
    ''' <summary>
    ''' Path of the current document; when it is empty, SaveFile hands over to SaveFileAs.
    ''' </summary>
    Private mFileName As String
    Private mIsDirty As Boolean = False
    ''' <summary>
    ''' Set only by font, style and character offset changes; SaveFile uses it to decide whether to
    ''' offer rtf for a .txt file.
    ''' </summary>
    Private mIsFormatDirty As Boolean = False
    Private mHelpMessage As String
    ''' <summary>
    ''' Declared WithEvents so that m_MruList_OpenFile receives its OpenFile event; it stays Nothing
    ''' until the Load handler runs.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Always loads as plain text, unlike OpenFile, which tries rich text first; it changes neither
    ''' the dirty flags nor the MRU list.
    ''' </summary>
    Public WriteOnly Property FileToOpen() As String
        Set(ByVal value As String)
            If IO.File.Exists(value) Then
                Try
                    ' The title and mFileName are assigned only after the load succeeds, so a
                    ' failed load leaves them as they were.
                    Me.txtResults.LoadFile(value, RichTextBoxStreamType.PlainText)
                    Me.Text = value
                    mFileName = value

                Catch ex As Exception
                    MsgBox("FileToOpen  " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
            Else
                MsgBox("File not found!", MsgBoxStyle.OkOnly)
            End If

        End Set
    End Property

    Private Sub frmViewResults_rchtxt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Either flag prompts. Answering No discards the changes; a Save As cancelled or a failed
        ' save keeps the form open.
        If mIsDirty Or mIsFormatDirty Then
            If Not SaveChangesQuery() Then e.Cancel = True
        End If
    End Sub

    Private Sub frmViewResults_rchtxt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Created here rather than at declaration; OpenFile and both save routines call its Add,
        ' so they rely on Load having run.
        m_MruList = New cMruList("Editor_MRU", "frmViewResults_rchtxt", _
        Me.mnuRecentFiles, 5)

        ' Built once here and reused by mnuHelp_Click.
        mHelpMessage = HelpMessage()

        Dim fontsAvailable As New System.Drawing.Text.InstalledFontCollection() ' Class in System.Drawing.Text namespace
        Dim fonts As FontFamily()
        fonts = fontsAvailable.Families()

        ' 8.25 is listed ahead of the whole sizes 8 to 20, so the list holds 14 values.
        cboFontSize.Items.Add(8.25)
        Dim i As Int16 = 8
        Do While i <= 20
            cboFontSize.Items.Add(i)
            i += 1
        Loop

        ' Setting Text to a value that matches a listed item can select it and raise
        ' SelectedIndexChanged, which runs ChangeFontSelectedText.
        cboFontSize.Text = txtResults.Font.Size.ToString()

        cboFont.Items.Add("Arial")
        cboFont.Items.Add("Calibri")
        cboFont.Items.Add("Courier new")
        ' The three favourites and a divider line come before the full installed list, so those
        ' names can appear twice.
        cboFont.Items.Add("_____________")

        For Each family As FontFamily In fonts
            cboFont.Items.Add(family.Name)
        Next

        cboFont.Text = txtResults.Font.Name

        ' The combo assignments above can trigger ChangeFontSelectedText, which sets both flags;
        ' clearing them here means a freshly opened form starts clean.
        mIsDirty = False
        mIsFormatDirty = False

    End Sub

    ''' <summary>
    ''' Fixed pixel allowances keep the box inside the form: a form 800 wide gives a box 780 wide.
    ''' </summary>
    Private Sub frmViewResults_rchtxt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        txtResults.Width = Me.Width - 20
        txtResults.Height = Me.Height - ToolStripContainer1.Height - 70
        ToolStripContainer1.Width = Me.Width
    End Sub

    Public Function HelpMessage() As String
        Dim hmsg As String = ""
        hmsg = "This editor will display is intended for use as an editor for either text (*.txt) or rich text format (*.rtf) files. both of which can be read by Micrsoft Word and other editors." & _
        vbCrLf
        hmsg += "When working with text files note that changes to font etc. cannot be stored in a text file so will not be saved. To save format changes to text files save the file as an rtf file."
        Return hmsg
    End Function

    ''' <summary>
    ''' Returns True when the caller may go on, and False when it should stop because changes are
    ''' still unsaved.
    ''' </summary>
    Private Function SaveChangesQuery() As Boolean

        Dim msg As String = "Do you want to save changes you made to this document?"
        Dim style As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim response As Integer

        response = MessageBox.Show(msg, "Editor", style, MessageBoxIcon.Exclamation)


        ' 6 is the value of DialogResult.Yes. On No nothing is saved and the caller carries on; on
        ' Yes it carries on only when the save left nothing unsaved.
        If response = 6 Then
            ' With no file name, SaveFile runs SaveFileAs; cancelling that dialog leaves the flags
            ' set, so the result is False.
            SaveFile()
            Return Not (mIsDirty Or mIsFormatDirty)
        End If
        Return True

    End Function

    ''' <summary>
    ''' Only mIsDirty is checked, which is enough because every formatting change also sets
    ''' mIsDirty.
    ''' </summary>
    Private Sub NewFile()
        If mIsDirty Then
            If Not SaveChangesQuery() Then Exit Sub
        End If
        txtResults.Text = ""
        Me.Text = ""
        ' An empty name makes the next save go through the Save As dialog.
        mFileName = ""
        mIsDirty = False

    End Sub

    Private Sub OpenFile()

        'open a file
        If mIsDirty Then
            If Not SaveChangesQuery() Then Exit Sub
        End If
        With dlgFileOpen
            .FileName = ""
            .Filter = "txt files (*.txt)|*.txt|rtf files (*.rtf)|*.rtf|All files (*.*)|*.*"
            ' FilterIndex counts from 1, so 3 selects "All files".
            .FilterIndex = 3
            .RestoreDirectory = True


            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                Try
                    ' LoadFile in rich-text mode throws when the file is not valid RTF; the inner
                    ' Try then reads the same file as plain text.
                    txtResults.LoadFile(.FileName, RichTextBoxStreamType.RichText)
                Catch
                    Try
                        txtResults.LoadFile(.FileName, RichTextBoxStreamType.PlainText)

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)

                    End Try

                End Try
                mFileName = .FileName
                Me.Text = mFileName
                mIsDirty = False
                ' Each file opened through the dialog goes onto the recent-files list.
                m_MruList.Add(.FileName)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Runs the same load sequence as OpenFile, but for a path chosen from the recent-files menu,
    ''' and it does not add that path to the list again.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        If mIsDirty Then
            If Not SaveChangesQuery() Then Exit Sub
        End If
        If FileExists(file_name) Then

            Try
                txtResults.LoadFile(file_name, RichTextBoxStreamType.RichText)
            Catch
                Try
                    txtResults.LoadFile(file_name, RichTextBoxStreamType.PlainText)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End Try
            mFileName = file_name
            Me.Text = mFileName

            mIsDirty = False

        Else
            MsgBox("File " & file_name & " not found.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' The result is IO.File.Exists on the path exactly as given, so a relative path is resolved
    ''' against the current directory.
    ''' </summary>
    Private Function FileExists(ByVal fullpathfname As String) As Boolean

        'check if file exists

        Dim Dir As String

        Dir = Application.StartupPath
        Dir = Dir.Substring(0, Dir.LastIndexOf(IO.Path.DirectorySeparatorChar))
        Dim fname As String = fullpathfname
        If IO.File.Exists(fname) Then

            Return True

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' On success it takes over the new name, clears both flags and adds the path to the MRU list;
    ''' cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub SaveFileAs()

        Dim fd As SaveFileDialog = dlgFileSave

        'open a file
        With fd
            .Title = "Save file as..."
            .DefaultExt = "*.rtf"
            .Filter = "RTF Files|*.rtf|Text Files|*.txt|All files|*.*"

            If .ShowDialog = DialogResult.OK Then
                Try
                    ' The comparison ignores case, so "a.RTF" is written as rich text too.
                    If .FileName.Trim.Substring(.FileName.Length - 4, 4).ToLower = ".rtf" Then

                        ' For example, "notes.rtf" ends in ".rtf" and is written as RTF, while
                        ' "notes.txt" and "notes" are written as plain text.
                        txtResults.SaveFile(.FileName, _
                        RichTextBoxStreamType.RichText)
                    Else
                        txtResults.SaveFile(.FileName, _
                                 RichTextBoxStreamType.PlainText)

                    End If
                    ' These lines run only if the write did not throw, so a failed save leaves
                    ' both flags set and SaveChangesQuery then reports unsaved work.
                    mFileName = .FileName
                    Me.Text = mFileName
                    mIsDirty = False
                    mIsFormatDirty = False
                    m_MruList.Add(.FileName)

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information)
                End Try

            End If
        End With

    End Sub

    ''' <summary>
    ''' Saves under mFileName and picks RTF or plain text from its extension; without a name it
    ''' falls back to SaveFileAs.
    ''' </summary>
    Private Sub SaveFile()

        ' Len returns 0 for Nothing as well as for "", so both send the user to Save As.
        If Len(mFileName) > 0 Then

            Try

                Dim fInfo As IO.FileInfo
                ' FileInfo.Extension includes the leading dot, for example ".txt" for "notes.txt".
                fInfo = New IO.FileInfo(mFileName)
                Dim response As Integer

                ' The comparison includes the dot and ignores case, so ".rtf" and ".RTF" are saved
                ' as rich text.
                If fInfo.Extension.ToLower = ".rtf" Then

                    txtResults.SaveFile(mFileName, _
                        RichTextBoxStreamType.RichText)

                Else

                    ' This comparison is exact and does not ignore case, so only a lowercase
                    ' ".txt" reaches the prompt about format changes.
                    If fInfo.Extension = ".txt" Then
                        If mIsFormatDirty Then
                            Dim msg As String = "The original file is *.txt. There have been format changes." & vbCrLf & "Do you want to save this file as *rtf to preserve format changes?"
                            response = MessageBox.Show(msg, "Editor", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                            If response = vbYes Then
                                ' For example, "notes.txt" becomes "notes.rtf" and is written as
                                ' rich text; the title and all later saves use the new name.
                                mFileName = mFileName.Replace(".txt", ".rtf")
                                txtResults.SaveFile(mFileName, RichTextBoxStreamType.RichText)
                                Me.Text = mFileName
                            Else
                                ' Plain text drops the formatting, yet both flags are still
                                ' cleared below, so the user is not asked again.
                                txtResults.SaveFile(mFileName, RichTextBoxStreamType.PlainText)
                            End If

                        Else

                            txtResults.SaveFile(mFileName, RichTextBoxStreamType.PlainText)

                        End If

                    Else

                        txtResults.SaveFile(mFileName, RichTextBoxStreamType.PlainText)

                    End If

                End If

                ' Reached only when the write succeeded; an exception skips straight to the
                ' message box.
                mIsDirty = False
                mIsFormatDirty = False

                m_MruList.Add(mFileName)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try

        Else
            SaveFileAs()
        End If

    End Sub

    ''' <summary>
    ''' Prints or previews the document's plain text after the user picks a printer; cancelling the
    ''' print dialog returns before any printing.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)

        'cf http://www.codeproject.com/Articles/9046/Basic-VB-NET-Editor

        'following is workaround (5 August 2009.
        'issue if linefeeds (ie blank lines) are incorporated in the text that is printed
        'as (as text read from text box) they must be ignored.

        Dim TempFileString As String = System.IO.Path.GetTempPath() + "rtftemp.rtf"
        System.Diagnostics.Debug.Print("rtf temp = " & TempFileString)
        ' Each print overwrites the same temp file and reloads the box from the RTF just saved.
        txtResults.SaveFile(TempFileString, RichTextBoxStreamType.RichText)
        txtResults.LoadFile(TempFileString, RichTextBoxStreamType.RichText)

        Dim prtDoc As New System.Drawing.Printing.PrintDocument()
        ' StandardPrintController prints without the progress dialog that PrintDocument shows by
        ' default in Windows Forms.
        prtDoc.PrintController = New System.Drawing.Printing.StandardPrintController()

        ' Snapshot of the plain text only. PrintText consumes it page by page and refills it after
        ' the last page, so a print from the preview's own button starts from the full text too.
        mStringToPrint = txtResults.Text

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            prtDoc.PrinterSettings.PrinterName = _
                PrintDialog1.PrinterSettings.PrinterName
            ' The margins are in hundredths of an inch, given as left 40, right 10, top 50 and
            ' bottom 10.
            prtDoc.DefaultPageSettings.Margins = _
                New Drawing.Printing.Margins(40, 10, 50, 10)
            prtDoc.OriginAtMargins = True

        Else : Exit Sub

        End If

        ' The handler is attached for this document only; preview ShowDialog is modal, so it is
        ' removed only after the preview window closes.
        AddHandler prtDoc.PrintPage, AddressOf PrintText

        If IsPrintPreview = True Then
            dlgPrintPreview.Document = prtDoc
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            prtDoc.Print()
        End If
        RemoveHandler prtDoc.PrintPage, AddressOf PrintText

    End Sub

    ''' <summary>
    ''' Each call prints the part of mStringToPrint that fits on the page in the editor's current
    ''' font, so per-character formatting is not printed.
    ''' </summary>
    Private Sub PrintText(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)

        Dim printFont As Font
        Dim iChars As Integer, iLines As Integer
        Dim rectPrintBounds As RectangleF
        Dim rectMeasureBounds As SizeF
        Dim fmtPrintFormat As New StringFormat()

        printFont = txtResults.Font

        'Specify a printable area for the text; in this case the size of the margins.
        rectPrintBounds = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        'Specify largest size that's possible for the text
        rectMeasureBounds = New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - printFont.GetHeight(e.Graphics))

        'trimming requested flow the code will adjust its printing behaviour to cope with this
        fmtPrintFormat.Trimming = StringTrimming.Word

        'determine number of iChars that will fit in bounds
        e.Graphics.MeasureString(mStringToPrint, printFont, rectMeasureBounds, fmtPrintFormat, iChars, iLines)

        ' iChars never exceeds the remaining length, so this Substring stays within range.
        Dim stringForPage As String = mStringToPrint.Substring(0, iChars)
        e.Graphics.DrawString(stringForPage, printFont, Brushes.Black, rectPrintBounds, fmtPrintFormat)

        ' For example, with 5000 characters left and 1800 fitting, 3200 carry over and another
        ' page is requested.
        If iChars < mStringToPrint.Length Then
            'Trim the printed iChars from the string so I start with the iChars that next need printed
            mStringToPrint = mStringToPrint.Substring(iChars)
            'set the HasMorePages property to true to indicate that another PrintPage event must be fired with the next page of content
            e.HasMorePages = True
        Else
            'there are no more iChars to print
            e.HasMorePages = False
            ' Refilling here is what lets the preview's own print button start again from the
            ' first page.
            mStringToPrint = txtResults.Text
        End If

    End Sub

    Private Sub mnuOpen_Click() Handles mnuOpen.Click
        OpenFile()

    End Sub

    Private Sub mnuSave_Click() Handles mnuSave.Click
        SaveFile()

    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        SaveFileAs()
    End Sub

    Private Sub mnuExit_Click() Handles mnuExit.Click
        Me.Close()

    End Sub

    Private Sub mnuPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrinter.Click
        PrintOutput(False)

    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)

    End Sub

    Private Sub mnuCopy_Click() Handles mnuEditCopy.Click


        Try
            ' Copies plain text only; Clipboard.SetText throws on an empty string, so copying with
            ' nothing selected is silently ignored by the empty Catch.
            Clipboard.SetText(txtResults.SelectedText)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuCut_Click() Handles mnuEditCut.Click
        txtResults.Cut()

    End Sub
    Private Sub mnuPaste_Click() Handles mnuEditPaste.Click
        ' Pastes only when text is on the clipboard; the toolbar and context-menu Paste handlers
        ' call Paste without this check.
        Dim data As IDataObject = Clipboard.GetDataObject()
        If data.GetDataPresent(DataFormats.Text) Then
            txtResults.Paste()
        End If

    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        txtResults.Cut()

    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        txtResults.Copy()

    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        txtResults.Paste()

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewFile()

    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' Goes through the menu handler, so it follows the same path as OpenFile.
        mnuOpen_Click()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveFile()

    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        PrintOutput(True)

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintOutput(False)

    End Sub

    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCut.Click
        txtResults.Cut()

    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try
            Clipboard.SetText(txtResults.SelectedText)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        txtResults.Paste()

    End Sub

    ''' <summary>
    ''' Applies one font to the whole selection and marks the document dirty; a name or size that
    ''' Font or CSng cannot handle is reported in a message box.
    ''' </summary>
    Private Sub ChangeFontSelectedText()

        Try

            ' Either box left blank means no complete font can be built, so nothing changes.
            If cboFont.Text = "" Or cboFontSize.Text = "" Then Exit Sub

            ' For example, "Arial" and "12" give Arial at 12 points in Regular style, which
            ' replaces any bold, italic or underline in the selection.
            Dim MyFont As Font = New Font(cboFont.Text, CSng(cboFontSize.Text))

            txtResults.SelectionFont = MyFont

            mIsDirty = True
            mIsFormatDirty = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        ' Clearing the selection first means that a full selection is always made from scratch.
        txtResults.DeselectAll()
        txtResults.SelectAll()

    End Sub

    ''' <summary>
    ''' Clicking the box alone reapplies the font it shows and marks the document dirty.
    ''' </summary>
    Private Sub cboFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFont.Click

        ChangeFontSelectedText()

    End Sub

    ''' <summary>
    ''' Not wired to MouseEnter, so merely moving the mouse over the box leaves the selection and
    ''' the dirty flags as they are.
    ''' </summary>
    Private Sub cboFont_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)

        ChangeFontSelectedText()

    End Sub

    Private Sub cboFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFont.SelectedIndexChanged

        ' Click and SelectedIndexChanged can both fire for one choice; applying the same font
        ' twice gives the same result.
        ChangeFontSelectedText()
    End Sub

    Private Sub cboFontSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFontSize.Click

        ChangeFontSelectedText()
    End Sub

    ''' <summary>
    ''' Like cboFont_MouseHover, it has no Handles clause, so nothing calls it.
    ''' </summary>
    Private Sub cboFontSize_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)

        ChangeFontSelectedText()
    End Sub

    Private Sub cboFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFontSize.SelectedIndexChanged

        ChangeFontSelectedText()
    End Sub

    Private Sub mnuSelectionClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectionClear.Click
        txtResults.DeselectAll()

    End Sub

    Private Sub mnuFontM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFontM.Click
        If (FontDlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The dialog's font, including its style, replaces the selection's font only when the
            ' user presses OK.
            txtResults.SelectionFont = FontDlg.Font
            mIsDirty = True
            mIsFormatDirty = True
        End If

    End Sub
    ''' <summary>
    ''' SelectionFont is Nothing when the selection mixes fonts, so nothing happens then. The style
    ''' switches between Bold and Regular only, so bold italic text becomes Regular.
    ''' </summary>
    Private Sub btnBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBold.Click
        If Not txtResults.SelectionFont Is Nothing Then
            Dim currentFont As System.Drawing.Font = txtResults.SelectionFont
            Dim newFontStyle As System.Drawing.FontStyle

            If txtResults.SelectionFont.Bold = True Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Bold
            End If

            txtResults.SelectionFont = New Font( _
               currentFont.FontFamily, currentFont.Size, newFontStyle)

            mIsDirty = True
            mIsFormatDirty = True

        End If

    End Sub

    ''' <summary>
    ''' Like btnBold_Click, it switches between Italic and Regular only, so any bold or underline in
    ''' the selection is dropped.
    ''' </summary>
    Private Sub btnItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItalic.Click
        If Not txtResults.SelectionFont Is Nothing Then
            Dim currentFont As System.Drawing.Font = txtResults.SelectionFont
            Dim newFontStyle As System.Drawing.FontStyle

            If txtResults.SelectionFont.Italic = True Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Italic
            End If

            txtResults.SelectionFont = New Font( _
               currentFont.FontFamily, currentFont.Size, newFontStyle)

            mIsDirty = True
            mIsFormatDirty = True

        End If

    End Sub

    ''' <summary>
    ''' Like btnBold_Click, it switches between Underline and Regular only, so any bold or italic in
    ''' the selection is dropped.
    ''' </summary>
    Private Sub btnUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnderline.Click
        If Not txtResults.SelectionFont Is Nothing Then
            Dim currentFont As System.Drawing.Font = txtResults.SelectionFont
            Dim newFontStyle As System.Drawing.FontStyle

            If txtResults.SelectionFont.Underline = True Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Underline
            End If

            txtResults.SelectionFont = New Font( _
               currentFont.FontFamily, currentFont.Size, newFontStyle)

            mIsDirty = True
            mIsFormatDirty = True

        End If

    End Sub

    Private Sub btnSubscript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubscript.Click
        If Not txtResults.SelectionFont Is Nothing Then

            ' The offset is absolute rather than added, so pressing twice still gives -6, and
            ' btnSuperscript replaces it with +6.
            txtResults.SelectionCharOffset = -6
            mIsDirty = True
            mIsFormatDirty = True

        End If

    End Sub

    Private Sub btnSuperscript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuperscript.Click
        If Not txtResults.SelectionFont Is Nothing Then

            ' A positive offset raises the text; subscript and superscript set the same property,
            ' so the later one wins.
            txtResults.SelectionCharOffset = 6
            mIsDirty = True
            mIsFormatDirty = True

        End If

    End Sub

    Private Sub txtResults_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResults.GotFocus

        ' Each time the box gains focus, the background colour of the current selection is set to
        ' white.
        txtResults.SelectionBackColor = Color.White


    End Sub

    Private Sub txtResults_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtResults.KeyDown
        ' Fires for every key, including arrows and Ctrl combinations, so even moving the caret
        ' marks the document dirty.
        mIsDirty = True

    End Sub

    ''' <summary>
    ''' Shows the font at the current selection in the two boxes. A value that matches a listed item
    ''' can raise SelectedIndexChanged, which reapplies the font and sets both flags.
    ''' </summary>
    Private Sub txtResults_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtResults.MouseDown
        With txtResults
            If Not .SelectionFont Is Nothing Then
                cboFont.Text = .SelectionFont.Name
                cboFontSize.Text = .SelectionFont.Size.ToString()
            End If
        End With
    End Sub

    Private Sub txtResults_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResults.LostFocus

        ' Keeps the selection highlighted while focus is on the font boxes, so the user can see
        ' which text a font change will affect.
        txtResults.HideSelection = False

    End Sub

    Private Sub mnuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNew.Click
        NewFile()

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        ' Shows the text that HelpMessage built in Load.
        MsgBox(mHelpMessage, MsgBoxStyle.Information, "Editor - Help")

    End Sub


End Class
