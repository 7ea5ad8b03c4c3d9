' Splits distributed beam loads into per-element rows of a member load table, and handles the form
' events for choosing a load type, adding loads to a per-span grid, editing span lengths and
' assigning cross-sections. calc_trap and calc_UDL walk each pair of adjacent nodes in ND, compare
' the load's start A and end B with the element's end coordinates, and append one row to MLD for
' every element the load overlaps, advancing the shared counter ArrayCount. The load-type picture
' handlers set mLoadKey and show the matching input boxes; cmdAddLoad_Click later reads mLoadKey
' to label, check and write the load. The section handlers share mSelectedShape and mReverseOrder,
' so reversing reloads the current filter, and cmdApplySections_Click copies section area and
' second moment onto the checked beams in mcBeams.
Option Strict Off
Option Explicit On

Partial Public Class frmSpanAnalysis
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Column 1 of ND is read as each node's coordinate along the beam, and nodes must ascend,
    ''' since each element is taken as the range from node NodeCount to node NodeCount+1. MLD must
    ''' have room for every row added, or the index goes out of range. Example: w1=10, w2=4, A=1,
    ''' B=7, nodes at 0, 3, 6, 9 gives three rows: (10 to 8, offset 1, length 2), (8 to 5, offset 0,
    ''' length 3) and (5 to 4, offset 0, length 1).
    ''' </summary>
    Private Sub calc_trap(w1 As Double, w2 As Double, A As Double, B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)

        ' ND() contains the node data
        ' MLD() contains the member load data arrays
        ' A and B are the global carthesian coordinates for the load
        ' ArrayCount is a running number for the member load data array

        If w1 = 0 And w2 = 0 Then Exit Sub


        Dim Len As Double
        Dim x As Double
        Dim Gradient As Double
        Dim Wb As Double
        Dim Wa As Double
        Dim NodeCount As Short

        ' Slope of intensity per unit length from w1 at A to w2 at B; A must differ from B, or the
        ' Double division yields infinity or NaN instead of a number. In the example, (10-4)/(1-7)
        ' = -1.
        Gradient = (w1 - w2) / (A - B)

        ' Every element is tested; one lying wholly outside A to B matches no branch and gets no
        ' row.
        For NodeCount = 1 To mNumbNodesTotal - 1
            Len = ND(NodeCount + 1, 1) - ND(NodeCount, 1)
            x = ND(NodeCount, 1)

            ' The load starts inside this element; the two inner tests are exclusive, so exactly
            ' one row is written here.
            If A >= ND(NodeCount, 1) And A < ND(NodeCount + 1, 1) Then
                ' The load ends before or on the next node, so one row covers it all, and Wa
                ' works out to w2.
                If B <= ND(NodeCount + 1, 1) Then
                    ' Columns 1 and 2 hold the element's end node numbers, 4 and 5 the intensities
                    ' at the start and end of the loaded part, 6 the offset of that part from the
                    ' element's first node and 7 its length; columns 3 and 14 get the same
                    ' constants in every row.
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = NodeCount
                    MLD(ArrayCount, 2) = NodeCount + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w1
                    Wa = w1 + Gradient * (B - A)
                    MLD(ArrayCount, 5) = Wa
                    MLD(ArrayCount, 6) = A - x
                    MLD(ArrayCount, 7) = B - A
                    MLD(ArrayCount, 14) = 2
                End If
                ' The load runs past this element, so the row stops at the next node and the
                ' intensity there is taken from the gradient.
                If B > ND(NodeCount + 1, 1) Then
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = NodeCount
                    MLD(ArrayCount, 2) = NodeCount + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w1
                    ' Example: 10 + (-1)*(3-1) = 8 at the node at 3, with offset 1 and length 2.
                    Wa = w1 + Gradient * (ND(NodeCount + 1, 1) - A)
                    MLD(ArrayCount, 5) = Wa
                    MLD(ArrayCount, 6) = A - x
                    MLD(ArrayCount, 7) = ND(NodeCount + 1, 1) - A
                    MLD(ArrayCount, 14) = 2
                End If

            ElseIf A <= ND(NodeCount, 1) And B >= ND(NodeCount + 1, 1) Then
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = NodeCount
                MLD(ArrayCount, 2) = NodeCount + 1
                MLD(ArrayCount, 3) = 1
                ' Intensity at this element's first node is measured from A, then carried across
                ' Len; in the example 10 + (-1)*(3-1) = 8 and 8 + (-1)*3 = 5.
                Wa = w1 + Gradient * (x - A)
                Wb = Wa + Gradient * Len
                MLD(ArrayCount, 4) = Wa
                MLD(ArrayCount, 5) = Wb
                MLD(ArrayCount, 6) = 0
                MLD(ArrayCount, 7) = Len
                MLD(ArrayCount, 14) = 2

            ElseIf A <= ND(NodeCount, 1) And (B > ND(NodeCount, 1) And B < ND(NodeCount + 1, 1)) Then
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = NodeCount
                MLD(ArrayCount, 2) = NodeCount + 1
                MLD(ArrayCount, 3) = 1
                ' Example: element 6 to 9 gives 10 + (-1)*(6-1) = 5 at its start, with length 7-6
                ' = 1.
                Wa = w1 + Gradient * (x - A)
                MLD(ArrayCount, 4) = Wa
                MLD(ArrayCount, 5) = w2
                MLD(ArrayCount, 6) = 0
                MLD(ArrayCount, 7) = B - x
                MLD(ArrayCount, 14) = 2

            End If
        Next NodeCount

    End Sub
    ''' <summary>
    ''' Same element split as calc_trap, but columns 4 and 5 both hold w, so no gradient is needed.
    ''' Example: w=5, A=2, B=5, nodes at 0, 3, 6 gives a row with offset 2 and length 1, then one
    ''' with offset 0 and length 2, together covering B-A = 3.
    ''' </summary>
    Private Sub calc_UDL(w As Double, A As Double, B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        ' ND() contains the node data
        ' MLD() contains the member load data arrays
        ' A and B are the global carthesian coordinates for the load
        ' ArrayCount is a running number for the member load data array

        If w = 0 Then Exit Sub

        Dim x As Double
        Dim NodeCount As Short
        Dim Len As Double

        ' Each element is checked separately; the branches match those in calc_trap.
        For NodeCount = 1 To mNumbNodesTotal - 1
            Len = ND(NodeCount + 1, 1) - ND(NodeCount, 1)
            x = ND(NodeCount, 1)

            If A >= ND(NodeCount, 1) And A < ND(NodeCount + 1, 1) Then
                ' As in calc_trap, a load ending exactly on the next node is treated here as
                ' lying within this element.
                If B <= ND(NodeCount + 1, 1) Then
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = NodeCount
                    MLD(ArrayCount, 2) = NodeCount + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - x
                    MLD(ArrayCount, 7) = B - A
                    MLD(ArrayCount, 14) = 2
                End If
                ' The load continues past the next node, so this element's row is cut at that
                ' node.
                If B > ND(NodeCount + 1, 1) Then
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = NodeCount
                    MLD(ArrayCount, 2) = NodeCount + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - x
                    MLD(ArrayCount, 7) = ND(NodeCount + 1, 1) - A
                    MLD(ArrayCount, 14) = 2
                End If

            ElseIf A <= ND(NodeCount, 1) And B >= ND(NodeCount + 1, 1) Then
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = NodeCount
                MLD(ArrayCount, 2) = NodeCount + 1
                MLD(ArrayCount, 3) = 1
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w
                MLD(ArrayCount, 6) = 0
                MLD(ArrayCount, 7) = Len
                MLD(ArrayCount, 14) = 2

            ElseIf A <= ND(NodeCount, 1) And (B > ND(NodeCount, 1) And B < ND(NodeCount + 1, 1)) Then
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = NodeCount
                MLD(ArrayCount, 2) = NodeCount + 1
                MLD(ArrayCount, 3) = 1
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w
                MLD(ArrayCount, 6) = 0
                MLD(ArrayCount, 7) = B - x
                MLD(ArrayCount, 14) = 2

            End If
        Next NodeCount
    End Sub
	
	''' <summary>
	''' Shows one load box and one distance box. Any mUnits value other than "SI" gets the imperial
	''' labels.
	''' </summary>
	Private Sub picPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPoint.Click
		mLoadType = "point"
		' cmdAddLoad_Click reads this key to pick the load label and the checks.
		mLoadKey = 1
        lbl_load_w_0.Visible = True
		txt_load_w_0.Visible = True
		lbl_load_units_0.Visible = True
        lbl_load_l_0.Visible = True
		txt_dist_l_0.Visible = True
        lbl_load_w_0.Text = "P"
        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kN"
        Else
            lbl_load_units_0.Text = "kip"
        End If

        lbl_load_l_0.Text = "dist. a"
        txt_load_w_0.Focus()

		' The second load and second distance are hidden, but cmdAddLoad_Click still reads their
		' text, so a value left there from an earlier load type is passed along as load_2 or
		' dist2.
		lbl_load_w_1.Visible = False
		txt_load_w_1.Visible = False
		lbl_load_l_1.Visible = False
        lbl_load_units_1.Visible = False
		txt_dist_l_1.Visible = False
        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = False

        ' A tab index outside 0 to 4 shows no prompt.
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select

        ' Only the four load-type handlers enable the Add button.
        cmdAddLoad.Enabled = True

    End Sub
	
	''' <summary>
	''' Uses the same single load and single distance fields as a point load, but the magnitude
	''' label is M with moment units.
	''' </summary>
	Private Sub picMoment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMoment.Click
		mLoadType = "mom"
		' Key 2 is labelled "moment" when the load is written to the grid.
		mLoadKey = 2
        lbl_load_w_0.Visible = True
		txt_load_w_0.Visible = True
		lbl_load_units_0.Visible = True
		lbl_load_l_0.Visible = True
		txt_dist_l_0.Visible = True
        lbl_load_w_0.Text = "M"
        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kNm"
        Else
            lbl_load_units_0.Text = "kip-ft"
        End If

        lbl_load_l_0.Text = "dist. a"
        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True

        txt_load_w_0.Focus()

		lbl_load_w_1.Visible = False
		txt_load_w_1.Visible = False
		lbl_load_l_1.Visible = False
        lbl_load_units_1.Visible = False
		txt_dist_l_1.Visible = False
		lbl_load_units_3.Visible = False

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select

        cmdAddLoad.Enabled = True

        End Sub
	
	''' <summary>
	''' A uniform load needs one intensity and a start and end distance, so both distance boxes are
	''' shown and the second load box is hidden.
	''' </summary>
	Private Sub picUDL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUDL.Click
		mLoadType = "udl"
		' Key 3 is labelled "UDL" when the load is written to the grid.
		mLoadKey = 3
        lbl_load_w_0.Visible = True
		txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_w_0.Text = "w1"
        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kN/m"
        Else
            lbl_load_units_0.Text = "kip/ft"
        End If
        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True

        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True

        lbl_load_l_0.Text = "dist. a"
        lbl_load_l_1.Visible = True
        txt_dist_l_1.Visible = True

        If mUnits = "SI" Then
            lbl_load_units_3.Text = "m"
        Else
            lbl_load_units_3.Text = "ft"
        End If
        lbl_load_units_3.Visible = True

        lbl_load_l_1.Text = "dist. b"
        txt_load_w_0.Focus()

		lbl_load_w_1.Visible = False
		txt_load_w_1.Visible = False
        lbl_load_units_1.Visible = False

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select

        cmdAddLoad.Enabled = True
    End Sub
	
	''' <summary>
	''' A trapezoidal load needs a start and end intensity and a start and end distance, so all four
	''' boxes and their unit labels are shown.
	''' </summary>
	Private Sub picTrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTrap.Click
		mLoadType = "trap"
		' Key 4 is labelled "trapz." when the load is written to the grid.
		mLoadKey = 4

        lbl_load_w_0.Visible = True
        lbl_load_w_1.Visible = True
		lbl_load_l_0.Visible = True
        lbl_load_l_1.Visible = True
        lbl_load_w_0.Text = "w1"
        lbl_load_w_1.Text = "w2"
        lbl_load_l_0.Text = "dist. a"
        lbl_load_l_1.Text = "dist. b"
		txt_load_w_0.Visible = True
        txt_load_w_0.Focus()

        txt_load_w_1.Visible = True
        txt_dist_l_0.Visible = True
        txt_dist_l_1.Visible = True

        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kN/m"
        Else
            lbl_load_units_0.Text = "kip/ft"
        End If

        If mUnits = "SI" Then
            lbl_load_units_1.Text = "kN/m"
        Else
            lbl_load_units_1.Text = "kip/ft"
        End If

        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If

        If mUnits = "SI" Then
            lbl_load_units_3.Text = "m"
        Else
            lbl_load_units_3.Text = "ft"
        End If

        lbl_load_units_0.Visible = True
        lbl_load_units_1.Visible = True
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = True

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select

        cmdAddLoad.Enabled = True
	End Sub
	
	''' <summary>
	''' The selected tab picks both the target grid and the beam whose span bounds the check, with
	''' span number = tab index + 1. The grid is written only when clear_flag is still False after
	''' check_load_data.
	''' </summary>
	Private Sub cmdAddLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLoad.Click
        'writes load data to the loads datagridview
        'ensures that coordinates of loads with respect to beam is not greater than beam span
        Dim clear_flag As Boolean = False
        Dim load_1 As Double
        Dim load_2 As Double
        Dim dist1 As Double
        Dim dist2 As Double
        Dim load_type As String = ""
        Dim dgv As DataGridView = Nothing

        'Read load values and load positions from textboxes
        load_1 = Val(txt_load_w_0.Text)
        load_2 = Val(txt_load_w_1.Text)
        dist1 = Val(txt_dist_l_0.Text)
        dist2 = Val(txt_dist_l_1.Text)

        'Check input values for load and load positions
        DisplayError(lblError, "clear")

        'Test for missing input
        If load_1 = 0 And load_2 = 0 And dist1 = 0 And dist2 = 0 Then
            DisplayError(lblError, "Enter load and distance values")
            Exit Sub
        End If


        'Assign dgv for load type

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                dgv = dgvSpan1
            Case 1
                dgv = dgvSpan2
            Case 2
                dgv = dgvSpan3
            Case 3
                dgv = dgvSpan4
            Case 4
                dgv = dgvSpan5
        End Select


        'write load data to appropriate dgv
        Select Case mLoadKey
            Case 1
                load_type = "point"

            Case 2
                load_type = "moment"

            Case 3
                load_type = "UDL"

            Case 4
                load_type = "trapz."

        End Select

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                ' The selected beam's span, the load key and all four values go to the check
                ' together with clear_flag.
                check_load_data(mcBeams(1).span, mLoadKey, load_1, load_2, dist1, dist2, clear_flag, 1)
            Case 1
                check_load_data(mcBeams(2).span, mLoadKey, load_1, load_2, dist1, dist2, clear_flag, 2)
            Case 2
                check_load_data(mcBeams(3).span, mLoadKey, load_1, load_2, dist1, dist2, clear_flag, 3)
            Case 3
                check_load_data(mcBeams(4).span, mLoadKey, load_1, load_2, dist1, dist2, clear_flag, 4)
            Case 4
                check_load_data(mcBeams(5).span, mLoadKey, load_1, load_2, dist1, dist2, clear_flag, 5)
        End Select

        ' The flag came back set, so nothing is written and the grid is left as it was.
        If clear_flag Then Exit Sub
        WriteLoadToDGV(dgv, mLoadKey, load_type, load_1, load_2, dist1, dist2)

        ' Clears the previous message before showing the span prompt again, then redraws so the
        ' new load appears.
        DisplayWarning(lblError, "CLEAR")
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select

        DrawLoading()

    End Sub	
	
	''' <summary>
	''' Fires on every keystroke, so the span is stored from partial text too (for example "4."
	''' becomes 4). The drawing is refreshed only when CheckSpanInput leaves error_flag False; the
	''' stored span is updated either way.
	''' </summary>
	Private Sub txtSpanL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL1.TextChanged
		mcBeams(1).span = Val(txtSpanL1.Text)
		Dim error_flag As Boolean = False
		CheckSpanInput(error_flag)
		If Not error_flag Then
			DrawLoading()
		End If
	End Sub
	
	''' <summary>
	''' Same as span 1, for beam 2.
	''' </summary>
	Private Sub txtSpanL2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL2.TextChanged
		mcBeams(2).span = Val(txtSpanL2.Text)
		Dim error_flag As Boolean = False
		CheckSpanInput(error_flag)
		If Not error_flag Then
			DrawLoading()
		End If
	End Sub
	
	''' <summary>
	''' Same as span 1, for beam 3.
	''' </summary>
	Private Sub txtSpanL3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL3.TextChanged
		mcBeams(3).span = Val(txtSpanL3.Text)
		Dim error_flag As Boolean = False
		CheckSpanInput(error_flag)
		If Not error_flag Then
			DrawLoading()
		End If
	End Sub
	
	''' <summary>
	''' Same as span 1, for beam 4.
	''' </summary>
	Private Sub txtSpanL4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL4.TextChanged
		mcBeams(4).span = Val(txtSpanL4.Text)
		Dim error_flag As Boolean = False
		CheckSpanInput(error_flag)
		If Not error_flag Then
			DrawLoading()
		End If
	End Sub
	
	''' <summary>
	''' Same as span 1, for beam 5.
	''' </summary>
	Private Sub txtSpanL5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL5.TextChanged
		mcBeams(5).span = Val(txtSpanL5.Text)
		Dim error_flag As Boolean = False
		CheckSpanInput(error_flag)
		If Not error_flag Then
			DrawLoading()
		End If
	End Sub

    ''' <summary>
    ''' Redraws once an edit to a load cell is committed.
    ''' </summary>
    Private Sub dgvSpan1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan1.CellEndEdit
        'Update table 
        DrawLoading()
    End Sub
	
	Private Sub dgvSpan2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan2.CellEndEdit
		'update table 
		DrawLoading()
	End Sub
	
	Private Sub dgvSpan3_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan3.CellEndEdit
		'update table 
		DrawLoading()
	End Sub
	
	Private Sub dgvSpan4_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan4.CellEndEdit
		'update table 
		DrawLoading()
	End Sub
	
	Private Sub dgvSpan5_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan5.CellEndEdit
		'update table 
		DrawLoading()

	End Sub
    ''' <summary>
    ''' Switching files resets the shape filter to ALL and the order to normal before the section
    ''' list is refilled from the newly read file.
    ''' </summary>
    Private Sub cboSectionFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSectionFile.SelectedIndexChanged
        Dim count As Integer
        mSectionDataFile = mSectData.SectionsListBoxSelected(cboSectionFile.Text, dlgOpen)
        Call mSectData.Read_Input_File(mSectionDataFile, dlgOpen, False)
        mSelectedShape = "ALL"
        mReverseOrder = False
        count = mSectData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)

        ' Selecting the first entry fires cboSections_SelectedIndexChanged, which loads that
        ' section's properties.
        If count > 0 Then cboSections.SelectedIndex = 0
        'save last used section file
        SaveSetting("SpanAnalysis", "Sectionfile", "datafile", cboSectionFile.Text)
    End Sub

    ''' <summary>
    ''' Each shape button passes a shape code to the same filler; mSelectedShape is changed only
    ''' when at least one section matched, so a later reverse reloads the last filter that had
    ''' results.
    ''' </summary>
    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_I.Click
        Dim count As Integer
        count = mSectData.LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder)
        If count = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If
    End Sub

    ''' <summary>
    ''' "[" is the code used for channel sections.
    ''' </summary>
    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_C.Click
        Dim count As Integer
        count = mSectData.LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder)
        If count = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If
    End Sub

    ''' <summary>
    ''' "[]" is the code used for RHS/HSS sections.
    ''' </summary>
    Private Sub cmdShape_RHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_RHS.Click
        Dim count As Integer
        count = mSectData.LoadSectionsComboBoxByShape("[]", cboSections, mReverseOrder)
        If count = 0 Then
            MsgBox("No RHS/HSS shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "[]"
        End If
    End Sub

    ''' <summary>
    ''' "O" is the code used for CHS/pipe sections.
    ''' </summary>
    Private Sub cmdShape_CHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_CHS.Click
        Dim count As Integer
        count = mSectData.LoadSectionsComboBoxByShape("O", cboSections, mReverseOrder)
        If count = 0 Then
            MsgBox("No CHS/Pipe shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "O"
        End If
    End Sub

    ''' <summary>
    ''' "ALL" removes the shape filter.
    ''' </summary>
    Private Sub cmdShape_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_All.Click
        Dim count As Integer
        count = mSectData.LoadSectionsComboBoxByShape("ALL", cboSections, mReverseOrder)
        If count = 0 Then
            MsgBox("No sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "ALL"
        End If
    End Sub

    ''' <summary>
    ''' Flips the sort order and refills the list with the current shape filter.
    ''' </summary>
    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_reverse.Click
        Dim count As Integer
        mReverseOrder = Not (mReverseOrder)
        count = mSectData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)
    End Sub

    Private Sub cboSections_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSections.SelectedIndexChanged
        ' With Option Strict Off, a missing selection compares equal to "" as well, so it also
        ' returns early.
        If cboSections.SelectedItem = "" Then Exit Sub
        SetSections()
    End Sub

    ''' <summary>
    ''' Changes only the beams chosen by the check boxes, or every beam in mcBeams when "All" is
    ''' ticked; unchecked beams keep their sections.
    ''' </summary>
    Private Sub cmdApplySections_Click() Handles cmdApplySections.Click
        Dim beam As cBeam
        Dim A As Double
        Dim Ibending As Double
        Dim conv_factor As Double
        Try
            ' Focus() asks the first tab page for input focus and returns whether it got it; True
            ' takes the standard-section branch.
            If tabSection.TabPages(0).Focus Then 'Standard section list was used
                'use Access file section properties
                If mUnits = "SI" Then
                    ' Area scales by the factor squared and second moment by its fourth power,
                    ' since they are length squared and length to the fourth. For US, area is
                    ' divided by 25.4^2 = 645.16.
                    conv_factor = 1
                ElseIf mUnits = "US" Then
                    ' If mUnits is neither "SI" nor "US", conv_factor stays 0 and both properties
                    ' become 0.
                    conv_factor = 1 / 25.4
                End If

                If chkSectionAll.Checked Then
                    For Each beam In mcBeams
                        beam.Description = cboSections.Text
                        beam.Notes = "All = " + cboSections.Text
                        beam.Ax = mBeamSection.Area * (conv_factor ^ 2)
                        ' Imajor is the strong-axis value, the one used for bending here.
                        beam.Ibend = mBeamSection.Imajor * (conv_factor ^ 4) 'use strong axis
                    Next
                Else
                    If chkSection1.Checked Then
                        beam = mcBeams(1)
                        beam.Description = cboSections.Text
                        beam.Notes = "1 = " + cboSections.Text
                        beam.Ax = mBeamSection.Area * (conv_factor ^ 2)
                        beam.Ibend = mBeamSection.Imajor * (conv_factor ^ 4) 'use strong axis
                    End If
                    If chkSection2.Checked Then
                        beam = mcBeams(2)
                        beam.Description = cboSections.Text
                        beam.Notes = "2 = " + cboSections.Text
                        beam.Ax = mBeamSection.Area * (conv_factor ^ 2)
                        beam.Ibend = mBeamSection.Imajor * (conv_factor ^ 4) 'use strong axis
                    End If
                    If chkSection3.Checked Then
                        beam = mcBeams(3)
                        beam.Description = cboSections.Text
                        beam.Notes = "3 = " + cboSections.Text
                        beam.Ax = mBeamSection.Area * (conv_factor ^ 2)
                        beam.Ibend = mBeamSection.Imajor * (conv_factor ^ 4) 'use strong axis
                    End If
                    If chkSection4.Checked Then
                        beam = mcBeams(4)
                        beam.Description = cboSections.Text
                        beam.Notes = "4 = " + cboSections.Text
                        beam.Ax = mBeamSection.Area * (conv_factor ^ 2)
                        beam.Ibend = mBeamSection.Imajor * (conv_factor ^ 4) 'use strong axis
                    End If
                    If chkSection5.Checked Then
                        beam = mcBeams(5)
                        beam.Description = cboSections.Text
                        beam.Notes = "5 = " + cboSections.Text
                        beam.Ax = mBeamSection.Area * (conv_factor ^ 2)
                        beam.Ibend = mBeamSection.Imajor * (conv_factor ^ 4) 'use strong axis
                    End If
                End If
            Else 'User input was used
                'use dimensions from User input
                A = Val(txtUserArea.Text)
                Ibending = Val(txtUserIbend.Text)

                If chkSectionAll.Checked Then
                    For Each beam In mcBeams
                        beam.Description = "User defined"
                        beam.Notes = "All = User defined"
                        beam.Ax = A
                        beam.Ibend = Ibending
                    Next
                Else
                    If chkSection1.Checked Then
                        beam = mcBeams(1)
                        beam.Description = "User def."
                        beam.Notes = "1 User defined"
                        beam.Ax = A
                        beam.Ibend = Ibending
                    End If
                    If chkSection2.Checked Then
                        beam = mcBeams(2)
                        beam.Description = "User def."
                        beam.Notes = "2 User defined"
                        beam.Ax = A
                        beam.Ibend = Ibending
                    End If
                    If chkSection3.Checked Then
                        beam = mcBeams(3)
                        beam.Description = "User def."
                        beam.Notes = "3 User defined"
                        beam.Ax = A
                        beam.Ibend = Ibending
                    End If
                    If chkSection4.Checked Then
                        beam = mcBeams(4)
                        beam.Description = "User def."
                        beam.Notes = "4 User defined"
                        beam.Ax = A
                        beam.Ibend = Ibending
                    End If
                    If chkSection5.Checked Then
                        beam = mcBeams(5)
                        beam.Description = "User def."
                        beam.Notes = "5 User defined"
                        beam.Ax = A
                        beam.Ibend = Ibending
                    End If
                End If
            End If
            ' After a successful run the error label is cleared and the button is returned to its
            ' default look.
            DisplayError(lblError, "Clear")

            'Saved selection flag
            cmdApplySections.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.Control)
            cmdApplySections.UseVisualStyleBackColor = True

        Catch ex As Exception
            ' Any exception in either branch lands here; beams updated before the failure keep
            ' their new values.
            DisplayError(lblError, "Check spans to assign sections")
        End Try
    End Sub

End Class
