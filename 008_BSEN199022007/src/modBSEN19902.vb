' Starts the program by gating it on SecurityCheck, then passes registration and licence details
' to frmMain. A separate routine loads eight factors for frmMain from the registry section
' BSEN19902/NAD and writes a default back wherever a value reads as zero. Both routines store
' their results in frmMain's properties rather than returning them.
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars

Module modBSEN19902

    Public Sub Main()
        Dim OK As Boolean
        SecurityCheck(OK)

        ' End stops the whole process at once, so nothing below runs unless SecurityCheck left OK
        ' True.
        If OK = False Then End

        frmMain.RegisteredUser = RegisteredUser

        ' Client and the licence file name are passed on only when that file exists; otherwise
        ' neither property is set here.
        If System.IO.File.Exists(LicenceDataFileName) Then
            frmMain.Client = Client
            frmMain.LicenceDataFile = LicenceDataFileName
        End If

    End Sub


    Private Sub GetNADsettings_nu()

        'Get EC3 settings from the registry
        'if not present write defaults
        Dim Temp As Double
        With frmMain

            ' Val gives 0 for a missing key, for text not starting with a number, and for a stored
            ' 0. Each of these is replaced by the default, which is then saved: an absent GammaM0
            ' becomes 1 and is written as "1".
            Temp = Val(GetSetting("BSEN19902", "NAD", "GammaM0", ""))
            If Temp = 0 Then
                .GammaM0 = 1
                SaveSetting("BSEN19902", "NAD", "GammaM0", CStr(1))
            Else
                .GammaM0 = Temp
            End If


            Temp = Val(GetSetting("BSEN19902", "NAD", "GammaM1", ""))
            If Temp = 0 Then
                .GammaM1 = 1
                SaveSetting("BSEN19902", "NAD", "GammaM1", CStr(1))
            Else
                .GammaM1 = Temp
            End If


            Temp = Val(GetSetting("BSEN19902", "NAD", "GammaMj", ""))
            If Temp = 0 Then
                ' GammaMj's default is 1.05, not the 1 used for the other gamma factors and Neta.
                .GammaMj = 1.05
                SaveSetting("BSEN19902", "NAD", "GammaMj", "1.05")
            Else
                .GammaMj = Temp
            End If

            Temp = Val(GetSetting("BSEN19902", "NAD", "Neta", ""))
            If Temp = 0 Then
                .Neta = 1
                SaveSetting("BSEN19902", "NAD", "Neta", CStr(1))
            Else
                .Neta = Temp
            End If


            ' The four aLT defaults rise from 0.21 through 0.34 and 0.49 to 0.76, one for each of
            ' the keys a to d.
            Temp = Val(GetSetting("BSEN19902", "NAD", "aLT_a", ""))
            If Temp = 0 Then
                .aLT_a = 0.21
                SaveSetting("BSEN19902", "NAD", "aLT_a", "0.21")
            Else
                .aLT_a = Temp
            End If

            Temp = Val(GetSetting("BSEN19902", "NAD", "aLT_b", ""))
            If Temp = 0 Then
                .aLT_b = 0.34
                SaveSetting("BSEN19902", "NAD", "aLT_b", "0.34")
            Else
                .aLT_b = Temp
            End If

            Temp = Val(GetSetting("BSEN19902", "NAD", "aLT_c", ""))
            If Temp = 0 Then
                .aLT_c = 0.49
                SaveSetting("BSEN19902", "NAD", "aLT_c", "0.49")
            Else
                .aLT_c = Temp
            End If

            Temp = Val(GetSetting("BSEN19902", "NAD", "aLT_d", ""))
            If Temp = 0 Then
                .aLT_d = 0.76
                SaveSetting("BSEN19902", "NAD", "aLT_d", "0.76")
            Else
                .aLT_d = Temp
            End If


        End With
    End Sub
End Module
