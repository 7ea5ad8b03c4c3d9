' Handles the screen events of the 2D frame editor: it lays out the drawing area, turns mouse
' clicks into nodes, members and supports, applies grid edits, and runs the zoom, pan, file and
' print commands. Pixel positions become model coordinates through the shared mScale, mOffsetX and
' mOffsetY, and mSnapTo sets both the displayed snap and the pick tolerance. mNode1 carries the
' two-click member entry from one MouseDown to the next, and the mgrd*_row fields keep the last
' clicked grid row for the delete buttons. SetUpScreen leaves the tabs and drawing area disabled
' until write_to_grids turns them back on, and each change to the view or the data ends by
' redrawing through DrawFrame_pic_2D.
Imports Torreza.mod2D
Imports System.Math

Partial Friend Class frm2DStructure
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Splits a line into numeric tokens and stores them in var from index 1, with index 0 unused.
    ''' InData must be at least the number of tokens, because the ReDim sizes the caller's array
    ''' from it. A token ends when the character after it is not a digit or '.'. For example, "12
    ''' -3.5" gives var(1)="12" and var(2)="-3.5", and "1-2" gives "1" then "-2", because '-' only
    ''' starts a token and never continues one.
    ''' </summary>
    Private Sub Read_line_nu(ByRef input_line As String, ByRef InData As String, ByRef var() As String)
        Dim loop_ctr As Short
        Dim max_loop_ctr As Short
        Dim num_of_vars As Short
        Dim tmp_str As String = "" 'temporary string for parsing
        Dim tmp_chr As String
        Dim tmp_chr_p1 As String 'next character in string
        Dim num_element As Boolean

        ' Because var is ByRef, this ReDim replaces the caller's array and throws away anything it
        ' held before.
        ReDim var(CInt(InData))
        num_of_vars = 0

        max_loop_ctr = Len(input_line)
        For loop_ctr = 1 To max_loop_ctr Step 1
            tmp_chr = Mid(input_line, loop_ctr, 1)
            Select Case tmp_chr
                Case "-"
                    num_element = True
                Case "."
                    num_element = True
                Case "0" To "9"
                    num_element = True
                Case Else
                    num_element = False
            End Select
            If num_element = True Then
                'num_element = number or '-' or '.'
                tmp_chr_p1 = Mid(input_line, loop_ctr + 1, 1)
                Select Case tmp_chr_p1
                    Case "."
                        num_element = True
                    Case "0" To "9"
                        num_element = True
                    Case Else
                        num_element = False
                End Select
                If num_element = True Then
                    'append to current string
                    tmp_str = tmp_str & Mid(input_line, loop_ctr, 1)
                Else
                    'finish temp string, write to var() array
                    tmp_str = tmp_str & Mid(input_line, loop_ctr, 1)
                    num_of_vars = CShort(num_of_vars + 1)
                    var(num_of_vars) = tmp_str
                    Debug.Print("after writing val(tmp_str) to var, var(" & CStr(num_of_vars) & ") = " & var(num_of_vars))
                    tmp_str = ""
                End If
            Else
                'ignore all other characters
            End If
        Next loop_ctr

    End Sub

    ''' <summary>
    ''' Fills all three grids from the collections and reverses the locks that SetUpScreen puts on
    ''' the drawing area and the tabs, so it must run once node, member or support data exists.
    ''' </summary>
    Private Sub write_to_grids()

        Call RefreshNodeGrid()
        Call RefreshMemberGrid()
        Call RefreshSupportGrid()
        pic_2D_frame.Enabled = True
        tabStructure.Enabled = True
        ' change tab access
        Me.tabStructure_TabPage0.Visible = True
        Me.tabStructure_TabPage1.Visible = True
        Me.tabStructure_TabPage2.Visible = True
        flgFileRead = True 'so's we know if file must be saved
    End Sub

	''' <summary>
	''' Val gives 0 for text that is not a number, so a blank or non-numeric entry shows the error.
	''' A value of zero or less also turns off snapping in the MouseMove handler.
	''' </summary>
	Private Sub txtSnapTo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSnapTo.TextChanged
		mSnapTo = Val(txtSnapTo.Text)
		If mSnapTo <= 0 Then
			lbl_error.BackColor = System.Drawing.Color.Red
			lbl_error.Text = "snap to dimension <= zero"
		Else
            lbl_error.BackColor = System.Drawing.SystemColors.Control
			lbl_error.Text = ""
		End If
	End Sub

	''' <summary>
	''' Makes the picture box square, taking its height from the screen height less its top and the
	''' room kept below it for the width controls. For example, a screen 1080 high, a top of 50 and
	''' 166 reserved below give an 864 by 864 area.
	''' </summary>
	Private Sub SetUpScreen()
		
		Dim dy_pic_0 As Short
		
		Dim y_width_0 As Short
		
		dy_pic_0 = pic_2D_frame.Top
		' The space reserved below is the heights of the width text box, the label and the button,
		' plus 5 and 5 padding and a 100 margin.
		y_width_0 = 5 + txt_width.Height + 0 + lbl_width_1.Height + cmd_to_geometry.Height + 5 + 100
		pic_2D_frame.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - dy_pic_0 - y_width_0
		pic_2D_frame.Width = pic_2D_frame.Height
		
		Dim xcentre_width_0 As Single
		
		Dim y_width As Single
        ' The width controls are centred horizontally on the picture and stacked just below its
        ' bottom edge.
        xcentre_width_0 = pic_2D_frame.Left + (pic_2D_frame.Width / 2)
        y_width = (pic_2D_frame.Top + pic_2D_frame.Height)
		imgAxis_0.Left = pic_2D_frame.Left + pic_2D_frame.Width
		imgAxis_0.Top = y_width - 0.75 * imgAxis_0.Height
		imgWidth_0.Top = y_width
		imgWidth_1.Left = pic_2D_frame.Left + pic_2D_frame.Width - imgWidth_1.Width
        imgWidth_1.Top = imgWidth_0.Top
		'take these values to global variables
		
		
		txt_width.Left = xcentre_width_0
		txt_width.Top = y_width + 5
		lbl_width_0.Left = xcentre_width_0 - lbl_width_0.Width
		lbl_width_0.Top = txt_width.Top + 3
		lbl_width_1.Left = xcentre_width_0 - lbl_width_1.Width / 2
		lbl_width_1.Top = txt_width.Top + txt_width.Height + 2
		cmd_to_geometry.Top = lbl_width_1.Top + lbl_width_1.Height + 2
		cmd_to_geometry.Left = xcentre_width_0 - cmd_to_geometry.Width / 2
		
		cmd_new_structure.Top = cmd_to_geometry.Top
        cmd_new_structure.Left = pic_2D_frame.Left
		'hide data entry tables and drawing area
		
		Me.tabStructure_TabPage0.Visible = False
		Me.tabStructure_TabPage1.Visible = False
		Me.tabStructure_TabPage2.Visible = False
		
		' Drawing and the tabs stay disabled until write_to_grids enables them, so mouse clicks
		' cannot create data before a structure exists.
		tabStructure.Enabled = False
        pic_2D_frame.Enabled = False
		lblSnapTo.Enabled = False
		txtSnapTo.Enabled = False
		
		lbl_width_0.Enabled = True
		
		lbl_width_1.Enabled = True
		
		txt_width.Enabled = True
		
		Dim tmp_str As String
		tmp_str = "Set the position of 0,0 by clicking on plot area. "
		tmp_str = tmp_str & "This also sets the first node x, y co-ords. Adjust "
		tmp_str = tmp_str & "these in the table if necessary." & vbLf
		tmp_str = tmp_str & "Other nodes may also be entered "
		tmp_str = tmp_str & "by clicking OR press 'New Node' button and "
		tmp_str = tmp_str & "enter data directly into the table."
		Me.lblNodes.Text = tmp_str
		tmp_str = "Enter members by clicking "
		tmp_str = tmp_str & "on their start node then again on their end node." & vbLf
		Me.lblMembers.Text = tmp_str
		tmp_str = "Click on support icon, and then "
		tmp_str = tmp_str & "again on the appropriate node." & vbLf
		tmp_str = tmp_str & "Click on cell to enter spring stiffness."
		Me.lblSupports.Text = tmp_str
		
	End Sub
	
	''' <summary>
	''' Resets the load factors, the numbering increments, the member-click state, the scale and the
	''' snap. mNode1 = 1 means the next member click is read as a start node.
	''' </summary>
	Public Sub SetDefaults()
        gLoadFactor2D_SW = 1
        gLoadFactor2D_All = 1

        mNodeNumberIncrement = 1
		mMemberNumberIncrement = 1
		txtincrements_0.Text = CStr(mNodeNumberIncrement)
		txtincrements_1.Text = CStr(mMemberNumberIncrement)
		
		mNode1 = 1
		mScale = 1
		
		mSnapTo = 0.1
		
		' Setting the text raises txtSnapTo_TextChanged, which reads 0.1 back into mSnapTo and
		' clears the error label.
		txtSnapTo.Text = Format(mSnapTo, "0.000")
		
		PlotNodeNumbers = True
		PlotMemberNumbers = True
		PlotSupportValues = False
		
	End Sub
	
	''' <summary>
	''' Maps member i's shape code to a section ID and shape string, builds the section from the
	''' member's dimensions, and copies the computed properties back onto the member. Codes 0 and 1
	''' both map to "UB". A code outside 0 to 4 keeps the section's current ID and shape.
	''' </summary>
	Private Sub GenerateSectionObject(ByRef i As Short)
		
		Dim psection As cSectionProperties
		
		' member is late-bound as Object, so the property names used below are resolved only at
		' run time.
		Dim member As Object
		Dim shapeCode As Object
		
		psection = gcolMembers.Item(i).Section
		
		shapeCode = gcolMembers.Item(i).Shape
        If shapeCode = 0 OrElse shapeCode = 1 Then
            ' either UB or UC : set system ID and shape to 'UB'
            psection.ID = "UB"
            psection.Shape = "I"
        ElseIf shapeCode = 3 Then
            psection.ID = "RSC"
            psection.Shape = "["
        ElseIf shapeCode = 4 Then
            psection.ID = "RHS"
            psection.Shape = "[]"
        ElseIf shapeCode = 2 Then
            psection.ID = "CHS"
            psection.Shape = "O"
        End If
		
		member = gcolMembers.Item(i)
		With psection
            ' BF and Tf are passed twice in this call, so both flange positions get the same width
            ' and thickness.
            .SetDimensionsByShape(.Shape, member.D, member.BF, member.Tf, member.BF, member.Tf, member.tw)
			' now set default values from psection object to member
			member.Area = psection.Area
			member.Ix = psection.Ixx
            member.Iy = psection.Iyy
            member.Zx = psection.Zxx
            member.Zy = psection.Zyy
			' Sx should possibly be the shear centre (m-m) if that is different from the
			' centroid of the main bending half-plan section : requires warping constant?
			member.Sx = psection.Sxx
			member.sy = psection.Syy
			member.rx = psection.rxx
			member.ry = psection.ryy
			member.J_Tor = psection.Jtorsion
			member.Iw = psection.Iwarping
		End With
		member = Nothing
	End Sub
	
	''' <summary>
	''' Passing "CLEAR" in any case resets only the back colour and the text. It leaves ForeColor
	''' white and Visible as they were.
	''' </summary>
	Private Sub DisplayError(ByRef ErrorLbl As System.Windows.Forms.Label, ByRef txt As String)
		
		With ErrorLbl
			If UCase(txt) = "CLEAR" Then
                .BackColor = System.Drawing.SystemColors.Control
				.Text = ""
			Else
				.Visible = True
				.BackColor = System.Drawing.Color.Red
				.ForeColor = System.Drawing.Color.White
				.Text = txt
			End If
		End With
		
	End Sub
	
	Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		Call EndProgram()
	End Sub
	
	Private Sub pic_2D_frame_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pic_2D_frame.Click
		
		mnuScreenM.Enabled = True
		
	End Sub
	
	''' <summary>
	''' Shows the cursor position in model units, snapped to the nearest multiple of mSnapTo. Only
	''' the labels change here; no stored coordinate is altered.
	''' </summary>
	Private Sub pic_2D_frame_MouseMove(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_2D_frame.MouseMove
		
		Dim rem_snap As Double
        ' Model x grows with pixel x, and model y is flipped because screen y grows downward. Both
        ' are measured from the offset origin and divided by the pixels-per-unit scale.
        Dim X1 As Single = (CInt(e.X) - mOffsetX) / mScale
        Dim Y1 As Single = (mOffsetY - CInt(e.Y)) / mScale

        Dim xSnap, ySnap As Double
        Dim iTemp As Integer
        If mSnapTo > 0 Then
            ' Int floors, so rem_snap is always in [0, 1) and halves round up, including for
            ' negatives. With a snap of 0.1, X1=0.37 gives 3.7, then iTemp 3 and rem 0.7, so 0.4.
            ' X1=-0.37 gives -3.7, then iTemp -4 and rem 0.3, so -0.4.
            iTemp = Int(X1 / mSnapTo)
            rem_snap = (X1 / mSnapTo) - iTemp
            If rem_snap >= 0.5 Then
                xSnap = (iTemp + 1) * mSnapTo
            Else
                xSnap = iTemp * mSnapTo
            End If
            iTemp = Int(Y1 / mSnapTo)
            rem_snap = (Y1 / mSnapTo) - iTemp
            If rem_snap >= 0.5 Then
                ySnap = (iTemp + 1) * mSnapTo
            Else
                ySnap = iTemp * mSnapTo
            End If
        Else
            xSnap = X1
            ySnap = Y1
        End If
        lbl_x.Text = Format(xSnap, "0.000")
        lbl_y.Text = Format(ySnap, "0.000")
		
	End Sub
	
	''' <summary>
	''' On a left click, acts for the first of DrawNodes, DrawMembers and DrawSupports that is True,
	''' comparing each with npick. The raw X1 and Y1 are passed on, not the snapped values shown in
	''' the labels.
	''' </summary>
	Private Sub pic_2D_frame_MouseDown(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_2D_frame.MouseDown
		
		Dim npick As Boolean
		
        Dim X1 As Single = (CInt(e.X) - mOffsetX) / mScale
        Dim Y1 As Single = (mOffsetY - CInt(e.Y)) / mScale

        Dim tol_pick As Single
		
		Dim node_pick As Integer
		'for selecting nearest node to selected coordinate
		
		Dim i As Short
		
		Dim obj_node As Object
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			npick = True
			
			'select function
			If npick = DrawNodes Then
				'write entered coordinates to nearest 0.1m
				Call NewNode(X1, Y1)
                Call DrawFrame_pic_2D()
            ElseIf npick = DrawMembers Then
                node_pick = -1
                'no is selected
                tol_pick = System.Math.Max(2 * mSnapTo, 5 / mScale)
                'relax criterion if zoomed out
                For i = 1 To gcolNodes.Count
                    obj_node = gcolNodes.Item(i)
                    If obj_node.X - tol_pick < X1 And X1 < obj_node.X + tol_pick Then
                        If obj_node.Y - tol_pick < Y1 And Y1 < obj_node.Y + tol_pick Then
                            'write node reference numbers to mMembNodeID_S/E
                            'and continue
                            If mNode1 = 1 Then
                                mNode1 = 2
                                mMembNodeID_S = obj_node.ID
                                Call PlotSelectednode(obj_node.ID)
                            ElseIf mNode1 = 2 Then
                                node_pick = 1
                                'make new member
                                mNode1 = 1
                                mMembNodeID_E = obj_node.ID
                            End If
                            'carry on and make the member whilst in this form(button down)
                            Exit For
                        End If
                    End If
                    obj_node = Nothing
                Next i
                If node_pick = 1 Then
                    'make new member
                    Call NewMember()
                End If
			ElseIf npick = DrawSupports Then
				Call NewSupport(X1, Y1)
			Else
				
				Call MsgBox("Set width or Select a tab.", MsgBoxStyle.OkOnly)
				
			End If
			
		End If
	End Sub
	
	''' <summary>
	''' A right click opens the context menu at the click point, given in coordinates relative to
	''' the picture box.
	''' </summary>
	Private Sub pic_2D_frame_MouseUp(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pic_2D_frame.MouseUp
		
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(pic_2D_frame, New System.Drawing.Point(CInt(eventArgs.X), CInt(eventArgs.Y)))
		End If
		
	End Sub
	
	''' <summary>
	''' Replaces the picture with a bitmap rendered at the current scale and offsets. Every zoom,
	''' pan and data change calls this to make the new state visible.
	''' </summary>
	Private Sub DrawFrame_pic_2D()
		
		With pic_2D_frame
			.Image = DrawFrameBMP(.Width, .Height, mScale, mOffsetX, mOffsetY, True, True, True, False)
		End With
		
	End Sub
	
	Private Sub grid_Nodes_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Nodes.CellContentClick
		' Stores the zero-based row. A click on the column header gives -1.
		mgrdNodes_row = CShort(e.RowIndex)
	End Sub
		
	Private Sub grid_Nodes_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grid_Nodes.RowHeaderMouseClick
		mgrdNodes_row = CShort(e.RowIndex)
	End Sub
	
	''' <summary>
	''' A cleared cell is set to 0 so that ReadNodeGrid always finds a number. After the nodes are
	''' reread, each member's cached end coordinates are copied from its nodes before redrawing.
	''' </summary>
	Private Sub grid_Nodes_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Nodes.CellEndEdit
        Dim c As CMember
        Dim n As cNode
		If Len(fncDVGCellContents(grid_Nodes, e.RowIndex, e.ColumnIndex)) = 0 Then
			Beep()
			'replace with zero -> couldn't think of a good way to assign to value in grid
            grid_Nodes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
		End If
		Call ReadNodeGrid()
		
		' now update the member data according to new node positions
		For Each c In gcolMembers
            For Each n In gcolNodes
                ' Because this is ElseIf, a member whose start and end IDs are the same node gets
                ' only its start coordinates updated.
                If c.startN = n.ID Then
                    c.startNX = n.X
                    c.startNY = n.Y
                ElseIf c.endN = n.ID Then
                    c.endNX = n.X
                    c.endNY = n.Y
                End If
            Next n
        Next c
		
		'and draw it up again
		Call DrawFrame_pic_2D()
	End Sub
	
	Private Sub cmdDeleteNode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteNode.Click
		If gcolNodes.Count = 0 Then
			Beep()
		Else
			Call DeleteNode()
		End If
	End Sub
	
	Private Sub grid_Members_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Members.CellContentClick
		mgrdMembers_row = CShort(e.RowIndex)
	End Sub
	
	Private Sub grid_Members_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grid_Members.RowHeaderMouseClick
		mgrdMembers_row = CShort(e.RowIndex)
	End Sub
	
	''' <summary>
	''' Grid rows are zero-based and the collection is one-based, hence the +1. A row of -1, meaning
	''' nothing valid has been selected, only beeps.
	''' </summary>
	Private Sub cmdDeleteMember_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteMember.Click
		If gcolMembers.Count = 0 Or mgrdMembers_row < 0 Then
			Beep()
		Else
			Call DeleteMember(CShort(mgrdMembers_row + 1))
		End If
	End Sub
	
	Private Sub grid_Supports_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Supports.CellContentClick
		mgrdSupports_row = CShort(e.RowIndex)
	End Sub
	
	Private Sub grid_Supports_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grid_Supports.RowHeaderMouseClick
		mgrdSupports_row = CShort(e.RowIndex)
	End Sub
	
	
	Private Sub cmdDeleteSupport_Click() Handles cmdDeleteSupport.Click
		
		If gcolAllSupports.Count = 0 Or mgrdSupports_row < 0 Then Beep() : Exit Sub
		' When only one support is left, the collection is replaced and the grid cleared directly
		' instead of removing the item and refreshing.
		If gcolAllSupports.Count = 1 Then
			gcolAllSupports = New Collection
			grid_Supports.Rows.Clear()
			Call DrawFrame_pic_2D()
			Exit Sub
		Else
			' A one-based position in the collection, matching the zero-based grid row plus one.
			gcolAllSupports.Remove(mgrdSupports_row + 1)
			Call RefreshSupportGrid()
			Call DrawFrame_pic_2D()
		End If
		
	End Sub
	
	''' <summary>
	''' Each support image passes its own type index, 0 to 8, to SupportSetting.
	''' </summary>
	Private Sub img_support_0_Click() Handles img_support_0.Click
		Call SupportSetting(0)
	End Sub
	
	Private Sub img_support_1_Click() Handles img_support_1.Click
		Call SupportSetting(1)
	End Sub
	
	Private Sub img_support_2_Click() Handles img_support_2.Click
		Call SupportSetting(2)
	End Sub
	
	Private Sub img_support_3_Click() Handles img_support_3.Click
		Call SupportSetting(3)
	End Sub
	
	Private Sub img_support_4_Click() Handles img_support_4.Click
		Call SupportSetting(4)
	End Sub
	
	Private Sub img_support_5_Click() Handles img_support_5.Click
		Call SupportSetting(5)
	End Sub
	
	Private Sub img_support_6_Click() Handles img_support_6.Click
		Call SupportSetting(6)
	End Sub
	
	Private Sub img_support_7_Click() Handles img_support_7.Click
		Call SupportSetting(7)
	End Sub
	
	Private Sub img_support_8_Click() Handles img_support_8.Click
		Call SupportSetting(8)
	End Sub
	
	''' <summary>
	''' Only supports with a Restraint above 200, which are elastic springs, accept a stiffness,
	''' read with Val from column 2. Any other support beeps. The grid is refreshed in both cases.
	''' </summary>
	Private Sub grid_Supports_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Supports.CellEndEdit
        Dim s As CSupport

		s = gcolAllSupports(e.RowIndex + 1)
		If s.Restraint > 200 Then
			' = elastic spring
            s.KS = Val(grid_Supports.Rows(e.RowIndex).Cells(2).Value.ToString)
        Else
            Beep()
        End If
        Call RefreshSupportGrid()
    End Sub
	
	''' <summary>
	''' Zooms in by 5% and shifts the offsets by 1% of the picture width. For example, a scale of 20
	''' becomes 21, and on an 800-wide picture the offsets move by 8 pixels.
	''' </summary>
	Private Sub cmd_zoom_0_Click() Handles cmd_zoom_0.Click
		mScale = 1.05 * mScale
        mOffsetX = mOffsetX - (0.01 * pic_2D_frame.Width)
        mOffsetY = mOffsetY + (0.01 * pic_2D_frame.Width)
        Call DrawFrame_pic_2D()
	End Sub
	
	''' <summary>
	''' Holding the button enables a timer whose ticks repeat the click step until MouseUp disables
	''' it. The usual Click event adds one more step.
	''' </summary>
	Private Sub cmd_zoom_0_MouseDown() Handles cmd_zoom_0.MouseDown
		Timer0.Enabled = True
	End Sub
	
	Private Sub cmd_zoom_0_MouseUp() Handles cmd_zoom_0.MouseUp
		Timer0.Enabled = False
	End Sub
	
	Private Sub Timer0_Tick() Handles Timer0.Tick
		Call cmd_zoom_0_Click()
	End Sub
	
	''' <summary>
	''' Zooms out by 5% and shifts the offsets by 1% of the width in the directions opposite to
	''' cmd_zoom_0.
	''' </summary>
	Private Sub cmd_zoom_1_Click() Handles cmd_zoom_1.Click
		mScale = 0.95 * mScale
        mOffsetX = mOffsetX + (0.01 * pic_2D_frame.Width)
        mOffsetY = mOffsetY - (0.01 * pic_2D_frame.Width)
        Call DrawFrame_pic_2D()
	End Sub
	
	Private Sub cmd_zoom_1_MouseDown() Handles cmd_zoom_1.MouseDown
		Timer1.Enabled = True
	End Sub
	
	Private Sub cmd_zoom_1_MouseUp() Handles cmd_zoom_1.MouseUp
		Timer1.Enabled = False
	End Sub
	
	Private Sub Timer1_Tick() Handles Timer1.Tick
		Call cmd_zoom_1_Click()
	End Sub
	
	''' <summary>
	''' Pans by 3% of the picture width. The four pan buttons each move one offset, and the vertical
	''' ones also use the width, since SetUpScreen makes the picture square.
	''' </summary>
	Private Sub cmd_zoom_2_Click() Handles cmd_zoom_2.Click
		mOffsetX = mOffsetX - (0.03 * pic_2D_frame.Width)
		Call DrawFrame_pic_2D()
	End Sub
	
	Private Sub cmd_zoom_2_MouseDown() Handles cmd_zoom_2.MouseDown
		Timer2.Enabled = True
	End Sub
	
	Private Sub cmd_zoom_2_MouseUp() Handles cmd_zoom_2.MouseUp
		Timer2.Enabled = False
	End Sub
	
	Private Sub Timer2_Tick() Handles Timer2.Tick
		Call cmd_zoom_2_Click()
	End Sub
	
	Private Sub cmd_zoom_3_Click() Handles cmd_zoom_3.Click
		mOffsetX = mOffsetX + (0.03 * pic_2D_frame.Width)
		Call DrawFrame_pic_2D()
	End Sub
	
	Private Sub cmd_zoom_3_MouseDown() Handles cmd_zoom_3.MouseDown
		Timer3.Enabled = True
	End Sub
	
	Private Sub cmd_zoom_3_MouseUp() Handles cmd_zoom_3.MouseUp
		Timer3.Enabled = False
	End Sub
	
	Private Sub Timer3_Tick() Handles Timer3.Tick
		Call cmd_zoom_3_Click()
	End Sub
	
	Private Sub cmd_zoom_4_Click() Handles cmd_zoom_4.Click
        mOffsetY = mOffsetY - (0.03 * pic_2D_frame.Width)
		Call DrawFrame_pic_2D()
	End Sub
	
	Private Sub cmd_zoom_4_MouseDown() Handles cmd_zoom_4.MouseDown
		Timer4.Enabled = True
	End Sub
	
	Private Sub cmd_zoom_4_MouseUp() Handles cmd_zoom_4.MouseUp
		Timer4.Enabled = False
	End Sub
	
	Private Sub Timer4_Tick() Handles Timer4.Tick
		
		Call cmd_zoom_4_Click()
	End Sub
	
	Private Sub cmd_zoom_5_Click() Handles cmd_zoom_5.Click
        mOffsetY = mOffsetY + (0.03 * pic_2D_frame.Width)
		Call DrawFrame_pic_2D()
	End Sub
	
	Private Sub cmd_zoom_5_MouseDown() Handles cmd_zoom_5.MouseDown
		Timer5.Enabled = True
	End Sub
	
	Private Sub cmd_zoom_5_MouseUp() Handles cmd_zoom_5.MouseUp
		Timer5.Enabled = False
	End Sub
	
	Private Sub Timer5_Tick() Handles Timer5.Tick
		Call cmd_zoom_5_Click()
	End Sub
	
	''' <summary>
	''' Restores the scale and offsets saved in the *original fields.
	''' </summary>
	Private Sub cmd_zoom_6_Click() Handles cmd_zoom_6.Click
		mOffsetX = mOffsetXoriginal
		mOffsetY = mOffsetYoriginal
		mScale = mScaleoriginal
		Call DrawFrame_pic_2D()
	End Sub
	
	''' <summary>
	''' A non-numeric entry gives Val 0 and so counts as below 1. The panel closes whether or not
	''' either value was accepted.
	''' </summary>
	Private Sub cmdIncrementsApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIncrementsApply.Click
		Dim tmp As Long
        tmp = CLng(Val(txtincrements_0.Text))
        ' Values below 1 are ignored and the previous increment stays. Values above 32767
        ' make CShort raise an overflow.
        If tmp >= 1 Then
            mNodeNumberIncrement = CShort(tmp)
        End If
		
		
        tmp = CLng(Val(txtincrements_1.Text))
        If tmp >= 1 Then
            mMemberNumberIncrement = CShort(tmp)
        End If
		
		pnlIncrements.Visible = False
	End Sub
	
	Private Sub cmdIncrementsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIncrementsCancel.Click
		pnlIncrements.Visible = False
	End Sub
	
	Private Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
		
		' With no nodes there is nothing to save, so the menu only beeps.
		If gcolNodes.Count = 0 Then Beep() : Exit Sub
		
		With dlgSave
			.Title = "Save section data"
			If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Save_2D_file(.FileName)
                ' The path is added to the recent-files list after Save_2D_file returns.
                m_MruList.Add(.FileName)
            End If
		End With
	End Sub
	
	Private Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
		
		With dlgOpen
			.Title = "Open existing structure file"
			.Filter = "All files (*.*)|*.*"
			If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
				Call OpenFile(.FileName)
			End If
		End With
		
	End Sub
	
	''' <summary>
	''' PrintFrame reads mIsPrintPreview, so the flag must be set before each call. This handler
	''' sets it False for a direct print.
	''' </summary>
	Private Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
		If gcolNodes.Count > 0 Then
			mIsPrintPreview = False
			PrintFrame()
		Else
			MsgBox("Nothing to print", MsgBoxStyle.Information, " ")
		End If
	End Sub
	
	''' <summary>
	''' Sets the flag True so that PrintFrame shows a preview instead of printing.
	''' </summary>
	Private Sub mnuPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintPreview.Click
		If gcolNodes.Count > 0 Then
			mIsPrintPreview = True
			PrintFrame()
		Else
			MsgBox("Nothing to print", MsgBoxStyle.Information, " ")
		End If
	End Sub
	
	
End Class
