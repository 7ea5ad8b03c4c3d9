' Wraps a cAISC2010 code-check object for the main form. InputData stores the section, material,
' lengths, loads and unit system, sets unit-conversion factors and then calls RecalculateAll.
' RecalculateAll validates the inputs, derives Fy from grade and thickness when no user Fy is
' given, and switches the shared section object to inches. It then builds a fresh checker, runs
' it, and switches the section back to mm for UK input. The result properties and the screen,
' printer and Word routines all read the checker left by the last successful run, so
' RecalculateAll must reach CreateCodeCheckObject first.
#Region "Imports"
Imports System
Imports System.Diagnostics
Imports System.IO
Imports System.Drawing.Printing
#End Region

''' <summary>
''' integrates cAISCcodeCheck for use with frmMain in version 200
''' </summary>
Friend Class cAisc2005RunBLAST
#Region "Class variables"
    ''' <summary>
    ''' RecalculateAll changes the units of this section object in place. It converts it to inches
    ''' for the check and converts it back to mm only when mUnits is "UK".
    ''' </summary>
    Dim mS As cSectionProperties
    ''' <summary>
    ''' Replaced by a new instance on every run of CreateCodeCheckObject. It stays Nothing until a
    ''' run gets past the input checks, so result properties and print routines called earlier throw
    ''' NullReferenceException.
    ''' </summary>
    Dim mCC As cAISC2010
    Dim mCodeToUse As String
    ''' <summary>
    ''' Held in input units (ksi for "US", MPa otherwise). It is multiplied by mcvF only when handed
    ''' to the checker. A grade-derived value is divided by mcvF so that it lands back in input
    ''' units.
    ''' </summary>
    Dim mFy As Single
    Dim mGrade As String
    Dim mIsUserFy As Boolean
    Dim mSteelThicknessCode As String
    Dim mCmx, mCb As Single
    Dim mCmy As Single
    Dim mLcolx, mLb, mLcoly As Single
    ''' <summary>
    ''' Moments and shear are stored as absolute values. Pu keeps its sign, because a negative Pu
    ''' marks tension for the slenderness limits and the equation labels.
    ''' </summary>
    Dim mMuy, mPu, mMux, mVuy As Double
    Dim mIPmoment As String
    Dim mUnits As String
    ''' <summary>
    ''' These five factors are set by GetInputLoadFactors. For "US" they are all 1; for "UK" they
    ''' convert metric input to the units the checker works in.
    ''' </summary>
    Dim mcvL As Single
    Dim mcvA As Single
    Dim mcvP As Single
    Dim mcvF As Single
    Dim mcvM As Single
    ''' <summary>
    ''' Copied into the checker by CreateCodeCheckObject, so a change only takes effect on the next
    ''' RecalculateAll.
    ''' </summary>
    Dim mPhiFactorsSetToOne As Boolean = False
    Dim mRegisteredUser As String
    Dim mCurrentInputDataFile As String
    ''' <summary>
    ''' Late-bound Word automation objects. Print_OutputWord creates them, and every *Word helper
    ''' types through mobjWord.selection, so those helpers need Print_OutputWord to have run first.
    ''' </summary>
    Dim mobjWord As Object
    Dim mobjDoc As Object
#End Region

#Region "New_Sub"
    Sub New()
    End Sub

    ''' <summary>
    ''' The setter only stores the flag; call RecalculateAll afterwards to get results that use it.
    ''' </summary>
    Public Property PhiFactorsSetToOne() As Boolean
        Get
            Return mPhiFactorsSetToOne
        End Get
        Set(ByVal Value As Boolean)
            mPhiFactorsSetToOne = Value
        End Set
    End Property

    ''' <summary>
    ''' SaveInputData sets this value; Print_OutputWord prints it under the title when it is not
    ''' empty.
    ''' </summary>
    Public Property CurrentInputDataFile() As String
        Get
            Return mCurrentInputDataFile
        End Get
        Set(ByVal Value As String)
            mCurrentInputDataFile = Value
        End Set
    End Property
    Public ReadOnly Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
    End Property
    ''' <summary>
    ''' After RecalculateAll this is the grade-derived value when IsUserFy was False, not the Fy
    ''' originally passed in.
    ''' </summary>
    Public ReadOnly Property YieldStress() As Single
        Get
            Return mFy
        End Get
    End Property
    Public WriteOnly Property DataDisplayContents() As String
        Set(ByVal Value As String)
            ' The match ignores case. "CODEDATA" opens a window with the checker's calculation
            ' details, "REVISIONRECORD" is matched but does nothing, and any other text is
            ' ignored.
            Select Case UCase(Value)
                Case "REVISIONRECORD"
                Case "CODEDATA"
                    DisplayData(mCC.CalculationDetails, "Code check detail calculations")
            End Select
        End Set
    End Property

    Public ReadOnly Property ShearCapacity() As Double
        Get
            ' Shear capacity as computed by the last check, in the checker's working units.
            Return mCC.Vn_cap
        End Get
    End Property

    Public ReadOnly Property ShearEquation() As String
        Get
            Return mCC.Vc_eqn
        End Get
    End Property

    Public ReadOnly Property ShearIR() As Double
        Get
            ' Shear interaction ratio from the last check; values up to 1.0 count as a pass in
            ' DisplayPassFail.
            Return mCC.ir10
        End Get
    End Property

    ''' <summary>
    ''' input cross section as struct from main frmdesign
    ''' and get codecheck calculator components and output
    ''' </summary>
    Public Sub InputData(ByRef SectionObject As cSectionProperties _
       , ByVal IsUserFy As Boolean, ByVal Fy As Single, ByVal Grade As String _
       , ByVal Cb As Single, ByVal Cmx As Single, ByVal Cmy As Single, ByVal IPmoment As String _
       , ByVal Lb As Single _
       , ByVal LcolMajor As Single, ByVal LcolMinor As Single _
       , ByVal Pu As Double, ByVal Mux As Double, ByVal Muy As Double, ByVal Vuy As Double _
       , ByRef InputUnits As String, ByRef CodeToUse As String, ByRef SteelThicknessCode As String)

        'get parameters
        mS = SectionObject
        ' InputData only copies the arguments into fields, in input units; all conversion happens
        ' later in CreateCodeCheckObject or in the Fy derivation. That lets RecalculateAll be
        ' rerun on the same stored data.
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mCb = Cb
        mCmx = Cmx
        mCmy = Cmy
        mIPmoment = IPmoment
        mLb = Lb
        mLcolx = LcolMajor
        mLcoly = LcolMinor

        mPu = Pu

        ' The sign is dropped, so a Mux of -150 is stored, displayed, saved and checked as 150.
        mMux = Math.Abs(Mux)
        mMuy = Math.Abs(Muy)
        mVuy = Math.Abs(Vuy)
        mCodeToUse = CodeToUse
        mUnits = InputUnits
        mSteelThicknessCode = SteelThicknessCode

        'get load factor for metric to us analysis
        GetInputLoadFactors()
        ' Must come after GetInputLoadFactors, because both the Fy derivation and
        ' CreateCodeCheckObject use the mcv factors.
        RecalculateAll()

    End Sub

    ''' <summary>
    ''' Order matters. Errors are cleared, input is checked, and Fy is derived or range-checked, all
    ''' before the section units are touched. A data error therefore exits with mS unchanged and mCC
    ''' still holding the previous run (or Nothing).
    ''' </summary>
    Public Sub RecalculateAll()
        ' CheckInputData clears the list again, so an error found there, or in the Fy check below,
        ' is what remains shown.
        DisplayListError(frmMain.lstErrors, "CLEAR")
        Dim DError As Boolean

        ' Set to True when Cb or Cm is out of range; a bad user Fy below can also set it.
        CheckInputData(DError)
        'steel fy by thickness if required
        If mIsUserFy = False Then
            ' cSteelYield looks up Fy from the grade and a governing thickness: wall thickness for
            ' shape "O", flange thickness for every other shape.
            Dim oSY As New cSteelYield
            oSY.OutputUnits = "US"
            oSY.Grade = mGrade
            Select Case mS.Shape
                Case "O"
                    oSY.thickness = CSng(mS.tweb)
                Case Else
                    oSY.thickness = CSng(mS.Tflange)
            End Select
            ' The lookup gets the thickness in mm, so an inch section is scaled, for example 0.5
            ' in becomes 12.7.
            If mS.Units = "inch" Then oSY.thickness *= 25.4
            ' The thickness code picks the material standard. For "US" mcvF is 1, so the lookup
            ' value is used as is; for "UK" dividing by mcvF converts it to MPa. Any other code
            ' shows a message box but does not set DError, so the run continues with the previous
            ' mFy.
            Select Case mSteelThicknessCode
                Case "US"
                    mFy = oSY.FyByMaterialCode("AISC") / mcvF
                Case "EN"
                    mFy = oSY.FyByMaterialCode("EN10025") / mcvF
                Case "BS"
                    mFy = oSY.FyByMaterialCode("BS5950_2000") / mcvF
                Case Else
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select
        Else
            ' Any unit system other than "US" is range-checked as MPa. For example, 50 ksi passes
            ' and 15 ksi is rejected, while 355 MPa passes and 65 MPa is rejected, because both
            ' lower bounds are exclusive.
            Select Case mUnits
                Case "US"
                    If mFy <= 15 Or mFy > 150 Then
                        DisplayListError(frmMain.lstErrors, "Fy is < 10   or > 150")
                        DError = True
                    End If
                Case Else
                    If mFy <= 65 Or mFy > 1000 Then
                        DisplayListError(frmMain.lstErrors, "Fy is < 65  or > 1000")
                        DError = True
                    End If
            End Select
        End If

        ' Exit before the unit conversion, so a rejected run never leaves mS half converted.
        If DError Then Exit Sub

        'convert to inches if necessary
        If mS.Units <> "inch" Then
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If
        Dim sMsg As String

        ' A fresh checker is fed the stored inputs multiplied by the mcv factors. Nothing from an
        ' earlier run carries over.
        CreateCodeCheckObject()


        ' Fills the checker's capacities, ratios, equation names and error/warning collections
        ' that the display and print routines read.
        mCC.Codecheck()


        ' Proportions outside the code limits: the section is restored first, so the caller's
        ' object is back in its input units. The checker's error and warning messages are then
        ' listed before the run is abandoned.
        If mCC.HaveF13error = True Then
            If mUnits = "UK" Then
                'convert back to mm if necessary
                mS.ConvertUnits("in_mm")
                mS.Units = "mm"
            End If
            DisplayWarnings()
            sMsg = "The section proportions are outside the code limits." & vbCrLf & "Check the error messages"
            MsgBox(sMsg, MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' Same restore as the error path, so a UK section is back in mm after a normal run. A mm
        ' section run with any other unit system stays in inches.
        If mUnits = "UK" Then
            'convert back to mm if necessary
            mS.ConvertUnits("in_mm")
            mS.Units = "mm"
        End If

    End Sub

    ''' <summary>
    ''' Each value is scaled into checker units: with "US" all factors are 1, so Lb = 120 goes in as
    ''' 120. With "UK" lengths use mcvL, forces mcvP, moments mcvM and Fy mcvF. Cb and Cm are ratios
    ''' and pass through unscaled.
    ''' </summary>
    Private Sub CreateCodeCheckObject()
        mCC = New cAISC2010
        With mCC
            .DesignBasis_LRFDorASD = mCodeToUse
            .Section = mS

            'input design data
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF

            .Paxial = mPu * mcvP
            .Mxx = mMux * mcvM
            .Myy = mMuy * mcvM
            ' Shear is a force, so it takes the force factor, the same as the axial load.
            .Vshear = mVuy * mcvP

            'input options
            .InputUnits = mUnits
            .PhiOmegaFactorsSetToOne = mPhiFactorsSetToOne
        End With

    End Sub

    ''' <summary>
    ''' A new non-modal frmCodeData is created on each call, so repeated requests open separate
    ''' windows.
    ''' </summary>
    Private Sub DisplayData(ByRef t As String, ByRef cap As String)
        Dim f As New frmCodeData
        With f
            .txtData.Text = t
            .Text = cap
            .Show()
            .BringToFront()
        End With
    End Sub

