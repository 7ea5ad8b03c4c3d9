' Handles the node, support and grid-setup side of the 2D frame form. Clicks become cNode entries
' in mod2D.gcolNodes, and the first of these fixes the screen offsets. Clicks can also become
' CSupport entries in mod2D.gcolAllSupports, and the node and support grids are refreshed after
' each addition. Model coordinates map to the picture box as offset + X*mScale across and offset -
' Y*mScale down, so model Y points up. A positive width must be typed first, because that value
' sets mScale and enables the picture, tabs and snap box; the tab handler then sets the DrawNodes,
' DrawMembers and DrawSupports flags to match the active tab.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frm2DStructure
	Inherits System.Windows.Forms.Form

    'Screen grid lines



    'Snap spacing



#Region "screen representation"
    ''' <summary>
    ''' Paints a 10-pixel green disc over the node whose ID matches NodeNumber, drawing onto the
    ''' bitmap already in pic_2D_frame rather than redrawing the frame.
    ''' </summary>
    Private Sub PlotSelectednode(ByVal NodeNumber As Long)

        Dim txtSize As System.Drawing.SizeF
        Dim pX, pY As Single
        Dim bmScreen As Bitmap
        Dim grScreen As Graphics

        ' The current image is drawn on in place and then assigned back, so earlier drawing is
        ' kept beneath the highlight.
        bmScreen = pic_2D_frame.Image

        'Create graphics object from bitmap
        grScreen = Graphics.FromImage(bmScreen)
        grScreen.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic 'control picture point rendering
        grScreen.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        grScreen.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim penRed As New Pen(Color.Red, 1)
        Dim fontarial As New Font("Arial", 8, FontStyle.Regular)
        Dim brushRed As New SolidBrush(Color.Red)
        Dim brushGreen As New SolidBrush(Color.LimeGreen)
        Dim brushBlack As New SolidBrush(Color.Black)

        'Translate the origin of the drawing
        grScreen.TranslateTransform(mOffsetX, mOffsetY)

        Dim rect As RectangleF

        'draw 2d frame nodes
        For Each N As cNode In mod2D.gcolNodes

            If N.ID = NodeNumber Then
                'draw selected nodes
                rect.Width = 10
                rect.Height = rect.Width
                ' The same translate-and-flip as the frame: screen x = mOffsetX + X*mScale and
                ' screen y = mOffsetY - Y*mScale, less half the disc size so the disc is centred
                ' on the node.
                rect.X = N.X * mScale - rect.Width / 2
                rect.Y = (-N.Y) * mScale - rect.Width / 2
                grScreen.FillEllipse(brushGreen, rect)

                pX = rect.X + rect.Width
                pY = rect.Y
            End If

        Next N

        penRed.Dispose()
        fontarial.Dispose()
        brushRed.Dispose()
        brushGreen.Dispose()
        brushBlack.Dispose()
        grScreen.Dispose()

        pic_2D_frame.Image = bmScreen

    End Sub
#End Region


#Region "New node"
    ''' <summary>
    ''' Builds a node from a clicked model position and appends it to gcolNodes keyed by its ID,
    ''' then relists the node grid.
    ''' </summary>
    Private Sub NewNode(ByRef X As Double, ByRef Y As Double)

        Dim aNode As New cNode
        Dim lSnappedPosition As Double
        Dim lSnapMultiplier As Integer

        ' The first node places the model origin under the click and sets it at (0,0); the
        ' starting offsets are also saved in the *original fields. Snapping only applies to later
        ' nodes.
        If mod2D.gcolNodes.Count = 0 Then
            mOffsetX = X * mScale
            ' Screen Y grows downward, so the vertical offset is measured up from the bottom of
            ' the picture box.
            mOffsetY = pic_2D_frame.Height - CLng(Y * mScale)
            mOffsetXoriginal = mOffsetX
            mOffsetYoriginal = mOffsetY
            aNode.ID = 1
            aNode.X = 0
            aNode.Y = 0
        Else
            ' The new ID is the ID of the last node in the collection plus the increment, so IDs
            ' follow insertion order rather than the largest ID present.
            aNode.ID = mod2D.gcolNodes(mod2D.gcolNodes.Count).ID + mNodeNumberIncrement
            If mSnapTo > 0 Then
                'Snap x coordinate if req'd
                lSnapMultiplier = Int(X / mSnapTo)
                lSnappedPosition = (X / mSnapTo) - lSnapMultiplier
                If lSnappedPosition >= 0.5 Then
                    aNode.X = (lSnapMultiplier + 1) * mSnapTo
                Else
                    aNode.X = lSnapMultiplier * mSnapTo
                End If

                'Snap y coordinate if req'd
                lSnapMultiplier = Int(Y / mSnapTo)
                lSnappedPosition = (Y / mSnapTo) - lSnapMultiplier
                If lSnappedPosition >= 0.5 Then
                    aNode.Y = (lSnapMultiplier + 1) * mSnapTo
                Else
                    aNode.Y = lSnapMultiplier * mSnapTo
                End If
            Else
                aNode.X = X
                aNode.Y = Y
            End If
        End If
        Debug.Print("mOffY = " & mOffsetY & "    mScale= " & mScale & "  N.ID = " & aNode.ID & "   N.X = " & aNode.X & "   N.Y = " & aNode.Y)
        mod2D.gcolNodes.Add(aNode, aNode.ID)

        RefreshNodeGrid() 'list nodes in spread grid
    End Sub
