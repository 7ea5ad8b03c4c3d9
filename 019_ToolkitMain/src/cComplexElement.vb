Option Strict Off
Option Explicit On

''' <summary>
''' One small cell of an element, used for the numerical integration of the plastic properties:
''' the element it belongs to, its area and the position of its centre.
''' </summary>
Friend Class cComplexElement
    Public Property ElementID As Integer
    Public Property Area As Double
    Public Property CofG As PointF
End Class
