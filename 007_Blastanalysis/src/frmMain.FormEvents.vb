Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports SecureOnCloudClient

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmdLoadingHistory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoadingHistory.Click
        'custom loading entry
        ' Loading time-history imput
        ' Applies to all SDOF analyses
        ' DataHasErrors trapped at input form

        mLoadingDataApplied = False
        Call DisplayError(lblErrorProceed, "CLEAR")
        'populate global array LoadingTime/Force for use in analysis

        Dim tArray(,) As Double
        Dim tEndTime As Short

        ' The arrays are 1-based, with row and column 0 left unused. Column 1 holds time and
        ' column 2 holds force.
        ReDim tArray(5, 2)
        tArray(1, 1) = Val(txtLoadT_1.Text)
        ' Entered forces are multiplied by 1000 before storage, so 25 is held as 25000.
        tArray(1, 2) = Val(txtLoadF_1.Text) * 1000
        tArray(2, 1) = Val(txtLoadT_2.Text)
        tArray(2, 2) = Val(txtLoadF_2.Text) * 1000
        tArray(3, 1) = Val(txtLoadT_3.Text)
        tArray(3, 2) = Val(txtLoadF_3.Text) * 1000
        tArray(4, 1) = Val(txtLoadT_4.Text)
        tArray(4, 2) = Val(txtLoadF_4.Text) * 1000
        tArray(5, 1) = Val(txtLoadT_5.Text)
        tArray(5, 2) = Val(txtLoadF_5.Text) * 1000

        ' Rows are counted from the time boxes alone and copied from row 1 upward, so entries are
        ' expected in the first rows without gaps.
        If txtLoadT_1.Text <> "" Then
            tEndTime = 1
        End If
        If txtLoadT_2.Text <> "" Then
            tEndTime = tEndTime + 1
        End If
        If txtLoadT_3.Text <> "" Then
            tEndTime = tEndTime + 1
        End If
        If txtLoadT_4.Text <> "" Then
            tEndTime = tEndTime + 1
        End If
        If txtLoadT_5.Text <> "" Then
            tEndTime = tEndTime + 1
        End If

        'for loading input tArray needs to start at 1
        mtdur = 0
        mF1_Biggs = 0
        ReDim mLoadTimeHistory(tEndTime, 2)
        For i As Short = 1 To tEndTime
            mLoadTimeHistory(i, 1) = tArray(i, 1)
            mLoadTimeHistory(i, 2) = tArray(i, 2)
            'define the duration of the linear rise
            If i > 1 And mtdur = 0 Then
                If mLoadTimeHistory(i, 2) = 0 Then
                    mtdur = mLoadTimeHistory(i, 1)
                End If
            End If
            'get the max force for use as F1 from Biggs
            If mLoadTimeHistory(i, 2) > mF1_Biggs Then
                mF1_Biggs = mLoadTimeHistory(i, 2)
            End If
        Next i
        ' A nonzero force at the first point, or fewer than two points, means the load is applied
        ' instantly, so there is no rise time.
        If tEndTime < 2 OrElse mLoadTimeHistory(1, 2) > 0 Then  'rectangular pulse, rise-time is 0
            mRiseTime_td = 0
        Else
            ' A pulse whose first force is zero rises linearly. The rise ratio is the second row's
            ' time over the pulse duration. For example, rows (0,0), (2,100), (10,0) give mtdur =
            ' 10 and a rise ratio of 2/10 = 0.2.
            mRiseTime_td = mLoadTimeHistory(2, 1) / mtdur
        End If
        Dim HasErrors As Boolean
        ' mLoadingDataApplied was set False at the start and becomes True only when this check
        ' passes. The Proceed and user SDOF buttons refuse to run while it is False.
        Call CheckLoadingDataArray(HasErrors)
        If HasErrors Then
            Exit Sub
        Else
            mLoadingDataApplied = True
            PlotTimeHistoryInput()
        End If
    End Sub

    Private Sub cmdPlotDLF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotDLF.Click

    End Sub

    Private Sub cmdProceed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProceed.Click
        '   Only normal company loading or user defined is enabled

        Dim HasErrors As Boolean = False

        ' mLoading is -1 until a pattern is chosen, so both an applied load history and a selected
        ' pattern are required before proceeding.
        If mLoadingDataApplied = False Then
            DisplayError(lblErrorProceed, "Load time-history not applied.")
            Exit Sub
        ElseIf mLoading >= 0 Then
            'if normal company loading selected, do standard
        Else
            DisplayError(lblErrorProceed, "Select a loading pattern.")
            Exit Sub
        End If
        'successful option selected
        Call DisplayError(lblErrorProceed, "clear")

        ' Only the normal loading route opens the structure data tab. The user SDOF route runs
        ' from its own button instead.
        If mUserSDOF = False Then   'normal company loading
            ' normal post-yield besign,
            ' main 'form is being used for new analyses
            'if loads transferred from another form, reset data structure
            SSTabMain.TabPages(1).Enabled = True
            SSTabMain.TabPages(2).Enabled = False
            SSTabMain.TabPages(3).Enabled = False
            SSTabMain.TabPages(4).Enabled = False
            SSTabSection.SelectedIndex = 0
            SSTabMain.SelectedIndex = 1
            txtStructure_0.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The four clause rows are cleared first so results from an earlier code check are never left
    ''' showing.
    ''' </summary>
    Private Sub cmdRunCodeCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRunCodeCheck.Click
        '=== Run code check ===

        lblCodeClause_0.Text = ""
        lblCodeOut_0.Text = ""
        lblPassFail_0.Visible = False

        lblCodeClause_1.Text = ""
        lblCodeOut_1.Text = ""
        lblPassFail_1.Visible = False

        lblCodeClause_2.Text = ""
        lblCodeOut_2.Text = ""
        lblPassFail_2.Visible = False

        lblCodeClause_3.Text = ""
        lblCodeOut_3.Text = ""
        lblPassFail_3.Visible = False

        Call DisplayWarning(lblCodeWarning, "clear")
        Call DisplayError(lblCodeError, "clear")
        mnuPrintCodeCheck.Enabled = True

        mnuAISC.Enabled = False

        ''======================== B5950 ==============================

        If mCodeToUse = "BS5950" Then

            ''======================= AISC ========================

        ElseIf mCodeToUse = "AISC2005LRFD" Or mCodeToUse = "AISC2005ASD" Then
            RunAISC2005()
            ' This value selects the branch in cmdViewCodeCheck_Click, so it must match one of the
            ' cases there.
            mLastCodeCheck = "AISC"
            mnuAISC.Enabled = True
        End If
    End Sub


    Private Sub cmdRunDuctility_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRunDuctility.Click
        Call RunDuctilityCheck()
        mnuPrintDuctility.Enabled = True
    End Sub

    Private Sub cmdUserSDOF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSDOF.Click
        'take the data and run an SDOF response analysis
        ' data is Mass, Stiffness, Viscous damping ratio(%), elastic load limits (tension and compression)

        Dim mRes As cOscillator
        Dim tPeriod As Double
        Call DisplayError(lblUserSDOFerror, "clear")

        ' The checks run in order, and the first failure shows its message and stops. Nothing is
        ' stored until every check passes.
        If Val(txtUserSDOF_0.Text) <= 0 Then   'mass
            DisplayError(lblUserSDOFerror, "Mass is missing or negative")
            Exit Sub
        ElseIf Val(txtUserSDOF_1.Text) <= 0 Then   'stiffness
            DisplayError(lblUserSDOFerror, "Stiffness is missing or negative")
            Exit Sub
        ElseIf Val(txtUserSDOF_2.Text) < 0 Then   'viscous damping
            DisplayError(lblUserSDOFerror, "Damping is negative")
            Exit Sub
        ElseIf Val(txtUserSDOF_3.Text) <= 0 Then   'elastic load limit C
            DisplayError(lblUserSDOFerror, "Yield force (+ve) missing or negative")
            Exit Sub
        ElseIf Val(txtUserSDOF_4.Text) >= 0 Then   'elastic load limit T
            DisplayError(lblUserSDOFerror, "Yield force (-ve) must be negative")
            Exit Sub
        ElseIf Val(txtUserSDOF_5.Text) < 0 Then   'timestep
            DisplayError(lblUserSDOFerror, "time step must be positive")
            Exit Sub
        ElseIf mLoadingDataApplied = False Then   'No load time-history
            DisplayError(lblUserSDOFerror, "Apply the loading time history")
            Exit Sub
        Else
            mUserSDOFMass = Val(txtUserSDOF_0.Text)
            mUserKe = Val(txtUserSDOF_1.Text)
            mUserDampingPercent = Val(txtUserSDOF_2.Text)
            mUserElasticLoadLimitC = Val(txtUserSDOF_3.Text)
            ' The value is forced negative even though the check above already requires it to be
            ' negative.
            mUserElasticLoadLimitT = -Math.Abs(Val(txtUserSDOF_4.Text))
            mUserTimestep = Val(txtUserSDOF_5.Text)
            'check timestep in range, issue warning if not
            tPeriod = 6.28318 * Sqrt(mUserSDOFMass / mUserKe)
            If mUserTimestep > tPeriod / 10 Then     'timestep whichever smaller
                DisplayWarning(lblUserSDOFerror, "time step > period/10")
            End If
        End If

        'set timehistory load 

        Cursor.Current = Cursors.WaitCursor
        ' The details are reset so that they describe only this run.
        mCalcDetails = ""
        AddCalcDetails("User SDOF")
        AddCalcDetails("Run on " & Format(Now, "yyyy-MMM-dd") & vbCrLf)

        'set the 'form visibility
        SSTabMain.TabPages(1).Enabled = False
        SSTabMain.TabPages(2).Enabled = False
        SSTabMain.TabPages(3).Enabled = False
        SSTabMain.TabPages(4).Enabled = False

        'run the analysis

        mOsc = New cOscillator
        mRes = mOsc
        With mRes
            .LoadTimeHistoryArray = mLoadTimeHistory
            'define the system
            .mass = mUserSDOFMass
            .Stiffness = mUserKe
            ' The damping percentage is converted to a ratio, so 5 becomes 0.05.
            .DampingRatio = mUserDampingPercent / 100
            .ElasticLoadLimitC = mUserElasticLoadLimitC
            .ElasticLoadLimitT = mUserElasticLoadLimitT
            ' A time step of 0 passes validation and leaves the oscillator's own step unchanged.
            If mUserTimestep > 0 Then
                .TimeStep = mUserTimestep
            End If

            '=== Calculate the response ===
            .CalculateResponse(mResponse)
            'get the Period to calc Ts/Tn
            mSDOFperiod = .Period
            'output the response array to grid
            DisplayResponseArray()
            PlotResponseForces()

            'display the response
            lblX_1.Text = ""
            lblY_1.Text = ""
            cboPlot.Text = CBO_ST_DISP
            PlotResponse(CBO_ST_DISP)
            fraStructureData.Visible = False
            fraSectionData.Visible = False
            ' Only the result tabs 2 and 3 are opened after a user SDOF run.
            SSTabMain.TabPages(1).Enabled = False
            SSTabMain.TabPages(2).Enabled = True
            SSTabMain.TabPages(3).Enabled = True
            SSTabMain.TabPages(4).Enabled = False

            'calc details output to mCalcDetails and a results screen: both time-history and SDOF runs

            AddCalcDetails("Mass = " & Format(mUserSDOFMass, "0.00"))
            AddCalcDetails("Ke (stiffness) = " & Format(mUserKe, "0.00"))
            AddCalcDetails("Damping % = " & Format(mUserDampingPercent, "0.00"))
            AddCalcDetails("Damping co-eff C = " & Format(.DampingC, "0.00000"))
            AddCalcDetails("T (sec)  = " & Format(mOsc.Period, "0.000"))
            AddCalcDetails("Elastic limit (Comp.) = " & Format(mUserElasticLoadLimitC, "0.00"))
            AddCalcDetails("Elastic limit (Tens.) = " & Format(mUserElasticLoadLimitT, "0.00"))

            AddCalcDetails("Ductility = " & Format(mOsc.Ductility, "0.000"))

            'add details re:ductility to results display
            GetDuctilityResults()
            fraResponseData.Text = " User SDOF results "

            lblResultsText_0.Text = "Mass         (kg) = " & Format(.mass, "0.0")
            lblResultsText_1.Text = "Stiffness   (N/m) = " & Format(.Stiffness, "0,0.00")
            lblResultsText_2.Text = "Damping %        = " & Format(mUserDampingPercent, "0.00")
            lblResultsText_3.Text = "Damping co-eff C = " & Format(.DampingC, "scientific")
            lblResultsText_4.Text = "Period        (s) = " & Format(.Period, "0.0000")
            lblResultsText_5.Text = "Elastic load limit +ve (N)= " & Format(.ElasticLoadLimitC, "0.00")
            lblResultsText_6.Text = "Elastic load limit -ve (N)= " & Format(.ElasticLoadLimitT, "0.00")
            ' Displacements are multiplied by 1000 for display, so 0.0125 shows as 12.500.
            lblResultsText_7.Text = "Max. plastic disp.  = " & Format(mPlasticDisplacement * 1000, "0.000")
            lblResultsText_8.Text = "Maximum  disp. = " & Format(mMaxDynamicDisplacement * 1000, "0.00")
            lblResultsText_9.Text = "Min (after max.) disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00")
            ' Chr(181) is the µ sign used for ductility.
            lblResultsText_10.Text = "Ductility,(max) " & Chr(181) & " = " & Format(mMuMaximum, "0.00")
            mnuPrintSDOF.Enabled = True
            mnuPrintSDOFtable.Enabled = True
        End With

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub cmdViewCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCalcDetails.Click
        With frmCodeData
            .Text = "Calculation details"
            .Show()
            .txtData.Text = mCalcDetails
        End With

    End Sub

    Private Sub cmdViewCodeCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCodeCheck.Click
        'view code details by the last type of code used

        Select Case mLastCodeCheck
            ' The case strings must match the values stored in mLastCodeCheck.
            Case "BS5950"
                With frmCodeData
                    .Text = "Code check data"
                    .Show()
                    'References an instance of the mCodeCheck class
                    .txtData.Text = mCodeCheck.CalculationDetails
                End With

            Case "AISC"
                'an AISC design type has been run
                mCCRunAISC.DataDisplayContents = "codedata"
        End Select


    End Sub

    Private Sub cmdViewDuctility_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewDuctility.Click
        With frmCodeData
            .Text = "Ductility check data"
            .Show()
            .txtData.Text = mcDuctilityCheck.CalculationDetails
        End With
    End Sub

    ''' <summary>
    ''' The licence client is unregistered only when the licence file exists and a client was stored
    ''' at load. If that call throws, a message is shown and End stops the program at once.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If File.Exists(mLicenceDataFileName) Then
            Try
                If mClient IsNot Nothing Then
                    mClient.Unregister()
                Else
                    'carry on
                End If
            Catch ex As Exception
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '=== Initialise the form ===

        Dim dontStartLoading As Boolean

        Dim SoftwareOnThisSystem As Boolean = True  'True = skip the licence check
        SoftwareOnThisSystem = False

        If SoftwareOnThisSystem = True Then
            mRegisteredUser = "MilaZoSolutions"
        Else
            ' An unlicensed result ends the program before any other setup runs.
            Dim tLicensed As Boolean = False
            Call SecurityCheck(tLicensed)
            If Not tLicensed Then
                End  'end this program
            Else
                mRegisteredUser = RegisteredUser
                'presently the licence is handled here but the code is in another module
                If File.Exists(LicenceDataFileName) Then
                    mClient = Client
                    mLicenceDataFileName = LicenceDataFileName
                End If
            End If
        End If

        Call RecordUse("BlastAnalysis", mRegisteredUser)

        'permissible UK and ZA sections to catalog

        ' Read in converted Sherpa sections data.
        ReadInputFilePermissableShapes("Sect_UK.dat", dlgOpen, "I [ ", dontStartLoading)
        ' The program cannot run without the section file, so it ends here. Setting SelectedIndex
        ' = 0 below needs at least one section in the list.
        If dontStartLoading Then
            MsgBox("Cannot open file Sect_UK.dat",
                vbCritical + vbOKOnly, "File Error")
            End
        End If
        LoadSectionsListbox(lstSections)
        lstSections.SelectedIndex = 0

        cboSection.Text = "British"

        'other general details

        mAppVersionDate = My.Application.Info.Description
        mAppName = My.Application.Info.ProductName
        ' The version string is built as Major.Minor.Build.Revision, for example 1.2.3.4.
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." _
                                    & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision

        mAppAboutMessage = "Blast uses the Biggs method to analyse dynamic loads."
        'get determine the Path and name of the HELP file
        mAppHelpFile = My.Application.Info.DirectoryPath & "\blast.chm"

        mnuPrintSDOF.Enabled = False
        mnuPrintSDOFtable.Enabled = False

        lblProceed.Visible = False

        'drop down box for code in use, default AISC
        With cboSection
            .Items.Add("British")
            .Items.Add("European")
            .Items.Add("American")
            .Items.Add("Australian")
            .Items.Add("Your data file")
        End With

        With cboCodeToUse
            .Items.Add("AISC 2010 LRFD")
            .Items.Add("AISC 2010 ASD")
            .Text = "Select code"
        End With
        'define the beam check code/s to use
        mBeamCheckCode = "AISC2005LRFD"

        'buttons for beam shear check code (totes messy)
        With cboBeamShearCheck
            .Items.Add("AISC 2010 LRFD")
            .Items.Add("AISC 2010  ASD")
            .Text = "Select code"
        End With

        cboPlot.Text = CBO_ST_DISP
        cboPlot.Items.Add(CBO_ST_DISP)
        cboPlot.Items.Add(CBO_ST_VEL)
        cboPlot.Items.Add(CBO_ST_ACCEL)
        cboPlot.Items.Add(CBO_ST_REACT)

        ' -1 means nothing is selected yet. cmdProceed_Click tests mLoading >= 0.
        mLoading = -1
        mMassPattern = -1

        mMassAsGravityLoad = True
        BlastWithGravity = True
        mBlastDirection = BL_DOWN

        ' These defaults are copied into the input boxes below.
        mFy = 355
        mEyoung = 205000
        mWebReduction = 0

        txtFy_0.Text = mFy
        txtFy_1.Text = mFy
        txtStructure_3.Text = mEyoung

        ' (set) to display the data entry tabs
        With SSTabMain
            .TabPages(0).Enabled = True
            .TabPages(1).Enabled = False    '(data entered)
            .TabPages(2).Enabled = False
            .TabPages(3).Enabled = False
            .TabPages(4).Enabled = False
            .SelectedIndex = 0     'select the first tab
        End With

        With SSTabBeamDesign
            .SelectedIndex = 0
        End With

        Dim tNotes As String
        tNotes = "General notes." & vbCrLf
        tNotes &= "1.  The blast force to be applied is the TOTAL blast load on the beam, i.e. blast pressure * loaded area." & vbCrLf & vbCrLf
        tNotes &= "2.  Always run a number of analyses to allow for:-" & vbCrLf
        tNotes &= "       maximum and minimum participating masses" & vbCrLf
        tNotes &= "       a range of possible load application times." & vbCrLf
        lblInfo.Text = tNotes

        fraDuctilityCheck.Text = "Post yield design check"

        SetupgrdSDOF()

        'sets of DLF:td data - i.e. data without the 0| 1 lines

        ReDim mDLF015td(8, 2)
        ReDim mDLF030td(10, 2)
        ReDim mDLF050td(12, 2)

        mDLF015td(1, 1) = 0
        mDLF015td(1, 2) = 0

        mDLF015td(2, 1) = 0.75
        mDLF015td(2, 2) = 1.5
        mDLF015td(3, 1) = 1.2
        mDLF015td(3, 2) = 1.74
        mDLF015td(4, 1) = 2.5
        mDLF015td(4, 2) = 1.74
        mDLF015td(5, 1) = 5.5
        mDLF015td(5, 2) = 1.05
        mDLF015td(6, 1) = 9.5
        mDLF015td(6, 2) = 1.25
        mDLF015td(7, 1) = 13
        mDLF015td(7, 2) = 1.05
        mDLF015td(8, 1) = 16    'note the end 16.0/1.15
        mDLF015td(8, 2) = 1.15

        mDLF030td(1, 1) = 0
        mDLF030td(1, 2) = 0
        mDLF030td(2, 1) = 0.75
        mDLF030td(2, 2) = 1.5
        mDLF030td(3, 1) = 1.1
        mDLF030td(3, 2) = 1.7
        mDLF030td(4, 1) = 1.6
        mDLF030td(4, 2) = 1.7
        mDLF030td(5, 1) = 3
        mDLF030td(5, 2) = 1
        mDLF030td(6, 1) = 4.6
        mDLF030td(6, 2) = 1.3
        mDLF030td(7, 1) = 5.2
        mDLF030td(7, 2) = 1.3
        mDLF030td(8, 1) = 6.5
        mDLF030td(8, 2) = 1.05
        mDLF030td(9, 1) = 9.5
        mDLF030td(9, 2) = 1.15
        mDLF030td(10, 1) = 11
        mDLF030td(10, 2) = 1.05

        mDLF050td(1, 1) = 0
        mDLF050td(1, 2) = 0
        mDLF050td(2, 1) = 0.5
        mDLF050td(2, 2) = 1.32
        mDLF050td(3, 1) = 0.75
        mDLF050td(3, 2) = 1.55
        mDLF050td(4, 1) = 1.5
        mDLF050td(4, 2) = 1.55
        mDLF050td(5, 1) = 2.2
        mDLF050td(5, 2) = 1.05
        mDLF050td(6, 1) = 3
        mDLF050td(6, 2) = 1.2
        mDLF050td(7, 1) = 3.2
        mDLF050td(7, 2) = 1.2
        mDLF050td(8, 1) = 3.9
        mDLF050td(8, 2) = 1.05
        mDLF050td(9, 1) = 4.6
        mDLF050td(9, 2) = 1.15
        mDLF050td(10, 1) = 5.05
        mDLF050td(10, 2) = 1.15
        mDLF050td(11, 1) = 6
        mDLF050td(11, 2) = 1.05
        mDLF050td(12, 1) = 10
        mDLF050td(12, 2) = 1.08

    End Sub

    Private Sub hscBMD_Change(ByVal newScrollValue As Integer)
        '== from the ScrollBar1.Scroll() event
        'displays the cursor on the BMD and BMD values at the cursor point on the Bending moment diagram`
        'the ScrollBar variable value gives the cursor location, the arrays have BMD to actual scale

        Dim bmdcur As Bitmap
        Dim graphcur As Graphics
        Dim i As Integer

        '++ calculate the x coordinate of the Scroll controls current value
        '++ coordinates are related to length of beam as calculated in RunBeamDesign() Sub

        'max node number
        i = UBound(mNodeCoords)

        ' define a bitmap object as large as the actual drawing area
        '=== defines a rectangle of pixels Format32bppPArgb : from MSDN ===
        '<Summary> 
        ' The pixel format is 32 bits per pixel. 
        ' The color information specifies 888 pARGB samples. 
        ' The A (alpha) component is in the upper 8 bits of the pixel, followed by R (red) in the next 8 bits, 
        ' the G (green) component follows the R component, and the B (blue) component is in the lower 8 bits of the pixel. 
        ' The R, G, and B components are multiplied by the A component before storage. 
        '</Summary> 

        With picBMDCursor
            ' A new bitmap is drawn on every scroll change and replaces the previous image.
            bmdcur = New Bitmap(.Width, .Height, Imaging.PixelFormat.Format32bppPArgb)
            ' define a graphics object to draw on
            graphcur = Graphics.FromImage(bmdcur)
            ' clear it, removes anything previously
            graphcur.Clear(Color.White)
            Dim tpcur As Single

            ' A scroll value from 1 to i maps linearly across the picture width. With i = 21, a
            ' value of 11 gives (10/20) × width, which is half the width. At least two nodes are
            ' needed to avoid dividing by zero.
            tpcur = CSng(((newScrollValue - 1) / (i - 1)) * .Width)
            tpcur = Min(tpcur, .Width - 5) 'prevent outside end scale mark

            graphcur.DrawLine(Pens.Red, tpcur, 0, tpcur, picBMDCursor.Height)
            graphcur.Dispose()
            Dim tOldImage As Image = .Image
            .Image = bmdcur
            If tOldImage IsNot Nothing Then tOldImage.Dispose()
        End With
        ' This is the position along the span, scaled by 0.001. With mSpan = 6000, the midpoint
        ' shows 3.00.
        lblBMDOut_0.Text = " " & Format(((newScrollValue - 1) / (i - 1)) * mSpan * 0.001, "0.00")
        ' The moment arrays are indexed directly by the scroll value, so the scroll range must
        ' stay within their bounds.
        lblBMDOut_1.Text = " " & Format(mBMposPlot(newScrollValue), "0.0")
        lblBMDOut_2.Text = " " & Format(mBMnegPlot(newScrollValue), "0.0")

    End Sub

    Private Sub lstSections_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.DoubleClick
        cmdApplySectionData_0_Click()
    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub
    Public Sub mnuPrintScreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintScreen.Click

    End Sub
    Public Sub mnuViewDataM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewDataM.Click
        With frmCodeData
            .Text = "Calculation details"
            .Show()
            ' The size is set after Show, so the form opens and is then resized.
            .Width = 1100
            .Height = 300
            .txtData.Text = mCalcDetails
        End With

    End Sub

    Private Sub GravityEffect(ByVal index As Short)

        ' Indices other than 0 to 2 leave the gravity and blast settings unchanged.
        Select Case index
            Case Is = 0
                'all loads down inc Mass
                mMassAsGravityLoad = True
                BlastWithGravity = True
                mBlastDirection = BL_DOWN
            Case Is = 1
                'blast up, mass down
                mMassAsGravityLoad = True
                BlastWithGravity = False
                mBlastDirection = BL_UP
            Case Is = 2
                'Blast with mass, and no gravity
                mMassAsGravityLoad = False
                BlastWithGravity = False
                mBlastDirection = BL_HORIZ
        End Select


    End Sub

    Private Sub SetLoading(ByVal index As Short)
        '=== gets the loading function to apply by selecting the tag ===

        If index = 11 Then
            mUserSDOF = True  'flags a user SDOF alone
            fraUserSDOF.Visible = True
            cmdProceed.Visible = False
            lblErrorProceed.Visible = False
        Else
            mUserSDOF = False
            fraUserSDOF.Visible = False
            cmdProceed.Visible = True
            lblErrorProceed.Visible = True

        End If

        ' Load factors are set for every option, including the user SDOF option.
        SetLoadFactors(index)
    End Sub


End Class
