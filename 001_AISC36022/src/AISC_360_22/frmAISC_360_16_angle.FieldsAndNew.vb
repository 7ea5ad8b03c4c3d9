' Holds the angle form's per-instance settings (yield source, E5 case, short-leg connection,
' design method, title, Greek symbols) and builds and disposes the form.
Namespace AISC_360_22
Partial Public Class frmAISC_360_16_angle
    Inherits Form

    Dim mIsUserFy As Boolean = False
    Dim mE5_case As String = "a"
    Dim mE5_IsShortlegConnection As Boolean = False

    Dim mDesignMethod As String = "LRFD"
    Dim mTitle As String = "Single angles - AISC 360-22"

    Dim mchrGamma As String = "ɣ"
    Dim mchrLambda As String = "λ"
    Dim mchrOmega As String = "Ω"
    Dim mchrDelta As String = "Δ"
    Dim mchrTheta As String = "Ɵ"
    Dim mchrBeta As String = "β"

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The flag is True only while InitializeComponent runs, so code that checks it can tell
        ' designer setup from later changes.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Sits in Finally so the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
