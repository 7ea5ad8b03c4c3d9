Imports VB = Microsoft.VisualBasic
Namespace AISC_360_22
Friend Class frmAISC360_phi_omega
	Inherits System.Windows.Forms.Form

    Dim mIsNonStandard As Boolean
    Dim mDesignMethod As String
    Dim mchrPhi As String = "Φ"
    Dim mchrOmega As String = "Ω"
    WriteOnly Property DesignMethod_ASD_LRFD As String
        Set(value As String)
            Dim s As String
            s = value
            mDesignMethod = s

            Me.txtOmega_t.Visible = False
            Me.txtOmega_c.Visible = False 
            Me.txtOmega_b.Visible = False 
            Me.txtOmega_v.Visible = False

            Me.txtPhi_t.Visible = False
            Me.txtPhi_c.Visible = False 
            Me.txtPhi_b.Visible = False 
            Me.txtPhi_v.Visible = False
            Me.lblOmega.Visible = False
            Me.lblPhi.Visible = False

            Select Case s

            Case "LRFD"     'LRFD
                Me.Text = "AISC 360 LRFD " & mchrPhi & " factors"
                Me.lblPhi.Visible = True 
                Me.txtPhi_t.Visible = True 
                Me.txtPhi_c.Visible = True 
                Me.txtPhi_b.Visible = True 
                Me.txtPhi_v.Visible = True 
            Case "ASD"     'ASD
                Me.Text = "AISC 360 ASD " & mchrOmega & " factors"
                Me.lblOmega.Visible = True
                Me.txtOmega_t.Visible = True 
                Me.txtOmega_c.Visible = True 
                Me.txtOmega_b.Visible = True 
                Me.txtOmega_v.Visible = True

            Case Else
            End Select
        End Set
    End Property
    ReadOnly Property IsNonstandard As Boolean
        Get
            Return Me.mIsNonStandard
        End Get
    End Property
    Private Sub frmAISC360_phi_omega_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim notes As String
        notes = ""
        notes = notes & "Use this form to over-ride the code default values of " & mchrPhi & " or " & mchrOmega & vbCrLf & vbCrLf

        notes = notes & "Press 'Reset' to show the default code values" & vbCrLf & vbCrLf

        notes = notes & "Shear does not over-ride the code values set in G2.1.(a)." & vbCrLf & vbCrLf

        Me.lblnotes.Text = notes

        Me.lblPhi.Text = mchrPhi
        Me.lblOmega.Text = mchrOmega

    End Sub

    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
        Dim HaveError As Boolean
        Call Me.CheckData(HaveError)
        If HaveError = False Then

            With frmMain
                .PhiAISC_t = Val(Me.txtPhi_t.Text)
                .PhiAISC_c = Val(Me.txtPhi_c.Text)
                .PhiAISC_b = Val(Me.txtPhi_b.Text)
                .PhiAISC_v = Val(Me.txtPhi_v.Text)


                .Omega_t = Val(Me.txtOmega_t.text)
                .Omega_c = Val(Me.txtOmega_c.text)
                .Omega_b = Val(Me.txtOmega_b.text)
                .Omega_v = Val(Me.txtOmega_v.text)
                .RunCodeCheck()

                If Me.mIsNonStandard = True Then
                    .PhiOmegaNonStandard = True
                Else
                    .PhiOmegaNonStandard = False
                End If
            End With

            Me.Hide()
        End If
    End Sub
    Private Sub CheckData(ByRef HaveError As Boolean)
        Dim hasError As Boolean

        hasError = False
        Call Me.DisplayError(Me.lblError, "CLEAR")
        If Val(Me.txtPhi_t.Text) <= 0 Then
            Call Me.DisplayError(Me.lblError, mchrPhi & ".t <= 0")
            hasError = True
        End If
        If Val(Me.txtPhi_c.Text) <= 0 Then
            Call Me.DisplayError(Me.lblError, mchrPhi & ".c <= 0")
            hasError = True
        End If

        If Val(Me.txtPhi_b.Text) <= 0 Then
            Call Me.DisplayError(Me.lblError, mchrPhi & ".b <= 0")
            hasError = True
        End If
        If Val(Me.txtPhi_v.Text) <= 0 Then
            Call Me.DisplayError(Me.lblError, mchrPhi & ".v <= 0")
            hasError = True
        End If
        If Val(Me.txtOmega_t.Text) <= 0 Then
            Call Me.DisplayError(Me.lblError, mchrOmega & ".t <= 0")
            hasError = True
        End If
        If Val(Me.txtOmega_c.Text) <= 0 Then
            Call Me.DisplayError(Me.lblError, mchrOmega & ".c <= 0")
            hasError = True
        End If
        If Val(Me.txtOmega_b.Text) <= 0 Then
            Call Me.DisplayError(Me.lblError, mchrOmega & ".b <= 0")
            hasError = True
        End If
        If Val(Me.txtOmega_v.Text) <= 0 Then
            Call Me.DisplayError(Me.lblError, mchrOmega & ".v <= 0")
            hasError = True
        End If

        mIsNonStandard = False
        If Val(Me.txtPhi_t.Text) <> 0.9 Then mIsNonStandard = True
        If Val(Me.txtPhi_c.Text) <> 0.9 Then mIsNonStandard = True
        If Val(Me.txtPhi_b.Text) <> 0.9 Then mIsNonStandard = True
        If Val(Me.txtPhi_v.Text) <> 0.9 Then mIsNonStandard = True

        If Val(Me.txtOmega_t.Text) <> 1.67 Then mIsNonStandard = True
        If Val(Me.txtOmega_c.Text) <> 1.67 Then mIsNonStandard = True
        If Val(Me.txtOmega_b.Text) <> 1.67 Then mIsNonStandard = True
        If Val(Me.txtOmega_v.Text) <> 1.67 Then mIsNonStandard = True

        If hasError = True Then
            HaveError = True
        Else
            HaveError = False
        End If

    End Sub
    Private Sub DisplayError(ByRef lbl As Label, ByVal txt As String)
        With lbl
            If UCase(txt) = "CLEAR" Then
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
            Else
                .BackColor = Color.Red
                .Visible = True
                .Text = txt
            End If
        End With

    End Sub
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        Me.txtPhi_t.Text = "0.90"
        Me.txtPhi_c.Text = "0.90"
        Me.txtPhi_b.Text = "0.90"
        Me.txtPhi_v.Text = "0.90"

        Me.txtOmega_t.Text = "1.67"
        Me.txtOmega_c.Text = "1.67"
        Me.txtOmega_b.Text = "1.67"
        Me.txtOmega_v.Text = "1.67"

    End Sub
End Class
End Namespace
