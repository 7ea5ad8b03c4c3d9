''' <summary>
''' Declares a class visible only within its assembly, defining no members.
''' </summary>
Friend Class frmConicalTransition

End Class
