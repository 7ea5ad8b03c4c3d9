' Takes the previous form from callers and returns two result strings, each built by appending a
' stored name to gs_SaveDir.
Partial Friend Class frmCodeCheckIn
    Inherits System.Windows.Forms.Form

    Public WriteOnly Property PreviousForm() As Form
        Set(value As Form)
            mPreviousForm = value
        End Set
    End Property

    Public ReadOnly Property ResultsSummary() As String
        Get
            ' No separator is inserted between gs_SaveDir and the name.
            Return gs_SaveDir & mCodeCheckSumm1
        End Get
    End Property

    Public ReadOnly Property ResultsFull() As String
        Get
            Return gs_SaveDir & mCodeCheckFull
        End Get
    End Property

End Class
