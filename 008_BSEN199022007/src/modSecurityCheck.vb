' Decides whether the program holds a licence, choosing one of three schemes by which files exist.
' SecurityCheck is the entry point. If a LicenceDB.txt file is present, CheckFloatingLicenceDB
' handles a floating licence. Otherwise, if LicenceData.txt is present, IsRegistered registers
' with a licence server. If neither file exists, the UserData_NET toolkit check runs. Each path
' reports its verdict through SecurityCheck's ByRef argument and leaves the user, days remaining,
' message and diagnostics in module fields that the read-only properties expose afterwards.
Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Path

Module modSecurityCheck
    ''' <summary>
    ''' Only IsRegistered creates this client, so Client stays Nothing unless the LicenceData.txt
    ''' path ran.
    ''' </summary>
    Private mClient As SecureOnCloudClient.SOCClient = Nothing
    '-----------------------------------------------------------------
    Private mLicenceDataFileName As String = "LicenceData.txt"
    Private mLicenceDB As String = "LicenceDB.txt"

    Private mLicenceType As String

    Private mRegistrationMessage As String
    Private mRegisteredUser As String
    Private mDaysRemaining As Integer
    Private mPathToEncryptedFile As String
    Private mRegUserID As String

    ''' <summary>
    ''' Diagnostic trail that grows with each call and ends each entry with a newline. Nothing in
    ''' this module clears it, so repeated SecurityCheck calls keep appending.
    ''' </summary>
    Private mLicenceDB_CalcDetails As String
    Private Sub AddCalcDetails(txt As String)
        mLicenceDB_CalcDetails &= txt & vbNewLine
    End Sub
    Public ReadOnly Property Client() As SecureOnCloudClient.SOCClient
        Get
            Client = mClient
        End Get
    End Property
    Public ReadOnly Property RegistrationMessage() As String
        Get
            RegistrationMessage = mRegistrationMessage
        End Get
    End Property

    Public ReadOnly Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
        End Get
    End Property
    Public ReadOnly Property DaysRemaining() As Integer
        Get
            DaysRemaining = mDaysRemaining
        End Get
    End Property
    Public ReadOnly Property LicenceDataFileName() As String
        Get
            LicenceDataFileName = mLicenceDataFileName
        End Get
    End Property
    Public ReadOnly Property LicenceType() As String
        Get
            LicenceType = mLicenceType
        End Get
    End Property
    Public ReadOnly Property PathToEncryptedFile() As String
        Get
            PathToEncryptedFile = mPathToEncryptedFile
        End Get
    End Property
    Public ReadOnly Property RegUserID() As String
        Get
            RegUserID = mRegUserID
        End Get
    End Property
    Public ReadOnly Property LicenceDB_CalcDetails() As String
        Get
            LicenceDB_CalcDetails = mLicenceDB_CalcDetails
        End Get
    End Property

    ''' <summary>
    ''' The file checks run in a fixed order. LicenceDB.txt takes precedence even when
    ''' LicenceData.txt also exists. The caller reads the outcome from ReturnValidTrueOrFalse, which
    ''' defaults to False.
    ''' </summary>
    Public Sub SecurityCheck(Optional ByRef ReturnValidTrueOrFalse As Boolean = False)
        Dim LicenceWasValidated As Boolean
        Dim LicenceWasIssued As Boolean
        AddCalcDetails("v1 includes UserData_NET.dll internal calculations")
        If System.IO.File.Exists(mLicenceDB) Then
            mLicenceType = "CLOUDNETWORK"
            AddCalcDetails("Have found " & mLicenceDB)
            ' The floating path sets the ByRef flag itself and returns at once, so the toolkit and
            ' server paths never run.
            CheckFloatingLicenceDB(ReturnValidTrueOrFalse)
            Exit Sub
        End If

        If System.IO.File.Exists(mLicenceDataFileName) Then
            ' No Try guards this call. A malformed LicenceData.txt throws inside IsRegistered
            ' before its own Try, so the exception reaches the caller of SecurityCheck.
            LicenceWasIssued = IsRegistered()
            If LicenceWasIssued Then
                ReturnValidTrueOrFalse = True
            Else
                ReturnValidTrueOrFalse = False
            End If
        Else
            mLicenceType = "TOOLKIT"
            Dim SC As New UserData_NET.SecurityCheck

            Try
                ' AppPath is set before DateIsValidated is read, so the toolkit check looks in the
                ' application's startup folder.
                SC.AppPath = Application.StartupPath
                mRegistrationMessage = "Using Toolkit security"
                LicenceWasValidated = SC.DateIsValidated
                If LicenceWasValidated Then
                    ReturnValidTrueOrFalse = True
                    mRegisteredUser = SC.RegisteredUser
                    mDaysRemaining = SC.DaysRemaining
                Else
                    ReturnValidTrueOrFalse = False
                End If
            Catch ex As Exception
                ReturnValidTrueOrFalse = False
                ' After showing the full exception, End terminates the whole application rather
                ' than returning False to the caller.
                MsgBox(ex.ToString, MsgBoxStyle.Critical)
                End
            End Try
        End If
    End Sub

    Private Function IsRegistered() As Boolean
        '    REM -----------------------------------------------------------------
        Dim sLine As Array, sTemp As String
        Dim sServerIP As String, bLicenced As Boolean
        Dim nServerPort As Integer
        Dim nReConnectTime As Integer    'In Seconds
        '    REM -----------------------------------------------------------------
        bLicenced = False
        IsRegistered = False
        Using Reader As StreamReader = New StreamReader(mLicenceDataFileName)
            'StreamReader.ReadToEnd() returns a String that contains 
            'all of the characters from the current location to the end of the stream
            sTemp = Reader.ReadToEnd()
        End Using

        ' The file must have at least three lines: server address, port and reconnect time. Each
        ' entry is trimmed, which strips stray line-break characters. For example, lines holding a
        ' host, 9001 and 30 give nServerPort 9001 and nReConnectTime 30. A missing or non-numeric
        ' entry throws here.
        sLine = sTemp.Split(vbCrLf)
        '    REM Server IP, Port and info passed from LicenseData.txt
        sServerIP = sLine(0).ToString.Trim
        nServerPort = Integer.Parse(sLine(1).ToString.Trim)
        nReConnectTime = Integer.Parse(sLine(2).ToString.Trim)

        For i = 0 To VB.UBound(sLine)
            Debug.Print(i.ToString & "   " & sLine(i).ToString.Trim)
        Next
        Debug.Print("sServerIP   " & sServerIP)
        Debug.Print("nServerPort  " & nServerPort)
        Debug.Print("reConnect time   " & nReConnectTime)
        Try
            '    REM -----------------------------------------------------------------
            mClient = New SecureOnCloudClient.SOCClient(sServerIP, nServerPort, nReConnectTime)

            ' Register decides the licence, while bConnected only selects which message is shown.
            ' User name and days remaining are copied from the client whatever the outcome.
            bLicenced = mClient.Register()

            IsRegistered = mClient.bConnected

            mRegisteredUser = mClient.ClientName
            mDaysRemaining = mClient.DaysRemaining

            ' A connection that did not obtain a licence is released before messages are shown.
            If bLicenced = False Then
                mClient.Unregister()
            End If

            ' Connected and licensed gives the success message. Connected but unlicensed with
            ' DaysRemaining 5 reports the licence limit, while DaysRemaining 0 reports expiry. Not
            ' connected gives the connection-failure message.
            If IsRegistered Then
                If bLicenced Then
                    mRegistrationMessage = "Activation Successful. Connected To License Manager."
                Else
                    If mClient.DaysRemaining > 0 Then
                        mRegistrationMessage = "Activation Unsuccessful. Maximum Number Of Licenses Reached."
                        MsgBox(mRegistrationMessage, MsgBoxStyle.Information)
                    Else
                        mRegistrationMessage = "Activation unsuccessful. Licence has expired"
                        MsgBox(mRegistrationMessage, MsgBoxStyle.Information)
                    End If
                End If

            Else
                mRegistrationMessage = "Activation Unsuccessful. Failed To connect. One possible reason is that port 9001 is blocked by your firewall."
                MsgBox(mRegistrationMessage, MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("Exception: " & ex.Message, "License Client",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Returns bLicenced rather than the connection flag, so a connected client without a
        ' licence yields False. It also yields False if an exception is raised before or inside
        ' Register.
        Return bLicenced
        '    REM -----------------------------------------------------------------
    End Function

    ''' <summary>
    ''' HaveLicence is set False on each early exit. Otherwise it takes cLicenceServer's verdict.
    ''' </summary>
    Private Sub CheckFloatingLicenceDB(ByRef HaveLicence As Object)    'set to Boolean if  have call licence OK arad in solidpoint mode
        Dim strError As String = "", strPathToEncryptedFile As String, strComputerName As String
        Dim strDecryptedString As String

        AddCalcDetails("In sub CheckFloatingLicenceDB ")
        strComputerName = Environment.MachineName.ToString
        AddCalcDetails("PC name = " & strComputerName)
        ' The toolkit supplies the registered user and user key before the encrypted file is
        ' located, and both are logged for diagnostics.
        Dim uk As New UserData_NET.SecurityCheck
        mRegisteredUser = uk.RegisteredUser
        mRegUserID = uk.UserKey

        AddCalcDetails("From UserData_NETdll, .RegisteredUser = " & mRegisteredUser)
        AddCalcDetails("From UserData_NETdll, .Userkey = " & mRegUserID)
        ' The path comes from LicenceDB.txt, and GetEncrytedFilePath returns an empty string if
        ' reading it fails.
        mPathToEncryptedFile = GetEncrytedFilePath()
        AddCalcDetails("Path to encryptedData.bin = " & mPathToEncryptedFile)
        If HasReadWriteAccess(mPathToEncryptedFile) Then
            ' A file that cannot be opened exclusively counts as in use by another machine, so the
            ' check stops without a licence.
            If IsFileOpen(mPathToEncryptedFile) Then
                HaveLicence = False
                strError = "A file is being used by others. Please try again shortly." & vbNewLine _
                    & "Unable to open " & mPathToEncryptedFile
                MsgBox(strError, MsgBoxStyle.Critical, "Cannot open file")
                Exit Sub
            End If
        Else
            strError = "You do not have read/write access to " & mPathToEncryptedFile & vbNewLine & "Contact IT to get access rights."
            MsgBox(strError, MsgBoxStyle.Critical, "File ERROR")
        End If

        Dim RunEncrypt As New LicenceVB_DLL.cRunEncryption

        RunEncrypt.FilePath = mPathToEncryptedFile
        RunEncrypt.FilePath = mPathToEncryptedFile
        Try
            ' Any failure to decrypt ends the check without a licence after showing the exception.
            strDecryptedString = RunEncrypt.RunDecrypt()
        Catch ex As Exception
            MsgBox("An error has occurred. Please try again shortly." & vbNewLine & ex.ToString,
                   MsgBoxStyle.Critical, "Unable to open and decrypt encryptedData.bin")
            HaveLicence = False
            Exit Sub
        End Try
        AddCalcDetails("In Security check. Decrypted string for passing the cLicenceServer  " & strDecryptedString)
        Dim ILicense As New LicenceVB_DLL.cLicenceServer
        AddCalcDetails("Dim l as new LicenceVB_DLL.cLicenceServer")
        ' All four inputs are assigned before GetLicence runs, and LicenceIsAvailable is read only
        ' after it.
        ILicense.PathToEncryptedFile = mPathToEncryptedFile
        ILicense.ComputerName = strComputerName
        ILicense.FileString = strDecryptedString
        ILicense.RegUserID_DLL = mRegUserID
        AddCalcDetails("calling l.GetLicence")
        ILicense.GetLicence()
        HaveLicence = ILicense.LicenceIsAvailable
        ' Days remaining are updated only when a licence is granted. Otherwise the field keeps its
        ' earlier value, which is zero if nothing set it.
        If HaveLicence Then mDaysRemaining = ILicense.DaysRemaining
        AddCalcDetails("Path = " & mPathToEncryptedFile)
        AddCalcDetails("Computer name = " & strComputerName)
        AddCalcDetails("decrypted string = " & strDecryptedString)
        AddCalcDetails("Have licence = " & HaveLicence)
        AddCalcDetails(ILicense.CalcDetails)
        AddCalcDetails(uk.DLLdetails)
    End Sub
    ''' <summary>
    ''' The whole of LicenceDB.txt, trimmed of surrounding whitespace, is taken as the path. Any
    ''' read error returns an empty string.
    ''' </summary>
    Public Function GetEncrytedFilePath() As String
        Try
            Dim sFullText As String
            Dim Path As String

            Using Reader As StreamReader = New StreamReader(mLicenceDB)
                sFullText = Reader.ReadToEnd()
            End Using
            Path = sFullText.Trim()
            GetEncrytedFilePath = Path
        Catch ex As Exception
            GetEncrytedFilePath = ""
        End Try
    End Function
    Private Function IsFileOpen(ByVal fname As String) As Boolean
        Try
            Dim fs As System.IO.FileStream
            ' Opening with FileShare.None fails with an IOException if any other handle is open,
            ' which is reported as True. A successful open falls through to the Boolean default,
            ' False. Other exception types propagate.
            fs = System.IO.File.Open(fname, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
            fs.Close()
            fs.Dispose()
            fs = Nothing
        Catch ex As IO.IOException
            Return True
        End Try
    End Function
    Public Function HasReadWriteAccess(ByVal filePath As String) As Boolean
        Try
            ' Opening for ReadWrite is the test itself, and the Using block closes the handle.
            ' Only UnauthorizedAccessException maps to False, so a missing file or bad path throws
            ' to the caller.
            Using (File.Open(filePath, FileMode.Open, FileAccess.ReadWrite))
                Return True
            End Using
        Catch ex As UnauthorizedAccessException
            Return False
        End Try
    End Function
End Module
