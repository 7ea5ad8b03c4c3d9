' Reads the load input of a 2D frame analysis from the form's grids into global collections: node
' loads from grid_node_loads, member loads from grid_memb_loads, and a generated self-weight load
' for each member when gAddSelfWeight is set. Member-load reading checks each row column by
' column, shows problems in lbl_error through fncDisplayError and sets the caller's loading_error
' flag. Reading stops after the row where the flag is set. Two fncCellContents overloads turn a
' cell value into a string and return "" for empty cells or failing reads, so blank entries are
' tested against "". Each Read routine replaces its collection with a new one, so calling it again
' drops earlier results.
Option Strict Off
Option Explicit On

Partial Friend Class frm2DLoading
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Fills the eight stiffness coefficient modifiers for the end-condition code t. Only codes 1,
    ''' 2 and 3 set values; any other code leaves all eight at zero.
    ''' </summary>
    Private Sub memRelease(ByRef t As Short, ByRef K1 As Short, ByRef K2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)
        '   Calculates the local stiffness matrix coefficient modifiers at the release, ie userTiffno terms (K1,K2,K3,K4,K5,K6,K7 and K8)
        Dim ua As Short

        ' Zeroing first matters because the outputs are ByRef and may hold the caller's old
        ' values. Cases 2 and 3 assign only four coefficients, so the rest must already be zero.
        K1 = 0 : K2 = 0 : k3 = 0 : k4 = 0 : k5 = 0 : k6 = 0 : k7 = 0 : k8 = 0

        Select Case t
            Case 1 'both ends fixed
                K1 = 12 : K2 = 6 : k3 = 6 : k4 = 4 : k5 = -6 : k6 = 2 : k7 = -6 : k8 = 4
            Case 2 'first end pinned
                K1 = 3 : K2 = 3 : k4 = 3 : k5 = -3
            Case 3 'second end pinned
                K1 = 3 : k3 = 3 : k7 = -3 : k8 = 3
        End Select
    End Sub

    ''' <summary>
    ''' Beeps and shows the message white on red in lbl_error. Colours are not reset here, so the
    ''' label stays red until other code changes it. A later call overwrites the text, so only the
    ''' last message of a row stays visible.
    ''' </summary>
    Private Sub fncDisplayError(ByRef t As String)
        Dim col As Color

        Beep()
        lbl_error.BackColor = Color.Red
        lbl_error.ForeColor = Color.White
        lbl_error.Text = t

    End Sub

    ''' <summary>
    ''' Grid row arow-1 holds the loads of the node at position arow in gcolNodes, and columns 1 to
    ''' 3 become Direction 1 to 3. Each non-empty cell gives its own cNodeLoad, so a node with two
    ''' filled columns yields two entries. Any exception while building an entry skips that cell
    ''' silently.
    ''' </summary>
    Private Sub ReadNodeLoadsGrid()
        Dim acell As Short
        Dim arow As Short

        gcolNodeLoads = New Collection
        For arow = 1 To gcolNodes.Count
            For acell = 1 To 3
                If Len(fncCellContents(grid_node_loads, arow - 1, acell)) Then
                    Try
                        Dim aNodeLoad As cNodeLoad = New cNodeLoad
                        aNodeLoad.Nodei = arow
                        aNodeLoad.NodeID = gcolNodes.Item(arow).ID
                        aNodeLoad.Direction = acell
                        ' Val reads the leading number, so "2.5kN" gives 2.5 and a non-numeric
                        ' entry gives 0, which is still added as a load.
                        aNodeLoad.Load = Val(grid_node_loads.Rows(arow - 1).Cells(acell).Value)
                        gcolNodeLoads.Add(aNodeLoad)
                    Catch ex As Exception

                    End Try
                End If
            Next acell
        Next arow

    End Sub

    ''' <summary>
    ''' Any exception, such as a row or column index outside the grid, gives "". Under Option Strict
    ''' Off a non-string value is converted to its string form.
    ''' </summary>
    Private Function fncCellContents(ByVal DVG As DataGridView, ByVal row As Integer, ByVal cell As Integer) As String
        fncCellContents = ""
        Try
            If String.IsNullOrEmpty(DVG.Rows(row).Cells(cell).Value) Then Exit Function
            fncCellContents = DVG.Rows(row).Cells(cell).Value
        Catch ex As Exception
            fncCellContents = ""
        End Try
    End Function

    ''' <summary>
    ''' The collection and gStructureWeight are reset before the gAddSelfWeight test, so no stale
    ''' self-weight remains when it is off. Each member gets one uniform global-Y load over its
    ''' whole length (Ls = 0, l = Length, val2 = val1). Members are read late-bound through Object.
    ''' </summary>
    Private Sub ReadSelfWeightLoading()
        Dim i As Short
        Dim aaSin As Double
        Dim aMemberLoad As CMemberLoad
        Dim aMem As Object

        mColSelfWeightLoads = New Collection
        gStructureWeight = 0.0!
        If gAddSelfWeight = False Then Exit Sub ' don't add self weight loading when optimizing

        For i = 1 To gcolMembers.Count
            aMemberLoad = New CMemberLoad
            aMem = gcolMembers.Item(i)
            aMemberLoad.Memberi = i
            aMemberLoad.Member = aMem.Number
            aMemberLoad.startNi = aMem.startNi
            aMemberLoad.endNi = aMem.endNi
            aMemberLoad.Description = "U"
            aMemberLoad.lType = 1 ' this seems to be redundant
            aMemberLoad.Direction = 2 ' seems also redundant
            aMemberLoad.G_L = "G"    'Global Direction
            aMemberLoad.X_Y = "Y"    'Local  Direction
            ' The load intensity is divided by Math.Cos of the member angle, so for an angle of 0
            ' the divisor is 1. The analysis takes a global Y load per unit horizontal length, and
            ' ThetaZrad is 0 for a vertical member, so the divisor is never near zero.
            aaSin = Math.Cos(aMem.ThetaZrad)
            ' Example: load factor 1.2, Area 0.01, density 78.5 and an angle of 0 give val1 = -1.2
            ' * 0.01 * 78.5 / 1 = -0.942. At an angle of 60 degrees the cosine is 0.5, so the
            ' intensity doubles to -1.884.
            aMemberLoad.val1 = -gLoadFactor2D_SW * aMem.Area * gMaterialDensity / aaSin 'multiply by -1 as positive Y in -ve
            aMemberLoad.val2 = aMemberLoad.val1
            aMemberLoad.Ls = 0.0#
            aMemberLoad.l = aMem.Length
            ' This adds the factored weight per unit member length times the length. With the
            ' example above and l = 5, it adds 4.71.
            gStructureWeight = gStructureWeight + Math.Abs(aMemberLoad.val1 * aaSin * aMemberLoad.l) ' remove the factor here and apply it on output
            aMem = Nothing
            mColSelfWeightLoads.Add(aMemberLoad)
        Next i
        ' With the numbers above, 4.71 / 1.2 = 3.925, the unfactored weight of that member.
        gStructureWeight = gStructureWeight / gLoadFactor2D_SW 'remove the load factor applied during analysis
    End Sub

    ''' <summary>
    ''' Grid columns are 1 member number, 2 load type, 3 G or L, 4 axis, 5 w1, 6 a, 7 w2 and 8 b. A
    ''' row runs through every check even after its first error, so it can show several messages in
    ''' turn.
    ''' </summary>
    Private Sub ReadMemberLoadsGrid(ByRef loading_error As Boolean)
        'Reads the member loads data from Grid_Member_Loads
        'and adds results as individual entries into gcolMemberLoads.

        Dim aMemberLoad As CMemberLoad
        Dim aMember As CMember
        Dim arow As Integer
        Dim aloadType As String
        Dim i As Integer, j As Integer, j1 As Integer, j2 As Integer
        Dim aCoordSystem As String
        Dim aLoadDirection As String
        Dim ACell As Integer
        Dim ok As Boolean
        Dim atext As String
        Dim value As Single
        Dim aNi As Integer
        Dim alpha_load As Boolean = False
        Dim alpha As Single
        Dim w1 As Double
        Dim w2 As Double
        Dim dist As Single
        Dim no_problems_with_this_load_case As Boolean
        Dim full_member_load As Boolean

        gcolMemberLoads = New Collection
        full_member_load = False
        For arow = 1 To grid_memb_loads.RowCount
            aMemberLoad = New CMemberLoad
            no_problems_with_this_load_case = False
            alpha_load = False
            'the member number
            For Each aMember In gcolMembers
                ' The member is found only if its Number equals the numeric value of column 1.
                ' alpha_load is set together with the found flag, so position a is read further on
                ' only for members that exist.
                If aMember.Number = Val(fncCellContents(arow - 1, 1)) Then
                    no_problems_with_this_load_case = True
                    alpha_load = True
                End If
            Next aMember
            If no_problems_with_this_load_case = False Then
                loading_error = True
                ' Val of an empty or non-numeric cell is 0, so such rows, and negative numbers,
                ' get the "invalid" message instead of "not in the structure".
                If Val(fncCellContents(arow - 1, 1)) > 0 Then
                    atext = "Loaded member " & CStr(Val(fncCellContents(arow - 1, 1))) & " is not in the structure."
                    fncDisplayError(atext)
                Else
                    atext = "Row " & CStr(arow) & "  Member number is invalid."
                    fncDisplayError(atext)
                End If
            Else
                'get node numbers
                aMemberLoad.Member = Val(fncCellContents(arow - 1, 1))
                ' The earlier loop proved a match exists, so j1 stops at the first member with
                ' that number.
                For j1 = 1 To gcolMembers.Count
                    If aMemberLoad.Member = gcolMembers.Item(j1).Number Then Exit For
                Next j1
                aNi = CInt(j1)
                aMemberLoad.Memberi = CShort(aNi)
                aMemberLoad.startN = gcolMembers.Item(j1).startN
                aMemberLoad.endN = gcolMembers.Item(j1).endN
                ' The nodes are searched by ID. If no ID matches, the For loop ends with j1 at
                ' gcolNodes.Count + 1.
                For j1 = 1 To gcolNodes.Count
                    If gcolNodes.Item(j1).ID = gcolMembers.Item(aNi).startN Then
                        Exit For
                    End If
                Next j1
                i = j1
                For j2 = 1 To gcolNodes.Count
                    If gcolNodes.Item(j2).ID = gcolMembers.Item(aNi).endN Then
                        Exit For
                    End If
                Next j2
                j = j2
                ' startNi and endNi are 1-based positions in gcolNodes, not node IDs.
                aMemberLoad.startNi = CShort(i) 'easier to store these now than later
                aMemberLoad.endNi = CShort(j)
            End If

            'Description
            aloadType = UCase(fncCellContents(arow - 1, 2))
            ' UCase lets lowercase types pass. An invalid type is not stored, and later steps
            ' treat it as neither P/M nor U/T.
            If Not (aloadType = "P" Or aloadType = "U" Or aloadType = "T" Or aloadType = "M") Then
                loading_error = True
                atext = "Row " & CStr(arow) & "  Unrecognised load type (P, U, T, M)."
                fncDisplayError(atext)
            Else
                aMemberLoad.Description = aloadType
            End If

            'G_L 
            aCoordSystem = UCase(fncCellContents(arow - 1, 3))
            If Not (aCoordSystem = "G" Or aCoordSystem = "L") Then
                loading_error = True
                atext = "Row " & CStr(arow) & "  Unrecognised load direction (G or L)."
                fncDisplayError(atext)
            Else
                aMemberLoad.G_L = aCoordSystem
            End If

            'X_Y
            ok = True
            aLoadDirection = UCase(fncCellContents(arow - 1, 4))
            ' Moment loads must act about Z, and all other types along X or Y.
            If aloadType = "M" Then
                If Not (aLoadDirection = "Z") Then
                    loading_error = True : ok = False
                End If
            Else
                If Not (aLoadDirection = "X" Or aLoadDirection = "Y") Then
                    loading_error = True : ok = False
                End If
            End If
            If ok = False Then
                atext = "Row " & CStr(arow) & "  Unrecognised load direction axes (X, Y, Z)."
                fncDisplayError(atext)
            Else
                aMemberLoad.X_Y = aLoadDirection
            End If

            'Val1
            If fncCellContents(arow - 1, 5) = "" Then
                loading_error = True
                atext = "Row " & CStr(arow) & "  no load applied"
                fncDisplayError(atext)
            Else
                ' A non-numeric w1 becomes 0 without an error here. Only U and T loads are later
                ' checked for zero.
                aMemberLoad.val1 = Val(fncCellContents(arow - 1, 5))
            End If

            'a  (Ls value)
            If fncCellContents(arow - 1, 6) = "" Then
                loading_error = True
                atext = "Row " & CStr(arow) & "  No load position a."
                fncDisplayError(atext)
            ElseIf alpha_load = True Then
                dist = Val(fncCellContents(arow - 1, 6))
                ' a equal to the member length passes this test.
                If dist > gcolMembers.Item(aNi).Length Then
                    loading_error = True
                    atext = "Row " & CStr(arow) & "    a >= member length"
                    fncDisplayError(atext)
                Else
                    Select Case aloadType
                        Case "P", "M"
                            ' For P and M, a value from -1 to 0 is a fraction of the length. For
                            ' example, a = -0.25 on an 8 m member gives Ls = 2. Positive values
                            ' are distances.
                            If dist < -1 Then
                                'invalid
                                loading_error = True
                                atext = "Row " & CStr(arow) & "  -ve a (< -1.0) is only for type U or T"
                                fncDisplayError(atext)
                            ElseIf (dist >= -1 And dist <= 0) Then 'the case of a < 0
                                aMemberLoad.Ls = Math.Abs(dist * gcolMembers.Item(aNi).Length)
                            Else
                                aMemberLoad.Ls = dist
                            End If
                        Case "U", "T"
                            ' For U and T, any negative a means the whole member: Ls = 0, l =
                            ' Length, and column 8 is not read.
                            If dist < 0 Then
                                'force full load on this member
                                full_member_load = True
                                aMemberLoad.Ls = 0.0#
                                aMemberLoad.l = gcolMembers.Item(aNi).Length
                            Else
                                aMemberLoad.Ls = dist
                                ' b is the end position measured from the member start, so the
                                ' rule is a < b <= length. For a 4 m member, a = 1 and b = 3 pass,
                                ' while b = 5 fails.
                                If fncCellContents(arow - 1, 8) = "" Then
                                    loading_error = True
                                    atext = "Row " & CStr(arow) & "    no load end position."
                                    fncDisplayError(atext)
                                Else
                                    aMemberLoad.l = Val(fncCellContents(arow - 1, 8))
                                    If aMemberLoad.l > gcolMembers.Item(aNi).Length Then
                                        loading_error = True
                                        atext = "Row " & CStr(arow) & "    b > member length"
                                        fncDisplayError(atext)
                                    ElseIf aMemberLoad.Ls >= aMemberLoad.l Then
                                        loading_error = True
                                        atext = "Row " & CStr(arow) & "    a >= b"
                                        fncDisplayError(atext)
                                    End If
                                End If
                            End If
                        Case Else
                    End Select
                End If

            End If

            'Val2
            If aloadType = "U" Or aloadType = "T" Then
                ' A trapezoidal load needs its own end intensity.
                If aloadType = "T" Then 'Val2 is required
                    If fncCellContents(arow - 1, 7) = "" Then
                        loading_error = True
                        atext = "Row " & CStr(arow) & "    no w2."
                        fncDisplayError(atext)
                    Else
                        aMemberLoad.val2 = Val(fncCellContents(arow - 1, 7))
                    End If
                ElseIf aloadType = "U" Then 'val2 is not required
                    ' A uniform load copies w1 to w2, so the zero and sign checks below apply to
                    ' both types alike.
                    aMemberLoad.val2 = aMemberLoad.val1
                End If
                ' Zero at one end is allowed. For example, w1 = -2 with w2 = 0 passes, while w1 =
                ' -2 with w2 = 3 is rejected as mixed signs.
                If aMemberLoad.val1 = 0 And aMemberLoad.val2 = 0 Then 'both are zero
                    loading_error = True
                    atext = "Row " & CStr(arow) & "    has w1 and w2 as zero"
                    fncDisplayError(atext)
                ElseIf (aMemberLoad.val1 >= 0 And aMemberLoad.val2 >= 0) _
                        Or (aMemberLoad.val1 <= 0 And aMemberLoad.val2 <= 0) Then 'both have same sign
                Else
                    loading_error = True
                    atext = "Row " & CStr(arow) & "   w1 and w2 are of opposite signs."
                    fncDisplayError(atext)
                End If
            End If
            ' The row is added even when it failed, then reading stops. loading_error is ByRef and
            ' never cleared here, so a True value on entry ends the loop after the first row.
            gcolMemberLoads.Add(aMemberLoad)
            If loading_error = True Then Exit Sub 'no point wasting time if there are errors
        Next arow
    End Sub

    ''' <summary>
    ''' Works like the two-argument version above but always reads grid_memb_loads. Out-of-range
    ''' indexes or failing conversions give "".
    ''' </summary>
    Private Function fncCellContents(ByVal row As Integer, ByVal cell As Integer) As String
        fncCellContents = ""
        Try
            If String.IsNullOrEmpty(grid_memb_loads.Rows(row).Cells(cell).Value) Then Exit Function
            fncCellContents = grid_memb_loads.Rows(row).Cells(cell).Value
        Catch ex As Exception
            fncCellContents = ""
        End Try
    End Function

End Class
