' Event handlers and helpers for the main form. They check the slab soil inputs, work out a
' plotting scale, draw the slab outline into a bitmap, switch the slab panel between dimension
' entry and coordinate entry, and route file, grid, plot, print and help commands to routines
' elsewhere in the class. Several routines depend on shared fields being set first. PlotSlabBMP
' and the private GetPlottingScale read mcolSlabCoordinates, which ReadSlabCoordinates fills. The
' model-plot buttons set mPlot before reusing cmdMassPlot_Click. The print menus set
' mPrintReportIndex and mIsPrintPreview before calling PrintOutput. With Option Strict Off,
' implicit narrowing conversions compile, such as the Double positions passed to DrawString.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Math
Imports SecureOnCloudclient
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each of the four soil property boxes is checked on its own, so every missing value is listed
    ''' rather than only the first. Val reads leading digits and returns 0 for blank or non-numeric
    ''' text, so "", "abc" and "-3" all fail, while "12abc" passes as 12. The flag is only ever set
    ''' to True and never cleared here, so the caller must start it at False and can chain this with
    ''' other checks.
    ''' </summary>
    Private Sub CheckSlabSoilsData(ByRef haveerror As Boolean)

        
        'check for input of slab soil properties
    
    If Val(txtSoilPropSlab_0.Text) <= 0 Then
        DisplayListError(lstErrors, "Cu missing")
        haveerror = True
    End If
        
    If Val(txtSoilPropSlab_1.Text) <= 0 Then
        DisplayListError(lstErrors, "Cr missing")
        haveerror = True
    End If
    
        
    If Val(txtSoilPropSlab_2.Text) <= 0 Then
        DisplayListError(lstErrors, "C" & Chr(248) & " missing")
        haveerror = True
    End If
        
    If Val(txtSoilPropSlab_3.Text) <= 0 Then
        DisplayListError(lstErrors, "Cs missing")
        haveerror = True
    End If
    
    End Sub
    ''' <summary>
    ''' Fits the slab nodes from mcolSlabCoordinates into a square drawing area TotalWidth pixels
    ''' wide. The collection is 1-based and must hold at least one node, because Item(1) seeds the
    ''' bounds. The model's larger span fills the width less a BorderRatio margin on each side.
    ''' Callers draw a point at (X*PlotScale, -Y*PlotScale) after translating by (Xoffpx, Yoffpx).
    ''' If every point coincides, the divisor is zero and the floating-point division gives infinity
    ''' instead of raising an error.
    ''' </summary>
    Private Sub GetPlottingScale(ByVal TotalWidth As Single, _
                            ByVal BorderRatio As Single, _
                            ByVal IncludeOrigin As Boolean, _
                            ByRef PlotScale As Single, _
                            ByRef Xoffpx As Single, _
                            ByRef Yoffpx As Single)
    
        'purpose: calculate scale and offsets for plotting
        
        
        Dim NodeI As Short
        Dim WriteNode As cNode
        Dim Xmin As Double, Ymin As Double
        Dim Xmax As Double, Ymax As Double
        'initialize
        WriteNode = mcolSlabCoordinates.Item(1)
        ' Seeding min and max from the first node lets the loop start at index 2 and handles a
        ' single-node collection without special cases.
        Xmin = WriteNode.X
        Xmax = WriteNode.X
        Ymin = WriteNode.Y
        Ymax = WriteNode.Y
        
        'loop through nodes
        For NodeI = 2 To mcolSlabCoordinates.Count
            
            WriteNode = mcolSlabCoordinates.Item(NodeI)
            
            Xmin = Min(Xmin, WriteNode.X)
            Xmax = Max(Xmax, WriteNode.X)
            Ymin = Min(Ymin, WriteNode.Y)
            Ymax = Max(Ymax, WriteNode.Y)
            
        Next NodeI
        
        'check if origin is part of the plot
        If IncludeOrigin Then
            ' Widening the bounds to take in (0,0) keeps the axes drawn at the origin inside the
            ' picture.
            Xmin = Min(Xmin, 0#)
            Xmax = Max(Xmax, 0#)
            Ymin = Min(Ymin, 0#)
            Ymax = Max(Ymax, 0#)
        End If
        
        'get total width and height
        Dim Dx As Double, Dy As Double
        Dx = Xmax - Xmin
        Dy = Ymax - Ymin
        
        'gget coordinates of center of foundation in model units
        Dim Xcent As Double, Ycent As Double
        ' Centre of the bounding box in model units, used to centre the drawing on the picture.
        Xcent = Xmin + Dx / 2
        Ycent = Ymin + Dy / 2
        
        'plotting scale in pixels/model unit
        PlotScale = TotalWidth * (1 - 2 * BorderRatio) / Max(Dx, Dy)
        

        ' The offsets put the model centre at pixel (TotalWidth/2, TotalWidth/2), and Y is added
        ' because screen Y grows downward. Example: nodes (0,0), (10,0), (10,5), (0,5), width 200,
        ' border 0.15 give Dx=10, Dy=5, scale 200*0.7/10=14, centre (5, 2.5), Xoff=100-70=30 and
        ' Yoff=100+35=135. Node (10,5) then lands at (30+140, 135-70) = (170, 65).
        Xoffpx = TotalWidth / 2 - Xcent * PlotScale
        Yoffpx = TotalWidth / 2 + Ycent * PlotScale
        
        
        
    End Sub

    ''' <summary>
    ''' Same fitting as the private overload, taking points from a 2-D array instead of the slab
    ''' collection. Row 1 up to the array's upper bound holds the points, with X in column 1 and Y
    ''' in column 2, so row 0 and column 0 are never read. The array needs at least row 1. The Short
    ''' loop counter limits it to 32767 rows.
    ''' </summary>
    Public Sub GetPlottingScale(ByVal TotalWidth As Single, _
                           ByVal BorderRatio As Single, _
                           ByVal IncludeOrigin As Boolean, _
                            ByVal XYarray(,) As Double, _
                           ByRef PlotScale As Single, _
                           ByRef Xoffpx As Single, _
                           ByRef Yoffpx As Single)
    
        'purpose: calculate scale and offsets for plotting
        
        
        Dim NodeI As Short

        Dim Xmin As Double, Ymin As Double
        Dim Xmax As Double, Ymax As Double
        'initialize
        Xmin = XYarray(1, 1)
        Xmax = XYarray(1, 1)
        Ymin = XYarray(1, 2)
        Ymax = XYarray(1, 2)
        
        'loop through nodes
        For NodeI = 2 To XYarray.GetUpperBound(0)
            
            
            Xmin = Min(Xmin, XYarray(NodeI, 1))
            Xmax = Max(Xmax, XYarray(NodeI, 1))
            Ymin = Min(Ymin, XYarray(NodeI, 2))
            Ymax = Max(Ymax, XYarray(NodeI, 2))
            
        Next NodeI
        
        'check if origin is part of the plot
        If IncludeOrigin Then
            Xmin = Min(Xmin, 0#)
            Xmax = Max(Xmax, 0#)
            Ymin = Min(Ymin, 0#)
            Ymax = Max(Ymax, 0#)
        End If
        
        'get total width and height
        Dim Dx As Double, Dy As Double
        Dx = Xmax - Xmin
        Dy = Ymax - Ymin
        
        'gget coordinates of center of foundation in model units
        Dim Xcent As Double, Ycent As Double
        Xcent = Xmin + Dx / 2
        Ycent = Ymin + Dy / 2
        
        'plotting scale in pixels/model unit
        PlotScale = TotalWidth * (1 - 2 * BorderRatio) / Max(Dx, Dy)
        

        Xoffpx = TotalWidth / 2 - Xcent * PlotScale
        Yoffpx = TotalWidth / 2 + Ycent * PlotScale
        
        
        
    End Sub
    
    
''' <summary>
''' Redraws the slab outline into a new bitmap sized to picSlabPlot and swaps it into the picture
''' box. The coordinates are re-read first, and the routine exits quietly when none were read.
''' Otherwise it reads Item(1) to Item(4), so it needs at least four nodes. It joins them as a
''' closed loop 1-2-3-4-1, labels each corner with its number and draws short X and Y axes at the
''' model origin.
''' </summary>
Private Sub PlotSlabBMP()
	
    
	
    Dim node1 As cNode
    Dim node2 As cNode
    Dim node3 As cNode
    Dim node4 As cNode

	Dim TotalPlotHeight As Single
	Dim TotalPlotwidth As Single
	Dim BitmapHeight As Single
	Dim BitmapWidth As Single
	
	Dim BMP As Bitmap = Nothing
	Dim g As Graphics
    Dim xoff As Single
    Dim yoff As Single
    Dim Scale As Single
    Dim LinePen As Pen
    Dim MyPen As Pen
    Dim MyFont As Font
	Dim MyBrush As SolidBrush
    Dim MyBrush1 As SolidBrush

    ReadSlabCoordinates()

    If mcolSlabCoordinates.Count = 0 Then
        Exit Sub
    End If
	'Set up graphic and pen
	With picSlabPlot
		' The bitmap matches the picture box size, so one pixel of the bitmap is one pixel on
		' screen. GetPlottingScale is passed only the width, so the fit assumes a roughly square
		' box.
		BMP = New Bitmap(.Width, .Height, Imaging.PixelFormat.Format32bppPArgb)
	    g = Graphics.FromImage(BMP)
	    g.Clear(Color.White)
    End With

    g.InterpolationMode = InterpolationMode.HighQualityBicubic
    g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias


    ' A pen of width 0 always draws lines one pixel wide, whatever the transform.
    LinePen = New Pen(Color.Black, 0)
    MyPen = New Pen(Color.Red, 1)



    MyFont = New Font("Arial", 8, FontStyle.Regular)
    MyBrush = New SolidBrush(Color.Red)
    MyBrush1 = New SolidBrush(Color.Black)

    'scale and center drawing
    'Get the scaling and offset parameters
    GetPlottingScale(picSlabPlot.Width, 0.15, True, Scale, xoff, yoff)
    'Rebase to the scale and center
    g.TranslateTransform(xoff, yoff)

    'First draw the axis for convenience
    'x-axis
    g.DrawLine(LinePen, 0, 0, 0.2F * picSlabPlot.Width, 0)
    'label the x-axis
    g.DrawString("X", MyFont, MyBrush1, 0.2 * picSlabPlot.Width, 0)
    '-y axis
    g.DrawLine(LinePen, 0, 0, 0, -0.2F * picSlabPlot.Height)
    'label the y-axis
    g.DrawString("Y", MyFont, MyBrush1, 0, -0.2 * picSlabPlot.Height)


    node1 = New cNode
    node2 = New cNode
    node3 = New cNode
    node4 = New cNode

    node1 = mcolSlabCoordinates.Item(1)
    node2 = mcolSlabCoordinates.Item(2)
    node3 = mcolSlabCoordinates.Item(3)
    node4 = mcolSlabCoordinates.Item(4)


    ' Each point is scaled by hand and Y is negated so that positive model Y points up on screen.
    ' The translate transform set earlier supplies the offset. With the example scale of 14, node
    ' (10,5) is drawn at (140,-70) before translation.
    g.DrawLine(LinePen, CSng(node1.X * Scale), CSng(-node1.Y * Scale), _
                        CSng(node2.X * Scale), CSng(-node2.Y * Scale))
    g.DrawString("2", MyFont, MyBrush1, node2.X * Scale, _
                    -node2.Y * Scale)


    g.DrawLine(LinePen, CSng(node2.X * Scale), CSng(-node2.Y * Scale), _
                                CSng(node3.X * Scale), CSng(-node3.Y * Scale))
    g.DrawString("3", MyFont, MyBrush1, node3.X * Scale, _
                              -node3.Y * Scale)


    g.DrawLine(LinePen, CSng(node3.X * Scale), CSng(-node3.Y * Scale), _
                                CSng(node4.X * Scale), CSng(-node4.Y * Scale))
    g.DrawString("4", MyFont, MyBrush1, node4.X * Scale, _
                          -node4.Y * Scale)
    g.DrawLine(LinePen, CSng(node4.X * Scale), CSng(-node4.Y * Scale), _
                              CSng(node1.X * Scale), CSng(-node1.Y * Scale))
    g.DrawString("1", MyFont, MyBrush1, node1.X * Scale, _
                                 - node1.Y * Scale)

    ' The graphics objects, pens, font and brushes are released here, but the bitmap is not,
    ' because the picture box keeps using it.
    g.Dispose()
    LinePen.Dispose()
    MyPen.Dispose()
    MyFont.Dispose()
    MyBrush.Dispose()
    MyBrush1.Dispose()

    ' The old image is disposed only after the new one is assigned, so the picture box never
    ' refers to a disposed bitmap while it repaints.
    Dim oldImage As Image = picSlabPlot.Image
    picSlabPlot.Image = BMP
    If oldImage IsNot Nothing Then oldImage.Dispose()

	

