Option Strict Off
Option Explicit On

''' <summary>
''' The "?" buttons: which consistent units to use for mass, force, length and time.
''' </summary>
Friend Class frmUnitsHelp
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblUnits As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        lblUnits = New System.Windows.Forms.Label
        lblUnits.Dock = DockStyle.Fill
        lblUnits.Padding = New Padding(10)
        lblUnits.Text = "Use consistent units for mass, force, length and time throughout." & vbCrLf & vbCrLf & _
            "Mass        Force       Length   Gravity      Soil coefficients" & vbCrLf & _
            "kg          N           m        9.81 m/s/s   N/m3" & vbCrLf & _
            "tonne       kN          m        9.81 m/s/s   kN/m3" & vbCrLf & vbCrLf & _
            "Moments are force x length, frequencies are in Hz (cycles/s)." & vbCrLf & _
            "Mass moments of inertia are mass x length^2." & vbCrLf & _
            "Pile stiffnesses are force/length."
        lblUnits.Font = New Font("Courier New", 9)
        Me.ClientSize = New Size(520, 220)
        Me.Controls.Add(lblUnits)
        Me.Text = "Units"
    End Sub

End Class
