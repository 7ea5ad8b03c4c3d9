''' <summary>
''' Stores a load combination's basic loads, result fields and per-row element forces.
''' PassElementForcesIN copies columns 1–6 of the input rows and splits out two-column
''' bending-moment and shear arrays. PassElementForcesOUT, GetBendingMomentArray and
''' GetShearForceArray return fresh copies of these arrays. PassElementForcesIN must run before any
''' of those three, since the arrays stay unallocated until then.
''' </summary>
Friend Class cBatchAnalysisLoadComb
    Private mcolBasicLoads As New Collection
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
    Public AbsMaxSpan_Delta As Double
    Public Sub AddBasicLoad(ByRef l As cBatchAnalysisLoad)
        'Add a load to the basic load collection
        mcolBasicLoads.Add(l)
    End Sub
    ''' <summary>
    ''' Returns the internal collection itself, so loads a caller adds or removes change this
    ''' combination.
    ''' </summary>
    Public ReadOnly Property GetLoadsCollection() As Collection
        Get
            Return mcolBasicLoads
        End Get
    End Property
    Private mElemForces(,) As Double ' Force - AXIAL / Single Member / I,Xi,Mxi,My,Myi,Mz,Mzi
    Public Sub PassElementForcesIN(ByRef PassingArray(,) As Double)
        ' Row 0 and column 0 are allocated but never filled, so they stay 0; rows are read from
        ' index 1.
        ReDim mElemForces(0 To UBound(PassingArray), 6)
        ' The Short counter overflows if the input has more than 32767 rows.
        For i As Short = 1 To UBound(PassingArray)
            mElemForces(i, 1) = PassingArray(i, 1)
            mElemForces(i, 2) = PassingArray(i, 2)
            mElemForces(i, 3) = PassingArray(i, 3)
            mElemForces(i, 4) = PassingArray(i, 4)
            mElemForces(i, 5) = PassingArray(i, 5)
            mElemForces(i, 6) = PassingArray(i, 6)
        Next

        ' For each row, moments come from input columns 3 and 6 and shears from columns 2 and 5;
        ' input row (0, 4, 8, 0, 5, 9) gives moments (8, 9) and shears (4, 5).
        ReDim mBM(0 To UBound(mElemForces), 2)
        ReDim mSF(0 To UBound(mElemForces), 2)
        ' Major Axis BM
        For i As Short = 1 To UBound(PassingArray)
            mBM(i, 1) = PassingArray(i, 3)
            mBM(i, 2) = PassingArray(i, 6)

            mSF(i, 1) = PassingArray(i, 2)
            mSF(i, 2) = PassingArray(i, 5)
        Next

    End Sub
    Public Sub PassElementForcesOUT(ByRef OutArray(,) As Double)
        ' Pass out Elem Design
        ReDim OutArray(0 To UBound(mElemForces), 6)
        For i As Short = 1 To UBound(mElemForces)
            OutArray(i, 1) = mElemForces(i, 1)
            OutArray(i, 2) = mElemForces(i, 2)
            OutArray(i, 3) = mElemForces(i, 3)
            OutArray(i, 4) = mElemForces(i, 4)
            OutArray(i, 5) = mElemForces(i, 5)
            OutArray(i, 6) = mElemForces(i, 6)
        Next
    End Sub
    Private mBM(,) As Double
    Private mSF(,) As Double
    Public Sub GetBendingMomentArray(ByRef OutArray(,) As Double)
        ' Uses the same 1-based layout as the stored array, with row 0 and column 0 left at 0.
        ReDim OutArray(0 To UBound(mBM), 2)
        For i As Short = 1 To UBound(mBM)
            OutArray(i, 1) = mBM(i, 1)
            OutArray(i, 2) = mBM(i, 2)
        Next

    End Sub
    Public Sub GetShearForceArray(ByRef OutArray(,) As Double)
        ReDim OutArray(0 To UBound(mSF), 2)
        For i As Short = 1 To UBound(mSF)
            OutArray(i, 1) = mSF(i, 1)
            OutArray(i, 2) = mSF(i, 2)
        Next
    End Sub
End Class
