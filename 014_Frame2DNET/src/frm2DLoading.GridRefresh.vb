' Rebuilds the member-load and node-load grids from the global load collections, checks one
' member-load grid row, and seeds new member-load rows by load type. The collections are read from
' index 1 while grid rows start at 0, so item i always lands in row i - 1. The row check stops at
' the first failure, reports it through fncDisplayError and leaves HaveError set for the caller.
' The menu handlers pass clicks to helper routines or end the program.
#Region "Imports statements"
Option Strict Off
Option Explicit On
#End Region
Partial Friend Class frm2DLoading
	Inherits System.Windows.Forms.Form

	Private Sub RefreshMemberLoadsGrid()
		Dim mem_load As Object

		'reset the grid
		grid_memb_loads.Rows.Clear()

		' An empty collection leaves the grid cleared with no rows.
		If gcolMemberLoads.Count < 1 Then Exit Sub

		Dim i As Short
		With gcolMemberLoads
			For i = 1 To .Count
				mem_load = .Item(i)
				' Column 0 holds the running number i; Ls and l are shown to three decimals, so
				' 2.5 shows as "2.500".
				grid_memb_loads.Rows.Insert(i - 1, i, mem_load.Member, mem_load.Description, mem_load.G_L, mem_load.X_Y, mem_load.val1, Format(mem_load.Ls, "0.000"), mem_load.val2, Format(mem_load.l, "0.000"))
			Next
		End With

	End Sub
	Public Sub RefreshNodeLoadsGrid()
		Dim n_load As cNodeLoad

		'reset the grid
		grid_node_loads.Rows.Clear()

		'add a row for each node
		Dim i As Short
		' One row is added per node in collection order, so the load loop below can address node i
		' as row i - 1.
		For i = 1 To gcolNodes.Count
			grid_node_loads.Rows.Insert(i - 1, gcolNodes.Item(i).ID)
		Next

		'update to the current nodal loads
		For i = 1 To gcolNodes.Count
			For Each n_load In gcolNodeLoads
				If gcolNodes.Item(i).ID = n_load.NodeID Then
					' Direction is used as the column index, and a later load with the same node
					' and direction overwrites an earlier one; a load of 12.5 shows as "12.50".
					grid_node_loads.Rows(i - 1).Cells(n_load.Direction).Value = Format(n_load.Load, "0.00")
				End If
			Next n_load
		Next i

	End Sub
	''' <summary>
	''' i_row is one-based, so every cell is read from row i_row - 1.
	''' </summary>
	Private Sub CheckMemberLoads_nu(ByRef i_row As Integer, ByRef HaveError As Boolean)
        Dim member_no As Short
        Dim member As CMember

        lbl_error.BackColor =  System.Drawing.SystemColors.Control
        lbl_error.Text = ""

        '=== check member number exists ===
        member_no = Val(fncCellContents(i_row - 1, 1))
        ' HaveError starts True and is cleared only when a member with that number exists.
        HaveError = True
        For Each member In gcolMembers
            If member.Number = member_no Then
                HaveError = False
                GoTo Continue_Renamed
            End If
        Next
Continue_Renamed: 
        If HaveError Then
            fncDisplayError("Loaded member " & member_no & " is not in the structure.")
            Exit Sub
        End If

        '=== check load type is valid ===
        Dim load_type As String
        Dim GLYZ As String
        HaveError = False
        load_type = UCase(fncCellContents(i_row - 1, 2))
        ' UCase makes the check case-insensitive, so "p" passes as "P".
        If (load_type <> "P" And load_type <> "U" And load_type <> "T" And load_type <> "M") Then HaveError = True
        If HaveError Then
            fncDisplayError("Loaded member " & member_no & " has unrecognised load type.")
            Exit Sub
        End If

        GLYZ = UCase(fncCellContents(i_row - 1, 3))
        If (GLYZ <> "G" And GLYZ <> "L") Then HaveError = True
        If HaveError Then
            fncDisplayError("Loaded member " & member_no & " has unrecognised load direction. Must be G or L.")
            Exit Sub
        End If

        GLYZ = UCase(fncCellContents(i_row - 1, 4))
        ' Moment loads must use the Z axis, and all other types must use X or Y.
        If load_type <> "M" Then
            If GLYZ <> "X" And GLYZ <> "Y" Then HaveError = True
        ElseIf load_type = "M" Then
            If GLYZ <> "Z" Then HaveError = True
        End If
        If HaveError Then
            fncDisplayError("Loaded member " & member_no & " has unrecognised load direction axes (X, Y, Z).")
            Exit Sub
        End If

        '=== check load is not zero ===
        GLYZ = CStr(Val(fncCellContents(i_row - 1, 5)))
        ' Val turns non-numeric text into 0, so text such as "abc" also fails as a zero load.
        If GLYZ = 0 Then HaveError = True
        If HaveError Then
            fncDisplayError("Loaded member " & member_no & " has zero load.")
            Exit Sub
        End If

        '=== check load position is given ===
        GLYZ = CStr(Len(fncCellContents(i_row - 1, 6)))
        ' Only an empty position cell fails; the position's value is not checked.
        If GLYZ = 0 Then HaveError = True
        If HaveError Then
            fncDisplayError("Loaded member " & member_no & " has no load position.")
            Exit Sub
        End If

    End Sub
	Private Sub NewMemberLoad(ByVal index As Short)
		Dim i As Short

		grid_memb_loads.Rows.Add()

		i = grid_memb_loads.Rows.Count - 1

		' Indexes 0 to 3 map to P, U, T and M; moment rows also get G and Z preset, since Z is the
		' only axis the check accepts for M.
		Select Case index
			Case 0
				grid_memb_loads.Rows(i).Cells(2).Value = "P"
			Case 1
				grid_memb_loads.Rows(i).Cells(2).Value = "U"
			Case 2
				grid_memb_loads.Rows(i).Cells(2).Value = "T"
			Case 3
				grid_memb_loads.Rows(i).Cells(2).Value = "M"
				grid_memb_loads.Rows(i).Cells(3).Value = "G"
				grid_memb_loads.Rows(i).Cells(4).Value = "Z"
		End Select
	End Sub
	Public Sub mnu_edit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Call GetNotePad()
	End Sub
    ''' <summary>
    ''' End stops the process at once, while mnuFileExit goes through EndProgram.
    ''' </summary>
    Public Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
        End
    End Sub
    Public Sub mnuCalculator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalculator.Click
		Call GetCalculator()
	End Sub
	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		Call EndProgram()
	End Sub
End Class
