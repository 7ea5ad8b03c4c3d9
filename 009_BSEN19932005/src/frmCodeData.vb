' Shows text in a resizable box, with clipboard commands and printing of the text. PrintOutput
' asks for a printer, then opens a StringReader over the text and a font, storing both in fields.
' It attaches Print_Output to the PrintPage event and prints. Print_Output draws one page from
' that shared reader per call and continues until the reader is exhausted. Both fields are valid
' only while PrintOutput's Print call runs, because it closes and disposes them afterwards.
Imports System.Drawing.Printing
Imports System.io

Public Class frmCodeData
    Private StreamToPrint As StreamReader
    Private StringToPrint As StringReader
    Private printFont As Font

    Private Sub cmdDone_Click()

        Me.Hide()

    End Sub
    Private Sub frmCodeData_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Only one dimension is corrected per event. Setting Width raises Resize again, and that
        ' later call checks Height. Once both are at least 200, the text box fills the client area
        ' less 10 pixels.
        If Me.Width < 200 Then
            Me.Width = 200
        ElseIf Me.Height < 200 Then
            Me.Height = 200
        Else
            txtData.Width = Me.ClientRectangle.Width - 10
            txtData.Height = Me.ClientRectangle.Height - 10
        End If
    End Sub

    Sub mnuCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopy.Click
        ' The clipboard is cleared first, so empty text leaves it empty rather than holding older
        ' content. SetText rejects empty text, hence the check.
        My.Computer.Clipboard.Clear()
        If Not String.IsNullOrEmpty(txtData.Text) Then
            My.Computer.Clipboard.SetText(txtData.Text)
        End If
    End Sub

    Public Sub mnuDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDone.Click
        Me.Close()
    End Sub

    Private Sub txtData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtData.SelectionLength = 0
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintOutput(False)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        txtData.Copy()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        txtData.Cut()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        txtData.Paste()
    End Sub


    Private Sub PrintOutput(ByVal mIsPrintPreview As Boolean)
        Dim PrintDoc As New PrintDocument

        ' StandardPrintController prints without the progress dialog.
        PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController

        Dim StatusID As DialogResult = PrintDialog1.ShowDialog
        If StatusID = Windows.Forms.DialogResult.OK Then
            PrintDoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are left 40, right 10, top 15, bottom 20, in hundredths of an inch.
            PrintDoc.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 15, 20)
            PrintDoc.OriginAtMargins = True
        Else
            PrintDoc = Nothing
            Exit Sub
        End If

        ' Print_Output reads these fields, so they must be set before Print runs. Print raises
        ' PrintPage synchronously, so closing them afterwards is safe.
        StringToPrint = New StringReader(txtData.Text)
        printFont = New Font("Arial", 10)

        AddHandler PrintDoc.PrintPage, AddressOf Print_Output

        If mIsPrintPreview Then
        Else
            PrintDoc.Print()
        End If

        RemoveHandler PrintDoc.PrintPage, AddressOf Print_Output
        StringToPrint.Close()
        printFont.Dispose()
    End Sub

    Sub Print_Output(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Lines per page use 90% of the margin height. Example: height 1000 and line height 16
        ' give 56.25, so lines i = 0 to 56 are drawn, 57 in all.
        Dim linesPerPage As Single = 0
        Dim yPos As Single = 0
        Dim i As Int32 = 0
        Dim leftMargin As Single = ev.MarginBounds.Left
        Dim topMargin As Single = ev.MarginBounds.Top + 10
        Dim line As String = Nothing

        ' Calculate the number of lines per page.
        linesPerPage = CSng(0.9 * ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics))
        ' Print each line of the file.
        While i < linesPerPage
            line = StringToPrint.ReadLine()
            ' ReadLine returns Nothing at the end of the text, which ends the page early.
            If line Is Nothing Then
                Exit While
            End If
            ' Example: top 25, line height 16 and i = 3 give yPos 73.
            yPos = topMargin + (i * _
                 printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, _
               leftMargin, yPos, New StringFormat())
            i += 1
        End While

        ' If more lines exist, print another page.
        If Not line Is Nothing Then
            ' A non-Nothing line means the page filled before the text ran out. The reader keeps
            ' its position, so the next PrintPage continues from there.
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
    End Sub

End Class
