' Pastes tab-separated clipboard text into the load grid when its context-menu Paste item is
' clicked. The clipboard text is parsed into rows of column values. The top-left corner of the
' current selection is found. The parsed block is then written downward from that corner, repeated
' as often as the selected row count allows.
Imports AISC_360_22.UserData


Namespace AISC_360_22
Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

#Region "Grid CopyPaste"
    ''' <summary>
    ''' Whichever grid opened the menu, the paste always targets grdLoads.
    ''' </summary>
    Private Sub dgvContextPaste_Click(sender As Object, e As EventArgs) Handles dgvContextPaste.Click

        PasteClipboardValue(grdLoads)
    End Sub

    Private Sub PasteClipboardValue(ByVal dgv As DataGridView)

        ' The selection is needed both for the start cell and for the repeat count below.
        If dgv.SelectedCells.Count = 0 Then
            Beep()
            MessageBox.Show("No Cell selected", "Paste", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Get the starting cell...
        Dim StartCell As DataGridViewCell = GetStartingCell(dgv)
        ' Despite its name, this counts the distinct row indexes in the selection, which is the
        ' height of the destination.
        Dim lColCount As Integer = dgv.SelectedCells.OfType(Of DataGridViewCell).Select(Function(x) x.RowIndex).Distinct.Count

        ' Get number of rows...
        ' Set defaults...
        ' Snag the paste data...
        Dim clipboardValuesDictionary As Dictionary(Of Integer, Dictionary(Of Integer, String)) = ClipboardValues(Clipboard.GetText())

        Dim repeatNum As Integer = 0
        ' This is never zero, because splitting an empty string yields one empty line, and that
        ' line is kept as a row.
        Dim lRowCount As Integer = clipboardValuesDictionary.Keys.Count

        ' With 6 selected rows and 2 clipboard lines, 6 Mod 2 = 0, so repeatNum is 3; with 5
        ' selected rows, 5 Mod 2 = 1 and nothing is pasted.
        If lColCount Mod lRowCount <> 0 Then
            MessageBox.Show("Selected destination size doesn't match original selection.")
            Exit Sub
        Else
            repeatNum = CInt(lColCount / clipboardValuesDictionary.Keys.Count)
            Debug.Print("repeat " & repeatNum)
        End If

        Dim startRow As Integer, startCol As Integer
        ' startRow is not reset between repeats, so each copy of the block lands directly below
        ' the previous one.
        startRow = StartCell.RowIndex
        ' ------------------ row start
        For i = 1 To repeatNum
            For Each currentRow As Integer In clipboardValuesDictionary.Keys
                startCol = StartCell.ColumnIndex
                For Each currentCol As Integer In clipboardValuesDictionary(currentRow).Keys
                    ' quick check to see if currentCol value is within range of dgv SelectedCells
                    If startCol <= (dgv.Columns.Count - 1) And startRow <= (dgv.Rows.Count - 1) Then
                        Dim cell As DataGridViewCell = dgv.Item(startCol, startRow)
                        cell.Value = clipboardValuesDictionary(currentRow)(currentCol)
                        Debug.Print("cell.value " & cell.Value)
                    End If
                    startCol += 1
                Next
                startRow += 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' Takes the smallest row index and the smallest column index among the selected cells, which
    ''' may come from different cells. It returns Nothing when nothing is selected.
    ''' </summary>
    Private Function GetStartingCell(ByVal dgView As DataGridView) As DataGridViewCell

        If dgView.SelectedCells.Count = 0 Then Return Nothing

        Dim rowIndex As Integer = dgView.Rows.Count - 1
        Dim colIndex As Integer = dgView.Columns.Count - 1

        For Each dgvCell As DataGridViewCell In dgView.SelectedCells
            If dgvCell.RowIndex < rowIndex Then rowIndex = dgvCell.RowIndex
            If dgvCell.ColumnIndex < colIndex Then colIndex = dgvCell.ColumnIndex
        Next
        'set returns the cell where we will start from when pasting
        'This is the top left cell of our currently selected block
        Return dgView(colIndex, rowIndex)

    End Function

    Private Function ClipboardValues(ByVal clipboardvalue As String) As Dictionary(Of Integer, Dictionary(Of Integer, String))
        ' Splitting keeps empty entries, so a trailing newline leaves an empty last line, which
        ' is dropped so it does not count as a row.
        Dim copyValues() As String = clipboardvalue.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        If copyValues.Length > 1 AndAlso copyValues(copyValues.Length - 1).Length = 0 Then ReDim Preserve copyValues(copyValues.Length - 2)
        Dim returnValues As New Dictionary(Of Integer, Dictionary(Of Integer, String))

        For i As Integer = 0 To copyValues.Length - 1
            returnValues(i) = New Dictionary(Of Integer, String)
            ' Each line becomes a row whose tab-separated values are keyed by their 0-based column
            ' position.
            Dim tabArray() As String = copyValues(i).Split(CChar(vbTab))
            If tabArray.Length = 0 Then
                returnValues(i)(0) = String.Empty
            Else
                For k As Integer = 0 To tabArray.Length - 1
                    returnValues(i)(k) = tabArray(k)
                Next
            End If
        Next

        Return returnValues

    End Function

#End Region

End Class
End Namespace