#End Region


#Region "New support"
    ''' <summary>
    ''' Attaches a support of the currently chosen type to the node under the click, provided a
    ''' support type has been picked first.
    ''' </summary>
    Private Sub NewSupport(ByRef X As Double, ByRef Y As Double)
        Dim i As Short
        Dim n As New cNode
        Dim tolerance As Single
        Dim s As New CSupport

        'cannot add a support until user has selected type from the support type list
        If b_SupportTypeSelected = False Then
            Return
        End If

        ' The hit box is 10 pixels in model units. At mScale = 20 pixels per unit, the click must
        ' lie strictly within 0.5 units of the node in both X and Y.
        tolerance = 10 / mScale

        For Each n In mod2D.gcolNodes
            ' i counts the node's 1-based position in gcolNodes, which is stored as nodei next to
            ' the node ID.
            i = i + 1
            'find node ID from mouse click
            If (n.X - tolerance < X) And (X < n.X + tolerance) Then
                If (n.Y - tolerance < Y) And (Y < n.Y + tolerance) Then
                    'add a support object to the collection
                    s.node = n.ID
                    s.nodei = i
                    s.Description = support_txt
                    s.Restraint = support_type

                    ' Supports are keyed by node ID.
                    mod2D.gcolAllSupports.Add(s, s.node)
                    SupportCollections() '"clears" new support loads/disps of current loadcase and adds in existing support
                    'reactions

                    RefreshSupportGrid()

                    DrawFrame_pic_2D()

                    img_support_0.Visible = True
                    img_support_1.Visible = True
                    img_support_2.Visible = True
                    img_support_3.Visible = True
                    img_support_4.Visible = True
                    img_support_5.Visible = True
                    img_support_6.Visible = True
                    img_support_7.Visible = True
                    img_support_8.Visible = True

                End If
            End If
        Next n


    End Sub
#End Region

#Region "Menus and mouse clicks"
    ''' <summary>
    ''' Shows the panel and frame used to set the increments.
    ''' </summary>
    Public Sub mnuSetIncrements_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetIncrements.Click
        pnlIncrements.Visible = True
        fraIncrements.Visible = True
    End Sub
#End Region


#Region "Debug prints"
    ''' <summary>
    ''' Writes one line per support to the debug output, walking the collection by 1-based index.
    ''' </summary>
    Public Sub DebuggcolSupports()
        Dim F As Integer
        Debug.Print("Node    node i   desc   xyz   ks")
        With mod2D.gcolAllSupports
            For F = 1 To .Count
                Debug.Print(.Item(F).node & "   " & .Item(F).nodei & "   " & .Item(F).Description & "   " & .Item(F).Restraint & "  " & .Item(F).KS)
            Next
        End With
    End Sub

#End Region


    ''' <summary>
    ''' Turns a numeric section-type code into a shape string and applies it, with the dimensions
    ''' and description, to the cSectionProperties passed in; that same object is returned.
    ''' </summary>
    Private Function MemberSection(ByRef SectType As Short, ByRef Depth As Double, ByRef B1 As Double, ByRef t1 As Double, ByRef B2 As Double, ByRef t2 As Double, ByRef tw As Double, ByRef SectDesc As String, ByRef s As cSectionProperties) As cSectionProperties

        Dim sect_typ As String = ""
        Select Case SectType
            Case 0, 1
                sect_typ = "I"
            Case 2
                sect_typ = "O"
            Case 3
                sect_typ = "["
            Case 4
                sect_typ = "[]"
        End Select
        s.SetDimensionsByShape(sect_typ, Depth, B1, t1, B2, t2, tw)
        s.UserDescription = SectDesc

        Return s

    End Function

