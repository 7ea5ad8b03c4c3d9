Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.FileIO
Imports System.Xml.XPath

Module mod2D
    'Model data
    'Collections of data objects
    Public gcolNodes As New Collection      'list of node objects
    Public gcolNodeLoads As New Collection  'list of node loads
    Public gcolMembers As New Collection    'list of member objects
    Public gcolMemberLoads As New Collection 'list of member loads
    Public gcolAllSupports As New Collection  'list of all supports (after solve)
    Public gcolSupports As New Collection   '...       fixed only
    Public gcolSprings As New Collection    '. .        springs only
    Public gcolSupportReactions As New Collection    'reactions after solve

    'Analysis type results (raw data broken out for convenience)
    Public gOP_Load() As Double             'array of loads for LU solver

    Public gMax_NLD As Short                'Maximum number of load cases found

    Public gElemForces(,) As Double         '         Results for members
    Public gReact_2D(,) As Double           'array for support reactions
    Public gReact_Spr(,) As Double          'array for spring supports and reactions
    'Plot Arrays
    Public gAxial(,) As Double
    Public gShearF(,) As Double
    Public gBendM(,) As Double
    Public gAxial_plot(,) As Double
    Public gShearF_plot(,) As Double
    Public gBendM_plot(,) As Double

    'User-specified number of points to solve for between member ends
    Public g2DNpts As Short

    'joint deflections
    Public gDelta_X() As Double             'dx displacement for node j after solution
    Public gDelta_Y() As Double             'dy . . .
    Public gDelta_RZ() As Double            'about z axis . . .

    '2D-ANALYSIS DEFINITIONS
    Public gMaterialDensity As Single          'mass/volume of material density
    Public gLoadFactor2D_SW As Single          'multiplier for member self weight
    Public gAddSelfWeight As Boolean           'whether to add self weight to analysis bool
    Public gStructureWeight As Single          'the structure weight
    Public gLoadFactor2D_All As Single         'a multiplier for the entire problem
    'general
    Public gE_Young As Double               'young's modulus
    Public gMaxCodeIR(,) As Double           'store the codecheck results indexed by member, code, code check type

