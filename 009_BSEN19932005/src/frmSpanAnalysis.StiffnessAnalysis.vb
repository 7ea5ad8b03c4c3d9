Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "Stiffness method analysis "
    ' -------------------------------------------------------------------------------------------------------------------
    ' Added 17-5-14 started on this at work but now home resume
    ' ---------------------------------------------- variables passed from thw main form --------------------------------
    ' ------------ over written values from the global application variables on this form ---------------------------
    ' ------------ variables set here --------------------------------------------------------------------------------

    ' ------------------------ to plot the bm and sf graph on the screen ----------------------------------------------

    ' --------------------------------- check the structure has stability 16-10-14 -------------------------------------
    ' ------------------------------------ overloaded procedure for user loads calling node & member load calcs ----------
    ' Used in designing python
    ' variables used to hold the max forces & moments for the span on the python dialog
    ' ---------------------------------------------------------------------------------------------------------------------
    Private Sub RunStiffnessAnalysis()
        ' -------------------------------------------------------------------------------------------------------------------
        ' setup and run the stiffness methodology stiff_an
        ' -------------------------------------------------------------------------------------------------------------------
        ' Modified on the 9/6/14 state of play
        ' on calling the analysis routine below follow through the process
        ' 1. sets the system units from the options form - SI & US
        ' 2. sets the number of spans and the span lengths and the EC end conditions
        ' 3. collects and counts and sets up the data arrays to submit to the analysis (the support springs and releases
        '       are set in the stiffness analysis class)
        ' 4. collects and counts the analysis load conditions
        ' --------------------
        ' collected the load collection as stiffness analysis is an internal procedure
        ' checks that there are load to analyse or not, 11/12/13
        Dim tsaloads As New Collection

        Dim j As Integer                    ' loop counter for number of spans & then node number
        For j = 1 To mNumbSpans             ' number of spans
            Dim beam As cBeam = mcBeams(j)  ' call the gloabal beam object from the collection

            ' 11/12/13 i am adding the loads collection into a global collection of loads
            ' this way i can count how many loads are on the structure and also allow the analysis procedure
            ' to run or just return a message.
            For Each load As cBeamLoad In beam.cLoads
                tsaloads.Add(load)
            Next
        Next
        ' ----------------------- clear out the old images on the plot ----------------------------------------------
        picPlot_BMD.Image = Nothing
        picPlot_SFD.Image = Nothing
        ' --------------------------------------------------------------------------------------------------------------

        If tsaloads.Count = 0 Then
            ' exit the procedure of no span loads present
            DisplayError(lblError, "No loads to analyse")
            Exit Sub
        Else
            ' break up the span into nodes
            ' ----------------------------------
            Dim analysis As New cStiffnessAnalysis                              ' call new analysis array
            Dim NodeData(,) As Double                                           ' nodal data handed back from writeStructureArrays
            ' This call fills NodeData and sets mNumbNodesTotal, mSupportsNode and
            ' mSupportIsStable. It must run before the stability test and before the node-sized
            ' ReDims below.
            Write2DStructureArrays(analysis, NodeData, False)                   ' 16-10-14 check for free free condition, structure unstable
            ' ----------------------------------
            If mSupportIsStable = False Then
                ' check the supports and members for stability, if unstable display a message and stop.
                DisplayError(lblError, "Structure unstable. Both end supports are free vertically")
                Exit Sub
            Else
                ' ----------------------------------
                ReDim mDy(mNumbNodesTotal)         ' due to the fact this is the  1st time here redimension to the max possible
                ReDim mBM_plot(mNumbNodesTotal)   ' redim the BM array for the number of nodes
                ReDim mSF_plot(mNumbNodesTotal)   ' redim the SF array for the number of nodes
                ' ----------------------- load the load arrays with the analysis load ------------------------------
                Write2DLoadArrays(analysis, NodeData, tsaloads)
                ' ----------------------- run the analysis and subsequent queries onto the analysis object ---------
                Me.Cursor = Cursors.WaitCursor
                Try
                    analysis.Solve2D()
                Catch ex As Exception
                    Dim str_error As String = "An error has occurred in the 2D analysis; " & vbCrLf & vbCrLf
                    ' An exception from Solve2D is shown, and the run ends before any result array
                    ' is filled.
                    Me.Cursor = Cursors.Arrow
                    MsgBox(str_error & ex.ToString, MsgBoxStyle.Exclamation, "ERROR")
                    Exit Sub
                End Try

                ' ----------------------------------
                Dim Forces(,) As Double                                             ' element forces handed back from PassElementForces
                Dim Deflections(,) As Double                                        ' joint deflections handed back from PassDeflections
                ' get and set the ND array from writeStructureArrays generally the beam node deflections needed for the deflection plot only.
                analysis.PassElementForces(Forces)                          ' call the forces array
                analysis.PassDeflections(Deflections)                           ' call the deflections array
                ' ----------------------------------
                ' ---------------- load the plotting arrays ----------------------------------------
                ' Set the bm and sf arrays values for the data plot
                For j = 1 To UBound(Forces, 1)
                    mBM_plot(j) = Forces(j, 3)
                    mSF_plot(j) = Forces(j, 2)
                Next
                mBM_plot(j) = -Forces(j - 1, 6)                     ' the last node is always zero
                mSF_plot(j) = -Forces(j - 1, 5)
                ' -------------------------------------------------------------------------------------------------------------
                ' --------------------- pick up the deflections -----------------------------------------------------------------
                ' Set the deflections for storage in the NF, which is used to call the print processes
                Dim conv As Double
                If mUnits = "SI" Then
                    conv = 1.0
                Else
                    conv = 12
                End If
                For j = 1 To Deflections.GetUpperBound(0)
                    mDy(j) = Deflections(j, 2)
                Next
                ' find the maximum bending moment for each span and also the max bm for the supports.
                GetMaxBeamForcesMoments()
                ' -------------------------------------------------------------------------------------------------------------
                ' ------------------------------- pick up and save the member start and end shears ----------------------------
                Dim mem As Integer
                Dim list_col_start As Integer
                For j = 1 To mNumbSpans
                    Dim beam As cBeam = mcBeams(j)                              ' collection of member references
                    ' list_col_start is the first member of span j and mem is its last. With 11
                    ' nodes per span, span 2 runs from member 11 to member 20.
                    list_col_start = (j - 1) * (mNumBeamNodes - 1) + 1     ' use to read out from the results vector, results j starts from 1 because of indexing
                    mem = list_col_start + (mNumBeamNodes - 2)        ' use to read out the end forces from the results vectors
                    beam.StartShear = Forces(list_col_start, 2)
                    beam.EndShear = -Forces(mem, 5)
                Next
                ' ------------------------------------------------------------------------------------------------------------
                ' ---------------- generate the image for the beam analysis plots ---------------------------------
                Dim scaleMargin As Double = 0.001   ' multiply this by the max bm of sf to get the scale factor plot margin
                picPlot_SFD.Image = DrawShearforceBMP(picPlot_SFD.Width, picPlot_SFD.Height, scaleMargin)
                picPlot_BMD.Image = DrawBendingMomentBMP(picPlot_BMD.Width, picPlot_BMD.Height, scaleMargin, True)
                ' -----------------------------------------------------------------------------
                ' -------------- set the scroll bar values ----------------------------------------------------------
                hscCursor.Maximum = 10000
                hscCursor.Minimum = 1
                hscCursor.LargeChange = 10
                hscCursor.Enabled = True                ' allow the scroll bar to active
                hscCursor.Value = 1
                DisplayDeflections()                    ' display the structure deflection diagram
                Me.Cursor = Cursors.Arrow
                ' ------------------------------------------------------------------------------------------------------
            End If
        End If
    End Sub
    ' ------------------------------------------------------------------------------------
    Private Sub GetMaxBeamForcesMoments()
        ' ------------------------------------------------------------------------------------------------------------------
        ' sets the maximum bm and shear on each beam
        Dim tnodestart(mNumbSpans + 1) As Object
        tnodestart(1) = 1
        ' ------------------------------------------------------------------------------------------------------------------

        ' ---------------------------- set the node references for each beam -------------------------------------------
        Dim k As Integer
        ' tnodestart(k) is the first node of span k, and tnodestart(spans + 1) is the last node of
        ' the beam. For 3 spans of 11 nodes this gives 1, 11, 21, 31.
        For k = 2 To tnodestart.GetUpperBound(0)
            tnodestart(k) = tnodestart(k - 1) + (mNumBeamNodes - 1)
        Next
        ' ------------------------------------------------------------------------------------------------------------------

        ' ------------------------------------- look for the max bm for each beam and cal max deflections ------- LIVE DATA ------- makes
        ' it easier to print out the data within member of framework. A session variable
        Dim n1, n2 As Integer                                                           ' node range start and end
        Dim BM_max_temp, BM_Min_Temp As Double                              ' find max value in the span
        Dim BM_max_i, BM_min_i As Integer                                   ' index of the max value found
        Dim BM_span_max_for_span, BM_span_min_for_span As Double            ' temp for max span values from interior and exterior nodes
        ' -------------------------------- find the span max bm and deflections --------------------------------------------
        Dim i As Integer
        Dim j As Integer
        For i = 1 To mNumbSpans
            Dim beam As cBeam = mcBeams(i)                                                  ' collection of member references
            beam.StartNode = tnodestart(i)                                      ' record the end node references for each beam
            beam.EndNode = tnodestart(i + 1)
            ' ------------------------------------------------------------------------------------------------------------------
            ' bm node indexes for this beam
            Dim n1i, n2i As Integer      ' these house the start and end nodes excluding the end supports
            ' Support and joint nodes are left out so the span value is the field moment. A span
            ' needs at least 3 nodes for an interior node to exist.
            n1i = beam.StartNode + 1 : n2i = beam.EndNode - 1  ' get the nodes of the bm plot the end supports are not used in the data
            ' ------------------------------------------------------------------------------------------------------------------
            ' --------------------------- find max bm for span excluding support moments ------------------
            BM_max_temp = mBM_plot(n1i) : BM_Min_Temp = BM_max_temp
            BM_max_i = n1i : BM_min_i = n1i
            For j = n1i To n2i
                If mBM_plot(j) > BM_max_temp Then BM_max_temp = mBM_plot(j) : BM_max_i = j
                If mBM_plot(j) < BM_Min_Temp Then BM_Min_Temp = mBM_plot(j) : BM_min_i = j
            Next
            ' ----------------------------------------------------------------------------
            ' -------------------- set the member variables and pull out the greatest bml
            If BM_Min_Temp < 0 And Math.Abs(BM_Min_Temp) > Math.Abs(BM_max_temp) Then
                beam.BM_span_i = BM_min_i
                beam.BM_span = mBM_plot(BM_min_i)
            Else
                beam.BM_span_i = BM_max_i
                beam.BM_span = mBM_plot(BM_max_i)

            End If
            ' ------------------- get the max bm value for the python reaction dialog form ----------------------------
            BM_span_max_for_span = Math.Max(BM_span_max_for_span, Math.Max(System.Math.Abs(BM_max_temp), System.Math.Abs(BM_Min_Temp)))
            ' ----------------------------------------------------------------------------------
        Next
        mBM_span_max = BM_span_max_for_span
        ' ------------------------------------------------------------------------------------------------------------------
        ' ----------------------------------- get the max deflection for each beam --------------------------------------------
        Dim Dymax, Dymin As Double
        For i = 1 To mNumbSpans
            Dim beam As cBeam = mcBeams(i)                                ' collection of member references
            n1 = beam.StartNode : n2 = beam.EndNode                       ' node range start and end
            ' The search includes the support nodes. MaxAbsDeflection is the largest magnitude,
            ' and MaxDeflection is the signed value at that same node. On a tie the first node
            ' found is kept.
            Dymax = System.Math.Abs(mDy(n1)) : Dymin = mDy(n1)            ' max start point
            For j = n1 To n2
                If System.Math.Abs(mDy(j)) > Dymax Then
                    Dymax = Math.Abs(mDy(j))
                    Dymin = mDy(j)
                End If
            Next
            ' ------------------------------------------------------
            ' set the member variables
            beam.MaxAbsDeflection = Dymax                       ' when the max is required caluculate with abs
            beam.MaxDeflection = Dymin                          ' when max and min values required (python design)
        Next
        ' ---------------------------------------------------------------------------------------------------------
        '   Use to get the support moment for the python procedure. Get the max support moment for scaling
        ' ---------------------------------------------------------------------------------------------------------
        ReDim mSupportMoments(mSupportsNode.GetUpperBound(0))
        For j = 1 To UBound(mSupportMoments)
            ' Support moments are the plotted moments at the support nodes with the sign reversed.
            ' mSupportsNode holds node numbers as Double, and they are used here as indexes.
            mSupportMoments(j) = -mBM_plot(mSupportsNode(j))
        Next

        ' -------------------------------------------------------
        ' drawing the bending moment diagram -- use the collection object of the results arrays.
        ' any value to compare against for the initial max value of the result vector bm results
        BM_max_temp = mSupportMoments(1)
        ' -------------------------------------------------------
        '  get the max support moment
        For j = 1 To UBound(mSupportMoments)
            If System.Math.Abs(mSupportMoments(j)) > BM_max_temp Then BM_max_temp = Math.Abs(mSupportMoments(j))
        Next
        '  set the global max variable
        mBM_support_max = BM_max_temp

    End Sub
    ' --------------------------------------------------------------------------------------------------------------------
    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis, ByRef ND(,) As Double, Optional ByVal IsFixedEnded As Boolean = False)
        ' ------------------------------------------------------------------------------------------------------------------------
        mNumbNodesTotal = mNumbSpans * mNumBeamNodes - (mNumbSpans - 1)            ' reset the global variables
        Dim TotalNoNodes As Integer = mNumbNodesTotal
        Dim TotalNoMembers As Integer = mNumbSpans * (mNumBeamNodes - 1)
        ' --------------------------------------------------------------------------
        ' set up nodal array
        ReDim ND(TotalNoNodes, 2)            ' 3 columns node number, nodal x and y coordinates
        ReDim mNodesX(TotalNoNodes)
        ' ----------- id the nodes in the array ----------------------------------
        ND(1, 1) = 0.0 : ND(1, 2) = 0.0              ' first node initial offset
        Dim n As Integer = 2                             ' this is used to address the first array member, node 1 is input,
        Dim span_node_start As Double = 0.0                         ' beam start for each node, next node start is  calculated from this value
        ' --- ND array construction -------------------------------------------------------------------------------------
        For m = 1 To mNumbSpans                             ' for each beam set the node number and coords array of the beam in ND
            Dim member As cBeam = mcBeams(m)                            ' get the beam node count, set the node numbers (columns 1 & 4)
            ' Each span is cut into mNumBeamNodes - 1 equal elements, so mNumBeamNodes must be at
            ' least 2. A 6 m span with 11 nodes gives 0.6 m elements.
            Dim length_element As Double = member.Span / (mNumBeamNodes - 1)  '  last position is zero control exit trap
            ' Node x values run cumulatively along the whole beam. Filling starts at node 2, and
            ' each span continues from the last x of the previous span, which is their shared
            ' joint.
            For i = 1 To mNumBeamNodes - 1                                          ' use mNumBeamNodes - 1 as start and end of beam overlap
                ND(n, 1) = span_node_start + (i * length_element)                     'total_elements
                ND(n, 2) = 0.0                                                          ' 2 dimensional 1-x, 2-y
                mNodesX(n) = ND(n, 1)
                n = n + 1                                                               ' node count along element is the array indexer
            Next
            span_node_start = ND(n - 1, 1)
        Next

        ' --------------------------------- set up the elements array ------------------
        Dim elementArray(TotalNoMembers, 8) As Double               ' 9 columns id the array for each element
        Dim CrosssectionMultiplyingFactor As Double
        ' Area is divided by this factor squared and the second moment by its fourth power, so for
        ' SI the divisors are 1e6 and 1e12.
        If mUnits = "SI" Then
            CrosssectionMultiplyingFactor = 1000.0                                  ' factor to take into account for the x-sect values quote in m not mm
        ElseIf mUnits = "US" Then
            CrosssectionMultiplyingFactor = 12.0
        End If

        ' -------------------------------------------------------------------------------------------------------------------
        For member = 1 To TotalNoMembers
            elementArray(member, 1) = member : elementArray(member, 2) = member + 1             ' set the start and end nodes of each beam
            ' --- read the member geometry from the framework member array
            Select Case member
                Case Is <= 1 * (mNumBeamNodes - 1)
                    elementArray(member, 3) = mcBeams(1).ax / CrosssectionMultiplyingFactor ^ 2
                    elementArray(member, 4) = mcBeams(1).ibend / CrosssectionMultiplyingFactor ^ 4
                Case Is <= 2 * (mNumBeamNodes - 1)
                    elementArray(member, 3) = mcBeams(2).ax / CrosssectionMultiplyingFactor ^ 2
                    elementArray(member, 4) = mcBeams(2).ibend / CrosssectionMultiplyingFactor ^ 4
                Case Is <= 3 * (mNumBeamNodes - 1)
                    elementArray(member, 3) = mcBeams(3).ax / CrosssectionMultiplyingFactor ^ 2
                    elementArray(member, 4) = mcBeams(3).ibend / CrosssectionMultiplyingFactor ^ 4
                Case Is <= 4 * (mNumBeamNodes - 1)
                    elementArray(member, 3) = mcBeams(4).ax / CrosssectionMultiplyingFactor ^ 2
                    elementArray(member, 4) = mcBeams(4).ibend / CrosssectionMultiplyingFactor ^ 4
                Case Is <= 5 * (mNumBeamNodes - 1)
                    elementArray(member, 3) = mcBeams(5).ax / CrosssectionMultiplyingFactor ^ 2
                    elementArray(member, 4) = mcBeams(5).ibend / CrosssectionMultiplyingFactor ^ 4
            End Select
            ' young's modulus handed through the cStiffness class but x-sect values from ???
            elementArray(member, 5) = 1.0                                           ' needs to be a reference to end conditions of beam
        Next
        ' --------------------------------------------------------------------------
        ' set up the supports stability data
        Dim SupportSpringCount As Integer = 0              ' number of support springs used for testing only
        Dim SupportSpringArray(,) As Double
        Dim erase_support As Short                         ' used for the scripting of the start point of the support conditions
        Dim tempstring As String
        ' - Here set the condition of this structure
        mSupportIsStable = True
        mSupportText = ""
        ' ------------------------------------------------------------------------------
        Dim jump As Integer
        ' jump is the number of support rows: spans + 1 with both ends restrained, and one less
        ' for each free end. Both ends free on 3 spans gives 2 rows, the interior supports only.
        ' erase_support is 0 when the start is free, so interior rows begin at row 1; otherwise it
        ' is 1 and row 1 is left for the start support.
        If mEC_start = "free" And mEC_end = "free" Then
            jump = mNumbSpans - 1
            tempstring = "int"
            erase_support = 0
            ' With one or two spans and both ends free, at most one vertical support remains, so
            ' the flag is cleared and the run stops before solving.
            If mNumbSpans = 1 Or mNumbSpans = 2 Then
                mSupportIsStable = False
                mSupportText = "Both supports are free vertically"
            End If
        ElseIf mEC_start = "free" Or mEC_end = "free" Then
            jump = mNumbSpans
            If mEC_start = "free" Then
                tempstring = "start"
                erase_support = 0
                ' A free end with a sliding far end on one or two spans is flagged unstable in the
                ' same way.
                If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_end = "slide" Then
                    mSupportIsStable = False
                    mSupportText = "Both supports are free vertically"
                End If
            ElseIf mEC_end = "free" Then
                tempstring = "end"
                erase_support = 1
                If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" Then
                    mSupportIsStable = False
                    mSupportText = "Both supports are free vertically"
                End If
            End If
        Else
            jump = mNumbSpans + 1                       ' the start and end conditions are given
            tempstring = "all"
            erase_support = 1
        End If
        ' -------------------------------------------------------------------------------
        ' case where you have 1 or 2 spans and both of the end conditions are slide which results in instability
        If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" And mEC_end = "slide" Then
            mSupportIsStable = False
            mSupportText = "Both supports are free vertically"
        End If



        ' - If structure is UNSTABLE with or without the settlement add a load here to stabilise the structure
        Dim SupportReleaseArray(jump, 8) As Double
        ReDim mSupportsNode(jump)
        Select Case mEC_start
            ' Each support's release code goes to cStiffnessAnalysis unchanged: pin and interior
            ' supports use 12, fixed uses 123 and slide uses 13. mSupportsNode keeps the node
            ' number of each row so support moments can be read later.
            Case "pin"
                SupportReleaseArray(1, 1) = 1
                SupportReleaseArray(1, 2) = 12
                mSupportsNode(1) = SupportReleaseArray(1, 1)
            Case "fixed"
                SupportReleaseArray(1, 1) = 1
                SupportReleaseArray(1, 2) = 123
                mSupportsNode(1) = SupportReleaseArray(1, 1)
            Case "slide"
                SupportReleaseArray(1, 1) = 1
                SupportReleaseArray(1, 2) = 13
                mSupportsNode(1) = SupportReleaseArray(1, 1)
            Case "free"
            ' An unknown end-condition string shows the message, and then End stops the whole
            ' application, not just this analysis.
            Case Else : MsgBox("fallthrough in write2Dstructurearrays start, one node", MsgBoxStyle.Critical)
                End
        End Select
        ' ---------------------------------------------------------
        ' get the intermediate node indexes
        If mNumbSpans = 1 Then
        ElseIf mNumbSpans = 2 Then
            ' Interior supports sit on the shared joint nodes, k * mNumBeamNodes - (k - 1) for the
            ' k-th joint. With 11 nodes per span these are 11, 21, 31 and 41.
            SupportReleaseArray(erase_support + 1, 1) = mNumBeamNodes
            SupportReleaseArray(erase_support + 1, 2) = 12
            mSupportsNode(erase_support + 1) = SupportReleaseArray(erase_support + 1, 1)

        ElseIf mNumbSpans = 3 Then
            SupportReleaseArray(erase_support + 1, 1) = mNumBeamNodes
            SupportReleaseArray(erase_support + 1, 2) = 12
            SupportReleaseArray(erase_support + 2, 1) = 2 * mNumBeamNodes - 1
            SupportReleaseArray(erase_support + 2, 2) = 12
            mSupportsNode(erase_support + 1) = SupportReleaseArray(erase_support + 1, 1)
            mSupportsNode(erase_support + 2) = SupportReleaseArray(erase_support + 2, 1)
        ElseIf mNumbSpans = 4 Then
            SupportReleaseArray(erase_support + 1, 1) = mNumBeamNodes
            SupportReleaseArray(erase_support + 1, 2) = 12
            SupportReleaseArray(erase_support + 2, 1) = 2 * mNumBeamNodes - 1
            SupportReleaseArray(erase_support + 2, 2) = 12
            SupportReleaseArray(erase_support + 3, 1) = 3 * mNumBeamNodes - 2
            SupportReleaseArray(erase_support + 3, 2) = 12
            mSupportsNode(erase_support + 1) = SupportReleaseArray(erase_support + 1, 1)
            mSupportsNode(erase_support + 2) = SupportReleaseArray(erase_support + 2, 1)
            mSupportsNode(erase_support + 3) = SupportReleaseArray(erase_support + 3, 1)
        ElseIf mNumbSpans = 5 Then
            SupportReleaseArray(erase_support + 1, 1) = mNumBeamNodes
            SupportReleaseArray(erase_support + 1, 2) = 12
            SupportReleaseArray(erase_support + 2, 1) = 2 * mNumBeamNodes - 1
            SupportReleaseArray(erase_support + 2, 2) = 12
            SupportReleaseArray(erase_support + 3, 1) = 3 * mNumBeamNodes - 2
            SupportReleaseArray(erase_support + 3, 2) = 12
            SupportReleaseArray(erase_support + 4, 1) = 4 * mNumBeamNodes - 3
            SupportReleaseArray(erase_support + 4, 2) = 12
            mSupportsNode(erase_support + 1) = SupportReleaseArray(erase_support + 1, 1)
            mSupportsNode(erase_support + 2) = SupportReleaseArray(erase_support + 2, 1)
            mSupportsNode(erase_support + 3) = SupportReleaseArray(erase_support + 3, 1)
            mSupportsNode(erase_support + 4) = SupportReleaseArray(erase_support + 4, 1)
        End If

        Select Case mEC_end
            Case "pin"
                ' The end support always takes the last row, jump, and the last node,
                ' TotalNoNodes.
                SupportReleaseArray(jump, 1) = TotalNoNodes
                SupportReleaseArray(jump, 2) = 12
                mSupportsNode(jump) = SupportReleaseArray(jump, 1)
            Case "fixed"
                SupportReleaseArray(jump, 1) = TotalNoNodes
                SupportReleaseArray(jump, 2) = 123
                mSupportsNode(jump) = SupportReleaseArray(jump, 1)

            Case "slide"
                SupportReleaseArray(jump, 1) = TotalNoNodes
                SupportReleaseArray(jump, 2) = 13
                mSupportsNode(jump) = SupportReleaseArray(jump, 1)
            Case "free"
            Case Else : MsgBox("fallthrough in write2Dstructurearrays end, 1 node", MsgBoxStyle.Critical)
                End
        End Select
        ' ---------------------------------------------------------
        For i = 1 To jump
        Next
        ' -------------------------------------------------------------------------------------------------------------------
        ' -------------------------------- pass these array values into the analysis object if needed --------------------
        With l2D '--------------------------------------------------------------------------
            ' Eyoung has to be in the same units as the converted section properties and the span
            ' lengths, because the analysis combines them directly.
            If mUnits = "SI" Then                   ' set the Young's modulus values
                .Eyoung = 205000000.0
            Else : .Eyoung = 4176000.0
            End If
            ' --------------------------------------------
            ' set the size of each of the arrays
            .NumberofNodes = TotalNoNodes
            .NumberofMembers = TotalNoMembers
            .NumberofSupportReleases = jump         ' jump is number of supports given or number of col 3 entries
            .NumberofSupportSprings = SupportSpringCount       ' numbef of support springs used for testing only
            ' --------------------------------------------
            ' pass in the arrays to the l2d object
            .PassNodeArray(ND)
            .PassMemberArray(elementArray)
            ' ---------------------------
            ' special cases: only fill array if required
            If SupportSpringCount > 0 Then   ' pass the sprung supports to the calculation procedure
                .PassSupportSpringArray(SupportSpringArray)
            End If
            ' With both ends free on a single span, jump is 0 and no release array is passed. That
            ' case has already been flagged unstable.
            If jump > 0 Then
                .PassSupportReleaseArray(SupportReleaseArray)
            End If
        End With
    End Sub
    ' --------------------------------------------------------------------------------------------------------------------------
    ' The member load id is set in the changes on pointer up from pagemain and subs
    ' The load values are recorded with a load id classification in the memberloadarray 1sy column
    ' THESES IDs ARE CLUTCHED AT RANDOM MADE UP OF THE MODELLER
    '      1=point load, 2=point moment, 3=UDL, 4=trapezoidal loading
    ' The id is passed with the member collection object into the stiffness method
    '      the load data is pulled out of the beam member object
    '          the id with it's relevant data is then pushed into the memberloadcollection
    ' once the membercollection is filled with it's data
    '      a loop reads out the data and assigns it to the memberloadarray format
    ' -------------------------------------------------------------------------------------------------------------------------
    Private Sub Write2DLoadArrays(ByRef l2d As cStiffnessAnalysis, ByVal ND(,) As Double, ByVal AnalysisLoads As Collection)

        Dim MemberLoadIndex, NodeLoadIndex As Short     ' running row counters filled by the load calcs
        Dim ML(,) As Double                             ' member loads array returned through calcsmemberloads
        Dim NL(,) As Double                             ' node load array passed by writeLoadArrays
        Dim ML_store(,) As Double                       ' hold the node loads while the repeats are removed

        ' --------------------------------------------------------------------------
        Dim NLC As Long = 0, MLC As Long = 0            ' number of loads counter returned through CountMemberLoads
        ' ML and NL are sized from these counts, so the load calcs must not write more rows for a
        ' load than CountMemberLoads counted for it. Writing past the arrays throws.
        CountMemberLoads(ND, AnalysisLoads, NLC, MLC)
        If NLC > 0 Then ReDim NL(NLC, 3) : ReDim ML_store(NLC, 3)
        If MLC > 0 Then ReDim ML(MLC, 14)
        ' --------------------------------------------------------------------------
        Dim l As cBeamLoad
        For Each l In AnalysisLoads

            Select Case l.Key
                Case 1  ' -- point load
                    ' Zero loads are skipped here just as in CountMemberLoads, which keeps the
                    ' counted rows and the filled rows in step. Point and distributed loads are
                    ' negated before use; moments keep their sign.
                    If l.PointValue = 0 Then Continue For
                    calc_point(-l.PointValue, l.Dist_a, ND, ML, MemberLoadIndex)
                Case 2  ' -- point moment
                    If l.PointValue = 0 Then Continue For
                    calc_mom(l.PointValue, l.Dist_a, ND, NL, NodeLoadIndex)
                Case 3  ' -- udl
                    If l.UDL1 = 0 Then Continue For
                    calc_UDL(-l.UDL1, l.Dist_a, l.Dist_b, ND, ML, MemberLoadIndex)
                Case 4  ' -- trap udl
                    If l.UDL1 = 0 And l.UDL2 = 0 Then Continue For
                    calc_trap(-l.UDL1, -l.UDL2, l.Dist_a, l.Dist_b, ND, ML, MemberLoadIndex)
                Case Else
                    MsgBox("Fall through in stiff_an.. calling member load calcs", MsgBoxStyle.OkOnly)
            End Select
        Next
        ' --------------------- scan the node load vectors to find the repeats and add loads -------------------------
        Dim u, q As Long, i As Short
        ' Moments on the same node and direction are summed into the first such row, and the later
        ' rows are zeroed. Moments of 5 and 3 at node 4 become one row (4, 3, 8) plus a row of
        ' zeros. A row with node 0 counts as empty.
        For u = 1 To NLC
            ' nested loop to find duplicate values, then add tem to the u indexer and zero the q value
            For q = 1 To NLC
                If u <> q AndAlso (NL(u, 1) = NL(q, 1) And NL(u, 2) = NL(q, 2)) Then
                    NL(u, 3) += NL(q, 3)
                    NL(q, 1) = 0 : NL(q, 2) = 0 : NL(q, 3) = 0
                End If
            Next
        Next
        ' -----------------------------------------------------------------------------------------------
        ' find the duplicated rows and remove them, remove the loads repeated loads into the first position
        ' and redimension the load vectors so as to remove the rows of zeros
        i = 0
        ' ML_store holds a copy of the node loads so NL can be redimensioned and refilled with
        ' only the non-empty rows, in their original order. If every row is empty, NL becomes (0,
        ' 3) and NLC is 0, so no node load array is passed.
        For u = 1 To NLC
            ML_store(u, 1) = NL(u, 1)
            ML_store(u, 2) = NL(u, 2)
            ML_store(u, 3) = NL(u, 3)
            ' record the number of non-zero rows so as to dimension the new load array
            If ML_store(u, 1) <> 0 Then i += 1
        Next
        ReDim NL(i, 3)       ' there is a zero element due to the setting of the dimensions of NL/3 , (0 - i) dimension
        '   and zero get all the non zero values into the top of the array
        i = 0
        ' -----------------------------------------------------------------------------------------------
        For u = 1 To NLC
            If ML_store(u, 1) <> 0 Then
                i += 1 'add the columns to construct the new load array
                NL(i, 1) = ML_store(u, 1)
                NL(i, 2) = ML_store(u, 2)
                NL(i, 3) = ML_store(u, 3)

            End If
        Next
        ' ------------------ readjust the nlc length to the new array length --------------------
        NLC = i
        ' --------------------------------------------------------------------------------------

        For u = 1 To MLC
        Next

        With l2d
            ' pass the load array values into the analysis object if needed
            ' -------------------------------------------------------------
            ' set the size of each of the arrays
            .NumberofNodeLoads = NLC
            .NumberofMemberLoads = MLC
            ' --------------------------------------------
            ' pass in the arrays to the l2d object

            If MLC > 0 Then .PassMemberLoadArray(ML)
            If NLC > 0 Then .PassNodeLoadArray(NL)
        End With
    End Sub
    ' --------------------------------------------------------------------------------------------------------------------------
    Private Sub CountMemberLoads(ByVal ND(,) As Double,
                                     ByVal LoadCollection As Collection,
                                     ByRef NodeLoadCount As Short, ByRef MemberLoadCount As Short)

        ' ----------------------------------------------------------------------------------------------------------------
        ' counts the member loads to pass the element count to the load arrays
        ' keys are1 - pnt, 2 - moment, 3 -udl, 4 - trap
        ' node loads:- check if the point load is on a node, or member load location, if the latter change it to a node load
        ' node load is identified by 1st array position = 2
        ' ----------------------------------------------------------------------------------------------------------------
        Dim a, c As Double
        Dim i As Short
        For Each load As cBeamLoad In LoadCollection
            ' Dist_a and Dist_b are compared with the cumulative node x values, so they are read
            ' as distances from the start of the first span, not of the beam that holds the load.
            a = load.Dist_a : c = load.Dist_b           ' assign local variables for calling the member load to the member
            Select Case load.Key                        ' some values have all zero values and do not need to be eval'ed

                Case 1                                  ' --- POINT LOAD
                    If load.PointValue = 0 Then Continue For
                    For i = 1 To mNumbNodesTotal - 1
                        If a = 0 Then
                            MemberLoadCount += 1        ' a point load on the start node is still a member load
                            Exit For
                        ElseIf a > ND(i, 1) And a <= ND(i + 1, 1) Then
                            MemberLoadCount += 1
                        End If
                    Next
                Case 2                                  ' --- MOMENT
                    If load.PointValue = 0 Then Continue For
                    For i = 1 To mNumbNodesTotal - 1
                        If a = 0 Then                   ' another case with a applied on the node - a node load
                            NodeLoadCount += 1
                            Exit For
                        ElseIf a > ND(i, 1) And a <= ND(i + 1, 1) Then
                            NodeLoadCount += 1
                        End If
                    Next
                Case 3, 4
                    If load.UDL1 = 0 And (load.Key = 3 Or load.UDL2 = 0) Then Continue For
                    For i = 1 To mNumbNodesTotal - 1                                  ' --- UDL OR TRAPEZOIDAL UDL
                        ' A distributed load from a to c gets one row for every element its range
                        ' overlaps: the element it starts in, each element it fully covers, and
                        ' the element it ends in. With 0.6 m elements, a load from 1.0 to 2.5
                        ' gives 4 rows.
                        If a >= ND(i, 1) And a < ND(i + 1, 1) Then

                            If c <= ND(i + 1, 1) Then       ' --- UDL
                                MemberLoadCount += 1
                            End If
                            If c > ND(i + 1, 1) Then        ' --- UDL
                                MemberLoadCount += 1     ' udl active along 2 or more nodes between a and b
                            End If
                        ElseIf a <= ND(i, 1) And c >= ND(i + 1, 1) Then
                            MemberLoadCount += 1    ' udl active along a node or member
                        ElseIf a <= ND(i, 1) And (c > ND(i, 1) And c < ND(i + 1, 1)) Then
                            MemberLoadCount += 1
                        End If
                    Next

            End Select
        Next
    End Sub
    ' ---------------------------------------------------------------------------------------------------------------------------
    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef NLD(,) As Double, ByRef ArrayCount As Short)
        '  convert the moments which are applied at the node into combined load events
        '  when the a length=0; apply the moment to the first node within the span -> set the nlc = 1st node
        ' when the length is > 0 get the span length for the applied moment and get the node that it is nearest too
        ' collapse the load application into that point.

        ' nodal load array
        ' 1st col start node, 2nd col 3 - moments at start node
        ' 3rd col value of the moment, if zeros then no load on node or on span
        If Mom = 0 Then Exit Sub
        Dim j As Short
        For j = 1 To mNumbNodesTotal - 1
            If A = 0 Then
                ArrayCount += 1
                NLD(ArrayCount, 1) = 1
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
                Exit For
            ElseIf A > ND(j, 1) And A <= ND(j + 1, 1) Then
                ArrayCount += 1
                Dim nodepickup As Short
                ' The moment moves to the nearer end node of the element that holds it, with ties
                ' going to the left node. With nodes at 0.6 and 1.2, a moment at 0.9 goes to the
                ' left node and one at 1.0 to the right. At a = 0 it goes to node 1.
                If A - ND(j, 1) <= ND(j + 1, 1) - A Then
                    ' nearest to left hand node
                    nodepickup = j
                Else : nodepickup = j + 1
                End If                                  ' then change the load to the node of the loade length
                NLD(ArrayCount, 1) = nodepickup       ' start node
                NLD(ArrayCount, 2) = 3              ' direction of the moment
                NLD(ArrayCount, 3) = Mom
            End If
        Next
    End Sub
    ' ----------------------------------------------------------------------------------------------------------------------------
    ' --- POINT LOAD
    Private Sub calc_point(ByVal p As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        ' ----------------------------------------------------------------------------------------------------------------------
        ' 27/12/14
        If p = 0 Then Exit Sub
        ' ------------------ point load applied at the start of the beam / node zero ------------------
        If A = 0 Then                                   ' ->  when the start of the member is at the start of the beam and it is a point load
            ' At a = 0 the load is placed on the first element, nodes 1 to 2, at distance 0.
            ArrayCount += 1
            MLD(ArrayCount, 1) = 1
            MLD(ArrayCount, 2) = 2
            MLD(ArrayCount, 3) = 2
            MLD(ArrayCount, 4) = p
            MLD(ArrayCount, 6) = A
            MLD(ArrayCount, 14) = 2                     ' application of a point load on a member
        Else
            ' ------------ find the element length on which the point loads is applied -------------
            Dim j As Short                              '   when the start of the member is within the span
            Dim Position As Double                      ' distance of udl a increment along member
            For j = 1 To mNumbNodesTotal - 1
                ' Position is the x of the element's start node, so column 6 holds the distance
                ' from that node. For a load at 1.0 m with 0.6 m elements, that is the element
                ' from node 2 to node 3, at 0.4 m.
                Position = ND(j, 1)
                If A > ND(j, 1) And A <= ND(j + 1, 1) Then

                    ArrayCount += 1
                    MLD(ArrayCount, 1) = j
                    MLD(ArrayCount, 2) = j + 1
                    MLD(ArrayCount, 3) = 2
                    MLD(ArrayCount, 4) = p
                    MLD(ArrayCount, 6) = A - Position
                    MLD(ArrayCount, 14) = 2
                End If
            Next
        End If
    End Sub
#End Region
End Class
