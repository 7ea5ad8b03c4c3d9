' Converts the loading form's grids and the shared model collections in mod2D into the numeric
' arrays used by the frame analysis, and handles this form's menus, tab and focus events.
' ReadNodeLoadsGrid builds node loads from the grid. ReadSelfWeightLoading builds one self-weight
' member load per member when self weight is on. WriteAnalysisArrays sizes and fills the node,
' member, support and spring arrays, then calls SetUpLoadArrays to fill the factored load arrays
' NLD and MLD. Both read methods must run before WriteAnalysisArrays, because it counts the
' collections they create.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

    'Releases (From cmember class)
    ' The k's are loosely defined on a matrix of 4x4 numbers
    Private Sub memRelease(ByRef t As Short, ByRef K1 As Short, ByRef K2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)

        ' Zeroes every output first, so cases 2 and 3 leave the k's they don't set at 0, and any t
        ' outside 1 to 3 returns all zeros.
        K1 = 0 : K2 = 0 : k3 = 0 : k4 = 0 : k5 = 0 : k6 = 0 : k7 = 0 : k8 = 0
        Select Case t
            Case 1
                K1 = 12 : K2 = 6 : k3 = 6 : k4 = 4 : k5 = -6 : k6 = 2 : k7 = -6 : k8 = 4
            Case 2
                K1 = 3 : K2 = 3 : k4 = 3 : k5 = -3
            Case 3
                K1 = 3 : k3 = 3 : k7 = -3 : k8 = 3
        End Select

    End Sub

    ''' <summary>
    ''' Beeps and shows t in lbl_error as white on red; nothing here restores the label's colours.
    ''' </summary>
    Private Sub fncDisplayError_nu(ByRef t As String)
        Beep()
        lbl_error.BackColor = System.Drawing.Color.Red
        lbl_error.ForeColor = System.Drawing.Color.White
        lbl_error.Text = t

    End Sub

    ''' <summary>
    ''' Rebuilds mod2D.gcolNodeLoads from scratch: grid row i-1 belongs to node i of gcolNodes, and
    ''' columns 1 to 3 give Direction 1 to 3, so each non-empty cell becomes one load. Example: row
    ''' 0 with values in columns 1 and 3 gives two loads on node 1, with directions 1 and 3.
    ''' </summary>
    Private Sub ReadNodeLoadsGrid()

        mod2D.gcolNodeLoads = New Collection

        Dim i As Short
        Dim j As Short
        Dim oNodeLoad As cNodeLoad


        For i = 1 To mod2D.gcolNodes.Count

            For j = 1 To 3
                ' Empty cells are skipped, so no zero loads are stored for them.
                If Len(mod2D.fncDVGCellContents(Me.grid_node_loads, (i - 1), j)) = 0 Then
                Else
                    ' Val takes the leading number of the text, so non-numeric text gives a load
                    ' of 0; any exception while building or adding the load is swallowed and that
                    ' cell is left out.
                    Try
                        oNodeLoad = New cNodeLoad
                        oNodeLoad.Nodei = i
                        oNodeLoad.NodeID = mod2D.gcolNodes.Item(i).ID
                        oNodeLoad.Direction = j
                        oNodeLoad.Load = Val(grid_node_loads.Rows(i - 1).Cells(j).Value)
                        mod2D.gcolNodeLoads.Add(oNodeLoad)

                    Catch ex As Exception


                    End Try
                End If

            Next j
        Next i

    End Sub

    ''' <summary>
    ''' When mod2D.gAddSelfWeight is set, builds one uniform global-Y load per member, in member
    ''' order, and totals mod2D.gStructureWeight from them.
    ''' </summary>
    Private Sub ReadSelfWeightLoading()

        ' Reset even when self weight is off, so later steps see an empty collection and a weight
        ' of 0 rather than loads from an earlier run.
        mColSelfWeightLoads = New Collection

        mod2D.gStructureWeight = 0
        If mod2D.gAddSelfWeight = True Then
            Dim s_Load As Double
            Dim i As Short


            For i = 1 To mod2D.gcolMembers.Count
                Dim uLoad As New CMemberLoad
                With mod2D.gcolMembers.Item(i)

                    uLoad.Memberi = i
                    uLoad.Member = .Number
                    uLoad.startNi = .startNi
                    uLoad.endNi = .endNi

                    ' These fields mark a uniform global-Y load; SetUpLoadArrays does not read
                    ' them for these loads but writes type 1 and direction 2 itself.
                    uLoad.Description = "U"
                    uLoad.lType = 1
                    uLoad.Direction = 2
                    uLoad.G_L = "G"
                    uLoad.X_Y = "Y"
                    s_Load = Math.Cos(.ThetaZrad)

                    ' Negative so the load acts down the global Y axis. The analysis takes a global
                    ' Y load per unit horizontal length, so the weight per unit member length is
                    ' divided by the cosine of ThetaZrad. Example: factor 1.2, Area 0.01, density
                    ' 78.5 gives -0.942; at 60 degrees the cosine is 0.5, so val1 is -1.884.
                    ' ThetaZrad is 0 for a vertical member, so the divisor is 1 there.
                    uLoad.val1 = (((-mod2D.gLoadFactor2D_SW * .Area) * mod2D.gMaterialDensity) / s_Load)
                    ' Equal start and end values make the load uniform. Ls 0 with l set to the
                    ' member length makes it span the whole member, since SetUpLoadArrays stores l
                    ' - Ls as the loaded length.
                    uLoad.val2 = uLoad.val1
                    uLoad.Ls = 0
                    uLoad.l = .Length
                    ' Adds the factored weight per unit member length times the length. Example:
                    ' |-1.884 x 0.5 x 4| = 3.768.
                    mod2D.gStructureWeight = mod2D.gStructureWeight + Math.Abs(uLoad.val1 * s_Load * uLoad.l)
                End With
                mColSelfWeightLoads.Add(uLoad)
            Next i
            ' Removes the self-weight factor again. Example: 3.768 / 1.2 = 3.14. A factor of zero
            ' makes this a division by zero.
            mod2D.gStructureWeight = mod2D.gStructureWeight / mod2D.gLoadFactor2D_SW

        End If


    End Sub

    ''' <summary>
    ''' Sizes every analysis and result array from the current collection counts and fills the node,
    ''' member, support and spring rows, then fills the load rows through SetUpLoadArrays.
    ''' </summary>
    Private Sub WriteAnalysisArrays()

        Dim i As Short
        Dim isw(,) As Double

        NN = mod2D.gcolNodes.Count
        NM = mod2D.gcolMembers.Count
        NR = mod2D.gcolSupports.Count
        Ns = mod2D.gcolSprings.Count

        mod2D.gMax_NLD = mod2D.gcolNodeLoads.Count
        NL = mod2D.gMax_NLD

        ML = mod2D.gcolMemberLoads.Count + mColSelfWeightLoads.Count

        ' NLD and MLD are resized here only when there are loads; with zero node loads the
        ' SetUpLoadArrays loop never touches NLD.
        If NL <> 0 Then
            ReDim NLD(NL, 3)
            ReDim isw(NL, 3)
        End If
        If ML <> 0 Then ReDim MLD(ML, 14)
        If Ns <> 0 Then ReDim SP(Ns, 3)

        ' ReDim without Preserve gives fresh zeroed arrays, clearing earlier results. Rows are
        ' used from index 1, and FR holds three entries per node.
        ReDim ND(NN, 2), MB(NM, 8), Rs(NR, 8), FR(3 * NN), EST(6, 6), EFR(6), TP(12)
        ReDim mod2D.gReact_2D(NR, 4), mod2D.gElemForces(NM, 6), mod2D.gAxial(NM, 2), mod2D.gShearF(NM, 2), mod2D.gBendM(NM, 2), mod2D.gDelta_X(NN), mod2D.gDelta_Y(NN), mod2D.gDelta_RZ(NN)

        For i = 1 To mod2D.gcolNodes.Count
            ND(i, 1) = mod2D.gcolNodes.Item(i).X
            ND(i, 2) = mod2D.gcolNodes.Item(i).Y
        Next i

        For i = 1 To mod2D.gcolMembers.Count

            MB(i, 1) = mod2D.gcolMembers.Item(i).startNi
            MB(i, 2) = mod2D.gcolMembers.Item(i).endNi
            MB(i, 3) = mod2D.gcolMembers.Item(i).Area
            MB(i, 4) = mod2D.gcolMembers.Item(i).Ibend
            ' Release flags map to a code: both 1 gives 1, start only gives 2, end only gives 3,
            ' and neither gives 4. Any other flag value shows a message and leaves MB(i,5) at 0
            ' from the ReDim.
            If mod2D.gcolMembers.Item(i).startRelease = 1 And mod2D.gcolMembers.Item(i).endRelease = 1 Then
                MB(i, 5) = 1
            ElseIf mod2D.gcolMembers.Item(i).startRelease = 1 And mod2D.gcolMembers.Item(i).endRelease = 0 Then
                MB(i, 5) = 2
            ElseIf mod2D.gcolMembers.Item(i).startRelease = 0 And mod2D.gcolMembers.Item(i).endRelease = 1 Then
                MB(i, 5) = 3
            ElseIf mod2D.gcolMembers.Item(i).startRelease = 0 And mod2D.gcolMembers.Item(i).endRelease = 0 Then
                MB(i, 5) = 4
            Else
                MsgBox("fall through,write_arrays,members")
            End If
        Next i

        If NR <> 0 Then
            For i = 1 To NR
                Rs(i, 1) = mod2D.gcolSupports.Item(i).nodei
                Rs(i, 2) = mod2D.gcolSupports.Item(i).Restraint
            Next i
        End If
        If Ns <> 0 Then
            For i = 1 To Ns
                SP(i, 1) = mod2D.gcolSprings.Item(i).nodei
                ' Stores the spring restraint less 200; for example, 202 is stored as 2.
                SP(i, 2) = mod2D.gcolSprings.Item(i).Restraint - 200
                SP(i, 3) = mod2D.gcolSprings.Item(i).KS
            Next i
        End If

        Call SetUpLoadArrays()


    End Sub

    ''' <summary>
    ''' Fills NLD with one row per node load and MLD with user member loads followed by self-weight
    ''' loads, applying mod2D.gLoadFactor2D_All to user loads only.
    ''' </summary>
    Private Sub SetUpLoadArrays()
        Dim i As Short
        Dim dummy As Short


        ' CShort raises an overflow exception for counts above 32767.
        For i = 1 To CShort(mod2D.gcolNodeLoads.Count)

            ' The columns hold the node index, the direction and the factored load; for example,
            ' load factor 1.5 and load 10 give 15.
            NLD(i, 1) = mod2D.gcolNodeLoads.Item(i).nodei
            NLD(i, 2) = mod2D.gcolNodeLoads.Item(i).Direction
            NLD(i, 3) = mod2D.gLoadFactor2D_All * mod2D.gcolNodeLoads.Item(i).Load
        Next i

        'Member loading
        Dim s_label As String
        Dim xxx As Short
        Dim sx As Short


        ' Resized again unconditionally to the same total as ML: user loads take the first rows
        ' and self-weight loads take the rest.
        ReDim MLD(mColSelfWeightLoads.Count + mod2D.gcolMemberLoads.Count, 14)
        'both legitimate loads in the collection and dummy(self weight) loads


        With mod2D.gcolMemberLoads
            For i = 1 To CShort(.Count)
                s_label = .Item(i).G_L & .Item(i).X_Y
                MLD(i, 1) = .Item(i).startNi
                MLD(i, 2) = .Item(i).endNi

                ' Column 3 is 2 for point loads and moments and 1 for uniform or trapezoidal
                ' loads; any other description leaves columns 3 to 14 of that row at 0.
                Select Case .Item(i).Description
                    Case "P", "M"
                        MLD(i, 3) = 2 ' concentrated load
                        MLD(i, 4) = (mod2D.gLoadFactor2D_All * .Item(i).val1)

                        MLD(i, 6) = .Item(i).Ls


                        ' Column 14 codes the axis: GX is 1, GY 2, LX 3 and LY 4, and GZ (5) is
                        ' accepted only for P and M. Other labels show a message and leave 0.
                        Select Case s_label
                            Case "GX"
                                MLD(i, 14) = 1
                            Case "GY"
                                MLD(i, 14) = 2
                            Case "LX"
                                MLD(i, 14) = 3
                            Case "LY"
                                MLD(i, 14) = 4
                            Case "GZ" 'moment
                                MLD(i, 14) = 5
                            Case Else
                                MsgBox("fall through 'P,M' getting MLD(i,14)")
                        End Select

                    Case "U", "T"
                        'Cover uniform and trapizodal loading types
                        MLD(i, 3) = 1
                        MLD(i, 4) = (mod2D.gLoadFactor2D_All * .Item(i).val1)
                        MLD(i, 5) = (mod2D.gLoadFactor2D_All * .Item(i).val2)
                        MLD(i, 6) = .Item(i).Ls
                        ' Column 7 is the loaded length from Ls to the member end; for example, l
                        ' 6 and Ls 2 give 4.
                        MLD(i, 7) = .Item(i).l - .Item(i).Ls


                        Select Case s_label
                            Case "GX"
                                MLD(i, 14) = 1
                            Case "GY"
                                MLD(i, 14) = 2
                            Case "LX"
                                MLD(i, 14) = 3
                            Case "LY"
                                MLD(i, 14) = 4
                            Case Else
                                MsgBox("fall through in 'U,T' getting MLD(i,14)")
                        End Select

                End Select
            Next i
        End With


        ' Self-weight rows follow the user rows: with 3 member loads and 2 self-weight loads, rows
        ' 4 and 5 take items sx 1 and 2. Their values already include mod2D.gLoadFactor2D_SW, so
        ' gLoadFactor2D_All is not applied, and the direction is always 2.
        With mColSelfWeightLoads
            xxx = CShort(mod2D.gcolMemberLoads.Count)
            dummy = xxx + .Count

            For i = xxx + 1 To dummy

                sx = i - xxx
                MLD(i, 1) = .Item(sx).startNi
                MLD(i, 2) = .Item(sx).endNi
                MLD(i, 3) = 1
                MLD(i, 4) = .Item(sx).val1
                MLD(i, 5) = .Item(sx).val2
                MLD(i, 6) = .Item(sx).Ls
                MLD(i, 7) = .Item(sx).l - .Item(sx).Ls
                MLD(i, 14) = 2

            Next i
        End With

    End Sub


    ''' <summary>
    ''' Indexes 0 and 1 open the structure or geometry form and close this one, while index 2 runs
    ''' AnalyseFrame and keeps this form open. The picture form is closed afterwards whatever the
    ''' index.
    ''' </summary>
    Public Sub mnuScreen_Click(ByVal index As Short)


        Select Case index

            Case 0

                frm2DStructure.Show()
                Me.Close()
            Case 1

                frm2DGeometry.Show()
                Me.Close()
            Case 2

                'run analysis
                Call AnalyseFrame()

        End Select


        My.Forms.frmPicFrame.Close()

    End Sub

    ''' <summary>
    ''' Shows the default picture form with its fraLoads frame enabled, in front of other windows.
    ''' </summary>
    Public Sub mnuViewStructure_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewStructure.Click

        My.Forms.frmPicFrame.Show()
        My.Forms.frmPicFrame.fraLoads.Enabled = True
        My.Forms.frmPicFrame.BringToFront()

    End Sub

    Private Sub tabLoads_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tabLoads.SelectedIndexChanged

        ' A Static local is initialized only on the first call and keeps its value between calls;
        ' each call ends by storing the current tab index in it.
        Static preIndex As Short = tabLoads.SelectedIndex

        Select Case tabLoads.SelectedIndex

            Case 0

            Case 1

        End Select

        preIndex = tabLoads.SelectedIndex

    End Sub


    ''' <summary>
    ''' Got_Focus sets the control's background from an OLE colour value, and Lost_Focus sets it
    ''' back to white.
    ''' </summary>
    Private Sub Got_Focus(ByRef obj As System.Windows.Forms.Control)

        obj.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)

    End Sub

    Private Sub Lost_Focus(ByRef obj As System.Windows.Forms.Control)

        obj.BackColor = System.Drawing.Color.White

    End Sub

    ''' <summary>
    ''' Takes no action; the grid values are read only when ReadNodeLoadsGrid runs.
    ''' </summary>
    Private Sub grid_node_loads_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_node_loads.CellEndEdit

    End Sub

End Class
