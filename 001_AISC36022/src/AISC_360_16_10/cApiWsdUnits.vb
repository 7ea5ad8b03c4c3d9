' Declares an empty placeholder class in the AISC_360_16_10 namespace, with no members.
Option Strict Off
Option Explicit On

Namespace AISC_360_16_10
Public Class cApiWsdUnits

End Class
End Namespace
