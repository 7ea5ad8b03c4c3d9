Imports System.Net.NetworkInformation
''' <summary>
''' Holds the licence state for the library. CheckDateValidity picks one of three checks: an expiry
''' date held in mExpiryDate, an XOR-decoded licence file, or a trial period whose start day is kept
''' in the registry. Each check sets m_DateIsValidated and mDaysRemaining and adds lines to the
''' diagnostic log.
''' </summary>
Public Class SecurityCheck
    'this module allows a system date check.
    'If the expiry date is reached or the system date has been
    'set back, the licence is not validated.
    '
    '
    Dim mAppPath As String
    ''' <summary>
    ''' Holds the result of the last check. One of the CheckDateValidity* routines sets it, and the
    ''' computer-name or MAC check in CheckDateValidity can then turn a pass into a fail.
    ''' </summary>
    Dim m_DateIsValidated As Boolean
    Dim m_CheckFileExists As Boolean
    Dim mRegisteredUser As String
    ''' <summary>
    ''' Stays 0 until a check runs. DaysRemaining reads it without running a check, so callers
    ''' should read DateIsValidated first.
    ''' </summary>
    Dim mDaysRemaining As Integer = 0
    Dim mUserKey As String
    ''' <summary>
    ''' Diagnostic log filled by AddCalcdetails. It is never cleared, so each read of
    ''' DateIsValidated adds another full trace.
    ''' </summary>
    Dim mCalcDetails As String

    ''' <summary>
    ''' The local-date check runs only for values after 1 Jan 2000. The default DateTime (year 1)
    ''' falls through to the licence-file or trial check.
    ''' </summary>
    Private mExpiryDate As DateTime
    Private mNowDate As Date
    Private mIsDemo As Boolean
    ''' <summary>
    ''' Number of day units added to the stored trial start day in CheckDateValidityDemo.
    ''' </summary>
    Private mTrialPeriod As Int16 = 30

    ''' <summary>
    ''' Used from index 1; index 0 is left empty. If element 1 is the only entry and is empty, the
    ''' licence names no machines. In MAC mode it holds address strings instead of machine names.
    ''' </summary>
    Private mComputerNames() As String
    Private mComputerName As String

    Private mMACaddresses() As String
    Private mMACaddress As String

    Private mHaveLicenceFile As Boolean
    Private mLicenceFileName As String = "validNET"

    Private mHaveComputerNames As Boolean
    Private mComputerNamesString As String

    ''' <summary>
    ''' Set by CheckDateValidityLicence when the decoded licence text contains mUseMACaddressKey
    ''' anywhere.
    ''' </summary>
    Private mUseMACaddresses As Boolean = False
    Private mUseMACaddressKey As Char = "#"

    ''' <summary>
    ''' fncMACaddressExists fills this with NetworkInterface objects, but GetMacAddresses fills it
    ''' with strings. The listing loop in CheckDateValidity casts each item to NetworkInterface, so
    ''' it needs the collection as fncMACaddressExists left it.
    ''' </summary>
    Dim mcolMACaddresses As Collection

    Private Declare Ansi Function GetComputerName Lib "kernel32" Alias "GetComputerNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer

    ''' <summary>
    ''' Folder that holds the licence file; CheckDateValidityLicence joins it to the file name with
    ''' a backslash.
    ''' </summary>
    Public WriteOnly Property AppPath() As String
        Set(ByVal Value As String)
            mAppPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Each read resets the user, key and name arrays through GetRegisteredUser, then reruns the
    ''' whole check. A read can therefore show message boxes and write registry values.
    ''' </summary>
    Public ReadOnly Property DateIsValidated() As Boolean
        Get
            GetRegisteredUser()
            Call CheckDateValidity()
            Return m_DateIsValidated
        End Get
    End Property


    ''' <summary>
    ''' Also runs GetRegisteredUser, which resets mComputerNames and mMACaddresses to a single empty
    ''' entry.
    ''' </summary>
    Public ReadOnly Property RegisteredUser() As String
        Get
            GetRegisteredUser()
            Return mRegisteredUser
        End Get
    End Property


    ''' <summary>
    ''' Gives the value from the last check only. The unit is whole days for the local-date route
    ''' and the date-formula unit for the file and trial routes.
    ''' </summary>
    Public ReadOnly Property DaysRemaining() As Integer
        Get
            Return mDaysRemaining
        End Get
    End Property

    Public ReadOnly Property DLLdetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    Public ReadOnly Property UserKey() As String
        Get
            Return mUserKey
        End Get
    End Property


    ''' <summary>
    ''' Exactly one date check runs, in this order of priority: a local expiry date, then a licence
    ''' file, then the trial period. Only the licence-file route goes on to check this machine
    ''' against the licence.
    ''' </summary>
    Private Sub CheckDateValidity()

        Dim strmsg As String
        Dim ni As NetworkInterface
        AddCalcdetails("UserData_NET.dll internal properties")
        ' The existence test further down uses the bare file name, which resolves against the
        ' process's current folder. CheckDateValidityLicence reads the file under mAppPath.
        If Len(mAppPath) = 0 Then
            AddCalcdetails("cSecuritycheck, App path is in this dir = " & mAppPath)
        Else
            AddCalcdetails("cSecuritycheck, App path (to user file) = " & mAppPath)
        End If
        AddCalcdetails("Registered user is: " & mRegisteredUser)
        AddCalcdetails("User key is: " & mUserKey & vbCrLf)

        AddCalcdetails("In sub CheckDateValidity")
        'get-expiry day for a real copy of the program
        If mExpiryDate > #1/1/2000# Then
            'Have a local (in DLL) expiry date
            AddCalcdetails("Have found a local (in DLL) expiry date of : " & CType(mExpiryDate, String))
            ' This route sets m_DateIsValidated on its own; no machine check follows.
            CheckDateValidityLocalDate()
        ElseIf FileExists(mLicenceFileName) Then
            'Have found a licence file. Check it.
            mHaveLicenceFile = True
            ' mHaveLicenceFile must be set before this call, because CheckDateValidityLicence
            ' refuses to go on when it is False.
            AddCalcdetails("Have found a licence file. Calling checkDateValidity")
            CheckDateValidityLicence()
            ' The machine check runs only after the date check passed, so it can only turn a pass
            ' into a fail.
            If m_DateIsValidated Then
                ' Must come after CheckDateValidityLicence, which fills mComputerNamesString,
                ' mHaveComputerNames and mUseMACaddresses.
                GenerateComputerNames()
                ' An empty first entry means the licence carries no names, so any machine is
                ' accepted.
                If Len(mComputerNames(1)) = 0 Then
                    AddCalcdetails("Back in CheckDateValidity. No computer names/MAC addresses were found in licence file")
                Else
                    If mUseMACaddresses Then
                        AddCalcdetails("Back in CheckDateValidity. MAC addresses were found in licence file.")
                        AddCalcdetails("Check validity of MAC addresses.")
                        ' This call also rebuilds mcolMACaddresses, which the loop below lists in
                        ' the message.
                        If Not fncMACaddressExists() Then
                            strmsg = "MAC addresses on this PC:" & vbCrLf
                            For Each ni In mcolMACaddresses
                                strmsg = strmsg & Trim(ni.GetPhysicalAddress().ToString()) & vbCrLf
                            Next
                            strmsg = strmsg & "This computer is not licenced to run Toolkit."
                            AddCalcdetails("fncMACaddressExists = false")
                            AddCalcdetails(strmsg)
                            MsgBox(strmsg, MsgBoxStyle.Critical, "SECURITY CHECK ERROR")
                            m_DateIsValidated = False
                        End If
                    Else
                        AddCalcdetails("Back in CheckDateValidity. Computer names were found in licence file.")
                        If Not fncComputerNameExists() Then
                            strmsg = "This computer (name = " & mComputerName & ") is not licenced to run Toolkit."
                            AddCalcdetails("fncComputerNameExists = false")
                            AddCalcdetails(strmsg)
                            MsgBox(strmsg, MsgBoxStyle.Critical, "SECURITY CHECK ERROR")
                            m_DateIsValidated = False
                        End If
                    End If
                End If
            End If
            'get-expiry day for a Demo copy of the program
        Else
            ' With no local date and no licence file found, the trial period applies.
            mHaveLicenceFile = False
            AddCalcdetails("Have not found a licence file, checking for trial period")
            CheckDateValidityDemo(mTrialPeriod)
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the fixed user name from string pieces, sets the user key, and resets both name
    ''' arrays. It runs before every check, so names from an earlier licence read do not carry over.
    ''' </summary>
    Private Sub GetRegisteredUser()
        Dim sp As String = " "
        Dim ltd As String = "Ltd."
        Dim dt As String = "."
        Dim an As String = "&"
        Dim dsh As String = "-"

        Dim iss5, iss6, iss7, iss8 As String

        Dim an_d As String = " and "

        iss5 = "Blue"
        iss6 = "Harbour"
        iss7 = "Sys"
        iss8 = "tems"
        mRegisteredUser = iss5 & iss6 & iss7 & iss8
        ' This key must match the owner field decoded from the licence file in
        ' CheckDateValidityLicence.
        mUserKey = "DEM"
        ' ReDim (1) gives indices 0 and 1; only index 1 is used.
        ReDim mComputerNames(1)
        mComputerNames(1) = ""

        ReDim mMACaddresses(1)
        mMACaddresses(1) = ""
    End Sub

    ''' <summary>
    ''' Decodes the whole file with the seeded Rnd sequence, drops the first 12 characters and
    ''' splits the rest into 1-based entries. It reopens the file on its own and does not use
    ''' mComputerNamesString.
    ''' </summary>
    Private Sub GenerateComputerNames_nu()
        'Fills mComputerNames with the licenced computer names read from the licence file

        Dim LF As Int16
        Dim i, j As Int16
        Dim charstring As Int16
        Dim singlechar As Char
        Dim XorData As Int32 = 243769
        Dim CompNames As String = ""

        Dim lfilename As String
        Dim y As Single
        Dim array1() As String
        Dim randomint As Int16
        Dim ia() As Int32


        lfilename = mLicenceFileName
        ' An empty path leaves the bare file name, which resolves against the current folder.
        If Len(mAppPath) = 0 Then
        Else
            lfilename = mAppPath & "\" & lfilename
        End If

        If Not FileExists(lfilename) Then
            ReDim mComputerNames(1)
            mComputerNames(1) = ""
            Exit Sub
        End If

        ' Calling Rnd with a negative argument reseeds the generator, so later Rnd() calls give a
        ' repeatable sequence. Both file decoders use the same seed and take one value per byte in
        ' file order, so the order of reads must not change.
        y = VBMath.Rnd(-XorData)

        LF = FreeFile()
        FileOpen(LF, lfilename, OpenMode.Binary)


        'Read from Binary file temp
        If LOF(LF) <= 12 Then
            ' A file of 12 bytes or fewer holds only the header, so no names are recorded.
            ReDim mComputerNames(1)
            mComputerNames(1) = ""
        Else
            ' Binary-mode FileGet takes a 1-based record position, so j runs from 1 to the file
            ' length.
            For j = 1 To LOF(LF)
                FileGet(LF, singlechar, j)
                charstring = Asc(singlechar)
                ' Int(256 * Rnd()) gives a key value from 0 to 255 for each character.
                randomint = Int(256 * VBMath.Rnd())
                charstring = charstring Xor randomint
                singlechar = Chr(charstring)
                ' The first 12 decoded characters are the expiry and owner header, so they are
                ' decoded, which keeps the Rnd sequence in step, but not kept.
                If j <= 12 Then
                Else
                    CompNames = CompNames & singlechar
                End If
            Next j

            array1 = CompNames.Split(vbCrLf)
            ' Shifts the split entries up by one so that the list starts at index 1, like the rest
            ' of the class.
            ReDim mComputerNames(UBound(array1) + 1)
            For i = 0 To UBound(array1)
                mComputerNames(i + 1) = array1(i)
            Next
        End If

        ' FileClose takes an array of file numbers, so the single number is wrapped in one.
        ReDim ia(0 To 0)
        ia(0) = LF
        FileClose(ia)

    End Sub

    ''' <summary>
    ''' Turns the name block decoded by CheckDateValidityLicence into the 1-based mComputerNames
    ''' array and logs each entry as a MAC address or a computer name, according to
    ''' mUseMACaddresses.
    ''' </summary>
    Private Sub GenerateComputerNames()
        Dim namesarray() As String
        Dim i As Int16
        AddCalcdetails("In GenerateComputerName")
        If mHaveComputerNames Then
            AddCalcdetails("computer name string = " & mComputerNamesString)
            NamesArray = mComputerNamesString.Split(vbCrLf)
            ReDim mComputerNames(UBound(NamesArray) + 1)
            For i = 0 To UBound(NamesArray)
                mComputerNames(i + 1) = NamesArray(i)
                AddCalcdetails("NamesArray (" & i & ") =" & NamesArray(i))
                If mUseMACaddresses Then
                    AddCalcdetails("MAC address (" & (i + 1) & ") =" & mComputerNames(i + 1))
                Else
                    AddCalcdetails("computer name (" & (i + 1) & ") =" & mComputerNames(i + 1))
                End If
            Next
        Else
            ' A single empty entry marks "no restriction" for CheckDateValidity.
            ReDim mComputerNames(1)
            mComputerNames(1) = ""
            AddCalcdetails("No computer names/MAC addresses string found in licence file")
        End If

    End Sub

    ''' <summary>
    ''' Compares each licensed entry, trimmed and uppercased, with the uppercased machine name, so "
    ''' pc01 " in the licence matches machine PC01. It also stores the machine name in mComputerName
    ''' for the error message.
    ''' </summary>
    Private Function fncComputerNameExists() As Boolean

        Dim i As Int16
        fncComputerNameExists = False
        mComputerName = System.Environment.MachineName.ToString()
        Dim strComputername As String
        strComputername = mComputerName.ToUpper
        AddCalcdetails("In fncComputerNameExists")

        AddCalcdetails("Computer's name=" & mComputerName)


        ' Starts at 1 because index 0 is left empty.
        For i = 1 To UBound(mComputerNames)
            AddCalcdetails("Loop i =" & i & "Array(i) name, .Trim.ToUpper=" & mComputerNames(i).Trim.ToUpper)
            If mComputerNames(i).Trim.ToUpper = strComputername Then
                fncComputerNameExists = True
                AddCalcdetails("Loop i =" & i & "PC Name found")
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Collects this PC's adapter addresses, leaving out tunnel, loopback and PPP adapters, empty
    ''' addresses and one fixed address string. It then tests each licensed entry against every
    ''' adapter. PhysicalAddress.ToString gives hex digits without separators, so licence entries
    ''' must use that form: "001A2B3C4D5E" matches, "00-1A-2B-3C-4D-5E" does not.
    ''' </summary>
    Public Function fncMACaddressExists() As Boolean

        Dim i As Int16
        Dim ninterface As NetworkInterface
        Dim ninterfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        Dim x As NetworkInterface

        fncMACaddressExists = False

        AddCalcdetails("In fncMACaddressExists")


        ' The collection is rebuilt on each call, so it reflects the adapters present now.
        mcolMACaddresses = New Collection

        For Each ninterface In ninterfaces

            Select Case ninterface.NetworkInterfaceType
                Case NetworkInterfaceType.Tunnel  'ignore tunnels
                Case NetworkInterfaceType.Loopback 'ignore loop back = 24
                Case NetworkInterfaceType.Ppp
                Case Else
                    ' The address string is built again for each test and for the log line;
                    ' adapters with no address never enter the collection.
                    If ninterface.GetPhysicalAddress().ToString() <> String.Empty And ninterface.GetPhysicalAddress().ToString() <> "00000000000000E0" Then
                        mcolMACaddresses.Add(ninterface)
                        AddCalcdetails("PC adapter MACaddress collection.add  = " & Trim(ninterface.GetPhysicalAddress().ToString))
                    End If

            End Select

        Next
        For i = 1 To UBound(mComputerNames)
            AddCalcdetails("Loop i =" & i & " User's licenced MAC names array(i), .Trim.ToUpper=" & mComputerNames(i).Trim.ToUpper)
            For Each x In mcolMACaddresses
                AddCalcdetails("PC adapter MACaddress collection  = " & Trim(x.GetPhysicalAddress().ToString))
                ' Only the licence entry is uppercased. The adapter string is compared as ToString
                ' returns it.
                If mComputerNames(i).Trim.ToUpper = Trim(x.GetPhysicalAddress().ToString) Then
                    fncMACaddressExists = True
                    AddCalcdetails("Loop i =" & i & "PC MAC address found in adapter collection")
                    ' Exit For leaves only the inner loop, so the outer loop keeps going, but the
                    ' result stays True.
                    Exit For
                End If
            Next
        Next
    End Function


    ''' <summary>
    ''' Treats a date as day + month*30 + year*365 units. It flags a clock set back against the
    ''' last-used value in the registry, and fails when mExpiryDate is past or the clock was set
    ''' back. On a pass it stores today's value as the new last-used marker.
    ''' </summary>
    Private Sub CheckDateValidityLocalDate()
        Dim dt1 As Date
        mNowDate = Now()
        Dim txt As String
        Dim lu4 As Integer
        Dim DateDiff As Integer

        Dim retdate As Integer
        ' dt1 is never assigned, so its day part is that of the default Date, 1. Only the month
        ' and year come from Now. In March 2024 this gives 1 + 90 + 738760 = 738851.
        retdate = DatePart(DateInterval.Day, dt1) + (Month(Now()) * 30) + (Year(Now()) * 365)

        ' lu4 = retdate - 41791; this shifted value, not retdate, is what gets stored in and
        ' compared with the registry.
        DateDiff = -41791

        lu4 = retdate + DateDiff

        ' Retrieve the last used date from the registry
        Dim LastUsed As Integer
        ' If the key is missing, the default "EMPTY" goes through Val and gives 0, which the next
        ' test treats as a first run.
        LastUsed = Val(GetSetting("MSdata", "master", _
                                  "data", "EMPTY"))

        ' Check if the system date has been changed
        Dim SystemDateChanged As Boolean

        ' If the registry setting does not exist then the
        ' system date is taken as unchanged.
        If LastUsed = 0 Then
            SystemDateChanged = False
        Else
            ' Allows 20 units of slack. With a stored value of 1000, lu4 = 979 is flagged and lu4
            ' = 980 is not.
            SystemDateChanged = lu4 < LastUsed - 20
        End If

        ' OADate values count days, so the difference is in days with fractions. Int rounds down:
        ' 2.7 gives 2 and -0.5 gives -1.
        mDaysRemaining = Int(mExpiryDate.ToOADate - mNowDate.ToOADate)

        Dim dt_exp As Date = Date.Today
        dt_exp = dt_exp.AddDays(mDaysRemaining)


        AddCalcdetails("In CheckDateValidityLocalDate()")
        AddCalcdetails("NowDay (current PC) = " & retdate & "   " & mNowDate)

        AddCalcdetails("LastUsedDay (current PC) = " & LastUsed)
        AddCalcdetails("SystemDateChanged = " & SystemDateChanged)
        AddCalcdetails("mDaysRemaining = " & mDaysRemaining)
        AddCalcdetails("Expiry date   = " & dt_exp.ToString("dd-MMM-yyyy"))

        ' Both conditions are evaluated because Or does not short-circuit; either one fails the
        ' check.
        If mExpiryDate < mNowDate Or SystemDateChanged Then
            m_DateIsValidated = False
        Else
            m_DateIsValidated = True
            ' Writes the new last-used marker to two registry locations; only the second is read
            ' back by these routines.
            SaveSetting("EngineersToolkit", "temp", "lu", lu4)
            SaveSetting("MSdata", "master", "data", lu4)
            ' Leaving here on success skips the expiry message below.
            Exit Sub
        End If

        txt = "License has expired. " & _
        vbCrLf & vbCrLf
        txt = txt & "current date = " & Format(Now(), "dd-MMM-yyyy") & vbCrLf
        txt = txt & "expiry date = " & Format(mExpiryDate, "dd-MMM-yyyy")
        MsgBox(txt, MsgBoxStyle.Critical, "DLL")
        m_DateIsValidated = False

    End Sub

    ''' <summary>
    ''' Reads the licence file, decodes it with the seeded Rnd sequence and splits the text into
    ''' parts. A number runs up to the first '#' or '-'. An owner key starts right after that
    ''' marker. Names begin at the 13th character. The number less the seed gives the expiry day,
    ''' which is checked with the owner key against today, mUserKey and the last-used marker.
    ''' </summary>
    Private Sub CheckDateValidityLicence()
        Dim i As Int16
        Dim bytes() As Byte
        Dim XorData As Int32
        Dim outstring As String = ""
        Dim fname As String = ""
        Dim y As Single
        Dim decoded As String
        Dim keypos As Integer
        Dim dashpos As Integer
        Dim lu As Int32
        Dim expiryday As Integer
        Dim errorstring As String = ""
        Dim txt As String = ""
        Dim LastUsed As String = ""
        Dim retdate As Integer

        ' Unlike the local-date route, this uses today's day of the month. For 15 March 2024: 15 +
        ' 90 + 738760 = 738865.
        retdate = DatePart(DateInterval.Day, Now()) + (Month(Now()) * 30) + (Year(Now()) * 365)

        Dim DateDiff As Integer
        DateDiff = -41791

        lu = retdate + DateDiff

        ' Retrieve the last used date from the registry
        Dim lastusedday As Int32
        lastusedday = CInt(Val(GetSetting("MSdata", "master", _
                                  "data", "EMPTY")))

        ' Check if the system date has been changed
        Dim SystemDateChanged As Boolean

        ' If the registry setting does not exist then the
        ' system date is taken as unchanged.
        If lastusedday = 0 Then
            SystemDateChanged = False
        Else
            ' The same 20-unit slack: a stored value of 1000 flags lu = 979 but not 980.
            SystemDateChanged = lastusedday - 20 > lu
        End If

        AddCalcdetails("In CheckDateValidityLicence()")
        AddCalcdetails("Reading file")
        AddCalcdetails("NowDay (current PC) = " & retdate)
        AddCalcdetails("LastUsedDay (current PC) = " & lastusedday)


        '------------------------------------
        '---- Retrieve the expiry date
        '     from the binary file
        '------------------------------------
        XorData = 243769

        ' With an empty mAppPath the path starts with a backslash, which Windows resolves against
        ' the root of the current drive.
        fname = mAppPath & "\" & mLicenceFileName

        ' Relies on CheckDateValidity having set mHaveLicenceFile before the call.
        If Not mHaveLicenceFile Then
            MsgBox("Security error, License file not found.", MsgBoxStyle.Critical)
            m_DateIsValidated = False
            Exit Sub
        End If
        AddCalcdetails("licence file = " & fname)

        ' Same reseed as in GenerateComputerNames_nu, so both decoders use the same key sequence.
        y = VBMath.Rnd(-XorData)

        bytes = System.IO.File.ReadAllBytes(fname)
        For i = 0 To bytes.Length - 1
            ' Each byte takes the next Rnd value, so byte order and the number of Rnd calls made
            ' since the reseed decide the result.
            bytes(i) = bytes(i) Xor (256 * VBMath.Rnd())
            Debug.Print(".NETdecode  b(" & i & ") = " & bytes(i))
        Next
        ' ASCII decoding turns any decoded byte above 127 into '?'.
        decoded = System.Text.Encoding.ASCII.GetString(bytes)
        Debug.Print("s = " & decoded)

        ' InStr is 1-based and returns 0 when the character is absent. A '#' anywhere in the text
        ' selects MAC mode and becomes the marker in place of '-'.
        keypos = InStr(decoded, mUseMACaddressKey)
        dashpos = InStr(decoded, "-")
        If keypos = 0 Then
            i = dashpos
            mUseMACaddresses = False
        Else
            i = keypos
            mUseMACaddresses = True
        End If
        ' Example: with decoded "987654-ABC_...", the '-' is at 7, so i = 8. Mid gives "987654-A",
        ' and Val stops at the dash, giving 987654. Substring(7, 4) gives "ABC_".
        i = i + 1
        ' outstring is a String, so the number from Val is stored back as text, for example
        ' "987654".
        outstring = Val(Trim(Mid(decoded, 1, i)))
        LastUsed = decoded.Substring(i - 1, 4)
        ' The header is a fixed 12 characters. Substring(12) starts at the 13th character, and
        ' anything there is taken as the name block.
        i = 12
        If decoded.Length > i Then
            mHaveComputerNames = True
            mComputerNamesString = decoded.Substring(i, decoded.Length - i)
        Else
            mHaveComputerNames = False
        End If
        ' A trailing '_' pads a three-character owner key to four, so "ABC_" becomes "ABC".
        If LastUsed.Substring(3, 1) = "_" Then LastUsed = LastUsed.Substring(0, 3)

        AddCalcdetails("Licence file contents, string (Xor 0n licence file) = " & outstring)
        AddCalcdetails("Licence file contents, value (Xor 0n licence file) = " & Val(outstring))


        ' Retrieve the expiry day from the licence file contents
        expiryday = Val(outstring) - XorData


        ' Continuing the example: 987654 - 243769 = 743885 as the expiry day, less today's
        ' retdate, gives the remaining units.
        mDaysRemaining = expiryday - retdate
        Dim dt_exp As Date = Date.Today
        dt_exp = dt_exp.AddDays(mDaysRemaining)
        AddCalcdetails("Today's PC date   = " & Date.Today.ToString("dd-MMM-yyyy"))
        AddCalcdetails("ExpiryDay     = " & expiryday)
        AddCalcdetails("Expiry date   = " & dt_exp.ToString("dd-MMM-yyyy"))
        AddCalcdetails("DaysRemaining = " & mDaysRemaining)
        AddCalcdetails("DLL registered to (mUserkey) = " & mUserKey)
        AddCalcdetails("Licence file registered to (Userkeycontents) = " & LastUsed)

        ' Passes only if the expiry day lies from today up to 420 units ahead and no clock change
        ' was flagged. For retdate 738865, expiry days 738865 to 739285 pass.
        If retdate > expiryday Or retdate < expiryday - 420 Or SystemDateChanged Then
            m_DateIsValidated = False
            txt = "License has expired. " & _
                  vbCrLf & vbCrLf
            txt = txt & "current date = " & Date.Today.ToString("dd-MMM-yyyy") & vbCrLf
            txt = txt & "expiry date = " & dt_exp.ToString("dd-MMM-yyyy") & vbCrLf
            If SystemDateChanged Then
                txt = txt & "system date was changed."
            End If
            MsgBox(txt, MsgBoxStyle.Critical, "DLL")
        ElseIf LastUsed.Trim <> mUserKey.Trim Then
            m_DateIsValidated = False
            txt = "There is a conflict between the licence file and the registered user." & vbCrLf
            txt = txt & "The license file does not match the registered user." & vbCrLf & vbCrLf
            txt = txt & "License file owner is: " & LastUsed & vbCrLf
            txt = txt & "Registered user is: " & mRegisteredUser & "    key: " & mUserKey & vbCrLf

            MsgBox(txt, MsgBoxStyle.Critical, "DLL")
        Else
            m_DateIsValidated = True
            ' Stores today's shifted value as the new last-used marker; the registry keys are
            ' written only on a full pass.
            SaveSetting("EngineersToolkit", "temp", "lu", lu)
            SaveSetting("MSdata", "master", "data", lu)
        End If

    End Sub

    ''' <summary>
    ''' Reads at most the first 12 characters of a file with a different name. Characters before the
    ''' first '-' form the number, and later characters other than '-' form the owner key. It
    ''' records no names and sets no MAC mode.
    ''' </summary>
    Private Sub CheckDateValidityLicence_old()
        Dim LR As Int16
        Dim i As Int16
        Dim charstring As Int16
        Dim singlechar As Char
        Dim XorData As Int32
        Dim outstring As String = ""
        Dim txt2 As String = ""
        Dim y As Single
        Dim randomint As Int16
        Dim lu As Int32
        Dim endchar As Int16
        Dim ia() As Int32
        Dim expiryday As Integer
        Dim HaveHitdash As Boolean
        Dim txt As String = ""
        Dim LastUsed As String = ""
        Dim retdate As Integer
        Dim fname As String = ""

        retdate = DatePart(DateInterval.Day, Now()) + (Month(Now()) * 30) + (Year(Now()) * 365)

        Dim DateDiff As Integer
        DateDiff = -41791

        lu = retdate + DateDiff

        ' Retrieve the last used date from the registry
        Dim lastusedday As Int32
        lastusedday = CInt(Val(GetSetting("MSdata", "master", _
                                  "data", "EMPTY")))

        ' Check if the system date has been changed
        Dim SystemDateChanged As Boolean

        ' If the registry setting does not exist then the
        ' system date is taken as unchanged.
        If lastusedday = 0 Then
            SystemDateChanged = False
        Else
            SystemDateChanged = lastusedday - 20 > lu
        End If

        AddCalcdetails("In CheckDateValidityLicence()")
        AddCalcdetails("Reading file")
        AddCalcdetails("NowDay (current PC) = " & retdate)
        AddCalcdetails("LastUsedDay (current PC) = " & lastusedday)


        '------------------------------------
        '---- Retrieve the expiry date
        '     from the binary file
        '------------------------------------
        XorData = 243769

        fname = "validjbc"
        fname = mAppPath & "\" & fname


        If Not mHaveLicenceFile Then
            MsgBox("Security error, License file not found.", MsgBoxStyle.Critical)
            m_DateIsValidated = False
            Exit Sub
        End If
        AddCalcdetails("licence file = " & fname)

        y = VBMath.Rnd(-XorData)

        LR = FreeFile()
        Try
            ' An IOException while opening is caught and dropped, and reading then goes on with
            ' the same file number.
            FileOpen(LR, fname, OpenMode.Binary)
        Catch ex As System.IO.IOException
        End Try
        HaveHitdash = False
        txt2 = ""
        'Read from Binary file LR
        endchar = LOF(LR)
        ' Only the 12-character header is decoded; any longer file is cut off here.
        If endchar > 12 Then endchar = 12
        For i = 1 To endchar
            FileGet(LR, singlechar, i)
            charstring = Asc(singlechar)
            ' Int truncates, so each key value is an integer from 0 to 255.
            randomint = Int(256 * VBMath.Rnd())
            charstring = charstring Xor randomint
            singlechar = Chr(charstring)
            txt2 = txt2 & "i= " & i & "  singlechar= " & singlechar & "  charnum= " & charstring & vbCrLf
            txt2 = txt2 & "randomint= " & randomint & " charnum Xor randomint= " & charstring & "  singlechar now= " & singlechar & vbCrLf

            txt2 = txt2 & vbCrLf
            ' After the first dash, every later character except further dashes goes into the
            ' owner key.
            If singlechar = "-" Then HaveHitdash = True
            If Not HaveHitdash Then
                outstring = outstring & singlechar
            Else
                If singlechar <> "-" Then
                    LastUsed = LastUsed & singlechar
                End If

            End If
        Next i
        LastUsed = Trim(LastUsed)


        ReDim ia(0 To 0)
        ia(0) = LR
        FileClose(ia)

        AddCalcdetails("Licence file contents, string (Xor 0n licence file) = " & outstring)
        AddCalcdetails("Licence file contents, value (Xor 0n licence file) = " & Val(outstring))


        ' Retrieve the expiry day from the licence file contents
        expiryday = Val(outstring) - XorData


        mDaysRemaining = expiryday - retdate
        Dim dt_exp As Date = Date.Today
        dt_exp = dt_exp.AddDays(mDaysRemaining)
        AddCalcdetails("Today's PC date   = " & Date.Today.ToString("dd-MMM-yyyy"))
        AddCalcdetails("ExpiryDay     = " & expiryday)
        AddCalcdetails("Expiry date   = " & dt_exp.ToString("dd-MMM-yyyy"))
        AddCalcdetails("DaysRemaining = " & mDaysRemaining)
        AddCalcdetails("DLL registered to (mUserkey) = " & mUserKey)
        AddCalcdetails("Licence file registered to (Userkeycontents) = " & LastUsed)

        If retdate > expiryday Or retdate < expiryday - 420 Or SystemDateChanged Then
            m_DateIsValidated = False
            txt = "License has expired. " & _
                  vbCrLf & vbCrLf
            txt = txt & "current date = " & Date.Today.ToString("dd-MMM-yyyy") & vbCrLf
            txt = txt & "expiry date = " & dt_exp.ToString("dd-MMM-yyyy") & vbCrLf
            If SystemDateChanged Then
                txt = txt & "system date was changed."
            End If
            MsgBox(txt, MsgBoxStyle.Critical, "DLL")

        ElseIf LastUsed <> mUserKey Then
            m_DateIsValidated = False
            txt = "There is a conflict between the licence file and the registered user." & vbCrLf
            txt = txt & "The license file does not match the registered user." & vbCrLf & vbCrLf
            txt = txt & "License file owner is: " & LastUsed & vbCrLf
            txt = txt & "Registered user is: " & mRegisteredUser & "    key: " & mUserKey & vbCrLf

            MsgBox(txt, MsgBoxStyle.Critical, "DLL")
        Else
            m_DateIsValidated = True
            SaveSetting("EngineersToolkit", "temp", "lu", lu)
            SaveSetting("MSdata", "master", "data", lu)
        End If

    End Sub


    ''' <summary>
    ''' Keeps its own registry section. The first run stores the start day; each run then computes
    ''' remaining = start + TrialPeriod - today and fails once that goes below 0 or a clock change
    ''' is flagged.
    ''' </summary>
    Private Sub CheckDateValidityDemo(ByRef TrialPeriod As Int16)

        Dim retdate As Integer
        Dim d1 As Integer

        Dim LastUsed4 As Integer
        Dim lu4 As Integer
        Dim DateDiff As Integer


        retdate = DatePart(DateInterval.Day, Now()) + (Month(Now()) * 30) + (Year(Now()) * 365)

        DateDiff = -41791

        ' The last-used marker is stored in shifted units, unlike the start day below.
        lu4 = retdate + DateDiff

        ' Retrieve the last used date from the registry
        LastUsed4 = Val(GetSetting("MSdata", "masterNET", _
                                  "data", "EMPTY"))

        ' Check if the system date has been changed
        Dim SystemDateChanged4 As Boolean

        ' If the registry setting does not exist then the
        ' system date is taken as unchanged.
        If LastUsed4 = 0 Then
            SystemDateChanged4 = False
        Else
            ' The same 20-unit slack as the other routes, but read from this route's own registry
            ' section.
            SystemDateChanged4 = LastUsed4 - 20 > lu4
        End If

        ' Only the first time through is the start day determined.
        ' Subsequently it is read from the registry.
        Dim Temp As Integer = Val(GetSetting("MSdata", "masterNET", _
                                  "data0", "0"))

        ' If this is the first time the demo was used then set the start date
        ' in Temp.
        If Temp = 0 Then
            ' The start day is stored as the unshifted retdate, so it compares directly with later
            ' retdate values.
            Temp = retdate
            SaveSetting("MSdata", "masterNET", "data0", Temp)
        End If


        ' Example: start 738865, period 30, today 738880 gives 15 remaining. Today 738895 gives 0,
        ' which still passes, and 738896 gives -1, which expires.
        d1 = Temp + TrialPeriod
        mDaysRemaining = d1 - retdate

        Dim dt_exp As Date = Date.Today
        dt_exp = dt_exp.AddDays(mDaysRemaining)
        AddCalcdetails("In CheckDateValidityDemo()")
        AddCalcdetails("NowDay (current PC) = " & retdate & "     " & Date.Today.ToString("dd-MMM-yyyy"))
        AddCalcdetails("LastUsedDay (current PC) = " & LastUsed4)
        AddCalcdetails("Start day = " & Temp)
        AddCalcdetails("Days remaining = " & mDaysRemaining)
        AddCalcdetails("Expiry date   = " & dt_exp.ToString("dd-MMM-yyyy"))


        ' Zero remaining still passes; only negative values fail.
        If mDaysRemaining < 0 Or SystemDateChanged4 Then

            Dim txt As String
            txt = "Demonstration License has expired. " & _
            vbCrLf & vbCrLf
            MsgBox(txt, MsgBoxStyle.Critical, "DLL")
            m_DateIsValidated = False
        Else

            ' If all ok then write the system date to the registry
            ' and continue.
            SaveSetting("EngineersToolkit", "temp", "lu", lu4)
            ' Writes this run's shifted day back as the trial route's last-used marker.
            SaveSetting("MSdata", "masterNET", "data", lu4)

            m_DateIsValidated = True
        End If


    End Sub
    ''' <summary>
    ''' Returns the address of the first interface in the order the OS lists them, with no filter;
    ''' if there are no interfaces, indexing element 0 throws.
    ''' </summary>
    Public Function GetMACAddress_nu1() As String

        Dim ninterfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces
        Dim sPhysAddress As String
        sPhysAddress = ninterfaces(0).GetPhysicalAddress().ToString
        Return sPhysAddress
    End Function

    ''' <summary>
    ''' Lists every interface, loopback and tunnels included, one per line; an interface with no
    ''' address gives an empty line.
    ''' </summary>
    Public Function GetMACAddresses_nu() As String

        Dim i As Int16
        Dim ninterfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces

        GetMACAddresses_nu = ""

        For i = 0 To UBound(ninterfaces)
            GetMACAddresses_nu = GetMACAddresses_nu & Trim(ninterfaces(i).GetPhysicalAddress().ToString) & vbCrLf
        Next

    End Function


    ''' <summary>
    ''' Uses the same filter as fncMACaddressExists, but stores address strings instead of
    ''' NetworkInterface objects. Any exception is dropped, which can leave the collection partly
    ''' filled.
    ''' </summary>
    Private Sub GetMacAddresses()
        Try
            Dim ninterface As NetworkInterface
            Dim ninterfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
            Dim sPhysAddress As String = String.Empty


            mcolMACaddresses = New Collection

            For Each ninterface In ninterfaces

                Select Case ninterface.NetworkInterfaceType
                    Case NetworkInterfaceType.Tunnel, NetworkInterfaceType.Loopback
                    Case NetworkInterfaceType.Ppp
                    Case Else
                        If ninterface.GetPhysicalAddress().ToString() <> String.Empty And ninterface.GetPhysicalAddress().ToString() <> "00000000000000E0" Then
                            mcolMACaddresses.Add(ninterface.GetPhysicalAddress().ToString)
                        End If
                End Select

            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Adds one CRLF-ended line to the log that DLLdetails returns.
    ''' </summary>
    Private Sub AddCalcdetails(ByRef txt As String)
        mCalcDetails &= txt & vbCrLf
    End Sub

    ''' <summary>
    ''' The Boolean result becomes Int16, so True is -1 and False is 0. Callers use it in If tests,
    ''' where any nonzero value counts as true.
    ''' </summary>
    Private Function FileExists(ByVal sFileName As String) As Int16

        If System.IO.File.Exists(sFileName) Then
            Return True
        Else
            Return False
        End If

    End Function


End Class
