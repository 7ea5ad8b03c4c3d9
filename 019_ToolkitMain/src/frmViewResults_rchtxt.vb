Option Explicit On
Option Strict On

Imports System.IO

''' <summary>
''' Provides a generic text form that can be used for viewing files.
''' </summary>
''' <remarks>The property FileToOpen can be used (set) at any time after the form is loaded. The form will have a menu with:
''' File
'''     Open
'''     Save
'''     Save as...
'''     Exit
''' Print
'''     Printer
'''     Print preview
''' </remarks>
Public Class frmViewResults_rchtxt
    ''' <summary>
    ''' mStringToPrint holds the text not yet printed and shrinks with each page. mIsFormatDirty
    ''' tracks font and style changes only; it decides whether saving a .txt file offers to switch
    ''' to .rtf.
    ''' </summary>
    Private mStringToPrint As String
    Private mFileName As String
    Private mIsDirty As Boolean = False
    Private mIsFormatDirty As Boolean = False
    Private mHelpMessage As String
    Private WithEvents m_MruList As cMruList


    ''' <summary>
    ''' Sets the file name to be opened
    ''' </summary>
    ''' <value>The complete path file name for the file to be opened</value>
    ''' <remarks>Set this value after the form is loaded</remarks>
    Public WriteOnly Property FileToOpen As String
        Set(ByVal value As String)
            If File.Exists(value) Then
                Try
                    ' This always loads as plain text, so an .rtf file shows its raw markup here,
                    ' unlike OpenFile, which tries rich text first.
                    txtResults.LoadFile(value, RichTextBoxStreamType.PlainText)
                    Me.Text = value
                    mFileName = value
                Catch ex As Exception
                    MsgBox("FileToOpen  " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
            Else
                MsgBox("File not found!")
            End If
        End Set
    End Property


    Private Sub frmViewResults_rchtxt_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No closes the form. Answering Yes keeps it open when Save As is cancelled or
        ' the save fails.
        If mIsDirty Or mIsFormatDirty Then e.Cancel = Not SaveChangesQuery()
    End Sub


    Private Sub frmViewResults_rchtxt_Load(sender As Object, e As EventArgs) Handles Me.Load
        m_MruList = New cMruList("Editor_MRU", "frmViewResults_rchtxt", mnuRecentFiles, 5)

        mHelpMessage = HelpMessage()

        Dim fonts As New Drawing.Text.InstalledFontCollection
        Dim i As Short

        Dim ff() As FontFamily = fonts.Families
        ' 8.25 goes first to match the designer's default Courier New size, then the whole sizes 8
        ' to 20 follow.
        cboFontSize.Items.Add(8.25)
        For i = 8 To 20
            cboFontSize.Items.Add(i)
        Next
        cboFontSize.Text = txtResults.Font.Size.ToString

        cboFont.Items.Add("Arial")
        cboFont.Items.Add("Calibri")
        cboFont.Items.Add("Courier new")
        cboFont.Items.Add("_____________")
        For Each ffitem As FontFamily In ff
            cboFont.Items.Add(ffitem.Name)
        Next

        cboFont.Text = txtResults.Font.Name
        ' Setting the combo texts above can raise SelectedIndexChanged, which runs
        ' ChangeFontSelectedText and sets both flags. They are cleared afterwards so a freshly
        ' loaded form does not start dirty.
        mIsDirty = False
        mIsFormatDirty = False
    End Sub


    Private Sub frmViewResults_rchtxt_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Width and Height are the outer form size, including border and title bar. The fixed 20
        ' and 70 allow for those and the menu strip, so any layout change means retuning them.
        txtResults.Width = Me.Width - 20
        txtResults.Height = Me.Height - ToolStripContainer1.Height - 70
        ToolStripContainer1.Width = Me.Width
    End Sub


    ''' <summary>
    ''' Returns a string containing the help message. This can be overriden if needed
    ''' </summary>
    ''' <returns>String containing help message</returns>
    Public Function HelpMessage() As String
        Dim msg As String = ""
        msg = "This editor will display is intended for use as an editor for either text (*.txt) or rich text format (*.rtf) files. both of which can be read by Micrsoft Word and other editors." & ControlChars.NewLine
        msg &= "When working with text files note that changes to font etc. cannot be stored in a text file so will not be saved. To save format changes to text files save the file as an rtf file."
        Return msg
    End Function


    Private Function SaveChangesQuery() As Boolean
        Dim msg As String
        Dim result As Integer

        msg = "Do you want to save changes you made to this document?"
        result = MessageBox.Show(msg, "Editor", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        If result = DialogResult.Yes Then
            Call SaveFile()
            Return Not (mIsDirty Or mIsFormatDirty)
        End If
        Return True
    End Function


    Private Sub NewFile()
        'If the file is dirty, offer to save it.
        If mIsDirty Then
            If Not SaveChangesQuery() Then Exit Sub
        End If
        txtResults.Text = ""
        Me.Text = ""
        mFileName = ""
        mIsDirty = False
    End Sub


    Private Sub OpenFile()
        If mIsDirty Then
            If Not SaveChangesQuery() Then Exit Sub
        End If

        With dlgFileOpen
            .FileName = ""
            .Filter = "txt files (*.txt)|*.txt|rtf files (*.rtf)|*.rtf|All files (*.*)|*.*"
            ' FilterIndex is 1-based, so 3 preselects "All files".
            .FilterIndex = 3
            .RestoreDirectory = True


            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    ' LoadFile with RichText throws on content that is not RTF, so .txt files fall
                    ' through to the plain text load below.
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
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub


    Private Sub m_MruList_OpenFile(file_name As String) Handles m_MruList.OpenFile
        If FileExists(file_name) = True Then
            If mIsDirty Then
                If Not SaveChangesQuery() Then Exit Sub
            End If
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
    ''' Returns a True or False depending on whether the file can be found
    ''' </summary>
    ''' <param name="fullpathfname">Full path of the file</param>
    ''' <returns>True or False</returns>
    Private Function FileExists(ByVal fullpathfname As String) As Boolean
        Dim fname As String

        fname = fullpathfname

        If File.Exists(fname) Then
            Return True
        Else
            Return False
        End If
    End Function


    Private Sub SaveFileAs()

        With dlgFileSave
            .Title = "Save file as..."
            .DefaultExt = "*.rtf"
            .Filter = "RTF Files|*.rtf|Text Files|*.txt|All files|*.*"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    ' Only a name ending in ".rtf" (any case) is saved as rich text. Every other name
                    ' is written as plain text and its formatting is dropped.
                    If .FileName.Trim.Substring(.FileName.Length - 4, 4).ToLower = ".rtf" Then
                        txtResults.SaveFile(.FileName, RichTextBoxStreamType.RichText)
                    Else
                        txtResults.SaveFile(.FileName, RichTextBoxStreamType.PlainText)
                    End If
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


    Private Sub SaveFile()
        ' An empty name means the document has never been saved, so the user is sent to Save As to
        ' pick one.
        If Len(mFileName) > 0 Then
            Dim msg As String
            Dim result As Integer

            Try
                Dim FI As New FileInfo(mFileName)

                ' .rtf saves as rich text. .txt saves as plain text unless there are format
                ' changes and the user agrees to switch. Any other extension saves as plain text.
                If FI.Extension.ToLower = ".rtf" Then
                    txtResults.SaveFile(mFileName, RichTextBoxStreamType.RichText)
                ElseIf FI.Extension = ".txt" Then
                    If mIsFormatDirty Then
                        'the user needs to decided whether to preserve format changes by changing the file to rtf. 
                        msg = "The original file is *.txt. There have been format changes." & ControlChars.NewLine
                        msg &= "Do you want to save this file as *rtf to preserve format changes?"
                        result = MessageBox.Show(msg, "Editor", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                        If result = DialogResult.Yes Then
                            ' For example, C:\data\out.txt becomes C:\data\out.rtf. The original
                            ' .txt file stays on disk unchanged, and the new name is what goes
                            ' into the title and the recent-files list.
                            mFileName = Path.ChangeExtension(mFileName, ".rtf")
                            txtResults.SaveFile(mFileName, RichTextBoxStreamType.RichText)
                            Me.Text = mFileName
                        Else
                            txtResults.SaveFile(mFileName, RichTextBoxStreamType.PlainText)
                        End If
                    Else
                        'not dirty and a file is being saved as *.txt, so save as text
                        txtResults.SaveFile(mFileName, RichTextBoxStreamType.PlainText)
                    End If
                Else
                    'any other format is saved as plain text
                    txtResults.SaveFile(mFileName, RichTextBoxStreamType.PlainText)
                End If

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


    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim tempFileName As String = System.IO.Path.GetTempPath() & "rtftemp.rtf"
        Debug.Print("rtf temp = " & tempFileName)
        ' The content is round-tripped through a fixed file in the temp folder before printing.
        ' The same name is reused on every call, so the previous copy is overwritten.
        Me.txtResults.SaveFile(tempFileName, RichTextBoxStreamType.RichText)
        Me.txtResults.LoadFile(tempFileName, RichTextBoxStreamType.RichText)
        Dim pd As New Printing.PrintDocument()
        pd.PrintController = New Printing.StandardPrintController
        ' Only the plain text is printed, so fonts and styles are lost. PrintText consumes this
        ' string page by page and refills it after the last page, so the preview's own print
        ' button prints the whole text again.
        mStringToPrint = Me.txtResults.Text
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are left, right, top and bottom in hundredths of an inch: 0.4, 0.1, 0.5 and
            ' 0.1.
            pd.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 50, 10)
            pd.OriginAtMargins = True
        Else
            ' Cancelling the printer dialog prints nothing, but the temp file has already been
            ' written and reloaded.
            pd = Nothing
            Exit Sub
        End If

        ' The handler is attached for this run only and removed at the end, so repeated prints
        ' never stack handlers. ShowDialog is modal, so the removal waits until the preview
        ' closes.
        AddHandler pd.PrintPage, AddressOf PrintText

        If IsPrintPreview Then
            With dlgPrintPreview
                .Document = pd
                .UseAntiAlias = True
                .WindowState = FormWindowState.Maximized
                .ShowDialog()
            End With
        Else
            pd.Print()
        End If
        RemoveHandler pd.PrintPage, AddressOf PrintText
    End Sub


    Private Sub PrintText(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim charactersOnPage As Integer = 0
        Dim linesPerPage As Integer = 0
        Dim sf As New StringFormat()
        Dim pdFont As Font
        ' Every page uses the control's base font, not the fonts of individual selections.
        pdFont = txtResults.Font
        ' Calculate the area to be printed.
        Dim printingArea As New RectangleF(e.MarginBounds.Left, _
        e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)

        ' Create a SizeF structure from the MarginBounds width and length.
        Dim marginBoundsSize As New SizeF(e.MarginBounds.Width, _
        e.MarginBounds.Height - pdFont.GetHeight(e.Graphics))

        ' Word trimming makes MeasureString stop at a word boundary, so a page never ends
        ' mid-word. The measuring height above is one line shorter than the margin area so the
        ' last line is not clipped.
        sf.Trimming = StringTrimming.Word

        ' Measure the string. 
        e.Graphics.MeasureString(mStringToPrint, pdFont, marginBoundsSize, _
        sf, charactersOnPage, linesPerPage)

        ' Draw the portion of the text that fits in the print area of the page.
        Dim pagetext As String = mStringToPrint.Substring(0, charactersOnPage)
        e.Graphics.DrawString(pagetext, pdFont, Brushes.Black, printingArea, sf)
        ' Remove the portion of the text that has been printed.
        If charactersOnPage < mStringToPrint.Length Then
            ' For example, with 1000 characters left and 400 that fit, this page draws characters
            ' 0 to 399. The remaining 600 are kept for the next PrintPage call, which is requested
            ' by setting HasMorePages.
            mStringToPrint = mStringToPrint.Substring(charactersOnPage)
            ' Let the printing know that there are more pages.
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            mStringToPrint = Me.txtResults.Text
        End If
    End Sub


    Private Sub mnuOpen_Click() Handles mnuOpen.Click
        OpenFile()
    End Sub


    Private Sub mnuSave_Click() Handles mnuSave.Click
        SaveFile()
    End Sub


    Private Sub mnuSaveAs_Click(sender As Object, e As EventArgs) Handles mnuSaveAs.Click
        SaveFileAs()
    End Sub


    Private Sub mnuExit_Click() Handles mnuExit.Click
        Me.Close()
    End Sub


    Private Sub mnuPrinter_Click(sender As Object, e As EventArgs) Handles mnuPrinter.Click
        PrintOutput(False)
    End Sub


    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)
    End Sub


    Private Sub mnuCopy_Click() Handles mnuEditCopy.Click
        'copy selected items to clipboard
        Try
            ' Clipboard.SetText throws on an empty string, so copying with nothing selected ends
            ' silently in the catch. Only plain text is copied here, whereas the context menu's
            ' Copy keeps the RTF formatting.
            Clipboard.SetText(txtResults.SelectedText)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub mnuCut_Click() Handles mnuEditCut.Click
        txtResults.Cut()
    End Sub


    Private Sub mnuPaste_Click() Handles mnuEditPaste.Click
        Dim objData As System.Windows.Forms.IDataObject

        objData = System.Windows.Forms.Clipboard.GetDataObject()
        ' Pasting happens only when the clipboard holds text. Otherwise nothing happens, unlike
        ' the context menu and toolbar Paste, which call Paste unconditionally.
        If objData.GetDataPresent(DataFormats.Text) Then
            txtResults.Paste()
        End If
    End Sub


    Private Sub CutToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem1.Click
        txtResults.Cut()
    End Sub


    Private Sub CopyToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem1.Click
        txtResults.Copy()
    End Sub


    Private Sub PasteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem1.Click
        txtResults.Paste()
    End Sub


    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        NewFile()
    End Sub


    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        mnuOpen_Click()
    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveFile()
    End Sub


    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        PrintOutput(True)
    End Sub


    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        PrintOutput(False)
    End Sub


    Private Sub btnCut_Click(sender As Object, e As EventArgs) Handles btnCut.Click
        txtResults.Cut()
    End Sub


    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        'copy selected items to clipboard
        Try
            Clipboard.SetText(txtResults.SelectedText)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        txtResults.Paste()
    End Sub


    Private Sub ChangeFontSelectedText()
        Try
            ' A size that CSng cannot parse, or a font that cannot be created, ends in the catch
            ' below and leaves both flags unchanged.
            If cboFont.Text = "" Or cboFontSize.Text = "" Then Exit Sub

            Dim newFont As New Font(cboFont.Text, CSng(cboFontSize.Text))

            ' (Re)set the font of the selected text.
            txtResults.SelectionFont = newFont

            mIsDirty = True
            mIsFormatDirty = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub mnuSelectAll_Click(sender As Object, e As EventArgs) Handles mnuSelectAll.Click
        'see https://msdn.microsoft.com/en-us/library/system.windows.forms.richtextbox.deselectall(v=vs.110).aspx
        txtResults.DeselectAll()
        txtResults.SelectAll()
    End Sub


    Private Sub cboFont_Click(sender As Object, e As EventArgs) Handles cboFont.Click
        ChangeFontSelectedText()
    End Sub


    ''' <summary>
    ''' Not wired to MouseEnter, so just moving the pointer onto the box leaves the selection and
    ''' the dirty flags as they are.
    ''' </summary>
    Private Sub cboFont_MouseHover(sender As Object, e As EventArgs)
        ChangeFontSelectedText()
    End Sub


    Private Sub cboFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFont.SelectedIndexChanged
        ChangeFontSelectedText()
    End Sub


    Private Sub cboFontSize_Click(sender As Object, e As EventArgs) Handles cboFontSize.Click
        ChangeFontSelectedText()
    End Sub


    Private Sub cboFontSize_MouseHover(sender As Object, e As EventArgs)
        ChangeFontSelectedText()
    End Sub


    Private Sub cboFontSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFontSize.SelectedIndexChanged
        ChangeFontSelectedText()
    End Sub


    Private Sub mnuSelectionClear_Click(sender As Object, e As EventArgs) Handles mnuSelectionClear.Click
        txtResults.DeselectAll()
    End Sub


    Private Sub mnuFontM_Click(sender As Object, e As EventArgs) Handles mnuFontM.Click
        If FontDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtResults.SelectionFont = FontDlg.Font
            mIsDirty = True
            mIsFormatDirty = True
        End If
    End Sub


    ''' <summary>
    ''' SelectionFont is Nothing when the selection mixes several fonts, so the toggle does nothing
    ''' in that case.
    ''' </summary>
    Private Sub btnBold_Click(sender As Object, e As EventArgs) Handles btnBold.Click

        ' Determine if there is any text selected in the RichTextBox.
        'https://msdn.microsoft.com/en-us/library/4yz5his1(v=vs.90).aspx
        If txtResults.SelectionFont IsNot Nothing Then

            ' Set a variable to the current font of the selection.
            Dim currentFont As System.Drawing.Font = txtResults.SelectionFont

            ' If the current font style includes bold, remove it. Otherwise, include it.
            Dim newFontStyle As FontStyle
            ' The toggle replaces the whole style rather than adding to it. Bold on italic text
            ' gives bold only, and removing bold gives Regular, so any italic or underline is
            ' dropped.
            If (txtResults.SelectionFont.Bold) Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Bold
            End If

            ' Create a font using the new style.
            Dim newFont As New System.Drawing.Font(currentFont.FontFamily, _
                            currentFont.Size, newFontStyle)

            ' (Re)set the font of the selected text.
            txtResults.SelectionFont = newFont

            mIsDirty = True
            mIsFormatDirty = True
        End If
    End Sub


    Private Sub btnItalic_Click(sender As Object, e As EventArgs) Handles btnItalic.Click
        ' Determine if there is any text selected in the RichTextBox.
        'https://msdn.microsoft.com/en-us/library/4yz5his1(v=vs.90).aspx
        If txtResults.SelectionFont IsNot Nothing Then

            ' Set a variable to the current font of the selection.
            Dim currentFont As System.Drawing.Font = txtResults.SelectionFont

            ' If the current font style includes italic, remove it. Otherwise, include it.
            Dim newFontStyle As FontStyle
            If (txtResults.SelectionFont.Italic) Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Italic
            End If

            ' Create a font using the new style.
            Dim newFont As New System.Drawing.Font(currentFont.FontFamily, _
                            currentFont.Size, newFontStyle)

            ' (Re)set the font of the selected text.
            txtResults.SelectionFont = newFont

            mIsDirty = True
            mIsFormatDirty = True
        End If
    End Sub


    Private Sub btnUnderline_Click(sender As Object, e As EventArgs) Handles btnUnderline.Click

        ' Determine if there is any text selected in the RichTextBox.
        'https://msdn.microsoft.com/en-us/library/4yz5his1(v=vs.90).aspx
        If txtResults.SelectionFont IsNot Nothing Then

            ' Set a variable to the current font of the selection.
            Dim currentFont As System.Drawing.Font = txtResults.SelectionFont

            ' If the current font style includes underline, remove it. Otherwise, include it.
            Dim newFontStyle As FontStyle
            If (txtResults.SelectionFont.Underline) Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Underline
            End If

            ' Create a font using the new style.
            Dim newFont As New System.Drawing.Font(currentFont.FontFamily, _
                            currentFont.Size, newFontStyle)

            ' (Re)set the font of the selected text.
            txtResults.SelectionFont = newFont

            mIsDirty = True
            mIsFormatDirty = True
        End If
    End Sub


    Private Sub btnSubscript_Click(sender As Object, e As EventArgs) Handles btnSubscript.Click
        ' Determine if there is any text selected in the RichTextBox.
        'https://msdn.microsoft.com/en-us/library/4yz5his1(v=vs.90).aspx
        If txtResults.SelectionFont IsNot Nothing Then

            ' The offset is in pixels below the baseline and replaces any earlier offset rather
            ' than adding to it. The font size stays the same.
            txtResults.SelectionCharOffset = -6
            mIsDirty = True
            mIsFormatDirty = True

        End If
    End Sub


    Private Sub btnSuperscript_Click(sender As Object, e As EventArgs) Handles btnSuperscript.Click
        ' Determine if there is any text selected in the RichTextBox.
        'https://msdn.microsoft.com/en-us/library/4yz5his1(v=vs.90).aspx
        If txtResults.SelectionFont IsNot Nothing Then
            ' A positive offset raises the text 6 pixels. Applying subscript afterwards replaces
            ' it rather than cancelling it out.
            txtResults.SelectionCharOffset = 6
            mIsDirty = True
            mIsFormatDirty = True
        End If
    End Sub


    Private Sub txtResults_GotFocus(sender As Object, e As EventArgs) Handles txtResults.GotFocus
        'the text box does not change colour when it gets focus so forcing it to.
        txtResults.SelectionBackColor = Color.White
    End Sub


    Private Sub txtResults_KeyDown(sender As Object, e As KeyEventArgs) Handles txtResults.KeyDown
        ' Any key marks the text changed, including keys such as the arrows that do not edit it.
        mIsDirty = True
    End Sub


    Private Sub txtResults_MouseDown(sender As Object, e As MouseEventArgs) Handles txtResults.MouseDown
        With txtResults
            ' The font boxes are updated only when the selection has a single font. For a mixed
            ' selection they keep their previous values.
            If .SelectionFont IsNot Nothing Then
                cboFont.Text = .SelectionFont.Name()
                cboFontSize.Text = .SelectionFont.Size.ToString
            End If
        End With
    End Sub


    Private Sub txtResults_LostFocus(sender As Object, e As EventArgs) Handles txtResults.LostFocus
        ' This keeps the selection highlighted while the font boxes have focus, so the user can
        ' see which text a font change will affect.
        txtResults.HideSelection = False
    End Sub


    Private Sub mnuFileNew_Click(sender As Object, e As EventArgs) Handles mnuFileNew.Click
        'If the file is dirty, offer to save it.
        NewFile()
    End Sub


    Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click
        MsgBox(mHelpMessage, MsgBoxStyle.Information, "Editor - Help")
    End Sub
End Class
