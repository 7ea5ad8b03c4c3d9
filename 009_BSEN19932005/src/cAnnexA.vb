' Declares a public class that has no fields, properties or methods.
Option Explicit On
Public Class cAnnexA
End Class
