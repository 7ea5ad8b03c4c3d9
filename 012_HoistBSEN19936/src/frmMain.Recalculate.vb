' Recalculates a monorail runway beam check whenever a section is set, and builds the calculation
' log that is shown to the user. RecalculateAll validates the input and writes an input summary
' into mCalcDetails. It then works out the beam self weight and runs the Get* steps in a fixed
' order, because each step reads module fields that earlier steps set. For example,
' GetWheelLoading sets mWheelNumber and mFzWheel_ser, which GetFlangeLocalStresses needs. Loading
' the form checks the licence, reads the default section file and fills the pick lists; closing
' the form releases the licence and stores the chosen section region.
#Region "Option Statements"

Option Explicit On
Option Strict On

#End Region

Imports Microsoft.VisualBasic
Imports System
Imports Microsoft
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.IO
Imports System.io.File

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
#End Region

#Region "Private module level variables and properties"

    ''' <summary>
    ''' Forces are held in newtons and multiplied by this factor only for display in kN; for
    ''' example, 85522.5 N × 0.001 shows as 85.52 kN.
    ''' </summary>
    Private Const N_kN As Double = 0.001

    ''' <summary>
    ''' Declared WithEvents so the form can handle the list's events; Load builds it with a settings
    ''' key, the File menu and a limit of 5 entries.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

#End Region

#Region "Menu strip control code"
    ''' <summary>
    ''' Setting a section is the single entry point that refreshes results: it stores the section,
    ''' shows flange and web thickness in the label, and then reruns the whole calculation.
    ''' </summary>
    Public WriteOnly Property SectionObject As cSectionProperties
        Set(value As cSectionProperties)
            _section = value
            lblSection.Text = _section.UserDescription & "   tf = " & CStr(_section.Tflange) & "   tw = " & CStr(_section.tweb)
            RecalculateAll()
        End Set
    End Property
    Public WriteOnly Property UserSectionCancelled As Boolean
        Set(value As Boolean)
            mUserSectionCancelled = value
        End Set
    End Property

    Private Sub cmdDefinitions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefinitions.Click

        frmDefinitions.Show()

    End Sub
    ''' <summary>
    ''' Opens the shared section form with the unit frame, the channel, CHS and RHS options and one
    ''' label and input box hidden. This leaves only the remaining shapes available, and Me is
    ''' passed in so the chosen section can be returned.
    ''' </summary>
    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click
        Dim t As frmUserSection

        t = frmUserSection
        With t
            .fraUnits.Visible = False
            .optShape_C.Visible = False
            .optShape_CHS.Visible = False
            .optShape_RHS.Visible = False
            .lbldescP.Visible = False
            .txtIn_12.Visible = False
            .CallingObject = Me
            ' Modeless: Apply hands the section back through SectionObject, which recalculates.
            .Show()
        End With
        ' Clears only the local reference; the modeless form stays open.
        t = Nothing

    End Sub
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' SaveSetting stores the region text from Combo_sect, not a file path, under the
        ' application's settings key.
        SaveSetting("BSEN1993_6", "Sectionfile", "datafile", Combo_sect.Text)
    End Sub
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' There are two licence routes. A local licence file triggers decrypting the stored file
        ' and dropping the licence for this machine. Otherwise a licence data file means the
        ' client registered in Load is unregistered.
        If File.Exists("LicenceDB.txt") Then
            Dim s As String = GetEncrytedFilePath()
            ' With no encrypted file path there is nothing to release, so closing carries on.
            If IsNothing(s) Then Exit Sub
            Dim ic As New LicenceVB_DLL.cRunEncryption
            ic.FilePath = s
            Dim _S As String = CStr(ic.RunDecrypt())
            Debug.Print("Closing. decrypted string for passing the cLicenceServer, length " & CStr(Len(_S)))

            Dim il As New LicenceVB_DLL.cLicenceServer
            il.PathToEncryptedFile = s
            il.ComputerName = Environment.MachineName.ToString
            il.FileString = _S
            il.DropLicence()
        ElseIf File.Exists(mLicenceDataFileName) Then
            Try
                ' mClient is only set in Load when the licence data file existed, so it can still
                ' be Nothing here.
                If mClient Is Nothing Then Exit Sub


                mClient.Unregister()

            Catch ex As Exception
                ' End stops the process at once, so no further form events run after this message.
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
                End
            End Try
        End If


    End Sub

    Private Sub frmMain_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim bIgnoreLicencing As Boolean = True  ''set true if not using licence checking
        ' The flag is overwritten before it is tested, so the licence check always runs and the
        ' test values at the end of Load are not filled in.
        bIgnoreLicencing = False
        Dim s As String
        Dim validLicence As Boolean

        If bIgnoreLicencing = True Then
            mRegisteredUser = "BelsaFen"
        Else
            validLicence = False

            ' SecurityCheck fills validLicence ByRef; a failed check ends the application before
            ' any UI is prepared.
            SecurityCheck(validLicence)
            If Not validLicence Then
                End
            Else
                mRegisteredUser = RegisteredUser
                ' The client and file name are kept only when this file exists, which matches the
                ' test FormClosing makes before calling Unregister.
                If IO.File.Exists(LicenceDataFileName) Then

                    mClient = Client
                    mLicenceDataFileName = LicenceDataFileName

                End If
            End If


        End If
        RecordUse("RunwayBSEN1993_6", mRegisteredUser)

        mHelpFile = "runway.hlp"

        mAppName = "Runway beam - BS EN 1993-6:2007"

        mVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mVersionDate = My.Application.Info.Description
        mAppAboutMessage = ""
        mTitle = "Monorail Runway beam - BS EN 1993-6:2007"
        Me.Text = mTitle

        m_MruList = New cMruList("BSEN1993_6", "frmMainMRU", Me.mnuFileM, 5)

        s = "Note. The 5% lateral load (1991-3, 2.5.1.2(2)) to the bottom flange is incorporated." & ControlChars.CrLf
        s = s & "Beam self weight is included in stresses and reactions." & ControlChars.CrLf
        lblNotes.Text = s

        ' Class 1 corresponds to HC1, the first combo item; GetWheelLoading only has cases for
        ' classes 1 to 4.
        mHoistClass = 1
        cboHoistClass.Items.Add("HC1")
        cboHoistClass.Items.Add("HC2")
        cboHoistClass.Items.Add("HC3")
        cboHoistClass.Items.Add("HC4")
        Combo_sect.Items.Add("British")
        Combo_sect.Items.Add("European")
        Combo_sect.Items.Add("American")
        Combo_sect.Items.Add("Australian")
        Combo_sect.Items.Add("Japanese")
        Dim ss As Boolean

        Dim selectedFile As String = "Sect_UK.dat"

        ' ss comes back True when the file cannot be read, and the application then ends because
        ' no sections are available.
        Read_Input_File(selectedFile, dlgOpen, ss)
        If ss Then
            End
        End If
        LoadSectionsListBoxByShape("I", lstSections, False)
        lstSections.SelectedIndex = 0

        mIsFlangeParallel = True
        mIsRolled = True
        mSpan1_K_LTB = 1
        mSpan2_K_LTB = 2


        If bIgnoreLicencing = True Then

            ''dummy test
            txtTrolleyWeight.Text = "10"

            txtSWL.Text = "50"
            txtHoistVelocity.Text = "0.1"
            txtWheelCentres.Text = "500"
            txtWheelDistance.Text = "20"
            txtEndStopDistance.Text = "150"
            txtFy.Text = "460"
            txtSpan1.Text = "5000"
            txtSpan2.Text = "1000"
        End If


    End Sub
    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged

        Dim xx As Integer, selectedFile As String
        selectedFile = ""

        selectedFile = SectionsListBoxSelected(Combo_sect.Text, dlgOpen)

        Read_Input_File(selectedFile, dlgOpen, False)
        mSelectedShape = "I"
        mReverseOrder = False
        xx = LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)

    End Sub
    Private Sub RecalculateAll()
        Dim lflag As Boolean

        ' DataCheck sets lflag when the input is invalid. Results are then cleared and printing is
        ' disabled so that stale output cannot be printed.
        DataCheck(lflag)
        If lflag Then
            mnuPrintOutputM.Enabled = False
            ClearResults()
            Exit Sub
        End If

        ' Applies only with four wheels (Xw > 0). For example, with b = 200 and Xw = 250 the value
        ' is below 300, so the warning appears.
        If (mWheelCentres > 0 And mWheelCentres < 1.5 * _section.Bflange) Then
            DisplayWarning(lblError, "Trolley wheels Xw < 1.5b (5.8(3)). Flange stresses are superimposed")
        End If

        ' The log is rebuilt from empty on every recalculation; each Get* step below appends its
        ' own section.
        mCalcDetails = ""
        AddCalcDetails(mTitle)
        AddCalcDetails("Trolley self weight    (kN) = " & CStr(mTrolleyWeight * N_kN))
        AddCalcDetails("Safe Working load (SWL)  (kN) = " & CStr(mSWL * N_kN))
        AddCalcDetails("Hoisting velocity  (m/s) = " & CStr(mHoistVelocity))
        AddCalcDetails("Hoist class = HC" & mHoistClass)
        AddCalcDetails("Section = " & _section.UserDescription)
        If mIsFlangeParallel = True Then
            AddCalcDetails("Flange is parallel")
        Else
            AddCalcDetails("Flange is tapered")
        End If
        AddCalcDetails("")
        If mIsSimple = True Then
            AddCalcDetails("Beam is simply supported, span1 (mm) = " & CStr(mSpan1))
        Else
            AddCalcDetails("Beam cantilevered. span1 = " & CStr(mSpan1) & "  Span2 = " & CStr(mSpan2) & "  (mm)")
        End If
        If mHaveEndSupport = True Then
            AddCalcDetails("Beam has flange end support (fig 6.2)")
        Else
            AddCalcDetails("No flange end support (fig 6.2)")
        End If
        AddCalcDetails("")
        ' Area in mm² divided by 1e6 gives m², and × 7850 kg/m³ gives kg/m. For example, 5000 mm²
        ' gives 39.25 kg/m, which × 9.81 / 1000 is about 0.385 N/mm (kN/m).
        mBeamSW_kg = _section.Area / 1000000 * 7850
        mBeamSW_N = mBeamSW_kg * 9.81 / 1000

        picBeam.Image = DrawBeamBMP(picBeam.Width, picBeam.Height)

        ' The order matters because the wheel loads set here feed the flange stress step that
        ' follows.
        GetWheelLoading()
        GetFlangeLocalStresses()
        GetBeamStresses()
        GetFlangeLocalResistance()
        GetLTB_Assessment()
        GetDisplacementsReactions()

        DisplayResults()
        mnuPrintOutputM.Enabled = True

    End Sub
    ''' <summary>
    ''' Derives service loads and factored ULS loads from trolley weight, SWL, hoist class and
    ''' hoisting velocity, and stores them in module fields for the later steps.
    ''' </summary>
    Private Sub GetWheelLoading()
        Dim s As String
        Dim gf1a, gf1b As Double

        s = "Wheel loading"
        AddCalcDetails(s)
        ' A zero wheel spacing means a single pair of wheels; any positive spacing means two
        ' pairs.
        If mWheelCentres = 0 Then
            mWheelNumber = 2
        Else
            mWheelNumber = 4
        End If
        ' Service values carry no factors. The lateral load is 5% of the total vertical load.
        mFzTotal_ser = (mTrolleyWeight + mSWL)
        mFzWheel_ser = mFzTotal_ser / mWheelNumber
        mFyTotal_ser = 0.05 * mFzTotal_ser

        ' If the class is outside 1 to 4, both factors stay 0 and mPhi2 becomes 0.
        Select Case mHoistClass
            Case 1
                gf1a = 0.17
                gf1b = 1.05
            Case 2
                gf1a = 0.34
                gf1b = 1.1
            Case 3
                gf1a = 0.51
                gf1b = 1.15
            Case 4
                gf1a = 0.68
                gf1b = 1.2
        End Select
        ' Worked example: HC1 at 0.1 m/s gives 1.05 + 0.17 × 0.1 = 1.067.
        mPhi2 = gf1b + gf1a * mHoistVelocity
        mGammaG = 1.35

        ' Only the SWL is amplified dynamically. For trolley 10, SWL 50 and phi2 1.067, the result
        ' is 1.35 × (10 + 53.35) = 85.52; with four wheels that is 21.38 per wheel.
        mFzTotal = mGammaG * (mTrolleyWeight + mPhi2 * mSWL)
        mFzWheel = mFzTotal / mWheelNumber

        ' The transverse load uses the unamplified SWL, so the same example gives 0.05 × 1.35 × 60
        ' = 4.05.
        mFyTotal = 0.05 * mGammaG * (mTrolleyWeight + mSWL)

        s = "There are " & CStr(mWheelNumber) & " wheels"
        AddCalcDetails(s)

        s = "EN 1991-3 Tables 2.4 and 2.5 sets " & mchrPhi & " dynamic factors"
        AddCalcDetails(s)
        s = "EN 1991-3 Annex A sets " & mchrGamma & "G as 1.35"
        AddCalcDetails(s)
        s = "EN 1991-3 clause 2.5 sets horizontal load (5% vert)"
        AddCalcDetails(s)
        AddCalcDetails("Dynamic factors ")
        s = mchrPhi & "2 min = " & CStr(gf1b)
        AddCalcDetails(s)
        s = mchrBeta & "2   = " & CStr(gf1a)
        AddCalcDetails(s)
        s = mchrPhi & "2  = " & CStr(mPhi2)
        AddCalcDetails(s)
        s = "Total ULS vertical load Fz.tot.Ed = 1.35*(Trolley + " & Format(mPhi2, "0.000") & " * SWL)"
        AddCalcDetails(s)
        s = "Fz.tot.Ed (kN) = " & Format(mFzTotal * N_kN, "0.00")
        AddCalcDetails(s)
        s = "Individual wheel load Fz.Ed = " & Format(mFzWheel * N_kN, "0.00")
        AddCalcDetails(s)

        s = "Total ULS transverse load Fy.Ed (1991-3 2.5) = 5% of 1.35*(Trolley + SWL)"
        AddCalcDetails(s)
        s = "Horizontal flange load Fy.Ed = " & Format(mFyTotal * N_kN, "0.00") & ControlChars.CrLf
        AddCalcDetails(s)

    End Sub
    ''' <summary>
    ''' Computes the local flange stress coefficients as functions of mu, scales them for closely
    ''' spaced wheels, and then converts them to service stresses as coefficient × service wheel
    ''' load / tf².
    ''' </summary>
    Private Sub GetFlangeLocalStresses()
        'for flanges loaded with Fz at a distance n away from web and Fy at mid pint of wheels and free. Table 5.4
        Dim x0 As Double
        Dim x1 As Double
        Dim y0 As Double
        Dim y1 As Double
        Dim y2 As Double
        Dim y3 As Double
        Dim y4 As Double
        Dim mu As Double
        ' This approximates Euler's number and is raised with ^ in the curve fits below.
        Dim e As Double = 2.718282
        Dim B2B As Double

        ' mu is twice the wheel edge distance over the flange outstand width (b − tw). For
        ' example, n = 20, b = 200 and tw = 10 give 40 / 190 = 0.211.
        mu = (2 * mWheelDistance) / (_section.Bflange - _section.tweb)

        ' Parallel and tapered flanges use separate coefficient fits; the last y-coefficient is
        ' zero in both.
        If mIsFlangeParallel = True Then
            x0 = 0.05 - 0.58 * mu + 0.148 * e ^ (3.015 * mu)
            y0 = 2.23 - 1.49 * mu + 1.39 * e ^ (-18.33 * mu)

            x1 = 0.73 - 1.58 * mu + 2.91 * e ^ (-6 * mu)
            y1 = -2.11 + 1.977 * mu + 0.0076 * e ^ (6.53 * mu)

            y2 = 10.108 - 7.408 * mu - 10.108 * e ^ (-1.364 * mu)
            y3 = 0
        Else
            x0 = -0.981 - 1.479 * mu + 1.12 * e ^ (1.322 * mu)
            y0 = 1.81 - 1.15 * mu + 1.06 * e ^ (-7.7 * mu)

            x1 = 1.99 - 2.81 * mu + 0.84 * e ^ (-4.69 * mu)
            y1 = -1.096 + 1.095 * mu + 0.192 * e ^ (-6 * mu)

            y2 = 3.965 - 4.835 * mu - 3.965 * e ^ (-2.675 * mu)
            y3 = 0
        End If

        'Whether you are using the stresses in the flange at the maximum bending moment or 
        'at the position where the flange thickness should be verified you will need 
        'the stress at the end of the flange. The stress distribution at the end of the flange is
        y4 = 5.6 - 3.225 * mu - 2.8 * mu ^ 3


        ' The ratio of wheel spacing to flange width decides the superposition factor below.
        B2B = mWheelCentres / _section.Bflange
        ' k is 1 for two wheels or Xw/b > 1.5. Otherwise it falls linearly from 2 at Xw/b = 0 to 1
        ' at 1.5; for example, 0.75 gives (3 − 0.75) × 2 / 3 = 1.5.
        If mWheelNumber = 2 Then
            mK_superimposed = 1.0
        Else
            If B2B > 1.5 Then
                mK_superimposed = 1.0
            Else
                mK_superimposed = (3.0 - B2B) * 2.0 / 3.0
            End If
        End If

        ' Rows 0 to 2 hold k-scaled coefficients and row 3 holds the unscaled end-of-flange value.
        ' Column 1 is the x direction and column 2 is the y direction.
        mStressFactors(0, 1) = mK_superimposed * x0
        mStressFactors(1, 1) = mK_superimposed * y0
        mStressFactors(2, 1) = mK_superimposed * x1
        mStressFactors(3, 1) = y4
        mStressFactors(0, 2) = mK_superimposed * y1
        mStressFactors(1, 2) = mK_superimposed * y2
        mStressFactors(2, 2) = mK_superimposed * y3
        mStressFactors(3, 2) = y4


        ' The longitudinal stress takes the larger of the two coefficients stored in rows 1 and 2
        ' of column 1, multiplied by k and divided by the square of the flange thickness.
        mf_oxEdser = Math.Max(y0, x1) * mK_superimposed * mFzWheel_ser / (_section.Tflange ^ 2)
        mf_oyEdser = mK_superimposed * y1 * mFzWheel_ser / (_section.Tflange ^ 2)
        mf_oyendEdser = mK_superimposed * y4 * mFzWheel_ser / (_section.Tflange ^ 2)


        Dim s As String
        s = "5.8 Local bending stresses in bottom flange."
        AddCalcDetails(s)
        s = "Use SLS as these stresses are used in 7.5"
        AddCalcDetails(s)
        s = "Edge distance, n = " & CStr(mWheelDistance)
        AddCalcDetails(s)

        s = "To account for case of Xw<1.5b (Xw/b<1.5) use multiplier k (1<=k<=2) to linearly superimpose stresses"
        AddCalcDetails(s)
        s = "stress superposition. Xw/b = " & Format(B2B, "0.00") & "    k =" & Format(mK_superimposed, "0.000")
        AddCalcDetails(s)

        s = "ratio " & mchrMu & " (5.7) = " & Format(mu, "0.000")
        AddCalcDetails(s)
        ' These labels follow the cx and cy numbering used in the log, which differs from the
        ' local variable names.
        s = "k*cx0 = " & Format(mK_superimposed * x0, "0.000") & "   k*cx1 = " & Format(mK_superimposed * y0, "0.000") & "   k*cx2 = " & Format(mK_superimposed * x1, "0.000")
        AddCalcDetails(s)
        s = "k*cy0 = " & Format(mK_superimposed * y1, "0.000") & "   k*cy1 = " & Format(mK_superimposed * y2, "0.000") & "   k*cy2 = " & Format(mK_superimposed * y3, "0.000")
        AddCalcDetails(s)


        s = "Get superimposed stresses using service level Fz loads.  Fz.Sd (kN) = " & (mFzWheel_ser / 1000).ToString("0.00")
        AddCalcDetails(s)
        s = mchrSigma & "_x.Ed.0 = " & Format(mStressFactors(0, 1) * mFzWheel_ser / (_section.Tflange ^ 2), "0.00") & "   "
        s = s & mchrSigma & "_x.Ed.1 = " & Format(mStressFactors(1, 1) * mFzWheel_ser / (_section.Tflange ^ 2), "0.00") & "   "
        s = s & mchrSigma & "_x.Ed.2 = " & Format(mStressFactors(2, 1) * mFzWheel_ser / (_section.Tflange ^ 2), "0.00")
        AddCalcDetails(s)
        s = mchrSigma & "_y.Ed.0 = " & Format(mStressFactors(0, 2) * mFzWheel_ser / (_section.Tflange ^ 2), "0.00") & "   "
        s = s & mchrSigma & "_y.Ed.1 = " & Format(mStressFactors(1, 2) * mFzWheel_ser / (_section.Tflange ^ 2), "0.00") & "   "
        s = s & mchrSigma & "_y.Ed.2 = " & Format(mStressFactors(2, 2) * mFzWheel_ser / (_section.Tflange ^ 2), "0.00")
        AddCalcDetails(s)

        s = "Maximum induced stresses"
        AddCalcDetails(s)
        s = mchrSigma & "_ox.Ed.ser = k*cx1 Fz/t^2 = " & Format(mf_oxEdser, "0.00")
        AddCalcDetails(s)
        s = mchrSigma & "_oy.Ed.ser = k*cy0 Fz/t^2 = " & Format(mf_oyEdser, "0.00")
        AddCalcDetails(s)
        s = mchrSigma & "_oy end.Ed.ser = (5.8) = " & Format(mf_oyendEdser, "0.00") & ControlChars.CrLf
        AddCalcDetails(s)

    End Sub

#End Region


End Class
