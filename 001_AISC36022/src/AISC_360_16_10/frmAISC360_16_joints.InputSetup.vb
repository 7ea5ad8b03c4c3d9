' Validates, saves, loads and lays out the input side of the joint form, with the m-prefixed
' fields as the shared state. The member arrays are indexed 0 for the chord and 1 to 3 for the
' braces, as the error texts show. optJoint_Changed and SetUp_CHS_RHS set the joint and section
' flags, then call the SetUp and TurnOn/TurnOff helpers so only the boxes that joint needs are
' shown, and finally call Recalculate_All. CheckInputData checks the shared state. FileSave and
' FileRead move the text boxes to and from a file in a fixed line order, so the two methods must
' change together.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.math
Imports SP.Infragistics.Win.UltraWinMaskedEdit
Imports ExtendedRichTextBox
Imports Microsoft.Win32
Imports System.Security.Permissions


Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks in a fixed order and exits at the first hard error, after showing it with
    ''' DisplayError. Angle warnings are not errors: they are added to mcMessages and checking
    ''' continues. HaveError is only ever set to True here, so the caller must pass it in as False.
    ''' </summary>
    Private Sub CheckInputData(ByRef HaveError As Boolean)

        Dim tmpMsg As cMessageJoint

        ' Clears any earlier error display first, so a run that passes leaves no stale message
        ' behind.
        DisplayError("CLEAR")

        If mJointType = "" Then DisplayError("Joint type not selected") : HaveError = True : Exit Sub

        ' The end distance is required for every CHS joint, but for RHS only when the joint type
        ' is "Y".
        If mIsRHS Then
            If mJointType = "Y" Then
                If mL_end <= 0.0# Then DisplayError("L end <=0") : HaveError = True : Exit Sub
            End If
        Else
            If mL_end <= 0.0# Then DisplayError("L end <=0") : HaveError = True : Exit Sub
        End If


        ' RHS sections also need the third dimension mH, while CHS sections are checked on mB and
        ' mt only. A zero in any required value counts as missing.
        If mIsRHS Then
            If mB(0) = 0.0# Or mt(0) = 0.0# Or mH(0) = 0.0# Or mFy(0) <= 0.0# Then _
           DisplayError("Chord data incomplete") : HaveError = True : Exit Sub
        Else
            If mB(0) = 0.0# Or mt(0) = 0.0# Or mFy(0) <= 0.0# Then _
           DisplayError("Chord data incomplete") : HaveError = True : Exit Sub
        End If

        If mIsRHS Then
            If mB(1) = 0.0# Or mt(1) = 0.0# Or mH(1) = 0.0# Then
                DisplayError("Brace 1 data incomplete")
                HaveError = True : Exit Sub
            End If
        Else
            If mB(1) = 0.0# Or mt(1) = 0.0# Then
                DisplayError("Brace 1 data incomplete")
                HaveError = True : Exit Sub
            End If
        End If

        ' A zero angle means it was never entered. A non-zero angle below this constant only adds
        ' the warning whose text names 30 degrees.
        If mTheta(1) = 0.0# Then
            DisplayError("Brace 1 angle not entered") : HaveError = True : Exit Sub
        ElseIf mTheta(1) < 0.5235987755982988 Then
            tmpMsg = New cMessageJoint
            tmpMsg.Message = "Warning: Brace 1 angle < 30deg."
            mcMessages.Add(tmpMsg)
        End If


        ' Runs after the brace 1 geometry checks, so a missing Fy is reported only once the
        ' dimensions are complete.
        If mFy(0) <= 0.0# Or mFy(1) <= 0.0# Then DisplayError("Chord or brace 1 Fy not set") : HaveError = True : Exit Sub


        ' Brace 2 is needed for both K joint types and for the 2KT case.
        If mIs_Kgap Or mIs_Kolap Or mIs_2KT Then

            If mIsRHS Then
                If mB(2) = 0.0# Or mt(2) = 0.0# Or mH(2) = 0.0# Then _
                  DisplayError("Brace 2 data incomplete") : HaveError = True : Exit Sub
            Else
                If mB(2) = 0.0# Or mt(2) = 0.0# Then _
                  DisplayError("Brace 2 data incomplete") : HaveError = True : Exit Sub
            End If


            If mFy(2) <= 0.0# Then DisplayError("Brace 2 Fy not set") : HaveError = True : Exit Sub

            If mTheta(2) = 0.0# Then
                DisplayError("Brace 2 angle not entered") : HaveError = True : Exit Sub
            ElseIf mTheta(2) < 0.5235987755982988 Then
                tmpMsg = New cMessageJoint
                tmpMsg.Message = "Warning: Brace 2 angle < 30deg."
                mcMessages.Add(tmpMsg)
            End If
        End If

        ' Brace 3 is checked against mH whatever the section type, unlike braces 1 and 2.
        If mIs_2KT Then

            If mB(3) = 0.0# Or mt(3) = 0.0# Or mH(3) = 0.0# Then _
          DisplayError("Brace 3 data incomplete") : HaveError = True : Exit Sub

            If mFy(3) <= 0.0# Then DisplayError("Brace 3 Fy not set") : HaveError = True : Exit Sub

            If mTheta(3) <= 0.0# Then
                DisplayError("Brace 3 angle not entered") : HaveError = True : Exit Sub
            ElseIf mTheta(3) < 0.5235987755982988 Then
            End If

        End If

        ' Gap sign rules: for a CHS K-gap joint, zero or positive passes. For a CHS overlap joint
        ' the overlap is entered as a negative gap, so -5 passes and 0 fails. For RHS only the
        ' K-gap sign is checked here.
        If mIsCHS Then

            If mIs_Kgap Then
                If mGap < 0.0# Then DisplayError("Gap < zero") : HaveError = True : Exit Sub
            ElseIf mIs_Kolap Then
                If mGap >= 0.0# Then DisplayError("Gap is +ve") : HaveError = True : Exit Sub
            End If

        Else
            If mIs_Kgap Then
                If mGap < 0.0# Then DisplayError("Gap < zero") : HaveError = True : Exit Sub
            End If
        End If

        ' RHS overlap joints use mOverlapRatio instead of the gap and need it to be above zero.
        If mIsRHS Then
            If mIs_Kolap Then
                If mOverlapRatio <= 0.0# Then DisplayError("Overlap < zero") : HaveError = True : Exit Sub
            End If
        End If

        ' Neither brace may be wider than the chord. This is the last check, so HaveError is set
        ' without an Exit Sub.
        If mB(1) > mB(0) Or mB(2) > mB(0) Then
            DisplayError("Chord b < Brace b") : HaveError = True
        Else

        End If

    End Sub

    ''' <summary>
    ''' Maps the joint flags to a brace count: 1 for T/Y or X, 2 for either K joint, 3 for 2KT. If
    ''' no flag is set it shows the message and returns the Short default of 0.
    ''' </summary>
    Private Function fncNumBraces() As Short

        If mIs_TY Or mIs_X Then Return 1
        If mIs_Kgap Or mIs_Kolap Then Return 2
        If mIs_2KT Then Return 3

        MsgBox("Fall through in fncNumBraces", MsgBoxStyle.Critical)

    End Function

    ''' <summary>
    ''' Blanks every data box used by FileSave. The end-distance box is not cleared here.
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

        txtIn_gap.Text = ""
        txtIn_olap.Text = ""

    End Sub

    ''' <summary>
    ''' Writes a plain text file with one value per line: the file name, a caption line, the joint
    ''' type, the standard-RHS flag, the CHS flag, the units, the design method, then each box.
    ''' FileRead reads the same lines back by position, so the order here must match it exactly.
    ''' </summary>
    Private Sub FileSave(ByRef fname As String)

        Dim intFile As Short

        intFile = FreeFile()
        FileOpen(intFile, fname, OpenMode.Output)

        PrintLine(intFile, fname)
        PrintLine(intFile, "AISC 360-16 Chapter K joint input")

        PrintLine(intFile, mJointType)
        ' Numeric boxes pass through Val, so an empty or non-numeric box is stored as 0.
        PrintLine(intFile, Val(mIsStandardRHS))
        PrintLine(intFile, mIsCHS)
        PrintLine(intFile, mUnits)
        PrintLine(intFile, mDesignMethod)


        PrintLine(intFile, Val(txtIn_01.Text))
        PrintLine(intFile, Val(txtIn_02.Text))
        PrintLine(intFile, Val(txtIn_03.Text))
        PrintLine(intFile, Val(txtIn_04.Text))

        PrintLine(intFile, Val(txtIn_06.Text))
        PrintLine(intFile, Val(txtIn_07.Text))

        PrintLine(intFile, Val(txtIn_11.Text))
        PrintLine(intFile, Val(txtIn_12.Text))
        PrintLine(intFile, Val(txtIn_13.Text))
        PrintLine(intFile, Val(txtIn_14.Text))
        PrintLine(intFile, Val(txtIn_15.Text))
        PrintLine(intFile, Val(txtIn_16.Text))
        PrintLine(intFile, Val(txtIn_17.Text))
        PrintLine(intFile, Val(txtIn_18.Text))

        PrintLine(intFile, Val(txtIn_21.Text))
        PrintLine(intFile, Val(txtIn_22.Text))
        PrintLine(intFile, Val(txtIn_23.Text))
        PrintLine(intFile, Val(txtIn_24.Text))
        PrintLine(intFile, Val(txtIn_25.Text))
        PrintLine(intFile, Val(txtIn_26.Text))
        PrintLine(intFile, Val(txtIn_27.Text))
        PrintLine(intFile, Val(txtIn_28.Text))

        PrintLine(intFile, Val(txtIn_gap.Text))
        PrintLine(intFile, Val(txtIn_olap.Text))

        ' The end distance is written as raw text. FileRead converts it with Val on the way back
        ' in.
        PrintLine(intFile, txtIn_Lend.Text)

        FileClose(intFile)

    End Sub

    ''' <summary>
    ''' Reads lines back by position in FileSave's order. The Finally block closes the file even if
    ''' LineInput fails partway, for example on a file with too few lines.
    ''' </summary>
    Private Sub FileRead(ByRef fname As String)

        Dim IntFile As Short
        Dim strLine As String

        IntFile = FreeFile()
        FileOpen(IntFile, fname, OpenMode.Input)
        Try

        'name
        strLine = LineInput(IntFile)
        'comment
        strLine = LineInput(IntFile)

        strLine = LineInput(IntFile) : mJointType = strLine

        ' Selects the radio button that matches the stored joint type. A value matching no case
        ' leaves the joint options untouched.
        Select Case mJointType
            Case "Y" : optJoint_0.Checked = True
            Case "X" : optJoint_1.Checked = True
            Case mtype_Kgap : optJoint_2.Checked = True
            Case mtype_Kolap : optJoint_3.Checked = True
            Case mtype_KT : optJoint_4.Checked = True
        End Select

        strLine = LineInput(IntFile) : mIsStandardRHS = CBool(Val(strLine))
        ' The CHS flag was written as a Boolean. Anything other than "TRUE" (in any case) selects
        ' RHS, and the CHS and RHS flags are always set as opposites.
        strLine = LineInput(IntFile) : If strLine.ToUpper = "TRUE" Then mIsCHS = True : mIsRHS = False : optSectionCHS.Checked = True Else mIsRHS = True : mIsCHS = False : optSectionRHS.Checked = True
        strLine = LineInput(IntFile) : mUnits = strLine
        ' Any units value other than "US" is treated as the metric option.
        Select Case mUnits
            Case "US" : optUnits_US.Checked = True
            Case Else : optUnits_UK.Checked = True
        End Select
        ' The units must be applied before the boxes are filled, so the labels and factors match
        ' the values loaded next.
        SetUpUnits()
        SetScreenForUnits()

        strLine = LineInput(IntFile) : mDesignMethod = strLine
        If mDesignMethod = "LRFD" Then optDesignMethodLRFD.Checked = True Else optDesignMethodASD.Checked = True

        strLine = LineInput(IntFile) : txtIn_01.Text = strLine
        strLine = LineInput(IntFile) : txtIn_02.Text = strLine
        strLine = LineInput(IntFile) : txtIn_03.Text = strLine
        strLine = LineInput(IntFile) : txtIn_04.Text = strLine

        strLine = LineInput(IntFile) : txtIn_06.Text = strLine
        strLine = LineInput(IntFile) : txtIn_07.Text = strLine

        strLine = LineInput(IntFile) : txtIn_11.Text = strLine
        strLine = LineInput(IntFile) : txtIn_12.Text = strLine
        strLine = LineInput(IntFile) : txtIn_13.Text = strLine
        strLine = LineInput(IntFile) : txtIn_14.Text = strLine
        strLine = LineInput(IntFile) : txtIn_15.Text = strLine
        strLine = LineInput(IntFile) : txtIn_16.Text = strLine
        strLine = LineInput(IntFile) : txtIn_17.Text = strLine
        strLine = LineInput(IntFile) : txtIn_18.Text = strLine

        strLine = LineInput(IntFile) : txtIn_21.Text = strLine
        strLine = LineInput(IntFile) : txtIn_22.Text = strLine
        strLine = LineInput(IntFile) : txtIn_23.Text = strLine
        strLine = LineInput(IntFile) : txtIn_24.Text = strLine
        strLine = LineInput(IntFile) : txtIn_25.Text = strLine
        strLine = LineInput(IntFile) : txtIn_26.Text = strLine
        strLine = LineInput(IntFile) : txtIn_27.Text = strLine
        strLine = LineInput(IntFile) : txtIn_28.Text = strLine

        ' Gap, overlap and end distance are normalised through Val, so a blank or bad line comes
        ' back as "0".
        strLine = LineInput(IntFile) : txtIn_gap.Text = CStr(Val(strLine))
        strLine = LineInput(IntFile) : txtIn_olap.Text = CStr(Val(strLine))

        strLine = LineInput(IntFile) : txtIn_Lend.Text = CStr(Val(strLine))

        Finally
            FileClose(IntFile)
        End Try

    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile

        OpenFile(file_name)

    End Sub

    ''' <summary>
    ''' The file is added to the recent list only after FileRead returns without throwing.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)

        FileRead(file_name)
        m_MruList.Add(file_name)

    End Sub

    ''' <summary>
    ''' Sets the five conversion factors used to scale values for display. Under "US" they are all
    ''' 1, so values show as stored. Any other units value takes the factors from cCodeUnitConvert.
    ''' The units are compared in upper case here.
    ''' </summary>
    Private Sub SetUpUnits()

        Dim cvrt As cCodeUnitConvert

        cvrt = New cCodeUnitConvert

        Select Case mUnits.ToUpper
            Case "US"
                mcvL = 1.0#
                mcvA = 1.0#
                mcvP = 1.0#
                mcvF = 1.0#
                mcvM = 1.0#
            Case Else
                mcvL = cvrt.inch_mm
                mcvA = cvrt.inch2_mm2
                mcvP = cvrt.kip_kN
                mcvF = cvrt.ksi_MPa
                mcvM = cvrt.kipin_kNm
        End Select

    End Sub

    ''' <summary>
    ''' Marks a result label pass or fail from the ratio IR. A ratio up to and including 1 shows
    ''' green with no text, so 1.0 passes and 1.02 shows red with "X".
    ''' </summary>
    Private Sub PassFail(ByRef lbl As Label, ByRef IR As Double)

        lbl.Visible = True

        If IR <= 1.0# Then
            lbl.BackColor = Color.Lime
            lbl.Text = ""
        Else
            lbl.BackColor = Color.Red
            lbl.Text = "X"
        End If

    End Sub

    ''' <summary>
    ''' Shows brace 1's boxes. The second dimension box is shown only for RHS. Overlap joints
    ''' relabel the brace as "Brace j (1)".
    ''' </summary>
    Private Sub TurnOn1()


        If mIs_Kolap Then
            lblBrace1.Text = "Brace j (1)"
        Else
            lblBrace1.Text = "Brace 1"
        End If
        txtIn_11.Visible = True
        If mIsRHS Then txtIn_12.Visible = True Else txtIn_12.Visible = False

        txtIn_13.Visible = True
        txtIn_14.Visible = True
        txtIn_15.Visible = True
        txtIn_16.Visible = True

        ' For RHS the visibility of boxes 17 and 18 is left as it was. SetUpTY sets box 18 before
        ' calling this.
        If mIsRHS Then Exit Sub

        ' For CHS, boxes 17 and 18 are shown only for T/Y and X joints and hidden for K joints.
        If mIsCHS Then
            If mIs_TY Or mIs_X Then
                txtIn_17.Visible = True
                txtIn_18.Visible = True
            Else
                txtIn_17.Visible = False
                txtIn_18.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides brace 2 and also empties its boxes. Hidden brace 2 data is therefore saved by FileSave
    ''' as 0, not as leftover values.
    ''' </summary>
    Private Sub TurnOff2()

        lblBrace2.Visible = False
        txtIn_21.Visible = False
        txtIn_22.Visible = False
        txtIn_23.Visible = False
        txtIn_24.Visible = False
        txtIn_25.Visible = False
        txtIn_26.Visible = False
        txtIn_27.Visible = False
        txtIn_28.Visible = False

        txtIn_21.Text = ""
        txtIn_22.Text = ""
        txtIn_23.Text = ""
        txtIn_24.Text = ""
        txtIn_25.Text = ""
        txtIn_26.Text = ""
        txtIn_27.Text = ""
        txtIn_28.Text = ""

        cboSectionBrace2.Visible = False

    End Sub

    ''' <summary>
    ''' Shows brace 2, using the same RHS-only second dimension rule as TurnOn1. Boxes 27 and 28
    ''' always stay hidden. Overlap joints relabel it "Brace i (2)".
    ''' </summary>
    Private Sub TurnOn2()

        If mIs_Kolap Then
            lblBrace2.Text = "Brace i (2)"
        Else
            lblBrace2.Text = "Brace 2"
        End If
        lblBrace2.Visible = True
        txtIn_21.Visible = True
        If mIsRHS Then txtIn_22.Visible = True Else txtIn_22.Visible = False
        txtIn_23.Visible = True
        txtIn_24.Visible = True
        txtIn_25.Visible = True
        txtIn_26.Visible = True
        txtIn_27.Visible = False
        txtIn_28.Visible = False

        cboSectionBrace2.Visible = True

    End Sub

    ''' <summary>
    ''' Layout for single-brace T/Y and X joints: brace 2, gap and overlap are hidden, and the end
    ''' distance is shown.
    ''' </summary>
    Private Sub SetUpTY()

        If mIsRHS Then
            txtIn_18.Visible = True
        End If

        TurnOn1()
        TurnOff2()

        lbl_gap.Visible = False
        txtIn_gap.Visible = False

        lbl_olap.Visible = False
        txtIn_olap.Visible = False

        lbl_Lend.Visible = True
        txtIn_Lend.Visible = True

        txtIn_06.Visible = True
        txtIn_07.Visible = True

    End Sub

    ''' <summary>
    ''' Layout for gapped K joints: both braces and the gap box are shown. End-distance visibility
    ''' follows the same rule CheckInputData uses, shown for CHS and for RHS only when the joint
    ''' type is "Y".
    ''' </summary>
    Private Sub SetUpKgap()

        TurnOn1()
        TurnOn2()

        lbl_gap.Visible = True
        txtIn_gap.Visible = True
        lbl_olap.Visible = False
        txtIn_olap.Visible = False

        lbl_Lend.Visible = False
        txtIn_Lend.Visible = False
        If mIsRHS Then
            If mJointType = "Y" Then
                lbl_Lend.Visible = True
                txtIn_Lend.Visible = True
            End If
        Else
            lbl_Lend.Visible = True
            txtIn_Lend.Visible = True
        End If

        txtIn_06.Visible = True
        txtIn_07.Visible = True

    End Sub

    ''' <summary>
    ''' RHS overlap joints take an overlap ratio and hide boxes 06 and 07. CHS overlap joints reuse
    ''' the gap box, which CheckInputData requires to be negative. The end distance is shown only
    ''' for CHS.
    ''' </summary>
    Private Sub SetUpKoverlap()

        TurnOn1()
        TurnOn2()

        If mIsRHS Then
            lbl_gap.Visible = False
            txtIn_gap.Visible = False
            lbl_olap.Visible = True
            txtIn_olap.Visible = True

            txtIn_06.Visible = False
            txtIn_07.Visible = False
        Else
            lbl_gap.Visible = True
            txtIn_gap.Visible = True
            lbl_olap.Visible = False
            txtIn_olap.Visible = False

            txtIn_06.Visible = True
            txtIn_07.Visible = True
        End If

        lbl_Lend.Visible = mIsCHS
        txtIn_Lend.Visible = mIsCHS

    End Sub

    ''' <summary>
    ''' Shows both braces and the gap box. The end-distance and 06/07 boxes are left as they were.
    ''' </summary>
    Private Sub SetUpKT()

        TurnOn1()
        TurnOn2()

        lbl_gap.Visible = True
        txtIn_gap.Visible = True

        txtIn_olap.Visible = False
        lbl_olap.Visible = False

    End Sub

    ''' <summary>
    ''' Relabels the input headings for the current units. The first dimension is called H for RHS
    ''' and D for CHS. Only the exact string "US" gives inch and kip labels.
    ''' </summary>
    Private Sub SetScreenForUnits()

        If mUnits = "US" Then
            If mIsRHS Then
                lblGen_1.Text = "H (in)"
            Else
                lblGen_1.Text = "D (in)"
            End If
            lblGen_2.Text = "B (in)"
            lblGen_3.Text = "T (in)"
            lblGen_4.Text = "Fy (ksi)"

            fraInput.Text = "Member data and design loads (kip, kip-in) "

            lbl_gap.Text = "Gap (in)"
            lbl_Lend.Text = "L end (in)"
        Else
            If mIsRHS Then
                lblGen_1.Text = "H (mm)"
            Else
                lblGen_1.Text = "D (mm)"
            End If
            lblGen_2.Text = "B (mm)"
            lblGen_3.Text = "T (mm)"
            lblGen_4.Text = "Fy (MPa)"

            fraInput.Text = "Member data and design loads (kN, kNm) "

            lbl_gap.Text = "Gap (mm)"
            lbl_Lend.Text = "L end (mm)"
        End If

    End Sub

    ''' <summary>
    ''' Run when the section type changes. It rewrites the width boxes from the stored mB values
    ''' scaled by mcvL, then rebuilds the layout for the current joint flags and recalculates.
    ''' </summary>
    Private Sub SetUp_CHS_RHS()


        txtIn_02.Text = CStr(mB(0) * mcvL)
        txtIn_12.Text = CStr(mB(1) * mcvL)
        ' The brace 2 width is refreshed only when fncNumBraces reports exactly two braces.
        If fncNumBraces() = 2 Then txtIn_22.Text = CStr(mB(2) * mcvL)
        SetScreenForUnits()

        ' RHS disables the T/Y and X joint options and shows the section selection frame. CHS
        ' re-enables those options and hides the B column, since a circular section is described
        ' by D alone.
        If mIsRHS Then
            lblUse_360_10.Visible = True
            optJoint_0.Enabled = False
            optJoint_1.Enabled = False

            lblGen_2.Visible = True

            txtIn_02.Visible = True
            txtIn_17.Visible = False
            txtIn_27.Visible = False

            fraSectionSelection.Visible = True
            fraSectionSelection.Enabled = True
            pnlStandardSections.Visible = False

        Else
            lblUse_360_10.Visible = False
            optJoint_0.Enabled = True
            optJoint_1.Enabled = True

            lblGen_2.Visible = False
            txtIn_02.Visible = False
            txtIn_17.Visible = True
            txtIn_27.Visible = True

            fraSectionSelection.Enabled = False
            pnlStandardSections.Visible = False
        End If

        TurnOn1()
        ' Replays the current joint choice through optJoint_Changed so that box visibility is
        ' recomputed for the new section type.
        If mIs_TY Then
            optJoint_Changed(0)
        ElseIf mIs_X Then
            optJoint_Changed(1)
        ElseIf mIs_Kgap Then
            optJoint_Changed(2)
        ElseIf mIs_Kolap Then
            optJoint_Changed(3)
        ElseIf mIs_2KT Then
            optJoint_Changed(4)
        End If

        Recalculate_All()

    End Sub

    ''' <summary>
    ''' Does nothing while mIsInitialising is set. Otherwise it resets all joint pictures and flags
    ''' so that only the chosen joint's flag ends up True. Index 0 is Y, 1 is X, 2 is K-gap and 3 is
    ''' K-overlap, matching the optJoint buttons that FileRead checks.
    ''' </summary>
    Private Sub optJoint_Changed(ByVal index As Short)


        If mIsInitialising Then Exit Sub

        imgJoint_0.Visible = False
        imgJoint_1.Visible = False
        imgJoint_2.Visible = False
        imgJoint_3.Visible = False
        picCHS_Y.Visible = False
        picCHS_X.Visible = False
        picCHS_Kgap.Visible = False
        picCHS_Kolap.Visible = False
        mIs_TY = False
        mIs_X = False
        mIs_Kgap = False
        mIs_Kolap = False
        mIs_2KT = False

        Select Case index
            Case 0
                If mIsRHS Then
                    imgJoint_0.Visible = True
                Else
                    picCHS_Y.Visible = True
                End If
                mJointType = "Y"
                mIs_TY = True
                SetUpTY()
            Case 1
                If mIsRHS Then
                    imgJoint_1.Visible = True
                Else
                    picCHS_X.Visible = True
                End If
                mJointType = "X"
                mIs_X = True
                SetUpTY()
            Case 2
                If mIsRHS Then
                    imgJoint_2.Visible = True
                Else
                    picCHS_Kgap.Visible = True
                End If
                mJointType = mtype_Kgap
                mIs_Kgap = True
                SetUpKgap()
            Case 3
                If mIsRHS Then
                    imgJoint_3.Visible = True
                Else
                    picCHS_Kolap.Visible = True
                End If
                ' Hides or shows the RHS overlap picture directly from mIsRHS.
                imgJoint_3.Visible = mIsRHS
                mJointType = mtype_Kolap
                mIs_Kolap = True
                SetUpKoverlap()
            Case 4
        End Select

        ' Recalculates after every joint change so the results match the new layout and flags.
        Recalculate_All()

    End Sub

End Class
End Namespace
