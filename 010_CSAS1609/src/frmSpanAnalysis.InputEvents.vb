' Handles the load and section input for a multi-span beam form. The picture buttons pick a load
' type and rearrange the entry fields. The add button checks the typed values and appends a row to
' the grid of the span whose tab is selected. Span length boxes and grid edits trigger a redraw.
' Shared form state links these steps: mLoadKey, set by a load-type click, is read later by
' cmdAddLoad_Click, while mSelectedShape and mReverseOrder carry the section filter between the
' shape buttons, the reverse button and the file combo. Choosing a section file fills the section
' combo, whose selection feeds SetSections; cmdApplySections_Click copies section properties onto
' the beams in mcBeams, and calc_UDL splits a uniform load given by start and end coordinates into
' one load row per span.
Option Strict Off
Option Explicit On

Imports SecureOnCloudClient
Imports UserData

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits a uniform load of intensity w running from global x = A to x = B into one row per
    ''' span it touches, writing rows after the current ArrayCount and leaving ArrayCount on the
    ''' last row written, so the caller's counter carries on across calls. Spans run between
    ''' consecutive nodes of ND, using column 1 as x. Example: nodes at x = 0, 4, 10 with A = 2 and
    ''' B = 7 give a row on span 1 at offset 2 with length 2, then a row on span 2 at offset 0 with
    ''' length 3, and the lengths add up to B - A = 5.
    ''' </summary>
    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double, _
                        ByRef ND(,) As Double, ByRef MLD(,) As Double, _
                        ByRef ArrayCount As Short)
        '--------------------------------------------------------------------------------------
        'SYMBOLS
        'ND(i,j) i= node no.; j: 0=node no, 1=x coord, 2=Y coord, 3=Displacement
        'MLD(i,j)  row index.  i=number
        '          column index. j=1, Span no.
        '                        j=3, Direction(1=Y, 2=perpendic to span)
        Dim j As Short, Last_Node As Short
        Dim L As Double, ax As Double

        '--------------------------------------------------------------------------------------
        'INITIALIZE AND SET CONSTANTS

        If w = 0 Then ' THERE IS NO LOAD AND, THEREFORE, NO DEFLECTION
            ' A zero intensity adds no rows and leaves ArrayCount unchanged.
            Exit Sub
        End If
        '-------------------------------------------------------------------------------------
        'UNIFORM LOAD

        'CALCULATE THE LENGTH OF THE BEAM AND INITIALIZE SOME CONSTANTS
        Last_Node = mNumbNodesTotal - 1
        ' Span j is the stretch from node j to node j + 1, so the last pass ends at node
        ' mNumbNodesTotal; spans lying wholly outside A to B match no branch and get no row.
        For j = 1 To Last_Node
            ' L is only needed when the load covers the whole span; ax turns global positions into
            ' offsets from the span's left node.
            L = ND(j + 1, 1) - ND(j, 1)
            ax = ND(j, 1)

            ' The half-open test places an A that sits exactly on a node in the span to its right
            ' only, so the start is never counted in two spans.
            If A >= ND(j, 1) And A < ND(j + 1, 1) Then ' THE UDL COMES ON SOMEWHERE ON THIS LINE

                ' B inside this span or exactly on its right node means the whole load fits in one
                ' row of length B - A.
                If B <= ND(j + 1, 1) Then 'ENTIRE LOAD BETWEEN SUPPORTS
                    ' Column 6 holds the start offset from the left node and column 7 the loaded
                    ' length; the same w goes into columns 4 and 5.
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = j  'SPAN No. FOR LOAD
                    MLD(ArrayCount, 2) = j + 1 'NODE POINT
                    MLD(ArrayCount, 3) = 1 'Y DIRECTION
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - ax
                    MLD(ArrayCount, 7) = B - A
                    MLD(ArrayCount, 14) = 2
                End If

                ' The load runs past the right node, so only the piece from A up to that node is
                ' written here; the rest is picked up on later passes by the ElseIf branches. The
                ' two If tests exclude each other, so this span gets exactly one row.
                If B > ND(j + 1, 1) Then 'PART OF UDL CROSSES NODE AND PUTS LOADS
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = j  'SPAN No. FOR LOAD
                    MLD(ArrayCount, 2) = j + 1 'NODE POINT
                    MLD(ArrayCount, 3) = 1 'Y DIRECTION
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - ax
                    MLD(ArrayCount, 7) = ND(j + 1, 1) - A
                    MLD(ArrayCount, 14) = 2
                End If

            ElseIf A <= ND(j, 1) And B >= ND(j + 1, 1) Then 'THE LOAD CROSSES OVER THE SPAN STARTING
                '  FROM THE LEFT SIDE
                'LOAD 1
                ArrayCount = ArrayCount + 1
                ' Span fully covered: A lies at or left of the left node and B at or right of the
                ' right node, so the row starts at offset 0 and covers the full length L.
                MLD(ArrayCount, 1) = j  'SPAN No. FOR LOAD
                MLD(ArrayCount, 2) = j + 1 'NODE POINT
                MLD(ArrayCount, 3) = 1 'Y DIRECTION
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w
                MLD(ArrayCount, 6) = 0
                MLD(ArrayCount, 7) = L
                MLD(ArrayCount, 14) = 2

            ElseIf A <= ND(j, 1) _
             And (B > ND(j, 1) And B < ND(j + 1, 1)) Then 'THE LOAD IS ON PART OF
                '          SPAN ON THE LEFT SIDE
                'LOAD 1
                ArrayCount = ArrayCount + 1
                ' The load began in an earlier span and ends strictly inside this one, so the row
                ' runs from offset 0 to B - ax. Requiring B > ND(j,1) stops a load that ends
                ' exactly on the left node from producing a zero-length row.
                MLD(ArrayCount, 1) = j  'SPAN No. FOR LOAD
                MLD(ArrayCount, 2) = j + 1 'NODE POINT
                MLD(ArrayCount, 3) = 1 'Y DIRECTION
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w
                MLD(ArrayCount, 6) = 0
                MLD(ArrayCount, 7) = B - ax
                MLD(ArrayCount, 14) = 2

            End If
        Next j

    End Sub

    ''' <summary>
    ''' Selects a point load. mLoadKey 1 is what cmdAddLoad_Click later uses to label the grid row
    ''' and to tell check_load_data which values apply. Only the first value box and the first
    ''' distance box stay visible.
    ''' </summary>
    Private Sub picPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPoint.Click

        mLoadType = "point"
        mLoadKey = 1

        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True

        lbl_load_w_0.Text = "P"
        ' Any mUnits value other than "SI" gets the US unit labels.
        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kN"
        Else
            lbl_load_units_0.Text = "kip"
        End If
        lbl_load_l_0.Text = "dist. a"
        ' Focus moves to the value box so the load can be typed straight away.
        txt_load_w_0.Focus()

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

        ' Tab indices 0 to 4 map to spans 1 to 5; any other index shows no message.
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

        ' The add button is enabled once a load type has been chosen, which is the step that sets
        ' mLoadKey.
        cmdAddLoad.Enabled = True

    End Sub

    ''' <summary>
    ''' Selects a concentrated moment (key 2), using the same one-value, one-distance layout as the
    ''' point load but with moment units on the value label.
    ''' </summary>
    Private Sub picMoment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMoment.Click

        mLoadType = "mom"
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
    ''' Selects a uniform load (key 3): one intensity w1 and two distances a and b, so the second
    ''' value box stays hidden while the second distance box is shown.
    ''' </summary>
    Private Sub picUDL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUDL.Click

        mLoadType = "udl"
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
    ''' Selects a trapezoidal load (key 4), the one type that shows all four boxes: intensities w1
    ''' and w2 and distances a and b.
    ''' </summary>
    Private Sub picTrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTrap.Click

        mLoadType = "trap"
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
    ''' Reads the four entry boxes and picks the grid and beam of the selected span tab. It then has
    ''' check_load_data judge the values, appends a row with WriteLoadToDGV and redraws. Val returns
    ''' 0 for blank or non-numeric text, so an empty box reads as zero.
    ''' </summary>
    Private Sub cmdAddLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLoad.Click

        Dim loc_SpanNo As Short, str_LoadType As String
        Dim R1 As Double, r2 As Double
        Dim dist_l As Double, dist_m As Double
        Dim dgvSpanLoad As DataGridView = Nothing
        Dim bLoadOK As Boolean

        bLoadOK = False
        str_LoadType = ""

        R1 = Val(txt_load_w_0.Text)
        r2 = Val(txt_load_w_1.Text)
        dist_l = Val(txt_dist_l_0.Text)
        dist_m = Val(txt_dist_l_1.Text)

        DisplayError(lblError, "clear")
        'Test that all load and position values have been entered
        If R1 = 0 And r2 = 0 And dist_l = 0 And dist_m = 0 Then
            ' A rejection here happens only when all four values are zero; a load with some zeros,
            ' such as P = 10 at a = 0, goes on to check_load_data.
            DisplayError(lblError, "Enter load and distance values")
            Exit Sub
        Else
            ' Tab index 0 to 4 picks grid dgvSpan1 to dgvSpan5.
            Select Case tabSpanLoads.SelectedIndex
                Case 0
                    dgvSpanLoad = dgvSpan1
                Case 1
                    dgvSpanLoad = dgvSpan2
                Case 2
                    dgvSpanLoad = dgvSpan3
                Case 3
                    dgvSpanLoad = dgvSpan4
                Case 4
                    dgvSpanLoad = dgvSpan5
            End Select
            ' The grid label comes from mLoadKey, not mLoadType, so the grid shows "moment" or
            ' "UDL" while the picture buttons store "mom" or "udl".
            Select Case mLoadKey
                Case 1
                    str_LoadType = "point"
                Case 2
                    str_LoadType = "moment"
                Case 3
                    str_LoadType = "UDL"
                Case 4
                    str_LoadType = "trapz."
            End Select
            ' The row goes into the grid only after check_load_data has run and the early exit
            ' below has been passed.

            Select Case tabSpanLoads.SelectedIndex
                Case 0
                    ' Each tab passes its own beam's span length and a span number one higher than
                    ' the tab index, so the positions are tested against that span. bLoadOK is
                    ' read back afterwards as the result of the check.
                    check_load_data(mcBeams(1).span, mLoadKey, R1, r2, dist_l, dist_m, bLoadOK, 1)
                Case 1
                    check_load_data(mcBeams(2).span, mLoadKey, R1, r2, dist_l, dist_m, bLoadOK, 2)
                Case 2
                    check_load_data(mcBeams(3).span, mLoadKey, R1, r2, dist_l, dist_m, bLoadOK, 3)
                Case 3
                    check_load_data(mcBeams(4).span, mLoadKey, R1, r2, dist_l, dist_m, bLoadOK, 4)
                Case 4
                    check_load_data(mcBeams(5).span, mLoadKey, R1, r2, dist_l, dist_m, bLoadOK, 5)
            End Select


            ' A True result from check_load_data stops here, before anything is written to the
            ' grid or redrawn.
            If bLoadOK = True Then
                Exit Sub
            End If
            WriteLoadToDGV(dgvSpanLoad, mLoadKey, str_LoadType, R1, r2, dist_l, dist_m)

            ' Clears the message area before the span message is posted again.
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
            ' Redraws so that the diagram includes the row just added.
            DrawLoading()
        End If

    End Sub

    ''' <summary>
    ''' The span length is stored on every text change, so partly typed text such as "1." is read by
    ''' Val as 1 in the meantime. CheckSpanInput reports through bSpanInputOK, and the diagram is
    ''' redrawn only when it comes back False.
    ''' </summary>
    Private Sub txtSpanL1_TextChanged(sender As Object, e As EventArgs) Handles txtSpanL1.TextChanged

        mcBeams(1).span = Val(txtSpanL1.Text)
        Dim bSpanInputOK As Boolean = False
        CheckSpanInput(bSpanInputOK)
        If Not bSpanInputOK Then DrawLoading()

    End Sub

    ''' <summary>
    ''' Same sequence as span 1, applied to beam 2.
    ''' </summary>
    Private Sub txtSpanL2_TextChanged(sender As Object, e As EventArgs) Handles txtSpanL2.TextChanged

        mcBeams(2).span = Val(txtSpanL2.Text)
        Dim bSpanInputOK As Boolean = False
        CheckSpanInput(bSpanInputOK)
        If Not bSpanInputOK Then DrawLoading()

    End Sub

    ''' <summary>
    ''' Same sequence as span 1, applied to beam 3.
    ''' </summary>
    Private Sub txtSpanL3_TextChanged(sender As Object, e As EventArgs) Handles txtSpanL3.TextChanged

        mcBeams(3).span = Val(txtSpanL3.Text)
        Dim bSpanInputOK As Boolean = False
        CheckSpanInput(bSpanInputOK)
        If Not bSpanInputOK Then DrawLoading()

    End Sub

    ''' <summary>
    ''' Same sequence as span 1, applied to beam 4.
    ''' </summary>
    Private Sub txtSpanL4_TextChanged(sender As Object, e As EventArgs) Handles txtSpanL4.TextChanged

        mcBeams(4).span = Val(txtSpanL4.Text)
        Dim bSpanInputOK As Boolean = False
        CheckSpanInput(bSpanInputOK)
        If Not bSpanInputOK Then DrawLoading()

    End Sub

    ''' <summary>
    ''' Same sequence as span 1, applied to beam 5.
    ''' </summary>
    Private Sub txtSpanL5_TextChanged(sender As Object, e As EventArgs) Handles txtSpanL5.TextChanged

        mcBeams(5).span = Val(txtSpanL5.Text)
        Dim bSpanInputOK As Boolean = False
        CheckSpanInput(bSpanInputOK)
        If Not bSpanInputOK Then DrawLoading()

    End Sub

    ''' <summary>
    ''' Redraws after a cell edit, so that changes typed straight into the span 1 load grid appear
    ''' in the diagram.
    ''' </summary>
    Private Sub dgvSpan1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan1.CellEndEdit

        DrawLoading()

    End Sub

    ''' <summary>
    ''' Redraw after editing the span 2 load grid.
    ''' </summary>
    Private Sub dgvSpan2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan2.CellEndEdit

        DrawLoading()

    End Sub

    ''' <summary>
    ''' Redraw after editing the span 3 load grid.
    ''' </summary>
    Private Sub dgvSpan3_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan3.CellEndEdit

        DrawLoading()

    End Sub

    ''' <summary>
    ''' Redraw after editing the span 4 load grid.
    ''' </summary>
    Private Sub dgvSpan4_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan4.CellEndEdit

        DrawLoading()

    End Sub

    ''' <summary>
    ''' Redraw after editing the span 5 load grid.
    ''' </summary>
    Private Sub dgvSpan5_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan5.CellEndEdit

        DrawLoading()

    End Sub

    ''' <summary>
    ''' Switching the catalogue file resolves the path through SectionsListBoxSelected, reads the
    ''' file, resets the filter to ALL in normal order and refills the section combo. The order
    ''' matters, because the combo is filled from the data just read.
    ''' </summary>
    Private Sub cboSectionFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSectionFile.SelectedIndexChanged

        mSectionDataFile = mSectData.SectionsListBoxSelected(cboSectionFile.Text, dlgOpen)
        Dim cnt As Integer
        mSectData.Read_Input_File(mSectionDataFile, dlgOpen, False)
        ' The shape filter and sort order are reset here, so the shape and reverse buttons start
        ' again from the full, unreversed list for the new file.
        mSelectedShape = "ALL"
        mReverseOrder = False
        cnt = mSectData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)
        ' Selecting the first entry raises cboSections_SelectedIndexChanged when the index
        ' changes, which applies that section through SetSections.
        If cnt > 0 Then cboSections.SelectedIndex = 0


        ' Stores the chosen file name in the per-user VB settings store under SpanAnalysis,
        ' Sectionfile, datafile.
        SaveSetting("SpanAnalysis", "Sectionfile", "datafile", cboSectionFile.Text)

    End Sub

    Private Sub cmdShape_I_Click(sender As Object, e As EventArgs) Handles cmdShape_I.Click

        Dim cnt As Integer = mSectData.LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder)
        If cnt = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If

    End Sub

    ''' <summary>
    ''' Channel sections are selected with the shape key "[".
    ''' </summary>
    Private Sub cmdShape_C_Click(sender As Object, e As EventArgs) Handles cmdShape_C.Click

        Dim cnt As Integer = mSectData.LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder)
        If cnt = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If

    End Sub

    ''' <summary>
    ''' RHS/HSS sections are selected with the shape key "[]".
    ''' </summary>
    Private Sub cmdShape_RHS_Click(sender As Object, e As EventArgs) Handles cmdShape_RHS.Click

        Dim cnt As Integer = mSectData.LoadSectionsComboBoxByShape("[]", cboSections, mReverseOrder)
        If cnt = 0 Then
            MsgBox("No RHS/HSS shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "[]"
        End If

    End Sub

    ''' <summary>
    ''' CHS/Pipe sections are selected with the shape key "O".
    ''' </summary>
    Private Sub cmdShape_CHS_Click(sender As Object, e As EventArgs) Handles cmdShape_CHS.Click

        Dim cnt As Integer = mSectData.LoadSectionsComboBoxByShape("O", cboSections, mReverseOrder)
        If cnt = 0 Then
            MsgBox("No CHS/Pipe shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "O"
        End If

    End Sub

    ''' <summary>
    ''' "ALL" brings back every section in the loaded file.
    ''' </summary>
    Private Sub cmdShape_All_Click(sender As Object, e As EventArgs) Handles cmdShape_All.Click

        Dim cnt As Integer = mSectData.LoadSectionsComboBoxByShape("ALL", cboSections, mReverseOrder)
        If cnt = 0 Then
            MsgBox("No sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "ALL"
        End If

    End Sub

    ''' <summary>
    ''' Flips the sort order and refills the combo using the last successful shape filter held in
    ''' mSelectedShape.
    ''' </summary>
    Private Sub cmdShape_reverse_Click(sender As Object, e As EventArgs) Handles cmdShape_reverse.Click

        mReverseOrder = Not mReverseOrder
        Dim cnt As Integer = mSectData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)

    End Sub

    Private Sub cboSections_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSections.SelectedIndexChanged

        ' Skips SetSections when the selected item has no text.
        If cboSections.SelectedItem = "" Then Exit Sub

        SetSections()

    End Sub


    ''' <summary>
    ''' Copies section properties onto beams. The targets are either every beam in mcBeams or only
    ''' those whose chkSection1 to chkSection5 boxes are ticked. Values come from mBeamSection for a
    ''' catalogue section or from the two user text boxes otherwise. Any exception is caught and
    ''' reported in lblError.
    ''' </summary>
    Private Sub cmdApplySections_Click()

        Dim ConversionLengthMultiplier As Double
        Dim cb As cBeam
        Dim U_area As Double
        Dim U_Ibend As Double
        Try
            'Adjust the multiplier with the units used
            If tabSection.TabPages(0).Focus Then  'catalogue sections
                If mUnits = "SI" Then
                    ConversionLengthMultiplier = 1 '(mm to mm 1: = 25.4 mm per inch)
                ElseIf mUnits = "US" Then
                    ' Catalogue values are in mm, so US units scale area by the factor squared and
                    ' bending inertia by its fourth power: 1000 mm^2 becomes 1000 / 645.16 ≈ 1.55
                    ' in^2, and 1,000,000 mm^4 becomes 1,000,000 / 416231 ≈ 2.40 in^4.
                    ConversionLengthMultiplier = 1 / 25.4 '(mm to inches 1/25.4: 1 inch = 25.4 mm)
                Else
                End If

                'Assign catolgue section property values
                If chkSectionAll.Checked = True Then 'apply to all beams
                    ' With the all box ticked, the individual span boxes are not consulted.
                    For Each cb In mcBeams
                        With cb
                            .Description = cboSections.Text
                            .Notes = "All = " & cboSections.Text
                            'new values
                            .Ax = mBeamSection.Area * ConversionLengthMultiplier ^ 2
                            .Ibend = mBeamSection.Imajor * ConversionLengthMultiplier ^ 4
                        End With
                    Next
                Else  'apply to selected beam only
                    ' Each ticked box updates its own beam independently, so several spans can
                    ' receive the same section in one pass.
                    If chkSection1.Checked = True Then
                        With mcBeams(1)
                            .Description = cboSections.Text
                            .Notes = "1 = " & cboSections.Text
                            'new values
                            .Ax = mBeamSection.Area * ConversionLengthMultiplier ^ 2
                            .Ibend = mBeamSection.Imajor * ConversionLengthMultiplier ^ 4
                        End With
                    End If
                    If chkSection2.Checked = True Then
                        With mcBeams(2)
                            .Description = cboSections.Text
                            .Notes = "2 = " & cboSections.Text
                            'new values
                            .Ax = mBeamSection.Area * ConversionLengthMultiplier ^ 2
                            .Ibend = mBeamSection.Imajor * ConversionLengthMultiplier ^ 4
                        End With
                    End If
                    If chkSection3.Checked = True Then
                        With mcBeams(3)
                            .Description = cboSections.Text
                            .Notes = "3 = " & cboSections.Text
                            'new values
                            .Ax = mBeamSection.Area * ConversionLengthMultiplier ^ 2
                            .Ibend = mBeamSection.Imajor * ConversionLengthMultiplier ^ 4
                        End With
                    End If
                    If chkSection4.Checked = True Then
                        With mcBeams(4)
                            .Description = cboSections.Text
                            .Notes = "4 = " & cboSections.Text
                            'new values
                            .Ax = mBeamSection.Area * ConversionLengthMultiplier ^ 2
                            .Ibend = mBeamSection.Imajor * ConversionLengthMultiplier ^ 4
                        End With
                    End If
                    If chkSection5.Checked = True Then
                        With mcBeams(5)
                            .Description = cboSections.Text
                            .Notes = "5 = " & cboSections.Text
                            'new values
                            .Ax = mBeamSection.Area * ConversionLengthMultiplier ^ 2
                            .Ibend = mBeamSection.Imajor * ConversionLengthMultiplier ^ 4
                        End With
                    End If
                End If
            Else  'user defined
                ' User values are stored exactly as typed, with no unit scaling; Val gives 0 for a
                ' blank box.
                U_area = Val(txtUserArea.Text)
                U_Ibend = Val(txtUserIbend.Text)

                If chkSectionAll.Checked = True Then 'apply to all beams
                    For Each cb In mcBeams
                        With cb
                            ' The description text differs between the all-beams case ("User
                            ' defined") and the per-beam case ("User def.").
                            .Description = "User defined"
                            .Notes = "All = User defined"
                            'new values
                            .Ax = U_area
                            .Ibend = U_Ibend
                        End With
                    Next
                Else  'apply to selected beam only
                    If chkSection1.Checked = True Then
                        With mcBeams(1)
                            .Description = "User def."
                            .Notes = "1 User defined"
                            'new values
                            .Ax = U_area
                            .Ibend = U_Ibend
                        End With
                    End If
                    If chkSection2.Checked = True Then
                        With mcBeams(2)
                            .Description = "User def."
                            .Notes = "2 User defined"
                            'new values
                            .Ax = U_area
                            .Ibend = U_Ibend
                        End With
                    End If
                    If chkSection3.Checked = True Then
                        With mcBeams(3)
                            .Description = "User def."
                            .Notes = "3 User defined"
                            'new values
                            .Ax = U_area
                            .Ibend = U_Ibend
                        End With
                    End If
                    If chkSection4.Checked = True Then
                        With mcBeams(4)
                            .Description = "User def."
                            .Notes = "4 User defined"
                            'new values
                            .Ax = U_area
                            .Ibend = U_Ibend
                        End With
                    End If
                    If chkSection5.Checked = True Then
                        With mcBeams(5)
                            .Description = "User def."
                            .Notes = "5 User defined"
                            'new values
                            .Ax = U_area
                            .Ibend = U_Ibend
                        End With
                    End If
                End If
            End If

            ' This is reached only when every assignment ran without an exception; clearing the
            ' error and restoring the button's default look follow from that.
            DisplayError(lblError, "Clear")
            cmdApplySections.BackColor = SystemColors.Control
            cmdApplySections.UseVisualStyleBackColor = True
        Catch ex As Exception
            ' Beams updated before the exception keep their new values; only the message is shown.
            DisplayError(lblError, "Check spans to assign sections")
        End Try


    End Sub

End Class
