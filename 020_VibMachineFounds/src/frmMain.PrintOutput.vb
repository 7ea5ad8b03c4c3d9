' Builds the point set for the 3D plot window, writes a pile group geometry summary to the results
' box, and prints or previews the reports. PrintOutput creates a PrintDocument and attaches
' Print_Begin and Print_Output. The print framework then calls Print_Output once per page.
' Print_Output picks a report by mPrintReportIndex and uses mPageNumber to track which section
' comes next. After each section call it reads mPageCount, where zero means the section has
' finished. PrintOutputMass keeps a static index so that a long table of mass objects resumes on
' the next page where it stopped.
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the nodes, the data points and, depending on mPlot, the piles or slab corners into
    ''' one Collection keyed by ID, then passes it to frmPlotAPI. The ID offsets of 1000, 2000 and
    ''' 3000 keep the keys from different sources apart, because Collection.Add throws on a
    ''' duplicate key. With Option Strict Off the numeric ID is converted to the string key.
    ''' </summary>
    Private Sub PlotStructure()

        Dim Summary As New Collection

        For Each Node As cNode In mcolNodes

            ' Each entry is a new cNode, so the plot holds its own objects rather than the model
            ' nodes. The P coordinates start equal to X, Y and z.
            Dim pNode As New cNode
            With pNode
                .ID = Node.ID
                .X = Node.X
                .Y = Node.Y
                .z = Node.z
                .Px = .X
                .Py = .Y
                .pz = .z
            End With

            Summary.Add(pNode, pNode.ID)

        Next Node

        For Each DP As cNode In mcolDataPoints

            Dim pNode As New cNode
            With pNode
                ' Data points are offset by 1000, so data point 5 gets key 1005. That key would
                ' still clash with a node whose own ID is 1005.
                .ID = DP.ID + 1000
                .X = DP.X
                .Y = DP.Y
                .z = DP.z
                .Px = .X
                .Py = .Y
                .pz = .z
            End With

            Summary.Add(pNode, pNode.ID)

        Next DP

        If mPlot = "PILES" Then
            Dim GridDataError As Boolean
            ' Piles are read and plotted only when GridDataError is still False after the grid
            ' check. If the check fails, no pile points are added, but the plot is still shown.
            Call CheckPilesGridData(GridDataError)
            If Not GridDataError Then
                Call ReadPilesGrid()

                'plot piles 
                For Each oPile As cPileObject In mcolPileObjects

                    Dim pNode As New cNode
                    With pNode
                        ' CShort needs Description to be numeric text, so a pile described as "7"
                        ' gets key 3007. Text that is not a number makes the conversion throw.
                        ' Piles are placed at level zero whatever their other data.
                        .ID = CShort(oPile.Description) + 3000
                        .X = oPile.XCoordinate
                        .Y = oPile.YCoordinate
                        .z = 0
                        .Px = .X
                        .Py = .Y
                        .pz = .z
                    End With

                    Summary.Add(pNode, pNode.ID)

                Next oPile
            End If

        ElseIf mPlot = "SLAB" Then
            'plot slab corners

            For Each nodalCoordinate As cNode In mcolSlabCoordinates

                Dim pNode As New cNode
                With pNode
                    ' Slab corners are offset by 2000, so corner 4 gets key 2004.
                    .ID = nodalCoordinate.ID + 2000
                    .X = nodalCoordinate.X
                    .Y = nodalCoordinate.Y
                    .z = nodalCoordinate.z
                    .Px = .X
                    .Py = .Y
                    .pz = .z
                End With

                Summary.Add(pNode, pNode.ID)

            Next nodalCoordinate
        End If

        'Create plotting faces
        Call CreatePlottingFaces()

        ' Every collection must be assigned before .PlotStructure runs, because that call draws
        ' whatever the properties hold at that moment.
        With frmPlotAPI

            .Show()
            'pass the collection of nodes to the plotting interface
            .NodeCollection = Summary
            .MemberCollection = mcolMembers
            .ShapesCollection = mcolShapes
            .PlottingFacesCollection = mcPlottingFaces

            .InertiasCollection = mcolInertias

            .PlotStructure()
            .Text = "Foundation and equipment"

        End With


    End Sub
	''' <summary>
	''' Rebuilds mCalcDetails from scratch. It first lists each pile's coordinates, numbered from 1,
	''' then adds the section properties of one pile and the group centroid and second moments
	''' worked out by cPileGroup.
	''' </summary>
	Private Sub GeneratePileGroupGeometry()

		mCalcDetails = ""
		Call AddCalcDetails("Calculation of pile group geometry.")

		Dim cnt As Integer = 0
		For Each pile As cPileObject In mcolPileObjects
			cnt = cnt + 1
			Call AddCalcDetails(cnt & "       X = " & pile.XCoordinate & "      Y = " & pile.YCoordinate & "     ")

		Next pile
		Call AddCalcDetails("")
		Dim pPile As cPileObject
		' Collection indices start at 1, so this is the first pile, and its breadth and area are
		' the ones reported as "Single pile". An empty pile collection makes this call fail.
		pPile = mcolPileObjects.Item(1)
		Dim pileGroup As New cPileGroup
		pileGroup.PileObjectCollection = mcolPileObjects
		' GenerateGroupProperties must run after PileObjectCollection is assigned and before any
		' group property below is read.
		pileGroup.GenerateGroupProperties()
		With pileGroup
			Call AddCalcDetails("Single pile.")
			Call AddCalcDetails("Breadth/diameter = " & pPile.Breadth)
			Call AddCalcDetails("Area of a pile = " & Format(pPile.Area, "0.000"))
			Call AddCalcDetails("")
			Call AddCalcDetails("Centre of gravity of pile group.")
			Call AddCalcDetails("No. piles    = " & CStr(.NumberOfPiles))
			Call AddCalcDetails("Total area  = " & Format(.TotalArea, "0.00"))
			Call AddCalcDetails("X coord     = " & Format(.XcoordinateCentreofArea, "0.00"))
			Call AddCalcDetails("Y coord     = " & Format(.YcoordinateCentreofArea, "0.00"))
			Call AddCalcDetails("")
			Call AddCalcDetails("Second moment of pile group")
			Call AddCalcDetails("about the pile group centroid.")
			Call AddCalcDetails("Ixx (sum Ycoord^2) = " & Format(.IxxArea, "0.00"))
			Call AddCalcDetails("Iyy (sum Xcoord^2) = " & Format(.IyyArea, "0.00"))
			Call AddCalcDetails("Izz      (Ixx+Iyy) = " & Format(.IzzArea, "0.00"))

		End With

        ' The results box shows only this run's text, because mCalcDetails was cleared at the
        ' start.
        txtResults.Text = mCalcDetails


    End Sub


	''' <summary>
	''' Sets up a printer job through the print dialog. The job is then either previewed or sent
	''' straight to the printer, depending on mIsPrintPreview. If the dialog is cancelled, nothing
	''' is printed.
	''' </summary>
	Private Sub PrintOutput()

		With Me

			'initialise page reporting
			mPageNumber = 0
			mPageCount = 0

			'establish pd as the default printer set in control panel
			Dim pd As New System.Drawing.Printing.PrintDocument
			' StandardPrintController prints without the page-progress status window that a
			' PrintDocument shows by default.
			pd.PrintController = New Printing.StandardPrintController()

			'invoke printer selection box default behaviour
			If .PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

				'assign user selected printer
				pd.PrinterSettings.PrinterName = .PrintDialog1.PrinterSettings.PrinterName
				'set margins for this default printer
				pd.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
				' The margins are given in hundredths of an inch, in the order left 40, right 10,
				' top 15, bottom 10. OriginAtMargins moves the graphics origin to the margin
				' corner, so page drawing coordinates are measured from the margins.
				pd.OriginAtMargins = True
			Else
				pd = Nothing
				Exit Sub
			End If

			'handle printpage events in the code below
			AddHandler pd.PrintPage, AddressOf Print_Output
			' BeginPrint resets the page counters at the start of every job. This matters because
			' a preview can render the document again, for example when it is printed from the
			' preview window.
			AddHandler pd.BeginPrint, AddressOf Print_Begin

			If mIsPrintPreview Then

				.PrintPreviewDialog1.Document = pd
				.PrintPreviewDialog1.UseAntiAlias = True
				.PrintPreviewDialog1.WindowState = FormWindowState.Maximized
				.PrintPreviewDialog1.ShowDialog()
			Else

				'start printing
				pd.Print()
			End If


			' Print and the modal preview ShowDialog both return only after the pages are
			' produced, so the handlers can be detached here without cutting a job short.
			RemoveHandler pd.PrintPage, AddressOf Print_Output
			RemoveHandler pd.BeginPrint, AddressOf Print_Begin
		End With

	End Sub

	Private Sub Print_Begin(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
		mPageNumber = 0
		mPageCount = 0
	End Sub

	''' <summary>
	''' Runs once per page. Each report is a sequence of stages held in mPageNumber. A stage
	''' advances only when its printer leaves mPageCount at 0. Setting HasMorePages to False ends
	''' the job.
	''' </summary>
	Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

		With Me
			Dim Ytop As Single

			Select Case mPrintReportIndex
				Case 0
					If mPageNumber = 0 Then
						' PrintOutputMass resets mPageNumber to 0, so every page of this report
						' comes back here. That method sets HasMorePages itself when its table
						' overflows.
						Call PrintOutputMass(e)
						If mPageCount = 0 Then
							e.HasMorePages = False
						End If
					End If

				Case 1
					' mPageCount is set to -1 before PrintPileGroupProperties runs, and the job
					' ends only if that method leaves it at 0. If the header fails, the sub exits
					' with HasMorePages still at its default of False, so printing stops.
					mPageCount = -1
					If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
						Ytop = 180 'mm
					Else
						Exit Sub
					End If
					Call PrintPileGroupProperties(Ytop, e)

					If mPageCount = 0 Then
						e.HasMorePages = False
					End If

				Case 2
					'currently for vibration foundation
					If mPageNumber = 0 Then
						Call PrintOutputCP2012(e)
						' Report 2 runs through the stages 0, then 3, then 4, then back to 0. The
						' cover page moves it on to stage 3 for the next page.
						mPageNumber = 3
					ElseIf mPageNumber = 3 Then
						'print the dynamic results
						Call PrintDynamicResults(Ytop, e)
						If mPageCount = 0 Then
							' The dynamic results have finished, so another page is requested for
							' the data points.
							mPageNumber = mPageNumber + 1
							e.HasMorePages = True
						End If
					ElseIf mPageNumber = 4 Then
						'print the data points
						Call PrintDataPoints(Ytop, e)
						If mPageCount = 0 Then
							' The stage is reset to 0 so that the next job starts again with the
							' cover page.
							mPageNumber = 0
							e.HasMorePages = False
						End If
					End If

				Case 3
					'currently for pile analysis
					If mPageNumber = 0 Then
						'cover page of the report
						Call PrintOutputPileAnalysis(e)
						' Report 3 runs through the stages 0, then 2, then 3, then 4, then back to
						' 0. The cover is followed by the pile group properties.
						mPageNumber = 2
					ElseIf mPageNumber = 2 Then
						Call PrintPileGroupProperties(Ytop, e)
						If mPageCount = 0 Then
							' Once the group properties have finished, the next page goes to the
							' load results.
							mPageNumber = mPageNumber + 1
							e.HasMorePages = True
						End If
					ElseIf mPageNumber = 3 Then
						'print the pile load results
						Call PrintDynamicResults(Ytop, e)
						If mPageCount = 0 Then
							mPageNumber = mPageNumber + 1
							e.HasMorePages = True
						End If
					ElseIf mPageNumber = 4 Then
						'print the data points
						Call PrintDataPoints(Ytop, e)
						If mPageCount = 0 Then
							' After the last section the stage goes back to 0 and the job ends.
							mPageNumber = 0
							e.HasMorePages = False
						End If
					End If

			End Select

		End With

	End Sub

	''' <summary>
	''' On the first page, when mPageCount is 0, this prints the header, the gravity value and three
	''' mass summaries, then the object table from the first object. On later pages it prints a
	''' continuation header and resumes the table at the saved index.
	''' </summary>
	Private Sub PrintOutputMass(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Static, so the value survives between page events and holds the first table row for the
        ' next page.
        Static NextObjectIndex As Short

		Dim pPrintFont As Font
		Dim pPrintFont2 As Font
		Dim pPrintFontHead As Font
		Dim pPrintPen As Pen
		Dim pPrintPenR As Pen
		Dim lineHeight As Single
		Dim pTextSize As SizeF
		Dim ptopLeft As SizeF
		Dim J As Short
		Dim JJ As Short
		Dim u As Integer

		' The usable width is split into ten equal columns. For a width of 750, u is 75, CC2 is
		' LeftMargin + 75 and CC10 is LeftMargin + 675.
		u = e.MarginBounds.Width / 10

		Dim LeftMargin As Integer = e.MarginBounds.X
        Dim CC2 As Single = LeftMargin + 1 * u
        Dim CC3 As Single = LeftMargin + 2 * u
        Dim CC4 As Single = LeftMargin + 3 * u
		Dim CC5 As Single = LeftMargin + 4 * u
		Dim CC6 As Single = LeftMargin + 5 * u
		Dim CC7 As Single = LeftMargin + 6 * u
		Dim CC8 As Single = LeftMargin + 7 * u
		Dim CC9 As Single = LeftMargin + 8 * u
		Dim CC10 As Single = LeftMargin + 9 * u

		pPrintFont2 = New Font("Courier New", 9, FontStyle.Regular)
		pPrintFont = New Font("Courier New", 9, FontStyle.Bold)

		pPrintPen = New Pen(Color.Black, 1)
		pPrintPenR = New Pen(Color.Red, 1)

		pPrintFontHead = New Font("Arial", 8, FontStyle.Regular)

		Dim brushRed As SolidBrush = New SolidBrush(Color.Red)
		Dim brushBlack As SolidBrush = New SolidBrush(Color.Black)
		' The Finally block disposes the fonts, pens and brushes on every exit, including both
		' Exit Sub paths.
		Try

		lineHeight = pPrintFont2.GetHeight(e.Graphics)

		ptopLeft = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

		Dim pToDay As Date = Today

		Dim ypos As Single
		' Keeping mPageNumber at 0 makes case 0 of Print_Output send every page of this report
		' back to this method.
		mPageNumber = 0

		If mPageCount = 0 Then
			If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
				ypos = 180 'mm
			Else
				Exit Sub
			End If

			J = 1
			NextObjectIndex = 1

			' Runs the mass property button handler first, so that the printed figures come from a
			' fresh calculation.
			Call cmdMassGenProps_Click(cmdMassGenProps, New System.EventArgs())

			e.Graphics.DrawString("Gravitational acceleration = " & mGravity, pPrintFont2, Brushes.Black, LeftMargin, ypos)

			'advance the page by twice the line height
			ypos = ypos + 2 * lineHeight

			'get the inertias of the foundation and equipment
			Dim pmso As New cMassObjectSum
			' Three sums are taken over the same mass objects with the codes A, F and E. Each
			' block below prints its Description as a heading, then the mass, the centre of
			' gravity and the inertias about the centroid and the origin.
			pmso.GetObjectInertias(mcolMassObjects, "A", "Foundation & equipment")

			Dim pmsoF As New cMassObjectSum
			pmsoF.GetObjectInertias(mcolMassObjects, "F", "Foundation only")

			Dim pmsoE As New cMassObjectSum
			pmsoE.GetObjectInertias(mcolMassObjects, "E", "Equipment only")

			With pmso

				e.Graphics.DrawString(.Description, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight

				e.Graphics.DrawString("Mass = " & .Mass, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				e.Graphics.DrawString("C of G in global axis system", pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				Dim CoGstring As String = "X = " & Format(.XCoordinate, "0.000") & "    Y =" & Format(.YCoordinate, "0.000") & "    Z =" & Format(.ZCoordinate, "0.000")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Mass moments of inertia about the " & .Description & " centroid"
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Ixx = " & Format(.IxxMassCoG, "0") & "  Iyy = " & Format(.IyyMassCoG, "0") & "    Izz = " & Format(.IzzMassCoG, "0")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight

				CoGstring = "Mass moments of inertia about the axes origin"
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Ixx(origin) = " & Format(.IxxMassOrigin, "0") & "    Iyy(origin) = " & Format(.IyyMassOrigin, "0") & "    Izz(origin) = " & Format(.IzzMassOrigin, "0")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
			End With

			'next print the foundation only inertias
			ypos = ypos + lineHeight

			With pmsoF

				e.Graphics.DrawString(.Description, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight

				e.Graphics.DrawString("Mass = " & .Mass, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				e.Graphics.DrawString("C of G in global axis system", pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				Dim CoGstring As String = "X = " & Format(.XCoordinate, "0.000") & "    Y = " & Format(.YCoordinate, "0.000") & "    Z = " & Format(.ZCoordinate, "0.000")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Mass moments of inertia about the " & .Description & " centroid"
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Ixx = " & Format(.IxxMassCoG, "0") & "    Iyy = " & Format(.IyyMassCoG, "0") & "    Izz = " & Format(.IzzMassCoG, "0")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				e.Graphics.DrawString("Mass moments of inertia about the axes origin", pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Ixx(origin) = " & Format(.IxxMassOrigin, "0") & "    Iyy(origin) = " & Format(.IyyMassOrigin, "0") & "    Izz(origin) = " & Format(.IzzMassOrigin, "0")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
			End With

			'now get the equipment inertias and print them
			ypos = ypos + lineHeight

			With pmsoE

				e.Graphics.DrawString(.Description, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight

				e.Graphics.DrawString("Mass = " & .Mass, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				e.Graphics.DrawString("C of G in global axis system", pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				Dim CoGstring As String = "X = " & Format(.XCoordinate, "0.000") & "    Y = " & Format(.YCoordinate, "0.000") & "    Z = " & Format(.ZCoordinate, "0.000")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Mass moments of inertia about the " & .Description & " centroid"
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Ixx = " & Format(.IxxMassCoG, "0") & "    Iyy = " & Format(.IyyMassCoG, "0") & "    Izz = " & Format(.IzzMassCoG, "0")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				e.Graphics.DrawString("Mass moments of inertia about the axes origin", pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				CoGstring = "Ixx(origin) = " & Format(.IxxMassOrigin, "0") & "    Iyy(origin) = " & Format(.IyyMassOrigin, "0") & "    Izz(origin) = " & Format(.IzzMassOrigin, "0")
				e.Graphics.DrawString(CoGstring, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
			End With
		Else
			' On a continuation page the table resumes at the row saved before the previous page
			' break.
			J = NextObjectIndex
			Call PrintCalcSheetContinuationHeaderNET(e, False)
			ypos = 180 'mm
		End If

		ypos = ypos + lineHeight
		e.Graphics.DrawString("Description", pPrintFont2, Brushes.Black, LeftMargin, ypos)
		ypos = ypos + lineHeight
		e.Graphics.DrawString("Cl.", pPrintFont2, Brushes.Black, LeftMargin, ypos)
        e.Graphics.DrawString("mass", pPrintFont2, Brushes.Black, CC2, ypos)
        e.Graphics.DrawString("L/M", pPrintFont2, Brushes.Black, CC3, ypos)
        e.Graphics.DrawString("  Lx", pPrintFont2, Brushes.Black, CC4, ypos)
        e.Graphics.DrawString("  Ly", pPrintFont2, Brushes.Black, CC5, ypos)
		e.Graphics.DrawString("  Lz", pPrintFont2, Brushes.Black, CC6, ypos)
		e.Graphics.DrawString("  X", pPrintFont2, Brushes.Black, CC7, ypos)
		e.Graphics.DrawString("  Y", pPrintFont2, Brushes.Black, CC8, ypos)
		e.Graphics.DrawString("  Z", pPrintFont2, Brushes.Black, CC9, ypos)


		ypos = ypos + lineHeight

		' The table is printed from row J to the end. Each object takes two lines: its
		' description, then its class, mass, L/M flag, the L values and the coordinates.
		For JJ = J To mcolMassObjects.Count
			With CType(mcolMassObjects.Item(JJ), cMassObject)
				e.Graphics.DrawString(.Description, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				ypos = ypos + lineHeight
				e.Graphics.DrawString(.Classification, pPrintFont2, Brushes.Black, LeftMargin, ypos)
				e.Graphics.DrawString(.Mass, pPrintFont2, Brushes.Black, CC2, ypos)
				' The L/M column prints MassInertiaIsUserDefinedFlag.
				e.Graphics.DrawString(.MassInertiaIsUserDefinedFlag, pPrintFont2, Brushes.Black, CC3, ypos)
				e.Graphics.DrawString(.Lx, pPrintFont2, Brushes.Black, CC4, ypos)
				e.Graphics.DrawString(.Ly, pPrintFont2, Brushes.Black, CC5, ypos)
				e.Graphics.DrawString(.Lz, pPrintFont2, Brushes.Black, CC6, ypos)
				e.Graphics.DrawString(.XCoordinate, pPrintFont2, Brushes.Black, CC7, ypos)
				e.Graphics.DrawString(.YCoordinate, pPrintFont2, Brushes.Black, CC8, ypos)
				e.Graphics.DrawString(.ZCoordinate, pPrintFont2, Brushes.Black, CC9, ypos)


				ypos = ypos + lineHeight
				' Checked after each item, so an item is never split across pages. Example: with
				' Bottom = 1000 the page breaks once ypos reaches 950, unless that was the last item.
				If ypos >= e.MarginBounds.Bottom * 0.95 And JJ < mcolMassObjects.Count Then
					e.HasMorePages = True
					' NextObjectIndex saves the next row for the following page. Raising
					' mPageCount sends that call to the continuation branch and stops Print_Output
					' from ending the job.
					NextObjectIndex = JJ + 1
					mPageCount = mPageCount + 1
					Exit Sub
				End If
			End With
		Next JJ

		ypos = ypos + lineHeight
		' A count of 0 marks the table as complete. Print_Output then ends the job, and the next
		' job starts on the first-page branch.
		mPageCount = 0

		Finally
			pPrintFont.Dispose()
			pPrintFont2.Dispose()
			pPrintFontHead.Dispose()
			pPrintPen.Dispose()
			pPrintPenR.Dispose()
			brushRed.Dispose()
			brushBlack.Dispose()
		End Try

	End Sub

End Class
