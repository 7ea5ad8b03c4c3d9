Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Math


Module modEurocode3_2005

    'General routine to execute when the code starts
    Public Sub Main()

        'Verify the user is allowed to use this code
        'to change the code comment out the next 4 lines
        Dim Verified As Boolean = False
        SecurityCheck(Verified)
        ' End stops the whole process at once, so no form opens and nothing below runs when
        ' verification fails.
        If Verified = False Then End

        'Now add the licence data so that the main menu is linked to this user and this licence
        frmMain.RegisteredUser = modSecurityCheck.RegisteredUser
        ' Client and the file name are passed on only when the licence data file exists.
        If File.Exists(modSecurityCheck.LicenceDataFileName) Then
            frmMain.Client = modSecurityCheck.Client
            frmMain.LicenceDataFile = modSecurityCheck.LicenceDataFileName
        End If

    End Sub

End Module
