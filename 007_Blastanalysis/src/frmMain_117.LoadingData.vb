' Sets up and drives the blast-analysis main form: on load it checks registration, records use,
' reads the section table file, fills the combo boxes, applies default steel properties and leaves
' only the first tab enabled. The loading-pattern and mass-pattern selectors write shared form
' fields (mLoading, the mKl and mKm factors, mBeamLoading, mBeamMass, mBeamSupports). Mass factors
' are looked up by mLoading, so a loading pattern must be chosen before a mass pattern. Input
' checks validate pulse times and forces and report through DisplayError, which colours a label
' red or clears it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Threading 'for monitor

Imports UserData_NET
Imports SecureOnCloudClient
Partial Public Class frmMain_117
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs once when the form loads. Any failed registration or a missing section file ends the
	''' whole process with End, before any control is filled.
	''' </summary>
	Private Sub frmMain_117_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        ' Despite its name, this flag must come back True for the program to continue; False takes
        ' the End branch below.
        Dim BadRegistration As Boolean
        Dim Objsecuritycheck As New UserData_NET.SecurityCheck

        ' IsTest is reset to False at once, so the registration branch is the one that runs.
        Dim IsTest As Boolean = True
        IsTest = False

        If IsTest Then
            mRegisteredUser = "BelsaFen"
        Else
            BadRegistration = False
            modSecurityCheck.SecurityCheck(BadRegistration)
            If Not BadRegistration Then
                End
            Else
                mRegisteredUser = RegisteredUser

                ' The licence client and file name are copied only when the licence file exists;
                ' otherwise mClient and mLicenceDataFileName keep their earlier values.
                If System.IO.File.Exists(LicenceDataFileName) Then
                    mClient = Client
                    mLicenceDataFileName = LicenceDataFileName
                End If
            End If
        End If

        ' Use is recorded in both branches, with whichever user name was set above.
        RecordUse("BlastAnalysis", mRegisteredUser)

        ' Despite its name, ErrorCount is a Boolean error flag, set by the reader when the section
        ' file cannot be read.
        Dim ErrorCount As Boolean
        ReadInputFilePermissableShapes("Sect_UK.dat", dlgOpen, "I [ ", ErrorCount)

        If ErrorCount Then
            MsgBox("Cannot open file Sect_UK.dat", vbCritical + vbOKOnly, "File Error")
            End
        End If

        ' The listbox must be filled before SelectedIndex is set to 0, because setting index 0 on
        ' an empty ListBox throws ArgumentOutOfRangeException.
        Call LoadSectionsListbox(lstSections)
        lstSections.SelectedIndex = 0
        cboSection.Text = "British"

        mAppVersionDate = My.Application.Info.Description
        mAppName = My.Application.Info.ProductName
        ' Builds a four-part dotted version string from the assembly version, e.g. 1.2.3.4.
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppAboutMessage = "Blast uses the Biggs method to analyse dynamic loads."
        ' The help file is expected in the same folder as the executable.
        mAppHelpFile = My.Application.Info.DirectoryPath & "\blast.chm"

        ' Both SDOF print menus start disabled.
        mnuPrintSDOF.Enabled = False
        mnuPrintSDOFtable.Enabled = False

        lblProceed.Visible = False
        pnlForce.Visible = False 'hide gravity force effect until defined

        'UPGRADE_WARNING: ComboBox method cboSection.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboSection.Items.Add("British")
        'UPGRADE_WARNING: ComboBox method cboSection.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboSection.Items.Add("European")
        'UPGRADE_WARNING: ComboBox method cboSection.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboSection.Items.Add("American")
        'UPGRADE_WARNING: ComboBox method cboSection.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboSection.Items.Add("Australian")
        'UPGRADE_WARNING: ComboBox method cboSection.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboSection.Items.Add("Your data file")
        'UPGRADE_WARNING: ComboBox method cboCodeToUse.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboCodeToUse.Items.Add("AISC 2010 LRFD")
        'UPGRADE_WARNING: ComboBox method cboCodeToUse.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboCodeToUse.Items.Add("AISC 2010 ASD")
        ' The combo shows a prompt, not an item, so no code is selected yet. mBeamCheckCode keeps
        ' its own default, separate from the combo text.
        cboCodeToUse.Text = "Select code"
        mBeamCheckCode = "AISC2005LRFD"

        'UPGRADE_WARNING: ComboBox method cboBeamShearCheck.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboBeamShearCheck.Items.Add("AISC 2010 LRFD")
        'UPGRADE_WARNING: ComboBox method cboBeamShearCheck.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboBeamShearCheck.Items.Add("AISC 2010  ASD")
        cboBeamShearCheck.Text = "Select code"

        ' The prompt text equals the first item added below, so the combo appears to show the
        ' displacement plot from the start.
        cboPlot.Text = CBO_ST_DISP
        'UPGRADE_WARNING: ComboBox method cboPlot.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboPlot.Items.Add(CBO_ST_DISP)
        'UPGRADE_WARNING: ComboBox method cboPlot.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboPlot.Items.Add(CBO_ST_VEL)
        'UPGRADE_WARNING: ComboBox method cboPlot.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboPlot.Items.Add(CBO_ST_ACCEL)
        'UPGRADE_WARNING: ComboBox method cboPlot.AddItem has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88A7E88F-CB2E-47E6-97D1-4A47B83096D0"'
        cboPlot.Items.Add(CBO_ST_REACT)


        ' -1 marks "no loading or mass pattern chosen". If SetMassFactors runs while mLoading is
        ' still -1, it falls to its Case Else and shows the "Loading pattern not selected"
        ' message.
        mLoading = -1
        mMassPattern = -1
        ' These three defaults match case 0 of GravityEffect: blast acting downward, with the
        ' gravity load.
        mMassAsGravityLoad = True       ' assume mass as in gravity
        BlastWithGravity = True         ' -gravity direction as assumed
        mBlastDirection = BL_DOWN

        ' Default yield strength and Young's modulus. They are copied into the text boxes below so
        ' the fields and the displayed values agree from the start.
        mFy = 355 ' MPa
        mEyoung = 205000 ' MPa
        mWebReduction = 0 'assume mass moves with fl reduction

        txtFy_0.Text = CStr(mFy)
        txtFy_1.Text = CStr(mFy)
        txtStructure_3.Text = CStr(mEyoung)

        ' Only the first tab is usable at start; the other four stay disabled until enabled
        ' elsewhere.
        With SSTabMain
            .TabPages.Item(0).Enabled = True
            .TabPages.Item(1).Enabled = False
            .TabPages.Item(2).Enabled = False
            .TabPages.Item(3).Enabled = False
            .TabPages.Item(4).Enabled = False
            .SelectedIndex = 0
        End With

        SSTabBeamDesign.SelectedIndex = 0

        Dim str As String

        ' Builds the multi-line notes shown in lblInfo, using vbCrLf line breaks and a blank line
        ' between notes 1 and 2.
        str = "General notes." & vbCrLf
        str = str & "1.  The blast force to be applied is the TOTAL blast load on the beam, i.e. blast pressure * loaded area." & vbCrLf & vbCrLf
        str = str & "2.  Always run a number of analyses to allow for:-" & vbCrLf
        str = str & "       maximum and minimum participating masses" & vbCrLf
        str = str & "       a range of possible load application times." & vbCrLf

        lblInfo.Text = str

        fraDuctilityCheck.Text = "Post yield design check"

        ' The SDOF grid is set up last, after all defaults above are in place.
        SetupgrdSDOF()

    End Sub

    ''' <summary>
    ''' Draws a red vertical cursor over the bending moment diagram at the scroll position and shows
    ''' the position, positive moment and negative moment at that node. newScrollValue is a 1-based
    ''' node index into mBMposPlot and mBMnegPlot.
    ''' </summary>
    Private Sub hscBMD_Change(ByVal newScrollValue As Integer)
        Dim myBitmap As Bitmap
        Dim myGraphicsObject As Graphics
        Dim xpos As Single


        ' NoPoints is the upper bound of mNodeCoords and is used as the node count when mapping
        ' scroll value to distance.
        Dim NoPoints As Integer = UBound(mNodeCoords)

        With picBMDCursor
            myBitmap = New Bitmap(.Width, .Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
            myGraphicsObject = Graphics.FromImage(myBitmap)
            myGraphicsObject.Clear(Color.White)

            ' Maps node index to pixels. Example: with NoPoints = 11 and scroll value 6, xpos = 5
            ' / 10 * Width, which is half the width.
            xpos = (newScrollValue - 1) / (NoPoints - 1) * .Width
            ' Clamps the cursor so it stays 5 pixels inside the right edge and the line at the
            ' last node remains visible.
            xpos = Min(xpos, .Width - 5)
            myGraphicsObject.DrawLine(Pens.Red, xpos, 0, xpos, .Height)
            ' Drawing is finished, so the Graphics object is released before the bitmap is handed
            ' to the picture box.
            myGraphicsObject.Dispose()
            'UPGRADE_WARNING: Couldn't resolve default property of object myBitmap. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Dim oldImage As Image = .Image
            .Image = myBitmap
            ' The previous bitmap is disposed only after the new one is assigned, so the picture
            ' box never holds a disposed image while each scroll frees the old bitmap's resources.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End With

        ' Shows distance along the span as fraction times mSpan times 0.001. Example: node 6 of 11
        ' with mSpan = 8000 shows 4.00.
        lblBMDOut_0.Text = " " & Format((newScrollValue - 1) / (NoPoints - 1) * mSpan * 0.001, "0.00")
        lblBMDOut_1.Text = " " & Format(mBMposPlot(newScrollValue), "0.0")
        lblBMDOut_2.Text = " " & Format(mBMnegPlot(newScrollValue), "0.0")
    End Sub

    ''' <summary>
    ''' A double-click on a section does the same as pressing the first apply-section button.
    ''' </summary>
    Private Sub lstSections_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.DoubleClick
        Call cmdApplySectionData_0_Click()
    End Sub


    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    Public Sub mnuPrintScreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintScreen.Click
    End Sub

    ''' <summary>
    ''' Shows the text accumulated in mCalcDetails in the calculation-details form. The size is set
    ''' after Show on the form's default instance.
    ''' </summary>
    Public Sub mnuViewDataM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewDataM.Click
        With frmCodeData
            .Text = "Calculation details"
            .Show()
            .Width = 1100
            .Height = 300
            .txtData.Text = mCalcDetails
        End With
    End Sub

    ''' <summary>
    ''' Maps the gravity option index to three fields. 0 means blast downward with gravity, 1 means
    ''' blast upward against gravity, and 2 means horizontal blast with the mass not treated as
    ''' gravity load. Any other index leaves all three unchanged.
    ''' </summary>
    Private Sub GravityEffect(ByVal index As Short)


        Select Case index

            Case 0
                mMassAsGravityLoad = True
                BlastWithGravity = True
                mBlastDirection = BL_DOWN
            Case 1
                mMassAsGravityLoad = True
                BlastWithGravity = False        ' blast opposing Gravity load 
                mBlastDirection = BL_UP
            Case 2
                mMassAsGravityLoad = False
                BlastWithGravity = False        ' no Gravity effect, assume horizontal blast
                mBlastDirection = BL_HORIZ
        End Select

    End Sub

    ''' <summary>
    ''' Index 11 is the user-defined SDOF case. It shows the value table and hides the proceed
    ''' button and its error label; every other index reverses that. The load factors are then
    ''' applied for the same index.
    ''' </summary>
    Private Sub SetLoading(ByVal index As Short)


        If index = 11 Then
            mUserSDOF = True
            fraUserSDOF.Visible = True 'bring into view table to insert values
            cmdProceed.Visible = False 'hide this and message
            lblErrorProceed.Visible = False
        Else
            mUserSDOF = False
            fraUserSDOF.Visible = False 'hide table
            cmdProceed.Visible = True
            lblErrorProceed.Visible = True
        End If

        SetLoadFactors(index)   ''set loading and mass as selected
    End Sub


    ''' <summary>
    ''' Sets the load factors, the default mass option, the loading constant and the support string
    ''' for each loading pattern 0 to 10.
    ''' </summary>
    Private Sub SetLoadFactors(ByRef Index As Short)
        ' Resets the mass options before each pattern, so enabling and disabling done by an
        ' earlier choice (cases 9 and 10) does not carry over.
        optMass_0.Enabled = True         'reset beam loading
        optMass_1.Enabled = True
        optMass_2.Enabled = True
        optMass_3.Visible = False        ' only for end loading (free-fixed)

        ' mLoading is assigned before any mass option handler is called below, so the mass-factor
        ' lookup, which is keyed on mLoading, sees the new pattern.
        mLoading = Index

        Select Case Index

            ' Cases 0, 1, 2 and 7 do not assign mKlElastoPlastic, so it keeps whatever value the
            ' previous pattern left.
            Case 0
                mKlElastic = 0.64
                mKlPlastic = 0.5
                optMass_0.Checked = True ' set default mass horizontal to uniform
                Call optMass_0_CheckedChanged()  'set loading and mass
                mBeamLoading = MASS_UDL
                mBeamSupports = "pin-pin" 'NB fixed end moments not applicable here
            Case 1
                mKlElastic = 1
                mKlPlastic = 1
                optMass_1.Checked = True
                Call optMass_1_CheckedChanged()
                mBeamLoading = MASS_CENTRAL
                mBeamSupports = "pin-pin"

            Case 2
                mKlElastic = 0.87
                mKlPlastic = 1 'one point load not realistic
                optMass_2.Checked = True
                Call optMass_2_CheckedChanged()
                mBeamLoading = MASS_THIRD
                mBeamSupports = "pin-pin"

            Case 3
                mKlElastic = 0.58
                mKlElastoPlastic = 0.64
                mKlPlastic = 0.5
                optMass_0.Checked = True 'set default mass horizontal to uniform
                Call optMass_0_CheckedChanged()  'set loading and mass
                mBeamLoading = MASS_UDL
                mBeamSupports = "pin-fix"

            Case 4
                mKlElastic = 1
                mKlElastoPlastic = 1
                mKlPlastic = 1
                optMass_1.Checked = True
                Call optMass_1_CheckedChanged()
                mBeamLoading = MASS_CENTRAL
                mBeamSupports = "pin-fix"

            Case 5
                mKlElastic = 0.81
                mKlElastoPlastic = 0.87
                mKlPlastic = 1
                optMass_2.Checked = True
                Call optMass_2_CheckedChanged()
                mBeamLoading = MASS_THIRD
                mBeamSupports = "pin-fix"

            Case 6

                mKlElastic = 0.53
                mKlElastoPlastic = 0.64
                mKlPlastic = 0.5
                optMass_0.Checked = True ' set default mass horizontal to uniform
                Call optMass_0_CheckedChanged()  'set loading and mass
                mBeamLoading = MASS_UDL
                mBeamSupports = "fix-fix"

            Case 7
                mKlElastic = 1
                mKlPlastic = 1
                optMass_1.Enabled = True
                optMass_1.Checked = True
                Call optMass_1_CheckedChanged()
                mBeamLoading = MASS_CENTRAL
                mBeamSupports = "fix-fix"

            Case 8
                mKlElastic = 0.8
                mKlElastoPlastic = 0.87
                mKlPlastic = 1 'one point mass not realistic
                optMass_2.Checked = True
                Call optMass_2_CheckedChanged()
                mBeamLoading = MASS_THIRD
                mBeamSupports = "fix-fix"

            ' The free-fix cases disable the central and third-point mass options and show the
            ' end-mass option.
            Case 9
                mKlElastic = 1
                mKlElastoPlastic = 1
                mKlPlastic = 1
                optMass_1.Enabled = False
                optMass_2.Enabled = False
                optMass_3.Visible = True
                optMass_3.Checked = True
                Call optMass_3_CheckedChanged()
                mBeamLoading = MASS_END
                mBeamSupports = "free-fix"


            ' Unlike case 9, this case checks the uniform mass option, and does so before
            ' disabling options 1 and 2.
            Case 10
                mKlElastic = 0.4
                mKlElastoPlastic = 0.5
                mKlPlastic = 0.5
                optMass_0.Checked = True ' set default mass horizontal to uniform
                Call optMass_0_CheckedChanged()  'set loading and mass
                optMass_1.Enabled = False
                optMass_2.Enabled = False
                optMass_3.Visible = True
                mBeamLoading = MASS_UDL
                mBeamSupports = "free-fix"

            ' For the user SDOF case only mLoading changes; all load factors keep their previous
            ' values.
            Case 11 ' must be defined before selecting this line
            Case Else
                'nothing to do
        End Select

    End Sub
    ''' <summary>
    ''' Sets mMassPattern and mBeamMass from the mass option (0 uniform, 1 central, 2 third-point, 3
    ''' end), then looks up the three mass factors from the pair of mass option and mLoading.
    ''' Example: mass 0 with loading 3 gives 0.45, 0.5 and 0.33.
    ''' </summary>
    Private Sub SetMassFactors(ByRef Index As Short)

        ' mMassPattern and mBeamMass are updated before the lookup. When an inner Case Else fires,
        ' they hold the new choice while the mKm factors keep their old values.
        mMassPattern = Index
        Select Case Index
            Case 0
                mBeamMass = MASS_UDL
                Select Case mLoading
                    Case 0
                        mKmElastic = 0.5
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33
                    Case 1
                        mKmElastic = 0.49
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33
                    Case 2
                        mKmElastic = 0.52
                        mKmElastoPlastic = 0.56
                        mKmPlastic = 0.56
                    Case 3
                        mKmElastic = 0.45
                        mKmElastoPlastic = 0.5
                        mKmPlastic = 0.33
                    Case 4
                        mKmElastic = 0.43
                        mKmElastoPlastic = 0.49
                        mKmPlastic = 0.33
                    Case 5
                        mKmElastic = 0.45
                        mKmElastoPlastic = 0.52
                        mKmPlastic = 0.56
                    Case 6
                        mKmElastic = 0.41
                        mKmElastoPlastic = 0.5
                        mKmPlastic = 0.33
                    Case 7
                        mKmElastic = 0.37
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33
                    Case 8
                        mKmElastic = 0.41
                        mKmElastoPlastic = 0.52
                        mKmPlastic = 0.56
                    Case 9
                        mKmElastic = 0.24
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33
                    Case 10
                        mKmElastic = 0.26
                        mKmElastoPlastic = 0.33
                        mKmPlastic = 0.33
                    Case Else
                        MsgBox("Loading pattern not selected (index 0)", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")
                End Select
            ' Central and third-point masses have entries only for loadings 0 to 8, so with
            ' loading 9 or 10 these reach the error message.
            Case 1
                mBeamMass = MASS_CENTRAL
                Select Case mLoading
                    Case 0
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 1
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 2
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 3
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 4
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 5
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 6
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 7
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 8
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case Else
                        MsgBox("Loading pattern not selected (index 1)", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")
                End Select
            Case 2
                mBeamMass = MASS_THIRD
                Select Case mLoading
                    Case 0
                        mKmElastic = 0.76
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 1
                        mKmElastic = 0.76
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 2
                        mKmElastic = 0.76
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 3
                        mKmElastic = 0.67
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1
                    Case 4
                        mKmElastic = 0.67
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1
                    Case 5
                        mKmElastic = 0.67
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1
                    Case 6
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 7
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 8
                        mKmElastic = 0.64
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1
                    Case Else
                        MsgBox("Loading pattern not selected (index 2)", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")
                End Select
            ' The end mass is accepted only with the free-fix loadings 9 and 10.
            Case 3  ' Cantilever
                mBeamMass = MASS_END
                Select Case mLoading
                    Case 9
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 10
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case Else
                        MsgBox("Fall through in optMass, cantilever", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")
                End Select
            ' Any mass index outside 0 to 3 closes the main form after the message.
            Case Else
                MsgBox("Fall through in optMass", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")
                Me.Close()
        End Select

        ' Debug.Print writes only to the debugger output, and only in builds where DEBUG is
        ' defined.
        Debug.Print("// mloading= " & CStr(mLoading))
        Debug.Print(" mbeammass= " & mBeamMass)
        Debug.Print(" mKmelastic = " & CStr(mKmElastic))
        Debug.Print(" mKmelastoplastic = " & CStr(mKmElastoPlastic))
        Debug.Print(" mKmplastic = " & CStr(mKmPlastic))

    End Sub
    ''' <summary>
    ''' Older mass-factor table with Index typed as Object, so the Select is late-bound. It covers
    ''' loadings 0 to 7 for uniform mass and only a few loadings for central and third-point mass.
    ''' Several cases leave mKmElastoPlastic unchanged. Nothing in the shown code calls it.
    ''' </summary>
    Private Sub SetMassFactors_old(ByRef Index As Object)
        'UPGRADE_WARNING: Couldn't resolve default property of object Index. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        mMassPattern = Index
        'UPGRADE_WARNING: Couldn't resolve default property of object Index. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Select Case Index                                        'assumption is mass/area not mass/length
            Case 0
                mBeamMass = MASS_UDL
                Select Case mLoading
                    Case 0 'IS_UDDL
                        mKmElastic = 0.5
                        mKmPlastic = 0.33
                    Case 1 'IS_1MNUDDL
                        mKmElastic = 0.49
                        mKmPlastic = 0.33
                    Case 2 'IS_10SUDDL
                        mKmElastic = 0.52
                        mKmPlastic = 0.56
                    Case 3 'IS_TWOMASSES
                        mKmElastic = 0.45
                        mKmElastoPlastic = 0.5
                        mKmPlastic = 0.33
                    Case 4 'IS_1MNUTWOMASSES
                        mKmElastic = 0.43
                        mKmElastoPlastic = 0.49
                        mKmPlastic = 0.33
                    Case 5 'IS_10SUTWOMASSES
                        mKmElastic = 0.45
                        mKmElastoPlastic = 0.52
                        mKmPlastic = 0.56
                    Case 6 'IS_UDTL
                        mKmElastic = 0.41
                        mKmElastoPlastic = 0.5
                        mKmPlastic = 0.33 'this mass in opposite direction so elastic limit is less
                    Case 7 'IS_UDPL
                        mKmElastic = 0.37
                        mKmPlastic = 0.33 'this mass in opposite direction so elastic limit is less
                    Case Else
                        MsgBox("Loading pattern not selected", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")
                End Select
            Case 1
                mBeamMass = MASS_CENTRAL
                Select Case mLoading
                    Case 1 'IS_1MNUDDL
                        mKmElastic = 1
                        mKmPlastic = 1
                    Case 4 'IS_1MNUTWOMASSES
                        mKmElastic = 1
                        mKmElastoPlastic = 1
                        mKmPlastic = 1
                    Case 7 'IS_UDPL
                        mKmElastic = 1
                        mKmPlastic = 1
                    Case Else
                        MsgBox("Loading pattern not selected", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")
                End Select
            Case 2
                mBeamMass = MASS_THIRD
                Select Case mLoading
                    Case 2 'IS_10SUDDL
                        mKmElastic = 0.76
                        mKmPlastic = 1
                    Case 5 'IS_10SUTWOMASSES
                        mKmElastic = 0.67
                        mKmElastoPlastic = 0.76
                        mKmPlastic = 1
                    Case Else
                        MsgBox("Loading pattern not selected", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")

                End Select

            Case Else
                MsgBox("Fall through in optMass", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ERROR")
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Validates the scalar pulse data and stops at the first failure, because the checks form one
    ''' ElseIf chain. Example: t1 = 0, t2 = 10, Fmax = 100, Fmin = -50, t3 = 10, t4 = 20 reports "t3
    ''' &lt;= t2".
    ''' </summary>
    Private Sub CheckLoadingData(ByRef DataError As Boolean)

        ' Starts from a cleared label, so a passing check removes any earlier message.
        DataError = False
        DisplayError(lblErrorLoading, "clear")

        If mt1 >= mt2 Then
            DataError = True
            DisplayError(lblErrorLoading, "t1>= t2")
        ElseIf mfmax = 0 Then
            DataError = True
            DisplayError(lblErrorLoading, "Fmax not set")
        ElseIf (Abs(mfmin) > 0) And (mt3 > 0) And (mt4 > 0) Then
            If mt3 <= mt2 Then
                DataError = True
                DisplayError(lblErrorLoading, "t3 <= t2")
            ElseIf mt4 <= mt3 Then
                DataError = True
                DisplayError(lblErrorLoading, "t14 < = t3")
            ElseIf mfmin = 0 Then
                DataError = True
                DisplayError(lblErrorLoading, "Fmin not set")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Validates the tabulated load history. Column 1 holds times and column 2 holds forces, read
    ''' from row 1 to the upper bound, so row 0 is never examined. It exits at the first failure
    ''' with DataError True.
    ''' </summary>
    Private Sub CheckLoadingDataArray(ByRef DataError As Boolean)

        Dim i As Short
        Dim ProfilePresent As Short

        DataError = False
        DisplayError(lblErrorLoading, "clear")

        ProfilePresent = 0
        ' At least one time must be non-zero; a leading time of 0 is fine as long as another row
        ' is non-zero.
        For i = 1 To UBound(mLoadTimeHistory)
            If Abs(mLoadTimeHistory(i, 1)) > 0 Then
                ProfilePresent = 1
            End If
        Next

        If ProfilePresent = 0 Then
            DataError = True
            DisplayError(lblErrorLoading, "t values are all zero")
            Exit Sub
        End If

        ProfilePresent = 0
        For i = 1 To UBound(mLoadTimeHistory)
            If Abs(mLoadTimeHistory(i, 2)) > 0 Then
                ProfilePresent = 1
            End If
        Next

        If ProfilePresent = 0 Then
            DataError = True
            DisplayError(lblErrorLoading, "F values are all zero")
            Exit Sub
        End If

        ' Times must strictly increase. Example: times 0, 5, 5 fail at row 2 with "t (2) >= t
        ' (3)".
        For i = 1 To UBound(mLoadTimeHistory) - 1
            If mLoadTimeHistory(i, 1) >= mLoadTimeHistory(i + 1, 1) Then
                DataError = True
                DisplayError(lblErrorLoading, "t (" & CStr(i) & ") >= t (" & i + 1 & ")")
                Exit Sub
            End If
        Next

    End Sub
    ''' <summary>
    ''' The text "clear" in any letter case is a sentinel that resets the label to the plain look.
    ''' Any other text is shown on red with a sunken border, so the word "clear" itself can never be
    ''' shown as a message.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)

        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
            lbl.Text = ""
        Else
            lbl.BackColor = System.Drawing.Color.Red
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            lbl.Text = txt
        End If

    End Sub

    ''' <summary>
    ''' Same sentinel rule as DisplayError, with a different background colour and black text. The
    ''' clear branch does not reset ForeColor.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)

        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
            lbl.Text = ""
        Else
            'UPGRADE_WARNING: Color was upgraded to System.Drawing.Color and has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="DDC3E9FD-D42C-4217-825E-83570F13D06C"'
            lbl.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
            lbl.ForeColor = System.Drawing.Color.Black
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            lbl.Text = txt
        End If

    End Sub

    Private Sub SSTabSection_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabSection.SelectedIndexChanged

        ' A Static local is initialised once, from the index at the first call, and keeps the last
        ' index between calls; the shown code only writes it.
        Static PreviousTab As Short = SSTabSection.SelectedIndex

        ' Tabs 1 and 2 move focus to their first input box; tab 0 leaves focus as it is.
        Select Case SSTabSection.SelectedIndex
            Case 0
            Case 1
                txtSection_0.Focus()
            Case 2
                txtcoverPlate_0.Focus()
        End Select
        PreviousTab = SSTabSection.SelectedIndex

    End Sub

    ''' <summary>
    ''' Copies one structure text box into its field, chosen by Index. Val reads only the leading
    ''' numeric part with "." as the decimal point and gives 0 for non-numeric text. Index 2 is
    ''' ignored.
    ''' </summary>
    Private Sub StructureInput(ByVal Index As Short)

        Select Case Index
            Case 0
                mSpan = Val(txtStructure_0.Text)
            Case 1
                mMassTotal = Val(txtStructure_1.Text)
            Case 2
            Case 3
                mEyoung = Val(txtStructure_3.Text)
            Case 4
                ' Damping is typed as a percentage, so "5" becomes a ratio of 0.05.
                mDampingRatio = Val(txtStructure_4.Text) / 100
        End Select

    End Sub

End Class
