' Edits a set of design safety factors and curve factors, storing them in the user's saved
' application settings and passing them to the main form. Load reads each stored value, or a
' default, into a text box. Each text change parses the box into a private field, hides any error
' and re-enables Apply. Apply validates every field, writes all eight to settings, copies them to
' frmMain, runs its check and closes the form. Cancel closes without saving anything.
Option Strict Off
Option Explicit On
Friend Class frmNADSettings
	Inherits System.Windows.Forms.Form
	Dim mGammaM As Double
	''' <summary>
	''' These fields are filled only by the TextChanged handlers through Val, so they follow the
	''' boxes even when Apply has not run.
	''' </summary>
	Dim mGammaM0 As Double
	Dim mGammaM1 As Double
	Dim mGammaM5 As Double
	Dim mNeta As Double
	Dim mAlphaLT_a As Double
	Dim mAlphaLT_b As Double
	Dim mAlphaLT_c As Double
	Dim mAlphaLT_d As Double
	''' <summary>
	''' Symbol characters used to build both the field labels and the error messages.
	''' </summary>
	Dim mchrGamma As String = "Ɣ"
	Dim mchrNeta As String = "ƞ"

	''' <summary>
	''' Each read-only property returns its field as it stands at the time of the call.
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

	''' <summary>
	''' Setting each box's Text here raises its TextChanged handler, and that handler fills the
	''' matching field. The fields are never loaded in any other way.
	''' </summary>
	Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim chrMsg As String
		Me.lblGm0.Text = mchrGamma & " M0"
		Me.lblGm1.Text = mchrGamma & " M1"
		Me.lblGm5.Text = mchrGamma & " M5"
        Me.lblNeta.Text = mchrNeta
		chrMsg = "National Annex values for:" & vbCrLf
		chrMsg = chrMsg & "BS EN 1993-1-1:2005" & vbCrLf
		chrMsg = chrMsg & "BS EN 1993-1-8:2005" & vbCrLf
		Me.Label1.Text = chrMsg
		' GetSetting returns the default string when the key has never been saved.
		Me.txtIn_0.Text = GetSetting("EC3_2005", "NAD", "GammaM0", "1.0")
		Me.txtIn_1.Text = GetSetting("EC3_2005", "NAD", "GammaM1", "1.0")
		Me.txtIn_2.Text = GetSetting("EC3_2005", "NAD", "GammaM5", "1.0")
		Me.txtIn_3.Text = GetSetting("EC3_2005", "NAD", "Neta", "1.0")
        Me.txtAlphaLT_a.Text = GetSetting("EC3_2005", "NAD", "aLT_a", "0.21")
		Me.txtAlphaLT_b.Text = GetSetting("EC3_2005", "NAD", "aLT_b", "0.34")
		Me.txtAlphaLT_c.Text = GetSetting("EC3_2005", "NAD", "aLT_c", "0.49")
		Me.txtAlphaLT_d.Text = GetSetting("EC3_2005", "NAD", "aLT_d", "0.76")
	End Sub

	''' <summary>
	''' Each factor box has its own handler of this shape. Any edit clears a shown error and
	''' re-enables Apply, because DisplayError left Apply disabled.
	''' </summary>
	Private Sub txtAlphaLT_a_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaLT_a.TextChanged
		Me.lblError.Visible = False
		Me.cmdApply.Enabled = True
		' Val reads leading digits with "." as the decimal point and stops at the first other
		' character. For example, "0.34x" gives 0.34, "0,34" gives 0, and "" gives 0. A zero then
		' fails Checkdata.
		mAlphaLT_a = Val(Me.txtAlphaLT_a.Text)
    End Sub

	Private Sub txtAlphaLT_b_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaLT_b.TextChanged
		Me.lblError.Visible = False
		Me.cmdApply.Enabled = True
		mAlphaLT_b = Val(Me.txtAlphaLT_b.Text)
    End Sub

	Private Sub txtAlphaLT_c_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaLT_c.TextChanged
		Me.lblError.Visible = False
		Me.cmdApply.Enabled = True
		mAlphaLT_c = Val(Me.txtAlphaLT_c.Text)
    End Sub

	Private Sub txtAlphaLT_d_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaLT_d.TextChanged
		Me.lblError.Visible = False
		Me.cmdApply.Enabled = True
		mAlphaLT_d = Val(Me.txtAlphaLT_d.Text)
    End Sub

	''' <summary>
	''' Shared body for the four txtIn_ boxes. Index 0 to 3 selects M0, M1, M5 or Neta, and any
	''' other index only clears the error.
	''' </summary>
	Private Sub txtIn_TextChanged(ByVal Index As Short)
		Me.lblError.Visible = False
		Me.cmdApply.Enabled = True
		Select Case Index
            Case 0
                mGammaM0 = Val(Me.txtIn_0.Text)
            Case 1
                mGammaM1 = Val(Me.txtIn_1.Text)
            Case 2
                mGammaM5 = Val(Me.txtIn_2.Text)
            Case 3
                mNeta = Val(Me.txtIn_3.Text)
        End Select
    End Sub

	''' <summary>
	''' Shows the message in red and disables Apply until the next edit in any box.
	''' </summary>
	Private Sub DisplayError(ByRef t As String)
		Me.lblError.BackColor = System.Drawing.Color.Red
		Me.lblError.Text = t
		Me.lblError.Visible = True
		Me.cmdApply.Enabled = False
    End Sub

	''' <summary>
	''' Tests the fields in a fixed order and reports only the first value that is zero or below.
	''' DataError is returned ByRef so the caller can stop.
	''' </summary>
	Private Sub Checkdata(ByRef DataError As Boolean)
		DataError = False
		If mGammaM0 <= 0 Then
			DataError = True
			Call DisplayError(mchrGamma & " M0 must be > 0")
		ElseIf mGammaM1 <= 0 Then
			DataError = True
			Call DisplayError(mchrGamma & " M1 must be > 0")
		ElseIf mGammaM5 <= 0 Then
			DataError = True
			Call DisplayError(mchrGamma & " M5 must be > 0")
        ElseIf mNeta <= 0 Then
			DataError = True
			Call DisplayError(mchrNeta & " must be > 0")
		ElseIf mAlphaLT_a <= 0 Then
			DataError = True
			Call DisplayError("curve a factor must be > 0")
		ElseIf mAlphaLT_b <= 0 Then
			DataError = True
			Call DisplayError("curve b factor must be > 0")
		ElseIf mAlphaLT_c <= 0 Then
			DataError = True
			Call DisplayError("curve c factor must be > 0")
		ElseIf mAlphaLT_d <= 0 Then
			DataError = True
			Call DisplayError("curve d factor must be > 0")
		End If
    End Sub

	''' <summary>
	''' Leaves both the stored settings and frmMain unchanged.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Nothing is written unless all eight values pass Checkdata.
	''' </summary>
	Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
		Dim DataError As Boolean
		Call Checkdata(DataError)
		If DataError Then Exit Sub
		' Values are stored with invariant formatting, so 1.05 is saved as "1.05" and Val reads it
		' back the same way under any regional setting.
		SaveSetting("EC3_2005", "NAD", "GammaM0", mGammaM0.ToString(System.Globalization.CultureInfo.InvariantCulture))
		SaveSetting("EC3_2005", "NAD", "GammaM1", mGammaM1.ToString(System.Globalization.CultureInfo.InvariantCulture))
		SaveSetting("EC3_2005", "NAD", "GammaM5", mGammaM5.ToString(System.Globalization.CultureInfo.InvariantCulture))
		SaveSetting("EC3_2005", "NAD", "Neta", mNeta.ToString(System.Globalization.CultureInfo.InvariantCulture))
		SaveSetting("EC3_2005", "NAD", "aLT_a", mAlphaLT_a.ToString(System.Globalization.CultureInfo.InvariantCulture))
		SaveSetting("EC3_2005", "NAD", "aLT_b", mAlphaLT_b.ToString(System.Globalization.CultureInfo.InvariantCulture))
		SaveSetting("EC3_2005", "NAD", "aLT_c", mAlphaLT_c.ToString(System.Globalization.CultureInfo.InvariantCulture))
		SaveSetting("EC3_2005", "NAD", "aLT_d", mAlphaLT_d.ToString(System.Globalization.CultureInfo.InvariantCulture))
		' All eight values are assigned before RunCodeCheck, so the check uses the complete new
		' set.
		With frmMain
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
		Me.Close()
	End Sub

	''' <summary>
	''' These four handlers only forward their box's index to txtIn_TextChanged.
	''' </summary>
	Private Sub txtIn_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_0.TextChanged
		Call txtIn_TextChanged(0)
	End Sub
	Private Sub txtIn_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_1.TextChanged
		Call txtIn_TextChanged(1)
	End Sub
	Private Sub txtIn_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_2.TextChanged
		Call txtIn_TextChanged(2)
	End Sub
	Private Sub txtIn_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn_3.TextChanged
		Call txtIn_TextChanged(3)
	End Sub
End Class