#Region "Draw frames (2D)"
    'DRAW FRAMES
    Public Function DrawFrameBMP(ByVal wid As Integer, ByVal hgt As Integer, ByVal scalefactor As Double, ByVal OffsetX As Double, ByVal OffsetY As Double, Optional ByVal PlotNodeNumbers As Boolean = False, Optional ByVal PlotMemberNumbers As Boolean = False, Optional ByVal PlotSupports As Boolean = False, Optional ByVal PlotReactions As Boolean = False) As Bitmap
        'objective: to draw the frame into a memory bitmap for drawing
        'inputs: scalefactor, width, height, offsets
        'outputs: image (bitmap object)
        'The width and height are used to establish the size of the image - many aspects are fixed by text
        ' Offsets are used to allow plotting in a fragment of the window - members outside the range WILL plot

        'STEP 1 - set up 
        'declares
        Dim i As CMember
        Dim j As CNode
        Dim map1 As Bitmap                                                     'bitmap for plot
        Dim sg1 As System.Drawing.Graphics                                     'graphic object for bitmap
        Dim pn1, pn2 As System.Drawing.Pen                                                  'pen (size/pattern) for lines
        Dim myfont1 As System.Drawing.Font                                     'font for text 
        Dim redbrush, blackbrush As SolidBrush
        'graphics pens don't exist yet - create some

        map1 = New Bitmap(wid, hgt, Imaging.PixelFormat.Format32bppPArgb) ' make a memory bitmap
        sg1 = Graphics.FromImage(map1)                                              'make the bitmap writeable
        sg1.Clear(Color.White)                                                       'make background white
        'make the image look good
        sg1.InterpolationMode = InterpolationMode.HighQualityBicubic
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        pn1 = New System.Drawing.Pen(Color.Black, 0)                                'drawing	pen pn1
        pn2 = New System.Drawing.Pen(Color.Red, 1)              '1 pixel width                'pen	pn2
        myfont1 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)       'pure 8 point font for text in	vector units
        redbrush = New SolidBrush(Color.Red)                                    'brush	for text color stuff
        blackbrush = New SolidBrush(Color.Black)                                'brush used to output text on diagram 

        sg1.TranslateTransform(OffsetX, OffsetY)                                'Offset the drawing on the sheet

        'NODES
        Dim ellipseRect As RectangleF                                           'rect bounds for ellipse
        Dim sx, sy, ex, ey As Single                                            'pen coords
        For Each j In gcolNodes
            'draw a red circle as small as possible - not too ragged though
            ellipseRect.Width = 10                                              'user units - doesn't zoom, sorry
            ellipseRect.Height = ellipseRect.Width
            ellipseRect.X = j.X * scalefactor - ellipseRect.Width / 2
            ellipseRect.Y = -j.Y * scalefactor - ellipseRect.Width / 2
            sg1.DrawEllipse(pn2, ellipseRect)
            'put the nodes on the paper
            sx = ellipseRect.X + ellipseRect.Width                              'upper right corner
            sy = ellipseRect.Y                                                  'upper corner
            If PlotNodeNumbers Then
                sg1.DrawString(CStr(j.ID), myfont1, blackbrush, sx, sy)                  'write text at the node
            End If
        Next
        'MEMBERS
        For Each i In gcolMembers
            sx = i.startNX * scalefactor                                    'start Location of line
            sy = -i.startNY * scalefactor
            ex = i.endNX * scalefactor                                      'end Location
            ey = -i.endNY * scalefactor
            sg1.DrawLine(pn1, sx, sy, ex, ey)                               'draw	line
            If PlotMemberNumbers Then
                'write the number on the drawing at the mid location
                sg1.DrawString(CStr(i.Number), myfont1, blackbrush, (sx + ex) / 2, (sy + ey) / 2)      'write text
            End If
            On Error GoTo 0
        Next
        'SUPPORTS
        If PlotSupports Then
            DrawSupport(sg1, scalefactor, PlotReactions)
        End If
        Return map1
    End Function
    Public Sub DrawSupport(ByVal g As Graphics, ByVal scalefactor As Double, Optional ByVal PlotReactions As Boolean = False)
        'sub to draw supports as necessary at any location called directly from Bitmap (Drawframebmp)
        Dim ellipseRect As RectangleF
        Dim myfont1 As System.Drawing.Font
        Dim blackbrush As Brush
        Dim redbrush As Brush
        Dim pn1 As System.Drawing.Pen
        myfont1 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)       'pure 8 point font for text in	vector units
        pn1 = New System.Drawing.Pen(Color.Black, 1)              '1 pixel width
        blackbrush = System.Drawing.Brushes.Black
        redbrush = System.Drawing.Brushes.Red
        Dim points() As System.Drawing.PointF                                   'corners of a filled triangle
        Dim i As Short                                                          ' index, temp i variable
        Dim thecns As CSupport
        Dim thecn As CNode
        Dim sx, sy, ex, ey As Integer                                           'pixel [int] coordinates on screen
        Dim sx2, sy2, ex2, ey2 As Integer
        Dim sx3, sy3, ex3, ey3 As Integer
        Dim lh As Single = myfont1.GetHeight                                    'font height in world coordinates
        Dim sz As Single = 7                                                    'character size for generating supports

        'Parameters used to draw supports
        Dim supportsize As Single = 7                                            'base number used to draw symbols based on 7 point font
        Dim dx As Single = supportsize                                          'base distance step - square
        Dim dy As Single = dx


        For i = 1 To gcolAllSupports.Count
            thecns = CType(gcolAllSupports.Item(i), CSupport)
            thecn = CType(gcolNodes.Item(CStr(thecns.node)), CNode)
            sx = CInt(thecn.X * scalefactor)
            sy = CInt(-thecn.Y * scalefactor)

            'draw various supports with switch code
            Select Case thecns.Restraint
                Case (12)                           '012 standard pin
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - supportsize
                    points(1).Y = sy + 2 * supportsize
                    points(2).X = sx + supportsize
                    points(2).Y = sy + 2 * supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    g.FillPolygon(blackbrush, points)
                Case (2)                            '2 x roller
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - supportsize
                    points(1).Y = sy + 2 * supportsize
                    points(2).X = sx + supportsize
                    points(2).Y = sy + 2 * supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    g.FillPolygon(blackbrush, points)
                    'now the rollers
                    g.DrawEllipse(pn1, sx - supportsize, sy + 2 * supportsize, supportsize, supportsize)
                    g.DrawEllipse(pn1, CSng(sx), sy + 2 * supportsize, supportsize, supportsize)

                Case (1)                                                        '1 x roller
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - 2 * supportsize
                    points(1).Y = sy + supportsize
                    points(2).X = sx - 2 * supportsize
                    points(2).Y = sy - supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    g.FillPolygon(blackbrush, points)
                    g.DrawEllipse(pn1, sx - 3 * supportsize, CSng(sy), supportsize, supportsize)
                    g.DrawEllipse(pn1, sx - 3 * supportsize, sy - supportsize, supportsize, supportsize)
                Case (123)                                                      '123 x0 x FIXED , see 200 series for rotated
                    g.FillRectangle(blackbrush, sx - supportsize, sy, 2 * supportsize, supportsize)
                Case (23)                                                       '23-0
                    g.FillRectangle(blackbrush, sx - supportsize, sy, 2 * supportsize, supportsize)
                    g.DrawEllipse(pn1, sx - supportsize, sy + supportsize, supportsize, supportsize)
                    g.DrawEllipse(pn1, CSng(sx), sy + supportsize, supportsize, supportsize)
                Case (13)                                                       '0-3 0-fixed
                    g.FillRectangle(blackbrush, sx - supportsize, sy - supportsize, supportsize, 2 * supportsize)
                    g.DrawEllipse(pn1, sx - 2 * supportsize, sy - supportsize, supportsize, supportsize)
                    g.DrawEllipse(pn1, sx - 2 * supportsize, CSng(sy), supportsize, supportsize)
                Case (201)                                                      '201 fixed 6 segment flexspring
                    'create the zigzag of the spring
                    sx2 = CInt(sx - supportsize)
                    sy2 = CInt(sy + dy)
                    sx3 = CInt(sx - 2 * supportsize)
                    sy3 = CInt(sy - dy)
                    ex2 = CInt(sx - 3 * supportsize)
                    ey2 = CInt(sy + dy)
                    ex3 = CInt(sx - 4 * supportsize)
                    ey3 = CInt(sy - dy)
                    g.DrawLine(pn1, sx, sy, sx2, sy2)
                    g.DrawLine(pn1, sx2, sy2, sx3, sy3)
                    g.DrawLine(pn1, sx3, sy3, ex2, ey2)
                    g.DrawLine(pn1, ex2, ey2, ex3, ey3)

                Case (202)                                                      '202 x flex spring
                    sx2 = CInt(sx - supportsize)                                    'zigzag goes down
                    sy2 = CInt(sy + dy)
                    sx3 = CInt(sx + supportsize)
                    sy3 = CInt(sy + 2 * dy)
                    ex2 = CInt(sx - supportsize)
                    ey2 = CInt(sy + 3 * dy)
                    ex3 = CInt(sx + supportsize)
                    ey3 = CInt(sy + 4 * dy)
                    g.DrawLine(pn1, sx, sy, sx2, sy2)
                    g.DrawLine(pn1, sx2, sy2, sx3, sy3)
                    g.DrawLine(pn1, sx3, sy3, ex2, ey2)
                    g.DrawLine(pn1, ex2, ey2, ex3, ey3)

                Case (203)                                                      '203 Generalized spring with height of 3X
                    ellipseRect.Width = 3 * supportsize
                    ellipseRect.Height = ellipseRect.Width
                    ellipseRect.X = sx - ellipseRect.Width / 2          'allow spring constant to print out too
                    ellipseRect.Y = sy - ellipseRect.Width / 2          'height is 3X
                    g.DrawEllipse(pn1, ellipseRect)
                    g.DrawString("    kz", myfont1, redbrush, CSng(sx), CSng(sy))
                Case Else
                    MsgBox("No supports, sub PlotSupports")
            End Select
        Next
        'plot the reactions if desired
        If PlotReactions Then
            For Each thecns In gcolSupportReactions
                'For each support reaction ...
                'Locate x,y coordinates
                thecn = CType(gcolNodes.Item(CStr(thecns.node)), CNode)
                sx = CInt((thecn.X * scalefactor + 5))
                sy = CInt(-thecn.Y * scalefactor)
                'Print the x, y, and z reactions
                g.DrawString(" x " & Format(thecns.FX, "0.0"), myfont1, redbrush, CSng(sx), CSng(sy))            'write text
                g.DrawString(" y " & Format(thecns.FY, "0.0"), myfont1, redbrush, CSng(sx), CSng(sy + lh))      'write text
                g.DrawString(" mz " & Format(thecns.MZ, "0.0"), myfont1, redbrush, CSng(sx), CSng(sy + 2 * lh))      'write text
            Next
        End If
    End Sub
    Public Sub PrintFrame2D(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)        'CALL THIS TO HANDLE PrintPage EVENT
        'PrintFrame2D
        'print the frame diagram on the page below the sheet header, with the footer at the bottom
        Dim theBarWidth As Integer                                       'width of one tenth of the page
        'use "myfont1 to print text, myfont 2 to print captions
        Dim myfont1 As System.Drawing.Font      '         Font used to print text, captions
        Dim myfont2 As System.Drawing.Font      '         Font used to print captions
        Dim myFontH As Single
        Dim mvarcurrY As Single                 'current vertical position on the page

        Dim i As Integer               'counters

        Dim pn1 As System.Drawing.Pen                                       'Pens used to draw diagrams on printed page
        Dim pn2 As System.Drawing.Pen

        Dim leftmargin As Integer
        Dim row1, row2, row3, row4, row5, row6, row7, row8, row9 As Single     'horizontal position of each section (approx)
        Dim marginOrigin As SizeF

        'Elements
        Dim mymem As CMember
        Dim myx As Double
        Dim myy As Double
        Dim myn As CNode
        Dim ypr, xpr As Single

        'Elements - drawing
        Dim xscale As Double
        Dim yscale As Double
        Dim ScaleFactor As Double
        Dim xoffpx, yoffpx As Double
        Dim xminw, xmaxw, yminw, ymaxw, cxw, cyw As Double

        'print the sheet header - stop if it could not be printed
        If General1.PrintCalcSheetHeaderNET(mod_2D_Main.g2DRegisteredUser, e, False) Then
            mvarcurrY = 180
        Else
            Exit Sub
        End If

        'horizontal position of each section
        theBarWidth = CInt(e.MarginBounds.Width / 10)
        leftmargin = e.MarginBounds.X
        row1 = leftmargin + theBarWidth
        row2 = leftmargin + 2 * theBarWidth
        row3 = leftmargin + 3 * theBarWidth
        row4 = leftmargin + 4 * theBarWidth
        row5 = leftmargin + 5 * theBarWidth
        row6 = leftmargin + 6 * theBarWidth
        row7 = leftmargin + 7 * theBarWidth
        row8 = leftmargin + 8 * theBarWidth
        row9 = leftmargin + 9 * theBarWidth

        'setup the fonts
        myfont1 = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        myfont2 = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        pn1 = New System.Drawing.Pen(Color.Black, 1)
        pn2 = New System.Drawing.Pen(Color.Red, 1)
        Dim myfontS As System.Drawing.Font
        Dim redbrush, blackbrush As SolidBrush
        myfontS = New System.Drawing.Font("Arial", 8, FontStyle.Regular)       'pure 8 point font for text in	vector units
        redbrush = New SolidBrush(Color.Red)                                    'brush	for text color stuff
        blackbrush = New SolidBrush(Color.Black)                                'brush used to output text on diagram 

        myFontH = myfont1.GetHeight(e.Graphics)
        marginOrigin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        'print the title
        e.Graphics.DrawString("Frame", myfont2, Brushes.Black, leftmargin, mvarcurrY)
        mvarcurrY += 2 * myFontH

        'get the scalefactor by getting the extreme dimensions
        myn = CType(gcolNodes.Item(1), CNode)
        xminw = myn.X
        xmaxw = myn.X
        yminw = myn.Y
        ymaxw = myn.Y
        For i = 2 To gcolNodes.Count
            myn = CType(gcolNodes.Item(i), CNode)
            xminw = System.Math.Min(xminw, myn.X)
            xmaxw = System.Math.Max(xmaxw, myn.X)
            yminw = System.Math.Min(yminw, myn.Y)
            ymaxw = System.Math.Max(ymaxw, myn.Y)
        Next i
        cxw = xmaxw - xminw
        cyw = ymaxw - yminw
        myx = xminw + cxw / 2
        myy = yminw + cyw / 2

        'Calculate the scalefactor
        'make this a percentage of the width
        xscale = 0.8 * e.MarginBounds.Width / cxw
        yscale = 0.8 * ((e.MarginBounds.Bottom - 180) - 5 * myFontH) / cyw
        ScaleFactor = System.Math.Min(xscale, yscale)

        'center the diagram between the header and the footer
        xoffpx = (e.MarginBounds.Width + e.MarginBounds.X) / 2 - myx * ScaleFactor
        yoffpx = 180 + (e.MarginBounds.Bottom - 5 * myFontH - 180) / 2 + myy * ScaleFactor
        e.Graphics.TranslateTransform(CSng(xoffpx), CSng(yoffpx))


        'Draw the nodes outlined in red - a little larger
        Dim ellipseRect As RectangleF                                           'rect bounds for ellipse
        Dim sx, sy, ex, ey As Single                                            'pen coords
        For Each myn In gcolNodes
            'draw a red circle as small as possible - not too ragged though
            ellipseRect.Width = 10                                              'user units - doesn't zoom, sorry
            ellipseRect.Height = ellipseRect.Width
            sx = myn.X * ScaleFactor
            sy = -myn.Y * ScaleFactor
            ellipseRect.X = sx - ellipseRect.Width / 2
            ellipseRect.Y = sy - ellipseRect.Width / 2
            e.Graphics.DrawEllipse(pn2, ellipseRect)
            'put the nodes on the paper
            e.Graphics.DrawString(CStr(myn.ID), myfontS, blackbrush, sx, sy)                  'write text at the node
        Next
        'MEMBERS
        For Each mymem In gcolMembers
            sx = mymem.startNX * ScaleFactor                                    'start Location of line
            sy = -mymem.startNY * ScaleFactor
            ex = mymem.endNX * ScaleFactor                                      'end Location
            ey = -mymem.endNY * ScaleFactor

            e.Graphics.DrawLine(pn1, sx, sy, ex, ey)                               'draw	line
            'write the number on the drawing
            e.Graphics.DrawString(CStr(mymem.Number), myfontS, blackbrush, (sx + ex) / 2, (sy + ey) / 2)      'write text
        Next
        'SUPPORTS
        PrintSupport(e, ScaleFactor)

        'finally - print the footer at the bottom of the page
        mvarcurrY = e.MarginBounds.Bottom - 4 * myFontH
        e.Graphics.DrawString(General1.Footer1, myfont1, Brushes.Black, leftmargin, mvarcurrY)
        mvarcurrY += myFontH
        e.Graphics.DrawString(General1.Footer2, myfont1, Brushes.Black, leftmargin, mvarcurrY)
        mvarcurrY += myFontH
        e.Graphics.DrawString(General1.Footer3, myfont1, Brushes.Black, leftmargin, mvarcurrY)
    End Sub
    Public Sub PrintSupport(ByVal e As Printing.PrintPageEventArgs, ByVal scalefactor As Double)
        'sub to draw supports on the printed page
        Dim ellipseRect As RectangleF
        Dim myfont1 As System.Drawing.Font
        Dim blackbrush As Brush
        Dim redpen As System.Drawing.Pen
        Dim pn1 As System.Drawing.Pen
        Dim pn2 As System.Drawing.Pen
        Dim greybrush As Brush
        Dim redbrush As System.Drawing.Brush
        Dim blackpen As Pen
        redbrush = New SolidBrush(Color.Red)                                    'brush	for text color stuff
        redpen = New Pen(Color.Red, 2)                                          'pen used to outline rubber numbers
        blackbrush = New SolidBrush(Color.Black)
        pn1 = New System.Drawing.Pen(Color.Black, 2)                            '2 pixel width                'pen	pn1
        pn2 = New System.Drawing.Pen(Color.DarkGray, 2)                            '2 pixel width
        greybrush = New SolidBrush(Color.DarkGray)
        myfont1 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)       'pure 8 point font for text in	vector units

        blackpen = Pens.Black
        blackbrush = Brushes.Black


        Dim points() As System.Drawing.PointF                                   'corners of a filled triangle
        Dim i As Short                                                          ' index, temp i variable
        Dim thecns As CSupport
        Dim thecn As CNode
        Dim sx, sy, ex, ey As Integer                                           'pixel [int] coordinates on screen
        Dim sx2, sy2, ex2, ey2 As Integer
        Dim sx3, sy3, ex3, ey3 As Integer
        Dim sz As Single = 7                                                    'character size for generating supports

        'Parameters used to draw supports
        Dim supportsize As Single = 7                                            'base number used to draw symbols based on 7 point font
        Dim dx As Single = supportsize                                          'base distance step - square
        Dim dy As Single = dx


        For i = 1 To gcolAllSupports.Count
            thecns = CType(gcolAllSupports.Item(i), CSupport)
            thecn = CType(gcolNodes.Item(CStr(thecns.node)), CNode)
            sx = CInt(thecn.X * scalefactor)
            sy = CInt(-thecn.Y * scalefactor)

            'draw various supports with switch code
            Select Case thecns.Restraint
                Case (12)                           '012 standard pin
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - supportsize
                    points(1).Y = sy + 2 * supportsize
                    points(2).X = sx + supportsize
                    points(2).Y = sy + 2 * supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    e.Graphics.FillPolygon(blackbrush, points)
                Case (2)                            '2 x roller
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - supportsize
                    points(1).Y = sy + 2 * supportsize
                    points(2).X = sx + supportsize
                    points(2).Y = sy + 2 * supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    e.Graphics.FillPolygon(blackbrush, points)
                    'now the rollers
                    e.Graphics.DrawEllipse(blackpen, sx - supportsize, sy + 2 * supportsize, supportsize, supportsize)
                    e.Graphics.DrawEllipse(blackpen, CSng(sx), sy + 2 * supportsize, supportsize, supportsize)

                Case (1)                                                        '1 x roller
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - 2 * supportsize
                    points(1).Y = sy + supportsize
                    points(2).X = sx - 2 * supportsize
                    points(2).Y = sy - supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    e.Graphics.FillPolygon(blackbrush, points)
                    e.Graphics.DrawEllipse(blackpen, sx - 3 * supportsize, CSng(sy), supportsize, supportsize)
                    e.Graphics.DrawEllipse(blackpen, sx - 3 * supportsize, sy - supportsize, supportsize, supportsize)
                Case (123)                                                      '123 x0 x FIXED , see 200 series for rotated
                    e.Graphics.FillRectangle(blackbrush, sx - supportsize, sy, 2 * supportsize, supportsize)
                Case (23)                                                       '23-0
                    e.Graphics.FillRectangle(blackbrush, sx - supportsize, sy, 2 * supportsize, supportsize)
                    e.Graphics.DrawEllipse(blackpen, sx - supportsize, sy + supportsize, supportsize, supportsize)
                    e.Graphics.DrawEllipse(blackpen, CSng(sx), sy + supportsize, supportsize, supportsize)
                Case (13)                                                       '0-3 0-fixed
                    e.Graphics.FillRectangle(blackbrush, sx - supportsize, sy - supportsize, supportsize, 2 * supportsize)
                    e.Graphics.DrawEllipse(blackpen, sx - 2 * supportsize, sy - supportsize, supportsize, supportsize)
                    e.Graphics.DrawEllipse(blackpen, sx - 2 * supportsize, CSng(sy), supportsize, supportsize)
                Case (201)                                                      '201 fixed 6 segment flexspring
                    'create the zigzag of the spring
                    sx2 = CInt(sx - supportsize)
                    sy2 = CInt(sy + dy)
                    sx3 = CInt(sx - 2 * supportsize)
                    sy3 = CInt(sy - dy)
                    ex2 = CInt(sx - 3 * supportsize)
                    ey2 = CInt(sy + dy)
                    ex3 = CInt(sx - 4 * supportsize)
                    ey3 = CInt(sy - dy)
                    'draw the zigzag
                    e.Graphics.DrawLine(blackpen, sx, sy, sx2, sy2)
                    e.Graphics.DrawLine(blackpen, sx2, sy2, sx3, sy3)
                    e.Graphics.DrawLine(blackpen, sx3, sy3, ex2, ey2)
                    e.Graphics.DrawLine(blackpen, ex2, ey2, ex3, ey3)

                Case (202)                                                      '202 x flex spring
                    sx2 = CInt(sx - supportsize)                                    'zigzag goes down
                    sy2 = CInt(sy + dy)
                    sx3 = CInt(sx + supportsize)
                    sy3 = CInt(sy + 2 * dy)
                    ex2 = CInt(sx - supportsize)
                    ey2 = CInt(sy + 3 * dy)
                    ex3 = CInt(sx + supportsize)
                    ey3 = CInt(sy + 4 * dy)
                    e.Graphics.DrawLine(blackpen, sx, sy, sx2, sy2)
                    e.Graphics.DrawLine(blackpen, sx2, sy2, sx3, sy3)
                    e.Graphics.DrawLine(blackpen, sx3, sy3, ex2, ey2)
                    e.Graphics.DrawLine(blackpen, ex2, ey2, ex3, ey3)

                Case (203)                                                      '203 Generalized spring with height of 3X
                    ellipseRect.Width = 3 * supportsize
                    ellipseRect.Height = ellipseRect.Width
                    ellipseRect.X = sx - ellipseRect.Width / 2          'allow spring constant to print out too
                    ellipseRect.Y = sy - ellipseRect.Width / 2          'height is 3X
                    e.Graphics.DrawEllipse(blackpen, ellipseRect)
                    e.Graphics.DrawString("    kz", myfont1, redbrush, CSng(sx), CSng(sy))
                Case Else
                    MsgBox("No supports, sub PlotSupports")
            End Select
        Next
    End Sub

    'Frame2D plotting
    Public Function PlotFrame(ByVal wid As Double, ByVal hgt As Double, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double) As Bitmap
        'PlotFrame - assumes scalefactor is already known and draws the undeformed shape
        'inputs: scalefactor, width, height, offsets
        'outputs: image (bitmap object)
        ' Offsets are used to allow plotting in a fragment of the window - members outside the range WILL plot

        'STEP 1 - set up 
        'declares
        Dim map1 As Bitmap                                                     'bitmap for plot
        Dim sg1 As System.Drawing.Graphics                                     'graphic object for bitmap
        Dim pn1 As System.Drawing.Pen                                                  'pen (size/pattern) for lines
        Dim myfont1 As System.Drawing.Font                                     'font for text
        Dim mymem As CMember
        Dim sx, sy, ex, ey As Single
        Dim blackbrush As SolidBrush

        'graphics pens don't exist yet - create some
        map1 = New Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb) ' make a memory bitmap
        sg1 = Graphics.FromImage(map1)                                              'make the bitmap writeable
        sg1.Clear(Color.White)                                                       'make background white
        sg1.TranslateTransform(OffsetX, OffsetY)                                'Offset the drawing on the sheet

        pn1 = New System.Drawing.Pen(Color.Black, 0)                                'drawing	pen pn1
        myfont1 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)       'pure 8 point font for text in	vector units
        blackbrush = New SolidBrush(Color.Black)                                'brush used to output text on diagram 

        'MEMBERS
        For Each mymem In gcolMembers
            sx = CSng(mymem.startNX * Scalefactor)                                    'start Location of line
            sy = CSng(-mymem.startNY * Scalefactor)
            ex = CSng(mymem.endNX * Scalefactor)                                      'end Location
            ey = CSng(-mymem.endNY * Scalefactor)
            sg1.DrawLine(Pens.Black, sx, sy, ex, ey)                               'draw	line
        Next

        ' RETURN IMAGE
        Return map1

    End Function
    'These are the procedures for plotting NODES etc

    Public Sub PlotMemberNumbers(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean)
        'function to draw member number in black at mid point of each member
        Dim pn1 As Pen
        Dim sb1 As SolidBrush
        Dim sg1 As Graphics
        Dim mymem As CMember
        Dim x, y, x1, y1, ex, ey, mx, midy As Single    'float for plotting strings
        Dim myfont As Font

        'set up for drawing - create font
        sg1 = Graphics.FromImage(bmp)
        sg1.InterpolationMode = InterpolationMode.HighQualityBicubic
        sg1.SmoothingMode = SmoothingMode.AntiAlias
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        sg1.TranslateTransform(OffsetX, OffsetY)
        pn1 = New Pen(Color.Black, 0)
        myfont = New Font("Arial", frm2DResults.FontSizePlots, FontStyle.Regular)
        sb1 = New SolidBrush(Color.Black)

        'loop through members and draw at mid location
        For Each mymem In gcolMembers
            x = CSng(mymem.startNX * Scalefactor)                'startpoint 
            y = CSng(-mymem.startNY * Scalefactor)               'with care, use Single
            x1 = CSng(mymem.endNX * Scalefactor)                 'end point x,y
            ey = CSng(-mymem.endNY * Scalefactor)
            If ShowValues Then
                'write the number on the drawing at the midpoint
                mx = (x + x1) / 2
                midy = (y + ey) / 2
                sg1.DrawString(CStr(mymem.Number), myfont, sb1, mx, midy)      'write text
            End If

        Next
    End Sub
    'Member names or ID's
    Public Sub PlotMemberDescriptions(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double)
        'function to draw member name/ID in black at mid point of each member
        Dim pn1 As Pen
        Dim sb1 As SolidBrush
        Dim sg1 As Graphics
        Dim mymem As CMember
        Dim x, y, x1, y1, ex, ey, mx, midy As Single    'float for plotting strings
        Dim myfont As Font

        'set up for drawing - create font
        sg1 = Graphics.FromImage(bmp)
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        sg1.TranslateTransform(OffsetX, OffsetY)
        pn1 = New Pen(Color.Black, 0)
        myfont = New Font("Arial", frm2DResults.FontSizePlots, FontStyle.Regular)
        sb1 = New SolidBrush(Color.Black)
        Dim boolCheckLength As Boolean = False     'for debug only
        Dim dx, dy As Double
        Dim ang As Single
        Dim angdeg As Single
        Dim sz As SizeF
        'loop through members and draw at mid location
        For Each mymem In gcolMembers
            x = CSng(mymem.startNX * Scalefactor)                'startpoint 
            y = CSng(mymem.startNY * Scalefactor)               'with care, use Single
            x1 = CSng(mymem.endNX * Scalefactor)                 'end point x,y
            ey = CSng(mymem.endNY * Scalefactor)

            'write the description on the drawing at the midpoint
            dx = x1 - x                             'dx
            dy = ey - y
            sz = sg1.MeasureString(mymem.ID, myfont)                'figure out the rotated text height
            If boolCheckLength Then
                mx = (x + x1 - sz.Width) / 2
                midy = (y + ey - sz.Width) / 2
                sg1.DrawString(mymem.ID, myfont, sb1, mx, -midy - 2 * sz.Height)
            Else
                'compute angle from pos dx, get around the trig problem
                If dx = 0 Then  'lies Y
                    If ey > y Then      'pos y
                        angdeg = CSng((Math.PI / 2))
                    Else
                        angdeg = CSng((3 * Math.PI / 2))
                    End If
                ElseIf dy = 0 Then  'lies X
                    If x1 > x Then
                        angdeg = 0          'angle=0
                    Else
                        angdeg = CSng((Math.PI))         'angle = 180 deg = pi rad
                    End If
                Else
                    angdeg = CSng(Math.Atan(dy / dx))           '-Pi/2 to + Pi/2 rad
                    If dy >= 0 And dx > 0 Then      'quad 1
                        angdeg = CSng(2 * Math.PI - angdeg)
                    ElseIf dy >= 0 And dx < 0 Then       'quad 2
                        angdeg = CSng(Math.PI - angdeg)
                    ElseIf dy <= 0 And dx < 0 Then     'quad 3
                        angdeg = CSng(Math.PI - angdeg)
                    Else
                        angdeg = CSng(-angdeg)             'quad 4 - already have correct negative angle
                    End If
                End If
                ang = angdeg * 180 / Math.PI            'Convert to deg
                mx = (x + x1) / 2
                midy = (y + ey) / 2
                Debug.Print("memb = " & mymem.ID & "  angledeg = " & ang & "  xp= " & CInt(mx) & "   yp= " & CInt(midy))
                If Not frm2DResults.MemberDescParallel Then
                    ang = frm2DResults.RotatedTextMemberDesc
                End If
                Dim outerstate As Drawing2D.GraphicsState = sg1.Save
                RotateAround(sg1, CSng(mx + OffsetX), CSng(OffsetY - midy), ang)
                sg1.DrawString(mymem.ID, myfont, sb1, mx, -midy)      'write text
                sg1.Restore(outerstate)
            End If

        Next
    End Sub
    Private Sub RotateAround(ByVal gr As Graphics, ByVal X As Single, ByVal Y As Single, ByVal degrees As Single)
        gr.TranslateTransform(-X, -Y, MatrixOrder.Append)
        gr.RotateTransform(degrees, MatrixOrder.Append)
        gr.TranslateTransform(X, Y, MatrixOrder.Append)
    End Sub
    Public Sub PlotNodes(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal colour As Color)
        'PlotNodes - draws the nodes on a drawing
        Dim pn1 As Pen
        Dim sb1 As SolidBrush
        Dim sg1 As Graphics
        Dim ellipseRect As RectangleF
        Dim myfont As Font
        Dim myn As CNode                        '    myNode As CNode
        Dim x, y As Single    'float for plotting strings

        'set up for drawing - create font
        sg1 = Graphics.FromImage(bmp)
        sg1.InterpolationMode = InterpolationMode.HighQualityBicubic
        sg1.SmoothingMode = SmoothingMode.AntiAlias
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        sg1.TranslateTransform(OffsetX, OffsetY)
        pn1 = New Pen(colour, 1)
        myfont = New Font("Arial", frm2DResults.FontSizePlots, FontStyle.Regular)
        sb1 = New SolidBrush(colour)

        'loop through nodes and draw a small circle with "pn1"
        For Each myn In gcolNodes
            'draw a circle as small as possible - not too ragged though
            ellipseRect.Width = 10                                              'user units - doesn't zoom, sorry
            ellipseRect.Height = ellipseRect.Width

            ellipseRect.X = CSng(myn.X * Scalefactor - ellipseRect.Width / 2)
            ellipseRect.Y = CSng(-myn.Y * Scalefactor - ellipseRect.Width / 2)
            sg1.DrawEllipse(pn1, ellipseRect)
            'put the nodes on the paper
            x = ellipseRect.X + ellipseRect.Width                              'upper right corner
            y = ellipseRect.Y                                                  'upper corner
            If ShowValues Then
                sg1.DrawString(CStr(myn.ID), myfont, sb1, x, y)                  'write text at the node
            End If
        Next
    End Sub
    Public Sub PlotNodeLoads(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal colour As Color)
        Dim MaxLoad As Double = gLoadFactor2D_All
        Const NodeLoadArrowlength As Single = 20
        Const LoadArrowWidth As Single = 6      '6
        Const LoadArrowHeight As Single = 6     '6
        Const SupportSize As Single = 12        '12
        Const supportsize2 As Single = 12      '12
        Dim pn1 As Pen
        Dim blk1 As Pen
        Dim sb1 As SolidBrush
        Dim sg1 As Graphics
        Dim ellipseRect As RectangleF
        Dim myfont As Font
        Dim i As Short
        Dim gxs, gys As Single

        myfont = New Font("Arial", frm2DResults.FontSizePlots, FontStyle.Regular)
        sg1 = Graphics.FromImage(bmp)
        sg1.InterpolationMode = InterpolationMode.HighQualityBicubic
        sg1.SmoothingMode = SmoothingMode.AntiAlias
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        sg1.TranslateTransform(OffsetX, OffsetY)

        pn1 = New Pen(colour, 2)        'arrow used to draw node loads
        sb1 = New SolidBrush(colour)
        blk1 = New Pen(Color.Black, 2)
        blk1.StartCap = Drawing2D.LineCap.ArrowAnchor

        Dim myNodeLoad As cNodeLoad
        Dim xtext, ytext As Single    'location of the text

        'get the height of the font
        Dim LineHeight As Single = myfont.GetHeight

        'loop through the node loads and branch on the load direction
        For i = 1 To gcolNodeLoads.Count
            gxs = CSng(gcolNodes.Item(gcolNodeLoads.Item(i).nodei).X * Scalefactor)      'loc in pixels of node based on scalefactor
            gys = CSng(-gcolNodes.Item(gcolNodeLoads.Item(i).nodei).Y * Scalefactor)
            myNodeLoad = CType(gcolNodeLoads.Item(i), cNodeLoad)
            Select Case myNodeLoad.Direction
                'Special trick for drawing semicircle:  rectangle is bounding box for ellipse, so draw arc using Angle2=Angle1+-180
                Case 1                                  'X direction
                    If gcolNodeLoads.Item(i).Load > 0 Then  'Node load is "RIGHT"
                        'draw a horizontal arrow toward node
                        sg1.DrawLine(pn1, gxs - LoadArrowHeight, gys - LoadArrowWidth, gxs, gys)
                        sg1.DrawLine(pn1, gxs - LoadArrowHeight, gys + LoadArrowWidth, gxs, gys)
                        sg1.DrawLine(pn1, gxs, gys, gxs - NodeLoadArrowlength, gys)
                        xtext = gxs - NodeLoadArrowlength - 3 * LineHeight
                        ytext = gys
                    Else                                    'Node load is "LEFT"
                        sg1.DrawLine(pn1, gxs + LoadArrowHeight, gys + LoadArrowWidth, gxs, gys)
                        sg1.DrawLine(pn1, gxs + LoadArrowHeight, gys - LoadArrowWidth, gxs, gys)
                        sg1.DrawLine(pn1, gxs, gys, gxs + NodeLoadArrowlength, gys)
                        xtext = gxs + NodeLoadArrowlength
                        ytext = gys
                    End If
                    If ShowValues Then                      'write the number on the drawing
                        Dim outerstate As Drawing2D.GraphicsState = sg1.Save
                        RotateAround(sg1, CSng(gxs + OffsetX), CSng(OffsetY + gys), frm2DResults.RotatedTextAngleMemberLoads)
                        sg1.DrawString(Format(MaxLoad * gcolNodeLoads.Item(i).Load, "0.0"), myfont, sb1, xtext, ytext)
                        sg1.Restore(outerstate)
                    End If

                Case 2                                  'Y direction
                    If gcolNodeLoads.Item(i).Load > 0 Then  'Node load is "UP"
                        'draw a vertical arrow toward node
                        sg1.DrawLine(pn1, gxs - LoadArrowHeight, gys + LoadArrowWidth, gxs, gys)
                        sg1.DrawLine(pn1, gxs, gys, gxs + LoadArrowHeight, gys + LoadArrowWidth)
                        sg1.DrawLine(pn1, gxs, gys, gxs, gys + NodeLoadArrowlength)
                        xtext = gxs
                        ytext = gys + NodeLoadArrowlength
                    Else                                    'Node load is "Down"
                        sg1.DrawLine(pn1, gxs - LoadArrowHeight, gys - LoadArrowWidth, gxs, gys)
                        sg1.DrawLine(pn1, gxs, gys, gxs + LoadArrowHeight, gys - LoadArrowWidth)
                        sg1.DrawLine(pn1, gxs, gys, gxs, gys - NodeLoadArrowlength)
                        xtext = gxs
                        ytext = gys - NodeLoadArrowlength - LineHeight
                    End If
                    If ShowValues Then                      'write the number on the drawing
                        Dim outerstate As Drawing2D.GraphicsState = sg1.Save
                        RotateAround(sg1, CSng(gxs + OffsetX), CSng(OffsetY + gys), frm2DResults.RotatedTextAngleMemberLoads)
                        sg1.DrawString(Format(MaxLoad * gcolNodeLoads.Item(i).Load, "0.0"), myfont, sb1, xtext, ytext)
                        sg1.Restore(outerstate)
                    End If
                Case 3                                  'Z direction moment
                    ellipseRect.X = gxs - supportsize2
                    ellipseRect.Y = gys - supportsize2
                    ellipseRect.Width = 2 * supportsize2
                    ellipseRect.Height = 2 * supportsize2
                    If gcolNodeLoads.Item(i).Load >= 0 Then
                        sg1.DrawArc(blk1, ellipseRect, 90, 275)                'trace ellipse counterclockwise
                    Else
                        sg1.DrawArc(blk1, ellipseRect, 90, -275)                'trace ellipse clockwise
                    End If
                    If ShowValues Then                      'write the number on the drawing
                        Dim outerstate As Drawing2D.GraphicsState = sg1.Save
                        RotateAround(sg1, CSng(gxs + OffsetX), CSng(OffsetY + gys), frm2DResults.RotatedTextAngleMemberLoads)
                        sg1.DrawString(Format(MaxLoad * gcolNodeLoads.Item(i).Load, "0.0"), myfont, sb1, gxs + SupportSize, gys)
                        sg1.Restore(outerstate)
                    End If
            End Select
        Next
    End Sub
    'the load factor enters into the displayed value
    Public Sub PlotMemberLoads(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal colour As Color)
        'draws the point, moment and distributed member loads
        Dim x1, x2, y1, y2 As Single    'member ends in pixel coordinates 
        Dim meml As Double       'member length in pixels
        Dim a, b As Single          'normalized location of the load from the start, end
        Dim dx, dy As Single        'dx, dy of the member in pixels
        Dim theType As String       'type: P, M lumped, T U distributed
        Dim theTypeDir As String    'load direction: GX, GY, GZ, LX, LY
        Dim pn1, pn2, blk As Pen
        Dim sb1 As SolidBrush
        Dim sg1 As Graphics
        Dim i, k, SignM As Short                  'signM = 1 or -1
        Dim xtext, ytext As Single          'location to put text 
        Dim hgt As Single               'height of the font
        Dim ellipseRect As RectangleF
        Dim outline, locplspnt As System.Drawing.PointF
        Dim myfont As System.Drawing.Font
        sg1 = Graphics.FromImage(bmp)
        sg1.InterpolationMode = InterpolationMode.HighQualityBicubic
        sg1.SmoothingMode = SmoothingMode.AntiAlias
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        sg1.TranslateTransform(OffsetX, OffsetY)

        'pen and brush and font
        pn1 = New System.Drawing.Pen(colour, 2)         'arrow color
        myfont = New System.Drawing.Font("Arial", frm2DResults.FontSizePlots, FontStyle.Regular)        'text font
        sb1 = New SolidBrush(colour)                           'brush used for text
        blk = New System.Drawing.Pen(Color.Black, 3)                         'pen for "Super" load arrow
        blk.StartCap = Drawing2D.LineCap.ArrowAnchor                               'but only set startcap not endcap
        pn2 = New Pen(Color.Black, 2)
        pn2.StartCap = LineCap.ArrowAnchor

        'quick trick to get pixel size of a character
        hgt = myfont.GetHeight
        Dim loadfact As Double = gLoadFactor2D_All                             'get load factor once only instead of in loop
        Dim LArrowLen As Single = 20                                            'arrow length
        Dim LArrH1 As Single = 6                                                'arrow head offset
        Dim LArrH2 As Single = 6                                                'arrow head offset
        Dim LArrW1 As Single = 12
        Dim LArrW2 As Single = 12                                               'moment symbol size

        'cycle through the loads and draw them regardless of type
        For i = 1 To gcolMemberLoads.Count
            Dim myMemberLoad As CMemberLoad = CType(gcolMemberLoads.Item(i), CMemberLoad)
            x1 = CSng(gcolNodes.Item(myMemberLoad.startNi).X * Scalefactor)
            y1 = CSng(gcolNodes.Item(myMemberLoad.startNi).Y * Scalefactor)
            x2 = CSng(gcolNodes.Item(myMemberLoad.endNi).X * Scalefactor)
            y2 = CSng(gcolNodes.Item(myMemberLoad.endNi).Y * Scalefactor)
            dx = x2 - x1
            dy = y2 - y1
            theTypeDir = myMemberLoad.G_L & myMemberLoad.X_Y           'name of load type and direction
            meml = gcolMembers.Item(myMemberLoad.Memberi).Length * Scalefactor
            a = CSng(myMemberLoad.Ls * Scalefactor / meml)
            b = CSng(myMemberLoad.l * Scalefactor / meml)
            theType = myMemberLoad.Description
            Select Case theType
                Case "P", "M"                                                             'lumped or moment
                    'reset the start points to the actual load point along the member
                    x1 += dx * a
                    y1 += dy * a
                    Select Case theTypeDir
                        Case "GX"                               'In user's direction
                            If myMemberLoad.val1 > 0 Then
                                sg1.DrawLine(pn1, x1 - LArrH1, -(y1 - LArrH2), x1, -y1)
                                sg1.DrawLine(pn1, x1 - LArrH1, -(y1 + LArrH2), x1, -y1)
                                sg1.DrawLine(pn1, x1, -y1, x1 - LArrowLen, -y1)

                                xtext = x1 - 2 * LArrH1
                                ytext = -y1
                            Else
                                sg1.DrawLine(pn1, x1 + LArrH1, -(y1 + LArrH2), x1, -y1)
                                sg1.DrawLine(pn1, x1 + LArrH1, -(y1 - LArrH2), x1, -y1)
                                sg1.DrawLine(pn1, x1, -y1, x1 + LArrowLen, -y1)
                                xtext = x1 + LArrowLen
                                ytext = -y1
                            End If
                        Case "GY"                               'In user's direction
                            If myMemberLoad.val1 > 0 Then
                                sg1.DrawLine(pn1, x1 - LArrH1, -(y1 - LArrH2), x1, -y1)
                                sg1.DrawLine(pn1, x1, -y1, x1 + LArrH1, -(y1 - LArrH2))
                                sg1.DrawLine(pn1, x1, -y1, x1, -(y1 - LArrowLen))
                                xtext = x1
                                ytext = -(y1 - LArrowLen)
                            Else
                                sg1.DrawLine(pn1, x1 - LArrH1, -(y1 + LArrH2), x1, -y1)
                                sg1.DrawLine(pn1, x1, -y1, x1 + LArrH1, -(y1 + LArrH2))
                                sg1.DrawLine(pn1, x1, -y1, x1, -(y1 + LArrowLen))
                                xtext = x1
                                ytext = -(y1 + LArrowLen + hgt)
                            End If
                        Case "LX"                               'In principal direction - along the member
                            Dim lgarrowx As Single = CSng(LArrowLen * dx / meml)                  'arrow components along the member
                            Dim lgarrowy As Single = CSng(LArrowLen * dy / meml)
                            If myMemberLoad.val1 > 0 Then
                                sg1.DrawLine(blk, x1, -y1, x1 - lgarrowx, -(y1 - lgarrowy))
                                xtext = x1 - lgarrowx
                                ytext = -(y1 - lgarrowy)
                            Else
                                sg1.DrawLine(blk, x1, -y1, x1 + lgarrowx, -(y1 + lgarrowy))
                                xtext = x1 + lgarrowx
                                ytext = -(y1 + lgarrowy)
                            End If
                        Case "LY"                               'In principal direction
                            Dim lgarrowx As Single = CSng(LArrowLen * dy / meml)                  'arrow rotated 90 deg from the member
                            Dim lgarrowy As Single = CSng(LArrowLen * dx / meml)
                            If myMemberLoad.val1 > 0 Then
                                sg1.DrawLine(blk, x1, -y1, x1 + lgarrowx, -(y1 - lgarrowy))
                                xtext = x1 + lgarrowx
                                ytext = -(y1 - lgarrowy)
                            Else
                                sg1.DrawLine(blk, x1, -y1, x1 - lgarrowx, -(y1 + lgarrowy))
                                xtext = x1 - lgarrowx
                                ytext = -(y1 + lgarrowy)
                            End If
                        Case "GZ"                               'Moment
                            ellipseRect.X = x1 - 1 * LArrW1
                            ellipseRect.Y = -(y1 - LArrW1 / 2)
                            ellipseRect.Width = 1 * LArrW1
                            ellipseRect.Height = 1 * LArrW1
                            If myMemberLoad.val1 > 0 Then
                                sg1.DrawArc(pn2, ellipseRect, 90, 275)                'trace ellipse counterclockwise
                            Else
                                sg1.DrawArc(pn2, ellipseRect, 90, -275)                'trace ellipse clockwise
                            End If

                            xtext = x1
                            ytext = -y1
                        Case Else
                            MsgBox("fall through 'plotmemberloads")
                    End Select
                    If ShowValues Then                      'write the number on the drawing
                        Dim outerstate As Drawing2D.GraphicsState = sg1.Save
                        RotateAround(sg1, CSng(xtext + OffsetX), CSng(OffsetY + ytext), frm2DResults.RotatedTextAngleMemberLoads)
                        sg1.DrawString(Format(loadfact * myMemberLoad.val1, "0.00"), myfont, sb1, xtext, ytext)
                        sg1.Restore(outerstate)
                    End If
                Case "T", "U"                                                             'distributed load
                    x1 += dx * a
                    y1 += dy * a
                    x2 = x1 + dx * (b - a)
                    y2 = y1 + dy * (b - a)

                    'distributed has arrows
                    Select Case theTypeDir
                        Case "GX"                               'In user's direction
                            sg1.DrawLine(pn1, x1 - LArrH1, -y1, x2 - LArrH1, -y2)                                   'draw a straight line - not exactly proper but oh well
                            If myMemberLoad.val1 >= 0 And myMemberLoad.val2 >= 0 Then       'positive for both ends
                                SignM = 1
                            Else
                                SignM = -1
                            End If
                            For k = 0 To 3                                                    'draw 4 arrows
                                ellipseRect.X = x1 - LArrH1 + k * (x2 - x1) / 3
                                ellipseRect.Y = y1 + k * (y2 - y1) / 3
                                sg1.DrawLine(blk, ellipseRect.X, -ellipseRect.Y, ellipseRect.X - SignM * LArrowLen, -ellipseRect.Y)
                            Next
                            xtext = x1
                            ytext = -ellipseRect.Y
                        Case "GY"                               'In User's direction
                            sg1.DrawLine(pn1, x1, -(y1 + LArrH2), x2, -(y2 + LArrH2))
                            If myMemberLoad.val1 >= 0 And myMemberLoad.val2 >= 0 Then       'UP for both ends
                                SignM = 1
                            Else
                                SignM = -1
                            End If
                            For k = 0 To 3                                                    'draw 4 arrows
                                ellipseRect.X = x1 + k * (x2 - x1) / 3
                                ellipseRect.Y = y1 + LArrH2 + k * (y2 - y1) / 3
                                sg1.DrawLine(blk, ellipseRect.X, -ellipseRect.Y, ellipseRect.X, -(ellipseRect.Y - SignM * LArrowLen))
                            Next
                            xtext = x1
                            If SignM = 1 Then
                                ytext = -(ellipseRect.Y - SignM * LArrowLen)
                            Else
                                ytext = -(ellipseRect.Y - SignM * LArrowLen - hgt)
                            End If
                        Case "LX"                               'In principal direction - along the member
                            Dim lgarrowx As Single = CSng(LArrowLen * dy / meml)                       'offset of the load line from the member
                            Dim lgarrowy As Single = CSng(LArrowLen * dx / meml)
                            'calc coordinates
                            ellipseRect.X = x1 - 1 * lgarrowx
                            ellipseRect.Y = y1 + 1 * lgarrowy
                            locplspnt.X = x2 - 1 * lgarrowx
                            locplspnt.Y = y2 + 1 * lgarrowy
                            If myMemberLoad.val1 >= 0 And myMemberLoad.val2 >= 0 Then
                                sg1.DrawLine(pn1, ellipseRect.X, -ellipseRect.Y, ellipseRect.X + lgarrowy, -(ellipseRect.Y + lgarrowx))                   'Show the anchor on left
                                For k = 1 To 3                                                    'draw 3 arrows
                                    outline.X = ellipseRect.X + k * (locplspnt.X - ellipseRect.X) / 3
                                    outline.Y = ellipseRect.Y + k * (locplspnt.Y - ellipseRect.Y) / 3
                                    sg1.DrawLine(blk, outline.X, -outline.Y, outline.X - lgarrowy, -(outline.Y - lgarrowx))
                                Next
                            Else
                                sg1.DrawLine(blk, ellipseRect.X, -ellipseRect.Y, ellipseRect.X + lgarrowy, -(ellipseRect.Y + lgarrowx))                   'Show the anchor on left
                                For k = 1 To 3                                                   'draw 3 arrows
                                    outline.X = ellipseRect.X + k * (locplspnt.X - ellipseRect.X) / 3
                                    outline.Y = ellipseRect.Y + k * (locplspnt.Y - ellipseRect.Y) / 3
                                    sg1.DrawLine(blk, outline.X, -outline.Y, outline.X - lgarrowy, -(outline.Y - lgarrowx))
                                Next
                            End If
                            xtext = outline.X : ytext = -outline.Y  'put the txt at the end
                        Case "LY"                               'In principal direction - 90 deg from the member
                            Dim lgarrowy As Single = CSng(LArrowLen * dx / meml)
                            Dim lgarrowx As Single = CSng(LArrowLen * dy / meml)
                            'calc coordinates
                            ellipseRect.Y = y1 + 1 * lgarrowy
                            ellipseRect.X = x1 - 1 * lgarrowx
                            locplspnt.Y = y2 + 1 * lgarrowy
                            locplspnt.X = x2 - 1 * lgarrowx
                            sg1.DrawLine(pn1, ellipseRect.X, -ellipseRect.Y, locplspnt.X, -locplspnt.Y)                   'Show the load line
                            If myMemberLoad.val1 >= 0 And myMemberLoad.val2 >= 0 Then       'positive for both ends
                                For k = 0 To 3                                                    'draw 4 arrows
                                    outline.X = ellipseRect.X + k * (locplspnt.X - ellipseRect.X) / 3
                                    outline.Y = ellipseRect.Y + k * (locplspnt.Y - ellipseRect.Y) / 3
                                    sg1.DrawLine(blk, outline.X, -outline.Y, outline.X + lgarrowx, -(outline.Y - lgarrowy))
                                Next
                                xtext = outline.X
                                ytext = -outline.Y
                            Else
                                For k = 0 To 3                                                    'draw 4 arrows
                                    outline.X = ellipseRect.X + k * (locplspnt.X - ellipseRect.X) / 3
                                    outline.Y = ellipseRect.Y + k * (locplspnt.Y - ellipseRect.Y) / 3
                                    sg1.DrawLine(blk, outline.X, -outline.Y, outline.X - lgarrowx, -(outline.Y + lgarrowy))
                                Next
                                xtext = outline.X
                                ytext = -outline.Y
                            End If
                        Case Else
                            MsgBox("fall through 'plotmemberloadsUT")
                    End Select
                    'then paste results into appropriate place for printing
                    If myMemberLoad.Description = "U" Then
                        If ShowValues Then                      'write the number on the drawing
                            Dim outerstate As Drawing2D.GraphicsState = sg1.Save
                            RotateAround(sg1, CSng(xtext + OffsetX), CSng(OffsetY + ytext), frm2DResults.RotatedTextAngleMemberLoads)
                            sg1.DrawString("w=" & Format(loadfact * myMemberLoad.val1, "0.00"), myfont, sb1, xtext, ytext)      'write text
                            sg1.Restore(outerstate)
                        End If
                    Else
                        If ShowValues Then                      'write the numbers on the drawing
                            Dim mystr As String = "w1=" & Format(loadfact * myMemberLoad.val1, "0.00") & ",w2=" & Format(loadfact * myMemberLoad.val2, "0.00")
                            Dim outerstate As Drawing2D.GraphicsState = sg1.Save
                            RotateAround(sg1, CSng(xtext + OffsetX), CSng(OffsetY + ytext), frm2DResults.RotatedTextAngleMemberLoads)
                            sg1.DrawString(mystr, myfont, sb1, xtext, ytext)
                            sg1.Restore(outerstate)
                        End If
                    End If
            End Select
        Next
    End Sub
    'the plot array values are drawn as a diagram along each member
    Public Sub PlotMemberForces(ByRef bmp As Bitmap, ByRef PlotArray(,) As Double, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal PlotWidth As Single, ByRef colour As Color)
        'draws the member force diagram given in PlotArray
        Dim i, j As Short          'counters
        Dim bottomx(), bottomy() As Single 'vertices of the diagram
        Dim topx(), topy() As Single 'points along the member
        Dim maxMain As Double, npts As Double   'max value used for entire loadset scaling plots, step length along the member
        Dim x1, x2, y1, y2, xp, yp As Single
        Dim L, deltax, deltay As Double
        Dim sb1 As SolidBrush
        Dim sg1 As Graphics
        Dim myfont As System.Drawing.Font
        sg1 = Graphics.FromImage(bmp)
        sg1.InterpolationMode = InterpolationMode.HighQualityBicubic
        sg1.SmoothingMode = SmoothingMode.AntiAlias
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        sg1.TranslateTransform(OffsetX, OffsetY)

        'set up for drawing - create font
        Dim pn1 As System.Drawing.Pen
        pn1 = New System.Drawing.Pen(colour, 0)
        myfont = New System.Drawing.Font("Arial", frm2DResults.FontSizePlots, FontStyle.Regular)        'text font
        sb1 = New SolidBrush(colour)
        'quick trick to get pixel size of a character
        Dim ht As Single = myfont.GetHeight

        'get the vertices for the set of lines based on Scalefactor
        For i = 1 To gcolMembers.Count
            x1 = CSng(gcolMembers.Item(i).startNX * Scalefactor)
            y1 = CSng(-gcolMembers.Item(i).startNY * Scalefactor)
            x2 = CSng(gcolMembers.Item(i).endNX * Scalefactor)
            y2 = CSng(-gcolMembers.Item(i).endNY * Scalefactor)
            On Error Resume Next                                'just skip ones that aren't defined
        Next

        'get the maximum absolute value for all the members - used to normalize the plots
        maxMain = 0
        For i = 1 To gcolMembers.Count
            For j = 0 To g2DNpts
                If Math.Abs(PlotArray(i, j)) > maxMain Then maxMain = Math.Abs(PlotArray(i, j))
            Next
        Next
        Dim normFact As Double
        If maxMain > 0 Then
            normFact = 0.05 * PlotWidth / maxMain                                         'largest value is 5% of the plot width
        Else
            normFact = 0
        End If

        For i = 1 To gcolMembers.Count
            'Need to dimension the arrays with appropriate size
            ReDim topx(g2DNpts), topy(g2DNpts)
            ReDim bottomx(g2DNpts), bottomy(g2DNpts)
            x1 = CSng(gcolMembers.Item(i).startNX * Scalefactor)
            y1 = CSng(gcolMembers.Item(i).startNY * Scalefactor)
            x2 = CSng(gcolMembers.Item(i).endNX * Scalefactor)
            y2 = CSng(gcolMembers.Item(i).endNY * Scalefactor)
            deltax = x2 - x1                                        'amount to step in x direction
            deltay = y2 - y1                                        'amount to step in y direction
            L = gcolMembers.Item(i).Length * Scalefactor                                      'length of member 
            npts = L / g2DNpts                          'controls the size of each step
            On Error Resume Next        'just skip ones that aren't defined
            For j = 0 To g2DNpts
                topx(j) = CSng(x1 + deltax * j * npts / L)
                topy(j) = CSng(y1 + deltay * j * npts / L)
                'get the diagram points offset perpendicular to the member
                bottomx(j) = CSng(topx(j) - normFact * PlotArray(i, j) * deltay / L)
                bottomy(j) = CSng(topy(j) + normFact * PlotArray(i, j) * deltax / L)
                sg1.DrawLine(pn1, topx(j), -topy(j), bottomx(j), -bottomy(j))
                'Add text if desired
                If ShowValues Then
                    If j = 0 Or j = g2DNpts Then
                        Dim outerstate As Drawing2D.GraphicsState = sg1.Save
                        RotateAround(sg1, CSng(bottomx(j) + OffsetX), CSng(OffsetY - bottomy(j)), frm2DResults.RotatedTextAngleForces)
                        sg1.DrawString(Format(PlotArray(i, j), "0.0"), myfont, sb1, bottomx(j), -bottomy(j) + ht)      'write text
                        sg1.Restore(outerstate)
                    End If
                End If
                If j > 0 Then       'line segments to connect
                    sg1.DrawLine(pn1, bottomx(j - 1), -bottomy(j - 1), bottomx(j), -bottomy(j))
                End If

            Next

        Next
    End Sub
    Public Sub PlotDeflections(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal PlotWidth As Single)
        'Plot X and Y deflections in red using scalefactor to multiply normalized value to draw lines offset by scaled values normalized to node loc
        'get the max norm factor for the deflections
        Dim MaxDeflection As Double         'this is actual deflection
        Dim i As Short
        For i = 1 To gcolNodes.Count
            'get the max displacement if dx/dy bigger
            If Math.Abs(gDelta_X(i)) > MaxDeflection Then MaxDeflection = Math.Abs(gDelta_X(i))
            If Math.Abs(gDelta_Y(i)) > MaxDeflection Then MaxDeflection = Math.Abs(gDelta_Y(i))
        Next
        'If the maximum deflection is zero, then just set NormalizeFactor to 0, else ...
        Dim NormalizeFactor As Double
        If MaxDeflection = 0 Then       'don't divide - set to 0 normalize factor
            NormalizeFactor = 0
        Else
            NormalizeFactor = 0.05 * PlotWidth / MaxDeflection
        End If
        Dim pn1 As Pen
        Dim sb1 As SolidBrush
        Dim sg1 As Graphics
        Dim myfont As Font


        'set up for drawing - create font
        sg1 = Graphics.FromImage(bmp)
        sg1.InterpolationMode = InterpolationMode.HighQualityBicubic
        sg1.SmoothingMode = SmoothingMode.AntiAlias
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        sg1.TranslateTransform(OffsetX, OffsetY)
        pn1 = New Pen(Color.Black, 1)
        'draw each line using the two node endpoints normalized by actual scale offset by NormalizeFactor 
        Dim UndeformedX, UndeformedY, DeformedX, DeformedY, ht As Single                 ' member end coordinates
        'get the height of the text characters
        myfont = New Font("Arial", frm2DResults.FontSizePlots, FontStyle.Regular)
        sb1 = New SolidBrush(Color.Black)
        ht = myfont.GetHeight()

        For i = 1 To gcolMembers.Count
            UndeformedX = CSng(gcolMembers.Item(i).startNX * Scalefactor + NormalizeFactor * gDelta_X(gcolMembers.Item(i).startNi))
            UndeformedY = CSng(gcolMembers.Item(i).startNY * Scalefactor + NormalizeFactor * gDelta_Y(gcolMembers.Item(i).startNi))
            DeformedX = CSng(gcolMembers.Item(i).endNX * Scalefactor + NormalizeFactor * gDelta_X(gcolMembers.Item(i).endNi))
            DeformedY = CSng(gcolMembers.Item(i).endNY * Scalefactor + NormalizeFactor * gDelta_Y(gcolMembers.Item(i).endNi))
            sg1.DrawLine(Pens.Red, UndeformedX, -UndeformedY, DeformedX, -DeformedY)
        Next
        'if show results then print the x-y deflection values at each node
        If ShowValues Then
            Dim xlock, yloc As Single
            For i = 1 To gcolNodes.Count
                xlock = CSng(gcolNodes.Item(i).X * Scalefactor + NormalizeFactor * gDelta_X(i))
                yloc = CSng(gcolNodes.Item(i).Y * Scalefactor + NormalizeFactor * gDelta_Y(i))
                If gDelta_X(i) > 1000 Or gDelta_X(i) < 1 / 1000 Then
                    sg1.DrawString("x " & Format(gDelta_X(i), "0.000e00"), myfont, sb1, xlock, -yloc)
                Else
                    sg1.DrawString("x " & Format(gDelta_X(i), "0.000"), myfont, sb1, xlock, -yloc)
                End If
                If gDelta_Y(i) > 1000 Or gDelta_Y(i) < 1 / 1000 Then
                    sg1.DrawString("y " & Format(gDelta_Y(i), "0.000e00"), myfont, sb1, xlock, -yloc - ht)      'write text
                Else
                    sg1.DrawString("y " & Format(gDelta_Y(i), "0.000"), myfont, sb1, xlock, -yloc - ht)      'write text
                End If
            Next
        End If
    End Sub
    Public Sub PlotSupports(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByRef colour As Color)
        'sub to draw supports as necessary at any location in image, "ShowValues" to also plot the reactions
        Dim ellipseRect As RectangleF
        Dim blackbrush As Brush
        Dim redbrush As Brush
        Dim blackpen As Pen
        Dim myfont2 As System.Drawing.Font
        Dim sg1 As Graphics
        Dim points() As System.Drawing.PointF                                   'corners of a filled triangle
        Dim i As Short                                                          ' index, temp i variable
        Dim thecns As CSupport
        Dim thecn As CNode
        Dim sx, sy, ex, ey As Integer                                           'pixel [int] coordinates on screen
        Dim sx2, sy2, ex2, ey2 As Integer
        Dim sx3, sy3, ex3, ey3 As Integer
        Dim lh As Single                                       'font height in world coordinates
        Dim sz As Single = 7                                                    'character size for generating supports
        'Parameters used to draw supports
        Dim dx As Single                   'base distance step
        Dim dy As Single                   '   square
        Dim supportsize As Single                   'size of triangle support

        'initial setup
        sg1 = Graphics.FromImage(bmp)
        sg1.InterpolationMode = InterpolationMode.HighQualityBicubic
        sg1.SmoothingMode = SmoothingMode.AntiAlias
        sg1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        sg1.TranslateTransform(OffsetX, OffsetY)
        myfont2 = New System.Drawing.Font("Arial", frm2DResults.FontSizePlots, FontStyle.Regular)   'text font
        blackpen = Pens.Black                                    'drawing	pen
        blackbrush = Brushes.Black
        redbrush = Brushes.Red                                    'brush	for text color stuff
        lh = myfont2.GetHeight()                                    'font height in world coordinates
        'Parameters used to draw supports
        supportsize = 7                                            'base number used to draw symbols based on 7 point font
        dx = supportsize                                          'base distance step - square
        dy = dx

        For i = 1 To gcolAllSupports.Count
            thecns = CType(gcolAllSupports.Item(i), CSupport)
            thecn = CType(gcolNodes.Item(CStr(thecns.node)), CNode)
            sx = CInt(thecn.X * Scalefactor)
            sy = CInt(-thecn.Y * Scalefactor)

            'draw various supports with switch code
            Select Case thecns.Restraint
                Case (12)                           '012 standard pin
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - supportsize
                    points(1).Y = sy + 2 * supportsize
                    points(2).X = sx + supportsize
                    points(2).Y = sy + 2 * supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    sg1.FillPolygon(blackbrush, points)
                Case (2)                            '2 x roller
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - supportsize
                    points(1).Y = sy + 2 * supportsize
                    points(2).X = sx + supportsize
                    points(2).Y = sy + 2 * supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    sg1.FillPolygon(blackbrush, points)
                    'now the rollers
                    sg1.DrawEllipse(blackpen, sx - supportsize, sy + 2 * supportsize, supportsize, supportsize)
                    sg1.DrawEllipse(blackpen, CSng(sx), sy + 2 * supportsize, supportsize, supportsize)

                Case (1)                                                        '1 x roller
                    ReDim points(4)
                    'generate the points in the triangle 
                    points(0).X = CSng(sx)
                    points(0).Y = CSng(sy)
                    points(1).X = sx - 2 * supportsize
                    points(1).Y = sy + supportsize
                    points(2).X = sx - 2 * supportsize
                    points(2).Y = sy - supportsize
                    points(3).X = CSng(sx)
                    points(3).Y = CSng(sy)
                    'use graphics object to draw the triangle
                    sg1.FillPolygon(blackbrush, points)
                    sg1.DrawEllipse(blackpen, sx - 3 * supportsize, CSng(sy), supportsize, supportsize)
                    sg1.DrawEllipse(blackpen, sx - 3 * supportsize, sy - supportsize, supportsize, supportsize)
                Case (123)                                                      '123 x0 x FIXED , see 200 series for rotated
                    sg1.FillRectangle(blackbrush, sx - supportsize, sy, 2 * supportsize, supportsize)
                Case (23)                                                       '23-0
                    sg1.FillRectangle(blackbrush, sx - supportsize, sy, 2 * supportsize, supportsize)
                    sg1.DrawEllipse(blackpen, sx - supportsize, sy + supportsize, supportsize, supportsize)
                    sg1.DrawEllipse(blackpen, CSng(sx), sy + supportsize, supportsize, supportsize)
                Case (13)                                                       '0-3 0-fixed
                    sg1.FillRectangle(blackbrush, sx - supportsize, sy - supportsize, supportsize, 2 * supportsize)
                    sg1.DrawEllipse(blackpen, sx - 2 * supportsize, sy - supportsize, supportsize, supportsize)
                    sg1.DrawEllipse(blackpen, sx - 2 * supportsize, CSng(sy), supportsize, supportsize)
                Case (201)                                                      '201 fixed 6 segment flexspring
                    'create the zigzag of the spring
                    sx2 = CInt(sx - supportsize)
                    sy2 = CInt(sy + dy)
                    sx3 = CInt(sx - 2 * supportsize)
                    sy3 = CInt(sy - dy)
                    ex2 = CInt(sx - 3 * supportsize)
                    ey2 = CInt(sy + dy)
                    ex3 = CInt(sx - 4 * supportsize)
                    ey3 = CInt(sy - dy)
                    'draw the zigzag
                    sg1.DrawLine(blackpen, sx, sy, sx2, sy2)
                    sg1.DrawLine(blackpen, sx2, sy2, sx3, sy3)
                    sg1.DrawLine(blackpen, sx3, sy3, ex2, ey2)
                    sg1.DrawLine(blackpen, ex2, ey2, ex3, ey3)

                Case (202)                                                      '202 x flex spring
                    sx2 = CInt(sx - supportsize)                                    'zigzag goes down
                    sy2 = CInt(sy + dy)
                    sx3 = CInt(sx + supportsize)
                    sy3 = CInt(sy + 2 * dy)
                    ex2 = CInt(sx - supportsize)
                    ey2 = CInt(sy + 3 * dy)
                    ex3 = CInt(sx + supportsize)
                    ey3 = CInt(sy + 4 * dy)
                    sg1.DrawLine(blackpen, sx, sy, sx2, sy2)
                    sg1.DrawLine(blackpen, sx2, sy2, sx3, sy3)
                    sg1.DrawLine(blackpen, sx3, sy3, ex2, ey2)
                    sg1.DrawLine(blackpen, ex2, ey2, ex3, ey3)

                Case (203)                                                      '203 Generalized spring with height of 3X
                    ellipseRect.Width = 3 * supportsize
                    ellipseRect.Height = ellipseRect.Width
                    ellipseRect.X = sx - ellipseRect.Width / 2          'allow spring constant to print out too
                    ellipseRect.Y = sy - ellipseRect.Width / 2          'height is 3X
                    sg1.DrawEllipse(blackpen, ellipseRect)
                    sg1.DrawString("    kz", myfont2, redbrush, CSng(sx), CSng(sy))
                Case Else
                    MsgBox("No supports, sub PlotSupports")
            End Select
        Next
        'plot the reactions if desired
        If ShowValues Then
            For Each thecns In gcolSupportReactions
                'For each support reaction ...
                'Locate x,y coordinates
                thecn = CType(gcolNodes.Item(CStr(thecns.node)), CNode)
                sx = CInt((thecn.X * Scalefactor + 5))
                sy = CInt(-thecn.Y * Scalefactor)
                'Print the x, y, and z reactions
                sg1.DrawString(" x " & Format(thecns.FX, "0.0"), myfont2, redbrush, CSng(sx), CSng(sy))            'write text
                sg1.DrawString(" y " & Format(thecns.FY, "0.0"), myfont2, redbrush, CSng(sx), CSng(sy + lh))      'write text
                sg1.DrawString(" mz " & Format(thecns.MZ, "0.0"), myfont2, redbrush, CSng(sx), CSng(sy + 2 * lh))      'write text
            Next
        End If
    End Sub
