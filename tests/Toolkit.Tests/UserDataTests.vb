Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>
<Assembly: EachTest>

''' <summary>The 30-day trial of UserData_NET, kept in the (Mono) registry.</summary>
Public Class UserDataTests
    Implements IDisposable

    Private ReadOnly mSaved As New Dictionary(Of String, String)
    Private Shared ReadOnly Keys As String()() = {
        New String() {"MSdata", "masterNET", "data0"},
        New String() {"MSdata", "masterNET", "data"},
        New String() {"EngineersToolkit", "temp", "lu"}}

    Public Sub New()
        For Each k In Keys
            mSaved(String.Join("|", k)) = GetSetting(k(0), k(1), k(2), Nothing)
        Next
    End Sub

    ''' <summary>Puts back what the test changed, so the programs' own trial is left as it was.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each k In Keys
            Dim v = mSaved(String.Join("|", k))
            If v Is Nothing Then
                Try
                    DeleteSetting(k(0), k(1), k(2))
                Catch ex As Exception
                End Try
            Else
                SaveSetting(k(0), k(1), k(2), v)
            End If
        Next
    End Sub

    Private Shared Function Today() As Integer
        Return DatePart(DateInterval.Day, Now()) + (Month(Now()) * 30) + (Year(Now()) * 365)
    End Function

    Private Shared Sub ClearTrial()
        For Each k In Keys
            Try
                DeleteSetting(k(0), k(1), k(2))
            Catch ex As Exception
            End Try
        Next
    End Sub

    <Fact>
    Public Sub FirstRunStartsTrialAndValidates()
        ClearTrial()
        Dim sc As New UserData_NET.SecurityCheck
        Assert.True(sc.DateIsValidated)
        Assert.Equal(30, sc.DaysRemaining)
        Assert.Equal(CStr(Today()), GetSetting("MSdata", "masterNET", "data0", ""))
        Assert.Contains("Days remaining = 30", sc.DLLdetails)
    End Sub

    <Fact>
    Public Sub ExpiredTrialIsRefused()
        ClearTrial()
        SaveSetting("MSdata", "masterNET", "data0", CStr(Today() - 40))
        Dim messages = Ui.Dismissing(Function() New UserData_NET.SecurityCheck().DateIsValidated)
        Assert.False(CBool(messages.Result))
        Assert.Contains(messages.Texts, Function(t) t.Contains("Demonstration License has expired"))
    End Sub

    <Fact>
    Public Sub DateSetBackIsRefused()
        ClearTrial()
        SaveSetting("MSdata", "masterNET", "data0", CStr(Today() - 5))
        ' last used 30 days ahead of today, as if the system date had been set back
        SaveSetting("MSdata", "masterNET", "data", CStr(Today() - 41791 + 30))
        Dim messages = Ui.Dismissing(Function() New UserData_NET.SecurityCheck().DateIsValidated)
        Assert.False(CBool(messages.Result))
        Assert.Contains(messages.Texts, Function(t) t.Contains("Demonstration License has expired"))
    End Sub
End Class
