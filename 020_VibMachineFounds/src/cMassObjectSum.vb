''' <summary>
''' Summary of a group of masses: mass, centre of gravity, and inertias about the centre of gravity,
''' the origin and a rotation point.
''' </summary>
Class cMassObjectSum
    'cSummationOfMassObjects

    Public Description As String
    Public Classification As String
    Public Mass As Double
    Public XCoordinate As Double
    Public YCoordinate As Double
    Public ZCoordinate As Double
    Public IxxMassCoG As Double
    Public IyyMassCoG As Double
    Public IzzMassCoG As Double
    Public IxxMassOrigin As Double
    Public IyyMassOrigin As Double
    Public IzzMassOrigin As Double
    Public XcoordRotationPoint As Double
    Public YcoordRotationPoint As Double
    Public ZcoordRotationPoint As Double
    Public IxxMassRotationPoint As Double
    Public IyyMassRotationPoint As Double
    Public IzzMassRotationPoint As Double

    ''' <summary>
    ''' Set XcoordRotationPoint, YcoordRotationPoint and ZcoordRotationPoint before calling, because
    ''' the last pass reads them. The steps must run in this order. The centre of gravity comes
    ''' first, because the first inertia pass needs it. Each pass then overwrites dx, dy and dz on
    ''' every object. After the call they hold the offsets from the rotation point.
    ''' </summary>
    Public Sub GetObjectInertias(ByRef colMassObj As Collection, ByRef ClassificationToUse As String, ByRef objDescription As String)
        Dim obj As cMassObject

        Dim cMassSum As New cMassColCalcs

        'Logic coded (and Test Data) is confirmed on:
        'Page 107-119, Mechanics Of Materials, 4th Ed, Vol I (Beer, Johnston, Dewolf)
        '(Chapter 4 - Distributed Loads, Centre of Gravity, Moments of Inertia)

        Dim Xcoord As Double
        Dim Ycoord As Double
        Dim Zcoord As Double

        '========================================================================================
        'This finds the distance from the centre of gravity to each mass so that the
        'inertias about the centre of gravity can be found i.e. IXXCoG etc
        'Used in the summation process for finding total inertias.
        '========================================================================================
        cMassSum.GetTotalSummation(colMassObj, ClassificationToUse)

        Xcoord = cMassSum.XCoordinate
        Ycoord = cMassSum.YCoordinate
        Zcoord = cMassSum.ZCoordinate

        Description = objDescription
        Classification = ClassificationToUse
        Mass = cMassSum.TotalMass
        XCoordinate = Xcoord
        YCoordinate = Ycoord
        ZCoordinate = Zcoord

        ' Offsets are set on all objects, including those the classification filter skips later.
        ' Those skipped objects do not enter the sums.
        For Each obj In colMassObj
            ' The sign of the offset does not matter, because only its square is used.
            obj.dx = Xcoord - obj.XCoordinate
            obj.dy = Ycoord - obj.YCoordinate
            obj.dz = Zcoord - obj.ZCoordinate
        Next obj

        cMassSum = New cMassColCalcs
        cMassSum.GetTotalMassMomentInertia(colMassObj, ClassificationToUse)

        IxxMassCoG = cMassSum.Total_IxxMass
        IyyMassCoG = cMassSum.Total_IyyMass
        IzzMassCoG = cMassSum.Total_IzzMass
        '========================================================================================

        '========================================================================================
        'This finds the distance from the origin (0,0) to each mass so that the
        'inertias about the origin can be found i.e. IXXOrigin etc
        'Used in the summation process for finding total inertias.
        '========================================================================================

        For Each obj In colMassObj
            ' The offset from the origin is the object's own coordinate.
            obj.dx = obj.XCoordinate
            obj.dy = obj.YCoordinate
            obj.dz = obj.ZCoordinate
        Next obj

        cMassSum = New cMassColCalcs
        cMassSum.GetTotalMassMomentInertia(colMassObj, ClassificationToUse)

        IxxMassOrigin = cMassSum.Total_IxxMass
        IyyMassOrigin = cMassSum.Total_IyyMass
        IzzMassOrigin = cMassSum.Total_IzzMass
        '========================================================================================

        '========================================================================================
        'This finds the distance from the rotation point to each mass so that the
        'inertias about the rotation point can be found i.e. IXXRotationPoint etc
        'Used in the summation process for finding total inertias.
        'IXXRotation is the main inertia that gets used for design of machine foundation systems
        '========================================================================================

        For Each obj In colMassObj
            obj.dx = obj.XCoordinate - XcoordRotationPoint
            obj.dy = obj.YCoordinate - YcoordRotationPoint
            obj.dz = obj.ZCoordinate - ZcoordRotationPoint
        Next obj

        cMassSum = New cMassColCalcs
        cMassSum.GetTotalMassMomentInertia(colMassObj, ClassificationToUse)

        IxxMassRotationPoint = cMassSum.Total_IxxMass
        IyyMassRotationPoint = cMassSum.Total_IyyMass
        IzzMassRotationPoint = cMassSum.Total_IzzMass
        '========================================================================================
    End Sub

End Class
