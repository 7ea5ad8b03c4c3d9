''' <summary>
''' Draws several Y series against one shared X series on a caller-supplied Graphics. Set the
''' options, then Xarray, then Yarray once per series, then call DrawTheGraph.
''' </summary>
Friend Class cPlot1X_nY

    Public Sub New()
        Debug.Print("cXYplot1X initialized at " & CStr(Now))
        mXYarrayPlotBound = 1
        Dim linewidth As Single = 1.0
        ' Indices 1 to 10 match series numbers 1 to YLIMIT; index 0 stays empty.
        ReDim mPens(10)
        mPens(1) = New Pen(Color.Black, linewidth)
        mPens(2) = New Pen(Color.Red, linewidth)
        mPens(3) = New Pen(Color.Blue, linewidth)
        mPens(4) = New Pen(Color.Magenta, linewidth)
        mPens(5) = New Pen(Color.Lime, linewidth)
        mPens(6) = New Pen(Color.Cyan, linewidth)
        mPens(7) = New Pen(Color.Yellow, linewidth)
        mPens(8) = New Pen(Color.LightGray, linewidth)
        mPens(9) = New Pen(Color.LightBlue, linewidth)
        mPens(10) = New Pen(Color.LightGreen, linewidth)

        'set default values
        mDrawLines = True
        mXaxis = True
        mYaxis = True

        'for labels along axes
        mFontSizeTitle = 8.0
        mFontSizeX = 8.0
        mFontSizeY = 8.0
        mFontTitle = "arial"
        mFontX = "arial"
        mFontY = "arial"
        mFontBoldTitle = False
        mFontBoldX = False
        mFontBoldY = False

        'Y axis vertical
        mPlotVertY = True

        'Plot origin
        mPlotOrigin = True

        'default values for tick interval and number of ticks along axes
        mPlotTicksPrimaryX = False
        mTickNumberPrimaryX = 6
        mPlotTicksSecondaryX = False
        mTickNumberSecondaryX = 4
        mPlotTicksPrimaryY = False
        mTickNumberPrimaryY = 6
        mPlotTicksSecondaryY = False
        mTickNumberSecondaryY = 4
    End Sub

    '########################################
    'public to allow another class access to variables in this class
    Public ReadOnly Property ScaleX() As Double
        Get
            ' Pixels per X data unit from the last drawing pass; data x maps to surface pixel
            ' OffsetX + ScaleX*x.
            Return mScaleX
        End Get
    End Property
    Public ReadOnly Property ScaleY() As Double
        Get
            Return mScaleY
        End Get
    End Property
    Public ReadOnly Property OffsetX() As Double
        Get
            Return mOffSetX
        End Get
    End Property
    ''' <summary>
    ''' Surface pixel of data Y = 0; data y maps to OffsetY - ScaleY*y.
    ''' </summary>
    Public ReadOnly Property OffsetY() As Double
        Get
            Return mOffsetY
        End Get
    End Property

    '##########################################
    'data input variables
    '##########################################

    '########################################
    'variables publicly supplied
    '########################################

    Public WriteOnly Property PlotObject() As Graphics
        Set(ByVal value As Graphics)
            mPlotObject = value   'the plot area (a Graphics object) supplied by user
        End Set
    End Property
    Public WriteOnly Property WidthX() As Single
        Set(ByVal value As Single)
            mPlotW = value
        End Set
    End Property
    Public WriteOnly Property HeightY() As Single
        Set(ByVal value As Single)
            mPlotH = value
        End Set
    End Property
    Public WriteOnly Property PlotTheOrigin() As Boolean
        Set(ByVal value As Boolean)
            mPlotOrigin = value
        End Set
    End Property
    ''' <summary>
    ''' Fraction of the width left empty on each side: 0.1 leaves 10% per side.
    ''' </summary>
    Public WriteOnly Property BorderX() As Double
        Set(ByVal value As Double)
            mBorderX = value
        End Set
    End Property
    Public WriteOnly Property BorderY() As Double
        Set(ByVal value As Double)
            mBorderY = value
        End Set
    End Property
    Public WriteOnly Property PlotTitle() As String
        Set(ByVal value As String)
            mLabelTitle = value
        End Set
    End Property
    Public WriteOnly Property LabelX() As String
        Set(ByVal value As String)
            mLabelX = value
        End Set
    End Property
    Public WriteOnly Property LabelY() As String
        Set(ByVal value As String)
            mLabelY = value
        End Set
    End Property

    Public WriteOnly Property DrawLines() As Boolean
        Set(ByVal value As Boolean)
            mDrawLines = value
        End Set
    End Property
    Public WriteOnly Property DrawCircles() As Boolean
        Set(ByVal value As Boolean)
            mDrawCircles = value
        End Set
    End Property

    '#######################################
    'Tick marks and axes

    Public WriteOnly Property Xaxis() As Boolean
        Set(ByVal value As Boolean)
            mXaxis = value
        End Set
    End Property
    Public WriteOnly Property XaxisPlotTicksPrimary() As Boolean
        Set(ByVal value As Boolean)
            mPlotTicksPrimaryX = value
        End Set
    End Property
    Public WriteOnly Property XaxisNumberTicksPrimary() As Short
        Set(ByVal value As Short)
            mTickNumberPrimaryX = value
        End Set
    End Property
    Public WriteOnly Property XaxisPlotTicksSecondary() As Boolean
        Set(ByVal value As Boolean)
            mPlotTicksSecondaryX = value
        End Set
    End Property
    Public WriteOnly Property XaxisNumberTicksSecondary() As Short
        Set(ByVal value As Short)
            mTickNumberSecondaryX = value
        End Set
    End Property
    Public WriteOnly Property Yaxis() As Boolean
        Set(ByVal value As Boolean)
            mYaxis = value
        End Set
    End Property
    Public WriteOnly Property YaxisPlotTicksPrimary() As Boolean
        Set(ByVal value As Boolean)
            mPlotTicksPrimaryY = value
        End Set
    End Property
    Public WriteOnly Property YaxisNumberTicksPrimary() As Short
        Set(ByVal value As Short)
            mTickNumberPrimaryY = value
        End Set
    End Property
    Public WriteOnly Property YaxisPlotTicksSecondary() As Boolean
        Set(ByVal value As Boolean)
            mPlotTicksSecondaryY = value
        End Set
    End Property
    Public WriteOnly Property YaxisNumberTicksSecondary() As Short
        Set(ByVal value As Short)
            mTickNumberSecondaryY = value
        End Set
    End Property
    Public WriteOnly Property ExtendNegativeYaxis() As Boolean
        Set(ByVal value As Boolean)
            mExtendNegativeYaxis = value
        End Set
    End Property

    '#######################################
    'variables for fonts
    Public WriteOnly Property FontSizeTitle() As Single
        Set(ByVal value As Single)
            mFontSizeTitle = value
        End Set
    End Property
    Public WriteOnly Property FontSizeX() As Single
        Set(ByVal value As Single)
            mFontSizeX = value
        End Set
    End Property
    Public WriteOnly Property FontSizeY() As Single
        Set(ByVal value As Single)
            mFontSizeY = value
        End Set
    End Property
    Public WriteOnly Property FontTitle() As String
        Set(ByVal value As String)
            mFontTitle = value
        End Set
    End Property
    Public WriteOnly Property FontX() As String
        Set(ByVal value As String)
            mFontX = value
        End Set
    End Property
    Public WriteOnly Property FontY() As String
        Set(ByVal value As String)
            mFontY = value
        End Set
    End Property
    Public WriteOnly Property FontBoldTitle() As Boolean
        Set(ByVal value As Boolean)
            mFontBoldTitle = value
        End Set
    End Property
    Public WriteOnly Property FontBoldX() As Boolean
        Set(ByVal value As Boolean)
            mFontBoldX = value
        End Set
    End Property
    Public WriteOnly Property FontBoldY() As Boolean
        Set(ByVal value As Boolean)
            mFontBoldY = value
        End Set
    End Property


    Public WriteOnly Property PlotYvertical() As Boolean
        Set(ByVal value As Boolean)
            mPlotVertY = value
        End Set
    End Property
    Public WriteOnly Property PrintDataValues() As Boolean
        Set(ByVal value As Boolean)
            mPrintDataValues = value
        End Set
    End Property
    Public WriteOnly Property XUpperBound() As Double
        Set(ByVal value As Double)
            mXUpperBound = value
        End Set
    End Property
    Public WriteOnly Property XLowerBound() As Double
        Set(ByVal value As Double)
            mXLowerBound = value
        End Set
    End Property
    Public WriteOnly Property YUpperBound() As Double
        Set(ByVal value As Double)
            mYUpperBound = value
            mHaveYUpperBound = True
        End Set
    End Property
    Public WriteOnly Property YLowerBound() As Double
        Set(ByVal value As Double)
            mYLowerBound = value
            mHaveYLowerBound = True
        End Set
    End Property


    '##############################################
    'for display of Y series symbols
    '#############################################
    Public WriteOnly Property KeyLeft() As Double
        Set(ByVal value As Double)
            mKeyLeft = value
        End Set
    End Property

    Public WriteOnly Property KeyTop() As Double
        Set(ByVal value As Double)
            mKeyTop = value
        End Set
    End Property

    Public WriteOnly Property PointsToPlot() As Array
        Set(ByVal value As Array)   'ex  Dim dataXY(1, nPoints) As Double  then PointsToPlot = dataXY
            mPointsToPlot = value
            mHavePointsToPlot = True
        End Set
    End Property
    Public WriteOnly Property Xarray() As Array
        Set(ByVal value As Array)  'load data
            mXarray = value  'convert generic Array to Double()
            ' GetXrange runs inside this setter. XaxisPlotTicksPrimary, both X tick counts and
            ' PlotTheOrigin must therefore be set before Xarray, because later changes do not
            ' affect the X range or X tick intervals until Xarray is set again.
            GetXrange()  'compute mMaximumX, mMinimumX
        End Set
    End Property

    '##########################################
    Public WriteOnly Property KeyForYarrays() As Array
        Set(ByVal value As Array)
            mKeyArray = value    'String() of symbol names for each y array
        End Set
    End Property

    Private az As Short  'temp Ycount while loading data  'my_yarrays
    ''' <summary>
    ''' Copies one series into the next free column. Rows follow the X indices, so mYarray must
    ''' cover every X index, and Xarray must already hold a positive range.
    ''' </summary>
    Public Sub Yarray(ByRef mYarray() As Double)   '1) initialize Xarray BEFORE Yarray 2) call Yarray for each Y data series to be plotted
        Dim i, j As Short
        If Not mHaveXdata Then
            MsgBox("cGraphPlotter.Yarray; you must supply X array data first", MsgBoxStyle.Critical, "ERROR")
        Else
            az = az + 1    'count of how many yarrays have been sent
            mYcount = az   'mYcount tells the plotting routine how many yarrays were included
            If az = 1 Or az > YLIMIT Then  're-dim on first call
                If az < YLIMIT Then
                    ' Dimensioned once, on the first series, with columns up to YLIMIT. Column 0
                    ' stays unused, so at most YLIMIT series fit.
                    ReDim mYPlotArray(UBound(mXarray), YLIMIT)  'my_yarrays
                Else
                    az = YLIMIT
                    mYcount = az
                    MsgBox("cGraphplotter.Yarray: Upper limit of Yarrays exceeded", MsgBoxStyle.Critical, "ERROR")
                    Exit Sub
                End If

            End If
            For i = LBound(mXarray) To UBound(mXarray)
                mYPlotArray(i, az) = mYarray(i)  'load data to be plotted 'my_yarrays
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Draws every series loaded so far. PlotObject, WidthX, HeightY, Xarray and at least one
    ''' Yarray must be set first.
    ''' </summary>
    Public Sub DrawTheGraph()  'if called from pony1, then mYcount=1
        PlotGraphAll(mYcount)  '1) load data arrays via cXYplot1X_nY.Yarray = yarray 2) make these calls
    End Sub

