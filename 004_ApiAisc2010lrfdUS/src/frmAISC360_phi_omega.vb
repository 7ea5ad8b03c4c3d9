' A dialog for overriding the AISC 360 resistance factors (Φ for LRFD, Ω for ASD) for tension,
' compression, bending and shear. The caller sets the design method, which hides the column that
' does not apply. Apply validates all eight boxes, copies them into frmMain, runs its code check
' and records whether any value differs from the defaults. Reset refills the defaults, and Cancel
' closes without writing anything back.
Option Strict Off
Option Explicit On
Friend Class frmAISC360_phi_omega
	Inherits System.Windows.Forms.Form
	
	Private mIsNonStandard As Boolean
	
	Private mDesignMethod As String
	Private mchrPhi As String = "Φ"
	Private mchrOmega As String = "Ω"
	
	
	''' <summary>
	''' Set this before the form is shown. Any value other than "LRFD" or "ASD" leaves both columns
	''' visible. Controls are only hidden here and never made visible again.
	''' </summary>
	Public WriteOnly Property DesignMethod_ASD_LRFD() As String
		Set(ByVal Value As String)
			mDesignMethod = Value
			Select Case Value
				Case "LRFD"
					Me.Text = "AISC 360 LRFD " & mchrPhi & " factors"
					lblOmega.Visible = False
					txtOmega_t.Visible = False
					txtOmega_c.Visible = False
					txtOmega_b.Visible = False
					txtOmega_v.Visible = False
				Case "ASD"
					Me.Text = "AISC 360 ASD " & mchrOmega & " factors"
					lblPhi.Visible = False
					txtPhi_t.Visible = False
					txtPhi_c.Visible = False
					txtPhi_b.Visible = False
					txtPhi_v.Visible = False
			End Select
		End Set
	End Property
	
	
	Public ReadOnly Property IsNonstandard() As Boolean
		Get
			IsNonstandard = mIsNonStandard
		End Get
	End Property
	
	Private Sub frmAISC360_phi_omega_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim strMsg As String = ""
		strMsg = strMsg & "Use this form to over-ride the code default values of " & mchrPhi & " or " & mchrOmega & vbCrLf & vbCrLf
		strMsg = strMsg & "Press 'Reset' to show the default code values" & vbCrLf & vbCrLf
		strMsg = strMsg & "Shear does not over-ride the code values set in G2.1.(a)." & vbCrLf & vbCrLf

		lblnotes.Text = strMsg
		
		lblPhi.Text = mchrPhi
		lblOmega.Text = mchrOmega
		
	End Sub
	
	Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
		
		Dim HaveErrors As Boolean
		
		' CheckData returns the error state through the ByRef argument. It also refreshes
		' mIsNonStandard, which the block below reads.
		CheckData(HaveErrors)
		
		If HaveErrors = False Then
			
			' Both columns are copied, including the hidden one, so hidden boxes must also hold
			' positive numbers to get past CheckData.
			With frmMain
				.PhiAISC_t = Val(txtPhi_t.Text)
				.PhiAISC_c = Val(txtPhi_c.Text)
				.PhiAISC_b = Val(txtPhi_b.Text)
				.PhiAISC_v = Val(txtPhi_v.Text)
				.Omega_t = Val(txtOmega_t.Text)
				.Omega_c = Val(txtOmega_c.Text)
				.Omega_b = Val(txtOmega_b.Text)
				.Omega_v = Val(txtOmega_v.Text)
				
				.RunCodeCheck()
				
				If mIsNonStandard = True Then
					.PhiOmegaNonStandard = True
				Else
					.PhiOmegaNonStandard = False
				End If
				
			End With
			
			Me.Hide()
			
		End If
		
	End Sub
	
	Private Sub CheckData(ByRef HaveError As Boolean)
		
		HaveError = False
		
		DisplayError(lblError, "CLEAR")
		
		' Val reads only the leading number, so empty or non-numeric text gives 0 and fails. Each
		' failure overwrites the label text, so only the last failing factor is shown.
		If Val(txtPhi_t.Text) <= 0 Then
			DisplayError(lblError, mchrPhi & ".t <= 0")
			HaveError = True
		End If
		
		If Val(txtPhi_c.Text) <= 0 Then
			DisplayError(lblError, mchrPhi & ".c <= 0")
			HaveError = True
		End If
		
		If Val(txtPhi_b.Text) <= 0 Then
			DisplayError(lblError, mchrPhi & ".b <= 0")
			HaveError = True
		End If
		
		If Val(txtPhi_v.Text) <= 0 Then
			DisplayError(lblError, mchrPhi & ".v <= 0")
			HaveError = True
		End If
		
		If Val(txtOmega_t.Text) <= 0 Then
			DisplayError(lblError, mchrOmega & ".t <= 0")
			HaveError = True
		End If
		
		If Val(txtOmega_c.Text) <= 0 Then
			DisplayError(lblError, mchrOmega & ".c <= 0")
			HaveError = True
		End If
		
		If Val(txtOmega_b.Text) <= 0 Then
			DisplayError(lblError, mchrOmega & ".b <= 0")
			HaveError = True
		End If
		
		If Val(txtOmega_v.Text) <= 0 Then
			DisplayError(lblError, mchrOmega & ".v <= 0")
			HaveError = True
		End If
		
		' Every box is compared with the defaults 0.9 and 1.67, visible or not. For example,
		' "0.90" gives Val 0.9 and counts as standard, while 0.85 sets the flag.
		mIsNonStandard = False
		If Val(txtPhi_t.Text) <> 0.9 Then mIsNonStandard = True
		If Val(txtPhi_c.Text) <> 0.9 Then mIsNonStandard = True
		If Val(txtPhi_b.Text) <> 0.9 Then mIsNonStandard = True
		If Val(txtPhi_v.Text) <> 0.9 Then mIsNonStandard = True
		
		If Val(txtOmega_t.Text) <> 1.67 Then mIsNonStandard = True
		If Val(txtOmega_c.Text) <> 1.67 Then mIsNonStandard = True
		If Val(txtOmega_b.Text) <> 1.67 Then mIsNonStandard = True
		If Val(txtOmega_v.Text) <> 1.67 Then mIsNonStandard = True
		
	End Sub
	
	
	''' <summary>
	''' "CLEAR", in any letter case, hides the label. Any other text is shown on a red background.
	''' </summary>
	Private Sub DisplayError(ByRef lbl As System.Windows.Forms.Label, ByVal txt As String)
		
		With lbl
			If UCase(txt) = "CLEAR" Then
				.BackColor = System.Drawing.SystemColors.Control
				.Visible = False
			Else
				.BackColor = System.Drawing.Color.Red
				.Visible = True
				.Text = txt
			End If
		End With
		
	End Sub
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' These are the same defaults CheckData compares against, so applying right after Reset leaves
	''' the non-standard flag false.
	''' </summary>
	Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
		
		txtPhi_t.Text = "0.90"
		txtPhi_c.Text = "0.90"
		txtPhi_b.Text = "0.90"
		txtPhi_v.Text = "0.90"
		
		txtOmega_t.Text = "1.67"
		txtOmega_c.Text = "1.67"
		txtOmega_b.Text = "1.67"
		txtOmega_v.Text = "1.67"
		
	End Sub
End Class
