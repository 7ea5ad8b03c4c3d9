#Region " WSD Units Module "

''' <summary>
''' Has no members, so an instance carries no state or behavior.
''' </summary>
Public Class cApiWsdUnits

End Class ' cApiWsdUnits

#End Region ' wsdUnits Module
