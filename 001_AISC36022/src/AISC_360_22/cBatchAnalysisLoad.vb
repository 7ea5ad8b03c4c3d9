Namespace AISC_360_22
Friend Class cBatchAnalysisLoad
    Public Row_i As Short

    Public LoadID As String

    Public Description As String

    Public Loadcomb As String

    Public AllowableStressFactor As Double 'Allowable stress modifcation factor e.g. 0.75 for earthquake load

    Public Axial As Double
    Public MomentMinor As Double

    Public LoadType As String
    Public LoadAxes As String  'Y or Z
    Public LoadDirection As String  'Y or Z
    Public LoadValue1 As Double
    Public LoadDistance_a As Double ' NB this is the distance stored in the database. While const a = a in some cases it is L-b
    Public LoadValue2 As Double
    Public LoadDistance_b As Double
    Public MomentMajor As Double
    Public Shear As Double

    Public LoadKey As Short
    Public LoadFactor As Double 'Load factor for selected mLoadComb
    Public LoadMminor As Double 'Minor axis moment for load type and loadcomb.Loadfactor

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy, but every field is a number or an immutable string, so
    ''' changing the copy never changes the original.
    ''' </summary>
    Public Function CopyLoad() As cBatchAnalysisLoad
        'Returns a copy of the load object
        Return MemberwiseClone()
    End Function
End Class
End Namespace
