' Runs a structural code check for a single angle section from this form, with all calculations
' done in inches, kips and ksi. A fixed-width section file fills the section list. RecalculateAll
' drives each check in a fixed order: build the section, choose Fy, validate, run the check
' object, convert the section for display, build the property text, then show the ratios.
' SetScreenForUnits sets the mcv factors that PerformCodeCheck multiplies into the typed inputs
' and SetFy divides out, so it must run whenever the units change. PerformCodeCheck fills the
' shared mIR array of interaction ratios, and DisplayResults reads it by fixed index.
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class frmAISC_360_angle
    Inherits System.Windows.Forms.Form

#Region "Variables"

    'Database file of sections

    'form control

#End Region

#Region "Section Database"
    ''' <summary>
    ''' Reads the file in two passes: the first counts the lines that are not comments so the arrays
    ''' can be sized, and the second parses those same lines. For example, 3 lines starting with "*"
    ''' and 5 other lines give a count of 5, reduced to an upper bound of 4, so indices 0 to 4 hold
    ''' all five entries.
    ''' </summary>
    Private Sub Read_Input_File_NU(ByRef fname As String, ByRef FileError As Boolean)
        Dim fil As Short
        fil = FreeFile()
        FileOpen(fil, fname, OpenMode.Input)

        Dim ctr As Short
        Dim nRecords As Short = 0
        ' Errors are ignored during the counting pass, so the count only decides how large the
        ' arrays are.
        On Error Resume Next
        Dim line As String
        Do While Not EOF(fil)
1:          line = LineInput(fil)
            ' Only a "*" in column 1 marks a comment, so a blank line is still counted as a
            ' record.
            If Mid$(line, 1, 1) = "*" Then Continue Do
            nRecords = nRecords + 1
        Loop
        On Error GoTo 0
        nRecords = nRecords - 1 'for header line
        ReDim mSectID(nRecords)
        ' Only columns 2 to 14 of each row are filled below.
        ReDim mProp(nRecords, 14)
        FileClose(fil)

        ' Reopening the same file number starts the read again from the first line.
        FileOpen(fil, fname, OpenMode.Input)
        On Error GoTo ReadFailed
        ctr = 0
        Do
2:          line = LineInput(fil)
            ' This pass must skip exactly the lines the first pass skipped, or ctr would run past
            ' the bounds set above.
            If Mid$(line, 1, 1) = "*" Then Continue Do
            ' The record layout is fixed-column: the ID is in columns 1 to 16, and each number
            ' sits at a fixed start and width. Val reads the leading digits of a field and gives 0
            ' for a blank field.
            mSectID(ctr) = Mid$(line, 1, 16)
            mProp(ctr, 2) = Val(Mid(line, 17, 06)) 'D inches
            mProp(ctr, 3) = Val(Mid(line, 23, 06)) 'B inches
            mProp(ctr, 4) = Val(Mid(line, 29, 05))
            mProp(ctr, 5) = Val(Mid(line, 34, 05))
            mProp(ctr, 6) = Val(Mid(line, 39, 05))
            mProp(ctr, 7) = Val(Mid(line, 44, 07))
            mProp(ctr, 8) = Val(Mid(line, 51, 07))
            mProp(ctr, 9) = Val(Mid(line, 58, 06))
            mProp(ctr, 10) = Val(Mid(line, 64, 06))
            mProp(ctr, 11) = Val(Mid(line, 70, 06))
            mProp(ctr, 12) = Val(Mid(line, 76, 07))
            mProp(ctr, 13) = Val(Mid(line, 83, 07))
            mProp(ctr, 14) = Val(Mid(line, 90, 07))
            ctr = ctr + 1
        Loop While Not EOF(fil)
        FileClose(fil)
        On Error GoTo 0

        ' Each list index equals the array index, so a selected item maps straight back to its row
        ' in mSectID and mProp.
        lstSections.Items.Clear()
        For ctr = 0 To nRecords
            lstSections.Items.Insert(ctr, mSectID(ctr))
        Next ctr
        lstSections.SelectedIndex = 0
        ' Calls the selection handler directly so the first entry's state is loaded before the
        ' initial recalculation.
        lstSections_SelectedIndexChanged(lstSections, New System.EventArgs())
        lblSection.Text = mSectID(0)
        RecalculateAll()
        Exit Sub
