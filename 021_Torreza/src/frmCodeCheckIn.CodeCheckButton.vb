Imports VB = Microsoft.VisualBasic
Partial Friend Class frmCodeCheckIn
	Inherits System.Windows.Forms.Form
	'UPGRADE_NOTE: DefInt A-Z statement was removed. Variables were explicitly declared as type Short. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD9BC-5476-48FA-836B-3E4C20C1F20D"'
	Private Sub cmd_code_check_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_code_check.Click
		'Carries out a code check to the loadcase requested.
		'Requires the maximum forces in each member - gMaxSForce(  )
		
		Dim BigRatio As Single
		Dim F_i, J_i As Short
		Dim lCTI As Short
        Dim LoadsFlag As Boolean
        Dim Section As cSectionProperties
        Dim ans As String
        Dim cFile As String
        Dim nBs(10) As Short
        Dim cOutFile1, cOutFile2 As Short
        Dim NoCheck As Boolean

        '29/5/13
        Section = gcolMembers(1).Section
        ' Only the first member's section units are tested, so the model is taken to use one
        ' length unit throughout. The collection must hold at least one member or this index
        ' fails.
        If Section.Units = "mm" Then
            If optLunits_1.Checked = False Then
                ans = "You have set model length units as mm " & vbCrLf
                ans = ans & "but not selected mm for code check" & vbCrLf
                ans = ans & "in the 'Analysis Units' length option." & vbCrLf & vbCrLf
                ans = ans & " Check your Load and Length units."
                MsgBox(ans, MsgBoxStyle.Critical, "DATA CHECK")
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        LoadsFlag = False
        ' These are fixed names, so each run overwrites the previous reports in gs_SaveDir,
        ' because OpenMode.Output empties an existing file.
        mCodeCheckFull = "codefull.txt"
        mCodeCheckSumm1 = "codesum1.txt"
        mCodeCheckSumm2 = "codesum2.txt"

        '-----------------------------------------------------------------
        'Set up an output file for the calculations
        J_i = FreeFile()
        ' gs_SaveDir is joined directly to the file name, so it must end with a path separator.
        cFile = gs_SaveDir & mCodeCheckFull
        FileOpen(J_i, cFile, OpenMode.Output)

        ' FreeFile is called only after the previous FileOpen. Called earlier, it would return the
        ' same free number for two reports.
        cOutFile1 = FreeFile()
        cFile = gs_SaveDir & mCodeCheckSumm1
        FileOpen(cOutFile1, cFile, OpenMode.Output)

        cOutFile2 = FreeFile()
        cFile = gs_SaveDir & mCodeCheckSumm2
        FileOpen(cOutFile2, cFile, OpenMode.Output)

        Try
        PrintLine(J_i, SPC(7), "File : " & gs_StructureFile)
        PrintLine(J_i, SPC(7), DateTime_dd_mm_yyyy_hr_min() & "      Code check ver: " & m2DCodeCheckVersion)
        PrintLine(cOutFile1, "File : " & gs_StructureFile)
        PrintLine(cOutFile1, "Time " & DateTime_dd_mm_yyyy_hr_min() & "      Code check ver: " & m2DCodeCheckVersion)
        PrintLine(cOutFile2, "File : " & gs_StructureFile)
        PrintLine(cOutFile2, "Time " & DateTime_dd_mm_yyyy_hr_min() & "      Code check ver: " & m2DCodeCheckVersion)
        ' Print without a newline, so the code title printed in the Select below finishes this
        ' line. If mCodeToUse matches no case, the line runs on into the units text.
        Print(J_i, SPC(7), "Member code checks to : ")

        Print(cOutFile1, "Summary of member code checks to : ")

        Print(cOutFile2, "Summary of code checks at member sections to : ")

        ' The strings "APIWSD", "APILRFD", "BS5950" and "BSEN1993" must match in every Select on
        ' mCodeToUse in this routine. An unmatched value writes no title and runs no check,
        ' leaving every ratio at 0.
        Select Case mCodeToUse
            Case "APIWSD"
                PrintLine(J_i, SPC(7), mApiWSDtitle)
                PrintLine(J_i, SPC(7), "API allowable stress factor = " & CStr(mAllowSF))
                PrintLine(J_i, SPC(7), "Circular sections to API RP2A WSD (21st Ed) : 2001")
                PrintLine(J_i, SPC(7), "Non-circular sections to  AISC 360-10 (ASD)")
                PrintLine(cOutFile1, mApiWSDtitle)
                PrintLine(cOutFile1, "API allowable stress factor = " & CStr(mAllowSF))
                PrintLine(cOutFile1, "Non circular sections to   AISC 360-10 (ASD)")
                PrintLine(cOutFile2, mApiWSDtitle)
                PrintLine(cOutFile2, "API allowable stress factor = " & CStr(mAllowSF))
                PrintLine(cOutFile2, "Non circular sections to   AISC 360-10 (ASD)")
            Case "APILRFD"
                PrintLine(J_i, SPC(7), mApiLRFDtitle)
                PrintLine(J_i, SPC(7), "Circular sections to API RP 2A-LRFD : 1st Ed, 1993/2003")
                PrintLine(J_i, SPC(7), "Non-circular sections to  AISC 360-10 (LRFD)")
                PrintLine(cOutFile1, mApiLRFDtitle)
                PrintLine(cOutFile1, "Non circular sections to   AISC 360-10 (LRFD)")
                PrintLine(cOutFile2, mApiLRFDtitle)
                PrintLine(cOutFile2, "Non circular sections to   AISC 360-10 (LRFD)")
            Case "BS5950"
                PrintLine(J_i, SPC(7), mBS5950title)
                PrintLine(cOutFile1, mBS5950title)
                PrintLine(cOutFile2, mBS5950title)
            Case "BSEN1993"
                PrintLine(J_i, SPC(7), mBSEN1993title)
                PrintLine(cOutFile1, mBSEN1993title)
                PrintLine(cOutFile2, mBSEN1993title)
        End Select

        PrintLine(J_i, SPC(7), "Units are kN, m for loads and N/mm2 (MPa) for stress")
        PrintLine(cOutFile1, "Units are kN, m for loads and N/mm2 (MPa) for stress")

        PrintLine(cOutFile2, "Units are kN, m for loads and N/mm2 (MPa) for stress")


        If LoadsFlag = True Then
            PrintLine(cOutFile1, "Loads added to the analysis loads for code checking.")

            PrintLine(cOutFile1, "Member", TAB(10), "Axial", TAB(18), "Moment (out of plane of frame)")

            PrintLine(cOutFile2, "Loads added to the analysis loads for code checking.")

            PrintLine(cOutFile2, "Member", TAB(10), "Axial", TAB(18), "Moment (out of plane of frame)")

            For F_i = 1 To gcolMembers.Count
                If gcolMembers(F_i).OutPlaneAxial <> 0 _
                    Or gcolMembers(F_i).OutPlaneMoment <> 0 Then

                    PrintLine(cOutFile1, TAB(3), gcolMembers(F_i).Number, TAB(10), gcolMembers(F_i).OutPlaneAxial, TAB(18), gcolMembers(F_i).OutPlaneMoment)

                    PrintLine(cOutFile2, TAB(3), gcolMembers(F_i).Number, TAB(10), gcolMembers(F_i).OutPlaneAxial, TAB(18), gcolMembers(F_i).OutPlaneMoment)

                End If
            Next F_i
        End If
        '
        '29/5/13
        nBs(1) = 33
        ' Summary columns are 8 characters apart starting at 33: 33, 41, 49 ... up to nBs(9) = 33
        ' + 8*8 = 97. Header and data rows must use the same indices so that values sit under
        ' their titles.
        nBs(2) = nBs(1) + 8
        nBs(3) = nBs(2) + 8
        nBs(4) = nBs(3) + 8
        nBs(5) = nBs(4) + 8
        nBs(6) = nBs(5) + 8
        nBs(7) = nBs(6) + 8
        nBs(8) = nBs(7) + 8
        nBs(9) = nBs(8) + 8

        PrintLine(cOutFile1)

        ' Print leaves the line open, so the code-specific headers follow on the same line and
        ' PrintLine " UF" ends it. API headers stop at nBs(8), so UF lands at column 89 there and
        ' at column 97 for the British codes.
        Print(cOutFile1, TAB(3), "Memb.", TAB(13), "Description", TAB(nBs(1)), "Fy", TAB(nBs(2)))


        Select Case mCodeToUse
            Case "APIWSD", "APILRFD"

                Print(cOutFile1, " Lb", TAB(nBs(3)), " Lx", TAB(nBs(4)), " Ly", TAB(nBs(5)))

                Print(cOutFile1, " Cb", TAB(nBs(6)), " Cmx", TAB(nBs(7)), " Cmy", TAB(nBs(8)))

            Case "BS5950"

                Print(cOutFile1, " Lb", TAB(nBs(3)), " Lx", TAB(nBs(4)), " Ly", TAB(nBs(5)))

                Print(cOutFile1, " mLT", TAB(nBs(6)), " mx", TAB(nBs(7)), " my", TAB(nBs(8)), " myx", TAB(nBs(9)))

            Case "BSEN1993"

                ' The Eurocode order is Lb, Lx, Ly, matching the data row in the BSEN1993 branch
                ' below, so Lcr.y is Lx and Lcr.z is Ly, as the check takes them.
                Print(cOutFile1, "Lcr.LTB", TAB(nBs(3)), " Lcr.y", TAB(nBs(4)), " Lcr.z", TAB(nBs(5)))

                Print(cOutFile1, " CmLT", TAB(nBs(6)), " Cmy", TAB(nBs(7)), " Cmz", TAB(nBs(8)), " C1", TAB(nBs(9)))

        End Select

        PrintLine(cOutFile1, " UF")
        PrintLine(cOutFile1)

        ' ReDim without Preserve clears every ratio to zero, so skipped members keep 0. Rows are
        ' indexed from 1 to the member count, matching F_i.
        ReDim gMaxCodeIR(gcolMembers.Count, 7)

        ReDim mCodeIR(200)
        ' The parameters are loaded once, before the member loop that converts and checks each
        ' member's parameters.
        ReadParametersGrid()    '	from	 dw_parameters


        ' F_i is a Short, so the member count must stay below 32768.
        For F_i = 1 To gcolMembers.Count
            'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            ConvertParameterUnits(F_i)
            ' This loop only ever sets NoCheck to True, so CheckInputData must write it for every
            ' member. Otherwise one skipped member would also skip every later member.
            CheckInputData(F_i, NoCheck)

            'set NoCheck to true if the member is to be omitted
            'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If gcolMembers(F_i).NoCodeCheck = True Then
                ' A member flagged NoCodeCheck is treated the same as one with missing data.
                NoCheck = True
            End If
            PrintLine(J_i)	 'line space

            'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(F_i). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            PrintLine(J_i, SPC(6), "Member : " & gcolMembers(F_i).Number & ".   " & gcolMembers(F_i).ID & "     Fy = " & gcolMembers(F_i).Fy)

            'NOTE: the outputs to DW_MEMBER_LOAD are strings with the delimiter ":"
            'e.g. SREV_FY_Lb_Lx_Ly_Cb_Cmx_Cmy  for circular API
            'for noncircular sections  FIRST_Fy_Lb_Lx_Ly_Cb_Cmx_Cmy  with d added to Fy if fully effective
            'FIRST_FY_Lcr_b_Lcr_y_Cb_Cmy_Cmz_C1(BSEN1993)
            ' SREV_FY_Lb_Lx_Ly_Cb_Cmx_Cmy
            ' FY_mLT5950_mx_my_myx(BS5950)
            'where API are members of an allocatable (jacket) structure
            'SREV_FY_Lb_Lx_Ly_Cb_Cmx_Cmy_pa_pb_Fby_Fbz_WLT_Wzz  (skew API)

            'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(F_i).section.shape. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If gcolMembers(F_i).section.shape = "" Then
                'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(F_i). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                PrintLine(J_i, SPC(6), "Member : " & gcolMembers(F_i).Number & ".  Has no geometric properties. No code check was carried out")
            Else

                Select Case mCodeToUse
                    Case "APIWSD", "APILRFD"
                        ' Lengths and Cb are rounded to two places, while the moment factors print
                        ' as stored.
                        PrintLine(J_i, SPC(6), "Lb = " & Format(gcolMembers(F_i).Lb, "0.00") & "   Lx = " & Format(gcolMembers(F_i).Lx, "0.00") & "   Ly = " & Format(gcolMembers(F_i).Ly, "0.00"))
                        PrintLine(J_i, SPC(6), "Cb = " & Format(gcolMembers(F_i).Cb, "0.00") & "   Cmx = " & gcolMembers(F_i).Cmx & "   Cmy = " & gcolMembers(F_i).Cmy)

                    Case "BS5950"
                        PrintLine(J_i, SPC(6), "Lb = " & Format(gcolMembers(F_i).Lb, "0.00") & "   Lx = " & Format(gcolMembers(F_i).Lx, "0.00") & "   Ly = " & Format(gcolMembers(F_i).Ly, "0.00"))
                        PrintLine(J_i, SPC(6), "mLT = " & Format(gcolMembers(F_i).mLT5950, "0.00") & "   mx = " & gcolMembers(F_i).mx5950 & "   my = " & gcolMembers(F_i).my5950 & "   myx = " & gcolMembers(F_i).myx5950)

                    Case "BSEN1993"
                        ' For Eurocode 3 the Lb, Lx, Ly and Cb fields are reported as Lcr.LTB,
                        ' Lcr.y, Lcr.z and CmLT.
                        PrintLine(J_i, SPC(6), "Lcr.LTB = " & Format(gcolMembers(F_i).Lb, "0.00") & "   Lcr.y = " & Format(gcolMembers(F_i).Lx, "0.00") & "   Lcr.z = " & Format(gcolMembers(F_i).Ly, "0.00"))
                        PrintLine(J_i, SPC(6), "CmLT = " & Format(gcolMembers(F_i).Cb, "0.00") & "   Cmy = " & gcolMembers(F_i).Cmy & "   Cmz = " & gcolMembers(F_i).cMz & "  C1 = " & gcolMembers(F_i).EC3_C1)

                End Select


                PrintLine(J_i)
                PrintLine(cOutFile2)

                'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(F_i).Lb. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(F_i).Lx. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(F_i).Ly. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                PrintLine(cOutFile2, SPC(6), "Member : " & gcolMembers(F_i).Number & ".   " & gcolMembers(F_i).ID & "   Lb = " & Format(gcolMembers(F_i).Lb, "0.00") & "   Lx = " & Format(gcolMembers(F_i).Lx, "0.00") & "   Ly = " & Format(gcolMembers(F_i).Ly, "0.00"))

                ' This test sits inside the branch for members with a shape. A member without
                ' geometry gets no summary row at all, while one with missing data gets a
                ' "missing" row.
                If NoCheck = True Then
                    ' TAB() with no argument moves to the next print zone.
                    PrintLine(cOutFile1, SPC(6), TAB(), "Member input data missing")

                    PrintLine(cOutFile2, SPC(6), TAB(), "Member input data missing")
                    ' Jumping to NextFmem rather than to Next keeps the unit restore below running
                    ' for skipped members too.
                    GoTo NextFmem
                End If

                Select Case mCodeToUse
                    Case "APIWSD"
                        code_AISC_WSD(J_i, F_i)
                    Case "APILRFD"
                        code_AISC_LRFD(J_i, F_i)
                    Case "BS5950"
                        code_BS5950(J_i, F_i)
                    Case "BSEN1993"
                        code_BSEN1993(J_i, F_i)
                End Select
                '
                BigRatio = 0

                ' Only the first three of the seven ratio columns decide the summary value.
                ' BigRatio starts at 0, so zero or negative ratios print as 0.00.
                For lCTI = 1 To 3
                    'UPGRADE_WARNING: Couldn't resolve default property of object gMaxCodeIR(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If gMaxCodeIR(F_i, lCTI) > BigRatio Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object gMaxCodeIR(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        BigRatio = gMaxCodeIR(F_i, lCTI)
                    End If
                Next lCTI
                'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Print(cOutFile1, TAB(3), gcolMembers(F_i).Number, TAB(10), LTrim(RTrim(gcolMembers(F_i).ID)), TAB(nBs(1)))
                'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers(F_i).Fy. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Print(cOutFile1, gcolMembers(F_i).Fy, TAB(nBs(2)))
                'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Lb. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Print(cOutFile1, Format(gcolMembers(F_i).Lb, "0.00"), TAB(nBs(3)))

                Select Case mCodeToUse
                    Case "APIWSD", "APILRFD"

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Lx. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).Lx, "0.00"), TAB(nBs(4)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Ly. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).Ly, "0.00"), TAB(nBs(5)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Cb. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).Cb, "0.00"), TAB(nBs(6)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Cmx. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, gcolMembers(F_i).Cmx, TAB(nBs(7)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Cmy. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, gcolMembers(F_i).Cmy, TAB(nBs(8)))


                    Case "BS5950"
                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Lx. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).Lx, "0.00"), TAB(nBs(4)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Ly. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).Ly, "0.00"), TAB(nBs(5)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().mLT5950. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).mLT5950, "0.00"), TAB(nBs(6)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().mx5950. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, gcolMembers(F_i).mx5950, TAB(nBs(7)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().my5950. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, gcolMembers(F_i).my5950, TAB(nBs(8)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().myx5950. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, gcolMembers(F_i).myx5950, TAB(nBs(9)))


                    Case "BSEN1993"
                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Lx. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).Lx, "0.00"), TAB(nBs(4)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Ly. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).Ly, "0.00"), TAB(nBs(5)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Cb. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, Format(gcolMembers(F_i).Cb, "0.00"), TAB(nBs(6)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Cmy. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, gcolMembers(F_i).Cmy, TAB(nBs(7)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().cMz. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, gcolMembers(F_i).cMz, TAB(nBs(8)))

                        'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().EC3_C1. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Print(cOutFile1, gcolMembers(F_i).EC3_C1, TAB(nBs(9)))

                End Select

                ' Only ratios strictly above 1.0 are flagged. For example, 1.004 prints as "1.00
                ' x", while exactly 1.0 prints as "1.00" with no flag.
                If BigRatio > 1.0 Then
                    PrintLine(cOutFile1, Format(BigRatio, "0.00") & " x")


                Else
                    PrintLine(cOutFile1, Format(BigRatio, "0.00"))
                End If

            End If		 '	no	Lb	data
NextFmem:
            ' This runs for every member, including skipped ones and those without a shape. So
            ' when this option is chosen, each section ends the run with Units set to "m".
            If optLunits_0.Checked = True Then
                'change the member section units back to mm or cm
                'UPGRADE_WARNING: Couldn't resolve default property of object gcolMembers().Section. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Section = gcolMembers(F_i).Section
                Section.ConvertUnits("mm_m")
                Section.Units = "m"
            End If

        Next F_i

        Finally
        ' All three reports stay open across the whole member loop and are closed together here.
        FileClose(J_i)	'Close the code check output file

        FileClose(cOutFile1)
        FileClose(cOutFile2)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Me.Cursor = Cursors.Default
        End Try

        ' The plot and results menu are enabled only after the reports are closed, so they open
        ' complete files.
        cmd_View_plot.Enabled = True
        mnuResultsFilesM.Enabled = True
        cmd_View_plot.Enabled = True
    End Sub
End Class
