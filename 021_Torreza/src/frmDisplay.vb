' Shows text lines in a list box that stretches with the form, and draws every list item onto a
' printed page, one below another.
Option Strict On
Option Explicit On

Imports System
Imports System.Drawing.Printing

Friend Class frmDisplay
    Inherits System.Windows.Forms.Form

    Private Sub frmDisplay_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmDisplay_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the list inside the form's borders, so a 400 by 300 form gives a 370 by 220 list.
        lstDisplay.Width = Me.Width - 30
        lstDisplay.Height = Me.Height - 80
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Dim left_margin As Integer = 62
        Dim top_margin As Integer = 62
        Dim index As Integer

        ' Draw the lines of text.
        For index = 0 To lstDisplay.Items.Count - 1
            ' Each item is drawn at the current vertical offset, which starts 62 units from the
            ' top.
            e.Graphics.DrawString(lstDisplay.Items(index).ToString, lstDisplay.Font, Brushes.Black, left_margin, top_margin)
            ' Moving down by the list's own row height spaces the printed lines as they appear on
            ' screen.
            top_margin += lstDisplay.ItemHeight
        Next index
    End Sub
End Class
