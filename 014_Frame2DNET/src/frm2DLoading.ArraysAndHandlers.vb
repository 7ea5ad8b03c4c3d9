' Copies the loading screen's nodes, members, supports, springs and loads into the shared analysis
' arrays before a frame analysis, and handles this form's menu, grid, button and text events.
' WriteAnalysisArrays sizes every array from the collection counts, fills the geometry tables,
' then calls SetUpLoadArrays to fill the node-load and member-load tables. User member loads are
' scaled by gLoadFactor2D_All, and self-weight loads are appended after them in the same MLD
' table. The text boxes write to the shared globals on every edit, while the save and view
' commands read the grids back into the collections before they use them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frm2DLoading
	Inherits System.Windows.Forms.Form

	''
	Private Sub WriteAnalysisArrays()

		' These counts size every array below, so the collections must be complete before this
		' runs. The arrays are filled from index 1, so ReDim X(N, c) gives rows 0..N with row 0
		' left empty.
		NN = gcolNodes.Count
		NM = gcolMembers.Count
		NR = gcolSupports.Count
		Ns = gcolSprings.Count
		''*********** Joint load arrays
		gMax_NLD = gcolNodeLoads.Count
		NL = gMax_NLD
		''******************************************************************
		'' **  ML = Number of member loads, including the self weight loads
		''******************************************************************
		ML = gcolMemberLoads.Count + mColSelfWeightLoads.Count
		Dim NodeLoadEST(,) As Double
		' NLD, MLD and SP are only redimensioned when their count is nonzero. The fill loops for a
		' zero count do not run, and SetUpLoadArrays redimensions MLD again anyway.
		If NL <> 0 Then
			ReDim NLD(NL, 3)
			ReDim NodeLoadEST(NL, 3)
		End If
		If ML <> 0 Then ReDim MLD(ML, 14)
		If Ns <> 0 Then ReDim SP(Ns, 3)
		' ReDim without Preserve zeroes these arrays, so results from an earlier run are reset
		' each time. FR gets three entries per node, matching the three per-node arrays gDelta_X,
		' gDelta_Y and gDelta_RZ.
		ReDim ND(NN, 2)
		ReDim MB(NM, 8)
		ReDim Rs(NR, 8)
		ReDim FR(3 * NN)
		ReDim EST(6, 6)
		ReDim EFR(6)
		ReDim TP(12)
		ReDim gReact_2D(NR, 4)
		ReDim gElemForces(NM, 6)
		ReDim gAxial(NM, 2)
		ReDim gShearF(NM, 2)
		ReDim gBendM(NM, 2)
		ReDim gDelta_X(NN)
		ReDim gDelta_Y(NN)
		ReDim gDelta_RZ(NN)
		''
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		'' Write node coordinates
		'' Note ND(i,0) is not used!!!
		''
		Dim i, j, k As Short
		For i = 1 To gcolNodes.Count
			ND(i, 1) = gcolNodes(i).X
			ND(i, 2) = gcolNodes(i).Y
		Next i
		''''''''''''''''''''''''''''''''''''''''''''''''
		'' Write member data
		''
		For i = 1 To gcolMembers.Count
			MB(i, 1) = gcolMembers(i).startNi
			MB(i, 2) = gcolMembers(i).endNi
			MB(i, 3) = gcolMembers(i).Area
			MB(i, 4) = gcolMembers(i).Ibend
			' Release flags map to one code: both ends 1, start only 2, end only 3, neither 4.
			' Only 0 and 1 are matched, so any other flag value shows the message and leaves MB(i,
			' 5) at 0 from the ReDim.
			If gcolMembers(i).startRelease = 1 And gcolMembers(i).endRelease = 1 Then
				MB(i, 5) = 1
			ElseIf gcolMembers(i).startRelease = 1 And gcolMembers(i).endRelease = 0 Then 
				MB(i, 5) = 2
			ElseIf gcolMembers(i).startRelease = 0 And gcolMembers(i).endRelease = 1 Then 
				MB(i, 5) = 3
			ElseIf gcolMembers(i).startRelease = 0 And gcolMembers(i).endRelease = 0 Then 
				MB(i, 5) = 4
			Else
				MsgBox("fall through,write_arrays,members")
			End If
		Next i
		''''''''''''''''''''''''''''''''''''
		'' Write active support releases
		''
		If NR <> 0 Then
			For i = 1 To NR
				' Only columns 1 and 2 of Rs are written here. Columns 3 to 8 stay zero from the
				' ReDim.
				Rs(i, 1) = gcolSupports(i).nodei
				Rs(i, 2) = gcolSupports(i).Restraint
			Next i
		End If
		''
		If Ns <> 0 Then
			For i = 1 To Ns
				SP(i, 1) = gcolSprings(i).nodei
				' The spring restraint code is stored with 200 subtracted, so a Restraint of 201
				' becomes 1.
				SP(i, 2) = gcolSprings(i).Restraint - 200
				SP(i, 3) = gcolSprings(i).KS
			Next i
		End If
		''
		''
		'' Begin to set up load arrays
		''
		SetUpLoadArrays()
	End Sub
	Private Sub SetUpLoadArrays()
		''
		Dim MLTYPE_KEY$
		''      ************************************************
		''      Set up Node Load array NLD()
		''      ************************************************
		Dim i, j, k, count As Short
		Dim ColMemberLoads As Collection
		' Each NLD row stores the node, the direction and the factored load. For example, a load
		' of 10 with gLoadFactor2D_All = 1.5 is stored as 15.
		For i = 1 To gcolNodeLoads.Count
			NLD(i, 1) = gcolNodeLoads(i).nodei
			NLD(i, 2) = gcolNodeLoads(i).Direction
			NLD(i, 3) = gLoadFactor2D_All * gcolNodeLoads(i).Load
		Next i
		''************************************************
		''   Set up Member Load arrays
		''
		ReDim MLD(mColSelfWeightLoads.Count + gcolMemberLoads.Count, 14)
		ColMemberLoads = gcolMemberLoads
		For i = 1 To ColMemberLoads.Count
			' The key joins the G_L and X_Y fields. For example, "G" and "Y" give "GY", which sets
			' column 14 to 2.
			MLTYPE_KEY$ = ColMemberLoads(i).G_L & ColMemberLoads(i).X_Y
			MLD(i, 1) = ColMemberLoads(i).startNi
			MLD(i, 2) = ColMemberLoads(i).endNi
			' Column 3 holds 2 for concentrated "P"/"M" loads and 1 for linear "U"/"T" loads. Any
			' other description leaves the row with only its two node columns filled.
			Select Case ColMemberLoads(i).Description
				Case "P", "M"
					'' concentrated load
					MLD(i, 3) = 2
					' Only the magnitude is scaled by the load factor. The position Ls goes into
					' column 6 unscaled.
					MLD(i, 4) = gLoadFactor2D_All * ColMemberLoads(i).val1
					MLD(i, 6) = ColMemberLoads(i).Ls
					Select Case MLTYPE_KEY$
                        Case "GX"
                            MLD(i, 14) = 1
                        Case "GY"
                            MLD(i, 14) = 2
                        Case "LX"
                            MLD(i, 14) = 3
                        Case "LY"
                            MLD(i, 14) = 4
                        ' Only concentrated loads accept the "GZ" key, which gets code 5. Linear
                        ' loads have no GZ case and show the fall-through message instead.
                        Case "GZ"
                            MLD(i, 14) = 5
                        Case Else
                            MsgBox("fall through 'P,M' getting MLD(i,14)")
					End Select
				Case "U", "T"
					'' linear (Uniform or Trapazoidal),starts from Ls
					MLD(i, 3) = 1
					MLD(i, 4) = gLoadFactor2D_All * ColMemberLoads(i).val1
					MLD(i, 5) = gLoadFactor2D_All * ColMemberLoads(i).val2
					MLD(i, 6) = ColMemberLoads(i).Ls
					' Column 7 stores l minus Ls. For example, l = 6 and Ls = 2 give 4.
					MLD(i, 7) = ColMemberLoads(i).l - ColMemberLoads(i).Ls
					Select Case MLTYPE_KEY$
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
		''*****************************************************
		''*   Add all self weight loads to the MLD Array.
		''*   This is looking at legacy code when the weight was global
		''*   over the entire structure. Now the weight is treated on
		''*   a member by member basis. Think of this as unneccesary research!!!!
		''
		''*  Direction keys:
		''*  GX Global X
		''*  GY Global Y
		''*  LX Local x (along the member)
		''*  LY Local y (transverse to the member)
		''*****************************************************
		Dim gr_ML As Short
		Dim ColSelfWeightLoads As Collection
		Dim im, kk, myML As Short
		ColSelfWeightLoads = mColSelfWeightLoads
		im = gcolMemberLoads.Count
		myML = ColSelfWeightLoads.Count + im
		' Self-weight rows follow the user rows, and kk maps back to the 1-based position in the
		' self-weight collection. For example, with im = 3, row 4 reads self-weight item 1. Every
		' such row is linear (type 1) with direction code 2.
		For i = im + 1 To myML
			kk = i - im
			MLD(i, 1) = ColSelfWeightLoads(kk).startNi
			MLD(i, 2) = ColSelfWeightLoads(kk).endNi
			MLD(i, 3) = 1
			' Unlike the user loads above, these values are copied without the gLoadFactor2D_All
			' multiplier.
			MLD(i, 4) = ColSelfWeightLoads(kk).val1
			MLD(i, 5) = ColSelfWeightLoads(kk).val2
			MLD(i, 6) = ColSelfWeightLoads(kk).Ls
			MLD(i, 7) = ColSelfWeightLoads(kk).l - ColSelfWeightLoads(kk).Ls
			''
			''******************************************************************************************
			''                       *****************************************************************
			''                       *  add self weight for all mem,2d,case with uniform loading *
			''                       *****************************************************************
			''******************************************************************************************
			MLD(i, 14) = 2
		Next i
		' This clears only the local reference. mColSelfWeightLoads keeps its contents.
		ColSelfWeightLoads = Nothing
	End Sub
    ''' <summary>
    ''' Indexes 0 and 1 switch screens and close this form. Index 2 runs the analysis and keeps the
    ''' form open. frmPicFrame is closed for every index, including unmatched ones.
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
                AnalyseFrame()
        End Select
        frmPicFrame.Close()
    End Sub
    ''' <summary>
    ''' Setting each Text raises the TextChanged handlers below, which parse the value and write it
    ''' back to the same global. The checkbox is only ever set to checked here, never cleared.
    ''' </summary>
    Public Sub mnuSelfWeightM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        txtSelfWeightInput_0.Text = gMaterialDensity
        txtSelfWeightInput_1.Text = gLoadFactor2D_SW
        txtGeneralLoadFactor.Text = gLoadFactor2D_All
        If gAddSelfWeight Then
            chkSelfWeight.CheckState = System.Windows.Forms.CheckState.Checked
        End If
    End Sub
    Public Sub mnuViewStructure_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewStructure.Click
        ' view loading was selected from the frmLoading window
        Dim OK As Boolean
        ' The grids are read into the collections first, so the picture form draws the loads as
        ' currently entered.
        ReadMemberLoadsGrid(OK)
        ReadNodeLoadsGrid()
        frmPicFrame.Show()
        frmPicFrame.fraLoads.Enabled = True
        frmPicFrame.BringToFront()
    End Sub
    Private Sub tabLoads_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tabLoads.SelectedIndexChanged
        Static PrevIndex As Short = tabLoads.SelectedIndex
        Select Case tabLoads.SelectedIndex
            Case 0  ' node loads
            Case 1 ' member loads
        End Select
        PrevIndex = tabLoads.SelectedIndex
    End Sub
    Private Sub Got_Focus(ByRef obj As Control)
        ' Converts an OLE colour value to highlight a control that has focus; Lost_Focus restores
        ' white.
        obj.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
    End Sub
    Private Sub Lost_Focus(ByRef obj As Control)
        obj.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub grid_node_loads_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_node_loads.CellEndEdit
    End Sub
    ''' <summary>
    ''' Only existing rows ask for confirmation, while the new-entry row is removed silently.
    ''' Button2 (No) is the default, so pressing Enter keeps the row.
    ''' </summary>
    Private Sub grid_memb_loads_UserDeletingRow(ByVal sender As System.Object, ByVal e As DataGridViewRowCancelEventArgs) Handles grid_memb_loads.UserDeletingRow
        Dim intResult As DialogResult
        If e.Row.IsNewRow = False Then
            intResult = MessageBox.Show("Are you sure you want to delete this row?", _
                                        "Delete row?", _
                                         MessageBoxButtons.YesNo, _
                                         MessageBoxIcon.Question, _
                                         MessageBoxDefaultButton.Button2)
            If intResult = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' This zeroes the fx, Fy and MZ fields on every node as well as replacing the collection, so
    ''' the node fields and the node-load list are both reset before the grid is redrawn.
    ''' </summary>
    Private Sub cmdClearNodeLoads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearNodeLoads.Click
        Dim i As Short
        ' clear nodes
        For i = 1 To gcolNodes.Count
            gcolNodes.Item(i).fx = 0
            gcolNodes.Item(i).Fy = 0
            gcolNodes.Item(i).MZ = 0
        Next i
        ' create new collection
        gcolNodeLoads = New Collection
        ' update grid
        RefreshNodeLoadsGrid()
    End Sub
    ''' <summary>
    ''' The grid and the collection are cleared together. Node fields and the self-weight settings
    ''' are left unchanged.
    ''' </summary>
    Private Sub cmdClearMemberLoads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearMemberLoads.Click
        ' clear member loads
        grid_memb_loads.Rows.Clear()
        gcolMemberLoads = New Collection
    End Sub
    Private Sub mnuViewNodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewNodes.Click
        DisplayNodeProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub
    Private Sub mnuViewMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewMembers.Click
        DisplayMemberProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub
    Private Sub mnuViewSupports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSupports.Click
        DisplaySupportProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub
    ''' <summary>
    ''' A recent file is opened on the structure screen, which reads structure files.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        frm2DStructure.Show()
        frm2DStructure.OpenFile(file_name)
        Me.Close()
    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        With dlgSave
            .Title = "Save section data"
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' first set up all the data thats on the screen
                Dim OK As Boolean
                ' The node grid, the self-weight settings and the member grid are all read into
                ' the globals before Save_2D_file, so the file matches the screen. ChDir runs
                ' whether or not the dialog was confirmed.
                ReadNodeLoadsGrid()
                ReadSelfWeightLoading()
                ReadMemberLoadsGrid(OK)
                Save_2D_file(dlgSave.FileName)
                gs_StructureFile = dlgSave.FileName
            End If
        End With
        ChDir(gs_HomeDirectory)
    End Sub
    Private Sub chkSelfWeight_CheckedChanged() Handles chkSelfWeight.CheckedChanged
        gAddSelfWeight = chkSelfWeight.Checked
    End Sub
    Private Sub txtSelfWeightInput_0_TextChanged() Handles txtSelfWeightInput_0.TextChanged
        ' Val parses only a leading number, so text such as "abc" sets the density to 0. This runs
        ' on every keystroke.
        gMaterialDensity = Val(txtSelfWeightInput_0.Text)
    End Sub
    Private Sub txtSelfWeightInput_1_TextChanged() Handles txtSelfWeightInput_1.TextChanged
        gLoadFactor2D_SW = Val(txtSelfWeightInput_1.Text)
    End Sub
    Private Sub txtGeneralLoadFactor_TextChanged() Handles txtGeneralLoadFactor.TextChanged
        gLoadFactor2D_All = Val(txtGeneralLoadFactor.Text)
    End Sub
    ''' <summary>
    ''' The four load images pass codes 0 to 3 to NewMemberLoad, one per load shape.
    ''' </summary>
    Private Sub img_memb_load_0_Click() Handles img_memb_load_0.Click
        '' add member (concentrated force or moment) load to collection
        NewMemberLoad(0)
    End Sub
    Private Sub img_memb_load_1_Click() Handles img_memb_load_1.Click
        '' add member (Uniform load) to collection
        NewMemberLoad(1)
    End Sub
    Private Sub img_memb_load_2_Click() Handles img_memb_load_2.Click
        '' add member (Trapazoidal load) to collection
        NewMemberLoad(2)
    End Sub
    Private Sub img_memb_load_3_Click() Handles img_memb_load_3.Click
        '' add member (Trig Function load, sin, cos) to collection
        NewMemberLoad(3)
    End Sub
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Opens the help file given by g2DHelpFile at its table of contents, with this form as the
        ' parent.
        Help.ShowHelp(Me, g2DHelpFile, HelpNavigator.TableOfContents)
    End Sub
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, g2DFrameAppName, g2DFrameVersion, g2DFrameVersionDate, _
                         g2DFrameAppAboutMessage, g2DRegisteredUser)
    End Sub
End Class
