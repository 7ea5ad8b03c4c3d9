' Declares two empty classes in this namespace, with no members.
Namespace AISC_360_22
Public Class cAPIlrfdUnits

End Class
End Namespace
Namespace AISC_360_22
Public Class cApiWsdUnits

End Class
End Namespace
