''' <summary>
''' Runs a vibration check of a machine foundation, either a rigid slab on soil (Run_CP2012) or a
''' pile group (Run_PileSolution), and produces a cResults object plus a plain-text calculation log.
''' Callers first push all inputs through the write-only properties: mass objects, slab corners or
''' pile objects, soil coefficients or pile stiffnesses, disturbing load amplitudes with their
''' frequencies, and the data points to report on. Each run then walks one fixed sequence: geometry,
''' centre of gravity and mass summaries, static loading, natural frequencies, uncoupled amplitudes,
''' and then the two coupled modes about x and y. The steps talk only through shared fields, so each
''' step relies on fields filled by the steps before it. The finished results object is also handed
''' to frmMain.ResultsObject.
''' </summary>
Friend Class cDynamicFoundation

    ''' <summary>
    ''' Each run method sets exactly one of mIsPile and mIsSlab to True. NaturalFrequencies branches
    ''' on mIsPile, while the coupled-mode methods branch on mIsSlab.
    ''' </summary>
    Private mIsPile As Boolean
    Private mIsSlab As Boolean

    ''' <summary>
    ''' Pile objects supplied by the caller. The collection is handed to cPileGroup, counted for the
    ''' natural frequencies and listed in the pile load table.
    ''' </summary>
    Private mcolPileObjects As New Collection
    Private mcPileGroup As cPileGroup
    ''' <summary>
    ''' Z ordinate of the rotation plane given to every cMassObjectSum. For piles it comes from
    ''' DistanceToPileFixity; for a slab, Run_CP2012 forces it to 0.
    ''' </summary>
    Private mDepthToRotationPoint As Double

    ''' <summary>
    ''' Combined centre of gravity of the "FE" mass set in global axes, set by CentresOfGravity. Its
    ''' X and Y are the rotation point for all mass summaries, and all three coordinates are the
    ''' origin for the data point offsets.
    ''' </summary>
    Private mCombCofG_Y As Double
    Private mCombCofG_X As Double
    Private mCombCofG_Z As Double

    ''' <summary>
    ''' Data points are cNode objects whose px, py, pz and displacement fields are written in place
    ''' by the calculation steps, so the caller sees the results through the same objects.
    ''' </summary>
    Private mcolDataPoints As New Collection
    Private mcolSlabCoordinates As New Collection
    Private mSlabCofGX As Double
    Private mSlabCofGY As Double
    ''' <summary>
    ''' mFoundationLx and mFoundationLy hold the slab side lengths in the slab path, but the extreme
    ''' pile spacings in the pile path. They are set by GetSlabGeometry or PileLoading respectively.
    ''' </summary>
    Private mFoundationLx As Double
    Private mArea As Double
    Private mFoundationLy As Double
    ''' <summary>
    ''' Soil coefficients are used only in the slab path. mCu and mCr are multiplied by the area;
    ''' mCphi and mCs are multiplied by the plan second moments from A_4_7.
    ''' </summary>
    Private mCs As Double
    Private mCr As Double
    Private mCu As Double
    Private mCphi As Double
    ''' <summary>
    ''' Pile stiffnesses and group factors are used only in the pile path. Each stiffness is scaled
    ''' by its group factor and by either the pile count or the group's area moment.
    ''' </summary>
    Private mGroupV As Double
    Private mKv As Double
    Private mKh As Double
    Private mGroupH As Double


    Private mcolMassObjects As New Collection
    ''' <summary>
    ''' Four mass summaries built by SetMassObjects from the same mass collection, each with a
    ''' different selection code. The static load summary drives loads, natural frequencies and
    ''' coupled modes; the total summary drives the uncoupled amplitudes.
    ''' </summary>
    Private mcTotalSystemMass As cMassObjectSum
    Private mcFoundationSystemMass As cMassObjectSum
    Private mcEquipmentSystemMass As cMassObjectSum
    Private mcSoilSystemMass As cMassObjectSum
    Private mcStaticLoadSystemMass As cMassObjectSum

    ''' <summary>
    ''' Natural circular frequencies in rad/s. A single horizontal value, mfnH, serves both X and Y.
    ''' </summary>
    Private mfnZ As Double
    Private mfnH As Double
    Private mfnRz As Double
    Private mfnRx As Double
    Private mfnRy As Double

    ''' <summary>
    ''' Plan second moments of the slab bearing area. They are set only by A_4_7, so they are
    ''' meaningful only in the slab path.
    ''' </summary>
    Private mIyc As Double
    Private mIxc As Double
    Private mIzc As Double

    Private mcResults As cResults

    ''' <summary>
    ''' The default of 9.81 applies unless GravitationalAcceleration is set. It converts masses to
    ''' weights and enters the m·g·ox term of the coupled modes.
    ''' </summary>
    Private mGravity As Double = 9.81
    ''' <summary>
    ''' Calculation log appended to by AddCalcDetails. Nothing in the class clears it, so repeated
    ''' runs on one instance keep adding to the same text.
    ''' </summary>
    Private mCalcDetails As String

    'ext forces & moments
    Private mA_Py As Double
    ''' <summary>
    ''' Uncoupled amplitudes for each load direction, computed in UncoupledDisplacements and copied
    ''' to the results and the data points.
    ''' </summary>
    Private mA_Px As Double
    Private mA_Pz As Double
    Private mA_My As Double
    Private mA_Mx As Double
    Private mA_Mz As Double

    'amplitudes
    Private mPy As Double
    ''' <summary>
    ''' Disturbing load amplitudes, set through the External_P* and External_M* properties.
    ''' </summary>
    Private mPx As Double
    Private mPz As Double
    Private mMy As Double
    Private mMx As Double
    Private mMz As Double

    'frequencies
    Private mfpY As Double
    ''' <summary>
    ''' Forcing frequencies set through the External_f* properties. They are divided by the same
    ''' 6.2832 as the natural frequencies for the Hz display, so they are taken as rad/s.
    ''' </summary>
    Private mfpX As Double
    Private mfpZ As Double
    Private mfmY As Double
    Private mfmX As Double
    Private mfmZ As Double
    ''' <summary>
    ''' Ratios of forcing frequency to the two coupled frequencies: mfrMx and mfrPy for the x-x
    ''' mode, mfrMy and mfrPx for the y-y mode.
    ''' </summary>
    Private mfrMx1 As Double
    Private mfrMx2 As Double
    Private mfrPy1 As Double
    Private mfrPy2 As Double
    Private mfrMy1 As Double
    Private mfrMy2 As Double
    Private mfrPx1 As Double
    Private mfrPx2 As Double

    'public access to variables
    WriteOnly Property GravitationalAcceleration As Double
        Set(ByVal value As Double)
            mGravity = value
        End Set
    End Property

    'mass objects
    WriteOnly Property CollectionMassObjects As Collection
        Set(ByVal value As Collection)
            ' The caller's collection is stored by reference, so later changes to it are seen by
            ' the next run.
            mcolMassObjects = value
        End Set
    End Property

    ''' <summary>
    ''' GetSlabGeometry reads only the first four nodes, in order, as corners c1 to c4.
    ''' </summary>
    WriteOnly Property SlabCoordinates As Collection
        Set(ByVal value As Collection)
            mcolSlabCoordinates = value
        End Set
    End Property

    Property DataPoints As Collection
        Get
            ' Returns the same collection that the run methods annotate in place.
            DataPoints = mcolDataPoints
        End Get
        Set(ByVal value As Collection)
            mcolDataPoints = value
        End Set
    End Property
    ''' <summary>
    ''' Pairing of the coefficients: Cr with area for horizontal motion, Cu with area for vertical,
    ''' Cphi with plan inertia for rocking, and Cs with polar inertia for torsion.
    ''' </summary>
    WriteOnly Property Barkan_Cr As Double
        Set(ByVal value As Double)
            mCr = value
        End Set
    End Property
    WriteOnly Property Barkan_Cu As Double
        Set(ByVal value As Double)
            mCu = value
        End Set
    End Property
    WriteOnly Property Barkan_Cs As Double
        Set(ByVal value As Double)
            mCs = value
        End Set
    End Property
    WriteOnly Property Barkan_Cphi As Double
        Set(ByVal value As Double)
            mCphi = value
        End Set
    End Property

    'pile group
    WriteOnly Property CollectionPileObjects As Collection
        Set(ByVal value As Collection)
            mcolPileObjects = value
        End Set
    End Property
    ''' <summary>
    ''' Stiffness per pile. It is multiplied by the pile count and group factor for translation, or
    ''' by the group's area moments for rotation.
    ''' </summary>
    WriteOnly Property PileVerticalStiffness As Double
        Set(ByVal value As Double)
            mKv = value
        End Set
    End Property
    WriteOnly Property PileHorizontalStiffness As Double
        Set(ByVal value As Double)
            mKh = value
        End Set
    End Property
    WriteOnly Property PileGroupFactorVertical As Double
        Set(ByVal value As Double)
            mGroupV = value
        End Set
    End Property
    WriteOnly Property PileGroupFactorHorizontal As Double
        Set(ByVal value As Double)
            mGroupH = value
        End Set
    End Property
    ''' <summary>
    ''' Used as the Z of the rotation point in every mass summary of a pile run. Run_CP2012
    ''' overrides it with 0.
    ''' </summary>
    WriteOnly Property DistanceToPileFixity As Double
        Set(ByVal value As Double)
            mDepthToRotationPoint = value
        End Set
    End Property

    'external loads
    WriteOnly Property External_Px As Double
        Set(ByVal value As Double)
            ' Each External_P* or External_M* setter stores one amplitude. The same value feeds
            ' the pile moments, the uncoupled amplitudes and the coupled modes.
            mPx = value
        End Set
    End Property
    WriteOnly Property External_Py As Double
        Set(ByVal value As Double)
            mPy = value
        End Set
    End Property
    WriteOnly Property External_Pz As Double
        Set(ByVal value As Double)
            mPz = value
        End Set
    End Property
    WriteOnly Property External_Mx As Double
        Set(ByVal value As Double)
            mMx = value
        End Set
    End Property
    WriteOnly Property External_My As Double
        Set(ByVal value As Double)
            mMy = value
        End Set
    End Property
    WriteOnly Property External_Mz As Double
        Set(ByVal value As Double)
            mMz = value
        End Set
    End Property


    '
    ' dynamic loads
    '
    WriteOnly Property External_fPx As Double
        Set(ByVal value As Double)
            ' Each External_f* setter stores the frequency paired with the matching load
            ' amplitude.
            mfpX = value
        End Set
    End Property
    WriteOnly Property External_fPy As Double
        Set(ByVal value As Double)
            mfpY = value
        End Set
    End Property
    WriteOnly Property External_fPz As Double
        Set(ByVal value As Double)
            mfpZ = value
        End Set
    End Property

    WriteOnly Property External_fMx As Double
        Set(ByVal value As Double)
            mfmX = value
        End Set
    End Property
    WriteOnly Property External_fMy As Double
        Set(ByVal value As Double)
            mfmY = value
        End Set
    End Property
    WriteOnly Property External_fMz As Double
        Set(ByVal value As Double)
            mfmZ = value
        End Set
    End Property

    'public access to results
    ReadOnly Property ResultsObject As cResults
        Get
            ' Nothing until a run method has executed, since the field is only created inside the
            ' run methods.
            ResultsObject = mcResults
        End Get
    End Property
    ReadOnly Property CalculationDetails As String
        Get
            CalculationDetails = mCalcDetails
        End Get
    End Property

    'pile solution
    Public Sub Run_PileSolution()

        ' These flags select the pile branches in NaturalFrequencies and in both coupled modes.
        mIsPile = True
        mIsSlab = False

        'results object
        mcResults = New cResults

        'pile group object
        mcPileGroup = New cPileGroup
        ' The group is rebuilt from the current pile collection on every run.
        ' GenerateGroupProperties is called before PileLoading and NaturalFrequencies read the
        ' group's centre of area, ranges, pile count and area moments.
        mcPileGroup.PileObjectCollection = mcolPileObjects
        mcPileGroup.GenerateGroupProperties()

        'put groups object in results
        mcResults.PileGroup = mcPileGroup

        'centre of gravity
        CentresOfGravity()

        'get the pile loads
        PileLoading()

        'natural frequencis
        NaturalFrequencies()

        ''uncoupled displacements
        UncoupledDisplacements()

        'vertical / longitudinal mode
        A_4_8_1()

        'rocking / lateral mode
        A_4_8_2()


        'trasfer results to main form
        frmMain.ResultsObject = mcResults

    End Sub


    'slab solution
    Public Sub Run_CP2012()

        ' The order of steps matters. GetSlabGeometry supplies Lx, Ly and area for SlabLoading and
        ' A_4_7, and CentresOfGravity builds the mass summaries that later steps read. A_4_7 must
        ' precede NaturalFrequencies because the slab rocking and torsion frequencies use its plan
        ' inertias.
        mIsPile = False
        mIsSlab = True

        'results object
        mcResults = New cResults
        mcResults.Description = "Check foundation to CP2012:1974"

        'work through the solution to CP 2012 1974
        '==========================================

        AddCalcDetails("Check foundation to CP2012:1974")

        'get the slab geometry
        GetSlabGeometry()
        ' Slab dimensions go to the results straight away. The rotation depth is then reset to 0,
        ' so every mass summary takes inertias about the base plane.
        mcResults.FoundationLx = mFoundationLx
        mcResults.FoundationLy = mFoundationLy

        ' for a solid foundation the distance to the fixity point = 0
        mDepthToRotationPoint = 0

        'centre of gravity
        CentresOfGravity()

        'slab loads
        SlabLoading()

        'CP 2012 A.4.7
        A_4_7()

        'natural frequencis
        NaturalFrequencies()

        ''uncoupled displacements
        UncoupledDisplacements()

        'vertical / longitudinal mode
        A_4_8_1()

        'rocking / lateral mode
        A_4_8_2()

        'trasfer results to main form
        frmMain.ResultsObject = mcResults

    End Sub

    ''' <summary>
    ''' Reads the first four corner nodes by 1-based Collection index and derives Lx, Ly, area and
    ''' plan centre from them; a collection with fewer than four entries makes the indexing raise an
    ''' error. With c1=(0,0), c2=(0,4), c3=(6,4) and c4=(6,0), the results are Lx = 6−0 = 6, Ly =
    ''' 4−0 = 4, area 24, centre X = (0+6)/2 = 3 and centre Y = (4+0)/2 = 2. Corners given in
    ''' another order can yield zero or negative sides.
    ''' </summary>
    Private Sub GetSlabGeometry()

        'get slab coordinates
        '---------------------

        Dim oNode As cNode
        Dim c1 As New cNode
        Dim c2 As New cNode
        Dim c3 As New cNode
        Dim c4 As New cNode

        c1 = mcolSlabCoordinates(1)
        c2 = mcolSlabCoordinates(2)
        c3 = mcolSlabCoordinates(3)
        c4 = mcolSlabCoordinates(4)

        'work out the link chord mid point
        mFoundationLx = c3.X - c2.X
        mFoundationLy = c3.Y - c4.Y
        mArea = mFoundationLx * mFoundationLy
        mSlabCofGX = (c1.X + c4.X) / 2
        mSlabCofGY = (c3.Y + c4.Y) / 2

        'display
        AddCalcDetails("Foundation slab geometry")
        ' Every node in the collection is listed, including any beyond the four used for the
        ' geometry.
        For Each oNode In mcolSlabCoordinates
            AddCalcDetails("point " & oNode.ID & "  X= " & oNode.X & "  Y=" & oNode.Y)
        Next
        AddCalcDetails("Foundation Lx = " & mFoundationLx)
        AddCalcDetails("Foundation Ly = " & mFoundationLy)
        AddCalcDetails("Foundation Area = " & Format(mArea, "0.000"))
        AddCalcDetails("Foundation CofG X = " & Format(mSlabCofGX, "0.00"))
        AddCalcDetails("Foundation CofG Y = " & Format(mSlabCofGY, "0.00"))
        AddCalcDetails("")

    End Sub

    ''' <summary>
    ''' Builds the four mass summaries, all about the same rotation point (combined CofG in plan,
    ''' mDepthToRotationPoint in Z), and stores them in mcResults. This means mcResults must already
    ''' exist, and CentresOfGravity must have set mCombCofG_X and mCombCofG_Y first.
    ''' </summary>
    Private Sub SetMassObjects()

        AddCalcDetails("Mass object collections")
        AddCalcDetails("Z ordinate of rotation plane = " & mDepthToRotationPoint)

        '---------------------------------------
        'get total masses for natural frequencies
        '---------------------------------------

        'total system mass
        mcTotalSystemMass = New cMassObjectSum
        With mcTotalSystemMass
            .XcoordRotationPoint = mCombCofG_X
            .YcoordRotationPoint = mCombCofG_Y
            .ZcoordRotationPoint = mDepthToRotationPoint
            ' The second argument is a selection code passed straight to GetObjectInertias: "A"
            ' here, and "FE", "F" and "E" below, so each summary is built from its own code.
            .GetObjectInertias(mcolMassObjects, "A", "Foundation & equipment")
        End With

        '-----------------------------------------------------------
        'get the static load masses for soil and pile loading
        'they can be centred on the pile group or centre of gravity of F + E
        '-----------------------------------------------------------

        'static load
        mcStaticLoadSystemMass = New cMassObjectSum
        ' The static load summary is the one later used for weights, natural frequencies, A_4_7
        ' and the coupled modes.
        With mcStaticLoadSystemMass
            .XcoordRotationPoint = mCombCofG_X
            .YcoordRotationPoint = mCombCofG_Y
            .ZcoordRotationPoint = mDepthToRotationPoint
            .GetObjectInertias(mcolMassObjects, "FE", "Foundation and equipment")
        End With

        'foundation engineers summary
        mcFoundationSystemMass = New cMassObjectSum
        With mcFoundationSystemMass
            .XcoordRotationPoint = mCombCofG_X
            .YcoordRotationPoint = mCombCofG_Y
            .ZcoordRotationPoint = mDepthToRotationPoint
            .GetObjectInertias(mcolMassObjects, "F", "Foundation only")
        End With

        'equipment engineers summary
        mcEquipmentSystemMass = New cMassObjectSum
        With mcEquipmentSystemMass
            .XcoordRotationPoint = mCombCofG_X
            .YcoordRotationPoint = mCombCofG_Y
            .ZcoordRotationPoint = mDepthToRotationPoint
            .GetObjectInertias(mcolMassObjects, "E", "Equipment only")
        End With

        'put mass summaries into the cResults object
        With mcResults
            .TotalSystemMass = mcTotalSystemMass
            .StaticLoadSystemMass = mcStaticLoadSystemMass
            .FoundationSystemMass = mcFoundationSystemMass
            .EquipmentSystemMass = mcEquipmentSystemMass

        End With

        'display the results
        Call DisplayMassObjectSum(mcStaticLoadSystemMass)
        ' Only three summaries are written to the log; the total system summary is stored but not
        ' displayed.
        Call DisplayMassObjectSum(mcFoundationSystemMass)
        Call DisplayMassObjectSum(mcEquipmentSystemMass)
        AddCalcDetails("")

    End Sub

    ''' <summary>
    ''' Finds the CofG of the "FE" mass set, builds the mass summaries about it, and then shifts
    ''' each data point into coordinates measured from that CofG.
    ''' </summary>
    Private Sub CentresOfGravity()

        'locate the origin at the combined centre of gravity
        '---------------------------------------------------

        'centre of gravity of all the added masses
        Dim oNode As New cNode
        ' This summary has no rotation point set and is used only to read the CofG coordinates.
        Dim massobj As New cMassObjectSum
        massobj.GetObjectInertias(mcolMassObjects, "FE", "Foundation & equipment")
        mCombCofG_X = massobj.XCoordinate
        mCombCofG_Y = massobj.YCoordinate
        ' mCombCofG_Z is later used as the vertical lever from the pile heads in PileLoading.
        mCombCofG_Z = massobj.ZCoordinate


        'get all the cofg total mass element objects
        SetMassObjects()

        'locate the data points in the new coordinates
        AddCalcDetails("Centres of Gravity")
        ' Offsets are relative: a point at X=5 with the CofG at X=3 gets px=2.
        ' UncoupledDisplacements and both coupled modes use these offsets as lever arms for
        ' rotations.
        For Each oNode In mcolDataPoints
            oNode.px = oNode.X - mCombCofG_X
            oNode.py = oNode.Y - mCombCofG_Y
            oNode.pz = oNode.z - mCombCofG_Z
        Next

    End Sub

    ''' <summary>
    ''' Computes the average bearing stress and the plan eccentricity of the combined CofG from the
    ''' slab centre. It needs GetSlabGeometry and SetMassObjects to have run first.
    ''' </summary>
    Private Sub SlabLoading()
        'get the centre of gravity from the origin
        '-----------------------------------------

        Dim offsetX As Double
        Dim offsetY As Double
        Dim vertstress As Double

        ' With the CofG at X=3.3 and the slab centre at X=3, offsetX is 0.3; over Lx=6 the ratio
        ' is 0.05, logged as 5.00 %.
        offsetX = mCombCofG_X - mSlabCofGX
        offsetY = mCombCofG_Y - mSlabCofGY

        'vertical stress
        '----------------
        vertstress = mcStaticLoadSystemMass.Mass * mGravity / mArea

        'results object
        With mcResults
            ' The stress is the static weight over the area, for example 12000 × 9.81 / 24 = 4905.
            ' A zero area or side length gives an infinite or NaN Double rather than an error.
            .EquipmentFoundationOffsetRatioX = offsetX / mFoundationLx
            .EquipmentFoundationOffsetRatioY = offsetY / mFoundationLy
            .StaticSoilStress = vertstress
        End With

        'details for results
        AddCalcDetails("Average soil stress = W(found+equipt)/Area = " & Format(mcResults.StaticSoilStress, "0"))
        AddCalcDetails("")
        AddCalcDetails("Eccentricity of foundation and equipment from centre of bearing area (Lx * Ly)")
        AddCalcDetails("offset along X =" & Format$(offsetX, "0.00") & "    ex/Lx  =" & Format$(mcResults.EquipmentFoundationOffsetRatioX * 100, "0.00") & " %")
        AddCalcDetails("offset along Y =" & Format$(offsetY, "0.00") & "    ey/Ly  =" & Format$(mcResults.EquipmentFoundationOffsetRatioY * 100, "0.00") & " %")
        AddCalcDetails("")


    End Sub

    ''' <summary>
    ''' Measures the combined CofG from the pile group's centre of area and turns the weight and
    ''' disturbing loads into pile-group actions through GetPileLoads. It then reports the mean
    ''' static pile load and the eccentricity ratios against the extreme pile spacings.
    ''' </summary>
    Private Sub PileLoading()

        'set the global origin to the pile group centroid
        '-------------------------------------------------
        'set the group X datum
        Dim offsetX As Double
        Dim offsetY As Double
        Dim offsetZ As Double
        Dim oPileObject As cPileObject

        'get the offsets from the pile plan datum
        'note that the pile heads are almost at ground level
        '---------------------------------------------------
        offsetX = mCombCofG_X - mcPileGroup.XcoordinateCentreofArea
        offsetY = mCombCofG_Y - mcPileGroup.YcoordinateCentreofArea
        ' The Z offset is the CofG height itself, so the pile heads are taken at Z = 0.
        offsetZ = mCombCofG_Z

        'calculate the pile forces and displacements
        '-------------------------------------------
        'convert applied loads to moments about the pile head fixity point
        'M(piles) = F(static) * dz
        ',Mdynamic = F(dynamic) . (d0x + Z)
        GetPileLoads(mcStaticLoadSystemMass.Mass * mGravity, offsetX, offsetY, offsetZ)

        'get the extreme pile spacings
        mFoundationLx = mcPileGroup.RangeGroupXdirection
        mFoundationLy = mcPileGroup.RangeGroupYdirection

        'results object
        With mcResults
            .EquipmentFoundationOffsetRatioX = offsetX / mFoundationLx
            .EquipmentFoundationOffsetRatioY = offsetY / mFoundationLy
            ' The mean static load is total weight over pile count, for example 50000 × 9.81 / 4 =
            ' 122625.
            .StaticPileLoad = mcStaticLoadSystemMass.Mass * mGravity / mcPileGroup.NumberOfPiles
        End With

        'details for results
        AddCalcDetails("Average static pile load = (found+equipt)/piles = " & Format(mcResults.StaticPileLoad, "0"))
        AddCalcDetails("")
        AddCalcDetails("Eccentricity of foundation + equipment from centre of pile group")
        AddCalcDetails("Lx and Ly are the distances from extreme pile centres in X and Y directions.")
        AddCalcDetails("offset along X =" & Format(offsetX, "0.000") & ":       ex/Lx  =" & Format(mcResults.EquipmentFoundationOffsetRatioX * 100, "0.00") & "%")
        AddCalcDetails("offset along Y =" & Format(offsetY, "0.000") & ":       ey/Ly  =" & Format(mcResults.EquipmentFoundationOffsetRatioY * 100, "0.00") & "%")
        AddCalcDetails("")

        'details on pile loads Mar 2013
        '----------------------------------
        AddCalcDetails("Pile data")
        AddCalcDetails(" Pile loads are the absolute values of dynamic loads applied at CofG of foundation+equipment.")
        With mcPileGroup
            AddCalcDetails("Px = " & Format$(.LoadX, "scientific") & "   Py = " & Format$(.LoadY, "scientific") & "   Pz = " & Format$(.LoadZ, "scientific"))
            AddCalcDetails("Mx = " & Format$(.MomentXX, "scientific") & "   My = " & Format$(.MomentYY, "scientific") & "   Mz = " & Format$(.MomentZZ, "scientific"))
        End With
        AddCalcDetails("Pile    X    Y        PX        PY        PZ       Pz (static)    Pz (min)    Pz (max)")
        ' The table shows each pile's loads as left by GeneratePileLoads during GetPileLoads.
        For Each oPileObject In mcolPileObjects
            AddCalcDetails(oPileObject.Description & "  " & Format$(oPileObject.XCoordinate, "0.00") & "   " & Format$(oPileObject.YCoordinate, "0.00") & "  " & Format$(oPileObject.LoadX, "scientific") & "   " & Format$(oPileObject.LoadY, "scientific") & "   " & Format$(oPileObject.LoadZ, "scientific") & "   " & Format$(oPileObject.LoadStaticZ, "scientific") & "   " & Format$(oPileObject.LoadMinZ, "scientific") & "   " & Format$(oPileObject.LoadMaxZ, "scientific"))
        Next
        AddCalcDetails("")


    End Sub

    ''' <summary>
    ''' Loads the pile group with the static weight, static moments from the plan offsets, and
    ''' disturbing forces and moments moved to the group centre. GeneratePileLoads is called last so
    ''' it sees all of these. The ByRef arguments are only read.
    ''' </summary>
    Private Sub GetPileLoads(ByRef StaticWeight As Double, ByRef offsetX As Double, ByRef offsetY As Double, ByRef offsetZ As Double)


        'offset the foundation equipment loadings to
        'the pile group centre of area
        '------------------------------------------

        With mcPileGroup

            'static load on piles due to foundation + equipt mass
            .LoadStaticZ = StaticWeight

            'turn the static offset into moments
            .MomentStaticXX = StaticWeight * offsetY
            ' A plan offset in Y gives a moment about X, and vice versa: a weight of 490500 with
            ' offsetY 0.2 gives MomentStaticXX = 98100.
            .MomentStaticYY = StaticWeight * offsetX


            'dynamic loads at the pile fixity point
            '----------------------------------------
            .LoadX = mPx
            .LoadY = mPy
            .LoadZ = mPz

            ' Each dynamic moment keeps the sign of the applied moment but adds the absolute lever
            ' term. For example, Mx=200, Py=1000 at offsetZ=1.5 and Pz=500 at offsetY=0.2 give 200
            ' + |1500 + 100| = 1800.
            .MomentXX = mMx + Math.Abs((mPy * offsetZ) + (mPz * offsetY))
            .MomentYY = mMy + Math.Abs((mPx * offsetZ) + (mPz * offsetX))
            .MomentZZ = mMz + Math.Abs((mPx * offsetY) + (mPy * offsetX))

            ' This call must stay after all loads and moments are assigned.
            .GeneratePileLoads()

        End With

    End Sub

    ''' <summary>
    ''' Writes one summary's mass and CofG, plus its mass moments of inertia about three reference
    ''' points, into the log. The ByRef argument is only read.
    ''' </summary>
    Private Sub DisplayMassObjectSum(ByRef m As cMassObjectSum)

        With m

            'mass
            AddCalcDetails(.Description & "      Mass = " & .Mass)

            'Centres of gravity
            '------------------
            AddCalcDetails("C of G in global axis system")
            AddCalcDetails("X = " & Format(.XCoordinate, "0.000") & "  Y = " & Format(.YCoordinate, "0.000") & "  Z = " & Format(.ZCoordinate, "0.000"))

            'mass moments of inertia
            '-----------------------

            AddCalcDetails("Mass moments of inertia:-")
            AddCalcDetails("about the " & .Description & " CofG.")
            AddCalcDetails("Ixx = " & Format(.IxxMassCoG, "0") & "  Iyy = " & Format(.IyyMassCoG, "0") & "  Izz=" & Format(.IzzMassCoG, "0"))

            'point about the origin
            '---------------------
            AddCalcDetails("about the axes origin.")
            AddCalcDetails("Ixx = " & Format(.IxxMassOrigin, "0") & "  Iyy = " & Format(.IyyMassOrigin, "0") & "  Izz = " & Format(.IzzMassOrigin, "0"))

            'about the rotation point
            '------------------------

            AddCalcDetails("about the system rotation point (X = " & Format(.XcoordRotationPoint, "0.000") & "   Y = " & Format(.YcoordRotationPoint, "0.000") & "   Z = " & Format(.ZcoordRotationPoint, "0.000") & ")")
            AddCalcDetails("Ixx = " & Format(.IxxMassRotationPoint, "0") & "  Iyy = " & Format(.IyyMassRotationPoint, "0") & "  Izz = " & Format(.IzzMassRotationPoint, "0"))

        End With

        AddCalcDetails("")

    End Sub

    ''' <summary>
    ''' Computes natural circular frequencies as sqrt(stiffness/mass) for each mode, using the
    ''' static load mass summary. It stores them in mcResults with the forcing frequencies and their
    ''' ratios, and logs the values in Hz and rpm.
    ''' </summary>
    Private Sub NaturalFrequencies()

        ' Dividing by this converts rad/s to Hz; multiplying the result by 60 then gives rpm.
        Dim omega As Double = 6.2832

        With mcStaticLoadSystemMass

            'the natural frequency values
            If mIsPile Then
                ' Pile example: kv=2e8, group factor 0.8, 4 piles and mass 50000 give
                ' sqrt(6.4e8/50000) = 113.1 rad/s, logged as 18.006 Hz and 1080.4 rpm.
                mfnZ = Math.Sqrt(mKv * mGroupV * mcolPileObjects.Count / .Mass)
                mfnH = Math.Sqrt(mKh * mGroupH * mcolPileObjects.Count / .Mass)
                ' Rotational frequencies take the group's area moment, scaled by stiffness and
                ' group factor, over the mass inertia about the rotation point. Torsion uses the
                ' horizontal stiffness.
                mfnRz = Math.Sqrt(mKh * mGroupH * mcPileGroup.IzzArea / .IzzMassRotationPoint)
                mfnRx = Math.Sqrt(mKv * mGroupV * mcPileGroup.IxxArea / .IxxMassRotationPoint)
                mfnRy = Math.Sqrt(mKv * mGroupV * mcPileGroup.IyyArea / .IyyMassRotationPoint)
                AddCalcDetails("Pile stiffnesses (F/L)")
                AddCalcDetails(" Vertical = " & mKv & "  group factor V = " & mGroupV)
                AddCalcDetails(" Horizontal = " & mKh & "  group factor H = " & mGroupH)
                AddCalcDetails("")
            Else
                ' Slab path: translation uses coefficient × area, and rotation uses coefficient ×
                ' plan second moment from A_4_7, each over the matching mass or inertia.
                mfnH = Math.Sqrt(mCr * mArea / .Mass)
                mfnZ = Math.Sqrt(mCu * mArea / .Mass)
                mfnRx = Math.Sqrt(mCphi * mIxc / .IxxMassRotationPoint)
                mfnRy = Math.Sqrt(mCphi * mIyc / .IyyMassRotationPoint)
                mfnRz = Math.Sqrt(mCs * mIzc / .IzzMassRotationPoint)
                AddCalcDetails("Foundation soil coefficients (F/L^3)")
                AddCalcDetails(" Cu = " & mCu)
                AddCalcDetails(" C" & Chr(248) & " = " & mCphi)
                AddCalcDetails(" Cr = " & mCr)
                AddCalcDetails(" Cs = " & mCs)
                AddCalcDetails("")
            End If

        End With

        'put the values in the results container
        With mcResults

            'natural freq rad/sec.
            .FreqNatX = mfnH
            ' Y reuses the single horizontal frequency, so FreqNatX and FreqNatY are always equal.
            .FreqNatY = mfnH
            .FreqNatZ = mfnZ
            .FreqNatRx = mfnRx
            .FreqNatRy = mfnRy
            .FreqNatRz = mfnRz
            .FreqForcingPx = mfpX
            .FreqForcingPy = mfpY
            .FreqForcingPz = mfpZ
            .FreqForcingMx = mfmX
            .FreqForcingMy = mfmY
            .FreqForcingMz = mfmZ
            ' Each ratio is forcing over natural. A zero natural frequency gives an infinite or
            ' NaN ratio.
            .FreqRatioFx = mfpX / mfnH
            .FreqRatioFy = mfpY / mfnH
            .FreqRatioFz = mfpZ / mfnZ
            .FreqRatioMx = mfmX / mfnRx
            .FreqRatioMy = mfmY / mfnRy
            .FreqRatioMz = mfmZ / mfnRz

            AddCalcDetails("Natural frequencies (Hz)   & rpm")
            AddCalcDetails("Horizontal    fnH = " & Format(.FreqNatX / omega, "0.000") & "   " & Format(.FreqNatX / omega * 60, "0.000"))
            AddCalcDetails("Vertical      fnZ = " & Format(.FreqNatZ / omega, "0.000") & "   " & Format(.FreqNatZ / omega * 60, "0.000"))
            AddCalcDetails("Rocking x-x   fnRx = " & Format(.FreqNatRx / omega, "0.000") & "   " & Format(.FreqNatRx / omega * 60, "0.000"))
            AddCalcDetails("Rocking y-y   fnRy = " & Format(.FreqNatRy / omega, "0.000") & "   " & Format(.FreqNatRy / omega * 60, "0.000"))
            AddCalcDetails("Torsional     fnRz = " & Format(.FreqNatRz / omega, "0.000") & "   " & Format(.FreqNatRz / omega * 60, "0.000"))
            AddCalcDetails("")
            AddCalcDetails("Disturbing frequencies (Hz)   & rpm")
            AddCalcDetails("fx = " & Format(.FreqForcingPx / omega, "0.000") & "   " & Format(.FreqForcingPx / omega * 60, "0.000"))
            AddCalcDetails("fy = " & Format(.FreqForcingPy / omega, "0.000") & "   " & Format(.FreqForcingPy / omega * 60, "0.000"))
            AddCalcDetails("fz = " & Format(.FreqForcingPz / omega, "0.000") & "   " & Format(.FreqForcingPz / omega * 60, "0.000"))
            AddCalcDetails("frx = " & Format(.FreqForcingMx / omega, "0.000") & "   " & Format(.FreqForcingMx / omega * 60, "0.000"))
            AddCalcDetails("fry = " & Format(.FreqForcingMy / omega, "0.000") & "   " & Format(.FreqForcingMy / omega * 60, "0.000"))
            AddCalcDetails("frz = " & Format(.FreqForcingMz / omega, "0.000") & "   " & Format(.FreqForcingMz / omega * 60, "0.000"))
            AddCalcDetails("")
            AddCalcDetails("Ratios of disturbing load frequency to natural freq.")
            AddCalcDetails("Px  = " & Format(.FreqRatioFx, "0.000"))
            AddCalcDetails("Py  = " & Format(.FreqRatioFy, "0.000"))
            AddCalcDetails("Pz  = " & Format(.FreqRatioFz, "0.000"))
            AddCalcDetails("Mx  = " & Format(.FreqRatioMx, "0.000"))
            AddCalcDetails("My  = " & Format(.FreqRatioMy, "0.000"))
            AddCalcDetails("Mz  = " & Format(.FreqRatioMz, "0.000"))
            AddCalcDetails("")

        End With


    End Sub

    ''' <summary>
    ''' Gives each load its single-degree amplitude P/(m·(ωn² − ω²)), using the total system mass
    ''' and the inertias about the rotation point. It then spreads the rotations to the data points,
    ''' using their CofG offsets as lever arms.
    ''' </summary>
    Private Sub UncoupledDisplacements()


        '===========================================================
        'These uncoupled amplitudes are applied at the rotation point
        '============================================================
        '
        Dim oNodeCurr As cNode

        With mcTotalSystemMass

            'uncoupled amplitudes (m/N) or (rad/NM)
            '---------------------------------------
            'origin at rotation point
            '-----------------
            mA_Px = mPx / (.Mass * (mfnH ^ 2 - mfpX ^ 2))
            ' Example: Pz=1000, mass 50000, fnZ²=12800 and forcing at 50 rad/s give 1000/(50000 ×
            ' 10300) = 1.94e-6. Forcing above the natural frequency flips the sign, and forcing
            ' equal to it divides by zero, giving an infinite amplitude.
            mA_Py = mPy / (.Mass * (mfnH ^ 2 - mfpY ^ 2))
            mA_Pz = mPz / (.Mass * (mfnZ ^ 2 - mfpZ ^ 2))
            mA_Mx = mMx / (.IxxMassRotationPoint * (mfnRx ^ 2 - mfmX ^ 2))
            mA_My = mMy / (.IyyMassRotationPoint * (mfnRy ^ 2 - mfmY ^ 2))
            mA_Mz = mMz / (.IzzMassRotationPoint * (mfnRz ^ 2 - mfmZ ^ 2))

        End With

        'calculate the displacements at the datapoints
        '-------------------------------------------
        For Each oNodeCurr In mcolDataPoints
            With oNodeCurr
                .DispPx = mA_Px
                .DispPy = mA_Py
                .DispPz = mA_Pz
                ' A rotation about X is stored as a Y component rot×pz and a Z component rot×py;
                ' the other axes follow the same pattern. CalculateDisplacements on the node then
                ' combines the components into the totals logged below.
                .DispMxY = mA_Mx * .pz
                .DispMxZ = mA_Mx * .py
                .DispMyX = mA_My * .pz
                .DispMyZ = mA_My * .px
                .DispMzX = mA_Mz * .py
                .DispMzY = mA_Mz * .px
                .CalculateDisplacements()
            End With
        Next

        'pass the solutions to the results collection
        '---------------------------------------------
        With mcResults
            .AmpPx = mA_Px
            .AmpPy = mA_Py
            .AmpPz = mA_Pz
            .AmpMxx = mA_Mx
            .AmpMyy = mA_My
            .AmpMzz = mA_Mz
            ' The results receive the same collection object that was just updated.
            .DataPoints = mcolDataPoints
        End With

        AddCalcDetails("Uncoupled displacements and rotations")
        AddCalcDetails("Displacement due to disturbing Forces (P)+(S)  (L)")
        AddCalcDetails("Px = " & mPx & " displacement X = " & Format(mcResults.AmpPx, "scientific"))
        AddCalcDetails("Py = " & mPy & " displacement Y = " & Format(mcResults.AmpPy, "scientific"))
        AddCalcDetails("Pz = " & mPz & " displacement Z = " & Format(mcResults.AmpPz, "scientific"))
        AddCalcDetails("Rotation due to disturbing Moments (P)+(S)  (radians)")
        AddCalcDetails("Mx = " & mMx & " rotation x-x = " & Format(mcResults.AmpMxx, "scientific"))
        AddCalcDetails("My = " & mMy & " rotation y-y = " & Format(mcResults.AmpMyy, "scientific"))
        AddCalcDetails("Mz = " & mMz & " rotation z-z = " & Format(mcResults.AmpMzz, "scientific"))

        AddCalcDetails("At datapoints")
        For Each oNodeCurr In mcolDataPoints
            AddCalcDetails("datapoint " & oNodeCurr.ID)
            AddCalcDetails("(X=" & oNodeCurr.X & "  Y=" & oNodeCurr.Y & "  Z=" & oNodeCurr.z & ")  (From CofG, pX=" & Format(oNodeCurr.px, "0.000") & "  pY=" & Format(oNodeCurr.py, "0.000") & "  pZ=" & Format(oNodeCurr.pz, "0.000") & ")")
            AddCalcDetails("Px = " & Format(oNodeCurr.DispPx, "scientific") & "     Py = " & Format(oNodeCurr.DispPy, "scientific") & "     Pz = " & Format(oNodeCurr.DispPz, "scientific"))
            AddCalcDetails("Y,Mx= " & Format(oNodeCurr.DispMxY, "scientific") & "     Z,Mx = " & Format(oNodeCurr.DispMxZ, "scientific"))
            AddCalcDetails("X,My= " & Format(oNodeCurr.DispMyX, "scientific") & "     Z,My = " & Format(oNodeCurr.DispMyZ, "scientific"))
            AddCalcDetails("X,Mz= " & Format(oNodeCurr.DispMzX, "scientific") & "     Y,Mz = " & Format(oNodeCurr.DispMzY, "scientific"))
            AddCalcDetails("Totals")
            AddCalcDetails("X = " & Format(oNodeCurr.DispTotalX, "scientific") & "   Y = " & Format(oNodeCurr.DispTotalY, "scientific") & "   Z = " & Format(oNodeCurr.DispTotalZ, "scientific"))
            AddCalcDetails("Horizontal = " & Format(oNodeCurr.DispTotalXYplane, "scientific") & "   vertical = " & Format(oNodeCurr.DispTotalZ, "scientific") & "   sum squares = " & Format(oNodeCurr.DispTotalXYZ, "scientific"))
        Next
        AddCalcDetails("")


    End Sub

    ''' <summary>
    ''' Sets rectangular plan second moments of the slab bearing area and logs the static mass
    ''' inertias about the rotation point. With Lx=6 and Ly=4: Ix = 6×64/12 = 32, Iy = 216×4/12 = 72
    ''' and Iz = 104.
    ''' </summary>
    Private Sub A_4_7()

        'the user loads the moment of inertia of the
        'slab in CP2012 1974.
        '===================================================
        '===================================================
        AddCalcDetails("A.4.7 Moments of inertia ")

        'foundation plane
        '-----------------
        mIxc = mFoundationLx * (mFoundationLy ^ 3) / 12
        mIyc = (mFoundationLx ^ 3) * mFoundationLy / 12
        ' Iz is taken as the polar moment, the sum of the two plan moments.
        mIzc = mIxc + mIyc

        AddCalcDetails("Foundation plane")
        AddCalcDetails("Ix(c)=" & Format(mIxc, "0.000") & "  Iy(c)=" & Format(mIyc, "0.000") & "  Iz(c)=" & Format(mIzc, "0.000"))

        'mass inertias
        AddCalcDetails("Ic values, about rotation point")
        AddCalcDetails("Ix(c)x(c) = " & Format(mcStaticLoadSystemMass.IxxMassRotationPoint, "0.000"))
        AddCalcDetails("Iy(c)y(c) = " & Format(mcStaticLoadSystemMass.IyyMassRotationPoint, "0.000"))
        AddCalcDetails("")

        With mcResults
            .CP2012_Ixc = mIxc
            .CP2012_Iyc = mIyc
            .CP2012_Izc = mIzc
            .CP2012_Ixcxc = mcStaticLoadSystemMass.IxxMassRotationPoint
            .CP2012_Iycyc = mcStaticLoadSystemMass.IyyMassRotationPoint
        End With

    End Sub

    ''' <summary>
    ''' Couples horizontal translation along Y with rocking about X under Py and Mx. It finds the
    ''' two coupled frequencies, then the translation and rotation that each load causes, and
    ''' finally combined horizontal and vertical amplitudes at every data point.
    ''' </summary>
    Private Sub A_4_8_1()

        'CP 2012:1974 baseplate response to dynamic machine loads
        '=========================================================
        'CP 2012:1974 A.4.8.1 Pitching and longitudinal mode
        'The symbols used here carry on from the previous parts A4
        'In P04_S02_A04.txt
        'Most of the methods are in cMassObjectSum

        Dim doubQuadA As Double
        Dim doubquadB As Double
        Dim doubQuaC As Double

        Dim fDprime1 As Double
        Dim fDprime2 As Double
        Dim Kq As Double
        Dim Kh As Double
        Dim ox As Double
        Dim deltaP As Double
        Dim deltaM As Double
        Dim ampP As Double
        Dim ampM As Double
        Dim rotP As Double
        Dim rotM As Double
        Dim ampTotal As Double
        Dim rotTotal As Double
        Dim oNodeCurr As cNode

        Dim ratRp As Double

        'calcs
        '============
        AddCalcDetails("Pitching and longitudinal mode, Fy and Mx")

        'frequency ratio
        '----------------
        ratRp = mcStaticLoadSystemMass.IxxMassCoG / mcStaticLoadSystemMass.IxxMassRotationPoint

        'quadratic
        doubQuadA = 1
        ' ratRp is the CofG inertia over the rotation-point inertia. The quadratic in ω² is ω⁴ +
        ' Bω² + C = 0: with fnRx²=10000, fnH²=6400 and ratRp=0.8, B = −20500 and C = 8e7, giving
        ' roots 15256 and 5244, which become 123.5 and 72.4 rad/s after the square roots.
        doubquadB = -(mfnRx ^ 2 + mfnH ^ 2) / ratRp
        doubQuaC = (mfnRx ^ 2 * mfnH ^ 2) / ratRp
        Call SolveQuadratic(doubQuadA, doubquadB, doubQuaC, fDprime1, fDprime2)

        ' A negative root, or a negative discriminant, makes Math.Sqrt return NaN, which then
        ' carries into every later value of this mode.
        fDprime1 = Math.Sqrt(fDprime1)
        fDprime2 = Math.Sqrt(fDprime2)

        'frequency ratios
        mfrMx1 = mfmX / fDprime1
        mfrMx2 = mfmX / fDprime2
        mfrPy1 = mfpY / fDprime1
        mfrPy2 = mfpY / fDprime2

        With mcStaticLoadSystemMass

            'stiffness factor and ordinate of rotation point
            If mIsSlab Then
                ' Kq is the rocking stiffness and Kh the horizontal stiffness. For a slab they
                ' come from the soil coefficients; for piles, from the pile stiffness, group
                ' factor and group data.
                Kq = mCphi * mIxc
                Kh = mCr * mArea
            Else
                Kq = mKv * mcPileGroup.IxxArea * mGroupV
                Kh = mKh * mcPileGroup.NumberOfPiles * mGroupH
            End If

            'ordinate of rotation point
            ox = .ZCoordinate

            ' ox is the static summary's Z coordinate. The shared denominator m·I·(f1² − ω²)(f2² −
            ' ω²) is zero when the forcing frequency equals either coupled frequency, which makes
            ' the amplitudes infinite.
            deltaP = .Mass * .IxxMassCoG * ((fDprime1 ^ 2) - (mfpY ^ 2)) * ((fDprime2 ^ 2) - mfpY ^ 2)
            ' The translation numerator subtracts m·g·ox from the rocking stiffness term, so a
            ' raised CofG reduces it.
            ampP = (Kq - .Mass * mGravity * ox + Kh * ox ^ 2 - .IxxMassCoG * mfpY ^ 2) * mPy / deltaP
            rotP = Kh * ox * mPy / deltaP
            deltaM = .Mass * .IxxMassCoG * ((fDprime1 ^ 2) - (mfmX ^ 2)) * ((fDprime2 ^ 2) - mfmX ^ 2)
            ' The Kh·ox cross terms link the modes: a moment causes translation and a force causes
            ' rotation. When ox is 0, both cross terms vanish.
            ampM = Kh * ox * mMx / deltaM
            rotM = (Kh - .Mass * mfmX ^ 2) * mMx / deltaM

        End With

        'total of coupled amplitudes (unit/N or Nm)
        '------------------------------------------
        ampTotal = Math.Abs(ampP) + Math.Abs(ampM)
        ' Force and moment responses are added as absolute values, so no phase cancellation
        ' between them is assumed.
        rotTotal = Math.Abs(rotP) + Math.Abs(rotM)

        'differentials at basplate points
        For Each oNodeCurr In mcolDataPoints
            ' Example: ampTotal 2e-5, rotTotal 1e-5, pz 0.5 and py 1.2 give a horizontal value of
            ' 2e-5 + 5e-6 = 2.5e-5 and a vertical value of 1.2e-5.
            oNodeCurr.DispPyMx_H = Math.Abs(ampTotal) + Math.Abs(rotTotal * oNodeCurr.pz)
            oNodeCurr.DispPyMx_V = Math.Abs(rotTotal * oNodeCurr.py)
        Next

        'store results
        '---------------
        AddCalcDetails("Disturbing loads   Py = " & mPy & "       Mx =" & mMx)
        AddCalcDetails("Frequencies (radians/sec)")
        AddCalcDetails("Quadratic, R1 = " & Format(ratRp, "0.000") & "   A=" & Format(doubQuadA, "0.00") & "   B=" & Format(doubquadB, "0.00") & "   C=" & Format(doubQuaC, "0.00"))
        AddCalcDetails("Coupled:   f1=" & Format(fDprime1, "0.0") & "   f2=" & Format(fDprime2, "0.0"))
        AddCalcDetails("Disturbing:   fmx=" & Format(mfmX, "0.0") & "   fpy=" & Format(mfpY, "0.0"))
        AddCalcDetails("Frequency ratios   fmx/f1=" & Format(mfrMx1, "0.000") & "   fmx/f2=" & Format(mfrMx2, "0.000"))
        AddCalcDetails("Frequency ratios   fpy/f1=" & Format(mfrPy1, "0.000") & "   fpy/f2=" & Format(mfrPy2, "0.000"))

        'static displacements
        AddCalcDetails("Amplitudes for disturbing loads")
        AddCalcDetails("Ay = |Ay(p)| + |Ay(m)|")
        AddCalcDetails("A" & Chr(248) & "x(p) = |A" & Chr(248) & "X(p)| + |A" & Chr(248) & "X(m)|")
        AddCalcDetails("delta P= " & Format(deltaP, "0.00") & "   delta M= " & Format(deltaM, "0.00"))
        AddCalcDetails("Ay(p) (L)=" & Format(ampP, "scientific") & "    Ay(m)= " & Format(ampM, "scientific"))
        AddCalcDetails("A" & Chr(248) & "x(p) (radians) = " & Format(rotP, "scientific") & "   A" & Chr(248) & "x(m)=" & Format(rotM, "scientific"))
        AddCalcDetails("Total displacement/rotation  Ay=" & Format(ampTotal, "scientific") & "   A" & Chr(248) & "x=" & Format(rotTotal, "scientific"))
        For Each oNodeCurr In mcolDataPoints
            AddCalcDetails("data point " & oNodeCurr.ID & "   y(CofG)=" & Format(oNodeCurr.py, "0.000") & "   z(CofG)=" & Format(oNodeCurr.pz, "0.000"))
            AddCalcDetails("Horizontal displacement = Abs(Ay) + Abs(A" & Chr(248) & "x) * z(CofG)) =" & Format(oNodeCurr.DispPyMx_H, "scientific"))
            AddCalcDetails("Vertical displacement   = Abs(A" & Chr(248) & "x * y(CofG)) =" & Format(oNodeCurr.DispPyMx_V, "scientific"))
        Next
        AddCalcDetails("")


        'transfer results to results object
        '------------------------------------
        With mcResults
            ' Only the frequencies, ratios and ratRp go to mcResults. The amplitudes reach the
            ' caller through the data points and the log.
            .FreqNatPyMxx1 = fDprime1
            .FreqNatPyMxx2 = fDprime2
            .FreqRatioFMx1 = mfrMx1
            .FreqRatioFMx2 = mfrMx2
            .FreqRatioFPy1 = mfrPy1
            .FreqRatioFPy2 = mfrPy2
            .CP2012_ratioR1 = ratRp
        End With


    End Sub

    ''' <summary>
    ''' Same method as A_4_8_1 for the other plane: translation along X coupled with rocking about Y
    ''' under Px and My. It uses the y-axis inertias, takes Kq from the y second moment, and uses px
    ''' as the lever for vertical displacement.
    ''' </summary>
    Private Sub A_4_8_2()
        'vertical and rocking response for pitching of the
        'baseplate, or baseplate vibration with heavy masses
        '
        'CP 2012:1974 A.4.8.2 Rocking and lateral mode
        'most of the methods are found in cMassObjectSum
        '========================================================
        'sign conventions follow as in a machine global coordinate
        'system. User puts the origin at the base and locates the 
        'global x & y datum. The program then offsets the coordinates
        'of the masstotal Cofg  to the global origin and again offsets
        'all data point coordinates to the cofg
        '
        Dim doubQuadA As Double
        Dim doubquadB As Double
        Dim doubQuaC As Double
        Dim fDprime1 As Double
        Dim fDprime2 As Double
        Dim Kq As Double
        Dim Kh As Double
        Dim ox As Double
        Dim deltaP As Double
        Dim deltaM As Double
        Dim ampP As Double
        Dim ampM As Double
        Dim rotP As Double
        Dim rotM As Double
        Dim ampTotal As Double
        Dim rotTotal As Double
        Dim oNodeCurr As cNode
        Dim ratRp As Double

        'calcs
        '============
        AddCalcDetails("Rocking and lateral mode, Fx and My")

        'frequency ratio
        '----------------
        ratRp = mcStaticLoadSystemMass.IyyMassCoG / mcStaticLoadSystemMass.IyyMassRotationPoint

        'quadratic
        doubQuadA = 1
        ' ratRp here is the y-axis ratio, logged as R2 and stored as CP2012_ratioR2.
        doubquadB = -(mfnRy ^ 2 + mfnH ^ 2) / ratRp
        doubQuaC = (mfnRy ^ 2 * mfnH ^ 2) / ratRp
        Call SolveQuadratic(doubQuadA, doubquadB, doubQuaC, fDprime1, fDprime2)

        fDprime1 = Math.Sqrt(fDprime1)
        fDprime2 = Math.Sqrt(fDprime2)

        'frequency ratios
        mfrMy1 = mfmY / fDprime1
        mfrMy2 = mfmY / fDprime2
        mfrPx1 = mfpX / fDprime1
        mfrPx2 = mfpX / fDprime2
        With mcStaticLoadSystemMass

            'stiffness factor and ordinate of rotation point
            If mIsSlab Then
                Kq = mCphi * mIyc
                Kh = mCr * mArea
            Else
                Kq = mKv * mcPileGroup.IyyArea * mGroupV
                Kh = mKh * mcPileGroup.NumberOfPiles * mGroupH
            End If

            'ordinate of rotation point
            ox = .ZCoordinate

            'rocking & lateral amplitude distributions
            deltaP = .Mass * .IyyMassCoG * ((fDprime1 ^ 2) - mfpX ^ 2) * ((fDprime2 ^ 2) - mfpX ^ 2)
            ' As in A_4_8_1, deltaP uses the force frequency and deltaM the moment frequency, so
            ' the two loads may run at different speeds.
            ampP = (Kq - .Mass * mGravity * ox + Kh * ox ^ 2 - .IyyMassCoG * mfpX ^ 2) * mPx / deltaP
            rotP = Kh * ox * mPx / deltaP
            deltaM = .Mass * .IyyMassCoG * ((fDprime1 ^ 2) - mfmY ^ 2) * ((fDprime2 ^ 2) - mfmY ^ 2)
            ampM = Kh * ox * mMy / deltaM
            ' Rotation from My uses Kh − m·ω². Because of the Kh·ox cross term, a CofG at the
            ' rotation plane (ox = 0) leaves Px producing translation only.
            rotM = (Kh - .Mass * mfmY ^ 2) * mMy / deltaM

        End With

        'total of coupled amplitudes (unit/N or Nm)
        '------------------------------------------
        ampTotal = Math.Abs(ampP) + Math.Abs(ampM)
        rotTotal = Math.Abs(rotP) + Math.Abs(rotM)

        'differentials at basplate points
        For Each oNodeCurr In mcolDataPoints
            oNodeCurr.DispPxMy_H = Math.Abs(ampTotal) + Math.Abs(rotTotal * oNodeCurr.pz)
            ' Vertical displacement here uses px, the X lever, because rocking is about Y.
            oNodeCurr.DispPxMy_V = Math.Abs(rotTotal * oNodeCurr.px)
        Next

        'static displacements
        AddCalcDetails("Disturbing loads   Px = " & mPx & "       My =" & mMy)
        AddCalcDetails("Frequencies (radians/sec)")
        AddCalcDetails("Quadratic, R2 = " & Format(ratRp, "0.000") & "   A=" & Format(doubQuadA, "0.00") & "   B=" & Format(doubquadB, "0.00") & "   C=" & Format(doubQuaC, "0.00"))
        AddCalcDetails("Coupled:   f1=" & Format(fDprime1, "0.0") & "   f2=" & Format(fDprime2, "0.0"))
        AddCalcDetails("Disturbing:   fmy=" & Format(mfmY, "0.0") & "   fpx=" & Format(mfpX, "0.0"))
        AddCalcDetails("Frequency ratios   fmy/f1=" & Format(mfrMy1, "0.000") & "   fmy/f2=" & Format(mfrMy2, "0.000"))
        AddCalcDetails("Frequency ratios   fpx/f1=" & Format(mfrPx1, "0.000") & "   fpx/f2=" & Format(mfrPx2, "0.000"))

        'static displacements
        AddCalcDetails("Amplitudes for disturbing loads")
        AddCalcDetails("Ax = |Ax(p)| + |Ax(m)|")
        AddCalcDetails("A" & Chr(248) & "y = |A" & Chr(248) & "Y(p)| + |A" & Chr(248) & "Y(m)|")
        AddCalcDetails("delta P=" & Format(deltaP, "0.00") & "   delta M=" & Format(deltaM, "0.00"))
        AddCalcDetails("Ax(p) (L) = " & Format(ampP, "scientific") & "    Ax(m)=" & Format(ampM, "scientific"))
        AddCalcDetails("A" & Chr(248) & "y(p) (radians) = " & Format(rotP, "scientific") & "   A" & Chr(248) & "y(m) = " & Format(rotM, "scientific"))
        AddCalcDetails("Total displacement/rotation  Ax = " & Format(ampTotal, "scientific") & "   A" & Chr(248) & "y = " & Format(rotTotal, "scientific"))
        For Each oNodeCurr In mcolDataPoints
            AddCalcDetails("data point " & oNodeCurr.ID & "   x(CofG)=" & Format(oNodeCurr.px, "0.000") & "   z(CofG)=" & Format(oNodeCurr.pz, "0.000"))
            AddCalcDetails("Horizontal displacement = Abs(Ax) + Abs(A" & Chr(248) & "y) * z(CofG)) =" & Format(oNodeCurr.DispPxMy_H, "scientific"))
            AddCalcDetails("Vertical displacement   = Abs(A" & Chr(248) & "y * x(CofG)) =" & Format(oNodeCurr.DispPxMy_V, "scientific"))
        Next
        AddCalcDetails("")

        'transfer results to results object
        '------------------------------------
        With mcResults
            .FreqNatPxMyy1 = fDprime1
            .FreqNatPxMyy2 = fDprime2
            .FreqRatioFMy1 = mfrMy1
            .FreqRatioFMy2 = mfrMy2
            .FreqRatioFPx1 = mfrPx1
            .FreqRatioFPx2 = mfrPx2
            .CP2012_ratioR2 = ratRp
        End With

    End Sub

    ''' <summary>
    ''' Standard quadratic formula; with A positive, R1 is the larger root. A negative discriminant
    ''' yields NaN roots and A = 0 divides by zero; neither raises an exception for Double.
    ''' </summary>
    Private Sub SolveQuadratic(ByVal A As Double, ByVal B As Double, ByVal C As Double, ByRef R1 As Double, ByRef r2 As Double)

        R1 = (-B + Math.Sqrt(B ^ 2 - (4 * A * C))) / (2 * A)
        r2 = (-B - Math.Sqrt(B ^ 2 - (4 * A * C))) / (2 * A)

    End Sub

    Private Sub AddCalcDetails(ByRef s As String)

        ' Each call adds one line ending in vbNewLine. An empty string adds a blank line, used as
        ' a section break.
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub

End Class
