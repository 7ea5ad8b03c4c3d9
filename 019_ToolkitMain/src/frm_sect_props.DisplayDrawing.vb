' Form logic for browsing tables of standard steel sections and showing their computed properties.
' Choosing a family in Combo_sect reads that family's data file through modSectionPropertiesData
' and fills lst_sections. Choosing a list entry builds a fresh cSectionProperties into the shared
' field mS, clears the display, writes formatted results and summary dimensions, and redraws the
' section bitmap in pic_draw. The load handler holds mLoadingForm True while it fills the combo,
' so the change handler ignores those additions until the default family is set.
Option Strict Off
Option Explicit On

Imports General1

Partial Public Class frm_sect_props
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

	'-----------------------------------------------------------
	'v1.0.2 30Oct24 In all cases, check number of decimal places and
	' reduce to Single if possible to clean up the display
	' Also results display window: add a border and copy button
	' which puts the output text onto the Windows clipboard

	'V1.0.1 28May24. Adding Ixx and Iyy to the section properties
	'for the Bxx an Byy section shapes

	'V1.0.0 12 Jan 23

	'----------------------------------------------------------

	Private Sub clear_display()
		' Does nothing while IsInitializing is set, so it can be called from event handlers that
		' fire during form construction. Visibility of lbl_result_13 is not reset here;
		' Display_results decides it.
		If IsInitializing Then Return

		txt_input_0.Text = ""
		txt_input_0.Visible = False
		txt_input_1.Text = ""
		txt_input_1.Visible = False
		txt_input_2.Text = ""
		txt_input_2.Visible = False
		txt_input_3.Text = ""
		txt_input_3.Visible = False
		txt_input_4.Text = ""
		txt_input_4.Visible = False
		txt_input_5.Text = ""
		txt_input_5.Visible = False
		txt_input_6.Text = ""
		txt_input_6.Visible = False
		txt_input_7.Text = ""
		txt_input_7.Visible = False

		txtSectionDesc.Text = ""
		lbl_error.BackColor = System.Drawing.SystemColors.Control
		lbl_error.Text = ""

		lbl_img_0.BackColor = System.Drawing.SystemColors.Control
		lbl_img_0.Visible = False

		lbl_img_1.BackColor = System.Drawing.SystemColors.Control
		lbl_img_1.Visible = False

		lbl_img_2.BackColor = System.Drawing.SystemColors.Control
		lbl_img_2.Visible = False

		lbl_img_3.BackColor = System.Drawing.SystemColors.Control
		lbl_img_3.Visible = False

		lbl_img_4.BackColor = System.Drawing.SystemColors.Control
		lbl_img_4.Visible = False

		lbl_result_0.Text = ""
		lbl_result_1.Text = ""
		lbl_result_2.Text = ""
		lbl_result_3.Text = ""
		lbl_result_4.Text = ""
		lbl_result_5.Text = ""
		lbl_result_6.Text = ""
		lbl_result_7.Text = ""
		lbl_result_8.Text = ""
		lbl_result_9.Text = ""
		lbl_result_10.Text = ""
		lbl_result_11.Text = ""
		lbl_result_12.Text = ""
		lbl_result_13.Text = ""
		lbl_result_14.Text = ""

		lbl_sect_dat_0.Text = ""
		lbl_sect_dat_1.Text = ""
		lbl_sect_dat_2.Text = ""
		lbl_sect_dat_3.Text = ""
		lbl_sect_dat_4.Text = ""
		lbl_sect_dat_5.Text = ""

	End Sub

	''' <summary>
	''' Closes only this form, while mnu_exit_Click goes through the menu's exit routine.
	''' </summary>
	Private Sub cmd_return_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_return.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Runs again each time the family changes, reloading the file and list from scratch;
	''' mLoadingForm suppresses it while the load handler is adding items.
	''' </summary>
	Private Sub combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
		If IsInitializing Then Return
		If mLoadingForm Then Exit Sub

		Dim dataPath As String = ""

		'this Case block is for the Section Property sub
		Select Case Combo_sect.Text
			Case "British"
				dataPath = "Sect_UK.dat"
			Case "European"
				dataPath = "Sect_EU.dat"
			Case "American"
				dataPath = "Sect_US.dat"
			Case "Australian"
				dataPath = "Sect_NZ.dat"
			Case "Tubular"
				dataPath = "Sect_nor.dat"
		End Select

		'Read the data in the file
		Dim result As Boolean
		' When result comes back True the handler returns here, so lst_sections keeps whatever it
		' held before.
		modSectionPropertiesData.Read_Input_File(dataPath, CMDialog1Open, result)
		If result = True Then Exit Sub

		'Load the section names into the listbox
		Call modSectionPropertiesData.LoadSectionsListbox(lst_sections)
	End Sub

	'Display the results on screen
	Private Sub Display_results()

		' Every value is read from mS, so CalculateSectionProps must already have filled it;
		' DisplayResultsAsText runs last, after all labels are set.
		With mS
			Call DisplayFormat(.Area, lbl_result_0)
			Call DisplayFormat(.Ixx, lbl_result_1)
			Call DisplayFormat(.Iyy, lbl_result_2)
			Call DisplayFormat(.Zxxt, lbl_result_3)
			Call DisplayFormat(.Zxxb, lbl_result_4)
			Call DisplayFormat(.Zyyl, lbl_result_5)
			Call DisplayFormat(.Zyyr, lbl_result_6)
			Call DisplayFormat(.Sxx, lbl_result_7)
			Call DisplayFormat(.Syy, lbl_result_8)
			Call DisplayFormat(.rxx, lbl_result_9)
			Call DisplayFormat(.ryy, lbl_result_10)

			' Centroid offsets always use three decimals with no range switch, unlike the other
			' results.
			lbl_result_11.Text = Format(.xbar, "0.000")
			lbl_result_12.Text = Format(.ybar, "0.000")

			' The warping constant label is hidden for "[]" and "O" shapes. Otherwise values above
			' 1E15 or below 1000 print through Single conversion, and mid-range values use grouped
			' one-decimal format.
			If .Shape = "[]" Or .Shape = "O" Then
				lbl_result_13.Visible = False
				lbl_result_13.Visible = False
			Else
				lbl_result_13.Visible = True
				lbl_result_13.Visible = True
				If .Iwarping > 1000000000000000.0# Or .Iwarping < 1000.0# Then
					lbl_result_13.Text = CStr(CSng(.Iwarping))
				Else
					lbl_result_13.Text = Format(.Iwarping, "#,0.0")
				End If
			End If
			Call DisplayFormat(.Jtorsion, lbl_result_14)
		End With

		DisplayResultsAsText()

	End Sub
	''' <summary>
	''' Values above 1E12 or below 10, negatives included, are shown as the Single's default string,
	''' e.g. 5.5 gives "5.5". Values in between use "#,0.0", e.g. 12345.678 gives "12,345.7". This
	''' keeps small values from collapsing to "0.0" and very large ones from filling the label.
	''' </summary>
	Private Sub DisplayFormat(ByRef dat As Double, ByRef lbl As System.Windows.Forms.Label)

		If dat > 1000000000000.0# Or dat < 10.0# Then
			lbl.Text = CStr(CSng(dat))
		Else
			lbl.Text = Format(dat, "#,0.0")
		End If
	End Sub

	'draw the section
	' NOTES on creating this routine were taken from SectionStats.sp.vb
	'BUT note that many features (such as the BMP cache, and the arrays of drawing details) have been lost
	'and everytime this routine is called the image is re-created from scratch. This saves memory
	' but could be an issue is speed of drawing.
	'------------------------------------------------------------------------------------
	Private Function DrawSectionBMP(ByVal printaxes As Boolean, ByVal wid As Integer, ByVal hgt As Integer) As System.Drawing.Bitmap

		' Dimensions are copied into Singles because GDI+ drawing calls take Single coordinates. A
		' new bitmap is built on every call, and the caller owns and disposes it.
		Dim D As Single = mS.Depth
		Dim Bf1 As Single = mS.Bflange1
		Dim Tf1 As Single = mS.Tflange1
		Dim Bf2 As Single = mS.Bflange2
		Dim Tf2 As Single = mS.Tflange2
		Dim tw As Single = mS.tweb

		Dim DScale As Single
		Dim ZScale As Single
		Dim SW As Single
		Dim DD As Single
		Dim TTf1 As Single
		Dim BBf1 As Single
		Dim TTf2 As Single
		Dim BBf2 As Single
		Dim xbar As Single
		Dim ybar As Single
		Dim Pen1 As System.Drawing.Pen
		Dim Pen2 As System.Drawing.Pen
		Dim Pen3 As System.Drawing.Pen
		Dim LabelFont As System.Drawing.Font
		Dim LabelBrush As System.Drawing.SolidBrush
		Dim x_scale As Single

		'----------------------------------------------------------------------
		Dim BMP As New System.Drawing.Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
		' Premultiplied ARGB is a fast pixel format for GDI+ drawing. The white clear gives the
		' background that the tube bore is later filled with.
		Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(BMP)
		g.Clear(Color.White)

		g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
		g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
		g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

		Dim drawSize As New Drawing.SizeF(wid, hgt)

		'------------------------------------------------------------

		On Error GoTo ErrorHandler
		' Any error raised from here on jumps to ErrorHandler, which shows a message box; the
		' function then ends without a Return and yields Nothing.
		Dim pic_width As Long = wid
		Dim pic_Height As Long = hgt
		'
		'Centre of picture box
		'
		Dim PBxc As Single = 0
		Dim PByc As Single = 0
		'
		'Set up the lines
		'
		Pen1 = New System.Drawing.Pen(Drawing.Color.Black, 2)
		Pen1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Pen1.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
		' A pen width of zero draws the thinnest line GDI+ allows, whatever the scale.
		Pen2 = New System.Drawing.Pen(Drawing.Color.Black, System.Convert.ToInt16(0))
		Pen3 = New System.Drawing.Pen(Drawing.Color.Black, 1)
		LabelFont = New System.Drawing.Font("Arial", 10, Drawing.FontStyle.Regular)
		LabelBrush = New System.Drawing.SolidBrush(Drawing.Color.Red)
		'END: Set up the diagram area to draw in
		'---------------------------------------------------------
		Dim SectOutlineBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Green)
		Dim SectFillBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
		Dim AxisBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Red)
		Dim BGBrush As New System.Drawing.SolidBrush(System.Drawing.Color.White)
		'---------------------------------------------------------
		'
		'factor on drawing area
		'
		x_scale = (0.7)

		' Moves the origin to the bitmap centre, so all section geometry below is placed
		' symmetrically about (0,0).
		g.TranslateTransform(CSng(pic_width / 2), CSng(pic_Height / 2))

		' SW is the pixels-per-unit scale, the smaller of the depth fit and the width fit, each
		' using 70% of the area. Example: 300x400 bitmap, D=200, widest plate 100 gives
		' DScale=0.7*400/200=1.4 and ZScale=0.7*300/100=2.1, so SW=1.4 and the section is drawn
		' 280 px tall and 140 px wide. For any shape outside these cases SW stays 0.
		Select Case mS.Shape
			Case "I", "[", "[]"
				DScale = x_scale * pic_Height / D
				Dim MaxF As Single
				If (Bf1 >= Bf2) Then
					MaxF = Bf1
				Else
					MaxF = Bf2
				End If
				If (tw >= MaxF) Then
					MaxF = tw
				End If
				If MaxF > 0 Then
					ZScale = x_scale * pic_width / MaxF
					If (DScale < ZScale) Then
						SW = DScale
					Else
						SW = ZScale
					End If
				Else
					SW = DScale
				End If

			Case "O"
				SW = x_scale * pic_width / D
		End Select

		'dimensions in mm
		DD = SW * D
		' Every dimension, tw included, is overwritten with its scaled pixel size; later code
		' relies on these being pixels, not section units.
		BBf1 = SW * Bf1
		TTf1 = SW * Tf1
		BBf2 = SW * Bf2
		TTf2 = SW * Tf2
		tw = SW * tw
		xbar = SW * mS.xbar
		ybar = SW * mS.ybar

		'------------------------------------------------
		Select Case mS.Shape
			' An "I" centres its web on x=0, while a "[" places its web flush with the left edge
			' of the Bf1 plate.
			Case "I", "["
				If mS.Shape = "I" Then
					g.DrawRectangle(Pen2, PBxc - tw / 2, PByc - DD / 2, tw, DD)
					g.FillRectangle(SectFillBrush, PBxc - tw / 2, PByc - DD / 2, tw, DD)
				Else
					'
					'Web outline
					'
					g.DrawRectangle(Pen2, PBxc - BBf1 / 2, PByc - DD / 2, tw, DD)
					g.FillRectangle(SectFillBrush, PBxc - BBf1 / 2, PByc - DD / 2, tw, DD)
				End If

				'
				'Bottom flange
				'
				g.DrawRectangle(Pen2, PBxc - BBf1 / 2, PByc - DD / 2, BBf1, TTf1)
				' The Bf1/Tf1 plate is placed from y=-DD/2, which appears at the upper edge on
				' screen because GDI+ y increases downward; the Bf2/Tf2 plate ends at +DD/2.
				g.FillRectangle(SectFillBrush, PBxc - BBf1 / 2, PByc - DD / 2, BBf1, TTf1)
				'
				'Top flange
				'
				g.DrawRectangle(Pen2, PBxc - BBf2 / 2, PByc + DD / 2 - TTf2, BBf2, TTf2)
				g.FillRectangle(SectFillBrush, PBxc - BBf2 / 2, PByc + DD / 2 - TTf2, BBf2, TTf2)

			' A "[]" gets two webs at both ends of the Bf1 width, and both horizontal plates use
			' Bf1 and Tf1.
			Case "[]"
				'
				'Web outline
				'
				g.DrawRectangle(Pen2, PBxc - BBf1 / 2, PByc - DD / 2, tw, DD)
				g.FillRectangle(SectFillBrush, PBxc - BBf1 / 2, PByc - DD / 2, tw, DD)
				g.DrawRectangle(Pen2, PBxc + BBf1 / 2 - tw, PByc - DD / 2, tw, DD)
				g.FillRectangle(SectFillBrush, PBxc + BBf1 / 2 - tw, PByc - DD / 2, tw, DD)
				'
				'Bottom flange
				'
				g.DrawRectangle(Pen2, PBxc - BBf1 / 2, PByc - DD / 2, BBf1, TTf1)
				g.FillRectangle(SectFillBrush, PBxc - BBf1 / 2, PByc - DD / 2, BBf1, TTf1)
				'
				'Top flange
				'
				g.DrawRectangle(Pen2, PBxc - BBf1 / 2, PByc + DD / 2 - TTf1, BBf1, TTf1)
				g.FillRectangle(SectFillBrush, PBxc - BBf1 / 2, PByc + DD / 2 - TTf1, BBf1, TTf1)
			' A tube is a black disc of diameter DD with a white disc inset by tw, leaving a ring
			' tw thick. Unless DD exceeds 2*tw the inner diameter would be zero or negative, so a
			' text marker is drawn instead.
			Case "O"
				If (DD > (2 * tw)) Then
					g.DrawEllipse(Pen3, PBxc - DD / 2, PByc - DD / 2, DD, DD)
					g.FillEllipse(SectFillBrush, PBxc - DD / 2, PByc - DD / 2, DD, DD)
					g.DrawEllipse(Pen3, PBxc - DD / 2 + tw, PByc - DD / 2 + tw, DD - 2 * tw, DD - 2 * tw)
					g.FillEllipse(BGBrush, PBxc - DD / 2 + tw, PByc - DD / 2 + tw, DD - 2 * tw, DD - 2 * tw)
				Else
					g.DrawString("ID>OD", LabelFont, LabelBrush, 0, 0)
					LabelFont.Dispose()
					LabelBrush.Dispose()
				End If

		End Select

		'------------------------------------------------------------
		'Axis markers
		Dim xend As Single
		Dim yend As Single
		'
		' if printaxes
		If printaxes = True AndAlso Not mS.Shape = "O" Then
			'
			'Make the x-x axis arrow
			'
			xend = CSng(0.5 * pic_width)
			' Reached only when printaxes is True and the shape is not "O";
			' lst_sections_SelectedIndexChanged passes False.
			g.DrawLine(Pen1, PBxc, PByc, xend, PByc)
			g.DrawString("xx", LabelFont, System.Drawing.Brushes.Black, CSng(xend - 25), PByc)

			yend = CSng(-0.5 * pic_width)
			g.DrawLine(Pen1, PBxc, PByc, PBxc, yend)
			g.DrawString("  yy", LabelFont, System.Drawing.Brushes.Black, CSng(PBxc), yend)
			'
			'Make the y-y axis arrow
			'
			PBxc = CSng(PBxc - BBf1 / 2 + xbar)
			PByc = CSng(PByc + DD / 2 - ybar)
			xend = CSng((pic_width / 2 - PBxc))
			yend = PByc
			g.DrawLine(Pen1, PBxc, PByc, xend, yend)
			g.DrawString("xx", LabelFont, System.Drawing.Brushes.Black, CSng(xend - 20), PByc)
			'--------------------------------------------
			yend = CSng(0.5 * pic_width)
			'want to make yend the 1/2 distance from the section to the top of the drawing area
			yend = CSng(PByc - 0.5 * pic_width)
			g.DrawLine(Pen1, PBxc, PByc, PBxc, yend)
			g.DrawString("  yy", LabelFont, System.Drawing.Brushes.Black, CSng(PBxc), yend)
			'----------------------------------------------------------
			'Draw section dimensions
			'
			'
			'xbar dimension diagram: 10% from the xbar line
			'
			PBxc = CSng(PBxc - BBf1 / 2 - (0.1 * pic_width))
			xend = CSng(PBxc - (0.05 * pic_width))
			g.DrawLine(System.Drawing.Pens.Blue, PBxc, PByc, xend, PByc)
			PByc = PByc + DD / 2
			g.DrawLine(System.Drawing.Pens.Blue, PBxc, PByc, xend, PByc)
			'
			'Display xbar value = average of yend, xend
			'
			PBxc = (PBxc + xend) / 2
			PByc = PByc + DD / 2 + 5
			yend = PByc - (ybar + 10)
			g.DrawLine(System.Drawing.Pens.Blue, PBxc, PByc, PBxc, yend)
			g.DrawString(Format(mS.xbar, "0.00"), LabelFont, System.Drawing.Brushes.Black, CSng(PBxc - pic_width / 2), CSng(yend - 15))
			'
			'ybar dimension diagram 10% from the yend line
			'
			PBxc = CSng(PBxc - BBf1 / 2)
			PByc = CSng(PByc - DD / 2 - 10)
			g.DrawLine(System.Drawing.Pens.Blue, PBxc, CSng(PByc - 5), PBxc, CSng(PByc + 5))
			'
			'Display ybar value = average of yend, xend
			'
			PBxc = CSng(PBxc - BBf1 / 2 + xbar + 5)
			PByc = CSng(PByc - DD / 2 + ybar)
			yend = CSng(PBxc - (0.05 * pic_width))
			g.DrawLine(System.Drawing.Pens.Blue, PBxc, PByc, yend, PByc)
			g.DrawString(Format(mS.ybar, "0.00"), LabelFont, System.Drawing.Brushes.Black, CSng(PBxc - pic_width / 2), CSng(PByc - 20))
		End If

		' The graphics object is released before the bitmap is returned, so all drawing is
		' committed to BMP.
		g.Dispose()
		Pen1.Dispose()
		Pen2.Dispose()
		Pen3.Dispose()
		LabelFont.Dispose()
		LabelBrush.Dispose()
		SectOutlineBrush.Dispose()
		SectFillBrush.Dispose()
		AxisBrush.Dispose()
		BGBrush.Dispose()
		Return BMP

