''' <summary>
''' Holds one set of verification outputs: numeric IR values, moments, shear and load, plus text
''' fields for equations, loaded side and stiffener type. Callers fill the public fields directly
''' and can snapshot them with CopyResults.
''' </summary>
Public Class cVerificationResults
    Public IRmax As Double
    Public IR_u_758 As Double
    Public IR_776 As Double
    Public IR_750 As Double
    Public IR_751 As Double
    Public IR_752 As Double
    Public IR_753 As Double
    Public IR_754 As Double
    Public IR_755 As Double
    Public IR_756 As Double
    Public IR_757 As Double
    Public IR_759 As Double
    Public IR_760 As Double
    Public IR_761 As Double
    Public IR_762 As Double
    Public IR_763 As Double
    Public IR_764 As Double
    ''' <summary>
    ''' MemberwiseClone copies every field, and all fields are Doubles or immutable Strings, so
    ''' assigning a field on either object later leaves the other unchanged.
    ''' </summary>
    Public Function CopyResults() As cVerificationResults
        Return DirectCast(MemberwiseClone(), cVerificationResults)
    End Function
    Public Eq1 As String
    Public Eq2 As String
    Public Eq3 As String
    Public Eq4 As String
    Public LoadedSide As String
    Public StiffenerType As String
    Public qSd As Double
    Public Moment1 As Double
    Public Moment2 As Double
    Public BeamShear As Double

    ''' <summary>
    ''' The four Eq strings, LoadedSide and StiffenerType stay Nothing until a caller sets them.
    ''' </summary>
    Public Sub New()
        IRmax = 0.0#
        IR_u_758 = 0.0#
        Moment1 = 0.0#
        Moment2 = 0.0#
        IR_750 = 0.0#
        IR_751 = 0.0#
        IR_752 = 0.0#
        IR_753 = 0.0#
        IR_754 = 0.0#
        IR_755 = 0.0#
        IR_756 = 0.0#
        IR_757 = 0.0#
        IR_759 = 0.0#
        IR_760 = 0.0#
        IR_761 = 0.0#
        IR_762 = 0.0#
        IR_763 = 0.0#
        IR_764 = 0.0#
    End Sub
End Class
