' Writes a plain-text report of the frame model's input to an open file number, and sets up the
' columns of two DataGridViews used for node and member loads. print_input_data reads shared
' counts (NN, NM, NR, Ns, NL) and arrays (ND, MB, Rs, SP, NLD, MLD) alongside the mod2D
' collections, so these must be filled before it runs. Row i of each array is printed next to item
' i of the matching collection. The two grid routines only define columns, widths, visibility and
' read-only flags and add no rows.
Option Explicit On
Imports System.math
Partial Class frm2DLoading
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' f is a file number that must already be open for output, and TAB(n) moves the print position
    ''' to column n. The supports, springs and node loads sections print only when their counts are
    ''' above zero, and the member loads section only when its collection is non-empty.
    ''' </summary>
    Private Sub print_input_data(ByVal f As Int16)
        '--------------------------------
        ' prints the joint and structural data
        '--------------------------------
        Dim cNo As Int16
        Dim i As Int16
        Dim d As Date


        d = Today
        ' The header pairs today's date with the current time formatted as "short time".
        PrintLine(f, TAB(5), "Frame analysis, run on " & d & "    " & Format(Now, "short time"))
        PrintLine(f, TAB(5), "File " & gs_StructureFile)
        PrintLine(f)

        '======================================================================
        'Structure definitions
        '======================================================================
        PrintLine(f, TAB(5), "Structure data. Internal node & member numbers.")
        PrintLine(f, TAB(5), "nodes      " & CStr(NN), TAB(30), "members     " & CStr(NM))
        PrintLine(f, TAB(5), "supports   " & CStr(NR), TAB(30), "springs     " & CStr(Ns))
        PrintLine(f, TAB(5), "node loads " & CStr(NL), TAB(30), "memb. loads " & CStr(ML))
        PrintLine(f, "")

        '-----------------
        ' nodes
        '-----------------
        PrintLine(f, TAB(5), "Nodes")
        PrintLine(f, TAB(5), "(Int.)", TAB(12), "(user)", TAB(20), "  x", TAB(40), "  y")
        For i = 1 To NN
            ' Each row shows the internal index i beside the user ID from gcolNodes(i), so that
            ' collection must be indexed 1 to NN in the same order as ND.
            PrintLine(f, TAB(5), i, TAB(12), mod2D.gcolNodes(i).ID, TAB(20), Format(ND(i, 1), "0.000"), TAB(40), Format(ND(i, 2), "0.000"))
        Next i
        PrintLine(f)


        '-----------------
        ' members
        '-----------------
        PrintLine(f, TAB(5), "Members")
        PrintLine(f, TAB(5), "(end moment releases are :-  0= pinned, 1=continuous)")
        PrintLine(f, TAB(5), TAB(20), "releases")
        ' The header is built from several Print calls that stay on one line until the final
        ' PrintLine. Each member then takes two lines: first the internal node numbers from MB
        ' with the releases, section, area and Ix, then the user member and node numbers tagged
        ' "(user)".
        Print(f, TAB(5), "memb", TAB(10), "start", TAB(16), "end", TAB(20))
        Print(f, " s", TAB(23), "e", TAB(30))
        PrintLine(f, "Section", TAB(45), " area", TAB(60), "Ix", TAB(75), "Length")

        For m As Int16 = 1 To NM
            Print(f, TAB(5), m, TAB(10), MB(m, 1))
            Print(f, TAB(16), MB(m, 2), TAB(20))
            Print(f, mod2D.gcolMembers(m).startRelease(), TAB(23), mod2D.gcolMembers(m).endRelease(), TAB(30))
            ' LTrim and RTrim strip padding so the section ID starts exactly at its tab column.
            Print(f, LTrim(RTrim(CStr(mod2D.gcolMembers(m).ID))), TAB(45), CSng(MB(m, 3)), TAB(60))
            PrintLine(f, CSng(MB(m, 4)), TAB(75), Format(mod2D.gcolMembers(m).Length, "0.000"))
            Print(f, TAB(5), mod2D.gcolMembers(m).Number, TAB(10), mod2D.gcolMembers(m).startN)
            PrintLine(f, TAB(16), mod2D.gcolMembers(m).endN, TAB(20), "(user)")
        Next m
        PrintLine(f)

        '-----------------
        ' prop
        '-----------------
        PrintLine(f, TAB(5), "Youngs Modulus " & CStr(mod2D.gE_Young))
        PrintLine(f)

        '-----------------
        ' supports
        '-----------------
        If NR > 0 Then
            PrintLine(f, TAB(5), "Supports")
            PrintLine(f, TAB(5), "Node", TAB(20), " restraints")
            PrintLine(f, TAB(5), "Int.", TAB(12), "User")
            For i = 1 To NR
                ' Rs(i, 1) is printed in the internal node column, and Rs(i, 2) appears in
                ' brackets after the support description.
                PrintLine(f, TAB(5), Rs(i, 1), TAB(12), mod2D.gcolSupports(i).node, TAB(20), mod2D.gcolSupports(i).Description & " (" & Rs(i, 2) & ")")

            Next i
            PrintLine(f)


        End If
        '-----------------
        'springs
        '-----------------
        If Ns > 0 Then
            PrintLine(f, TAB(5), "Springs")
            PrintLine(f, TAB(5), "Node", TAB(20), "direction", TAB(40), "stiffness")
            PrintLine(f, TAB(5), "Int.", TAB(12), "User")
            ' Ns is converted with CShort to match the Int16 loop variable.
            For i = 1 To CShort(Ns)
                PrintLine(f, TAB(5), SP(i, 1), TAB(12), mod2D.gcolSprings(i).node, TAB(20), mod2D.gcolSprings(i).Description, TAB(35), SP(i, 2), TAB(50), SP(i, 3))
            Next
            PrintLine(f)
        End If

        '-----------------
        ' node loads
        '-----------------
        If NL > 0 Then
            PrintLine(f, TAB(5), "Node loads")
            PrintLine(f, TAB(5), "node", TAB(15), "Load", TAB(30), "direction")
            For i = 1 To NL
                Print(f, TAB(5), NLD(i, 1), TAB(15), NLD(i, 3), TAB(30))
                ' Direction codes 1, 2 and 3 print as FX, FY and MZ and end the line started by
                ' the Print above.
                If NLD(i, 2) = 1 Then
                    PrintLine(f, "FX")
                End If
                If NLD(i, 2) = 2 Then
                    PrintLine(f, "FY")
                End If
                If NLD(i, 2) = 3 Then
                    PrintLine(f, "MZ")
                End If
            Next i
            PrintLine(f)
        End If

        '-----------------
        ' member loads
        '-----------------
        If mod2D.gcolMemberLoads.Count > 0 Then


            PrintLine(f, TAB(5), "Member loads")

            Print(f, TAB(5), "memb", TAB(12), "type", TAB(18), "axes", TAB(25), "P,M,w1", TAB(35))
            PrintLine(f, "a", TAB(45), "w2", TAB(55), "b")
            PrintLine(f, TAB(5), "(User)")
            ' The loop runs over the collection's Count, and row i of MLD is read together with
            ' item i of the collection.
            For i = 1 To mod2D.gcolMemberLoads.Count
                ' Declared as Object, so Member, Description, G_L and X_Y are resolved by late
                ' binding at run time.
                Dim lmld As Object = mod2D.gcolMemberLoads.Item(i)
                Print(f, TAB(5), lmld.Member, TAB(12), lmld.Description)
                Print(f, TAB(18), lmld.G_L & lmld.X_Y, TAB(25))
                lmld = Nothing
                ' The last column is the sum of MLD(i, 7) and MLD(i, 6) to two decimals, so values
                ' of 2.0 and 1.5 print as 3.50.
                PrintLine(f, MLD(i, 4), TAB(35), MLD(i, 6), TAB(45), MLD(i, 5), TAB(55), (Format(MLD(i, 7) + MLD(i, 6), "0.00")))
            Next i
            PrintLine(f)
        End If
        PrintLine(f, TAB(5), "---------------------------------------------------------------------")
        PrintLine(f)

    End Sub

    Private Sub SetUpMemberLoadsGrid()
        Dim dgv As DataGridView = grid_memb_loads
        Dim defaultCellStyle As New DataGridViewCellStyle

        With dgv

            ' Nine columns match the nine header names below. Column 0 is narrow, read-only and
            ' hidden, and only columns 1 and 2 are made non-sortable.
            .ColumnCount = 9
            ' col 0 hidden to hold the item index in the collection
            .Columns(0).Name = "i"
            .Columns(1).Name = "Memb."
            .Columns(2).Name = "L.type"
            .Columns(3).Name = "G/L"
            .Columns(4).Name = "X/Y"
            .Columns(5).Name = "P, M, w1"
            .Columns(6).Name = "a"
            .Columns(7).Name = "w2"
            .Columns(8).Name = "b"

            .RowHeadersWidth = 20
            .Columns(0).Width = 10
            .Columns(1).Width = 45
            .Columns(2).Width = 45
            .Columns(3).Width = 35
            .Columns(4).Width = 35
            .Columns(5).Width = 60
            .Columns(6).Width = 60
            .Columns(7).Width = 60
            .Columns(8).Width = 60
            .Columns(0).ReadOnly = True

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Visible = False

            ' One centred style object is shared by all column headers.
            defaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = defaultCellStyle

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        End With
        ' Only the local reference is cleared, and the grid keeps its settings.
        dgv = Nothing

    End Sub
    Private Sub SetUpNodeLoadsGrid()
        Dim dgv As DataGridView = grid_node_loads
        With dgv
            ' Column 0 is read-only, so only the FX, FY and MZ cells can be edited by the user.
            .ColumnCount = 4
            .Columns(0).Name = "Node"
            .Columns(1).Name = "FX"
            .Columns(2).Name = "FY"
            .Columns(3).Name = "MZ"
            .RowHeadersWidth = 20
            .Columns(0).Width = 35
            .Columns(1).Width = 45
            .Columns(2).Width = 45
            .Columns(3).Width = 45
            .Columns(0).ReadOnly = True
        End With
        dgv = Nothing
    End Sub
End Class
