' Declares a private record holding one beam load's description, index, key, self-weight flag,
' point value, two UDL values and two distances.
Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form

#Region "Definitions"
	
	'Loading definitions
	Private Structure BeamLoad
		Dim Index As Integer
		Dim Description As String
		Dim IsSelfWeight As Boolean
		Dim Key As Short
		Dim PointValue As Double
		Dim UDL1 As Double
		Dim UDL2 As Double
		Dim Dist_a As Double
		Dim Dist_b As Double
	End Structure
	
#End Region 'Definitions
End Class
