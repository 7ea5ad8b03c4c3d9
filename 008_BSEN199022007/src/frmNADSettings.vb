' Lets the user view and edit eight numeric settings: the GammaM0, GammaM1, GammaM5 and Neta
' factors and the curve a to d factors. On load, each text box is filled from the EC3_2005/NAD
' program settings, with a default where nothing is stored yet. Each box's TextChanged handler
' then parses its text into a matching private field. Apply validates the fields, writes all eight
' back to settings, copies them into the main form and asks it to rerun its code check before
' closing; Cancel closes without storing or copying anything.
Option Strict Off
Option Explicit On
Friend Class frmNADSettings
	Inherits System.Windows.Forms.Form

    Private mGammaM As Double
    Private mGammaM0 As Double
    Private mGammaM1 As Double
    Private mGammaM5 As Double
    Private mNeta As Double

    Private mAlphaLT_a As Double
    Private mAlphaLT_b As Double
    Private mAlphaLT_c As Double
    Private mAlphaLT_d As Double
    ''' <summary>
    ''' Single characters put in front of label captions and error messages, so that the screen
    ''' shows a symbol instead of the spelled-out name.
    ''' </summary>
    Private mchrGamma As String = "" & ChrW(&H194)
    Private mchrNeta As String = "" & ChrW(&H19E)

    ''' <summary>
    ''' These read-only properties return whatever the boxes last parsed to, whether or not Apply
    ''' succeeded, so after Cancel they can hold unsaved values.
    ''' </summary>
    Public ReadOnly Property GammaM() As Double
        Get
            GammaM = mGammaM
        End Get
    End Property

    Public ReadOnly Property GammaM0() As Double
        Get
            GammaM0 = mGammaM0
        End Get
    End Property

    Public ReadOnly Property GammaM1() As Double
        Get
            GammaM1 = mGammaM1
        End Get
    End Property
    Public ReadOnly Property GammaM5() As Double
        Get
            GammaM5 = mGammaM5
        End Get
    End Property
    Public ReadOnly Property Neta() As Double
        Get
            Neta = mNeta
        End Get
    End Property
    Public ReadOnly Property aLT_a() As Double
        Get
            aLT_a = mAlphaLT_a
        End Get
    End Property
    Public ReadOnly Property aLT_b() As Double
        Get
            aLT_b = mAlphaLT_b
        End Get
    End Property
    Public ReadOnly Property aLT_c() As Double
        Get
            aLT_c = mAlphaLT_c
        End Get
    End Property
    Public ReadOnly Property aLT_d() As Double
        Get
            aLT_d = mAlphaLT_d
        End Get
    End Property
    Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim t As String

        lblGm0.Text = mchrGamma & " M0"
        lblGm1.Text = mchrGamma & " M1"
        lblGm5.Text = mchrGamma & " M5"
        lblNeta.Text = mchrNeta
        t = "National Annex values for:" & vbCrLf

        t = t & "BS EN 1993-1-1:2005" & vbCrLf
        t = t & "BS EN 1993-1-8:2005" & vbCrLf
        Label1.Text = t

        ' Assigning each box's text raises its TextChanged handler, and that handler is what gives
        ' the private fields their starting values; nothing in Load sets the fields directly.
        txtIn_0.Text = GetSetting("EC3_2005", "NAD", "GammaM0", "1.0")
        txtIn_1.Text = GetSetting("EC3_2005", "NAD", "GammaM1", "1.0")
        txtIn_2.Text = GetSetting("EC3_2005", "NAD", "GammaM5", "1.0")
        txtIn_3.Text = GetSetting("EC3_2005", "NAD", "Neta", "1.0")

        txtAlphaLT_a.Text = GetSetting("EC3_2005", "NAD", "aLT_a", "0.21")
        txtAlphaLT_b.Text = GetSetting("EC3_2005", "NAD", "aLT_b", "0.34")
        txtAlphaLT_c.Text = GetSetting("EC3_2005", "NAD", "aLT_c", "0.49")
        txtAlphaLT_d.Text = GetSetting("EC3_2005", "NAD", "aLT_d", "0.76")

    End Sub

    Private Sub txtAlphaLT_a_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaLT_a.TextChanged
        lblError.Visible = False
        cmdApply.Enabled = True
        ' Val reads only the leading number and always uses a period as the decimal mark, so
        ' "0,49" gives 0 and "abc" gives 0. Either result is then rejected by Checkdata, because
        ' every value must be above zero.
        mAlphaLT_a = Val(txtAlphaLT_a.Text)

    End Sub
    Private Sub txtAlphaLT_b_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaLT_b.TextChanged
        lblError.Visible = False
        cmdApply.Enabled = True
        mAlphaLT_b = Val(txtAlphaLT_b.Text)

    End Sub
    Private Sub txtAlphaLT_c_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaLT_c.TextChanged
        lblError.Visible = False
        cmdApply.Enabled = True
        mAlphaLT_c = Val(txtAlphaLT_c.Text)

    End Sub
    Private Sub txtAlphaLT_d_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaLT_d.TextChanged
        lblError.Visible = False
        cmdApply.Enabled = True
        mAlphaLT_d = Val(txtAlphaLT_d.Text)

    End Sub

    ''' <summary>
    ''' Shared handler for the four txtIn boxes, where Index selects the field. Like an edit of a
    ''' curve factor box, an edit here hides the error and turns Apply back on.
    ''' </summary>
    Private Sub txtIn_TextChanged(ByVal Index As Short)

        lblError.Visible = False
        cmdApply.Enabled = True

        ' An Index outside 0 to 3 matches no case, so no field changes; the four wrapper handlers
        ' below only ever pass 0 to 3.
        Select Case Index
            Case 0
                mGammaM0 = Val(txtIn_0.Text)
            Case 1
                mGammaM1 = Val(txtIn_1.Text)
            Case 2
                mGammaM5 = Val(txtIn_2.Text)
            Case 3
                mNeta = Val(txtIn_3.Text)
        End Select

    End Sub
    ''' <summary>
    ''' Shows a single message in red and turns Apply off. A later edit in any box hides the label
    ''' and turns Apply back on.
    ''' </summary>
    Private Sub DisplayError(ByRef t As String)
        lblError.BackColor = System.Drawing.Color.Red
        lblError.Text = t
        lblError.Visible = True

        ' Apply stays disabled until one of the boxes changes.
        cmdApply.Enabled = False
    End Sub
    ''' <summary>
    ''' Reports failure through the ByRef flag, which is reset to False first so a stale True from
    ''' the caller cannot survive a passing check.
    ''' </summary>
    Private Sub Checkdata(ByRef DataError As Boolean)
        Dim t As String
        DataError = False


        ' The checks form one ElseIf chain in a fixed order, and only the first failing value is
        ' reported. For example, if GammaM0 is 0 and curve a is -1, only the M0 message appears;
        ' curve a is flagged on the next Apply, after M0 is corrected.
        If mGammaM0 <= 0 Then
            DataError = True
            t = mchrGamma & " M0 must be > 0"
            DisplayError(t)
        ElseIf mGammaM1 <= 0 Then
            DataError = True
            t = mchrGamma & " M1 must be > 0"
            DisplayError(t)

        ElseIf mGammaM5 <= 0 Then
            DataError = True
            t = mchrGamma & " M5 must be > 0"
            DisplayError(t)

        ElseIf mNeta <= 0 Then
            DataError = True
            t = mchrNeta & " must be > 0"
            DisplayError(t)

        ElseIf mAlphaLT_a <= 0 Then
            DataError = True
            t = "curve a factor must be > 0"
            DisplayError(t)

        ElseIf mAlphaLT_b <= 0 Then
            DataError = True
            t = "curve b factor must be > 0"
            DisplayError(t)

        ElseIf mAlphaLT_c <= 0 Then
            DataError = True
            t = "curve c factor must be > 0"
            DisplayError(t)

        ElseIf mAlphaLT_d <= 0 Then
            DataError = True
            t = "curve d factor must be > 0"
            DisplayError(t)

        End If


    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without saving or touching the main form, so the stored settings and the main
        ' form keep their previous values.
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click

        Dim DataError As Boolean

        ' Must run before anything is saved or copied, because the early exit below is the only
        ' thing that keeps a zero or negative value out of settings and the main form.
        Call Checkdata(DataError)

        If DataError Then
            Exit Sub
        End If

        ' Settings are written only after every check passes, so a rejected value is never stored.
        ' They are written with a period as the decimal mark, whatever the locale, as Val reads them back.
        SaveSetting("EC3_2005", "NAD", "GammaM0", mGammaM0.ToString(System.Globalization.CultureInfo.InvariantCulture))
        SaveSetting("EC3_2005", "NAD", "GammaM1", mGammaM1.ToString(System.Globalization.CultureInfo.InvariantCulture))
        SaveSetting("EC3_2005", "NAD", "GammaM5", mGammaM5.ToString(System.Globalization.CultureInfo.InvariantCulture))
        SaveSetting("EC3_2005", "NAD", "Neta", mNeta.ToString(System.Globalization.CultureInfo.InvariantCulture))

        SaveSetting("EC3_2005", "NAD", "aLT_a", mAlphaLT_a.ToString(System.Globalization.CultureInfo.InvariantCulture))
        SaveSetting("EC3_2005", "NAD", "aLT_b", mAlphaLT_b.ToString(System.Globalization.CultureInfo.InvariantCulture))
        SaveSetting("EC3_2005", "NAD", "aLT_c", mAlphaLT_c.ToString(System.Globalization.CultureInfo.InvariantCulture))
        SaveSetting("EC3_2005", "NAD", "aLT_d", mAlphaLT_d.ToString(System.Globalization.CultureInfo.InvariantCulture))

        ' My.Forms.frmMain is the main form's default instance. All eight values are assigned
        ' before RunCodeCheck, so the check runs on the new values rather than a mix of old and
        ' new.
        With My.Forms.frmMain

            .GammaM0 = mGammaM0
            .GammaM1 = mGammaM1
            .GammaM5 = mGammaM5
            .Neta = mNeta

            .aLT_a = mAlphaLT_a
            .aLT_b = mAlphaLT_b
            .aLT_c = mAlphaLT_c
            .aLT_d = mAlphaLT_d

            .RunCodeCheck()
        End With

        ' The form closes only on success; on a data error the exit above leaves it open with the
        ' message showing.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each of the four box-specific handlers forwards a fixed index to the shared handler, which
    ''' picks the field to update. Index 0 is GammaM0, 1 is GammaM1, 2 is GammaM5 and 3 is Neta.
    ''' </summary>
    Private Sub txtIn_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_0.TextChanged
        txtIn_TextChanged(0)
    End Sub

    Private Sub txtIn_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_1.TextChanged
        txtIn_TextChanged(1)
    End Sub

    Private Sub txtIn_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_2.TextChanged
        txtIn_TextChanged(2)
    End Sub

    Private Sub txtIn_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_3.TextChanged
        txtIn_TextChanged(3)
    End Sub
End Class
