' Writes a plain-text echo of the frame model's input to an already-open file number, and lays out
' the columns of four data grids on the form. print_input_data reads global counts (NN, NM, NR,
' Ns, NL, ML), the arrays ND, MB, Rs, SP and MLD, and the global collections. It prints sections
' in a fixed order: header, counts, nodes, members, modulus, supports, springs, node loads, wave
' data, then member loads. Arrays and collections are both indexed from 1, so row i of an array
' must describe item i of its matching collection. The grid routines only set column count, names,
' widths, alignment and sort mode, and share no state with the printing code.
Option Explicit On
Imports System.Drawing.Color

Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ' arrays, counters & other variables

#End Region

#Region "code to write input data to file"

    ''' <summary>
    ''' f is a file number the caller has already opened for output; this routine only writes to it
    ''' and never opens or closes it.
    ''' </summary>
    Private Sub print_input_data(ByVal f As Short)

        Dim mydate As Date = Today
        Dim i As Short, j As Short, k As Short, l As Short
        Dim o As Short, s As Short
        Dim colNodes As Collection
        Dim obj

        ' input file & main data
        PrintLine(f, TAB(5), "Frame analysis output, run on " & mydate & "    " & Format(Now, "short time"))
        PrintLine(f, TAB(5), "Input file: " & gs_StructureFile)
        PrintLine(f)

        PrintLine(f, TAB(5), "Structure data. Internal node & member numbers.")
        ' Each line holds two count fields, placed at columns 5 and 30.
        PrintLine(f, TAB(5), "nodes      " & NN, TAB(30), "members     " & NM)
        PrintLine(f, TAB(5), "supports   " & NR, TAB(30), "springs     " & Ns)
        PrintLine(f, TAB(5), "node loads " & NL, TAB(30), "memb. loads " & ML)
        PrintLine(f, "")

        ' node coords
        PrintLine(f, TAB(5), "Nodes")
        PrintLine(f, TAB(20), "  x", TAB(40), "  y")
        colNodes = gcolNodes
        ' The loop runs to NN rather than the collection count, so gcolNodes must hold at least NN
        ' nodes; ND(i, 1) and ND(i, 2) are printed to three decimals under the x and y headings.
        For i = 1 To NN
            PrintLine(f, TAB(5), gcolNodes(i).ID, TAB(20), Format(ND(i, 1), "0.000"), TAB(40), Format(ND(i, 2), "0.000"))
        Next i
        PrintLine(f)

        ' member connections etc
        PrintLine(f, TAB(5), "Members")
        PrintLine(f, TAB(5), "(end moment releases are :-  0= pinned, 1=continuous)")
        PrintLine(f, TAB(5), TAB(20), "releases")
        ' The member header is built across several Print calls, each leaving the line open, and
        ' only the PrintLine at the end ends it; "s" and "e" sit under "releases".
        Print(f, TAB(5), "memb", TAB(10), "start", TAB(16), "end", TAB(20))
        Print(f, " s", TAB(23), "e", TAB(30))
        PrintLine(f, "Section", TAB(45), " area", TAB(60), "Ix", TAB(75), "Length")

        For i = 1 To NM
            ' Each member row is likewise assembled from several Print calls and ended by the
            ' PrintLine that writes Ix and Length.
            Print(f, TAB(5), gcolMembers(i).Number, TAB(10), gcolMembers(i).startN)
            Print(f, TAB(16), gcolMembers(i).endN, TAB(20))
            Print(f, gcolMembers(i).startRelease, TAB(23), gcolMembers(i).endRelease, TAB(30))
            ' Trimming both sides of the section ID keeps padded names from spilling past the area
            ' column at TAB(45); MB(i, 3) is printed as area and MB(i, 4) as Ix, each narrowed to
            ' Single.
            Print(f, LTrim(RTrim(gcolMembers(i).ID)), TAB(45), CSng(MB(i, 3)), TAB(60))
            PrintLine(f, CSng(MB(i, 4)), TAB(75), Format(gcolMembers(i).Length, "0.000"))
        Next i
        PrintLine(f)


        ' modulus
        PrintLine(f, TAB(5), "Youngs Modulus " & gE_Young)
        PrintLine(f)

        ' supports
        If NR > 0 Then
            PrintLine(f, TAB(5), "Supports")
            PrintLine(f, TAB(5), "Node", TAB(20), " restraints")

            For i = 1 To NR
                PrintLine(f, TAB(5), gcolSupports(i).node, TAB(20), gcolSupports(i).Description & " (" & Rs(i, 2) & ")")
            Next i
            PrintLine(f) 'print to next line
        End If

        ' springs  
        If Ns > 0 Then
            PrintLine(f, TAB(5), "Springs")
            PrintLine(f, TAB(5), "Node", TAB(20), "direction", TAB(40), "stiffness")
            For i = 1 To Ns
                ' Spring rows print the direction description and then SP(i, 2) and SP(i, 3).
                PrintLine(f, TAB(5), gcolSprings(i).node, TAB(20), gcolSprings(i).Description, TAB(35), SP(i, 2), TAB(50), SP(i, 3))
            Next i
            PrintLine(f) 'print to next line
        End If

        ' node load data
        If NL > 0 Then
            PrintLine(f, TAB(5), "Node loads")
            For i = 1 To NL
                ' Only direction codes 1, 2 and 3 end the row with FX, FY or MZ; any other code
                ' leaves the line open, so the next node load continues on the same line.
                Print(f, TAB(5), gcolNodeLoads(i).nodeID, TAB(15), gcolNodeLoads(i).load, TAB(30))
                If gcolNodeLoads(i).direction = 1 Then PrintLine(f, "FX")
                If gcolNodeLoads(i).direction = 2 Then PrintLine(f, "FY")
                If gcolNodeLoads(i).direction = 3 Then PrintLine(f, "MZ")
            Next i
            PrintLine(f) 'print to next line
        End If

        ' seastate data
        PrintLine(f, TAB(5), "Wave data")
        PrintLine(f, TAB(5), "wave height        (m) = " & gWaveData.WaveHeight, TAB(40), "period (s)             = " & gWaveData.WavePeriod)
        PrintLine(f, TAB(5), "still water depth  (m) = " & gWaveData.StillWaterDepth, TAB(40), "y coordinate of mudline =" & gWaveData.SeaBedYcoord)

        ' member loads
        If gcolMemberLoads.Count > 0 Then
            PrintLine(f, TAB(5), "Member loadsx")
            Print(f, TAB(5), "memb", TAB(12), "type", TAB(18), "axes", TAB(25), "P,M,w1", TAB(35))
            PrintLine(f, "a", TAB(45), "w2", TAB(55), "b")
            For i = 1 To gcolMemberLoads.Count
                ' obj is declared without a type, so Member, Description, G_L and X_Y are resolved
                ' late, at run time; the axes column joins G_L and X_Y.
                obj = gcolMemberLoads.Item(i)
                Print(f, TAB(5), obj.Member, TAB(12), obj.Description)
                Print(f, TAB(18), obj.G_L & obj.X_Y, TAB(25))
                obj = Nothing
                Print(f, Format(MLD(i, 4), "0.00"), TAB(35), Format(MLD(i, 6), "0.00"))
                ' The b column is MLD(i, 7) plus MLD(i, 6); for example, with a = 2.00 in MLD(i,
                ' 6) and MLD(i, 7) = 3.00, b prints as 5.00. The w2 value comes from MLD(i, 5),
                ' printed between a and b.
                Print(f, TAB(45), Format(MLD(i, 5), "0.00"), TAB(55), Format(MLD(i, 7) + MLD(i, 6), "0.00"))
            Next i
            PrintLine(f)
        End If
        ' A dashed rule closes the input echo so later output starts below it.
        PrintLine(f, TAB(5), "---------------------------------------------------------------------")
        PrintLine(f)

    End Sub

