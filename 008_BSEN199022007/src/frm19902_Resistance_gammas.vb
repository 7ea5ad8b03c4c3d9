''' <summary>
''' Lets the user edit resistance gamma factors and pass them back to the form that opened it.
''' Setting CallingForm picks joint mode when the caller is a frmJointPunch1 and member mode
''' otherwise, and enables the matching frame. On load, SetDefaults writes the default strings into
''' the text boxes, and each TextChanged handler parses its box into the matching field. Apply
''' copies either the two joint factors or the five member factors onto the caller through
''' late-bound properties.
''' </summary>
Public Class frm19902_Resistance_gammas
  Private frmCallingForm As Object
  ''' <summary>
  ''' These starting values equal the SetDefaults strings, and the text-change handlers overwrite
  ''' them once the boxes are filled.
  ''' </summary>
  Private mGammaRt As Double = 1.05
  Private mGammaRc As Double = 1.18
  Private mGammaRb As Double = 1.05
  Private mGammaRv As Double = 1.05
  Private mGammaRh As Double = 1.25
  Private mGammaRj As Double = 1.05
  Private mGammaRq As Double = 1.05
  Private mIsJoint As Boolean
  Private mchrGamma As String = "Ɣ"
  Public WriteOnly Property CallingForm() As Object
    Set(ByVal value As Object)
      frmCallingForm = value
      ' Opened from the joint form: joint mode; any other caller selects member mode.
      If TypeOf frmCallingForm Is frmJointPunch1 Then
        mIsJoint = True
      Else
        mIsJoint = False
      End If
      ' Only one of the two frames is enabled, so the user edits just the factors that Apply will
      ' send.
      Call SetScreen()
    End Set
  End Property

  Private Sub frm19902_joint_gammas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Me.Text = "Resistance factors"
    lblHeading.Text = "Set 19902 resistance " & mchrGamma & " factors"
    lblRt.Text = mchrGamma & " R,t "
    lblRc.Text = mchrGamma & " R,c "
    lblRb.Text = mchrGamma & " R,b "
    lblRv.Text = mchrGamma & " R,v "
    lblRh.Text = mchrGamma & " R,h "
    lblGammaRj.Text = mchrGamma & " R,j "
    lblGammaRq.Text = mchrGamma & " R,q "
    ' Writing the boxes raises their TextChanged handlers, so loading or resetting also resets the
    ' fields.
    Call SetDefaults()
  End Sub
  Private Sub SetScreen()
    If mIsJoint Then
      fraSection13.Enabled = False
      fraSection14.Enabled = True
    Else
      fraSection13.Enabled = True
      fraSection14.Enabled = False
    End If
  End Sub
  Private Sub SetDefaults()
    txtRt.Text = "1.05"
    txtRc.Text = "1.18"
    txtRb.Text = "1.05"
    txtRv.Text = "1.05"
    txtRh.Text = "1.25"
    txtGammaRj.Text = "1.05"
    txtGammaRq.Text = "1.05"
  End Sub

  Private Sub txtGammaRj_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGammaRj.TextChanged
    ' Val reads only the leading number: "1.1x" gives 1.1, and an empty or non-numeric box gives
    ' 0.
    mGammaRj = Val(txtGammaRj.Text)
  End Sub

  Private Sub txtGammaRq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGammaRq.TextChanged
    mGammaRq = Val(txtGammaRq.Text)
  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    ' Closing sends nothing, but factors from an earlier Apply stay with the caller.
    Me.Close()
  End Sub

  Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
    Call SetDefaults()
  End Sub

  Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
    If mIsJoint Then
      ' The caller is typed Object, so these properties are resolved only at run time.
      frmCallingForm.GammaRj = mGammaRj
      frmCallingForm.GammaRq = mGammaRq
    Else
      With frmCallingForm
        .GammaRt = mGammaRt
        .GammaRc = mGammaRc
        .GammaRb = mGammaRb
        .GammaRv = mGammaRv
        .GammaRh = mGammaRh
      End With
    End If
  End Sub

  Private Sub txtRt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRt.TextChanged
    mGammaRt = Val(txtRt.Text)
  End Sub

  Private Sub txtRc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRc.TextChanged
    mGammaRc = Val(txtRc.Text)
  End Sub

  Private Sub txtRb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRb.TextChanged
    mGammaRb = Val(txtRb.Text)
  End Sub

  Private Sub txtRv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRv.TextChanged
    mGammaRv = Val(txtRv.Text)
  End Sub

  Private Sub txtRh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRh.TextChanged
    mGammaRh = Val(txtRh.Text)
  End Sub
End Class
