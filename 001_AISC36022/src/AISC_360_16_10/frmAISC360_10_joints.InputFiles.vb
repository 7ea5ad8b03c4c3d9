' Holds the joint code-check arithmetic, input validation and input-file handling for a tubular
' truss joint form. CheckInputData should run first: it stops at the first bad input and reports
' it through DisplayError. fncNumBraces turns the joint-type flags into a brace count. CalcIR
' reads demands and capacities already held in the mP_r/mP_c and moment arrays, and writes ratios
' into mIR while logging each step with AddCalcDetails. CalcIR's final capping loop relies on
' mNumBraces matching that count. FileSaveData writes the textbox values as a line-ordered text
' file, and OpenFile loads a file and records it in the recent-files list.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.IO
Imports AISC_360_16_SharedFunctions.clsUnitConversion
Imports AISC_360_16_SharedFunctions
Imports AISC_360_16_GeneralFunctions
Imports AISC_360_16_SharedFunctions.modGeneralFunctions


Namespace AISC_360_16_10
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

    Private Sub CalcIR()
        Dim i As Short
        Dim j As Short
        Dim sum As Double

        ' ReDim zeroes every ratio on each call. Rows hold braces 1 to 3 (row 0 is unused).
        ' Columns hold axial (1), in-plane moment (2), out-of-plane moment (3) and the two 2KT
        ' vertical-component checks (4, 5). The row bound of 3 must cover mNumBraces.
        ReDim mIR(3, 5)

        AddCalcDetails("Code checks")
        ' Select Case True takes the first flag that is True, so the case order decides the result
        ' if more than one flag is set.
        Select Case True
            Case mIs_TY Or mIs_X
                ' Demands are multiplied by mcvP or mcvM only for display; the ratios below are
                ' unitless.
                AddCalcDetails("Pr 1 = " & (mP_r(1) * mcvP).ToString("0.00"))
                AddCalcDetails("Mr-ip 1 = " & (mMr_ip(1) * mcvM).ToString("0.00"))
                AddCalcDetails("Mr-op 1 = " & (mMr_op(1) * mcvM).ToString("0.00") & vbCrLf)

                ' The CHS interaction squares the in-plane moment ratio, while the RHS branch
                ' keeps it linear. Example: P 0.3, Mip 0.6, Mop 0.2 gives a CHS sum of
                ' 0.3+0.36+0.2=0.86 but an RHS sum of 1.1.
                If mIsCHS Then
                    i = 1
                    ' A zero capacity with a nonzero demand yields infinity under Double division,
                    ' which the loop at the end caps to 99.
                    mIR(i, 1) = Abs(mP_r(i) / mP_c(i))
                    mIR(i, 2) = (Abs(mMr_ip(i) / mMc_ip(i))) ^ 2.0#
                    mIR(i, 3) = Abs(mMr_op(i) / mMc_op(i))
                    sum = mIR(i, 1) + mIR(i, 2) + mIR(i, 3)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("(Mr1/Mc1)^2 ip = " & mIR(i, 2).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 op = " & mIR(i, 3).ToString("0.00"))
                    AddCalcDetails("sum = " & sum.ToString("0.00"))
                Else
                    i = 1
                    mIR(i, 1) = Abs(mP_r(i) / mP_c(i))
                    mIR(i, 2) = Abs(mMr_ip(i) / mMc_ip(i))
                    mIR(i, 3) = Abs(mMr_op(i) / mMc_op(i))
                    sum = mIR(i, 1) + mIR(i, 2) + mIR(i, 3)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 ip = " & mIR(i, 2).ToString("0.00"))
                    AddCalcDetails("Mr1/Mc1 op = " & mIR(i, 3).ToString("0.00"))
                    AddCalcDetails("sum = " & sum.ToString("0.00"))
                End If


            ' For K gap joints only axial ratios are computed. Each brace's ratio is logged as its
            ' own "sum", not added across braces. CHS picks the braces via the compression/tension
            ' brace indices.
            Case mIs_Kgap
                If mIsCHS Then
                    i = m_CHS_K_CompressionBrace
                    j = m_CHS_K_TensionBrace
                    mIR(i, 1) = Abs(mP_r(i) / mP_c(i))
                    mIR(j, 1) = Abs(mP_r(j) / mP_c(j))
                    sum = mIR(i, 1)
                    AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    AddCalcDetails("Pr" & CStr(i) & "/Pc" & CStr(i) & " = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("sum = " & sum.ToString("0.00"))
                    i = m_CHS_K_TensionBrace
                    mIR(i, 1) = Abs(mP_r(i) / mP_c(i))
                    sum = mIR(i, 1)
                    AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    AddCalcDetails("Pr" & CStr(i) & "/Pc" & CStr(i) & " = " & mIR(i, 1).ToString("0.00"))
                    AddCalcDetails("sum = " & sum.ToString("0.00"))
                Else
                    ' The RHS branch uses braces 1 and 2 directly; sum is overwritten by brace 2
                    ' and is only used for the log.
                    i = 1
                    AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    mIR(i, 1) = Abs(mP_r(i) / mP_c(i))
                    sum = mIR(i, 1)
                    AddCalcDetails("Pr1/Pc1 = " & mIR(i, 1).ToString("0.00"))
                    i = 2
                    AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                    mIR(i, 1) = Abs(mP_r(i) / mP_c(i))
                    sum = mIR(i, 1)
                    AddCalcDetails("Pr2/Pc2 = " & mIR(i, 1).ToString("0.00"))
                End If


            Case mIs_Kolap
                i = 1
                AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                mIR(i, 1) = Abs(mP_r(i) / mP_c(i))
                sum = mIR(i, 1)
                AddCalcDetails("Prj/Pcj (brace 1) = " & mIR(i, 1).ToString("0.00"))
                i = 2
                AddCalcDetails("Pr " & CStr(i) & " = " & (mP_r(i) * mcvP).ToString("0.00"))
                mIR(i, 1) = Abs(mP_r(i) / mP_c(i))
                sum = mIR(i, 1)
                AddCalcDetails("Pri/Pci (brace 2)= " & mIR(i, 1).ToString("0.00"))

            ' Both vertical checks divide by the vertical component of brace 1's capacity. Angles
            ' are radians. Example: Pr1=100, Pr3=50, all angles 90°, Pc1=200 gives
            ' mIR(1,4)=(100+50)/200=0.75.
            Case mIs_2KT

                mIR(1, 1) = Abs(mP_r(1) / mP_c(1))
                mIR(1, 4) = Abs(((mP_r(1) * Sin(mTheta(1))) + (mP_r(3) * Sin(mTheta(3)))) / (mP_c(1) * Sin(mTheta(1))))
                mIR(1, 5) = Abs((mP_r(2) * Sin(mTheta(2))) / (mP_c(1) * Sin(mTheta(1))))
                AddCalcDetails("Pr1/Pc1 = " & mIR(1, 1).ToString("0.00"))
                AddCalcDetails("vertical sum 1 check = " & mIR(1, 4).ToString("0.00"))
                AddCalcDetails("vertical sum 2 check = " & mIR(1, 5).ToString("0.00"))

            Case Else
                ' No joint flag set leaves every ratio at zero after the message.
                MsgBox("fall through, CalcIR")
        End Select

        ' Capping keeps displayed ratios bounded. Only rows 1 to mNumBraces are capped, so a count
        ' of 0 skips the loop.
        For i = 1 To mNumBraces
            If mIR(i, 1) > 99 Then mIR(i, 1) = 99
            If mIR(i, 2) > 99 Then mIR(i, 2) = 99
            If mIR(i, 3) > 99 Then mIR(i, 3) = 99
            If mIR(i, 4) > 99 Then mIR(i, 4) = 99
            If mIR(i, 5) > 99 Then mIR(i, 5) = 99
        Next
    End Sub


    ''' <summary>
    ''' e is the distance along the chord face between the points where the centre lines of braces i
    ''' and j meet the face, plus the gap. A negative overlap gap shortens e. Multiplying by
    ''' sin(θi)·sin(θj)/sin(θi+θj) gives the depth below the face at which those centre lines cross.
    ''' Subtracting H0/2 measures that depth from the chord centre line, so a positive value lies
    ''' past the centre line. Example: Hi=Hj=100, θ=45°, gap 20, H0=200 gives e=161.4, a depth of
    ''' 80.7 and e_bar=-19.3, which is -0.10·H0.
    ''' </summary>
    Private Function fncEccentricity(ByVal i As Short, ByVal j As Short) As Double
        Dim e As Double
        Dim e_bar As Double
        Dim beta_central_brace As Double

        e = (mH(i) / (2.0# * Sin(mTheta(i)))) + (mH(j) / (2.0# * Sin(mTheta(j)))) + mGap
        beta_central_brace = Sin(mTheta(i)) * Sin(mTheta(j)) / Sin((mTheta(i) + mTheta(j)))
        e_bar = (e * beta_central_brace) - mH(0) / 2.0#
        AddCalcDetails("chord vertical eccentricity e = " & (e_bar * mcvL).ToString("0") & " = " & (e_bar / mH(0)).ToString("0.00") & " * H0")
        Return e_bar
    End Function

    ''' <summary>
    ''' HaveError is only ever set True here, so the caller must start it False. Checks run in order
    ''' and return at the first failure, leaving a single message after the CLEAR.
    ''' </summary>
    Private Sub CheckInputData(ByRef HaveError As Boolean)
        DisplayError("CLEAR")

        Select Case mJointType
            Case ""
                DisplayError("Joint type not selected")
                HaveError = True
                Return
        End Select

        ' RHS chords also need a height; CHS chords are checked only on mB, mt and Fy.
        If mIsRHS Then
            If mB(0) = 0 Or mt(0) = 0 Or mH(0) = 0 Or mFy(0) <= 0 Then
                DisplayError("Chord data incomplete")
                HaveError = True
                Return
            End If
        Else
            If mB(0) = 0 Or mt(0) = 0 Or mFy(0) <= 0 Then
                DisplayError("Chord data incomplete")
                HaveError = True
                Return
            End If
        End If

        If mIsRHS Then
            If mB(1) = 0 Or mt(1) = 0 Or mH(1) = 0 Then
                DisplayError("Brace 1 data incomplete")
                HaveError = True
                Return
            End If
        Else
            If mB(1) = 0 Or mt(1) = 0 Then
                DisplayError("Brace 1 data incomplete")
                HaveError = True
                Return
            End If
        End If

        ' Angles are held in radians. Zero means not entered, and PI/6 is the 30° lower limit.
        If mTheta(1) = 0 Then
            DisplayError("Brace 1 angle not entered")
            HaveError = True
            Return
        ElseIf mTheta(1) < PI / 6.0# Then
            DisplayError("Brace 1 angle <30 deg")
            HaveError = True
            Return
        End If

        If mFy(0) <= 0 Or mFy(1) <= 0 Then
            DisplayError("Chord or brace 1 Fy not set")
            HaveError = True
            Return
        End If

        ' Two-brace and 2KT joints need brace 2 filled in to the same rules as brace 1.
        If mIs_Kgap = True Or mIs_Kolap = True Or mIs_2KT = True Then
            If mIsRHS Then
                If mB(2) = 0 Or mt(2) = 0 Or mH(2) = 0 Then
                    DisplayError("Brace 2 data incomplete")
                    HaveError = True
                    Return
                End If
            Else
                If mB(2) = 0 Or mt(2) = 0 Then
                    DisplayError("Brace 2 data incomplete")
                    HaveError = True
                    Return
                End If
            End If

            If mFy(2) <= 0 Then
                DisplayError("Brace 2 Fy not set")
                HaveError = True
                Return
            End If

            If mTheta(2) = 0 Then
                DisplayError("Brace 2 angle not entered")
                HaveError = True
                Return
            ElseIf mTheta(2) < PI / 6.0# Then
                DisplayError("Brace 2 angle <30 deg")
                HaveError = True
                Return
            End If
        End If

        ' Brace 3 is required only for 2KT, and its height is checked whatever the section shape.
        If mIs_2KT Then
            If mB(3) = 0 Or mt(3) = 0 Or mH(3) = 0 Then
                DisplayError("Brace 3 data incomplete")
                HaveError = True
                Return
            End If

            If mFy(3) <= 0 Then
                DisplayError("Brace 3 Fy not set")
                HaveError = True
                Return
            End If

            If mTheta(3) <= 0 Then
                DisplayError("Brace 3 angle not entered")
                HaveError = True
                Return
            ElseIf mTheta(3) < PI / 6.0# Then
                DisplayError("Brace 3 angle <30 deg")
                HaveError = True
                Return
            End If
        End If

        ' For CHS the sign of mGap distinguishes the joint: gap K joints need mGap >= 0 and
        ' overlapped K joints need it negative. RHS overlap is tested through mOverlapRatio
        ' instead.
        If mIsCHS Then
            If mIs_Kgap Then
                If mGap < 0 Then
                    DisplayError("Gap < zero")
                    HaveError = True
                    Return
                End If
            ElseIf mIs_Kolap Then
                If mGap >= 0 Then
                    DisplayError("Gap is +ve")
                    HaveError = True
                    Return
                End If
            End If
        Else
            If mIs_Kgap Then
                If mGap < 0 Then
                    DisplayError("Gap < zero")
                    HaveError = True
                    Return
                End If
            End If
        End If

        If mIsRHS Then
            If mIs_Kolap Then
                If mOverlapRatio <= 0.0# Then
                    DisplayError("Overlap < zero")
                    HaveError = True
                    Return
                End If
            End If
        End If

        ' No brace may be wider than the chord; brace 3 is not part of this test.
        If mB(1) > mB(0) Or mB(2) > mB(0) Then
            DisplayError("Chord b < Brace b")
            HaveError = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Uses the same flag order as CalcIR. Returning 0 when no flag is set makes CalcIR's capping
    ''' loop do nothing.
    ''' </summary>
    Private Function fncNumBraces() As Short
        Select Case True
            Case mIs_TY Or mIs_X
                Return 1
            Case mIs_Kgap Or mIs_Kolap
                Return 2
            Case mIs_2KT
                Return 3
            Case Else
                MsgBox("Fall through in fncNumBraces", MsgBoxStyle.Critical)
                Return 0
        End Select
    End Function

#Region "File"
    ''' <summary>
    ''' Each value goes on its own line in a fixed order: the file path, a title line, joint type,
    ''' CHS flag, units, design method, then the numeric boxes, gap and overlap. Any reader of the
    ''' file depends on this exact order. Val turns blank or non-numeric text into 0, so such boxes
    ''' are saved as 0.
    ''' </summary>
    Private Sub FileSaveData(ByRef fname As String)
        Dim SaveUnit As Short

        ' FreeFile returns a file number not currently open, so this save cannot collide with
        ' another open file.
        SaveUnit = CShort(FreeFile())
        FileOpen(SaveUnit, fname, OpenMode.Output)

        PrintLine(SaveUnit, fname)
        PrintLine(SaveUnit, "AISC 360-10 Chapter K joint input")
        PrintLine(SaveUnit, mJointType)
        PrintLine(SaveUnit, mIsCHS)
        PrintLine(SaveUnit, mUnits)
        PrintLine(SaveUnit, mDesignMethod)

        PrintLine(SaveUnit, Val(txtIn_01.Text))
        PrintLine(SaveUnit, Val(txtIn_02.Text))
        PrintLine(SaveUnit, Val(txtIn_03.Text))
        PrintLine(SaveUnit, Val(txtIn_04.Text))
        PrintLine(SaveUnit, Val(txtIn_06.Text))
        PrintLine(SaveUnit, Val(txtIn_07.Text))

        PrintLine(SaveUnit, Val(txtIn_11.Text))
        PrintLine(SaveUnit, Val(txtIn_12.Text))
        PrintLine(SaveUnit, Val(txtIn_13.Text))
        PrintLine(SaveUnit, Val(txtIn_14.Text))
        PrintLine(SaveUnit, Val(txtIn_15.Text))
        PrintLine(SaveUnit, Val(txtIn_16.Text))
        PrintLine(SaveUnit, Val(txtIn_17.Text))
        PrintLine(SaveUnit, Val(txtIn_18.Text))

        PrintLine(SaveUnit, Val(txtIn_21.Text))
        PrintLine(SaveUnit, Val(txtIn_22.Text))
        PrintLine(SaveUnit, Val(txtIn_23.Text))
        PrintLine(SaveUnit, Val(txtIn_24.Text))
        PrintLine(SaveUnit, Val(txtIn_25.Text))
        PrintLine(SaveUnit, Val(txtIn_26.Text))
        PrintLine(SaveUnit, Val(txtIn_27.Text))
        PrintLine(SaveUnit, Val(txtIn_28.Text))

        PrintLine(SaveUnit, Val(txtIn_31.Text))
        PrintLine(SaveUnit, Val(txtIn_32.Text))
        PrintLine(SaveUnit, Val(txtIn_33.Text))
        PrintLine(SaveUnit, Val(txtIn_34.Text))
        PrintLine(SaveUnit, Val(txtIn_35.Text))
        PrintLine(SaveUnit, Val(txtIn_36.Text))
        PrintLine(SaveUnit, Val(txtIn_37.Text))
        PrintLine(SaveUnit, Val(txtIn_38.Text))

        PrintLine(SaveUnit, Val(txtIn_gap.Text))
        PrintLine(SaveUnit, Val(txtIn_olap.Text))

        FileClose(SaveUnit)
    End Sub


    ''' <summary>
    ''' Blanks exactly the set of boxes that FileSaveData writes.
    ''' </summary>
    Private Sub ClearInputData()
        txtIn_01.Text = ""
        txtIn_02.Text = ""
        txtIn_03.Text = ""
        txtIn_04.Text = ""
        txtIn_06.Text = ""
        txtIn_07.Text = ""

        txtIn_11.Text = ""
        txtIn_12.Text = ""
        txtIn_13.Text = ""
        txtIn_14.Text = ""
        txtIn_15.Text = ""
        txtIn_16.Text = ""
        txtIn_17.Text = ""
        txtIn_18.Text = ""

        txtIn_21.Text = ""
        txtIn_22.Text = ""
        txtIn_23.Text = ""
        txtIn_24.Text = ""
        txtIn_25.Text = ""
        txtIn_26.Text = ""
        txtIn_27.Text = ""
        txtIn_28.Text = ""

        txtIn_31.Text = ""
        txtIn_32.Text = ""
        txtIn_33.Text = ""
        txtIn_34.Text = ""
        txtIn_35.Text = ""
        txtIn_36.Text = ""
        txtIn_37.Text = ""
        txtIn_38.Text = ""

        txtIn_gap.Text = ""
        txtIn_olap.Text = ""
    End Sub

    ''' <summary>
    ''' Choosing an entry in the recent-files list goes through the same path as opening a file
    ''' directly.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)
    End Sub

    ''' <summary>
    ''' The name is added to the recent-files list only after FileReadData returns, so a read that
    ''' throws leaves the list unchanged.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)
        FileReadData(file_name)
        m_MruList.Add(file_name)
    End Sub

#End Region


End Class
End Namespace
