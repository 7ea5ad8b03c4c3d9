''' <summary>
''' Shows what each input and result symbol on frmMain means.
''' </summary>
Public Class frmDefinitions

    Private Sub frmDefinitions_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim t As String
        t = "Definitions of the inputs and results (BS EN 1993-6, BS EN 1991-3)" & vbCrLf & vbCrLf
        t &= "Span 1        Main span of the runway beam (mm)." & vbCrLf
        t &= "Span 2        Cantilever span beyond the support, when the span type is Cantilever (mm)." & vbCrLf
        t &= "k.LTB         Compression flange length factor for lateral torsional buckling;" & vbCrLf
        t &= "              the buckling length is Lc = Span x k.LTB." & vbCrLf
        t &= "Rolled/Welded Section manufacture, sets the buckling curve." & vbCrLf
        t &= "Parallel/Tapered  Bottom flange faces parallel or tapered (6.7, Table 6.2)." & vbCrLf
        t &= "SWL           Safe working load of the hoist (kN)." & vbCrLf
        t &= "Trolley       Self weight of the trolley and hoist (kN)." & vbCrLf
        t &= "Hoist class   HC1 to HC4 (BS EN 1991-3 Annex B), sets the dynamic factor phi2." & vbCrLf
        t &= "Hoist velocity  Steady hoisting speed vh (m/s), used in phi2 = phi2,min + beta2 vh." & vbCrLf
        t &= "Xw            Centres of the trolley wheels along the beam (mm); zero for two wheeled trolleys." & vbCrLf
        t &= "n             Distance from the wheel load centre to the free edge of the flange (mm)." & vbCrLf
        t &= "Xe            Distance from the wheel to the end of the flange (mm)." & vbCrLf
        t &= "End is fully supported  The flange end is supported as fig 6.2 (end stop)." & vbCrLf
        t &= "Fy            Yield strength of the beam steel (N/mm2)." & vbCrLf & vbCrLf
        t &= "Fz.Ed         Design wheel load on the bottom flange (kN)." & vbCrLf
        t &= "Ff.Rd         Local resistance of the bottom flange to the wheel load (6.7)." & vbCrLf
        t &= "(7.2d) / fy   Equivalent (von Mises) stress from global and local flange stresses over fy (7.5)." & vbCrLf
        t &= "Annex A       Lateral torsional buckling check of the beam under vertical and lateral loads." & vbCrLf
        txtDefinitions.Text = t
        txtDefinitions.SelectionStart = 0
        txtDefinitions.SelectionLength = 0
    End Sub
End Class
