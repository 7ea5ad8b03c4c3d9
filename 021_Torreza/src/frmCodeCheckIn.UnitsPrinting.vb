Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports System.Drawing.SystemColors
Imports System.Drawing.Printing
Partial Friend Class frmCodeCheckIn
	Inherits System.Windows.Forms.Form
	'This form is purely to display the files that are written after a code check
	'These files are written to the torreza application directory
	'
	'the user selects the 'summary' or the 'full' or can log out a notepad instance

	'=**=**=**=**=**=**=**=**=**=****=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**
	'module variables used to centralize code use

	'=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**

	'=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**=**
	'module variables for form only

	'***************************************************************************

	Private Sub ConvertParameterUnits(ByRef i As Integer)
		'converts the default member parameters to the SI member units
		Dim lCount As Integer

		Dim tSect As cSectionProperties

		tSect = gcolMembers.Item(i).Section
		With tSect
			If optLunits_0.Checked Then
				' The Units check stops a section that is already in mm from being converted twice
				' when this runs again for the same member.
				If .Units <> "mm" Then
					.ConvertUnits("m_mm")
					.Units = "mm"
				End If
			End If
		End With

		lCount = 1
		' Member lengths are held in metres and the "units" copies are scaled for the check, so
		' with metric units Lb = 3.5 gives Lb_units = 3500. Lb, Lx and Ly themselves stay
		' unchanged, so calling this again does not compound the scaling.
		If optLunits_0.Checked Then lCount = 1000
		gcolMembers.Item(i).Lb_units = gcolMembers.Item(i).Lb * lCount
		gcolMembers.Item(i).Lx_units = gcolMembers.Item(i).Lx * lCount
		gcolMembers.Item(i).Ly_units = gcolMembers.Item(i).Ly * lCount

		'distributed member parameters
		If Not gcolMembers.Item(i).Fy > 0 Then gcolMembers.Item(i).Fy = Val(txtDefFy.Text)

		If Not gcolMembers.Item(i).Cb > 0 Then gcolMembers.Item(i).Cb = Val(txtDefCm_0.Text)

		' These case strings must match those assigned to mCodeToUse in
		' lstCodeToUse_SelectedIndexChanged, or no code-specific defaults are filled.
		Select Case mCodeToUse
			Case "APIWSD", "APILRFD"
				If Not gcolMembers.Item(i).Cmx > 0 Then gcolMembers.Item(i).Cmx = Val(txtDefCm_1.Text)
				If Not gcolMembers.Item(i).Cmy > 0 Then gcolMembers.Item(i).Cmy = Val(txtDefCm_2.Text)
			Case "BS5950"
				' For BS5950, mLT takes the same default box as Cb, so both get the txtDefCm_0
				' value.
				If Not gcolMembers.Item(i).mLT5950 > 0 Then gcolMembers.Item(i).mLT5950 = Val(txtDefCm_0.Text)
				If Not gcolMembers.Item(i).mx5950 > 0 Then gcolMembers.Item(i).mx5950 = Val(txtDefCm_1.Text)
				If Not gcolMembers.Item(i).my5950 > 0 Then gcolMembers.Item(i).my5950 = Val(txtDefCm_2.Text)
				If Not gcolMembers.Item(i).myx5950 > 0 Then gcolMembers.Item(i).myx5950 = Val(txtDefCm_3.Text)
			Case "BSEN1993"
				If Not gcolMembers.Item(i).Cmy > 0 Then gcolMembers.Item(i).Cmy = Val(txtDefCm_1.Text)
				If Not gcolMembers.Item(i).cMz > 0 Then gcolMembers.Item(i).cMz = Val(txtDefCm_2.Text)
				If Not gcolMembers.Item(i).EC3_C1 > 0 Then gcolMembers.Item(i).EC3_C1 = Val(txtDefCm_3.Text)
				' kLTB is always forced to 1 for BSEN1993, even if the member already had a value.
				gcolMembers.Item(i).EC3_kLTB = 1
		End Select
		' This is overwritten on every member for every code, using the value last typed in
		' txt_asf.
		gcolMembers.Item(i).AllowableStressFactor = mAllowSF

	End Sub

	Private Sub DisplayAboutMessage()
		'displayes a text message to the user to provide information regarding the codes used for
		'the code checks
		'+++
		Dim s1, s2, s3 As String

		' Chr(10) is the line break within the message box text.
		s2 = Chr(9)
		s3 = Chr(10)
		s1 = "Codes used are:" & s3 & s3
		s1 = s1 & " (WSD) AISC June 1989/API RP 2A, 20th" & s3
		s1 = s1 & " validated : J. Smith" & s3
		s1 = s1 & " date      : 24 Sept 1996" & s3 & s3
		s1 = s1 & " (LRFD) AISC Dec 1989/API RP 2A July 1993" & s3
		s1 = s1 & " validated : Only the API (tubulars) part." & s3
		s1 = s1 & " date      : " & s3 & s3
		s1 = s1 & " BS 5950 Part 1 : 1990" & s3
		s1 = s1 & " validated : K. Brown" & s3
		s1 = s1 & " date      : 14 May 1997" & s3 & s3
		MsgBox(s1, 0, "Code checks")

	End Sub

	Private Sub lstCodeToUse_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstCodeToUse.SelectedIndexChanged

		'if the list is being initialise just exit
		'+++
		If IsInitializing Then Exit Sub

		With Me
			'hide cm4 and cm5
			'++++++++++++
			.txtDefCm_3.Visible = False 'members
			.lblGen_9.Visible = False 'label

			.txtDefCm_4.Visible = False 'members
			.lblGen_0.Visible = False 'label

			'Reset plate labels if necessary
			'++++++++++++++++++++++++++++++
			With .grdParameters
				.Columns(3).Name = " Lb"
				.Columns(4).Name = "Lx col"
				.Columns(5).Name = "Ly col"
			End With

			' The list order fixes the code. 0 = API WSD, 1 = API LRFD, 2 = BS5950, 3 = BSEN1993.
			Select Case .lstCodeToUse.SelectedIndex
				Case 0
					' Only the WSD code uses the allowable stress factor, so its box is shown for
					' case 0 alone.
					.Label2.Visible = True
					.txt_asf.Visible = True
					.txtDefCm_0.Text = "1.0" : .txtDefCm_1.Text = "0.85" : .txtDefCm_2.Text = "0.85"
					.lblGen_4.Text = "Cb" : .lblGen_5.Text = "Cmx" : .lblGen_6.Text = "Cmy"
					mCodeToUse = "APIWSD"
				Case 1
					.Label2.Visible = False
					.txt_asf.Visible = False
					.txtDefCm_0.Text = "1.0" : .txtDefCm_1.Text = "0.85" : .txtDefCm_2.Text = "0.85"
					.lblGen_4.Text = "Cb" : .lblGen_5.Text = "Cmx" : .lblGen_6.Text = "Cmy"
					mCodeToUse = "APILRFD"
				Case 2
					.Label2.Visible = False
					.txt_asf.Visible = False
					.txtDefCm_0.Text = "1.0" : .txtDefCm_1.Text = "1.0"
					.txtDefCm_2.Text = "1.0" : .txtDefCm_3.Text = "1.0"
					.lblGen_4.Text = "mLT" : .lblGen_5.Text = "mx" : .lblGen_6.Text = "my"

					.txtDefCm_3.Visible = True     'members
					.lblGen_9.Visible = True       'label
					.lblGen_9.Text = "myx"
					mCodeToUse = "BS5950"

				Case 3
					'set plate name labels appropriately
					'++++++++++++++++++++++++++++++++++
					With .grdParameters
						.Columns(3).Name = "Lcr.LTB"
						.Columns(4).Name = "Lcr.y"
						.Columns(5).Name = "Lcr.z"
					End With

					.Label2.Visible = False
					.txt_asf.Visible = False
					.txtDefCm_0.Text = "1.0" : .txtDefCm_1.Text = "0.9" : .txtDefCm_2.Text = "0.9"
					.txtDefCm_3.Text = "1.0" : .txtDefCm_4.Text = "1.0"
					.lblGen_4.Text = "CmLT" : .lblGen_5.Text = "Cmy" : .lblGen_6.Text = "Cmz"

					.txtDefCm_3.Visible = True     'members
					.lblGen_9.Visible = True       'label
					.lblGen_9.Text = "C1"
					mCodeToUse = "BSEN1993"

			End Select

			' Refresh after the labels and mCodeToUse are set, so the grid reflects the new code.
			RefreshParametersGrid()
		End With

	End Sub

	Public Sub mnuFile_Click(ByVal Index As Short)


		dlgSave.FileName = "*.*" : dlgSave.Filter = "All files (*.*)|*.*"


		Select Case Index
			Case 0 : General1.GetNotePad()
			Case 1
				'create a save file name
				'****+++*******+++**************+++********************+++******
				'*** write out the structure file to the save Structure in 'cm' units ***

				If gs_StructureFile <> "" Then dlgSave.FileName = gs_StructureFile
				dlgSave.Title = "Save structure data"
				dlgSave.ShowDialog()

				'****+++*******+++**************+++********************+++******

				gs_StructureFile = dlgSave.FileName
				Save_2D_file(dlgSave.FileName)

		End Select

		Cursor.Current = Cursors.Default

		'make sure the default directory is correctly set
		'+++++++++++++++++++++++++++++++++++++++++++++++
		ChDir(gs_HomeDirectory)

	End Sub
	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		Me.Close()
	End Sub

	Public Sub PrintCodeCheckResultsFile(ByRef Index As Short)
		'this sub will write the new code results here especialy for Windows RTF format
		'******************************************************************************

		'print the current structure
		'***************************
		Dim lFile As String = ""
		Select Case Index
			Case 0 : lFile = gs_SaveDir & mCodeCheckSumm1
			Case 1 : lFile = gs_SaveDir & mCodeCheckFull
		End Select
		mFileToRead = lFile

	End Sub
	Public Sub ViewCodeCheckResultsFile_nu(ByRef Index As Short)

		'the not used sub was found not to preserve the density of formated text in RTF format
		'*************************************************************************************

		Dim lFile As String = ""
		' Index 0 selects the summary file and 1 the full file. Any other index leaves the file
		' name empty.
		Select Case Index
			Case 0 : lFile = gs_SaveDir & mCodeCheckSumm1
			Case 1 : lFile = gs_SaveDir & mCodeCheckFull
		End Select

		'open the form and fill with contents of the text file.
		'*************************************************
		With frmViewResults_rchtxt
			.FileToOpen = lFile
			.ShowDialog()
		End With

	End Sub
	Public Sub mnuViewStructure_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewStructure.Click
		frmPicFrame.Show()
		frmPicFrame.fraLoads.Enabled = True
		frmPicFrame.BringToFront()

	End Sub
	Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
		'This procedure prints the sound structure data in selected format
		'++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


		'Initialise the page number printed
		'++++++++++++++++++++++++++++++++++
		mPageNumber = 0
		mPageCount = 0

		mFileArray = IO.File.ReadAllLines(mFileToRead)
		Dim PrintDocument1 As New PrintDocument
		' StandardPrintController prints without the page-progress status window.
		PrintDocument1.PrintController = New StandardPrintController
		If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
			PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName

			' Margins are in hundredths of an inch. OriginAtMargins puts the drawing origin at the
			' top-left margin corner.
			PrintDocument1.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
			PrintDocument1.OriginAtMargins = True

			' The full results file prints portrait and any other file prints landscape. InStr
			' here is case-sensitive.
			If InStr(mFileToRead, "codefull") > 0 Then
				PrintDocument1.DefaultPageSettings.Landscape = False
			Else
				PrintDocument1.DefaultPageSettings.Landscape = True

			End If
		Else
			' A cancelled printer dialog ends the job before any handler is attached.
			PrintDocument1 = Nothing
			Exit Sub
		End If

		AddHandler PrintDocument1.PrintPage, AddressOf PrintFile
		If IsPrintPreview Then
			PrintPreviewDialog1.Document = PrintDocument1
			PrintPreviewDialog1.UseAntiAlias = True
			PrintPreviewDialog1.WindowState = FormWindowState.Maximized
			PrintPreviewDialog1.ShowDialog()
		Else
			PrintDocument1.Print()
		End If
		' The handler is detached once Print or the modal preview returns.
		RemoveHandler PrintDocument1.PrintPage, AddressOf PrintFile


	End Sub

	Private Sub PrintFile(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		Dim nextLine As String
		Dim topMargin As Single
		Dim leftMargin As Double
		Dim lineHeight As Single
		Dim printFont As Font = New Drawing.Font("Courier New", 8, FontStyle.Regular)
		Dim fontForHeightCalculation As Font = New Drawing.Font("Courier New", 10, FontStyle.Regular)
		' Line spacing comes from the 10 pt font, which is also the font the lines are drawn in.
		lineHeight = fontForHeightCalculation.GetHeight(e.Graphics)
		Dim i, j As Short
		' Static, so the next line to print survives from one PrintPage call to the next.
		Static lNextLine As Short

		leftMargin = e.MarginBounds.X

		'draw the header
		'+++++++++++++++
		If mPageNumber = 0 Then
			If PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False) Then

				topMargin = 180
				mPageNumber = 1
			Else
				' If the first-page header cannot be printed, the job ends with no pages.
				printFont.Dispose() : fontForHeightCalculation.Dispose()
				e.HasMorePages = False : Exit Sub
			End If
		Else
			PrintCalcSheetContinuationHeaderNET(e, False)
		End If
		mPageNumber = 1
		If mPageCount = 0 Then
			j = 0
			lNextLine = 0
		Else
			j = lNextLine
			topMargin = 180
		End If

		For i = j To mFileArray.Length - 1
			e.Graphics.DrawString(mFileArray(i), fontForHeightCalculation, Brushes.Black, leftMargin, topMargin)
			topMargin = topMargin + lineHeight
			' A page breaks at 90% of the bottom margin position. The line after the last one
			' drawn is kept for the next page.
			If topMargin >= 0.9 * e.MarginBounds.Bottom Then
				e.HasMorePages = True
				lNextLine = i + 1

				mPageCount = mPageCount + 1 'print these frames
				printFont.Dispose() : fontForHeightCalculation.Dispose()
				Exit Sub
			End If
		Next
		' Reset so the next job starts with the full first-page header at the first line.
		mPageNumber = 0
		mPageCount = 0
		printFont.Dispose() : fontForHeightCalculation.Dispose()

	End Sub

	Private Sub PrintFile_nu(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		' this procedure will not preserve the number of spaces required
		' for the formating of the file, so will be printed very sloppy and cramped.
		' only the RTF formated files will preserve the integrity of the printed output.
		'*************

		Dim printFont As Font = New Drawing.Font("Courier New", 8, FontStyle.Regular)
		Dim yPos As Single

		Dim nextLine As String
		Dim textHeight As Integer = 0
		Dim lineCount As Integer = 0
		Dim textRect As Rectangle

		'Print the header
		'+++++++++++++++
		If mPageNumber = 0 Then
			If General1.PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False) Then
				yPos = 180
				mPageNumber = 1
				textRect.X = e.MarginBounds.Left : textRect.Y = 180
				textRect.Width = e.MarginBounds.Width : textRect.Height = e.MarginBounds.Height - 1 * textRect.Y
			Else
				e.HasMorePages = False
				Exit Sub
			End If
		Else
			General1.PrintCalcSheetContinuationHeaderNET(e, False)
			textRect.X = e.MarginBounds.Left : textRect.Y = 180
			textRect.Width = e.MarginBounds.Width : textRect.Height = e.MarginBounds.Height - 1 * textRect.Y
		End If

		'Read in the file to a string variable then print
		'************************************************


		Dim oText As String
		Dim tr As IO.StreamReader = New IO.StreamReader(mFileToRead)

		oText = tr.ReadLine
		'Read a line from the file
		e.Graphics.DrawString(oText, printFont, Brushes.Black, textRect, StringFormat.GenericTypographic)
		Do Until nextLine Is Nothing
			nextLine = tr.ReadLine
			'Read again a line from the file
			e.Graphics.DrawString(nextLine, printFont, Brushes.Black, textRect, StringFormat.GenericTypographic)
		Loop

	End Sub

	Private Sub SetUpParametersGrid()
		'sets up the default parameters grid according to the current units
		'++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

		With grdParameters
			' Columns 3 to 5 are renamed by index when the code changes, so this column order must
			' be kept.
			.ColumnCount = 10
			.RowHeadersVisible = False

			.Columns(0).Name = "Member"
			.Columns(1).Name = "Description"
			.Columns(2).Name = "Fy (MPa)"
			.Columns(3).Name = "  Lb"
			.Columns(4).Name = "Lx col"
			.Columns(5).Name = "Ly col"
			.Columns(6).Name = "Cb"
			.Columns(7).Name = "Cmx"
			.Columns(8).Name = "Cmy"

			.Columns(0).Width = 55
			.Columns(1).Width = 150
			.Columns(2).Width = 55
			.Columns(3).Width = 55
			.Columns(4).Width = 55
			.Columns(5).Width = 55
			.Columns(6).Width = 55
			.Columns(7).Width = 55
			.Columns(8).Width = 55
			.Columns(9).Width = 55

			' Member number and description are identifiers and cannot be edited.
			.Columns(0).ReadOnly = True
			.Columns(1).ReadOnly = True

			.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			Dim dgGridStyle As New DataGridViewCellStyle
			dgGridStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.ColumnHeadersDefaultCellStyle = dgGridStyle


			.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
			.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable


		End With
	End Sub
	Private Sub txt_asf_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_asf.TextChanged
		'this textbox is used to change the allowable stress factor from 1.0 to 1.33

		If IsInitializing Then Exit Sub
		' Val returns 0 for non-numeric text, and that 0 is then written to every member by
		' ConvertParameterUnits.
		mAllowSF = Val(txt_asf.Text)

	End Sub
End Class
