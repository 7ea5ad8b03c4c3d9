' Shows text in a resizable text box and lets the user copy, cut, paste or send it to a printer.
' Printing is split between PrintOutput, which sets up the document, and Print_Output, which the
' PrintPage event calls once for each page. The two share StringToPrint and printFont: PrintOutput
' creates both before calling Print, and each page keeps reading from the same reader where the
' last page stopped.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmCodeData
	Inherits System.Windows.Forms.Form
	
	'Printer command next two lines
	Dim StreamToPrint As System.IO.StreamReader
	''' <summary>
	''' PrintOutput creates this reader before printing and closes it afterwards, so it is only
	''' valid while a print job is running.
	''' </summary>
	Dim StringToPrint As System.IO.StringReader
	'Declare the font to be used for printing
	Dim printFont As System.Drawing.Font

	''' <summary>
	''' Hide keeps the form instance and its text, so the form can be shown again.
	''' </summary>
	Private Sub cmdDone_Click()
        'Close the form
        Me.Hide()

    End Sub
	
	Private Sub frmCodeData_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Changing Width or Height raises Resize again, and that second call does the layout, so
        ' this call can stop here.
        If Me.Width < 200 Then
            Me.Width = 200
            Exit Sub
        End If
        If Me.Height < 200 Then
            Me.Height = 200
            Exit Sub
        End If
        ' Keeps the text box 10 pixels smaller than the client area in each direction.
        Me.txtData.Width = Me.ClientRectangle.Width - 10
        Me.txtData.Height = Me.ClientRectangle.Height - 10
	End Sub
	
	Public Sub mnuCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopy.Click
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Me.txtData.Text)
    End Sub
	
	Public Sub mnuDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDone.Click
        Me.Close()
    End Sub
	
	Private Sub txtData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.txtData.SelectionLength = 0
    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click

        PrintOutput(False)

    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Me.txtData.Copy()
    End Sub

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        Me.txtData.Cut()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        Me.txtData.Paste()
    End Sub

    Private Sub PrintOutput(mIsPrintPreview As Boolean)
        ' StandardPrintController prints without showing a progress dialog.
        Dim lDocumentToPrint As New System.Drawing.Printing.PrintDocument()

        lDocumentToPrint.PrintController = New System.Drawing.Printing.StandardPrintController()

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            lDocumentToPrint.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch (left, right, top, bottom). OriginAtMargins
            ' moves the drawing origin to the top-left margin.
            lDocumentToPrint.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 15, 20)
            lDocumentToPrint.OriginAtMargins = True
        Else
            ' If the dialog is cancelled, the method returns before the reader or font is created.
            lDocumentToPrint = Nothing


            Return
        End If


        StringToPrint = New System.IO.StringReader(txtData.Text)
        ' Disposes the font from the previous print job before replacing it.
        If printFont IsNot Nothing Then printFont.Dispose()
        printFont = New System.Drawing.Font("Arial", 10)

        ' Print runs to the end before returning and raises PrintPage once per page until
        ' HasMorePages is False. After that, the handler can be removed and the reader closed.
        AddHandler lDocumentToPrint.PrintPage, AddressOf Print_Output

        If mIsPrintPreview Then
            'Print preview

        Else
            'Print output
            lDocumentToPrint.Print()
        End If

        RemoveHandler lDocumentToPrint.PrintPage, AddressOf Print_Output

        StringToPrint.Close()

    End Sub

    ''' <summary>
    ''' Draws as many lines as fit on one page, starting from the reader's current position.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim lLinesPerPage As Single = 0
        Dim lYPos As Single = 0
        Dim lCount As Integer = 0

        'Calculate the left margin. 

        Dim lLeftMargin As Single = ev.MarginBounds.Left

        'Calculate the top margin
        Dim lTopMargin As Single = ev.MarginBounds.Top + 10

        Dim lLine As String = Nothing

        'Calculate the number of lines we can print per page 
        lLinesPerPage = CSng(0.9 * ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics))

        'Read lines and print them until the page is full
        Do While lCount < lLinesPerPage
            'Read the line
            lLine = StringToPrint.ReadLine()

            'If there are no more lines to print, exit
            If lLine Is Nothing Then
                Exit Do
            End If

            'Calculate the top of the current line.
            lYPos = lTopMargin + (lCount * printFont.GetHeight(ev.Graphics))

            'Print the line
            ev.Graphics.DrawString(lLine, printFont, System.Drawing.Brushes.Black, lLeftMargin, lYPos, New System.Drawing.StringFormat())

            lCount = lCount + 1

        Loop

        ' A non-Nothing last line means the page filled before the text ran out, so another page
        ' is requested.
        If Not lLine Is Nothing Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False

        End If


    End Sub

End Class
