' Loads a saved multi-span beam file into the form and rebuilds the span-dependent display.
' OpenFile reads a header, five span lengths, five beam property lines and a comma-separated load
' list, and hands each seven-field load record to ReadLoad, which fills the mcBeams load
' collections. It then calls LoadGridFromCollection to fill the five grids, sets cboSpans, sets
' the unit option and calls DrawLoading. A change of cboSpans index shows the controls for each
' span in use and runs CheckSpanInput before drawing. SetUpLoadingGrids defines the six-column
' layout that the row inserts in LoadGridFromCollection rely on.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fixed line order: an ignored first line, the units, the span count, five span lengths, five
    ''' beam lines, the load key, then the load list to end of file. Val turns any non-numeric
    ''' numeric line into 0.
    ''' </summary>
    Private Sub OpenFile(ByVal fname As String)

        Dim ff As Short, tmp As String, strLoads As String
        Dim idx1 As Short, idx2 As Short, idx3 As Short, idx4 As Short, idx6 As Short, ckey As Short
        Dim objBeam As cBeam, i As Short
        ff = FreeFile()
        FileOpen(ff, fname, OpenMode.Input)
        Dim str() As String
        ' The Try/Finally only closes the file. Any read or parse exception still reaches the
        ' caller, and the form fields set before the failure keep their new values.
        Try
        tmp = LineInput(ff) ' 1 = BS589
        mUnits = LineInput(ff) ' 2  - SI
        mNumbSpans = Val(LineInput(ff))   ' 3 - number of spans used in the analysis

        ' All five lengths are read even when fewer spans are used, so the file must always hold
        ' five length lines.
        txtSpanL1.Text = Val(LineInput(ff))  ' 4
        txtSpanL2.Text = Val(LineInput(ff))  ' 5
        txtSpanL3.Text = Val(LineInput(ff))  ' 6
        txtSpanL4.Text = Val(LineInput(ff))  ' 7
        txtSpanL5.Text = Val(LineInput(ff))  ' 8

        ' read beam property data
        tmp = LineInput(ff)
        ' Each beam line needs at least four comma fields (ax, Ibend, description, notes). With
        ' fewer fields, str(2) or str(3) raises IndexOutOfRangeException.
        str = tmp.Split(",")
        ' The beam ends are numbered as 1,2,3 etc left to right over the supports
        mcBeams(1).ax = Val(str(0))
        mcBeams(1).Ibend = Val(str(1))
        mcBeams(1).Description = str(2).Trim
        mcBeams(1).Notes = str(3).Trim

        tmp = LineInput(ff)
        str = tmp.Split(",")
        mcBeams(2).ax = Val(str(0))
        mcBeams(2).Ibend = Val(str(1))
        mcBeams(2).Description = str(2).Trim
        mcBeams(2).Notes = str(3).Trim

        tmp = LineInput(ff)
        str = tmp.Split(",")
        mcBeams(3).ax = Val(str(0))
        mcBeams(3).Ibend = Val(str(1))
        mcBeams(3).Description = str(2).Trim
        mcBeams(3).Notes = str(3).Trim

        tmp = LineInput(ff)
        str = tmp.Split(",")
        mcBeams(4).ax = Val(str(0))
        mcBeams(4).Ibend = Val(str(1))
        mcBeams(4).Description = str(2).Trim
        mcBeams(4).Notes = str(3).Trim

        tmp = LineInput(ff)
        str = tmp.Split(",")
        mcBeams(5).ax = Val(str(0))
        mcBeams(5).Ibend = Val(str(1))
        mcBeams(5).Description = str(2).Trim
        mcBeams(5).Notes = str(3).Trim

        ' ckey is the number of the last span whose loads are read. Markers for higher spans are
        ' ignored, and the loads of span ckey run to the end of the list.
        ckey = VB.Val(LineInput(ff))

        ' The remaining lines are joined with commas, so line breaks in the load list carry no
        ' meaning. A record may sit on one line or be spread over several.
        Do Until EOF(ff)
            strLoads = strLoads & "," & LineInput(ff)
        Loop


        ' Each joined line is prefixed with a comma, so the first character is always a leading
        ' comma and is dropped here.
        strLoads = strLoads.Substring(1)
        Finally
            FileClose(ff)
        End Try

        ' Expected token layout: "span1", then seven fields per load, then "span2" and its loads,
        ' and so on. For example, span1 with one load puts span2 at index 8.
        str = strLoads.Split(",")
        ' The start values 992 to 995 are all above the 900 cut-off used below. A boundary that is
        ' never set from a marker or the list end therefore makes its span be skipped.
        idx1 = &H3E0 '  992 ' postion in the array for span 1 input starts
        idx2 = &H3E1 ' e.g. load key, span 2
        idx3 = &H3E2
        idx4 = &H3E3


        ' Each marker index becomes the closing boundary of the previous span: idx1 (span2 marker)
        ' ends span 1, idx2 ends span 2, and so on. idx6 records where span1 starts.
        For i = LBound(str) To UBound(str)
            If InStr(str(i), "span") > 0 Then
                Select Case str(i)
                    Case "span1"
                        idx6 = i
                    Case "span2"
                        If ckey >= 2 Then
                            idx1 = i
                        End If
                    Case "span3"
                        If ckey >= 3 Then
                            idx2 = i
                        End If
                    Case "span4"
                        If ckey >= 4 Then
                            idx3 = i
                        End If
                    Case "span5"
                        If ckey >= 5 Then
                            idx4 = i
                        End If
                End Select
            End If
        Next
        ' The last span has no closing marker: its loads run to the end of the list.
        Select Case ckey
            ' The last span's boundary is the list's upper bound instead of a marker. With ckey =
            ' 1, idx1 = UBound and idx2 to idx4 stay at 993 to 995, so only span 1 is loaded. No
            ' case is needed for 5 because span 5 already reads to the end.
            Case 1
                idx1 = str.GetUpperBound(0)
            Case 2
                idx2 = str.GetUpperBound(0)
            Case 3
                idx3 = str.GetUpperBound(0)
            Case 4
                idx4 = str.GetUpperBound(0)
        End Select

        Dim udl As cBeamLoad
        ' Span 1 loads start at index 1, right after a "span1" token expected at index 0. The Do
        ' loop pushes i past idx1, so the For body does real work only once.
        For i = 1 To idx1
            ' There must be at least one field between the span1 marker and the boundary. With one
            ' load and span2 at 8, fields 1 to 7 are read, i becomes 8 and the loop stops.
            If idx6 + 1 < idx1 And idx1 < 900 Then
                objBeam = mcBeams(1)
                Do
                    udl = ReadLoad(str, i)
                    objBeam.cLoads.Add(udl)
                    ' Seven fields per load record, matching the offsets read in ReadLoad.
                    i += 7
                Loop Until i >= idx1
            End If
        Next

        If idx1 < 900 Then

            ' Span 2 is read only when its marker was found (ckey >= 2) and at least one field
            ' lies before the next boundary.
            If idx1 + 1 < idx2 And idx2 < 900 Then
                objBeam = mcBeams(2)
                For i = idx1 To idx2
                    ' Stopping at boundary minus one fits both kinds of boundary. With marker 8
                    ' and next marker 16, fields 9 to 15 are read and i = 15 stops the loop; at
                    ' the list end (UBound = 15) the same i = 15 ends it.
                    Do Until i >= idx2 - 1
                        udl = ReadLoad(str, i + 1)
                        objBeam.cLoads.Add(udl)
                        i += 7
                    Loop
                Next
            End If

        End If

        If idx2 < 900 Then

            If idx2 + 1 < idx3 And idx3 < 900 Then
                objBeam = mcBeams(3)

                For i = idx2 To idx3
                    ' The marker test keeps a "spanN" token from being read as a load description
                    ' when the next position is another marker.
                    If InStr(str(i + 1), "span") = 0 Then
                        Do Until i >= idx3 - 1   ' chect - 2
                            udl = ReadLoad(str, i + 1)
                            objBeam.cLoads.Add(udl)
                            i += 7
                        Loop
                    End If
                Next
            End If

        End If


        If idx3 < 900 Then

            If idx3 + 1 < idx4 And idx4 < 900 Then
                objBeam = mcBeams(4)

                For i = idx3 To idx4
                    If InStr(str(i + 1), "span") = 0 Then
                        Do Until i >= idx4 - 1
                            udl = ReadLoad(str, i + 1)
                            objBeam.cLoads.Add(udl)
                            i += 7
                        Loop
                    End If
                Next
            End If

        End If


        ' Span 5 has no closing marker; its loads run from its marker to the last token. The extra
        ' bound test requires more than one field after the marker.
        If idx4 < 900 And idx4 + 1 < str.GetUpperBound(0) - 1 Then
            objBeam = mcBeams(5)

            For i = idx4 To str.GetUpperBound(0) - 1
                ' Example: marker at 24, one load in fields 25 to 31, UBound 31. After one read, i
                ' = 31 reaches UBound - 1 = 30 and stops.
                Do Until i >= str.GetUpperBound(0) - 1
                    udl = ReadLoad(str, i + 1)
                    objBeam.cLoads.Add(udl)
                    i += 7
                Loop
            Next
        End If

        ' display 5 spans
        ' objBeam is of type cBeam
        For i = 1 To 5
            objBeam = mcBeams(i)
            For Each udl In objBeam.cLoads
            Next
        Next

        ' The grids are filled only after every span's collection has been loaded.
        LoadGridFromCollection()

        ' Assigning the index raises cboSpans_SelectedIndexChanged only when the index actually
        ' changes. The handler then rereads the span count and redraws.
        cboSpans.SelectedIndex = mNumbSpans - 1

        If mUnits = "SI" Then
            optUnitsSI.Checked = True
        Else
            optUnitsUS.Checked = True
        End If
        DrawLoading()

    End Sub

    ''' <summary>
    ''' Reads one load record from seven consecutive tokens starting at idx: description, key, point
    ''' value, UDL1, UDL2, a and b. idx + 6 must not exceed the array's upper bound. All fields are
    ''' stored whatever the key is; the grid shows only those that the key uses.
    ''' </summary>
    Private Function ReadLoad(ByVal str() As String, ByVal idx As Short) As cBeamLoad

        Dim udl As cBeamLoad
        udl = New cBeamLoad
        udl.Description = str(idx)
        udl.Key = Val(str(idx + 1))

        ' applies to key value 1 or 2
        udl.PointValue = Val(str(idx + 2))

        ' applies to key value 3
        udl.UDL1 = Val(str(idx + 3))

        ' applies to key value 4
        udl.UDL2 = Val(str(idx + 4))

        ' applies to key value 1, 2 , 3 or 4
        udl.Dist_a = Val(str(idx + 5))

        ' applies to key value 3 only
        udl.Dist_b = Val(str(idx + 6))

        ReadLoad = udl

    End Function

    ''' <summary>
    ''' Rebuilds all five grids from the mcBeams load collections, one grid per span and one row per
    ''' load with a key from 1 to 4.
    ''' </summary>
    Private Sub LoadGridFromCollection()

        Dim i As Short, k As Short, udl As cBeamLoad
        Dim dgv As System.Windows.Forms.DataGridView
        Dim objBeam As cBeam

        For i = 1 To 5
            objBeam = mcBeams(i)

            Select Case i
                Case 1
                    dgv = dgvSpan1
                Case 2
                    dgv = dgvSpan2
                Case 3
                    dgv = dgvSpan3
                Case 4
                    dgv = dgvSpan4
                Case 5
                    dgv = dgvSpan5
            End Select

            ' Clearing first means repeated calls replace the rows instead of appending to them.
            dgv.Rows.Clear()
            k = 0

            For Each udl In objBeam.cLoads
                With udl
                    ' Each insert passes six values, one per column set up in SetUpLoadingGrids:
                    ' Type, P or M, w1, w2, a, b. Blank strings fill the columns that the key does
                    ' not use.
                    Select Case udl.Key

                        Case 1, 2
                            ' show point loads delta and w with spacings
                            dgv.Rows.Insert(k, .Description, .PointValue, " ", " ", .Dist_a, " ")

                        Case 3
                            'udl as w1, w2 with spacings
                            dgv.Rows.Insert(k, .Description, " ", .UDL1, " ", .Dist_a, .Dist_b)
                        Case 4
                            ' udl have spacings are both pressure and suction
                            dgv.Rows.Insert(k, .Description, " ", .UDL1, .UDL2, .Dist_a, .Dist_b)
                        Case Else
                            ' not used
                    End Select
                End With


                ' k advances only for loads that got a row, so loads with other keys leave no gaps
                ' in the row order.
                If udl.Key >= 1 And udl.Key <= 4 Then k += 1
            Next
        Next
    End Sub


    ''' <summary>
    ''' Hides every span-specific control and removes all tab pages, then shows the controls and
    ''' re-adds the tabs for spans 1 to mNumbSpans in order, so tab order always follows span
    ''' number.
    ''' </summary>
    Private Sub cboSpans_SelectedIndexChanged() Handles cboSpans.SelectedIndexChanged

        ' we have a selection from the drop down list box

        Dim HaveError As Boolean = False

        ' Val gives 0 for non-numeric text, and then no span controls are shown.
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

        Dim i As Short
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
        Next

        ' HaveError starts False here because CheckSpanInput only ever sets it to True.
        CheckSpanInput(HaveError)

        If Not HaveError Then
            DrawLoading()
        End If


        ' Selecting TabPage1 assumes it is among the pages, which holds when mNumbSpans >= 1.
        tabSpanLoads.SelectedTab = TabPage1

    End Sub

    ''' <summary>
    ''' Checks that each span in use has a positive length, clearing the error label first. Every
    ''' failing span sets HaveError and passes its message to DisplayError. A span count outside 1
    ''' to 5 matches no case, so nothing is checked.
    ''' </summary>
    Private Sub CheckSpanInput(ByRef HaveError As Boolean)

        DisplayError(lblError, "clear")

        Select Case mNumbSpans

            Case 1
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
            Case 2
                If mcBeams(1).span <= 0 Then
                    DisplayError(lblError, "Span 1 length <= 0")
                    HaveError = True
                End If
                If mcBeams(2).span <= 0 Then
                    DisplayError(lblError, "Span 2 length <= 0")
                    HaveError = True
                End If
            Case 3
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
            Case 4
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
            Case 5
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
    ''' Sets up a load grid with six fixed columns. Column 0 is read-only and every column has
    ''' sorting turned off, so rows keep the order in which LoadGridFromCollection inserts them.
    ''' </summary>
    Private Sub SetUpLoadingGrids(ByRef grd As DataGridView)
        With grd

            .RowHeadersWidth = 20
            .ColumnCount = 6


            ' udl 1 is w at the left hand side
            ' udl 2 is w at the right hand side

            ' point loads
            '   only udl 1 is filled in
            '   udl 1 is used for the force
            '   udl 2 = 0

            ' uvl1 & uvl2
            '   udl 1 and udl 2 are used for w
            '   udl 1 at the left hand side
            '   udl 2 at the right hand side


            .Columns(0).Name = "Type"
            .Columns(1).Name = "P or M"
            .Columns(2).Name = "w1"           ' only used for distributed loads
            .Columns(3).Name = "w2"            ' only used for distributed loads
            .Columns(4).Name = "a"            ' used for all types of range
            .Columns(5).Name = "b"            ' only used for distributed loads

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
        ' Header handling runs last because it works on the columns created above.
        DGV_ColumnHeaders(grd)

    End Sub

End Class
