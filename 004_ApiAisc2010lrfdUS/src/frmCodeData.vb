' Shows text in a resizable text box and offers clipboard copy, cut, paste and printing.
' PrintOutput asks for a printer, then creates a shared StringReader over the text and a font for
' the print routine. It then runs a synchronous print job. Print_Output is called once per page
' and continues reading from that shared reader, so the reader and font must exist before Print
' runs and be released only after it returns.
Imports System.Drawing.Printing

Public Class frmCodeData

	Private StreamToPrint As System.IO.StreamReader
	Private StringToPrint As System.IO.StringReader
	Private printFont As Font

	Private Sub cmdDone_Click()

		Me.Hide()

	End Sub


	Private Sub frmCodeData_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

		' Width is corrected first and height only when width is fine, since each correction
		' raises Resize again; the text box is sized only once both dimensions are at least 200.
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

		My.Computer.Clipboard.Clear()
		My.Computer.Clipboard.SetText(txtData.Text)

	End Sub


	Sub mnuDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDone.Click

		Me.Close()

	End Sub


	Private Sub txtData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

		txtData.SelectionLength = 0

	End Sub


	Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

		PrintOutput(False)

	End Sub

	Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyToolStripMenuItem.Click

		txtData.Copy()

	End Sub

	Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CutToolStripMenuItem.Click

		txtData.Cut()

	End Sub

	Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PasteToolStripMenuItem.Click

		txtData.Paste()

	End Sub

	Private Sub PrintOutput(ByVal mIsPrintPreview As Boolean)

		Dim pd As New System.Drawing.Printing.PrintDocument()
		' StandardPrintController prints without the default progress window.
		pd.PrintController = New StandardPrintController()

		' Cancelling the dialog disposes the document and prints nothing.
		If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

			pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
			' Left, right, top and bottom margins are in hundredths of an inch.
			pd.DefaultPageSettings.Margins = New Margins(40, 10, 15, 20)

			pd.OriginAtMargins = True

		Else

			pd.Dispose()
			pd = Nothing
			Exit Sub

		End If

		StringToPrint = New System.IO.StringReader(txtData.Text)
		printFont = New Font("Arial", 10)

		AddHandler pd.PrintPage, AddressOf Print_Output

		If mIsPrintPreview Then
		Else
			pd.Print()
		End If

		RemoveHandler pd.PrintPage, AddressOf Print_Output

		StringToPrint.Close()
		printFont.Dispose()
		pd.Dispose()

	End Sub

	Public Sub Print_Output(sender As Object, ev As PrintPageEventArgs)

		' * Print the content of the StringToPrint string to
		' * the printer.

		Dim yPosition As Single = 0
		Dim leftMargin As Single = ev.MarginBounds.Left
		Dim topMargin As Single = ev.MarginBounds.Top + 10
		Dim line As String = Nothing
		Dim amount As Single = 0
		Dim ct As Integer = 0

		'* Calculate the number of lines per page.
		amount = (0.9 * ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics))

		While ct < amount
			line = StringToPrint.ReadLine()
			If line Is Nothing Then
				Exit While
			End If

			yPosition = topMargin + (ct * printFont.GetHeight(ev.Graphics))
			'* Draw text from the stream
			ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPosition, New StringFormat())

			ct = ct + 1
		End While

		'*If more lines exist, print another page.
		If Not (line Is Nothing) Then
			ev.HasMorePages = True
		Else
			ev.HasMorePages = False
		End If

	End Sub

End Class
