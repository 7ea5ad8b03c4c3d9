Imports Xunit
Imports ValmeTro

Namespace ValmeTroApi

    ''' <summary>ValmeTro.exe's hydro data dialog (004's frmHydroData, linked) and the main form after it.</summary>
    Public Class HydroDataTests

        ''' <summary>
        ''' The dialog's own Cancel and Apply give the main form back: after Apply the tube check
        ''' shows the hydrostatic forms (6.26/6.27) and "View calculation details" opens its text.
        ''' </summary>
        <Fact>
        Public Sub HydroButtonsGiveTheMainFormBack()
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            Dim f As frmMain = ValmeTro.My.MyProject.Forms.frmMain
            f.Show()
            Ui.Pump()
            Try
                f.Combo_sect.SelectedIndex = f.Combo_sect.FindStringExact("American")
                f.cmdShape_CHS.PerformClick()
                f.lstSections.SelectedIndex = 0
                f.txtInput_3.Text = "3000"
                f.txtInput_4.Text = "3000"
                f.txtInput_5.Text = "3000"
                f.txtInput_7.Text = "10"
                Ui.Pump()
                Pressing(f, Sub(d) d.cmdCancel.PerformClick())
                Assert.True(f.Enabled)
                Pressing(f, Sub(d)
                                d.txtInput_0.Text = "100"
                                d.txtInput_1.Text = "80"
                                d.txtInput_2.Text = "10"
                                d.txtInput_3.Text = "150"
                                d.cmdApplyData.PerformClick()
                            End Sub)
                Assert.True(f.Enabled)
                Assert.Equal("(6.27)", f.lblCodeCheck_5.Text)
                f.cmdMoreData.PerformClick()
                Ui.Pump()
                Assert.Contains("API", Application.OpenForms.OfType(Of ValmeTro.frmMainTextEditor)().Last().rtbDoc.Text)
            Finally
                For Each g In Application.OpenForms.Cast(Of Form)().ToList()
                    If g IsNot f Then g.Close()
                Next
                f.Close()
            End Try
        End Sub

        ''' <summary>Presses "Hydro data" and works the dialog it shows with its own buttons.</summary>
        Private Shared Sub Pressing(f As frmMain, work As Action(Of frmHydroData))
            Dim done As Boolean
            Ui.Dismissing(Function()
                              f.cmdHydroData.PerformClick()
                              Return Nothing
                          End Function, answerFor:=
                Function(d)
                    Dim h = TryCast(d, frmHydroData)
                    If h Is Nothing Then Return DialogResult.OK
                    If Not done Then
                        done = True
                        h.BeginInvoke(New Action(Sub() work(h)))
                    End If
                    Return DialogResult.None
                End Function)
            Ui.Pump()
        End Sub
    End Class
End Namespace
