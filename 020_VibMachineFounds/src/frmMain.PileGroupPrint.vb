' Draws the pile-group part of a printed calculation sheet, one page per PrintPage call, and
' carries on across pages through form-level state. On the first page it prints the pile shape and
' breadth, taken from the first pile. If no analysis result can be read, it then prints a plain
' coordinate list and stops. Otherwise it prints the group's static and dynamic loads, then centre
' and second moments worked out afresh from the pile collection. A table follows with one row per
' pile. mPageCount and ak carry the page state and the next row between successive calls while
' HasMorePages is set.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Print Calculation Sheet"

    ''' <summary>
    ''' 1-based index of the next pile row to print, kept between PrintPage calls so a continuation
    ''' page resumes the table where the last page broke off.
    ''' </summary>
    Private ak As Short

    ''' <summary>
    ''' y is the vertical start position handed in by the caller; continuation pages ignore it and
    ''' restart at 180 below the continuation header.
    ''' </summary>
    Private Sub PrintPileGroupProperties(ByVal y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '______________________________________________________________________
        '   Version 2.0 03-JAN-2012' created.
        '_____________________________________________________________________

        'Variables
        Dim Loop_i As Short
        Dim m_i As Integer
        Dim Loop_iStart As Short
        Dim smallRedTxtBrush As System.Drawing.SolidBrush
        Dim smallBlackTxtBrush As System.Drawing.SolidBrush
        Dim dtToday As Date
        Dim Myfont As System.Drawing.Font
        Dim MyfontSmall As System.Drawing.Font
        Dim MyfontBold As System.Drawing.Font
        Dim MyPen As System.Drawing.Pen
        Dim MyRedPen As System.Drawing.Pen
        Dim lineHeight As Single ' Line by line increment
        Dim topOfForm As Integer
        Dim obpoint As cPileObject
        Dim Pile_Group As cPileGroup
        Dim Centre_of_gravity As cPileGroup
        Dim Margins As System.Drawing.SizeF
        Dim rectF1 As System.Drawing.RectangleF
        Dim strText As String

        'default margins 
        topOfForm = e.MarginBounds.X
        '8 columnss to print
        m_i = CInt(e.MarginBounds.Width / 10)
        ' The printable width is split into tenths and each column starts a whole number of tenths
        ' from the left margin, e.g. width 650 gives m_i = 65, so xCol_P4 sits 260 to the right of
        ' e.MarginBounds.X and xCol_P8 sits 520 to the right of it.
        Dim xCol_P1 As Single = topOfForm + m_i
        Dim xCol_P2 As Single = topOfForm + (2 * m_i)
        Dim xCol_P3 As Single = topOfForm + (3 * m_i)
        Dim xCol_P4 As Single = topOfForm + (4 * m_i)
        Dim xCol_P5 As Single = topOfForm + (5 * m_i)
        Dim xCol_P6 As Single = topOfForm + (6 * m_i)
        Dim xCol_P7 As Single = topOfForm + (7 * m_i)
        Dim xCol_P8 As Single = topOfForm + (8 * m_i)

        'Set up printing font and pen. 
        Myfont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        MyfontBold = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)

        MyPen = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        MyRedPen = New System.Drawing.Pen(System.Drawing.Color.Red, 1)

        'Small font, Arial with fixed values
        MyfontSmall = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular)

        'Set the font 
        smallRedTxtBrush = New SolidBrush(Color.Red)
        smallBlackTxtBrush = New SolidBrush(Color.Black)

        ' The fonts, pens and brushes are created before this Try, so the Finally disposes all of
        ' them on every exit, including each Exit Sub below.
        Try

        'printing font height.
        lineHeight = Myfont.GetHeight(e.Graphics)

        'print at this coordinate.
        Margins = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        'Make sure there are records to print.
        dtToday = VB.DateAndTime.Today

        Try
            ' Comparisons evaluate left to right, so this reads as (Count > 0) = False and is true
            ' for an empty collection. An exception, such as from a collection that is Nothing,
            ' prints the same message.
            If mcolPileObjects.Count > 0 = False Then
                e.Graphics.DrawString("No piles entered yet.", Myfont, System.Drawing.Brushes.Black, topOfForm, y)
                Exit Sub
            End If
        Catch ex As Exception
            'Quit and wait for first row.
            e.Graphics.DrawString("No piles entered yet.", Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            Exit Sub
        End Try

        obpoint = New cPileObject
        ' The collection is indexed from 1; the first pile stands in for the whole group when
        ' printing shape and breadth.
        obpoint = mcolPileObjects(1)

        ' The shared page number is set to 2 on every call, continuation pages included.
        mPageNumber = 2

        ' -1 marks the first entry into this section: it starts the table at pile 1 and moves to
        ' state 0 without printing a header. Entering with 0 prints the continuation header first.
        ' Any value above 0 skips both branches and resumes from ak further down.
        If mPageCount = -1 Then
            Loop_iStart = 1
            ak = 1
            mPageCount = 0
        ElseIf mPageCount = 0 Then
            ' Heading - if page is not the first.
            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
            ' - initialise values
            Loop_iStart = 1
            ak = 1
        End If


        ' ''Page 2........................................................

        If mPageCount = 0 Then

            ' Page properties and loads information ------------------------------
            If obpoint.Shape = "S" Then
                e.Graphics.DrawString("Pile shape is Square, breadth = ", _
                Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            Else
                e.Graphics.DrawString("Pile shape is circular, diameter = ", _
                Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            End If
            e.Graphics.DrawString(CStr(obpoint.Breadth), _
                Myfont, System.Drawing.Brushes.Black, xCol_P4, y)
            y = y + lineHeight

            obpoint = New cPileObject

            e.Graphics.DrawString("Pile group." _
                    , Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight

            ' If analysis has been run then do the following.
            Try
                Dim xx As Double
                xx = mResultsObject.PileGroup.PileLoadMax

            Catch ex As Exception
                e.Graphics.DrawString("Piles are entered, but no analysis run yet." _
                    , Myfont, System.Drawing.Brushes.Black, topOfForm, y)
                ' Without results only descriptions and X/Y coordinates are printed, to three
                ' decimals (1.5 prints as 1.500).
                y = y + 2 * lineHeight

                e.Graphics.DrawString("Pile", Myfont, System.Drawing.Brushes.Black, topOfForm, y)
                e.Graphics.DrawString("   X", Myfont, System.Drawing.Brushes.Black, xCol_P2, y)
                e.Graphics.DrawString("   Y", Myfont, System.Drawing.Brushes.Black, xCol_P3, y)
                y = y + lineHeight

                ' Piles Detail
                For Each obpoint In mcolPileObjects

                    e.Graphics.DrawString(obpoint.Description, Myfont, System.Drawing.Brushes.Black, topOfForm, y)
                    e.Graphics.DrawString(Format(obpoint.XCoordinate, "0.000"), Myfont, System.Drawing.Brushes.Black, xCol_P2, y)
                    e.Graphics.DrawString(Format(obpoint.YCoordinate, "0.000"), Myfont, System.Drawing.Brushes.Black, xCol_P3, y)
                    y = y + lineHeight

                Next obpoint

                ' Leaves without printing the load table; mPageCount stays 0 and HasMorePages is
                ' not set, so this ends the section.
                Exit Sub

            End Try


            ' Group loads come from the analysis results. Static values fill only the Pz, Mx and
            ' My columns, while dynamic values fill all six columns. Values use the named Format
            ' style for scientific notation.
            Pile_Group = mResultsObject.PileGroup

            e.Graphics.DrawString(" Pz(stat) load is from foundation plus equipment.", _
                Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight
            e.Graphics.DrawString(" Dynamic loads are absolute values.", _
                Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight
            e.Graphics.DrawString(" Pz (Max, Min) = Pz(static) +/- Pz(dynamic).", _
               Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight
            e.Graphics.DrawString(" Loads on Pile group about pile group CofG, including moment(s) from dynamic Pz offset.", _
                Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight

            e.Graphics.DrawString(" Units are Force.", _
                Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight


            e.Graphics.DrawString("   Px", Myfont, System.Drawing.Brushes.Black, xCol_P2, y)
            e.Graphics.DrawString("   Py", Myfont, System.Drawing.Brushes.Black, xCol_P3, y)
            e.Graphics.DrawString("   Pz", Myfont, System.Drawing.Brushes.Black, xCol_P4, y)
            e.Graphics.DrawString("   Mx", Myfont, System.Drawing.Brushes.Black, xCol_P5, y)
            e.Graphics.DrawString("   My", Myfont, System.Drawing.Brushes.Black, xCol_P6, y)
            e.Graphics.DrawString("   Mz", Myfont, System.Drawing.Brushes.Black, xCol_P7, y)
            y = y + lineHeight
            e.Graphics.DrawString("  static", Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            e.Graphics.DrawString(Format(Pile_Group.LoadStaticZ, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P4, y)
            e.Graphics.DrawString(Format(Pile_Group.MomentStaticXX, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P5, y)
            e.Graphics.DrawString(Format(Pile_Group.MomentStaticYY, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P6, y)
            y = y + lineHeight
            e.Graphics.DrawString("  dynamic", Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            e.Graphics.DrawString(Format(Pile_Group.LoadX, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P2, y)
            e.Graphics.DrawString(Format(Pile_Group.LoadY, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P3, y)
            e.Graphics.DrawString(Format(Pile_Group.LoadZ, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P4, y)
            e.Graphics.DrawString(Format(Pile_Group.MomentXX, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P5, y)
            e.Graphics.DrawString(Format(Pile_Group.MomentYY, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P6, y)
            e.Graphics.DrawString(Format(Pile_Group.MomentZZ, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P7, y)
            y = y + lineHeight

            Pile_Group = Nothing


            ' Calculate and print group properties on second page if available.
            'Only print if analysis has been run, else there is no data to print

            ' Start with a blank line.
            y = y + lineHeight

            '-------------------------------
            'format when printing
            ' Use first pile point to calculate the max load and print
            obpoint = mcolPileObjects(1)

            ' A new group object is built from the current pile collection and asked for its
            ' geometric properties only, so the centre and second moments below do not depend on
            ' the stored analysis results.
            Pile_Group = New cPileGroup

            'Copy local collection to temporary collection. 
            Pile_Group.PileObjectCollection = mcolPileObjects

            'Use Group object and calculate the group properties only.
            Pile_Group.GenerateGroupProperties()

            'Copy results into new object.
            Centre_of_gravity = Pile_Group

            e.Graphics.DrawString("Centre of gravity of pile group.", _
            Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight
            e.Graphics.DrawString("No. piles = " & CStr(Centre_of_gravity.NumberOfPiles), _
                            Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            e.Graphics.DrawString("X coord = " & Format(Centre_of_gravity.XcoordinateCentreofArea, "0.00"), _
                            Myfont, System.Drawing.Brushes.Black, xCol_P3, y)
            e.Graphics.DrawString("Y coord = " & Format(Centre_of_gravity.YcoordinateCentreofArea, "0.00"), _
                            Myfont, System.Drawing.Brushes.Black, xCol_P6, y)
            y = y + lineHeight
            e.Graphics.DrawString("Second moment of pile group about axis xx and yy.", _
                            Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight
            ' The bracketed formulas are printed as text; the numbers come from the properties set
            ' by GenerateGroupProperties.
            e.Graphics.DrawString("Ixx  = " & Format(Centre_of_gravity.IxxArea, "0.00") & "   (sum Ycoord^2)", _
                            Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight
            e.Graphics.DrawString("Iyy  = " & Format(Centre_of_gravity.IyyArea, "0.00") & "   (sum Xcoord^2)", _
                            Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight
            e.Graphics.DrawString("Izz  = " & Format(Centre_of_gravity.IzzArea, "0.00") & "   (Ipolar = Ixx + Iyy)", _
                            Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            y = y + lineHeight

            Centre_of_gravity = Nothing
        Else
            ' Continue the table of loads from the saved row.
            Loop_iStart = ak

            'Page 3...........................................................
            'Heading
            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            ' A fixed start position below the continuation header replaces the y passed in.
            y = 180
        End If

        ' Page loads information..........................................................


        y = y + lineHeight

        e.Graphics.DrawString("Pile coordinates and axial load.", _
           Myfont, System.Drawing.Brushes.Black, topOfForm, y)
        y = y + lineHeight

        e.Graphics.DrawString("Pile", Myfont, System.Drawing.Brushes.Black, topOfForm, y)
        e.Graphics.DrawString("  X", Myfont, System.Drawing.Brushes.Black, xCol_P1, y)
        e.Graphics.DrawString("  Y", Myfont, System.Drawing.Brushes.Black, xCol_P2, y)
        e.Graphics.DrawString("  PX", Myfont, System.Drawing.Brushes.Black, xCol_P3, y)
        e.Graphics.DrawString("  PY", Myfont, System.Drawing.Brushes.Black, xCol_P4, y)
        e.Graphics.DrawString("  PZ", Myfont, System.Drawing.Brushes.Black, xCol_P5, y)
        e.Graphics.DrawString("PZ(stat)", Myfont, System.Drawing.Brushes.Black, xCol_P6, y)
        ' The last two columns are nudged right by 10 and 20 to give the wider "PZ (Min)" and "PZ
        ' (Max)" labels room.
        e.Graphics.DrawString("PZ (Min)", Myfont, System.Drawing.Brushes.Black, xCol_P7 + 10, y)
        e.Graphics.DrawString("PZ (Max)", Myfont, System.Drawing.Brushes.Black, xCol_P8 + 20, y)
        y = y + lineHeight

        'Print piles loop _______________________
        For Loop_i = Loop_iStart To mcolPileObjects.Count
            'row
            obpoint = mcolPileObjects.Item(Loop_i)

            e.Graphics.DrawString(obpoint.Description, Myfont, System.Drawing.Brushes.Black, topOfForm, y)
            e.Graphics.DrawString(Format(obpoint.XCoordinate, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P1, y)
            e.Graphics.DrawString(Format(obpoint.YCoordinate, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P2, y)
            e.Graphics.DrawString(Format(obpoint.LoadX, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P3, y)
            e.Graphics.DrawString(Format(obpoint.LoadY, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P4, y)
            e.Graphics.DrawString(Format(obpoint.LoadZ, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P5, y)
            e.Graphics.DrawString(Format(obpoint.LoadStaticZ, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P6, y)
            e.Graphics.DrawString(Format(obpoint.LoadMinZ, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P7 + 10, y)
            e.Graphics.DrawString(Format(obpoint.LoadMaxZ, "scientific"), Myfont, System.Drawing.Brushes.Black, xCol_P8 + 20, y)

            'increment y
            y = y + lineHeight

            'Print heading if page is full. 
            If (y >= 0.95 * e.MarginBounds.Bottom) And Loop_i < mcolPileObjects.Count Then

                ' Signals the print system to call PrintPage again. The incremented mPageCount
                ' sends that call into the continuation branch.
                e.HasMorePages = True

                'save the pile index number so next page can start from here.
                ak = Loop_i + 1   'next row/object
                mPageCount = mPageCount + 1

                Exit Sub
            End If
        Next Loop_i
        y = y + lineHeight
        ' Final page
        mPageCount = 0

        Finally
            ' Runs whenever the Try is left, including after the early Exit Sub paths.
            Myfont.Dispose()
            MyfontBold.Dispose()
            MyfontSmall.Dispose()
            MyPen.Dispose()
            MyRedPen.Dispose()
            smallRedTxtBrush.Dispose()
            smallBlackTxtBrush.Dispose()
        End Try

    End Sub


#End Region


End Class
