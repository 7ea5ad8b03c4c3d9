' Restores a saved beam of up to five spans from a text file into the form, and rebuilds the
' per-span controls when the span count changes. OpenFile reads a fixed header (units, span count,
' five span lengths and five beam property lines). It then joins the remaining lines into one
' comma list, where span markers separate groups of seven-field loads, and ReadLoad turns each
' group into a cBeamLoad added to that span's beam in mcBeams. LoadGridFromCollection copies every
' beam's loads into the matching span grid, and OpenFile ends by setting the span combo and units
' option and calling DrawLoading. cboSpans_SelectedIndexChanged shows only the tab pages, length
' boxes and result labels for spans up to the chosen count.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    Private Sub OpenFile(ByVal fname As String)
        ' The Finally block closes this file number even when a read or parse throws; with no
        ' Catch, the error still reaches the caller.
        Dim fi As Int16 = FreeFile()
        FileOpen(fi, fname, OpenMode.Input)
        Dim s() As String, idx As Int16, ln As String
        Try
        ' The header is positional: version, units, span count, then one length line for each of
        ' the five spans whether or not that span is used.
        Dim mVersion As String = LineInput(fi)
        mUnits = LineInput(fi)
        mNumbSpans = Val(LineInput(fi))
        txtSpanL1.Text = Val(LineInput(fi))
        txtSpanL2.Text = Val(LineInput(fi))
        txtSpanL3.Text = Val(LineInput(fi))
        txtSpanL4.Text = Val(LineInput(fi))
        txtSpanL5.Text = Val(LineInput(fi))
        ' Each beam line needs at least four comma fields (ax, Ibend, description, notes); a comma
        ' inside the description would shift the notes field.
        s = LineInput(fi).Split(",")
        mcBeams(1).ax = Val(s(0))
        mcBeams(1).Ibend = Val(s(1))
        mcBeams(1).Description = s(2).Trim
        mcBeams(1).Notes = s(3).Trim
        s = LineInput(fi).Split(",")
        mcBeams(2).ax = Val(s(0))
        mcBeams(2).Ibend = Val(s(1))
        mcBeams(2).Description = s(2).Trim
        mcBeams(2).Notes = s(3).Trim
        s = LineInput(fi).Split(",")
        mcBeams(3).ax = Val(s(0))
        mcBeams(3).Ibend = Val(s(1))
        mcBeams(3).Description = s(2).Trim
        mcBeams(3).Notes = s(3).Trim
        s = LineInput(fi).Split(",")
        mcBeams(4).ax = Val(s(0))
        mcBeams(4).Ibend = Val(s(1))
        mcBeams(4).Description = s(2).Trim
        mcBeams(4).Notes = s(3).Trim
        s = LineInput(fi).Split(",")
        mcBeams(5).ax = Val(s(0))
        mcBeams(5).Ibend = Val(s(1))
        mcBeams(5).Description = s(2).Trim
        mcBeams(5).Notes = s(3).Trim

        'Load loading information into the selected members
        idx = Val(LineInput(fi))
        ' Lines are joined with a leading comma each, so "span1" then "Dead,1,..." becomes
        ' ",span1,Dead,1,..." and the Substring below drops the first comma.
        Do Until EOF(fi)
            ln = ln & "," & LineInput(fi)
        Loop
        ln = ln.Substring(1)
        Finally
            FileClose(fi)
        End Try
        s = ln.Split(",")
        Dim j As Int16
        Dim sbSpan1 As Int16
        ' Values above 900 mean the span marker was not found; every read block below tests for
        ' less than 900 before using them.
        Dim sb1st As Int16 = 992
        Dim sb2nd As Int16 = 993
        Dim sb3rd As Int16 = 994
        Dim sb4th As Int16 = 995
        For j = 0 To s.GetUpperBound(0)
            ' Any element exactly equal to a marker such as "span2", even a load description, is
            ' taken as a marker.
            If InStr(s(j), "span") > 0 Then
                Select Case s(j)
                    Case "span1"
                        sbSpan1 = j
                    Case "span2"
                        ' Markers for spans beyond idx are ignored, so their boundaries keep the
                        ' sentinel.
                        If idx >= 2 Then sb1st = j
                    Case "span3"
                        If idx >= 3 Then sb2nd = j
                    Case "span4"
                        If idx >= 4 Then sb3rd = j
                    Case "span5"
                        If idx >= 5 Then sb4th = j
                End Select
            End If
        Next j
        ' The last span has no closing marker: its loads run to the end of the list.
        Select Case idx
            ' For idx 5 there is no case, because the span 5 block reads up to the list's upper
            ' bound itself.
            Case 1 : sb1st = s.GetUpperBound(0)
            Case 2 : sb2nd = s.GetUpperBound(0)
            Case 3 : sb3rd = s.GetUpperBound(0)
            Case 4 : sb4th = s.GetUpperBound(0)
        End Select

        'read span 1 loading
        For j = 1 To sb1st
            ' Span 1 loads are always read from index 1. With span1 at 0, one load at 1–7 and
            ' span2 at 8: j=1 reads 1..7, j becomes 8, the Do ends, and Next moves j past sb1st,
            ' so the For makes one pass.
            If sbSpan1 + 1 < sb1st And sb1st < 900 Then
                With CType(mcBeams(1), cBeam)
                    Do
                        Dim bmLoad As cBeamLoad = ReadLoad(s, j)
                        .cLoads.Add(bmLoad)
                        j += 7
                    Loop While j < sb1st
                End With
            End If
        Next j

        'read span 2 loading
        If sb1st < 900 Then
            If sb1st + 1 < sb2nd And sb2nd < 900 Then
                With CType(mcBeams(2), cBeam)
                    For j = sb1st To sb2nd
                        ' With span2 at 8, a load at 9–15 and span3 at 16, j=8 reads 9..15 and
                        ' stops at 15. When span 2 is last, sb2nd is the upper bound 15, and the
                        ' loop stops the same way because j lands on the load's last field.
                        Do While j < sb2nd - 1
                            Dim bmLoad As cBeamLoad = ReadLoad(s, j + 1)
                            .cLoads.Add(bmLoad)
                            j += 7
                        Loop
                    Next j
                End With
            End If
        End If

        'read span 3 loading
        If sb2nd < 900 Then
            If sb2nd + 1 < sb3rd And sb3rd < 900 Then
                With CType(mcBeams(3), cBeam)
                    For j = sb2nd To sb3rd
                        ' The reading is skipped when the element after j is itself a span marker.
                        If InStr(s(j + 1), "span") = 0 Then
                            Do While j < sb3rd - 1
                                Dim bmLoad As cBeamLoad = ReadLoad(s, j + 1)
                                .cLoads.Add(bmLoad)
                                j += 7
                            Loop
                        End If
                    Next j
                End With
            End If
        End If

        'read span 4 loading
        If sb3rd < 900 Then
            If sb3rd + 1 < sb4th And sb4th < 900 Then
                With CType(mcBeams(4), cBeam)
                    For j = sb3rd To sb4th
                        If InStr(s(j + 1), "span") = 0 Then
                            Do While j < sb4th - 1
                                Dim bmLoad As cBeamLoad = ReadLoad(s, j + 1)
                                .cLoads.Add(bmLoad)
                                j += 7
                            Loop
                        End If
                    Next j
                End With
            End If
        End If

        'read span 5 loading
        If sb4th < 900 And sb4th + 1 < s.GetUpperBound(0) - 1 Then
            With CType(mcBeams(5), cBeam)
                For j = sb4th To s.GetUpperBound(0) - 1
                    ' With sb4th at 32 and the upper bound at 39, one pass reads 33..39 and leaves
                    ' j at 39, which ends both loops.
                    Do While j < s.GetUpperBound(0) - 1
                        Dim bmLoad As cBeamLoad = ReadLoad(s, j + 1)
                        .cLoads.Add(bmLoad)
                        j += 7
                    Loop
                Next j
            End With
        End If
        'Debug
        For j = 1 To 5
            With CType(mcBeams(j), cBeam)
                For Each bmld As cBeamLoad In .cLoads
                    Debug.Print(j & " ld.desc=" & bmld.Description)
                Next
            End With
        Next j
        LoadGridFromCollection()
        ' The span count maps to a zero-based index, so 3 spans selects index 2.
        cboSpans.SelectedIndex = mNumbSpans - 1
        ' Any units text other than "SI" selects US units.
        If mUnits = "SI" Then
            optUnitsSI.Checked = True
        Else
            optUnitsUS.Checked = True
        End If
        DrawLoading()
    End Sub

    ''' <summary>
    ''' Reads seven consecutive fields starting at idx, which is why every caller advances its index
    ''' by 7 after each load.
    ''' </summary>
    Private Function ReadLoad(ByVal str() As String, ByVal idx As Int16) As cBeamLoad
        ReadLoad = New cBeamLoad
        With ReadLoad
            .Description = str(idx)
            .Key = Val(str(idx + 1))
            .PointValue = Val(str(idx + 2))
            .UDL1 = Val(str(idx + 3))
            .UDL2 = Val(str(idx + 4))
            .Dist_a = Val(str(idx + 5))
            .Dist_b = Val(str(idx + 6))
        End With
    End Function

    Private Sub LoadGridFromCollection()
        'Editing the tab-specific datagridview controls
        Dim dgv As DataGridView
        ' Each beam's loads replace the rows of the grid on the tab for the same span number.
        For i As Int16 = 1 To 5
            With CType(mcBeams(i), cBeam)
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
                dgv.Rows.Clear()
                Dim ctr As Int16 = 0
                For Each bmLd As cBeamLoad In .cLoads
                    ' The grid columns are description, point value, start intensity, end
                    ' intensity, a and b; unused cells get a space, and keys other than 1 to 4 add
                    ' no row.
                    Select Case bmLd.Key
                        Case 1, 2  'Point load or moment
                            dgv.Rows.Insert(ctr, bmLd.Description, bmLd.PointValue, " ", " ", bmLd.Dist_a, " ")
                        Case 3  'UDL
                            dgv.Rows.Insert(ctr, bmLd.Description, " ", bmLd.UDL1, " ", bmLd.Dist_a, bmLd.Dist_b)
                        Case 4  'Trapezoid
                            dgv.Rows.Insert(ctr, bmLd.Description, " ", bmLd.UDL1, bmLd.UDL2, bmLd.Dist_a, bmLd.Dist_b)
                    End Select
                    ctr += 1
                Next bmLd
            End With
        Next i
    End Sub

    Private Sub cboSpans_SelectedIndexChanged()
        Dim blb As Boolean = False
        ' Val takes the leading number of the combo text, so "3" gives 3 spans.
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
        ' Everything is hidden and the tab pages are removed first, so lowering the count leaves
        ' no stale span controls and re-added tabs follow span order.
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

        For i As Int16 = 1 To 5
            ' Each pass of i can match only its own block, so the net effect is showing the
            ' controls of spans 1 through mNumbSpans.
            If i = 1 And mNumbSpans >= i Then
                With tabSpanLoads.TabPages
                    .Add(TabPage1)
                    txtSpanL1.Visible = True
                    lblspanL1.Visible = True
                    chkSection1.Visible = True
                    lblDelta1.Visible = True
                    lblDefln1.Visible = True
                End With
            End If
            If i = 2 And mNumbSpans >= i Then
                With tabSpanLoads.TabPages
                    .Add(TabPage2)
                    txtSpanL2.Visible = True
                    lblSpanL2.Visible = True
                    chkSection2.Visible = True
                    lblDelta2.Visible = True
                    lblDefln2.Visible = True
                End With
            End If
            If i = 3 And mNumbSpans >= i Then
                With tabSpanLoads.TabPages
                    .Add(TabPage3)
                    txtSpanL3.Visible = True
                    lblSpanL3.Visible = True
                    chkSection3.Visible = True
                    lblDelta3.Visible = True
                    lblDefln3.Visible = True
                End With
            End If
            If i = 4 And mNumbSpans >= i Then
                With tabSpanLoads.TabPages
                    .Add(TabPage4)
                    txtSpanL4.Visible = True
                    lblSpanL4.Visible = True
                    chkSection4.Visible = True
                    lblDelta4.Visible = True
                    lblDefln4.Visible = True
                End With
            End If
            If i = 5 And mNumbSpans >= i Then
                With tabSpanLoads.TabPages
                    .Add(TabPage5)
                    txtSpanL5.Visible = True
                    lblSpanL5.Visible = True
                    chkSection5.Visible = True
                    lblDelta5.Visible = True
                    lblDefln5.Visible = True
                End With
            End If
        Next
        ' DrawLoading runs only when blb is still False after the CheckSpanInput call.
        CheckSpanInput(blb)
        If blb = False Then DrawLoading()
        tabSpanLoads.SelectedTab = TabPage1
    End Sub

End Class
