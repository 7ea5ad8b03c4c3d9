Option Strict Off
Option Explicit On

Imports SecureOnCloudClient
Imports LicenceVB_DLL

''' <summary>
''' Licence check and automatic update check. This runs from the main form's Load before that form
''' fills in its own fields.
''' </summary>
Module modOmniMain

    '------------------------------------------------------------------------
    'UPDATE RESTRICTED LICENCE SYSTEM SECTION
    'Procedures for restricted licence system.
    '------------------------------------------------------------------------

    '************************************************************************
    'Licence check and update check, run from frmOmniMain_Load
    '************************************************************************
    Public Sub Main()

        'Declarations of licencing variables
        Dim lResult As Boolean 'result of security check

        lResult = False

        'check if the licence client is authorised
        Call SecurityCheck(lResult)

        ' If the security check fails, End closes the program straight away. Load does not
        ' continue, and the closing handler that returns the licence never runs.
        If lResult = False Then
            End
        Else
            'pass the information about days remaining and registered user
            frmOmniMain.RegisteredUser = RegisteredUser
            frmOmniMain.Daysremaining = DaysRemaining

            '
            'If the restricted file licence system is in use
            '
            If IO.File.Exists(LicenceDataFileName) Then
                'pass the licence client and licence file to the main form
                'this is for unregistering when the toolkit closes
                frmOmniMain.Client = Client
                ' The client and file name are passed on only when the restricted licence file
                ' exists. The main form checks that file again when it closes.
                frmOmniMain.LicenceDataFileName = LicenceDataFileName
            End If
        End If

        'Check for updates if setting and automatically check is set
        Dim ShowForm As String
        ShowForm = GetSetting("FileInfo", "StartCheckDisplay", "YESNO", "YES")
        'If the form is selected to be shown then get file information
        If ShowForm = "YES" Then
            'get files
            frmGetFileInformation.SilentCheck = True
            frmGetFileInformation.RunFileVersionCheck()
            ' After a silent check, the form is shown only when updates exist; otherwise it is
            ' closed without ever being shown.
            If frmGetFileInformation.UpdatesExist = True Then
                frmGetFileInformation.Show()
            Else
                frmGetFileInformation.Close()
            End If
        End If

    End Sub  'End of Main
End Module
