''' <summary>
''' Member load record: two end nodes, load type, intensities w1 and w2, start distance, loaded
''' length and direction code.
''' </summary>
Public Class cMemberLoad
    Public End1 As Integer
    Public End2 As Integer
    Public LoadType As Integer
    Public Load_w1 As Double
    Public Load_w2 As Double
    Public Dist_a As Double
    Public Load_length As Double
    Public Load_direction As Int16
End Class
