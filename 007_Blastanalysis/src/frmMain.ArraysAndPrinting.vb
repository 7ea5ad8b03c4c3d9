' Holds helper members of the main form that classify the oscillator's response from its peak
' spring forces, and that build the geometry and load arrays for the 2D stiffness analysis
' objects. They also run the AISC 2005 code check from the input text boxes and show the
' code-check messages and pass/fail marks. Write2DStructureArrays must run before
' Write2DLoadArrays, because the load code reads NumberofNodes and NumberofMembers back from the
' analysis objects and uses the member length it stores in mMemberLengthm. For printing,
' PrintOutput wires PrintReports to the PrintPage event, and PrintReports prints whichever report
' flag is set first, so callers set exactly one flag, after ResetPrintingFlags.
Imports System.Math
Imports System.Drawing.Printing
Imports Blast_analysis.Vb2DStiffnessMethod

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed As Object, so the ErrorsCollection and WarningsCollection reads in
    ''' DisplayBS5950warnings are late-bound and fail only at run time if the assigned object lacks
    ''' them.
    ''' </summary>
    Dim mCodeCheck As Object 'reference, so can change data
    ''' <summary>
    ''' Each side is graded 1 below mRtotElastic, 2 below mRtotPlastic, else 3; both sides at 2 or
    ''' more gives 4, otherwise the larger grade. Example with limits 100 and 150: Rtot +ve 120 and
    ''' -ve -160 grade 2 and 3, giving 4; 120 and -50 grade 2 and 1, giving 2. Rmax and Rmin are
    ''' only read.
    ''' </summary>
    Private Function GetResponseType(ByRef Rmax As Double, ByRef Rmin As Double) As Short
        'gets the overall response type,0 is not yet defined; 1 is Elastic, 2 is elastoplastic, 3 is plastic, 4 is plastic both ways

        Dim mZr1 As Double
        Dim mZr2 As Double
        Dim mRtot1 As Double
        Dim mRtot2 As Double
        Dim zrC As String

        ' With mass as gravity load, the static weight shifts both spring forces by the same
        ' amount: added when blast acts with gravity, subtracted when it acts against it.
        If mMassAsGravityLoad = True Then
            If BlastWithGravity = True Then
                mRtot1 = Rmax + mWstatic
                mRtot2 = Rmin + mWstatic
            Else
                mRtot1 = Rmax - mWstatic
                mRtot2 = Rmin - mWstatic
            End If
        Else
            mRtot1 = Rmax
            mRtot2 = Rmin
        End If

        ' The positive side is compared signed, so a negative total here always grades as elastic.
        Select Case mRtot1
            Case Is < mRtotElastic  'elastic
                mZr1 = 1
            Case Is < mRtotPlastic  'plastic hinge formed
                mZr1 = 2
            Case Is >= mRtotPlastic  'full plastic hinge formed
                mZr1 = 3
        End Select

        ' The rebound side is compared by magnitude, so negative forces use the same positive
        ' limits.
        Select Case Math.Abs(mRtot2)
            Case Is < mRtotElastic  'elastic
                mZr2 = 1
            Case Is < mRtotPlastic  'plastic hinge formed
                mZr2 = 2
            Case Is >= mRtotPlastic  'full plastic hinge formed
                mZr2 = 3
        End Select

        If mZr1 >= 2 And mZr2 >= 2 Then
            GetResponseType = 4
        Else
            GetResponseType = CType(Math.Max(mZr1, mZr2), Short)
        End If

        AddCalcDetails("Oscillator response.")
        AddCalcDetails("Max spring F =" & Format(Rmax, "0.00"))
        AddCalcDetails("Min spring F =" & Format(Rmin, "0.00"))
        AddCalcDetails("Rtot +ve =" & Format(mRtot1, "0.00"))
        AddCalcDetails("Rtot -ve =" & Format(mRtot2, "0.00"))
        ' The limits logged here come from mOsc, not the mRtotElastic and mRtotPlastic thresholds
        ' used for grading above.
        AddCalcDetails("elastic load limit +ve =" & Format(mOsc.ElasticLoadLimitC, "0.00"))
        AddCalcDetails("elastic load limit -ve =" & Format(mOsc.ElasticLoadLimitT, "0.00"))
        Select Case mZr1
            Case 3
                zrC = "plastic"
            Case 2
                zrC = "elastoplastic"
            Case 1
                zrC = "elastic"
        End Select

        AddCalcDetails("response  +ve =" & zrC)
        AddCalcDetails("response  +ve =" & mZr1)

        Select Case mZr2
            Case 3
                zrC = "plastic"
            Case 2
                zrC = "elastoplastic"
            Case 1
                zrC = "elastic"
        End Select

        AddCalcDetails("response  -ve =" & zrC)
        AddCalcDetails("response  -ve =" & mZr2)
        AddCalcDetails("response type =" & GetResponseType)
        AddCalcDetails(ControlChars.CrLf)

    End Function


    ''' <summary>
    ''' Builds a straight beam along x of ne equal members in metres, numbered from 1 (index 0
    ''' unused), copies node coordinates to mNodeCoords for later use, and passes counts and arrays
    ''' to l2D.
    ''' </summary>
    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis)
        'write the node and member arrays for blast loading
        'dimension the arrays

        Dim i As Short

        ' 37 nodes give 36 members, divisible by 2 and 3, so nodes 13, 19 and 25 fall exactly at
        ' 1/3, 1/2 and 2/3 span for the point loads in Write2DLoadArrays; a count where ne - 1 is
        ' not divisible by 6 moves those loads off the true points.
        Dim ne As Integer = 37  'use even number of members for 2D beam analysis so as to have 3rd or 4th pt node
        Dim nm As Integer = ne - 1
        Dim nsr As Integer = 2
        Dim nss As Integer = 0

        ' mSpan is in mm; e.g. 6000 mm gives 166.67 mm, stored also as 0.16667 m for the node x
        ' coordinates and the member load lengths.
        mMemberLengthmm = mSpan / nm
        mMemberLengthm = mSpan * 0.001 / nm

        Dim mNode(,) As Double
        ReDim mNode(ne, 2) '2 as 3d

        ReDim mNodeCoords(ne, 2) '2 as 3d

        For i = 1 To CType(ne, Short)
            mNode(i, 1) = (i - 1) * mMemberLengthm
            mNode(i, 2) = 0
            mNodeCoords(i, 1) = mNode(i, 1)
            mNodeCoords(i, 2) = mNode(i, 2)
        Next

        Dim mMember(,) As Double
        ReDim mMember(nm, 8) '5 is end release and type =1(M,V,N),2(M,V),3(M,N)

        For i = 1 To CType(nm, Short)
            mMember(i, 1) = i
            mMember(i, 2) = i + 1
            ' Area converts mm² to m² (divide by 1e6) and Ix converts mm⁴ to m⁴ (times 1e-12),
            ' matching the metre coordinates.
            mMember(i, 3) = mArea / 1000000.0
            mMember(i, 4) = mIx * 0.000000000001
            mMember(i, 5) = 1 'type  =1(M,V,N),2(M,V),3(M,N)
        Next

        Dim mSupportRelease(,) As Double
        ReDim mSupportRelease(nsr, 8)

        ' Column 1 is the supported node and column 2 its restraint code, 12 or 123; an mLoading
        ' outside 0 to 10 leaves both rows zero while nsr stays 2.
        Select Case mLoading
            Case 0, 1, 2 'pin ends
                mSupportRelease(1, 1) = 1
                mSupportRelease(1, 2) = 12 'really translations for blast load
                mSupportRelease(2, 1) = ne
                mSupportRelease(2, 2) = 12
            Case 3, 4, 5 'pin fixed
                mSupportRelease(1, 1) = 1
                mSupportRelease(1, 2) = 12
                mSupportRelease(2, 1) = ne
                mSupportRelease(2, 2) = 123
            Case 6, 7, 8 'fixed ends
                mSupportRelease(1, 1) = 1
                mSupportRelease(1, 2) = 123
                mSupportRelease(2, 1) = ne
                mSupportRelease(2, 2) = 123
            Case 9, 10 'cantilever
                ' A cantilever keeps one support, at the last node, so node 1 is the free tip
                ' loaded by case 9 in Write2DLoadArrays; nsr is cut before it is passed below.
                nsr = 1
                ReDim mSupportRelease(nsr, 8)
                mSupportRelease(1, 1) = ne
                mSupportRelease(1, 2) = 123
        End Select

        With l2D
            .EYoung = mEyoung * 1000
            .NumberofNodes = CType(ne, Short)
            .NumberofMembers = CType(nm, Short)
            .NumberofSupportReleases = CType(nsr, Short)
            .NumberofSupportSprings = nss
            .PassNodeArray(mNode)
            .PassMemberArray(mMember)
            .PassSupportReleaseArray(mSupportRelease)
        End With
    End Sub

    ''' <summary>
    ''' Every blast pattern applies a unit total load: point loads of -1 or two of -0.5, or a UDL of
    ''' 1000/mSpan per metre. For a 6000 mm span, that is 0.1667 per metre over 6 m, which is 1. The
    ''' static patterns total w = mWstatic/1000 in the same way, since mWstatic/6000 per metre over
    ''' 6 m is mWstatic/1000.
    ''' </summary>
    Private Sub Write2DLoadArrays(ByRef l2Dblast As cStiffnessAnalysis, ByRef l2Dstatic As cStiffnessAnalysis)
        Dim icol As Short

        Dim iThirdCol As Short
        Dim iThirdCol2 As Short
        Dim iHalfCol As Short
        Dim iEndCol As Short

        Dim wPerM As Double
        Dim wPerMm As Double
        Dim w As Double

        wPerM = mWstatic / mSpan '(N/m^2)
        wPerMm = 1000 / mSpan

        w = (mWstatic / 1000)
        With l2Dblast
            ' VB's / yields a Double that CType rounds to Short; for 37 nodes this gives 13, 25
            ' and 19. These blast-model indices are reused for the static model, which therefore
            ' must share its node numbering.
            iThirdCol = CType(1 + (.NumberofNodes - 1) / 3, Short)
            iThirdCol2 = CType(1 + ((.NumberofNodes - 1) * 2 / 3), Short)
            iHalfCol = CType(1 + (.NumberofNodes - 1) / 2, Short)
            iEndCol = 1
        End With

        With l2Dblast
            Select Case mLoading
                Case 0, 3, 6, 10 'udl
                    .NumberofNodeLoads = 0
                    .NumberofMemberLoads = .NumberofMembers
                    ' ReDim discards earlier loads. Each row holds the member's two nodes, a
                    ' release of 1, equal start and end intensities, a start offset of 0 and the
                    ' full member length, so the load covers every member.
                    ReDim mUmBlast(.NumberofMemberLoads, 14)
                    For icol = 1 To .NumberofMembers
                        mUmBlast(icol, 1) = icol
                        mUmBlast(icol, 2) = icol + 1
                        mUmBlast(icol, 3) = 1 'empI release
                        mUmBlast(icol, 4) = -wPerMm
                        mUmBlast(icol, 5) = -wPerMm
                        mUmBlast(icol, 6) = 0
                        mUmBlast(icol, 7) = mMemberLengthm
                        mUmBlast(icol, 14) = 2
                    Next

                Case 1, 4, 7 'one point loads  @ 1/2 span
                    .NumberofNodeLoads = 1
                    .NumberofMemberLoads = 0
                    ReDim mUnBlast(.NumberofNodeLoads, 3)
                    mUnBlast(1, 1) = iHalfCol
                    mUnBlast(1, 2) = 2
                    mUnBlast(1, 3) = -1

                Case 2, 5, 8 'two point loads  @ 1/3  and 2/3 span
                    .NumberofNodeLoads = 2
                    .NumberofMemberLoads = 0
                    ReDim mUnBlast(.NumberofNodeLoads, 3)
                    mUnBlast(1, 1) = iThirdCol
                    mUnBlast(1, 2) = 2
                    mUnBlast(1, 3) = -0.5
                    mUnBlast(2, 1) = iThirdCol2
                    mUnBlast(2, 2) = 2
                    mUnBlast(2, 3) = -0.5
                ' Case 9 loads node 1, the free end left unsupported by Write2DStructureArrays;
                ' case 10 is a cantilever UDL and is handled above.
                Case 9 'one point load at cantilever end
                    .NumberofNodeLoads = 1
                    .NumberofMemberLoads = 0
                    ReDim mUnBlast(.NumberofNodeLoads, 3)
                    mUnBlast(1, 1) = iEndCol
                    mUnBlast(1, 2) = 2
                    mUnBlast(1, 3) = -1

            End Select
        End With

        With l2Dstatic
            ' The static gravity pattern follows mBeamMass independently of the blast pattern
            ' chosen by mLoading.
            Select Case mBeamMass
                Case (MASS_UDL) 'udl
                    .NumberofNodeLoads = 0
                    .NumberofMemberLoads = .NumberofMembers
                    ReDim mAmMass(.NumberofMemberLoads, 14)
                    For icol = 1 To .NumberofMembers
                        mAmMass(icol, 1) = icol
                        mAmMass(icol, 2) = icol + 1
                        mAmMass(icol, 3) = 1 'empI release
                        mAmMass(icol, 4) = -wPerM
                        mAmMass(icol, 5) = -wPerM
                        mAmMass(icol, 6) = 0
                        mAmMass(icol, 7) = mMemberLengthm
                        mAmMass(icol, 14) = 2
                    Next
                Case (MASS_CENTRAL) 'one point loads  @ 1/2 span
                    .NumberofNodeLoads = 1
                    .NumberofMemberLoads = 0
                    ReDim mAnMass(.NumberofNodeLoads, 3)
                    mAnMass(1, 1) = iHalfCol
                    mAnMass(1, 2) = 2
                    mAnMass(1, 3) = -w
                Case (MASS_THIRD) 'two point loads  @ 1/3  and 2/3 span
                    .NumberofNodeLoads = 2
                    .NumberofMemberLoads = 0
                    ReDim mAnMass(.NumberofNodeLoads, 3)
                    mAnMass(1, 1) = iThirdCol
                    mAnMass(1, 2) = 2
                    mAnMass(1, 3) = -w / 2
                    mAnMass(2, 1) = iThirdCol2
                    mAnMass(2, 2) = 2
                    mAnMass(2, 3) = -w / 2
                Case (MASS_END) 'one point load at cantilever end
                    .NumberofNodeLoads = 1
                    .NumberofMemberLoads = 0
                    ReDim mAnMass(.NumberofNodeLoads, 3)
                    mAnMass(1, 1) = iEndCol
                    mAnMass(1, 2) = 2
                    mAnMass(1, 3) = -w
            End Select
        End With
    End Sub

    Private Sub GotFocus_Renamed(ByRef obj As System.Windows.Forms.Control)

        ' Focus highlight colour; LostFocus_Renamed restores white.
        obj.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)

    End Sub

    Private Sub LostFocus_Renamed(ByRef obj As System.Windows.Forms.Control)

        obj.BackColor = System.Drawing.Color.White

    End Sub

    ''' <summary>
    ''' Clears both lists, lists every error with one beep if there were any, then lists every
    ''' warning. The initial New objects are replaced by the collections and loop items.
    ''' </summary>
    Private Sub DisplayBS5950warnings()
        Dim lMessage As New cMessage

        Dim mCorrectedCodeErrorsWarningsCollection As New Collection

        DisplayListWarning(lstWarnings, "CLEAR")
        DisplayListError(lstErrors, "CLEAR")

        mCorrectedCodeErrorsWarningsCollection = mCodeCheck.ErrorsCollection
        For Each lMessage In mCorrectedCodeErrorsWarningsCollection
            DisplayListError(lstErrors, lMessage.Message)
        Next
        If mCorrectedCodeErrorsWarningsCollection.Count > 0 Then
            Beep()
        End If

        mCorrectedCodeErrorsWarningsCollection = mCodeCheck.WarningsCollection
        For Each lMessage In mCorrectedCodeErrorsWarningsCollection
            DisplayListWarning(lstWarnings, lMessage.Message)
        Next
    End Sub
    ''' <summary>
    ''' Design method is LRFD when mCodeToUse contains "LRFD", else ASD. A new runner is created
    ''' each call, so the phi option reflects only the current check box state.
    ''' </summary>
    Private Sub RunAISC2005()

        DisplayError(lblCodeError, "clear")

        Dim ldesign As String

        If InStr(mCodeToUse, "LRFD") > 0 Then
            'beams listed as aisc1989 ASD, top line is 1989 ASD LRFD etc
            ldesign = "LRFD"
        Else
            ldesign = "ASD"
        End If

        mCCRunAISC = New cAisc2005RunBLAST

        If chkAISCphi.Checked Then
            mCCRunAISC.PhiFactorsSetToOne = True
        End If

        ' Val takes the leading number of the text and gives 0 for non-numeric input.
        mLb = Val(txtCodeCheckIn_3.Text) 'segment length mm
        mLcolX = Val(txtCodeCheckIn_4.Text) 'mm
        mLcolY = Val(txtCodeCheckIn_5.Text) 'mm

        mCb = Val(txtCodeCheckIn_0.Text) 'ratio
        mCmx = Val(txtCodeCheckIn_1.Text) 'ratio
        mCmy = Val(txtCodeCheckIn_2.Text) 'ratio

        mPu = Val(txtCodeCheckIn_6.Text) 'n
        mMux = Val(txtCodeCheckIn_7.Text) 'Nmm
        mMuy = Val(txtCodeCheckIn_8.Text) 'Nmm
        mVu = Val(txtCodeCheckIn_9.Text) 'N

        Dim mFy As Double = Val(txtCodeCheckIn_12.Text)
        ' Stops before InputData, leaving the newly created runner unused and the earlier results
        ' displayed.
        If mFy <= 0 Then
            DisplayError(lblCodeError, "Fy not set")
            Exit Sub
        End If

        mCCRunAISC.InputData(mS, True, mFy, "n.a", mCb, mCmx, mCmy, "X", mLb, mLcolX, mLcolY, mPu, mMux, mMuy, mVu, "UK", ldesign, "US")
        mCCRunAISC.DisplayAISCcodeCheckResults()

        If mCCRunAISC.PhiFactorsSetToOne Then
            lblCodeClause_3.Text = mchrPhi & ", " & mchrOmega & " are all 1.0"
        Else
            lblCodeClause_3.Text = mchrPhi & ", " & mchrOmega & " are code values"
        End If

    End Sub
    ''' <summary>
    ''' IR of -99 hides the label; otherwise a ratio up to and including 1 passes green and blank,
    ''' e.g. 1.0 passes and 1.01 shows a red X.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Label, ByRef IR As Double)

        If IR = -99 Then
            lbl.Visible = False 'do nothing
        Else
            lbl.Visible = True
            If IR <= 1 Then
                lbl.BackColor = System.Drawing.Color.Lime
                lbl.Text = ""
            Else
                lbl.BackColor = System.Drawing.Color.Red
                lbl.Text = "X"
            End If
        End If

    End Sub

    Private Sub PrintOutput()

        Dim PrintDoc As PrintDocument
        Dim iret As Boolean
        mPageNumber = 0
        mPageCount = 0

        PrintDoc = New PrintDocument
        ' StandardPrintController prints without the printing status dialog.
        PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController

        iret = dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK
        If iret Then
            PrintDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch, wider on the left; OriginAtMargins puts the
            ' graphics origin at the margin corner.
            PrintDoc.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 10, 10)
            PrintDoc.OriginAtMargins = True
        Else
            ' Cancel was pressed.
            PrintDoc = Nothing
            Return
        End If

        ' The handler is removed after printing or preview returns, so repeated calls do not
        ' attach PrintReports more than once.
        AddHandler PrintDoc.PrintPage, AddressOf PrintReports
        If mIsPrintPreview Then
            dlgPrintPreview.Document = PrintDoc 'dlgPrintpreview used to display pages
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            PrintDoc.Print()  'will call printdoc.printpage event
        End If

        RemoveHandler PrintDoc.PrintPage, AddressOf PrintReports

    End Sub
    ''' <summary>
    ''' Only the first true flag is printed. Only the SDOF result table spans pages:
    ''' PrintSDOFResultTable sets mPageCount to -1 to request another page. The other reports print
    ''' one page, and with no flag set the page is blank.
    ''' </summary>
    Private Sub PrintReports(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)  'catch printing event


        If mPrintBeamCheckResults Then
            Call PrintBeamCheckResults(e)
            Return
        ElseIf mPrintSDOFResultTable Then
            Call PrintSDOFResultTable(e, mPageCount)
            If mPageCount = -1 Then e.HasMorePages = True
            Return
        ElseIf mPrintSDOFoutput Then
            Call PrintSDOFoutput(e)
            Return
        ElseIf mPrintUserSDOFoutput Then
            Call PrintUserSDOFoutput(e)
            Return
        End If

    End Sub

    ''' <summary>
    ''' Call before setting a print flag, since PrintReports acts on the first true flag in fixed
    ''' order.
    ''' </summary>
    Private Sub ResetPrintingFlags()
        mPrintBeamCheckResults = False
        mPrintSDOFResultTable = False
        mPrintSDOFoutput = False
        mPrintUserSDOFoutput = False
    End Sub
End Class
