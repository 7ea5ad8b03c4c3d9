Option Strict Off
Option Explicit On

Partial Friend Class frmCodeCheckIn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AISC 360-10 check (cAISC2010) of a non-tubular member, LRFD or ASD, as RunAPILRFD does for
    ''' tubulars: the section goes to inches for the check and back to mm after it. With SI input
    ''' units the class returns its capacities in kN and kNm.
    ''' </summary>
    Private Sub RunAISC2005(ByRef i As Integer, ByVal DesignBasis As String, ByRef Pax_ As Double, ByRef Mx_ As Double, ByRef My_ As Double, ByRef Vy_ As Double)

        mCC = New cAISC2010
        Dim mCodeConvert As New cCodeUnitConvert

        Dim mSectionProperties As cSectionProperties

        With mCC

            .DesignBasis_LRFDorASD = DesignBasis
            .InputUnits = "SI"

            mSectionProperties = gcolMembers(i).Section
            mSectionProperties.ConvertUnits("mm_in")
            mSectionProperties.Units = "in"
            .Section = mSectionProperties
            .Lb = gcolMembers(i).Lb_units * mCodeConvert.mm_inch
            .Lcolx = gcolMembers(i).Lx_units * mCodeConvert.mm_inch
            .Lcoly = gcolMembers(i).Ly_units * mCodeConvert.mm_inch
            .Cb = gcolMembers(i).Cb
            .Cmx = gcolMembers(i).Cmx
            .Cmy = gcolMembers(i).Cmy
            .Fy = gcolMembers(i).Fy * mCodeConvert.MPa_ksi

            'Applied Actions
            .Paxial = Pax_ * mCodeConvert.kN_kip
            .Mxx = Math.Abs(Mx_) * mCodeConvert.kNm_kipin
            .Myy = Math.Abs(My_) * mCodeConvert.kNm_kipin
            .Vshear = Math.Abs(Vy_) * mCodeConvert.kN_kip

            'Check Member
            .Codecheck()

            mSectionProperties.ConvertUnits("in_mm")
            mSectionProperties.Units = "mm"

            'Results Assignment
            mCodeIR(1) = .ir1
            mCodeIR(2) = .ir2
            mCodeIR(3) = .ir3
            mCodeIR(4) = .ir4
            mCodeIR(5) = .ir5
            mCodeIR(10) = .ir10

        End With

    End Sub

    ''' <summary>
    ''' EN 1993-1-1 check (cEurocode3_2005) in N and mm, with the recommended partial factors and
    ''' imperfection factors. My is the major (in-plane) moment, Mz the minor, V the shear Vz.
    ''' </summary>
    Private Sub RunBSEN1993(ByRef i As Integer, ByRef Pax_ As Double, ByRef My_ As Double, ByRef Mz_ As Double, ByRef V_ As Double)

        mCC = New cEurocode3_2005

        With mCC

            .Section = gcolMembers(i).Section
            ' Channels are taken as welded and every other shape as rolled, as for BS 5950.
            If gcolMembers(i).Shape = Shape.Channel Then
                .Welded = True
            Else
                .Rolled = True
            End If

            .GammaM0 = 1.0
            .GammaM1 = 1.0
            .Neta = 1.2
            .aLT_a = 0.21
            .aLT_b = 0.34
            .aLT_c = 0.49
            .aLT_d = 0.76

            .Lb = gcolMembers(i).Lb_units
            .LcolY = gcolMembers(i).Lx_units
            .LcolZ = gcolMembers(i).Ly_units
            .LcolTorsion = gcolMembers(i).Lb_units

            .cMlt = gcolMembers(i).Cb
            .Cmy = gcolMembers(i).Cmy
            .Cmz = gcolMembers(i).cMz
            .C1LTB = gcolMembers(i).EC3_C1
            .kcLTB = 1
            .kLTB = gcolMembers(i).EC3_kLTB
            .Fy = gcolMembers(i).Fy

            ' kN and kNm to N and Nmm.
            .Pdaxial = Pax_ * 1000
            .MdMajor = Math.Abs(My_) * 1000000
            .MdMinor = Math.Abs(Mz_) * 1000000
            .VSd = Math.Abs(V_) * 1000

            'Check Member
            .CodeCheck()

            mCodeIR(1) = .ir1
            mCodeIR(2) = .ir2
            mCodeIR(3) = .ir3
            mCodeIR(4) = .ir4
            mCodeIR(5) = .ir5
            mCodeIR(6) = .ir6
            mCodeIR(7) = .ir7
            mCodeIR(8) = .ir8
            mCodeIR(9) = .IR9
            mCodeIR(21) = .ir21
            mCodeIR(22) = .ir22
            mCodeIR(23) = .ir23
            mCodeIR(66) = .ir6_17_Z
            mCodeIR(67) = .ir6_54

        End With

    End Sub

#Region "Menus"

    Private Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        mnuFile_Click(1)
    End Sub

    Private Sub mnuSummaryPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSummaryPrint.Click
        PrintCodeCheckResultsFile(0)
        PrintOutput(False)
    End Sub

    Private Sub mnuSummaryPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSummaryPrintPreview.Click
        PrintCodeCheckResultsFile(0)
        PrintOutput(True)
    End Sub

    Private Sub mnuFullPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFullPrint.Click
        PrintCodeCheckResultsFile(1)
        PrintOutput(False)
    End Sub

    Private Sub mnuFullPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFullPrintPreview.Click
        PrintCodeCheckResultsFile(1)
        PrintOutput(True)
    End Sub

    Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
        ShowHelpFile(Me, g2DHelpFile)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, g2DFrameAppName, g2DFrameVersion, g2DFrameVersionDate, g2DFrameAppAboutMessage, g2DRegisteredUser)
    End Sub

    Private Sub txtDefFy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDefFy.TextChanged
        If IsInitializing Then Exit Sub
        mDefaultFy = Val(txtDefFy.Text)
    End Sub

#End Region

End Class
