Option Strict Off
Option Explicit On

''' <summary>
''' One element of a complex section as the user enters it: a rectangle ("R"), a ring ("C") or an
''' arc ("A"). Angles Theta and Beta are held in radians. Xcentroid and Ycentroid are the element
''' centroid measured from the section centroid, set by calc_sect_props.
''' </summary>
Friend Class cElementSectC
    Public Property ElementNumber As Short
    Public Property ElementType As String
    Public Property Lr_Diam As Double
    Public Property Ls_tw As Double
    Public Property Theta As Double
    Public Property Xorigin As Double
    Public Property Yorigin As Double
    Public Property Beta As Double
    Public Property Xcentroid As Double
    Public Property Ycentroid As Double
End Class
