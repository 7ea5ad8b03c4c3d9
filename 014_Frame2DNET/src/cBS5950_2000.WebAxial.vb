' Checks a section's web under bending combined with axial force. fncAnnexH_3_4_1 handles
' compression and fncAnnexH_3_4_2 handles tension. Both read the shared mS, mEpsilon and mFy, so
' those must be set before either is called. Results are not returned; they are written to the
' shared fields mIR22 and mIR23 for the caller to read, and the strengths used are logged through
' AddCalcDetails. AddWarning and AddError queue text as cMessage objects.
Option Strict Off
Option Explicit On

Partial Friend Class cBS5950_2000

    Public Delegate Sub InputDataErrorEventHandler(ByRef Description As String)

    Private Function fncAnnexH_3_4_1(ByRef Mw As Object, ByRef Fcw As Object, ByRef rho As Object, ByRef clas As Object) As Object
        '''
        ''' H.3.4.1
        '''

        Dim dw As Object = mS.Depth - 2 * mS.Tflange
        ' Web slenderness is the clear depth between flanges over the web thickness. For example,
        ' depth 400 and flanges 20 give dw 360, and with tweb 10 that gives 36.
        Dim lmbda As Object = dw / mS.tweb
        Dim Mcw, Mpw, Pcw, Pw As Object
        Dim A, Ar2 As Object

        'UPGRADE_WARNING: Couldn't resolve default property of object clas. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If clas = 1 Or clas = 2 Then '   Classes 1 and 2
            ' For classes 1 and 2, the strengths scale by the square of limit over slenderness.
            ' With mEpsilon 1 and lmbda 36 the factor is (40/36)^2 ≈ 1.23, so Mcw is about 4.9
            ' times Mpw.
            Dim lmbdar As Object = 40 * mEpsilon
            Mcw = (lmbdar / lmbda) ^ 2 * mS.tweb * dw ^ 2 * mFy
            Mpw = 0.25 * mS.tweb * dw ^ 2 * mFy
            Pcw = (lmbdar / lmbda) ^ 2 * mS.tweb * dw * mFy
            Pw = mS.tweb * dw * mFy
            ' The moment term reduced by (1 - rho) plus the squared axial term, all over (1 -
            ' rho)^2. A rho of 1 makes the divisor zero.
            A = Mw * (1 - rho) / Mpw + (Fcw / Pw) ^ 2
            Ar2 = (1 - rho) ^ 2
            mIR22 = A / Ar2
            ' The second ratio uses the slenderness-reduced strengths instead of the plastic ones.
            A = (Mw / Mcw) ^ 2 + Fcw / Pcw
            Ar2 = (1 - rho) ^ 2
            mIR23 = A / Ar2
        Else   'Other classes
            Dim lmbdar As Object = 120 * mEpsilon
            Dim lmbdar2 As Object = 40 * mEpsilon
            ' Moment uses limit 120*mEpsilon with the elastic 1/6 factor, axial uses 40*mEpsilon,
            ' and both are linear in limit over slenderness.
            Mcw = lmbdar / lmbda * mS.tweb / 6 * dw ^ 2 * mFy
            Pcw = lmbdar2 / lmbda * mS.tweb * dw * mFy
            A = Mw * (1 - rho) / Mcw + Fcw / Pcw
            Ar2 = (1 - rho) ^ 2
            mIR22 = A / Ar2
            mIR23 = 0
        End If
        'H.3.4.1(50 - 52)
        Call AddCalcDetails("H.3.4.1")
        Call AddCalcDetails("Mcw= " & Format(Mcw, "0.0") & " " & "  Mpw = " & Format(Mpw, "0.0")) 'add the needed moment strengths
        Call AddCalcDetails("Pcw= " & Format(Pcw, "0.0") & " " & "  Pw = " & Format(Pw, "0.0")) 'add the needed moment strengths

    End Function

    Private Function fncAnnexH_3_4_2(ByRef Mw As Object, ByRef Ftw As Object, ByRef rho As Object, ByRef clas As Object) As Object
        ''''
        '''H.3.4.2
        ''''
        Dim htw As Object = mS.tweb
        Dim lmbda As Object = (mS.Depth - 2 * mS.Tflange) / htw
        Dim lmbdar, Mtw, Mpw, Ptw, Pw As Object
        Dim A, Ar2 As Object
        'UPGRADE_WARNING: Couldn't resolve default property of object clas. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If clas = 1 Or clas = 2 Then '  Classes 1 and 2
            lmbdar = 40 * mEpsilon
            Mtw = (lmbdar / lmbda) ^ 2 * htw * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
            Mpw = 0.25 * htw * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
            Ptw = (lmbdar / lmbda) ^ 2 * htw * (mS.Depth - 2 * mS.Tflange) * mFy
            Pw = htw * (mS.Depth - 2 * mS.Tflange) * mFy
            A = Mw * (1 - rho) / Mpw + (Ftw / Pw) ^ 2
            Ar2 = (1 - rho) ^ 2
            mIR22 = A / Ar2
            ' Tension lowers this ratio, the opposite sign to the compressive check.
            A = (Mw / Mtw) ^ 2 - Ftw / Ptw
            Ar2 = (1 - rho) ^ 2
            mIR23 = A / Ar2

        Else '   Other classes
            lmbdar = 120 * mEpsilon
            Mtw = lmbdar / lmbda * htw / 6 * (mS.Depth - 2 * mS.Tflange) ^ 2 * mFy
            Ptw = lmbdar / lmbda * htw * (mS.Depth - 2 * mS.Tflange) * mFy
            A = Mw / Mtw - Ftw / Ptw
            ' The divisor here is (1 - rho), not its square as in the compressive check.
            Ar2 = 1 - rho
            mIR22 = A / Ar2
            mIR23 = 0
        End If
        Call AddCalcDetails("H.3.4.2")
        Call AddCalcDetails("Mtw= " & Format(Mtw, "0.0") & " " & "  Mpw = " & Format(Mpw, "0.0")) 'add the needed moment strengths
        Call AddCalcDetails("Ptw= " & Format(Ptw, "0.0") & " " & "  Pw = " & Format(Pw, "0.0")) 'add the needed moment strengths
    End Function


    ''' <summary>
    ''' Each call adds one new cMessage to mcWarnings; AddError does the same for mcErrors.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)

        Dim Nwng As cMessage
        'UPGRADE_WARNING: Couldn't resolve default property of object cMessage(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Nwng = New cMessage
        Nwng.Message = wng
        mcWarnings.Add(Nwng)
    End Sub

    Private Sub AddError(ByRef e As String)

        Dim ne As cMessage
        'UPGRADE_WARNING: Couldn't resolve default property of object cMessage(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        ne = New cMessage
        ne.Message = e
        mcErrors.Add(ne)
    End Sub

End Class
