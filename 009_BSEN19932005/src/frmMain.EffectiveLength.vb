Option Compare Binary
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic.ControlChars
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region " modChannels - Code, variables etc. specific to this app type "
    ' On txtInput_9 (its handler is in frmMain.ControlEvents.vb):
        'index.html#beams_restrained_torsionally_at_supports_c_2_c.htm
        'Effective length coefficients k
        'In this software, as in many other programs and in BS 5400: Part 3, k = LT/L.
        'Most types of restraint are expected to reduce twist at the member ends and thus a k factor of 0.7 or 0.85 is often used.
        'For precise conditions at supports, which would satisfy these factors, reference should be made, for example, to Allowable stress design. Part 2: Structural design, BS 5400.

#End Region
#Region " modChannels - textboxes calling procedures "






#End Region

End Class
