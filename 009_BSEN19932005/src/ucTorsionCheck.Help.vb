''' <summary>
''' Builds the two blocks of help text shown on this form when it loads and places them in Label1
''' and Label2. The first block covers how to run the check, the two ways of supplying in-plane
''' moment and shear, how the minor-axis and warping moments follow from the twist, and the sign
''' convention. The second block lists the nomenclature that differs between the two references and
''' cites them. Paragraphs are made by appending vbNewLine, doubled for a blank line. Nothing is
''' calculated; the formulas are display text only.
''' </summary>
Public Class frmTorsionHelp

    ''' <summary>
    ''' The Greek symbols are held as fields so the formula and nomenclature lines can embed them by
    ''' concatenation instead of repeating the literals.
    ''' </summary>
    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "Φ"
    Private mchrtau As String = "τ"
    Private mchrSigma As String = "σ"
    Private mchrTheta As String = "Ɵ"

    Private Sub frmTorsionHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim msg As String

        msg = "This program checks the design of I beam (W, UB etc.) and channel sections to BS EN 1993-1-1 and BS EN 1993-1-6 as given in SCI publication P385." & vbNewLine & vbNewLine

        msg = msg & "To run the program, select the General data and Section to use then select the Case (loading and torsional support conditions) from the Torsional loading window." & vbNewLine & vbNewLine
        msg = msg & "The design check includes the torsion load combined with moments and shears from in-plane loading." & vbNewLine
        msg = msg & "There are two methods of applying this combination;" & vbNewLine
        msg = msg & "1. Use the Flexural loading and code check points grid/table to enter the My.Ed and V.Ed at points along the member," & vbNewLine
        msg = msg & "2. Use the 2D beam analysis option." & vbNewLine & vbNewLine

        msg = msg & "Method 1. requires the dimension x (measured from the left hand end (origin)) and the associated values of My.Ed and V.Ed from in plane loading to be entered into the table. Ensure that for Cases 3 and 5 the M.Ed and V.Ed at that point are included." & vbNewLine
        ' The node count of 500 is literal text and is not read from the 2D analysis, so it must
        ' be edited by hand if the analysis changes.
        msg = msg & "Method 2. carries out a 2D beam analysis to get My.Ed and V.Ed at (500) node points on a single span beam." & vbNewLine
        msg = msg & "The program carries out a code check at each node and reports both the 10 largest IRs and the IRs at the 500 points." & vbNewLine & vbNewLine
        msg = msg & "Note that the values of Mz.Ed and Mw.Ed at point x along the beam are derived from the torsion derivatives." & vbNewLine

        ' Both formula lines build their twist symbol from mchrPhi, and the double apostrophe
        ' stands for the second derivative.
        msg = msg & "Mz.Ed(x) = " & mchrPhi & "(x)(rad) * My.Ed(x)" & vbNewLine
        msg = msg & "Mw.Ed(x) = E.Iflange." & mchrPhi & "''(x).(h-tf)/2    where Iflange approx = Iz/2 " & vbNewLine & vbNewLine

        msg = msg & "Sign convention." & vbNewLine
        msg = msg & "The left hand end is the origin of the longitudinal X axis and the torsional moment is applied according to the right-hand rule." & vbNewLine
        msg = msg & "Moments on the beam are positive for sagging (top flange in compression) and negative for hogging (top flange in tension)." & vbNewLine & vbNewLine

        msg = msg & "The value of Mcr is calculated using SN003a-EN-EU with zg = beam depth/2."
        Me.Label1.Text = msg

        ' msg is reassigned rather than appended to, which starts the separate text for Label2.
        msg = "Torsional loading" & vbNewLine
        msg = msg & "The torsion cases are taken from Appendix C, Table C.1 of reference [2]." & vbNewLine
        msg = msg & "The nomenclature of references [1] and [2] differ slightly (respectively)." & vbNewLine
        msg = msg & "St Venant torsional constant: J = It" & vbNewLine
        msg = msg & "Warping constant:                 Cw = Iw" & vbNewLine
        ' The theta and phi fields appear side by side here to map the angle-of-rotation notation
        ' of one reference onto that of the other.
        msg = msg & "Angle of rotation:                   " & mchrTheta & " = " & mchrPhi & vbNewLine & vbNewLine & vbNewLine
        msg = msg & " References" & vbNewLine
        msg = msg & "[1] AISC Design Guide 9, " & Chr(34) & "Torsional design of structural steel members." & Chr(34) & vbNewLine
        msg = msg & "[2] Steel construction institute (SCI) publication 385, " & Chr(34) & "Design of steel beams in torsion" & Chr(34) & ". UK"

        Me.Label2.Text = msg

    End Sub


End Class
