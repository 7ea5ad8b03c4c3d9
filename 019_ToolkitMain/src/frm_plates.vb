' Interactive calculator for stress and deflection of rectangular flat plates under five table-26
' cases: simply supported plates (case codes 11, 12, 13) and plates fixed on all sides (81, 82).
' Each text-box edit or case-button click passes through DataInput or the option handlers into
' mRecalculateAll. That routine maps the selected tab and button to mintLoadCase, relabels the
' inputs, validates dimensions, calls one Roark_* routine to fill the shared m* result fields, and
' then shows them via DisplayResults. The Roark_* routines get their coefficients by interpolating
' tables against the ratio L/B, using CalculateFactor, DoubleInterpolation and LinearInterp.
' Printing and the nine-line data file read those same shared fields, so they always reflect the
' last recalculation.
Imports System.Drawing.Printing

Public Class frm_plates
	Inherits System.Windows.Forms.Form
	'UPGRADE_NOTE: DefInt A-Z statement was removed. Variables were explicitly declared as type Short. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFCF09-6B8F-4D0A-A5C1-DC4735BFFC5F"'

	'definition of variables inside forms
	Dim mPlateB As Single
	''' <summary>
	''' Plate length L, breadth B and thickness t in mm come from text boxes 0, 1 and 2 via
	''' DataInput; a zero in any of them stops mRecalculateAll before any case runs, and B must not
	''' exceed L.
	''' </summary>
	Dim mPlateL As Single
	Dim mPlateT As Single
	Dim mPressureCalc As Single
	Dim mStressAllowable As Single
	''' <summary>
	''' Maximum deflection in mm; mRecalculateAll zeroes it at the start of each pass and case 13
	''' never sets it.
	''' </summary>
	Dim mDelta As Single
	''' <summary>
	''' Load from text box 3: a pressure in kPa for cases 11 and 81, a total load W in kN for cases
	''' 12, 13 and 82.
	''' </summary>
	Dim mAppliedLoad As Single
	''' <summary>
	''' Stress in MPa: the only stress for cases 11, 12 and 13; for case 81 it is the negative
	''' side-L stress and for case 82 the centre stress.
	''' </summary>
	Dim mStressCalc As Single
	''' <summary>
	''' Second stress in MPa, set only by case 81 (centre) and case 82 (side L, negative).
	''' </summary>
	Dim mStressCalc2 As Single
	Dim mPallowable As Single
	Dim mEndCondition As Short
	Dim mCriterion As Short
	Dim mLoadPattern As Short
	''' <summary>
	''' Deflection coefficient, interpolated against L/B from the active case's table.
	''' </summary>
	Dim mAlpha As Single
	''' <summary>
	''' Stress coefficient; it is beta1 for cases 81 and 82, and for case 13 it comes from the
	''' two-way tables.
	''' </summary>
	Dim mBeta As Single
	''' <summary>
	''' beta2, set only by the fixed-edge cases 81 and 82.
	''' </summary>
	Dim mBeta2 As Single
	''' <summary>
	''' Text such as "Table 26, case 1a" shown in the last result label and as the printed
	''' sub-heading; it is also saved to and read back from the data file.
	''' </summary>
	Dim mstrLoadDescription As String
	''' <summary>
	''' Active case code: 11/12/13 for simply supported 1a/1b/1c and 81/82 for fixed 8a/8b. Every
	''' Select Case on layout, labels and formulas keys on these five values, and the initial 0
	''' makes DisplayResults skip.
	''' </summary>
	Dim mintLoadCase As Short
    'variables for CS_15
    Dim mRo As Single
	''' <summary>
	''' Central circle radius ro (cases 12 and 82), and patch sides L1 parallel to L and B1 parallel
	''' to B (case 13), in mm, read straight from text boxes 4 and 5 inside mRecalculateAll.
	''' </summary>
	Dim mL1 As Single
	Dim mB1 As Single
    'UPGRADE_WARNING: Event m_MruList.OpenFile has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7CC25-5A7D-4B78-B534-554BD51F8B59"'
    WithEvents m_MruList As cMruList
	''' <summary>
	''' Greek letters used to build the formula text on the result labels and on the printed sheet.
	''' </summary>
	Dim mchrBeta As String = "β"
	Dim mchrAlpha As String = "α"
	Dim mchrDelta As String = "Δ"
	''' <summary>
	''' Poisson's ratio; the stress formulas of cases 12 and 82 use the literal 1.3, which equals 1
	''' plus this value, so both must change together.
	''' </summary>
	Const mconPoisson As Single = 0.3
	''' <summary>
	''' Young's modulus in N/mm2 (MPa), consistent with the mm lengths and N loads in the deflection
	''' formulas.
	''' </summary>
	Const mconE_young As Single = 205000
	Const mconPi As Single = 3.141593
	'declaration of variables for printing
	Dim mAppAboutMessage As String
	''' <summary>
	''' Name and version strings passed to the About form; the version also appears in the printed
	''' title line.
	''' </summary>
	Dim mAppVersion As String
	Dim mAppVersionDate As String
	Dim mAppName As String
	Dim mRegisteredUser As String


    Private Sub calc_pressure()

	End Sub

    Private Sub calc_stress()

    End Sub

    ''' <summary>
    ''' Closes through mnuFileExit_Click, so every exit route ends in the same Me.Close.
    ''' </summary>
    Private Sub cmd_return_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		mnuFileExit_Click(mnuFileExit, New System.EventArgs())
	End Sub

    ''' <summary>
    ''' Sets the About strings, takes the registered user from the main form, builds the
    ''' recent-files list in the File menu (five entries under the given keys) and logs the use. The
    ''' ro, L1 and B1 inputs stay hidden until SetScreenDisplay reveals them for a chosen case.
    ''' </summary>
    Private Sub frm_plates_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'this function is called when form is loaded

		'set version number and help about
		mAppName = "Roark plates"
		'UPGRADE_ISSUE: App property App.FileDescription was not upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
		mAppVersion = "1.0.0"
        mAppVersionDate = " 10 Feb 1998"
        'UPGRADE_ISSUE: App property App.Comments was not upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
        mAppAboutMessage = ""

		'registry check
        mRegisteredUser = frmOmniMain.RegisteredUser
		' The list raises OpenFile when one of its entries is picked; m_MruList_OpenFile below
		' handles it.
		m_MruList = New cMruList("Toolkit_MRU", "frmPlates", mnuFileM, 5)

		General1.RecordUse("RoarkPlates", mRegisteredUser)

        'initial screen display
        txt_input_3.Visible = False
        txt_input_4.Visible = False
        txt_input_5.Visible = False
        lblIn_3.Text = ""
        lblIn_4.Text = ""
        lblIn_5.Text = ""

		'load case will be adjusted to load desired case, as per tab selected

	End Sub

	''' <summary>
	''' Reopens a file picked from the recent-files menu through the same path as File &gt; Open.
	''' </summary>
	Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
		OpenFile(file_name)
	End Sub

    ''' <summary>
    ''' The name enters the recent-files list only after OpenDataFile returns without error; any
    ''' exception ends in a message box and leaves the list unchanged.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)
        Try
            OpenDataFile(file_name)
            m_MruList.Add(file_name)
        Catch ex As Exception
            MsgBox("Unable to read file " + file_name, MsgBoxStyle.Critical, "ERROR")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a one-page PrintDocument whose PrintPage event is drawn by PrintNET, then sends it
    ''' either to a maximized preview or straight to the printer chosen in the dialog.
    ''' </summary>
    Private Sub PrintOutputNET(ByVal IsPrintPreview As Boolean)
        'all text output is handled to FONTS COURIER NEW and courier new bold
        'text should be selected for print onto A4 paper. check the margin


        'ensure we have a plate before printing
        If mPlateB = 0 Or mPlateL = 0 Then
            ' PrintNET divides by L when scaling the plate sketch, so a zero dimension is refused
            ' here, before any dialog opens.
            MsgBox("A plate dimension = zero", MsgBoxStyle.Critical, "ERROR")
            Exit Sub
        End If

        Dim prndoc As New PrintDocument
        ' StandardPrintController prints without the default progress window.
        prndoc.PrintController = New StandardPrintController()
        'Show the dialog to the user to get the settings from the user
        'this populates the printersettings property of the document
        'either save the selected printername from the printerSettings property of the printdialog
        'OR set the printername in the Printsettings of the document
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Margins are in hundredths of an inch (left 40, right 10, top 20, bottom 10);
            ' OriginAtMargins moves the Graphics origin to the margin corner.
            prndoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            prndoc.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 20, 10)
            prndoc.OriginAtMargins = True
        Else
            ' Cancelling the dialog abandons the job entirely.
            prndoc = Nothing
            Exit Sub
        End If
        ' The handler is attached only for this job and detached once Print or the modal preview
        ' returns, so repeated requests never stack duplicate PrintNET calls.
        AddHandler prndoc.PrintPage, AddressOf PrintNET

        If IsPrintPreview = True Then
            PrintPreviewDialog1.Document = prndoc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            prndoc.Print()
        End If

        'UPGRADE_NOTE: RemoveHandler statement was added. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        RemoveHandler prndoc.PrintPage, AddressOf PrintNET
    End Sub

    ''' <summary>
    ''' Draws the whole calculation sheet on one page from the fields the last mRecalculateAll left:
    ''' shared header, title, a sketch of the plate with its support letters and load patch, plate
    ''' data, the case's formulas and coefficients, results, and footer lines. HasMorePages is never
    ''' set, so output is always a single page.
    ''' </summary>
    Private Sub PrintNET(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Future : page formatting is ok. could add dlines for items and allow decimal places output format to depend on values

        Dim iFrameB As Single = 0
        Dim iFrameL As Single = 0
        Dim DrawLabel As Single
        Const tab1 As Single = 0.2 'percentage of page, as margin to start text
        ' Each row adds fHeight to this value; the Single sums are rounded when stored into this
        ' Short.
        Dim line_y As Short    '100% integer coordinate value of the line

        'draw the header and write main input data
        'get the page setup
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then
            ' A False from the shared header routine aborts the page before anything else is
            ' drawn.
            Exit Sub
        End If
        ' Body text starts at y = 180, below the shared header.
        line_y = 180

        'set up scaling factor for later
        Dim tx As Integer = CInt(e.MarginBounds.Width / 10)
        ' tx is a tenth of the printable width, and ll..l9 are its multiples from the left margin;
        ' for example, a width of 750 gives tx = 75 and l7 = X + 525.
        Dim lo As Integer = e.MarginBounds.X  'left offset
        Dim ll As Single = lo + tx     'first column
        Dim l2 As Single = lo + 2 * tx 'second column
        Dim l3 As Single = lo + 3 * tx 'third column
        Dim l4 As Single = lo + 4 * tx 'fourth column
        Dim l5 As Single = lo + 5 * tx 'fifth column
        Dim l6 As Single = lo + 6 * tx 'sixth column
        Dim l7 As Single = lo + 7 * tx 'seventh column
        Dim l8 As Single = lo + 8 * tx 'eigth column
        Dim l9 As Single = lo + 9 * tx 'ninth column

        Dim iRectL As Long 'frame length
        Dim iRectB As Long 'frame breadth
        Dim rectXpa As Rectangle 'main plan rectangle
        Dim rectXae As Rectangle
        Dim pn_dash As New Pen(Color.Black, 1)    'black pen, thickness 1
        Dim brGray = New SolidBrush(Color.Gray)
        Dim fn = New Font("Courier New", 10, FontStyle.Regular)
        Dim fn_b = New Font("Courier New", 10, FontStyle.Bold)
        ' Height of one line of 10-point Courier New in page units; every row step uses it.
        Dim fHeight As Single = fn.GetHeight(e.Graphics)        'line spacing

        '1 page title, version number, case number and case description
        e.Graphics.DrawString("Plate formulae to Roark 6th Ed. (table 26).", fn_b, Brushes.Black, lo, line_y)
        e.Graphics.DrawString("ver : ", fn, Brushes.Black, l7, line_y)
        e.Graphics.DrawString(mAppVersion, fn, Brushes.Black, l8, line_y)
        line_y = line_y + 2 * fHeight
        e.Graphics.DrawString(mstrLoadDescription, fn_b, Brushes.Black, lo, line_y)    'new page

        'draw the plate
        line_y = line_y + 2 * fHeight
        e.Graphics.DrawString("Supports, S = pinned, F = fixed", fn, Brushes.Black, lo, line_y)
        e.Graphics.DrawString("Loading, dimensions", fn, Brushes.Black, l6, line_y)

        'for drawing plate. iframeL is in pixels. the page is 1010 pixels = 210 mm.
        iFrameL = e.MarginBounds.Width / 6
        On Error Resume Next    'in case a/b ratio is zero
        iFrameB = iFrameL * mPlateB / mPlateL
        On Error GoTo 0
        ' The first rectangle sits at 15% of the width and 25% of the height of the margin box;
        ' only the support letters surround it.
        rectXpa.X = 0.15 * e.MarginBounds.Width
        rectXpa.Y = 0.25 * e.MarginBounds.Height
        rectXpa.Width = iFrameL
        rectXpa.Height = iFrameB
        e.Graphics.DrawRectangle(pn_dash, rectXpa)
        ' The width of one letter sets the gap between each side of the plate and its support
        ' letter.
        iRectL = e.Graphics.MeasureString("S", fn).Width
        Dim X, Y As Single
        ' Four calls place S or F at mid-side: left, right, above and below the first rectangle.
        X = rectXpa.X - iRectL
        Y = rectXpa.Y + rectXpa.Height / 2
        Call DrawSupportsOnPageNET(X, Y, e, fn)
        X = rectXpa.X + rectXpa.Width + iRectL
        Y = rectXpa.Y + rectXpa.Height / 2
        Call DrawSupportsOnPageNET(X, Y, e, fn)
        X = rectXpa.X + rectXpa.Width / 2
        Y = rectXpa.Y - iRectL
        Call DrawSupportsOnPageNET(X, Y, e, fn)
        X = rectXpa.X + rectXpa.Width / 2
        Y = rectXpa.Y + rectXpa.Height + iRectL
        Call DrawSupportsOnPageNET(X, Y, e, fn)
        ' A same-size second rectangle at 60% of the width carries the L and B dimensions, and the
        ' load patch is drawn inside it.
        rectXpa.X = 0.6 * e.MarginBounds.Width
        e.Graphics.DrawRectangle(pn_dash, rectXpa)  'add the a/b rectangle
        'then the dimension
        iRectL = e.Graphics.MeasureString(CStr(mPlateL), fn).Width : iRectB = e.Graphics.MeasureString(CStr(mPlateL), fn).Height
        e.Graphics.DrawString(CStr(mPlateL), fn, Brushes.Black, rectXpa.X + (rectXpa.Width - iRectL) / 2, rectXpa.Y - iRectB)
        ' B is written to the right of the rectangle at mid-height, offset by one text height.
        e.Graphics.DrawString(CStr(mPlateB), fn, Brushes.Black, rectXpa.X + (rectXpa.Width + iRectB), rectXpa.Y + rectXpa.Height / 2)

        'draw the loading area
        rectXpa.X = rectXpa.X + rectXpa.Width / 4
        rectXpa.Y = rectXpa.Y + rectXpa.Height / 4
        rectXpa.Width = rectXpa.Width / 4
        rectXpa.Height = rectXpa.Height / 4
        Select Case mintLoadCase
            Case 11, 81 'cases of full plate loading
                iRectL = e.Graphics.MeasureString("UDL", fn).Width
                e.Graphics.DrawString("UDL", fn, Brushes.Black, rectXpa.X + (rectXpa.Width - iRectL) / 2, rectXpa.Y + rectXpa.Height / 2)
            Case 12, 82 'circular load patch
                'load patch dimensions
                rectXae.Width = iFrameL * 2 * mRo / mPlateL
                rectXae.Height = rectXae.Width
                rectXae.X = 0.6 * e.MarginBounds.Width + iFrameL / 2 - rectXae.Width / 2
                rectXae.Y = 0.25 * e.MarginBounds.Height + iFrameB / 2 - rectXae.Height / 2
                e.Graphics.DrawEllipse(pn_dash, rectXae)
                e.Graphics.DrawString("ro", fn, Brushes.Black, rectXae.X + rectXae.Width, rectXpa.Y + rectXpa.Height / 2)
            Case 13 'rectangular loading area
                'load patch dimensions
                rectXae.Width = iFrameL * mL1 / mPlateL
                rectXae.Height = iFrameL * mB1 / mPlateL
                rectXae.X = 0.6 * e.MarginBounds.Width + iFrameL / 2 - rectXae.Width / 2
                rectXae.Y = 0.25 * e.MarginBounds.Height + iFrameB / 2 - rectXae.Height / 2
                e.Graphics.DrawRectangle(pn_dash, rectXae)
                e.Graphics.DrawString("L1", fn, Brushes.Black, rectXpa.X + rectXpa.Width / 2, rectXpa.Y)
                e.Graphics.DrawString("B1", fn, Brushes.Black, rectXae.X + rectXae.Width, rectXpa.Y + rectXpa.Height / 2)
        End Select
        '2 write basic plate data
        line_y = fHeight + rectXpa.Y + iFrameL
        e.Graphics.DrawString("Plate Data   (mm)", fn_b, Brushes.Black, lo, line_y)
        line_y = line_y + fHeight
        e.Graphics.DrawString("breadth   (B)", fn, Brushes.Black, lo, line_y)
        e.Graphics.DrawString(Format(mPlateB, "0.0"), fn, Brushes.Black, l2, line_y)
        line_y = line_y + fHeight
        e.Graphics.DrawString("length    (L)", fn, Brushes.Black, lo, line_y)
        e.Graphics.DrawString(Format(mPlateL, "0.0"), fn, Brushes.Black, l2, line_y)
        line_y = line_y + fHeight
        e.Graphics.DrawString("thickness (t)", fn, Brushes.Black, lo, line_y)
        e.Graphics.DrawString(Format(mPlateT, "0.0"), fn, Brushes.Black, l2, line_y)
        line_y = line_y + fHeight
        ' Patch dimensions are listed only for the cases that use them.
        Select Case mintLoadCase
            Case 12, 82
                e.Graphics.DrawString("radius   (ro)", fn, Brushes.Black, lo, line_y)
                e.Graphics.DrawString(Format(mRo, "0.0"), fn, Brushes.Black, l2, line_y)
                line_y = line_y + fHeight
            Case 13
                e.Graphics.DrawString("L1      (//L)", fn, Brushes.Black, lo, line_y)
                e.Graphics.DrawString(Format(mL1, "0.0"), fn, Brushes.Black, l2, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("B1      (//B)", fn, Brushes.Black, lo, line_y)
                e.Graphics.DrawString(Format(mB1, "0.0"), fn, Brushes.Black, l2, line_y)
                line_y = line_y + fHeight
        End Select
        line_y = line_y + fHeight
        ' The edge condition follows the case group: codes 11-13 are simply supported, codes 81-82
        ' fixed.
        Select Case mintLoadCase
            Case 11, 12, 13
                e.Graphics.DrawString("plate is simply supported on all sides", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 81, 82
                e.Graphics.DrawString("plate fixed on all sides", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
        End Select
        '3 calculation method as per Roark
        Select Case mintLoadCase
            ' The formula text mirrors DisplayResults; only the coefficients are numeric, to three
            ' decimals.
            Case 11
                'case 1a
                e.Graphics.DrawString("stress     = " + mchrBeta + ".pressure.B^2 / t^2", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("deflection = " + mchrAlpha + ".pressure.B^4 /E.t^3", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrAlpha + "       = " + Format(mAlpha, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrBeta + "       = " + Format(mBeta, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 12
                e.Graphics.DrawString("stress     = 3W/(2.pi.t^2)[(1+v)ln(2B/(pi.ro))+beta]", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("deflection = " + mchrAlpha + ".W.B^2 /E.t^3", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrAlpha + "       = " + Format(mAlpha, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrBeta + "       = " + Format(mBeta, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 13
                'case 1c
                e.Graphics.DrawString("stress     = " + mchrBeta + ".W/t^2", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrBeta + "       = " + Format(mBeta, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 81
                e.Graphics.DrawString("stress     = " + mchrBeta + ".pressure.B^2 / t^2", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("deflection = " + mchrAlpha + ".pressure.B^4 /E.t^3", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrAlpha + "       = " + Format(mAlpha, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                ' For case 81, beta1 is held in mBeta and beta2 in mBeta2.
                e.Graphics.DrawString(mchrBeta + "1       = " + Format(mBeta, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrBeta + "2       = " + Format(mBeta2, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 82
                e.Graphics.DrawString("stress     = 3W/(2.pi.t^2)[(1+v)ln(2B/(pi.ro))+beta]", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("deflection = " + mchrAlpha + ".W.B^2 /E.t^3", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrAlpha + "       = " + Format(mAlpha, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrBeta + "1       = " + Format(mBeta, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(mchrBeta + "2       = " + Format(mBeta2, "0.000"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
        End Select
        line_y = line_y + fHeight

        '5 results
        e.Graphics.DrawString("Results", fn_b, Brushes.Black, lo, line_y)
        line_y = line_y + fHeight
        ' Units differ by case: 11 and 81 take a pressure in kPa, the others a total load in kN;
        ' case 13 prints no deflection because Roark_1c computes none.
        Select Case mintLoadCase
            Case 11
                e.Graphics.DrawString("Applied load    (kPa, kN/m2) = " + Format(mAppliedLoad, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Plate stress    (MPa, N/mm2) = " + Format(mStressCalc, "0.0"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Maximum deflection      (mm) = " + Format(mDelta, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 12
                e.Graphics.DrawString("Applied load          (kN) = " + Format(mAppliedLoad, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Radius ro             (mm) = " + Format(mRo, "0.0"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Plate stress  (MPa, N/mm2) = " + Format(mStressCalc, "0.0"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Maximum deflection    (mm) = " + Format(mDelta, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 13    'case 1c
                e.Graphics.DrawString("Applied load          (kN) = " + Format(mAppliedLoad, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Plate stress  (MPa, N/mm2) = " + Format(mStressCalc, "0.0"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 81
                e.Graphics.DrawString("Applied load    (kPa, kN/m2) = " + Format(mAppliedLoad, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Plate stresses  (MPa, N/mm2)", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                ' In case 81, mStressCalc is the side-L stress and mStressCalc2 the centre stress.
                e.Graphics.DrawString(" at centre of side L         = " + Format(mStressCalc, "0.0"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(" at centre of plate          = " + Format(mStressCalc2, "0.0"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Maximum deflection      (mm) = " + Format(mDelta, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
            Case 82
                e.Graphics.DrawString("Applied load            (kN) = " + Format(mAppliedLoad, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Plate stresses  (MPa, N/mm2)", fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                ' Case 82 stores them the other way round: mStressCalc2 is the side-L stress and
                ' mStressCalc the centre stress.
                e.Graphics.DrawString(" at centre of side L         = " + Format(mStressCalc2, "0.0"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString(" at centre of plate          = " + Format(mStressCalc, "0.0"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
                e.Graphics.DrawString("Maximum deflection      (mm) = " + Format(mDelta, "0.00"), fn, Brushes.Black, lo, line_y)
                line_y = line_y + fHeight
        End Select
        ' Five blank lines separate the results from the three shared footer lines.
        line_y = line_y + 5 * fHeight
        e.Graphics.DrawString(General1.Footer1, fn, Brushes.Black, lo, line_y)
        line_y = line_y + fHeight
        e.Graphics.DrawString(General1.Footer2, fn, Brushes.Black, lo, line_y)
        line_y = line_y + fHeight
        e.Graphics.DrawString(General1.Footer3, fn, Brushes.Black, lo, line_y)
        ' The fonts, pen and brush are created for each page and disposed here.
        fn.Dispose()
        fn_b.Dispose()
        pn_dash.Dispose()
        brGray.Dispose()

    End Sub

    ''' <summary>
    ''' Writes S for the simply supported codes 11-13 or F for the fixed codes 81 and 82 at (X, Y);
    ''' any other code, such as 0 before a case is chosen, draws nothing.
    ''' </summary>
    Private Sub DrawSupportsOnPageNET(ByRef X As Single, ByRef Y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal fnt As Font)
        'draw the support either Pinned or fixed
        Select Case mintLoadCase
            Case 11, 12, 13
                e.Graphics.DrawString("S", fnt, Brushes.Black, X, Y)
            Case 81, 82
                e.Graphics.DrawString("F", fnt, Brushes.Black, X, Y)
            Case Else
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Linear interpolation of VarArray against a_b over a_b_array, whose highest index is iCount;
    ''' each interval (i-1, i] is tested in turn. An a_b above the last entry returns the last
    ''' value, and an a_b at or below a_b_array(0) leaves the result at 0. Example with the case 1a
    ''' tables: a_b = 1.5 lies in (1.4, 1.6], so a_btemp = 0.5 and alpha = 0.077 + 0.5 * (0.0906 -
    ''' 0.077) = 0.0838.
    ''' </summary>
    Private Function CalculateFactor(ByRef iCount As Single, ByRef a_b As Single, ByRef a_b_array() As Single, ByRef VarArray() As Single) As Single
        'This function interpolates a variable value from a known array. generalised routine. 
        'it is assumed that the ratio array is sorted in ascending order and 'iCount' - is always less than or equal to, the number of elements in the array
        Dim i As Integer  'counter
        Dim a_btemp As Single
        Dim tempVar As Single
        Dim CalculateFactor_Renamed As Single

        For i = 1 To CInt(iCount)    'start at the first value &look for get the straight line to interpolate.
            ' The lower end is open, so a_b = 1 falls in (0, 1] and returns exactly VarArray(1).
            If a_b > a_b_array(i - 1) And a_b <= a_b_array(i) Then
                a_btemp = (a_b - a_b_array(i - 1)) / (a_b_array(i) - a_b_array(i - 1))
                tempVar = VarArray(i) - VarArray(i - 1)
                CalculateFactor_Renamed = VarArray(i - 1) + a_btemp * tempVar   'the interpolated value
            ElseIf a_b > a_b_array(CInt(iCount)) Then
                CalculateFactor_Renamed = VarArray(CInt(iCount))
            End If
        Next

        ' Trace output for the debugger only; it has no effect on the result.
        Debug.Print("CalculateFactor, a/b   = " + CStr(a_b))
        Debug.Print("a_btemp = " + CStr(a_btemp))
        Debug.Print("tempVar = " + CStr(tempVar))

        Return CalculateFactor_Renamed
    End Function

    ''' <summary>
    ''' Case code 11: uniform pressure on a plate simply supported on all edges. a_b is L/B, at
    ''' least 1 because mRecalculateAll rejects B &gt; L, and ratios beyond 5 use the last
    ''' coefficients. Index 0 (ratio 0, value 0) only anchors the first interval.
    ''' </summary>
    Private Sub Roark_1a(ByRef a_b As Single)
        'simply supported on four edges. load uniformly distributed over entire Surface
        Dim iNum As Integer = 9
        Dim ratio_b_a(iNum) As Single
        Dim AlphaArray(iNum) As Single
        Dim BetaArray(iNum) As Single

        'array for table 26, 1a
        ratio_b_a(0) = 0 : ratio_b_a(1) = 1 : ratio_b_a(2) = 1.2 : ratio_b_a(3) = 1.4 : ratio_b_a(4) = 1.6 : ratio_b_a(5) = 1.8
        ratio_b_a(6) = 2.0 : ratio_b_a(7) = 3.0 : ratio_b_a(8) = 4.0 : ratio_b_a(9) = 5.0

        AlphaArray(0) = 0 : AlphaArray(1) = 0.0444 : AlphaArray(2) = 0.0616 : AlphaArray(3) = 0.077 : AlphaArray(4) = 0.0906
        AlphaArray(5) = 0.1017 : AlphaArray(6) = 0.111 : AlphaArray(7) = 0.1335 : AlphaArray(8) = 0.14 : AlphaArray(9) = 0.1417

        BetaArray(0) = 0 : BetaArray(1) = 0.2874 : BetaArray(2) = 0.3762 : BetaArray(3) = 0.453 : BetaArray(4) = 0.5172 : BetaArray(5) = 0.5688
        BetaArray(6) = 0.6102 : BetaArray(7) = 0.7134 : BetaArray(8) = 0.741 : BetaArray(9) = 0.7476

        'Case 1a  
        mAlpha = CalculateFactor(iNum, a_b, ratio_b_a, AlphaArray)
        mBeta = CalculateFactor(iNum, a_b, ratio_b_a, BetaArray)
        ' A pressure in kPa divided by 1000 is in N/mm2, so with mm lengths the stress is in MPa.
        ' Example: 10 kPa, B = 1000, t = 10 and L/B = 1 give 0.2874 * 0.01 * 1e6 / 100 = 28.74
        ' MPa.
        mStressCalc = mBeta * mAppliedLoad / 1000 * (mPlateB ^ 2) / (mPlateT ^ 2) 'the load is in kN/m2,then change to N/mm2
        ' Same example: 0.0444 * 0.01 * 1e12 / (205000 * 1000) = 2.17 mm.
        mDelta = mAlpha * mAppliedLoad / 1000 * (mPlateB ^ 4) / (mconE_young * (mPlateT ^ 3))

    End Sub

    ''' <summary>
    ''' Case code 12: total load W (kN) over a central circle of radius ro on a simply supported
    ''' plate; ratios beyond 4 use the last coefficients.
    ''' </summary>
    Private Sub Roark_1b(ByRef a_b As Single)
        Dim iNum As Short = 8
        Dim ratio_b_a(iNum) As Single
        Dim AlphaArray(iNum) As Single
        Dim BetaArray(iNum) As Single

        ratio_b_a(0) = 0 : ratio_b_a(1) = 1 : ratio_b_a(2) = 1.2 : ratio_b_a(3) = 1.4 : ratio_b_a(4) = 1.6 : ratio_b_a(5) = 1.8
        ratio_b_a(6) = 2.0 : ratio_b_a(7) = 3.0 : ratio_b_a(8) = 4.0

        AlphaArray(0) = 0 : AlphaArray(1) = 0.127 : AlphaArray(2) = 0.148 : AlphaArray(3) = 0.162 : AlphaArray(4) = 0.171
        AlphaArray(5) = 0.177 : AlphaArray(6) = 0.181 : AlphaArray(7) = 0.185 : AlphaArray(8) = 0.185

        BetaArray(0) = 0 : BetaArray(1) = 0.435 : BetaArray(2) = 0.65 : BetaArray(3) = 0.789 : BetaArray(4) = 0.875 : BetaArray(5) = 0.927
        BetaArray(6) = 0.958 : BetaArray(7) = 0.98 : BetaArray(8) = 1.0

        'case 1b.circular load patch
        mAlpha = CalculateFactor(iNum, a_b, ratio_b_a, AlphaArray)
        mBeta = CalculateFactor(iNum, a_b, ratio_b_a, BetaArray)
        ' W in kN times 1000 gives N, and 1.3 stands for 1 plus Poisson's ratio; the logarithm
        ' needs ro > 0, which mRecalculateAll checks before calling.
        mStressCalc = 3 * mAppliedLoad * 1000.0 / (2 * mconPi * (mPlateT ^ 2)) * (1.3 * System.Math.Log(2 * mPlateB / (mconPi * mRo)) + mBeta)
        ' Unlike case 11, the load is a force, so B appears squared rather than to the fourth
        ' power.
        mDelta = mAlpha * mAppliedLoad * 1000 * (mPlateB ^ 2) / (mconE_young * (mPlateT ^ 3))
    End Sub

    ''' <summary>
    ''' Case code 13: total load W (kN) over a central L1 by B1 rectangle on a simply supported
    ''' plate. Three tables hold beta at plate ratios 1.0, 1.4 and 2.0, each indexed by row B1/B and
    ''' column L1/B. Beta at the actual ratio lies on a straight line between the two neighbouring
    ''' tables, or comes from the 2.0 table alone beyond 2. Only mBeta and mStressCalc are set.
    ''' </summary>
    Private Sub Roark_1c(ByRef a_b As Single)
        Dim tempB As Single, temp1 As Single, temp2 As Single
        'UPGRADE_WARNING: Lower bound of array i_array_2 was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AD37-4DCB-8D1C-D1711D1A8A1F"'
        Dim i_array_2(5) As Single
        Dim L1_b As Single
        Dim B1_b As Single
        'UPGRADE_WARNING: Lower bound of array i_array_1 was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AD37-4DCB-8D1C-D1711D1A8A1F"'
        Dim i_array_1(5) As Single
        'UPGRADE_WARNING: Lower bound of array j_array_1 was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AD37-4DCB-8D1C-D1711D1A8A1F"'
        Dim j_array_1(5) As Single
        'UPGRADE_WARNING: Lower bound of array j_array_2 was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AD37-4DCB-8D1C-D1711D1A8A1F"'
        Dim j_array_2(5) As Single
        'UPGRADE_WARNING: Lower bound of array a_plateGBAta_b was changed from 1,1 to 0,0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AD37-4DCB-8D1C-D1711D1A8A1F"'
        Dim a_plateGBAta_b(5, 5) As Single
        'UPGRADE_WARNING: Lower bound of array a_plateGBAta_b1 was changed from 1,1 to 0,0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AD37-4DCB-8D1C-D1711D1A8A1F"'
        Dim a_plateGBAta_b1(5, 5) As Single
        'UPGRADE_WARNING: Lower bound of array a_plateGBAta_b2 was changed from 1,1 to 0,0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AD37-4DCB-8D1C-D1711D1A8A1F"'
        Dim a_plateGBAta_b2(5, 5) As Single

        'case 1c interpolation arrays
        'j1 is the array for B1/B
        'j2 is the array for L1/B
        'i1 is the array for a/b
        i_array_2(0) = 0 : i_array_2(1) = 0.2 : i_array_2(2) = 0.4 : i_array_2(3) = 0.6 : i_array_2(4) = 0.8 : i_array_2(5) = 1.0
        ' Column axes: i_array_2 spans L1/B from 0 to 1 for the 1.0 table, i_array_1 from 0 to 1.4
        ' for the 1.4 table, and j_array_1 from 0 to 2 for the 2.0 table; j_array_2 is the B1/B
        ' row axis of all three.
        i_array_1(0) = 0 : i_array_1(1) = 0.2 : i_array_1(2) = 0.4 : i_array_1(3) = 0.8 : i_array_1(4) = 1.2 : i_array_1(5) = 1.4
        j_array_1(0) = 0 : j_array_1(1) = 0.4 : j_array_1(2) = 0.8 : j_array_1(3) = 1.2 : j_array_1(4) = 1.6 : j_array_1(5) = 2.0
        j_array_2(0) = 0 : j_array_2(1) = 0.2 : j_array_2(2) = 0.4 : j_array_2(3) = 0.6 : j_array_2(4) = 0.8 : j_array_2(5) = 1.0

        a_plateGBAta_b(0, 0) = 3.0 : a_plateGBAta_b(0, 1) = 1.82 : a_plateGBAta_b(0, 2) = 1.38 : a_plateGBAta_b(0, 3) = 1.12 : a_plateGBAta_b(0, 4) = 0.93 : a_plateGBAta_b(0, 5) = 0.76
        a_plateGBAta_b(1, 0) = 1.82 : a_plateGBAta_b(1, 1) = 1.28 : a_plateGBAta_b(1, 2) = 1.08 : a_plateGBAta_b(1, 3) = 0.9 : a_plateGBAta_b(1, 4) = 0.76 : a_plateGBAta_b(1, 5) = 0.63
        a_plateGBAta_b(2, 0) = 1.39 : a_plateGBAta_b(2, 1) = 1.07 : a_plateGBAta_b(2, 2) = 0.84 : a_plateGBAta_b(2, 3) = 0.72 : a_plateGBAta_b(2, 4) = 0.62 : a_plateGBAta_b(2, 5) = 0.52
        a_plateGBAta_b(3, 0) = 1.12 : a_plateGBAta_b(3, 1) = 0.9 : a_plateGBAta_b(3, 2) = 0.72 : a_plateGBAta_b(3, 3) = 0.6 : a_plateGBAta_b(3, 4) = 0.52 : a_plateGBAta_b(3, 5) = 0.43
        a_plateGBAta_b(4, 0) = 0.92 : a_plateGBAta_b(4, 1) = 0.76 : a_plateGBAta_b(4, 2) = 0.62 : a_plateGBAta_b(4, 3) = 0.51 : a_plateGBAta_b(4, 4) = 0.42 : a_plateGBAta_b(4, 5) = 0.36
        a_plateGBAta_b(5, 0) = 0.76 : a_plateGBAta_b(5, 1) = 0.63 : a_plateGBAta_b(5, 2) = 0.52 : a_plateGBAta_b(5, 3) = 0.42 : a_plateGBAta_b(5, 4) = 0.35 : a_plateGBAta_b(5, 5) = 0.3

        a_plateGBAta_b1(0, 0) = 3.0 : a_plateGBAta_b1(0, 1) = 2.0 : a_plateGBAta_b1(0, 2) = 1.55 : a_plateGBAta_b1(0, 3) = 1.12 : a_plateGBAta_b1(0, 4) = 0.84 : a_plateGBAta_b1(0, 5) = 0.75
        a_plateGBAta_b1(1, 0) = 1.78 : a_plateGBAta_b1(1, 1) = 1.43 : a_plateGBAta_b1(1, 2) = 1.23 : a_plateGBAta_b1(1, 3) = 0.95 : a_plateGBAta_b1(1, 4) = 0.74 : a_plateGBAta_b1(1, 5) = 0.64
        a_plateGBAta_b1(2, 0) = 1.39 : a_plateGBAta_b1(2, 1) = 1.13 : a_plateGBAta_b1(2, 2) = 1.0 : a_plateGBAta_b1(2, 3) = 0.8 : a_plateGBAta_b1(2, 4) = 0.62 : a_plateGBAta_b1(2, 5) = 0.55
        a_plateGBAta_b1(3, 0) = 1.1 : a_plateGBAta_b1(3, 1) = 0.91 : a_plateGBAta_b1(3, 2) = 0.82 : a_plateGBAta_b1(3, 3) = 0.68 : a_plateGBAta_b1(3, 4) = 0.53 : a_plateGBAta_b1(3, 5) = 0.47
        a_plateGBAta_b1(4, 0) = 0.9 : a_plateGBAta_b1(4, 1) = 0.76 : a_plateGBAta_b1(4, 2) = 0.68 : a_plateGBAta_b1(4, 3) = 0.57 : a_plateGBAta_b1(4, 4) = 0.45 : a_plateGBAta_b1(4, 5) = 0.4
        a_plateGBAta_b1(5, 0) = 0.75 : a_plateGBAta_b1(5, 1) = 0.62 : a_plateGBAta_b1(5, 2) = 0.57 : a_plateGBAta_b1(5, 3) = 0.47 : a_plateGBAta_b1(5, 4) = 0.38 : a_plateGBAta_b1(5, 5) = 0.33

        a_plateGBAta_b2(0, 0) = 3.0 : a_plateGBAta_b2(0, 1) = 1.64 : a_plateGBAta_b2(0, 2) = 1.2 : a_plateGBAta_b2(0, 3) = 0.97 : a_plateGBAta_b2(0, 4) = 0.78 : a_plateGBAta_b2(0, 5) = 0.64
        a_plateGBAta_b2(1, 0) = 1.73 : a_plateGBAta_b2(1, 1) = 1.31 : a_plateGBAta_b2(1, 2) = 1.03 : a_plateGBAta_b2(1, 3) = 0.84 : a_plateGBAta_b2(1, 4) = 0.68 : a_plateGBAta_b2(1, 5) = 0.57
        a_plateGBAta_b2(2, 0) = 1.32 : a_plateGBAta_b2(2, 1) = 1.08 : a_plateGBAta_b2(2, 2) = 0.88 : a_plateGBAta_b2(2, 3) = 0.74 : a_plateGBAta_b2(2, 4) = 0.6 : a_plateGBAta_b2(2, 5) = 0.5
        a_plateGBAta_b2(3, 0) = 1.04 : a_plateGBAta_b2(3, 1) = 0.9 : a_plateGBAta_b2(3, 2) = 0.76 : a_plateGBAta_b2(3, 3) = 0.64 : a_plateGBAta_b2(3, 4) = 0.54 : a_plateGBAta_b2(3, 5) = 0.44
        a_plateGBAta_b2(4, 0) = 0.87 : a_plateGBAta_b2(4, 1) = 0.76 : a_plateGBAta_b2(4, 2) = 0.63 : a_plateGBAta_b2(4, 3) = 0.54 : a_plateGBAta_b2(4, 4) = 0.44 : a_plateGBAta_b2(4, 5) = 0.38
        a_plateGBAta_b2(5, 0) = 0.71 : a_plateGBAta_b2(5, 1) = 0.61 : a_plateGBAta_b2(5, 2) = 0.53 : a_plateGBAta_b2(5, 3) = 0.45 : a_plateGBAta_b2(5, 4) = 0.38 : a_plateGBAta_b2(5, 5) = 0.3

        ' Both patch sides are divided by B; the B1 ≤ B check in mRecalculateAll keeps B1/B within
        ' the 0-to-1 row axis.
        L1_b = mL1 / mPlateB
        B1_b = mB1 / mPlateB

        If a_b <= 1.4 Then
            ' L1/B is clamped to the column range of the 1.0 table; the 1.4 table takes it
            ' unclamped, since L1 ≤ L ≤ 1.4 B in this branch.
            Call DoubleInterpolation(a_plateGBAta_b, i_array_2, j_array_2, Math.Min(L1_b, 1.0F), B1_b, temp1)
            tempB = temp1
            Call DoubleInterpolation(a_plateGBAta_b1, i_array_1, j_array_2, L1_b, B1_b, temp2)
            temp1 = temp2
            ' Example: beta 0.8 from the 1.0 table and 0.6 from the 1.4 table give 0.7 at L/B =
            ' 1.2.
            mBeta = LinearInterp(1.0#, tempB, 1.4, temp1, a_b)
        ElseIf a_b <= 2.0 Then
            ' Clamped to the 1.4 table's axis; the 2.0 table's axis reaches L1/B = 2, which L1 ≤ L
            ' ≤ 2 B covers in this branch.
            Call DoubleInterpolation(a_plateGBAta_b1, i_array_1, j_array_2, Math.Min(L1_b, 1.4F), B1_b, temp1)
            tempB = temp1
            Call DoubleInterpolation(a_plateGBAta_b2, j_array_1, j_array_2, L1_b, B1_b, temp2)
            temp1 = temp2
            mBeta = LinearInterp(1.4, tempB, 2.0, temp1, a_b)
        Else
            ' Above a ratio of 2.0, the 2.0 table is used with no adjustment for the actual ratio.
            Call DoubleInterpolation(a_plateGBAta_b2, j_array_1, j_array_2, L1_b, B1_b, temp1)
            mBeta = temp1
        End If
        ' Stress = beta * W / t^2, with W converted from kN to N.
        mStressCalc = mBeta * mAppliedLoad * 1000.0 / (mPlateT ^ 2)
    End Sub

    ''' <summary>
    ''' Case code 81: uniform pressure on a plate fixed on all edges. beta1 gives the stress at the
    ''' centre of side L, reported as negative, and beta2 the centre stress; ratios beyond 3 use the
    ''' last coefficients.
    ''' </summary>
    Private Sub Roark_8a(ByRef a_b As Single)
        'case 8a. all four edges fixed. load is a uniform pressure over surface of the Area
        '1) create empirical list for case 8
        Dim iNum As Short = 7
        Dim ratio_b_a(iNum) As Single
        Dim AlphaArray(iNum) As Single
        Dim Beta1Array(iNum) As Single
        Dim Beta2Array(iNum) As Single

        ratio_b_a(0) = 0 : ratio_b_a(1) = 1 : ratio_b_a(2) = 1.2 : ratio_b_a(3) = 1.4 : ratio_b_a(4) = 1.6 : ratio_b_a(5) = 1.8
        ratio_b_a(6) = 2.0 : ratio_b_a(7) = 3.0

        AlphaArray(0) = 0 : AlphaArray(1) = 0.0138 : AlphaArray(2) = 0.0188 : AlphaArray(3) = 0.0226 : AlphaArray(4) = 0.0251
        AlphaArray(5) = 0.0267 : AlphaArray(6) = 0.0277 : AlphaArray(7) = 0.0284

        Beta1Array(0) = 0 : Beta1Array(1) = 0.3078 : Beta1Array(2) = 0.3834 : Beta1Array(3) = 0.4356 : Beta1Array(4) = 0.468
        Beta1Array(5) = 0.4872 : Beta1Array(6) = 0.4974 : Beta1Array(7) = 0.5

        Beta2Array(0) = 0 : Beta2Array(1) = 0.1386 : Beta2Array(2) = 0.1794 : Beta2Array(3) = 0.2094 : Beta2Array(4) = 0.2286
        Beta2Array(5) = 0.2406 : Beta2Array(6) = 0.2472 : Beta2Array(7) = 0.25

        'case 8a
        mAlpha = CalculateFactor(iNum, a_b, ratio_b_a, AlphaArray)
        mBeta = CalculateFactor(iNum, a_b, ratio_b_a, Beta1Array)
        mBeta2 = CalculateFactor(iNum, a_b, ratio_b_a, Beta2Array)
        ' The minus sign marks the edge stress at the centre of side L, kept apart from the centre
        ' stress in mStressCalc2.
        mStressCalc = -mBeta * mAppliedLoad / 1000 * (mPlateB ^ 2) / (mPlateT ^ 2)
        mStressCalc2 = mBeta2 * mAppliedLoad / 1000 * (mPlateB ^ 2) / (mPlateT ^ 2)
        mDelta = mAlpha * mAppliedLoad / 1000 * (mPlateB ^ 4) / (mconE_young * (mPlateT ^ 3))

    End Sub

    ''' <summary>
    ''' Case code 82: total load W over a central circle of radius ro, with all edges fixed. Index 0
    ''' repeats index 1's values, so the lowest interval holds the ratio-1 coefficients instead of
    ''' dropping to zero; ratios beyond 3 use the last entries.
    ''' </summary>
    Private Sub Roark_8b(ByRef a_b As Single)
        'case 8, both ends fixed same parameters as 1b
        Dim iNum As Short = 7
        Dim ratio_b_a(iNum) As Single
        Dim AlphaArray(iNum) As Single
        Dim Beta1Array(iNum) As Single
        Dim Beta2Array(iNum) As Single


        ratio_b_a(0) = 0 : ratio_b_a(1) = 1 : ratio_b_a(2) = 1.2 : ratio_b_a(3) = 1.4 : ratio_b_a(4) = 1.6 : ratio_b_a(5) = 1.8
        ratio_b_a(6) = 2.0 : ratio_b_a(7) = 3.0

        Beta1Array(0) = -0.238 : Beta1Array(1) = -0.238 : Beta1Array(2) = -0.078 : Beta1Array(3) = 0.011 : Beta1Array(4) = 0.053
        Beta1Array(5) = 0.068 : Beta1Array(6) = 0.067 : Beta1Array(7) = 0.067

        Beta2Array(0) = 0.7542 : Beta2Array(1) = 0.7542 : Beta2Array(2) = 0.894 : Beta2Array(3) = 0.9624 : Beta2Array(4) = 0.9906
        Beta2Array(5) = 1.0 : Beta2Array(6) = 1.004 : Beta2Array(7) = 1.008

        AlphaArray(0) = 0.0611 : AlphaArray(1) = 0.0611 : AlphaArray(2) = 0.0706 : AlphaArray(3) = 0.0754 : AlphaArray(4) = 0.0777
        AlphaArray(5) = 0.0786 : AlphaArray(6) = 0.0788 : AlphaArray(7) = 0.0791

        'case 8b
        mAlpha = CalculateFactor(iNum, a_b, ratio_b_a, AlphaArray)
        mBeta = CalculateFactor(iNum, a_b, ratio_b_a, Beta1Array)
        mBeta2 = CalculateFactor(iNum, a_b, ratio_b_a, Beta2Array)
        ' Trace output for the debugger only; it has no effect on the results.
        Debug.Print("Case 8b")
        Debug.Print("beta1 = " + Format(mBeta, "0.0000"))
        Debug.Print("beta2 = " + Format(mBeta2, "0.0000"))
        Debug.Print("alpha = " + Format(mAlpha, "0.0000"))
        ' The centre stress uses the same logarithmic form as case 12, adding beta1, which can be
        ' negative; mStressCalc2 is the side-L edge stress, -beta2 * W / t^2.
        mStressCalc = 3 * mAppliedLoad * 1000.0 / (2 * mconPi * (mPlateT ^ 2)) * (1.3 * System.Math.Log(2 * mPlateB / (mconPi * mRo)) + mBeta)
        mStressCalc2 = -mBeta2 * mAppliedLoad * 1000 / (mPlateT ^ 2)
        mDelta = mAlpha * mAppliedLoad * 1000 * (mPlateB ^ 2) / (mconE_young * (mPlateT ^ 3))
        Debug.Print("mstresscalc, at centre = " + Format(mStressCalc, "0.0000"))
        Debug.Print("mstresscalc, at centreL = " + Format(mStressCalc2, "0.0000"))
    End Sub

    ''' <summary>
    ''' Central recompute run on every input edit, case click and file load. The order matters:
    ''' results and the error strip are cleared, the case code is chosen, the input labels are set,
    ''' and validation then stops early with a message on bad input, leaving the results blank.
    ''' DisplayResults runs only after a Roark_* routine has filled the fields.
    ''' </summary>
    Private Sub mRecalculateAll()

        ' Zeroed on each pass so no earlier deflection survives into this one.
        mDelta = 0
        lblResults_0.Text = ""
        lblResults_1.Text = ""
        lblResults_2.Text = ""
        lblResults_3.Text = ""
        lblResults_4.Text = ""
        lblResults_5.Text = ""
        lblResults_6.Text = ""
        lblResults_7.Text = ""
        lblResults_8.Text = ""
        lblResults_9.Text = ""

        ' Control colour with empty text hides the error strip.
        Call DisplayError(SystemColors.Control, "")

        'select case based on load case
        Select Case TabPlate.SelectedIndex

            Case 0 'rectangular plate simply supported
                ' Select Case True takes the first checked button; if none is checked, the
                ' previous code and description stay in force.
                Select Case True
                    Case optCase1_0.Checked
                        'case 1a
                        mintLoadCase = 11
                        mstrLoadDescription = "Table 26, case 1a"
                    Case optCase1_1.Checked
                        'case 1b
                        mintLoadCase = 12
                        mstrLoadDescription = "Table 26, case 1b"
                    Case optCase1_2.Checked
                        'case 1c
                        mintLoadCase = 13
                        mstrLoadDescription = "Table 26, case 1c"
                End Select
            Case 1 'rectangular plate fixed on all sides
                Select Case True
                    Case optCase8_0.Checked
                        'case 8a
                        mintLoadCase = 81
                        mstrLoadDescription = "Table 26, case 8a"
                    Case optCase8_1.Checked
                        'case 8b
                        mintLoadCase = 82
                        mstrLoadDescription = "Table 26, case 8b"
                End Select
        End Select

        'select case based on load case, and change label and textboxes. use required resolution values as native values
        Call SetScreenDisplay()

        ' Incomplete dimensions end the pass silently; the input labels are already set, so the
        ' user can keep typing.
        If mPlateL = 0 Or mPlateB = 0 Or mPlateT = 0 Then Exit Sub

        ' The tables are indexed by L/B ≥ 1, so B must be the shorter side.
        If mPlateB > mPlateL Then
            Call DisplayError(Color.Red, "B > L")
            Exit Sub
        End If

        'get all variables
        Dim ab_ratio As Single
        ' For example, L = 1500 and B = 1000 give 1.5.
        ab_ratio = mPlateL / mPlateB
        Select Case mintLoadCase
            Case 11   'case 1a Uniform over entire plate
                Call Roark_1a(ab_ratio)
            Case 12 'case 1b,load W uniformly over central circle radius ro, length L and breadth B
                ' ro is read straight from text box 4, because DataInput stores nothing for boxes
                ' 4 and 5; Val reads the leading number and gives 0 for blank or non-numeric text,
                ' which the next check catches.
                mRo = CSng(Val(txt_input_4.Text))
                If mRo <= 0 Then
                    Call DisplayError(Color.Red, "Enter value for ro")
                    Exit Sub
                End If
                If mRo > mPlateB Then
                    Call DisplayError(Color.Red, "ro > B")
                    Exit Sub
                End If
                Call Roark_1b(ab_ratio)
            Case 13 'case c. load W uniformly over central rectangular area, with dimensions L1,L.B1,B
                mL1 = CSng(Val(txt_input_4.Text))
                mB1 = CSng(Val(txt_input_5.Text))
                If mL1 <= 0 Or mB1 <= 0 Then
                    Call DisplayError(Color.Red, "Enter value for L1 or B1")
                    Exit Sub
                End If
                ' The load patch may not exceed the plate in either direction.
                If mL1 > mPlateL Then
                    Call DisplayError(Color.Red, " L1 > L")
                    Exit Sub
                End If
                If mB1 > mPlateB Then
                    Call DisplayError(Color.Red, " B1 > B")
                    Exit Sub
                End If
                Call Roark_1c(ab_ratio)
            Case 81 ' case 8a
                Call Roark_8a(ab_ratio)
            Case 82 'case 8b
                mRo = CSng(Val(txt_input_4.Text))
                If mRo <= 0 Then
                    Call DisplayError(Color.Red, "Enter value for ro")
                    Exit Sub
                End If
                If mRo > mPlateB Then
                    Call DisplayError(Color.Red, "ro > B")
                    Exit Sub
                End If
                Call Roark_8b(ab_ratio)
        End Select

        'display results
        If mintLoadCase > 0 Then Call DisplayResults()
    End Sub
    ''' <summary>
    ''' Shows the load box for every case and labels it as a pressure (11, 81) or a total load (12,
    ''' 13, 82); box 4 appears for ro or L1, and box 5 only for B1 in case 13. Code 0 changes
    ''' nothing, so the hidden state set at form load remains.
    ''' </summary>
    Private Sub SetScreenDisplay()
        'change labels for input data depending on load case
        Select Case mintLoadCase
            Case 11, 81 'full plate loading. the load is a uniformly distributed load
                lblIn_3.Text = "UDL (kPa)" : lblIn_4.Text = "" : lblIn_5.Text = ""
                txt_input_3.Visible = True : txt_input_4.Visible = False : txt_input_5.Visible = False
            Case 12, 82 'circular load patch
                lblIn_3.Text = "total W (kN)" : lblIn_4.Text = "radius ro (mm)" : lblIn_5.Text = ""
                txt_input_3.Visible = True : txt_input_4.Visible = True : txt_input_5.Visible = False
            Case 13 'rectangular loading area
                lblIn_3.Text = "total W (kN)" : lblIn_4.Text = "L1 (//L) (mm)" : lblIn_5.Text = "B1 (//B) (mm)"
                txt_input_3.Visible = True : txt_input_4.Visible = True : txt_input_5.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' Red with text flags invalid input; SystemColors.Control with empty text clears the flag.
    ''' </summary>
    Private Sub DisplayError(ByRef colour As System.Drawing.Color, ByRef message As String)
        lblError.BackColor = colour
        lblError.Text = message
    End Sub
    ''' <summary>
    ''' Fills result labels 0-6 with the current case's formula, coefficients and stresses, then
    ''' label 7 with the deflection and label 8 with a warning when the deflection exceeds half the
    ''' thickness.
    ''' </summary>
    Private Sub DisplayResults()
        Dim deltaCond As String
        Select Case mintLoadCase
            Case 11
                'case 1a
                lblResults_0.Text = "stress     = " + mchrBeta + ".pressure.B^2 / t^2"
                lblResults_1.Text = "deflection = " + mchrAlpha + ".pressure.B^4 /E.t^3"
                lblResults_2.Text = mchrAlpha + "        = " + Format(mAlpha, "0.000")
                lblResults_3.Text = mchrBeta + "       = " + Format(mBeta, "0.000")
                lblResults_4.Text = ""
                lblResults_5.Text = "Max. stress  (MPa) = " + Format(mStressCalc, "#,0.00")
                lblResults_6.Text = ""
            Case 12
                'case 1b. circular load patch
                lblResults_0.Text = "stress     = 3W/(2.pi.t^2)[(1+v)ln(2B/(pi.ro)) + beta]"
                lblResults_1.Text = "deflection = " + mchrAlpha + ".W.B^2 /E.t^3"
                lblResults_2.Text = mchrAlpha + "        = " + Format(mAlpha, "0.000")
                lblResults_3.Text = mchrBeta + "       = " + Format(mBeta, "0.000")
                lblResults_4.Text = ""
                lblResults_5.Text = "Max. stress  (MPa) = " + Format(mStressCalc, "#,0.00")
                lblResults_6.Text = ""
            Case 13 'case 1c
                lblResults_0.Text = "stress     = " + mchrBeta + ".W/t^2"
                lblResults_1.Text = mchrBeta + "       = " + Format(mBeta, "0.000")
                lblResults_2.Text = ""
                lblResults_3.Text = ""
                lblResults_4.Text = ""
                lblResults_5.Text = "Max. stress (MPa)= " + Format(mStressCalc, "#,0.00")
                lblResults_6.Text = ""
            Case 81
                lblResults_0.Text = "stress     = " + mchrBeta + ".pressure.B^2 / t^2"
                lblResults_1.Text = "deflection = " + mchrAlpha + ".pressure.B^4 /E.t^3"
                lblResults_2.Text = mchrAlpha + "      = " + Format(mAlpha, "0.000")
                lblResults_3.Text = mchrBeta + "1      = " + Format(mBeta, "0.000")
                lblResults_4.Text = mchrBeta + "2      = " + Format(mBeta2, "0.000")
                lblResults_5.Text = "Stress, side L  (MPa) = " + Format(mStressCalc, "#,0.00")
                lblResults_6.Text = "Stress, centre  (MPa) = " + Format(mStressCalc2, "#,0.00")
            Case 82
                lblResults_0.Text = "stress     = 3W/(2.pi.t^2 [(1+v) ln(2B/(pi.ro))+beta1]"
                lblResults_1.Text = "deflection = " + mchrAlpha + ".W.B^2 /E.t^3"
                lblResults_2.Text = mchrAlpha + "      = " + Format(mAlpha, "0.000")
                lblResults_3.Text = mchrBeta + "1      = " + Format(mBeta, "0.000")
                lblResults_4.Text = mchrBeta + "2      = " + Format(mBeta2, "0.000")
                lblResults_5.Text = "Stress, side L (MPa) = " + Format(mStressCalc2, "#,0.00")
                lblResults_6.Text = "Stress, centre (MPa) = " + Format(mStressCalc, "#,0.00")

        End Select

        'deflection is the same for all cases
        'check for allowable deflection based on code criteria
        If mintLoadCase <> 13 Then ' not case 1c
            ' Example: B = 1000 and a deflection of 2.17 mm append "(B / 461 )".
            deltaCond = "Deflection  " + mchrDelta + "  (mm) =  " + Format(mDelta, "#,0.00")
            'check for allowable deflection as per Roark (<=t/2)
            'display deflection as a ratio of the plate dimension. prevents display of -1.#29e-56
            If mDelta > 0 Then
                deltaCond = deltaCond + "     (B / " + Format(mPlateB / mDelta, "#,0 )")
                ' With t = 10 mm, any deflection above 5 mm turns label 8 yellow and shows the
                ' warning.
                If mDelta > 0.5 * mPlateT Then
                    Dim conText As String = "Warning.  " + mchrDelta + " > t/2  (Roark design assumption)"
                    lblResults_8.BackColor = Color.Yellow
                    lblResults_8.BorderStyle = BorderStyle.FixedSingle
                    lblResults_8.Text = conText
                Else
                    lblResults_8.BackColor = Color.FromKnownColor(KnownColor.Control)
                    lblResults_8.Text = ""
                    lblResults_8.BorderStyle = BorderStyle.None
                End If
            End If
        Else
            ' Case 13 computes no deflection, so the deflection line is blank.
            deltaCond = ""
        End If
        lblResults_7.Text = deltaCond
        lblResults_9.Text = mstrLoadDescription
    End Sub
    ''' <summary>
    ''' Menu exit shares the File &gt; Exit close path.
    ''' </summary>
    Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        mnuFileExit_Click(mnuFileExit, New System.EventArgs())
    End Sub

    Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The fixed-edge buttons are cleared by hand so that only one case button stays checked across
    ''' both tabs; the pass then recomputes and moves focus to the load box.
    ''' </summary>
    Private Sub optCase1_Selected()
        optCase8_0.Checked = False
        optCase8_1.Checked = False
        Call mRecalculateAll()
        txt_input_3.Focus()
    End Sub

    ''' <summary>
    ''' The mirror of optCase1_Selected: it clears the three simply supported buttons before
    ''' recomputing.
    ''' </summary>
    Private Sub optCase8_Selected()
        optCase1_0.Checked = False
        optCase1_1.Checked = False
        optCase1_2.Checked = False
        Call mRecalculateAll()
        txt_input_3.Focus()
    End Sub

    ''' <summary>
    ''' Stores L, B, t or the load from the box with this index, then recomputes. Indexes 4 and 5
    ''' only trigger the recompute, because mRecalculateAll reads those boxes itself. Val gives 0
    ''' for blank or non-numeric text, which halts the recompute at the dimension check.
    ''' </summary>
    Private Sub DataInput(ByVal index As Short)
        Select Case index
            Case 0 'plate length
                mPlateL = Val(txt_input_0.Text)
            Case 1 'plate breadth
                mPlateB = Val(txt_input_1.Text)
            Case 2 'plate thickness
                mPlateT = Val(txt_input_2.Text)
            Case 3 'UDL pressure
                mAppliedLoad = Val(txt_input_3.Text)
        End Select

        Call mRecalculateAll()
    End Sub

    ''' <summary>
    ''' Evaluates the straight line through (d1, v1) and (d2, v2) at dx, also extrapolating outside
    ''' them. Example: (1.0, 0.8) and (1.4, 0.6) at dx = 1.2 give 0.8 - 0.5 * 0.2 = 0.7. Equal
    ''' abscissae would divide by zero, so it shows a message box and returns 0.
    ''' </summary>
    Private Function LinearInterp(ByVal d1 As Single, ByVal v1 As Single, ByVal d2 As Single, ByVal v2 As Single, ByVal dx As Single) As Single
        'this function interpolates by calculating the gradient of the linear function.
        If d1 = d2 Then
            MsgBox("LinearInterpolation, distances d1 and d2 are equal")
            Return 0
        End If

        LinearInterp = v1 + (v2 - v1) / (d2 - d1) * (dx - d1)

    End Function

    ''' <summary>
    ''' Bilinear lookup: VarArray is indexed by row for Yval on YArray and column for Xval on
    ''' XArray. It finds the bracketing interval on each axis, interpolates down the left and right
    ''' columns at Yval, then across at Xval. Example on the 1.0 table of Roark_1c, with L1/B = 0.3
    ''' and B1/B = 0.2: rows 1-2 and columns 1-2 give left 1.28, right 1.08 and a result of 1.18.
    ''' </summary>
    Private Sub DoubleInterpolation(ByRef VarArray(,) As Single, ByRef XArray() As Single, ByRef YArray() As Single, ByRef Xval As Single, ByRef Yval As Single, ByRef Result As Single)
        'subroutine to perform a double linear interpolation and give result by reference

        Dim yindexThere, yIndexElse, yTop, yBot, XIndexLeft, XIndexRight, XLeft, XRight As Single 'scalars used for limiting values
        Dim leftzhi, leftzelo, rightzhi, rightzelo, leftValue, rightValue As Single 'z values for interpolation 
        Dim tempyElo, tempzlo, tempzhi, ytemp As Single
        Dim i, j, a, b As Short

        'find the index of the array positions which surround the required input values
        'y limits
        a = LBound(YArray)
        b = UBound(YArray) - 1
        For i = a To b
            ' The intervals are closed, so a value on a grid point matches two of them and the
            ' later one wins; a value off the axis matches none, leaving bounds and indices at
            ' zero, and LinearInterp then returns 0 after its message.
            If Yval >= YArray(i) And Yval <= YArray(i + 1) Then
                yBot = (YArray(i))
                yTop = (YArray(i + 1))
                yIndexElse = i
                yindexThere = i + 1
            End If
        Next i

        'x limits
        a = LBound(XArray)
        b = UBound(XArray) - 1
        For j = a To b
            If Xval >= XArray(j) And Xval <= XArray(j + 1) Then
                XLeft = (XArray(j))
                XRight = (XArray(j + 1))
                XIndexLeft = j
                XIndexRight = j + 1
            End If
        Next j

        'get arrary values from y indexes
        leftzelo = VarArray(CInt(yIndexElse), CInt(XIndexLeft))
        leftzhi = VarArray(CInt(yindexThere), CInt(XIndexLeft))
        rightzelo = VarArray(CInt(yIndexElse), CInt(XIndexRight))
        rightzhi = VarArray(CInt(yindexThere), CInt(XIndexRight))

        'interpolate values for x
        leftValue = LinearInterp(yBot, leftzelo, yTop, leftzhi, Yval)
        rightValue = LinearInterp(yBot, rightzelo, yTop, rightzhi, Yval)
        Result = LinearInterp(XLeft, leftValue, XRight, rightValue, Xval)

    End Sub

    ''' <summary>
    ''' Writes nine lines: a title, then L, B, t and the load via Str (which puts a leading space
    ''' before positive numbers), the raw text of boxes 4 and 5, the case code and the description.
    ''' OpenDataFile reads them back in exactly this order.
    ''' </summary>
    Private Sub SaveDataFile(ByRef fname As String)
        Dim RoarkFile As Short

        RoarkFile = FreeFile()
        FileOpen(RoarkFile, fname, OpenMode.Output)
        PrintLine(RoarkFile, "Roark Plates")
        PrintLine(RoarkFile, Str(mPlateL))
        PrintLine(RoarkFile, Str(mPlateB))
        PrintLine(RoarkFile, Str(mPlateT))
        PrintLine(RoarkFile, Str(mAppliedLoad))
        PrintLine(RoarkFile, txt_input_4.Text)
        PrintLine(RoarkFile, txt_input_5.Text)
        PrintLine(RoarkFile, mintLoadCase)
        PrintLine(RoarkFile, mstrLoadDescription)
        FileClose(RoarkFile)

    End Sub
    ''' <summary>
    ''' Reads the nine-line layout written by SaveDataFile and skips the title line. Each text-box
    ''' assignment fires TextChanged and so a recompute; the case code then selects the tab and
    ''' button, and one more recompute runs before the description line overwrites
    ''' mstrLoadDescription. A short file makes LineInput throw; Finally still closes the file and
    ''' OpenFile reports the error.
    ''' </summary>
    Private Sub OpenDataFile(ByRef fname As String)
        'read the file and assign variables
        Dim RoarkFile As Short
        Dim textLine As String

        RoarkFile = FreeFile()
        FileOpen(RoarkFile, fname, OpenMode.Input)
        Try

        textLine = LineInput(RoarkFile) 'first line contains text

        textLine = LineInput(RoarkFile) 'second line lcontains length
        txt_input_0.Text = textLine

        textLine = LineInput(RoarkFile) 'third line contains width
        txt_input_1.Text = textLine
        textLine = LineInput(RoarkFile) 'fourth line contains thickness
        txt_input_2.Text = textLine
        textLine = LineInput(RoarkFile) 'line contains UDL
        txt_input_3.Text = textLine
        textLine = LineInput(RoarkFile)
        txt_input_4.Text = textLine
        textLine = LineInput(RoarkFile)
        txt_input_5.Text = textLine

        textLine = LineInput(RoarkFile) 'line contains case number
        ' Val followed by CShort: a non-numeric line gives 0, which matches none of the cases
        ' below.
        mintLoadCase = CShort(Val(textLine)) 'line contains loading case

        'set tab and case radio button
        Select Case mintLoadCase
            ' Setting Checked in code raises no Click event, so mRecalculateAll is called
            ' explicitly afterwards.
            Case 11 : TabPlate.SelectedIndex = 0 : optCase1_0.Checked = True
            Case 12 : TabPlate.SelectedIndex = 0 : optCase1_1.Checked = True
            Case 13 : TabPlate.SelectedIndex = 0 : optCase1_2.Checked = True
            Case 81 : TabPlate.SelectedIndex = 1 : optCase8_0.Checked = True
            Case 82 : TabPlate.SelectedIndex = 1 : optCase8_1.Checked = True
        End Select
        Call mRecalculateAll()

        textLine = LineInput(RoarkFile) 'line contains load description
        mstrLoadDescription = textLine

        Finally
            FileClose(RoarkFile)
        End Try

    End Sub
    ''' <summary>
    ''' Any file can be chosen; OpenFile handles read errors and the recent-files update.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        Dim Dlg As OpenFileDialog
        Dlg = dlgOpen
        Dlg.Title = "Open existing elements file"
        Dlg.Filter = "All files (*.*)|*.*"
        If Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Call OpenFile(Dlg.FileName)
        End If
        Dlg = Nothing
    End Sub
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        General1.DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)

    End Sub

    ''' <summary>
    ''' After the write, the name joins the recent-files list.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        Dim Dlg As SaveFileDialog
        Dlg = dlgSave
        Dlg.Title = "Save section data"
        If Dlg.ShowDialog() = DialogResult.OK Then
            SaveDataFile(Dlg.FileName)
            m_MruList.Add(Dlg.FileName)
        End If
        Dlg = Nothing
    End Sub

    ''' <summary>
    ''' Each input box hands focus entry to the shared General1.Got_focus_txt helper.
    ''' </summary>
    Private Sub txt_input_0_Enter() Handles txt_input_0.Enter
        Call General1.Got_focus_txt(txt_input_0)
    End Sub

    Private Sub txt_input_1_Enter() Handles txt_input_1.Enter
        Call General1.Got_focus_txt(txt_input_1)
    End Sub

    Private Sub txt_input_2_Enter() Handles txt_input_2.Enter
        Call General1.Got_focus_txt(txt_input_2)
    End Sub

    Private Sub txt_input_3_Enter() Handles txt_input_3.Enter
        Call General1.Got_focus_txt(txt_input_3)
    End Sub

    Private Sub txt_input_4_Enter() Handles txt_input_4.Enter
        Call General1.Got_focus_txt(txt_input_4)
    End Sub

    Private Sub txt_input_5_Enter() Handles txt_input_5.Enter
        Call General1.Got_focus_txt(txt_input_5)
    End Sub

    ''' <summary>
    ''' Keystrokes in all six boxes pass through the shared General1.KeyPress_TAB helper.
    ''' </summary>
    Private Sub txt_input_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_input_0.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_input_1.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_input_2.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_input_3.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_input_4.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub

    Private Sub txt_input_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_input_5.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' Leaving each box calls the shared General1.Lost_focus_txt helper.
    ''' </summary>
    Private Sub txt_input_0_Leave() Handles txt_input_0.Leave
        Call General1.Lost_focus_txt(txt_input_0)
    End Sub

    Private Sub txt_input_1_Leave() Handles txt_input_1.Leave
        Call General1.Lost_focus_txt(txt_input_1)
    End Sub

    Private Sub txt_input_2_Leave() Handles txt_input_2.Leave
        Call General1.Lost_focus_txt(txt_input_2)
    End Sub

    Private Sub txt_input_3_Leave() Handles txt_input_3.Leave
        Call General1.Lost_focus_txt(txt_input_3)
    End Sub

    Private Sub txt_input_4_Leave() Handles txt_input_4.Leave
        Call General1.Lost_focus_txt(txt_input_4)
    End Sub

    Private Sub txt_input_5_Leave() Handles txt_input_5.Leave
        Call General1.Lost_focus_txt(txt_input_5)
    End Sub

    ''' <summary>
    ''' Every change to a box's text reruns the full calculation through DataInput, including the
    ''' changes OpenDataFile makes.
    ''' </summary>
    Private Sub txt_input_0_TextChanged() Handles txt_input_0.TextChanged
        DataInput(0)
    End Sub

    Private Sub txt_input_1_TextChanged() Handles txt_input_1.TextChanged
        DataInput(1)
    End Sub

    Private Sub txt_input_2_TextChanged() Handles txt_input_2.TextChanged
        DataInput(2)
    End Sub

    Private Sub txt_input_3_TextChanged() Handles txt_input_3.TextChanged
        DataInput(3)
    End Sub

    Private Sub txt_input_4_TextChanged() Handles txt_input_4.TextChanged
        DataInput(4)
    End Sub

    Private Sub txt_input_5_TextChanged() Handles txt_input_5.TextChanged
        DataInput(5)
    End Sub

    ''' <summary>
    ''' Both fixed-edge buttons share optCase8_Selected.
    ''' </summary>
    Private Sub optCase8_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCase8_0.Click
        optCase8_Selected()
    End Sub

    Private Sub optCase8_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCase8_1.Click
        optCase8_Selected()
    End Sub


    Private Sub optCase1_0_Click() Handles optCase1_0.Click
        optCase1_Selected()
    End Sub

    Private Sub optCase1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCase1_1.Click
        optCase1_Selected()
    End Sub

    Private Sub optCase1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCase1_2.Click
        optCase1_Selected()
    End Sub

    ''' <summary>
    ''' Preview and print share PrintOutputNET; the flag only chooses the output route.
    ''' </summary>
    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        Call PrintOutputNET(True)
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Call PrintOutputNET(False)
    End Sub

End Class
