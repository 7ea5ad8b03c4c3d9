''' <summary>
''' A plain data holder. The fields are not checked.
''' </summary>
Class cPreviousSection
    Public UniqueID As String

    Public ID As String 'e.g. UB 457 - code contains alphanumeric

    Public SectionType As Int16    '1=UB, 2=UC
    Public SectionShape As String

    Public Depth As Single
    ''' <summary>
    ''' Two flange sets let the flanges differ in width and thickness.
    ''' </summary>
    Public Bflange1 As Single
    Public Tflange1 As Single
    Public Bflange2 As Single
    Public Tflange2 As Single
    Public tweb As Single

    Public Area As Double           'mm2
    Public Imajor As Double
    Public Iminor As Double
    Public PlasticModMajor As Double
    Public PlasticModMinor As Double
    Public Jtorsion As Double
    Public Iwarping As Double

    Public WebStiffenerCentres As Double  'mm      'e.g. for a fixed or simple support condition, relates to length available for one set of stiffeners
    Public IsSinglySymmetric As Boolean
End Class
