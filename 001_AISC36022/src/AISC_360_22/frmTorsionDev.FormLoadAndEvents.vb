' Handles the torsion form's startup, shutdown, printing of section data and the events for steel
' code, grade, yield stress, units and section choice. All of these share form fields such as mS
' (the current section), mLoadUnits, mFy, mGrade, mIsUserFy and mLoadingForm. Load reads saved
' settings, fills the steel lists and sets the grade before loading the section file, then calls
' GetFy. FormClosed writes those settings back under the same keys. PrintSectionData writes its
' lines down the page through a ByRef y, so the caller can keep printing below them.
Option Strict Off
Option Explicit On
Namespace AISC_360_22
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the section heading, the dimensions, the torsion properties and a table of code check
    ''' results, starting two line heights below the y passed in. It leaves y one line height past
    ''' the last row drawn.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)


        ' The Width / 10 division gives a Double, which Option Strict Off converts to Integer with
        ' rounding. A 650-wide margin gives a step of 65, so x1 to x9 sit 65, 130, … 585 past the
        ' left margin.
        Dim intXOffsetMargin As Integer = e.MarginBounds.Width / 10
        Dim iX As Integer
        iX = e.MarginBounds.X
        Dim x1 As Single = iX + intXOffsetMargin
        Dim x2 As Single = iX + 2 * intXOffsetMargin
        Dim x3 As Single = iX + 3 * intXOffsetMargin
        Dim x4 As Single = iX + 4 * intXOffsetMargin
        Dim x5 As Single = iX + 5 * intXOffsetMargin
        Dim x6 As Single = iX + 6 * intXOffsetMargin
        Dim x7 As Single = iX + 7 * intXOffsetMargin
        Dim x8 As Single = iX + 8 * intXOffsetMargin
        Dim x9 As Single = iX + 9 * intXOffsetMargin


        Dim intXOffset7 As Integer = e.MarginBounds.Width / 7
        Dim iX2 As Integer
        iX2 = e.MarginBounds.X
        ' x21 to x28 use the same tenth-width step as x1 to x8, so the table columns line up with
        ' the columns of the text above.
        Dim x21 As Single = iX2 + intXOffsetMargin
        Dim x22 As Single = iX2 + 2 * intXOffsetMargin
        Dim x23 As Single = iX2 + 3 * intXOffsetMargin
        Dim x24 As Single = iX2 + 4 * intXOffsetMargin
        Dim x25 As Single = iX2 + 5 * intXOffsetMargin
        Dim x26 As Single = iX2 + 6 * intXOffsetMargin
        Dim x27 As Single = iX2 + 7 * intXOffsetMargin
        Dim x28 As Single = iX2 + 8 * intXOffsetMargin

        Dim f9 As New Font("Courier New", 10, FontStyle.Regular)
        Dim f10 As New Font("Courier New", 10, FontStyle.Bold)
        Dim fH As Single
        ' Every line advance uses this height from the regular font, including the lines drawn in
        ' bold.
        fH = f9.GetHeight(e.Graphics)

        Dim SF As New SizeF
        SF.Width = e.MarginBounds.X
        SF.Height = e.MarginBounds.Y

        Dim strA2, strA3, strI4 As String
        Dim strA4, strA6, strUnitsF, StrThetaUnits As String
        Dim strUnitsL As String
        Dim lUnitFactorA3, lUnitFactorL, lUnitFactorF As Single


        ' Only "UK" selects millimetre and MPa labels; any other value falls to inch and ksi.
        ' lUnitFactorL scales Lb and Zdistance, lUnitFactorA3 scales Mrx and lUnitFactorF scales
        ' Vr. For example, in US units Lb = 120 prints as 120 × 1/12 = 10.00, and in UK units an
        ' Mrx of 5,000,000 prints as 5.00.
        If mLoadUnits = "UK" Then
            strUnitsL = "mm"
            strA2 = " mm2"
            strA3 = " mm3"
            strI4 = " mm4"
            strA4 = " mm6"
            strUnitsF = " MPa"
            lUnitFactorA3 = 0.000001
            lUnitFactorL = 1 'mm
            lUnitFactorF = 0.001   ' MPa -> kN/mm2
        Else
            strUnitsL = "in"
            strA2 = " in2"
            strA3 = " in3"
            strI4 = " in4"
            strA4 = " in6"
            strUnitsF = " ksi"
            lUnitFactorA3 = 1 / 12
            lUnitFactorL = 1 / 12
            lUnitFactorF = 1 'k/in2
        End If

        Dim S As String
        ' Leaves one blank line between earlier output and the Section heading.
        y = y + 2 * fH

        e.Graphics.DrawString("Section", f10, Brushes.Black, iX, y)
        S = mS.UserDescription & "  "

        e.Graphics.DrawString(S, f9, Brushes.Black, x1, y)
        ' With a typed Fy the grade is left out and Fy moves left to column x4. Otherwise the
        ' grade takes x4 and Fy goes to x6.
        If mIsUserFy = True Then
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & strUnitsF, f9, Brushes.Black, x4, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, f9, Brushes.Black, x4, y)

            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & strUnitsF, f9, Brushes.Black, x6, y)
        End If

        y = y + fH
        Dim strPrint As String
        ' The "O" shape prints diameter and wall thickness. D/t divides by tweb, so a zero wall
        ' thickness gives an infinite or undefined value that is passed to Format.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), f9, Brushes.Black, iX, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb.ToString("0.00"), f9, Brushes.Black, x4, y)
            e.Graphics.DrawString("D/t = " & Format(mS.Depth / mS.tweb, "####.#"), f9, Brushes.Black, x7, y)

            y = y + fH
            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,###.0 ") & strA2, f9, Brushes.Black, iX, y)
            e.Graphics.DrawString(strPrint, f9, Brushes.Black, x4, y)


            y = y + fH
            e.Graphics.DrawString("Elastic Mod = " & Format(mS.Zxx, "###,###,###"), f9, Brushes.Black, iX, y)
            e.Graphics.DrawString("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & strA3, f9, Brushes.Black, x4, y)

            y = y + fH
            e.Graphics.DrawString("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###.0") & strA3, f9, Brushes.Black, iX, y)


            y = y + fH
        Else  'box section and I section
            If mS.IsSingleSymmetricI Then
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), f9, Brushes.Black, iX, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), f9, Brushes.Black, x2, y)
                e.Graphics.DrawString("Bf top = " & Format(mS.Bflange1, "0.0"), f9, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf top = " & Format(mS.Tflange1, "0.0"), f9, Brushes.Black, x6, y)
                y = y + fH
                If mS.CompressionFlangeIs = 1 Then

                    e.Graphics.DrawString("flex compression flange is top", f9, Brushes.Black, iX, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", f9, Brushes.Black, iX, y)
                End If
                e.Graphics.DrawString("Bf bot = " & Format(mS.Bflange2, "0.0"), f9, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf bot = " & Format(mS.Tflange2, "0.0"), f9, Brushes.Black, x6, y)

                y = y + fH
            Else
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), f9, Brushes.Black, iX, y)
                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), f9, Brushes.Black, x2, y)
                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), f9, Brushes.Black, x4, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), f9, Brushes.Black, x6, y)

                y = y + fH
                If mS.Shape = "[]" Then
                Else


                End If
            End If

            ' fncFormat is given the value itself, so the format string can change from one
            ' property to the next.
            e.Graphics.DrawString("Area = " & Format(mS.Area, fncFormat(mS.Area)) & strA2, f9, Brushes.Black, iX, y)
            e.Graphics.DrawString("J = " & Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) & strI4, f9, Brushes.Black, x4, y)
            y = y + fH
            e.Graphics.DrawString("Ix = " & Format(mS.Ixx, fncFormat(mS.Ixx)) & strI4, f9, Brushes.Black, iX, y)
            y = y + fH
            e.Graphics.DrawString("Elastic Mod x-x = " & Format(mS.Zxx, fncFormat(mS.Zxx)) & strA3, f9, Brushes.Black, iX, y)
            y = y + fH
        End If


        e.Graphics.DrawString("Effective lengths ", f9, Brushes.Black, iX, y)
        y = y + fH
        ' Lb is scaled by the same length factor as the table's Z column.
        e.Graphics.DrawString("Lb = " & (mLb * lUnitFactorL).ToString("0.00"), f9, Brushes.Black, iX, y)
        y = y + fH

        'torsion results
        e.Graphics.DrawString("a (torsion bending constant) = " _
                                   & Format(mAtorsionConst, "###0.0 ") & strUnitsL, f9, Brushes.Black, iX, y)
        y = y + fH
        ' The same section values are printed in both branches; only the labels change, It/Iw for
        ' UK units and J/Cw otherwise.
        If mLoadUnits = "UK" Then


            e.Graphics.DrawString("It = " & Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) & strI4, f9, Brushes.Black, iX, y)
            e.Graphics.DrawString("Iw = " & Format(mS.Iwarping, fncFormat(mS.Iwarping)) & strA4, f9, Brushes.Black, x3, y)
        Else

            e.Graphics.DrawString("J = " & Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) & strI4, f9, Brushes.Black, iX, y)
            e.Graphics.DrawString("Cw = " & Format(mS.Iwarping, fncFormat(mS.Iwarping)) & strA4, f9, Brushes.Black, x3, y)
        End If


        y = y + fH
        e.Graphics.DrawString("Wn0 = " & Format(mS.AISCtorsion_Wn0, fncFormat(mS.AISCtorsion_Wn0)), f9, Brushes.Black, iX, y)
        e.Graphics.DrawString("Wn2 = " & Format(mS.AISCtorsion_Wn2, fncFormat(mS.AISCtorsion_Wn2)) & strA2, f9, Brushes.Black, x3, y)
        y = y + fH
        e.Graphics.DrawString("Sw1 = " & Format(mS.AISCtorsion_Sw1, fncFormat(mS.AISCtorsion_Sw1)), f9, Brushes.Black, iX, y)
        e.Graphics.DrawString("Sw2 = " & Format(mS.AISCtorsion_Sw2, fncFormat(mS.AISCtorsion_Sw2)), f9, Brushes.Black, x3, y)
        e.Graphics.DrawString("Sw3 = " & Format(mS.AISCtorsion_Sw3, fncFormat(mS.AISCtorsion_Sw3)) & strI4, f9, Brushes.Black, x6, y)
        y = y + fH
        e.Graphics.DrawString("Qf = " & Format(mS.AISCtorsion_Qf, fncFormat(mS.AISCtorsion_Qf)), f9, Brushes.Black, iX, y)
        e.Graphics.DrawString("Qw = " & Format(mS.AISCtorsion_Qw, fncFormat(mS.AISCtorsion_Qw)) & strA3, f9, Brushes.Black, x3, y)
        e.Graphics.DrawString("Eo = " & Format(mS.AISCtorsion_Eo, "#,##0.0 ") & strUnitsL, f9, Brushes.Black, x6, y)
        y = y + 2 * fH

        ' mUseCheckPointsTable picks both the caption and the collection printed below:
        ' mcolCheckPoints when true, mcolIRTopTen when false.
        If mUseCheckPointsTable Then
            e.Graphics.DrawString("Code check results at significant points on the beam.", f9, Brushes.Black, iX, y)
        Else
            e.Graphics.DrawString("Code check results from 2D analysis. The highest 10 IRs", f9, Brushes.Black, iX, y)
        End If


        y = y + fH
        ' "Flange" and "Web" sit one row above the stress headers at x24 and x25, so each shear
        ' header reads as a two-line heading.
        e.Graphics.DrawString("Flange", f9, Brushes.Black, x24, y)
        e.Graphics.DrawString("Web", f9, Brushes.Black, x25, y)
        y = y + fH
        e.Graphics.DrawString("Z", f9, Brushes.Black, iX2, y)
        e.Graphics.DrawString("Mr", f9, Brushes.Black, x21, y)
        e.Graphics.DrawString("Vr", f9, Brushes.Black, x22, y)
        e.Graphics.DrawString(mchrSigma & "w + " & mchrSigma & "b", f9, Brushes.Black, x23, y)
        e.Graphics.DrawString(mchrtau & "t+" & mchrtau & "w+" & mchrtau & "b", f9, Brushes.Black, x24, y)
        e.Graphics.DrawString(mchrtau & "t+" & mchrtau & "w+" & mchrtau & "b", f9, Brushes.Black, x25, y)
        ' Only the check-points table has a θ column, which pushes IRmax from x26 to x27 and FAIL
        ' from x27 to x28.
        If mUseCheckPointsTable Then
            e.Graphics.DrawString(mchrTheta & " deg", f9, Brushes.Black, x26, y)
            e.Graphics.DrawString("IRmax", f9, Brushes.Black, x27, y)
        Else
            e.Graphics.DrawString("IRmax", f9, Brushes.Black, x26, y)
        End If
        y = y + fH

        If mUseCheckPointsTable Then
            ' Any exception in the loop is swallowed. Rows already drawn stay on the page, and the
            ' remaining rows are skipped.
            Try
                For Each clCP As cTorsionCodeCheckPoint In mcolCheckPoints
                    e.Graphics.DrawString((clCP.Zdistance * lUnitFactorL).ToString("0.0"), f9, Brushes.Black, iX2, y)
                    e.Graphics.DrawString((clCP.Mrx * lUnitFactorA3).ToString("0.00"), f9, Brushes.Black, x21, y)
                    e.Graphics.DrawString((clCP.Vr * lUnitFactorF).ToString("0.00"), f9, Brushes.Black, x22, y)
                    e.Graphics.DrawString(clCP.FbFlangeMax.ToString("0.00"), f9, Brushes.Black, x23, y)
                    e.Graphics.DrawString(clCP.FvFlangeMax.ToString("0.00"), f9, Brushes.Black, x24, y)
                    e.Graphics.DrawString(clCP.FvWebMax.ToString("0.00"), f9, Brushes.Black, x25, y)
                    e.Graphics.DrawString(clCP.ThetaDeg.ToString("0.0"), f9, Brushes.Black, x26, y)
                    e.Graphics.DrawString(clCP.IRmax.ToString("0.00"), f9, Brushes.Black, x27, y)
                    ' Only a ratio strictly above 1 is flagged, so a ratio of exactly 1.00 prints
                    ' without FAIL.
                    If clCP.IRmax > 1 Then
                        e.Graphics.DrawString("FAIL", f9, Brushes.Black, x28, y)
                    End If
                    y = y + fH
                Next
            Catch ex As Exception
            End Try
        Else
            Try
                For Each clCP As cTorsionCodeCheckPoint In mcolIRTopTen
                    e.Graphics.DrawString((clCP.Zdistance * lUnitFactorL).ToString("0.0"), f9, Brushes.Black, iX2, y)
                    e.Graphics.DrawString((clCP.Mrx * lUnitFactorA3).ToString("0.00"), f9, Brushes.Black, x21, y)
                    e.Graphics.DrawString((clCP.Vr * lUnitFactorF).ToString("0.00"), f9, Brushes.Black, x22, y)
                    e.Graphics.DrawString(clCP.FbFlangeMax.ToString("0.00"), f9, Brushes.Black, x23, y)
                    e.Graphics.DrawString(clCP.FvFlangeMax.ToString("0.00"), f9, Brushes.Black, x24, y)
                    e.Graphics.DrawString(clCP.FvWebMax.ToString("0.00"), f9, Brushes.Black, x25, y)
                    e.Graphics.DrawString(clCP.IRmax.ToString("0.00"), f9, Brushes.Black, x26, y)
                    If clCP.IRmax > 1 Then
                        e.Graphics.DrawString("FAIL", f9, Brushes.Black, x27, y)
                    End If
                    y = y + fH
                Next
            Catch ex As Exception
            End Try


        End If

        ' The fonts are created on each call, so they are disposed here once the page is drawn.
        f9.Dispose()
        f10.Dispose()


    End Sub


    ''' <summary>
    ''' Sets up defaults, restores saved choices and fills the lists. mLoadingForm stays True while
    ''' the steel code is restored, so the grade and Fy text handlers return early during that part.
    ''' </summary>
    Private Sub frmTorsionDev_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim idx As Short
        Dim strmsg As String = ""

        mLoadingForm = True
        Dim bNetFrameworkOK, bLoadedOK As Boolean

        bNetFrameworkOK = True
        bLoadedOK = False
        'Get Program name and version
        mAppName = My.Application.Info.ProductName
        ' Builds a four-part Major.Minor.Build.Revision string from the assembly version.
        mAppVersion = My.Application.Info.Version.Major & "." _
            & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build _
            & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath
        ' The help file path is built from the application's own folder.
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\" & "Aisc360.chm"

        mTitle = "AISC 360-16 Torsion DG9"
        Me.Text = mTitle
        'set up the mru
        m_MruList = New cMruList("AISC_360Torsion", "frmMainMRU", mnuFileM, 5)


        mDesignMethod = "LRFD"

        ' Fy and the moment factors start at 1.0 and are later replaced through GetFy or user
        ' input.
        mFy = 1.0#
        mCb = 1.0#
        mCmx = 1.0#
        mCmy = 1.0#

        mIsRolled = True
        mIsWelded = False

        txtInput_0.Text = Format(mCb, "0.00")


        mnuFactors.Text = "Set " & mchrPhi

        lblPhiNonstandard.Visible = False
        lblPhiNonstandard.Text = mchrPhi & " changed"
        ToolTip1.SetToolTip(lblPhiNonstandard, "Warning: One or more " & mchrPhi & " values are not their AISC 360 value ")
        ' All four φ factors default to 0.9 and all four Ω factors to 1.67.
        mPhi_t = 0.9
        mPhi_c = 0.9
        mPhi_b = 0.9
        mPhi_v = 0.9
        mOmega_t = 1.67
        mOmega_c = 1.67
        mOmega_b = 1.67
        mOmega_v = 1.67

        'set the load units default
        idx = Val(GetSetting("AISC_360Torsion", "Units", "idx", "0"))
        Select Case idx
            Case 0
                mLoadUnits = "US"
                optUnits_0.Checked = True
            Case 1
                mLoadUnits = "UK"
                optUnits_1.Checked = True
        End Select

        ' Called after mLoadUnits is decided, so the screen is set up for the restored units.
        SetScreenForUnits()
        Dim mySteel As New cSteelYield
        ' The steel code list must be filled before the saved index is applied.
        mySteel.LoadListBoxSteelCodes(lstSteel, False)

        ' A negative saved index is clamped to 0. An index past the end of the list throws, and
        ' the exception text is shown in a message box.
        idx = Val(GetSetting("AISC_360Torsion", "SteelCode", "idx", "0"))
        If idx < 0 Then idx = 0
        Try
            ' Setting this index raises lstSteel_SelectedIndexChanged, which loads the grade list
            ' and selects grade 0 while mLoadingForm is still True, so the grade handler returns
            ' early.
            lstSteel.SelectedIndex = idx
        Catch ex As Exception
            MsgBox(strmsg & vbNewLine & ex.ToString)
        End Try
        mLoadingForm = False

        Try
            ' If the steel handler already selected index 0, this assignment raises no event.
            ' Grade and Fy are therefore also set directly further down.
            lstSteelGrade.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(strmsg & vbNewLine & ex.ToString)
        End Try
        mSectPropsData.LoadSectionFiles(cboSectionFile)
        Dim strDataFile As String
        strDataFile = GetSetting("AISC_360Torsion", "Sectionfile", "datafile", "American")
        ' A saved "Your data file" choice is replaced by the "American" default.
        If strDataFile = "Your data file" Then strDataFile = "American"
        ' Grade is set before the section file: filling the section list runs GetFy. Fy is also set
        ' directly here because the grade handler may have been skipped while mLoadingForm was True.
        mGrade = lstSteelGrade.Text
        cboSectionFile.Text = strDataFile
        ' Selecting the first section raises cboSections_SelectedIndexChanged, which builds mS and
        ' displays it. An empty list leaves mS unchanged.
        If cboSections.Items.Count > 0 Then cboSections.SelectedIndex = 0

        GetFy()
        lblGrade.Text = mGrade
        lbl_Fy.Text = mFy.ToString("0.0")


        ' The grid setup expects at least six columns in each grid; see SetUp_dgv_output.
        Setup_lsvLoadCases()
        SetUp_dgv_output(dgvResults)
        SetUp_dgv_output(dgvTop10)

    End Sub

    ''' <summary>
    ''' Saves the units, the steel code index and the section file name under the keys Load reads. A
    ''' SelectedIndex of -1 is saved as written, and Load clamps it back to 0.
    ''' </summary>
    Private Sub frmTorsionDev_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim idx As Short
        If optUnits_0.Checked Then
            idx = 0
        Else
            idx = 1
        End If
        Call SaveSetting("AISC_360Torsion", "Units", "idx", CStr(idx))

        Call SaveSetting("AISC_360Torsion", "SteelCode", "idx", CStr(lstSteel.SelectedIndex))

        Call SaveSetting("AISC_360Torsion", "Sectionfile", "datafile", cboSectionFile.Text)

    End Sub

    ''' <summary>
    ''' Unregisters only when the licence data file exists and mClient is set. If unregistering
    ''' throws, the message is shown and End stops the program at once, so FormClosed does not run
    ''' and the settings are not saved.
    ''' </summary>
    Private Sub frmTorsionDev_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim result As DialogResult

        '==============================================================
        ' run at application closing. Unregister the workstation.
        '==============================================================


        If System.IO.File.Exists(mLicenceDataFileName) Then
            'get ready to unregister
            Try
                If Not mClient Is Nothing Then
                    'this saves data and unregisters from the server
                    mClient.Unregister()
                Else
                    'no machine registered

                End If

            Catch ex As Exception
                result = MessageBox.Show("FormClosing event. Exception: " & ex.Message,
                                         "Licence Client", MessageBoxButtons.OK,
                                         MessageBoxIcon.Error)
                End
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fills the shared frmCodeData instance with the property text for the current mS and brings
    ''' it to the front.
    ''' </summary>
    Private Sub cmdDisplaySectProps_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDisplaySectProps.Click
        With frmCodeData
            .txtData.Text = mSectPropsData.ReturnSectionProperties(mS)
            .Text = "Section properties"
            .Show()
            .BringToFront()
        End With
    End Sub


    ''' <summary>
    ''' A new plot form is created on each click, so several section plots can be open together.
    ''' </summary>
    Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewSection.Click
        Dim frmF As New frmPlotSection
        With frmF
            .SectionObject = mS
            .Text = mS.UserDescription
            .Show()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Indexes columns 0 to 5 directly, so a grid with fewer than six columns throws. The headers
    ''' of columns 0 and 5 are left as they are. Copying to the clipboard leaves out the header
    ''' text.
    ''' </summary>
    Private Sub SetUp_dgv_output(ByRef dgv As DataGridView)
        With dgv
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            .RowHeadersVisible = False
            .Columns(1).HeaderText = mchrSigma & "w + " & mchrSigma & "b"
            .Columns(2).HeaderText = "Flange" & vbNewLine &
                                        mchrtau & "t+" & mchrtau & "w+" & mchrtau & "b"
            .Columns(3).HeaderText = "Web" & vbNewLine &
                                        mchrtau & "t+" & mchrtau & "w+" & mchrtau & "b"
            .Columns(4).HeaderText = "IR max"

            .Columns(0).Width = 60
            .Columns(1).Width = 75
            .Columns(2).Width = 75
            .Columns(3).Width = 75
            .Columns(4).Width = 40
            .Columns(5).Width = 25
        End With
    End Sub

    ''' <summary>
    ''' Each item's image index equals its position, 0 to 10. Items are appended, so a second call
    ''' adds the whole list again.
    ''' </summary>
    Private Sub Setup_lsvLoadCases()
        Try
            lsvLoadCases.View = View.SmallIcon

            'display a large image list and small image list
            lsvLoadCases.LargeImageList = imgListLoadCases
            lsvLoadCases.SmallImageList = imgListLoadCases

            'add some items with images
            lsvLoadCases.Items.Add("Support conditions ", 0)
            lsvLoadCases.Items.Add("Case 1. Point torque applied at the free end", 1)
            lsvLoadCases.Items.Add("Case 2. T applied to member end, which can rotate about Z.", 2)
            lsvLoadCases.Items.Add("Case 3.                                                     ", 3)
            lsvLoadCases.Items.Add("Case 4. T as a UDL.                                        ", 4)
            lsvLoadCases.Items.Add("Case 5.                                                    ", 5)
            lsvLoadCases.Items.Add("Case 6.                                                    ", 6)
            lsvLoadCases.Items.Add("Case 7. As for 1 but fixed support.                        ", 7)
            lsvLoadCases.Items.Add("Case 8.                                                     ", 8)
            lsvLoadCases.Items.Add("Case 9.                                                     ", 9)
            lsvLoadCases.Items.Add("Case 10. T as linearly varying distributed load. ", 10)


        Catch ex As Exception
            MessageBox.Show("error : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' An empty selection returns before the section is replaced. The new section is built first so
    ''' that GetFy and DisplaySectionData both read the new mS.
    ''' </summary>
    Private Sub cboSections_SelectedIndexChanged() Handles cboSections.SelectedIndexChanged
        'Set up a new section object based on the current parameters
        If cboSections.SelectedItem = "" Then Exit Sub

        SetSections()
        GetFy()
        DisplaySectionData()

    End Sub

    Private Sub SetSections()
        ' mS is replaced with an empty object first. If SectionByID throws, that empty object is
        ' left as the current section.
        mS = New cSectionProperties

        Try
            mS = mSectPropsData.SectionByID(Trim(cboSections.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 loads the AISC grades, 1 the EN 10025 grades and 2 the BS 5950 grades, each with its
    ''' own thickness code. Any other index keeps the old grade list. Selecting grade 0 afterwards
    ''' raises the grade handler.
    ''' </summary>
    Private Sub lstSteel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteel.SelectedIndexChanged
        If IsInitialising Then Exit Sub
        Dim mySteelYield As New cSteelYield
        Select Case lstSteel.SelectedIndex
            Case 0
                mSteelThicknessCode = "US"
                mySteelYield.LoadListBoxAISC(lstSteelGrade)
            Case 1
                mSteelThicknessCode = "EN"
                mySteelYield.LoadListBoxEN10025(lstSteelGrade)
            Case 2
                mSteelThicknessCode = "BS"
                mySteelYield.LoadListBoxBS5950_2000(lstSteelGrade)
        End Select

        lstSteelGrade.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Choosing a grade discards any typed Fy.
    ''' </summary>
    Private Sub lstSteelGrade_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteelGrade.SelectedIndexChanged
        If IsInitialising Then Exit Sub
        If mLoadingForm = True Then Exit Sub

        ' Clearing the box raises txt_Fy_TextChanged. That handler sets mIsUserFy to True, mGrade
        ' to "n.a." and mFy to Val("") = 0. The lines that follow override all three, so they must
        ' stay after this one.
        txt_Fy.Text = ""
        mIsUserFy = False
        lbl_Fy_set.Enabled = False
        lblGeneral_0.Enabled = True

        mGrade = lstSteelGrade.Text
        lblGrade.Text = mGrade

        ' GetFy runs after mGrade is updated, so the yield stress follows the new grade.
        Call GetFy()

    End Sub

    Private Sub mnu_calc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_calc.Click
        GetCalculator()
    End Sub

    Private Sub mnuConvert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConvert.Click

        frm_convert_units.Show()
    End Sub

    Private Sub mnuFactors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFactors.Click
        frmAISC360_phi_omega.DesignMethod_ASD_LRFD = mDesignMethod
        frmAISC360_phi_omega.Show()
    End Sub
    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufileExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' A typed value overrides the grade. Val reads only the leading number, so "36abc" gives 36
    ''' and an empty box gives 0. The Double is converted implicitly for the label.
    ''' </summary>
    Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.TextChanged
        If IsInitialising Then Exit Sub
        If mLoadingForm = True Then Exit Sub

        mGrade = "n.a."
        lblGrade.Text = ""
        mIsUserFy = True
        mFy = Val(txt_Fy.Text)
        lbl_Fy.Text = mFy

    End Sub

    ''' <summary>
    ''' Entering the box enables lbl_Fy_set. Choosing a grade disables it again.
    ''' </summary>
    Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Enter
        Got_focus_txt(txt_Fy)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Leave

        Lost_focus_txt(txt_Fy)
    End Sub
    Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Fy.KeyPress

        Call KeyPress_TAB(eventArgs)
    End Sub

    ''' <summary>
    ''' Each option button raises its own event when the choice changes, and only the newly checked
    ''' one acts. Load factors are read in the new units before the section is redisplayed and the
    ''' screen labels are updated.
    ''' </summary>
    Private Sub optUnits_0_CheckedChanged(sender As Object, e As EventArgs) Handles optUnits_0.CheckedChanged
        If IsInitialising Then Exit Sub
        If optUnits_0.Checked Then
            mLoadUnits = "US"
            Call GetInputLoadFactors()
            Call DisplaySectionData()
            Call SetScreenForUnits()

        End If

    End Sub

    ''' <summary>
    ''' This is the UK counterpart of optUnits_0_CheckedChanged, with the same order of calls.
    ''' </summary>
    Private Sub optUnits_1_CheckedChanged(sender As Object, e As EventArgs) Handles optUnits_1.CheckedChanged
        If IsInitialising Then Exit Sub
        If optUnits_1.Checked Then
            mLoadUnits = "UK"
            Call GetInputLoadFactors()
            Call DisplaySectionData()
            Call SetScreenForUnits()
        End If
    End Sub
End Class
End Namespace
