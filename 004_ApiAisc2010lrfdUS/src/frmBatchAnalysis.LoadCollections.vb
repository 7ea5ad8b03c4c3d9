' Turns the loads grid and the load-combinations grid into analysis data for a beam.
' CheckBasicLoads checks the load rows and reports problems to lstErrors.
' BuildBasicLoadsCollection then fills mcolBasicLoads, keyed by the trimmed, upper-cased load ID.
' CheckLoadCombs and BuildLoadCombCollection both read mcolBasicLoads, so they must run after it
' is built; the latter groups grid rows into mcolLoadCombinations. All four share mSpan and the
' end conditions mEC_start and mEC_end. Menu and picture handlers open and save data files, add
' new load rows and rerun the analysis when a section is picked.
Option Strict Off
Option Explicit On

Partial Friend Class frmBatchAnalysis
	Inherits System.Windows.Forms.Form
	Public WithEvents cmdRunAnalyses As System.Windows.Forms.Button
	''' <summary>
	''' Recent-file list; the open and save handlers add each file name to it.
	''' </summary>
	Private WithEvents m_MruList As cMruList


	''' <summary>
	''' Sorting is turned off for every column because BuildLoadCombCollection depends on row order:
	''' a row with a blank combination name joins the combination named on the rows above it.
	''' </summary>
	Private Sub SetUpLoadCombsGrid()
		Dim column As DataGridViewColumn

		With grdLoadCombs
			.ColumnCount = 3
			.RowHeadersWidth = 15
			.Columns(0).Name = "L. Combination"
			.Columns(1).Name = "Load ID"
			.Columns(2).Name = "Factor"
			.Columns(0).Width = 200
			.Columns(1).Width = 80
			.Columns(2).Width = 40

			For Each column In .Columns
				column.SortMode = DataGridViewColumnSortMode.NotSortable
			Next 
		End With

		DGV_ColumnHeaders(grdLoadCombs)
	End Sub

    ''' <summary>
    ''' Copies the text of each load row into its own cGridContents object and adds that object to
    ''' the caller's collection, so the collection has one entry per grid row.
    ''' </summary>
    Private Sub EditReadLoadsGrid(ByRef col As Collection)
        With Me.grdLoads
            Dim LoadItem As cGridContents

            ' The Int16 counter limits this loop to 32767 rows.
            For i As Int16 = 0 To .RowCount - 1
                LoadItem = New cGridContents

                LoadItem.t1 = DGV_GetCellContents(Me.grdLoads, i, 0)
                LoadItem.t2 = DGV_GetCellContents(Me.grdLoads, i, 1)
                LoadItem.t3 = DGV_GetCellContents(Me.grdLoads, i, 2)
                LoadItem.t4 = DGV_GetCellContents(Me.grdLoads, i, 3)
                LoadItem.t5 = DGV_GetCellContents(Me.grdLoads, i, 4)
                LoadItem.t6 = DGV_GetCellContents(Me.grdLoads, i, 5)
                LoadItem.t7 = DGV_GetCellContents(Me.grdLoads, i, 6)
                LoadItem.t8 = DGV_GetCellContents(Me.grdLoads, i, 7)
                LoadItem.t9 = DGV_GetCellContents(Me.grdLoads, i, 8)

                ' Columns 0 to 8 go to t1 to t9. The key is the row
                ' index, so col must not already hold those keys or Add throws.
                col.Add(LoadItem, CStr(i), Nothing, Nothing)

            Next i
        End With
    End Sub

    ''' <summary>
    ''' Reads each row the same way BuildBasicLoadsCollection does, but without trimming or unit
    ''' conversion, and only reports problems. HaveError is only ever set to True and never reset,
    ''' so the caller must set it to False first.
    ''' </summary>
    Private Sub CheckBasicLoads(ByRef HaveError As Boolean)
        With grdLoads
            DisplayListError(lstErrors, "CLEAR")

            ' An empty grid is reported here, and the loop below then does nothing.
            If grdLoads.RowCount = 0 Then
                DisplayListError(lstErrors, "No load data found.")
                HaveError = True
            End If

            Dim c As Int16
            Dim newLoad As cBatchAnalysisLoad
            ' Holds the trimmed, upper-cased IDs seen so far, which is the same key
            ' BuildBasicLoadsCollection uses. For example, "dl" and " DL " count as a repeat.
            Dim seenIDs As New Collection

            For i As Int16 = 0 To .RowCount - 1
                newLoad = New cBatchAnalysisLoad

				' Row_i is one-based so messages match the row numbers a user sees.
				newLoad.Row_i = i + 1

                c = 0
                newLoad.LoadID = DGV_GetCellContents(grdLoads, i, c)

                c = 1
                newLoad.Description = DGV_GetCellContents(grdLoads, i, c)

                c = 2
                ' Val returns 0 for blank or non-numeric text and reads only the leading number,
                ' so "12kip" gives 12.
                newLoad.Axial = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 3
				newLoad.MomentMinor = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 4
                newLoad.LoadType = DGV_GetCellContents(grdLoads, i, c)

                c = 5
                newLoad.LoadValue1 = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 6
                newLoad.LoadDistance_a = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 7
                newLoad.LoadValue2 = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 8
                newLoad.LoadDistance_b = Val(DGV_GetCellContents(grdLoads, i, c))

                If Len(newLoad.LoadID) = 0 Then
                    DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load ID not specified")
                    HaveError = True
                ElseIf seenIDs.Contains(newLoad.LoadID.Trim.ToUpper) Then
                    DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load ID is repeated")
                    HaveError = True
                Else
                    seenIDs.Add(newLoad.LoadID, newLoad.LoadID.Trim.ToUpper)
                End If

				' A row must carry a non-zero axial load, minor-axis moment or first load value; a
				' value in w2 alone does not count.
				If newLoad.Axial = 0.0# And newLoad.MomentMinor = 0.0# And newLoad.LoadValue1 = 0.0# Then
                    DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load value not specified")
                    HaveError = True
                End If

                If Len(newLoad.LoadType) > 0 Then
                    ' Tests the raw text of column 5, not the parsed number, so a type with an
                    ' empty load cell is caught even when the other columns are filled.
                    If Len(DGV_GetCellContents(grdLoads, i, 5)) = 0 Then
                        DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". L type found but no load")
                        HaveError = True
                    End If
                End If

                ' The type and distance rules below apply only to rows that have a beam load
                ' value.
                If newLoad.LoadValue1 <> 0.0# Then
                    If Len(newLoad.LoadType) = 0 Then
                        DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load type not specified")
                        HaveError = True
                    End If

                    ' A trapezoidal load needs w2 and b typed in, and distinct start and end
                    ' points.
                    If newLoad.LoadType.ToUpper = "T" Then
                        If Len(DGV_GetCellContents(grdLoads, i, 7)) = 0 Then
                            DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". w2 value not specified")
                            HaveError = True
                        End If
                        If Len(DGV_GetCellContents(grdLoads, i, 8)) = 0 Then
                            DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load dist b not set")
                            HaveError = True
                        End If
                        ' Blank a and b both read as 0, so a trapezoidal load with no
                        ' distances is reported here. BuildBasicLoadsCollection would otherwise
                        ' extend it to the full span.
                        If newLoad.LoadDistance_a = newLoad.LoadDistance_b Then
                            DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load dist a = dist b")
                            HaveError = True
                        End If
                    End If

                    If newLoad.LoadType.ToUpper = "U" Then
                        ' A uniform load may have a = b only when both are 0, which
                        ' BuildBasicLoadsCollection turns into the full span. For example, a = 3,
                        ' b = 3 is reported, while a = 0, b = 0 is accepted.
                        If newLoad.LoadDistance_a = newLoad.LoadDistance_b And newLoad.LoadDistance_b <> 0 Then
                            DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load dist a = dist b")
                            HaveError = True
                        End If
                    End If

                    ' Distances are compared with mSpan before any fraction conversion, so
                    ' negative entries always pass these two checks.
                    If newLoad.LoadDistance_a > mSpan Then
                        DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load dist a > span")
                        HaveError = True
                    End If

                    If newLoad.LoadDistance_b > mSpan Then
                        DisplayListError(lstErrors, "Row " & newLoad.Row_i & ". Load dist b > span")
                        HaveError = True
                    End If
                End If
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Checks combination rows against mcolBasicLoads, then checks the span and end conditions. The
    ''' loop stops at RowCount - 2, so the last grid row is never read, and a count of 1 means there
    ''' are no combination rows.
    ''' </summary>
    Private Sub CheckLoadCombs(ByRef HaveError As Boolean)

		Dim i As Int16
		Dim j As Int16
		Dim s As String
		Dim b As Boolean


        DisplayListError(lstErrors, "CLEAR")
        If grdLoadCombs.RowCount = 1 Then
            DisplayListError(lstErrors, "No load comb data found.")
            HaveError = True
		End If


        With grdLoadCombs
			For i = 0 To .RowCount - 2
				j = 0
				s = DGV_GetCellContents(grdLoadCombs, i, j)
				' Only the first row must name a combination. Later rows with a blank name are
				' added to the combination above them.
				If i = 0 Then
					If Len(s) = 0 Then
						s = "The first row must contain a Combination"
                        DisplayListError(lstErrors, s)
						HaveError = True
					End If
				End If

				b = False
				j = 1
                ' Linear search ignoring case and outer spaces. This match is what allows
                ' BuildLoadCombCollection to look up each row by key without failing.
                For Each BasicLoad As cBatchAnalysisLoad In mcolBasicLoads
                    If UCase(Trim(DGV_GetCellContents(grdLoadCombs, i, j))) = UCase(Trim(BasicLoad.LoadID)) Then
                        b = True
                    End If
                Next BasicLoad
                If b = False Then
                    DisplayListError(lstErrors, "Row " & i + 1 & ". Load not a basic load")
                    HaveError = True
                End If

                j = 2
                ' A zero or non-numeric factor is refused; a negative factor is accepted.
                If Val(DGV_GetCellContents(grdLoadCombs, i, j)) = 0.0# Then
                    DisplayListError(lstErrors, "Row " & i + 1 & ". Load factor is zero")
                    HaveError = True
                End If
            Next
        End With


        If mSpan <= 0.0# Then
            DisplayListError(lstErrors, "Beam span is <= zero")
            HaveError = True
        End If

        ' Six start/end pairs made only of free, pin and slide are refused. Every other pair is
        ' accepted, including any pair with "fixed", such as fixed-free. The comparisons are
        ' case-sensitive.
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

	''' <summary>
	''' Rebuilds mcolBasicLoads from scratch. Each row is converted to real distances and given its
	''' axes, direction and LoadKey. Point loads that sit on a fixed or pinned end produce warnings
	''' rather than errors.
	''' </summary>
	Private Sub BuildBasicLoadsCollection()
		mcolBasicLoads = New Collection
		Dim newLoad As cBatchAnalysisLoad

        DisplayListWarning(lstWarningsDataCheck, "CLEAR")
		With grdLoads
			For i As Int16 = 0 To .RowCount - 1
                newLoad = New cBatchAnalysisLoad

                ' Read loads from the grid
                newLoad.Row_i = i + 1

                Dim c As Int16

                c = 0
                newLoad.LoadID = DGV_GetCellContents(grdLoads, i, c).Trim

                c = 1
                newLoad.Description = DGV_GetCellContents(grdLoads, i, c).Trim

                c = 2
                newLoad.Axial = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 3
                newLoad.MomentMinor = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 4
                newLoad.LoadType = DGV_GetCellContents(grdLoads, i, c)

                c = 5
                newLoad.LoadValue1 = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 6
                newLoad.LoadDistance_a = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 7
                newLoad.LoadValue2 = Val(DGV_GetCellContents(grdLoads, i, c))

                c = 8
                newLoad.LoadDistance_b = Val(DGV_GetCellContents(grdLoads, i, c))

                ' Do basic unit conversion and validate input.

                Select Case UCase(newLoad.LoadType)
                    ' For point loads and moments, a negative distance a is a fraction of the
                    ' span. With a span of 20, a = -0.25 becomes 5. If the result lies past the
                    ' span, for example -1.5 giving 30, the load is placed at midspan, 10.
                    Case "P", "M"
                        ' Is converting from % of beam length? (-- = % length)
                        If newLoad.LoadDistance_a < 0.0# Then
                            newLoad.LoadDistance_a = -newLoad.LoadDistance_a * mSpan

                            If newLoad.LoadDistance_a > mSpan Then
                                newLoad.LoadDistance_a = 0.5 * mSpan
                            End If
                        End If
                    Case "U", "T"
                        ' Load is distributed.  If dist "a" is entered 
                        ' then the load is distributed from there to end of beam.
                        If newLoad.LoadDistance_a >= 0.0# And newLoad.LoadDistance_b = 0.0# Then
                            newLoad.LoadDistance_b = 1.0# * mSpan
                        End If

                        ' Check if converting from % of beam length?
                        If newLoad.LoadDistance_a < 0.0# Then
                            newLoad.LoadDistance_a = 0.0#
                            newLoad.LoadDistance_b = 1.0# * mSpan
                        End If

                        If newLoad.LoadDistance_b < 0.0# Then
                            newLoad.LoadDistance_b = 1.0# * mSpan
                        End If
                End Select

                ' Set uniform end value equal to the start value.

				If UCase(newLoad.LoadType) = "U" Then
					If newLoad.LoadValue2 <> newLoad.LoadValue1 Then
						newLoad.LoadValue2 = newLoad.LoadValue1
					End If
				End If

                ' Assign load axes
                newLoad.LoadAxes = "G"
                
                If UCase(newLoad.LoadType) = "M" Then
                    newLoad.LoadDirection = "Z"
                Else
					newLoad.LoadDirection = "Y"
				End If

                ' Set load key value

                Select Case UCase(newLoad.LoadType)
                    Case "P"
                        newLoad.LoadKey = 1
                    Case "M"
                        newLoad.LoadKey = 2
                    Case "U"
                        newLoad.LoadKey = 3
                    Case "T"
                        newLoad.LoadKey = 4
                    Case Else
                        newLoad.LoadKey = 0
                End Select

                ' These checks run after the fraction conversion above, so a point load entered as
                ' -1 on a span of 20 is tested at 20 and warned about at a fixed or pinned end.
                If UCase(newLoad.LoadType) = "P" Then
                    If mEC_start = "fixed" Or mEC_start = "pin" Then
                        If newLoad.LoadDistance_a = 0 Then
                            DisplayListWarning(lstWarningsDataCheck, "Row " & newLoad.Row_i & ". Load is on beam start")
                        End If
                    End If

                    If mEC_end = "fixed" Or mEC_end = "pin" Then
                        ' The span guard keeps a zero span from matching a load at a = 0 and
                        ' warning about it as if it sat on the beam end.
                        If mSpan > 0.0# And newLoad.LoadDistance_a = mSpan Then
                            DisplayListWarning(lstWarningsDataCheck, "Row " & newLoad.Row_i & ". Load is on beam end")
                        End If
                    End If
                End If

                ' The key is the trimmed, upper-cased ID, so IDs differing only in case or spaces
                ' collide. CheckBasicLoads refuses repeated keys before this runs.
                mcolBasicLoads.Add(newLoad, newLoad.LoadID.Trim.ToUpper, Nothing, Nothing)

            Next i
        End With

		' Prints every basic load to the debug output.
		DeBugLoads()

	End Sub
	''' <summary>
	''' Walks the combination rows in order. A row with a name closes the current combination and
	''' starts a new one; a row with a blank name adds its factored load to the current one. For
	''' example, rows "C1, DL, 1.2", "(blank), LL, 1.6" and "C2, DL, 1.0" make two combinations: C1
	''' with two loads and C2 with one.
	''' </summary>
	Private Sub BuildLoadCombCollection()
		Dim newLoadItem, combinedLoad As cBatchAnalysisLoad
		Dim combinedLoadItem As cBatchAnalysisLoadComb

		mcolLoadCombinations = New Collection

        DisplayListWarning(lstWarningsDataCheck, "CLEAR")

		With grdLoadCombs
			For i As Int16 = 0 To .RowCount - 2
				newLoadItem = New cBatchAnalysisLoad

                ' The key is built the same way as in BuildBasicLoadsCollection. An ID that is not
                ' in the collection makes Collection.Item throw, and CheckLoadCombs is what
                ' reports such IDs beforehand.
                newLoadItem = CType(mcolBasicLoads.Item(UCase(DGV_GetCellContents(grdLoadCombs, i, 1).Trim)), cBatchAnalysisLoad)

                ' Copy each row to be analysed into a new collection
                combinedLoad = New cBatchAnalysisLoad
                ' From here on, the row works on the object CopyLoad returns, and the factor is
                ' applied to that object.
                combinedLoad = newLoadItem.CopyLoad

                combinedLoad.Row_i = i + 1
                combinedLoad.Loadcomb = DGV_GetCellContents(grdLoadCombs, i, 0)
                combinedLoad.LoadFactor = Val(DGV_GetCellContents(grdLoadCombs, i, 2))

                ' Only the load magnitudes are scaled; the distances stay as they are. For
                ' example, w1 = 2 with a factor of 1.6 becomes 3.2.
                combinedLoad.LoadValue1 = combinedLoad.LoadValue1 * combinedLoad.LoadFactor
                combinedLoad.LoadValue2 = combinedLoad.LoadValue2 * combinedLoad.LoadFactor

                ' The first row always starts a combination, even when its name is blank.
                If i = 0 Then
                    combinedLoadItem = New cBatchAnalysisLoadComb
                    combinedLoadItem.LoadCombNumber = combinedLoad.Loadcomb

                    ' Axial load and minor-axis moment are summed into the combination as factored
                    ' totals. Beam loads are kept as separate entries in its load list.
                    combinedLoadItem.Axial = combinedLoad.Axial * combinedLoad.LoadFactor
                    combinedLoadItem.MomentMinor = combinedLoad.MomentMinor * combinedLoad.LoadFactor

                    If combinedLoad.LoadKey > 0 Then
                        combinedLoadItem.AddBasicLoad(combinedLoad)
                    End If

                ElseIf Len(combinedLoad.Loadcomb) = 0 Then
                    combinedLoadItem.Axial += combinedLoad.Axial * combinedLoad.LoadFactor
                    combinedLoadItem.MomentMinor += combinedLoad.MomentMinor * combinedLoad.LoadFactor

                    If combinedLoad.LoadKey <> 0 Then
                        combinedLoadItem.AddBasicLoad(combinedLoad)
                    End If

                Else
                    ' The finished combination is stored only when the next named row appears, or
                    ' at the last row below.
                    mcolLoadCombinations.Add(combinedLoadItem)

                    combinedLoadItem = New cBatchAnalysisLoadComb
                    combinedLoadItem.LoadCombNumber = combinedLoad.Loadcomb
                    combinedLoadItem.AllowableStressFactor = combinedLoad.AllowableStressFactor

                    combinedLoadItem.Axial = combinedLoad.Axial * combinedLoad.LoadFactor
                    combinedLoadItem.MomentMinor = combinedLoad.MomentMinor * combinedLoad.LoadFactor

                    If combinedLoad.LoadKey <> 0 Then
                        combinedLoadItem.AddBasicLoad(combinedLoad)
                    End If
                End If

                ' The last row read closes the final combination. When there are no combination
                ' rows, the loop never runs and mcolLoadCombinations stays empty.
                If i = .RowCount - 2 Then
                    mcolLoadCombinations.Add(combinedLoadItem)
                End If

            Next
        End With

		DeBugLoadCombs()

    End Sub


    ''' <summary>
    ''' Prints each combination's totals and its factored beam loads to the debug output.
    ''' </summary>
    Private Sub DeBugLoadCombs()

		For Each loadcomb As cBatchAnalysisLoadComb In mcolLoadCombinations
			Debug.Print("Loadcomb Number = " & loadcomb.LoadCombNumber)
            Debug.Print("user axial load = " & loadcomb.Axial)
			Debug.Print("user Myy = " & loadcomb.MomentMinor)

			For Each load As cBatchAnalysisLoad In loadcomb.GetLoadsCollection
				Debug.Print("basic loads")
                Debug.Print("load type = " & load.LoadType)
                Debug.Print("load axes = " & load.LoadAxes)
                Debug.Print("load direction = " & load.LoadDirection)
                Debug.Print("Value 1 = " & load.LoadValue1)

                Debug.Print("distance a = " & load.LoadDistance_a)

                Debug.Print("value2 = " & load.LoadValue2)
                Debug.Print("distance b = " & load.LoadDistance_b)
                Debug.Print("")
            Next
        Next


    End Sub


	''' <summary>
	''' Prints every entry in mcolBasicLoads with the values set by BuildBasicLoadsCollection.
	''' </summary>
	Private Sub DeBugLoads()

		For Each load As cBatchAnalysisLoad In mcolBasicLoads
			Debug.Print("basic load")
            Debug.Print("load id = " & load.LoadID)
            Debug.Print("desc = " & load.Description)
            Debug.Print("axial = " & load.Axial)
            Debug.Print("Myy = " & load.MomentMinor)


            Debug.Print("load type = " & load.LoadType)
            Debug.Print("load axes = " & load.LoadAxes)
            Debug.Print("load direction = " & load.LoadDirection)
            Debug.Print("Value 1 = " & load.LoadValue1)

            Debug.Print("distance a = " & load.LoadDistance_a)

            Debug.Print("value2 = " & load.LoadValue2)
            Debug.Print("distance b = " & load.LoadDistance_b)
            Debug.Print("")
        Next

	End Sub
	''' <summary>
	''' Adds a blank row and writes the load type into column 4: index 0 is P, 1 is U, 2 is T and 3
	''' is M. Any other index leaves the type cell empty.
	''' </summary>
	Private Sub SelectLoad(ByRef Index As Short)
		Dim newRow, cell As Short

		' Add a new row & set the focus to it
        grdLoads.Rows.Add()

		newRow = grdLoads.Rows.Count - 1
		cell = 4

		Select Case Index
			Case 0 'Point
				grdLoads.Rows(newRow).Cells(cell).Value = "P"
			Case 1 'Uniform
				grdLoads.Rows(newRow).Cells(cell).Value = "U"
			Case 2 'Trapezoidal
				grdLoads.Rows(newRow).Cells(cell).Value = "T"
			Case 3 'Moment
				grdLoads.Rows(newRow).Cells(cell).Value = "M"
		End Select

	End Sub

    ''' <summary>
    ''' Builds a new section object from the selected index, shows its description, and reruns the
    ''' analysis at once by calling the button handler directly.
    ''' </summary>
    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged
		mS = New cSectionProperties
		With lstSections
            modSectionPropertiesData.CalculateSectionProps(mS, .SelectedIndex, "")
        End With

		lbl_section.Text = mS.UserDescription

		' Run analysis
		cmdRunAnalyses_Click(cmdRunAnalyses, New System.EventArgs())

	End Sub

	''' <summary>
	''' The file is added to the recent list only when RestoreData reports that it loaded.
	''' </summary>
	Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        With dlgFileOpen
            .Title = "Open existing load file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If RestoreData(.FileName) Then
                    m_MruList.Add(.FileName)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The file is added to the recent list after SaveData returns, without checking whether the
    ''' save worked.
    ''' </summary>
    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        With dlgFileSave
            .Title = "Save load data"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveData(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds a moment row, type M.
    ''' </summary>
    Private Sub picMoment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picMoment.Click
        SelectLoad(3)
    End Sub

    ''' <summary>
    ''' Adds a point-load row, type P.
    ''' </summary>
    Private Sub picPoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picPoint.Click
        SelectLoad(0)
    End Sub

End Class
