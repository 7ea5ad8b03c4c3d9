' Holds the span analysis form's state fields, its constructor and its disposal; the constructor
' sets IsInitialising true only while InitializeComponent builds the controls.
Imports AISC_360_22.modMain
Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'Do not modify: required by the Windows Form Designer

#Region "System Form Reserved variables"

    ''' <summary>
    ''' Defaults to five spans, and five separate load collections are declared below.
    ''' </summary>
    Private mNumbSpans As Short = 5

    Dim mcLoads1 As New Collection
    Dim mcLoads2 As New Collection
    Dim mcLoads3 As New Collection
    Dim mcLoads4 As New Collection
    Dim mcLoads5 As New Collection

    Private mNumBeamNodes As Integer = 501
    Private mSupportIsStable As Boolean = True

    Private mcBeams_DrawLoads As New Collection
    Private mchrDelta As String = "Δ"

    Private mSelectedShape As String = "ALL"

    Private mReverseOrder As Boolean = False
    Dim mSectData As New cSectionPropertiesData

    Private mIsCalledFromExe As Boolean = False

#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Raised before the designer code runs and cleared after it, so code that checks
        ' IsInitialising can tell when controls are still being built.
        IsInitialising = True
        InitializeComponent()
        IsInitialising = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Form Event Procedures"

#End Region


End Class
End Namespace
