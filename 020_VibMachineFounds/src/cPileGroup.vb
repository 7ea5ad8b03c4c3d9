''' <summary>
''' Spreads group loads onto a Collection of cPileObject piles. GenerateGroupProperties must run
''' first: it sets the area-weighted centroid, each pile's XCoG and YCoG offsets from it, Ixx and
''' Iyy as sums of squared offsets (one per pile, not scaled by area), Izz as their sum, and the X
''' and Y extents. GeneratePileLoads then gives each pile a signed static load P/n + Mxx·YCoG/Ixx +
''' Myy·XCoG/Iyy, e.g. four piles at (±1, ±1) with static load 400 and Myy 40 get 110 or 90, plus
''' dynamic loads summed as absolute values, so LoadMaxZ and LoadMinZ are static ± dynamic. Both
''' need at least one pile.
''' </summary>
Class cPileGroup
    Dim mIxxArea As Double
    Dim mIyyArea As Double
    Dim mIzzArea As Double
    Dim mcolPileObjects As Collection
    Dim mTotalArea As Double 'This is the total of all the piled areas

    Public Description As String
    Public XcoordinateCentreofArea As Double 'x and y coordinate of the pile group centre
    Public YcoordinateCentreofArea As Double

    Public Sub New()
        mcolPileObjects = New Collection
    End Sub

    Public Property PileObjectCollection() As Collection
        Get
            PileObjectCollection = mcolPileObjects
        End Get
        Set(ByVal value As Collection)
            mcolPileObjects = value
        End Set
    End Property

    Public StiffnessVertical As Double
    Public StiffnessHorizontal As Double
    Public RangeGroupXdirection As Double
    Public RangeGroupYdirection As Double

    'These are the stiffness reactions to centre of gravity point
    Dim mGroupStaticPz As Double
    Dim mGroupPy As Double
    Dim mGroupPx As Double
    Dim mGroupPz As Double
    Dim mGroupStaticMxx As Double 'this is about the centroid of area of the pile group
    Dim mGroupStaticMyy As Double 'this is about the centroid of area of the pile group
    Dim mGroupMyy As Double
    Dim mGroupMxx As Double
    Dim mGroupMzz As Double

    Public Property LoadX() As Double
        Get
            LoadX = mGroupPx
        End Get
        Set(ByVal value As Double)
            mGroupPx = value
        End Set
    End Property
    Public Property LoadY() As Double
        Get
            LoadY = mGroupPy
        End Get
        Set(ByVal value As Double)
            mGroupPy = value
        End Set
    End Property
    Public Property LoadZ() As Double
        Get
            LoadZ = mGroupPz
        End Get
        Set(ByVal value As Double)
            mGroupPz = value
        End Set
    End Property
    Public Property LoadStaticZ() As Double
        Get
            LoadStaticZ = mGroupStaticPz
        End Get
        Set(ByVal value As Double)
            mGroupStaticPz = value
        End Set
    End Property
    Public Property MomentStaticXX() As Double
        Get
            MomentStaticXX = mGroupStaticMxx
        End Get
        Set(ByVal value As Double)
            mGroupStaticMxx = value
        End Set
    End Property
    Public Property MomentStaticYY() As Double
        Get
            MomentStaticYY = mGroupStaticMyy
        End Get
        Set(ByVal value As Double)
            mGroupStaticMyy = value
        End Set
    End Property
    Public Property MomentXX() As Double
        Get
            MomentXX = mGroupMxx
        End Get
        Set(ByVal value As Double)
            mGroupMxx = value
        End Set
    End Property
    Public Property MomentYY() As Double
        Get
            MomentYY = mGroupMyy
        End Get
        Set(ByVal value As Double)
            mGroupMyy = value
        End Set
    End Property
    Public Property MomentZZ() As Double
        Get
            MomentZZ = mGroupMzz
        End Get
        Set(ByVal value As Double)
            mGroupMzz = value
        End Set
    End Property

    Public ReadOnly Property TotalArea() As Double
        Get
            TotalArea = mTotalArea
        End Get
    End Property
    Public ReadOnly Property NumberOfPiles() As Short
        Get
            NumberOfPiles = mcolPileObjects.Count
        End Get
    End Property
    Dim mPileLoadMax As Double
    Public ReadOnly Property PileLoadMax() As Double
        Get
            PileLoadMax = mPileLoadMax
        End Get
    End Property
    Dim mPileLoadMin As Double
    Public ReadOnly Property PileLoadMin() As Double
        Get
            PileLoadMin = mPileLoadMin
        End Get
    End Property

    Public ReadOnly Property IxxArea() As Double
        Get
            IxxArea = mIxxArea
        End Get
    End Property
    Public ReadOnly Property IyyArea() As Double
        Get
            IyyArea = mIyyArea
        End Get
    End Property
    Public ReadOnly Property IzzArea() As Double
        Get
            IzzArea = mIzzArea
        End Get
    End Property

    Public Sub GeneratePileLoads()
        '==================================================================
        'Calculate properties:
        'Loads directly transferred from Mass Coordinates and Summation Radii
        '==================================================================
        CalculatePileLoads()
    End Sub

    Public Sub GenerateGroupProperties()
        '==================================================================
        'Calculate properties: centroid of area and group ranges
        '==================================================================
        GenerateProperties() 'Xcoordinate and YCoordinate of Centre of pile group

        GenerateRangesXY() 'Finds the largest range in the X and Y direction for the group
    End Sub

    Private Sub CalculatePileLoads()
        Dim obj As cPileObject
        Dim numPiles As Short

        'Calculate Pile Loads
        numPiles = mcolPileObjects.Count

        For Each obj In mcolPileObjects
            obj.LoadStaticZ = (mGroupStaticPz / numPiles) + _
                                (mGroupStaticMxx * obj.YCoG / mIxxArea) + _
                                (mGroupStaticMyy * obj.XCoG / mIyyArea)

            obj.LoadX = Math.Abs(mGroupPx / numPiles) + _
                            Math.Abs(mGroupMzz * obj.YCoG / mIzzArea)

            obj.LoadY = Math.Abs(mGroupPy / numPiles) + _
                            Math.Abs(mGroupMzz * obj.XCoG / mIzzArea)

            obj.LoadZ = Math.Abs(mGroupPz / numPiles) + _
                            Math.Abs(mGroupMxx * obj.YCoG / mIxxArea) + _
                            Math.Abs(mGroupMyy * obj.XCoG / mIyyArea)

            obj.LoadMaxZ = obj.LoadStaticZ + obj.LoadZ
            obj.LoadMinZ = obj.LoadStaticZ - obj.LoadZ

        Next obj

        mPileLoadMax = mcolPileObjects.Item(1).LoadMaxZ
        mPileLoadMin = mcolPileObjects.Item(1).LoadMinZ

        For Each obj In mcolPileObjects
            If obj.LoadMaxZ > mPileLoadMax Then mPileLoadMax = obj.LoadMaxZ
            If obj.LoadMinZ < mPileLoadMin Then mPileLoadMin = obj.LoadMinZ
        Next
    End Sub

    Private Sub GenerateProperties()
        Dim objPile As cPileObject

        Dim totalAreaXcoord As Double
        Dim totalAreaYcoord As Double

        mTotalArea = 0 'This is the total of all the pile areas
        mIxxArea = 0
        mIyyArea = 0
        totalAreaXcoord = 0
        totalAreaYcoord = 0
        For Each objPile In mcolPileObjects
            'Total Area and Totals used for finding the centroid of the area
            mTotalArea = mTotalArea + objPile.Area
            totalAreaXcoord = totalAreaXcoord + objPile.Area * objPile.XCoordinate
            totalAreaYcoord = totalAreaYcoord + objPile.Area * objPile.YCoordinate
        Next objPile

        'Centroid coordinates of the total area
        XcoordinateCentreofArea = totalAreaXcoord / mTotalArea
        YcoordinateCentreofArea = totalAreaYcoord / mTotalArea

        For Each objPile In mcolPileObjects
            'Distances from the centroid of area
            objPile.YCoG = objPile.YCoordinate - YcoordinateCentreofArea
            objPile.XCoG = objPile.XCoordinate - XcoordinateCentreofArea

            'Summation of areas for IXX, about centroid
            mIxxArea = mIxxArea + objPile.YCoG ^ 2
            'Summation of areas for IYY, about centroid
            mIyyArea = mIyyArea + objPile.XCoG ^ 2
        Next objPile

        'Summation of areas for IZZ, about centroid
        mIzzArea = mIxxArea + mIyyArea

    End Sub
    Private Sub GenerateRangesXY()
        Dim objPile As cPileObject
        Dim maxXcoord As Double
        Dim minXcoord As Double
        Dim maxYcoord As Double
        Dim minYcoord As Double

        objPile = mcolPileObjects.Item(1)

        maxXcoord = objPile.XCoordinate
        minXcoord = maxXcoord
        maxYcoord = objPile.YCoordinate
        minYcoord = maxYcoord

        For Each objPile In mcolPileObjects
            If objPile.XCoordinate > maxXcoord Then maxXcoord = objPile.XCoordinate
            If objPile.XCoordinate < minXcoord Then minXcoord = objPile.XCoordinate
            If objPile.YCoordinate > maxYcoord Then maxYcoord = objPile.YCoordinate
            If objPile.YCoordinate < minYcoord Then minYcoord = objPile.YCoordinate
        Next

        RangeGroupXdirection = maxXcoord - minXcoord
        RangeGroupYdirection = maxYcoord - minYcoord
    End Sub

End Class