ErrorHandler:
		MsgBox("In DrawSectionBMP. ERROR", MsgBoxStyle.Critical)

	End Function

	''' <summary>
	''' mLoadingForm stays True while the combo is filled. Setting Combo_sect.Text afterwards
	''' selects "British" and lets the change handler load that family.
	''' </summary>
	Private Sub frm_sect_props_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		'make load form type sub invisible during execution
		mLoadingForm = True

		'Set form name and no of elements
		mAppName = "Standard sections - properties"
		mAppVersion = "1.0.4"
		mAppVersionDate = "30 November 2025"
		mAppAboutMessage = ""

		' The registered user comes from frmOmniMain and is passed with the tool name to
		' General1.RecordUse.
		mRegisteredUser = frmOmniMain.RegisteredUser

		General1.RecordUse("StandardSection", mRegisteredUser)

		' Gives mS an object before any list selection, so code reading it after load has a
		' section to work on.
		mS = New cSectionProperties

		'set input label and textbox array inactive and invisible during start-up
		lbl_input_0.Enabled = False
		txt_input_0.Visible = False
		lbl_input_1.Enabled = False
		txt_input_1.Visible = False
		lbl_input_2.Enabled = False
		txt_input_2.Visible = False
		lbl_input_3.Enabled = False
		txt_input_3.Visible = False
		lbl_input_4.Enabled = False
		txt_input_4.Visible = False
		lbl_input_5.Enabled = False
		txt_input_5.Visible = False
		lbl_input_6.Enabled = False
		txt_input_6.Visible = False
		lbl_input_7.Enabled = False
		txt_input_7.Visible = False

		Combo_sect.Items.Add("British")
		Combo_sect.Items.Add("Tubular")
		Combo_sect.Items.Add("European")
		Combo_sect.Items.Add("American")
		Combo_sect.Items.Add("Australian")

		'Set the general format of the section */

		'  with newly formatted sect_UK.dat and sect_EU.dat */
		Dim FSF As String = "Sect_UK.dat"

		mLoadingForm = False

		'set up default selection
		Combo_sect.Text = "British"

		'setup text box
		rtxtResults.SelectAll()
		' The whole rich text box is selected first so that the single tab stop at 100 pixels
		' applies to all of its text.
		rtxtResults.SelectionTabs = New Integer() {100}

	End Sub

	''' <summary>
	''' Resets the dimension fields to zero and shows only the inputs the chosen shape uses. Indexes
	''' 0, 3 and 4 use boxes 0 to 3, index 1 uses 0 to 5, and index 2 uses 0 and 2. The matching
	''' image label turns red.
	''' </summary>
	Private Sub img_sec_Click(ByVal index As Short)

		clear_display()

		D = 0.0#
		Bf1 = 0.0#
		Tf1 = 0.0#
		tw = 0.0#
		Bf2 = 0.0#
		Tf2 = 0.0#

		lbl_img_0.BackColor = System.Drawing.SystemColors.Control
		lbl_img_0.Visible = False
		lbl_img_1.BackColor = System.Drawing.SystemColors.Control
		lbl_img_1.Visible = False
		lbl_img_2.BackColor = System.Drawing.SystemColors.Control
		lbl_img_2.Visible = False
		lbl_img_3.BackColor = System.Drawing.SystemColors.Control
		lbl_img_3.Visible = False
		lbl_img_4.BackColor = System.Drawing.SystemColors.Control
		lbl_img_4.Visible = False

		'set input label array inactive
		lbl_input_0.Enabled = False
		lbl_input_1.Enabled = False
		lbl_input_2.Enabled = False
		lbl_input_3.Enabled = False
		lbl_input_4.Enabled = False
		lbl_input_5.Enabled = False
		lbl_input_6.Enabled = False
		lbl_input_7.Enabled = False

		' The index is kept in mSectIdx so later code knows which shape is active.
		mSectIdx = index
		Select Case index
			Case 0
				lbl_input_0.Enabled = True
				txt_input_0.Visible = True
				lbl_input_1.Enabled = True
				txt_input_1.Visible = True
				lbl_input_2.Enabled = True
				txt_input_2.Visible = True
				lbl_input_3.Enabled = True
				txt_input_3.Visible = True
				lbl_img_0.BackColor = System.Drawing.Color.Red
				lbl_img_0.Visible = True
			Case 1
				lbl_input_0.Enabled = True
				txt_input_0.Visible = True
				lbl_input_1.Enabled = True
				txt_input_1.Visible = True
				lbl_input_2.Enabled = True
				txt_input_2.Visible = True
				lbl_input_3.Enabled = True
				txt_input_3.Visible = True
				lbl_input_4.Enabled = True
				txt_input_4.Visible = True
				lbl_input_5.Enabled = True
				txt_input_5.Visible = True
				lbl_img_1.BackColor = System.Drawing.Color.Red
				lbl_img_1.Visible = True
			Case 2
				lbl_input_0.Enabled = True
				txt_input_0.Visible = True
				lbl_input_2.Enabled = True
				txt_input_2.Visible = True
				lbl_img_2.BackColor = System.Drawing.Color.Red
				lbl_img_2.Visible = True
			Case 3
				lbl_input_0.Enabled = True
				txt_input_0.Visible = True
				lbl_input_1.Enabled = True
				txt_input_1.Visible = True
				lbl_input_2.Enabled = True
				txt_input_2.Visible = True
				lbl_input_3.Enabled = True
				txt_input_3.Visible = True
				lbl_img_3.BackColor = System.Drawing.Color.Red
				lbl_img_3.Visible = True
			Case 4
				lbl_input_0.Enabled = True
				txt_input_0.Visible = True
				lbl_input_1.Enabled = True
				txt_input_1.Visible = True
				lbl_input_2.Enabled = True
				txt_input_2.Visible = True
				lbl_input_3.Enabled = True
				txt_input_3.Visible = True
				lbl_img_4.BackColor = System.Drawing.Color.Red
				lbl_img_4.Visible = True
		End Select

		' The first input box is shown and focused for every index, including values matched by no
		' case above.
		txt_input_0.Visible = True
		txt_input_0.Focus()

	End Sub

	''' <summary>
	''' Recalculates from scratch on every selection change: fresh mS, cleared display, then
	''' results, summary labels and drawing, in that order.
	''' </summary>
	Private Sub lst_sections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lst_sections.SelectedIndexChanged
		If IsInitializing Then Return

		'calculate the section properties DURING SELECTION CHANGE event
		mS = New cSectionProperties
		' A new cSectionProperties is created each time, so no value from the previously selected
		' section can carry over.
		Call modSectionPropertiesData.CalculateSectionProps(mS, lst_sections.SelectedIndex, "")

		clear_display()

		'insert description in box
		txtSectionDesc.Text = lst_sections.Text
		'
		'Display results
		'
		Call Display_results()
		' Tubes need only diameter and thickness, so they use three summary labels; other shapes
		' use five.
		If mS.Shape = "O" Then
			Me.lbl_sect_dat_0.Text = "D = " & Format(mS.Depth, "0.0")
			Me.lbl_sect_dat_1.Text = "tw = " & Format(mS.tweb, "0.0")
			' Mass per metre is Area times 0.00785, e.g. an area of 2000 gives "15.7 kg/m".
			Me.lbl_sect_dat_2.Text = Format(mS.Area * 0.00785, "0.0") & " kg/m"
		Else
			Me.lbl_sect_dat_0.Text = "D = " & Format(mS.Depth, "0.0")
			Me.lbl_sect_dat_1.Text = "B = " & Format(mS.Bflange, "0.0")
			Me.lbl_sect_dat_2.Text = "T = " & Format(mS.Tflange, "0.0")
			Me.lbl_sect_dat_3.Text = "tw = " & Format(mS.tweb, "0.0")
			Me.lbl_sect_dat_4.Text = Format(mS.Area * 0.00785, "0.0") & " kg/m"
		End If

		' The old image is disposed only after the new bitmap has replaced it, so pic_draw never
		' holds a disposed image.
		Dim oldImg As System.Drawing.Image = pic_draw.Image
		pic_draw.Image = DrawSectionBMP(False, pic_draw.Width, pic_draw.Height)
		If oldImg IsNot Nothing Then oldImg.Dispose()
	End Sub

	''' <summary>
	''' Forwards to mnuFileExit_Click with that menu item as sender and empty event args, so both
	''' exit paths run the same routine.
	''' </summary>
	Public Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
		Call mnuFileExit_Click(Me.mnuFileExit, New System.EventArgs)
	End Sub

End Class