#End Region
#Region "Frame get plotting scale"
    'Get the scale for a 2D plot given a total width and a border ratio
    Public Sub GetFramePlottingScale(ByVal TotalWidth As Single, ByVal BorderRatio As Single, ByRef PlotScale As Single, ByRef Xoffpx As Single, ByRef Yoffpx As Single)
        Dim i As Short
        Dim xmin, xmax, ymin, ymax, w, h, dx, dy As Double
        Dim myn As CNode        'used to cycle nodes
        'First - pick up the positions of the extreme nodes

        myn = CType(gcolNodes.Item(1), CNode)
        xmin = myn.X
        xmax = myn.X
        ymin = myn.Y
        ymax = myn.Y
        For i = 2 To gcolNodes.Count
            myn = CType(gcolNodes.Item(i), CNode)
            xmin = System.Math.Min(xmin, myn.X)
            xmax = System.Math.Max(xmax, myn.X)
            ymin = System.Math.Min(ymin, myn.Y)
            ymax = System.Math.Max(ymax, myn.Y)
        Next i
        w = xmax - xmin
        h = ymax - ymin
        dx = xmin + w / 2
        dy = ymin + h / 2

        'set the plot scale so the larger extent fits inside the border
        PlotScale = CSng(TotalWidth * (1 - (2 * BorderRatio)) / System.Math.Max(w, h))
        Xoffpx = TotalWidth / 2 - dx * PlotScale
        Yoffpx = TotalWidth / 2 + dy * PlotScale

    End Sub
    'Version using a given array of node coordinates
    Public Sub GetFramePlottingScale(ByVal TotalWidth As Single, ByVal BorderRatio As Single, ByVal XYarray(,) As Double, ByRef PlotScale As Single, ByRef Xoffpx As Single, ByRef Yoffpx As Single)
        'alt version uses different node array besides the model nodes
        Dim i As Short
        Dim xmin, xmax, ymin, ymax, w, h, dx, dy As Double
        'First - pick up the positions of the extreme nodes
        xmin = XYarray(1, 1)
        xmax = XYarray(1, 1)
        ymin = XYarray(1, 2)
        ymax = XYarray(1, 2)
        For i = 2 To XYarray.GetUpperBound(0)
            xmin = System.Math.Min(xmin, XYarray(i, 1))
            xmax = System.Math.Max(xmax, XYarray(i, 1))
            ymin = System.Math.Min(ymin, XYarray(i, 2))
            ymax = System.Math.Max(ymax, XYarray(i, 2))
        Next
        w = xmax - xmin
        h = ymax - ymin
        dx = xmin + w / 2
        dy = ymin + h / 2

        'set the plot scale so the larger extent fits inside the border
        PlotScale = CSng(TotalWidth * (1 - (2 * BorderRatio)) / System.Math.Max(w, h))
        Xoffpx = TotalWidth / 2 - dx * PlotScale
        Yoffpx = TotalWidth / 2 + dy * PlotScale
    End Sub
    Public Sub GetFramePlottingScale(ByVal TotalWidth As Single, ByVal PlotR As RectangleF, ByRef PlotScale As Single, ByRef Xoffpx As Single, ByRef Yoffpx As Single)
        'scale for an object placed in the given rectangle - uses corners not border ratio
        Dim xc, yc As Double                                     'center point
        Dim LargeR As RectangleF                                'square enclosing the rectangle about its center
        xc = PlotR.X + PlotR.Width / 2
        yc = PlotR.Y - PlotR.Height / 2

        LargeR.Width = Math.Max(PlotR.Width, PlotR.Height)
        LargeR.Height = LargeR.Width
        LargeR.X = CSng(xc - LargeR.Width / 2)
        LargeR.Y = CSng(yc + LargeR.Height / 2)
        PlotScale = CSng(0.8 * TotalWidth / LargeR.Width)               'keep it kind of short - set this for margins at top and bottom
        Xoffpx = -LargeR.X * PlotScale
        Yoffpx = LargeR.Y * PlotScale
    End Sub
    Private Sub GetPlottingScale(ByVal TotalWidth As Single, ByVal BorderRatio As Single, ByVal IncludeOrigin As Boolean, ByRef PlotScale As Single, ByRef Xoffpx As Single, ByRef Yoffpx As Single)
        'get scale from existing extent of structure, optionally including the origin
        Dim i As Short
        Dim xmin, xmax, ymin, ymax, w, h, dx, dy As Double
        Dim myn As CNode        'used to cycle nodes
        'First - pick up the positions of the extreme nodes

        myn = CType(gcolNodes.Item(1), CNode)
        xmin = myn.X
        xmax = myn.X
        ymin = myn.Y
        ymax = myn.Y
        For i = 2 To gcolNodes.Count
            myn = CType(gcolNodes.Item(i), CNode)
            xmin = System.Math.Min(xmin, myn.X)
            xmax = System.Math.Max(xmax, myn.X)
            ymin = System.Math.Min(ymin, myn.Y)
            ymax = System.Math.Max(ymax, myn.Y)
        Next i
        If IncludeOrigin Then
            xmin = System.Math.Min(xmin, 0)
            xmax = System.Math.Max(xmax, 0)
            ymin = System.Math.Min(ymin, 0)
            ymax = System.Math.Max(ymax, 0)
        End If
        w = xmax - xmin
        h = ymax - ymin
        dx = xmin + w / 2
        dy = ymin + h / 2

        'set the plot scale so the larger extent fits inside the border
        PlotScale = CSng(TotalWidth * (1 - (2 * BorderRatio)) / System.Math.Max(w, h))
        Xoffpx = TotalWidth / 2 - dx * PlotScale
        Yoffpx = TotalWidth / 2 + dy * PlotScale
    End Sub
    Public Function GetFramePlottingScale(ByVal PlotWidth As Single) As Double
        'returns a scale based on the plot width of the plotted area
        Dim i As Short
        Dim xmin, xmax, ymin, ymax, w, h As Double
        Dim myn As CNode        'used to cycle nodes
        'First - pick up the positions of the extreme nodes

        myn = CType(gcolNodes.Item(1), CNode)
        xmin = myn.X
        xmax = myn.X
        ymin = myn.Y
        ymax = myn.Y
        For i = 2 To gcolNodes.Count
            myn = CType(gcolNodes.Item(i), CNode)
            xmin = System.Math.Min(xmin, myn.X)
            xmax = System.Math.Max(xmax, myn.X)
            ymin = System.Math.Min(ymin, myn.Y)
            ymax = System.Math.Max(ymax, myn.Y)
        Next i
        w = xmax - xmin
        h = ymax - ymin
        Return PlotWidth / Math.Max(w, h)
    End Function