#End Region

#Region "set up datagrids"

    ''' <summary>
    ''' Four columns hold a node plus its FX, FY and MZ loads; the node column is read-only, so only
    ''' load values can be edited.
    ''' </summary>
    Private Sub SetUpNodeLoadsGrid()
        '
        'Set up grid_node_loads
        With grid_node_loads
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

    End Sub

    Private Sub SetUpCurrentGrid()

        Dim dgvCellStyle As DataGridViewCellStyle

        ' Two columns, level and current speed, both centred.
        With grdCurrent
            .ColumnCount = 2
            .Columns(0).Name = "Level"
            .Columns(1).Name = "Current m/s"
            .RowHeadersWidth = 15
            .Columns(0).Width = 50
            .Columns(1).Width = 90

            ' A fresh style object is made the header default so column titles are centred; cell
            ' centring is set per column below.
            dgvCellStyle = New DataGridViewCellStyle()
            dgvCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = dgvCellStyle
            ' Turning off sorting on both columns means a header click cannot reorder the rows the
            ' user entered.
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
    End Sub

    Private Sub SetUpMGGrid()

        Dim dgvCellStyle As DataGridViewCellStyle

        ' Same layout pattern as the current grid, with wider columns sized for the level and
        ' thickness headings.
        With grdMarineGrowth
            .ColumnCount = 2
            .Columns(0).Name = "Level (m)"
            .Columns(1).Name = "Thick. (mm)"
            .RowHeadersWidth = 15
            .Columns(0).Width = 70
            .Columns(1).Width = 80

            dgvCellStyle = New DataGridViewCellStyle()
            dgvCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = dgvCellStyle
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
    End Sub

    Private Sub SetUpTorreZaDataGrid()

        Dim dgvCellStyle As DataGridViewCellStyle

        With grdTorreZaData
            ' Seven columns show, per node, the height above mudline, the distance to crest, and
            ' the u, v, u* and v* values.
            .ColumnCount = 7
            .Columns(0).Name = "Node"
            .Columns(1).Name = "Ht above mud"
            .Columns(2).Name = "Dist to crest"
            .Columns(3).Name = "u"
            .Columns(4).Name = "v"
            .Columns(5).Name = "u*"
            .Columns(6).Name = "v*"
            .RowHeadersWidth = 10
            .Columns(0).Width = 50
            .Columns(1).Width = 100
            .Columns(2).Width = 75
            .Columns(3).Width = 50
            .Columns(4).Width = 50
            .Columns(5).Width = 50
            .Columns(6).Width = 50

            dgvCellStyle = New DataGridViewCellStyle()
            dgvCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = dgvCellStyle
            ' Only columns 1 and 2 are made unsortable; the Node column and the four velocity
            ' columns keep the default sort mode.
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
    End Sub

#End Region

End Class
