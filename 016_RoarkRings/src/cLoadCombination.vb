''' <summary>
''' Holds one named load combination for a ring. It stores its load cases, which are added one at a
''' time through AddLoadCase or replaced as a whole through LoadCaseCollection. It also has result
''' fields: Max_fv, the fa_fb maxima, the UF values and MaxDelta. The constructor creates the
''' collection, so AddLoadCase works on a new instance.
''' </summary>
Public Class cLoadCombination
    Public Title As String
    Public Ring As cRingStiffener
    Private mcolLoadcases As Collection
    Public Max_fv As Double
    Public Max_fa_fb_outer As Double
    Public Max_fa_fb_inner As Double
    Public Max_fa_fb_stress As Double
    Public UF_fa_fb_stress As Double
    Public UF_shear_stress As Double
    Public MaxDelta As Double

    Public Sub New()
        mcolLoadcases = New Collection
    End Sub

    Public Sub AddLoadCase(ByVal LoadCase As cLoadCase)
        mcolLoadcases.Add(LoadCase)
    End Sub

    Public Property LoadCaseCollection() As Collection
        Get
            Return mcolLoadcases
        End Get
        Set(ByVal value As Collection)
            mcolLoadcases = value
        End Set
    End Property

End Class