#End Region
#Region "Frame Display Properties"
    'DISPLAY FRAMES display forms
    Public Sub DisplayNodeProperties(ByRef obj As System.Windows.Forms.ListBox)
        'using the given list box, print the relevant info
        Dim mynill As CNode
        Dim n As Short           'counter
        frmDisplay.Text = " Node properties"
        n = 0
        For Each mynill In gcolNodes
            n += 1
            obj.Items.Add(" user number " & vbTab & mynill.ID)
            obj.Items.Add(" internal number " & vbTab & n)
            obj.Items.Add(" X coord.    " & vbTab & Format(mynill.X, "0.000"))
            obj.Items.Add(" Y coord.    " & vbTab & Format(mynill.Y, "0.000"))
            obj.Items.Add(" ")

        Next
    End Sub
    Public Sub DisplayMemberProperties(ByRef obj As System.Windows.Forms.ListBox)
        'using the given list box, print the relevant info for each member
        Dim mymemb As CMember
        Dim mysection As cSectionProperties
        Dim user_index As CMember
        frmDisplay.Text = " Member properties"
        For Each mymemb In gcolMembers
            user_index = mymemb
            obj.Items.Add(" user number " & vbTab & mymemb.Number)
            obj.Items.Add(" Description " & vbTab & mymemb.ID)
            obj.Items.Add(" Start node.." & vbTab & mymemb.startN)
            obj.Items.Add(" End node ..." & vbTab & mymemb.endN)
            obj.Items.Add(" Start release." & vbTab & mymemb.startRelease)
            obj.Items.Add(" End release." & vbTab & mymemb.endRelease)
            mysection = mymemb.Section
            obj.Items.Add(" Area (CSA)  " & vbTab & mymemb.Area)
            obj.Items.Add(" I bending .." & vbTab & mymemb.Ibend)
            obj.Items.Add(" I x-x axis  .." & vbTab & mysection.Ixx)
            obj.Items.Add(" I y-y axis  .." & vbTab & mysection.Iyy)
            obj.Items.Add(" Z xx (elas) " & vbTab & mysection.Zxx)
            obj.Items.Add(" Z yy (elas) " & vbTab & mysection.Zyy)
            obj.Items.Add(" S xx (plas) " & vbTab & mysection.Sxx)
            obj.Items.Add(" S yy (plas) " & vbTab & mysection.Syy)
            obj.Items.Add(" r (x-x axis).." & vbTab & mysection.rxx)
            obj.Items.Add(" r (y-y axis).." & vbTab & mysection.ryy)
            obj.Items.Add(" J torsion..." & vbTab & user_index.J_Tor)
            obj.Items.Add(" I warping..." & vbTab & user_index.Iw)
            obj.Items.Add(" Memb length." & vbTab & mymemb.Length)
            obj.Items.Add(" Shape No. .." & vbTab & mymemb.Shape)
            obj.Items.Add(" bending axis" & vbTab & mymemb.axis)
            obj.Items.Add(" Depth/Dia .." & vbTab & mymemb.D)
            obj.Items.Add(" B flange  .." & vbTab & mymemb.Bf)
            obj.Items.Add(" T flange  .." & vbTab & mymemb.Tf)
            obj.Items.Add(" tweb/wall .." & vbTab & mymemb.tw)
            obj.Items.Add(" Lb (beam) .." & vbTab & Format(mymemb.Lb, "0.000"))
            obj.Items.Add(" Lx (column) " & vbTab & Format(mymemb.Lx, "0.000"))
            obj.Items.Add(" Ly (column) " & vbTab & Format(mymemb.Ly, "0.000"))
            obj.Items.Add(" Cb (AISC)..." & vbTab & mymemb.Cb)
            obj.Items.Add(" Cmx (col.).." & vbTab & mymemb.Cmx)
            obj.Items.Add(" Cmy (col.).." & vbTab & mymemb.Cmy)
            obj.Items.Add(" Out of plane Axial" & vbTab & mymemb.OutPlaneAxial)
            obj.Items.Add(" Out of plane Moment" & vbTab & mymemb.OutPlaneMoment)
            obj.Items.Add("  ")
            user_index = Nothing
        Next
    End Sub
    Public Sub DisplaySupportProperties(ByRef obj As System.Windows.Forms.ListBox)
        'using the given list box, print the relevant info for the supports
        Dim thensp As CSupport
        frmDisplay.Text = " Supports"

        'write out all of the supports
        obj.Items.Add(" ALL Supports ")
        For Each thensp In gcolAllSupports                  'cycle supports
            obj.Items.Add(" user number      " & vbTab & thensp.node)
            obj.Items.Add(" node (internal)  " & vbTab & thensp.nodei)
            obj.Items.Add(" description      " & vbTab & thensp.Description)
            obj.Items.Add(" restraint code   " & vbTab & thensp.Restraint)
            obj.Items.Add(" spring value     " & vbTab & thensp.KS)
            obj.Items.Add(" ")
        Next
        obj.Items.Add(" FIXED supports ")
        For Each thensp In gcolSupports                  'cycle supports
            obj.Items.Add(" user number      " & vbTab & thensp.node)
            obj.Items.Add(" node (internal)  " & vbTab & thensp.nodei)
            obj.Items.Add(" description      " & vbTab & thensp.Description)
            obj.Items.Add(" restraint code   " & vbTab & thensp.Restraint)
            obj.Items.Add(" spring value     " & vbTab & thensp.KS)
            obj.Items.Add(" reaction FX      " & vbTab & thensp.FX)
            obj.Items.Add(" reaction FY      " & vbTab & thensp.FY)
            obj.Items.Add(" reaction MZ      " & vbTab & thensp.MZ)
            obj.Items.Add(" ")
        Next
        obj.Items.Add(" SPRING supports ")
        For Each thensp In gcolSprings                  'cycle supports
            obj.Items.Add(" user number      " & vbTab & thensp.node)
            obj.Items.Add(" node (internal)  " & vbTab & thensp.nodei)
            obj.Items.Add(" description      " & vbTab & thensp.Description)
            obj.Items.Add(" restraint code   " & vbTab & thensp.Restraint)
            obj.Items.Add(" spring value     " & vbTab & thensp.KS)
            obj.Items.Add(" reaction FX      " & vbTab & thensp.FX)
            obj.Items.Add(" reaction FY      " & vbTab & thensp.FY)
            obj.Items.Add(" reaction MZ      " & vbTab & thensp.MZ)
            obj.Items.Add(" ")
        Next

    End Sub