#Region "Class variables"
    '###############################################################################
    '  PRIVATE variables (not accessible by other classes
    '###############################################################################
    Private mPlotObject As Graphics         'private reference to Graphics object
    Private mPlotW As Single                'in ptx  'inside width
    Private mPlotH As Single                'in pty
    Private mXarray() As Double             'the X data
    Private mYPlotArray(,) As Double           'my_yarrays   'in drawTheGraphRoffice, mAllYarrays() is set equal to mYPlotArray   'the local Y data, can handle a series of Y data (each Y data series resides in a column]
    Private mPens() As Pen
    Private mYcount As Short  'mYcount tells the plotting routine how many yarrays are included in the plot call
    Private Const YLIMIT As Short = 10
    Private Const mPi As Double = 3.141592653589793
    Private mXYarrayPlotBound As Short
    Private mBorderX As Double   'fraction positions plot in rectangle
    Private mBorderY As Double   'fraction positions plot in rectangle
    Private mYtop As Double
    Private mXleft As Double
    Private mXright As Double
    Private mYbottom As Double
    Private mMaximumX As Double
    Private mMinimumX As Double
    Private mMaximumY As Double
    Private mMinimumY As Double
    Private mXUpperBound As Double
    Private mXLowerBound As Double
    Private mYUpperBound As Double
    Private mYLowerBound As Double
    Private mHaveYUpperBound As Boolean
    Private mHaveYLowerBound As Boolean
    Private mPointsToPlot(,) As Double    'array of points to add to plot
    Private mHavePointsToPlot As Boolean  'true if have data arrays of points to add to graph
    Private mPlotOrigin As Boolean        'true if origin (0,0) should be plotted
    Private mExtendNegativeYaxis As Boolean = False
    Private mScaleX As Double      'calculated by PlotAxes
    Private mScaleY As Double      'calculated by PlotAxes
    Private mOffSetX As Double  'calculated by PlotAxes
    Private mOffsetY As Double  'calculated by PlotAxes

    'Private variables for fonts
    Private mFontSizeTitle As Single
    Private mFontSizeX As Single
    Private mFontSizeY As Single
    Private mFontTitle As String
    Private mFontX As String
    Private mFontY As String
    Private mFontBoldTitle As Boolean
    Private mFontBoldX As Boolean
    Private mFontBoldY As Boolean
    Private mPlotVertY As Boolean

    Private mTickIntervalPrimaryX As Double        'tick interval values
    Private mTickIntervalSecondaryX As Double        'tick interval values
    Private mTickNumberPrimaryX As Double         'ticks
    Private mTickNumberSecondaryX As Double        'ticks between primary ticks
    Private mTickIntervalPrimaryY As Double        'tick interval values
    Private mTickIntervalSecondaryY As Double        'tick interval values
    Private mTickNumberPrimaryY As Double        'ticks
    Private mTickNumberSecondaryY As Double        'ticks between primary ticks
    Private mPlotTicksPrimaryX As Boolean     'T=draw tick marks along X-axis
    Private mPlotTicksSecondaryX As Boolean
    Private mPlotTicksPrimaryY As Boolean     'T=draw tick marks along y-axis
    Private mPlotTicksSecondaryY As Boolean
    Private mHaveXdata As Boolean       'T = have X range data
    Private mDrawLines As Boolean       'interpolate linearly?
    Private mDrawCircles As Boolean     'plot data as circles?
    Private mXaxis As Boolean
    Private mYaxis As Boolean
    Private mPrintDataValues As Boolean      ' for testing
    Private mLabelTitle As String       'captions
    Private mLabelX As String
    Private mLabelY As String

    Private mKeyArray() As String    'String() of symbols (names) for each yarray
    Private mKeyLeft As Double
    Private mKeyTop As Double
    Private mMaxYaxisYcoord As Double
