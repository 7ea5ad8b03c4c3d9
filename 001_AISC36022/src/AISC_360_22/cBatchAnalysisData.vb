' Holds nineteen public string fields, Data1 through Data19, and has no behaviour of its own. Any
' meaning or order of these values comes from the code that fills and reads them.
Namespace AISC_360_22
Friend Class cBatchAnalysisData
    Public Data1 As String

    Public Data2 As String

    Public Data3 As String

    Public Data4 As String

    Public Data5 As String

    Public Data6 As String

    Public Data7 As String

    Public Data8 As String

    Public Data9 As String

    Public Data10 As String

    Public Data11 As String

    Public Data12 As String

    Public Data13 As String

    Public Data14 As String

    Public Data15 As String

    Public Data16 As String

    Public Data17 As String

    Public Data18 As String

    Public Data19 As String
End Class
End Namespace
