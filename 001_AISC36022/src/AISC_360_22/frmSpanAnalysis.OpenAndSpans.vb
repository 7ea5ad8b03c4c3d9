' Reads a saved multi-span beam file into the form's five beam objects, fills the per-span load
' grids from them, and rebuilds the span-dependent controls. OpenFile reads the header lines and
' five beam property lines in a fixed order. It then joins the rest of the file into one
' comma-separated token list that "spanN" markers divide into sections. ReadLoad turns each
' seven-token run into a load, which is added to the matching beam's collection.
' LoadGridFromCollection copies those loads into grids laid out by SetUpLoadingGrids. Setting the
' span combo sets mNumbSpans, shows the tabs and controls for the spans in use, and lets
' CheckSpanInput decide whether DrawLoading runs.
Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form


    '-------------------------------------------------------------------------------------
    'frmSpanAnalysis (multi-spans)
    '-------------------------------------------------------------------------------------


    Private Sub OpenFile(ByVal fname As String)

        ' FreeFile returns an unused legacy file number, and every LineInput, EOF and FileClose
        ' call below must use that same number.
        Dim FileNm As Short = FreeFile()
        Dim txt As String

        ' The file is opened for sequential text input, so lines must be read in file order: run
        ' date, units, span count, five span lengths, five beam lines, the last-span number, then
        ' the load records.
        FileOpen(FileNm, fname, OpenMode.Input)

        Dim i, j, lastSpan, pntrDesc, pntrBendLen As Short, s As String
        Dim aa() As String
        Dim beam As cBeam
        Dim ld As cBeamLoad

        Try
        ' The run date line is read only to move past it; s is not used afterwards.
        s = LineInput(FileNm) 'run Date
        mUnits = LineInput(FileNm) 'metric or US Units
        ' Val takes the leading numeric part of the line and gives 0 if there is none, so a
        ' malformed count becomes 0 instead of raising an error.
        mNumbSpans = CShort(Val(LineInput(FileNm)))
        ' All five span lengths are read whatever the span count is, so the file must always have
        ' five length lines.
        txtSpanL1.Text = Val(LineInput(FileNm))
        txtSpanL2.Text = Val(LineInput(FileNm))
        txtSpanL3.Text = Val(LineInput(FileNm))
        txtSpanL4.Text = Val(LineInput(FileNm))
        txtSpanL5.Text = Val(LineInput(FileNm))

        'read first beam
        aa = LineInput(FileNm).Split(",")
        ' Each beam line holds four comma-separated fields: ax, Ibend, description and notes. All
        ' five beam lines follow this layout and all five are read, even for spans that are not in
        ' use.
        mcBeams(1).ax = Val(aa(0))
        mcBeams(1).Ibend = Val(aa(1))
        mcBeams(1).Description = aa(2).Trim
        mcBeams(1).Notes = aa(3).Trim

        'read 2nd beam
        aa = LineInput(FileNm).Split(",")
        mcBeams(2).ax = Val(aa(0))
        mcBeams(2).Ibend = Val(aa(1))
        mcBeams(2).Description = aa(2).Trim
        mcBeams(2).Notes = aa(3).Trim

        'read 3rd beam
        aa = LineInput(FileNm).Split(",")
        mcBeams(3).ax = Val(aa(0))
        mcBeams(3).Ibend = Val(aa(1))
        mcBeams(3).Description = aa(2).Trim
        mcBeams(3).Notes = aa(3).Trim

        'read 4th beam
        aa = LineInput(FileNm).Split(",")
        mcBeams(4).ax = Val(aa(0))
        mcBeams(4).Ibend = Val(aa(1))
        mcBeams(4).Description = aa(2).Trim
        mcBeams(4).Notes = aa(3).Trim

        'read 5th beam
        aa = LineInput(FileNm).Split(",")
        mcBeams(5).ax = Val(aa(0))
        mcBeams(5).Ibend = Val(aa(1))
        mcBeams(5).Description = aa(2).Trim
        mcBeams(5).Notes = aa(3).Trim

        ' lastSpan is the highest span number whose loads are taken from the file; markers for
        ' higher spans are ignored below.
        lastSpan = Val(LineInput(FileNm))

        ' The remaining lines are joined with commas into one string, so records and span markers
        ' can be walked as one flat token list however they were split across lines.
        Do While Not EOF(FileNm)
            txt = txt & "," & LineInput(FileNm)
        Loop
        ' Each pass puts a comma in front, so the text always begins with one extra comma, which
        ' is dropped here.
        txt = txt.Substring(1)

        Finally
            ' Closing in Finally frees the file number even when a read fails; everything after
            ' this works only on the text in memory.
            FileClose(FileNm)
        End Try

        aa = txt.Split(",")
        ' These start values are at or above 900, which the checks below treat as "marker not
        ' found". Each variable ends up holding the token index of the span2 to span5 marker,
        ' which is also where the previous span's loads end.
        Dim iBeamLen1 As Short = 992
        Dim iBeamLen2 As Short = 993
        Dim iBeamLen3 As Short = 994
        Dim iBeamLen4 As Short = 995
        ' Token layout example: "span1",desc,key,P,w1,w2,a,b,"span2",... gives pntrBendLen = 0 and
        ' iBeamLen1 = 8. Every load takes seven tokens after its span marker.
        For i = 0 To aa.GetUpperBound(0)
            'Find span index for beam
            If InStr(aa(i), "span") > 0 Then
                Select Case aa(i)
                    ' span1 is expected at index 0, because reading for beam 1 starts at token 1.
                    Case "span1" : pntrBendLen = i
                    Case "span2"
                        ' A marker beyond lastSpan is skipped, so its variable keeps the not-found
                        ' value and that span and every later one get no loads.
                        If lastSpan < 2 Then Continue For
                        iBeamLen1 = i
                    Case "span3"
                        If lastSpan < 3 Then Continue For
                        iBeamLen2 = i
                    Case "span4"
                        If lastSpan < 4 Then Continue For
                        iBeamLen3 = i
                    Case "span5"
                        If lastSpan < 5 Then Continue For
                        iBeamLen4 = i
                End Select
            End If
        Next i
        ' The last span has no marker after it: its loads run to the end of the file.
        Select Case lastSpan
            ' Example: with lastSpan = 1 and tokens "span1" plus one seven-token load, the upper
            ' bound is 7, so iBeamLen1 = 7 and exactly one load is read. When lastSpan is 5
            ' nothing is set here, because beam 5 uses the upper bound directly.
            Case 1 : iBeamLen1 = aa.GetUpperBound(0)
            Case 2 : iBeamLen2 = aa.GetUpperBound(0)
            Case 3 : iBeamLen3 = aa.GetUpperBound(0)
            Case 4 : iBeamLen4 = aa.GetUpperBound(0)
        End Select

        '------------------
        'build collection of loads for beam 1
        '------------------
        For i = 1 To iBeamLen1
            ' Loads are read from just after the span1 marker, seven tokens at a time, until the
            ' span2 index is reached. In the example above, i goes from 1 to 8 and stops, and the
            ' outer For then moves i past iBeamLen1 and ends. The first test needs at least one
            ' token between the marker and the end index.
            If pntrBendLen + 1 < iBeamLen1 And iBeamLen1 < 900 Then
                beam = mcBeams(1)
                Do
                    ld = ReadLoad(aa, i)
                    beam.cLoads.Add(ld)
                    i += 7
                Loop While i < iBeamLen1
            End If
        Next i

        'beam 2
        If iBeamLen1 < 900 Then
            ' iBeamLen1 + 1 < iBeamLen2 needs at least one token between the two markers, so two
            ' markers side by side (an empty span) add no loads.
            If iBeamLen1 + 1 < iBeamLen2 And iBeamLen2 < 900 Then
                beam = mcBeams(2)
                ' The For starts i at the span2 marker index, and the inner loop reads each load
                ' from i + 1. Example: with span2 at 8 and span3 at 16, tokens 9 to 15 are read
                ' once and i is left at 15, after which no more loads fit before the marker.
                For i = iBeamLen1 To iBeamLen2
                    Do While i < iBeamLen2 - 1
                        ld = ReadLoad(aa, i + 1)
                        beam.cLoads.Add(ld)
                        i += 7
                    Loop
                Next i
            End If
        End If

        'beam 3
        If iBeamLen2 < 900 Then
            If iBeamLen2 + 1 < iBeamLen3 And iBeamLen3 < 900 Then
                beam = mcBeams(3)
                For i = iBeamLen2 To iBeamLen3
                    ' This extra test skips reading when the next token is itself a marker, so an
                    ' empty span never reads the following marker as a load description.
                    If InStr(aa(i + 1), "span") = 0 Then
                        Do While i < iBeamLen3 - 1
                            ld = ReadLoad(aa, i + 1)
                            beam.cLoads.Add(ld)
                            i += 7
                        Loop
                    End If
                Next i
            End If
        End If

        'beam 4
        If iBeamLen3 < 900 Then
            If iBeamLen3 + 1 < iBeamLen4 And iBeamLen4 < 900 Then
                beam = mcBeams(4)
                For i = iBeamLen3 To iBeamLen4
                    If InStr(aa(i + 1), "span") = 0 Then
                        Do While i < iBeamLen4 - 1
                            ld = ReadLoad(aa, i + 1)
                            beam.cLoads.Add(ld)
                            i += 7
                        Loop
                    End If
                Next i
            End If
        End If

        'beam 5
        If iBeamLen4 < 900 And iBeamLen4 + 1 < aa.GetUpperBound(0) - 1 Then
            ' The test above needs at least three tokens after the span5 marker. Span 5 is always
            ' the last span when present, so its loads run to the final token.
            beam = mcBeams(5)
            For i = iBeamLen4 To aa.GetUpperBound(0) - 1
                Do While i < aa.GetUpperBound(0) - 1
                    ld = ReadLoad(aa, i + 1)
                    beam.cLoads.Add(ld)
                    i += 7
                Loop
            Next i
        End If

        ' Writes each beam's load descriptions to the debug output and changes no state.
        For j = 1 To 5
            beam = mcBeams(j)
            For Each ld In beam.cLoads
                Debug.Print(j & " ld.desc=" & ld.Description)
            Next ld
        Next j

        ' The grids are filled only after all five load collections have been built.
        LoadGridFromCollection()

        ' The combo index starts at 0 while span counts start at 1, so a count of 3 selects index
        ' 2. Changing the index raises SelectedIndexChanged, which reads the count back from the
        ' combo text and rebuilds the visible tabs and controls.
        cboSpans.SelectedIndex = mNumbSpans - 1
        ' Any units string other than "SI" selects US units.
        If mUnits = "SI" Then optUnitsSI.Checked = True Else optUnitsUS.Checked = True
        DrawLoading()

    End Sub


    ''' <summary>
    ''' Builds one load from seven tokens in a row, starting at idx: description, type key, point
    ''' value or moment, two distributed intensities, and distances a and b. The caller must make
    ''' sure idx + 6 is inside the array; any non-numeric field becomes 0 through Val.
    ''' </summary>
    Private Function ReadLoad(ByVal str() As String, ByVal idx As Short) As cBeamLoad
        Dim R As New cBeamLoad

        R.Description = str(idx)
        R.Key = CShort(Val(str(idx + 1)))
        R.PointValue = Val(str(idx + 2))
        R.UDL1 = Val(str(idx + 3))
        R.UDL2 = Val(str(idx + 4))
        R.Dist_a = Val(str(idx + 5))
        R.Dist_b = Val(str(idx + 6))

        Return R
    End Function

    ''' <summary>
    ''' Refills each of the five span grids from its beam's load collection, one row per load in
    ''' collection order. Cells that a load type does not use are left blank, and the column
    ''' positions match SetUpLoadingGrids.
    ''' </summary>
    Private Sub LoadGridFromCollection()

        Dim i As Short, j As Short
        Dim beam As cBeam
        Dim ld As cBeamLoad
        Dim dgv As DataGridView = Nothing

        'load collection of loads for each beam object
        For i = 1 To 5

            beam = mcBeams(i)

            Select Case i
                Case 1 : dgv = dgvSpan1
                Case 2 : dgv = dgvSpan2
                Case 3 : dgv = dgvSpan3
                Case 4 : dgv = dgvSpan4
                Case 5 : dgv = dgvSpan5
            End Select

            ' Rows are cleared first, so calling this again replaces the grid contents instead of
            ' adding to them.
            dgv.Rows.Clear()
            j = 0
            For Each ld In beam.cLoads


                ' Keys 1 and 2 fill P or M and a; key 3 fills w1, a and b; key 4 fills w1, w2, a
                ' and b.
                Select Case ld.Key
                    Case 1, 2 'point load or moment
                        dgv.Rows.Insert(j, ld.Description, ld.PointValue, " ", " ", ld.Dist_a, " ")
                    Case 3 'udl triangle
                        dgv.Rows.Insert(j, ld.Description, " ", ld.UDL1, " ", ld.Dist_a, ld.Dist_b)
                    Case 4 ' udl
                        dgv.Rows.Insert(j, ld.Description, " ", ld.UDL1, ld.UDL2, ld.Dist_a, ld.Dist_b)

                End Select
                ' j moves on only for keys 1 to 4, so a load with any other key adds no row and
                ' leaves no gap at the insert position.
                If ld.Key >= 1 And ld.Key <= 4 Then j += 1
            Next ld


        Next i

    End Sub

    ''' <summary>
    ''' Rebuilds the span-dependent layout whenever the span count changes. Everything is hidden and
    ''' all tabs are removed first, then the tabs and controls for spans 1 up to the count are shown
    ''' again.
    ''' </summary>
    Private Sub cboSpans_SelectedIndexChanged() Handles cboSpans.SelectedIndexChanged

        Dim i As Short, blnHaveError As Boolean = False
        ' Val of the combo text gives the span count; text that does not start with a number gives
        ' 0, and then no tab or span control is shown.
        mNumbSpans = Val(cboSpans.Text)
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

        ' Removing every page and adding them back in ascending span order keeps the tab order the
        ' same as the span order.
        tabSpanLoads.TabPages.Clear()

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

        For i = 1 To 5
            If i = 1 And mNumbSpans >= i Then
                tabSpanLoads.TabPages.Add(TabPage1)
                txtSpanL1.Visible = True
                lblspanL1.Visible = True
                chkSection1.Visible = True
                lblDelta1.Visible = True
                lblDefln1.Visible = True
            End If
            If i = 2 And mNumbSpans >= i Then
                tabSpanLoads.TabPages.Add(TabPage2)
                txtSpanL2.Visible = True
                lblSpanL2.Visible = True
                chkSection2.Visible = True
                lblDelta2.Visible = True
                lblDefln2.Visible = True
            End If
            If i = 3 And mNumbSpans >= i Then
                tabSpanLoads.TabPages.Add(TabPage3)
                txtSpanL3.Visible = True
                lblSpanL3.Visible = True
                chkSection3.Visible = True
                lblDelta3.Visible = True
                lblDefln3.Visible = True
            End If
            If i = 4 And mNumbSpans >= i Then
                tabSpanLoads.TabPages.Add(TabPage4)
                txtSpanL4.Visible = True
                lblSpanL4.Visible = True
                chkSection4.Visible = True
                lblDelta4.Visible = True
                lblDefln4.Visible = True
            End If
            If i = 5 And mNumbSpans >= i Then
                tabSpanLoads.TabPages.Add(TabPage5)
                txtSpanL5.Visible = True
                lblSpanL5.Visible = True
                chkSection5.Visible = True
                lblDelta5.Visible = True
                lblDefln5.Visible = True
            End If
        Next i

        ' blnHaveError starts as False because CheckSpanInput only ever sets it to True.
        CheckSpanInput(blnHaveError)
        ' The loading is drawn only when every span in use has a length greater than zero.
        If Not blnHaveError Then DrawLoading() 'check if there is a change in span length(s)
        tabSpanLoads.SelectedTab = TabPage1 'after loading spans (after change or file open)

    End Sub

    ''' <summary>
    ''' Checks that each span from 1 to mNumbSpans has a length above zero, calling DisplayError for
    ''' each span that fails and setting HaveError. HaveError is never reset here, so the caller
    ''' must pass False, and a count outside 1 to 5 checks nothing.
    ''' </summary>
    Private Sub CheckSpanInput(ByRef HaveError As Boolean)

        ' The error label is cleared before any check, so when every span passes, this clear is
        ' the only DisplayError call.
        DisplayError(lblError, "clear")

        Select Case mNumbSpans

            Case Is = 1
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    ' Checking goes on after a failure, so one call can report several spans that
                    ' fail.
                    HaveError = True
                End If
            Case Is = 2
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If mcBeams(2).span <= 0 Then
                    DisplayError(lblError, "Span 2 length <= 0")
                    HaveError = True
                End If

            Case Is = 3
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If mcBeams(2).span <= 0 Then
                    DisplayError(lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
                If mcBeams(3).span <= 0 Then
                    DisplayError(lblError, "Span 3 length <= 0")
                    HaveError = True
                End If

            Case Is = 4
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If mcBeams(2).span <= 0 Then
                    DisplayError(lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
                If mcBeams(3).span <= 0 Then
                    DisplayError(lblError, "Span 3 length <= 0")
                    HaveError = True
                End If
                If mcBeams(4).span <= 0 Then
                    DisplayError(lblError, "Span 4 length <= 0")
                    HaveError = True
                End If

            Case Is = 5
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If mcBeams(2).span <= 0 Then
                    DisplayError(lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
                If mcBeams(3).span <= 0 Then
                    DisplayError(lblError, "Span 3 length <= 0")
                    HaveError = True
                End If
                If mcBeams(4).span <= 0 Then
                    DisplayError(lblError, "Span 4 length <= 0")
                    HaveError = True
                End If
                If mcBeams(5).span <= 0 Then
                    DisplayError(lblError, "Span 5 length <= 0")
                    HaveError = True
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Sets the six-column layout that LoadGridFromCollection fills: Type, P or M, w1, w2, a, b, in
    ''' that order. Only the Type column is read-only.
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

            'non editable
            .Columns(0).ReadOnly = True
            'no sorting
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Sorting is turned off on every column, so clicking a header cannot move rows out of
            ' the load collection's order.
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

        ' This call is made last, after all six columns have been created, named and styled.
        Call General1.DGV_ColumnHeaders(grd)

    End Sub

End Class
End Namespace