#End Region

    Private Sub GetXrange()
        Dim i As Short

        'find max and min values
        mMinimumX = mXarray(LBound(mXarray))
        mMaximumX = mMinimumX
        For i = LBound(mXarray) + 1 To UBound(mXarray)
            Dim j As Double = (mXarray(i))
            If j < mMinimumX Then mMinimumX = j
            If j > mMaximumX Then mMaximumX = j
        Next i

        If mPlotTicksPrimaryX Then 'set values for tick intervals
            Dim xref As Double
            If Math.Abs(mMinimumX) < Math.Abs(mMaximumX) Then
                xref = mMaximumX
            Else
                xref = mMinimumX
            End If
            mTickIntervalPrimaryX = GetTickInterval(xref, mTickNumberPrimaryX)
            ' The secondary step is derived from the primary step in the same way. Example:
            ' primary 1 with 4 secondary ticks gives tickSpace 0.25, first 1 and t 0.25, which is
            ' above the 0.225 midpoint, so the step is 0.25.
            mTickIntervalSecondaryX = GetTickInterval(mTickIntervalPrimaryX, mTickNumberSecondaryX)
        End If

        ' Forcing the origin into range happens after the tick interval is chosen, so it does not
        ' change the interval. Example: X from 2 to 8 becomes 0 to 8.
        If mPlotOrigin = True Then   '20120724
            If mMaximumX < 0 Then mMaximumX = 0
            If mMinimumX > 0 Then mMinimumX = 0
        End If

        'set scaling based on max and min values
        Dim Range As Double = mMaximumX - mMinimumX
        If Range <= 0 Then
            MsgBox("cGraphPlotter.SetXscale; X range <= zero", MsgBoxStyle.Critical, "ERROR")
            Exit Sub
        End If
        ' This is only reached when the X range is positive, and Yarray refuses every series until
        ' this flag is set. Example: X all equal to 3 with origin plotting off gives range 0; with
        ' origin on the range becomes 0 to 3.
        mHaveXdata = True
    End Sub

    Private Sub GetYrange(ByRef Ycount As Short, ByRef Ploterror As Boolean)
        Dim i As Short, j As Short
        ' Seeded from the last row of series 1; the loop then scans all rows of every loaded
        ' series.
        mMinimumY = mYPlotArray(UBound(mYPlotArray), 1)   'my_yarrays
        mMaximumY = mYPlotArray(UBound(mYPlotArray), 1)   'my_yarrays
        'find max and min values
        For i = LBound(mXarray) To UBound(mXarray)
            For j = 1 To Ycount
                Dim k As Double = mYPlotArray(i, j) 'my_yarrays
                If k < mMinimumY Then mMinimumY = k
                If k > mMaximumY Then mMaximumY = k
            Next j
        Next i

        ' Each bound joins the range only once it has been set.
        If mHaveYUpperBound Then   'include upper limits in range of graph
            If mYUpperBound > mMaximumY Then mMaximumY = mYUpperBound
        End If

        If mHaveYLowerBound Then   'include lower limits in range of graph
            If mYLowerBound < mMinimumY Then mMinimumY = mYLowerBound
        End If

        ' The interval comes from the larger-magnitude end, taken before the origin is forced into
        ' the range.
        If mPlotTicksPrimaryY Or mPlotTicksPrimaryX Then 'set values for tick intervals
            Dim yref As Double
            If Math.Abs(mMinimumY) < Math.Abs(mMaximumY) Then
                yref = mMaximumY
            Else
                yref = mMinimumY
            End If
            mTickIntervalPrimaryY = GetTickInterval(yref, mTickNumberPrimaryY)
            mTickIntervalSecondaryY = GetTickInterval(mTickIntervalPrimaryY, mTickNumberSecondaryY)
        End If
        If mPlotTicksPrimaryY And Not mPlotTicksPrimaryX Then
            mTickIntervalPrimaryX = GetTickInterval(Math.Max(Math.Abs(mMinimumX), Math.Abs(mMaximumX)), mTickNumberPrimaryX)
        End If

        If mPlotOrigin = True Then   '20120724
            If mMaximumY < 0 Then mMaximumY = 0
            If mMinimumY > 0 Then mMinimumY = 0
        End If
        Dim yRange As Double = mMaximumY - mMinimumY
        If yRange <= 0 Then
            Ploterror = True
            MsgBox("cGraphplotter.SetYscale; y range <=0", MsgBoxStyle.Critical, "ERROR")
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Called from cRoark.filedraw routine, to draw the "actionary response/space wave" graph
    ''' (I have found a need to add the ability for other programs to have access to the graph
    ''' scale and offsets so I have made them publicly available properties of this class.)
    ''' </summary>
    Private Sub PlotGraphAll(ByRef Ycount As Short)
        Dim nXpoints As Int32
        Dim nYpoints As Int32
        Dim i As Short, j As Short
        'creation of Fonts used in drawing graphs
        Dim DrawFont As Font = New Font("Arial", 10, FontStyle.Regular)
        Dim DrawBrush As SolidBrush = New SolidBrush(Color.Black)
        'Set The Color
        Dim redPen As Pen = New Pen(Color.Red, 2)
        Dim grayBrush As SolidBrush = New SolidBrush(Color.DarkGray)
        Dim grayPen As Pen = New Pen(Color.DarkGray, 2)
        Dim blackPen As Pen = New Pen(Color.Black, 2)
        blackPen.StartCap = Drawing2D.LineCap.ArrowAnchor

        Dim Ploterror As Boolean

        nXpoints = CType(mPlotW, Int32)
        nYpoints = CType(mPlotH, Int32)
        ' dtp is 1% of the width: 600 pixels gives 6, so data circles are 12 pixels wide.
        Dim dtp As Single = CType(CType(nXpoints, Integer) / 100, Single)  'screen resolution on this device in tickmarks
        Dim dataPointWidth As Single = 2 * dtp  ' 10  'width of datapoint -- to be designated as a circle
        ' GetYrange sets Ploterror. On a zero Y range nothing is drawn and no transform is
        ' applied.
        Call GetYrange(mYcount, Ploterror)   'find the X and Y range - no plotting, pure calculating here 
        'Ploterror reports about Y series only
        If Ploterror Then  'Ploterror reports about Y series only
            DisposeAll(DrawFont, DrawBrush, redPen, grayBrush, grayPen, blackPen)
            Exit Sub
        Else
            'prepare for drawing data graph
            'Stretch  'scale the data to the screen 
            Dim xRange As Double = mMaximumX - mMinimumX
            Dim yRange As Double = mMaximumY - mMinimumY
            ' Pixels per data unit, leaving BorderX of the width free on each side. Example: width
            ' 600, BorderX 0.1 and X from -2 to 6 give 480/8 = 60. Borders must stay below 0.5 for
            ' a positive scale.
            mScaleX = nXpoints * (1 - 2 * mBorderX) / xRange '9 * nXpoints / (10 * xRange)
            mScaleY = nYpoints * (1 - 2 * mBorderY) / yRange
            ' Pixel position of data X = 0: the left margin plus the negative part of the range.
            ' In the example that is 60 + 120 = 180, and X = 6 lands at 540.
            mXleft = nXpoints * mBorderX + Math.Abs(mScaleX * Math.Min(0.0, mMinimumX)) 'move origin to center; 20120724
            mXright = nXpoints - mXleft   '20120724
            ' Pixel position of data Y = 0, measured from the top. Example: height 400, BorderY
            ' 0.1 and Y from 0 to 4 give scale 80 and mYtop 40 + 320 = 360.
            mYtop = nYpoints * mBorderY + Math.Abs(mScaleY * Math.Max(0.0, mMaximumY)) 'shift origin down; 20120724
            mYbottom = nYpoints - mYtop '20120724
            mOffSetX = mXleft ' if resave highs dp value for restore this 'save offset
            mOffsetY = mYtop    'save offset
            ' From here on, drawing uses coordinates centred on the data origin, and data Y is
            ' negated because screen Y grows downward. The translation stays on the supplied
            ' Graphics after return, so each call adds another shift unless the caller resets it.
            mPlotObject.TranslateTransform(CSng(mXleft), CSng(mYtop))
            mPlotObject.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            mPlotObject.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            mPlotObject.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Call PlotAxes(nXpoints, nYpoints, mScaleX, mScaleY)    'draw tick marks, call plotlabels
            'set up graphics object for Drawing
            With mPlotObject
                Dim x, y As Int32
                ' Each pass draws the segment from point i to point i+1 for every series. The loop
                ' stops one short of the last index, so the last point gets its label and circle
                ' in the final pass. Indices below mXYarrayPlotBound are never drawn.
                For i = mXYarrayPlotBound To UBound(mXarray) - 1    '20120803
                    For j = 1 To Ycount   '  Assumption: the number of Y data sets is consistent for each X value
                        ' Conversion to Int32 rounds to the nearest pixel, halves to even.
                        x = CType(mScaleX * mXarray(i), Int32)
                        y = CType(-mScaleY * mYPlotArray(i, j), Int32)  'xypoints fetched from common   'my_yarrays  'for the y values 
                        Dim x2, y2 As Int32
                        x2 = CType(mScaleX * mXarray(i + 1), Int32) '20120803
                        y2 = CType(-mScaleY * mYPlotArray(i + 1, j), Int32)  'xypoints fetched from common   'my_yarrays  'for the y values                  'plot X and Y values at data points
                        If mPrintDataValues Then   ' for testing  'turned off Dec30, 2006
                            Call .DrawString(mXarray(i) & ", " & mYPlotArray(i, j), DrawFont, DrawBrush, x, y) 'my_yarrays
                            If i = UBound(mXarray) - 1 Then '20120803
                                Call .DrawString(mXarray(i + 1) & ", " & mYPlotArray(i + 1, j), DrawFont, DrawBrush, x2, y2) 'my_yarrays
                            End If
                        End If  ' for testing
                        'plot lines and circles at datapoints
                        If mDrawLines Then
                            ' Pen j gives series j its colour; pens exist for indices 1 to 10.
                            Call .DrawLine(mPens(j), x, y, x2, y2)
                        End If
                        If mDrawCircles Then
                            Call .DrawEllipse(mPens(j), x - dtp, y - dtp, dataPointWidth, dataPointWidth)
                            If i = UBound(mXarray) - 1 Then
                                Call .DrawEllipse(mPens(j), x2 - dtp, y2 - dtp, dataPointWidth, dataPointWidth)
                            End If
                        End If
                    Next j   'end for j = 1 to nydatapoints
                Next i     'end for i = 1 to nxdatapoints
                'draw any points which should be added to graph (ex: to show bounds on a performance cell)
                j = 1   'this values only plots the first yarray
                If mHavePointsToPlot Then
                    For i = LBound(mPointsToPlot) + 1 To UBound(mPointsToPlot)
                        ' With Y vertical, column 1 of PointsToPlot is X and column 2 is Y; otherwise
                        ' the two swap.
                        If mPlotVertY Then
                            x = CType(mScaleX * mPointsToPlot(i, 1), Int32)    '20120803  was (i,0)
                            y = CType(-mScaleY * mPointsToPlot(i, 2), Int32)   '20120803 was (i,1)

                        Else
                            y = CType(-mScaleY * mPointsToPlot(i, 1), Int32)
                            x = CType(mScaleX * mPointsToPlot(i, 2), Int32)
                        End If
                        If Not IsNothing(mPointsToPlot(i, 1)) Then
                            Call .DrawLine(redPen, CType(x + dtp, Single), CType(y, Single), CType(x - dtp, Single), CType(y, Single))
                            ' mScaleY / mScaleY cancels, so the vertical arm has half-length dtp,
                            ' the same as the horizontal arm.
                            Dim xx As Single = Math.Abs(CType(dtp * mScaleY / mScaleY, Single)) 'convert dtp in y dimension to dtp in x dimension
                            Call .DrawLine(redPen, CType(x, Single), CType(y + xx, Single), CType(x, Single), CType(y - xx, Single))
                        End If
                    Next i
                End If

            End With  'graphics object
            ' Labels are placed relative to the translated origin, so this must run after
            ' TranslateTransform.
            Call PlotLabels()   'complete the drawing with plot labels such as X, Y, Title   
            ' Any error while drawing the key, such as KeyForYarrays never being set, is swallowed
            ' so the rest of the graph still shows.
            Try
                PlotYseriesKey(mScaleX, mScaleY)
            Catch ex As Exception
            End Try
        End If  ' ERROR IN ROUTING
        DisposeAll(DrawFont, DrawBrush, redPen, grayBrush, grayPen, blackPen)
    End Sub

    Private Sub DisposeAll(ByVal ParamArray items() As IDisposable)
        For Each item As IDisposable In items
            item.Dispose()
        Next
    End Sub

    Private Sub PlotAxes(ByVal wid As Single, ByVal hgt As Single, _
                         ByVal skaleX As Double, ByVal skaleY As Double)
        'assumes graphics object has been set
        Dim i As Short, j As Short
        Dim DrawFont As Font = New Font("Arial", mFontSizeX, FontStyle.Regular)
        Dim DrawBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim BoundsBrush As SolidBrush = New SolidBrush(Color.Red)
        Dim tickBrush As SolidBrush = New SolidBrush(Color.DarkGray)
        Dim tickPen As Pen = New Pen(Color.LightGray, 2)
        Dim AxisPen As Pen = New Pen(Color.Black, 2)
        Dim TextHeight As Single = DrawFont.GetHeight
        Dim dtp As Single = CType((hgt / 150), Single)  'screen resolution on this device in tickmarks
        Dim mytickwidth As Single  'moved here from just before j loop to avoid reinitialization within j loop 20120724
        Dim MyTextsize As System.Drawing.SizeF = mPlotObject.MeasureString("Text of your prompt", DrawFont)

        'test for graph X ranges from negative to positive (flat line would have a max/min range of zero)
        If mXaxis = True Then
            If mPlotTicksPrimaryX Then
                Dim startX, endX, startY, endY As Integer
                Dim xdata, ydataY0, ydataYN As Single  'points transformed to the ticks to be plotted
                startX = CType(mMinimumX / mTickIntervalPrimaryX, Int32)  '20120724
                ' CType to Int32 rounds, and endX adds one step, so the grid can reach about a
                ' step past the data. Example: X from -2.6 to 6 with step 1 gives grid lines from
                ' -3 to 7.
                endX = CType(mMaximumX / mTickIntervalPrimaryX, Int32) + 1  '20120724
                ' The X tick range also divides by the primary Y interval, which GetYrange
                ' computes whenever X or Y primary ticks are on.
                startY = CType(mMinimumY / mTickIntervalPrimaryY, Int32) '20110110  '20141011
                ' ExtendNegativeYaxis adds one more step below a negative Y minimum.
                If mExtendNegativeYaxis Then
                    If mMinimumY < 0.0 Then   '20141011
                        startY = CType(mMinimumY / mTickIntervalPrimaryY, Int32) - 1  '20141011
                    Else   '20141011
                        startY = CType(mMinimumY / mTickIntervalPrimaryY, Int32)  '20141011
                    End If
                Else
                    startY = CType(mMinimumY / mTickIntervalPrimaryY, Int32)  '20141011
                End If
                endY = CType(mMaximumY / mTickIntervalPrimaryY, Int32) + 1  '20120724

                ' Grid lines run between tick levels startY and endY. Labels show i times the
                ' step, not data values.
                For i = startX To endX   'tick marks around zero   '20120724
                    xdata = skaleX * i * mTickIntervalPrimaryX  'tickspacinghori) 
                    ydataY0 = -skaleY * mTickIntervalPrimaryY * startY  ' y value to draw bottom of vertical ticks '20120724
                    ydataYN = -skaleY * mTickIntervalPrimaryY * endY  'y value to draw  top of vertical ticks '20110110  '20120724
                    mPlotObject.DrawLine(Pens.LightGray, xdata, ydataY0, xdata, ydataYN)  '20120724  
                    Dim textdata As String = CStr(i * mTickIntervalPrimaryX) 'not in screen drivers but in current value of x-components
                    MyTextsize = mPlotObject.MeasureString(textdata, DrawFont)
                    ' Each label is centred under its grid line, half a text height below the
                    ' lowest line.
                    mPlotObject.DrawString(textdata, DrawFont, DrawBrush, xdata - MyTextsize.Width / 2, ydataY0 + TextHeight / 2)  '20120724
                Next i 'Next i = data minimum to data maximum units in steps of the distance between ticks 
                'next if determine if the originaly cartesian system requested distance between secondary and primary axis have interval markings
                If mPlotTicksSecondaryX Then 'determine the distance between secondary and primary axis here. Now draws additional tickmarks between primary tickmarks in x
                    For i = startX To endX - 1 'tick marks around data scale from minimum to maximum
                        ' The loop count is primary over secondary step, for example 1/0.25 = 4,
                        ' so the last j lands on the next primary tick.
                        For j = 1 To mTickIntervalPrimaryX / mTickIntervalSecondaryX 'loop draws additional secondary
                            mytickwidth = skaleX * (i * mTickIntervalPrimaryX + j * mTickIntervalSecondaryX) 'distance between primary ticks in current value increasing for each secondary tick j
                            ' Secondary X ticks are short marks running from the axis 2*dtp pixels
                            ' downward on screen.
                            mPlotObject.DrawLine(Pens.LightGray, mytickwidth, 0, mytickwidth, 2 * dtp) '20120724
                        Next j
                    Next i
                End If

            Else  'no plot ticks primary, so just plot axis from minimum data range to zero or to maximum data range
                ' Without ticks the axes are plain lines through the data origin. X runs from the
                ' minimum when that is negative, otherwise from 0.
                If mMinimumX < 0 Then
                    mPlotObject.DrawLine(Pens.Black, CType(skaleX * mMinimumX, Single), 0, CType(skaleX * mMaximumX, Single), 0)
                Else
                    mPlotObject.DrawLine(Pens.Black, 0, 0, CType(skaleX * mMaximumX, Single), 0)
                End If
            End If  ' Primary X axis ticks
        End If 'draw X axis

        If mYaxis = True Then
            If mPlotTicksPrimaryY Then
                Dim startX, endX, startY, endY As Integer
                Dim xdataX0, xdataXN, ydata1 As Single  'points transformed to the ticks to be plotted
                ' Like the X branch, this divides by the primary X interval, which GetYrange
                ' supplies when only Y primary ticks are on.
                startX = CType(mMinimumX / mTickIntervalPrimaryX, Int32)  '20120724
                endX = CType(mMaximumX / mTickIntervalPrimaryX, Int32) + 1  '20120724
                startY = CType(mMinimumY / mTickIntervalPrimaryY, Int32)  '20141011
                If mExtendNegativeYaxis Then   '20141011
                    If mMinimumY < 0.0 Then   '20141011
                        startY = CType(mMinimumY / mTickIntervalPrimaryY, Int32) - 1  '20141011
                    Else   '20141011
                        startY = CType(mMinimumY / mTickIntervalPrimaryY, Int32)  '20141011
                    End If
                Else
                    startY = CType(mMinimumY / mTickIntervalPrimaryY, Int32)  '20141011
                End If
                endY = CType(mMaximumY / mTickIntervalPrimaryY, Int32) + 1  '20120724
                For i = startY To endY   'tick marks along vertical Y axis
                    ydata1 = (-i) * skaleY * mTickIntervalPrimaryY  'tickspacingvert)   '20120725
                    xdataX0 = skaleX * mTickIntervalPrimaryX * startX  'tick left of zero  description = x value * dta-pixel x value    
                    xdataXN = skaleX * mTickIntervalPrimaryX * endX 'skip x0 if possible     'starting value of j above set by larger of (data range or panel width
                    mPlotObject.DrawLine(Pens.LightGray, xdataX0, ydata1, xdataXN, ydata1) '20120725 end of tick connect 
                    Dim textdata As String = CStr(i * mTickIntervalPrimaryY) 'not in screen drivers but in current value of x-components: Calculates actual tick number for display (left of y axis)
                    MyTextsize = mPlotObject.MeasureString(textdata, DrawFont)
                    ' Each label is right-aligned 2 pixels left of the leftmost grid line and
                    ' centred vertically on its line.
                    mPlotObject.DrawString(textdata, DrawFont, DrawBrush, xdataX0 - MyTextsize.Width - 2, ydata1 - MyTextsize.Height / 2)  '20120725 
                Next i

                mMaxYaxisYcoord = ydata1  '20120725

                If mPlotTicksSecondaryY Then 'additional tickmarks between primary tickmarks in y  '20110114
                    ' Secondary Y ticks use wid/150 instead of hgt/150; for example, 600 by 400
                    ' takes dtp from 2.67 to 4. The X ticks above were already drawn with hgt/150.
                    dtp = dtp * wid / hgt
                    For i = startY To endY - 1    'y tick marks: Going from vertical Ydatapoint values to scale number of intervals between ticks  and for that range, plot secondary ticks
                        For j = 1 To mTickIntervalPrimaryY / mTickIntervalSecondaryY    'by distance between primary and secondary, draw j number of secondary ticks    '20110114
                            mytickwidth = -skaleY * (i * mTickIntervalPrimaryY + j * mTickIntervalSecondaryY)
                            mPlotObject.DrawLine(Pens.LightGray, 0, mytickwidth, 2 * dtp, mytickwidth)  '20120725 '20110114
                        Next j
                    Next i
                End If   '20110114

            Else
                ' The Y axis runs from the maximum down to the minimum when that is negative,
                ' otherwise down to 0.
                If mMinimumY < 0 Then   '20120725
                    mPlotObject.DrawLine(Pens.Black, 0, CType(-skaleY * mMaximumY, Single), 0, CType(-skaleY * mMinimumY, Single))  '20110114
                Else
                    mPlotObject.DrawLine(Pens.Black, 0, CType(-skaleY * mMaximumY, Single), 0, CType(0, Single))   '20120725  '20110114
                End If
                mMaxYaxisYcoord = mMaximumY  '20120725
            End If  ' Primary Y axis ticks
        End If 'draw Y axis
        DisposeAll(DrawFont, DrawBrush, BoundsBrush, tickBrush, tickPen, AxisPen)
    End Sub


    ' could be improved to position labels independent of location of axes (used SetRange statement )
    Private Sub PlotLabels()

        Dim labelsize As SizeF
        Dim xlocation As Single
        Dim ylocation As Single
        With mPlotObject  'plot overall title
            'plot Main Title 
            Dim titleFont As Font
            If mFontBoldTitle Then
                titleFont = New Font(mFontTitle, mFontSizeTitle, FontStyle.Bold)
            Else
                titleFont = New Font(mFontTitle, mFontSizeTitle, FontStyle.Regular)
            End If

            If Len(mLabelTitle) > 0 Then   'define within a group of rectangles on graph "cartesian rectangle" = mPlotW(stuff like clear and range)
                labelsize = mPlotObject.MeasureString(mLabelTitle, titleFont).ToSize
            End If
            ' Coordinates here are relative to the data origin: -mXleft is the left edge and
            ' mXright the right edge, so this centres the title across the surface. The title sits
            ' one text height below the top edge.
            xlocation = CType((-mXleft + mXright - labelsize.Width) / 2, Single)
            ylocation = CType(-mYtop + labelsize.Height, Single)
            .DrawString(mLabelTitle, titleFont, Brushes.Black, xlocation, ylocation)

            Dim labelFontX As Font
            If mFontBoldX Then
                labelFontX = New Font(mFontX, mFontSizeX, FontStyle.Bold)
            Else
                labelFontX = New Font(mFontX, mFontSizeX, FontStyle.Regular)
            End If

            If Len(mLabelX) > 0 Then
                labelsize = mPlotObject.MeasureString(mLabelX, labelFontX).ToSize
            End If
            ' Axis labels are drawn only with Y vertical.
            If mPlotVertY Then
                xlocation = CType((-mXleft + mXright - labelsize.Width) / 2, Single)
                ' The X label sits 1.5 text heights above the bottom edge.
                ylocation = CType(mYbottom - 1.5 * labelsize.Height, Single)
                .DrawString(mLabelX, labelFontX, Brushes.Black, xlocation, ylocation)
            End If

            Dim labelFontY As Font
            If mFontBoldY Then
                labelFontY = New Font(mFontY, mFontSizeY, FontStyle.Bold)
            Else
                labelFontY = New Font(mFontY, mFontSizeY, FontStyle.Regular)
            End If

            If Len(mLabelY) > 0 Then
                labelsize = mPlotObject.MeasureString(mLabelY, labelFontY).ToSize
            End If
            If mPlotVertY Then
                xlocation = CType((-mYtop + mYbottom + labelsize.Width) / 2, Single)
                ylocation = CType(-mXleft + labelsize.Height / 3, Single)
                ' The rotation composes with the translation and is undone right after the string,
                ' so later drawing such as the key is not rotated.
                .RotateTransform(-90)  ' so text flips to read from bottom to top
                .DrawString(mLabelY, labelFontY, Brushes.Black, -xlocation, ylocation)
                .RotateTransform(90)   ' restore
            End If

        End With  'mPlotObject
    End Sub

    ''' <summary>
    ''' Picks a tick step of 10^n times 0.1, 0.2, 0.25, 0.5 or 1, so that about NumberOfTicks steps
    ''' span the magnitude of AxisRangeMax. AxisRangeMax is ByRef and is replaced in the caller's
    ''' variable by its absolute value.
    ''' </summary>
    Private Function GetTickInterval(ByRef AxisRangeMax As Double, _
                Optional ByRef NumberOfTicks As Short = 6) As Double
        'find the nearest fraction that can accommodate the
        'given number of ticks based on the range of the axis     'param AxisRangeMax: The maximum range of a given axis. 
        AxisRangeMax = System.Math.Abs(AxisRangeMax)

        'find the first power of 10 larger than the value 
        'of which the axis range max ("AxisRangeMax") is a power of 
        Dim tickSpace As Double = CDbl(AxisRangeMax / NumberOfTicks)
        ' Example: AxisRangeMax 8 with 6 ticks gives tickSpace 1.333, first 10 and t 0.1333. That
        ' lies in 0.1 to 0.2 with midpoint 0.15, so 0.1 is kept and the step is 1.
        Dim powerOf10 As Double = CDbl(Int(Log10(tickSpace)))
        ' first is the power of ten just above tickSpace, so t always falls between 0.1 and 1.
        Dim first As Double = CDbl(10 ^ Int(Log10(tickSpace) + 1))
        Dim t As Double = CDbl(tickSpace / first)

        'create an array which can be used to find the ratio of the 
        'ticks to the first power of 10 using log scaling
        Dim axisTic() As Double = _
         {0.05, 0.1, 0.2, 0.25, 0.5, 1, 10}
        Dim t_low As Double
        Dim t_high As Double

        'this will find the lower bound for t (t_low <= t <= t_high)
        'and will then find which of the two values are closest to t

        For i As Short = 0 To UBound(axisTic) - 1
            t_low = axisTic(i)
            t_high = axisTic(i + 1)

            ' If no range matches, as when AxisRangeMax is 0 and t is NaN, the loop ends and 0 is
            ' returned.
            If t >= t_low And t <= t_high Then
                'use log scaling to find the closest power between the 
                'two values and multiply the first power of 10 by the value found 

                Return CDbl(first * GetNearest(t, t_low, t_high))
            End If
        Next
    End Function

    Private Function Log10(ByRef X As Double) As Double

        ' Base-10 log built from natural logs; 0 gives minus infinity and a negative input gives
        ' NaN.
        Return System.Math.Log(X) / System.Math.Log(10.0#)

    End Function
    'end of log function
    Private Function GetNearest(ByRef r As Double, _
                    ByRef t_low As Double, _
                     ByRef t_high As Double) As Double

        ' The midpoint is arithmetic, and a value exactly halfway takes the lower step: 0.15
        ' between 0.1 and 0.2 gives 0.1.
        If (r <= (t_low + t_high) / 2.0) Then
            Return t_low
        End If

        Return t_high

    End Function

    Private Sub PlotYseriesKey(ByVal scaleX As Double, ByVal scaleY As Double)
        'assumes graphics object has been set
        Dim i As Short
        Dim keyLocationX, keyLocationY As Single
        Dim DrawFont As Font = New Font(mFontX, mFontSizeX - 1, FontStyle.Regular)
        Dim caption As SizeF = CType(mPlotObject.MeasureString("X", DrawFont).ToSize, SizeF)
        Dim lineLength As Single
        Dim totalXwidth As Single = CType(mMaximumX - mMinimumX, Single)
        Dim totalYwidth As Single = CType(mMaximumY - mMinimumY, Single)
        ' -mXleft and -mYtop undo the translation, so KeyLeft and KeyTop are fractions of the
        ' surface measured from its top-left corner. Example: KeyLeft 0.7 on a 600-pixel width
        ' puts the key 420 pixels from the left edge.
        keyLocationX = CType(-mXleft + mKeyLeft * mPlotW, Single)
        keyLocationY = CType(-mYtop + mKeyTop * mPlotH, Single)
        ' The sample line is 5% of the width: 30 pixels on 600.
        lineLength = CType(5 / 100 * mPlotW, Single)  'length of line to draw before listing Y symbol  
        For i = 1 To mYcount
            ' mKeyArray is indexed from 1 like the series and pens, so it needs at least mYcount +
            ' 1 elements. Empty names are skipped and do not move the position.
            If Len(mKeyArray(i)) > 0 Then
                mPlotObject.DrawLine(mPens(i), keyLocationX, keyLocationY, keyLocationX + lineLength, keyLocationY)
                mPlotObject.DrawString(" " & mKeyArray(i), DrawFont, Brushes.Black, keyLocationX + lineLength, CType(keyLocationY - caption.Height / 2, Single))
                ' Entries stack upward, 1.2 caption heights apart, since subtracting moves up the
                ' screen.
                keyLocationY = CType(keyLocationY - 1.2 * caption.Height, Single)
            End If
        Next i
    End Sub

End Class