#End Region

#Region "display"
    ''' <summary>
    ''' repackage error and warning messages
    ''' </summary>
    Private Sub DisplayWarnings()
        ' The warning list is cleared, but errors are appended to whatever the error list already
        ' holds. A beep signals that the checker reported at least one error.
        Dim oWarningMsgCollection As Collection
        Dim omsg As New cMessage

        oWarningMsgCollection = New Collection
        With frmMain
            DisplayListWarning(.lstWarnings, "CLEAR")

            'errors
            oWarningMsgCollection = mCC.ErrorsCollection
            For Each omsg In oWarningMsgCollection
                DisplayListError(.lstErrors, omsg.Message)
            Next
            If oWarningMsgCollection.Count > 0 Then Beep()

            'warnings
            oWarningMsgCollection = mCC.WarningsCollection
            For Each omsg In oWarningMsgCollection
                DisplayListWarning(.lstWarnings, omsg.Message)
            Next

            'slenderness warnings
            If mPu >= 0 Then
                ' Slenderness is worked out from input lengths and the section radii. For
                ' compression (including Pu = 0) the limit is 200; for example, Lx = 240 with rx =
                ' 1.0 gives 240 and warns. In tension, 240 is under the 300 limit and gives no
                ' warning.
                If (mLcolx / mS.rxx) > 200 Then DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 200")
                If (mLcoly / mS.ryy) > 200 Then DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 200")

            ElseIf mPu < 0 Then 'tension
                ' Tension members get the looser 300 limit; "###0" rounds the ratio to a whole
                ' number for the message.
                If (mLcolx / mS.rxx) > 300 Then DisplayListWarning(.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 300")
                If (mLcoly / mS.ryy) > 300 Then DisplayListWarning(.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 300")
            End If
        End With 'frmMain
    End Sub
    ''' <summary>
    ''' display limit state input data and results
    ''' </summary>
    Public Sub DisplayAISCcodeCheckResults()
        ' Fills the two result rows on frmMain. Row 0 shows shear capacity and ratio. Row 1 shows
        ' the combined axial-plus-bending ratio, labelled with the checker's chosen equation and
        ' the load direction.
        Dim sum As Single
        Dim sEq As String

        With frmMain

            .lblCodeClause_0.Text = "Shear.  Vc = " & Format(mCC.Vn_cap, "0.00")
            .lblCodeOut_0.Text = Format(mCC.ir10, "0.00")
            DisplayPassFail(.lblPassFail_0, mCC.ir10)

            ' Any equation name other than "H1-1a" is labelled H1-1b, and a negative Pu adds
            ' "Tens", otherwise "Comp".
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mPu < 0 Then 'tension
                    sEq = "H1-1a - Tens"
                Else
                    sEq = "H1-1a - Comp"
                End If
            Else
                If mPu < 0 Then 'tension  eqn H1-1b
                    sEq = "H1-1b - Tens"
                Else
                    sEq = "H1-1b - Comp"
                End If
            End If

            'combine ir values
            sum = mCC.ir1 + mCC.ir2 + mCC.ir3



            ' The combined ratio is the plain sum of the checker's three component ratios, for
            ' example 0.45 + 0.30 + 0.10 = 0.85, which passes.
            .lblCodeClause_1.Text = sEq
            .lblCodeOut_1.Text = Format(sum, "0.00")
            DisplayPassFail(.lblPassFail_1, sum)
        End With 'frmMain
    End Sub

    ''' <summary>
    ''' The -99 ratio hides the label. Otherwise a ratio of up to exactly 1.0 shows lime with no
    ''' text, and anything above shows red with "X". The label is late-bound, so any control with
    ''' these members works.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Object, ByRef IR As Double)
        If IR = -99 Then '"turn-off" 
            lbl.Visible = False
        Else
            lbl.Visible = True
            If IR <= 1.0 Then
                lbl.BackColor = Color.Lime
                lbl.text = ""
            Else  'fails 
                lbl.BackColor = Color.Red
                lbl.text = "X"
            End If
        End If
    End Sub
    ''' <summary>
    ''' "CLEAR" in any letter case resets the label to the system control colour with no border or
    ''' text. Any other text shows it in black on yellow with a border.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.Control)
            lbl.BorderStyle = 0
            lbl.text = ""
        Else
            lbl.BackColor = Color.Yellow
            lbl.ForeColor = Color.Black
            'make it visible
            lbl.BorderStyle = 1
            lbl.text = txt
        End If
    End Sub
    ''' <summary>
    ''' "CLEAR" in any case hides and empties the list and its caption, which is why CheckInputData
    ''' can pass "Clear". Any other text is appended and makes both visible. A message spelling
    ''' "clear" can therefore never be listed.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            frmMain.lbl_lstErrors.Visible = False
            lst.BackColor = System.Drawing.SystemColors.Control
            lst.Visible = False
            lst.Items.Clear()

        Else
            frmMain.lbl_lstErrors.Visible = True
            lst.BackColor = Color.White
            lst.ForeColor = Color.Black
            lst.Visible = True
            lst.Items.Add(txt)

        End If

    End Sub
    ''' <summary>
    ''' Works the same as DisplayListError but for the warnings list and its caption label.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        If UCase(txt) = "CLEAR" Then
            frmMain.Lbl_LstWarnings.Visible = False
            lst.BackColor = System.Drawing.SystemColors.Control
            lst.Visible = False
            lst.Items.Clear()

        Else
            frmMain.Lbl_LstWarnings.Visible = True
            lst.BackColor = Color.White
            lst.ForeColor = Color.Black
            lst.Visible = True
            lst.Items.Add(txt)

        End If

    End Sub
#End Region

    ''' <summary>
    ''' conversion factors from input units to aisc equations units
    ''' </summary>
    Private Sub GetInputLoadFactors()
        ' Only "US" and "UK" are recognised. For any other unit string the factors keep their
        ' previous values, which are 0 before the first call, and CreateCodeCheckObject would then
        ' multiply every input by them.
        Dim CC As New cCodeUnitConvert

        Select Case mUnits
            Case "US"
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1
            Case "UK"
                mcvL = CC.mm_inch
                mcvA = CC.mm2_inch2
                mcvP = CC.kN_kip
                mcvF = CC.MPa_ksi
                mcvM = CC.kNm_kipin
                CC = Nothing
        End Select
    End Sub


    ''' <summary>
    ''' On Error Resume Next skips any Word call that fails. Messages are pumped between steps; the
    ''' undo stack is cleared, the document is repaginated, background pagination is turned off, and
    ''' the screen is refreshed once and then left with updating off.
    ''' </summary>
    Private Sub PreventWordDeath(ByRef moWord As Object, ByRef objDoc As Object)
        On Error Resume Next
        Application.DoEvents()
        objDoc.UndoClear()
        objDoc.Repaginate()
        Application.DoEvents()
        moWord.Options.Pagination = False
        With moWord.Application
            .ScreenUpdating = True
            .ScreenRefresh()
            .ScreenUpdating = False
        End With
        Application.DoEvents()
    End Sub 'PreventWordDeath

#Region "Save input data"
    ''' <summary>
    ''' Writes a subset of section properties to the debug output. Debug.Print calls are compiled
    ''' only into debug builds.
    ''' </summary>
    Private Sub PrintSectionToDebug()
        Dim c As cSectionProperties
        Debug.Print("** cSectionProperties")
        c = mS
        Debug.Print("Description " & c.UserDescription)
        Debug.Print("ID " & c.ID)
        Debug.Print("Depth " & c.Depth)
        Debug.Print("Bflange " & c.Bflange)
        Debug.Print("Bflange1 " & c.Bflange1)
        Debug.Print("Bflange2 " & c.Bflange2)
        Debug.Print("Tflange " & c.Tflange)
        Debug.Print("Tflange1 " & c.Tflange1)
        Debug.Print("Tflange2 " & c.Tflange2)
        Debug.Print("Area " & c.Area)
        Debug.Print("Imajor " & c.Imajor)
        Debug.Print("Iminor " & c.Iminor)
        Debug.Print("Smajor " & c.Smajor)
        Debug.Print("Sminor " & c.Sminor)
        Debug.Print("Web stiff c/c " & c.WebStiffenerCentres)

    End Sub

    ''' <summary>
    ''' save input data to file
    ''' </summary>
    Public Sub SaveInputData(ByVal fname As String)
        ' FreeFile gives an unused file number. Output mode replaces any existing file of that
        ' name.
        Dim StreamNo As Short

        StreamNo = FreeFile()
        FileOpen(StreamNo, fname, OpenMode.Output)
        ' Stored only after FileOpen succeeds, so a failed open leaves the previous file name and
        ' window title in place.
        mCurrentInputDataFile = fname
        frmMain.Text = "AISC / API LRFD Code check.       File: " & mCurrentInputDataFile

        ' Section values go out one per line in whatever units mS currently holds. The shape and
        ' the Fabricated flag share a line, with the flag at column 11.
        With mS
            'List the contents of the output file
            PrintLine(StreamNo, "* file = " & fname)
            PrintLine(StreamNo, "* data - AISC 2005")
            PrintLine(StreamNo, .UserDescription)
            PrintLine(StreamNo, .Shape, TAB(11), .Fabricated)
            PrintLine(StreamNo, .Depth)

            PrintLine(StreamNo, .Bflange)
            PrintLine(StreamNo, .Tflange)
            PrintLine(StreamNo, .tweb)
            PrintLine(StreamNo, .Area)
            PrintLine(StreamNo, .Ixx)
            PrintLine(StreamNo, .Iyy)
            PrintLine(StreamNo, .Sxx)
            PrintLine(StreamNo, .Syy)
            PrintLine(StreamNo, .Jtorsion)
            PrintLine(StreamNo, .Iwarping)
        End With 'mS
        ' Labelled parameters and loads follow in input units. Moments and shear are saved as the
        ' stored absolute values, and Fy is saved as the grade-derived value when no user Fy was
        ' given.
        PrintLine(StreamNo, "Cb     = " & mCb)
        PrintLine(StreamNo, "Cmx    = " & mCmx)
        PrintLine(StreamNo, "Cmy    = " & mCmy)
        PrintLine(StreamNo, "Lb     = " & mLb)
        PrintLine(StreamNo, "Lx     = " & mLcolx)
        PrintLine(StreamNo, "Ly     = " & mLcoly)
        PrintLine(StreamNo, "* loads ")
        PrintLine(StreamNo, "Pu     = " & mPu)
        PrintLine(StreamNo, "Mux    = " & mMux)
        PrintLine(StreamNo, "Muy    = " & mMuy)
        PrintLine(StreamNo, "Vu     = " & mVuy)
        PrintLine(StreamNo, "Fy     = " & mFy)


        ' Closing the file number releases it for the next FreeFile.
        FileClose(StreamNo)
    End Sub
