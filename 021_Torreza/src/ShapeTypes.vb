Option Strict Off
Option Explicit On

''' <summary>
''' Member section shapes as CMember.Shape holds them (cSectionProperties.SectionType, and the
''' order of the user-section shapes on the geometry screen).
''' </summary>
Public Enum Shape As Short
    IBeam = 0
    PlateGirder = 1
    Tube = 2
    Channel = 3
    Box = 4
    User = 5
End Enum
