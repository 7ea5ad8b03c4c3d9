' Keeps the form's unit choice and licence client in step with its lifetime: closing saves mUnits
' through SaveSetting and, when the licence data file exists, unregisters mClient. The write-only
' properties let the caller push in the unit system, the calling form and object, and whether it
' was launched from an executable.
Imports SCES

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    Public WithEvents opt_ec_end_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_0 As System.Windows.Forms.RadioButton
    Public WithEvents im_ec_end_s As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_end_f As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_end_p As System.Windows.Forms.PictureBox

    Private Sub frmSpanAnalysis_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saved before the licence check, so the unit choice is kept even when unregistering fails
        ' and ends the application.
        SaveSetting("SpanAnalysis", "frmSpanAnalysis", "Units", mUnits)

        If IO.File.Exists(mLicenceDataFileName) Then
            Try
                If mClient IsNot Nothing Then
                    mClient.Unregister()
                End If
            Catch ex As Exception
                ' An unregister failure is reported, and then End stops the whole application at
                ' once.
                MessageBox.Show("FormClosing event. Exception: " + ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try

        End If

    End Sub


    Private WithEvents m_MruList As cMruList
    Public WriteOnly Property IsCalledFromExe As Boolean
        Set(value As Boolean)
            mIsCalledFromExe = value
            ' Setting this flag also unregisters the licence client, as closing does, whenever the
            ' licence data file exists.
            If IO.File.Exists(mLicenceDataFileName) Then
                Try
                    If mClient IsNot Nothing Then
                        mClient.Unregister()
                    End If
                Catch ex As Exception
                    MessageBox.Show("FormClosing event. Exception: " + ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If
        End Set
    End Property

    Public WriteOnly Property Units() As String
        Set(ByVal Value As String)

            mUnits = Value

            ' Any value other than "SI", including Nothing, checks the US option.
            If mUnits = "SI" Then
                optUnitsSI.Checked = True
            Else
                optUnitsUS.Checked = True
            End If
        End Set
    End Property

    Public WriteOnly Property CallingForm() As Object
        Set(ByVal value As Object)
            mCallingForm = value
        End Set
    End Property

    Public WriteOnly Property CallingObject() As Object
        Set(ByVal Value As Object)
            mCallingObject = Value
        End Set
    End Property

End Class
