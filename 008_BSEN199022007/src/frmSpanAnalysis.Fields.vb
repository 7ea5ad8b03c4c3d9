' Keeps the span-analysis form's working state (span count, load collections, section data,
' display options) and builds and disposes the form, wrapping designer setup in the IsInitialising
' flag.
Option Strict Off
Imports VB = Microsoft.VisualBasic

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "Frm Fields"
    ''' <summary>
    ''' Starts at 5, the same as the number of load collections declared below.
    ''' </summary>
    Private mNumbSpans As Short = 5
    Private mcLoads1 As New Collection
    Private mcLoads2 As New Collection
    Private mcLoads3 As New Collection
    Private mcLoads4 As New Collection
    Private mcLoads5 As New Collection
    Private mNumBeamNodes As Integer = 501
    Private mSupportIsStable As Boolean = True
    Private mcBeams_DrawLoads As New Collection

    ''' <summary>
    ''' Unicode U+0394, the Greek capital delta character.
    ''' </summary>
    Private mchrDelta As String = ChrW(&H394)
    Private mSelectedShape As String = "ALL"
    Private mReverseOrder As Boolean = False
    Private mSectData As New cSectionPropertiesData
    Private mIsCalledFromExe As Boolean = False
#End Region

    'Required by the Windows Form Designer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' Stays True for all of InitializeComponent, so anything reading the flag during control
        ' setup sees True.
        IsInitialising = True
        InitializeComponent()
        IsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