End Sub
	
	''' <summary>
	''' Marks the control as active by giving it a highlight background converted from an OLE colour
	''' value.
	''' </summary>
	Private Sub Got_Focus(ByRef obj As System.Windows.Forms.Control)
        With obj
            .BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        End With
		
	End Sub
	
	''' <summary>
	''' Sets the background back to white when the control loses focus.
	''' </summary>
	Private Sub Lost_Focus(ByRef obj As System.Windows.Forms.Control)

        With obj
            .BackColor = System.Drawing.Color.White
        End With

	End Sub
	
	''' <summary>
	''' All four units-help buttons open the same help form.
	''' </summary>
	Private Sub cmdUnitsHelp_0_Click() Handles cmdUnitsHelp_0.Click
        frmUnitsHelp.Show()
	End Sub
	
    Private Sub cmdUnitsHelp_1_Click() Handles cmdUnitsHelp_1.Click
        frmUnitsHelp.Show()
    End Sub

    Private Sub cmdUnitsHelp_2_Click() Handles cmdUnitsHelp_2.Click
        frmUnitsHelp.Show()
    End Sub

    Private Sub cmdUnitsHelp_3_Click() Handles cmdUnitsHelp_3.Click
        frmUnitsHelp.Show()
    End Sub

    ''' <summary>
    ''' Switches the slab panel to coordinate entry. It sets mUseSlabCoordinates, shows the plot and
    ''' the coordinate frame, and hides the length labels and boxes. The handler does not read
    ''' Checked.
    ''' </summary>
    Private Sub optSlabDims_1_CheckedChanged(sender As Object, e As EventArgs) Handles optSlabDims_1.CheckedChanged
        mUseSlabCoordinates = True

        picSlabPlot.Visible = True
        fraSlabCoords.Visible = True

        lblslab_2.Visible = False
        lblslab_3.Visible = False
        lblslab_4.Visible = False
        txtSlabL_0.Visible = False
        txtSlabL_1.Visible = False
    End Sub

    ''' <summary>
    ''' Mirror of the coordinate-mode handler: clears mUseSlabCoordinates, hides the plot and
    ''' coordinate frame, and shows the length inputs again.
    ''' </summary>
    Private Sub optSlabDims_0_CheckedChanged(sender As Object, e As EventArgs) Handles optSlabDims_0.CheckedChanged
        mUseSlabCoordinates = False


        picSlabPlot.Visible = False
        fraSlabCoords.Visible = False
        lblslab_2.Visible = True
        lblslab_3.Visible = True
        lblslab_4.Visible = True
        txtSlabL_0.Visible = True
        txtSlabL_1.Visible = True
    End Sub

    Private Sub cmdSlabPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSlabPlot.Click
        PlotSlabBMP()
    End Sub

    ''' <summary>
    ''' Refreshes the slab coordinates and selects the slab view through mPlot before running the
    ''' shared mass-plot path. The mass path itself does not read slab coordinates, so they are read
    ''' here.
    ''' </summary>
    Private Sub cmdSlabmodelPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSlabModelPlot.Click
        ReadSlabCoordinates()
        mPlot = "SLAB"
        cmdMassPlot_Click()
    End Sub

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        With dlgOpen
            .Title = "Open existing data file"
            ' The file is read only when the user confirms the dialog; cancelling leaves the
            ' current data untouched.
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then ReadDataFile(.FileName)
        End With
    End Sub
    
    ''' <summary>
    ''' The mass, pile and data point grids are read into their collections before saving, so the
    ''' file reflects the latest grid edits. Saving needs at least one mass object; otherwise an
    ''' error is listed and no dialog appears. After a save, the form caption shows the chosen file
    ''' name.
    ''' </summary>
    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        ReadMassGrid()
        ReadPilesGrid()
        ReadDataPointsGrid()
        If mcolMassObjects.Count >= 1 Then
            dlgSave.Title = "Save data"
            With dlgSave
                .Title = "Save fatigue data"
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    SaveData(.FileName)
                    Me.Text = "Dynamic " & dlgSave.FileName
                End If
            End With
        Else
            DisplayListError(lstErrors, "CLEAR")
            DisplayListError(lstErrors, "Nothing to save!")
        End If
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Removes every selected mass row. Any row whose removal throws, such as the grid's
    ''' uncommitted new row, is skipped so the remaining rows are still removed.
    ''' </summary>
    Private Sub cmdMassRowDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMass_1.Click
        For Each mrow As DataGridViewRow In gridMass.SelectedRows

            Try
                gridMass.Rows.Remove(mrow)
            Catch ex As Exception
                Continue For
            End Try

        Next mrow
    End Sub
    Private Sub cmdMassClear_Click() Handles cmdMass_0.Click
        '	rEMOVE ALL rows FROM Mass COORDINATES grid
        gridMass.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Shared plotting path, also used by the slab, pile and data point plot buttons. The mass grid
    ''' is checked first and nothing is drawn on error. Then the mass and data point grids are read,
    ''' graphics objects are built from them, and PlotStructure draws the result. haveerror is a
    ''' local Boolean, so it starts False before the check.
    ''' </summary>
    Private Sub cmdMassPlot_Click() Handles cmdMass_3.Click
        Dim haveerror As Boolean

        CheckMassGridData(haveerror)
        If haveerror Then
            Exit Sub
        End If

        ReadMassGrid()

        ReadDataPointsGrid()

        'generate Mass object from  DataGrid coordinates
        GenerateMassGraphicObjects()

        'then Plot the current super structure
        PlotStructure()

    End Sub

    Private Sub cmdDataPointClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataPoint_0.Click
        gridDataPoints.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Removes the selected data point rows with the same skip-on-failure rule as the mass grid.
    ''' </summary>
    Private Sub cmdDataPointRowDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataPoint_1.Click
        For Each mrow As DataGridViewRow In gridDataPoints.SelectedRows
            Try
                gridDataPoints.Rows.Remove(mrow)
            Catch ex As Exception
                Continue For
            End Try

        Next mrow
    End Sub

    ''' <summary>
    ''' Reuses the mass-plot path without setting mPlot, so the view last chosen by a model-plot
    ''' button still applies.
    ''' </summary>
    Private Sub cmdDataPointPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataPoint_3.Click
        cmdMassPlot_Click()
    End Sub
    ''' <summary>
    ''' Clears the pile grid and resets mHaveColPileObjects together with it.
    ''' </summary>
    Private Sub cmdPilesClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPiles_0.Click
        ' Erase Pile coordinate grid
        gridPiles.Rows.Clear()
        mHaveColPileObjects = False

    End Sub

    Private Sub cmdPilesrowDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPiles_1.Click
        '	Delete a row from Piles coordinates grid
        For Each mrow As DataGridViewRow In gridPiles.SelectedRows
            Try
                gridPiles.Rows.Remove(mrow)
            Catch ex As Exception
                Continue For
            End Try
        Next mrow

        ' The flag is reset only when no rows are left, so a partial delete keeps it. When the
        ' grid allows adding rows, RowCount includes the blank new row.
        If gridPiles.RowCount = 0 Then
            mHaveColPileObjects = False
        End If
    End Sub

    Private Sub cmdPilesPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPilesPlot.Click

        ' Draws the pile plot only when the grid reports at least one row.
        If gridPiles.RowCount >= 1 Then
            PlotPilesBMP()
        End If


    End Sub

    ''' <summary>
    ''' Selects the pile view through mPlot before the shared mass-plot path; the pile grid is not
    ''' re-read here.
    ''' </summary>
    Private Sub cmdPilesModelPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPilesModelPlot.Click
        mPlot = "PILES"
        cmdMassPlot_Click()
    End Sub

    ''' <summary>
    ''' Order matters here. The pile grid is validated first, then read into its collection, then
    ''' GeneratePileGroupGeometry builds the group from what was read. A validation error stops
    ''' before any read.
    ''' </summary>
    Private Sub cmdPilesGetProperties_Click() Handles cmdPilesGetProperties.Click
        Dim haveerror As Boolean
        '   GET A PILE GROUP OBJECT FROM THE DEFINITION GRID
        '	from the data in the three grids= Plies, Mass, Data
        CheckPilesGridData(haveerror)
        If haveerror Then
            Exit Sub
        End If
        ReadPilesGrid()

        '   Generate a pile group object from the coordinate grid
        GeneratePileGroupGeometry()

    End Sub

    Private Sub mnuViewDefinitions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewDefinitions.Click
        frmDefinitions.Show()
    End Sub

    ''' <summary>
    ''' Every print menu follows this pattern: set the report index, choose direct print or preview,
    ''' then call PrintOutput. Index 0 goes with the mass menu items.
    ''' </summary>
    Private Sub mnuMassPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMassPrint.Click
        'set the report index
        mPrintReportIndex = 0
        mIsPrintPreview = False

        PrintOutput()
    End Sub

    ''' <summary>
    ''' Same report as the print item, with mIsPrintPreview set to True.
    ''' </summary>
    Private Sub mnuMassPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMassPrintPreview.Click
        'set the report index
        mPrintReportIndex = 0
        mIsPrintPreview = True

        PrintOutput()
    End Sub

    ''' <summary>
    ''' Index 1 is set by the pile group properties menu items.
    ''' </summary>
    Private Sub mnuPileGroupPropertiesPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPileGroupPropertiesPrint.Click
        'set the report index
        mPrintReportIndex = 1
        mIsPrintPreview = False

        PrintOutput()
    End Sub

    Private Sub mnuPileGroupPropertiesPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPileGroupPropertiesPrintPreview.Click
        'set the report index
        mPrintReportIndex = 1
        mIsPrintPreview = True

        PrintOutput()
    End Sub
    ''' <summary>
    ''' Index 2 is set by the slab menu items.
    ''' </summary>
    Private Sub mnuSlabPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSlabPrint.Click
        'set the report index
        mPrintReportIndex = 2
        mIsPrintPreview = False

        PrintOutput()
    End Sub

    Private Sub mnuSlabPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSlabPrintPreview.Click
        'set the report index
        mPrintReportIndex = 2
        mIsPrintPreview = True

        PrintOutput()
    End Sub
    ''' <summary>
    ''' Word export calls its own routine and leaves mPrintReportIndex and mIsPrintPreview
    ''' unchanged.
    ''' </summary>
    Private Sub mnuSlabWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSlabWord.Click
        PrintOutputCP2012word()
    End Sub
    ''' <summary>
    ''' Index 3 is set by the pile analysis menu items.
    ''' </summary>
    Private Sub mnuPileAnalysisPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPileAnalysisPrint.Click
        'set the report index
        mPrintReportIndex = 3
        mIsPrintPreview = False

        PrintOutput()
    End Sub

    Private Sub mnuPileAnalysisPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPileAnalysisPrintPreview.Click
        'set the report index
        mPrintReportIndex = 3
        mIsPrintPreview = True

        PrintOutput()
    End Sub

    Private Sub mnuPileAnalysisWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPileAnalysisWord.Click
        PrintOutputPileAnalysisWord()
    End Sub
    ''' <summary>
    ''' Replaces the clipboard contents with the results text. Clipboard.SetText raises an exception
    ''' when given an empty string, so an empty results box makes this call fail.
    ''' </summary>
    Private Sub cmdPrintResultsDisplay_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintResultsDisplay_0.Click
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(txtResults.Text)
    End Sub
    Private Sub cmdPrintResultsDisplay_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintResultsDisplay_2.Click

        WriteToWord()
    End Sub


    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        ShowHelpFile(Me, mHelpFile)

    End Sub

    ''' <summary>
    ''' Passes the application identity fields and registered user to the shared about dialog.
    ''' </summary>
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub


    ''' <summary>
    ''' Each input box below gets the same three handlers: Enter highlights it, Leave restores it,
    ''' and KeyPress hands the event to KeyPress_TAB. The parameterless signatures compile through
    ''' relaxed delegate matching.
    ''' </summary>
    Private Sub txtForcingLoads_0_Enter() Handles txtForcingLoads_0.Enter
        Got_focus_txt(txtForcingLoads_0)
    End Sub

    Private Sub txtForcingLoads_0_Leave() Handles txtForcingLoads_0.Leave
        Lost_focus_txt(txtForcingLoads_0)
    End Sub

    ''' <summary>
    ''' Declaring e as EventArgs is accepted by relaxed delegate matching. The object passed on is
    ''' still the KeyPressEventArgs that the event raised.
    ''' </summary>
    Private Sub txtForcingLoads_0_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForcingLoads_0.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_1_Enter() Handles txtForcingLoads_1.Enter
        Got_focus_txt(txtForcingLoads_1)
    End Sub

    Private Sub txtForcingLoads_1_Leave() Handles txtForcingLoads_1.Leave
        Lost_focus_txt(txtForcingLoads_1)
    End Sub

    Private Sub txtForcingLoads_1_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForcingLoads_1.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_2_Enter() Handles txtForcingLoads_2.Enter
        Got_focus_txt(txtForcingLoads_2)
    End Sub

    Private Sub txtForcingLoads_2_Leave() Handles txtForcingLoads_2.Leave
        Lost_focus_txt(txtForcingLoads_2)
    End Sub

    Private Sub txtForcingLoads_2_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForcingLoads_2.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_3_Enter() Handles txtForcingLoads_3.Enter
        Got_focus_txt(txtForcingLoads_3)
    End Sub

    Private Sub txtForcingLoads_3_Leave() Handles txtForcingLoads_3.Leave
        Lost_focus_txt(txtForcingLoads_3)
    End Sub

    Private Sub txtForcingLoads_3_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForcingLoads_3.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_4_Enter() Handles txtForcingLoads_4.Enter
        Got_focus_txt(txtForcingLoads_4)
    End Sub

    Private Sub txtForcingLoads_4_Leave() Handles txtForcingLoads_4.Leave
        Lost_focus_txt(txtForcingLoads_4)
    End Sub

    Private Sub txtForcingLoads_4_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForcingLoads_4.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_5_Enter() Handles txtForcingLoads_5.Enter
        Got_focus_txt(txtForcingLoads_5)
    End Sub

    Private Sub txtForcingLoads_5_Leave() Handles txtForcingLoads_5.Leave
        Lost_focus_txt(txtForcingLoads_5)
    End Sub

    Private Sub txtForcingLoads_5_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForcingLoads_5.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_6_Enter() Handles txtForcingLoads_6.Enter
        Got_focus_txt(txtForcingLoads_6)
    End Sub

    Private Sub txtForcingLoads_6_Leave() Handles txtForcingLoads_6.Leave
        Lost_focus_txt(txtForcingLoads_6)
    End Sub

    Private Sub txtForcingLoads_6_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForcingLoads_6.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_7_Enter() Handles txtForcingLoads_7.Enter
        Got_focus_txt(txtForcingLoads_7)
    End Sub

    Private Sub txtForcingLoads_7_Leave() Handles txtForcingLoads_7.Leave
        Lost_focus_txt(txtForcingLoads_7)
    End Sub

    Private Sub txtForcingLoads_7_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtForcingLoads_7.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_8_Enter() Handles txtForcingLoads_8.Enter
        Got_focus_txt(txtForcingLoads_8)
    End Sub

    Private Sub txtForcingLoads_8_Leave() Handles txtForcingLoads_8.Leave
        Lost_focus_txt(txtForcingLoads_8)
    End Sub

    ''' <summary>
    ''' From this box on, e is declared as KeyPressEventArgs directly, so no conversion is involved
    ''' when it is passed on.
    ''' </summary>
    Private Sub txtForcingLoads_8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtForcingLoads_8.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_9_Enter() Handles txtForcingLoads_9.Enter
        Got_focus_txt(txtForcingLoads_9)
    End Sub

    Private Sub txtForcingLoads_9_Leave() Handles txtForcingLoads_9.Leave
        Lost_focus_txt(txtForcingLoads_9)
    End Sub

    Private Sub txtForcingLoads_9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtForcingLoads_9.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_10_Enter() Handles txtForcingLoads_10.Enter
        Got_focus_txt(txtForcingLoads_10)
    End Sub

    Private Sub txtForcingLoads_10_Leave() Handles txtForcingLoads_10.Leave
        Lost_focus_txt(txtForcingLoads_10)
    End Sub

    Private Sub txtForcingLoads_10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtForcingLoads_10.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtForcingLoads_11_Enter() Handles txtForcingLoads_11.Enter
        Got_focus_txt(txtForcingLoads_11)
    End Sub

    Private Sub txtForcingLoads_11_Leave() Handles txtForcingLoads_11.Leave
        Lost_focus_txt(txtForcingLoads_11)
    End Sub

    Private Sub txtForcingLoads_11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtForcingLoads_11.KeyPress
        KeyPress_TAB(e)
    End Sub


    ''' <summary>
    ''' The forcing frequency boxes use the same focus and key handling as the forcing load boxes.
    ''' </summary>
    Private Sub txtforcingFreq_0_Enter() Handles txtforcingFreq_0.Enter
        Got_focus_txt(txtforcingFreq_0)
    End Sub

    Private Sub txtforcingFreq_0_Leave() Handles txtforcingFreq_0.Leave
        Lost_focus_txt(txtforcingFreq_0)
    End Sub

    Private Sub txtforcingFreq_0_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtforcingFreq_0.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtforcingFreq_1_Enter() Handles txtforcingFreq_1.Enter
        Got_focus_txt(txtforcingFreq_1)
    End Sub

    Private Sub txtforcingFreq_1_Leave() Handles txtforcingFreq_1.Leave
        Lost_focus_txt(txtforcingFreq_1)
    End Sub

    Private Sub txtforcingFreq_1_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtforcingFreq_1.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtforcingFreq_2_Enter() Handles txtforcingFreq_2.Enter
        Got_focus_txt(txtforcingFreq_2)
    End Sub

    Private Sub txtforcingFreq_2_Leave() Handles txtforcingFreq_2.Leave
        Lost_focus_txt(txtforcingFreq_2)
    End Sub

    Private Sub txtforcingFreq_2_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtforcingFreq_2.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtforcingFreq_3_Enter() Handles txtforcingFreq_3.Enter
        Got_focus_txt(txtforcingFreq_3)
    End Sub

    Private Sub txtforcingFreq_3_Leave() Handles txtforcingFreq_3.Leave
        Lost_focus_txt(txtforcingFreq_3)
    End Sub

    Private Sub txtforcingFreq_3_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtforcingFreq_3.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtforcingFreq_4_Enter() Handles txtforcingFreq_4.Enter
        Got_focus_txt(txtforcingFreq_4)
    End Sub

    Private Sub txtforcingFreq_4_Leave() Handles txtforcingFreq_4.Leave
        Lost_focus_txt(txtforcingFreq_4)
    End Sub

    Private Sub txtforcingFreq_4_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtforcingFreq_4.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtforcingFreq_5_Enter() Handles txtforcingFreq_5.Enter
        Got_focus_txt(txtforcingFreq_5)
    End Sub

    Private Sub txtforcingFreq_5_Leave() Handles txtforcingFreq_5.Leave
        Lost_focus_txt(txtforcingFreq_5)
    End Sub

    Private Sub txtforcingFreq_5_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtforcingFreq_5.KeyPress
        KeyPress_TAB(e)
    End Sub


    ''' <summary>
    ''' The slab coordinate boxes declare sender and e on their Enter and Leave handlers, but still
    ''' pass the control itself rather than sender.
    ''' </summary>
    Private Sub txtSlabCoord_0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_0.Enter
        Got_focus_txt(txtSlabCoord_0)
    End Sub

    Private Sub txtSlabCoord_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_0.Leave
        Lost_focus_txt(txtSlabCoord_0)
    End Sub

    Private Sub txtSlabCoord_0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSlabCoord_0.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtSlabCoord_1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_1.Enter
        Got_focus_txt(txtSlabCoord_1)
    End Sub

    Private Sub txtSlabCoord_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_1.Leave
        Lost_focus_txt(txtSlabCoord_1)
    End Sub

    Private Sub txtSlabCoord_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSlabCoord_1.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtSlabCoord_2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_2.Enter
        Got_focus_txt(txtSlabCoord_2)
    End Sub

    Private Sub txtSlabCoord_2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_2.Leave
        Lost_focus_txt(txtSlabCoord_2)
    End Sub

    Private Sub txtSlabCoord_2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSlabCoord_2.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtSlabCoord_3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_3.Enter
        Got_focus_txt(txtSlabCoord_3)
    End Sub

    Private Sub txtSlabCoord_3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_3.Leave
        Lost_focus_txt(txtSlabCoord_3)
    End Sub
    Private Sub txtSlabCoord_3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSlabCoord_3.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtSlabCoord_4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_4.Enter
        Got_focus_txt(txtSlabCoord_4)
    End Sub

    Private Sub txtSlabCoord_4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_4.Leave
        Lost_focus_txt(txtSlabCoord_4)
    End Sub

    Private Sub txtSlabCoord_4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSlabCoord_4.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtSlabCoord_5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_5.Enter
        Got_focus_txt(txtSlabCoord_5)
    End Sub

    Private Sub txtSlabCoord_5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_5.Leave
        Lost_focus_txt(txtSlabCoord_5)
    End Sub
    Private Sub txtSlabCoord_5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSlabCoord_5.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtSlabCoord_6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_6.Enter
        Got_focus_txt(txtSlabCoord_6)
    End Sub

    Private Sub txtSlabCoord_6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_6.Leave
        Lost_focus_txt(txtSlabCoord_6)
    End Sub

    Private Sub txtSlabCoord_6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSlabCoord_6.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtSlabCoord_7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_7.Enter
        Got_focus_txt(txtSlabCoord_7)
    End Sub

    Private Sub txtSlabCoord_7_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSlabCoord_7.Leave
        Lost_focus_txt(txtSlabCoord_7)
    End Sub
    Private Sub txtSlabCoord_7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSlabCoord_7.KeyPress
        KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' These are the four soil property boxes that CheckSlabSoilsData checks for positive values.
    ''' </summary>
    Private Sub txtSoilPropSlab_0_Enter() Handles txtSoilPropSlab_0.Enter
        Got_focus_txt(txtSoilPropSlab_0)
    End Sub

    Private Sub txtSoilPropSlab_0_Leave() Handles txtSoilPropSlab_0.Leave
        Lost_focus_txt(txtSoilPropSlab_0)
    End Sub

    Private Sub txtSoilPropSlab_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoilPropSlab_0.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtSoilPropSlab_1_Enter() Handles txtSoilPropSlab_1.Enter
        Got_focus_txt(txtSoilPropSlab_1)
    End Sub

    Private Sub txtSoilPropSlab_1_Leave() Handles txtSoilPropSlab_1.Leave
        Lost_focus_txt(txtSoilPropSlab_1)
    End Sub

    Private Sub txtSoilPropSlab_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoilPropSlab_1.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtSoilPropSlab_2_Enter() Handles txtSoilPropSlab_2.Enter
        Got_focus_txt(txtSoilPropSlab_2)
    End Sub

    Private Sub txtSoilPropSlab_2_Leave() Handles txtSoilPropSlab_2.Leave
        Lost_focus_txt(txtSoilPropSlab_2)
    End Sub

    Private Sub txtSoilPropSlab_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoilPropSlab_2.KeyPress
        KeyPress_TAB(e)
    End Sub

    
    Private Sub txtSoilPropSlab_3_Enter() Handles txtSoilPropSlab_3.Enter
        Got_focus_txt(txtSoilPropSlab_3)
    End Sub

    Private Sub txtSoilPropSlab_3_Leave() Handles txtSoilPropSlab_3.Leave
        Lost_focus_txt(txtSoilPropSlab_3)
    End Sub

    Private Sub txtSoilPropSlab_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoilPropSlab_3.KeyPress
        KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' The pile boxes use the same highlight and key-forwarding trio as the other inputs.
    ''' </summary>
    Private Sub txtPiles_0_Enter() Handles txtPiles_0.Enter
        Got_focus_txt(txtPiles_0)
    End Sub

    Private Sub txtPiles_0_Leave() Handles txtPiles_0.Leave
        Lost_focus_txt(txtPiles_0)
    End Sub

    Private Sub txtPiles_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiles_0.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtPiles_1_Enter() Handles txtPiles_1.Enter
        Got_focus_txt(txtPiles_1)
    End Sub


    Private Sub txtPiles_1_Leave() Handles txtPiles_1.Leave
        Lost_focus_txt(txtPiles_1)
    End Sub

    Private Sub txtPiles_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiles_1.KeyPress
        KeyPress_TAB(e)
    End Sub

    
    Private Sub txtPiles_2_Enter() Handles txtPiles_2.Enter
        Got_focus_txt(txtPiles_2)
    End Sub

    Private Sub txtPiles_2_Leave() Handles txtPiles_2.Leave
        Lost_focus_txt(txtPiles_2)
    End Sub

    Private Sub txtPiles_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiles_2.KeyPress
        KeyPress_TAB(e)
    End Sub
End Class
