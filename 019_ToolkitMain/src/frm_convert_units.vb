' Holds the unit conversion form's designer components, a public tooltip, private text fields and
' a scientific-notation format string.
#Region "Imports"
Imports System.ComponentModel
Imports System.Math
#End Region


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_convert_units
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region

#Region "Variables"
    Private mVersion As String
    Private mVersionDate As String
    Private mRegisteredUser As String
    Private mUnit As String

    ''' <summary>
    ''' Custom numeric format with three decimals and a signed three-digit exponent, so 12340
    ''' formats as 1.234e+004.
    ''' </summary>
    Private Const Engineering As String = "0.000e+000"

#End Region


End Class
