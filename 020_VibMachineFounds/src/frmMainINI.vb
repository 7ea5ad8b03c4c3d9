' Wires a group of text boxes and an editable grid on the main form to shared input helpers, and
' gives the grid an Excel-like right-click copy and paste. Each text box's Enter, Leave and
' KeyPress events are forwarded to the same three methods on General1, so every box gets identical
' focus and key handling. A right-click on a grid cell makes it current and opens a context menu
' whose Copy puts the selected cells on the clipboard. Paste reads clipboard text into a
' row-by-column dictionary and writes it from the top-left of the selection, repeating the block
' down when the selected row count is a multiple of the pasted rows.
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'txtPiles(3)
    Private Sub txtPiles_3_Enter() Handles txtPiles_3.Enter
        ' Each box passes itself to the shared focus helpers, so adding a box means repeating this
        ' three-handler pattern with its own control name.
        General1.Got_focus_txt(txtPiles_3)
    End Sub
    Private Sub txtPiles_3_Leave() Handles txtPiles_3.Leave
        General1.Lost_focus_txt(txtPiles_3)
    End Sub
    Private Sub txtPiles_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiles_3.KeyPress
        ' Only the event args are passed, so any change to the key press reaches the text box
        ' through e.
        General1.KeyPress_TAB(e)
    End Sub

    'txtPiles(4)
    Private Sub txtPiles_4_Enter() Handles txtPiles_4.Enter
        General1.Got_focus_txt(txtPiles_4)
    End Sub
    Private Sub txtPiles_4_Leave() Handles txtPiles_4.Leave
        General1.Lost_focus_txt(txtPiles_4)
    End Sub
    Private Sub txtPiles_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiles_4.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    'txtPileSoilProps(0)
    Private Sub txtPileSoilProps_0_Enter() Handles txtPileSoilProps_0.Enter
        General1.Got_focus_txt(txtPileSoilProps_0)
    End Sub
    Private Sub txtPileSoilProps_0_Leave() Handles txtPileSoilProps_0.Leave
        General1.Lost_focus_txt(txtPileSoilProps_0)
    End Sub
    Private Sub txtPileSoilProps_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPileSoilProps_0.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    'txtPileSoilProps(1)
    Private Sub txtPileSoilProps_1_Enter() Handles txtPileSoilProps_1.Enter
        General1.Got_focus_txt(txtPileSoilProps_1)
    End Sub
    Private Sub txtPileSoilProps_1_Leave() Handles txtPileSoilProps_1.Leave
        General1.Lost_focus_txt(txtPileSoilProps_1)
    End Sub
    Private Sub txtPileSoilProps_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPileSoilProps_1.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    'txtPileSoilProps(2)
    Private Sub txtPileSoilProps_2_Enter() Handles txtPileSoilProps_2.Enter
        General1.Got_focus_txt(txtPileSoilProps_2)
    End Sub
    Private Sub txtPileSoilProps_2_Leave() Handles txtPileSoilProps_2.Leave
        General1.Lost_focus_txt(txtPileSoilProps_2)
    End Sub
    Private Sub txtPileSoilProps_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPileSoilProps_2.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    'txtPileSoilProps(3)
    Private Sub txtPileSoilProps_3_Enter() Handles txtPileSoilProps_3.Enter
        General1.Got_focus_txt(txtPileSoilProps_3)
    End Sub
    Private Sub txtPileSoilProps_3_Leave() Handles txtPileSoilProps_3.Leave
        General1.Lost_focus_txt(txtPileSoilProps_3)
    End Sub
    Private Sub txtPileSoilProps_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPileSoilProps_3.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    'txtPileSoilProps(4)
    Private Sub txtPileSoilProps_4_Enter() Handles txtPileSoilProps_4.Enter
        General1.Got_focus_txt(txtPileSoilProps_4)
    End Sub
    Private Sub txtPileSoilProps_4_Leave() Handles txtPileSoilProps_4.Leave
        General1.Lost_focus_txt(txtPileSoilProps_4)
    End Sub
    Private Sub txtPileSoilProps_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPileSoilProps_4.KeyPress
        General1.KeyPress_TAB(e)
    End Sub


    Private Sub gridMass_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridMass.CellMouseClick
        ' Header cells report an index of -1, so right-clicks on row or column headers open no
        ' menu.
        If e.Button = MouseButtons.Right And e.ColumnIndex > -1 And e.RowIndex > -1 Then
            Dim cell = Me.gridMass.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ' Making the clicked cell current before the menu opens means Copy and Paste act at
            ' the point the user clicked.
            Me.gridMass.CurrentCell = cell
            dgvContextMenuStrip.Show(Cursor.Position)
        End If
    End Sub

    Private Sub dgvContextCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvContextCopy.Click
        ' GetClipboardContent returns Nothing when nothing can be copied, and then the clipboard
        ' keeps its previous contents.
        Dim dtObj As DataObject = gridMass.GetClipboardContent

        If Not IsNothing(dtObj) Then
            Clipboard.SetDataObject(dtObj)
        End If
        Debug.Print("clipboard " & Clipboard.GetText())

    End Sub

    Private Sub dgvContextPaste_Click(sender As System.Object, e As System.EventArgs) Handles dgvContextPaste.Click
        PasteClipboardValue(gridMass)
    End Sub

    Private Sub PasteClipboardValue(dgv As DataGridView)
        'Build Dictionary<row<Dictionary<col,value>>>
        ' from clipboard data
        'Start at upper-left corner and apply the value to "current" cell and those to the right and beneath
        'This behaves basically the same as the Excel paste function.

        Dim rowIndex As Integer
        Dim colIndex As Integer
        Dim newCell As DataGridViewCell

        If dgv.SelectedCells.Count = 0 Then
            MessageBox.Show("No Cell selected", "Paste")
            Exit Sub
        End If

        'We'll need to know if the rectangular size selected in the destination table is evenly divisable by the size of the ClipboardValues
        'Start with upper left corner selected cell
        Dim startCell As DataGridViewCell = Me.GetStartingCell(dgv)
        ' Counts distinct selected rows, not cells, so a selection of 3 rows by 2 columns gives 3.
        Dim iSelectedCellsCount As Integer = (From dgvCell As DataGridViewCell In dgv.SelectedCells Select cellRowIndex = dgvCell.RowIndex).Distinct.Count
        ' Split always yields at least one line, so the dictionary has at least one row and the
        ' Mod below never divides by zero.
        Dim dClipboardValues As Dictionary(Of Integer, Dictionary(Of Integer, String)) = Me.ClipboardValues(Clipboard.GetText())
        Dim irepeat As Integer = 0
        Dim iTotRow As Integer = dClipboardValues.Keys.Count

        ' With 4 selected rows and 2 clipboard lines the remainder is 0 and the paste goes ahead;
        ' with 3 selected rows it is 1 and the paste is refused.
        If (iSelectedCellsCount Mod iTotRow) <> 0 Then
            MessageBox.Show("Selected destination size doesn't match original selection.")
            Exit Sub
        End If

        ' The Mod check guarantees an exact quotient, so CInt does no rounding; 4 rows over 2
        ' lines gives 2 repeats.
        irepeat = CInt(iSelectedCellsCount / dClipboardValues.Keys.Count)
        Debug.Print("repeat " & irepeat)

        ' Rows advance through every repeat, so the clipboard block is stacked downward irepeat
        ' times. Columns restart at the start column on each line.
        rowIndex = startCell.RowIndex
        For r = 1 To irepeat
            For Each i In dClipboardValues.Keys
                colIndex = startCell.ColumnIndex
                For Each j In dClipboardValues(i).Keys
                    ' Values that fall past the last row or column are dropped, but both indices
                    ' still advance, so the rest of the block keeps its position.
                    If colIndex <= dgv.Columns.Count - 1 And rowIndex <= dgv.Rows.Count - 1 Then
                        newCell = dgv(colIndex, rowIndex)
                        newCell.Value = dClipboardValues(i)(j) 'assign value to the dataGridView cell
                        Debug.Print("cell.value " & newCell.Value)
                    End If
                    colIndex += 1 'Increment column lookup
                Next

                rowIndex += 1 'Increment row selection
            Next
        Next

    End Sub

    ''' <summary>
    ''' The smallest row and smallest column are found separately. With selected cells at row 0,
    ''' column 2 and at row 1, column 0, the start is row 0, column 0, a cell that is not itself
    ''' selected.
    ''' </summary>
    Private Function GetStartingCell(ByVal dgView As DataGridView) As DataGridViewCell
        'Starting from the upper-left corner, return the starting cell. This may not be cell(0,0)
        If dgView.SelectedCells.Count = 0 Then
            Return Nothing
        End If

        ' Seeding with the last row and column is safe because every selected cell lies inside the
        ' grid, so the minimum can only fall.
        Dim iRowMin As Integer = dgView.Rows.Count - 1
        Dim iColMin As Integer = dgView.Columns.Count - 1
        For Each item As DataGridViewCell In dgView.SelectedCells
            If item.RowIndex < iRowMin Then iRowMin = item.RowIndex
            If item.ColumnIndex < iColMin Then iColMin = item.ColumnIndex
        Next
        ' The grid indexer takes the column first and the row second.
        Return dgView(iColMin, iRowMin)

    End Function

    Private Function ClipboardValues(ByVal clipboardvalue As String) As Dictionary(Of Integer, Dictionary(Of Integer, String))
        'Convert from clipboard value "clipboardvalue" to Dictionary(Of Integer, Dictionary(Of Integer, String)) format
        Dim clpboarValue As String = clipboardvalue

        ' Splitting on CRLF with StringSplitOptions.None keeps a trailing empty entry. One trailing
        ' CRLF is removed first, so text "1<tab>2 CRLF 3<tab>4 CRLF" gives two lines. Text that
        ' uses bare LF stays a single line.
        If clpboarValue.EndsWith(Environment.NewLine) Then clpboarValue = clpboarValue.Substring(0, clpboarValue.Length - Environment.NewLine.Length)
        Dim lines As String() = clpboarValue.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        Dim cellArray As String()
        Dim iRow As Integer
        Dim values_Renamed As Dictionary(Of Integer, Dictionary(Of Integer, String)) = New Dictionary(Of Integer, Dictionary(Of Integer, String))
        Dim icell As Integer

        ' Row keys run from 0 in line order, and PasteClipboardValue walks them to place each line
        ' one grid row lower.
        For iRow = 0 To lines.Length - 1
            values_Renamed(iRow) = New Dictionary(Of Integer, String)
            ' Each tab-separated field becomes a column keyed from 0. A line without tabs yields
            ' one entry, and lines may have different column counts.
            cellArray = lines(iRow).Split(vbTab)
            If cellArray.Length = 0 Then
                values_Renamed(iRow)(0) = String.Empty
            Else
                For icell = 0 To cellArray.Length - 1
                    values_Renamed(iRow)(icell) = cellArray(icell)
                Next
            End If
        Next

        Return values_Renamed

    End Function

End Class
