' Menu handlers for the 2D structure form. The three View commands all work the same way: they
' fill the list on the shared display form with node, member or support properties, then show that
' form and raise it. The other commands go to the geometry screen, open the help file or About
' box, copy the plot image to the clipboard, or explain how wave loads are applied.
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Friend Class frm2DStructure
    Inherits System.Windows.Forms.Form

    Private Sub mnuViewNodes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewNodes.Click

        ' The list is filled before Show, so the window appears already populated; the same
        ' frmDisplay instance serves all three View commands.
        DisplayNodeProperties(frmDisplay.lstDisplay)

        frmDisplay.Show()
        ' Show alone leaves an already open display window where it is, so BringToFront raises it
        ' above this form.
        frmDisplay.BringToFront()


    End Sub

    Private Sub mnuViewMembers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewMembers.Click

        DisplayMemberProperties(frmDisplay.lstDisplay)

        frmDisplay.Show()
        frmDisplay.BringToFront()


    End Sub

    Private Sub mnuViewSupports_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewSupports.Click

        DisplaySupportProperties(frmDisplay.lstDisplay)

        frmDisplay.Show()
        frmDisplay.BringToFront()


    End Sub

    Private Sub _mnuScreenGeom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScreenGeom.Click
        Call GoToGeometry()
    End Sub

    Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
        ShowHelpFile(Me, g2DHelpFile)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, g2DFrameAppName, g2DFrameVersion, g2DFrameVersionDate, g2DFrameAppAboutMessage, g2DRegisteredUser)
    End Sub

    Private Sub mnuCopyPlot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopyPlot.Click
        ' This copies whatever image the picture box currently holds, so it reflects the last plot
        ' drawn.
        Clipboard.SetImage(Me.pic_2D_frame.Image)
    End Sub

    Private Sub mnuHelpModelling_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpModelling.Click
        Dim msg As String = ""

        ' For example, a 10 m element gets four 2.5 m sections, with wave loads evaluated at 0,
        ' 2.5, 5, 7.5 and 10 m.
        msg &= "For the calculation of wave loads, each analysis element (node to node) is divided into four sections of equal length." & vbCrLf
        msg &= "The wave loading is calculated at each end of a section and is applied as a distributed load on that section." & vbCrLf
        msg &= "I.e. each analysis element has four distrubuted loads calculated, one per quarter." & vbCrLf
        msg &= "If a structure element (beam, column) is of significant length then a greater accuracy of load on the element" & vbCrLf
        msg &= "will be achieved by modelling the structure element as a number of analysis elements." & vbCrLf

        MsgBox(msg, MsgBoxStyle.Information, "Wave load application")
    End Sub

End Class
