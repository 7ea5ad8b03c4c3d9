' Handles opening a structure file, editing nodes and members, and starting a new structure on the
' 2D frame form, all working on the shared collections gcolNodes, gcolMembers, gcolAllSupports,
' gcolMemberLoads and gcolNodeLoads. Opening a file fills those collections, then the grids, then
' the plot scale, then redraws the frame. Deletions cascade: removing a node removes its members,
' their member loads and its support before the node itself. check_rigid_body tallies support
' restraints to flag a frame that cannot resist motion.
Imports System.IO
Imports System.Xml.Serialization

Partial Friend Class frm2DStructure
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdDeleteNode As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents lblNodes As System.Windows.Forms.Label
    Public WithEvents cmdDeleteMember As System.Windows.Forms.Button
    Public WithEvents lblMembers As System.Windows.Forms.Label
    Public WithEvents cmdDeleteSupport As System.Windows.Forms.Button
    Public WithEvents img_support_5 As System.Windows.Forms.PictureBox
    Public WithEvents img_support_4 As System.Windows.Forms.PictureBox
    Public WithEvents img_support_3 As System.Windows.Forms.PictureBox
    Public WithEvents img_support_2 As System.Windows.Forms.PictureBox
    Public WithEvents img_support_1 As System.Windows.Forms.PictureBox
    Public WithEvents img_support_0 As System.Windows.Forms.PictureBox
    Public WithEvents img_support_6 As System.Windows.Forms.PictureBox
    Public WithEvents img_support_7 As System.Windows.Forms.PictureBox
    Public WithEvents img_support_8 As System.Windows.Forms.PictureBox
    Public WithEvents lblSupports As System.Windows.Forms.Label
    Public WithEvents Label1 As Label

    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' The file is checked before opening, so a missing entry only shows a message and the MRU list
    ''' is left as it was.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        If FileExists(file_name) Then
            Call OpenFile(file_name)
        Else
            MsgBox("File : " & file_name & " is not found.", _
                MsgBoxStyle.Critical)
        End If
    End Sub
    Friend Sub OpenFile(ByVal file_name As String)
        Dim oops2 As Boolean = False
        Dim do_it As Boolean
        ' Read_file reports through do_it; the form, captions, MRU list and plot change only when
        ' it comes back False.
        Call Read_file(file_name, do_it, oops2)

        If do_it = False Then
            'full file name for ".."
            gs_StructureFile = file_name
            Call write_to_grids()

            lblStructureFile_1.Text = gs_StructureFile
            Call SetFormCaptions(gs_StructureFile)
            m_MruList.Add(file_name)

            ' The scale and offsets come from the picture width; copies are kept so the original
            ' view can be restored later.
            Call GetFramePlottingScale(Me.pic_2D_frame.Width, 0.15, mScale, mOffsetX, mOffsetY)
            'initial plotting values (restored by button later)
            mOffsetXoriginal = mOffsetX
            mOffsetYoriginal = mOffsetY
            mScaleoriginal = mScale

            Call DrawFrame_pic_2D()

            ' Once a structure is loaded, the width entry used for a new structure is locked and
            ' geometry editing is enabled.
            txt_width.Enabled = False
            cmd_to_geometry.Enabled = True
            mnuScreenM.Enabled = True
        End If

    End Sub
    Private Sub AddNode()
        Dim oNode As New cNode

        ' At least one node (the origin) must exist, because the new ID is built from the last
        ' node.
        If gcolNodes.Count = 0 Then
            Beep()
            Dim text_line As String

            text_line = "You must first set the origin by clicking on the plot area." & vbCrLf
            text_line = text_line & "See instructions for node input."

            MsgBox(text_line, MsgBoxStyle.Exclamation, "Input error")
            Exit Sub
        End If

        ' The ID is the last node's ID plus one, so if the last node is 4 the new node is 5 at
        ' (0,0), keyed by "5".
        oNode.ID = gcolNodes.Item(gcolNodes.Count).ID + 1
        oNode.X = 0#
        oNode.Y = 0#

        Call gcolNodes.Add(Item:=oNode, key:=CStr(oNode.ID))
        Call RefreshNodeGrid()

        'force redraw of frame
        Call DrawFrame_pic_2D()
    End Sub
    ''' <summary>
    ''' Restraint codes are tallied per direction (x, y, rotation). Any code not listed adds
    ''' nothing. oops 2 is checked after oops 1, so a frame with neither x nor y restraint reports
    ''' 2. For example, a single support coded 12 gives sx=1, sy=1, srot=0, which is oops 3.
    ''' Supports 12 and 2 give sx=1, sy=2, which is oops 0.
    ''' </summary>
    Private Sub check_rigid_body(ByRef oops As Short)
        'check for rigid body motion
        oops = 0
        Dim sx As Short = 0
        Dim sy As Short = 0
        Dim srot As Short = 0
        For Each oSupp As CSupport In gcolAllSupports
            Select Case oSupp.Restraint
                Case 1
                    sx = sx + 1
                Case 2
                    sy = sy + 1
                Case 12
                    sy = sy + 1
                    sx = sx + 1
                Case 123
                    sy = sy + 1
                    sx = sx + 1
                    srot = srot + 1
                Case 23
                    sy = sy + 1
                    srot = srot + 1
                Case 13
                    sx = sx + 1
                    srot = srot + 1
                Case 201
                    sx = sx + 1

                Case 202
                    sy = sy + 1
                Case 203
                    srot = srot + 1
            End Select
        Next
        'check for 2 -d line
        If sx = 0 Then oops = 1
        If sy = 0 Then oops = 2
        ' check for single pin restraint case
        If gcolAllSupports.Count = 1 Then
            'ok not good
            If srot = 0 Then oops = 3

        End If
    End Sub
    ''' <summary>
    ''' Memberi is a 1-based position in gcolMembers, not a member number. The member's Number is
    ''' read before removal so its loads can be matched.
    ''' </summary>
    Private Sub DeleteMember(ByVal Memberi As Short)
        Dim Member As Short
        Dim OLoad As CMemberLoad
        Dim load_num As Short

        If gcolMembers.Count > 0 Then
            Member = gcolMembers.Item(Memberi).Number
        Else
            Exit Sub
        End If
        Call gcolMembers.Remove(Memberi)

        'remove loads on members also
        For Each OLoad In gcolMemberLoads
            ' load_num follows the position of the current load. After a removal it is stepped
            ' back so the next load's position still lines up.
            load_num = load_num + 1
            If OLoad.Member = Member Then
                Call gcolMemberLoads.Remove(load_num)
                load_num = load_num - 1
            End If
        Next
        Call RefreshMemberGrid()
        Call DrawFrame_pic_2D()
    End Sub

    Private Sub DeleteNode()
        'remove selected node
        Dim S As Short
        Dim oMember As CMember
        Dim ONode As cNode
        Dim oSupp As CSupport
        Dim name As String

        ' mgrdNodes_row is a zero-based grid row; below zero means no row is selected.
        If gcolNodes.Count = 0 Or mgrdNodes_row < 0 Then
            Beep()
            Exit Sub
        End If
        ' Deleting the only node leaves no frame, so members, supports and loads are cleared too.
        If gcolNodes.Count = 1 Then
            gcolNodes = New Collection
            grid_Nodes.Rows.Clear()

            gcolMembers = New Collection
            grid_Members.Rows.Clear()


            gcolAllSupports = New Collection
            grid_Supports.Rows.Clear()

            gcolMemberLoads = New Collection
            gcolNodeLoads = New Collection
            pic_2D_frame.Image = Nothing


        Else


            ' Adding one maps the zero-based grid row to the 1-based collection index.
            ONode = gcolNodes.Item(mgrdNodes_row + 1)
            name = CStr(ONode.ID)

            'check members 
            For S = gcolMembers.Count To 1 Step -1
                oMember = gcolMembers.Item(S)
                If ONode.ID = oMember.endN Or ONode.ID = oMember.startN Then
                    'remove that member
                    Call DeleteMember(S)
                End If
            Next S
            ' The search stops at the first support found on the node.
            For S = gcolAllSupports.Count To 1 Step -1
                oSupp = gcolAllSupports.Item(S)
                If oSupp.node = ONode.ID Then
                    gcolAllSupports.Remove(S)
                    Exit For 'can only be one support at a node
                End If
            Next S

            'remove nodal supports at that node
            Call RefreshSupportGrid()

            'remove node
            gcolNodes.Remove(Me.mgrdNodes_row + 1)

            Call RefreshNodeGrid()

            'force redraw of frame
            Call DrawFrame_pic_2D()
        End If
    End Sub

    ''' <summary>
    ''' Resets every shared collection and grid so no data from the previous structure remains, then
    ''' prepares the form for a new width entry.
    ''' </summary>
    Private Sub cmd_new_structure_Click() Handles cmd_new_structure.Click

        lblStructureFile_1.Text = ""
        Call SetFormCaptions("")

        Call DisplayError(lbl_error, "CLEAR")

        ' Marks that the current data did not come from a file.
        flgFileRead = False

        'need to set data to none
        gcolNodes = New Collection
        gcolMembers = New Collection
        gcolAllSupports = New Collection
        gcolMemberLoads = New Collection
        gcolNodeLoads = New Collection


        'grids
        grid_Nodes.Rows.Clear()
        grid_Members.Rows.Clear()
        grid_Supports.Rows.Clear()

        pic_2D_frame.Image = Nothing
        'default plot screen layout = origin at bottom left of screen

        mScale = 1
        ' Setting the Y offset to the picture height puts the origin at the bottom-left corner at
        ' a scale of 1.
        mOffsetY = pic_2D_frame.Height
        mOffsetX = 0

        'reset structure view
        txt_width.Text = "" 'new controls
        tabStructure.SelectedIndex = 0
        ' The structure tabs stay hidden until a new width is entered, and focus moves to that
        ' input.
        tabStructure_TabPage0.Visible = False
        tabStructure_TabPage1.Visible = False
        tabStructure_TabPage2.Visible = False

        lbl_width_0.Enabled = True
        lbl_width_1.Enabled = True
        txt_width.Enabled = True
        txt_width.Focus()
    End Sub

End Class
