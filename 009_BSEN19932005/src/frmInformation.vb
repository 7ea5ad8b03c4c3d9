''' <summary>
''' Declares the information form, with no members or event handlers of its own.
''' </summary>
Public Class frmInformation

End Class
