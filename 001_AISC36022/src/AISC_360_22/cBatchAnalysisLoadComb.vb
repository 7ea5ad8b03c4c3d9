Namespace AISC_360_22
''' <summary>
''' Rows and columns start at 1 in every table here; row 0 and column 0 are allocated by ReDim but
''' never filled, so they stay zero.
''' </summary>
Class cBatchAnalysisLoadComb
    'This class defines a Basic Load pack of several non factored Load cases

    Dim mcolBasicLoads As New Collection
    Public LoadCombNumber As String
    Public AllowableStressFactor As Double
    Public Axial As Double
    Public MomentMinor As Double
    Public MomentMajor As Double
    Public Shear As Double

    Public MaxUF As Double
    Public MaxUFshear As Double
    Public MaxDelta As Double
    Public MinDelta As Double
    Public AbsMaxSpan_Delta As Double 'this is the maximum absolute value of deflection between supports

    Private mElemForces(,) As Double
    Private mBM(,) As Double
    Private mSF(,) As Double
    Public Sub AddBasicLoad(ByRef l As cBatchAnalysisLoad)
        mcolBasicLoads.Add(l)
    End Sub

    ''' <summary>
    ''' Returns the stored collection itself, so items the caller adds or removes change this
    ''' combination.
    ''' </summary>
    Public ReadOnly Property GetLoadsCollection() As Collection
        Get
            Return mcolBasicLoads
        End Get
    End Property

    ''' <summary>
    ''' The input must be 1-based with at least six columns. For example, an input with upper bound
    ''' 10 gives an 11-by-7 store with rows 1 to 10 used.
    ''' </summary>
    Public Sub PassElementForcesIN(ByRef PassingArray(,) As Double)
        ' A Short counter throws an overflow error past 32767 rows.
        Dim j As Short

        ReDim mElemForces(UBound(PassingArray, 1), 6)

        For j = 1 To UBound(PassingArray, 1)
            mElemForces(j, 1) = PassingArray(j, 1)              'load case number
            mElemForces(j, 2) = PassingArray(j, 2)              'elem
            mElemForces(j, 3) = PassingArray(j, 3)              'station
            mElemForces(j, 4) = PassingArray(j, 4)              'axial
            mElemForces(j, 5) = PassingArray(j, 5)              'shear
            mElemForces(j, 6) = PassingArray(j, 6)              'moment
        Next
        'take Bending Moment and Shear from PassingArray and put in mBM(,) and mSF(,) for convenience
        ReDim mBM(UBound(mElemForces, 1), 2) 'mElemForces(j,6)=moment increasing in the + counterclockwise direction 
        ReDim mSF(UBound(mElemForces, 1), 2)

        ' UBound with one argument reads the first dimension, which is the same row count as
        ' above.
        For j = 1 To UBound(PassingArray)
            mBM(j, 1) = PassingArray(j, 3)                              '(mElemForces(j,3)=Station)
            mBM(j, 2) = PassingArray(j, 6)                               '(mElemForces(j, 6)=moment increasing in the + counterclockwise direction)
            mSF(j, 1) = PassingArray(j, 2)                                '(PassingArray(j, 2)=Element Number)
            mSF(j, 2) = PassingArray(j, 5) '(mElemForces(j, 5)=shear)
        Next

    End Sub
    ''' <summary>
    ''' Call PassElementForcesIN first; before that the stored arrays are Nothing and UBound throws.
    ''' </summary>
    Public Sub PassElementForcesOUT(ByRef OutArray(,) As Double)
        Dim j As Short 'Iterator
        ReDim OutArray(UBound(mElemForces, 1), 6)

        For j = 1 To UBound(mElemForces)
            OutArray(j, 1) = mElemForces(j, 1)
            OutArray(j, 2) = mElemForces(j, 2)
            OutArray(j, 3) = mElemForces(j, 3)
            OutArray(j, 4) = mElemForces(j, 4)
            OutArray(j, 5) = mElemForces(j, 5)
            OutArray(j, 6) = mElemForces(j, 6)
        Next
    End Sub
    Public Sub GetBendingMomentArray(ByRef OutArray(,) As Double)
        Dim j As Short 'Iterator
        'mBM(j, 2) = moment increasing in the + counterclockwise direction
        ReDim OutArray(UBound(mBM, 1), 2)

        For j = 1 To UBound(mBM)
            OutArray(j, 1) = mBM(j, 1)
            OutArray(j, 2) = mBM(j, 2)
        Next
    End Sub

    Public Sub GetShearForceArray(ByRef OutArray(,) As Double)
        Dim j As Short 'Iterator
        'mSF(j, 2) = Shear force
        ReDim OutArray(UBound(mSF, 1), 2)

        For j = 1 To UBound(mSF)
            OutArray(j, 1) = mSF(j, 1)
            OutArray(j, 2) = mSF(j, 2)
        Next
    End Sub


End Class
End Namespace
