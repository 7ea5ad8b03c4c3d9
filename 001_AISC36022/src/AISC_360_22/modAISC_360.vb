Option Strict Off
Option Explicit On

Namespace AISC_360_22
Module modAISC_360
    Public Sub Main()
        Dim IsRegistered As Boolean

        SecurityCheck(IsRegistered)
        ' Unregistered TOOLKIT licences end silently and NETWORK ones end after a message; End
        ' stops the process at once. Other licence types return with no user set.
        If IsRegistered = False Then
            If LicenceType.ToUpper() = "TOOLKIT" Then
                End
            ElseIf LicenceType.ToUpper() = "NETWORK" Then
                MsgBox(RegistrationMessage, vbCritical, "Licence message")
                End
            End If
        Else
            frmMain.RegisteredUser = RegisteredUser
            If IO.File.Exists(LicenceDataFileName) Then
                'need these variables so that frmSpanAnjlysis checks for credits left if user tries calculations requiring credits
                frmMain.Client = Client
                frmMain.LicenceDataFile = LicenceDataFileName
            End If
        End If
    End Sub

End Module
End Namespace