#End Region

    'Set the captions of the structure forms to show the file name
    Public Sub SetFormCaptions(ByRef fname As String)
        Dim mydesc As String
        If fname = "" Then                          'program just loaded 
            mydesc = ""
        Else                                        'file has been selected
            mydesc = "   (" & fname & ")"
        End If
        frm2DStructure.Text = "2D Structure" & mydesc
        frm2DGeometry.Text = "2D Member Properties" & mydesc
    End Sub
    'save 2D structure (frames buildings - complete)
    Public Sub Save_2D_file(ByVal fname As String)
        'PURPOSE: write text file with current 2D data
        'INPUTS: file name
        'OUTPUTS: text file with structure, members, supports and loads

        'declarations
        Dim nodeid As String                    'scratch
        Dim i, user_index As Short                        'counters
        Dim fn As Short
        Dim cnl As cNodeLoad
        Dim ColList As Collection
        Dim Area, bendingI As Double                'temp variables for printing Ascii
        Dim node1, node2 As Short

        'update the form captions unless this is the scratch file
        If fname <> mod_2D_Main.gs_SaveDir & "tk_safe.dat" Then
            frm2DStructure.lblStructureFile_1.Text = fname
            mod2D.SetFormCaptions(fname)
        End If

        fn = FreeFile()
        FileOpen(fn, fname, OpenMode.Output)            'used for all files after first writeline
        PrintLine(fn, TAB(5), "Filename= " & mod_2D_Main.gs_StructureFile)                'print identifier
        PrintLine(fn)
        'self weight info
        PrintLine(fn, "SW", TAB(5), gAddSelfWeight, TAB(15), gMaterialDensity, TAB(30), gLoadFactor2D_SW, TAB(40), gLoadFactor2D_All)

        'node info
        PrintLine(fn, TAB(5), "Nodes", TAB(20), "|  x", TAB(40), "|  y")
        For user_index = 1 To gcolNodes.Count
            PrintLine(fn, TAB(5), gcolNodes.Item(user_index).ID, TAB(20), Format(gcolNodes.Item(user_index).X, "0.000"), TAB(40), Format(gcolNodes.Item(user_index).Y, "0.000"))
        Next
        PrintLine(fn)
        'member info - added additional required member data
        PrintLine(fn, TAB(5), "Members")
        Print(fn, TAB(5), "* No", TAB(10), "|start", TAB(16), "|end", TAB(20))
        Print(fn, "| s", TAB(23), "|e", TAB(30))
        PrintLine(fn, "|   Ix", TAB(45), "| area", TAB(60), "|Section ID")
        With gcolMembers
            For user_index = 1 To .Count
                Print(fn, TAB(1), .Item(user_index).Number, TAB(10), .Item(user_index).startN, TAB(16), .Item(user_index).endN, TAB(20))
                Print(fn, .Item(user_index).startRelease, TAB(23), .Item(user_index).endRelease, TAB(30))
                Area = CDbl(Format(CSng(.Item(user_index).Area), "00.000e+00"))
                bendingI = CDbl(Format(CSng(.Item(user_index).Ibend), "00.000e+00"))
                PrintLine(fn, bendingI, TAB(45), Area, TAB(60), Trim(.Item(user_index).ID))
                Print(fn, .Item(user_index).Shape, TAB(10), Format(.Item(user_index).D, "0.00000"))
                If .Item(user_index).Shape <> 2 Then
                    PrintLine(fn, TAB(20), Format(.Item(user_index).BF, "0.00000"), TAB(30), Format(.Item(user_index).Tf, "0.00000"), TAB(40), Format(.Item(user_index).tw, "0.00000"))
                Else
                    PrintLine(fn, TAB(20), Format(.Item(user_index).tw, "0.00000"), TAB(30), 0, TAB(40), 0) 'for 5950 T S C MC
                End If
                Print(fn, Format(.Item(user_index).Lb, "0.0000"), TAB(15), Format(.Item(user_index).Lx, "0.0000"), TAB(30))
                PrintLine(fn, Format(.Item(user_index).Ly, "0.0000"), TAB(45), CSng(.Item(user_index).OutPlaneAxial), TAB(60), CSng(.Item(user_index).OutPlaneMoment))
                'print out the CODE data on one line
                PrintLine(fn, .Item(user_index).Cb, TAB(20), .Item(user_index).Cmx, TAB(30), .Item(user_index).Cmy, TAB(40), .Item(user_index).Fy, TAB(50), .Item(user_index).axis, TAB(60), .Item(user_index).Section.Units)
                'print out new stuff too
                PrintLine(fn, .Item(user_index).mLT5950, TAB(20), .Item(user_index).mx5950, TAB(30), .Item(user_index).my5950, TAB(40), .Item(user_index).myx5950, TAB(50), .Item(user_index).EC3_C1, TAB(60), .Item(user_index).EC3_kLTB)
                Print(fn, CSng(.Item(user_index).Ix), TAB(15), CSng(.Item(user_index).Iy), TAB(30))
                Print(fn, CSng(.Item(user_index).Zx), TAB(45), CSng(.Item(user_index).Zy), TAB(60))
                PrintLine(fn, CSng(.Item(user_index).Sx), TAB(75), CSng(.Item(user_index).sy))
                Print(fn, CSng(.Item(user_index).rx), TAB(15), CSng(.Item(user_index).ry), TAB(30))
                PrintLine(fn, CSng(.Item(user_index).rt), TAB(45), CSng(.Item(user_index).J_Tor), TAB(60), CSng(.Item(user_index).Iw))
            Next
        End With
        PrintLine(fn)
        PrintLine(fn, TAB(5), "Youngs Modulus ")
        PrintLine(fn, TAB(5), gE_Young)
        PrintLine(fn)
        PrintLine(fn, TAB(5), "Supports")
        PrintLine(fn, TAB(5), "* n", TAB(10), "| code", TAB(20), "|suppressions", TAB(35), "|spring stiffness")
        With gcolSupports                                             'nodal displacement fixities *
            For i = 1 To .Count                                         'going through support structures	
                PrintLine(fn, .Item(i).node, TAB(10), .Item(i).Restraint, TAB(20), .Item(i).Description)
            Next
        End With
        With gcolSprings
            For i = 1 To .Count
                PrintLine(fn, .Item(i).node, TAB(10), .Item(i).Restraint, TAB(20), .Item(i).Description, TAB(35), .Item(i).KS)
            Next
        End With
        PrintLine(fn)
        PrintLine(fn, TAB(5), "Node loads")
        PrintLine(fn, TAB(5), "* node", TAB(15), "|Load")
        For i = 1 To gcolNodeLoads.Count
            cnl = CType(gcolNodeLoads.Item(i), cNodeLoad)
            Print(fn, TAB(5), cnl.NodeID, TAB(15))
            Select Case cnl.Direction
                Case 1                  'X direction
                    Print(fn, "FX", TAB(20))
                Case 2                  'Y direction
                    Print(fn, "FY", TAB(20))
                Case 3                  'Z direction
                    Print(fn, "MZ", TAB(20))
            End Select
            PrintLine(fn, gcolNodeLoads.Item(i).Load)
        Next
        PrintLine(fn)
        PrintLine(fn, TAB(5), "Member loads")
        Print(fn, TAB(5), "* memb", TAB(12), "|type", TAB(18), "|axes", TAB(25), "|P,M,w1", TAB(35))
        PrintLine(fn, "|a", TAB(45), "|w2", TAB(55), "|b")
        'print the member load list
        For i = 1 To gcolMemberLoads.Count
            Print(fn, TAB(2), gcolMemberLoads.Item(i).Member, TAB(12), gcolMemberLoads.Item(i).Description, TAB(18))
            Print(fn, gcolMemberLoads.Item(i).G_L & gcolMemberLoads.Item(i).X_Y, TAB(25))
            Print(fn, gcolMemberLoads.Item(i).val1, TAB(35), Format(gcolMemberLoads.Item(i).Ls, "0.000"), TAB(45))
            PrintLine(fn, gcolMemberLoads.Item(i).val2, TAB(55), Format(gcolMemberLoads.Item(i).l, "0.000"))
        Next
        FileClose(fn)
    End Sub


End Module
