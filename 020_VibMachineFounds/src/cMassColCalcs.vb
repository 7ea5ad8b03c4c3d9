''' <summary>
''' Sums a Collection of cMassObject items, filtered by ClassificationToUse: an item counts when its
''' Classification, upper-cased, occurs inside the filter (so "BC" takes B, C and BC items), and the
''' default "A" takes every item. GetTotalSummation stores total mass and the mass-weighted
''' centroid, e.g. 2 at x=0 plus 6 at x=4 gives 24/8 = 3; zero total mass sets the centroid to 0
''' instead of dividing. GetTotalMassMomentInertia adds each item's local inertia plus Mass times
''' squared offsets from its dx, dy, dz, so offsets and CalculateMassProperties must come first; it
''' also overwrites TotalMass.
''' </summary>
Class cMassColCalcs
    Dim mcolMassObjects As Collection
    Dim mTotalMass As Double
    Dim mTotalXcoord As Double
    Dim mTotalYcoord As Double
    Dim mTotalZcoord As Double
    Dim mTotalIxxMassInertia As Double
    Dim mTotalIyyMassInertia As Double
    Dim mTotalIzzMassInertia As Double

    Private Sub Class_Initialize_Renamed()
        mcolMassObjects = New Collection
    End Sub
    Public Sub New()
        Class_Initialize_Renamed()
    End Sub

    Public ReadOnly Property TotalMass() As Double
        Get
            TotalMass = mTotalMass
        End Get
    End Property

    Public ReadOnly Property XCoordinate() As Double
        Get
            XCoordinate = mTotalXcoord
        End Get
    End Property

    Public ReadOnly Property YCoordinate() As Double
        Get
            YCoordinate = mTotalYcoord
        End Get
    End Property

    Public ReadOnly Property ZCoordinate() As Double
        Get
            ZCoordinate = mTotalZcoord
        End Get
    End Property

    Public ReadOnly Property Total_IxxMass() As Double
        Get
            Total_IxxMass = mTotalIxxMassInertia
        End Get
    End Property

    Public ReadOnly Property Total_IyyMass() As Double
        Get
            Total_IyyMass = mTotalIyyMassInertia
        End Get
    End Property

    Public ReadOnly Property Total_IzzMass() As Double
        Get
            Total_IzzMass = mTotalIzzMassInertia
        End Get
    End Property

    Public Sub GetTotalSummation(ByRef colMassObjects As Collection, Optional ByRef ClassificationToUse As String = "A")
        Dim objMassObj As cMassObject
        Dim totalmoxx As Double
        Dim totalmoyy As Double
        Dim totalmozz As Double

        mTotalMass = 0
        totalmoxx = 0
        totalmoyy = 0
        totalmozz = 0

        For Each objMassObj In colMassObjects
            If InStr(UCase(ClassificationToUse), UCase(objMassObj.Classification)) > 0 Or UCase(ClassificationToUse) = "A" Then
                mTotalMass = mTotalMass + objMassObj.Mass

                totalmoxx = totalmoxx + objMassObj.Mass * objMassObj.XCoordinate
                totalmoyy = totalmoyy + objMassObj.Mass * objMassObj.YCoordinate
                totalmozz = totalmozz + objMassObj.Mass * objMassObj.ZCoordinate
            End If
        Next objMassObj

        If mTotalMass = 0 Then
            mTotalXcoord = 0
            mTotalYcoord = 0
            mTotalZcoord = 0
        Else
            mTotalXcoord = totalmoxx / mTotalMass
            mTotalYcoord = totalmoyy / mTotalMass
            mTotalZcoord = totalmozz / mTotalMass
        End If
    End Sub
    Public Sub GetTotalMassMomentInertia(ByRef colMassObjects As Collection, Optional ByRef ClassificationToUse As String = "A")
        Dim objMassObj As cMassObject
        Dim tempMass As Double
        Dim totalixx As Double = 0
        Dim totaliyy As Double = 0
        Dim totalizz As Double = 0

        tempMass = 0
        For Each objMassObj In colMassObjects

            If InStr(UCase(ClassificationToUse), UCase(objMassObj.Classification)) > 0 Or UCase(ClassificationToUse) = "A" Then
                totalixx = totalixx + objMassObj.IxxMassLocal + objMassObj.Mass * (objMassObj.dy ^ 2 + objMassObj.dz ^ 2)
                totaliyy = totaliyy + objMassObj.IyyMassLocal + objMassObj.Mass * (objMassObj.dx ^ 2 + objMassObj.dz ^ 2)
                totalizz = totalizz + objMassObj.IzzMassLocal + objMassObj.Mass * (objMassObj.dx ^ 2 + objMassObj.dy ^ 2)
                tempMass = tempMass + objMassObj.Mass
            End If
        Next objMassObj

        mTotalIxxMassInertia = totalixx
        mTotalIyyMassInertia = totaliyy
        mTotalIzzMassInertia = totalizz
        mTotalMass = tempMass

    End Sub

    'Logic coded (and Test Data) is confirmed on:
    'Page 107-119, Mechanics Of Materials, 4th Ed, Vol I (Beer, Johnston, Dewolf)
    '(Chapter 4 - Distributed Loads, Centre of Gravity, Moments of Inertia)

End Class
