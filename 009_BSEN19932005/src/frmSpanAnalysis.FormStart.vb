' Sets up the span-analysis form on load and turns beam results into on-screen labels and printed
' text for up to five spans. Load runs a security check and then fills the shared fields: units,
' application details and end conditions. It also calls SetUpBeamsCollection, which creates the
' five cBeam objects in mcBeams that DisplayDeflections and PrintDeflections later read by 1-based
' index. BuildLoadCollectionFromDGV turns one loading grid into a Collection of cBeamLoad objects.
' PrintOutput asks for a printer and attaches Print_Output to the document's PrintPage event for
' the length of a print or preview, and that handler passes each page to PrintReport.
Option Strict Off
Option Explicit On
Imports SecureOnCloudClient

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'Beam deflection

    'Declare the object variable for the Client object

    Private Sub frmSpanAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Answer As String

        ' Returns before any set-up while IsInitialising is true, so none of the fields below are
        ' assigned on that pass.
        If IsInitialising Then Exit Sub

        'Call security check
        Dim IsSecured As Boolean = False
        ' SecurityCheck sets IsSecured through its ByRef argument. When it stays False, the End
        ' statement stops the whole application at once, so nothing below runs.
        Call SecurityCheck(IsSecured)
        If IsSecured = False Then
            End
        Else
            mRegisteredUser = RegisteredUser()
            'Get shared copy of client object
            If System.IO.File.Exists(LicenceDataFileName()) Then
                ' mClient and mLicenceDataFileName are assigned only when the licence data file
                ' exists; otherwise they keep whatever value they already had.
                mClient = Client()
                mLicenceDataFileName = LicenceDataFileName()
            End If
        End If

        'Variables
        mAppName = My.Application.Info.ProductName
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath

        'MruList
        ' Monitor the most recently used list
        m_MruList = New cMruList("SpanAnalysis", "frmMain", mnuFileM, 5)

        'Beam deflection
        lblDeflectionDefn.ForeColor = System.Drawing.Color.DarkRed
        ' The symbol held in mchrDelta is reused as a prefix in every deflection label and printed
        ' line in this class.
        lblDefln0.Text = "Maximum span deflection (" & mchrDelta & ")"
        lblDelta0.Text = "Span/max span deflection "
        cmdUseMomentValue.Visible = False
        cmdUseShearValue.Visible = False

        'Clear error display
        Call DisplayError(lblError, "clear")

        'Setup datagridview styles
        Call SetUpLoadingGrids(dgvSpan1)
        ' Every one of the five span grids gets the same set-up, one grid per possible span.
        Call SetUpLoadingGrids(dgvSpan2)
        Call SetUpLoadingGrids(dgvSpan3)
        Call SetUpLoadingGrids(dgvSpan4)
        Call SetUpLoadingGrids(dgvSpan5)

        'Set number of beams/spans
        cboSpans.Items.Add("1")
        cboSpans.Items.Add("2")
        cboSpans.Items.Add("3")
        cboSpans.Items.Add("4")
        cboSpans.Items.Add("5")
        ' Starts at the maximum of five spans, matching the five beams built by
        ' SetUpBeamsCollection and the five items added to cboSpans.
        mNumbSpans = 5
        cmdAddLoad.Enabled = False
        'Beam cursor
        hscCursor.Enabled = False

        'Pictures show pins as default - enable ends
        mEC_start = "pin"
        ' Both ends start as "pin", and for each end only the pin image is made visible, so the
        ' mEC_start and mEC_end strings agree with the pictures shown.
        im_ec_st_p.Visible = True
        im_ec_st_f.Visible = False
        im_ec_st_s.Visible = False
        mEC_end = "pin"
        im_ec_end_p.Visible = True
        im_ec_end_f.Visible = False
        im_ec_end_s.Visible = False

        'Set up beam and load collections
        Call SetUpBeamsCollection()

        'Apply section button
        cmdApplySections.BackColor = System.Drawing.Color.Yellow

        'Combo boxes
        'Sections - default
        Call mSectData.LoadSectionFiles(cboSectionFile)

        'Last selected section data type
        Answer = GetSetting("SpanAnalysis", "Sectionfile", "datafile", "American")
        'Default
        If Answer = "Your data file" Then Answer = "American"
        ' A saved choice of "Your data file" is replaced by "American" before it is shown, so that
        ' choice is never restored from settings.
        cboSectionFile.Text = Answer
        ' Setting SelectedIndex to 0 needs cboSections to hold at least one item by this point; an
        ' empty list makes the assignment throw.
        cboSections.SelectedIndex = 0

        'Units - must come before grids changed via cboSectionFile.
        Answer = GetSetting("SpanAnalysis", "frmSpanAnalysis", "Units", "SI")
        ' The saved units value decides which option button is checked; any value other than "SI"
        ' selects US units.
        mUnits = Answer
        If mUnits = "SI" Then
            optUnitsSI.Checked = True
        Else
            optUnitsUS.Checked = True
        End If

    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile

        ' Forwards the file chosen from the most-recently-used list to the same OpenFile routine.
        Call OpenFile(file_name)

    End Sub

    ''' <summary>
    ''' Builds five empty beams with IDs 1 to 5, zero span and their own new load collections, then
    ''' replaces mcBeams with a new Collection holding them in ID order. Because Collection indices
    ''' start at 1, mcBeams.Item(n) is the beam with ID n, which the display and print code rely on.
    ''' Any beams and loads held before are dropped.
    ''' </summary>
    Private Sub SetUpBeamsCollection()
        Dim nBm As cBeam, nBm2 As cBeam, nBm3 As cBeam, nBm4 As cBeam, nBm5 As cBeam
        Dim cLds As Collection, cLds2 As Collection, cLds3 As Collection
        Dim cLds4 As Collection, cLds5 As Collection

        'Set up beam collection
        nBm = New cBeam
        nBm2 = New cBeam
        nBm3 = New cBeam
        nBm4 = New cBeam
        nBm5 = New cBeam

        cLds = New Collection
        cLds2 = New Collection
        cLds3 = New Collection
        cLds4 = New Collection
        cLds5 = New Collection

        nBm.ID = 1
        nBm2.ID = 2
        nBm3.ID = 3
        nBm4.ID = 4
        nBm5.ID = 5
        nBm.Description = ""
        nBm2.Description = ""
        nBm3.Description = ""
        nBm4.Description = ""
        nBm5.Description = ""
        nBm.Span = 0
        nBm2.Span = 0
        nBm3.Span = 0
        nBm4.Span = 0
        nBm5.Span = 0
        ' Each beam gets its own Collection, so loads added to one span are not shared with
        ' another.
        nBm.cLoads = cLds
        nBm2.cLoads = cLds2
        nBm3.cLoads = cLds3
        nBm4.cLoads = cLds4
        nBm5.cLoads = cLds5

        Me.mcBeams = New Collection
        mcBeams.Add(nBm)
        mcBeams.Add(nBm2)
        mcBeams.Add(nBm3)
        mcBeams.Add(nBm4)
        mcBeams.Add(nBm5)

    End Sub


    ''' <summary>
    ''' Reads every row of the given grid into a new cBeamLoad and returns the loads in row order;
    ''' an empty grid gives an empty collection. Column 0 holds the load type text and columns 1 to
    ''' 5 hold the numeric values.
    ''' </summary>
    Private Function BuildLoadCollectionFromDGV(ByVal dgv As DataGridView) As Collection
        'Builds a collection of all loads in the dgvLoads grid
        Dim s As String
        Dim col As Short
        Dim row As Short
        Dim nLoad As cBeamLoad
        Dim cLds As Collection

        cLds = New Collection

        For row = 0 To dgv.RowCount - 1
            'Loop through rows on DPR98 loads grid
            nLoad = New cBeamLoad
            'Get name
            col = 0
            s = DGV_GetCellContents(dgv, row, col)
            nLoad.Description = s.Trim

            'Get other values into variants
            col = 1
            ' Val reads the leading number in the text and gives 0 for blank or non-numeric cells,
            ' e.g. "12.5kN" becomes 12.5 and "" becomes 0, so odd cell text raises no error here.
            nLoad.PointValue = Val(DGV_GetCellContents(dgv, row, col))
            col = 2
            nLoad.UDL1 = Val(DGV_GetCellContents(dgv, row, col))
            col = 3
            nLoad.UDL2 = Val(DGV_GetCellContents(dgv, row, col))
            col = 4
            nLoad.Dist_a = Val(DGV_GetCellContents(dgv, row, col))
            col = 5
            nLoad.Dist_b = Val(DGV_GetCellContents(dgv, row, col))
            'Set up key
            Select Case nLoad.Description
                Case "point"
                    nLoad.Key = 1
                Case "moment"
                    nLoad.Key = 2
                Case "UDL"
                    nLoad.Key = 3
                Case "trapz."
                    nLoad.Key = 4

            End Select
            cLds.Add(nLoad)
        Next

        Return cLds
    End Function


    ''' <summary>
    ''' Fills the five deflection labels and the five span/deflection labels from mcBeams, always
    ''' all five whatever mNumbSpans is.
    ''' </summary>
    Private Sub DisplayDeflections()
        'Populate the deflection labels on the form.
        Dim objBeam As cBeam
        Dim ConvFac As Double
        Dim divLimit As Integer


        ' Deflections are converted for display only: in SI, metres become millimetres (x1000);
        ' otherwise feet become inches (x12). Example: a MaxDeflection of 0.0123 in SI shows as
        ' 12.3, formatted "1.23e+1".
        If mUnits = "SI" Then
            'm to mm
            ConvFac = 1000
        Else
            'ft to in
            ConvFac = 12
        End If

        'Deflection limit -1=infinite otherwise set the limit required.
        'CONDITION: 1 in without cladding
        'CONDITION: 1 in 180 with cladding
        divLimit = 1000

        ' All labels are blanked first, so if a later span fails, its labels are left empty
        ' instead of showing an earlier result.
        lblDefln1.Text = ""
        lblDefln2.Text = ""
        lblDefln3.Text = ""
        lblDefln4.Text = ""
        lblDefln5.Text = ""

        lblDelta1.Text = ""
        lblDelta2.Text = ""
        lblDelta3.Text = ""
        lblDelta4.Text = ""
        lblDelta5.Text = ""

        'Span 1
        objBeam = mcBeams.Item(1)
        lblDefln1.Text = mchrDelta & "1=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
        ' The ratio divides Span by MaxAbsDeflection without ConvFac. A deflection not above zero
        ' shows "inf." and avoids a division by zero, and any ratio above divLimit is shown only
        ' as "> 1000". Example: span 6 with deflection 0.004 gives 1500, shown as "> 1000";
        ' deflection 0.012 gives 500, shown as "= 500".
        If objBeam.MaxAbsDeflection > 0 Then
            If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                lblDelta1.Text = "S1/" & mchrDelta & "1 > " & divLimit
            Else
                lblDelta1.Text = "S1/" & mchrDelta & "1 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0")
            End If

        Else
            lblDelta1.Text = "S1/" & mchrDelta & "1 = inf."
        End If

        'Span 2
        objBeam = mcBeams.Item(2)
        ' Spans 2 to 5 repeat the span 1 logic with their own labels, so a change to one block
        ' must be copied to the others.
        lblDefln2.Text = mchrDelta & "2=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
        If objBeam.MaxAbsDeflection > 0 Then
            If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                lblDelta2.Text = "S2/" & mchrDelta & "2 > " & divLimit
            Else
                lblDelta2.Text = "S2/" & mchrDelta & "2 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta2.Text = "S2/" & mchrDelta & "2 = inf."
        End If

        'Span 3
        objBeam = mcBeams.Item(3)
        lblDefln3.Text = mchrDelta & "3=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
        If objBeam.MaxAbsDeflection > 0 Then
            If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                lblDelta3.Text = "S3/" & mchrDelta & "3 > " & divLimit
            Else
                lblDelta3.Text = "S3/" & mchrDelta & "3 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0")
            End If

        Else
            lblDelta3.Text = "S3/" & mchrDelta & "3 = inf."
        End If

        'Span 4
        objBeam = mcBeams.Item(4)

        lblDefln4.Text = mchrDelta & "4=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
        If objBeam.MaxAbsDeflection > 0 Then
            If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                lblDelta4.Text = "S4/" & mchrDelta & "4 > " & divLimit
            Else
                lblDelta4.Text = "S4/" & mchrDelta & "4 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0")
            End If

        Else
            lblDelta4.Text = "S4/" & mchrDelta & "4 = inf."
        End If

        'Span 5
        objBeam = mcBeams.Item(5)

        lblDefln5.Text = mchrDelta & "5=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
        If objBeam.MaxAbsDeflection > 0 Then
            If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                lblDelta5.Text = "S5/" & mchrDelta & "5 > " & divLimit
            Else
                lblDelta5.Text = "S5/" & mchrDelta & "5 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta5.Text = "S5/" & mchrDelta & "5 = inf."
        End If

    End Sub

    ''' <summary>
    ''' Draws the deflections and span/deflection ratios for the first mNumbSpans beams onto the
    ''' page, starting at y. Because y is passed ByRef, it comes back at the last line used, so the
    ''' caller can carry on down the page from there.
    ''' </summary>
    Private Sub PrintDeflections(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'Print maximum deflection on span
        Dim objBeam As cBeam
        Dim ColWidth As Integer
        Dim Font As System.Drawing.Font
        Dim FontTitle As System.Drawing.Font

        Dim ConvFac As Double   'units conversion for deflection
        Dim divLimit As Integer    'deflection limit
        Dim Col1 As Integer     'left column X posn
        Dim Col2 As Single      'nth column X posn
        Dim Col3 As Single      'nth column X posn
        Dim Col4 As Single      'nth column X posn
        Dim Col5 As Single      'nth column X posn
        Dim Col6 As Single      'nth column X posn
        Dim Col7 As Single      'nth column X posn
        Dim Col8 As Single      'nth column X posn
        Dim Col9 As Single      'nth column X posn
        Dim Col10 As Single     'nth column X posn

        Dim textHeight As Single
        Dim stra As String      'deflection string

        'Printing
        Dim prnArea As System.Drawing.SizeF
        Dim prnCoord As System.Drawing.RectangleF

        ' The margin width is split into ten equal columns, and the result is rounded to a whole
        ' Integer. Example: a width of 750 gives 75, so Col4 = X + 225 and Col6 = X + 375.
        ColWidth = e.MarginBounds.Width / 10
        Col1 = e.MarginBounds.X
        Col2 = Col1 + ColWidth
        Col3 = Col1 + 2 * ColWidth
        Col4 = Col1 + 3 * ColWidth
        Col5 = Col1 + 4 * ColWidth
        Col6 = Col1 + 5 * ColWidth
        Col7 = Col1 + 6 * ColWidth
        Col8 = Col1 + 7 * ColWidth
        Col9 = Col1 + 8 * ColWidth
        Col10 = Col1 + 9 * ColWidth

        Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        FontTitle = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)

        ' The height of one line of this font on the printer's graphics drives every vertical step
        ' below.
        textHeight = Font.GetHeight(e.Graphics)
        'Printing
        prnArea = New System.Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        prnCoord = New System.Drawing.RectangleF

        If mUnits = "SI" Then
            'm to mm
            ConvFac = 1000
        Else
            'ft to in
            ConvFac = 12
        End If

        'Deflection limit -1=infinite otherwise set the limit required.
        'CONDITION: 1 in without cladding
        'CONDITION: 1 in 180 with cladding
        divLimit = 1000

        Dim nDelta As String
        If mUnits = "SI" Then
            'm to mm
            nDelta = "mm"
        Else
            'ft to in
            nDelta = "in"
        End If

        e.Graphics.DrawString("Maximum span deflections (" & mchrDelta & ")  " & nDelta, Font, Brushes.Black, Col1, y)
        y = y + textHeight
        ' Spans 1 to 3 go on one row at Col1, Col4 and Col6, and y moves down only after span 3.
        ' Spans 4 and 5 go on the next row at Col1 and Col4. With one or two spans, y does not
        ' move in this loop.
        For i As Integer = 1 To mNumbSpans
            If i = 1 Then
                objBeam = mcBeams.Item(1)
                stra = mchrDelta & "1" & "=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
                e.Graphics.DrawString(stra, Font, Brushes.Black, Col1, y)

            End If
            If i = 2 Then
                objBeam = mcBeams.Item(2)
                stra = mchrDelta & "2" & "=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
                e.Graphics.DrawString(stra, Font, Brushes.Black, Col4, y)

            End If
            If i = 3 Then
                objBeam = mcBeams.Item(3)
                stra = mchrDelta & "3" & "=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
                e.Graphics.DrawString(stra, Font, Brushes.Black, Col6, y)
                y = y + textHeight
            End If
            If i = 4 Then
                objBeam = mcBeams.Item(4)
                stra = mchrDelta & "4" & "=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
                e.Graphics.DrawString(stra, Font, Brushes.Black, Col1, y)

            End If
            If i = 5 Then
                objBeam = mcBeams.Item(5)
                stra = mchrDelta & "5" & "=" & (objBeam.MaxDeflection * ConvFac).ToString("0.00e+0")
                e.Graphics.DrawString(stra, Font, Brushes.Black, Col4, y)
            End If
        Next


        'Maximum span to deflections
        y = y + 2 * textHeight
        ' The two-line step before this heading is added to wherever the first loop left y. With
        ' three spans that gives two blank lines; with one, two, four or five spans it gives one.
        e.Graphics.DrawString("Span" & "/" & mchrDelta, Font, Brushes.Black, Col1, y)
        y = y + textHeight
        ' Uses the same row layout as the first loop, with the same zero-deflection and divLimit
        ' rules as DisplayDeflections.
        For i As Integer = 1 To mNumbSpans
            If i = 1 Then
                objBeam = mcBeams.Item(1)
                If objBeam.MaxAbsDeflection > 0 Then
                    If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                        stra = "S1/" & mchrDelta & "1 > " & divLimit
                    Else
                        stra = "S1/" & mchrDelta & "1 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0")
                    End If
                Else
                    stra = "S1/" & mchrDelta & "1 = inf."
                End If
                e.Graphics.DrawString(stra, Font, Brushes.Black, Col1, y)
            End If
            If i = 2 Then
                objBeam = mcBeams.Item(2)
                If objBeam.MaxAbsDeflection > 0 Then
                    If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                        e.Graphics.DrawString("S2/" & mchrDelta & "2 > " & divLimit, Font, Brushes.Black, Col4, y)
                    Else
                        e.Graphics.DrawString("S2/" & mchrDelta & "2 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0"), Font, Brushes.Black, Col4, y)
                    End If
                Else
                    e.Graphics.DrawString("S2/" & mchrDelta & "2 = inf.", Font, Brushes.Black, Col4, y)
                End If
            End If
            If i = 3 Then
                objBeam = mcBeams.Item(3)
                If objBeam.MaxAbsDeflection > 0 Then
                    If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                        e.Graphics.DrawString("S3/" & mchrDelta & "3 > " & divLimit, Font, Brushes.Black, Col6, y)
                    Else
                        e.Graphics.DrawString("S3/" & mchrDelta & "3 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0"), Font, Brushes.Black, Col6, y)
                    End If
                Else
                    e.Graphics.DrawString("S3/" & mchrDelta & "3 = inf.", Font, Brushes.Black, Col6, y)
                End If
                y = y + textHeight
            End If
            If i = 4 Then
                objBeam = mcBeams.Item(4)
                If objBeam.MaxAbsDeflection > 0 Then
                    If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                        e.Graphics.DrawString("S4/" & mchrDelta & "4 > " & divLimit, Font, Brushes.Black, Col1, y)
                    Else
                        e.Graphics.DrawString("S4/" & mchrDelta & "4 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0"), Font, Brushes.Black, Col1, y)
                    End If
                Else
                    e.Graphics.DrawString("S4/" & mchrDelta & "4 = inf.", Font, Brushes.Black, Col1, y)
                End If
            End If
            If i = 5 Then
                objBeam = mcBeams.Item(5)
                If objBeam.MaxAbsDeflection > 0 Then
                    If objBeam.Span / objBeam.MaxAbsDeflection > divLimit Then
                        e.Graphics.DrawString("S5/" & mchrDelta & "5 > " & divLimit, Font, Brushes.Black, Col4, y)
                    Else
                        e.Graphics.DrawString("S5/" & mchrDelta & "5 = " & (objBeam.Span / objBeam.MaxAbsDeflection).ToString("0"), Font, Brushes.Black, Col4, y)
                    End If
                Else
                    e.Graphics.DrawString("S5/" & mchrDelta & "5 = inf.", Font, Brushes.Black, Col4, y)
                End If
            End If
        Next
        ' Both fonts are created on each call and disposed here, after all drawing is done.
        Font.Dispose()
        FontTitle.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the print dialog first; Cancel leaves without printing. The margins are 40 on the left
    ''' and 10 on the right, top and bottom, in hundredths of an inch. OriginAtMargins makes drawing
    ''' coordinates start at the margin corner.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim pd As New Printing.PrintDocument
        Dim pc As New Printing.StandardPrintController
        Dim nMargins As Printing.Margins

        'printing setup
        pd.PrintController = pc

        'Select a printer and setup page
        If dlgPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
            pd.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            nMargins = New Printing.Margins(40, 10, 10, 10)
            pd.DefaultPageSettings.Margins = nMargins
            pd.OriginAtMargins = True
        Else
            pd = Nothing
            Exit Sub
        End If

        'Attach an event handler.
        AddHandler pd.PrintPage, AddressOf Print_Output

        'Output to printer or print preview
        If IsPrintPreview Then
            ' The maximised preview dialog is modal, so its pages are generated while it is open
            ' and the PrintPage handler is still attached.
            dlgPrintPreview.Document = pd
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = Windows.Forms.FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            ' With a StandardPrintController, the job is sent without a progress dialog, and the
            ' handler stays attached until Print returns.
            pd.Print()
        End If

        'Remove the event handler.
        RemoveHandler pd.PrintPage, AddressOf Print_Output
    End Sub

    ''' <summary>
    ''' PrintOutput attaches this handler before printing and removes it afterwards. Each page's
    ''' event data is passed straight to PrintReport.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        PrintReport(e)

    End Sub

End Class
