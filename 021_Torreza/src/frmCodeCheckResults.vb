Option Strict Off
Option Explicit On
''' <summary>
''' Shows code-check utilisation ratios on the frame plot, with zoom and pan controls, and prints
''' the plot or the results text files.
''' </summary>
Friend Class frmCodeCheckResults
	Inherits System.Windows.Forms.Form
	Dim mOffsetX As Long
	Dim mOffsetY As Long
	''' <summary>
	''' Pixels per frame unit on screen. It is changed by the zoom buttons and reset by
	''' GetFramePlottingScale.
	''' </summary>
	Dim mScaleFactor As Double
	Dim mResults As String
	''' <summary>
	''' UFred and UFblue are the colour thresholds read from txtUFrange_0 and txtUFrange_1.
	''' </summary>
	Dim UFblue, UFred, UFgreen As Double
	Dim mFileArray() As String
	Dim mFileToRead As String
	Dim mIsPrintPreview As Boolean
	Dim mPrintImage As Boolean
	''' <summary>
	''' mPageNumber is 0 before the first page of a file printout and 1 after it. mPageCount counts
	''' the completed pages.
	''' </summary>
	Dim mPageNumber As Short
	Dim mPageCount As Short
	Dim mFileString As String
	Dim IsInitializing As Boolean

	Private Sub cmd_to_code_in_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_to_code_in.Click
		frmCodeCheckIn.Show()
		' The image is released when the form is hidden. DrawCodeResults rebuilds it when the form
		' is shown again.
		Me.picCodeResults.Image = Nothing
		Me.Hide()
	End Sub

	Private Function DrawCodeResultsBMP(ByRef wid As Single, ByVal hgt As Single) As Bitmap
		Dim j, i As Short
		Dim member As CMember
		Dim gapx, gapy As Double
		Dim frameMaxY, frameMaxX As Double
		Dim frameMinY, frameMinX As Double
		Dim JntPosn As cNode
		Dim curnodex, curnodey As Double
		Dim gdRatio() As Double

		Dim bmp As System.Drawing.Bitmap
		Dim pn, pnm As Pen
		Dim midx, midy As Double 'pixel coords
		Dim scale As Double
		Dim scalex, scaley As Double
		Dim cx, cy As Double
		Dim ofsx, ofsy As Double
		Dim sx1, sx2, sy1, sy2 As Single
		Dim sxmid, symid As Single
		Dim fi As Font
		Dim bOnScreen As Boolean 'True if drawing indended to appear on screen; False if intended to print.
		Dim bMemberNumbers As Boolean, bMemberIDs As Boolean
		Dim sngScaleLength As Single
		Dim s As Single
		Dim shapeMinX As Single, shapeMaxX As Single
		Dim panelCentreX As Single
		Dim shapeMinY As Single, shapeMaxY As Single
		Dim panelCentreY As Single
		Dim size As Single
		Dim blackBrush As System.Drawing.SolidBrush

		' The designer raises CheckedChanged and TextChanged inside InitializeComponent, before
		' any frame data exists. The guard returns Nothing, so the picture box is left empty.
		If IsInitializing = True Then Exit Function

		' ReDim gives a new zero-filled array of 0 to Count on every redraw, indexed like
		' gcolMembers from 1. A ratio never rises above its starting 0, so negative values draw
		' and print as 0.
		ReDim gdRatio(gcolMembers.Count)

		For i = 1 To gcolMembers.Count
			Dim bBreak As Boolean = True
			' Each option is compared with True, so the first checked radio button picks the
			' branch. Only one button in the group can be checked, so at most one branch runs for
			' each member.
			If bBreak = optPlotVal_0.Checked Then
				mResults = "All results"
				' The "Bending moment + axial" option takes the maximum of columns 1 and 2, and
				' the "Shear" option uses column 3 alone. "All results" is the maximum of all
				' three columns for the member.
				For j = 1 To 3
					If gMaxCodeIR(i, j) > gdRatio(i) Then gdRatio(i) = gMaxCodeIR(i, j)
				Next j
			ElseIf bBreak = optPlotVal_1.Checked Then
				mResults = "Axial and moment only"
				For j = 1 To 2
					If gMaxCodeIR(i, j) > gdRatio(i) Then gdRatio(i) = gMaxCodeIR(i, j)
				Next j
			ElseIf bBreak = optPlotVal_2.Checked Then
				mResults = "Shear only"
				For j = 3 To 3
					Debug.Print("i " & i & " j " & j & " " & Format(gMaxCodeIR(i, j), "0.000"))
					If gMaxCodeIR(i, j) > gdRatio(i) Then gdRatio(i) = gMaxCodeIR(i, j)
				Next j
			ElseIf bBreak = optPlotVal_3.Checked Then
				' For member numbers or descriptions, gdRatio stays 0. The flag also switches
				' every member to a plain black line.
				bMemberNumbers = True
			ElseIf bBreak = optPlotVal_4.Checked Then
				bMemberIDs = True
			End If
		Next i

		'Draw the graph to the on-screen picture box --------------------------------
		Dim bmp_Renamed As System.Drawing.Bitmap
		bmp_Renamed = New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

		Dim g As Graphics = Graphics.FromImage(bmp_Renamed)

		g.Clear(Color.White)

		'----------------------------------------------------------------------------------

		'Calculate the dimensions of the node co-ordinates

		JntPosn = gcolNodes.Item(1)
		frameMinX = JntPosn.X : frameMaxX = JntPosn.X
		frameMinY = JntPosn.Y : frameMaxY = JntPosn.Y


		For i = 2 To gcolNodes.Count
			JntPosn = gcolNodes.Item(i)
			frameMinX = System.Math.Min(frameMinX, JntPosn.X)
			frameMaxX = System.Math.Max(frameMaxX, JntPosn.X)
			frameMinY = System.Math.Min(frameMinY, JntPosn.Y)
			frameMaxY = System.Math.Max(frameMaxY, JntPosn.Y)
		Next i

		'Calculate the scaling factor

		gapx = (frameMaxX - frameMinX) : gapy = (frameMaxY - frameMinY)

		'Calculate the coordinates of the centre of the frame

		cx = frameMinX + gapx / 2 : cy = frameMinY + gapy / 2

		'Calculate the scaling factor in the x- and y-directions

		scalex = 0.8 * wid / gapx : scaley = 0.8 * (hgt - 180) / gapy
		'The 0.8 factor gives a margin of 10% around the screen
		'The (-nHeight) is to allow for the intermediate height window to hold the plot type, etc.
		'Smallest scale will be used for both x, y. => Global scale

		scale = System.Math.Min(scalex, scaley)

		'Calculate the x- and y-offsets to shift the centre of the frame into the 
		'centre of the screen

		ofsx = wid / 2 - cx * scale : ofsy = 180 + (hgt - 180) / 2 + cy * scale
		'rem: ofsy is reduced by 180 for the y-direction. (180 = height of toolbar + menu buttons + control buttons)

		pn = New Pen(System.Drawing.Color.Black, 0) ' pen for members

		' SET UP A FONT TO USE FOR MEMBER NUMBERS (not needed once drawing is complete) ********* 
		fi = New Font("Arial", 8, FontStyle.Regular)

		blackBrush = New System.Drawing.SolidBrush(Color.Black)

		' Member coordinates are multiplied by mScaleFactor, Y is negated so positive Y points up,
		' and then the drawing is shifted by mOffsetX and mOffsetY. With scale 50 and offsets
		' (100, 500), a node at (2, 3) lands on pixel (200, 350).
		g.TranslateTransform(mOffsetX, mOffsetY)

		For i = 1 To gcolMembers.Count

			member = gcolMembers.Item(i)
			'Work out end coordinates of member on the screen
			sx1 = member.startNX * mScaleFactor : sy1 = -member.startNY * mScaleFactor
			sx2 = member.endNX * mScaleFactor : sy2 = -member.endNY * mScaleFactor
			If (bMemberNumbers = True Or bMemberIDs = True) Then
				g.DrawLine(Pens.Black, sx1, sy1, sx2, sy2)
			Else
				' Red is tested first, so a ratio equal to UFred is red and a ratio equal to
				' UFblue is green. With the defaults of 1.0 and 0.5, the ratios 1.0, 0.75 and 0.5
				' draw red, blue and green.
				If gdRatio(i) >= UFred Then
					g.DrawLine(Pens.Red, sx1, sy1, sx2, sy2)
				ElseIf gdRatio(i) > UFblue Then
					g.DrawLine(Pens.Blue, sx1, sy1, sx2, sy2)
				Else
					g.DrawLine(Pens.Green, sx1, sy1, sx2, sy2)
				End If
			End If

			' SHOW MEMBERS AS LINES ONLY WITH NUMBERS

			'  **************** MEMBER NUMBERING SECTION  ********************
			'This section of code lists the member's reference number (i) at the mid point
			'of the member on a line bbetween the starting and ending property (when properties added)
			sxmid = (sx1 + sx2) / 2 : symid = (sy1 + sy2) / 2
			If (bMemberNumbers = True) Then
				g.DrawString(CStr(member.Number), fi, blackBrush, sxmid, symid)
			ElseIf (bMemberIDs = True) Then
				g.DrawString(member.ID, fi, blackBrush, sxmid, symid)
			ElseIf gdRatio(i) > 1 Then
				' Only ratios strictly above 1 get the x suffix, so 1.234 shows as "1.23x" and
				' exactly 1 shows as "1.00".
				g.DrawString(Format(gdRatio(i), "0.00x"), fi, blackBrush, sxmid, symid)
			Else
				g.DrawString(Format(gdRatio(i), "0.00"), fi, blackBrush, sxmid, symid)
			End If

		Next i

		'-----------------------------------------------------------------------------------
		'Add member and node loads......
		If chkDisplayLoads.Checked Then PlotMemberLoads(bmp_Renamed, mOffsetX, mOffsetY, mScaleFactor, False, Color.Blue)
		' Loads and supports are drawn after the members so they lie on top. They use the same
		' offsets and scale so they line up with the members.
		If chkDisplayLoads.Checked Then PlotNodeLoads(bmp_Renamed, mOffsetX, mOffsetY, mScaleFactor, False, Color.Red)

		'...and supports
		If chkDisplaySupports.Checked Then PlotSupports(bmp_Renamed, mOffsetX, mOffsetY, mScaleFactor, False, Color.Black)

		fi.Dispose() : blackBrush.Dispose() : pn.Dispose()
		g.Dispose()

		DrawCodeResultsBMP = bmp_Renamed

	End Function


	Private Sub frmCodeCheckResults_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The picture box is made square, with its height taken from the screen height. On a
		' 1080-pixel screen with the box top at 32, it becomes 978 by 978.
		Me.picCodeResults.Height = Screen.PrimaryScreen.Bounds.Height - Me.picCodeResults.Top - 70
		Me.picCodeResults.Width = Me.picCodeResults.Height


		'Centre the plot in the picture box
		'Prepare to show code check values

		mOffsetX = 0.2 * picCodeResults.Width
		mOffsetY = 0.8 * picCodeResults.Width

		GetFramePlottingScale(picCodeResults.Width, 0.15, mScaleFactor, mOffsetX, mOffsetY)

		' Setting these texts raises TextChanged, which loads UFred and UFblue. It must run before
		' the first draw, or every threshold is 0 and every member draws red.
		txtUFrange_0.Text = "1.0"
		txtUFrange_1.Text = "0.5"
		txtUFrange_2.Text = "0.0"

		lblUFrange_1.Text = txtUFrange_0.Text & " > ratio >"
		lblUFrange_2.Text = txtUFrange_1.Text & " > ratio >"

		' optPlotVal_0 is already checked from the designer, so this line raises no CheckedChanged
		' event and the plot must be drawn explicitly on the next line.
		Me.optPlotVal_0.Checked = True
		DrawCodeResults()
	End Sub

	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		EndProgram()
	End Sub

	Private Sub PrintPlot()
		'Printing to screen or sheetfed printer
		Dim prndoc As System.Drawing.Printing.PrintDocument
		Dim rtn As System.Windows.Forms.DialogResult

		mPageNumber = 0
		mPageCount = 0
		prndoc = New System.Drawing.Printing.PrintDocument
		' StandardPrintController prints without the default printing-progress dialog.
		prndoc.PrintController = New System.Drawing.Printing.StandardPrintController

		'Show dialog box to allow user to set up or change printer; if OK is clicked then print;
		'If cancel is clicked then make no further attempt to print.
		rtn = PrintDialog1.ShowDialog
		If rtn = Windows.Forms.DialogResult.OK Then
			prndoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
			' Margins are in hundredths of an inch: left 40, right 10, top 15 and bottom 10.
			prndoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
			prndoc.OriginAtMargins = True
		Else
			prndoc = Nothing
			Exit Sub
		End If
		'Set up event handlers for printing
		AddHandler prndoc.PrintPage, AddressOf Print_PlotIR
		If mIsPrintPreview = True Then
			PrintPreviewDialog1.Document = prndoc
			PrintPreviewDialog1.UseAntiAlias = True
			PrintPreviewDialog1.WindowState = Windows.Forms.FormWindowState.Maximized
			PrintPreviewDialog1.ShowDialog()
		Else
			prndoc.Print()
		End If
		'Re-set event handlers
		RemoveHandler prndoc.PrintPage, AddressOf Print_PlotIR
	End Sub

	''' <summary>
	''' Draws the whole plot on one page. HasMorePages is never set, so this printout is always a
	''' single page.
	''' </summary>
	Private Sub Print_PlotIR(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		Dim member As CMember
		Dim bm As Bitmap
		Dim gdMin, gdMax, gdWidest, gdHighest, ScaleFac, gap, gap1234 As Double
		Dim ngrid As Integer
		Dim gRectMargins, gRect As RectangleF
		Dim frameMaxY, frameMaxX, FrameMinY, FrameMinX As Double
		Dim JntPosn As cNode
		Dim offsetX, offsetY As Double
		Dim FrameMidX, FrameMidY As Double
		Dim frameGapX, frameGapY As Double
		Dim pn, pnm As Pen
		Dim scale As Double
		Dim scalex, scaley As Double
		Dim cx, cy As Double
		Dim ofsx, ofsy As Double
		Dim sx1, sx2, sy1, sy2 As Single
		Dim sxmid, symid As Single
		Dim fontFrames As Font
		Dim fonta As Font
		Dim fontg As Font
		Dim fontm As Font
		Dim fonth As Font
		Dim memb, mNo, memberX As Integer
		Dim midX, midY As Single
		Dim gRectTextMargins As RectangleF
		Dim lineHeight As Single
		Dim sngMemberNumberOffsetY As Single
		Dim sngMemberNumberOffsetX As Single
		Dim i As Short
		Dim startx, Starty, endx, endy As Single
		Dim mPos As Point
		Dim p1 As PointF, p2 As PointF
		Dim cNo As String

		Dim v() As Double
		Dim t As Integer
		Dim bmp_Renamed As Bitmap

		Dim pen1, pen2, pen3 As Pen
		Dim hatchBrush1 As System.Drawing.SolidBrush
		Dim hatchBrush2 As System.Drawing.SolidBrush
		Dim hatchBrush3 As System.Drawing.SolidBrush
		Dim blackBrush As System.Drawing.SolidBrush
		Dim textBrush As System.Drawing.SolidBrush
		Dim bgStr, nodeStr As String
		Dim S As Single
		Dim ol As Single
		Dim shapeMinX As Single, shapeMaxX As Single
		Dim panelCentreX As Single
		Dim shapeMinY As Single, shapeMaxY As Single
		Dim panelCentreY As Single
		Dim size2 As Single
		Dim sngPostY, sngPostMinX, sngPostMaxX As Single
		Dim numbredPaper As Boolean

		' If the header helper returns False, the page is left with only what the helper drew.
		' Otherwise content starts at y = 180, below the header.
		If General1.PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False) = True Then
			sngPostY = 180
		Else
			Exit Sub
		End If

		Dim rect As Rectangle = e.MarginBounds
		Dim j As Integer = CInt(rect.Width / 10)

		Dim iLeft As Integer = e.MarginBounds.X
		Dim iLeftC1 As Single = iLeft + j
		Dim iLeftC2 As Single = iLeft + 2 * j
		Dim iLeftC3 As Single = iLeft + 3 * j
		Dim iLeftC4 As Single = iLeft + 4 * j
		Dim iLeftC5 As Single = iLeft + 5 * j
		Dim iLeftC6 As Single = iLeft + 6 * j
		Dim iLeftC7 As Single = iLeft + 7 * j
		Dim iLeftC8 As Single = iLeft + 8 * j
		Dim iLeftC9 As Single = iLeft + 9 * j

		fontFrames = New Font("Arial", 8, FontStyle.Regular)  'frames numbers
		fonth = New Font("Courier New", 10, FontStyle.Regular) 'result
		fonta = New Font("Courier New", 10, FontStyle.Bold)    ' member no
		fontg = New Font("Courier New", 9, FontStyle.Regular)  'drawing numbers
		fontm = New Font("Courier New", 9, FontStyle.Regular) '(for the notes)

		'Allocate the pen stucture
		pn = New Pen(System.Drawing.Color.Black, 1) ' pen for members
		pnm = New Pen(System.Drawing.Color.Red, 1)
		pen1 = New Pen(System.Drawing.Color.Red, 1)
		pen2 = New Pen(System.Drawing.Color.Blue, 1)
		pen3 = New Pen(System.Drawing.Color.LimeGreen, 1)

		hatchBrush1 = New System.Drawing.SolidBrush(System.Drawing.Color.Red)
		hatchBrush2 = New System.Drawing.SolidBrush(System.Drawing.Color.LimeGreen)
		hatchBrush3 = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
		blackBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
		textBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Black)

		' Set line height to height of current font
		lineHeight = fonth.GetHeight(e.Graphics)

		Dim prtrRect As New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		ReDim v(gcolMembers.Count)

		' Uses the same per-member maxima as the screen plot. For member numbers or descriptions,
		' v stays 0 and the colours follow from a ratio of 0.
		For t = 1 To gcolMembers.Count

			Dim bBreak As Boolean = True
			If bBreak = optPlotVal_0.Checked Then

				For i = 1 To 3
					If gMaxCodeIR(t, i) > v(t) Then v(t) = gMaxCodeIR(t, i)
				Next i
			ElseIf bBreak = optPlotVal_1.Checked Then
				For i = 1 To 2
					If gMaxCodeIR(t, i) > v(t) Then v(t) = gMaxCodeIR(t, i)
				Next i
			ElseIf bBreak = optPlotVal_2.Checked Then
				For i = 3 To 3
					If gMaxCodeIR(t, i) > v(t) Then v(t) = gMaxCodeIR(t, i)
				Next i
			End If
		Next t

		' Print out the frame number member numbers and dimensions in all cases

		e.Graphics.DrawString("Frame", fonta, System.Drawing.Brushes.Black, e.MarginBounds.X, sngPostY)
		sngPostY = sngPostY + 2 * lineHeight

		'If the image control display current view is being printed
		If mPrintImage Then
			gRect.X = e.MarginBounds.X
			gRect.Y = 300
			gRect.Width = e.MarginBounds.Width
			gRect.Height = gRect.Width
			e.Graphics.DrawImage(Me.picCodeResults.Image, gRect)
		Else

			'Calculate the dimensions of the node co-ordinates

			JntPosn = gcolNodes.Item(1)
			FrameMinX = JntPosn.X : frameMaxX = JntPosn.X
			FrameMinY = JntPosn.Y : frameMaxY = JntPosn.Y

			For t = 2 To gcolNodes.Count
				JntPosn = gcolNodes.Item(t)
				FrameMinX = System.Math.Min(FrameMinX, JntPosn.X)
				frameMaxX = System.Math.Max(frameMaxX, JntPosn.X)
				FrameMinY = System.Math.Min(FrameMinY, JntPosn.Y)
				frameMaxY = System.Math.Max(frameMaxY, JntPosn.Y)
			Next t

			'Calculate the scaling factor

			frameGapX = (frameMaxX - FrameMinX) : frameGapY = (frameMaxY - FrameMinY)

			'Calculate the coordinates of the centre of the frame

			FrameMidX = FrameMinX + frameGapX / 2 : FrameMidY = FrameMinY + frameGapY / 2

			'Calculate the scaling factor in the x- and y-directions

			scalex = 0.8 * e.MarginBounds.Width / frameGapX : scaley = 0.8 * (e.MarginBounds.Bottom - 180 - 5 * lineHeight) / frameGapY
			'The 0.8 factor gives a margin of 10% around the screen
			'The (-nHeight) is to allow for the intermediate height window to hold the plot type, etc.
			'Smallest scale will be used for both x, y. => Global scale

			scale = System.Math.Min(scalex, scaley)

			'Calculate the x- and y-offsets to shift the centre of the frame into the 
			'centre of the screen

			ofsx = e.MarginBounds.X + e.MarginBounds.Width / 2 - FrameMidX * scale : ofsy = 180 + (e.MarginBounds.Bottom - 5 * lineHeight - 180) / 2 + FrameMidY * scale
			'Print out the structure...................................

			e.Graphics.TranslateTransform(ofsx, ofsy)

			' NODES ----------------------------------------------------
			Dim node As cNode

			For Each node In gcolNodes
				sx1 = node.X * scale : sy1 = -node.Y * scale
				' Each node gets a 10-unit circle centred on it, labelled with its ID.
				gRect.Width = 10 : gRect.Height = gRect.Width
				gRect.X = sx1 - gRect.Width / 2 : gRect.Y = sy1 - gRect.Width / 2
				e.Graphics.DrawEllipse(pnm, gRect)
				e.Graphics.DrawString(CStr(node.ID), fontg, blackBrush, sx1, sy1)
			Next

			For memberX = 1 To gcolMembers.Count

				member = gcolMembers.Item(memberX)

				'Work out end coordinates of member on the screen
				sx1 = member.startNX * scale
				sy1 = -member.startNY * scale
				sx2 = member.endNX * scale
				sy2 = -member.endNY * scale
				If v(memberX) >= UFred Then
					e.Graphics.DrawLine(pen1, sx1, sy1, sx2, sy2)
				ElseIf v(memberX) > UFblue Then
					e.Graphics.DrawLine(pen2, sx1, sy1, sx2, sy2)
				Else
					e.Graphics.DrawLine(pen3, sx1, sy1, sx2, sy2)
				End If

				'  **************** MEMBER NUMBERING SECTION  ********************
				'This section of code lists the member's reference number (i) at the mid point
				'of the member on a line bbetween the starting and ending property (when properties added)

				'list member numbers
				midX = (sx1 + sx2) / 2 : midY = (sy1 + sy2) / 2

				'********************************************
				'Results
				'********************************************
				Dim bBreak As Boolean = True
				' Options 0 to 2 print the ratio, option 3 prints the member number and option 4
				' prints the description.
				If bBreak = optPlotVal_0.Checked OrElse bBreak = optPlotVal_1.Checked OrElse bBreak = optPlotVal_2.Checked Then
					If v(memberX) > 1 Then
						e.Graphics.DrawString(Format(v(memberX), "0.00x"), fontm, textBrush, midX, midY)
					Else
						e.Graphics.DrawString(Format(v(memberX), "0.00"), fontm, textBrush, midX, midY)
					End If
				ElseIf bBreak = optPlotVal_3.Checked Then
					e.Graphics.DrawString(CStr(member.Number), fontm, textBrush, midX, midY)
				ElseIf bBreak = optPlotVal_4.Checked Then
					e.Graphics.DrawString(member.ID, fontm, textBrush, midX, midY)
				End If


			Next memberX 'Member
		End If

		' *****************************************************************************************************************

		sngPostY = e.MarginBounds.Bottom - (4 * lineHeight)

		e.Graphics.DrawString(Footer1, fonth, System.Drawing.Brushes.Black, e.MarginBounds.X, sngPostY)
		sngPostY = sngPostY + lineHeight
		e.Graphics.DrawString(Footer2, fonth, System.Drawing.Brushes.Black, e.MarginBounds.X, sngPostY)
		sngPostY = sngPostY + lineHeight
		e.Graphics.DrawString(Footer3, fonth, System.Drawing.Brushes.Black, e.MarginBounds.X, sngPostY)

		fontFrames.Dispose() : fonth.Dispose() : fonta.Dispose() : fontg.Dispose() : fontm.Dispose()
		pn.Dispose() : pnm.Dispose() : pen1.Dispose() : pen2.Dispose() : pen3.Dispose()
		hatchBrush1.Dispose() : hatchBrush2.Dispose() : hatchBrush3.Dispose() : blackBrush.Dispose() : textBrush.Dispose()


	End Sub

	Private Sub txtUFrange_TextChanged(ByVal index As Short)

		If IsInitializing = True Then Exit Sub

		Select Case index
			Case 0
				' Val reads the leading number and ignores the rest, so empty or non-numeric text
				' gives 0 and "1.2x" gives 1.2. A new threshold does not redraw the plot; it
				' applies at the next draw.
				UFred = Val(txtUFrange_0.Text)
			Case 1
				UFblue = Val(txtUFrange_1.Text)
			Case 2
				UFgreen = Val(txtUFrange_2.Text)
		End Select

		lblUFrange_1.Text = txtUFrange_0.Text & " > ratio >"
		lblUFrange_2.Text = txtUFrange_1.Text & " > ratio >"

	End Sub

	Private Sub PrintOutput()
		Dim prndoc As System.Drawing.Printing.PrintDocument
		Dim rtn As System.Windows.Forms.DialogResult

		mPageNumber = 0
		mPageCount = 0

		' The file is read before the print dialog opens, so a missing file throws before the
		' dialog appears.
		mFileArray = IO.File.ReadAllLines(mFileToRead)

		prndoc = New System.Drawing.Printing.PrintDocument
		prndoc.PrintController = New System.Drawing.Printing.StandardPrintController

		'Show dialog box to allow user to set up or change printer; if OK is clicked then print;
		'If cancel is clicked then make no further attempt to print.
		rtn = PrintDialog1.ShowDialog
		If rtn = Windows.Forms.DialogResult.OK Then
			prndoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
			prndoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
			prndoc.OriginAtMargins = True
			' InStr is case-sensitive here, so only a file name containing lowercase "codefull"
			' prints in portrait. Every other file prints in landscape.
			If InStr(mFileToRead, "codefull") > 0 Then
				prndoc.DefaultPageSettings.Landscape = False
			Else
				prndoc.DefaultPageSettings.Landscape = True
			End If
		Else
			prndoc = Nothing
			Exit Sub
		End If

		'Set up event handlers for printing
		AddHandler prndoc.PrintPage, AddressOf PrintFile
		If mIsPrintPreview = True Then
			PrintPreviewDialog1.Document = prndoc
			PrintPreviewDialog1.UseAntiAlias = True
			PrintPreviewDialog1.WindowState = Windows.Forms.FormWindowState.Maximized
			PrintPreviewDialog1.ShowDialog()
		Else
			prndoc.Print()
		End If
		'Re-set event handlers
		RemoveHandler prndoc.PrintPage, AddressOf PrintFile

	End Sub

	Private Sub ReadFile_nu(ByVal Fname As String)
		Using fs As New System.IO.FileStream(Fname, IO.FileMode.Open)
			Using sr As New System.IO.StreamReader(fs)
				mFileString = sr.ReadToEnd
			End Using
		End Using
	End Sub

	Private Sub PrintFile(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		' Static keeps the index of the next line to print across PrintPage calls for the same
		' document.
		Static b As Short
		Dim mRect As Rectangle
		Dim sngPosY As Single

		Dim fo As Font = New Font("Courier New", 8, FontStyle.Regular)
		Dim fontb As Font = New Font("Courier New", 10, FontStyle.Regular) 'text

		Dim sngLineHeightB As Single = fontb.GetHeight(e.Graphics)

		If mPageNumber = 0 Then
			If General1.PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False) = True Then
				sngPosY = 180
				mPageNumber = 1
				With mRect
					.X = e.MarginBounds.X
					.Y = 180
					.Width = e.MarginBounds.Width
					.Height = (e.MarginBounds.Height - (1 * .Y))
				End With
			Else
				e.HasMorePages = False
				Exit Sub
			End If
		Else
			General1.PrintCalcSheetContinuationHeaderNET(e, False)
			With mRect
				.X = e.MarginBounds.X
				.Y = 180
				.Width = e.MarginBounds.Width
				.Height = (e.MarginBounds.Height - (1 * .Y))
			End With
		End If

		mPageNumber = 1

		Dim j As Short
		Dim i As Short

		If mPageCount = 0 Then i = 0 : b = 0 Else i = b : sngPosY = 180

		' work through the array til we reach the end of the page 
		' we leave when we exceed the proportion of the page to print
		For j = i To (mFileArray.Length - 1)
			e.Graphics.DrawString(mFileArray(j), fontb, System.Drawing.Brushes.Black, mRect.X, sngPosY)

			sngPosY = sngPosY + sngLineHeightB

			' Stop when we get down to the bottom 90 percent of the page
			If sngPosY >= (0.9 * e.MarginBounds.Bottom) Then
				e.HasMorePages = True
				b = j + 1
				mPageCount = mPageCount + 1
				fo.Dispose() : fontb.Dispose()
				Exit Sub
			End If
		Next

		' switch off np if we have processed the last line of the array
		mPageNumber = 0
		mPageCount = 0
		fo.Dispose() : fontb.Dispose()
	End Sub

	Private Sub PrintFile_nu(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		Dim charsFitted As Integer = 0
		Dim linesFilled As Integer = 0
		Dim font As Font
		Dim MTopLeft As Rectangle

		If mPageNumber = 0 Then
			If General1.PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False) = True Then
				Dim startPosY As Single = 180
				mPageNumber = 1
				With MTopLeft
					.X = e.MarginBounds.Left
					.Y = 180
					.Width = e.MarginBounds.Width
					.Height = (e.MarginBounds.Height - (.Y))
				End With
			Else
				e.HasMorePages = False
				Exit Sub
			End If
		Else
			General1.PrintCalcSheetContinuationHeaderNET(e, False)
			With MTopLeft
				.X = e.MarginBounds.Left
				.Y = 180
				.Width = e.MarginBounds.Width
				.Height = (e.MarginBounds.Height - (.Y))
			End With
		End If

		font = MyBase.Font 'font used for text
		' charsFitted counts how much of the remaining text fits the rectangle. That part is
		' removed, and pages continue until the string is empty.
		e.Graphics.MeasureString(mFileString, font, MTopLeft.Size, StringFormat.GenericTypographic, charsFitted, linesFilled)

		e.Graphics.DrawString(mFileString, font, System.Drawing.Brushes.Black, MTopLeft, StringFormat.GenericTypographic)
		mFileString = mFileString.Substring(charsFitted)
		e.HasMorePages = (mFileString.Length > 0)

	End Sub

	Private Sub cmd_zoom_0_Click() Handles cmd_zoom_0.Click
		mScaleFactor = mScaleFactor * 1.05
		' Each step zooms in by 5% and shifts the origin by 1% of the box width, which is 6 pixels
		' at a width of 600.
		mOffsetX = mOffsetX - (0.01 * picCodeResults.Width)
		mOffsetY = mOffsetY + (0.01 * picCodeResults.Width)
		DrawCodeResults()
	End Sub

	''' <summary>
	''' While the button is held, the timer repeats the click on every tick. The Click event that
	''' follows the release adds one more step.
	''' </summary>
	Private Sub cmd_zoom_0_MouseDown() Handles cmd_zoom_0.MouseDown
		' zoom in
		Timer0.Enabled = True
	End Sub

	Private Sub cmd_zoom_0_MouseUp() Handles cmd_zoom_0.MouseUp
		Timer0.Enabled = False
	End Sub

	Private Sub Timer0_Tick() Handles Timer0.Tick
		cmd_zoom_0_Click()
	End Sub

	Private Sub cmd_zoom_1_Click() Handles cmd_zoom_1.Click
		' zoom out
		mScaleFactor = mScaleFactor * 0.95
		mOffsetX = mOffsetX + (0.01 * picCodeResults.Width)
		mOffsetY = mOffsetY - (0.01 * picCodeResults.Width)
		DrawCodeResults()
	End Sub

	Private Sub cmd_zoom_1_MouseDown() Handles cmd_zoom_1.MouseDown
		' zoom out
		Timer1.Enabled = True
	End Sub

	Private Sub cmd_zoom_1_MouseUp() Handles cmd_zoom_1.MouseUp
		Timer1.Enabled = False
	End Sub

	Private Sub Timer1_Tick() Handles Timer1.Tick
		cmd_zoom_1_Click()
	End Sub

	Private Sub cmd_zoom_2_Click() Handles cmd_zoom_2.Click
		' move to left
		mOffsetX = mOffsetX - (0.03 * picCodeResults.Width)
		DrawCodeResults()
	End Sub

	Private Sub cmd_zoom_2_MouseDown() Handles cmd_zoom_2.MouseDown
		Timer2.Enabled = True
	End Sub

	Private Sub cmd_zoom_2_MouseUp() Handles cmd_zoom_2.MouseUp
		Timer2.Enabled = False
	End Sub

	Private Sub Timer2_Tick() Handles Timer2.Tick
		cmd_zoom_2_Click()
	End Sub

	Private Sub cmd_zoom_3_Click() Handles cmd_zoom_3.Click
		'move to right
		mOffsetX = mOffsetX + (0.03 * picCodeResults.Width)
		DrawCodeResults()
	End Sub

	Private Sub cmd_zoom_3_MouseDown() Handles cmd_zoom_3.MouseDown
		Timer3.Enabled = True
	End Sub

	Private Sub cmd_zoom_3_MouseUp() Handles cmd_zoom_3.MouseUp
		Timer3.Enabled = False
	End Sub

	Private Sub Timer3_Tick() Handles Timer3.Tick
		cmd_zoom_3_Click()
	End Sub

	Private Sub cmd_zoom_4_Click() Handles cmd_zoom_4.Click
		' move down
		mOffsetY = mOffsetY - (0.03 * picCodeResults.Width)
		DrawCodeResults()
	End Sub

	Private Sub cmd_zoom_4_MouseDown() Handles cmd_zoom_4.MouseDown
		Timer4.Enabled = True
	End Sub

	Private Sub cmd_zoom_4_MouseUp() Handles cmd_zoom_4.MouseUp
		Timer4.Enabled = False
	End Sub

	Private Sub Timer4_Tick() Handles Timer4.Tick
		cmd_zoom_4_Click()
	End Sub

	Private Sub cmd_zoom_5_Click() Handles cmd_zoom_5.Click
		'zoom up
		mOffsetY = mOffsetY + (0.03 * picCodeResults.Width)
		DrawCodeResults()
	End Sub

	Private Sub cmd_zoom_5_MouseDown() Handles cmd_zoom_5.MouseDown
		Timer5.Enabled = True
	End Sub

	Private Sub cmd_zoom_5_MouseUp() Handles cmd_zoom_5.MouseUp
		Timer5.Enabled = False
	End Sub

	Private Sub Timer5_Tick() Handles Timer5.Tick
		cmd_zoom_5_Click()
	End Sub

	''' <summary>
	''' Recomputes the scale and offsets from the box width with a factor of 0.15, discarding any
	''' zoom and pan.
	''' </summary>
	Private Sub cmd_zoom_6_Click() Handles cmd_zoom_6.Click
		'Reset zoom to default
		'Centre the plot in the picture box
		GetFramePlottingScale(picCodeResults.Width, 0.15, mScaleFactor, mOffsetX, mOffsetY)

		DrawCodeResults()
	End Sub

	''' <summary>
	''' CheckedChanged fires for both the button being cleared and the one being set, so switching
	''' options redraws twice.
	''' </summary>
	Private Sub optPlotVal_0_CheckedChanged() Handles optPlotVal_0.CheckedChanged

		DrawCodeResults()
	End Sub

	Private Sub optPlotVal_1_CheckedChanged() Handles optPlotVal_1.CheckedChanged

		DrawCodeResults()
	End Sub

	Private Sub optPlotVal_2_CheckedChanged() Handles optPlotVal_2.CheckedChanged

		DrawCodeResults()
	End Sub

	Private Sub optPlotVal_3_CheckedChanged() Handles optPlotVal_3.CheckedChanged

		DrawCodeResults()
	End Sub

	Private Sub optPlotVal_4_CheckedChanged() Handles optPlotVal_4.CheckedChanged

		DrawCodeResults()
	End Sub

	Private Sub txtUFrange_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUFrange_0.TextChanged
		txtUFrange_TextChanged(0)
	End Sub

	Private Sub txtUFrange_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUFrange_1.TextChanged
		txtUFrange_TextChanged(1)
	End Sub

	Private Sub txtUFrange_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUFrange_2.TextChanged
		txtUFrange_TextChanged(2)
	End Sub

	Private Sub chkDisplayLoads_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDisplayLoads.CheckStateChanged
		DrawCodeResults()
	End Sub
	Private Sub chkDisplaySupports_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDisplaySupports.CheckStateChanged
		DrawCodeResults()
	End Sub

	Private Sub mnuSummaryPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSummaryPrint.Click
		mIsPrintPreview = False
		mFileToRead = frmCodeCheckIn.ResultsSummary
		PrintOutput()
	End Sub

	Private Sub mnuSummaryPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSummaryPrintPreview.Click
		mIsPrintPreview = True
		mFileToRead = frmCodeCheckIn.ResultsSummary
		PrintOutput()
	End Sub

	Private Sub mnuFullPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullPrint.Click
		mIsPrintPreview = False
		mFileToRead = frmCodeCheckIn.ResultsFull
		PrintOutput()
	End Sub

	Private Sub mnuFullPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullPrintPreview.Click
		mIsPrintPreview = True
		mFileToRead = frmCodeCheckIn.ResultsFull
		PrintOutput()
	End Sub

	Private Sub picCodeResults_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCodeResults.MouseUp
		If e.Button = Windows.Forms.MouseButtons.Right Then
			' The context menu is opened by hand at the click point, in picture-box coordinates.
			Me.ContextMenuStrip1.Show(picCodeResults, New Point(e.X, e.Y))
		End If
	End Sub
	Private Sub mnuCopyPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyPlot.Click
		Clipboard.SetImage(picCodeResults.Image)
	End Sub
	Private Sub mnuStructurePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStructurePrint.Click
		mIsPrintPreview = False
		PrintPlot()
	End Sub

	Private Sub mnuStructurePrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStructurePrintPreview.Click
		mIsPrintPreview = True
		PrintPlot()
	End Sub

	Private Sub mnuCurrentViewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurrentViewPrint.Click
		mIsPrintPreview = False
		' The flag stays set only while PrintPlot runs. Print and the modal preview both render
		' their pages before returning, so the flag has been seen by Print_PlotIR by the time it
		' is cleared.
		mPrintImage = True
		PrintPlot()
		mPrintImage = False

	End Sub

	Private Sub mnuCurrentViewPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurrentViewPrintPreview.Click
		mIsPrintPreview = True
		mPrintImage = True
		PrintPlot()
		mPrintImage = False
	End Sub

	''' <summary>
	''' Lets other forms redraw the plot with the current zoom, options and thresholds.
	''' </summary>
	Public Sub DrawCodeResults()
		Dim oldImage As Image = Me.picCodeResults.Image
		Me.picCodeResults.Image = DrawCodeResultsBMP(picCodeResults.Width, picCodeResults.Height)
		If oldImage IsNot Nothing Then oldImage.Dispose()
	End Sub
End Class
