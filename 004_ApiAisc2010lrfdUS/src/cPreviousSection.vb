''' <summary>
''' Holds one steel section's identity, plate dimensions and derived properties as public fields
''' with no behaviour. Dimensions are Single, while area, second moments, plastic moduli, torsion
''' and warping constants are Double.
''' </summary>
Friend Class cPreviousSection
    Public UniqueID As String
    Public ID As String
    Public SectionType As Short
    Public SectionShape As String
    Public Depth As Single
    Public Bflange1 As Single
    Public Tflange1 As Single
    Public Bflange2 As Single
    Public Tflange2 As Single
    Public tweb As Single
    Public Area As Double
    Public Imajor As Double
    Public Iminor As Double
    Public PlasticModMajor As Double
    Public PlasticModMinor As Double
    Public Jtorsion As Double
    Public Iwarping As Double
    Public WebStiffenerCentres As Double
    Public IsSinglySymmetric As Boolean
End Class
