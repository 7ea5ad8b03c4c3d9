' A help dialog that fills a label with guidance on the damping ratio when loaded, opens a
' reference PDF on request and closes on demand.
Imports System.IO
Imports System.Drawing.Printing

Public Class frmHelpDamping

    Dim StreamToPrint As StreamReader
    Dim StringToPrint As StringReader
    Dim printFont As Font

    Private Sub frmHelpDamping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim msg1 As String

        ' Each paragraph ends with two vbCrLf to leave a blank line, except the last, which ends
        ' without a break.
        msg1 = "DNV C205 uses a damping ratio of 0.15% (0.0015) but does allow the use of other damping ratios (9.1.9)." & vbCrLf & vbCrLf

        msg1 = msg1 & "A reference for alternative values is OTH 92 379 'A criterion for assessing wind induced crossflow vortex vibrations in wind sensitive structures', Health and Safety Executive, 1992." & vbCrLf & vbCrLf

        msg1 = msg1 & "The figure below is taken from that reference and shows damping as a function of member length (H)/diameter (D). The DNV value of 0.15% is the lower bound."

        lblHelp1.Text = msg1

    End Sub

    
    Private Sub cmdViewReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewReference.Click
        ' The path joins the application's directory and a fixed file name with a backslash, so
        ' the PDF must sit beside the executable.
        ShowAnyFile(My.Application.Info.DirectoryPath & "\" & "HSE_OTH 92 379_1992.pdf")
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
