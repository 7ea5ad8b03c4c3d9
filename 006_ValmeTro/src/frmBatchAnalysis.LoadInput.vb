' Reads beam load data from two grids, checks it, and turns it into the collections used for batch
' analysis. CheckBasicLoads validates the rows of grdLoads. BuildBasicLoadsCollection turns those
' rows into normalised load objects in mcolBasicLoads, keyed by trimmed upper-case ID.
' CheckLoadCombs validates grdLoadCombs against that collection, the span and the end conditions.
' BuildLoadCombCollection then looks each combination row up in mcolBasicLoads and groups the rows
' into cBatchAnalysisLoadComb objects. The span and end-condition fields are set by control event
' handlers, and every checking and building step reads them.
Option Strict Off
Option Explicit On

Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    Public dlgFileOpen As System.Windows.Forms.OpenFileDialog
    Public dlgFileSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents lstWarningsDataCheck As System.Windows.Forms.ListBox
    Public WithEvents lstSections As System.Windows.Forms.ListBox
    Public WithEvents lstErrors As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Section properties rebuilt whenever a section is picked in lstSections.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' End conditions are kept as lower-case words ("pin", "free", "slide", "fixed"), and the
    ''' checks compare them case-sensitively.
    ''' </summary>
    Private mEC_start As String
    Private mEC_end As String
    ''' <summary>
    ''' Span length taken from txt_span; it is used to validate load positions and to turn negative
    ''' or default distances into absolute ones.
    ''' </summary>
    Private mSpan As Double

    ''' <summary>
    ''' Basic loads keyed by trimmed upper-case LoadID; BuildLoadCombCollection looks loads up by
    ''' that key.
    ''' </summary>
    Private mcolBasicLoads As Collection
    ''' <summary>
    ''' Each item is one combination, and holds the factored basic loads that were grouped under it.
    ''' </summary>
    Private mcolLoadCombinations As Collection

    Private Sub CheckBasicLoads(ByRef HaveError As Boolean)
        'check for errors in the basic load data entry into the loads datagrdiview

        Dim i As Short
        Dim c As Short
        Dim oLoad As cBatchAnalysisLoad
        ' Holds trimmed upper-case IDs already seen on earlier rows, so "d1" and " D1 " on two
        ' rows count as a repeat.
        Dim seenIDs As New Collection

        Call DisplayListError(lstErrors, "CLEAR")

        ' An empty grid is reported, and the loop below then does not run.
        If grdLoads.RowCount = 0 Then
            DisplayListError(lstErrors, "No load data found.")
            HaveError = True
        End If

        For i = 0 To grdLoads.RowCount - 1
            oLoad = New cBatchAnalysisLoad

            ' Row numbers in these messages are one-based, to match what the user sees.
            oLoad.Row_i = i + 1

            '## assign values  to properties
            c = 0
            oLoad.LoadID = DGV_GetCellContents(grdLoads, i, c)

            c = 1
            oLoad.Description = DGV_GetCellContents(grdLoads, i, c)

            c = 2
            ' Val returns 0 for blank or non-numeric text, so a blank cell and a typed 0 are
            ' treated the same in the checks below.
            oLoad.Axial = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 3
            oLoad.MomentMinor = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 4
            oLoad.LoadType = DGV_GetCellContents(grdLoads, i, c)

            c = 5
            oLoad.LoadValue1 = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 6
            oLoad.LoadDistance_a = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 7
            oLoad.LoadValue2 = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 8
            oLoad.LoadDistance_b = Val(DGV_GetCellContents(grdLoads, i, c))

            'checks

            If Len(oLoad.LoadID) = 0 Then
                DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load ID not specified")
                HaveError = True
            ElseIf seenIDs.Contains(UCase$(Trim$(oLoad.LoadID))) Then
                DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load ID is repeated")
                HaveError = True
            Else
                ' An empty ID is never added, so several blank-ID rows each get only the "not
                ' specified" error.
                seenIDs.Add(oLoad.LoadID, UCase$(Trim$(oLoad.LoadID)))
            End If

            ' A row needs at least an axial load, a minor-axis moment or a first load value; for
            ' example, a row with only w2 filled in is rejected.
            If oLoad.Axial = 0 And oLoad.MomentMinor = 0 And oLoad.LoadValue1 = 0 Then
                DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load value not specified")
                HaveError = True
            End If

            If Len(oLoad.LoadType) > 0 Then
                ' Tests the raw cell text rather than LoadValue1, so a type with a typed "0"
                ' passes here; the zero value then skips the checks below.
                If Len(DGV_GetCellContents(grdLoads, i, 5)) = 0 Then
                    DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". L type found but no load")
                    HaveError = True
                End If
            End If

            ' Type, distance and span checks apply only to rows that carry a transverse load
            ' value.
            If oLoad.LoadValue1 = 0 Then
                'skip
            Else

                If Len(oLoad.LoadType) = 0 Then
                    DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load type not specified")
                    HaveError = True
                End If

                If oLoad.LoadType.ToUpper = "T" Then
                    If Len(DGV_GetCellContents(grdLoads, i, 7)) = 0 Then
                        DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". w2 value not specified")
                        HaveError = True
                    End If
                    If Len(DGV_GetCellContents(grdLoads, i, 8)) = 0 Then
                        DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load dist b not set")
                        HaveError = True
                    End If

                    ' For a trapezoidal load, a equal to b is rejected even when both are zero.
                    If oLoad.LoadDistance_a = oLoad.LoadDistance_b Then
                        DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load dist a = dist b")
                        HaveError = True
                    End If
                End If

                If oLoad.LoadType.ToUpper = "U" Then
                    ' A uniform load with a and b both zero is allowed, because
                    ' BuildBasicLoadsCollection later sets b to the full span.
                    If oLoad.LoadDistance_a = oLoad.LoadDistance_b And oLoad.LoadDistance_b <> 0 Then
                        DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load dist a = dist b")
                        HaveError = True
                    End If
                End If

                ' Negative distances pass this check; BuildBasicLoadsCollection reads them as
                ' fractions of the span.
                If oLoad.LoadDistance_a > mSpan Then
                    DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load dist a > span")
                    HaveError = True
                End If

                If oLoad.LoadDistance_b > mSpan Then
                    DisplayListError(lstErrors, "Row " & oLoad.Row_i & ". Load dist b > span")
                    HaveError = True
                End If


            End If

        Next i

    End Sub
    Private Sub CheckLoadCombs(ByRef HaveError As Boolean)
        'check for errors in the load combinatuions into the loads datagrdiview

        Dim i As Short
        Dim j As Short
        Dim oLoad As cBatchAnalysisLoad
        Dim s, a_s As String
        Dim b_basic_Load_ok As Boolean

        Call DisplayListError(lstErrors, "CLEAR")

        ' The grid's last row is the blank entry row, so a count of 1 means no combination rows
        ' were entered.
        If Me.grdLoadCombs.RowCount = 1 Then
            DisplayListError(lstErrors, "No load comb data found.")
            HaveError = True
        End If


        ' Stops one row short so that the blank entry row is not checked.
        For i = 0 To Me.grdLoadCombs.RowCount - 2

            'check loadcomb name
            j = 0
            a_s = DGV_GetCellContents(grdLoadCombs, i, j)

            ' The first row must name a combination, because BuildLoadCombCollection opens its
            ' first combination from row 0.
            If i = 0 Then
                If Len(a_s) = 0 Then
                    s = "The first row must contain a Combination"
                    Call DisplayListError(lstErrors, s)
                    HaveError = True
                End If
            End If

            j = 0
            a_s = DGV_GetCellContents(grdLoadCombs, i, j)
            ' Only rows that start a new combination must carry an allowable stress factor;
            ' continuation rows take the factor of the row that opened the group.
            If Len(a_s) > 0 Then
                'check basic load and lf are set
                j = 1
                a_s = DGV_GetCellContents(grdLoadCombs, i, j)
                If Len(a_s) = 0 Then
                    DisplayListError(lstErrors, "Row " & i + 1 & ". ASF = zero")
                    HaveError = True
                End If
            End If

            b_basic_Load_ok = False
            j = 2
            ' Matching uses the same trimmed upper-case form as the collection key, so a row that
            ' passes here will be found by the keyed lookup in BuildLoadCombCollection.
            For Each oLoad In mcolBasicLoads
                If UCase$(Trim$(DGV_GetCellContents(grdLoadCombs, i, j))) = _
                    UCase$(Trim$(oLoad.LoadID)) Then
                    b_basic_Load_ok = True
                End If
            Next oLoad

            If b_basic_Load_ok = False Then
                DisplayListError(lstErrors, "Row " & i + 1 & ". Load not a basic load")
                HaveError = True
            End If

            j = 3
            ' A blank or non-numeric factor becomes 0 and is rejected; negative factors are
            ' accepted.
            If Val(DGV_GetCellContents(grdLoadCombs, i, j)) = 0 Then
                DisplayListError(lstErrors, "Row " & i + 1 & ". Load factor is zero")
                HaveError = True
            End If


        Next i

        'check section data

        'spans
        If mSpan <= 0 Then
            DisplayListError(lstErrors, "Beam span is <= zero")
            HaveError = True
        End If

        'end conds
        If mEC_start = "free" And mEC_end = "free" Then
            DisplayListError(lstErrors, "invalid end conditions")
            HaveError = True
        End If

        If mEC_start = "free" And mEC_end = "pin" Then
            DisplayListError(lstErrors, "invalid end conditions")
            HaveError = True
        End If

        If mEC_start = "pin" And mEC_end = "free" Then
            DisplayListError(lstErrors, "invalid end conditions")
            HaveError = True
        End If

        If mEC_start = "slide" And mEC_end = "free" Then
            DisplayListError(lstErrors, "invalid end conditions")
            HaveError = True
        End If

        If mEC_start = "slide" And mEC_end = "slide" Then
            DisplayListError(lstErrors, "invalid end conditions")
            HaveError = True
        End If

        If mEC_start = "free" And mEC_end = "slide" Then
            DisplayListError(lstErrors, "invalid end conditions")
            HaveError = True
        End If


    End Sub

    Private Sub BuildBasicLoadsCollection()
        'read the load data from the basic loads datagrid and store into a loads colleciton

        Dim i As Short
        Dim c As Short
        Dim oLoad As cBatchAnalysisLoad

        ' Rebuilt from scratch on each call, so loads from earlier runs never remain.
        mcolBasicLoads = New Collection()
        DisplayListWarning(lstWarningsDataCheck, "CLEAR")

        For i = 0 To grdLoads.RowCount - 1
            'load property values
            oLoad = New cBatchAnalysisLoad
            ' Row_i is zero-based here, unlike in CheckBasicLoads, so warning row numbers are one
            ' lower than error row numbers for the same grid row.
            oLoad.Row_i = i

            c = 0
            oLoad.LoadID = DGV_GetCellContents(grdLoads, i, c)

            c = 1
            oLoad.Description = DGV_GetCellContents(grdLoads, i, c)

            c = 2
            oLoad.Axial = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 3
            oLoad.MomentMinor = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 4
            oLoad.LoadType = DGV_GetCellContents(grdLoads, i, c)

            c = 5
            oLoad.LoadValue1 = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 6
            oLoad.LoadDistance_a = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 7
            oLoad.LoadValue2 = Val(DGV_GetCellContents(grdLoads, i, c))

            c = 8
            oLoad.LoadDistance_b = Val(DGV_GetCellContents(grdLoads, i, c))

            ' Distances are normalised by load type. For a point load or moment, a negative a is a
            ' fraction of the span: with span 8, a = -0.25 becomes 2.0. If the result lies beyond
            ' the span, as with a = -1.5 giving 12, it is reset to mid-span, 4.0.
            Select Case UCase$(oLoad.LoadType)
                Case "P", "M"
                    If oLoad.LoadDistance_a < 0 Then
                        oLoad.LoadDistance_a = -oLoad.LoadDistance_a * mSpan
                        If oLoad.LoadDistance_a > mSpan Then
                            oLoad.LoadDistance_a = 0.5 * mSpan
                        End If
                    End If


                ' For distributed loads, b = 0 means "to the end of the span": a = 2, b = 0 on a
                ' span of 8 gives b = 8. A negative a makes the load cover the full span from 0 to
                ' 8.
                Case "U", "T"
                    If oLoad.LoadDistance_a >= 0 And oLoad.LoadDistance_b = 0 Then
                        oLoad.LoadDistance_b = 1 * mSpan
                    End If

                    If oLoad.LoadDistance_a < 0 Then
                        oLoad.LoadDistance_a = 0
                        oLoad.LoadDistance_b = 1 * mSpan
                    End If

                    If oLoad.LoadDistance_b < 0 Then
                        oLoad.LoadDistance_b = 1 * mSpan
                    End If

            End Select

            ' A uniform load always has equal end intensities, so any w2 typed for it is replaced
            ' by w1.
            If UCase(oLoad.LoadType) = "U" Then
                If oLoad.LoadValue2 <> oLoad.LoadValue1 Then
                    oLoad.LoadValue2 = oLoad.LoadValue1
                End If
            End If

            oLoad.LoadAxes = "G"

            ' Moments act about Z; every other type is given direction Y.
            If UCase(oLoad.LoadType) = "M" Then
                oLoad.LoadDirection = "Z"
            Else
                oLoad.LoadDirection = "Y"
            End If

            ' Numeric key per load type: P=1, M=2, U=3, T=4. Any other or blank type gets 0, and
            ' BuildLoadCombCollection does not add key-0 loads to a combination's load list.
            Select Case (UCase$(oLoad.LoadType))
                Case "P"
                    oLoad.LoadKey = 1
                Case "M"
                    oLoad.LoadKey = 2
                Case "U"
                    oLoad.LoadKey = 3
                Case "T"
                    oLoad.LoadKey = 4
                Case Else
                    oLoad.LoadKey = 0
            End Select

            ' Point loads at a supported end only raise warnings, and do not set any error flag.
            ' The start check tests a = 0; the end check tests a = span, and only when the span is
            ' positive.
            If UCase(oLoad.LoadType) = "P" Then
                If mEC_start = "fixed" Or mEC_start = "pin" Then
                    If oLoad.LoadDistance_a = 0 Then
                        DisplayListWarning(lstWarningsDataCheck, "Row " & oLoad.Row_i & ". Load is on beam start")
                    End If
                End If

                If mEC_end = "fixed" Or mEC_end = "pin" Then
                    If mSpan > 0 And oLoad.LoadDistance_a = mSpan Then
                        DisplayListWarning(lstWarningsDataCheck, "Row " & oLoad.Row_i & ". Load is on beam end")
                    End If
                End If

            End If

            ' The key is the trimmed upper-case ID; CheckBasicLoads rejects IDs that differ only
            ' in case or spaces, so each key is new here.
            mcolBasicLoads.Add(oLoad, UCase$(Trim$(oLoad.LoadID)))

        Next i

        ' Writes the built collection to the debug output.
        DeBugLoads()

    End Sub
    Private Sub BuildLoadCombCollection()
        'read the load data from the load combs  datagrid and store into a loads colleciton
        'it assumes that the basic loads collection (mcolBasicLoads) has been built

        Dim i As Short
        ' oBasicLoad is the entry found in mcolBasicLoads, and oNewLoad is what CopyLoad returns
        ' and is then factored for the combination.
        Dim oBasicLoad, oNewLoad As cBatchAnalysisLoad
        Dim oLoadComb As cBatchAnalysisLoadComb

        ' Rebuilt on each call. Rows are read in order, and each row with a name in column 0
        ' closes the current combination and starts a new one.
        mcolLoadCombinations = New Collection
        DisplayListWarning(lstWarningsDataCheck, "CLEAR")

        With grdLoadCombs
            For i = 0 To .RowCount - 2 'ignore last row as this is blank

                oBasicLoad = New cBatchAnalysisLoad
                ' The keyed lookup raises an error if the ID is not in mcolBasicLoads;
                ' CheckLoadCombs reports such rows as "not a basic load".
                oBasicLoad = mcolBasicLoads.Item(UCase$(Trim$(DGV_GetCellContents(grdLoadCombs, i, 2))))

                oNewLoad = New cBatchAnalysisLoad
                oNewLoad = oBasicLoad.CopyLoad
                ' Row numbers here are one-based, unlike the basic-load Row_i.
                oNewLoad.Row_i = i + 1      ' index start with 1
                oNewLoad.Loadcomb = DGV_GetCellContents(grdLoadCombs, i, 0)
                oNewLoad.AllowableStressFactor = Val(DGV_GetCellContents(grdLoadCombs, i, 1))
                oNewLoad.LoadFactor = Val(DGV_GetCellContents(grdLoadCombs, i, 3))
                ' The factor scales only the transverse values on the load object. With LoadValue1
                ' = 5 and factor 1.2, it becomes 6. Axial and MomentMinor are factored into the
                ' combination totals instead.
                oNewLoad.LoadValue1 = oNewLoad.LoadValue1 * oNewLoad.LoadFactor
                oNewLoad.LoadValue2 = oNewLoad.LoadValue2 * oNewLoad.LoadFactor

                ' Row 0 always opens the first combination; CheckLoadCombs requires it to carry a
                ' name.
                If i = 0 Then
                    oLoadComb = New cBatchAnalysisLoadComb
                    oLoadComb.LoadCombNumber = oNewLoad.Loadcomb
                    oLoadComb.AllowableStressFactor = oNewLoad.AllowableStressFactor
                    ' Combination totals start with this row's factored axial force and minor
                    ' moment; continuation rows add to them. For example, axial loads of 10 and 5
                    ' with factors 1.4 and 1.6 give 14 + 8 = 22.
                    oLoadComb.Axial = oNewLoad.Axial * oNewLoad.LoadFactor
                    oLoadComb.MomentMinor = oNewLoad.MomentMinor * oNewLoad.LoadFactor
                    If oNewLoad.LoadKey > 0 Then
                        oLoadComb.AddBasicLoad(oNewLoad)
                    End If
                Else
                    ' A blank name continues the current combination. A load with key 0, one with
                    ' no recognised type, still adds its axial force and moment to the totals but
                    ' is not added as a load.
                    If Len(oNewLoad.Loadcomb) = 0 Then
                        oLoadComb.Axial = oLoadComb.Axial + oNewLoad.Axial * oNewLoad.LoadFactor
                        oLoadComb.MomentMinor = oLoadComb.MomentMinor + oNewLoad.MomentMinor * oNewLoad.LoadFactor
                        If oNewLoad.LoadKey <> 0 Then
                            oLoadComb.AddBasicLoad(oNewLoad)
                        End If
                    Else
                        'add loadcomb to collection
                        mcolLoadCombinations.Add(oLoadComb)
                        ' The finished combination was stored on the line above, before this row
                        ' starts the next one.
                        oLoadComb = New cBatchAnalysisLoadComb
                        oLoadComb.LoadCombNumber = oNewLoad.Loadcomb
                        oLoadComb.AllowableStressFactor = oNewLoad.AllowableStressFactor
                        oLoadComb.Axial = oNewLoad.Axial * oNewLoad.LoadFactor
                        oLoadComb.MomentMinor = oNewLoad.MomentMinor * oNewLoad.LoadFactor
                        If oNewLoad.LoadKey <> 0 Then
                            oLoadComb.AddBasicLoad(oNewLoad)
                        End If
                    End If
                End If

                ' The last data row never meets a following named row, so the open combination is
                ' stored here. Without this step the final combination would be lost.
                If i = .RowCount - 2 Then
                    mcolLoadCombinations.Add(oLoadComb)
                End If
            Next i
        End With

        DeBugLoadCombs()

    End Sub


    ''' <summary>
    ''' Prints each combination's totals and its basic loads; Debug output appears only in debug
    ''' builds.
    ''' </summary>
    Private Sub DeBugLoadCombs()

        Dim oLoad As cBatchAnalysisLoad
        Dim oLoadComb As cBatchAnalysisLoadComb

        For Each oLoadComb In mcolLoadCombinations

            Debug.Print("Loadcomb Number = " & oLoadComb.LoadCombNumber)
            Debug.Print("user axial load = " & oLoadComb.Axial)
            Debug.Print("user Myy = " & oLoadComb.MomentMinor)


            For Each oLoad In oLoadComb.GetLoadsCollection
                Debug.Print("basic loads")
                Debug.Print("load type = " & oLoad.LoadType)
                Debug.Print("load axes = " & oLoad.LoadAxes)
                Debug.Print("load direction = " & oLoad.LoadDirection)
                Debug.Print("Value 1 = " & oLoad.LoadValue1)
                Debug.Print("distance a = " & oLoad.LoadDistance_a)
                Debug.Print("value2 = " & oLoad.LoadValue2)
                Debug.Print("distance b = " & oLoad.LoadDistance_b)
                Debug.Print("")
            Next

        Next

    End Sub

    ''' <summary>
    ''' Prints every basic load after normalisation, so the converted distances and keys can be
    ''' inspected.
    ''' </summary>
    Private Sub DeBugLoads()

        Dim oLoad As cBatchAnalysisLoad

        For Each oLoad In mcolBasicLoads

            Debug.Print("basic load")
            Debug.Print("load id = " & oLoad.LoadID)
            Debug.Print("desc = " & oLoad.Description)
            Debug.Print("axial = " & oLoad.Axial)
            Debug.Print("Myy = " & oLoad.MomentMinor)
            Debug.Print("load type = " & oLoad.LoadType)
            Debug.Print("load axes = " & oLoad.LoadAxes)
            Debug.Print("load direction = " & oLoad.LoadDirection)
            Debug.Print("Value 1 = " & oLoad.LoadValue1)
            Debug.Print("distance a = " & oLoad.LoadDistance_a)
            Debug.Print("value2 = " & oLoad.LoadValue2)
            Debug.Print("distance b = " & oLoad.LoadDistance_b)
            Debug.Print("")

        Next

    End Sub

    ''' <summary>
    ''' Appends a row to grdLoads and puts a type code in column 4: 0 gives "P", 1 gives "U", 2
    ''' gives "T" and 3 gives "M". Any other index leaves the type blank.
    ''' </summary>
    Private Sub SelectLoad(ByRef Index As Short)


        'add row in datagrid
        grdLoads.Rows.Add()

        With grdLoads
            Dim row_i As Short
            ' The row just added is the last in the grid.
            row_i = .Rows.Count - 1
            Dim column_j As Short = 4
            Select Case Index
                Case 0
                    .Rows(row_i).Cells(column_j).Value = "P"

                Case 1
                    .Rows(row_i).Cells(column_j).Value = "U"

                Case 2
                    .Rows(row_i).Cells(column_j).Value = "T"

                Case 3
                    .Rows(row_i).Cells(column_j).Value = "M"

            End Select

        End With

    End Sub

    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged


        ' A new properties object is built for the selected index, and the analyses are then rerun
        ' at once with it.
        mS = New cSectionProperties
        modSectionPropertiesData.CalculateSectionProps(mS, lstSections.SelectedIndex, "")

        lbl_section.Text = mS.UserDescription



        ' Calls the click handler directly, so picking a section has the same effect as pressing
        ' the run button.
        cmdRunAnalyses_Click(cmdRunAnalyses, New System.EventArgs())

    End Sub

    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click

        With dlgFileOpen
            .Title = "Open existing load file"
            .Filter = "All files (*.*)|*.*"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The file joins the recent-files list only when RestoreData reports success.
                If RestoreData(.FileName) Then
                    m_MruList.Add(dlgFileOpen.FileName)
                End If
            End If

        End With


    End Sub

    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click

        With dlgFileSave
            .Title = "Save load data"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The recent-files entry is added once SaveData returns; it does not depend on any
                ' result from SaveData.
                SaveData(.FileName)
                m_MruList.Add(dlgFileSave.FileName)
            End If

        End With

    End Sub

    Private Sub picMoment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picMoment.Click
        SelectLoad(3)
    End Sub

    Private Sub picPoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picPoint.Click
        SelectLoad(0)
    End Sub

    Private Sub picTrap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picTrap.Click
        SelectLoad(2)
    End Sub

    Private Sub picUDL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picUDL.Click
        SelectLoad(1)
    End Sub

    Private Sub txt_span_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_span.TextChanged
        ' Val reads the leading number of the text: "12.5m" gives 12.5, and an empty box gives 0.
        ' The span therefore changes on every keystroke.
        mSpan = Val(txt_span.Text)
    End Sub

    Private Sub txt_span_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_span.Enter
        ' Highlights the span box while it has focus; the Leave handler restores white.
        txt_span.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
    End Sub

    Private Sub txt_span_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_span.Leave
        txt_span.BackColor = System.Drawing.Color.White
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub Opt_ec_start_P_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_start_P.CheckedChanged

        ' CheckedChanged also fires when the button is unchecked, so the state is updated only for
        ' the button that became checked. Checked is read late-bound, which Option Strict Off
        ' allows.
        If eventSender.Checked Then
            mEC_start = "pin"
            ' Only the pin image for the start end is shown; the fixed and slide images are
            ' hidden.
            im_ec_st_p.Visible = True
            im_ec_st_f.Visible = False
            im_ec_st_s.Visible = False
        End If

    End Sub
End Class
