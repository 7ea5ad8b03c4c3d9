' Sets up a form that checks joints between hollow sections, saves and reloads its inputs, and
' runs the design check. The Load handler sizes the shared per-member arrays, sets defaults and
' selects the T/Y layout. SaveDataFile and OpenDataFile share one line-by-line text layout, so
' their read and write orders must stay in step. Recalculate_All validates the inputs, rebuilds
' the calculation log through AddCalcDetails, checks Table 7.8, and then runs one joint-type
' routine. After that it computes ratios, draws the geometry and displays the results.
Imports System.Math
Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These result labels are among those blanked by ClearDisplay.
    ''' </summary>
    Public WithEvents lblRes_40 As System.Windows.Forms.Label
    Public WithEvents lblRes_34 As System.Windows.Forms.Label
    Public WithEvents lblRes_33 As System.Windows.Forms.Label
    Public WithEvents lblRes_32 As System.Windows.Forms.Label
    Public WithEvents lblRes_31 As System.Windows.Forms.Label
    Public WithEvents lblRes_30 As System.Windows.Forms.Label
    Public WithEvents lblRes_24 As System.Windows.Forms.Label
    Public WithEvents lblRes_23 As System.Windows.Forms.Label
    Public WithEvents lblRes_22 As System.Windows.Forms.Label
    Public WithEvents lblRes_21 As System.Windows.Forms.Label
    Public WithEvents lblRes_20 As System.Windows.Forms.Label
    Public WithEvents lblRes_45 As System.Windows.Forms.Label
    Public WithEvents lblMop As System.Windows.Forms.Label
    Public WithEvents lblMip As System.Windows.Forms.Label
    Public WithEvents lblAxial As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Picking an entry raises OpenFile, which goes back through OpenFile so that a file is
    ''' re-added only after it loads.
    ''' </summary>
    Private WithEvents m_MruList As cMruList           'list of most recently used files
    ''' <summary>
    ''' The property is write-only, so the value lands in mRegisteredUser and cannot be read back
    ''' through this property.
    ''' </summary>
    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    Private Sub BSEN_1993_1_8_joints_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mAppName = "BS EN 1993-1-8 : 2005 - 7.5 RHS/CHS section joints"
        mVersion = "1.0.0"
        mVersionDate = "18 Feb 2013"
        mTitle = mAppName

        ' Each ReDim bound of 3 gives indices 0 to 3. Recalculate_All reads index 0 up to
        ' mNumBraces, and reads 1 to 3 when it copies diameters. mBe_ov gets indices 0 to 2 and
        ' mIR gets 4 by 6 slots.
        ReDim mB(3), mH(3), mt(3), mFy(3), mClass(3)
        ReDim mSect(3)
        ReDim mTheta(3)
        ReDim mNeta(3)
        ReDim mBeff(3)
        ReDim mBep(3)
        ReDim mBe_ov(2)

        ReDim mN_Ed(3), mMip_Ed(3), mMop_Ed(3)
        ReDim mN_Rd(3)
        ReDim mN_Rd_case(3)
        ReDim mMip_Rd(3)
        ReDim mMop_Rd(3)
        ReDim mMip_Rd_case(3)
        ReDim mMop_Rd_case(3)
        ReDim mIR(3, 5)

        m_MruList = New cMruList("BSEN1993_MRU", "frmJoint", mnuFileM, 5)    ' List is stored in this application's section of the registry

        lblGen_5.Text = " " & ChrW(&H19F) & vbNewLine & "<=90" & vbNewLine & ">=30"
        ' The default gap goes into both the field and its text box so that they agree before any
        ' recalculation.
        mGap = 25
        txtIn_gap.Text = mGap
        mRolled = True
        mOverlapIsWelded = False

        ' Exactly one joint-type flag is left True before SetUpTY runs, because Recalculate_All
        ' dispatches on these flags.
        imgJoint_0.Visible = True
        mIs_TY = True

        mIs_X = False
        mIs_Kgap = False
        mIs_Kolap = False
        mIs_2KT = False
        SetUpTY()

        mRHSbrace = True
        optBraceType_0.Checked = True

        txtIn_27.Visible = False    'not used for T&Y
        txtIn_28.Visible = False    'not used for T&Y
        txtIn_37.Visible = False    'not used for T&Y
        txtIn_38.Visible = False    'not used for T&Y

        Me.Text = mAppName

        txtIn_01.Focus()            'setting focus here runs the GotFocus event

    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)
    End Sub

    ''' <summary>
    ''' The file joins the recent list only when OpenDataFile returns without an exception. Any
    ''' failure, including one from FileOpen or from reading past the end, is shown in a message box
    ''' and not rethrown.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)
        Try
            OpenDataFile(file_name)
            m_MruList.Add(file_name)
        Catch ex As Exception
            MsgBox("Unable to open " & file_name & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one value per line: the file name, a header, the joint type, the brace flag as
    ''' Boolean text, the input boxes in a fixed order, then the gap, the overlap and mTpFlange and
    ''' mTpWeb. OpenDataFile reads the lines back by position, so any line inserted here must also
    ''' be added there at the same place.
    ''' </summary>
    Private Sub SaveDataFile(ByRef fname As String)

        Dim fnum As Short

        ' FreeFile supplies an unused file number, which every later print and the close use.
        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Output)

        PrintLine(fnum, fname)
        PrintLine(fnum, "BS EN 1993-1-8 joint input")
        PrintLine(fnum, mJointType)
        PrintLine(fnum, mRHSbrace)

        PrintLine(fnum, txtIn_01.Text)
        PrintLine(fnum, txtIn_02.Text)
        PrintLine(fnum, txtIn_03.Text)
        PrintLine(fnum, txtIn_04.Text)
        PrintLine(fnum, txtIn_06.Text)
        PrintLine(fnum, txtIn_07.Text)

        PrintLine(fnum, txtIn_11.Text)
        PrintLine(fnum, txtIn_12.Text)
        PrintLine(fnum, txtIn_13.Text)
        PrintLine(fnum, txtIn_14.Text)
        PrintLine(fnum, txtIn_15.Text)
        PrintLine(fnum, txtIn_16.Text)
        PrintLine(fnum, txtIn_17.Text)
        PrintLine(fnum, txtIn_18.Text)

        PrintLine(fnum, txtIn_21.Text)
        PrintLine(fnum, txtIn_22.Text)
        PrintLine(fnum, txtIn_23.Text)
        PrintLine(fnum, txtIn_24.Text)
        PrintLine(fnum, txtIn_25.Text)
        PrintLine(fnum, txtIn_26.Text)
        PrintLine(fnum, txtIn_27.Text)
        PrintLine(fnum, txtIn_28.Text)

        PrintLine(fnum, txtIn_31.Text)
        PrintLine(fnum, txtIn_32.Text)
        PrintLine(fnum, txtIn_33.Text)
        PrintLine(fnum, txtIn_34.Text)
        PrintLine(fnum, txtIn_35.Text)
        PrintLine(fnum, txtIn_36.Text)
        PrintLine(fnum, txtIn_37.Text)
        PrintLine(fnum, txtIn_38.Text)

        PrintLine(fnum, txtIn_gap.Text)
        PrintLine(fnum, txtIn_olap.Text)

        PrintLine(fnum, mTpFlange)
        PrintLine(fnum, mTpWeb)

        FileClose(fnum)

    End Sub
    ''' <summary>
    ''' The values are mapped back purely by line position. The first two lines are read and
    ''' discarded without checking the header, so any text file with enough lines is accepted.
    ''' </summary>
    Private Sub OpenDataFile(ByRef fname As String)

        Dim fnum As Short
        Dim strInput As String

        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Input)
        ' The Finally block closes the file even when LineInput hits end of file early. The
        ' exception still reaches OpenFile, which reports it.
        Try

        strInput = LineInput(fnum)
        strInput = LineInput(fnum)
        strInput = LineInput(fnum)
        mJointType = strInput
        ' Checking the option button and calling optJoint_Changed applies the joint layout before
        ' the input boxes are filled. A joint-type string that matches no case leaves the current
        ' layout in place.
        Select Case mJointType
            Case "Y"
                optJoint_0.Checked = True
                optJoint_Changed(0)

            Case "X"
                optJoint_1.Checked = True
                optJoint_Changed(1)

            Case mtype_Kgap
                optJoint_2.Checked = True
                optJoint_Changed(2)

            Case mtype_Kolap
                optJoint_3.Checked = True
                optJoint_Changed(3)

            Case mtype_KT
                optJoint_4.Checked = True
                optJoint_Changed(4)
        End Select

        strInput = LineInput(fnum)
        ' The Boolean was written as text. Any value other than "true" in any letter case selects
        ' CHS braces.
        If strInput.ToUpper = "TRUE" Then
            mRHSbrace = True
            optBraceType_0.Checked = True
        Else
            mRHSbrace = False
            optBraceType_1.Checked = True
        End If

        strInput = LineInput(fnum)
        txtIn_01.Text = strInput

        strInput = LineInput(fnum)
        txtIn_02.Text = strInput

        strInput = LineInput(fnum)
        txtIn_03.Text = strInput

        strInput = LineInput(fnum)
        txtIn_04.Text = strInput

        strInput = LineInput(fnum)
        txtIn_06.Text = strInput

        strInput = LineInput(fnum)
        txtIn_07.Text = strInput

        strInput = LineInput(fnum)
        txtIn_11.Text = strInput

        strInput = LineInput(fnum)
        txtIn_12.Text = strInput

        strInput = LineInput(fnum)
        txtIn_13.Text = strInput

        strInput = LineInput(fnum)
        txtIn_14.Text = strInput

        strInput = LineInput(fnum)
        txtIn_15.Text = strInput

        strInput = LineInput(fnum)
        txtIn_16.Text = strInput

        strInput = LineInput(fnum)
        txtIn_17.Text = strInput

        strInput = LineInput(fnum)
        txtIn_18.Text = strInput

        strInput = LineInput(fnum)
        txtIn_21.Text = strInput

        strInput = LineInput(fnum)
        txtIn_22.Text = strInput

        strInput = LineInput(fnum)
        txtIn_23.Text = strInput

        strInput = LineInput(fnum)
        txtIn_24.Text = strInput

        strInput = LineInput(fnum)
        txtIn_25.Text = strInput

        strInput = LineInput(fnum)
        txtIn_26.Text = strInput

        strInput = LineInput(fnum)
        txtIn_27.Text = strInput

        strInput = LineInput(fnum)
        txtIn_28.Text = strInput

        strInput = LineInput(fnum)
        txtIn_31.Text = strInput

        strInput = LineInput(fnum)
        txtIn_32.Text = strInput

        strInput = LineInput(fnum)
        txtIn_33.Text = strInput

        strInput = LineInput(fnum)
        txtIn_34.Text = strInput

        strInput = LineInput(fnum)
        txtIn_35.Text = strInput

        strInput = LineInput(fnum)
        txtIn_36.Text = strInput

        strInput = LineInput(fnum)
        txtIn_37.Text = strInput

        strInput = LineInput(fnum)
        txtIn_38.Text = strInput

        strInput = LineInput(fnum)
        txtIn_gap.Text = strInput

        strInput = LineInput(fnum)
        txtIn_olap.Text = strInput

        ' The last two saved lines, written from mTpFlange and mTpWeb, are loaded into the
        ' reinforcement text boxes.
        strInput = LineInput(fnum)
        txtReinforcement_0.Text = strInput

        strInput = LineInput(fnum)
        txtReinforcement_2.Text = strInput

        Finally
            FileClose(fnum)
        End Try

    End Sub
    ''' <summary>
    ''' Appends one line to the log. Recalculate_All empties mCalcDetails first, so each run starts
    ''' a fresh log.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub


    Private Sub Recalculate_All()

        ' Returns at once while the form is still initialising, so that events fired during setup
        ' do not run a calculation.
        If mIsInitialising = True Then Exit Sub

        Dim IsError As Boolean
        Dim i As Short
        Dim CheckOK As Boolean = True
        Dim msg As cMessageJoint
        Dim sp As Double
        Dim msgTxt As String = ""
        Dim mOverlap As Single

        ' For CHS braces mH holds the diameter and is copied into mB for members 1 to 3. Index 0
        ' is left unchanged.
        If mRHSbrace = False Then           'non-rectangular sect
            For i = 1 To 3
                mB(i) = mH(i)
            Next i
        End If

        'first check inputs
        mIsPrintAllowed = False

        ' Returns early when IsError comes back True. In that case mIsPrintAllowed stays False and
        ' the log is left as it was.
        CheckInputData(IsError)
        If IsError = True Then Exit Sub

        mCalcDetails = ""
        AddCalcDetails("BS EN 1993-1-8:2005 Section 7.5")
        AddCalcDetails("ƔM5 = " & mGammaM5)
        If mRHSbrace = True Then
            AddCalcDetails("Braces are RHS")
        Else
            AddCalcDetails("Braces are CHS")
        End If

        mNumBraces = fncNumBraces()

        ' The loop starts at 0, so member 0 is logged along with each brace up to mNumBraces.
        For i = 0 To mNumBraces
            If mRHSbrace = True Then
                AddCalcDetails(" i = " & i & "  h(i) = " & mH(i) & "  b(i) = " & mB(i) & "  t(i) = " & mt(i) & "  Fy(i) = " & mFy(i))
            Else
                AddCalcDetails(" i = " & i & "  d(i) = " & mH(i) & "  t(i) = " & mt(i) & "  Fy(i) = " & mFy(i))

            End If
        Next i

        ' CheckOK starts True, so only the check itself can block the calculation. mBeta is
        ' computed whether or not the check passes.
        CheckTable7_8(CheckOK)
        mBeta = fncBeta()

        If CheckOK = False Then    'check failed. Calculations will not be valid
            'list error in messages
            For Each msg In mcMessages
                ' Each stored message is followed by a blank line in the messages box.
                msgTxt = msgTxt & msg.Message & vbCrLf & vbCrLf
            Next
            txtMessages.Text = msgTxt
            DisplayError("Table 7.8 check fails")
        Else
            'standard ok to use, so proceed with  calculations
            CalcFunctions()
            mIsPrintAllowed = True

            ' Select Case True runs only the first branch whose condition is True, so the order of
            ' the cases decides which routine runs if more than one flag is set.
            Select Case True
                Case mIs_TY Or mIs_X
                    Calc_T_X()

                Case mIs_Kgap = True
                    CheckValidEccentricity()

                    calc_K()

                Case mIs_Kolap

                    ' The overlap length is the overlap ratio as a percentage of h1 divided by
                    ' cos(θ1+θ2−π/2), with the angles in radians. For example, a ratio of 50 with
                    ' h1 = 100 and θ1 = θ2 = π/4 gives cos(0) = 1 and an overlap of 50.
                    mOverlap = mOverlapRatio / 100 * (mH(1) / Cos(mTheta(1) + mTheta(2) - PI / 2))

                    ' Continuing that example, sp = −50 × (cos 45° + sin 45°/tan 45°) = −50 ×
                    ' 1.414 ≈ −70.7, which is shown as "-71". A negative gap stands for the
                    ' overlap.
                    sp = -mOverlap * (Cos(mTheta(2)) + Sin(mTheta(2)) / Tan(mTheta(1)))
                    ' The reset gap is reported both in the messages collection and in the
                    ' calculation log.
                    msg = New cMessageJoint
                    msg.Message = "overlap gap reset to = " & sp.ToString("0")
                    mcMessages.Add(msg)
                    AddCalcDetails("overlap gap reset to = " & sp.ToString("0"))

                    CheckValidEccentricity()
                    Calc_KO()

                Case mIs_2KT = True
                    Calc_KT()

                Case Else
                    MsgBox("fall through in RecalculateAll")
            End Select

            ' CalcIR runs after the joint-type routine and before drawing and display, which come
            ' next.
            CalcIR()

            ' The geometry bitmap is drawn at the current size of the picture box.
            picPlot.Image = Draw_geometryBMP(picPlot.Width, picPlot.Height)
            'displayresults will display general results and call specific routine for each case
            DisplayResults()
        End If
    End Sub
    ''' <summary>
    ''' Blanks the output and result labels and hides the pass/fail labels, so no results from an
    ''' earlier run are left showing.
    ''' </summary>
    Private Sub ClearDisplay()
        lblOut_5.Text = ""
        lblOut_6.Text = ""
        lblOut_7.Text = ""
        lblOut_8.Text = ""
        lblOut_9.Text = ""
        lblOut_10.Text = ""
        lblRes_10.Text = ""
        lblRes_11.Text = ""
        lblRes_12.Text = ""
        lblRes_13.Text = ""
        lblRes_14.Text = ""
        lblRes_20.Text = ""
        lblRes_21.Text = ""
        lblRes_22.Text = ""
        lblRes_23.Text = ""
        lblRes_24.Text = ""
        lblRes_30.Text = ""
        lblRes_31.Text = ""
        lblRes_32.Text = ""
        lblRes_33.Text = ""
        lblRes_34.Text = ""
        lblRes_40.Text = ""
        lblRes_41.Text = ""
        lblRes_42.Text = ""
        lblRes_43.Text = ""
        lblRes_44.Text = ""
        lblRes_45.Text = ""
        lblPassFail_0.Visible = False
        lblPassFail_1.Visible = False
        lblPassFail_2.Visible = False
        lblPassFail_3.Visible = False
        lblPassFail_4.Visible = False

    End Sub
End Class
