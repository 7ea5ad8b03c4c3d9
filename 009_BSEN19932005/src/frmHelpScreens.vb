Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic.ControlChars

''' <summary>
''' Help on the tension leg fixing of the single-angle check (frmAngleMain, "?" beside
''' "Tension. Leg fixing method"): the rules of BS EN 1993-1-8 3.10.3 that the check applies.
''' </summary>
Public Class frmJointHelp
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtHelpText As System.Windows.Forms.TextBox

    Public Sub New()
        MyBase.New()
        txtHelpText = New System.Windows.Forms.TextBox
        With txtHelpText
            .Multiline = True
            .ReadOnly = True
            .ScrollBars = ScrollBars.Vertical
            .Dock = DockStyle.Fill
            .Font = New System.Drawing.Font("Courier New", 9.0!)
        End With
        Me.Controls.Add(txtHelpText)
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.Text = "Angle in tension: leg fixing"

        Dim s As String
        s = "Angle connected by one leg, in tension." & CrLf & CrLf
        s = s & "Welded: the gross section is used, BS EN 1993-1-1 6.2.3" & CrLf
        s = s & "   Nt.Rd = Npl.Rd = A fy / gM0" & CrLf & CrLf
        s = s & "Bolted, one row of bolts: BS EN 1993-1-8 3.10.3" & CrLf
        s = s & "   1 bolt :  Nu.Rd = 2.0 (e2 - 0.5 d0) t fu / gM2" & CrLf
        s = s & "   2 bolts:  Nu.Rd = b2 Anet fu / gM2" & CrLf
        s = s & "   3 bolts or more:  Nu.Rd = b3 Anet fu / gM2" & CrLf
        s = s & "   Anet = A - t d0 (one hole)" & CrLf & CrLf
        s = s & "   Table 3.8, linear between the limits of p1:" & CrLf
        s = s & "      p1 <= 2.5 d0 :  b2 = 0.4   b3 = 0.5" & CrLf
        s = s & "      p1 >= 5.0 d0 :  b2 = 0.7   b3 = 0.7" & CrLf & CrLf
        s = s & "   Nt.Rd is the lesser of Nu.Rd and Npl.Rd." & CrLf & CrLf
        s = s & "d0 = bolt hole diameter, e2 = edge distance to the hole centre" & CrLf
        s = s & "(perpendicular to the load), p1 = pitch of the bolts along the load." & CrLf
        txtHelpText.Text = s
        txtHelpText.SelectionLength = 0
    End Sub
End Class

''' <summary>
''' Help on the single-angle program (Help, Program in frmAngleMain).
''' </summary>
Public Class frmHelpAngle
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtHelpText As System.Windows.Forms.TextBox

    Public Sub New()
        MyBase.New()
        txtHelpText = New System.Windows.Forms.TextBox
        With txtHelpText
            .Multiline = True
            .ReadOnly = True
            .ScrollBars = ScrollBars.Vertical
            .Dock = DockStyle.Fill
            .Font = New System.Drawing.Font("Courier New", 9.0!)
        End With
        Me.Controls.Add(txtHelpText)
        Me.ClientSize = New System.Drawing.Size(600, 460)
        Me.Text = "Single angle check: help"

        Dim s As String
        s = "Single angle member check to BS EN 1993-1-1:2005." & CrLf & CrLf
        s = s & "Section: choose a section file and an angle from the list, or enter" & CrLf
        s = s & "D, B and T on the User tab and press Code check." & CrLf
        s = s & "Steel grade: choose a grade, or set Fy yourself." & CrLf & CrLf
        s = s & "Effective lengths (mm): column buckling about y-y, z-z and v-v, and" & CrLf
        s = s & "the length for lateral torsional buckling." & CrLf & CrLf
        s = s & "Design loads: axial load (compression is +ve), moments about y-y and" & CrLf
        s = s & "z-z (+ve puts point 1 in tension), shears on each leg and torsion." & CrLf
        s = s & "Moments about the geometric axes are turned into moments about the" & CrLf
        s = s & "principal u-u and v-v axes." & CrLf & CrLf
        s = s & "Tension: the leg fixing (welded, or bolted with number of bolts, pitch," & CrLf
        s = s & "edge distance and hole diameter) sets the tension resistance to" & CrLf
        s = s & "BS EN 1993-1-8 3.10.3." & CrLf & CrLf
        s = s & "Results: 6.2 resistance of cross-sections (stress at points 1 to 3 of the" & CrLf
        s = s & "section), 6.2.6 shear, and the member buckling checks. View calculation" & CrLf
        s = s & "details lists every step." & CrLf & CrLf
        s = s & "File: open and save input files; Print output: print or preview." & CrLf
        txtHelpText.Text = s
    End Sub
End Class

''' <summary>
''' BS EN 1993-1-1 Annex B, Table B.3: the equivalent uniform moment factors Cm (the "?" beside Cmz
''' on frmTorsionDev).
''' </summary>
Public Class frmTableB3_Cmz
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtHelpText As System.Windows.Forms.TextBox

    Public Sub New()
        MyBase.New()
        txtHelpText = New System.Windows.Forms.TextBox
        With txtHelpText
            .Multiline = True
            .ReadOnly = True
            .ScrollBars = ScrollBars.Both
            .WordWrap = False
            .Dock = DockStyle.Fill
            .Font = New System.Drawing.Font("Courier New", 9.0!)
        End With
        Me.Controls.Add(txtHelpText)
        Me.ClientSize = New System.Drawing.Size(720, 430)
        Me.Text = "BS EN 1993-1-1 Table B.3  Equivalent uniform moment factors Cm"

        Dim s As String
        s = "Table B.3  Cmy, Cmz and CmLT" & CrLf & CrLf
        s = s & "Moment diagram          Range                        Uniform load          Concentrated load" & CrLf
        s = s & "Linear: M, psi.M        -1 <= psi <= 1               0.6 + 0.4 psi >= 0.4" & CrLf & CrLf
        s = s & "Mh at ends, Ms in span, alpha_s = Ms/Mh:" & CrLf
        s = s & "  0 <= as <= 1          -1 <= psi <= 1               0.2 + 0.8 as >= 0.4   0.2 + 0.8 as >= 0.4" & CrLf
        s = s & "  -1 <= as < 0           0 <= psi <= 1               0.1 - 0.8 as >= 0.4   -0.8 as >= 0.4" & CrLf
        s = s & "                        -1 <= psi < 0                0.1(1-psi) - 0.8 as   0.2(-psi) - 0.8 as" & CrLf
        s = s & "                                                     >= 0.4                >= 0.4" & CrLf & CrLf
        s = s & "Ms in span larger, alpha_h = Mh/Ms:" & CrLf
        s = s & "  0 <= ah <= 1          -1 <= psi <= 1               0.95 + 0.05 ah        0.90 + 0.10 ah" & CrLf
        s = s & "  -1 <= ah < 0           0 <= psi <= 1               0.95 + 0.05 ah        0.90 + 0.10 ah" & CrLf
        s = s & "                        -1 <= psi < 0                0.95 + 0.05 ah(1+2psi) 0.90 + 0.10 ah(1+2psi)" & CrLf & CrLf
        s = s & "For members with sway buckling mode take Cmy = 0.9 or Cmz = 0.9." & CrLf & CrLf
        s = s & "Cmy, Cmz and CmLT come from the moment diagram between the relevant braced points:" & CrLf
        s = s & "  Cmy   bending y-y, braced in z-z" & CrLf
        s = s & "  Cmz   bending z-z, braced in y-y" & CrLf
        s = s & "  CmLT  bending y-y, braced against twist (x-x)" & CrLf
        txtHelpText.Text = s
    End Sub
End Class