#Region "tab nodes"
    ''' <summary>
    ''' Sets the member grid to three fixed-width, read-only columns with centred headers.
    ''' </summary>
    Private Sub SetUpMembersGrid()
        Dim style As New DataGridViewCellStyle()

        With grid_Members
            .ColumnCount = 3
            .RowHeadersWidth = 20

            .Columns(0).Name = "Member"
            .Columns(1).Name = "node 1"
            .Columns(2).Name = "node 2"

            .Columns(0).Width = 55
            .Columns(1).Width = 55
            .Columns(2).Width = 55

            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True
            .Columns(2).ReadOnly = True
            .Columns(0).DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleCenter

            style = New DataGridViewCellStyle()
            style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = style

            ' The two node columns cannot be sorted by clicking their headers, so the row order
            ' stays as filled in.
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        End With
    End Sub


    ''' <summary>
    ''' Sets the node grid to ID, X and Y columns. Only the ID column is read-only, so coordinates
    ''' can be edited in the grid.
    ''' </summary>
    Private Sub SetUpNodesGrid()
        Dim style As New DataGridViewCellStyle()

        With grid_Nodes
            .ColumnCount = 3
            .RowHeadersWidth = 20
            .Columns(0).Name = "Node"
            .Columns(1).Name = "X"
            .Columns(2).Name = "Y"

            .Columns(0).Width = 45
            .Columns(1).Width = 45
            .Columns(2).Width = 45
            .Columns(0).ReadOnly = True
            .Columns(0).DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleCenter

            style = New DataGridViewCellStyle()
            style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = style

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        End With
    End Sub
#End Region

#Region "tab supports"
    ''' <summary>
    ''' Sets the support grid to node, restraint and force/displacement columns. Only the third
    ''' column is editable.
    ''' </summary>
    Private Sub SetUpSupportsGrid()
        Dim style As New DataGridViewCellStyle()

        With grid_Supports
            .ColumnCount = 3
            .RowHeadersWidth = 20
            .Columns(0).Name = "Node"
            .Columns(1).Name = "suppres."
            .Columns(2).Name = "force/disp."

            .Columns(0).Width = 40
            .Columns(1).Width = 50
            .Columns(2).Width = 100
            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True
            .Columns(0).DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleCenter

            style = New DataGridViewCellStyle()
            style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = style

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        End With
    End Sub
#End Region

    ''' <summary>
    ''' Sets the three Draw flags so that exactly one matches the selected tab: 0 nodes, 1 members,
    ''' 2 supports.
    ''' </summary>
    Private Sub tabStructure_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tabStructure.SelectedIndexChanged
        Static lastSelectedTab As Short = tabStructure.SelectedIndex
            Select Case tabStructure.SelectedIndex
                Case 0 'nodes
                    DrawNodes = True
                    DrawMembers = False
                    DrawSupports = False

                    ' Once the nodes tab is in use, the width controls are locked so that mScale
                    ' cannot change under existing nodes.
                    lbl_width_0.Enabled = False
                    lbl_width_1.Enabled = False
                    txt_width.Enabled = False


                Case 1
                    DrawNodes = False
                    DrawMembers = True
                    DrawSupports = False


                Case 2
                    ' On the supports tab, all nine support-type images are made visible for
                    ' choosing.
                    img_support_0.Visible = True
                    img_support_1.Visible = True
                    img_support_2.Visible = True
                    img_support_3.Visible = True
                    img_support_4.Visible = True
                    img_support_5.Visible = True
                    img_support_6.Visible = True
                    img_support_7.Visible = True
                    img_support_8.Visible = True

                    DrawNodes = False
                    DrawMembers = False
                    DrawSupports = True
            End Select
        lastSelectedTab = tabStructure.SelectedIndex
    End Sub

    'UPGRADE_WARNING: Event tabStructure.Enter may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub tabStructure_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tabStructure.Enter
        ' For a model that was not read from a file, the width must be positive before editing;
        ' otherwise focus is sent back to the width box. A positive width locks the width controls
        ' instead.
        DisplayError(lbl_error, "clear")
        If flgFileRead = False Then
            If (Val(txt_width.Text) <= 0) Then
                DisplayError(lbl_error, "You must set the width/height dimension first")
                txt_width.Enabled = True
                txt_width.Focus()
            Else
                lbl_width_0.Enabled = False
                lbl_width_1.Enabled = False
                txt_width.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the drawing scale from the typed model width and enables the rest of the editor.
    ''' </summary>
    Private Sub txt_width_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_width.TextChanged


        ' Val returns 0 for blank or non-numeric text, so clearing the box leaves the scale
        ' unchanged.
        If (Val(txt_width.Text) <= 0) Then Exit Sub 'when user deletes contents of box

        ' mScale is in pixels per model unit; a 600-pixel-wide picture with a width of 30 gives
        ' 20.
        mScale = pic_2D_frame.ClientRectangle.Width / Val(txt_width.Text)
        mScaleoriginal = mScale

        DrawNodes = True

        pic_2D_frame.Enabled = True
        tabStructure.Enabled = True

        Me.tabStructure_TabPage0.Visible = True
        Me.tabStructure_TabPage1.Visible = True
        Me.tabStructure_TabPage2.Visible = True

        cmd_to_geometry.Enabled = True
        lblSnapTo.Enabled = True
        txtSnapTo.Enabled = True

    End Sub

    Private Sub txt_width_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_width.Enter
        Got_Focus(txt_width)
    End Sub

    Private Sub txt_width_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_width.Leave
        Lost_Focus(txt_width)
    End Sub

End Class
