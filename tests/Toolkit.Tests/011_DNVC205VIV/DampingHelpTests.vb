Imports Xunit

Public Class DampingHelpTests
    <Fact>
    Public Sub ReferenceButtonSaysWhenTheDocumentIsMissing()
        Dim f As New DNV_C205_VIV.frmHelpDamping
        f.Show()
        Ui.Pump()
        Dim pdf = IO.Path.Combine(My.Application.Info.DirectoryPath, "HSE_OTH 92 379_1992.pdf")
        Assert.False(IO.File.Exists(pdf))
        Dim shown = Ui.Dismissing(Sub() f.cmdViewReference.PerformClick())
        Assert.Contains(shown.Texts, Function(t) t.Contains("Cannot open file"))
        f.Close()
    End Sub
End Class
