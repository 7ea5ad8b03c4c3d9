Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtGeneralLoadFactor As System.Windows.Forms.TextBox
    Public WithEvents _lblgeneral_5 As System.Windows.Forms.Label
    Public WithEvents fraSelfWeight As System.Windows.Forms.GroupBox
    Public WithEvents txtSelfWeightInput_1 As System.Windows.Forms.TextBox
    Public WithEvents txtSelfWeightInput_0 As System.Windows.Forms.TextBox
    Public WithEvents chkSelfWeight As System.Windows.Forms.CheckBox
    Public WithEvents _lblgeneral_4 As System.Windows.Forms.Label
    Public WithEvents _lblgeneral_3 As System.Windows.Forms.Label
    Public WithEvents _lblgeneral_2 As System.Windows.Forms.Label

    Private WithEvents m_MruList As cMruList 'most recently used file list object

    Private Sub AnalyseFrame()
        ' Analyse the frame haveing already read the nodes, members and supports from the user input.
        ' Show the error message label.
        Dim mat_file As Short
        Dim bln_large_d As Boolean
        Dim s_prog As String
        Dim i_err1 As Exception

        ' Setting ForeColor to the Control colour hides any old error text until a check below
        ' fails.
        lbl_error.BackColor = System.Drawing.SystemColors.Control

        lbl_error.Text = ""
        lbl_error.ForeColor = System.Drawing.SystemColors.Control

        '''check a load factor has been added by the user
        If mod2D.gLoadFactor2D_All <= 0 Then
            '''if not then error
            lbl_error.BackColor = System.Drawing.Color.Red
            lbl_error.ForeColor = System.Drawing.Color.White
            lbl_error.Text = "No load factor given for member/node loads."
            Exit Sub
        End If
        '''check material density and load factor has been added if self weight is included
        If gAddSelfWeight And gMaterialDensity <= 0 Then
            '''if not, error
            lbl_error.BackColor = System.Drawing.Color.Red
            lbl_error.ForeColor = System.Drawing.Color.White
            lbl_error.Text = "No material density given for self weight."
            Exit Sub
        ElseIf gAddSelfWeight And gLoadFactor2D_SW <= 0 Then
            lbl_error.BackColor = System.Drawing.Color.Red
            lbl_error.ForeColor = System.Drawing.Color.White
            lbl_error.Text = "No load factor given for self weight."
            Exit Sub

        End If

        ' Node loads and self weight are read before member loads. The member grid is refreshed
        ' before the large-distance exit, so the user sees the values that were read.
        ReadNodeLoadsGrid()

        ReadSelfWeightLoading()

        ReadMemberLoadsGrid(bln_large_d)

        RefreshMemberLoadsGrid()

        If bln_large_d Then Exit Sub 'if user wants to change member's loads then quit

        WriteAnalysisArrays()

        If bln_large_d Then Exit Sub  ' user must be OK'ed to redefine member

        ' The analysis needs at least one member load or one node load.
        If gcolMemberLoads.Count < 1 And gMax_NLD = 0 Then
            lbl_error.BackColor = System.Drawing.Color.Red
            lbl_error.ForeColor = System.Drawing.Color.White
            lbl_error.Text = "No applied loads"
            Exit Sub
        End If


        ' need to save current data to file so we dont lose it
        If gs_StructureFile = "" Then gs_StructureFile = gs_SaveDir & "tk_safe.dat"
        Save_2D_file(gs_SaveDir & "tk_safe.dat")
        m_MruList.Add(gs_SaveDir & "tk_safe.dat")

        ' Lets the form repaint before the analysis runs.
        System.Windows.Forms.Application.DoEvents()

        ''' open file called frame2d$_out.txt to store calculations
        mat_file = CShort(FreeFile())
        s_prog = gs_SaveDir & "frame2d$_out.txt"
        FileOpen(mat_file, s_prog, OpenMode.Output)

        '''print input data to file frame2d$_out'
        print_input_data(mat_file)

        ''' adjust assembled stiffness matrix with boundary conditions'
        ''' create a plane frame solution and put results in frame2d$_out'
        stiffnessAnalysis(mat_file)

        FileClose(mat_file)

        '''calculate total reactions, put in new array 'gcolSupportReactions
        GetSupportReactions()

        'put an empty label in error box
        lbl_error.BackColor = System.Drawing.SystemColors.Control
        lbl_error.ForeColor = System.Drawing.Color.White

        lbl_error.Text = ""
        ' A failure to show the results form is reported in a message box, and the redraw calls
        ' below still run.
        Try
            frm2DResults.Show()
        Catch i_err1

            MsgBox(i_err1.ToString())
        End Try
        frm2DResults.cmdRedraw_Click()
        frm2DResults.CheckForLargeDeflection()

        ' This screen closes once the results form is open.
        Me.Close()
        Exit Sub

    End Sub

    Private Sub GetSupportReactions()

        'add instance of gcolSupportReactions for each support'

        ' also process springs
        ' and any supports provided by the user through the interface
        ' and add together any duplicates,
        ' e.g. spring and fixed constraint {nodes may have more than one support}

        Dim colTempSRs As New Collection
        Dim csTemp As CSupport
        gcolSupportReactions = New Collection
        Dim NumSR As Integer = 1
        Dim i As Short
        Dim NodesDone() As Short
        Dim csj, csk As CSupport
        Dim numer, denom As Short


        ' add reactions with fixed supports
        For i = CShort(NumSR) To CShort(gcolSupports.Count)

            csTemp = New CSupport
            csTemp.Description = gcolSupports.Item(CInt(i)).Description
            csTemp.Restraint = gcolSupports.Item(CInt(i)).Restraint
            csTemp.nodei = CShort(gReact_2D(i, 0))
            csTemp.node = CShort(gReact_2D(i, 4))
            csTemp.fx = gReact_2D(i, 1)
            csTemp.Fy = gReact_2D(i, 2)
            csTemp.mz = gReact_2D(i, 3)
            gcolSupports.Item(CInt(i)).fx = csTemp.fx
            gcolSupports.Item(CInt(i)).Fy = csTemp.Fy
            gcolSupports.Item(CInt(i)).MZ = csTemp.mz
            colTempSRs.Add(csTemp)

        Next i

        ' check for springs
        For i = CShort(NumSR) To CShort(gcolSprings.Count)
            csTemp = New CSupport
            csTemp.Description = gcolSprings.Item(i).Description
            csTemp.Restraint = gcolSprings.Item(i).Restraint
            csTemp.KS = gcolSprings.Item(i).KS
            csTemp.nodei = CShort(gReact_Spr(i, 0))
            csTemp.node = CShort(gReact_Spr(i, 4))
            ' Spring results are negated to give the reaction on the node. The springs collection
            ' gets them back with their original sign.
            csTemp.fx = -gReact_Spr(i, 1)
            csTemp.Fy = -gReact_Spr(i, 2)
            csTemp.mz = -gReact_Spr(i, 3)
            gcolSprings.Item(CInt(i)).fx = -csTemp.fx
            gcolSprings.Item(CInt(i)).Fy = -csTemp.Fy
            gcolSprings.Item(CInt(i)).MZ = -csTemp.mz
            colTempSRs.Add(csTemp)
        Next i

        Const s_head As String = "nodei  node  Fx  Fy  Mz  colstemp"
        Debug.Print(s_head)
        For Each csTemp In colTempSRs
            Debug.Print(CStr(csTemp.nodei) & "   " & CStr(csTemp.node) & "   " & _
                          CStr(csTemp.fx) & "   " & CStr(csTemp.Fy) & "   " & _
                    CStr(csTemp.mz))
        Next

        ReDim NodesDone(0)

        '''' add together the reactions of supports at the same node
        '''' and keep one support reaction per node in gcolSupportReactions
        numer = 0
        denom = 0

        ' csj starts as the current entry. Every other entry with the same nodei has its Fx, Fy
        ' and Mz added onto csj, so a fixed support with Fx = 10 and a spring with Fx = -4 at one
        ' node give Fx = 6.
        For Each csTemp In colTempSRs
            csj = csTemp
            ' numer and denom are the 1-based positions of the outer and inner entries. When they
            ' are equal the entry is itself and is not added to its own total.
            numer = CShort(numer + 1)

            For Each csk In colTempSRs

                denom = CShort(denom + 1)
                If csj.nodei = csk.nodei Then
                    If numer <> denom Then
                        ' got same support node
                        csj.fx = csTemp.fx + csk.fx
                        csj.Fy = csTemp.Fy + csk.Fy
                        csj.mz = csTemp.mz + csk.mz
                    End If
                End If
            Next

            denom = 0
            ' Only the first entry met for a node goes into gcolSupportReactions. Later entries at
            ' that node already hold the same summed values and are skipped.
            If Not NodeIsChecked(NodesDone, csj.nodei) Then
                gcolSupportReactions.Add(csj)
            End If
            ' Slot 0 of NodesDone is a placeholder. Node numbers are stored from index 1, which is
            ' where NodeIsChecked starts searching.
            i = CShort(UBound(NodesDone) + 1)
            ReDim Preserve NodesDone(i)
            NodesDone(i) = csj.nodei

        Next
        Debug.Print("nodei  node  Fx  Fy  Mz  gcolAllSupports")
        For Each csTemp In gcolAllSupports
            Debug.Print(CStr(csTemp.nodei) & "   " & CStr(csTemp.node) & "   " & _
                          CStr(csTemp.fx) & "   " & CStr(csTemp.Fy) & "   " & _
                          CStr(csTemp.mz))
        Next
        Debug.Print("nodei  node  Fx  Fy  Mz  gcolSupportReactions")

        If gcolSupportReactions.Count > 0 Then

            For Each csTemp In gcolSupportReactions
                Debug.Print(CStr(csTemp.nodei) & "   " & CStr(csTemp.node) & "   " & _
                              CStr(csTemp.fx) & "   " & CStr(csTemp.Fy) & "   " & _
                           CStr(csTemp.mz))
            Next
        End If

    End Sub

    Private Function NodeIsChecked(ByRef NodesDone() As Short, ByRef find_i As Short) As Boolean

        ' search the node array for a node with nodenumber = find_i
        ' return True or False

        Dim node_i As Short

        ' An array holding only slot 0 skips this loop, so the function returns False and the
        ' first support is always added.
        For node_i = 1 To UBound(NodesDone)
            If NodesDone(node_i) = find_i Then
                NodeIsChecked = True
                Exit Function
            Else
                NodeIsChecked = False
            End If
        Next node_i
    End Function

    Private Sub chkSelfWeight_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        'Set variables and controls available for self weight'

        gAddSelfWeight = Me.chkSelfWeight.Checked
        ' Moves the cursor to the density box when self weight is switched on.
        If gAddSelfWeight Then txtSelfWeightInput_0.Focus()


    End Sub

    Private Sub cmd_analyse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_analyse.Click

        AnalyseFrame()

    End Sub


    Private Sub cmd_to_geometry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_to_geometry.Click

        frm2DGeometry.Show()

        Close()

    End Sub

    Private Sub cmdDeleteMemberLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteMemberLoad.Click

        Dim i_row As Short
        'index of the selected row
        Dim noRemove As Boolean
        Dim delmemberloads() As Short
        'a temp variable
        Dim s_memb As Short

        Dim j As Integer     ' number of selected rows
        Dim icount As Short   ' number of loads to delete

        Dim DelRow As Boolean  ' This is redundant

        ReDim delmemberloads(0)
        DelRow = False

        ' Reads the grid into gcolMemberLoads first, so deletions act on the latest edits.
        ReadMemberLoadsGrid(noRemove)
        j = grid_memb_loads.Rows.GetRowCount(DataGridViewElementStates.Selected)
        Debug.Print("selrowcount " & CStr(j))
        If j > 0 Then

            ' One slot per selected row. icount may stay below j, which leaves trailing zeros.
            ReDim delmemberloads(j - 1)

            icount = 0
            For i_row = 0 To j - 1
                s_memb = CShort(grid_memb_loads.SelectedRows.Item(i_row).Cells(0).Value)
                Debug.Print("i= " & CStr(i_row) & "   index.tostring " & _
                            grid_memb_loads.SelectedRows.Item(i_row).Index.ToString & "   i.cell(0).val =" & _
                            CStr(s_memb))

                ''select and delete corresponding gcolmemberloads items'
                For i_load As Short = 1 To gcolMemberLoads.Count
                    ''find the loads that match the members to be deleted
                    If i_load = s_memb Then
                        delmemberloads(icount) = i_load
                        icount = CShort(icount + 1)
                    End If
                Next i_load
            Next i_row
            ' need to sort and reverse the array order
            ' so the highest number is first and we delete the highest member load numbers first

            System.Array.Sort(delmemberloads)
            System.Array.Reverse(delmemberloads)
            '''Delete member loads highest load numbers first'

            If gcolMemberLoads.Count > 0 Then


                For i_row = 0 To delmemberloads.Length - 1
                    ' Slots never filled stay 0 and sort to the end after the reverse. This range
                    ' check skips them, as well as any index already past the shrunken count.
                    If delmemberloads(i_row) > 0 And delmemberloads(i_row) <= gcolMemberLoads.Count Then
                        gcolMemberLoads.Remove(CInt(delmemberloads(i_row)))
                    End If
                Next
            End If
        End If

        ' Redraws the grid from the reduced collection and then reads it back, so the grid and
        ' gcolMemberLoads agree.
        RefreshMemberLoadsGrid()
        ReadMemberLoadsGrid(noRemove)

    End Sub

    Private Sub cmdNewMemberLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ''''adds a new empty member load to the end of the grid_memb_loads
        grid_memb_loads.Rows.Add()

    End Sub

    Private Sub cmdPlot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlot.Click
        mnuViewStructure_Click(mnuViewStructure, New System.EventArgs())

    End Sub

    Private Sub frm2DLoading_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frm2DLoading_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim s_message As String

        ' user must type in dead load factor combinations

        m_MruList = New cMruList("EngineersToolkit", "Frame2D_lastfiles", mnuFileM, 5)

        SetUpNodeLoadsGrid()
        SetUpMemberLoadsGrid()

        RefreshNodeLoadsGrid()
        RefreshMemberLoadsGrid()

        ToolTip1.SetToolTip(cmd_analyse, _
        "Input data will automatically be saved in file:  " & gs_SaveDir & "tk_safe.dat")

        chkSelfWeight.Checked = gAddSelfWeight
        txtSelfWeightInput_0.Text = CStr(gMaterialDensity)
        ' A zero load factor is taken as 1 so the factor checks in AnalyseFrame pass by default.
        ' Material density gets no default, so self weight still needs a density entered.
        If gLoadFactor2D_SW = 0 Then gLoadFactor2D_SW = 1
        txtSelfWeightInput_1.Text = CStr(gLoadFactor2D_SW)
        If gLoadFactor2D_All = 0 Then gLoadFactor2D_All = 1
        txtGeneralLoadFactor.Text = CStr(gLoadFactor2D_All)

        s_message = "Enter the loading data directly into the tables, "
        s_message = s_message & "filling out only those cells applicable to your loading." & ControlChars.Lf & ControlChars.Lf
        s_message = s_message & "Member loads:-" & ControlChars.Lf
        s_message = s_message & "Set the load type first by clicking on the appropriate load picture as "
        s_message = s_message & "this controls the cells available for data input." & ControlChars.Lf
        s_message = s_message & "G/L is Global or Local load axes. " & ControlChars.Lf
        s_message = s_message & "X/Y is the load direction." & ControlChars.Lf & ControlChars.CrLf
        s_message = s_message & "When a moment is applied, "
        s_message = s_message & "the G/L and X/Y cells are filled automatically. "
        s_message = s_message & "DO NOT change these, unless you first change the load type." & ControlChars.Lf & ControlChars.CrLf
        s_message = s_message & "For UDL or Trapezoidal loads:" & ControlChars.Lf
        s_message = s_message & "  -ve a sets a= 0, b= member L." & ControlChars.CrLf
        s_message = s_message & "  -ve b sets a= a, b= member L." & ControlChars.Lf & ControlChars.CrLf
        s_message = s_message & "For Point or Moment loads." & ControlChars.Lf
        ' For example, a = -0.5 on a 6 m member places the load at 3 m.
        s_message = s_message & "  -ve a (between -1.0 and 0) sets a= fraction of member length. (-0.5 = L/2)" & ControlChars.CrLf & ControlChars.CrLf
        lbl_instructions_0.Text = s_message

    End Sub

End Class
