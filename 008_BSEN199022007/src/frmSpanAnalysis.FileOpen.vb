' Loads a saved multi-span beam file into the form and keeps the span controls in step with the
' chosen span count. OpenFile reads a fixed header into mUnits, mNumbSpans, the span-length boxes
' and the five mcBeams entries. It then joins the remaining lines into one comma-separated token
' list, finds the "spanN" markers, and cuts each span's slice into seven-token load records
' through ReadLoad. LoadGridFromCollection copies each beam's loads into its grid, whose six
' columns SetUpLoadingGrids defines. Changing cboSpans.SelectedIndex raises
' cboSpans_SelectedIndexChanged, which shows only the active spans' controls, validates their
' lengths with CheckSpanInput and redraws only when they pass.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expected layout, in order: one unused line, units text, span count, five span-length lines,
    ''' five section lines of "ax, Ibend, Description, Notes", a marker-count line, then the load
    ''' data. A file that runs short throws partway, and fields read before that point keep their
    ''' new values.
    ''' </summary>
    Private Sub OpenFile(ByVal fname As String)
        Dim str As String
        Dim txt As String

        Dim SourceStream As Short
        Dim S() As String
        Dim LineNum As Short
        Dim cLoad As cBeamLoad
        Dim bm As cBeam
        Dim ld As cBeamLoad
        Dim i As Short
        Dim cut1 As Short
        Dim cut2 As Short
        Dim cut3 As Short
        Dim cut4 As Short
        Dim cut5 As Short
        Dim first_line As String
        Dim chk As String

        ' FreeFile supplies an unused file number, and the -1 record length leaves the default in
        ' place.
        SourceStream = FreeFile()
        FileOpen(SourceStream, fname, OpenMode.Input, , , -1)
        Try
        ' Read only to step past the first line; first_line is not used afterwards.
        first_line = LineInput(SourceStream)
        mUnits = LineInput(SourceStream)
        mNumbSpans = CShort(Val(LineInput(SourceStream)))
        ' Val followed by CStr normalises each length, so "12.5m" becomes "12.5" and a non-numeric
        ' line becomes "0".
        txtSpanL1.Text = CStr(Val(LineInput(SourceStream)))
        txtSpanL2.Text = CStr(Val(LineInput(SourceStream)))
        txtSpanL3.Text = CStr(Val(LineInput(SourceStream)))
        txtSpanL4.Text = CStr(Val(LineInput(SourceStream)))
        txtSpanL5.Text = CStr(Val(LineInput(SourceStream)))

        str = LineInput(SourceStream)
        ' Each section line needs at least four comma-separated fields or S(3) throws, and a comma
        ' inside Description or Notes shifts every later field.
        S = str.Split(",")

        mcBeams(1).ax = Val(S(0))
        mcBeams(1).Ibend = Val(S(1))
        mcBeams(1).Description = S(2).Trim
        mcBeams(1).Notes = S(3).Trim

        str = LineInput(SourceStream)
        S = str.Split(",")
        mcBeams(2).ax = Val(S(0))
        mcBeams(2).Ibend = Val(S(1))
        mcBeams(2).Description = S(2).Trim
        mcBeams(2).Notes = S(3).Trim

        str = LineInput(SourceStream)
        S = str.Split(",")
        mcBeams(3).ax = Val(S(0))
        mcBeams(3).Ibend = Val(S(1))
        mcBeams(3).Description = S(2).Trim
        mcBeams(3).Notes = S(3).Trim

        str = LineInput(SourceStream)
        S = str.Split(",")
        mcBeams(4).ax = Val(S(0))
        mcBeams(4).Ibend = Val(S(1))
        mcBeams(4).Description = S(2).Trim
        mcBeams(4).Notes = S(3).Trim

        str = LineInput(SourceStream)
        S = str.Split(",")
        mcBeams(5).ax = Val(S(0))
        mcBeams(5).Ibend = Val(S(1))
        mcBeams(5).Description = S(2).Trim
        mcBeams(5).Notes = S(3).Trim

        ' dimension
        LineNum = CShort(Val(LineInput(SourceStream)))

        ' The remaining lines are joined with commas into one flat stream, so a load record may
        ' wrap across lines as long as the token order holds.
        Do While Not EOF(SourceStream)
            str = LineInput(SourceStream)
            txt &= "," & str
        Loop
        ' Drops the leading comma added in front of the first joined line.
        txt = txt.Substring(1)

        Finally
            ' Runs even when a read above fails, so the file number is always released.
            FileClose(SourceStream)
        End Try

        ' Tokens are compared exactly as written, so a marker with surrounding spaces would not
        ' match "spanN" below.
        S = txt.Split(",")

        ' need to find out how many lines of data

        cut2 = 992
        ' Cut values of 900 or more mean no marker was found, and every later test compares
        ' against 900, so real token indexes must stay below it. cut1 keeps its default of 0,
        ' matching a span1 marker in the first token.
        cut3 = 993
        cut4 = 994
        cut5 = 995

        ' Each exact "spanN" token records its index. A marker for a span beyond the LineNum count
        ' leaves its sentinel, so that span reads no loads.
        For i = 0 To S.GetUpperBound(0)
            If InStr(S(i), "span") > 0 Then
                chk = S(i)
                Select Case chk
                    Case "span1"
                        cut1 = i
                    Case "span2"
                        If (LineNum >= 2) Then cut2 = i
                    Case "span3"
                        If (LineNum >= 3) Then cut3 = i
                    Case "span4"
                        If (LineNum >= 4) Then cut4 = i
                    Case "span5"
                        If (LineNum >= 5) Then cut5 = i
                End Select
            End If
        Next i
        ' The last span has no closing marker: its loads run to the last token, as span 5's do.
        Select Case LineNum
            ' Example: LineNum = 2 with tokens 0 to 29 sets cut3 to 29, so span 2's slice reaches
            ' the last record.
            Case 1 : cut2 = S.GetUpperBound(0)
            Case 2 : cut3 = S.GetUpperBound(0)
            Case 3 : cut4 = S.GetUpperBound(0)
            Case 4 : cut5 = S.GetUpperBound(0)
        End Select

        ' work out how many lines of loding per beam
        For i = 1 To cut2
            ' Span 1 reads from token 1, straight after its marker, in seven-token steps. Example:
            ' span1 at 0, two loads in tokens 1–14, span2 at 15: records are read at 1 and 8, i
            ' reaches 15 and the Do ends, then Next pushes i past cut2 and the For finishes. The
            ' test skips a span whose marker is directly followed by the next one.
            If (cut1 + 1 < cut2 And cut2 < 900) Then
                bm = mcBeams(1)
                Do
                    ld = ReadLoad(S, i)
                    bm.cLoads.Add(ld)
                    i += 7
                Loop Until i >= cut2
            End If
        Next i

        If cut2 < 900 Then
            If (cut2 + 1 < cut3 And cut3 < 900) Then
                bm = mcBeams(2)
                ' Records start one token after the marker. Example: cut2 = 15, cut3 = 30: reads
                ' at 16 and 23, then i = 29 is not below cut3 - 1 and the Do ends, and the For's
                ' final pass at 30 does nothing. When cut3 is the last token index, the same bound
                ' still reads the final record.
                For i = cut2 To cut3
                    Do While i < cut3 - 1
                        ld = ReadLoad(S, i + 1)
                        bm.cLoads.Add(ld)
                        i += 7
                    Loop
                Next i
            End If
        End If

        If cut3 < 900 Then
            If (cut3 + 1 < cut4 And cut4 < 900) Then
                bm = mcBeams(3)
                For i = cut3 To cut4
                    ' Skips reading when the token after i is itself a marker.
                    If InStr(S(i + 1), "span") = 0 Then
                        Do While i < cut4 - 1
                            ld = ReadLoad(S, i + 1)
                            bm.cLoads.Add(ld)
                            i += 7
                        Loop
                    End If
                Next i
            End If
        End If

        If cut4 < 900 Then
            If (cut4 + 1 < cut5 And cut5 < 900) Then
                bm = mcBeams(4)
                For i = cut4 To cut5
                    If InStr(S(i + 1), "span") = 0 Then
                        Do While i < cut5 - 1
                            ld = ReadLoad(S, i + 1)
                            bm.cLoads.Add(ld)
                            i += 7
                        Loop
                    End If
                Next i
            End If
        End If

        ' Span 5 has no closing marker, so its slice runs to the last token. Example: cut5 = 60
        ' and last index 67 give one read at 61, after which i = 67 ends the loop.
        If cut5 < 900 And (cut5 + 1 < S.GetUpperBound(0) - 1) Then
            bm = mcBeams(5)
            For i = cut5 To S.GetUpperBound(0) - 1
                Do While i < S.GetUpperBound(0) - 1
                    ld = ReadLoad(S, i + 1)
                    bm.cLoads.Add(ld)
                    i += 7
                Loop
            Next i
        End If

        ' Debug output of each beam's load descriptions; the form is not changed here.
        For i = 1 To 5
            bm = mcBeams(i)
            For Each cLoad In bm.cLoads
                Debug.Print(i & " ld.desc=" & cLoad.Description)
            Next
        Next

        ' Grids are filled before the span count is applied, so grids for hidden spans are
        ' populated too.
        Call LoadGridFromCollection()

        ' Raises cboSpans_SelectedIndexChanged only if the index actually changes; the handler
        ' reads the count back from the combo text.
        Me.cboSpans.SelectedIndex = mNumbSpans - 1

        ' Any units text other than exactly "SI" selects US units.
        If mUnits = "SI" Then
            optUnitsSI.Checked = True
        Else
            optUnitsUS.Checked = True
        End If
        ' Drawn last, after loads, span count and units are all in place.
        Call DrawLoading()
    End Sub

    ''' <summary>
    ''' Builds one load from the seven tokens starting at idx: description, type key, point value,
    ''' two distributed-load intensities, then distances a and b. Val turns non-numeric tokens into
    ''' 0, so an unreadable key becomes 0, and any idx + 6 past the array end throws.
    ''' </summary>
    Private Function ReadLoad(ByVal str() As String, ByVal idx As Short) As cBeamLoad
        Dim cLoad As cBeamLoad

        cLoad = New cBeamLoad

        cLoad.Description = str(idx)
        cLoad.Key = CShort(Val(str(idx + 1)))
        cLoad.PointValue = Val(str(idx + 2))
        cLoad.UDL1 = Val(str(idx + 3))
        cLoad.UDL2 = Val(str(idx + 4))
        cLoad.Dist_a = Val(str(idx + 5))
        cLoad.Dist_b = Val(str(idx + 6))

        Return cLoad
    End Function

    ''' <summary>
    ''' Rebuilds all five grids from mcBeams, one grid per beam, in the column order
    ''' SetUpLoadingGrids creates.
    ''' </summary>
    Private Sub LoadGridFromCollection()
        Dim cLoad As cBeamLoad
        Dim bm As cBeam
        Dim lidx As Short
        Dim i As Short
        Dim gg As DataGridView

        For lidx = 1 To 5
            bm = mcBeams(lidx)
            Select Case lidx
                Case 1
                    gg = Me.dgvSpan1
                Case 2
                    gg = Me.dgvSpan2
                Case 3
                    gg = Me.dgvSpan3
                Case 4
                    gg = Me.dgvSpan4
                Case 5
                    gg = Me.dgvSpan5
            End Select
            ' Cleared first so that loading again does not duplicate rows.
            gg.Rows.Clear()
            i = 0
            For Each cLoad In bm.cLoads
                ' Keys 1 and 2 fill "P or M" and a; key 3 fills w1, a and b; key 4 fills w1, w2, a
                ' and b. A single space blanks the unused cells.
                Select Case cLoad.Key
                    Case 1, 2
                        gg.Rows.Insert(i, cLoad.Description, cLoad.PointValue, " ", " ", cLoad.Dist_a, " ")
                    Case 3
                        gg.Rows.Insert(i, cLoad.Description, " ", cLoad.UDL1, " ", cLoad.Dist_a, cLoad.Dist_b)
                    Case 4
                        gg.Rows.Insert(i, cLoad.Description, " ", cLoad.UDL1, cLoad.UDL2, cLoad.Dist_a, cLoad.Dist_b)
                End Select
                ' Only inserted rows advance i, so loads with any other key are skipped without
                ' leaving gaps, and inserting at i keeps collection order.
                If cLoad.Key >= 1 And cLoad.Key <= 4 Then i += 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the visible span controls and tabs for the count shown in cboSpans, then validates
    ''' and redraws.
    ''' </summary>
    Private Sub cboSpans_SelectedIndexChanged() Handles cboSpans.SelectedIndexChanged
        Dim span As Short
        Dim HaveError As Boolean

        HaveError = False

        ' The count comes from the combo's text, so "3" gives 3, and text with no leading number
        ' gives 0.
        mNumbSpans = CShort(Val(cboSpans.Text))

        ' Every span's controls are hidden and all tabs removed first, so re-adding below leaves
        ' tabs in span order with no duplicates.
        lblDefln1.Visible = False
        lblDefln2.Visible = False
        lblDefln3.Visible = False
        lblDefln4.Visible = False
        lblDefln5.Visible = False

        lblDelta1.Visible = False
        lblDelta2.Visible = False
        lblDelta3.Visible = False
        lblDelta4.Visible = False
        lblDelta5.Visible = False

        Me.tabSpanLoads.TabPages.Clear()

        txtSpanL1.Visible = False
        txtSpanL2.Visible = False
        txtSpanL3.Visible = False
        txtSpanL4.Visible = False
        txtSpanL5.Visible = False

        lblspanL1.Visible = False
        lblSpanL2.Visible = False
        lblSpanL3.Visible = False
        lblSpanL4.Visible = False
        lblSpanL5.Visible = False

        chkSection1.Visible = False
        chkSection2.Visible = False
        chkSection3.Visible = False
        chkSection4.Visible = False
        chkSection5.Visible = False

        ' Each pass shows at most one span's controls and tab, in ascending order, for spans 1 to
        ' mNumbSpans.
        For span = 1 To 5
            If (span = 1 And mNumbSpans >= span) Then
                Me.tabSpanLoads.TabPages.Add(Me.TabPage1)
                Me.txtSpanL1.Visible = True
                Me.lblspanL1.Visible = True
                Me.chkSection1.Visible = True
                Me.lblDelta1.Visible = True
                Me.lblDefln1.Visible = True
            End If
            If (span = 2 And mNumbSpans >= span) Then
                Me.tabSpanLoads.TabPages.Add(Me.TabPage2)
                Me.txtSpanL2.Visible = True
                Me.lblSpanL2.Visible = True
                Me.chkSection2.Visible = True
                Me.lblDelta2.Visible = True
                Me.lblDefln2.Visible = True
            End If
            If (span = 3 And mNumbSpans >= span) Then
                Me.tabSpanLoads.TabPages.Add(Me.TabPage3)
                Me.txtSpanL3.Visible = True
                Me.lblSpanL3.Visible = True
                Me.chkSection3.Visible = True
                Me.lblDelta3.Visible = True
                Me.lblDefln3.Visible = True
            End If
            If (span = 4 And mNumbSpans >= span) Then
                Me.tabSpanLoads.TabPages.Add(Me.TabPage4)
                Me.txtSpanL4.Visible = True
                Me.lblSpanL4.Visible = True
                Me.chkSection4.Visible = True
                Me.lblDelta4.Visible = True
                Me.lblDefln4.Visible = True
            End If
            If (span = 5 And mNumbSpans >= span) Then
                Me.tabSpanLoads.TabPages.Add(Me.TabPage5)
                Me.txtSpanL5.Visible = True
                Me.lblSpanL5.Visible = True
                Me.chkSection5.Visible = True
                Me.lblDelta5.Visible = True
                Me.lblDefln5.Visible = True
            End If
        Next

        ' HaveError starts False, and only CheckSpanInput can set it.
        Call CheckSpanInput(HaveError)

        ' Drawing is skipped when any active span's length is not positive.
        If (HaveError = False) Then Call DrawLoading()

        ' Resets the view to the first span's loads after the tabs are rebuilt.
        Me.tabSpanLoads.SelectedTab = Me.TabPage1

    End Sub

    ''' <summary>
    ''' Clears the error label, then reports each active span from 1 to mNumbSpans whose
    ''' mcBeams(k).span is zero or negative. It tests the beams' span values, not the text boxes.
    ''' HaveError is only ever set, never reset, so the caller must start it at False. A count
    ''' outside 1–5 matches no Case and checks nothing.
    ''' </summary>
    Private Sub CheckSpanInput(ByRef HaveError As Boolean)
        Call DisplayError(Me.lblError, "clear")

        Select Case mNumbSpans
            Case 1
                If (mcBeams(1).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
            Case 2
                If (mcBeams(1).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(2).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
            Case 3
                If (mcBeams(1).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(2).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(3).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 3 length <= 0")
                    HaveError = True
                End If
            Case 4
                If (mcBeams(1).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(2).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(3).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 3 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(4).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 4 length <= 0")
                    HaveError = True
                End If
            Case 5
                If (mcBeams(1).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(2).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(3).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 3 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(4).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 4 length <= 0")
                    HaveError = True
                End If
                If (mcBeams(5).span <= 0) Then
                    Call DisplayError(Me.lblError, "Span 5 length <= 0")
                    HaveError = True
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Defines the six columns in the same order LoadGridFromCollection inserts values. The Type
    ''' column is read-only and sorting is off on every column, so row order stays the load order;
    ''' DGV_ColumnHeaders is called only after the columns exist.
    ''' </summary>
    Private Sub SetUpLoadingGrids(ByRef grd As DataGridView)
        With grd
            .RowHeadersWidth = 20

            .ColumnCount = 6

            .Columns(0).Name = "Type"
            .Columns(1).Name = "P or M"
            .Columns(2).Name = "w1"
            .Columns(3).Name = "w2"
            .Columns(4).Name = "a"
            .Columns(5).Name = "b"

            .Columns(0).Width = 55
            .Columns(1).Width = 45
            .Columns(2).Width = 40
            .Columns(3).Width = 40
            .Columns(4).Width = 40
            .Columns(5).Width = 40

            .Columns(0).ReadOnly = True

            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With
        Call DGV_ColumnHeaders(grd)
    End Sub

End Class
