''' <summary>
''' Start-up checks: ends the program if SecurityCheck reports an error, otherwise passes the
''' registered user and, when the licence file exists, the client details to frmMain.
''' </summary>
Module modNorsok004
    Public Sub Main()
        Dim HasNoSecurityError As Boolean
        SecurityCheck(HasNoSecurityError)
        If Not HasNoSecurityError Then
            End
        End If

        frmMain.RegisteredUser = RegisteredUser
        If System.IO.File.Exists(LicenceDataFileName) Then
            frmMain.Client = Client
            frmMain.LicenceDataFile = LicenceDataFileName
        End If
    End Sub

End Module
