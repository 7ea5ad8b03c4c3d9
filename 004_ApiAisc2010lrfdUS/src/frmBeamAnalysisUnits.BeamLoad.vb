' Declares a private record for one beam load and handles File Open by letting the user pick any
' file and passing its path to RestoreLoadData.
Option Strict Off
Option Explicit On

Imports System.io

Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    'types
    Private Structure BeamLoad
        Dim Index As Integer
        Dim Description As String
        Dim IsSelfWeight As Boolean
        Dim Key As Short
        Dim PointValue As Double
        Dim UDL1 As Double
        Dim UDL2 As Double
        Dim Dist_a As Double
        Dim Dist_b As Double
    End Structure

    Private Sub mnuFileOpen_Click() Handles mnuFileOpen.Click
        With dlgOpen

            .Title = "Open existing load data file"
            ' Any extension is accepted, so the file type is never checked here.
            .Filter = "All files (*.*)|*.*"

            ' Restore runs only on OK, so a cancel leaves the current load data unchanged.
            If (.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                RestoreLoadData(.FileName)

            End If
        End With
    End Sub


End Class
