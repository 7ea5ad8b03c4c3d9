''' <summary>
''' Keeps a 2D frame model in module-wide collections and arrays, and draws it onto bitmaps and
''' printed pages, lists it in list boxes and writes it to a text file. Most drawing routines use
''' one coordinate rule: model X and Y are multiplied by a scale factor, Y is negated because screen
''' Y grows downward, and a translate transform by pixel offsets places the model origin. PlotFrame
''' or DrawFrameBMP create a base bitmap, and the overlay routines take a bitmap ByRef and open
''' their own Graphics on it, so each layer draws over the ones before it. The GetFramePlottingScale
''' overloads derive a scale and offsets from the node bounding box, and they must be passed to
''' every layer for the layers to line up. Result arrays such as gDelta_X and the force plot arrays
''' are read by node or member position, so they must be filled and sized before drawing.
''' </summary>
Module mod2D

    ''' <summary>
    ''' Nodes are read both by 1-based position and by a string key built as CStr(CInt(node)) in the
    ''' support routines, so those lookups only work if each node was added under that key.
    ''' </summary>
    Public gcolNodes As Collection = New Collection
    ''' <summary>
    ''' Each item is read as a cNode load whose Direction code selects the symbol: 1, 2 and 3 are
    ''' written to file as FX, FY and MZ.
    ''' </summary>
    Public gcolNodeLoads As Collection = New Collection

    ''' <summary>
    ''' Members are read by 1-based position; PlotMemberForces uses the same position as the first
    ''' index of its plot array, so member order and array rows must agree.
    ''' </summary>
    Public gcolMembers As Collection = New Collection
    Public gcolMemberLoads As Collection = New Collection

    ''' <summary>
    ''' Every support drawn by the support routines comes from this collection, while the save
    ''' routine writes only gcolSupports and gcolSprings, so supports must be kept in both places.
    ''' </summary>
    Public gcolAllSupports As Collection = New Collection
    Public gcolSupports As Collection = New Collection
    Public gcolSprings As Collection = New Collection
    ''' <summary>
    ''' Items are read as CSupport for their node, FX, FY and MZ when reaction labels are drawn.
    ''' </summary>
    Public gcolSupportReactions As Collection = New Collection
    ''' <summary>
    ''' Written by Save_2D_file as one Level and Velocity line per item.
    ''' </summary>
    Public gcolCurrentDataSets As Collection = New Collection
    ''' <summary>
    ''' Written by Save_2D_file as Level and Thickness, with Thickness divided by 1000 on the way
    ''' out.
    ''' </summary>
    Public gcolGrowthDataSets As Collection = New Collection

    ''' <summary>
    ''' SurfaceProfile is drawn by PlotWaveProfile and six fields are written by Save_2D_file, so
    ''' this must be assigned before either runs.
    ''' </summary>
    Public gWaveData As cWaveData
    ''' <summary>
    ''' FactorD1 and FactorW are written on the LRFD Factors line of the saved file.
    ''' </summary>
    Public gLRDF_LoadFactors As cApiLrfdLoadFactors
    ''' <summary>
    ''' Written as the first value on the SW line of the saved file.
    ''' </summary>
    Public gAddSelfWeight As Boolean
    Public gAddBuoyancy As Boolean
    Public gSelfWeightValue As Double
    Public gBuoyancyValue As Double


    ' selfweight, buoyancy and wave loads
    Public gcolSelfWeightLoads As Collection = New Collection
    Public gcolBuoyancyLoads As Collection = New Collection
    Public gcolTorreZas As Collection = New Collection

    ''' <summary>
    ''' Integer density values that fit in Short, whose largest value is 32767.
    ''' </summary>
    Public Const density_Fe As Short = 7850
    Public Const density_Al As Short = 2750
    Public Const density_sea As Short = 1025
    Public Const gGravity As Double = 9.807

    Public gOP_Load() As Double 'Pipe Pressure
    Public gMax_NLD As Short        'Max member load definitions
   
    ''' <summary>
    ''' Result arrays indexed from 1 by member or node; the plot arrays below are shaped (member,
    ''' point) with points running 0 to g2DNpts, the form PlotMemberForces expects.
    ''' </summary>
    Public gElemForces(,) As Double     'Member Forces Array
    Public gReact_2D(,) As Double       'Reaction Array
    Public gReact_Spr(,) As Double      'Spring Reaction Array
    Public gAxial(,) As Double          'Axial Forces
    Public gShearF(,) As Double         'Shear Forces
    Public gBendM(,) As Double          'Bending Moments
    Public gAxial_plot(,) As Double     'Axial Forces
    Public gShearF_plot(,) As Double    'Shear Forces
    Public gBendM_plot(,) As Double     'Bending Moments
    ''' <summary>
    ''' Number of intervals along each member; a diagram has g2DNpts + 1 points, and
    ''' PlotMemberForces divides by this count, so it must be at least 1.
    ''' </summary>
    Public g2DNpts As Short              'no. of plot points for curves

    ''' <summary>
    ''' Indexed by node position 1 to gcolNodes.Count and by the startNi and endNi values of
    ''' members, so the upper bound must reach the node count.
    ''' </summary>
    Public gDelta_X() As Double               'Deflection
    Public gDelta_Y() As Double               'Deflection
    Public gDelta_RZ() As Double               'Rotations

    Public gMaterialDensity As Single        'Buoyancy force calc
    Public gLoadFactor2D_SW As Single        'selfweight load factor
    Public gStructureWeight As Single
    ''' <summary>
    ''' Multiplies every load value shown by PlotNodeLoads and PlotMemberLoads; the drawn symbols
    ''' themselves have fixed sizes, so only the labels change with it.
    ''' </summary>
    Public gLoadFactor2D_All As Single       'load factor for 2D
    ''' <summary>
    ''' Written under the Youngs Modulus heading of the saved file.
    ''' </summary>
    Public gE_Young As Double                'Young's Modulus
    Public gMaxCodeIR(,) As Double

    ''' <summary>
    ''' Creates a white bitmap of wid by hgt, moves the origin by the offsets, then draws node
    ''' circles, member lines, optional number labels and optional supports. Supports are drawn
    ''' through DrawSupport on the same Graphics, so they share the translation. The bitmap is
    ''' returned to the caller, who owns and must dispose it.
    ''' </summary>
    Public Function DrawFrameBMP(ByVal wid As Integer, ByVal hgt As Integer, ByVal scalefactor As Double, ByVal OffsetX As Double, ByVal OffsetY As Double, Optional ByVal PlotNodeNumbers As Boolean = False, Optional ByVal PlotMemberNumbers As Boolean = False, Optional ByVal PlotSupports As Boolean = False, Optional ByVal PlotReactions As Boolean = False) As Bitmap

        ' Premultiplied ARGB is the pixel format GDI+ draws into fastest.
        Dim bmp As Bitmap = New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.Clear(Color.White)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' A zero-width pen always draws one device pixel wide, whatever the transform.
        Dim penmember As Pen = New Pen(Color.Black, 0)
        Dim Nodepen As Pen = New Pen(Color.Red, 1)
        Dim Nodefont As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim NodeBrush As SolidBrush = New SolidBrush(Color.Red)
        Dim memberBrush As SolidBrush = New SolidBrush(Color.Black)

        ' Every later draw call, including those in DrawSupport, is shifted by this translation.
        gr.TranslateTransform(OffsetX, OffsetY)

        Dim r As RectangleF

        For Each Nd As cNode In gcolNodes
            r.Width = 10
            r.Height = r.Width
            ' Example: node (2, 3) with scale 50 gives centre (100, -150) before translation, so
            ' the 10-pixel box starts at (95, -155); negating Y puts higher nodes nearer the top.
            r.X = Nd.X * scalefactor - r.Width / 2
            r.Y = (-Nd.Y) * scalefactor - r.Width / 2

            gr.DrawEllipse(Nodepen, r)
            Dim midx, midy As Single
            ' The label is placed at the right edge and top of the node circle so it does not
            ' cover the circle.
            midx = r.X + r.Width
            midy = r.Y
            If PlotNodeNumbers Then
                ' The integer node number is turned into text by implicit conversion.
                gr.DrawString(CInt(Nd.ID), Nodefont, memberBrush, midx, midy)
            End If
        Next
        For Each Mem As CMember In gcolMembers
            Dim sx, sy, ex, ey, midx, midy As Single
            ' Members carry their own end coordinates, so the nodes collection is not looked up
            ' here; those coordinates must agree with the nodes for lines to meet the circles.
            sx = Mem.startNX * scalefactor
            sy = (-Mem.startNY) * scalefactor
            ex = Mem.endNX * scalefactor
            ey = (-Mem.endNY) * scalefactor
            gr.DrawLine(penmember, sx, sy, ex, ey)

            If PlotMemberNumbers Then
                midx = (sx + ex) / 2
                midy = (sy + ey) / 2
                gr.DrawString(Mem.Number, Nodefont, memberBrush, midx, midy)
            End If
            On Error GoTo 0
        Next

        ' DrawSupport also draws reaction labels only if PlotReactions is True.
        If PlotSupports = True Then
            DrawSupport(gr, scalefactor, PlotReactions)
        End If
        ' Only the GDI objects made here are disposed; the bitmap goes back to the caller.
        gr.Dispose() : penmember.Dispose() : Nodepen.Dispose() : Nodefont.Dispose() : NodeBrush.Dispose() : memberBrush.Dispose()
        Return bmp
    End Function
    ''' <summary>
    ''' Draws one symbol per support at its node, chosen by the support's Restraint code, on the
    ''' Graphics passed in, so the caller's translation already applies. With PlotReactions set,
    ''' each item of gcolSupportReactions is also labelled with FX, FY and MZ. Unknown codes raise a
    ''' message box and draw nothing for that support.
    ''' </summary>
    Public Sub DrawSupport(ByVal g As Graphics, ByVal scalefactor As Double, Optional ByVal PlotReactions As Boolean = False)

        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim Brush As Brush = Brushes.Black
        Dim DotBrush As Brush = Brushes.Red
        Dim Pen As Pen = New Pen(Color.Black, 1)
        Dim x, y As Integer            'screen coords
        Dim pnt(4) As PointF           'triangles 
        Dim pn1 As Point, pn2 As Point, pn3 As Point, pn4 As Point


        ' Line height of the label font, used to stack the three reaction labels.
        Dim ht As Single = Font.GetHeight
        ' Symbol size in pixels; every shape below is built from multiples of RoW and RoH, so
        ' changing this resizes all support symbols.
        Dim RoW As Single = 7       'length of support
        Dim RoH As Single = RoW     'height of support
        Dim st As Short, en As Short
        Dim N As Short
        Dim rect As RectangleF          'spring
        Dim Supp As CSupport
        Dim SpacePoint As cNode   'node of the support

        '* Does the structure have any supports?
        st = 1
        en = gcolAllSupports.Count
        For N = st To en
            Supp = CType(gcolAllSupports.Item(N), CSupport)
            With Supp
                'Set the coords in pixel coord
                SpacePoint = CType(gcolNodes.Item(CStr(CInt(.node))), cNode)
                x = CInt(SpacePoint.X * scalefactor)
                ' Y is negated in the same way as the frame drawing, so the symbol sits on the
                ' drawn node.
                y = CInt((-SpacePoint.Y) * scalefactor)

                ' Codes are read as a set of digits 1, 2 and 3, plus 201 to 203 for spring
                ' symbols; a code written in another digit order, such as 21, falls to Case Else.
                Select Case .Restraint

                    ' Filled triangle with its apex at the node and a 14-pixel base 14 pixels
                    ' below it, spanning x - 7 to x + 7.
                    Case 12
                        'vertical translation only
                        pnt(0).X = x
                        pnt(0).Y = y
                        pnt(1).X = x - RoW
                        pnt(1).Y = y + 2 * RoH
                        pnt(2).X = x + RoW
                        pnt(2).Y = y + 2 * RoH
                        pnt(3).X = x
                        pnt(3).Y = y
                        g.FillPolygon(Brush, pnt)

                    Case 2
                        'vertical translation and rotation
                        pnt(0).X = x
                        pnt(0).Y = y
                        pnt(1).X = x - RoW
                        pnt(1).Y = y + 2 * RoH
                        pnt(2).X = x + RoW
                        pnt(2).Y = y + 2 * RoH
                        pnt(3).X = x
                        pnt(3).Y = y
                        g.FillPolygon(Brush, pnt)

                        'rotation    small dia circle
                        g.DrawEllipse(Pen, x - RoW, y + 2 * RoH, RoW, RoH)
                        g.DrawEllipse(Pen, x, y + 2 * RoH, RoW, RoH)

                    ' The triangle points at the node from the left: its base is 14 pixels left of
                    ' the node and runs from 7 above to 7 below, with two circles stacked further
                    ' left.
                    Case 1    'horizontal translation.
                        pnt(0).X = x
                        pnt(0).Y = y
                        pnt(1).X = x - 2 * RoW
                        pnt(1).Y = y + RoH
                        pnt(2).X = x - 2 * RoW
                        pnt(2).Y = y - RoH
                        pnt(3).X = x
                        pnt(3).Y = y
                        g.FillPolygon(Brush, pnt)
                        'small dia circle
                        g.DrawEllipse(Pen, x - 3 * RoW, y, RoW, RoH)
                        g.DrawEllipse(Pen, x - 3 * RoW, (y - RoH), RoW, RoH)


                    Case 123
                        'fixed support       ooooo or encastre
                        g.FillRectangle(Brush, x - RoW, y, 2 * RoW, RoW)


                    Case 23
                        'pinned                 ooooo
                        'encastre in rotation
                        g.FillRectangle(Brush, x - RoW, y, 2 * RoW, RoW)

                        'yes bolts
                        g.DrawEllipse(Pen, x - RoW, y + RoW, RoW, RoH)
                        g.DrawEllipse(Pen, x, y + RoW, RoW, RoH)

                    Case 13
                        'pinned                 oo
                        'encastre in vert translation    oo

                        g.FillRectangle(Brush, x - RoW, y - RoH, RoW, 2 * RoW)

                        'yes bolts
                        g.DrawEllipse(Pen, x - 2 * RoW, y - RoH, RoW, RoH)
                        g.DrawEllipse(Pen, x - 2 * RoW, y, RoW, RoH)

                    Case 201
                        'pinned                   o----o
                        'springs
                        pn1.X = CInt(x - RoW) : pn1.Y = CInt(y + RoH)
                        pn2.X = CInt(x - 2 * RoW) : pn2.Y = CInt(y - RoH)

                        pn3.X = CInt(x - 3 * RoW) : pn3.Y = CInt(y + RoH)
                        pn4.X = CInt(x - 4 * RoW) : pn4.Y = CInt(y - RoH)


                        'vertical hatched lines
                        g.DrawLine(Pen, x, y, pn1.X, pn1.Y)
                        g.DrawLine(Pen, pn1.X, pn1.Y, pn2.X, pn2.Y)
                        g.DrawLine(Pen, pn2.X, pn2.Y, pn3.X, pn3.Y)
                        g.DrawLine(Pen, pn3.X, pn3.Y, pn4.X, pn4.Y)

                    Case 202
                        'encastre in rotation  o/\/\/\/\
                        'springs in vert translation
                        'prev case (201) was translation and no rotation

                        pn1.X = CInt(x - RoW) : pn1.Y = CInt(y + RoH)
                        pn2.X = CInt(x + RoW) : pn2.Y = CInt(y + 2 * RoH)

                        pn3.X = CInt(x - RoW) : pn3.Y = CInt(y + 3 * RoH)
                        pn4.X = CInt(x + RoW) : pn4.Y = CInt(y + 4 * RoH)


                        'vertical hatched lines
                        g.DrawLine(Pen, x, y, pn1.X, pn1.Y)
                        g.DrawLine(Pen, pn1.X, pn1.Y, pn2.X, pn2.Y)
                        g.DrawLine(Pen, pn2.X, pn2.Y, pn3.X, pn3.Y)
                        g.DrawLine(Pen, pn3.X, pn3.Y, pn4.X, pn4.Y)

                    Case 203
                        'torsional spring

                        'small dia spring

                        rect.Width = 3 * RoW
                        rect.Height = rect.Width
                        rect.X = x - rect.Width / 2
                        rect.Y = y - rect.Width / 2

                        g.DrawEllipse(Pen, rect)

                        g.DrawString("    kz", Font, DotBrush, x, y)
                    Case Else
                        ' Shown once for every support whose code has no case above; the message
                        ' box is modal, so drawing waits until it is closed.
                        MsgBox("No supports, sub PlotSupports")
                End Select

            End With
        Next


        'support reactions?
        If PlotReactions Then
            ' The loop variable is typed CSupport, so every item in the reactions collection must
            ' be one or the loop throws.
            For Each Supp In gcolSupportReactions
                SpacePoint = CType(gcolNodes.Item(CStr(CInt(Supp.node))), cNode)
                ' Labels start 5 pixels right of the node and are stacked one font line apart.
                x = CInt(SpacePoint.X * scalefactor + 5)
                y = CInt((-SpacePoint.Y) * scalefactor)
                ' Format "0.0" rounds to one decimal, so 12.345 shows as 12.3.
                g.DrawString(" x " & Format(Supp.FX, "0.0"), Font, DotBrush, x, y)
                g.DrawString(" y " & Format(Supp.FY, "0.0"), Font, DotBrush, x, y + ht)
                g.DrawString(" mz " & Format(Supp.MZ, "0.0"), Font, DotBrush, x, y + 2 * ht)
            Next
        End If
    End Sub
    ''' <summary>
    ''' PrintPage handler that prints the calculation sheet header, fits the frame into the page
    ''' area below it, draws nodes, members and supports with labels, and prints three footer lines.
    ''' The page is only drawn if the header call returns True.
    ''' </summary>
    Public Sub PrintFrame2D(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'prints the frame with its nodes, members and supports on a calc sheet

        Dim r As RectangleF           'grfx rect
        Dim TabWidth As Integer
        Dim LeftMargin As Integer
        Dim Tab1, Tab2, Tab3, Tab4, Tab5, Tab6, Tab7, Tab8, Tab9 As Single
        Dim PrintFont As Font
        Dim BoldPrintFont As Font
        Dim NodeFont As Font
        Dim MemberPen As Pen
        Dim NodePen As Pen
        Dim NodeBrush As SolidBrush
        Dim MemberBrush As SolidBrush
        Dim ht As Single
        Dim CurrentY As Single
        Dim PageCorner As SizeF
        Dim N1 As cNode
        Dim i As Integer
        Dim MaxX, MinX, MaxY, MinY, Width, Height, locX, locY As Double
        Dim RtScale, DnScale, PlotScale As Double
        Dim xo, yo As Double    'x and y offsets
        Dim sx, sy, ex, ey As Single

        ' When the header call returns False the handler leaves at once; e.HasMorePages is never
        ' set, so a single page is printed.
        If General1.PrintCalcSheetHeaderNET(mod_2D_mainW.g2DRegisteredUser, e, False) Then
            CurrentY = 180
        Else
            Exit Sub
        End If

        ' The printable width is split into ten equal columns measured from the left margin.
        TabWidth = CInt(e.MarginBounds.Width / 10)
        LeftMargin = e.MarginBounds.X
        Tab1 = LeftMargin + TabWidth
        Tab2 = LeftMargin + 2 * TabWidth
        Tab3 = LeftMargin + 3 * TabWidth
        Tab4 = LeftMargin + 4 * TabWidth
        Tab5 = LeftMargin + 5 * TabWidth
        Tab6 = LeftMargin + 6 * TabWidth
        Tab7 = LeftMargin + 7 * TabWidth
        Tab8 = LeftMargin + 8 * TabWidth
        Tab9 = LeftMargin + 9 * TabWidth

        'define fonts
        PrintFont = New Font("Courier New", 10, FontStyle.Regular)
        BoldPrintFont = New Font("Courier New", 10, FontStyle.Bold)

        MemberPen = New Pen(Color.Black, 1)
        NodePen = New Pen(Color.Red, 1)
        NodeFont = New Font("Arial", 8, FontStyle.Regular)
        NodeBrush = New SolidBrush(Color.Red)
        MemberBrush = New SolidBrush(Color.Black)

        ' Height is measured on the printer Graphics so line spacing is in the printer's units.
        ht = PrintFont.GetHeight(e.Graphics) 'get height of print font used
        PageCorner = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString("Frame", BoldPrintFont, Brushes.Black, LeftMargin, CurrentY)
        CurrentY += 2 * ht

        'Calculate bounding rectangle for structure
        N1 = gcolNodes.Item(1)
        MinX = N1.X
        MaxX = N1.X
        MinY = N1.Y
        MaxY = N1.Y
        For i = 2 To gcolNodes.Count
            N1 = gcolNodes.Item(i)
            MinX = Math.Min(MinX, N1.X)
            MaxX = Math.Max(MaxX, N1.X)
            MinY = Math.Min(MinY, N1.Y)
            MaxY = Math.Max(MaxY, N1.Y)
        Next i
        ' If every node lies on one vertical or horizontal line, one of these is zero and its
        ' scale below becomes infinite, so Math.Min takes the other; if all nodes coincide, both
        ' scales are infinite.
        Width = (MaxX - MinX)           'structure width
        Height = (MaxY - MinY)          'structure height
        locX = MinX + Width / 2         'centre of bounding rectangle co-ords
        locY = MinY + Height / 2        'centre of bounding rectangle co-ords

        'plot scale fits the structure in the page below the header
        RtScale = 0.8 * e.MarginBounds.Width / Width
        DnScale = 0.8 * (e.MarginBounds.Bottom - 180 - 5 * ht) / Height
        PlotScale = Math.Min(RtScale, DnScale)

        ' The centre of the bounding box maps to x = MarginBounds.X + MarginBounds.Width / 2 on
        ' the page.
        xo = e.MarginBounds.X + e.MarginBounds.Width / 2 - locX * PlotScale
        ' Centres the box vertically in the band between header and footer reserve; locY is added,
        ' not subtracted, because drawn Y values are negated.
        yo = 180 + (e.MarginBounds.Bottom - 5 * ht - 180) / 2 + locY * PlotScale

        ' The translation stays on e.Graphics for all drawing that follows, including
        ' PrintSupport.
        e.Graphics.TranslateTransform(CSng(xo), CSng(yo))

        For Each Nd As cNode In gcolNodes
            sx = CSng(Nd.X * PlotScale)
            sy = CSng(-Nd.Y * PlotScale)
            r.Width = 10
            r.Height = r.Width
            r.X = sx - r.Width / 2
            r.Y = sy - r.Width / 2

            e.Graphics.DrawEllipse(NodePen, r)

            ' Node numbers are always printed here, unlike the optional labels on screen.
            e.Graphics.DrawString(CStr(CInt(Nd.ID)), NodeFont, MemberBrush, sx, sy)
        Next
        For Each Mem As CMember In gcolMembers
            sx = CSng(Mem.startNX * PlotScale)
            sy = CSng(-Mem.startNY * PlotScale)
            ex = CSng(Mem.endNX * PlotScale)
            ey = CSng(-Mem.endNY * PlotScale)

            e.Graphics.DrawLine(MemberPen, sx, sy, ex, ey)
            e.Graphics.DrawString(CStr(CInt(Mem.Number)), NodeFont, MemberBrush, (sx + ex) / 2, (sy + ey) / 2)
        Next

        ' Passing PlotScale makes the support symbols land on the nodes drawn above under the same
        ' translation.
        PrintSupport(e, PlotScale)

        'footers
        CurrentY = e.MarginBounds.Bottom - 4 * ht
        e.Graphics.DrawString(General1.Footer1, PrintFont, Brushes.Black, LeftMargin, CurrentY)
        CurrentY += ht
        e.Graphics.DrawString(General1.Footer2, PrintFont, Brushes.Black, LeftMargin, CurrentY)
        CurrentY += ht
        e.Graphics.DrawString(General1.Footer3, PrintFont, Brushes.Black, LeftMargin, CurrentY)
    End Sub
    ''' <summary>
    ''' Prints the same support symbols as DrawSupport onto the printer Graphics at the given scale,
    ''' under the translation the caller has already set; reaction labels are not printed.
    ''' </summary>
    Public Sub PrintSupport(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal scalefactor As Double)

        Dim RedBrush As SolidBrush = New SolidBrush(Color.Red)
        Dim BlackBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim x, y As Integer            'screen coords
        Dim pnt(4) As PointF           'triangles 
        Dim pn1 As Point, pn2 As Point, pn3 As Point, pn4 As Point

        Dim st As Short, en As Short
        Dim N As Short
        Dim rect As RectangleF          'spring
        Dim Supp As CSupport
        Dim SpacePoint As cNode   'node of the support

        Dim RedPen As New Pen(Color.Red, 2)             'set width of line to 2 pixels 
        Dim Pen As New Pen(Color.Black, 2)
        Dim DarkGrayPen As New Pen(Color.DarkGray, 2)
        Dim LightGrayBrush As New SolidBrush(Color.DarkGray)
        Dim NodeFont As Font = New Font("Arial", 8, FontStyle.Regular)
        ' The outlines and spring lines below use the stock black pen.
        Pen = Pens.Black
        Dim DefaultBrush As Brush = Brushes.Black
        Dim RoW As Single = 7       'length of support
        Dim RoH As Single = RoW     'height of support

        '* Does the structure have any supports?

        st = 1
        en = gcolAllSupports.Count
        For N = st To en
            ' Each support's node is found by the same string key lookup as on screen, with the
            ' same throw if it is missing.
            Supp = CType(gcolAllSupports.Item(N), CSupport)
            With Supp
                'Set the coords in pixel coord
                SpacePoint = CType(gcolNodes.Item(CStr(CInt(.node))), cNode)
                x = CInt(SpacePoint.X * scalefactor)
                y = CInt((-SpacePoint.Y) * scalefactor)

                ' Code meanings and shapes match DrawSupport case for case, so a change to one
                ' symbol should be made in all three support routines.
                Select Case .Restraint

                    Case 12
                        'horizontal translation only
                        pnt(0).X = x
                        pnt(0).Y = y
                        pnt(1).X = x - RoW
                        pnt(1).Y = y + 2 * RoH
                        pnt(2).X = x + RoW
                        pnt(2).Y = y + 2 * RoH
                        pnt(3).X = x
                        pnt(3).Y = y
                        e.Graphics.FillPolygon(DefaultBrush, pnt)

                    Case 2
                        'horizontal translation and rotation
                        pnt(0).X = x
                        pnt(0).Y = y
                        pnt(1).X = x - RoW
                        pnt(1).Y = y + 2 * RoH
                        pnt(2).X = x + RoW
                        pnt(2).Y = y + 2 * RoH
                        pnt(3).X = x
                        pnt(3).Y = y
                        e.Graphics.FillPolygon(DefaultBrush, pnt)

                        'rotation    small dia circle
                        e.Graphics.DrawEllipse(Pen, x - RoW, y + 2 * RoH, RoW, RoH)
                        e.Graphics.DrawEllipse(Pen, x, y + 2 * RoH, RoW, RoH)

                    Case 1    'rest along x axis.
                        pnt(0).X = x
                        pnt(0).Y = y
                        pnt(1).X = x - 2 * RoW
                        pnt(1).Y = y + RoH
                        pnt(2).X = x - 2 * RoW
                        pnt(2).Y = y - RoH
                        pnt(3).X = x
                        pnt(3).Y = y
                        e.Graphics.FillPolygon(DefaultBrush, pnt)
                        'small dia circle
                        e.Graphics.DrawEllipse(Pen, x - 3 * RoW, y, RoW, RoH)
                        e.Graphics.DrawEllipse(Pen, x - 3 * RoW, (y - RoH), RoW, RoH)


                    ' Solid block 14 wide and 7 high with its top edge level with the node.
                    Case 123
                        'fixed support       ooooo or encastre
                        e.Graphics.FillRectangle(DefaultBrush, x - RoW, y, 2 * RoW, RoW)

                    Case 23
                        'pinned                 ooooo
                        'encastre in rotation
                        e.Graphics.FillRectangle(DefaultBrush, x - RoW, y, 2 * RoW, RoW)

                        'yes bolts
                        e.Graphics.DrawEllipse(Pen, x - RoW, y + RoW, RoW, RoH)
                        e.Graphics.DrawEllipse(Pen, x, y + RoW, RoW, RoH)

                    Case 13
                        'pinned                 oo
                        'encastre in vert translation    oo

                        e.Graphics.FillRectangle(DefaultBrush, x - RoW, y - RoH, RoW, 2 * RoW)

                        'yes bolts
                        e.Graphics.DrawEllipse(Pen, x - 2 * RoW, y - RoH, RoW, RoH)
                        e.Graphics.DrawEllipse(Pen, x - 2 * RoW, y, RoW, RoH)

                    Case 201
                        'pinned                   o----o
                        'springs
                        pn1.X = CInt(x - RoW) : pn1.Y = CInt(y + RoH)
                        pn2.X = CInt(x - 2 * RoW) : pn2.Y = CInt(y - RoH)

                        pn3.X = CInt(x - 3 * RoW) : pn3.Y = CInt(y + RoH)
                        pn4.X = CInt(x - 4 * RoW) : pn4.Y = CInt(y - RoH)


                        'vertical hatched lines
                        e.Graphics.DrawLine(Pen, x, y, pn1.X, pn1.Y)
                        e.Graphics.DrawLine(Pen, pn1.X, pn1.Y, pn2.X, pn2.Y)
                        e.Graphics.DrawLine(Pen, pn2.X, pn2.Y, pn3.X, pn3.Y)
                        e.Graphics.DrawLine(Pen, pn3.X, pn3.Y, pn4.X, pn4.Y)

                    Case 202
                        'encastre in rotation  o/\/\/\/\
                        'springs in vert translation
                        'prev case (201) was translation and no rotation

                        pn1.X = CInt(x - RoW) : pn1.Y = CInt(y + RoH)
                        pn2.X = CInt(x + RoW) : pn2.Y = CInt(y + 2 * RoH)

                        pn3.X = CInt(x - RoW) : pn3.Y = CInt(y + 3 * RoH)
                        pn4.X = CInt(x + RoW) : pn4.Y = CInt(y + 4 * RoH)


                        'vertical hatched lines
                        e.Graphics.DrawLine(Pen, x, y, pn1.X, pn1.Y)
                        e.Graphics.DrawLine(Pen, pn1.X, pn1.Y, pn2.X, pn2.Y)
                        e.Graphics.DrawLine(Pen, pn2.X, pn2.Y, pn3.X, pn3.Y)
                        e.Graphics.DrawLine(Pen, pn3.X, pn3.Y, pn4.X, pn4.Y)

                    ' Circle 21 pixels across centred on the node, labelled kz in red.
                    Case 203
                        'torsional spring

                        'small dia spring

                        rect.Width = 3 * RoW
                        rect.Height = rect.Width
                        rect.X = x - rect.Width / 2
                        rect.Y = y - rect.Width / 2

                        e.Graphics.DrawEllipse(Pen, rect)

                        e.Graphics.DrawString("    kz", NodeFont, RedBrush, x, y)
                    Case Else
                        ' Unknown codes show a modal message box in the middle of printing the
                        ' page.
                        MsgBox("No supports, sub PlotSupports")
                End Select

            End With
        Next


    End Sub

    ''' <summary>
    ''' Builds a white bitmap and fits the frame into it on its own: 80% of wid across, and 80% of
    ''' the height left below a 180-pixel band, centred in both. Only member lines are drawn. The
    ''' returned bitmap belongs to the caller.
    ''' </summary>
    Public Function PlotFrame_nu(ByVal wid As Double, ByVal hgt As Double, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor1 As Double) As Bitmap
        Dim bmp As Bitmap = New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.Clear(Color.White)

        Dim MaxX, MinX, MaxY, MinY, Width, Height, locX, locY As Double
        Dim RtScale, DnScale, PlotScale, xo, yo As Double
        Dim i As Integer

        'bounding rectangle of the structure
        Dim N1 As cNode = gcolNodes.Item(1)
        MinX = N1.X
        MaxX = N1.X
        MinY = N1.Y
        MaxY = N1.Y
        For i = 2 To gcolNodes.Count
            N1 = gcolNodes.Item(i)
            MinX = Math.Min(MinX, N1.X)
            MaxX = Math.Max(MaxX, N1.X)
            MinY = Math.Min(MinY, N1.Y)
            MaxY = Math.Max(MaxY, N1.Y)
        Next i
        Width = (MaxX - MinX)           'structure width
        Height = (MaxY - MinY)          'structure height
        locX = MinX + Width / 2         'centre of bounding rectangle co-ords
        locY = MinY + Height / 2        'centre of bounding rectangle co-ords

        ' Example: wid 800, hgt 600, structure 10 by 5 gives RtScale 64, DnScale 0.8 × 420 / 5 =
        ' 67.2 and PlotScale 64.
        RtScale = 0.8 * wid / Width
        DnScale = 0.8 * (hgt - 180) / Height
        PlotScale = Math.Min(RtScale, DnScale)
        xo = wid / 2 - locX * PlotScale
        ' The band below 180 pixels is centred on its own middle, 180 + 210 in the example, with
        ' locY added because drawn Y is negated.
        yo = 180 + (hgt - 180) / 2 + locY * PlotScale
        gr.TranslateTransform(CSng(xo), CSng(yo))

        Dim penmember As Pen = New Pen(Color.Black, 0)
        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim memberBrush As SolidBrush = New SolidBrush(Color.Black)
        For Each Mem As CMember In gcolMembers
            Dim sx, sy, ex, ey As Single
            sx = CSng(Mem.startNX * PlotScale)
            sy = CSng(-Mem.startNY * PlotScale)
            ex = CSng(Mem.endNX * PlotScale)
            ey = CSng(-Mem.endNY * PlotScale)
            gr.DrawLine(Pens.Black, sx, sy, ex, ey)
        Next
        Return bmp
    End Function
    ''' <summary>
    ''' Creates a white bitmap, moves the origin by the pixel offsets and draws every member as a
    ''' black line from its scaled, Y-negated end coordinates; it is the base layer the overlay
    ''' routines draw onto.
    ''' </summary>
    Public Function PlotFrame(ByVal wid As Double, ByVal hgt As Double, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double) As Bitmap
        Dim bmp As Bitmap = New Bitmap(CType(wid, Int32), CType(hgt, Int32), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.Clear(Color.White)
        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim penmember As Pen = New Pen(Color.Black, 0)
        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim memberBrush As SolidBrush = New SolidBrush(Color.Black)
        For Each Mem As CMember In gcolMembers
            Dim sx, sy, ex, ey As Single
            sx = CType(Mem.startNX * Scalefactor, Single)
            sy = CType((-Mem.startNY) * Scalefactor, Single)
            ex = CType(Mem.endNX * Scalefactor, Single)
            ey = CType((-Mem.endNY) * Scalefactor, Single)
            ' The stock Pens.Black is shared by the framework and is not disposed here.
            gr.DrawLine(Pens.Black, sx, sy, ex, ey)
        Next
        Return bmp
    End Function
    ''' <summary>
    ''' Opens a Graphics on the given bitmap and, only when ShowValues is True, writes each member's
    ''' Number at the midpoint of its drawn line; offsets and scale must match those used for the
    ''' frame.
    ''' </summary>
    Public Sub PlotMemberNumbers(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim penmember As Pen = New Pen(Color.Black, 0)

        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim memberBrush As SolidBrush = New SolidBrush(Color.Black)
        For Each Mem As CMember In gcolMembers
            Dim sx, sy, ex, ey, midx, midy As Single
            sx = CType(Mem.startNX * Scalefactor, Single)
            sy = CType((-Mem.startNY) * Scalefactor, Single)
            ex = CType(Mem.endNX * Scalefactor, Single)
            ey = CType((-Mem.endNY) * Scalefactor, Single)
            If ShowValues Then
                midx = (sx + ex) / 2
                midy = (sy + ey) / 2
                gr.DrawString(Mem.Number, Font, memberBrush, midx, midy)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Writes each member's ID along its member, rotated to the member's angle about the member
    ''' midpoint. ShowValues is fixed False here, so the rotated branch is the one that runs.
    ''' </summary>
    Public Sub PlotMemberDescriptions(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim penmember As Pen = New Pen(Color.Black, 0)

        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim memberBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim sz As SizeF
        Dim ShowValues As Boolean = False
        For Each Mem As CMember In gcolMembers
            Dim sx, sy, ex, ey, midx, midy As Single
            Dim theta, angledeg As Single
            Dim xa, ya As Double

            sx = CType(Mem.startNX * Scalefactor, Single)
            ' Y is kept in model sense, positive up, for the angle test, and is negated only when
            ' the text is drawn.
            sy = CType(Mem.startNY * Scalefactor, Single)
            ex = CType(Mem.endNX * Scalefactor, Single)
            ey = CType(Mem.endNY * Scalefactor, Single)
            xa = ex - sx
            ya = ey - sy

            ' The text size is used only by the unrotated branch.
            sz = gr.MeasureString(Mem.ID, Font)
            If ShowValues Then
                midx = (sx + ex - sz.Width) / 2
                midy = (sy + ey - sz.Width) / 2
                gr.DrawString(Mem.ID, Font, memberBrush, midx, -midy - 2 * sz.Height)
            Else
                ' Vertical member: a member rising on the model gives 270 degrees, which on screen
                ' turns the text to read upward.
                If xa = 0 Then
                    If ey > sy Then
                        theta = Math.PI * 1.5
                    Else
                        theta = Math.PI * 0.5
                    End If

                ElseIf ya = 0 Then
                    If ex > sx Then
                        theta = 0
                    Else
                        theta = Math.PI
                    End If

                Else
                    ' Atan only returns -90 to 90 degrees, so the quadrant is fixed from the
                    ' signs. Examples: xa = 100, ya = 100 gives 315 degrees; xa = -100, ya = 100
                    ' gives 225; xa = -100, ya = -100 gives 135; xa = 100, ya = -100 gives 45.
                    theta = Math.Atan(ya / xa)
                    If ya >= 0 And xa > 0 Then
                        theta = 2 * Math.PI - theta
                    ElseIf ya >= 0 And xa < 0 Then
                        theta = Math.PI - theta
                    ElseIf ya <= 0 And xa < 0 Then
                        theta = Math.PI - theta
                    Else : theta = -theta
                    End If
                End If
                ' GDI+ RotateTransform takes degrees, and positive angles turn clockwise on
                ' screen, so 315 tilts the text up to the right.
                angledeg = theta * 180 / Math.PI
                midx = (sx + ex) / 2
                midy = (sy + ey) / 2
                ' Debug.Print calls are compiled only into builds with DEBUG defined.
                Debug.Print("memb = " & Mem.ID & "  angledeg = " & angledeg & "  xp= " & CInt(midx) & "   yp= " & CInt(midy))
                ' Saving the state lets this member's rotation be undone before the next member,
                ' while keeping the offset translation.
                Dim GS As Drawing2D.GraphicsState = gr.Save
                ' RotateAround appends in device space, after the offset translation, so the pivot
                ' is given in device pixels: the midpoint plus the offsets, with Y negated.
                RotateAround(gr, CSng(midx + OffsetX), CSng(OffsetY - midy), angledeg)
                ' The text's top-left corner sits on the midpoint, which is the pivot, so the text
                ' turns about its own start.
                gr.DrawString(Mem.ID, Font, memberBrush, midx, -midy)
                gr.Restore(GS)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Draws the wave surface as a blue polyline through gWaveData.SurfaceProfile, read as cNode
    ''' points indexed from 1 and scaled and Y-negated like the frame; a profile with fewer than two
    ''' points draws nothing.
    ''' </summary>
    Public Sub PlotWaveProfile(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double)

        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim penmember As Pen = New Pen(Color.Blue, 0)

        Dim i As Integer
        Dim N1, N2 As cNode
        Dim x1, y1, x2, y2 As Single

        ' Stops one short of Count so the i + 1 item is always in range.
        For i = 1 To gWaveData.SurfaceProfile.Count - 1
            N1 = gWaveData.SurfaceProfile(i)
            N2 = gWaveData.SurfaceProfile(i + 1)
            x1 = N1.X * Scalefactor
            y1 = (-N1.Y) * Scalefactor
            x2 = N2.X * Scalefactor
            y2 = (-N2.Y) * Scalefactor
            gr.DrawLine(penmember, x1, y1, x2, y2)
        Next i

    End Sub
    ''' <summary>
    ''' Appends a translate, rotate, translate sequence after the current world transform, so
    ''' whatever is drawn next turns about the device point (X, Y) by degrees, clockwise on screen
    ''' for positive values. The caller must save and restore the Graphics state to limit the
    ''' rotation to one item.
    ''' </summary>
    Private Sub RotateAround(ByVal gr As Graphics, ByVal X As Single, ByVal Y As Single, ByVal degrees As Single)
        ' Translate x,y point to origin
        gr.TranslateTransform(-X, -Y, Drawing2D.MatrixOrder.Append)
        ' Rotate about origin
        gr.RotateTransform(degrees, Drawing2D.MatrixOrder.Append)
        ' Translate back to x,y
        gr.TranslateTransform(X, Y, Drawing2D.MatrixOrder.Append)
    End Sub
    ''' <summary>
    ''' Draws a 10-pixel circle at every node in the given colour and, with ShowValues, its ID to
    ''' the upper right, on the given bitmap with the same scale, Y negation and offsets as the
    ''' frame.
    ''' </summary>
    Public Sub PlotNodes(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal colour As Color)

        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim Nodepen As Pen = New Pen(colour, 1)
        Dim Nodefont As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim NodeBrush As SolidBrush = New SolidBrush(colour)

        For Each Nd As cNode In gcolNodes
            Dim rect As RectangleF
            Dim midx, midy As Single
            rect.Width = 10
            rect.Height = rect.Width
            rect.X = CType(Nd.X * Scalefactor - rect.Width / 2, Single)
            rect.Y = CType((-Nd.Y) * Scalefactor - rect.Width / 2, Single)
            ' The circle's box is placed so the circle is centred on the scaled node.
            gr.DrawEllipse(Nodepen, rect)
            midx = rect.X + rect.Width
            midy = rect.Y
            If ShowValues Then
                gr.DrawString(CType(Nd.ID, String), Nodefont, NodeBrush, midx, midy)
            End If
        Next
        gr.Dispose() : Nodepen.Dispose() : Nodefont.Dispose() : NodeBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Draws a fixed-size symbol at the node of each node load: a horizontal arrow for Direction 1,
    ''' a vertical arrow for 2 and a curved arrow for 3, with the sign of Load choosing the side.
    ''' With ShowValues, Load times gLoadFactor2D_All is written beside the symbol with one decimal.
    ''' Directions other than 1 to 3 draw nothing.
    ''' </summary>
    Public Sub PlotNodeLoads(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal colour As Color)

        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim Nodepen As Pen = New Pen(colour, 2)
        Dim Nodefont As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim NodeBrush As SolidBrush = New SolidBrush(colour)
        Dim ArrowPen As Pen = New Pen(Color.Black, 2)
        ' The arrowhead is placed at the start of the arc drawn with this pen.
        ArrowPen.StartCap = Drawing2D.LineCap.ArrowAnchor

        Dim LoadFactor As Double

        Dim ht As Single = Nodefont.GetHeight
        'load factor used to scale load
        LoadFactor = gLoadFactor2D_All
        Dim lineLength As Single = 20
        Dim LoadSymbolLength As Single = 6
        Dim LoadSymbolLength_2 As Single = 6
        Dim CircleXOffset As Single = 12
        Dim CircleHDia As Single = 12
        For i As Short = 1 To gcolNodeLoads.Count
            Dim LastX As Single
            Dim LastY As Single
            Dim NdLoad As cNodeLoad = gcolNodeLoads.Item(i)
            Dim x As Single = gcolNodes.Item(NdLoad.Nodei).X * Scalefactor
            ' Node positions come from gcolNodes looked up by Nodei, scaled and Y-negated like the
            ' frame.
            Dim y As Single = (-gcolNodes.Item(NdLoad.Nodei).Y) * Scalefactor

            Select Case NdLoad.Direction

                Case 1      'fx
                    ' Positive load: the two head strokes meet at the node from the left and the
                    ' 20-pixel shaft trails left, so the arrow points right into the node; the
                    ' label goes three line heights beyond the tail. Zero falls to the other
                    ' branch, which mirrors this to the right.
                    If NdLoad.Load > 0 Then
                        gr.DrawLine(Nodepen, CSng(x - LoadSymbolLength), CSng(y - LoadSymbolLength_2), CSng(x), CSng(y))
                        gr.DrawLine(Nodepen, CSng(x - LoadSymbolLength), CSng(y + LoadSymbolLength_2), CSng(x), CSng(y))
                        gr.DrawLine(Nodepen, CSng(x), CSng(y), CSng(x - lineLength), CSng(y))
                        LastX = CSng(x - lineLength - 3 * ht)
                        LastY = CSng(y)
                    Else
                        gr.DrawLine(Nodepen, CSng(x + LoadSymbolLength), CSng(y + LoadSymbolLength_2), CSng(x), CSng(y))
                        gr.DrawLine(Nodepen, CSng(x + LoadSymbolLength), CSng(y - LoadSymbolLength_2), CSng(x), CSng(y))
                        gr.DrawLine(Nodepen, CSng(x), CSng(y), CSng(x + lineLength), CSng(y))
                        LastX = CSng(x + lineLength)
                        LastY = CSng(y)
                    End If
                    If ShowValues Then
                        gr.DrawString(Format(LoadFactor * NdLoad.Load, "0.0"), Nodefont, NodeBrush, LastX, LastY)
                    End If

                Case 2
                    ' Positive load: the head strokes open downward from the node and the shaft
                    ' runs 20 pixels down, so the arrow points up into the node; the negative case
                    ' mirrors it above, with the label raised one more line so it clears the tail.
                    If NdLoad.Load > 0 Then

                        gr.DrawLine(Nodepen, CSng(x - LoadSymbolLength), CSng(y + LoadSymbolLength_2), CSng(x), CSng(y))
                        gr.DrawLine(Nodepen, CSng(x), CSng(y), CSng(x + LoadSymbolLength), CSng(y + LoadSymbolLength_2))
                        gr.DrawLine(Nodepen, CSng(x), CSng(y), CSng(x), CSng(y + lineLength))
                        LastX = CSng(x)
                        LastY = CSng(y + lineLength)
                    Else
                        gr.DrawLine(Nodepen, CSng(x - LoadSymbolLength), CSng(y - LoadSymbolLength_2), CSng(x), CSng(y))
                        gr.DrawLine(Nodepen, CSng(x), CSng(y), CSng(x + LoadSymbolLength), CSng(y - LoadSymbolLength_2))
                        gr.DrawLine(Nodepen, CSng(x), CSng(y), CSng(x), CSng(y - lineLength))
                        LastX = CSng(x)
                        LastY = CSng(y - lineLength - ht)

                    End If

                    If ShowValues Then
                        gr.DrawString(Format(LoadFactor * NdLoad.Load, "0.0"), Nodefont, NodeBrush, LastX, LastY)
                    End If


                Case 3


                    Dim rect As RectangleF
                    ' A 24-pixel circle centred on the node.
                    rect.X = x - CircleHDia
                    rect.Y = y - CircleHDia
                    rect.Width = 2 * CircleHDia
                    rect.Height = 2 * CircleHDia

                    ' GDI+ arc angles run clockwise from the +x axis, so 90 is the bottom of the
                    ' circle; a sweep of 275 goes clockwise and -275 counter-clockwise, with the
                    ' arrowhead at the bottom start.
                    If NdLoad.Load >= 0 Then
                        gr.DrawArc(ArrowPen, rect, 90, 275)
                    Else
                        gr.DrawArc(ArrowPen, rect, 90, -275)
                    End If
                    If ShowValues Then
                        gr.DrawString(Format(LoadFactor * NdLoad.Load, "0.0"), Nodefont, NodeBrush, CSng(x + CircleXOffset), y)
                    End If

            End Select

        Next
        gr.Dispose() : Nodepen.Dispose() : Nodefont.Dispose() : NodeBrush.Dispose() : ArrowPen.Dispose()
    End Sub
    ''' <summary>
    ''' Draws each member load along its member. The start node, end node and length give the member
    ''' direction, and Ls and l, taken as fractions of the length, locate the load. Descriptions P
    ''' and M draw one symbol at one point, while T and U draw a baseline with four arrows over a
    ''' range. The two-letter axis code picks global or local direction. Y stays positive-up until
    ''' each draw call negates it, and labels show values times gLoadFactor2D_All.
    ''' </summary>
    Public Sub PlotMemberLoads(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal colour As Color)

        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim Pen As Pen = New Pen(colour, 2)
        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim memberBrush As SolidBrush = New SolidBrush(colour)
        Dim ArrowPen As Pen = New Pen(Color.Black, 3)
        ArrowPen.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim LightenLinePen As Pen = New Pen(Color.Black, 2)
        LightenLinePen.StartCap = Drawing2D.LineCap.ArrowAnchor

        Dim ht As Single = Font.GetHeight
        Dim LoadFactor As Single = gLoadFactor2D_All
        Dim LoadSymbolLength As Single = 6
        Dim LoadSymbolLength_2 As Single = 6
        Dim CircleXOffset As Single = 12
        Dim CircleHDia As Single = 12
        Dim lineLength As Single = 20
        Dim ArrowX, ArrowY As Single    'arrow components in drawing x and y

        For i As Short = 1 To gcolMemberLoads.Count

            Dim MemLoad As CMemberLoad = gcolMemberLoads.Item(i)
            Dim startX As Single = gcolNodes.Item(MemLoad.startNi).X * Scalefactor
            ' Y is kept in model sense here; every draw call below negates it.
            Dim startY As Single = gcolNodes.Item(MemLoad.startNi).Y * Scalefactor
            Dim endX As Single = gcolNodes.Item(MemLoad.endNi).X * Scalefactor
            Dim endY As Single = gcolNodes.Item(MemLoad.endNi).Y * Scalefactor
            Dim dx As Single = endX - startX
            Dim dy As Single = endY - startY
            Dim NewX As Single
            Dim NewY As Single
            Dim SS1, SS2 As String
            ' Joins G_L and X_Y into the two-letter code matched below, such as GX or LY.
            SS2 = MemLoad.G_L + MemLoad.X_Y
            ' Scaled member length; the direction cosines and fractions below divide by it, so it
            ' must be non-zero.
            Dim m As Double = gcolMembers.Item(MemLoad.Memberi).Length * Scalefactor
            Dim X As Single     'start of offset load line
            Dim Y As Single
            Dim Xe As Single    'end of offset load line
            Dim Ye As Single
            Dim s As Single     'start of force pattern relative to start end =m
            Dim e As Single     'end of force pattern relative to start end
            ' The scale factor cancels, so s = Ls / Length and e = l / Length. Example: Ls 2.5 and
            ' Length 10 give s = 0.25, a quarter of the way from the start node.
            s = CType(MemLoad.Ls * Scalefactor / m, Single) : e = CType(MemLoad.l * Scalefactor / m, Single)
            Select Case MemLoad.Description
                Case "P", "M"
                    'find the updated start values
                    startX += dx * s
                    startY += dy * s

                    Select Case SS2

                        ' Same head and shaft shape as a node FX arrow; the label sits 12 pixels
                        ' left for positive values.
                        Case "GX"
                            'global drawing X direction 

                            If MemLoad.val1 > 0 Then 'load direction

                                gr.DrawLine(Pen, startX - LoadSymbolLength, -(startY - LoadSymbolLength_2), startX, -startY)
                                gr.DrawLine(Pen, startX - LoadSymbolLength, -(startY + LoadSymbolLength_2), startX, -startY)
                                gr.DrawLine(Pen, startX, -startY, startX - lineLength, -startY)
                                NewX = startX - 2 * LoadSymbolLength
                                NewY = -startY
                            Else
                                gr.DrawLine(Pen, startX + LoadSymbolLength, -(startY + LoadSymbolLength_2), startX, -startY)
                                gr.DrawLine(Pen, startX + LoadSymbolLength, -(startY - LoadSymbolLength_2), startX, -startY)
                                gr.DrawLine(Pen, startX, -startY, startX + lineLength, -startY)
                                NewX = startX + lineLength
                                NewY = -startY
                            End If

                        Case "GY"


                            ' Matches the node FY arrow: for positive values the head opens
                            ' downward on screen with the shaft below, so the arrow points up at
                            ' the load point.
                            If MemLoad.val1 > 0 Then 'load direction
                                gr.DrawLine(Pen, startX - LoadSymbolLength, -(startY - LoadSymbolLength_2), startX, -startY)
                                gr.DrawLine(Pen, startX, -startY, startX + LoadSymbolLength, -(startY - LoadSymbolLength_2))
                                gr.DrawLine(Pen, startX, -startY, startX, -(startY - lineLength))
                                NewX = startX
                                NewY = -(startY - lineLength)

                            Else
                                gr.DrawLine(Pen, startX - LoadSymbolLength, -(startY + LoadSymbolLength_2), startX, -startY)
                                gr.DrawLine(Pen, startX, -startY, startX + LoadSymbolLength, -(startY + LoadSymbolLength_2))
                                gr.DrawLine(Pen, startX, -startY, startX, -(startY + lineLength))
                                NewX = startX
                                NewY = -(startY + lineLength + ht)
                            End If

                        Case "LX"
                            'local drawing x direction

                            ArrowX = lineLength * dx / m
                            ArrowY = lineLength * dy / m
                            If MemLoad.val1 > 0 Then   'load direction
                                gr.DrawLine(ArrowPen, startX, -startY, startX - ArrowX, -(startY - ArrowY))
                                NewX = startX - ArrowX
                                NewY = -(startY - ArrowY)

                            Else
                                gr.DrawLine(ArrowPen, startX, -startY, startX + ArrowX, -(startY + ArrowY))
                                NewX = startX + ArrowX
                                NewY = -(startY + ArrowY)
                            End If

                        Case "LY"
                            'local drawing y direction

                            ArrowY = lineLength * dx / m
                            ArrowX = lineLength * dy / m
                            If MemLoad.val1 > 0 Then   'load direction
                                gr.DrawLine(ArrowPen, startX, -startY, startX + ArrowX, -(startY - ArrowY))
                                NewX = startX + ArrowX
                                NewY = -(startY - ArrowY)

                            Else
                                gr.DrawLine(ArrowPen, startX, -startY, startX - ArrowX, -(startY + ArrowY))
                                NewX = startX - ArrowX
                                NewY = -(startY + ArrowY)
                            End If

                        Case "GZ"
                            Dim rect As RectangleF
                            'torsion moment
                            rect.X = startX - 1 * CircleHDia
                            rect.Y = -(startY - CircleHDia / 2)
                            rect.Width = 1 * CircleHDia
                            rect.Height = 1 * CircleHDia

                            If MemLoad.val1 > 0 Then
                                gr.DrawArc(LightenLinePen, rect, 90, 275)
                            Else
                                gr.DrawArc(LightenLinePen, rect, 90, -275)
                            End If
                            NewX = startX
                            NewY = -startY

                        Case Else
                            ' Any other axis code shows a message box and leaves the label
                            ' position from the previous load.
                            MsgBox("fall through 'plotmemberloads")
                    End Select

                    If ShowValues Then
                        ' Two decimals, for example a factor of 1.5 and val1 of 2 show 3.00.
                        gr.DrawString(Format(LoadFactor * MemLoad.val1, "0.00"), Font, memberBrush, NewX, NewY)
                    End If


                Case "T", "U"
                    ' Range loads: the start moves by s and the end is placed (e - s) further on.
                    ' Example: Ls 2, l 8, Length 10 give s = 0.2 and e = 0.8, so the pattern
                    ' covers the middle 60% of the member.
                    startX += dx * s
                    startY += dy * s
                    endX = startX + dx * (e - s)
                    endY = startY + dy * (e - s)
                    Select Case SS2

                        Case "GX" 'abs global Fx
                            ' The baseline sits 6 pixels left of the range, with arrows at 0, 1/3,
                            ' 2/3 and the end, each 20 pixels long with its head on the baseline.
                            gr.DrawLine(Pen, startX - LoadSymbolLength, -startY, endX - LoadSymbolLength, -endY)
                            Dim Numlines As Short
                            ' Arrows point the positive way only when both end values are
                            ' non-negative; if either is negative, all four are flipped, so a
                            ' range that changes sign is drawn as negative.
                            If MemLoad.val1 >= 0 And MemLoad.val2 >= 0 Then
                                Numlines = 1
                            Else
                                Numlines = -1
                            End If
                            Dim pt As Short
                            For pt = 0 To 3
                                NewX = startX - LoadSymbolLength + pt * (endX - startX) / 3
                                NewY = startY + pt * (endY - startY) / 3
                                gr.DrawLine(ArrowPen, NewX, -NewY, NewX - Numlines * lineLength, -NewY)
                            Next
                            NewX = startX
                            ' The label goes at the range start in x and at the screen y of the
                            ' last arrow.
                            NewY = -NewY

                        Case "GY"

                            ' Baseline raised 6 pixels above the range on screen, with vertical
                            ' arrows hanging from it, heads on the baseline.
                            gr.DrawLine(Pen, startX, -(startY + LoadSymbolLength_2), endX, -(endY + LoadSymbolLength_2))

                            Dim Numlines As Short
                            If MemLoad.val1 >= 0 And MemLoad.val2 >= 0 Then
                                Numlines = 1
                            Else
                                Numlines = -1
                            End If
                            Dim pt As Short
                            For pt = 0 To 3
                                NewX = startX + pt * (endX - startX) / 3
                                NewY = startY + LoadSymbolLength_2 + pt * (endY - startY) / 3
                                gr.DrawLine(ArrowPen, NewX, -NewY, NewX, -(NewY - Numlines * lineLength))

                            Next
                            NewX = startX
                            ' The label sits at the arrow tails; flipped arrows get one extra line
                            ' of space so the text clears them.
                            If Numlines = 1 Then
                                NewY = -(NewY - Numlines * lineLength)
                            Else
                                NewY = -(NewY - Numlines * lineLength - ht)
                            End If

                        Case "LX"
                            'local drawing x direction
                            'add perp lines and load above memb

                            ArrowX = CType(lineLength * dy / m, Single)
                            ArrowY = CType(lineLength * dx / m, Single)
                            X = startX - 1 * ArrowX
                            Y = startY + 1 * ArrowY
                            Xe = endX - 1 * ArrowX
                            Ye = endY + 1 * ArrowY


                            ' Same sign rule as the global cases; here arrows start at the first
                            ' third, since the start line covers the range start.
                            If MemLoad.val1 >= 0 And MemLoad.val2 >= 0 Then
                                gr.DrawLine(Pen, X, -Y, X + ArrowY, -(Y + ArrowX))        'start line
                                Dim pt As Short
                                For pt = 1 To 3
                                    NewX = X + pt * (Xe - X) / 3
                                    NewY = Y + pt * (Ye - Y) / 3
                                    gr.DrawLine(ArrowPen, NewX, -NewY, NewX - ArrowY, -(NewY - ArrowX))
                                Next
                            Else
                                gr.DrawLine(ArrowPen, X, -Y, X + ArrowY, -(Y + ArrowX))        'start line
                                Dim pt As Short
                                For pt = 1 To 3
                                    NewX = X + pt * (Xe - X) / 3
                                    NewY = Y + pt * (Ye - Y) / 3
                                    gr.DrawLine(ArrowPen, NewX, -NewY, NewX + ArrowY, -(NewY + ArrowX))
                                Next
                            End If
                            ' Turns the last arrow's Y into a screen coordinate for the label.
                            NewY = -NewY

                        Case "LY"
                            'local drawing y direction

                            ArrowY = CType(lineLength * dx / m, Single)
                            ArrowX = CType(lineLength * dy / m, Single)
                            ' The baseline is offset by the normal as in the local x case; the
                            ' arrows then run along the normal. For a left-to-right horizontal
                            ' member the positive arrows hang 20 pixels below the baseline with
                            ' their heads on it.
                            X = startX - 1 * ArrowX
                            Y = startY + 1 * ArrowY
                            Xe = endX - 1 * ArrowX
                            Ye = endY + 1 * ArrowY

                            gr.DrawLine(Pen, X, -Y, Xe, -Ye)        'start line
                            If MemLoad.val1 >= 0 And MemLoad.val2 >= 0 Then
                                Dim pt As Short
                                For pt = 0 To 3
                                    NewX = X + pt * (Xe - X) / 3
                                    NewY = Y + pt * (Ye - Y) / 3
                                    gr.DrawLine(ArrowPen, NewX, -NewY, NewX + ArrowX, -(NewY - ArrowY))
                                Next
                            Else
                                Dim pt As Short
                                For pt = 0 To 3
                                    NewX = X + pt * (Xe - X) / 3
                                    NewY = Y + pt * (Ye - Y) / 3
                                    gr.DrawLine(ArrowPen, NewX, -NewY, NewX - ArrowX, -(NewY + ArrowY))
                                Next
                            End If
                            NewY = -NewY

                        Case Else
                            MsgBox("fall through 'plotmemberloadsUT")
                    End Select

                    ' U labels show only val1, while T labels show both values. Example: factor
                    ' 1.5, val1 2, val2 4 gives w1=3.00,w2=6.00.
                    If MemLoad.Description = "U" Then
                        If ShowValues Then
                            gr.DrawString("w=" & Format(LoadFactor * MemLoad.val1, "0.00"), Font, memberBrush, NewX, NewY)
                        End If

                    ElseIf ShowValues Then
                        SS1 = "w1=" & Format(LoadFactor * MemLoad.val1, "0.00") & ",w2=" & Format(LoadFactor * MemLoad.val2, "0.00")
                        gr.DrawString(SS1, Font, memberBrush, NewX, NewY)
                    End If

            End Select


        Next
        gr.Dispose() : Pen.Dispose() : Font.Dispose() : memberBrush.Dispose() : ArrowPen.Dispose() : LightenLinePen.Dispose()
    End Sub
    ''' <summary>
    ''' Draws a diagram along every member from PlotArray(member, point), point 0 to g2DNpts. The
    ''' largest absolute value over all members is scaled to 5% of PlotWidth, so all members share
    ''' one scale. Each point is pushed off the member along its normal, joined to the member by a
    ''' tick and to the previous point by a line. With ShowValues, the two end values are labelled.
    ''' </summary>
    Public Sub PlotMemberForces(ByRef bmp As Bitmap, ByRef PlotArray(,) As Double, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal PlotWidth As Single, ByRef colour As Color)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim Pen As Pen = New Pen(colour, 0)
        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim Brush As SolidBrush = New SolidBrush(colour)
        Dim ht As Single = Font.GetHeight
        Dim i, j As Short
        Dim PlotFactor, m, Length As Double
        Dim dx, dy, x1, y1, x2, y2 As Single
        For i = 1 To gcolMembers.Count
            x1 = CType(gcolMembers.Item(i).startNX * Scalefactor, Single)
            y1 = CType(-(gcolMembers.Item(i).startNY * Scalefactor), Single)
            x2 = CType(gcolMembers.Item(i).endNX * Scalefactor, Single)
            y2 = CType(-(gcolMembers.Item(i).endNY * Scalefactor), Single)

            On Error Resume Next

        Next
        ' m holds the largest absolute value here and is reused below as the step length along a
        ' member.
        m = 0
        For i = 1 To gcolMembers.Count
            'we need to find max PLOT.
            For j = 0 To g2DNpts
                If Math.Abs(PlotArray(i, j)) > m Then
                    m = Math.Abs(PlotArray(i, j))
                End If
            Next
        Next
        If m > 0 Then
            ' Example: PlotWidth 600 and a largest value of 250 give 30 / 250 = 0.12 pixels per
            ' unit, so 250 plots 30 pixels off the member.
            PlotFactor = (0.05 * PlotWidth) / m
        Else
            ' When every value is zero the factor is zero, and the curve lies on the member.
            PlotFactor = 0
        End If
        For i = 1 To gcolMembers.Count

            ' Arrays sized to the g2DNpts + 1 points of one member.
            Dim XX(g2DNpts), YY(g2DNpts), XXX(g2DNpts), YYY(g2DNpts) As Single
            x1 = CType(gcolMembers.Item(i).startNX * Scalefactor, Single)
            y1 = CType(gcolMembers.Item(i).startNY * Scalefactor, Single)
            x2 = CType(gcolMembers.Item(i).endNX * Scalefactor, Single)
            y2 = CType(gcolMembers.Item(i).endNY * Scalefactor, Single)
            dx = x2 - x1
            dy = y2 - y1
            Length = CType(gcolMembers.Item(i).Length * Scalefactor, Double)
            ' j * m / Length reduces to j / g2DNpts; for example with 10 intervals, point 3 sits
            ' 30% along the member.
            m = Length / g2DNpts

            'draw grid points on member from (0=x1,0=y1) to (g2DNpts = x2, g2DNpts = y2)

            On Error Resume Next
            For j = 0 To g2DNpts
                XX(j) = CType(x1 + dx * j * m / Length, Single)
                YY(j) = CType(y1 + dy * j * m / Length, Single)
                ' Offset along (-dy, dx) / Length, the normal turned counter-clockwise from the
                ' member direction. For a left-to-right horizontal member, positive values plot
                ' above it on screen. Length is the member's own Length scaled, so it must match
                ' the node spacing.
                XXX(j) = CType(XX(j) - PlotFactor * PlotArray(i, j) * dy / Length, Single)
                YYY(j) = CType(YY(j) + PlotFactor * PlotArray(i, j) * dx / Length, Single)
                gr.DrawLine(Pen, XX(j), -YY(j), XXX(j), -YYY(j))
                If ShowValues Then
                    If j = 0 Or j = g2DNpts Then
                        ' Only the first and last points are labelled, one line below the curve
                        ' point.
                        gr.DrawString(Format(PlotArray(i, j), "0.0"), Font, Brush, XXX(j), -YYY(j) + ht)
                    End If

                End If
                ' Joins each curve point to the one before it.
                If j > 0 Then
                    gr.DrawLine(Pen, XXX(j - 1), -YYY(j - 1), XXX(j), -YYY(j))
                End If
            Next

        Next
        gr.Dispose() : Pen.Dispose() : Font.Dispose() : Brush.Dispose()

    End Sub
    ''' <summary>
    ''' Draws the deflected frame in red by adding each end node's scaled displacement to the
    ''' member's end coordinates and joining the ends with straight lines. The largest X or Y
    ''' displacement over all nodes is scaled to 5% of PlotWidth. With ShowValues, the unscaled X
    ''' and Y displacements are written at each displaced node.
    ''' </summary>
    Public Sub PlotDeflections(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByVal PlotWidth As Single)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))
        Dim i As Short
        Dim pen As Pen = New Pen(Color.Black, 1)
        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim Brush As SolidBrush = New SolidBrush(Color.Black)
        Dim ht As Single = Font.GetHeight
        Dim MaxD As Double      'maximum deflection
        Dim PlotFactor As Double
        Dim x1, y1, x2, y2 As Single
        'find max deflection
        For i = 1 To gcolNodes.Count
            If Math.Abs(gDelta_X(i)) > MaxD Then MaxD = Math.Abs(gDelta_X(i))
            If Math.Abs(gDelta_Y(i)) > MaxD Then MaxD = Math.Abs(gDelta_Y(i))
        Next
        If MaxD = 0 Then
            PlotFactor = 0
        Else
            ' Example: PlotWidth 600 and MaxD 0.02 give 1500 pixels per unit, so the largest move
            ' shows as 30 pixels.
            PlotFactor = (0.05 * PlotWidth) / MaxD      'scale plot factor of MaxD
        End If
        'create the plot array of deflections
        For i = 1 To gcolMembers.Count

            ' Only translations are used, so members stay straight between their displaced ends.
            x1 = CType(gcolMembers.Item(i).startNX * Scalefactor + PlotFactor * gDelta_X(gcolMembers.Item(i).startNi), Single)
            y1 = CType(gcolMembers.Item(i).startNY * Scalefactor + PlotFactor * gDelta_Y(gcolMembers.Item(i).startNi), Single)
            x2 = CType(gcolMembers.Item(i).endNX * Scalefactor + PlotFactor * gDelta_X(gcolMembers.Item(i).endNi), Single)
            y2 = CType(gcolMembers.Item(i).endNY * Scalefactor + PlotFactor * gDelta_Y(gcolMembers.Item(i).endNi), Single)
            gr.DrawLine(Pens.Red, x1, -y1, x2, -y2)
        Next
        If ShowValues Then
            For i = 1 To gcolNodes.Count
                x1 = CType(gcolNodes.Item(i).X * Scalefactor + PlotFactor * gDelta_X(i), Single)
                y1 = CType(gcolNodes.Item(i).Y * Scalefactor + PlotFactor * gDelta_Y(i), Single)
                ' Values above 1000 or below 0.001, which includes zero and every negative value,
                ' are shown in scientific notation with three decimals; the rest show three fixed
                ' decimals.
                If gDelta_X(i) > 1000 Or gDelta_X(i) < 0.001 Then
                    gr.DrawString("x " & Format(gDelta_X(i), "0.000e00"), Font, Brush, x1, -y1)
                Else
                    gr.DrawString("x " & Format(gDelta_X(i), "0.000"), Font, Brush, x1, -y1)
                End If
                If gDelta_Y(i) > 1000 Or gDelta_Y(i) < 0.001 Then
                    gr.DrawString("y " & Format(gDelta_Y(i), "0.000e00"), Font, Brush, x1, -y1 - ht)
                Else
                    gr.DrawString("y " & Format(gDelta_Y(i), "0.000"), Font, Brush, x1, -y1 - ht)
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Draws the support symbols on the given bitmap under its own offset translation, using the
    ''' same shapes and codes as DrawSupport, and with ShowValues it adds the FX, FY and MZ labels
    ''' of each support reaction in red.
    ''' </summary>
    Public Sub PlotSupports(ByRef bmp As Bitmap, ByVal OffsetX As Double, ByVal OffsetY As Double, ByVal Scalefactor As Double, ByVal ShowValues As Boolean, ByRef colour As Color)

        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        gr.TranslateTransform(CType(OffsetX, Single), CType(OffsetY, Single))

        'restraint code has to be in correct format   ie   "12" not  "21"

        Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim Pen As Pen = Pens.Black
        Dim Brush As Brush = Brushes.Black
        Dim DotBrush As Brush = Brushes.Red
        Dim x, y As Integer            'screen coords
        Dim pnt(4) As PointF           'triangles 
        Dim pn1 As Point, pn2 As Point, pn3 As Point, pn4 As Point


        Dim ht As Single = Font.GetHeight
        Dim RoW As Single = 7       'length of support
        Dim RoH As Single = RoW     'height of support
        Dim st As Short, en As Short
        Dim N As Short
        Dim rect As RectangleF          'spring
        Dim Supp As CSupport
        Dim SpacePoint As cNode   'node of the support

        '* Does the structure have any supports?
        st = 1
        en = gcolAllSupports.Count
        For N = st To en
            Supp = CType(gcolAllSupports.Item(N), CSupport)

            'Set the coords in pixel coord
            SpacePoint = CType(gcolNodes.Item(CStr(CInt(Supp.node))), cNode)
            x = CInt(SpacePoint.X * Scalefactor)
            y = CInt((-SpacePoint.Y) * Scalefactor)

            Select Case Supp.Restraint

                Case 12
                    'horizontal translation only
                    pnt(0).X = x
                    pnt(0).Y = y
                    pnt(1).X = x - RoW
                    pnt(1).Y = y + 2 * RoH
                    pnt(2).X = x + RoW
                    pnt(2).Y = y + 2 * RoH
                    pnt(3).X = x
                    pnt(3).Y = y
                    gr.FillPolygon(Brush, pnt)

                Case 2

                    'horizontal translation and rotation
                    pnt(0).X = x
                    pnt(0).Y = y
                    pnt(1).X = x - RoW
                    pnt(1).Y = y + 2 * RoH
                    pnt(2).X = x + RoW
                    pnt(2).Y = y + 2 * RoH
                    pnt(3).X = x
                    pnt(3).Y = y
                    gr.FillPolygon(Brush, pnt)

                    'rotation    small dia circle
                    gr.DrawEllipse(Pen, x - RoW, y + 2 * RoH, RoW, RoH)
                    gr.DrawEllipse(Pen, x, y + 2 * RoH, RoW, RoH)

                ' Triangle pointing at the node from the left, with two circles stacked further
                ' left.
                Case 1    'rest along x axis.
                    pnt(0).X = x
                    pnt(0).Y = y
                    pnt(1).X = x - 2 * RoW
                    pnt(1).Y = y + RoH
                    pnt(2).X = x - 2 * RoW
                    pnt(2).Y = y - RoH
                    pnt(3).X = x
                    pnt(3).Y = y
                    gr.FillPolygon(Brush, pnt)
                    'small dia circle
                    gr.DrawEllipse(Pen, x - 3 * RoW, y, RoW, RoH)
                    gr.DrawEllipse(Pen, x - 3 * RoW, (y - RoH), RoW, RoH)


                Case 123
                    'fixed support       ooooo or encastre
                    gr.FillRectangle(Brush, x - RoW, y, 2 * RoW, RoW)

                Case 23
                    'pinned                 ooooo
                    'encastre in rotation
                    gr.FillRectangle(Brush, x - RoW, y, 2 * RoW, RoW)

                    'yes bolts
                    gr.DrawEllipse(Pen, x - RoW, y + RoW, RoW, RoH)
                    gr.DrawEllipse(Pen, x, y + RoW, RoW, RoH)

                Case 13
                    'pinned                 oo
                    'encastre in vert translation    oo

                    gr.FillRectangle(Brush, x - RoW, y - RoH, RoW, 2 * RoW)

                    'yes bolts
                    gr.DrawEllipse(Pen, x - 2 * RoW, y - RoH, RoW, RoH)
                    gr.DrawEllipse(Pen, x - 2 * RoW, y, RoW, RoH)

                Case 201
                    'pinned                   o----o
                    'springs
                    pn1.X = CInt(x - RoW) : pn1.Y = CInt(y + RoH)
                    pn2.X = CInt(x - 2 * RoW) : pn2.Y = CInt(y - RoH)

                    pn3.X = CInt(x - 3 * RoW) : pn3.Y = CInt(y + RoH)
                    pn4.X = CInt(x - 4 * RoW) : pn4.Y = CInt(y - RoH)


                    'vertical hatched lines
                    gr.DrawLine(Pen, x, y, pn1.X, pn1.Y)
                    gr.DrawLine(Pen, pn1.X, pn1.Y, pn2.X, pn2.Y)
                    gr.DrawLine(Pen, pn2.X, pn2.Y, pn3.X, pn3.Y)
                    gr.DrawLine(Pen, pn3.X, pn3.Y, pn4.X, pn4.Y)

                Case 202
                    'encastre in rotation  o/\/\/\/\
                    'springs in vert translation
                    'prev case (201) was translation and no rotation

                    pn1.X = CInt(x - RoW) : pn1.Y = CInt(y + RoH)
                    pn2.X = CInt(x + RoW) : pn2.Y = CInt(y + 2 * RoH)

                    pn3.X = CInt(x - RoW) : pn3.Y = CInt(y + 3 * RoH)
                    pn4.X = CInt(x + RoW) : pn4.Y = CInt(y + 4 * RoH)


                    'vertical hatched lines
                    gr.DrawLine(Pen, x, y, pn1.X, pn1.Y)
                    gr.DrawLine(Pen, pn1.X, pn1.Y, pn2.X, pn2.Y)
                    gr.DrawLine(Pen, pn2.X, pn2.Y, pn3.X, pn3.Y)
                    gr.DrawLine(Pen, pn3.X, pn3.Y, pn4.X, pn4.Y)

                ' Circle 21 pixels across centred on the node, labelled kz in red.
                Case 203
                    'torsional spring

                    'small dia spring

                    rect.Width = 3 * RoW
                    rect.Height = rect.Width
                    rect.X = x - rect.Width / 2
                    rect.Y = y - rect.Width / 2

                    gr.DrawEllipse(Pen, rect)

                    gr.DrawString("    kz", Font, DotBrush, x, y)
                Case Else
                    ' Unknown codes show a modal message box for each such support.
                    MsgBox("No supports, sub PlotSupports")
            End Select

        Next

        'support reactions
        If ShowValues Then
            ' Items must be CSupport for the typed loop variable; labels stack one font line
            ' apart, 5 pixels right of the node.
            For Each Supp In gcolSupportReactions
                SpacePoint = CType(gcolNodes.Item(CStr(CInt(Supp.node))), cNode)
                x = CInt(SpacePoint.X * Scalefactor + 5)
                y = CInt((-SpacePoint.Y) * Scalefactor)
                gr.DrawString(" x " & Format(Supp.FX, "0.0"), Font, DotBrush, x, y)
                gr.DrawString(" y " & Format(Supp.FY, "0.0"), Font, DotBrush, x, y + ht)
                gr.DrawString(" mz " & Format(Supp.MZ, "0.0"), Font, DotBrush, x, y + 2 * ht)
            Next
        End If
        ' Stock pens and brushes are shared by the framework and must not be disposed, so only the
        ' Graphics and the font made here are released.
        gr.Dispose() : Font.Dispose()

    End Sub

    ''' <summary>
    ''' Fits the node bounding box into a square TotalWidth pixels wide with BorderRatio of that
    ''' width left at each side, using the larger of width and height. Example: TotalWidth 500,
    ''' BorderRatio 0.1, nodes spanning x 0 to 10 and y 0 to 5 give scale 40, Xoffpx 50 and Yoffpx
    ''' 350, so node (10, 5) lands at (450, 150). If all nodes coincide, the divisor is zero and the
    ''' scale is infinite.
    ''' </summary>
    Public Sub GetFramePlottingScale(ByVal TotalWidth As Single, ByVal BorderRatio As Single, ByRef PlotScale As Single, ByRef Xoffpx As Single, ByRef Yoffpx As Single)

        Dim MaxX As Double, MinX As Double, MaxY As Double, MinY As Double, Width As Double, Height As Double
        Dim locX As Double, locY As Double, i As Short

        Dim N1 As cNode = gcolNodes.Item(1)
        MinX = N1.X
        MaxX = MinX
        MinY = N1.Y
        MaxY = MinY
        For i = 2 To gcolNodes.Count
            N1 = gcolNodes.Item(i)
            MinX = Math.Min(MinX, N1.X)
            MaxX = Math.Max(MaxX, N1.X)
            MinY = Math.Min(MinY, N1.Y)
            MaxY = Math.Max(MaxY, N1.Y)
        Next i
        Width = (MaxX - MinX)           'structure width
        Height = (MaxY - MinY)          'structure height
        locX = MinX + Width / 2         'centre of bounding rectangle co-ords
        locY = MinY + Height / 2        'centre of bounding rectangle co-ords
        PlotScale = TotalWidth * (1 - 2 * BorderRatio) / Math.Max(Width, Height)
        Xoffpx = TotalWidth / 2 - locX * PlotScale
        ' Added rather than subtracted because drawn Y is negated, which puts the box centre at
        ' TotalWidth / 2 on screen.
        Yoffpx = TotalWidth / 2 + locY * PlotScale

    End Sub

    ''' <summary>
    ''' Same fit as the node version, but over rows 1 to the upper bound of XYarray with X in column
    ''' 1 and Y in column 2; row 0 and column 0 are not read.
    ''' </summary>
    Public Sub GetFramePlottingScale(ByVal TotalWidth As Single, ByVal BorderRatio As Single, ByVal XYarray As Double(,), ByRef PlotScale As Single, ByRef Xoffpx As Single, ByRef Yoffpx As Single)

        Dim MaxX As Double, MinX As Double, MaxY As Double, MinY As Double, Width As Double, Height As Double
        Dim locX As Double, locY As Double, i As Long

        MinX = XYarray(1, 1)
        MaxX = MinX
        MinY = XYarray(1, 2)
        MaxY = MinY
        For i = 2 To XYarray.GetUpperBound(0)
            MinX = Math.Min(MinX, XYarray(i, 1))
            MaxX = Math.Max(MaxX, XYarray(i, 1))
            MinY = Math.Min(MinY, XYarray(i, 2))
            MaxY = Math.Max(MaxY, XYarray(i, 2))
        Next i
        Width = (MaxX - MinX)           'structure width
        Height = (MaxY - MinY)          'structure height
        locX = MinX + Width / 2         'centre of bounding rectangle co-ords
        locY = MinY + Height / 2        'centre of bounding rectangle co-ords
        PlotScale = TotalWidth * (1 - 2 * BorderRatio) / Math.Max(Width, Height)
        Xoffpx = TotalWidth / 2 - locX * PlotScale
        Yoffpx = TotalWidth / 2 + locY * PlotScale

    End Sub

    ''' <summary>
    ''' Fits a given rectangle whose Y is its top edge, Y up, into a square of side equal to its
    ''' larger dimension, scaled to 80% of TotalWidth. The offsets put the square's top-left at
    ''' device (0, 0), so the unused 20% lies right and below. Example: X 0, Y 5, width 10, height 5
    ''' and TotalWidth 500 give scale 40, Xoffpx 0 and Yoffpx 300.
    ''' </summary>
    Public Sub GetFramePlottingScale(ByVal TotalWidth As Single, ByVal PlotR As RectangleF, ByRef PlotScale As Single, ByRef Xoffpx As Single, ByRef Yoffpx As Single)


        Dim locX As Double, locY As Double
        Dim rect As RectangleF
        locX = PlotR.X + PlotR.Width / 2     'centre of bounding rectangle co-ords
        ' The centre lies half the height below the top edge.
        locY = PlotR.Y - PlotR.Height / 2        'centre of bounding rectangle co-ords

        rect.Width = Math.Max(PlotR.Width, PlotR.Height)
        rect.Height = rect.Width
        rect.X = locX - rect.Width / 2
        ' Top edge of the square in model Y, half a side above the centre.
        rect.Y = locY + rect.Height / 2

        PlotScale = 0.8 * TotalWidth / (rect.Width)
        Xoffpx = -rect.X * PlotScale
        Yoffpx = rect.Y * PlotScale

    End Sub
    ''' <summary>
    ''' Returns only a scale: PlotWidth over the larger of the node box's width and height, with no
    ''' border. Example: PlotWidth 600 and a 12-by-8 box give 50.
    ''' </summary>
    Public Function GetFramePlottingScale(ByVal PlotWidth As Single) As Double
        Dim MaxX As Double, MinX As Double, MaxY As Double, MinY As Double, Width As Double, Height As Double
        Dim i As Short

        Dim N1 As cNode = gcolNodes.Item(1)
        MinX = N1.X
        MaxX = MinX
        MinY = N1.Y
        MaxY = MinY

        For i = 2 To gcolNodes.Count
            N1 = gcolNodes.Item(i)
            MinX = Math.Min(MinX, N1.X)
            MaxX = Math.Max(MaxX, N1.X)
            MinY = Math.Min(MinY, N1.Y)
            MaxY = Math.Max(MaxY, N1.Y)
        Next i
        Width = (MaxX - MinX)           'structure width
        Height = (MaxY - MinY)          'structure height
        GetFramePlottingScale = PlotWidth / Math.Max(Width, Height)

    End Function
    ''' <summary>
    ''' Sets the caption of the default frmDisplay instance and adds five lines per node to the list
    ''' box: user number, 1-based position in the collection, X, Y and a blank separator.
    ''' </summary>
    Public Sub DisplayNodeProperties(ByRef obj As ListBox)

        With frmDisplay
            .Text = " Node properties"
        End With

        Dim inode As Short = 0

        For Each Nde As cNode In gcolNodes
            inode = CType(inode + 1, Short)
            obj.Items.Add(" user number " & vbTab & CInt(Nde.ID))
            obj.Items.Add(" internal number " & vbTab & CInt(inode))
            obj.Items.Add(" X coord.    " & vbTab & Format(Nde.X, "0.000"))
            obj.Items.Add(" Y coord.    " & vbTab & Format(Nde.Y, "0.000"))
            obj.Items.Add(" ")
        Next Nde
    End Sub
    ''' <summary>
    ''' Adds one block of labelled lines per member to the list box, ending with a blank line.
    ''' Values inside the With Mem.Section block that start with a dot are read from the section;
    ''' Mem-qualified values and those after End With come from the member.
    ''' </summary>
    Public Sub DisplayMemberProperties(ByRef obj As ListBox)

        With frmDisplay
            .Text = " Member properties"
        End With

        For Each Mem As CMember In gcolMembers
            With Mem
                obj.Items.Add(" user number " & vbTab & CInt(Mem.Number))
                obj.Items.Add(" Description " & vbTab & Mem.ID)
                obj.Items.Add(" Start node.." & vbTab & CInt(Mem.startN))
                obj.Items.Add(" End node ..." & vbTab & CInt(Mem.endN))
                obj.Items.Add(" Start release." & vbTab & CInt(Mem.startRelease))
                obj.Items.Add(" End release." & vbTab & CInt(Mem.endRelease))
                With Mem.Section
                    ' CSng shortens the value to single precision for display.
                    obj.Items.Add(" Area (CSA)  " & vbTab & CStr(CSng(Mem.Area)))
                    obj.Items.Add(" I bending .." & vbTab & CStr(CSng(Mem.Ibend)))
                    obj.Items.Add(" I x-x axis  .." & vbTab & CStr(CSng(.Ixx)))
                    obj.Items.Add(" I y-y axis  .." & vbTab & CStr(CSng(.Iyy)))
                    obj.Items.Add(" Z xx (elas) " & vbTab & CStr(CSng(.Zxx)))
                    obj.Items.Add(" Z yy (elas) " & vbTab & CStr(CSng(.Zyy)))
                    obj.Items.Add(" S xx (plas) " & vbTab & CStr(CSng(.Sxx)))
                    obj.Items.Add(" S yy (plas) " & vbTab & CStr(CSng(.Syy)))
                    obj.Items.Add(" r (x-x axis).." & vbTab & CStr(.rxx))
                    obj.Items.Add(" r (y-y axis).." & vbTab & CStr(.ryy))
                End With
                obj.Items.Add(" J torsion..." & vbTab & CStr(.J_Tor))
                obj.Items.Add(" I warping..." & vbTab & CStr(.Iw))
                obj.Items.Add(" Memb length." & vbTab & CStr(Mem.Length))
                obj.Items.Add(" Shape No. .." & vbTab & CInt(Mem.Shape))
                obj.Items.Add(" bending axis" & vbTab & Mem.axis)
                obj.Items.Add(" Depth/Dia .." & vbTab & CStr(Mem.D))
                obj.Items.Add(" B flange  .." & vbTab & CStr(Mem.Bf))
                obj.Items.Add(" T flange  .." & vbTab & CStr(Mem.Tf))
                obj.Items.Add(" tweb/wall .." & vbTab & CStr(Mem.tw))
                obj.Items.Add(" Lb (beam) .." & vbTab & Format(Mem.Lb, "0.000"))
                obj.Items.Add(" Lx (column) " & vbTab & Format(Mem.Lx, "0.000"))
                obj.Items.Add(" Ly (column) " & vbTab & Format(Mem.Ly, "0.000"))
                obj.Items.Add(" Cb (AISC)..." & vbTab & CStr(Mem.Cb))
                obj.Items.Add(" Cmx (col.).." & vbTab & CStr(Mem.Cmx))
                obj.Items.Add(" Cmy (col.).." & vbTab & CStr(Mem.Cmy))
                obj.Items.Add(" Out of plane Axial" & vbTab & Mem.OutPlaneAxial)
                obj.Items.Add(" wave Cd " & vbTab & CStr(Mem.Cd))
                obj.Items.Add(" wave Cm" & vbTab & CStr(Mem.Cm))
                obj.Items.Add(" wave flooded?" & vbTab & CStr(Mem.IsFlooded))
                obj.Items.Add("  ")
            End With
        Next Mem

    End Sub
    ''' <summary>
    ''' Lists three blocks in the list box: every support, then gcolSupports, then gcolSprings. Only
    ''' the last two blocks include the FX, FY and MZ reactions.
    ''' </summary>
    Public Sub DisplaySupportProperties(ByRef obj As ListBox)

        With frmDisplay
            .Text = " Supports"
        End With

        obj.Items.Add(" ALL Supports ")
        For Each Spt As CSupport In gcolAllSupports
            With Spt
                obj.Items.Add(" user number      " & vbTab & CInt(.node))
                obj.Items.Add(" node (internal)  " & vbTab & CInt(.nodei))
                obj.Items.Add(" description      " & vbTab & .Description)
                obj.Items.Add(" restraint code   " & vbTab & CInt(.Restraint))
                obj.Items.Add(" spring value     " & vbTab & CStr(.KS))
                obj.Items.Add(" ")
            End With
        Next Spt
        obj.Items.Add(" FIXED supports ")
        For Each Spt As CSupport In gcolSupports
            With Spt
                obj.Items.Add(" user number      " & vbTab & CInt(.node))
                obj.Items.Add(" node (internal)  " & vbTab & CInt(.nodei))
                obj.Items.Add(" description      " & vbTab & .Description)
                obj.Items.Add(" restraint code   " & vbTab & CInt(.Restraint))
                obj.Items.Add(" spring value     " & vbTab & .KS)
                obj.Items.Add(" reaction FX      " & vbTab & .FX)
                obj.Items.Add(" reaction FY      " & vbTab & .FY)
                obj.Items.Add(" reaction MZ      " & vbTab & .MZ)
                obj.Items.Add(" ")
            End With
        Next Spt
        obj.Items.Add(" SPRING supports ")
        For Each Spt As CSupport In gcolSprings
            With Spt
                obj.Items.Add(" user number      " & vbTab & CInt(.node))
                obj.Items.Add(" node (internal)  " & vbTab & CInt(.nodei))
                obj.Items.Add(" description      " & vbTab & .Description)
                obj.Items.Add(" restraint code   " & vbTab & CInt(.Restraint))
                obj.Items.Add(" spring value     " & vbTab & .KS)
                obj.Items.Add(" reaction FX      " & vbTab & .FX)
                obj.Items.Add(" reaction FY      " & vbTab & .FY)
                obj.Items.Add(" reaction MZ      " & vbTab & .MZ)
                obj.Items.Add(" ")
            End With
        Next Spt

    End Sub

    ''' <summary>
    ''' An empty name gives the bare titles; otherwise the name is appended after three spaces in
    ''' brackets, so frame1.dat gives 2D Structure   (frame1.dat).
    ''' </summary>
    Public Sub SetFormCaptions(ByRef fname As String)
        'title the 2D structure and member property forms
        Dim SS As String
        If fname = "" Then
            SS = ""
        Else
            SS = "   (" & fname & ")"
        End If
        frm2DStructure.Text = "2D Structure" & SS
        frm2DGeometry.Text = "2D Member Properties" & SS

    End Sub

    ''' <summary>
    ''' Writes the model as a text file of headed blocks in a fixed order: filename, SW settings,
    ''' Nodes, Members, Youngs Modulus, Supports with fixed supports then springs, WAVE DATA,
    ''' CURRENT DATA, MARINE GROWTH, LRFD Factors, Node loads and Member loads. Columns are set with
    ''' TAB positions, and header rows start with an asterisk. Any change to order, columns or
    ''' formats changes the file layout.
    ''' </summary>
    Public Sub Save_2D_file(ByVal fname As String)

        Dim i As Short
        Dim st As Short
        Dim en As Short


        ' Saving to any name except the fixed path compared here also updates the structure file
        ' label and the form captions.
        If fname <> "c:\wv_safe.dat" Then
            frm2DStructure.lblStructureFile_1.Text = fname
            SetFormCaptions(fname)
        End If

        Dim filehandle As Short
        ' FreeFile returns the next unused file number for the FileOpen family of calls.
        filehandle = CType(FreeFile(), Short) ' get unused file handle

        ' Only IOException is handled, with a message and a return before anything is written;
        ' other exceptions reach the caller.
        Try
            ' OpenMode.Output creates the file or replaces its contents.
            FileOpen(filehandle, fname, OpenMode.Output)
        Catch IOex As System.IO.IOException
            MsgBox(IOex.ToString, vbExclamation, "file save error")
            Exit Sub
        End Try


        'write a heading before each block of data so it can be found and read back in easily.


        ' Print to the text file.

        PrintLine(filehandle, TAB(5), "Filename= " & gs_StructureFile)

        'print the node coord array

        PrintLine(filehandle)
        ' Self weight settings, on the SW line Read_file looks for before the nodes.
        PrintLine(filehandle, "SW", TAB(5), gAddSelfWeight, TAB(15), gMaterialDensity, TAB(25), gLoadFactor2D_SW, TAB(35), gLoadFactor2D_All)
        ' One row per node: ID at column 5, then X and Y with three decimals, so 2.5 is written as
        ' 2.500.
        PrintLine(filehandle, TAB(5), "Nodes", TAB(20), "|  x", TAB(40), "|  y")

        For i = 1 To gcolNodes.Count
            PrintLine(filehandle,
                      TAB(5), gcolNodes.Item(i).ID,
                      TAB(20), Format(gcolNodes.Item(i).X, "0.000"),
                      TAB(40), Format(gcolNodes.Item(i).Y, "0.000"))
        Next i

        '******************************************

        PrintLine(filehandle)
        PrintLine(filehandle, TAB(5), "Members")

        ' Print adds no line end, so this and the next Print continue the same header line that
        ' PrintLine finishes.
        Print(filehandle,
                  TAB(5), "* No",
                  TAB(10), "|start",
                  TAB(16), "|end",
                  TAB(20))
        Print(filehandle,
                        "| s",
                        TAB(23), "|e",
                        TAB(30))
        PrintLine(filehandle,
                  "|   Ibend",
                  TAB(45), "| area",
                  TAB(60), "|Section ID")


        With gcolMembers

            ' Each member takes seven lines: numbering, ends, releases and section values; shape
            ' and dimensions; lengths and out-of-plane values; Cb to Units; the four 5950 values;
            ' rx to Iw; and Cd, Cm and IsFlooded.
            For i = 1 To .Count

                Print(filehandle,
                      TAB(1), .Item(i).Number,
                      TAB(10), .Item(i).startN,
                      TAB(16), .Item(i).endN,
                      TAB(20))


                Print(filehandle,
                      .Item(i).startRelease,
                      TAB(23), .Item(i).endRelease,
                      TAB(30))
                Dim Area, Ibend As Double
                ' The round trip through the format string keeps five significant figures; for
                ' example 0.0123456 becomes 0.012346.
                Area = CDbl(Format(CSng(.Item(i).Area), "00.000e+00"))
                Ibend = CDbl(Format(CSng(.Item(i).Ibend), "00.000e+00"))

                PrintLine(filehandle,
                          Ibend, TAB(45), Area, TAB(60),
                          LTrim(RTrim(CStr(.Item(i).ID))))


                'print the shape of column and dims

                Print(filehandle, .Item(i).Shape, TAB(10), Format(.Item(i).D, "0.00000"))

                ' Shape 2 writes tw in the first dimension column followed by two zeros; every
                ' other shape writes Bf, Tf and tw.
                If .Item(i).Shape <> 2 Then
                    PrintLine(filehandle, TAB(20), Format(.Item(i).Bf, "0.00000"),
                        TAB(30), Format(.Item(i).Tf, "0.00000"),
                        TAB(40), Format(.Item(i).tw, "0.00000"))
                Else
                    PrintLine(filehandle, TAB(20), Format(.Item(i).tw, "0.00000"),
                       TAB(30), 0, TAB(40), 0)
                End If

                ' "00.000" pads to at least two integer digits, so 3.5 is written as 03.500.
                Print(filehandle, Format(.Item(i).Lb, "00.000"),
                            TAB(15), Format(.Item(i).Lx, "00.000"),
                            TAB(30))


                PrintLine(filehandle, Format(.Item(i).Ly, "00.000"),
                          TAB(45), CSng(.Item(i).OutPlaneAxial),
                          TAB(60), CSng(.Item(i).OutPlaneMoment))


                PrintLine(filehandle, .Item(i).Cb, TAB(20), .Item(i).Cmx, TAB(30), .Item(i).Cmy, TAB(40), .Item(i).Fy, TAB(50), .Item(i).Axis, TAB(60), .Item(i).Section.Units)
                PrintLine(filehandle, .Item(i).mLT5950, TAB(20), .Item(i).mx5950, TAB(30), .Item(i).my5950, TAB(40), .Item(i).myx5950)
                Print(filehandle, CSng(.Item(i).rx), TAB(15), CSng(.Item(i).ry), TAB(30))
                PrintLine(filehandle, CSng(.Item(i).rt), TAB(45), CSng(.Item(i).J_Tor), TAB(60), CSng(.Item(i).Iw))

                PrintLine(filehandle, CSng(.Item(i).Cd), TAB(15), CSng(.Item(i).Cm), TAB(30), .Item(i).IsFlooded)
            Next i

            '*********************

            'write youngs modulus
            PrintLine(filehandle)
            PrintLine(filehandle, TAB(5), "Youngs Modulus ")
            PrintLine(filehandle, TAB(5), (gE_Young))

            '****************************

            PrintLine(filehandle)
            PrintLine(filehandle, TAB(5), "Supports")
            PrintLine(filehandle, TAB(5), "* n", TAB(10), "| code", TAB(20), "|suppressions", TAB(35), "|spring stiffness")

            With gcolSupports
                st = 1          'first index of the collection is 1
                en = .Count

                ' Fixed supports write node, restraint code and description; the spring rows below
                ' add KS at column 35.
                For i = st To en
                    PrintLine(filehandle, .Item(i).node, TAB(10), .Item(i).Restraint, TAB(20), .Item(i).Description)
                Next
            End With

            '******supports end
            With gcolSprings
                st = 1          'first index of the collection is 1
                en = .Count

                For i = st To en
                    PrintLine(filehandle, .Item(i).node, TAB(10), .Item(i).Restraint, TAB(20), .Item(i).Description, TAB(35), .Item(i).KS)
                Next
            End With
            'loads
            PrintLine(filehandle)
            PrintLine(filehandle, TAB(5), "WAVE DATA")

            Print(filehandle, TAB(5), "* H", TAB(10), "| T", TAB(20), "| D", TAB(30), "| Xcrest")
            PrintLine(filehandle, TAB(40), "| Ymud", TAB(50), "| Vel enh")
            ' The wave values share one line, split across Print and PrintLine to reach columns 40
            ' and 50.
            Print(filehandle, gWaveData.WaveHeight, TAB(10), gWaveData.WavePeriod, TAB(20), gWaveData.StillWaterDepth, TAB(30), gWaveData.CrestXcoord)
            PrintLine(filehandle, TAB(40), gWaveData.SeaBedYcoord, TAB(50), gWaveData.VelocityEnhancementHoriz)

        End With

        PrintLine(filehandle, TAB(5), "CURRENT DATA")

        PrintLine(filehandle, TAB(5), "* D", TAB(10), "| V")
        st = 1          'first index of the collection is 1
        en = gcolCurrentDataSets.Count
        Dim Currdata As cCurrentData
        For i = st To en
            Currdata = gcolCurrentDataSets.Item(i)
            PrintLine(filehandle, Currdata.Level, TAB(10), Currdata.Velocity)
        Next i

        'marine growth
        PrintLine(filehandle, TAB(5), "MARINE GROWTH")
        PrintLine(filehandle, TAB(5), "* D", TAB(10), "| T")
        st = 1          'first index of the collection is 1
        en = gcolGrowthDataSets.Count
        Dim Growthdat As cMarineGrowth
        For i = st To en
            Growthdat = gcolGrowthDataSets.Item(i)
            ' Thickness is divided by 1000 on write, so 50 is stored as 0.05.
            PrintLine(filehandle, Growthdat.Level, TAB(10), (Growthdat.Thickness) / 1000)
        Next i

        'save the factors
        '*******************************
        PrintLine(filehandle, TAB(5), "LRFD Factors")
        PrintLine(filehandle, TAB(5), "* D", TAB(10), "| W")

        PrintLine(filehandle, gLRDF_LoadFactors.FactorD1, TAB(10), gLRDF_LoadFactors.FactorW)

        '*********************

        'Penalty factors loaded later from data file and not stored on this file.
        PrintLine(filehandle, TAB(5), "Node loads")
        PrintLine(filehandle, TAB(5), "* node", TAB(15), "|Load")

        For i = 1 To gcolNodeLoads.Count
            Dim NodeLoad As cNodeLoad = gcolNodeLoads.Item(i)
            Print(filehandle, TAB(5), (NodeLoad.NodeID), TAB(15))
            ' Direction codes become FX, FY or MZ; any other code writes no direction text, and
            ' the load still follows on the same line.
            Select Case NodeLoad.Direction
                Case 1 : Print(filehandle, "FX", TAB(20))
                Case 2 : Print(filehandle, "FY", TAB(20))
                Case 3 : Print(filehandle, "MZ", TAB(20))

            End Select
            PrintLine(filehandle, gcolNodeLoads.Item(i).Load)
        Next

        PrintLine(filehandle)
        ' Member loads close the file, in the columns Read_file reads them from.
        PrintLine(filehandle, TAB(5), "Member loads")
        Print(filehandle, TAB(5), "* memb", TAB(12), "|type", TAB(18), "|axes", TAB(25), "|P,M,w1", TAB(35))
        PrintLine(filehandle, "|a", TAB(45), "|w2", TAB(55), "|b")
        For i = 1 To gcolMemberLoads.Count
            ' Each member load row holds member, description, axis code, then val1 with Ls and
            ' val2 with l, values to four decimals and positions to three.
            Print(filehandle, TAB(2), gcolMemberLoads.Item(i).Member, TAB(12), gcolMemberLoads.Item(i).Description, TAB(18))
            Print(filehandle, gcolMemberLoads.Item(i).G_L & gcolMemberLoads.Item(i).X_Y, TAB(25))
            Print(filehandle, Format(gcolMemberLoads.Item(i).val1, "0.0000"), TAB(35), Format(gcolMemberLoads.Item(i).Ls, "0.000"), TAB(45))
            PrintLine(filehandle, Format(gcolMemberLoads.Item(i).val2, "0.0000"), TAB(55), Format(gcolMemberLoads.Item(i).l, "0.000"))
        Next
        FileClose(filehandle)      ' close the file.

    End Sub
    ''' <summary>
    ''' Returns a grid cell's value as a string, or an empty string when the value is null or empty
    ''' or when any exception is raised, such as a row or column index out of range.
    ''' </summary>
    Public Function fncDVGCellContents(ByVal DVG As DataGridView, ByVal row As Integer, ByVal cell As Integer) As String
        ' DGV - the Datagridview variable
        ' row - the Row of the DataGridView
        ' cell - the Column of the DGV.
        Dim SS As String = ""

        Try
            ' Value is an Object, so it is converted to String here by implicit conversion; a
            ' conversion failure also lands in the Catch.
            If String.IsNullOrEmpty(DVG.Rows(row).Cells(cell).Value) Then
            Else
                SS = DVG.Rows(row).Cells(cell).Value
            End If
        Catch ex As Exception
            SS = ""
        End Try

        Return SS

    End Function

End Module
