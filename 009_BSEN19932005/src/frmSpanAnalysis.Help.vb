' Gives the span-analysis form its Help menu. Clicking mnuHelp builds a usage guide one line at a
' time and shows it in a message box with a question icon.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------

    ' HELP PROCEDURE

    Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click
        Dim s As String = "This application analyses a continuous beam of up to 5 spans." + vbNewLine
        s += "Select the required number of spans, enter span lengths and then set the section for each span using the drop -down list in the 'Beam sections' input area." + vbNewLine
        s += "The selected section for each span is shown in the menu item 'View sections'." + vbNewLine
        ' Adding vbNewLine twice leaves a blank line between groups of instructions.
        s += "Apply span loads using the loading icons. The span loaded is the selected span tab." + vbNewLine & vbNewLine
        s += "Once the sections and loading are applied press the 'Run analysis' button." + vbNewLine & vbNewLine
        s += "The horizontal scroll bar can be used to show results at any (cursor) postion on the analysis model." + vbNewLine & vbNewLine
        s += "Right mouse click on the loading, shear force or bending moment plots to copy that plot for pasting elsewhere."
        ' MsgBox waits until the user closes it, and it changes nothing on the form.
        MsgBox(s, vbQuestion, "Help")
    End Sub
End Class
