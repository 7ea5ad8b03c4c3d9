' Builds the table of support reactions shown after a 2D frame analysis, and runs the loading form
' that gathers wave, current, marine growth and node load input. GetSupportReactions reads the
' reaction arrays gReact_2D and gReact_Spr and writes the forces back onto the global support and
' spring collections. It then merges entries that share a node into gcolSupportReactions, using
' NodeIsChecked to skip nodes already reported. The form load sets up the grids before filling
' them from the global collections, and the analyse button hands control to AnalyseFrame. All
' state is shared through module-level globals rather than passed as arguments.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row Ns of gReact_2D matches item Ns of gcolSupports, and row Ns of gReact_Spr matches item
    ''' Ns of gcolSprings. Column 0 holds nodei, columns 1 to 3 hold FX, FY and MZ, and column 4
    ''' holds node, so both arrays must be filled before this runs.
    ''' </summary>
    Private Sub GetSupportReactions()

        Dim col_Sup As New Collection
        Dim objSupport As CSupport
        Dim Ns As Short

        ' The collection is replaced on each call, so reactions from an earlier analysis do not
        ' pile up.
        gcolSupportReactions = New Collection

        '------First get summary of reactions at each structure node---------------------
        For Ns = 1 To gcolSupports.Count
            objSupport = New CSupport
            objSupport.Description = gcolSupports.Item(Ns).Description
            objSupport.Restraint = gcolSupports.Item(Ns).Restraint
            objSupport.nodei = gReact_2D(Ns, 0)
            objSupport.node = gReact_2D(Ns, 4)
            objSupport.FX = gReact_2D(Ns, 1)
            objSupport.FY = gReact_2D(Ns, 2)
            objSupport.MZ = gReact_2D(Ns, 3)
            ' The supports collection keeps the same sign as the reaction list.
            gcolSupports.Item(Ns).fx = objSupport.FX
            gcolSupports.Item(Ns).Fy = objSupport.FY
            gcolSupports.Item(Ns).MZ = objSupport.MZ

            col_Sup.Add(objSupport)
        Next Ns

        'Also add spring support reactions to supports collection
        For Ns = 1 To gcolSprings.Count
            objSupport = New CSupport
            objSupport.Description = gcolSprings.Item(Ns).Description
            objSupport.Restraint = gcolSprings.Item(Ns).Restraint
            objSupport.KS = gcolSprings.Item(Ns).KS
            objSupport.nodei = gReact_Spr(Ns, 0)
            objSupport.node = gReact_Spr(Ns, 4)
            ' Spring values are negated for the reaction list, and the write-back below negates
            ' them again, so gcolSprings keeps the raw gReact_Spr sign. For example, a raw FX of
            ' 4.0 appears as -4.0 here and as 4.0 on the spring.
            objSupport.FX = -gReact_Spr(Ns, 1)      'change sign because it's a reacton from node onto structure
            objSupport.FY = -gReact_Spr(Ns, 2)
            objSupport.MZ = -gReact_Spr(Ns, 3)
            gcolSprings.Item(Ns).fx = -objSupport.FX
            gcolSprings.Item(Ns).Fy = -objSupport.FY
            gcolSprings.Item(Ns).MZ = -objSupport.MZ

            col_Sup.Add(objSupport)
        Next Ns

        For Each objSupport In col_Sup
        Next objSupport

        '---------Now collate this information in array so we have node and reaction info----------
        Dim Nd As Short = 0
        Ns = 0
        Dim NodesDone(0) As Short
        Dim objStartSupport As CSupport
        Dim objCompareSupport As CSupport
        Dim NConnected As Short   'no. of supports connected to a node (excluding springs)
        Dim NodeCount As Short
        ' Nd is the 1-based position of the entry being collated and Ns is the position of the
        ' entry it is compared with. Ns is reset after each inner pass, so the test Nd <> Ns stops
        ' an entry from being added to itself.
        For Each objSupport In col_Sup
            objStartSupport = objSupport
            Nd = Nd + 1     'index for nodes collection

            For Each objCompareSupport In col_Sup
                Ns = Ns + 1     'index for structure noldes

                If objStartSupport.nodei = objCompareSupport.nodei Then
                    If Nd <> Ns Then
                        'Node is already checked so simply add the other reaction
                        objStartSupport.FX = objSupport.FX + objCompareSupport.FX
                        objStartSupport.FY = objSupport.FY + objCompareSupport.FY
                        objStartSupport.MZ = objSupport.MZ + objCompareSupport.MZ
                    End If

                End If
            Next objCompareSupport

            'First check whether node checked and then add to supportReactions
            '---------------------------------------------------------------------------------
            Ns = 0
            ' The node is checked before it is recorded, so only the first entry at each nodei
            ' enters gcolSupportReactions. With nodei order 3, 7, 3, the entries for 3 and 7 are
            ' added and the second 3 is skipped.
            If Not NodeIsChecked(NodesDone, objStartSupport.nodei) Then
                gcolSupportReactions.Add(objStartSupport)
            End If
            ' NodesDone grows by one slot on every pass, duplicates included, while slot 0 stays
            ' as the starting element that NodeIsChecked never reads.
            NodeCount = UBound(NodesDone) + 1
            ReDim Preserve NodesDone(NodeCount)
            NodesDone(NodeCount) = objStartSupport.nodei

        Next objSupport

        For Each objSupport In gcolAllSupports
        Next objSupport

        Debug.Print("nodei" & "  " & "node" & "  " & "Fx" & "  " & "Fy" & "  " & "Mz" & "  " & "gcolSupportReactions")

        If gcolSupportReactions.Count > 0 Then
            For Each objSupport In gcolSupportReactions
            Next objSupport

        End If

    End Sub

    ''' <summary>
    ''' Searches slots 1 to UBound and returns True on the first match. It returns False otherwise,
    ''' including when only slot 0 exists and the loop body never runs, because the default Boolean
    ''' result is False.
    ''' </summary>
    Private Function NodeIsChecked(ByRef NodesDone() As Short, ByRef find_i As Short) As Boolean

        For n As Short = 1 To UBound(NodesDone)
            If NodesDone(n) = find_i Then
                NodeIsChecked = True
                Exit For
            Else
                NodeIsChecked = False
            End If
        Next n

    End Function
    Private Sub cmd_analyse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_analyse.Click

        ' The wait cursor stays up until AnalyseFrame returns.
        Cursor = Cursors.WaitCursor
        Call AnalyseFrame()
        Cursor = Cursors.Default

    End Sub

    Private Sub cmd_to_geometry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_to_geometry.Click
        ' The geometry form is shown before this form closes.
        frm2DGeometry.Show()
        Close()
    End Sub

    Private Sub cmdPlot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' Forwards to the structure view menu handler, passing that menu item as the sender.
        mnuViewStructure_Click(mnuViewStructure, New System.EventArgs())

    End Sub
    Private Sub frm2DLoading_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'Create instance of the Mru class and load the list
        m_MruList = New cMruList("EngineersToolkit", "Wave2D_lastfiles", mnuFileM, 5)

        ' The grids are set up before the Refresh calls below insert rows into them.
        Me.SetUpNodeLoadsGrid()
        Me.SetUpMGGrid()
        Me.SetUpCurrentGrid()
        Call SetUpTorreZaDataGrid()

        ' A positive wave height is taken to mean wave data is present. Otherwise the crest and
        ' seabed coordinates default to 0 and the current velocity factor to 1, and the other
        ' boxes are left unchanged.
        If gWaveData.WaveHeight > 0.0# Then
            txtWaveHeight.Text = gWaveData.WaveHeight.ToString
            txtWavePeriod.Text = gWaveData.WavePeriod.ToString
            txtStillWaterDepth.Text = gWaveData.StillWaterDepth.ToString
            txtCrest_Xcoord.Text = gWaveData.CrestXcoord.ToString
            txtSeaBed_Ycoord.Text = gWaveData.SeaBedYcoord.ToString
            txtCurrentVelFactor.Text = gWaveData.VelocityEnhancementHoriz.ToString
            txtLoadFactor_D1.Text = gLRDF_LoadFactors.FactorD1.ToString
            txtLoadFactor_W.Text = gLRDF_LoadFactors.FactorW.ToString
        Else
            txtCrest_Xcoord.Text = 0
            txtSeaBed_Ycoord.Text = 0
            txtCurrentVelFactor.Text = 1
        End If

        Call RefreshNodeLoadsGrid()
        Call RefreshCurrentProfileGrid()
        Call RefreshMGProfileGrid()

        ' Fewer than two current data sets, including none, is shown as current not applied, with
        ' a yellow marker and a warning.
        If gcolCurrentDataSets.Count >= 2 Then
            lblCurrentApplied.Text = "Current is applied"
            picCurrentApplied.BackColor = Color.LightGreen
        Else
            lblCurrentApplied.Text = "Current not applied"
            picCurrentApplied.BackColor = Color.Yellow
            Call DisplayWarning(lblErrorCurrent, "Current not applied")
        End If

        ' Marine growth uses the same two-data-set threshold as current.
        If gcolGrowthDataSets.Count >= 2 Then
            lblGrowthApplied.Text = "Marine growth is applied"
            picGrowthApplied.BackColor = Color.LightGreen
        Else
            lblGrowthApplied.Text = "Marine growth not applied"
            picGrowthApplied.BackColor = Color.Yellow
            Call DisplayWarning(lblErrorGrowth, "Marine growth not applied")
        End If

        chkIncludeBuoyancy.Checked = gAddBuoyancy
        chkIncludeSelfWeight.Checked = gAddSelfWeight

        'tooltip for input data
        '---------------------------------------------------------------------------
        ToolTip1.SetToolTip(cmd_analyse, "Input data will automatically be saved in " _
                            & "file:  " & gs_SaveDir & "tk_safe.dat")
        '---------------------------------------------------------------------------

    End Sub

    Private Sub RefreshCurrentProfileGrid()

        ' The grid is rebuilt from scratch: collection item J, which is 1-based, goes to grid row
        ' J - 1, which is 0-based, with level and velocity as its cells.
        grdCurrent.Rows.Clear()
        For J As Short = 1 To gcolCurrentDataSets.Count
            With gcolCurrentDataSets.Item(J)
                grdCurrent.Rows.Insert(J - 1, .Level, .Velocity)
            End With
        Next J

    End Sub

    Private Sub RefreshMGProfileGrid()

        Dim objMarineGrowth As New cMarineGrowth
        ' Same rebuild as the current grid, with level and thickness per row.
        grdMarineGrowth.Rows.Clear()
        For J As Integer = 1 To gcolGrowthDataSets.Count
            objMarineGrowth = gcolGrowthDataSets(J)
            grdMarineGrowth.Rows.Insert(J - 1, objMarineGrowth.Level, objMarineGrowth.Thickness)
        Next J

    End Sub

    Public Sub RefreshNodeLoadsGrid()
        Dim bIsChecked As Boolean = False

        'refresh node loads
        grid_node_loads.Rows.Clear()
        For I As Integer = 1 To gcolNodes.Count
            grid_node_loads.Rows.Insert(I - 1, gcolNodes(I).ID)
        Next I


        For Ni As Integer = 1 To gcolNodes.Count
            For Each objNodeLoad As cNodeLoad In gcolNodeLoads
                If gcolNodes.Item(Ni).ID = objNodeLoad.NodeID Then
                    ' A load fills the cell picked by its Direction, formatted to two decimals, so
                    ' 1.237 shows as 1.24. A later load for the same node and direction overwrites
                    ' the cell rather than adding to it, and nodes without loads keep empty cells.
                    grid_node_loads.Rows(Ni - 1).Cells(objNodeLoad.Direction).Value = Format(objNodeLoad.Load, "0.00")
                End If
            Next objNodeLoad

        Next Ni
    End Sub

    Public Sub mnu_edit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Call GetNotePad()

    End Sub

    Public Sub mnuCalculator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalculator.Click

        Call GetCalculator()

    End Sub
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click

        EndProgram()

    End Sub
End Class