ReadFailed:
        ' Captures the pending error first, so the file can be closed and the original exception
        ' still reaches the caller.
        Dim readError As Exception = Err.GetException()
        FileClose(fil)
        Throw readError
    End Sub
#End Region

#Region "Recalculate"
    ''' <summary>
    ''' Relabels the inputs for the current unit system and sets the conversion factors. A units
    ''' value other than US or UK leaves both the labels and the factors unchanged.
    ''' </summary>
    Private Sub SetScreenForUnits()

        Dim uc As New cCodeUnitConvert
        ' This match ignores case, while RecalculateAll and GetSectionProperties compare mUnits
        ' exactly.
        Select Case UCase(mUnits)
            Case "US"
                lblSetFy.Text = "Specify Fy yourself      (ksi)"
                ' E5 case "c" takes two effective lengths, so the second input is shown only for
                ' that case.
                If mE5_case = "c" Then
                    lblE5_L2.Visible = True
                    txtE5_L2.Visible = True
                    lblE5_L1.Text = "K.Lw  (in)"
                    lblE5_L2.Text = "K.Lz  (in)"
                Else
                    lblE5_L2.Visible = False
                    txtE5_L2.Visible = False
                    lblE5_L1.Text = "L  (in)"
                End If
                lblF10_L.Text = "Unbraced L (in)"
                lblGen_0.Text = "Axial load     Pr          (kip)     compression is +ve"
                lblGen_1.Text = "Moment x-x     Mrx    (kip-in)"
                lblGen_2.Text = "Moment y-y     Mry    (kip-in)"
                lblGen_3.Text = "Fx (on short leg)  Frx  (kip)"
                lblGen_4.Text = "Fy (on long leg)   Fry  (kip)"

                lblAngle_0.Text = "D (>=B) (in)"
                lblAngle_1.Text = "B (<=D) (in)"
                lblAngle_2.Text = "T         (in)"

                ' Factors of 1 mean PerformCodeCheck passes US inputs through unchanged.
                mcvL = 1.0
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1

            Case "UK"
                lblSetFy.Text = "Specify Fy yourself      (MPa)"
                If mE5_case = "c" Then
                    lblE5_L2.Visible = True
                    txtE5_L2.Visible = True
                    lblE5_L1.Text = "K.Lw  (mm)"
                    lblE5_L2.Text = "K.Lz  (mm)"
                Else
                    lblE5_L2.Visible = False
                    txtE5_L2.Visible = False
                    lblE5_L1.Text = "L  (mm)"
                End If
                lblF10_L.Text = "Unbraced L (mm)"
                lblGen_0.Text = "Axial load     Pr          (kN)     compression is +ve"
                lblGen_1.Text = "Moment x-x     Mrx    (kN-m)"
                lblGen_2.Text = "Moment y-y     Mry    (kN-m)"
                lblGen_3.Text = "Fx (on short leg)  Frx  (kN)"
                lblGen_4.Text = "Fy (on long leg)   Fry  (kN)"

                lblAngle_0.Text = "D (>=B) (mm)"
                lblAngle_1.Text = "B (<=D) (mm)"
                lblAngle_2.Text = "T         (mm)"

                mcvL = uc.mm_inch
                mcvA = uc.mm2_inch2
                mcvP = uc.kN_kip
                mcvF = uc.MPa_ksi
                mcvM = uc.kNm_kipin

        End Select

    End Sub

    ''' <summary>
    ''' Any failed check stops the chain before PerformCodeCheck, so the previous results stay on
    ''' screen and only the error message changes.
    ''' </summary>
    Private Sub RecalculateAll()

        ' Skipped while the form is being built or loaded, when control change events fire before
        ' the state is complete.
        If IsInitializing Then Exit Sub
        If mLoadingTheForm Then Exit Sub

        cmdViewCalcs.Enabled = True
        DisplayError("CLEAR")
        If mIsUserSection Then
            ' Val of an empty box is 0, so a blank dimension trips this check.
            If Val(txtUserData_0.Text) = 0 Or Val(txtUserData_1.Text) = 0 Or Val(txtUserData_2.Text) = 0 Then
                DisplayError("Dimensions missing")
                Beep()
                Exit Sub
            End If
            If Val(txtUserData_0.Text) < Val(txtUserData_1.Text) Then
                DisplayError("D < B")
                Beep()
                Exit Sub
            End If
        End If

        CreateSection()

        ' Must follow CreateSection, because SetFy reads the thickness of the new section.
        If mIsUserFy = False Then SetFy()
        lblShowFy.Text = mFy.ToString("0.0")

        ' Runs after Fy is set, because the first check rejects an Fy of zero or less.
        If DataCheckOK() = False Then Exit Sub

        PerformCodeCheck()

        ' The section is converted to mm only after the check has run in inches, so the property
        ' text that follows shows metric values.
        Select Case mUnits
            Case "US"
                'no conversion
            Case "UK"
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"

        End Select

        GetSectionProperties()

        DisplayResults()
    End Sub

    ''' <summary>
    ''' Hides every result label, so DisplayResults can show only the ones that apply to the chosen
    ''' axis method.
    ''' </summary>
    Private Sub ClearDisplay()

        lblGeneral_12.Visible = False

        lblShear1.Visible = False
        lblShear2.Visible = False
        lblResults_Fvx.Visible = False
        lblResults_Fvy.Visible = False
        lblPassFail_Fvx.Visible = False
        lblPassFail_Fvy.Visible = False

        lblChapter_H.Visible = False
        lblChapter_H_1.Visible = False
        lblOut_12.Visible = False
        lblOut_13.Visible = False
        lblOut_14.Visible = False
        lblOut_15.Visible = False
        lblOut_16.Visible = False
        lblOut_17.Visible = False
        lblOut_18.Visible = False
        lblPassFail_11.Visible = False
        lblChapter_H_2.Visible = False
        lblOut_20.Visible = False
        lblOut_21.Visible = False
        lblOut_22.Visible = False
        lblOut_23.Visible = False
        lblOut_24.Visible = False
        lblOut_25.Visible = False
        lblOut_26.Visible = False
        lblPassFail_12.Visible = False
        lblChapter_H_3.Visible = False
        lblOut_32.Visible = False
        lblOut_33.Visible = False
        lblOut_34.Visible = False
        lblOut_35.Visible = False
        lblOut_36.Visible = False
        lblOut_37.Visible = False
        lblOut_38.Visible = False
        lblPassFail_13.Visible = False

    End Sub

    ''' <summary>
    ''' Reads mIR by fixed index: 10 and 11 are the shear ratios and 1 is the axial ratio. Indices 2
    ''' and 3 are the geometric-axis moment ratios, and the pairs 12/13, 22/23 and 32/33 are the
    ''' principal-axis moment ratios at three points.
    ''' </summary>
    Private Sub DisplayResults()

        ClearDisplay()

        lblResults_Fvx.Text = mIR(10).ToString("0.00")
        lblResults_Fvy.Text = mIR(11).ToString("0.00")
        DisplayPassFail(lblPassFail_Fvx, mIR(10))
        DisplayPassFail(lblPassFail_Fvy, mIR(11))

        lblGeneral_12.Visible = True

        lblShear1.Visible = True
        lblShear2.Visible = True
        lblResults_Fvx.Visible = True
        lblResults_Fvy.Visible = True
        lblPassFail_Fvx.Visible = True
        lblPassFail_Fvy.Visible = True

        lblChapter_H.Visible = True
        lblChapter_H_1.Visible = True
        lblOut_12.Visible = True
        lblOut_13.Visible = True
        lblOut_14.Visible = True
        lblOut_15.Visible = True
        lblOut_16.Visible = True
        lblOut_17.Visible = True
        lblOut_18.Visible = True
        lblPassFail_11.Visible = True

        If mUseGeometricAxesF10 Then
            lblChapter_H.Text = "Chapter H1. geometric axes are used in F10"
            ' Only the equation label depends on mIR(1): 0.25 shows H1-1a and 0.15 shows H1-1b.
            ' The total shown is always the plain sum of the three ratios.
            If mIR(1) >= 0.2 Then
                lblChapter_H_1.Text = "(H1-1a)"
            Else
                lblChapter_H_1.Text = "(H1-1b)"
            End If
            Dim ir As Double = mIR(1) + mIR(2) + mIR(3)
            lblOut_12.Text = mIR(1).ToString("0.00")
            lblOut_14.Text = mIR(2).ToString("0.00")
            lblOut_16.Text = mIR(3).ToString("0.00")
            lblOut_18.Text = ir.ToString("0.00")
            DisplayPassFail(lblPassFail_11, ir)

        Else
            lblChapter_H.Text = "Chapter H2. principal axes are used in F10 (H2-1)"

            lblChapter_H_1.Text = "At 1"
            lblChapter_H_2.Text = "At 2"
            lblChapter_H_3.Text = "At 3"
            ' Each point is summed and judged on its own, using the absolute value. For example,
            ' 0.30 + 0.50 + (-1.00) gives 0.20, which shows as a pass.
            Dim ir As Double = Math.Abs(mIR(1) + mIR(12) + mIR(13))
            lblOut_12.Text = mIR(1).ToString("0.00")
            lblOut_14.Text = mIR(12).ToString("0.00")
            lblOut_16.Text = mIR(13).ToString("0.00")
            lblOut_18.Text = ir.ToString("0.00")
            DisplayPassFail(lblPassFail_11, ir)

            Dim ir2 As Double = Math.Abs(mIR(1) + mIR(22) + mIR(23))
            lblOut_20.Text = mIR(1).ToString("0.00")
            lblOut_22.Text = mIR(22).ToString("0.00")
            lblOut_24.Text = mIR(23).ToString("0.00")
            lblOut_26.Text = ir2.ToString("0.00")
            DisplayPassFail(lblPassFail_12, ir2)

            Dim ir3 As Double = Math.Abs(mIR(1) + mIR(32) + mIR(33))
            lblOut_32.Text = mIR(1).ToString("0.00")
            lblOut_34.Text = mIR(32).ToString("0.00")
            lblOut_36.Text = mIR(33).ToString("0.00")
            lblOut_38.Text = ir3.ToString("0.00")
            DisplayPassFail(lblPassFail_13, ir3)

            lblChapter_H_2.Visible = True
            lblOut_20.Visible = True
            lblOut_21.Visible = True
            lblOut_22.Visible = True
            lblOut_23.Visible = True
            lblOut_24.Visible = True
            lblOut_25.Visible = True
            lblOut_26.Visible = True
            lblPassFail_12.Visible = True
            lblChapter_H_3.Visible = True
            lblOut_32.Visible = True
            lblOut_33.Visible = True
            lblOut_34.Visible = True
            lblOut_35.Visible = True
            lblOut_36.Visible = True
            lblOut_37.Visible = True
            lblOut_38.Visible = True
            lblPassFail_13.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Only a ratio above 1.0 is shown red, so a ratio of exactly 1.00 shows green.
    ''' </summary>
    Private Sub DisplayPassFail(ByVal lbl As Label, ByVal IR As Double)
        If IR > 1.0 Then
            lbl.BackColor = Color.Red
        Else
            lbl.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Builds the property text stored in mSectionData. It runs after any conversion to mm, so the
    ''' values appear in display units, and theta is turned from radians into degrees. Any units
    ''' value other than US gets the metric header.
    ''' </summary>
    Private Sub GetSectionProperties()

        Dim sout As String = "Output, section props" & vbNewLine
        sout = sout & mS.ID & vbNewLine

        If mUnits = "US" Then
            sout = sout & "Units : inches, kips, ksi" & vbNewLine
        Else
            sout = sout & "Units : mm, kN, kN-m, MPa" & vbNewLine
        End If

        sout = sout & "D = " & Format(mS.Depth, "0.00") & "   B = " & Format(mS.Breadth, "0.00") _
            & "   tw = " & Format(mS.thickness, "0.00") & vbNewLine
        sout = sout & "area = " & Format(mS.Area, "#,0.00") & vbNewLine
        sout = sout & "Ixx  = " & Format(mS.Ixx, "#,0.00") & vbNewLine
        sout = sout & "Iyy  = " & Format(mS.Iyy, "#,0.00") & vbNewLine
        sout = sout & "Ixy   = " & Format(mS.Ixy, "#,0.00") & vbNewLine

        sout = sout & "theta = " & Format((mS.theta * 180.0 / Math.PI), "0.00") & vbNewLine
        sout = sout & "Iw-w = " & Format(mS.Iuu, "#,0.000") & vbNewLine
        sout = sout & "Iz-z = " & Format(mS.Ivv, "#,0.000") & vbNewLine
        sout = sout & "rww = " & Format(mS.ruu, "#,0.000") & vbNewLine
        sout = sout & "rzz = " & Format(mS.rvv, "#,0.000") & vbNewLine

        sout = sout & "Elastic section moduli at points" & vbNewLine
        sout = sout & "xx1 = " & Format(mS.Zxx1, "#,0.000") & vbNewLine
        sout = sout & "xx2 = " & Format(mS.Zxx2, "#,0.000") & vbNewLine
        sout = sout & "yy1 = " & Format(mS.Zyy1, "#,0.000") & vbNewLine
        sout = sout & "yy2 = " & Format(mS.Zyy2, "#,0.000") & vbNewLine
        sout = sout & "ww1 = " & Format(mS.Zuu1, "#,0.000") & vbNewLine
        sout = sout & "ww2 = " & Format(mS.Zuu2, "#,0.000") & vbNewLine
        sout = sout & "ww3 = " & Format(mS.Zuu3, "#,0.000") & vbNewLine
        sout = sout & "zz1 = " & Format(mS.Zvv1, "#,0.000") & vbNewLine
        sout = sout & "zz2 = " & Format(mS.Zvv2, "#,0.000") & vbNewLine
        sout = sout & "zz3 = " & Format(mS.Zvv3, "#,0.000") & vbNewLine
        sout = sout & "Z0 = " & Format(mS.Z0, "#,0.000") & vbNewLine
        sout = sout & "r0 = " & Format(mS.r0, "#,0.000") & vbNewLine
        sout = sout & "w0 = " & Format(mS.w0, "#,0.000") & vbNewLine
        sout = sout & "Bw = " & Format(mS.Bw, "#,0.000") & vbNewLine

        sout = sout & vbNewLine

        mSectionData = sout

    End Sub

#End Region

#Region "Input"
    Private Sub PerformCodeCheck()

        ' A new check object is built on every run, so no result carries over from an earlier
        ' section or load case.
        mA = New cAISC_360_angle()
        ReDim mIR(50)

        With mA
            .AngleSection = mS

            .Fy = (mFy * mcvF)
            .DesignMethod_ASD_LRFD = mDesignMethod

            .UseGeometricAxesF10 = mUseGeometricAxesF10

            .E5_case = mE5_case
            .E5_shortleg = mE5_shortleg
            .E5_L1 = mE5_L1
            .E5_L2 = mE5_L2

            .F10_Cb = mF10_Cb
            ' The mcv factors turn metric inputs into the inch-kip-ksi units the check works in.
            ' The shear forces use the force factor mcvP.
            .F10_Lb = (mF10_L * mcvL)
            .F10_LTBcase = mF10_LTBcase

            .Pax = (mPax * mcvP)
            .Mxx = (mMxx * mcvM)
            .Myy = (mMyy * mcvM)

            .Fvv_X = (mFvv_X * mcvP)
            .Fvv_Y = (mFvv_Y * mcvP)

            .Units = mUnits
            ' Codecheck runs only after every input above is set, and the moments and ratios are
            ' read back after it.
            .Codecheck()
            mMuu = .Muu
            mMvv = .Mvv

            mIR = .InterActionRatios
        End With

    End Sub

    ''' <summary>
    ''' Stops at the first failed check and shows its message. A warning does not make the check
    ''' fail.
    ''' </summary>
    Private Function DataCheckOK() As Boolean

        DisplayError("clear")

        If mFy <= 0.0 Then
            DisplayError("Fy <= zero")
            Return False
        End If

        If mF10_Cb <= 0.0 Then
            DisplayError("Cb <= zero")
            Return False
        End If

        ' Legs count as equal when B/D lies strictly between 0.98 and 1.02. For a 4 x 3.5 angle,
        ' 0.875 is unequal: geometric axes are rejected, and principal axes return True here
        ' without reaching the transverse-load warning.
        If Not ((mS.Breadth / mS.Depth > 0.98) And (mS.Breadth / mS.Depth < 1.02)) Then
            If mUseGeometricAxesF10 Then
                DisplayError("Unequal legs. Use principal axes in F10")
                Return False
            End If
            Return True
        End If

        'If E5 case (c) is not selected, mMxx and mMyy must be zero to quiet the warning
        If (mE5_case <> "c") And (Math.Abs(mMxx) > 0.0 Or Math.Abs(mMyy) > 0.0) Then
            ' Only shows a warning and still returns True, so the check goes ahead.
            DisplayWarning("Warning. Possible transverse loading detected. E5 (c) is not selected.")
        End If

        Return True

    End Function

    ''' <summary>
    ''' The yield lookup works from the grade and the thickness in inches, and the result is then
    ''' divided by mcvF into display units. RecalculateAll has always set the section's units to
    ''' "inch" by this point.
    ''' </summary>
    Private Sub SetFy()

        Dim sy As New cSteelYield
        sy.Grade = mGrade

        If (mS.Units <> "inch") Then
            sy.thickness = mS.thickness / 25.4 'mm to inches (always inches)
        Else
            sy.thickness = mS.thickness
        End If

        mFy = sy.FyAISC
        mFy = (mFy / mcvF)

    End Sub

    ''' <summary>
    ''' A new section is created on every call, so the properties never mix two sections.
    ''' </summary>
    Private Sub CreateSection()

        mS = New cSectionAngle

        If mIsUserSection Then
            Dim u As String, cf As Single
            u = mUnits
            Select Case u
                Case "US"
                    cf = 1.0
                Case "UK"
                    ' Metric dimensions are stored in inches, so 100 mm becomes about 3.937 in.
                    cf = 1.0 / 25.4
            End Select

            mS.Depth = (Val(txtUserData_0.Text) * cf)
            mS.Breadth = (Val(txtUserData_1.Text) * cf)
            mS.thickness = (Val(txtUserData_2.Text) * cf)
            mS.SetProperties()
            ' The ID uses the depth text as typed, but Val of the breadth and thickness.
            Dim bf As String = txtUserData_0.Text & "x" & Val(txtUserData_1.Text) & "x" & Val(txtUserData_2.Text) & " RSA"
            mS.ID = bf
            lblSection.Text = bf
            mS.Units = "inch" 'ALWAYS compute in inches
        Else
            Try
                ' Looks up the library section by the text of the selected item.
                mS = modAngleSectionPropertiesData.SectionByID(lstSections.SelectedItem.ToString())
            Catch ex As Exception
                ' The lookup assigns nothing if it throws, so after the message the empty section
                ' created above is used.
                MsgBox(lstSections.SelectedItem.ToString().Trim() _
                & vbNewLine & ex.ToString)
            End Try

            ' Library entries may be stored in mm, so they are converted to inches before use.
            If (mS.Units <> "inch") Then 'Because stored units can be in metric...
                mS.ConvertUnits("mm_in")
            End If

            mS.Units = "inch"
            lblSection.Text = mS.ID
        End If

    End Sub

#End Region

#Region "Output"
    ''' <summary>
    ''' Prints or previews only after the printer dialog returns OK. A new PrintDocument is built
    ''' for each call.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)

        Dim doc As New PrintDocument
        ' StandardPrintController prints without the page-progress dialog.
        doc.PrintController = New System.Drawing.Printing.StandardPrintController

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            doc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch. OriginAtMargins makes the Print_Output drawing
            ' coordinates start at the top-left margin.
            doc.DefaultPageSettings.Margins = New Margins(40, 10, 10, 10)
            doc.OriginAtMargins = True
        Else
            doc = Nothing
            Exit Sub
        End If
        AddHandler doc.PrintPage, AddressOf Me.Print_Output
        If IsPrintPreview Then
            PrintPreviewDialog1.Document = doc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            doc.Print()
        End If
        ' Detached once the preview dialog closes or Print returns.
        RemoveHandler doc.PrintPage, AddressOf Me.Print_Output

    End Sub
#End Region

End Class
