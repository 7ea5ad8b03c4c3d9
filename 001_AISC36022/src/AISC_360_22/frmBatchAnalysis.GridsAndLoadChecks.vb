' Validates and assembles the loads for a batch of beam code checks driven from three grids: basic
' loads, load combinations and results. Load sets defaults, lays out the grids and writes the help
' text. Basic-load rows are checked by CheckBasicLoads, then turned into keyed load objects with
' resolved distances by BuildBasicLoadsCollection. Combination rows are then checked against that
' collection by CheckLoadCombs and grouped by BuildLoadCombCollection, which scales each load by
' its factor. mSpan, the end conditions mEC_start/mEC_end, mcolBasicLoads and mcolLoadCombinations
' are the state these steps share, so the basic loads must be built before combinations are
' checked or built.
Option Strict Off
Option Explicit On
Imports ISOPEN
Namespace AISC_360_22
Partial Friend Class frmBatchAnalysis
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Resets the shared beam state to its defaults, builds the three grids, then fills labels and
	''' help text from values already held in the shared fields.
	''' </summary>
	Private Sub frmBatchAnalysis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mEyoung = 200000
		mLoadUnits = "UK"
		GetInputLoadFactors()
		mcolBasicLoads = New Collection
		mcolLoadCombinations = New Collection
		m_MruList = New cMruList("EngineersToolkit", "Batchanalysis", mnuFileM, 5)
		m_i_points = 501
		' Span starts at zero, so CheckLoadCombs reports "Beam span is <= zero" until a span is
		' set, and any positive load distance fails the span test in CheckBasicLoads.
		mSpan = 0
		' Each end shows exactly one of its pin, fixed or slide images, and the visible image must
		' match the mEC_start/mEC_end string.
		mEC_start = "pin"
		im_ec_st_p.Visible = True
		im_ec_st_f.Visible = False
		im_ec_st_s.Visible = False
		mEC_end = "pin"
		im_ec_end_p.Visible = True
		im_ec_end_f.Visible = False
		im_ec_end_s.Visible = False
		' The grids are laid out before the section list is loaded and its change handler runs.
		SetUpResultsGrid()
		SetUpLoadCombsGrid()
		SetUpLoadsGrid()

		'get defaults from main screen
		lblFy.Text = Format(mFy, "Fy = 0.0 MPa")
		' The labels only echo the shared design values; this form does not change them.
		lblCb.Text = "Cb  = " & mCb
		lblCmx.Text = Format(mCmx, "Cmx = 0.00")
		lblCmy.Text = Format(mCmy, "Cmy = 0.00")
		lblLb.Text = "Lb    = " & Format(mLb, "0.0")
		lblKxLx.Text = "Kx.Lx = " & Format(mLcolx, "0.0")
		lblKyLy.Text = "Ky.Ly = " & Format(mLcoly, "0.0")
		'Get section details
		mSectData.LoadSectionFiles(Combo_sect)
		' Calling the handler directly applies the section that is initially selected, because
		' loading the list does not go through the user's selection path here.
		Combo_sect_SelectedIndexChanged(Combo_sect, New System.EventArgs())

		Dim s As String

		' The rules in this text are the ones BuildBasicLoadsCollection applies: blank or negative
		' distances for U/T loads and fractional negative a for P/M loads.
		s = "Basic loads: (kN, m)" & vbNewLine
		s = s & "Axial compression is +ve." & vbNewLine
		s = s & "Minor axis moment is always +ve." & vbNewLine
		s = s & "For UDL or Trapezoidal loads:" & vbNewLine
		s = s & "  a >= 0  and b left blank  sets b = member L." & vbNewLine
		s = s & "  -ve a sets a = 0, b = member L." & vbNewLine
		s = s & "  -ve b sets a = a, b = member L." & vbNewLine & vbNewLine
		s = s & "For Point or Moment loads." & vbNewLine
		s = s & "  -ve a (between -1.0 and 0)" & vbNewLine
		s = s & "  sets a = fraction of member length. (-0.5 = L/2)" & vbNewLine
		lblInstructions.Text = s
		TabHelp.SelectedIndex = 0

		s = "Use this form to process code checks for an unlimited number of load combinations using the "
		s = s & "parameters set on the main code check screen. The section can be reset on this screen by selecting another section from the section list." & vbNewLine
		s = s & "Basic loads are entered by clicking on the appropriate basic load type (P, U, T and M) or pressing 'new load' for cases with just axial/minor axis moment. "
		s = s & "Loads are +ve in the direction shown." & vbNewLine
		s = s & "Axial is the axial load, if any, to be included in the code check. Compression is +ve." & vbNewLine
		s = s & "Myy is any minor axis moment." & vbNewLine
		s = s & "Once all basic loads are entered press the 'Apply basic loads' button." & vbNewLine
		s = s & "Enter the load combinations (LC) in the combinations grid, building up each combination with basic load cases and their load factor." & vbNewLine
		s = s & "To start a new combination enter a descriptor (eg Comb 1 or DL + LL etc) in the first cell of the combination." & vbNewLine
		lblInstructions1.Text = s

		s = "Having entered the basic loads and clicked on 'Apply basic loads then entered the combinations, click on the 'Run' button to get output displayed in the output grid." & vbNewLine
		s = s & "This grid repeats some of the input data and shows results." & vbNewLine
		s = s & "The output columns are;" & vbNewLine
		s = s & "LC = Load combination" & vbNewLine
		s = s & "Axial, Mxx, Myy, shear are the loads used in the code check. Mxx and Shear are calculated. Axial and Myy are user input." & vbNewLine
		s = s & "UF A+M is the utilisation factor (or IR) for combined axial and moment." & vbNewLine
		s = s & "UF shear is the shear check" & vbNewLine
		s = s & "Delta is the maximum displacement +ve downwards (mm)." & vbNewLine
		s = s & "Warnings of UF>1 and span/D<50 are given." & vbNewLine
		lblInstructionsOut.Text = s


		s = "Load units are kN, m"
		lblUnits.Text = s
	End Sub
	''' <summary>
	''' Nine read-only result columns, one row per combination.
	''' </summary>
	Private Sub SetUpResultsGrid()

		With grdResults
			.ColumnCount = 9
			.RowHeadersVisible = False

			.Columns(0).Name = "Combination"
			.Columns(1).Name = "A(xial)"
			.Columns(2).Name = "M(xx)"
			.Columns(3).Name = "M(yy)"
			.Columns(4).Name = "Shear"
			.Columns(5).Name = "UF A+M"
			.Columns(6).Name = "UF Shear"
			.Columns(7).Name = "Delta"
			.Columns(8).Name = "span/delta"

			.Columns(0).Width = 100
			.Columns(1).Width = 50
			.Columns(2).Width = 50
			.Columns(3).Width = 50
			.Columns(4).Width = 50
			.Columns(5).Width = 55
			.Columns(6).Width = 60
			.Columns(7).Width = 50
			.Columns(8).Width = 65

			' Sorting is turned off so that row order stays as entered.
			For Each dgvColumn As DataGridViewColumn In .Columns
				dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
			Next
		End With
		General1.DGV_ColumnHeaders(grdResults)
	End Sub
	''' <summary>
	''' The column order here is the index order read by EditReadLoadsGrid, CheckBasicLoads and
	''' BuildBasicLoadsCollection: 0 ID, 1 description, 2 axial, 3 Myy, 4 type, 5 P/M/w1, 6 a, 7 w2,
	''' 8 b.
	''' </summary>
	Private Sub SetUpLoadsGrid()

		With grdLoads
			.ColumnCount = 9
			.RowHeadersWidth = 15

			.Columns(0).Name = "Load ID"
			.Columns(1).Name = "Description"
			.Columns(2).Name = "Axial"
			.Columns(3).Name = "Myy"
			.Columns(4).Name = "L.type"
			.Columns(5).Name = "P/M/w1"
			.Columns(6).Name = "a"
			.Columns(7).Name = "w2"
			.Columns(8).Name = "b"

			.Columns(0).Width = 60
			.Columns(1).Width = 100
			.Columns(2).Width = 50
			.Columns(3).Width = 50
			.Columns(4).Width = 65
			.Columns(5).Width = 50
			.Columns(6).Width = 40
			.Columns(7).Width = 50
			.Columns(8).Width = 40

			For Each dgvColumn As DataGridViewColumn In .Columns
				dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
			Next
		End With
		General1.DGV_ColumnHeaders(grdLoads)
	End Sub
	''' <summary>
	''' Columns are combination name, basic load ID and factor. Row order matters: a row with a
	''' blank first cell belongs to the nearest combination name above it, so sorting stays off.
	''' </summary>
	Private Sub SetUpLoadCombsGrid()

		With grdLoadCombs
			.ColumnCount = 3
			.RowHeadersWidth = 15

			.Columns(0).Name = "L. Combination"
			.Columns(1).Name = "Load ID"
			.Columns(2).Name = "Factor"

			.Columns(0).Width = 200
			.Columns(1).Width = 80
			.Columns(2).Width = 40

			For Each dgvColumn As DataGridViewColumn In .Columns
				dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
			Next
		End With
		General1.DGV_ColumnHeaders(grdLoadCombs)
	End Sub
	''' <summary>
	''' Copies each loads-grid row as raw, unparsed cell text into t1..t9 and appends it to the
	''' caller's collection.
	''' </summary>
	Private Sub EditReadLoadsGrid(ByRef col As Collection)
		Dim i As Short
		Dim current As cGridContents
		' read loads grid data into cGridContents and add to collection

		With grdLoads
			For i = 0 To .RowCount - 1
				current = New cGridContents
				current.t1 = General1.DGV_GetCellContents(grdLoads, i, 0)
				current.t2 = General1.DGV_GetCellContents(grdLoads, i, 1)
				current.t3 = General1.DGV_GetCellContents(grdLoads, i, 2)
				current.t4 = General1.DGV_GetCellContents(grdLoads, i, 3)
				current.t5 = General1.DGV_GetCellContents(grdLoads, i, 4)
				current.t6 = General1.DGV_GetCellContents(grdLoads, i, 5)
				current.t7 = General1.DGV_GetCellContents(grdLoads, i, 6)
				current.t8 = General1.DGV_GetCellContents(grdLoads, i, 7)
				current.t9 = General1.DGV_GetCellContents(grdLoads, i, 8)
				' The key is the zero-based row index as text, so the caller's collection must not
				' already hold keys "0", "1" and so on.
				col.Add(current, CStr(i), Nothing, Nothing)
			Next i
		End With
	End Sub
	''' <summary>
	''' Parses each loads-grid row and reports every problem it finds to lstErrors. HaveError is
	''' only ever set to True, never cleared, so the caller must pass it in as False.
	''' </summary>
	Private Sub CheckBasicLoads(ByRef HaveError As Boolean)
		Dim i As Short
		Dim j As Short
		Dim current As cBatchAnalysisLoad
		Dim seenIDs As New Collection

		DisplayListError(lstErrors, "CLEAR")
		' An empty grid is reported, but the loop still runs (with no rows), so the checks below
		' add nothing further.
		If grdLoads.RowCount = 0 Then
			DisplayListError(lstErrors, "No load data found.")
			HaveError = True
		End If
		With grdLoads
			'j = column index
			For i = 0 To .RowCount - 1
				current = New cBatchAnalysisLoad
				' Row numbers in messages are one-based to match what the user sees.
				current.Row_i = CShort(i + 1)
				j = 0
				current.LoadID = General1.DGV_GetCellContents(grdLoads, i, j)
				j = 1
				current.Description = General1.DGV_GetCellContents(grdLoads, i, j)
				j = 2
				current.Axial = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 3
				current.MomentMinor = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 4
				current.LoadType = General1.DGV_GetCellContents(grdLoads, i, j)
				j = 5
				current.LoadValue1 = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 6
				current.LoadDistance_a = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 7
				current.LoadValue2 = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 8
				current.LoadDistance_b = Val(General1.DGV_GetCellContents(grdLoads, i, j))

				'check that certain cells are not empty
				If Len(current.LoadID) = 0 Then
					DisplayListError(lstErrors, "Row " & current.Row_i & ". Load ID not specified")
					HaveError = True
				ElseIf seenIDs.Contains(current.LoadID.Trim.ToUpper) Then
					DisplayListError(lstErrors, "Row " & current.Row_i & ". Load ID is repeated")
					HaveError = True
				Else
					' IDs are compared trimmed and upper-cased, so "dl" and " DL " count as the
					' same ID and the second one is reported as repeated.
					seenIDs.Add(current.LoadID, current.LoadID.Trim.ToUpper)
				End If
				' A row must carry at least one of axial, Myy or P/M/w1. A row with only w2
				' filled, for example, still fails this test.
				If current.Axial = 0 And current.MomentMinor = 0 And current.LoadValue1 = 0 Then
					DisplayListError(lstErrors, "Row " & current.Row_i & ". Load value not specified")
					HaveError = True
				End If
				If Len(current.LoadType) > 0 Then
					' This test uses the raw cell text rather than Val, so an explicit "0" in the
					' load cell counts as present.
					If Len(General1.DGV_GetCellContents(grdLoads, i, 5)) = 0 Then
						DisplayListError(lstErrors, "Row " & current.Row_i & ". L type found but no load")
						HaveError = True
					End If
				End If
				' The type, distance and span checks only run for rows with a nonzero main load
				' value, so axial/Myy-only rows skip them.
				If current.LoadValue1 <> 0 Then
					If Len(current.LoadType) = 0 Then
						DisplayListError(lstErrors, "Row " & current.Row_i & ". Load type not specified")
						HaveError = True
					End If
					' A trapezoid needs both w2 and b typed in, because a blank b is not filled in
					' from the span for this type's validation.
					If current.LoadType.ToUpper = "T" Then
						If Len(General1.DGV_GetCellContents(grdLoads, i, 7)) = 0 Then
							DisplayListError(lstErrors, "Row " & current.Row_i & ". w2 value not specified")
							HaveError = True
						End If
						If Len(General1.DGV_GetCellContents(grdLoads, i, 8)) = 0 Then
							DisplayListError(lstErrors, "Row " & current.Row_i & ". Load dist b not set")
							HaveError = True
						End If
						If current.LoadDistance_a = current.LoadDistance_b Then
							DisplayListError(lstErrors, "Row " & current.Row_i & ". Load dist a = dist b")
							HaveError = True
						End If
					End If
					If current.LoadType.ToUpper = "U" Then
						' For a UDL, a = b is allowed only when both are zero, because a blank b
						' is later widened to the full span (a = 0, b = 0 becomes 0 to L).
						If current.LoadDistance_a = current.LoadDistance_b And current.LoadDistance_b <> 0 Then
							DisplayListError(lstErrors, "Row " & current.Row_i & ". Load dist a = dist b")
							HaveError = True
						End If
					End If
					' Raw values are compared here, before any conversion, so negative distances
					' always pass the span test.
					If current.LoadDistance_a > mSpan Then
						DisplayListError(lstErrors, "Row " & current.Row_i & ". Load dist a > span")
						HaveError = True
					End If
					If current.LoadDistance_b > mSpan Then
						DisplayListError(lstErrors, "Row " & current.Row_i & ". Load dist b > span")
						HaveError = True
					End If
				End If
			Next i
		End With
	End Sub
	''' <summary>
	''' Checks the combinations grid against the already built mcolBasicLoads, then checks span and
	''' end conditions. If BuildBasicLoadsCollection has not run, every row fails the basic-load
	''' match. HaveError is only ever set to True.
	''' </summary>
	Private Sub CheckLoadCombs(ByRef HaveError As Boolean)
		Dim i As Short
		Dim j As Short
		Dim LoadID As String
		Dim ErrString As String
		Dim current As cBatchAnalysisLoad
		Dim Found As Boolean
		' check load comb grid for errors

		DisplayListError(lstErrors, "CLEAR")
		' The last grid row is never read (the loop stops at RowCount - 2), so a single-row grid
		' counts as having no combinations.
		If grdLoadCombs.RowCount = 1 Then
			DisplayListError(lstErrors, "No load comb data found.")
			HaveError = True
		End If
		With grdLoadCombs
			' Only row 0 must name a combination; later rows may leave the name blank to extend
			' the current one.
			For i = 0 To .RowCount - 2
				' check the col(0) value if row = 0 - Must be a combination descriptor
				'col(0) is load comb
				j = 0
				LoadID = General1.DGV_GetCellContents(grdLoadCombs, i, j)
				If i = 0 Then
					If Len(LoadID) = 0 Then
						ErrString = "The first row must contain a Combination"
						DisplayListError(lstErrors, ErrString)
						HaveError = True
					End If
				End If

				' col(1) = load ID. check all basic loads have been input and they match those in basic loads collection
				Found = False
				j = 1
				' Compares every basic load with the trimmed, upper-cased ID in this row; any
				' match sets Found, and a blank ID matches nothing.
				For Each current In mcolBasicLoads
					If UCase(Trim(General1.DGV_GetCellContents(grdLoadCombs, i, j))) = UCase(Trim(current.LoadID)) Then
						Found = True
					End If
				Next
				If Found = False Then
					DisplayListError(lstErrors, "Row " & i + 1 & ". Load not a basic load")
					HaveError = True
				End If
				'col(2) = load factor
				j = 2
				' A blank or non-numeric factor gives Val = 0 and is reported the same way as an
				' explicit 0.
				If Val(General1.DGV_GetCellContents(grdLoadCombs, i, j)) = 0 Then
					DisplayListError(lstErrors, "Row " & i + 1 & ". Load factor is zero")
					HaveError = True
				End If
			Next
		End With
		' These checks do not depend on the grid, so they are reported even when the grid has no
		' rows.
		If mSpan <= 0 Then
			Me.DisplayListError(Me.lstErrors, "Beam span is <= zero")
			HaveError = True
		End If
		' Six end-condition pairs are rejected, all pairings of free and slide plus free with pin.
		' Pairs such as pin/pin, pin/slide and fixed with anything pass. The comparisons are exact
		' lower-case strings.
		If (mEC_start = "free" And mEC_end = "free") Then
			Me.DisplayListError(Me.lstErrors, "invalid end conditions")
			HaveError = True
		End If
		If (mEC_start = "free" And mEC_end = "pin") Then
			Me.DisplayListError(Me.lstErrors, "invalid end conditions")
			HaveError = True
		End If
		If (mEC_start = "pin" And mEC_end = "free") Then
			Me.DisplayListError(Me.lstErrors, "invalid end conditions")
			HaveError = True
		End If
		If (mEC_start = "slide" And mEC_end = "free") Then
			Me.DisplayListError(Me.lstErrors, "invalid end conditions")
			HaveError = True
		End If
		If (mEC_start = "slide" And mEC_end = "slide") Then
			Me.DisplayListError(Me.lstErrors, "invalid end conditions")
			HaveError = True
		End If
		If (mEC_start = "free" And mEC_end = "slide") Then
			Me.DisplayListError(Me.lstErrors, "invalid end conditions")
			HaveError = True
		End If
	End Sub
	''' <summary>
	''' Rebuilds mcolBasicLoads from the loads grid, resolving load distances against mSpan and
	''' setting type-dependent fields. It also writes point-load placement warnings. The data is
	''' expected to have passed CheckBasicLoads first.
	''' </summary>
	Private Sub BuildBasicLoadsCollection()
		Dim i As Short
		Dim j As Short
		Dim newload As cBatchAnalysisLoad

		' builds the mcolBasicLoads collection from the basic loads in the load grid
		' This currently assumes that the data entry error check shows no data entry errors

		mcolBasicLoads = New Collection

		DisplayListWarning(lstWarningsDataCheck, "CLEAR")
		With grdLoads
			'j = column index
			For i = 0 To .RowCount - 1
				newload = New cBatchAnalysisLoad
				' Unlike the error messages, Row_i here is the zero-based grid index, and the
				' warning text uses it as is.
				newload.Row_i = i
				j = 0
				newload.LoadID = General1.DGV_GetCellContents(grdLoads, i, j).Trim
				j = 1
				newload.Description = General1.DGV_GetCellContents(grdLoads, i, j).Trim
				j = 2
				newload.Axial = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 3
				newload.MomentMinor = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 4
				newload.LoadType = General1.DGV_GetCellContents(grdLoads, i, j)
				j = 5
				newload.LoadValue1 = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 6
				newload.LoadDistance_a = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 7
				newload.LoadValue2 = Val(General1.DGV_GetCellContents(grdLoads, i, j))
				j = 8
				newload.LoadDistance_b = Val(General1.DGV_GetCellContents(grdLoads, i, j))

				' set value of load distances etc
				Select Case UCase(newload.LoadType)
						' For P/M loads, a negative a is a fraction of the span. With span 6, a =
						' -0.5 gives 3; a = -1.5 gives 9, which is past the span, so it is reset
						' to mid span, 3.
						Case "P", "M"
							' -ve load distance is a fraction of the span
							If newload.LoadDistance_a < 0 Then
								newload.LoadDistance_a = -newload.LoadDistance_a * mSpan
								'  if value of load distance > span then set dist to mid span
								If newload.LoadDistance_a > mSpan Then newload.LoadDistance_a = mSpan * 0.5
							End If
						' For U/T loads with span 6: a = 2 and b blank gives 2 to 6; a = -1 gives
						' 0 to 6 (both assignments belong to the single-line If); a = 2 and b = -1
						' keeps a and gives 2 to 6.
						Case "U", "T"
							' b left blank sets b to the span
							If newload.LoadDistance_a >= 0 And newload.LoadDistance_b = 0 Then newload.LoadDistance_b = 1 * mSpan
							' set start to beam start and end to member length
							If newload.LoadDistance_a < 0 Then newload.LoadDistance_a = 0 : newload.LoadDistance_b = 1 * mSpan
							' Set LoadDistance_b if not set
							If newload.LoadDistance_b < 0 Then newload.LoadDistance_b = 1 * mSpan
						Case Else
					End Select

				' set up FBC load values for UDLs
				If UCase(newload.LoadType) = "U" Then
					' Forces equal start and end intensities, so a UDL carries the same pair of
					' values as a trapezoid with w1 = w2.
					If Not (newload.LoadValue2 = newload.LoadValue1) Then newload.LoadValue2 = newload.LoadValue1
				End If

				' set up required load axes
				newload.LoadAxes = "G"

				' Set up load direction. 
				If UCase(newload.LoadType) = "M" Then
					' Moments act about Z; every other load, including axial/Myy-only rows, is
					' given direction Y in the global axes.
					newload.LoadDirection = "Z"
				Else
					newload.LoadDirection = "Y"
				End If


				' LoadKey 0 marks a row with no span load. BuildLoadCombCollection keeps such
				' rows' axial and Myy but does not add them as basic loads.
				Select Case UCase(newload.LoadType)
						Case "P" : newload.LoadKey = 1
						Case "M" : newload.LoadKey = 2
						Case "U" : newload.LoadKey = 3
						Case "T" : newload.LoadKey = 4
						Case Else : newload.LoadKey = 0
					End Select

				' ********************
				' start checks on loads 

				If UCase(newload.LoadType) = "P" Then 'point loads
					' A point load sitting on a fixed or pinned support only raises a warning. The
					' test uses the resolved distance, so a = -1 (which becomes the full span) can
					' trigger the end warning.
					If mEC_start = "fixed" Or mEC_start = "pin" Then
						If newload.LoadDistance_a = 0 Then
							DisplayListWarning(lstWarningsDataCheck, "Row " & newload.Row_i & ". Load is on beam start")
						End If
					End If
					If mEC_end = "fixed" Or mEC_end = "pin" Then
						' The span > 0 guard stops an unresolved zero span from flagging every
						' load at a = 0 as being on the beam end.
						If mSpan > 0 And newload.LoadDistance_a = mSpan Then
							DisplayListWarning(lstWarningsDataCheck, "Row " & newload.Row_i & ". Load is on beam end")
						End If
					End If

				End If

				' *********************
				'end checks on loads

				mcolBasicLoads.Add(newload, newload.LoadID.Trim.ToUpper)
			Next i
		End With

		' debug to check 
		DeBugLoads()
	End Sub
	''' <summary>
	''' Walks the combination rows in order, grouping them into cBatchAnalysisLoadComb objects in
	''' mcolLoadCombinations. It expects CheckLoadCombs to have passed, because a load ID missing
	''' from mcolBasicLoads makes the keyed lookup fail.
	''' </summary>
	Private Sub BuildLoadCombCollection()
		Dim i As Short
		Dim newload As cBatchAnalysisLoad
		Dim basicload As cBatchAnalysisLoad
		Dim newloadcomb As cBatchAnalysisLoadComb

		' builds the mcolLoadCombinations collection
		' collection holds cBatchAnalysisLoadComb classes
		' the cBatchAnalysisLoadComb class holds a collection of cBatchAnalysisLoad classes.
		' Each entry in the combination has basic load name and load factor in grdLoadCombs
		' Loads with the same name as the basic load are factored by the user factor. Prefix is the load comb name
		' This currently assumes that the data entry error check shows no data entry errors

		mcolLoadCombinations = New Collection
		DisplayListWarning(lstWarningsDataCheck, "CLEAR")
		With grdLoadCombs
			' As in CheckLoadCombs, the last grid row is skipped; with only one row the loop never
			' runs and the collection stays empty.
			For i = 0 To .RowCount - 2

				basicload = New cBatchAnalysisLoad
				' The lookup uses the same trimmed, upper-cased key that BuildBasicLoadsCollection
				' used when adding.
				basicload = mcolBasicLoads(UCase(General1.DGV_GetCellContents(grdLoadCombs, i, 1).Trim))

				newload = New cBatchAnalysisLoad
				' Factoring and the row details are applied to the object that CopyLoad returns.
				newload = basicload.CopyLoad

				newload.Row_i = CShort(i + 1)
				newload.Loadcomb = General1.DGV_GetCellContents(grdLoadCombs, i, 0)
				' Only w1/w2 are factored on the load itself. Axial and Myy stay unfactored on the
				' load and are factored as they are summed into the combination.
				newload.LoadFactor = Val(General1.DGV_GetCellContents(grdLoadCombs, i, 2))

				'update load values by the loadfactor. The user axial and M are factored in the combination.
				newload.LoadValue1 = newload.LoadValue1 * newload.LoadFactor
				newload.LoadValue2 = newload.LoadValue2 * newload.LoadFactor

				' Row 0 always opens a combination, whatever its first cell holds, which is why
				' CheckLoadCombs requires a name there.
				If i = 0 Then
					newloadcomb = New cBatchAnalysisLoadComb
					newloadcomb.LoadCombNumber = newload.Loadcomb
					newloadcomb.Axial = newload.Axial * newload.LoadFactor
					newloadcomb.MomentMinor = newload.MomentMinor * newload.LoadFactor
					If newload.LoadKey > 0 Then newloadcomb.AddBasicLoad(newload)
				Else
					' the first column is load comb. If it is empty then just save the load
					If Len(newload.Loadcomb) = 0 Then
						' add loads to the combination. Combinations recognise the scalar for basicloads
						' also add in the manual axial and Myy (minor axis) loads.

						newloadcomb.Axial = newloadcomb.Axial + newload.Axial * newload.LoadFactor
						' Example: a basic load with axial 100 at factor 1.4 gives 140; a next row
						' with axial 50 at factor 1.6 brings the total to 140 + 80 = 220.
						newloadcomb.MomentMinor = newloadcomb.MomentMinor + newload.MomentMinor * newload.LoadFactor
						If Not newload.LoadKey = 0 Then newloadcomb.AddBasicLoad(newload)


					Else
						' the first column has a new loadcomb name
						'save the current combination and start a new one and save the first value
						mcolLoadCombinations.Add(newloadcomb,)

						' A non-blank name first saves the combination that was open, then starts
						' a new one seeded from this row.
						newloadcomb = New cBatchAnalysisLoadComb
						newloadcomb.LoadCombNumber = newload.Loadcomb
						newloadcomb.AllowableStressFactor = newload.AllowableStressFactor
						newloadcomb.Axial = newload.Axial * newload.LoadFactor
						newloadcomb.MomentMinor = newload.MomentMinor * newload.LoadFactor
						If Not newload.LoadKey = 0 Then newloadcomb.AddBasicLoad(newload)
					End If
				End If
				' if last row then add and save the current combination
				If i = .RowCount - 2 Then
					mcolLoadCombinations.Add(newloadcomb,,)
				End If
			Next
		End With
		' debug to check 
		DeBugLoadCombs()
	End Sub

	''' <summary>
	''' Writes each combination's summed axial/Myy and its span loads to the debug output.
	''' </summary>
	Private Sub DeBugLoadCombs()
		Dim t As cBatchAnalysisLoadComb
		Dim u As cBatchAnalysisLoad

		For Each t In mcolLoadCombinations
			' display the contents for debug
			Debug.Print("Loadcomb Number = " & t.LoadCombNumber)
			Debug.Print("user axial load = " & t.Axial)
			Debug.Print("user Myy = " & t.MomentMinor)
			' Only loads with a nonzero LoadKey appear here; axial/Myy-only rows show up only in
			' the combination totals.
			For Each u In t.GetLoadsCollection
				Debug.Print("basic loads")
				Debug.Print("load type = " & u.LoadType)
				Debug.Print("load axes = " & u.LoadAxes)
				Debug.Print("load direction = " & u.LoadDirection)
				Debug.Print("Value 1 = " & u.LoadValue1)
				Debug.Print("distance a = " & u.LoadDistance_a)
				Debug.Print("value2 = " & u.LoadValue2)
				Debug.Print("distance b = " & u.LoadDistance_b)
				Debug.Print("")
			Next
		Next
	End Sub
End Class
End Namespace
