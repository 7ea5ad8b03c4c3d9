' Fills the mass, pile and data-point grids from their collections, saves the form inputs and
' those collections to a sectioned text file, draws a plan view of the piles into a bitmap, and
' turns the mass list into nodes and elements for a graphic model. GenerateMassGraphicObjects
' resets the form-level mcolNodes, mcolMembers, mcolShapes and mcolInertias, sizes a marker length
' from the extent of masses, data points and pile cap, then gives each mass a block of ten node
' IDs. AddInertiaObject and its node and element helpers fill those shared collections, so a
' block's node IDs double as unique string keys in mcolNodes.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing.Printing
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.Win32


Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
    
	
	''' <summary>
	''' Rebuilds the mass grid from scratch; the insert arguments follow the grid's column order, so
	''' adding or moving a column means changing this argument list to match.
	''' </summary>
	Private Sub LoadMassGrid(ByRef colmasses As Collection)
		
		Dim massObj As cMassObject
		
		
		Dim c As Integer
		
		' Clearing first means c always equals the current row count, so each Insert lands at the
		' end and rows keep the collection's order.
		Me.gridMass.Rows.Clear()
		c = 0
		For	Each massObj In colmasses
            Me.gridMass.Rows.Insert(c, massObj.Description, massObj.Classification, massObj.Mass, _
            massObj.MassInertiaIsUserDefinedFlag, massObj.Lx, massObj.Ly, massObj.Lz, massObj.XCoordinate, _
            massObj.YCoordinate, massObj.ZCoordinate)
			c = c + 1
		Next massObj
		
	End Sub
	
	
	Private Sub LoadPilesGrid(ByRef colpiles As Collection)
		
		Dim pileObj As cPileObject
		Dim c As Short
		
		Me.gridPiles.Rows.Clear()
		c = 0
		For	Each pileObj In colpiles
            ' Only the X and Y coordinates go into the pile grid, although SaveData also writes
            ' each pile's Breadth and Shape.
            Me.gridPiles.Rows.Insert(c, pileObj.XCoordinate, pileObj.YCoordinate)
			c = c + 1
		Next pileObj
		
	End Sub
	
	Private Sub LoadDataPointsGrid(ByRef colpoints As Collection)
		
		Dim dataPoint As cNode
		Dim c As Short
		
		Me.gridDataPoints.Rows.Clear()
		c = 0
		For	Each dataPoint In colpoints
            Me.gridDataPoints.Rows.Insert(c, dataPoint.X, dataPoint.Y, dataPoint.z)
			c = c + 1
		Next dataPoint
		
	End Sub
	
	''' <summary>
	''' Writes one file in a fixed section order: DATA (form inputs laid out at tab columns 20, 40,
	''' 60 and beyond), then MASS, PILES and the data-points header with its rows; any reader has to
	''' consume fields in exactly this order.
	''' </summary>
	Private Sub SaveData(ByRef fname As String)
		
		Dim fNum As Short
		
		Dim massObj As cMassObject
		Dim pileObj As cPileObject
		Dim dataPoint As cNode
		
		' FreeFile supplies an unused file number for the legacy FileOpen/PrintLine API.
		fNum = FreeFile
		
		' Output mode creates the file or overwrites an existing one.
		FileOpen(fNum, fname, OpenMode.Output)
		
		PrintLine(fNum, "DATA")
        ' The first DATA line carries forcing load 0, frequency 0, gravity and forcing load 6; the
        ' next five lines pair loads 1–5 with their frequencies and with loads 7–11 at column 60.
        PrintLine(fNum, Me.txtForcingLoads_0.Text, TAB(20), Me.txtforcingFreq_0.Text, TAB(40), Me.txtGravity.Text, TAB(60), Me.txtForcingLoads_6.Text)
        PrintLine(fNum, Me.txtForcingLoads_1.Text, TAB(20), Me.txtforcingFreq_1.Text, TAB(60), Me.txtForcingLoads_7.Text)
        PrintLine(fNum, Me.txtForcingLoads_2.Text, TAB(20), Me.txtforcingFreq_2.Text, TAB(60), Me.txtForcingLoads_8.Text)
        PrintLine(fNum, Me.txtForcingLoads_3.Text, TAB(20), Me.txtforcingFreq_3.Text, TAB(60), Me.txtForcingLoads_9.Text)
        PrintLine(fNum, Me.txtForcingLoads_4.Text, TAB(20), Me.txtforcingFreq_4.Text, TAB(60), Me.txtForcingLoads_10.Text)
        PrintLine(fNum, Me.txtForcingLoads_5.Text, TAB(20), Me.txtforcingFreq_5.Text, TAB(60), Me.txtForcingLoads_11.Text)
        PrintLine(fNum, Me.txtSlabL_0.Text, TAB(20), Me.txtSlabL_1.Text, TAB(40), Me.txtSlabL_2.Text, TAB(60), Me.txtSlabL_3.Text)
        PrintLine(fNum, Me.txtSoilPropSlab_0.Text, TAB(20), Me.txtSoilPropSlab_1.Text, TAB(40), Me.txtSoilPropSlab_2.Text, TAB(60), Me.txtSoilPropSlab_3.Text, TAB(80), Me.txtSoilPropSlab_4.Text)
        PrintLine(fNum, Me.txtSlabCoord_0.Text, TAB(20), Me.txtSlabCoord_1.Text, TAB(40), Me.txtSlabCoord_2.Text, TAB(60), Me.txtSlabCoord_3.Text, TAB(80), Me.txtSlabCoord_4.Text, TAB(100), Me.txtSlabCoord_5.Text, TAB(120), Me.txtSlabCoord_6.Text, TAB(140), Me.txtSlabCoord_7.Text)
        PrintLine(fNum, Me.txtPileSoilProps_0.Text, TAB(20), Me.txtPileSoilProps_1.Text, TAB(40), Me.txtPileSoilProps_2.Text, TAB(60), Me.txtPileSoilProps_3.Text, TAB(80), Me.txtPileSoilProps_4.Text)

		' Each mass becomes ten consecutive lines in a fixed field order, and no count precedes
		' them, so the section ends only where the PILES header appears.
		PrintLine(fNum, "MASS")
		For	Each massObj In Me.mcolMassObjects
			PrintLine(fNum, massObj.Description)
			PrintLine(fNum, massObj.Classification)
			PrintLine(fNum, massObj.Mass)
			PrintLine(fNum, massObj.MassInertiaIsUserDefinedFlag)
			PrintLine(fNum, massObj.Lx)
			PrintLine(fNum, massObj.Ly)
			PrintLine(fNum, massObj.Lz)
            PrintLine(fNum, massObj.XCoordinate)
			PrintLine(fNum, massObj.YCoordinate)
			PrintLine(fNum, massObj.ZCoordinate)
        Next massObj
		
		PrintLine(fNum, "PILES")
		For	Each pileObj In Me.mcolPileObjects
			' One line per pile, holding X, Y, Breadth and Shape at columns 0, 20, 40 and 60.
			PrintLine(fNum, pileObj.XCoordinate, TAB(20), pileObj.YCoordinate, TAB(40), pileObj.Breadth, TAB(60), pileObj.Shape)
		Next pileObj

        ' The data-points header comes from the conDATAPOINTS constant rather than a literal like
        ' the other section headers.
        PrintLine(fNum, conDATAPOINTS)

        For Each dataPoint In mcolDataPoints
            PrintLine(fNum, dataPoint.X, TAB(20), dataPoint.Y, TAB(40), dataPoint.z)
        Next dataPoint

		' The file is closed before the name is added to the recent-files list, so the list entry
		' follows a complete write.
		FileClose(fNum)
		
		'Add new file to recently visited files
		
		m_MruList.Add(fname)
		
	End Sub

    Private Sub txtGravity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGravity.TextChanged

        ' Val reads the leading numeric part of the text and gives 0 when there is none, so "9.81
        ' m" sets mGravity to 9.81 and an empty box sets it to 0.
        mGravity = Val(Me.txtGravity.Text)

    End Sub

    
    ''' <summary>
    ''' Draws a plan view of the piles: validates and reads the grid, computes a scale and origin
    ''' from the pile coordinates, draws short X and Y axes at that origin, then fills each pile as
    ''' a square or a circle scaled to its breadth.
    ''' </summary>
    Private Sub PlotPilesBMP()

        Dim l As Boolean

        Dim i As Integer

        Dim picbmp As Bitmap
        Dim picgraph As Graphics

        Dim picPlot As PictureBox

        Dim xmin, ymin, xmax, ymax As Single

        Dim centerX, centerY As Single

        Dim scaleFactor As Double

        Dim pileObj As cPileObject

        Dim ellipseRectangle As Rectangle


        Dim pileXY(,) As Double


        ' CheckPilesGridData returns True in l when the grid has errors, and in that case the
        ' previous picture stays unchanged.
        CheckPilesGridData(l)

        'If there are errors in the grid, exit sub
        If l = True Then Exit Sub


        'read user data
        ReadPilesGrid()

        picPlot = Me.picPlotPiles

        'Create a bitmap object with the size
        'equal to the visible size of the picbox

        picbmp = New Bitmap(picPlot.Width, picPlot.Height, PixelFormat.Format32bppPArgb)


        picgraph = Graphics.FromImage(picbmp)

        picgraph.Clear(Color.White)

        picgraph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        picgraph.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias


        Dim penfram As New Pen(Color.Black, 0)
        Dim penred As New Pen(Color.Red, 1)

        Dim fontArial8 As New Font("Arial", 8, FontStyle.Regular)

        Dim brushAxisString As New SolidBrush(Color.Red)
        Dim brushPileFill As New SolidBrush(Color.Black)


        'Determine scaling factor

        ReDim pileXY(mcolPileObjects.Count, 2)

        'read pile coordinates
        For i = 1 To mcolPileObjects.Count

            pileObj = mcolPileObjects.Item(i)

            pileXY(i, 1) = pileObj.XCoordinate

            pileXY(i, 2) = pileObj.YCoordinate

        Next i


        ' GetPlottingScale returns scaleFactor, centerX and centerY through its ByRef arguments;
        ' the code below treats them as pixels per model unit and as the pixel position of the
        ' model origin.
        GetPlottingScale(picPlot.Width, 0.15, True, pileXY, scaleFactor, centerX, centerY)

        ' After this translation every drawing coordinate is measured from the model origin rather
        ' than from the bitmap's top-left corner.
        picgraph.TranslateTransform(centerX, centerY)

        'draw X axis
        xmin = 0
        ymin = 0
        ' The X axis runs 20% of the picture width to the right of the origin.
        xmax = 0.2 * picPlot.Width
        ymax = 0

        picgraph.DrawLine(penfram, xmin, ymin, xmax, ymax)

        picgraph.DrawString("X", fontArial8, brushPileFill, xmax, ymax)

        'draw Y axis
        xmin = 0
        ymin = 0
        xmax = 0
        ' The Y axis length is negative because screen Y grows downward, so model +Y points up in
        ' the picture.
        ymax = -0.2 * picPlot.Height

        picgraph.DrawLine(penfram, xmin, ymin, xmax, ymax)

        picgraph.DrawString("Y", fontArial8, brushPileFill, xmax, ymax)

        'draw piles
        For	Each pileObj In mcolPileObjects

            ' The rectangle's left edge is the pile centre minus half its breadth; e.g. a pile at
            ' X = 1 with breadth 0.4 and scaleFactor 50 gives X = 50 × 0.8 = 40 pixels.
            ellipseRectangle.X = scaleFactor * (pileObj.XCoordinate - (pileObj.Breadth / 2))

            ' Y is negated for the downward screen axis, and the top edge uses Y + Breadth/2; the
            ' same pile at Y = 2 gives −50 × 2.2 = −110. Rectangle fields are integers, so each
            ' value is rounded to whole pixels.
            ellipseRectangle.Y = -scaleFactor * (pileObj.YCoordinate + (pileObj.Breadth / 2))

            ellipseRectangle.Width = scaleFactor * pileObj.Breadth

            ellipseRectangle.Height = ellipseRectangle.Width
            
            ' Shape "S" is drawn as a filled square; any other value, including blank, is drawn as
            ' a filled circle.
            If pileObj.Shape = "S" Then
                picgraph.FillRectangle(brushPileFill, ellipseRectangle)
            Else
                picgraph.FillEllipse(brushPileFill, ellipseRectangle)
            End If

        Next pileObj

        ' The drawing objects are released before the bitmap is handed to the picture box.
        picgraph.Dispose()
        penfram.Dispose()
        penred.Dispose()
        fontArial8.Dispose()
        brushAxisString.Dispose()
        brushPileFill.Dispose()

        ' The previous image is disposed only after the new one is assigned, so the picture box
        ' never shows an image that has already been disposed.
        Dim oldImage As Image = picPlot.Image
        picPlot.Image = picbmp
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Builds a fixed model of eight nodes, the corners (±2, ±3) at z = 1 (IDs 1–4) and at z = 0
    ''' (IDs 5–8). Elements 1–8 chain nodes 1 to 8 and back to 1, so elements 4 and 8 run between
    ''' the two levels, while elements 9–12 join each upper node to the node beneath it. Nodes are
    ''' added without keys.
    ''' </summary>
    Private Sub GenerateMassGraphicObjectsTest()
        'This procedure generates the graphic objects using the raw mass and inertia data
        'It creates a collection of "cMassGraphicObject". Each object refers to one column of
        'nodes and elements

        'The approach is to transform the mass data into nodes and elements

        Dim line As cElement
        Dim n As cNode

        mcolNodes = New Collection

        mcolMembers = New Collection

        n = New cNode
        n.ID = 1
        n.X = 2
        n.Y = -3
        n.z = 1

        mcolNodes.Add(n)

        n = New cNode
        n.ID = 2
        n.X = 2
        n.Y = 3
        n.z = 1

        mcolNodes.Add(n)

        n = New cNode
        n.ID = 3
        n.X = -2
        n.Y = 3
        n.z = 1

        mcolNodes.Add(n)

        n = New cNode
        n.ID = 4
        n.X = -2
        n.Y = -3
        n.z = 1

        mcolNodes.Add(n)

        n = New cNode
        n.ID = 5
        n.X = 2
        n.Y = -3
        n.z = 0

        mcolNodes.Add(n)

        n = New cNode
        n.ID = 6
        n.X = 2
        n.Y = 3
        n.z = 0

        mcolNodes.Add(n)

        n = New cNode
        n.ID = 7
        n.X = -2
        n.Y = 3
        n.z = 0

        mcolNodes.Add(n)

        n = New cNode
        n.ID = 8
        n.X = -2
        n.Y = -3
        n.z = 0

        mcolNodes.Add(n)

        line = New cElement
        line.Number = 1
        line.startN = 1
        line.endN = 2

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 2
        line.startN = 2
        line.endN = 3

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 3
        line.startN = 3
        line.endN = 4

        mcolMembers.Add(line)


        line = New cElement
        line.Number = 4
        line.startN = 4
        line.endN = 5

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 5
        line.startN = 5
        line.endN = 6

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 6
        line.startN = 6
        line.endN = 7

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 7
        line.startN = 7
        line.endN = 8

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 8
        line.startN = 8
        line.endN = 1

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 9
        line.startN = 1
        line.endN = 5

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 10
        line.startN = 2
        line.endN = 6

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 11
        line.startN = 3
        line.endN = 7

        mcolMembers.Add(line)

        line = New cElement
        line.Number = 12
        line.startN = 4
        line.endN = 8

        mcolMembers.Add(line)

    End Sub


    ''' <summary>
    ''' Replaces the node, member, shape and inertia collections and rebuilds them from
    ''' mcolMassObjects, with one block of ten node IDs per mass.
    ''' </summary>
    Private Sub GenerateMassGraphicObjects()
        'This procedure generates the graphic objects using the raw mass and inertia data
        'It creates a collection of "cMassGraphicObject". Each object refers to one column of
        'nodes and elements

        'The approach is to transform the mass data into nodes and elements

        Dim lx, ly, lz, lc As Double

        Dim maxX, maxY, maxZ As Double
        Dim minX, minY, minZ As Double

        Dim face As cFace
        Dim firstN As Short
        Dim n As cNode


        'Inertia
        ' ------------------------------------------

        Dim massObj As cMassObject

        Dim shape As cShape

        Dim l As Double

        Dim pileCap As Double

        mcolNodes = New Collection

        mcolMembers = New Collection

        mcolShapes = New Collection

        mcolInertias = New Collection

        'determine the problem dimensions
        maxX = 0
        ' Starting every bound at 0 keeps the origin inside the measured extent even when all
        ' points lie on one side of it.
        maxY = 0
        maxZ = 0
        minX = 0
        minY = 0
        minZ = 0

        For	Each massObj In mcolMassObjects
            If massObj.XCoordinate > maxX Then maxX = massObj.XCoordinate
            If massObj.YCoordinate > maxY Then maxY = massObj.YCoordinate
            If massObj.ZCoordinate > maxZ Then maxZ = massObj.ZCoordinate
            If massObj.XCoordinate < minX Then minX = massObj.XCoordinate
            If massObj.YCoordinate < minY Then minY = massObj.YCoordinate
            If massObj.ZCoordinate < minZ Then minZ = massObj.ZCoordinate
        Next massObj

        For	Each n In Me.mcolDataPoints
            If n.X > maxX Then maxX = n.X
            If n.Y > maxY Then maxY = n.Y
            If n.z > maxZ Then maxZ = n.z
            If n.X < minX Then minX = n.X
            If n.Y < minY Then minY = n.Y
            If n.z < minZ Then minZ = n.z
        Next n

        'include pile cap height
        pileCap = Val(Me.txtPileSoilProps_4.Text)

        ' The pile cap value from the soil-properties box widens the Z range like any other point.
        If pileCap > maxZ Then maxZ = pileCap
        If pileCap < minZ Then minZ = pileCap

        ' lx is twice the larger distance from the origin along X, so the extent is symmetric
        ' about the origin; e.g. X from −3 to 5 gives 5 + (−3) = 2 > 0, so lx = 10. When maxX
        ' equals |minX| the second branch gives the same result.
        If (maxX + minX > 0) Then
            lx = 2 * maxX
        ElseIf (maxX + minX <= 0) Then
            lx = 2 * Abs(minX)
        End If

        If (maxY + minY > 0) Then
            ly = 2 * maxY
        ElseIf (maxY + minY <= 0) Then
            ly = 2 * Abs(minY)
        End If

        If (maxZ + minZ > 0) Then
            lz = 2 * maxZ
        ElseIf (maxZ + minZ <= 0) Then
            lz = 2 * Abs(minZ)
        End If


        If lx > ly Then
            lc = lx
        Else
            lc = ly
        End If

        If lz > lc Then
            lc = lz
        End If


        ' l is one tenth of the largest symmetric extent and sets the inertia marker size; lc = 10
        ' gives l = 1, so each marker arm is 0.5 long.
        l = lc / 10


        'Run the procedure to generate the graphic point objects
        firstN = 1


        For	Each massObj In mcolMassObjects

            ' Flag "L" sends the mass to AddMassGraphicsObject; any other flag value draws it as
            ' an inertia cross.
            If massObj.MassInertiaIsUserDefinedFlag = "L" Then
                Call AddMassGraphicsObject(firstN, massObj)
            Else
                Call AddInertiaObject(firstN, l, massObj)
            End If

            ' Each mass reserves ten IDs (1, 11, 21, ...). Node IDs are also the string keys in
            ' mcolNodes, so blocks must not overlap, because a duplicate key makes Collection.Add
            ' throw.
            firstN = firstN + 10

        Next massObj

        'Shape procedures
        For	Each shape In Me.mcolShapes

            'change point locations
            For	Each face In shape.FacesCollection
                ' Every face node's px, py and pz start out equal to its model X, Y and Z.
                For	Each n In face.NodeCollection

                    n.px = n.X
                    n.py = n.Y
                    n.pz = n.z

                Next n

            Next face


        Next shape

    End Sub

    ''' <summary>
    ''' Builds a cross of seven nodes for one mass: the centre gets ID i, then arms at +Y, −X, −Y,
    ''' +X, +Z and −Z, each Dl/2 from the centre, get IDs i+1 to i+6. Each of the six elements takes
    ''' the current n as its number and joins the centre to the next arm, so with i = 11 the nodes
    ''' are 11–17 and element 11 runs from 11 to 12. The last element links to node i+6 before
    ''' AddInertiaNode7 creates it, since elements store node numbers and not node objects.
    ''' </summary>
    Private Sub AddInertiaObject(ByRef i As Short, ByRef Dl As Double, ByRef o As cMassObject)

        Dim n As Short
        Dim nstart As Short
        Dim nend As Short

        Dim inertia As cInertiaObject

        inertia = New cInertiaObject

        'Nodes and elements definition
        nstart = i

        n = i

        'add nodes
        AddInertiaNode1(n, Dl, o)
        AddInertiaElement(n, nstart, CShort(nstart + 1), inertia)
        n = n + 1
        AddInertiaNode2(n, Dl, o)
        AddInertiaElement(n, nstart, CShort(nstart + 2), inertia)
        n = n + 1
        AddInertiaNode3(n, Dl, o)
        AddInertiaElement(n, nstart, CShort(nstart + 3), inertia)
        n = n + 1
        AddInertiaNode4(n, Dl, o)
        AddInertiaElement(n, nstart, CShort(nstart + 4), inertia)
        n = n + 1
        AddInertiaNode5(n, Dl, o)
        AddInertiaElement(n, nstart, CShort(nstart + 5), inertia)
        n = n + 1
        AddInertiaNode6(n, Dl, o)
        AddInertiaElement(n, nstart, CShort(nstart + 6), inertia)
        n = n + 1
        AddInertiaNode7(n, Dl, o)

        'add inertia object to the colection
        mcolInertias.Add(inertia)

    End Sub

    ''' <summary>
    ''' The centre node sits at the mass coordinates and is keyed by its ID, so adding a second node
    ''' with the same ID throws.
    ''' </summary>
    Private Sub AddInertiaNode1(ByRef i As Short, ByRef Dl As Double, ByRef o As cMassObject)

        Dim aux As cNode

        aux = New cNode
        aux.ID = i
        aux.X = o.XCoordinate
        aux.Y = o.YCoordinate
        aux.z = o.ZCoordinate

        mcolNodes.Add(aux, CStr(i))

    End Sub

    ''' <summary>
    ''' Arm node offset by +Dl/2 along Y.
    ''' </summary>
    Private Sub AddInertiaNode2(ByRef i As Short, ByRef Dl As Double, ByRef o As cMassObject)

        Dim aux As cNode

        aux = New cNode
        aux.ID = i
        aux.X = o.XCoordinate
        aux.Y = o.YCoordinate + Dl / 2
        aux.z = o.ZCoordinate

        mcolNodes.Add(aux, CStr(i))

    End Sub

    ''' <summary>
    ''' Arm node offset by −Dl/2 along X.
    ''' </summary>
    Private Sub AddInertiaNode3(ByRef i As Short, ByRef Dl As Double, ByRef o As cMassObject)

        Dim aux As cNode

        aux = New cNode
        aux.ID = i
        aux.X = o.XCoordinate - Dl / 2
        aux.Y = o.YCoordinate
        aux.z = o.ZCoordinate

        mcolNodes.Add(aux, CStr(i))

    End Sub

    ''' <summary>
    ''' Arm node offset by −Dl/2 along Y.
    ''' </summary>
    Private Sub AddInertiaNode4(ByRef i As Short, ByRef Dl As Double, ByRef o As cMassObject)

        Dim aux As cNode

        aux = New cNode
        aux.ID = i
        aux.X = o.XCoordinate
        aux.Y = o.YCoordinate - Dl / 2
        aux.z = o.ZCoordinate

        mcolNodes.Add(aux, CStr(i))

    End Sub

    ''' <summary>
    ''' Arm node offset by +Dl/2 along X.
    ''' </summary>
    Private Sub AddInertiaNode5(ByRef i As Short, ByRef Dl As Double, ByRef o As cMassObject)

        Dim aux As cNode

        aux = New cNode
        aux.ID = i
        aux.X = o.XCoordinate + Dl / 2
        aux.Y = o.YCoordinate
        aux.z = o.ZCoordinate

        mcolNodes.Add(aux, CStr(i))

    End Sub

    ''' <summary>
    ''' Arm node offset by +Dl/2 along Z.
    ''' </summary>
    Private Sub AddInertiaNode6(ByRef i As Short, ByRef Dl As Double, ByRef o As cMassObject)

        Dim aux As cNode

        aux = New cNode
        aux.ID = i
        aux.X = o.XCoordinate
        aux.Y = o.YCoordinate
        aux.z = o.ZCoordinate + Dl / 2

        mcolNodes.Add(aux, CStr(i))

    End Sub

    ''' <summary>
    ''' Arm node offset by −Dl/2 along Z.
    ''' </summary>
    Private Sub AddInertiaNode7(ByRef i As Short, ByRef Dl As Double, ByRef o As cMassObject)

        Dim aux As cNode

        aux = New cNode
        aux.ID = i
        aux.X = o.XCoordinate
        aux.Y = o.YCoordinate
        aux.z = o.ZCoordinate - Dl / 2

        mcolNodes.Add(aux, CStr(i))

    End Sub

    ''' <summary>
    ''' The same element object goes into the form-wide mcolMembers and into the inertia object's
    ''' own line list, so both collections reference one element per arm.
    ''' </summary>
    Private Sub AddInertiaElement(ByRef i As Short, ByRef n1 As Short, ByRef n2 As Short, ByRef inertia As cInertiaObject)

        Dim line As cElement

        line = New cElement
        line.Number = i
        line.startN = n1
        line.endN = n2

        mcolMembers.Add(line)

        inertia.AddLine(line)

    End Sub

End Class
