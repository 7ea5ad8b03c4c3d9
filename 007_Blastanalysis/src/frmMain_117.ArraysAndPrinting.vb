Imports System.Math
Imports System.Drawing.Printing

Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Classifies each direction by comparing total resistance with mRtotElastic and mRtotPlastic.
    ''' Result 4 means both the positive and negative peaks reached at least elastoplastic;
    ''' otherwise the worse of the two (1 to 3) is returned.
    ''' </summary>
    Private Function GetResponseType(ByRef Rmax As Double, ByRef Rmin As Double) As Short 'returns 1 = elastic, 2 = elastoplastic, 3 = plastic
        Dim rtot_p As Double, rtot_n As Double
        Dim respmax As Double, respmin As Double
        Dim resp As Double
        Dim respText As String
        Dim Utemp As Double

        ' With mass treated as gravity load, the static load is added when blast acts with gravity
        ' and subtracted when it opposes it. For example, Rmax 50 and mWstatic 10 give 60 or 40.
        If mMassAsGravityLoad Then
            If BlastWithGravity Then
                rtot_p = Rmax + mWstatic
                rtot_n = Rmin + mWstatic
            Else
                rtot_p = Rmax - mWstatic
                rtot_n = Rmin - mWstatic
            End If
        Else
            rtot_p = Rmax
            rtot_n = Rmin
        End If
        Utemp = rtot_p
        ' Bands are half-open: a value exactly at mRtotElastic counts as elastoplastic, and one
        ' exactly at mRtotPlastic counts as plastic.
        Select Case Utemp
            Case Is < mRtotElastic
                respmax = 1
            Case Is < mRtotPlastic
                respmax = 2
            Case Is >= mRtotPlastic
                respmax = 3
        End Select
        ' The negative peak is classified by magnitude, so it uses the same positive limits.
        Utemp = Abs(rtot_n)
        Select Case Utemp
            Case Is < mRtotElastic
                respmin = 1
            Case Is < mRtotPlastic
                respmin = 2
            Case Is >= mRtotPlastic
                respmin = 3
        End Select
        ' Both sides must be 2 or more to give 4; an elastic side on either face falls back to
        ' Max.
        If respmax >= 2 And respmin >= 2 Then
            GetResponseType = 4
        Else
            GetResponseType = Max(respmax, respmin)
        End If
        AddCalcDetails("Oscillator response.")
        AddCalcDetails("Max spring F =" & Format(Rmax, "0.00"))
        AddCalcDetails("Min spring F =" & Format(Rmin, "0.00"))

        AddCalcDetails("Rtot +ve =" & Format(rtot_p, "0.00"))
        AddCalcDetails("Rtot -ve =" & Format(rtot_n, "0.00"))

        AddCalcDetails("elastic load limit +ve =" & Format(mOsc.ElasticLoadLimitC, "0.00"))
        AddCalcDetails("elastic load limit -ve =" & Format(mOsc.ElasticLoadLimitT, "0.00"))

        resp = respmax
        Select Case resp
            Case 3
                respText = "plastic"
            Case 2
                respText = "elastoplastic"
            Case 1
                respText = "elastic"
        End Select
        AddCalcDetails("response  +ve =" & respText)
        AddCalcDetails("response  +ve =" & respmax)

        resp = respmin
        Select Case resp
            Case 3
                respText = "plastic"
            Case 2
                respText = "elastoplastic"
            Case 1
                respText = "elastic"
        End Select
        AddCalcDetails("response  -ve =" & respText)
        AddCalcDetails("response  -ve =" & respmin)
        AddCalcDetails("response type =" & GetResponseType)
        AddCalcDetails(vbNewLine)
    End Function
    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis)
        Dim n As Short, i As Integer
        Dim nN As Integer, nM As Integer, nS As Integer, nSR As Short
        Dim memA(,) As Double, nodesA(,) As Double, sralloc(,) As Double

        'create 2D array of nodes, members etc
        nN = 37
        nM = nN - 1
        nS = 2
        i = 0
        ' mSpan is in mm. For example, a 7200 mm span gives 200 mm, or 0.2 m, members.
        mMemberLengthmm = mSpan / nM
        mMemberLengthm = mSpan * 0.001 / nM

        'node coords
        ReDim nodesA(nN, 2)
        ' Index 0 is left unused in every array here; nodes, members and releases count from 1.
        ReDim mNodeCoords(nN, 2)
        For n = 1 To nN
            nodesA(n, 1) = (n - 1) * mMemberLengthm
            nodesA(n, 2) = 0
            mNodeCoords(n, 1) = nodesA(n, 1)
            mNodeCoords(n, 2) = nodesA(n, 2)
        Next
        ReDim memA(nM, 8) 'first dimension of the array has 1 more element than the number of members to allow easy reference, 
        For n = 1 To nM
            memA(n, 1) = n
            memA(n, 2) = n + 1
            ' Area and Ix go from mm-based units to m-based units (divided by 1000^2 and 1000^4)
            ' to match the coordinates in metres.
            memA(n, 3) = mArea / 1000 ^ 2
            memA(n, 4) = mIx / 1000 ^ 4
            memA(n, 5) = 1
            'NB order of params in array is init(1, 1), fin(1, 2), each element of the array is an array of properties for a given member
        Next

        'release arrays
        ReDim sralloc(nS, 8)
        ' An mLoading outside 0 to 10 leaves both release rows zero while nS stays 2.
        Select Case mLoading
            Case 0, 1, 2
                sralloc(1, 1) = 1
                sralloc(1, 2) = 12
                sralloc(2, 1) = nN
                sralloc(2, 2) = 12
            Case 3, 4, 5 'column ends pinned, for now only pin translation fixed
                sralloc(1, 1) = 1
                sralloc(1, 2) = 12
                sralloc(2, 1) = nN
                sralloc(2, 2) = 123
            Case 6, 7, 8
                sralloc(1, 1) = 1
                sralloc(1, 2) = 123
                sralloc(2, 1) = nN
                sralloc(2, 2) = 123
            Case 9, 10
                ' Only one support row, at the last node, so nS is cut to 1 and the array is
                ' redimensioned to match.
                nS = 1
                ReDim sralloc(nS, 8)
                sralloc(1, 1) = nN
                sralloc(1, 2) = 123
        End Select

        ' i is still 0 here, so no support springs are passed.
        With l2D
            .EYoung = mEyoung * 1000
            .NumberofNodes = nN
            .NumberofMembers = nM
            .NumberofSupportReleases = nS
            .NumberofSupportSprings = i
            .PassNodeArray(nodesA)
            .PassMemberArray(memA)
            .PassSupportReleaseArray(sralloc)
        End With


    End Sub
    ''' <summary>
    ''' Call this after Write2DStructureArrays. It reads NumberofNodes and NumberofMembers from
    ''' l2Dblast and mMemberLengthm from the structure step.
    ''' </summary>
    Private Sub Write2DLoadArrays(ByRef l2Dblast As cStiffnessAnalysis, ByRef l2Dstatic As cStiffnessAnalysis)
        Dim n As Short, e As Short, nf As Short, nl As Short, m As Short, n3 As Short
        Dim mg As Double, wd As Double, wkNm As Double

        mg = mWstatic / mSpan 'kN/m
        ' The blast load is set up as a unit total, 1 spread over the span or split between nodes,
        ' so the loads below sum to 1.
        wd = 1 / (mSpan * 0.001) 'blast only
        wkNm = mWstatic / 1000 'kN/m

        With l2Dblast
            ' "/" is floating division and the result is rounded into Short. The node numbers are
            ' exact only while NumberofNodes - 1 divides by 6, as 36 does.
            nf = 1 + (.NumberofNodes - 1) / 3 '13 for B42 for middle 3rd point
            nl = 1 + (.NumberofNodes - 1) * 2 / 3 '25 for B42
            m = 1 + (.NumberofNodes - 1) / 2 '19 for B42 for midspan
            n3 = 1 'node at support in B42
        End With

        'mLoading
        '0 = Main Ax, UDL over whole main span, restraint =c/c torsional, vertical plane =pinned
        '1 = Main Ax, conc at mid span, restraint =c/c torsional, in plane =fixed
        '2 = Main Ax, conc at third points, restraint =c/c torsional, vertical plane =fixed
        '3 = Main Bx, UDL over whole main span, restraint =pinned
        '4 = Main Bx, conc at mid span, restraint =pinned
        '5 = Main Bx, conc at third points, restraint =pinned
        '6 = Main Cx, UDL over whole main span, restraint =fixed
        '7 = Main Cx, conc at mid span, restraint =fixed
        '8 = Main Cx, conc at third points, restraint =fixed
        '9 = conc at free end of cantilever (node 1)
        '10 = UDL on cantilever
        Select Case mLoading
            ' An mLoading outside 0 to 10 sets no blast loads and leaves the earlier counts and
            ' arrays as they were.
            Case 0, 3, 6, 10 'mLoading
                'SDOF analysis affects only one set of member loads - irrespective of the number of loadings specified x, y, direct tension etc?
                l2Dblast.NumberofNodeLoads = 0
                l2Dblast.NumberofMemberLoads = l2Dblast.NumberofMembers
                ReDim mUmBlast(l2Dblast.NumberofMemberLoads, 14)
                For n = 1 To l2Dblast.NumberofMembers
                    mUmBlast(n, 1) = n
                    mUmBlast(n, 2) = n + 1
                    mUmBlast(n, 3) = 1
                    mUmBlast(n, 4) = -wd 'local x dirn
                    mUmBlast(n, 5) = -wd ' local y dirn
                    mUmBlast(n, 6) = 0
                    mUmBlast(n, 7) = mMemberLengthm
                    mUmBlast(n, 14) = 2 'UVL
                Next

            Case 1, 4, 7
                'load ordered as below, nodes in column one, node or ML in column 2, load type in col 3(rel abt elastic NA for nodes)
                'load 1 left node, load 2 right node
                l2Dblast.NumberofNodeLoads = 1
                l2Dblast.NumberofMemberLoads = 0
                ReDim mUnBlast(l2Dblast.NumberofNodeLoads, 3)
                mUnBlast(1, 1) = m
                mUnBlast(1, 2) = 2
                mUnBlast(1, 3) = -1
            Case 2, 5, 8
                l2Dblast.NumberofNodeLoads = 2
                l2Dblast.NumberofMemberLoads = 0
                ReDim mUnBlast(l2Dblast.NumberofNodeLoads, 3)
                mUnBlast(1, 1) = nf
                mUnBlast(1, 2) = 2
                ' The two third-point loads of 0.5 each keep the same unit total as the single
                ' central load.
                mUnBlast(1, 3) = -0.5
                mUnBlast(2, 1) = nl
                mUnBlast(2, 2) = 2
                mUnBlast(2, 3) = -0.5
            Case 9
                l2Dblast.NumberofNodeLoads = 1
                l2Dblast.NumberofMemberLoads = 0
                ReDim mUnBlast(l2Dblast.NumberofNodeLoads, 3)
                mUnBlast(1, 1) = n3
                mUnBlast(1, 2) = 2
                mUnBlast(1, 3) = -1
        End Select

        'NB Untested dynamic node loads
        With l2Dstatic
            ' String match against the MASS_ constants. Any other text sets no static loads and
            ' leaves the earlier counts unchanged.
            Select Case mBeamMass
                Case MASS_UDL
                    .NumberofNodeLoads = 0
                    .NumberofMemberLoads = .NumberofMembers
                    ReDim mAmMass(.NumberofMemberLoads, 14)
                    For n = 1 To .NumberofMembers
                        mAmMass(n, 1) = n
                        mAmMass(n, 2) = n + 1
                        mAmMass(n, 3) = 1
                        ' The UDL mass uses mg (mWstatic / mSpan), while the node cases use wkNm
                        ' (mWstatic / 1000).
                        mAmMass(n, 4) = -mg 'local x dirn
                        mAmMass(n, 5) = -mg ' local y dirn
                        mAmMass(n, 6) = 0
                        mAmMass(n, 7) = mMemberLengthm
                        mAmMass(n, 14) = 2 'UVL
                    Next
                Case MASS_CENTRAL
                    .NumberofNodeLoads = 1
                    .NumberofMemberLoads = 0
                    ReDim mAnMass(.NumberofNodeLoads, 3)
                    mAnMass(1, 1) = m
                    mAnMass(1, 2) = 2
                    mAnMass(1, 3) = -wkNm
                Case MASS_THIRD
                    .NumberofNodeLoads = 2
                    .NumberofMemberLoads = 0
                    ReDim mAnMass(.NumberofNodeLoads, 3)
                    mAnMass(1, 1) = nf
                    mAnMass(1, 2) = 2
                    ' Split in half so that the two third-point loads sum to the same total as the
                    ' central case.
                    mAnMass(1, 3) = -wkNm / 2
                    mAnMass(2, 1) = nl
                    mAnMass(2, 2) = 2
                    mAnMass(2, 3) = -wkNm / 2
                Case MASS_END
                    .NumberofNodeLoads = 1
                    .NumberofMemberLoads = 0
                    ReDim mAnMass(.NumberofNodeLoads, 3)
                    mAnMass(1, 1) = n3 'node at support in B42
                    mAnMass(1, 2) = 2
                    mAnMass(1, 3) = -wkNm
            End Select
        End With

    End Sub
    Private Sub GotFocus_Renamed(ByRef obj As Control)
        ' FromOle reads the value in BGR byte order, not RGB.
        obj.BackColor = ColorTranslator.FromOle(&HC0FFFF)
    End Sub
    Private Sub LostFocus_Renamed(ByRef obj As Control)
        obj.BackColor = Color.White
    End Sub
    Private Sub DisplayBS5950warnings()
        Dim msg As New cMessage
        Dim msgc2 As New Collection, msgc1 As Collection

        ' Both lists are cleared first so that repeated checks do not pile up messages.
        DisplayListWarning(lstWarnings, "CLEAR")
        DisplayListError(lstErrors, "CLEAR")
        ' mCodeCheck is typed Object and bound late. It must expose ErrorsCollection and
        ' WarningsCollection, each holding cMessage items.
        msgc2 = mCodeCheck.ErrorsCollection
        For Each msg In msgc2
            DisplayListError(lstErrors, msg.Message)
        Next
        ' Beeps on errors only, not on warnings.
        If msgc2.Count > 0 Then Beep()
        msgc1 = mCodeCheck.WarningsCollection
        For Each msg In msgc1
            DisplayListWarning(lstWarnings, msg.Message)
        Next

    End Sub
    Private Sub RunAISC2005()
        Dim code As String
        Dim fy As Double


        DisplayError(lblCodeError, "clear")

        ' InStr returns 0 when "LRFD" is absent, so any other text, including an empty string,
        ' selects ASD.
        If InStr(mCodeToUse, "LRFD") > 0 Then
            code = "LRFD"
        Else
            code = "ASD"
        End If
        ' A new checker replaces mCCRunAISC even when the Fy check below exits early.
        mCCRunAISC = New cAisc2005RunBLAST

        ' An indeterminate check state also converts to True.
        mCCRunAISC.PhiFactorsSetToOne = CBool(chkAISCphi.CheckState)

        ' Val gives 0 for blank or non-numeric text. Only Fy is checked for this; the other inputs
        ' pass through as 0.
        mLb = Val(txtCodeCheckIn_3.Text)
        mLcolX = Val(txtCodeCheckIn_4.Text)
        mLcolY = Val(txtCodeCheckIn_5.Text)
        mCb = Val(txtCodeCheckIn_0.Text)
        mCmx = Val(txtCodeCheckIn_1.Text)
        mCmy = Val(txtCodeCheckIn_2.Text)
        mPu = Val(txtCodeCheckIn_6.Text)
        mMux = Val(txtCodeCheckIn_7.Text)
        mMuy = Val(txtCodeCheckIn_8.Text)
        mVu = Val(txtCodeCheckIn_9.Text)
        fy = Val(txtCodeCheckIn_12.Text)
        If fy <= 0 Then
            DisplayError(lblCodeError, "Fy not set")
            Exit Sub
        End If
        With mCCRunAISC
            .InputData(mS, True, CSng(fy), "n.a", mCb, mCmx, mCmy, _
                       "X", mLb, mLcolX, mLcolY, mPu, _
                       mMux, mMuy, mVu, _
                       "UK", code, "US")
            .DisplayAISCcodeCheckResults()
            ' The property is read back after InputData, so the label shows the value the checker
            ' holds.
            If mCCRunAISC.PhiFactorsSetToOne Then
                lblCodeClause_3.Text = Chr(248) & ", omega are all 1.0"
            Else
                lblCodeClause_3.Text = Chr(248) & ", omega are normal"
            End If
        End With
    End Sub
    Private Sub DisplayPassFail(ByRef lbl As Label, ByRef IR As Double)
        ' -99 means no ratio, and the label is hidden. A ratio of exactly 1 passes.
        If IR = -99 Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            If IR <= 1 Then
                lbl.BackColor = Color.Lime
                lbl.Text = ""
            Else
                lbl.BackColor = Color.Red
                lbl.Text = "X"
            End If
        End If
    End Sub
    Private Sub PrintOutput()
        ' Page counters are reset for every job because PrintReports advances them across pages.
        mPageNumber = 0
        mPageCount = 0
        Dim pd As New PrintDocument
        pd.PrintController = New StandardPrintController() 'Prevents status dialogue from appearing Required if program triggers >2 print jobs or in preview mode
        If dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pd.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: 0.4 in on the left and 0.1 in on the other
            ' sides.
            pd.DefaultPageSettings.Margins = New Margins(40, 10, 10, 10)
            pd.OriginAtMargins = True
        Else
            ' On cancel, the method exits before the handler is attached, so nothing is printed.
            pd = Nothing
            Exit Sub
        End If
        AddHandler pd.PrintPage, AddressOf PrintReports
        If mIsPrintPreview Then
            dlgPrintPreview.Document = pd
            dlgPrintPreview.UseAntiAlias = True

            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            pd.Print() 'PrintOutput
        End If
        ' ShowDialog is modal and Print runs synchronously, so rendering has finished before the
        ' handler is detached.
        RemoveHandler pd.PrintPage, AddressOf PrintReports
    End Sub
    Private Sub PrintReports(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Only the first flag that is set is printed, in this order, so ResetPrintingFlags should
        ' clear the others before a job.
        If mPrintBeamCheckResults Then
            PrintBeamCheckResults(e)
        ElseIf mPrintSDOFResultTable Then
            PrintSDOFResultTable(e, mPageCount)
            ' mPageCount is read after the call; -1 asks for another page of the table.
            If mPageCount = -1 Then e.HasMorePages = True
        ElseIf mPrintSDOFoutput Then
            PrintSDOFoutput(e)
        ElseIf mPrintUserSDOFoutput Then
            PrintUserSDOFoutput(e)
        End If
    End Sub
    Private Sub ResetPrintingFlags()
        ' Assigning 0 to a Boolean gives False.
        mPrintBeamCheckResults = 0
        mPrintSDOFResultTable = 0
        mPrintSDOFoutput = 0
        mPrintUserSDOFoutput = 0
    End Sub
End Class
