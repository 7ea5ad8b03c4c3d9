Option Strict Off
Option Explicit On
''' <summary>
''' Works out ω2, the factor for a laterally unsupported member bent about its strong axis
''' (CSA S16-09 clause 13.6(a)), from the moments along the unbraced length, and hands it to
''' frmMain (Omega2), which reruns the check.
''' </summary>
Friend Class frmGetOmega

    Private mOmega2 As Double

    ''' <summary>
    ''' ω2 = 4 Mmax / √(Mmax² + 4 Ma² + 7 Mb² + 4 Mc²) ≤ 2.5, with absolute moments; 1.0 where
    ''' there is no effective lateral support for either flange at one end (cantilever).
    ''' Returns False, with the reason in lblError, when the moments cannot give ω2.
    ''' </summary>
    Private Function Calculate() As Boolean
        Dim Mmax, Ma, Mb, Mc As Double

        lblError.Text = ""
        lblOmega2.Text = "ω2 ="

        If chkNoEndSupport.Checked Then
            mOmega2 = 1.0#
        Else
            Mmax = Math.Abs(Val(txtMmax.Text))
            Ma = Math.Abs(Val(txtMa.Text))
            Mb = Math.Abs(Val(txtMb.Text))
            Mc = Math.Abs(Val(txtMc.Text))

            If Mmax <= 0 Then
                lblError.Text = "Mmax must be greater than zero"
                Return False
            End If
            If Ma > Mmax Or Mb > Mmax Or Mc > Mmax Then
                lblError.Text = "Mmax must be the largest moment in the unbraced length"
                Return False
            End If

            mOmega2 = 4 * Mmax / Math.Sqrt(Mmax ^ 2 + 4 * Ma ^ 2 + 7 * Mb ^ 2 + 4 * Mc ^ 2)
            If mOmega2 > 2.5 Then mOmega2 = 2.5
        End If

        lblOmega2.Text = "ω2 = " & Format(mOmega2, "0.00")
        Return True
    End Function

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        Calculate()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        If Not Calculate() Then Exit Sub
        frmMain.Omega2 = mOmega2
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
