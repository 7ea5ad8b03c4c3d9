' A help window that fills two labels with fixed explanatory text when it loads. The constructor
' sets the Greek-symbol fields first, then runs the form initialisation. The Load handler then
' builds each label's text line by line in one reused string. The first label covers program
' scope, input methods and sign convention. The second covers torsion nomenclature and references.
Namespace AISC_360_16_10
Public Class frmTorsionHelp
    ''' <summary>
    ''' Greek letters are kept as fields so the help text can insert them by name rather than as
    ''' literals inside each line.
    ''' </summary>
    Dim mchrOmega As String
    Dim mchrPhi As String
    Dim mchrtau As String
    Dim mchrSigma As String
    Dim mchrTheta As String

    Public Sub New()
        ' These are assigned before InitializeComponent, so they already hold their symbols when
        ' the Load handler reads them.
        mchrOmega = "Ω" : mchrPhi = "Φ" : mchrtau = "τ" : mchrSigma = "σ" : mchrTheta = "Ɵ"
        ' Required for Windows Form Designer support
        InitializeComponent()
    End Sub

    Private Sub frmTorsionHelp_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles MyBase.Load
        ' One buffer serves both labels and is rebuilt from scratch for each label.
        Dim lstrtmp As String

        ' Each line ends in vbCrLf, and a doubled vbCrLf leaves a blank line between paragraphs in
        ' the label.
        lstrtmp = "This program checks the design of I beam (W, UB etc.) and channel sections to AISC, Chapter H, H.3.3." + vbCrLf + vbCrLf
        lstrtmp += "To run the program, select the General data and Section to use then select the Case (loading and torsional support conditions) from the Torsional loading window." + vbCrLf + vbCrLf
        lstrtmp += "The design check includes the torsion load combined with moments and shears from in-plane loading." + vbCrLf
        lstrtmp += "There are two methods of applying this combination;" + vbCrLf
        lstrtmp += "1. Use the Flexural loading and code check points grid/table to enter the Mr and Vr at points along the member," + vbCrLf
        lstrtmp += "2. Use the 2D beam analysis option." + vbCrLf + vbCrLf
        lstrtmp += "Method 1. requires the dimension Z (measured from the left hand end (origin)) and the associated values of Vr and Mr from in plane loading to be entered into the table. Ensure that for Cases 3 and 5 the Mr and Vr at that point are included." + vbCrLf
        lstrtmp += "Method 2. carries out a 2D beam analysis to get Vr and Mr at (500) node points on a single span beam." + vbCrLf
        lstrtmp += "The program carries out a code check at each node and reports both the 10 largest IRs and the IRs at the 500 points." + vbCrLf + vbCrLf
        lstrtmp += "Sign convention." + vbCrLf
        lstrtmp += "The left hand end is the origin of the longitudinal Z axis and the torsional moment is applied according to the right-hand rule." + vbCrLf
        lstrtmp += "Moments on the beam are positive for sagging (top flange in compression) and negative for hogging (top flange in tension)."
        Label1.Text = lstrtmp

        ' Plain assignment rather than += discards the first label's text, so Label2 shows only
        ' the torsion section.
        lstrtmp = "Torsional loading" + vbCrLf
        lstrtmp += "The torsion cases are taken from Appendix C, Table C.1 of reference [2]." + vbCrLf
        lstrtmp += "The nomenclature of references [1] and [2] differ slightly (respectively)." + vbCrLf
        lstrtmp += "St Venant torsional constant: J = It" + vbCrLf
        lstrtmp += "Warping constant:                 Cw = Iw" + vbCrLf
        ' Shows that Ɵ in one reference and Φ in the other both name the angle of rotation. The
        ' two extra line breaks leave a gap before the reference list.
        lstrtmp += "Angle of rotation:                   " + mchrTheta + " = " + mchrPhi + vbCrLf _
                     + vbCrLf + vbCrLf
        lstrtmp += " References" + vbCrLf
        ' Doubled quotes inside a VB string produce one literal quote character in the displayed
        ' text.
        lstrtmp += "[1] AISC Design Guide 9, ""Torsional design of structural steel members.""" + vbCrLf
        lstrtmp += "[2] Steel construction institute (SCI) publication 385, ""Design of steel beams in torsion"". UK"
        Label2.Text = lstrtmp
    End Sub


End Class
End Namespace