#End Region

#Region "Print"
    ''' <summary>
    ''' Cancelling the printer dialog ends here without printing. StandardPrintController prints
    ''' without the status dialog. The margins are in hundredths of an inch, 0.4 in on the left.
    ''' </summary>
    Public Sub PrintOutput(ByRef PrintDialog1 As PrintDialog, ByRef PrintPreviewDialog1 As PrintPreviewDialog, ByVal mIsPrintPreview As Boolean)
        Dim pd As New PrintDocument
        pd.PrintController = New StandardPrintController
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            pd.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
            pd.OriginAtMargins = True
        Else
            pd = Nothing
            Exit Sub
        End If
        ' Print_Output is attached for the duration of the print or preview and detached
        ' afterwards, so repeated calls do not stack handlers.
        AddHandler pd.PrintPage, AddressOf Print_Output
        If mIsPrintPreview Then
            PrintPreviewDialog1.Document = pd
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            pd.Print()
        End If
        RemoveHandler pd.PrintPage, AddressOf Print_Output
    End Sub

    ''' <summary>
    ''' Draws one page; HasMorePages is never set, so everything must fit on the first page. Nothing
    ''' is drawn below the header when the shared header routine returns False. Each section helper
    ''' takes yPos ByRef and moves it down, so their call order is the order on the page.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim colWidth As Integer
        Dim fnt, fntBold As Font
        Dim lineHeight As Single
        Dim sz As SizeF
        Dim x0 As Integer
        Dim x1, x2, x3, x4, x5, x6, x7, x8, x9, yPos As Single

        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            yPos = 180
        Else
            Exit Sub
        End If
        ' The printable width is split into ten columns. For example, a width of 750 gives
        ' colWidth 75, so x4 sits 300 units right of the margin.
        colWidth = CInt(e.MarginBounds.Width / 10)
        x0 = e.MarginBounds.X
        x1 = x0 + colWidth
        x2 = x0 + 2 * colWidth
        x3 = x0 + 3 * colWidth
        x4 = x0 + 4 * colWidth
        x5 = x0 + 5 * colWidth
        x6 = x0 + 6 * colWidth
        x7 = x0 + 7 * colWidth
        x8 = x0 + 8 * colWidth
        x9 = x0 + 9 * colWidth
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        lineHeight = fnt.GetHeight(e.Graphics)
        sz = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString(mCC.title, fntBold, Brushes.Black, x0, yPos)
        yPos += lineHeight
        PrintDesignLoads(e, yPos)
        PrintSectionData(e, yPos)
        yPos += lineHeight
        ' Circular sections (shape "O") get no web stiffener line.
        If mS.Shape <> "O" Then
            If mS.WebStiffenerCentres = 0 Then
                e.Graphics.DrawString(" Web unstiffened", fnt, Brushes.Black, x0, yPos)
            Else
                e.Graphics.DrawString(" Web stiffeners at " & mS.WebStiffenerCentres & " centres", fnt, Brushes.Black, x0, yPos)
            End If
        End If
        yPos += lineHeight
        PrintAISCoutput(e, yPos)
        yPos += 2 * lineHeight
        e.Graphics.DrawString("Code check results", fntBold, Brushes.Black, x0, yPos)
        yPos += lineHeight
        PrintCodeCheckInterActionRatios(e, yPos)

        'footer
        yPos = e.MarginBounds.Bottom - 4 * lineHeight
        e.Graphics.DrawString(General1.Footer1, fnt, Brushes.Black, x0, yPos)
        yPos += lineHeight
        e.Graphics.DrawString(General1.Footer2, fnt, Brushes.Black, x0, yPos)
        yPos += lineHeight
        e.Graphics.DrawString(General1.Footer3, fnt, Brushes.Black, x0, yPos)
        fnt.Dispose()
        fntBold.Dispose()
    End Sub

    ''' <summary>
    ''' Units follow mUnits: "UK" prints kN and kN-m, anything else kip and kip-in. Loads are shown
    ''' as stored, with the sign only on the axial load. The Mu lines show the checker's
    ''' B1-amplified moments.
    ''' </summary>
    Public Sub PrintDesignLoads(ByVal e As PrintPageEventArgs, ByRef y As Single)
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim fnt, fntBold As Font
        Dim sUnitsLength As String
        Dim lineHeight As Single
        Dim sUnitsMoment, sUnitsForce As String
        Dim sz As SizeF
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + colWidth
        Dim x2 As Single = x0 + 2 * colWidth
        Dim x3 As Single = x0 + 3 * colWidth
        Dim x4 As Single = x0 + 4 * colWidth
        Dim x5 As Single = x0 + 5 * colWidth
        Dim x6 As Single = x0 + 6 * colWidth
        Dim x7 As Single = x0 + 7 * colWidth
        Dim x8 As Single = x0 + 8 * colWidth
        Dim x9 As Single = x0 + 9 * colWidth
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        lineHeight = fnt.GetHeight(e.Graphics)
        sz = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        If mUnits = "UK" Then
            sUnitsLength = "m"
            sUnitsForce = "kN"
            sUnitsMoment = "kN-m"
        Else
            sUnitsLength = "ft"
            sUnitsForce = "kip"
            sUnitsMoment = "kip-in"
        End If
        y += lineHeight
        e.Graphics.DrawString("Design loads (limit state)", fntBold, Brushes.Black, x0, y)
        y += lineHeight
        e.Graphics.DrawString(sUnitsForce, fnt, Brushes.Black, x2, y)
        e.Graphics.DrawString(sUnitsMoment, fnt, Brushes.Black, x6, y)
        y += lineHeight
        ' "##,##0.00" adds thousands separators and two decimals, for example 1234.5 prints as
        ' 1,234.50.
        e.Graphics.DrawString("Axial load (Pu)  = " & Format(mPu, "##,##0.00"), fnt, Brushes.Black, x0, y)
        e.Graphics.DrawString("Moment x-x (Mx) = " & Format(mMux, "##,##0.00"), fnt, Brushes.Black, x4, y)
        y += lineHeight
        If mS.Shape = "O" Then
            ' For circular sections the shear line is labelled as a vector sum, and its force unit
            ' is repeated in column 2.
            e.Graphics.DrawString("Shear (vect sum) = " & Format(mVuy, "##,##0.00"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString(sUnitsForce, fnt, Brushes.Black, x2, y)
        Else
            e.Graphics.DrawString("Shear load (Vuy) = " & Format(mVuy, "##,##0.00"), fnt, Brushes.Black, x0, y)
        End If
        e.Graphics.DrawString("Moment y-y (My) = " & Format(mMuy, "##,##0.00"), fnt, Brushes.Black, x4, y)
        y += 2 * lineHeight
        e.Graphics.DrawString("Required capacity moments (Chapter C). B2 is taken as zero.", fnt, Brushes.Black, x0, y)
        y += lineHeight
        e.Graphics.DrawString("Mu(x) = " & Format(mCC.B1_Mux, "##,##0.00"), fnt, Brushes.Black, x0, y)
        e.Graphics.DrawString("Mu(y) = " & Format(mCC.B1_Muy, "##,##0.00"), fnt, Brushes.Black, x4, y)
        e.Graphics.DrawString(sUnitsMoment, fnt, Brushes.Black, x6, y)
        y += 2 * lineHeight
        fnt.Dispose()
        fntBold.Dispose()
    End Sub

    ''' <summary>
    ''' Draws effective lengths, section identity and Fy or grade, the dimensions for the shape,
    ''' section properties, radii, slenderness, and Cw for non-circular shapes. It advances y ByRef
    ''' for the caller.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As PrintPageEventArgs, ByRef y As Single)
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim fnt, fntBold As Font
        Dim lineHeight As Single
        Dim sz As SizeF
        Dim sLine, sUnitsArea, sUnitsFy, sUnitsLength, sUnitsSection, sUnitsInertia, sUnitsWarp, sWeight As String
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + colWidth
        Dim x2 As Single = x0 + 2 * colWidth
        Dim x3 As Single = x0 + 3 * colWidth
        Dim x4 As Single = x0 + 4 * colWidth
        Dim x5 As Single = x0 + 5 * colWidth
        Dim x6 As Single = x0 + 6 * colWidth
        Dim x7 As Single = x0 + 7 * colWidth
        Dim x8 As Single = x0 + 8 * colWidth
        Dim x9 As Single = x0 + 9 * colWidth
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        lineHeight = fnt.GetHeight(e.Graphics)
        sz = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        If mUnits = "UK" Then
            sUnitsLength = "mm"
            sUnitsArea = " mm2"
            sUnitsSection = " mm3"
            sUnitsInertia = " mm4"
            sUnitsWarp = " mm6"
            sUnitsFy = " MPa"
            ' Example: an area of 10000 mm2 gives 10000 / 1000000 * 7850 = 78.5, and Format "0"
            ' prints 79 kg/m.
            sWeight = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m"
        Else
            sUnitsLength = "in"
            sUnitsArea = " in2"
            sUnitsSection = " in3"
            sUnitsInertia = " in4"
            sUnitsWarp = " in6"
            sUnitsFy = " ksi"
            ' Example: 10 in2 gives 10 / 144 * 7.85 * 62.5 = 34.07, printed as 34 lb/ft.
            sWeight = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If

        'dimensions
        e.Graphics.DrawString("Effective lengths ", fntBold, Brushes.Black, x0, y)
        y += lineHeight
        e.Graphics.DrawString("Lb = " & mLb, fnt, Brushes.Black, x0, y)
        e.Graphics.DrawString("Lx = " & mLcolx, fnt, Brushes.Black, x2, y)
        e.Graphics.DrawString("Ly = " & mLcoly, fnt, Brushes.Black, x4, y)
        y += 2 * lineHeight

        e.Graphics.DrawString("Section", fntBold, Brushes.Black, x0, y)
        sLine = mS.UserDescription & "  "
        If mS.Fabricated Then
            sLine &= "welded"
        Else
            sLine &= "rolled"
        End If
        e.Graphics.DrawString(sLine, fnt, Brushes.Black, x1, y)
        ' A user Fy prints alone. A grade-derived Fy is printed after the grade in column 7.
        If mIsUserFy Then
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & sUnitsFy, fnt, Brushes.Black, x5, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, fnt, Brushes.Black, x5, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & sUnitsFy, fnt, Brushes.Black, x7, y)
        End If
        y += lineHeight

        ' Circular sections show diameter, wall thickness and D/t. IsSingleSymmetricI sections
        ' list top and bottom flanges separately and state which one is in compression. All other
        ' shapes show a single flange width and thickness.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb, fnt, Brushes.Black, x2, y)
            e.Graphics.DrawString("D / t = " & Format(mS.Depth / mS.tweb, "####.#"), fnt, Brushes.Black, x6, y)
            y += lineHeight
            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,###.0 ") & sUnitsArea, fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString(sWeight, fnt, Brushes.Black, x4, y)
            y += lineHeight
            e.Graphics.DrawString("Elastic Mod = " & Format(mS.Zxx, "###,###,###"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & sUnitsSection, fnt, Brushes.Black, x6, y)
            y += lineHeight
        Else
            If mS.IsSingleSymmetricI Then 'build up i-section
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), fnt, Brushes.Black, x0, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), fnt, Brushes.Black, x2, y)
                e.Graphics.DrawString("Bf top = " & Format(mS.Bflange1, "0.0"), fnt, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf top = " & Format(mS.Tflange1, "0.0"), fnt, Brushes.Black, x6, y)
                y += lineHeight
                ' A CompressionFlangeIs value of 1 reads as the top flange; any other value is
                ' reported as the bottom flange.
                If mS.CompressionFlangeIs = 1 Then
                    e.Graphics.DrawString("flex compression flange is top", fnt, Brushes.Black, x0, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", fnt, Brushes.Black, x0, y)
                End If
                e.Graphics.DrawString("Bf bot = " & Format(mS.Bflange2, "0.0"), fnt, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf bot = " & Format(mS.Tflange2, "0.0"), fnt, Brushes.Black, x6, y)
                y += lineHeight
            Else
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), fnt, Brushes.Black, x0, y)
                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), fnt, Brushes.Black, x2, y)
                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), fnt, Brushes.Black, x4, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), fnt, Brushes.Black, x6, y)
                y += lineHeight
            End If
            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,### ") & sUnitsArea, fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("J = " & Format(mS.Jtorsion, "0.00") & sUnitsInertia, fnt, Brushes.Black, x4, y)
            y += lineHeight
            e.Graphics.DrawString("Ix = " & Format(mS.Ixx, "scientific"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Iy = " & Format(mS.Iyy, "scientific") & sUnitsInertia, fnt, Brushes.Black, x4, y)
            y += lineHeight
            e.Graphics.DrawString("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") & sUnitsSection, fnt, Brushes.Black, x4, y)
            y += lineHeight
            e.Graphics.DrawString("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") & sUnitsSection, fnt, Brushes.Black, x4, y)
            y += lineHeight
        End If
        e.Graphics.DrawString("rx = " & Format(mS.rxx, "###0.0 "), fnt, Brushes.Black, x0, y)
        e.Graphics.DrawString("ry = " & Format(mS.ryy, "###0.0 ") & sUnitsLength, fnt, Brushes.Black, x4, y)
        y += lineHeight
        ' Uses the stored input lengths against the section radii as they stand at print time.
        e.Graphics.DrawString("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 "), fnt, Brushes.Black, x0, y)
        e.Graphics.DrawString("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 "), fnt, Brushes.Black, x4, y)
        ' y only advances after Cw is drawn, so for circular sections the next caller line follows
        ' the slenderness line directly.
        If mS.Shape <> "O" Then
            e.Graphics.DrawString("Cw =" & CSng(mS.Iwarping) & sUnitsWarp, fnt, Brushes.Black, x6, y)
            y += lineHeight
        Else
            'hss no need for stiffeners
        End If
        fnt.Dispose()
        fntBold.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the checker's lengths, nominal moments and member capacities in the order they are
    ''' stored. Lp and Lr are left out for circular sections.
    ''' </summary>
    Private Sub PrintAISCoutput(ByVal e As PrintPageEventArgs, ByRef y As Single)
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim fnt, fntBold As Font
        Dim lineHeight As Single
        Dim sz As SizeF
        Dim sUnitsFy, sUnitsLength, sUnitsMoment As String
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + colWidth
        Dim x2 As Single = x0 + 2 * colWidth
        Dim x3 As Single = x0 + 3 * colWidth
        Dim x4 As Single = x0 + 4 * colWidth
        Dim x5 As Single = x0 + 5 * colWidth
        Dim x6 As Single = x0 + 6 * colWidth
        Dim x7 As Single = x0 + 7 * colWidth
        Dim x8 As Single = x0 + 8 * colWidth
        Dim x9 As Single = x0 + 9 * colWidth
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        lineHeight = fnt.GetHeight(e.Graphics)
        sz = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        If mUnits = "UK" Then
            sUnitsLength = "mm"
            sUnitsFy = " MPa"
            sUnitsMoment = "kN-m"
        Else
            sUnitsLength = "in"
            sUnitsFy = " ksi"
            sUnitsMoment = "kip-in"
        End If

        With mCC
            If mS.Shape <> "O" Then 'no need for Lp & Lr in circular hss
                e.Graphics.DrawString("Lp = " & Format(.Lp, "0.0"), fnt, Brushes.Black, x0, y)
                e.Graphics.DrawString("Lr = " & Format(.Lr, "0.0"), fnt, Brushes.Black, x4, y)
                e.Graphics.DrawString(sUnitsLength, fnt, Brushes.Black, x6, y)
                y += lineHeight
            End If
            ' The nominal values Mn come before the design capacities Mc below; both come straight
            ' from the checker.
            e.Graphics.DrawString("Mn(x) = " & Format(.Mnx, "0.0"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Mn(y) = " & Format(.Mny, "0.0"), fnt, Brushes.Black, x4, y)
            e.Graphics.DrawString(sUnitsMoment, fnt, Brushes.Black, x6, y)
            y += 2 * lineHeight

            'code capacity
            e.Graphics.DrawString("Member resistance capacity (" & Chr(216) & ".Rn or Rn/Omega) ", fntBold, Brushes.Black, x0, y)
            ' Character code 216 here matches Chr(&HD8) in the Word routine, so both outputs show
            ' the same symbol.
            y += lineHeight
            'axial component
            e.Graphics.DrawString("Axial", fnt, Brushes.Black, x0, y)
            y += lineHeight
            e.Graphics.DrawString("Pc(t)=" & Format(.Pnt_cap, "0.00"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Pc(c)=" & Format(.Pnc_cap, "0.00"), fnt, Brushes.Black, x4, y)
            y += lineHeight

            'moment capacity
            e.Graphics.DrawString("Moment", fnt, Brushes.Black, x0, y)
            y += lineHeight
            e.Graphics.DrawString("Mc(x) = " & Format(.Mnx_cap, "0.0") & "     Eqn " & mCC.FlexureEquationXX, fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Mc(y) = " & Format(.Mny_cap, "0.0") & "     Eqn " & mCC.FlexureEquationYY, fnt, Brushes.Black, x4, y)
            y += lineHeight

            'shear component
            e.Graphics.DrawString("Shear", fnt, Brushes.Black, x0, y)
            y += lineHeight
            ' The shear equation name is printed next to the capacity so the page shows which
            ' clause governed.
            e.Graphics.DrawString("Vc = " & Format(.Vn_cap, "0.0") & "     Eqn " & mCC.Vc_eqn, fnt, Brushes.Black, x0, y)
            y += lineHeight
        End With 'mCC
        fnt.Dispose()
        fntBold.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the ratio details through the helper, then a verdict four lines lower.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatios(ByVal e As PrintPageEventArgs, ByRef y As Single)
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim fnt, fntBoldUnderline As Font
        Dim lineHeight, s1, s2, s3, t1, t2 As Single
        Dim sz As SizeF
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + colWidth
        Dim x2 As Single = x0 + 2 * colWidth
        Dim x3 As Single = x0 + 3 * colWidth
        Dim x4 As Single = x0 + 4 * colWidth
        Dim x5 As Single = x0 + 5 * colWidth
        Dim x6 As Single = x0 + 6 * colWidth
        Dim x7 As Single = x0 + 7 * colWidth
        Dim x8 As Single = x0 + 8 * colWidth
        Dim x9 As Single = x0 + 9 * colWidth
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBoldUnderline = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        lineHeight = fnt.GetHeight(e.Graphics)
        sz = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        PrintAISCCodeCheckInterActionRatios(s1, s2, s3, e, y)
        y += 4 * lineHeight

        ' The verdict is Section O.K. only when the combined ratio and the shear ratio ir10 are
        ' both at most 1.0. For example, a sum of 0.92 with ir10 of 1.05 prints Section fails.
        If s1 <= 1.0 And s2 <= 1.0 And s3 <= 1.0 And t1 <= 1.0 And t2 <= 1.0 And mCC.ir10 <= 1.0 Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, fntBoldUnderline, Brushes.Black, x3, y)
        Else
            e.Graphics.DrawString("Section fails", fntBoldUnderline, Brushes.Black, x3, y)
        End If
        fnt.Dispose()
        fntBoldUnderline.Dispose()
    End Sub

    ''' <summary>
    ''' Resets all three sums, then prints Cb, the equation title and formula, the three component
    ''' ratios with their total, and the shear ratio. The total is returned in sum1.
    ''' </summary>
    Private Sub PrintAISCCodeCheckInterActionRatios(ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single, ByVal e As PrintPageEventArgs, ByRef y As Single)
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim fnt, fntBold As Font
        Dim lineHeight As Single
        Dim sz As SizeF
        Dim s1, st1 As String
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + colWidth
        Dim x2 As Single = x0 + 2 * colWidth
        Dim x3 As Single = x0 + 3 * colWidth
        Dim x4 As Single = x0 + 4 * colWidth
        Dim x5 As Single = x0 + 5 * colWidth
        Dim x6 As Single = x0 + 6 * colWidth
        Dim x7 As Single = x0 + 7 * colWidth
        Dim x8 As Single = x0 + 8 * colWidth
        Dim x9 As Single = x0 + 9 * colWidth
        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        lineHeight = fnt.GetHeight(e.Graphics)
        sz = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        sum1 = 0.0
        sum2 = 0.0
        sum3 = 0.0

        With mCC
            ' "H1-1a" shows the form with 8/9 on the moment terms; any other equation name shows
            ' the form with the axial term halved. A negative Pu labels the case as tension.
            If mCC.CodeCheckEquation = "H1-1a" Then
                If mPu < 0 Then 'tension
                    s1 = "H1-1a - Tension"
                Else
                    s1 = "H1-1a - Compression. B2 = 0"
                End If
                st1 = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "
            Else
                If mPu < 0 Then 'tension
                    s1 = "H1-1b - Tension"
                Else
                    s1 = "H1-1b - Compression. B2 = 0"
                End If
                st1 = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "
            End If

            e.Graphics.DrawString("Cb = " & mCb, fnt, Brushes.Black, x0, y)
            y += lineHeight
            e.Graphics.DrawString(s1, fnt, Brushes.Black, x0, y)
            y += lineHeight
            e.Graphics.DrawString(st1, fnt, Brushes.Black, x0, y)
            ' Example: ratios of 0.50, 0.30 and 0.12 print as "0.50 + 0.30 + 0.12 = 0.92", and
            ' 0.92 is what the verdict tests.
            sum1 = .ir1 + .ir2 + .ir3
            s1 = Format(.ir1, "#0.00") & " + " & Format(.ir2, "#0.00") & " + " & Format(.ir3, "#0.00") & " = " & Format(sum1, "#0.00")
            e.Graphics.DrawString(s1, fnt, Brushes.Black, x4, y)
            y += 2 * lineHeight

            e.Graphics.DrawString("Shear.   " & .Vc_eqn, fnt, Brushes.Black, x0, y)
            y += lineHeight
            e.Graphics.DrawString("Vr/Vc  = " & Format(.ir10, "#0.00"), fnt, Brushes.Black, x0, y)
        End With
        fnt.Dispose()
        fntBold.Dispose()
    End Sub
#End Region

#Region "Word"
    ''' <summary>
    ''' Mirrors PrintSectionData but types into the Word selection, using tab stops in points
    ''' instead of page columns. This version also writes the web stiffener line that Print_Output
    ''' draws separately.
    ''' </summary>
    Private Sub PrintSectionDataWord()
        Dim sUnitsLength As String
        Dim sUnitsArea As String
        Dim sUnitsSection As String
        Dim sUnitsInertia As String
        Dim sUnitsWarp As String
        Dim sUnitsFy As String
        Dim sWeight As String

        If mUnits = "UK" Then
            sUnitsLength = "mm"
            sUnitsArea = " mm2"
            sUnitsSection = " mm3"
            sUnitsInertia = " mm4"
            sUnitsWarp = " mm6"
            sUnitsFy = " MPa"
            sWeight = "w = " & Format(mS.Area / 1000000 * 7850, "0") & " kg/m" 'kg/m
        Else
            sUnitsLength = "in"
            sUnitsArea = " in2"
            sUnitsSection = " in3"
            sUnitsInertia = " in4"
            sUnitsWarp = " in6"
            sUnitsFy = " ksi"
            sWeight = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft" 'lb/ft
        End If
        ' Tab stops are cleared and re-added before each block, so the column layout of one block
        ' does not carry into the next.
        With mobjWord.selection
            'dimensions
            .typeparagraph()
            .font.Bold = True
            .typetext("Effective lengths " & vbCrLf)
            .font.Bold = False
            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=100)
            .Paragraphs.tabstops.Add(position:=230)
            .typetext(" Lb = " & mLb & vbTab & "Lx = " & mLcolx & vbTab & "Ly = " & mLcoly & vbCrLf & vbCrLf)

            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=150)
            .Paragraphs.tabstops.Add(position:=260)
            .Paragraphs.tabstops.Add(position:=360)
            .font.Bold = True
            .typetext("Section Data " & vbCrLf)
            .font.Bold = False
            .typetext(mS.UserDescription & vbTab)

            If mS.Fabricated Then
                .typetext("welded" & vbTab)
            Else
                .typetext("rolled" & vbTab)
            End If

            If mIsUserFy Then
                .typetext("Fy =" & Format(mFy, "0.0") & sUnitsFy & vbCrLf)
            Else
                .typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") & sUnitsFy & vbCrLf)
            End If


            ' The same three-way split by shape as the printed page: circular, singly symmetric I,
            ' and other sections.
            If mS.Shape = "O" Then

                .typetext("Dia  = " & Format(mS.Depth, "0.0") & vbTab)
                .typetext("t.wall = " & Format(mS.tweb, "0.00") & vbTab & "D / t = " & Format(mS.Depth / mS.tweb, "####.#") & vbCrLf)
                .typetext("Area = " & Format(mS.Area, "###,###.0 ") & sUnitsArea & vbTab & sWeight & vbCrLf)
                .typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
                .typetext("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & sUnitsSection & vbCrLf)

            Else
                If mS.IsSingleSymmetricI Then 'build up i-section
                    .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                    .typetext("tw = " & Format(mS.tweb, "0.0") & vbTab)
                    .typetext("Bf top = " & Format(mS.Bflange1, "0.0") & vbTab)
                    .typetext("Tf top = " & Format(mS.Tflange1, "0.0") & vbCrLf)
                    If mS.CompressionFlangeIs = 1 Then
                        .typetext("flex compression flange is top" & vbTab & vbTab)
                    Else
                        .typetext("flex compression flange is bottom" & vbTab & vbTab)
                    End If
                    .typetext("Bf bot = " & Format(mS.Bflange2, "0.0") & vbTab)
                    .typetext("Tf bot = " & Format(mS.Tflange2, "0.0") & vbCrLf)
                Else
                    .typetext("D = " & Format(mS.Depth, "0.0") & vbTab)
                    .typetext("Bf = " & Format(mS.Bflange, "0.0") & vbTab)
                    .typetext("Tf = " & Format(mS.Tflange, "0.0") & vbTab)
                    .typetext("tw = " & Format(mS.tweb, "0.0") & vbCrLf)
                End If
                .typetext("Area = " & Format(mS.Area, "###,### ") & sUnitsArea & vbTab & "J = " & Format(mS.Jtorsion, "0.00") & sUnitsInertia & vbCrLf)
                .typetext("Ix = " & Format(mS.Ixx, "scientific") & sUnitsInertia & vbTab)
                .typetext("Iy = " & Format(mS.Iyy, "scientific") & sUnitsInertia & vbCrLf)
                .typetext("Elastic Mod x-x = " & Format(mS.Zxx, "###,###,###") & vbTab & vbTab)
                .typetext("Plastic Mod x-x = " & Format(mS.Sxx, "###,###,###") & "  " & sUnitsSection & vbCrLf)
                .typetext("Elastic Mod y-y = " & Format(mS.Zyy, "##,###,###") & vbTab & vbTab)
                .typetext("Plastic mod y-y = " & Format(mS.Syy, "##,###,###") & "  " & sUnitsSection & vbCrLf)


            End If
            .typetext("rx = " & Format(mS.rxx, "###0.0 ") & vbTab)
            .typetext("ry = " & Format(mS.ryy, "###0.0 ") & sUnitsLength & vbCrLf)

            .typetext("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 ") & vbTab)
            .typetext("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 ") & vbCrLf)
            ' Cw and the web stiffener line are written only for non-circular shapes.
            If mS.Shape <> "O" Then
                .typetext("Cw =" & CType(mS.Iwarping, Single) & sUnitsWarp & vbCrLf)
                If mS.WebStiffenerCentres = 0 Then
                    .typetext("Web unstiffened" & vbCrLf)
                Else
                    .typetext("Web stiffeners at " & mS.WebStiffenerCentres & " centres" & vbCrLf)
                End If
            Else
                'hss no need for stiffeners
            End If
        End With

    End Sub
    ''' <summary>
    ''' Types the design loads and amplified moments at the current selection. The tab stops at 72
    ''' and 288 points are added without clearing earlier ones.
    ''' </summary>
    Public Sub PrintDesignLoadsWord()

        With mobjWord.selection
            .font.Bold = True
            .typetext(vbCrLf & "Design loads" & vbCrLf)
            .font.Bold = False
            .Paragraphs.tabstops.Add(position:=72)
            .Paragraphs.tabstops.Add(position:=288)
            If mUnits = "UK" Then
                .typetext(vbTab & "kN" & vbTab & "       kN-m" & vbCrLf)
            Else
                .typetext(vbTab & "kip" & vbTab & "       kip-in" & vbCrLf)
            End If
            ' Moments and shear are the stored absolute values; only the axial load shows its
            ' sign.
            .typetext(" Axial load (Pr)  = " & Format(mPu, "##,##0.00") & vbTab)
            .typetext(" Moment x-x (Mx) = " & Format(mMux, "##,##0.00") & vbCrLf)
            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " & Format(mVuy, "##,##0.00") & vbTab)
            Else
                .typetext(" Shear load (Vry) = " & Format(mVuy, "##,##0.00") & vbTab)
            End If
            .typetext(" Moment y-y (My) = " & Format(mMuy, "##,##0.00") & vbCrLf)

            .typetext("Required capacity moments (Chapter C). B2 is taken as zero." & vbCrLf)
            .typetext(" Mr(x) = " & Format(mCC.B1_Mux, "##,##0.00") & vbTab)
            .typetext(" Mr(y) = " & Format(mCC.B1_Muy, "##,##0.00"))
            If mUnits = "UK" Then
                .typetext("   kN-m")
            Else
                .typetext("   kip-in")
            End If
            .typeparagraph()

        End With

    End Sub
    ''' <summary>
    ''' Same verdict rule as the printed page, with the combined sum from the helper and the shear
    ''' ratio ir10, each required to be at most 1.0.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatiosWord()
        Dim s1, s2, s3, t1, t2 As Single
        PrintAISCCodeCheckInterActionRatiosWord(s1, s2, s3)


        With mobjWord.selection
            .typetext(vbCrLf)
            .typetext(vbCrLf)

            ' Section O.K. is written bold and underlined, with both styles reset afterwards so
            ' later text is plain.
            If s1 <= 1.0 And s2 <= 1.0 And s3 <= 1.0 And t1 <= 1.0 And t2 <= 1.0 And mCC.ir10 <= 1.0 Then
                .typetext(vbTab)
                .font.Bold = True
                .font.underline = True
                .typetext("Section O.K.    use  " & mS.UserDescription)
                .font.underline = False
                .font.Bold = False
            Else
                .font.Bold = True
                .typetext(vbTab & "Section fails")
                .font.Bold = False
            End If
            .typetext(vbCrLf)
            .typetext(vbCrLf)

        End With
    End Sub

    ''' <summary>
    ''' Word version of the ratio helper, with the same equation choice and the same sum of the
    ''' three component ratios returned in sum1.
    ''' </summary>
    Private Sub PrintAISCCodeCheckInterActionRatiosWord(ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single)


        sum1 = 0.0
        sum2 = 0.0
        sum3 = 0.0

        Dim s1 As String
        Dim st1 As String

        ' Any name other than "H1-1a" gets the H1-1b wording, as in the printed version.
        If mCC.CodeCheckEquation = "H1-1a" Then
            If mPu < 0 Then 'tension
                s1 = "H1-1a - Tension"
            Else
                s1 = "H1-1a - Compression. B2 = 0"
            End If
            st1 = " Pr/Pc + 8/9(Mrx/Mcx + Mry/Mcy) = "

        Else
            If mPu < 0 Then 'tension
                s1 = "H1-1b - Tension"
            Else
                s1 = "H1-1b - Compression. B2 = 0"
            End If
            st1 = " Pr/2.Pc + (Mrx/Mcx + Mry/Mcy) = "

        End If

        With mobjWord.selection
            .typetext("Cb = " & mCb & vbCrLf)
            .typetext(s1 & vbCrLf)
            .typetext(st1 & vbTab)
            sum1 = mCC.ir1 + mCC.ir2 + mCC.ir3
            .typetext(Format(mCC.ir1, "#0.00") & " + ")
            .typetext(Format(mCC.ir2, "#0.00") & " + ")
            .typetext(Format(mCC.ir3, "#0.00") & " = ")
            .typetext(Format(sum1, "#0.00") & vbCrLf & vbCrLf)

            .typetext(mCC.Vc_eqn & "     Shear." & vbCrLf)
            .typetext("Vr/Vc  = " & Format(mCC.ir10, "#0.00") & vbCrLf)
        End With
    End Sub

    ''' <summary>
    ''' Types Lp and Lr (except for circular sections), nominal moments and member capacities, with
    ''' one tab stop at 150 points between paired values.
    ''' </summary>
    Private Sub PrintAISCoutputWord()
        Dim sUnitsFy As String
        Dim sUnitsLength As String
        Dim sUnitsMoment As String

        If mUnits = "UK" Then
            sUnitsLength = "mm"
            sUnitsFy = " MPa"
            sUnitsMoment = "kN-m"
        Else
            sUnitsLength = "in"
            sUnitsFy = " ksi"
            sUnitsMoment = "kip-in"
        End If

        mobjWord.selection.Paragraphs(1).tabstops.clearall()
        mobjWord.selection.Paragraphs.tabstops.Add(position:=150)

        With mCC

            If mS.Shape <> "O" Then 'no need for Lp & Lr in circular hss

                mobjWord.selection.typetext("Lp = " & Format(.Lp, "0.0") & vbTab & _
                "Lr = " & Format(.Lr, "0.0") & sUnitsLength & vbCrLf)
            End If
            mobjWord.selection.typetext("Mn(x) = " & Format(.Mnx, "0.0") & vbTab & _
                      "Mn(y) = " & Format(.Mny, "0.0") & sUnitsMoment & vbCrLf)

            'code capacity  
            'axial component
            mobjWord.selection.font.Bold = True
            ' Bold is switched on only for this heading and off again straight after.
            mobjWord.selection.typetext(vbCrLf & "Member resistance capacity (" & Chr(&HD8) & ".Rn or Rn/Omega) " & vbCrLf)
            mobjWord.selection.font.Bold = False
            mobjWord.selection.typetext("Axial" & vbCrLf)
            mobjWord.selection.typetext("Pc(t)=" & Format(.Pnt_cap, "0.00") & vbTab)
            mobjWord.selection.typetext("Pc(c)=" & Format(.Pnc_cap, "0.00") & vbCrLf)

            'moment capacity
            mobjWord.selection.typetext("Moment" & vbCrLf)
            mobjWord.selection.typetext("Mc(x) = " & Format(.Mnx_cap, "0.0") & _
                "     Eqn " & mCC.FlexureEquationXX & vbTab)
            mobjWord.selection.typetext("Mc(y) = " & Format(.Mny_cap, "0.0") & _
                "     Eqn " & mCC.FlexureEquationYY & vbCrLf)

            'shear component
            mobjWord.selection.typetext("Shear" & vbCrLf)
            mobjWord.selection.typetext("Vc = " & Format(.Vn_cap, "0.0") & _
                "     Eqn " & mCC.Vc_eqn & vbCrLf)

        End With 'mCC
    End Sub

    ''' <summary>
    ''' Starts Word through COM and makes it visible, then adds a document and has the shared header
    ''' routine fill it. The header routine also returns the date, modification and caveat text
    ''' printed at the end. Word is left open for the user.
    ''' </summary>
    Public Sub Print_OutputWord()
        Dim sDate As String = ""
        Dim sModifiedData As String = ""
        Dim sCaveats As String = ""
        mobjWord = CreateObject("Word.application", "")
        Dim bDocError As Boolean
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If


        mobjDoc = mobjWord.Documents.Add()
        General1.PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, bDocError, sDate, sModifiedData, sCaveats, "")
        ' When the header routine reports an error, the new document is closed and nothing else is
        ' written.
        If bDocError = True Then 'bail
            mobjDoc.Close()
            mobjDoc = Nothing
        Else
            With mobjWord.selection
                ' The body helpers type at the current selection one after another, so their call
                ' order below is the order in the document.
                .Paragraphs(1).tabstops.clearall()
                'title
                .font.Name = "arial"
                .font.SIZE = 10
                .typetext(vbCrLf)
                .typetext(mCC.title)
                .typetext(vbCrLf)

                ' The input file line appears only after the data has been saved or loaded under a
                ' file name.
                If Len(mCurrentInputDataFile) > 0 Then
                    .typetext("file: " & mCurrentInputDataFile & vbCrLf)
                End If

                'copy body to word
                PrintDesignLoadsWord()
                ' Section data follows the loads here, whereas the printed page puts section data
                ' before its web line and AISC output in a different order.
                PrintSectionDataWord()
                PrintAISCoutputWord()
                .typeparagraph()
                .font.Bold = True
                .typetext("Code check results")
                .font.Bold = False
                .typeparagraph()
                PrintCodeCheckInterActionRatiosWord()

                ' The trailing texts come from the header routine's ByRef outputs and are typed
                ' even when empty.
                .typetext(sDate)
                .typeparagraph()
                .typetext(sModifiedData)
                .typeparagraph()
                .typetext(sCaveats)

            End With 'mobjWord.selection

        End If

    End Sub

#End Region


#Region "error checking data"
    Private Sub CheckInputData(ByRef DataError As Object)

        ' Resets the flag and the error list before checking, so only problems from this call are
        ' listed.
        DataError = False
        DisplayListError(frmMain.lstErrors, "Clear")

        ' Cb must be above 0 and at most 2.3: 1.0 and 2.3 pass, 0 and 2.5 fail.
        If mCb <= 0 Or mCb > 2.3 Then
            DisplayListError(frmMain.lstErrors, "Cb is  < 0   or > 2.3")
            DataError = True
        End If

        ' Both Cm values must be above 0 and at most 1.0. For example, Cmx = 0.85 passes and Cmx =
        ' 1.2 fails.
        If mCmx <= 0 Or mCmy <= 0 Or mCmx > 1 Or mCmy > 1 Then
            DisplayListError(frmMain.lstErrors, "Cm(x,y) is  < 0   or > 1.0")
            DataError = True
        End If

        ' A single beep however many checks failed.
        If DataError Then Beep()

    End Sub


#End Region

End Class
