Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Member properties screen: the user gives each member of gcolMembers an area and bending I,
''' either from a section table or from entered dimensions, sets end releases, and sets E before
''' moving on to loading.
''' </summary>
Friend Class frm2DGeometry

    ''' <summary>
    ''' Holds the section most recently built by a list double-click or the Enter button;
    ''' WriteToGeomGrid copies it to the selected members.
    ''' </summary>
    Private mSect As cSectionProperties
    Private mSectionType As Short
    Private mGridGeometryRow As Short
    Private mSelectedRowCount As Short
    ''' <summary>
    ''' Set True only for the duration of the WriteToGeomGrid call. It picks the table-section
    ''' branch: unit conversion, E reset and the major/minor axis buttons.
    ''' </summary>
    Private mIsStandardSection As Boolean
    Private mIsUserSection As Boolean

    ''' <summary>
    ''' Checks E and every member's Area and Ibend, then warns on a large I/L spread before opening
    ''' the loading form. Any failure leaves this form open with the message in lbl_error.
    ''' </summary>
    Private Sub GoToLoading()

        Dim MaxMinRatio As Double, lngResponse As Integer, response As String = ""
        Dim i As Short, MaxI As Double, MinI As Double

        lbl_error.BackColor = System.Drawing.SystemColors.Control
        lbl_error.Text = ""

        'Do data checks.  E must be provided and member sections only if truss elements do
        'not have zero I.  Io data entry column most be filled appropriately.
        If gE_Young <= 0.0# Then
            lbl_error.BackColor = System.Drawing.Color.Red
            lbl_error.Text = "No value given for E"
        Else
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            ' MinI is seeded from member 1 because MaxI starts at 0 and only ever grows. If member
            ' 1 has zero Ibend, the loop exits on it before MinI is used as a divisor.
            MinI = gcolMembers.Item(1).Ibend / gcolMembers.Item(1).Length
            For i = 1 To gcolMembers.Count
                With gcolMembers.Item(i)
                    ' Both values must be strictly positive. Zero is what an unfilled member
                    ' carries, and the grid edit accepts zero.
                    If .Area > 0 And .Ibend > 0 Then
                        'All values are there - OK
                    Else
                        lbl_error.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                        lbl_error.Text = "Member " & .Number & ", insufficient data"
                        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                        Exit Sub
                    End If

                    MaxI = Math.Max(MaxI, CDbl(.Ibend / .Length))
                    MinI = Math.Min(MinI, CDbl(.Ibend / .Length))
                End With
            Next i

            MaxMinRatio = MaxI / MinI
            If MaxMinRatio > 1000000.0# Then
                response = "The ratio of maximum I/L to minimum I/L" & vbLf
                response = response & "is greater then 1E6." & vbLf
                response = response & "Check the units used for section bending axis I values." & vbLf & vbLf
                response = response & "Do you still wish to proceed to the loading input screen?" & vbLf
                lngResponse = MsgBox(response, vbQuestion + vbYesNo + vbCritical, "WARNING")
                If lngResponse = vbNo Then
                    Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If
            ' The loading form is shown before this one closes, so a window stays open throughout.
            frm2DLoading.Show()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Builds a section from the typed dimensions and applies it to the selected grid rows. Val
    ''' reads the leading number of each box and gives 0 for blank text, so the designer's default "
    ''' " counts as missing data.
    ''' </summary>
    Private Sub cmdSecData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSecData.Click
        Dim H As Double, bf As Double, tw As Double, tf As Double
        Dim shape As String, MinSizeOK As Boolean 'Flag
        'Define the section so that it can be populated
        mSect = New cSectionProperties
        Select Case mSectionType
            Case 0, 1 'I
                mSect.ID = "UB"
                shape = "I"
                H = Val(txtSecData_1.Text)
                bf = Val(txtSecData_2.Text)
                tf = Val(txtSecData_3.Text)
                tw = Val(txtSecData_4.Text)
            Case 3 'RSC
                mSect.ID = "RSC"
                shape = "["
                H = Val(txtSecData_1.Text)
                bf = Val(txtSecData_2.Text)
                tf = Val(txtSecData_3.Text)
                tw = Val(txtSecData_4.Text)
            Case 4 'RHS
                mSect.ID = "RHS"
                shape = "[]"
                H = Val(txtSecData_1.Text)
                bf = Val(txtSecData_2.Text)
                tf = Val(txtSecData_3.Text)
                tw = Val(txtSecData_4.Text)
            ' For a tube the second box holds the wall thickness and goes into tw, while bf and tf
            ' stay 0. This matches the boxes that comboSecData_SelectedIndexChanged shows.
            Case 2 'CHS
                mSect.ID = "CHS"
                shape = "O"
                H = Val(txtSecData_1.Text)
                tw = Val(txtSecData_2.Text)
            ' mSectionType only takes the values 0 to 4, so this branch runs only if the combo
            ' mapping gains a shape. End stops the whole application.
            Case Else
                MsgBox(" Fall through in CalcSectProps, second select case")
                End
        End Select

        'Check data
        MinSizeOK = True
        Select Case mSectionType
            'See if user input sufficient data
            Case 0, 1, 3, 4 'I [ RSC
                ' MinSizeOK is True when data is missing and is cleared only when every dimension
                ' the shape needs is above zero.
                If H > 0 And bf > 0 And tf > 0 And tw > 0 Then MinSizeOK = False 'Flag
            Case 2 'CHS
                If H > 0 And tw > 0 Then MinSizeOK = False
        End Select

        If MinSizeOK Then 'Flag  = true if there is insufficient data
            lbl_error.BackColor = System.Drawing.Color.Red
            lbl_error.Text = "Insufficient section input data"

        Else
            lbl_error.BackColor = System.Drawing.SystemColors.Control
            lbl_error.Text = ""
            'Set the section
            mSect.SetDimensionsByShape(shape, H, bf, tf, bf, tf, tw)
            mSect.UserDescription = txtSecData_0.Text 'the user description
            'Put Section properties into the geometry grid
            mIsUserSection = True
            ' mIsStandardSection is False here, so WriteToGeomGrid takes the user-section branch.
            ' That branch applies no unit conversion and uses the Z-Z/Y-Y and metres/mm buttons.
            WriteToGeomGrid()
            mIsUserSection = False
        End If

    End Sub


    ''' <summary>
    ''' Reads the chosen table file and refills lst_sections from it.
    ''' </summary>
    Private Sub combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        Dim FileName As String = SectionsListBoxSelected(Combo_sect.Text, dlgOpen)
        Read_Input_File(FileName, dlgOpen, False)
        LoadSectionsListbox(lst_sections)
        ' Puts the working directory back to the application folder, because the file dialog
        ' passed in can change it.
        ChDir(My.Application.Info.DirectoryPath)
    End Sub

    Private Sub comboSecData_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles comboSecData.SelectedIndexChanged
        ' All five shape pictures sit at the same spot on the form, so all are hidden before the
        ' matching one is shown.
        imgShape_0.Visible = False : imgShape_1.Visible = False : imgShape_2.Visible = False : imgShape_3.Visible = False : imgShape_4.Visible = False
        Select Case comboSecData.Text
            Case "I beam (rolled)"
                mSectionType = 0
                lblSecData_1.Text = "Depth" : lblSecData_2.Text = "Breadth" : lblSecData_3.Visible = True : lblSecData_4.Visible = True : txtSecData_3.Visible = True : txtSecData_4.Visible = True : imgShape_0.Visible = True
            Case "Plate girder (fab)"
                mSectionType = 1
                lblSecData_1.Text = "Depth" : lblSecData_2.Text = "Breadth" : lblSecData_3.Visible = True : lblSecData_4.Visible = True : txtSecData_3.Visible = True : txtSecData_4.Visible = True : imgShape_1.Visible = True
            Case "Tube"
                mSectionType = 2
                ' A tube needs only a diameter and a thickness, so the third and fourth boxes are
                ' hidden.
                lblSecData_1.Text = "Diameter" : lblSecData_2.Text = "thickness" : lblSecData_3.Visible = False : lblSecData_4.Visible = False : txtSecData_3.Visible = False : txtSecData_4.Visible = False : imgShape_2.Visible = True
            Case "Channel"
                mSectionType = 3
                lblSecData_1.Text = "Depth" : lblSecData_2.Text = "Breadth" : lblSecData_3.Visible = True : lblSecData_4.Visible = True : txtSecData_3.Visible = True : txtSecData_4.Visible = True : imgShape_3.Visible = True
            Case "Box"
                mSectionType = 4
                lblSecData_1.Text = "Depth" : lblSecData_2.Text = "Breadth" : lblSecData_3.Visible = True : lblSecData_4.Visible = True : txtSecData_3.Visible = True : txtSecData_4.Visible = True : imgShape_4.Visible = True

        End Select
    End Sub

    Private Sub frm2DGeometry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frm2DGeometry_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Columns must exist before RefreshGeometryGrid inserts 8-value rows.
        SetUpGeometryGrid()            'Grid is added to form but no data is passed to it.

        ' With the units frame hidden, optMetres keeps its designer default, so user sections are
        ' labelled "m".
        If IsFreeVersion Then
            fraUserUnits.Visible = False
        End If

        ' Setting the text fires txt_E_young_TextChanged, which stores the parsed value back into
        ' gE_Young.
        txt_E_Young.Text = CStr(gE_Young)
        'Get list of files in Steel sections folder

        'Set up the touble clicckable section listbox
        LoadSectionFiles(Combo_sect)
        combo_sect_SelectedIndexChanged(Combo_sect, New System.EventArgs()) 'Read and list sections for first file name

        'Add shapes to section data entry combobox
        comboSecData.Items.Add("I beam (rolled)")
        comboSecData.Items.Add("Plate girder (fab)")
        comboSecData.Items.Add("Channel")
        comboSecData.Items.Add("Box")
        comboSecData.Items.Add("Tube")
        mSectionType = 0                        'Set the default Section as I section
        imgShape_0.Visible = True               'Put the I picture on the form
        comboSecData.SelectedIndex = 0
        comboSecData_SelectedIndexChanged(comboSecData, New System.EventArgs()) 'Show appropriate entry fields

        'Select a Section automatically.  Until a better approach becomes available...
        'use the first one.
        Try
            ' This throws when the section file gave an empty list, and that case is ignored.
            lst_sections.SelectedIndex = 0
        Catch ex As Exception

        End Try

        RefreshGeometryGrid()          'Geometry grid is refreshed each tiem user visits the form

    End Sub

    ''' <summary>
    ''' Rows follow gcolMembers order. CellEndEdit depends on this when it maps row n to member n+1.
    ''' </summary>
    Private Sub RefreshGeometryGrid()
        '-------------------------------------------------------------------
        'Purpose:
        '   This sub loads data info from gcolMembers and loads it into
        '   the geometry data grid.
        '
        '   It is called frequently to keep the grid fresh in case of
        '   any programmatic changes.
        '--------------------------------------------------------------------

        Dim i As Short, ThisMember As CMember

        grid_geometry.Rows.Clear()          'First erase any values

        i = 0
        For Each ThisMember In gcolMembers
            grid_geometry.Rows.Insert(i, ThisMember.Number, ThisMember.startN, ThisMember.startRelease, ThisMember.endN, ThisMember.endRelease, Trim(ThisMember.ID), ThisMember.Area, ThisMember.Ibend)
            i = i + 1
        Next

    End Sub

    ''' <summary>
    ''' Table sections arrive in mm. WriteToGeomGrid converts them when metres are selected and also
    ''' resets E to match.
    ''' </summary>
    Private Sub lst_sections_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lst_sections.DoubleClick
        'This double click handler uses the pass by reference passing to put the section props
        'into the mSect cSectionProps object.
        'Then the if written to grid call uses mSect to write the data to the grid
        '---------------------------------------------------------------------------

        lbl_error.BackColor = System.Drawing.SystemColors.Control
        lbl_error.Text = ""
        mSect = New cSectionProperties 'Make
        CalculateSectionProps(mSect, lst_sections.SelectedIndex, "")
        mSect.Units = "mm"  'Label units for grid
        mIsStandardSection = True
        WriteToGeomGrid()
        mIsStandardSection = False

    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        EndProgram()
    End Sub

    ''' <summary>
    ''' Column order here must match the value order in RefreshGeometryGrid and the column cases in
    ''' grid_geometry_CellEndEdit. The member and node columns are read-only because those values
    ''' come from the structure screen.
    ''' </summary>
    Private Sub SetUpGeometryGrid()
        '------------------------------------------------------------------------
        'Purpose:
        '   This procedure sets the geometry grid parameters and does not
        '   change based on data.
        '------------------------------------------------------------------------
        With grid_geometry
            .ColumnCount = 8
            .RowHeadersWidth = 25
            'The next set performs the column header labels
            .Columns(0).Name = "Memb"
            .Columns(1).Name = "node1"
            .Columns(2).Name = "n1 rel"
            .Columns(3).Name = "node2"
            .Columns(4).Name = "n2 rel"
            .Columns(5).Name = "Description"
            .Columns(6).Name = "Area (axial)"
            .Columns(7).Name = "I (bending axis)"
            '
            'Next section formats the grid column width and read/write capability
            '
            .Columns(0).Width = 50 : .Columns(1).Width = 50 : .Columns(2).Width = 50 : .Columns(3).Width = 50 : .Columns(4).Width = 50 : .Columns(5).Width = 100
            .Columns(6).Width = 90 : .Columns(7).Width = 90
            .Columns(0).ReadOnly = True : .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).ReadOnly = True : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).ReadOnly = False : .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).ReadOnly = True : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(4).ReadOnly = False : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).ReadOnly = False : .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(6).ReadOnly = False : .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(7).ReadOnly = False : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            'Set the header style for centering
            Dim headerCellStyle As New DataGridViewCellStyle
            headerCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = headerCellStyle
            'Don't let user change row arrangement
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
        End With

    End Sub

    Private Sub mnuViewStructure_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewStructure.Click
        frmPicFrame.Show()
        frmPicFrame.fraLoads.Enabled = False
        frmPicFrame.BringToFront()
    End Sub

    Private Sub txt_E_young_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_E_Young.TextChanged
        ' Non-numeric text gives 0, which GoToLoading rejects. Val reads exponents, so "205e3"
        ' gives 205000.
        gE_Young = Val(txt_E_Young.Text)
    End Sub

    ''' <summary>
    ''' Copies mSect to every member whose row is wholly selected. Selecting single cells does not
    ''' mark a row, so nothing is written in that case.
    ''' </summary>
    Private Sub WriteToGeomGrid()
        'Send the section data to 0 or more selected members in the geometry grid

        '-----------------------------------------------------------------------

        Dim ThisMember As Object
        ' ThisMember is Object, so its member names are resolved only at run time.
        Dim i As Short, MemberIndex(0) As Short, j As Integer
        Dim index As Short
        Dim bendAxis As Double     'Holds value of I for bending axis
        Dim k As Short
        Dim rowindex As Short

        'Find the axis about which section properties are to be applied.
        'X-X
        If mIsStandardSection = True Then
            ' The E value is overwritten to match the chosen units: 205e6 for metres (kN/m2) or
            ' 205e3 for mm (N/mm2).
            If optUnitsmetres.Checked = True Then
                mSect.ConvertUnits("mm_m")
                mSect.Units = "m"
                txt_E_Young.Text = "205e6"
            Else
                mSect.Units = "mm"
                txt_E_Young.Text = "205e3"
            End If

            'Pick the bending I axis for this section
            If optMajorAxis.Checked = True Then
                bendAxis = mSect.Ixx
            Else : bendAxis = mSect.Iyy
            End If
        Else  'user section
            If optIz.Checked = True Then
                bendAxis = mSect.Ixx
            Else : bendAxis = mSect.Iyy
            End If

            If optMetres.Checked = True Then
                mSect.Units = "m"
            Else
                mSect.Units = "mm"
            End If
        End If

        '
        'Test for write to all members in grid and get ready to
        'convert index values appropriately.
        'Case where entire grid is selected can be detected by counting number of rows selected
        'and comparing it to the grid row count.  If equal, they are all selected.
        '
        'Approach here is to check for all rows selected by getting the selected row count
        j = grid_geometry.Rows.GetRowCount(DataGridViewElementStates.Selected)
        Debug.Print("selrowcount " & j)
        If j > 0 Then                      'One or more ROWS have been selected
            For i = 0 To j - 1
                'Just check the member number entry to see that a valid number is there
                'Populate member index
                rowindex = CType(grid_geometry.SelectedRows(i).Cells(0).Value, Short)
                Debug.Print("i= " & i & "   index.tostring " & grid_geometry.SelectedRows(i).Index.ToString & "   i.cell(0).val =" & rowindex)
                For k = 1 To gcolMembers.Count
                    index = gcolMembers.Item(k).number
                    If index = rowindex Then
                        ' Element 0 of MemberIndex is never used. With no match, UBound stays 0
                        ' and the loop below writes nothing.
                        ReDim Preserve MemberIndex(UBound(MemberIndex) + 1)
                        MemberIndex(UBound(MemberIndex)) = k
                    End If
                Next k
            Next i
        End If

        'At this point, members to which data is to be distributed are identified (unless no members are selected).
        'Loop on memberIndex array and store the section data (mSect) in the structure "gcolMember" array
        For i = 1 To UBound(MemberIndex)
            ThisMember = gcolMembers.Item(MemberIndex(i))
            ThisMember.Shape = mSect.SectionType  'passed to user section on load
            ThisMember.D = mSect.Depth
            ThisMember.BF = mSect.Bflange
            ThisMember.Tf = mSect.Tflange
            ThisMember.tw = mSect.tweb
            ThisMember.Section = mSect
            ThisMember.ID = mSect.UserDescription
            ' Lb, Lx and Ly are set to the member length only when not yet given, so values
            ' entered earlier are kept.
            If ThisMember.Lb <= 0 Then              'User has not entered this data item, so set design limit attribute to member length
                ThisMember.Lb = ThisMember.Length
            End If
            If ThisMember.Lx <= 0 Then
                ThisMember.Lx = ThisMember.Length
            End If
            If ThisMember.Ly <= 0 Then
                ThisMember.Ly = ThisMember.Length
            End If
            ' The axis is chosen by comparing values. If Ixx equals Iyy, as for a tube, the axis
            ' is "X" even when minor was picked.
            If bendAxis = mSect.Ixx Then
                ThisMember.axis = "X"
            Else : ThisMember.axis = "Y"
            End If

            ThisMember.Area = mSect.Area
            ThisMember.Ibend = bendAxis      'Temporary holder for the value calculated above
        Next i

        RefreshGeometryGrid()

    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click

        With dlgSave
            .Title = "Save section data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Save_2D_file(.FileName)
            End If
        End With
        ' Restores the working directory, which the save dialog can change.
        ChDir(gs_HomeDirectory)

    End Sub

    Private Sub grid_geometry_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_geometry.CellContentClick
        'Used when clicking a column header to stitch together grid entry and data entry 
        mGridGeometryRow = e.RowIndex
    End Sub

    Private Sub grid_geometry_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grid_geometry.RowHeaderMouseClick
        'Used to stitch together grid member # and data entry when programmatically filling data
        mGridGeometryRow = e.RowIndex
    End Sub

    Private Sub grid_geometry_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grid_geometry.MouseDown

    End Sub

    Private Sub grid_geometry_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grid_geometry.MouseUp
        'When using the mouse, this event holds the # of selected rows
        mSelectedRowCount = grid_geometry.Rows.GetRowCount(DataGridViewElementStates.Selected)
    End Sub

    Private Sub grid_geometry_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_geometry.CellEndEdit
        Dim ThisMember As CMember
        Dim temp_string As String

        ' The grid is 0-based and gcolMembers is 1-based; this relies on rows being in collection
        ' order.
        ThisMember = gcolMembers.Item(e.RowIndex + 1)         'Adjust for index being 0 based
        temp_string = Trim(grid_geometry.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
        Select Case e.ColumnIndex
            Case 0 'member #
            Case 1 'node1
            Case 2 'release at node1
                ' Only 0 (pinned) or 1 (continuous) is stored. On a beep the member keeps its old
                ' value while the cell keeps the typed text until the next refresh.
                If CInt(Val(temp_string)) = 0 Or CInt(Val(temp_string)) = 1 Then
                    ThisMember.startRelease = Val(temp_string)
                Else : Beep()
                End If
            Case 3 'node2    
            Case 4  'release at node2
                If CInt(Val(temp_string)) = 0 Or CInt(Val(temp_string)) = 1 Then
                    ThisMember.endRelease = Val(temp_string)
                Else : Beep()
                End If
            Case 5 'description
                If Len(temp_string) = 0 Then
                    Beep()
                Else : ThisMember.ID = temp_string
                End If
            Case 6 'area
                ' Zero is accepted here but is rejected later by GoToLoading.
                If Len(temp_string) <= 0 Or CInt(Val(temp_string)) < 0 Then
                    Beep()
                Else : ThisMember.Area = Val(temp_string)
                End If
            Case 7 'Ibend
                If Len(temp_string) <= 0 Or CInt(Val(temp_string)) < 0 Then
                    Beep()
                Else : ThisMember.Ibend = Val(temp_string)
                End If
        End Select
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

    Private Sub cmd_to_loading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_to_loading.Click
        GoToLoading()
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        Help.ShowHelp(Me, g2DHelpFile, HelpNavigator.TableOfContents)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, g2DFrameAppName, g2DFrameVersion, g2DFrameVersionDate, g2DFrameAppAboutMessage, g2DRegisteredUser)
    End Sub

    Private Sub cmd_to_structure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_to_structure.Click
        frm2DStructure.Show()
        Me.Close()
    End Sub


    Private Sub txtSecData_0_Enter() Handles txtSecData_0.Enter
        Got_focus_txt(txtSecData_0)
    End Sub
    Private Sub txtSecData_0_Leave() Handles txtSecData_0.Leave
        Lost_focus_txt(txtSecData_0)
    End Sub
    Private Sub txtSecData_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecData_0.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSecData_1_Enter() Handles txtSecData_1.Enter
        Got_focus_txt(txtSecData_1)
    End Sub
    Private Sub txtSecData_1_Leave() Handles txtSecData_1.Leave
        Lost_focus_txt(txtSecData_1)
    End Sub
    Private Sub txtSecData_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecData_1.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSecData_2_Enter() Handles txtSecData_2.Enter
        Got_focus_txt(txtSecData_2)
    End Sub
    Private Sub txtSecData_2_Leave() Handles txtSecData_2.Leave
        Lost_focus_txt(txtSecData_2)
    End Sub
    Private Sub txtSecData_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecData_2.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSecData_3_Enter() Handles txtSecData_3.Enter
        Got_focus_txt(txtSecData_3)
    End Sub
    Private Sub txtSecData_3_Leave() Handles txtSecData_3.Leave
        Lost_focus_txt(txtSecData_3)
    End Sub
    Private Sub txtSecData_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecData_3.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSecData_4_Enter() Handles txtSecData_4.Enter
        Got_focus_txt(txtSecData_4)
    End Sub
    Private Sub txtSecData_4_Leave() Handles txtSecData_4.Leave
        Lost_focus_txt(txtSecData_4)
    End Sub
    Private Sub txtSecData_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecData_4.KeyPress
        KeyPress_TAB(e)
    End Sub

End Class
