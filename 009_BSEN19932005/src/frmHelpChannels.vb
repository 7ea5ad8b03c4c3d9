' Builds a fixed help message when the form loads and shows it in lblHelp; the text explains how
' the C2 input chooses parameter D for destabilising or stabilising loads in channel moment
' capacity checks.
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic.ControlChars

Public Class frmHelpChannels
    Private mchrLambda As String = ChrW(955) 'Unicode character 955 decimal = λ
    Private mchrBar As String = ChrW(175)    'Unicode character 175 decimal = ¯ Macron (highron) can be used for bar.
    Private mchrLambdaBar As String = "λ" & ChrW(175)

    ''' <summary>
    ''' Paragraphs are joined with two CrLf pairs so each shows as a separate block; the text is
    ''' rebuilt on every load and replaces lblHelp's contents.
    ''' </summary>
    Private Sub frmHelpChannels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strHelp As String
        strHelp = "The calculation of channel section moment capacities, Mb.Rd and Mcr, is carried out using the provisions of SCI publication P362 'Steel Building Design: Concise Eurocodes." & CrLf & _
            CrLf
        strHelp = strHelp & "Section 6.3.2 'Uniform members in bending' describes 3 methods and method 3 is used " & _
            "to calculate " & mchrLambda & ".bar.LT. " & _
            CrLf & _
            CrLf
        strHelp = strHelp & "Appendix F.2 sets parameter D for destabilising loads." & CrLf & _
            CrLf
        ' As the text states, C2 = 0.5 gives D = 1.2, while C2 = 0 or below gives D = 1.0.
        strHelp = strHelp & "This app uses C2 to determine D. For destabilising loads set the value of " & _
            "C2 to be positive (> 0) and D will be set to 1.2. " & CrLf & _
            CrLf
        strHelp = strHelp & "If C2 is <= 0 then stabilising loads are assumed and D = 1.0"
        lblHelp.Text = strHelp

    End Sub
End Class
