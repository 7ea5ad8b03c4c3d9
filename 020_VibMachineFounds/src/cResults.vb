''' <summary>
''' Plain holder for the results of one design case. No field is computed here. Each keeps its
''' default (0 or Nothing) until it is assigned.
''' </summary>
Class cResults
    ''' <summary>
    ''' Description is a String, so until it is assigned it reads as Nothing rather than an empty
    ''' string. Code that joins or measures it should allow for that.
    ''' </summary>
    Public Description As String
    Public FoundationLx As Double
    Public FoundationLy As Double
    Public FoundationLz As Double
    ''' <summary>
    ''' DataPoints is a Visual Basic Collection. It stores items as Object and indexes from 1, and
    ''' it stays Nothing until a collection is assigned, so check it before iterating.
    ''' </summary>
    Public DataPoints As Collection
    Public StaticSoilStress As Double
    Public StaticPileLoad As Double
    Public EquipmentFoundationOffsetRatioX As Double
    Public EquipmentFoundationOffsetRatioY As Double
    ''' <summary>
    ''' These are references. Assigning one shares the object, so later recalculation on that object
    ''' shows here too.
    ''' </summary>
    Public PileGroup As cPileGroup
    ''' <summary>
    ''' Nothing here ties these five sums to one another. Each is set on its own, and any left
    ''' unassigned stays Nothing.
    ''' </summary>
    Public TotalSystemMass As cMassObjectSum
    Public FoundationSystemMass As cMassObjectSum
    Public EquipmentSystemMass As cMassObjectSum
    Public SoilSystemMass As cMassObjectSum
    Public StaticLoadSystemMass As cMassObjectSum
    Public CP2012_Ixc As Double
    Public CP2012_Iyc As Double
    Public CP2012_Izc As Double
    Public CP2012_Ixcxc As Double
    Public CP2012_Iycyc As Double
    Public CP2012_ratioR1 As Double
    Public CP2012_ratioR2 As Double
    ''' <summary>
    ''' These fields are written directly with no checks, so an unassigned frequency reads 0 and
    ''' looks the same as a computed zero.
    ''' </summary>
    Public FreqNatX As Double
    Public FreqNatY As Double
    Public FreqNatZ As Double
    Public FreqNatRx As Double
    Public FreqNatRy As Double
    Public FreqNatRz As Double
    Public FreqNatPxMyy1 As Double
    Public FreqNatPxMyy2 As Double
    Public FreqNatPyMxx1 As Double
    Public FreqNatPyMxx2 As Double
    Public FreqForcingPx As Double
    Public FreqForcingPy As Double
    Public FreqForcingPz As Double
    Public FreqForcingMx As Double
    Public FreqForcingMy As Double
    Public FreqForcingMz As Double
    Public FreqRatioFx As Double
    Public FreqRatioFy As Double
    Public FreqRatioFz As Double
    Public FreqRatioMx As Double
    Public FreqRatioMy As Double
    Public FreqRatioMz As Double
    Public FreqRatioFMx1 As Double
    Public FreqRatioFMx2 As Double
    Public FreqRatioFPy1 As Double
    Public FreqRatioFPy2 As Double
    Public FreqRatioFMy1 As Double
    Public FreqRatioFMy2 As Double
    Public FreqRatioFPx1 As Double
    Public FreqRatioFPx2 As Double
    Public AmpPx As Double
    Public AmpPy As Double
    Public AmpPz As Double
    Public AmpMxx As Double
    Public AmpMxx1 As Double
    Public AmpMxx2 As Double
    Public AmpMyy As Double
    Public AmpMyy1 As Double
    Public AmpMyy2 As Double
    Public AmpMzz As Double
    Public AmpMzz1 As Double
    Public AmpMzz2 As Double
    ''' <summary>
    ''' Top, Bottom and Vert are three separate fields, and none is derived from the others here.
    ''' </summary>
    Public AmpPxMyyTop As Double
    Public AmpPxMyyBottom As Double
    Public AmpPxMyyVert As Double
    Public AmpPyMxxTop As Double
    Public AmpPyMxxBottom As Double
    Public AmpPyMxxVert As Double
End Class
