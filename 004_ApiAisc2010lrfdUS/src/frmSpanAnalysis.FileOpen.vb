' Restores a saved multi-span beam analysis from a comma-separated text file into the form, and
' keeps the span controls in step with the chosen span count. OpenFile reads a fixed header of
' units, span count, five span lengths and five beam property lines. It then joins all remaining
' lines into one comma field list, finds the "spanN" markers, and passes each seven-field load
' record to ReadLoad, adding the result to that span's mcBeams entry. Afterwards it fills the five
' load grids through LoadGridFromCollection and sets cboSpans, whose SelectedIndexChanged handler
' shows only the active spans' controls and runs CheckSpanInput before redrawing. mcBeams is used
' at indices 1 to 5, so one-based span numbers index it directly.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "Open / Save"

    ''' <summary>
    ''' Expects this layout: an unused first line, the units string, the span count, five span
    ''' lengths, five beam lines of at least four comma fields (ax, Ibend, Description, Notes), a
    ''' second span count, then the load data. A beam line with fewer than four fields makes the
    ''' indexing below throw.
    ''' </summary>
    Private Sub OpenFile(ByVal fname As String)
        Dim SpanDataStartIDX As Int16
        Dim TextToReview As String
        Dim tmpStrArray() As String
        Dim tmpLoad As cBeamLoad
        Dim tmpBeam As cBeam
        Dim tmpSpanNum As Int16

        'Open and read the cBeam object from the disk
        Dim fn As Int16 = FreeFile()
        FileOpen(fn, fname, OpenMode.Input)

        ' The first line is read only to move past it; TextIn is reused for the beam lines.
        Dim TextIn As String = LineInput(fn)
        mUnits = LineInput(fn)
        Me.mNumbSpans = Val(LineInput(fn))
        ' Val turns each length line into a number, so a blank or non-numeric line shows as 0 in
        ' its text box.
        txtSpanL1.Text = Val(LineInput(fn))
        txtSpanL2.Text = Val(LineInput(fn))
        txtSpanL3.Text = Val(LineInput(fn))
        txtSpanL4.Text = Val(LineInput(fn))
        txtSpanL5.Text = Val(LineInput(fn))

        TextIn = LineInput(fn)
        tmpStrArray = TextIn.Split(",")
        mcBeams(1).ax = Val(tmpStrArray(0))
        mcBeams(1).Ibend = Val(tmpStrArray(1))
        mcBeams(1).Description = tmpStrArray(2).Trim
        mcBeams(1).Notes = tmpStrArray(3).Trim

        TextIn = LineInput(fn)
        tmpStrArray = TextIn.Split(",")
        mcBeams(2).ax = Val(tmpStrArray(0))
        mcBeams(2).Ibend = Val(tmpStrArray(1))
        mcBeams(2).Description = tmpStrArray(2).Trim
        mcBeams(2).Notes = tmpStrArray(3).Trim

        TextIn = LineInput(fn)
        tmpStrArray = TextIn.Split(",")
        mcBeams(3).ax = Val(tmpStrArray(0))
        mcBeams(3).Ibend = Val(tmpStrArray(1))
        mcBeams(3).Description = tmpStrArray(2).Trim
        mcBeams(3).Notes = tmpStrArray(3).Trim

        TextIn = LineInput(fn)
        tmpStrArray = TextIn.Split(",")
        mcBeams(4).ax = Val(tmpStrArray(0))
        mcBeams(4).Ibend = Val(tmpStrArray(1))
        mcBeams(4).Description = tmpStrArray(2).Trim
        mcBeams(4).Notes = tmpStrArray(3).Trim

        TextIn = LineInput(fn)
        tmpStrArray = TextIn.Split(",")
        mcBeams(5).ax = Val(tmpStrArray(0))
        mcBeams(5).Ibend = Val(tmpStrArray(1))
        mcBeams(5).Description = tmpStrArray(2).Trim
        mcBeams(5).Notes = tmpStrArray(3).Trim

        ' This count, not mNumbSpans, decides which span markers are honored and which span's
        ' loads run to the end of the field list.
        tmpSpanNum = Val(LineInput(fn))
        'Read in the load collection lines and add back into the loads collection
        'until EOF
        Do While Not EOF(fn)
            ' Each remaining line is appended after a comma, so line breaks and commas both become
            ' field separators; e.g. lines "span1" and "Dead,1,..." give ",span1,Dead,1,...".
            TextToReview = TextToReview & "," & LineInput(fn)
        Loop
        ' Drops the comma added before the first line, so field 0 is the first marker.
        TextToReview = TextToReview.Substring(1)
        FileClose(fn)

        'Ready to read the load information that was written at save time
        tmpStrArray = TextToReview.Split(",")
        Dim i As Int16
        ' j, k, m and n hold the array index of the span2 to span5 markers. Their starting values
        ' are above 900, so each "< 900" test below treats an unseen span as absent. A marker at
        ' index 900 or beyond is treated the same way.
        Dim j As Int16 = 992 'start of the loads for the second span
        Dim k As Int16 = 993 'start of the loads for the third span
        Dim m As Int16 = 994 'start of the loads for the fourth span
        Dim n As Int16 = 995 'start of the loads for the fifth span
        ' Any field containing "span" is a candidate, but only exact "span1" to "span5" values are
        ' recorded. A marker for a span beyond tmpSpanNum is ignored and leaves its index at the
        ' starting value.
        For i = 0 To tmpStrArray.GetUpperBound(0)
            If InStr(tmpStrArray(i), "span") > 0 Then
                Select Case tmpStrArray(i)
                    Case "span1"
                        SpanDataStartIDX = i
                    Case "span2"
                        If tmpSpanNum >= 2 Then j = i
                    Case "span3"
                        If tmpSpanNum >= 3 Then k = i
                    Case "span4"
                        If tmpSpanNum >= 4 Then m = i
                    Case "span5"
                        If tmpSpanNum >= 5 Then n = i
                End Select
            End If
        Next i
        ' The last span's loads run to the end of the file, so its end is marked at the last field.
        Select Case tmpSpanNum
            ' No case for 5 is needed, because the span 5 block reads from n to the upper bound on
            ' its own.
            Case 1
                j = tmpStrArray.GetUpperBound(0)
            Case 2
                k = tmpStrArray.GetUpperBound(0)
            Case 3
                m = tmpStrArray.GetUpperBound(0)
            Case 4
                n = tmpStrArray.GetUpperBound(0)
        End Select

        'OK, read the data for span 1 into the collection...
        For i = 1 To j
            'Read the data for the load into the array
            If SpanDataStartIDX + 1 < j And j < 900 Then
                ' Span 1 loads start at index 1, right after a "span1" marker at index 0. Example:
                ' two loads fill fields 1 to 14 and "span2" sits at 15, so j = 15. Reads start at
                ' 1 and 8, i reaches 15, the Do ends, and Next pushes i past j, so the outer For
                ' body runs once.
                tmpBeam = mcBeams(1)
                Do
                    tmpLoad = ReadLoad(tmpStrArray, i)
                    tmpBeam.cLoads.Add(tmpLoad)
                    ' Each load record is exactly seven fields, so this moves i from one record's
                    ' Description to the next.
                    i = i + 7
                Loop While i < j
            End If
        Next i
        'OK, read the data for span 2 into the collection...
        If j < 900 Then
            ' A span with no loads has the next marker directly after its own (k = j + 1), so this
            ' test skips it.
            If j + 1 < k And k < 900 Then
                tmpBeam = mcBeams(2)
                For i = j To k
                    'Read the data for the load into the array
                    Do While i < k - 1
                        ' Records start one field after the marker, hence i + 1. Example: j = 15
                        ' and k = 30 give reads at 16 and 23. i then becomes 29, and 29 < k - 1 is
                        ' false, so both loads are read.
                        tmpLoad = ReadLoad(tmpStrArray, i + 1)
                        tmpBeam.cLoads.Add(tmpLoad)
                        i = i + 7
                    Loop
                Next i
            End If
        End If

        'OK, read the data for span 3 into the collection...
        If k < 900 Then
            If k + 1 < m And m < 900 Then
                tmpBeam = mcBeams(3)
                For i = k To m
                    'Read the data for the load into the array
                    If InStr(tmpStrArray(i + 1), "span") = 0 Then
                        ' Reading goes ahead only when the field after the span3 marker is not
                        ' itself a marker. It stops once i reaches m - 1, the last field before
                        ' the next marker.
                        Do While i < m - 1
                            tmpLoad = ReadLoad(tmpStrArray, i + 1)
                            tmpBeam.cLoads.Add(tmpLoad)
                            i = i + 7
                        Loop
                    End If
                Next i
            End If
        End If

        'OK, read the data for span 4 into the collection...
        If m < 900 Then
            ' Span 4 follows the span 3 pattern, bounded by the span4 and span5 markers, or by the
            ' last field when tmpSpanNum = 4.
            If m + 1 < n And n < 900 Then
                tmpBeam = mcBeams(4)
                For i = m To n
                    'Read the data for the load into the array
                    If InStr(tmpStrArray(i + 1), "span") = 0 Then
                        Do While i < n - 1
                            tmpLoad = ReadLoad(tmpStrArray, i + 1)
                            tmpBeam.cLoads.Add(tmpLoad)
                            i = i + 7
                        Loop
                    End If
                Next i
            End If
        End If

        'OK, read the data for span 5 into the collection...
        If n < 900 And n + 1 < tmpStrArray.GetUpperBound(0) - 1 Then
            ' Span 5 runs from its marker to the end of the list. The entry test needs more than
            ' two fields after the marker, and the Do condition never starts a record at the final
            ' field.
            tmpBeam = mcBeams(5)
            For i = n To tmpStrArray.GetUpperBound(0) - 1
                'Read the data for the load into the array
                Do While i < tmpStrArray.GetUpperBound(0) - 1
                    tmpLoad = ReadLoad(tmpStrArray, i + 1)
                    tmpBeam.cLoads.Add(tmpLoad)
                    i = i + 7
                Loop
            Next i
        End If

        ' Writes each span's load descriptions to the debug output so the parse can be checked; no
        ' state changes here.
        For i = 1 To 5
            tmpBeam = mcBeams(i)
            For Each tmpLoad In tmpBeam.cLoads
                Debug.Print(i & " ld.desc=" & tmpLoad.Description)
            Next tmpLoad
        Next i
        ' The grids are rebuilt from mcBeams only after every span's cLoads has been filled.
        LoadGridFromCollection()
        ' Setting the index raises cboSpans_SelectedIndexChanged when the value changes, which
        ' shows the controls for the loaded span count. mNumbSpans must be 1 to 5 to give a valid
        ' index.
        cboSpans.SelectedIndex = Me.mNumbSpans - 1
        If mUnits = "SI" Then
            optUnitsSI.Checked = True
        Else
            optUnitsUS.Checked = True
        End If

        ' Redraws now that the units and loads are in place.
        DrawLoading()
    End Sub

    'Read the text data to a cBeamLoad. Pass in the text array and 
    'the index IDX to start. Returns the cbeamload.
    Private Function ReadLoad(ByVal str() As String, ByVal idx As Int16) As cBeamLoad
        ' Field order per record is Description, Key, PointValue, UDL1, UDL2, Dist_a, Dist_b. The
        ' numeric fields go through Val, so text that is not a number becomes 0, and idx + 6 must
        ' lie within the array.
        Dim tmpLoad As New cBeamLoad
        tmpLoad.Description = str(idx)
        tmpLoad.Key = Val(str(idx + 1))
        tmpLoad.PointValue = Val(str(idx + 2))
        tmpLoad.UDL1 = Val(str(idx + 3))
        tmpLoad.UDL2 = Val(str(idx + 4))
        tmpLoad.Dist_a = Val(str(idx + 5))
        tmpLoad.Dist_b = Val(str(idx + 6))
        Return tmpLoad
    End Function

    ''' <summary>
    ''' Rebuilds all five grids from the cLoads collections, one row per load in collection order.
    ''' The columns are description, point value, first UDL value, second UDL value, distance a and
    ''' distance b, with " " in columns that do not apply to the load type.
    ''' </summary>
    Private Sub LoadGridFromCollection()
        Dim dgvload As DataGridView
        Dim tmpLoad As cBeamLoad
        Dim tmpspan As cBeam
        Dim tmpcnt As Int16
        Dim spanIDX As Int16

        For spanIDX = 1 To 5
            tmpspan = mcBeams(spanIDX)
            Select Case spanIDX
                Case 1
                    dgvload = dgvSpan1
                Case 2
                    dgvload = dgvSpan2
                Case 3
                    dgvload = dgvSpan3
                Case 4
                    dgvload = dgvSpan4
                Case 5
                    dgvload = dgvSpan5
            End Select
            ' Clearing first stops repeated calls from duplicating rows.
            dgvload.Rows.Clear()
            tmpcnt = 0
            For Each tmpLoad In tmpspan.cLoads
                Select Case tmpLoad.Key
                    Case 1, 2 'Point load
                        ' Keys 1 and 2 share one layout showing only PointValue and Dist_a. A key
                        ' 3 row shows UDL1 with both distances, and key 4 adds UDL2.
                        dgvload.Rows.Insert(tmpcnt, New Object() {tmpLoad.Description, tmpLoad.PointValue, " ", " ", tmpLoad.Dist_a, " "})
                    Case 3 'UDL
                        dgvload.Rows.Insert(tmpcnt, New Object() {tmpLoad.Description, " ", tmpLoad.UDL1, " ", tmpLoad.Dist_a, tmpLoad.Dist_b})
                    Case 4 'trapezoidal
                        dgvload.Rows.Insert(tmpcnt, New Object() {tmpLoad.Description, " ", tmpLoad.UDL1, tmpLoad.UDL2, tmpLoad.Dist_a, tmpLoad.Dist_b})
                End Select
                tmpcnt = tmpcnt + 1
            Next tmpLoad
        Next spanIDX
    End Sub
    Private Sub cboSpans_SelectedIndexChanged() Handles cboSpans.SelectedIndexChanged
        'Set the number of spans (mNumbSpans) and update the text boxes related to the spans
        Dim HaveError As Boolean = False
        Dim i As Int16

        ' Val reads the leading number of the combo text, so mNumbSpans follows the visible item
        ' rather than the index.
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
        ' All five spans' controls are hidden and the tabs removed first, so spans dropped by a
        ' smaller count do not stay visible.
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

        ' Adding pages in loop order puts the tabs in span order 1 to mNumbSpans. Only those spans
        ' get their length box, label, section check box and deflection labels shown again.
        For i = 1 To 5
            If i = 1 And (mNumbSpans >= i) Then 'add span1
                tabSpanLoads.TabPages.Add(TabPage1)
                txtSpanL1.Visible = True
                lblspanL1.Visible = True
                chkSection1.Visible = True
                lblDelta1.Visible = True
                lblDefln1.Visible = True
            End If
            If i = 2 And (mNumbSpans >= i) Then 'add span2
                tabSpanLoads.TabPages.Add(TabPage2)
                txtSpanL2.Visible = True
                lblSpanL2.Visible = True
                chkSection2.Visible = True
                lblDelta2.Visible = True
                lblDefln2.Visible = True
            End If
            If i = 3 And (mNumbSpans >= i) Then 'add span3
                tabSpanLoads.TabPages.Add(TabPage3)
                txtSpanL3.Visible = True
                lblSpanL3.Visible = True
                chkSection3.Visible = True
                lblDelta3.Visible = True
                lblDefln3.Visible = True
            End If
            If i = 4 And (mNumbSpans >= i) Then 'add span4
                tabSpanLoads.TabPages.Add(TabPage4)
                txtSpanL4.Visible = True
                lblSpanL4.Visible = True
                chkSection4.Visible = True
                lblDelta4.Visible = True
                lblDefln4.Visible = True
            End If
            If i = 5 And (mNumbSpans >= i) Then 'add span5
                tabSpanLoads.TabPages.Add(TabPage5)
                txtSpanL5.Visible = True
                lblSpanL5.Visible = True
                chkSection5.Visible = True
                lblDelta5.Visible = True
                lblDefln5.Visible = True
            End If
        Next i

        'Check for an error...
        CheckSpanInput(HaveError)
        ' The loading is redrawn only when every active span has a positive length.
        If HaveError = False Then
            DrawLoading()
        End If

        ' TabPage1 is added whenever mNumbSpans is at least 1, so it can be selected here.
        tabSpanLoads.SelectedTab = TabPage1

    End Sub

    ''' <summary>
    ''' Checks only the spans in use: Select Case on mNumbSpans - 1 maps 1 span to case 0 through 5
    ''' spans to case 4, and a count outside 1 to 5 checks nothing. HaveError is only ever set True
    ''' here, so the caller must start it at False. The label is cleared first so an earlier message
    ''' does not linger.
    ''' </summary>
    Private Sub CheckSpanInput(ByRef HaveError As Boolean)
        'If there is trouble report the error
        DisplayError(lblError, "clear")
        Select Case mNumbSpans - 1
            Case 0 '1 span
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
            Case 1 ' 2 span
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If mcBeams(2).span <= 0 Then
                    DisplayError(lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
            Case 2 ' 3 span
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
            Case 3 ' 4 span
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
            Case 4 ' 5 span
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

#End Region

End Class
