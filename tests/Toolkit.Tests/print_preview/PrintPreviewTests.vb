Imports Xunit

Namespace PrintPreview

    ''' <summary>
    ''' Print preview of a report whose first page asks for the calc-sheet header
    ''' (General1.PrintCalcSheetHeaderNET, shared by the programs). Mono's preview draws the pages
    ''' from its own Paint, so the header dialog is shown while the preview is painting.
    ''' </summary>
    Public Class PrintPreviewTests

        ''' <summary>
        ''' CSA_S16_09: Print output > Print preview after a check. The header is asked for once, and
        ''' the preview then shows the page (white paper with the report's text on it) and no error.
        ''' </summary>
        <Fact>
        Public Sub PreviewAsksForTheHeaderOnceAndShowsThePage()
            Dim f = CSA_S16_09.My.MyProject.Forms.frmMain
            f.Show()
            Pump()
            Try
                ' US units, whatever the last run saved.
                f.optUnits_0.Checked = True
                f.txtInput_3.Text = "3000"
                f.txtInput_7.Text = "50"
                f.txtInput_8.Text = "10"
                Pump()

                Dim asked = 0
                Dim page As Bitmap = Nothing
                Dim answered = Dismissing(
                    Function()
                        f.mnuPrintPreview.PerformClick()
                        Return Nothing
                    End Function,
                    answerFor:=Function(w)
                                   If TypeOf w Is CSA_S16_09.frmCalcSheetData Then
                                       asked += 1
                                       Return DialogResult.OK
                                   End If
                                   Dim preview = TryCast(w, PrintPreviewDialog)
                                   If preview Is Nothing Then Return DialogResult.OK           ' the printer dialog
                                   ' Looked at once the preview's own paint has asked for the header and it is
                                   ' answered: drawn from this timer before that, the page would ask for it
                                   ' here, where no tick can answer it.
                                   If asked = 0 OrElse Application.OpenForms.OfType(Of CSA_S16_09.frmCalcSheetData)().Any(Function(d) d.Visible) Then Return DialogResult.None
                                   Dim c = preview.PrintPreviewControl
                                   page = New Bitmap(c.Width, c.Height)
                                   c.DrawToBitmap(page, New Rectangle(0, 0, c.Width, c.Height))
                                   preview.Close()                                               ' its Close button
                                   Return DialogResult.None
                               End Function)

                Assert.Equal(1, asked)
                ' Mono's preview reports a page that failed to draw in an "Error" box.
                Assert.DoesNotContain(answered.Texts, Function(t) t.StartsWith("Error"))
                Assert.NotNull(page)
                ' The paper is the white area; the report's text is what is not white on it.
                Dim paper = 0, ink = 0
                Dim left = page.Width, right = 0, top = page.Height, bottom = 0
                For x = 0 To page.Width - 1
                    For y = 0 To page.Height - 1
                        If page.GetPixel(x, y).ToArgb() = Color.White.ToArgb() Then
                            paper += 1
                            left = Math.Min(left, x) : right = Math.Max(right, x)
                            top = Math.Min(top, y) : bottom = Math.Max(bottom, y)
                        End If
                    Next
                Next
                For x = left + 3 To right - 3
                    For y = top + 3 To bottom - 3
                        If page.GetPixel(x, y).R < 200 Then ink += 1
                    Next
                Next
                Assert.True(paper > 1000, "no page in the preview (" & paper & " white pixels)")
                Assert.True(ink > 100, "the page is blank (" & ink & " pixels of text)")
            Finally
                f.Close()
            End Try
        End Sub
    End Class
End Namespace
