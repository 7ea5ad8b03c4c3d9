' Prints a torsion design report and runs the form's startup, section and steel-grade selection,
' yield-strength entry, file and menu commands. PrintDesignLoads and PrintSectionData draw onto
' the page of a PrintPageEventArgs and take y by reference, so a caller can pass one y through
' both and each continues below the last line drawn. Both read form fields set elsewhere (mS, mFy,
' mLoadCase, the check-point collections) and pick unit labels and scale factors from mLoadUnits.
' Startup sets defaults, fills the lists and grids, and selects the first section, which loads mS
' through cboSections_SelectedIndexChanged, SetSections and GetFy. Choosing a grade or typing Fy
' switches mIsUserFy off or on.
Option Strict Off
Option Explicit On
Imports BS_EN_1993_2005.modMain
Imports UserData_NET
Imports System.Globalization.CultureInfo
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class frmTorsionDev
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the load case, span, torque and the alpha.L distance for cases 1, 3, 5 and 7, then the
    ''' load case picture, and leaves y one text line below the last row drawn.
    ''' </summary>
    Private Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        Dim i, x2, x3, x4, x5, x6, x7, x8, x9, x10 As Single
        Dim xstep, x1 As Integer
        Dim c_yDepth As Single
        Dim fnt, fntb As System.Drawing.Font
        Dim strSpanUnits As String
        Dim strLoadUnits As String
        Dim strMomentUnits As String
        Dim yPitch As Single
        Dim strMsg As String
        Dim size As New SizeF
        '************* Load case data **************
        xstep = e.MarginBounds.Width / 10
        x1 = e.MarginBounds.X
        x2 = x1 + xstep
        x3 = x1 + xstep * 2
        x4 = x1 + xstep * 3
        x5 = x1 + xstep * 4
        x6 = x1 + xstep * 5
        x7 = x1 + xstep * 6
        x8 = x1 + xstep * 7
        x9 = x1 + xstep * 8
        x10 = x1 + xstep * 9

        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntb = New Font("Courier New", 10, FontStyle.Bold)
        ' The line pitch comes from the regular font, so bold headings use the same spacing as
        ' body text.
        yPitch = fnt.GetHeight(e.Graphics)
        size = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        ' Any value other than "UK" takes the imperial branch. Here i scales the stored torque and
        ' c_yDepth scales lengths: in UK units a stored torque of 25,000,000 prints as 25.00 kN-m;
        ' in imperial units a stored torque of 120 prints as 10.00 kip-ft and a span of 240 prints
        ' as 20 ft.
        If mLoadUnits = "UK" Then
            strLoadUnits = "kN"
            strMomentUnits = "kN-m"
            strSpanUnits = "mm"

            i = 0.000001
            c_yDepth = 1
        Else
            strLoadUnits = "kip"
            strMomentUnits = "kip-ft"
            strSpanUnits = "ft"
            i = 1 / 12
            c_yDepth = 1 / 12
        End If

        y = y + yPitch

        e.Graphics.DrawString("The torsion design load is Case " & mLoadCase, fnt, Brushes.Black, x1, y)
        e.Graphics.DrawString("The beam span, L = " & (mSpanTorsion * c_yDepth).ToString("0") & " " & strSpanUnits, fnt, Brushes.Black, x4, y)
        y = y + yPitch
        e.Graphics.DrawString("Torque  = " & (mTorque * i).ToString("##,##0.00") & " " & strMomentUnits, fnt, Brushes.Black, x1, y)
        ' Cases 3 and 5 print the stored torque position mZtorque; cases 1 and 7 print the span
        ' itself as alpha.L; every other case prints no distance.
        Select Case mLoadCase
            Case 3, 5
                'distance alpha.L
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mZtorque * c_yDepth).ToString("0") & " " & strSpanUnits, fnt, Brushes.Black, x4, y)

            Case 1
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mSpanTorsion * c_yDepth).ToString("0") & " " & strSpanUnits, fnt, Brushes.Black, x4, y)

            Case 7

                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mSpanTorsion * c_yDepth).ToString("0") & " " & strSpanUnits, fnt, Brushes.Black, x4, y)

        End Select

        y = y + yPitch

        ' The picture goes at fixed page coordinates, not at y, so it does not move with the text;
        ' if drawing it throws, for example with no image loaded, the error is swallowed and
        ' printing goes on.
        Try

            e.Graphics.DrawImage(picLoadcase.Image, 625, 200)
        Catch

        End Try
        ' Both fonts are created on each call, so they are disposed before returning.
        fnt.Dispose()
        fntb.Dispose()

    End Sub
    ''' <summary>
    ''' Prints the section dimensions and properties, effective length, lateral torsional buckling
    ''' values, the torsion constant, the notes on how Mz.Ed and Mw.Ed are derived, and a table of
    ''' code check rows, advancing y for the caller.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)


        Dim xstep, x1 As Integer
        Dim x2, x3, x4, x5, x6, x7, x8, x9, x10 As Single
        Dim es As Integer
        Dim fnt, fntb As System.Drawing.Font
        Dim xC As cTorsionCodeCheckPointEC3
        Dim c_iImperial As Single
        Dim c_yDepth As Single
        Dim c_yShear As Single
        Dim yPitch As Single
        Dim strMsg As String
        Dim size As New SizeF
        Dim strLengthUnits As String
        Dim strAreaUnits As String
        Dim strZunits As String
        Dim strIunits As String
        Dim strJunits As String
        Dim strstressUnits As String
        Dim strSection As String
        Dim strFy As String
        Dim strLy As String
        Dim strMcxRd As String
        Dim strMcyRd As String
        Dim strMbRd As String
        Dim strNtRd As String
        Dim line1, line2, line3, line4, line5, line6, line7, line8, line9 As String
        ' Same ten column stops as in PrintDesignLoads; the table columns below use x1 to x9.
        xstep = e.MarginBounds.Width / 10
        x1 = e.MarginBounds.X
        x2 = x1 + xstep
        x3 = x1 + xstep * 2
        x4 = x1 + xstep * 3
        x5 = x1 + xstep * 4
        x6 = x1 + xstep * 5
        x7 = x1 + xstep * 6
        x8 = x1 + xstep * 7
        x9 = x1 + xstep * 8
        x10 = x1 + xstep * 9

        '************* column code check data **************
        es = e.MarginBounds.Width / 7

        x1 = e.MarginBounds.X
        x2 = x1 + xstep
        x3 = x1 + xstep * 2
        x4 = x1 + xstep * 3
        x5 = x1 + xstep * 4
        x6 = x1 + xstep * 5
        x7 = x1 + xstep * 6
        x8 = x1 + xstep * 7
        x9 = x1 + xstep * 8

        fnt = New Font("Courier New", 10, FontStyle.Regular)
        fntb = New Font("Courier New", 10, FontStyle.Bold)
        yPitch = fnt.GetHeight(e.Graphics)
        size = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        ' c_iImperial scales moments, c_yDepth lengths and c_yShear shear forces; in UK units a
        ' stored V.Ed of 150,000 prints as 150.00 and a stored moment of 80,000,000 prints as
        ' 80.00.
        If mLoadUnits = "UK" Then
            strLengthUnits = "mm"
            strAreaUnits = " mm2"
            strZunits = " mm3"
            strIunits = " mm4"
            strJunits = " mm6"
            strstressUnits = " MPa"
            c_iImperial = 0.000001
            c_yDepth = 1
            c_yShear = 0.001
        Else
            strLengthUnits = "in"
            strAreaUnits = " in2"
            strZunits = " in3"
            strIunits = " in4"
            strJunits = " in6"
            strstressUnits = " ksi"
            c_iImperial = 1 / 12
            c_yDepth = 1 / 12
            c_yShear = 1.0#
        End If

        '********* section ************

        'section size, fy
        y = y + yPitch * 2
        e.Graphics.DrawString("Section", fntb, Brushes.Black, x1, y)


        strSection = mS.UserDescription & "  "

        e.Graphics.DrawString(strSection, fnt, Brushes.Black, x2, y)

        ' With a user Fy the grade is not printed, because txt_Fy_TextChanged sets mGrade to
        ' "n.a."; otherwise the grade goes at x4 and Fy moves right to x6.
        If mIsUserFy = True Then

            '******** user fy *********
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & strstressUnits, fnt, Brushes.Black, x4, y)

        Else
            e.Graphics.DrawString("Grade : " & mGrade, fnt, Brushes.Black, x4, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & strstressUnits, fnt, Brushes.Black, x6, y)

        End If

        y = y + yPitch

        ' Shape "O" takes the tube layout with diameter, wall thickness and D/t; every other shape
        ' takes the I-section layout.
        If mS.Shape = "O" Then

            e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb.ToString("0.00"), fnt, Brushes.Black, x4, y)

            e.Graphics.DrawString("D/t = " & Format(mS.Depth / mS.tweb, "####.#"), fnt, Brushes.Black, x7, y)

            y = y + yPitch

            e.Graphics.DrawString("Area = " & Format(mS.Area, "###,###.0 ") & strAreaUnits, fnt, Brushes.Black, x1, y)

            e.Graphics.DrawString(line1, fnt, Brushes.Black, x4, y)

            y = y + yPitch

            e.Graphics.DrawString("Elastic Mod = " & Format(mS.Zxx, "###,###,###"), fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & strZunits, fnt, Brushes.Black, x4, y)

            y = y + yPitch
            e.Graphics.DrawString("C torsion = " & Format(mS.C_AISCtorsion, "###,###,###.0") & strZunits, fnt, Brushes.Black, x1, y)

            y = y + yPitch

        Else ' H and but not tube

            'D, tw, Bf top , Tf top, Bf bot  Tf bot
            If mS.IsSingleSymmetricI Then

                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), fnt, Brushes.Black, x1, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), fnt, Brushes.Black, x3, y)
                e.Graphics.DrawString("Bf top = " & Format(mS.Bflange1, "0.0"), fnt, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf top = " & Format(mS.Tflange1, "0.0"), fnt, Brushes.Black, x6, y)

                y = y + yPitch

                If mS.CompressionFlangeIs = 1 Then
                    e.Graphics.DrawString("flex compression flange is top", fnt, Brushes.Black, x1, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", fnt, Brushes.Black, x1, y)
                End If

                e.Graphics.DrawString("Bf bot = " & Format(mS.Bflange2, "0.0"), fnt, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf bot = " & Format(mS.Tflange2, "0.0"), fnt, Brushes.Black, x6, y)
                y = y + yPitch

            Else 'standard H

                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), fnt, Brushes.Black, x1, y)
                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), fnt, Brushes.Black, x3, y)
                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), fnt, Brushes.Black, x4, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), fnt, Brushes.Black, x6, y)

                y = y + yPitch

                If mS.Shape = "[]" Then

                End If

            End If


            ' The format string for area, Iy, It and Iw comes from fncFormat given the value
            ' itself.
            e.Graphics.DrawString("Area = " & Format(mS.Area, fncFormat(mS.Area)) & strAreaUnits, fnt, Brushes.Black, x1, y)

            y = y + yPitch

            'Iy, Iz,  J,  Iw = J/Iw
            e.Graphics.DrawString("Iy = " & Format(mS.Imajor, fncFormat(mS.Imajor)) & strIunits, fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString("Iz = " & Format(mS.Iminor, "scientific") & strIunits, fnt, Brushes.Black, x4, y)

            y = y + yPitch


            'Wply, Wplz  C_AISCtorsion
            e.Graphics.DrawString("Plastic Mod y-y = " & Format(mS.Wply, "###,###,###") & strZunits, fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString("Plastic mod z-z = " & Format(mS.Wplz, "##,###,###") & strZunits, fnt, Brushes.Black, x4, y)

            y = y + yPitch


            e.Graphics.DrawString("It = " & Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) & strIunits, fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString("Iw = " & Format(mS.Iwarping, fncFormat(mS.Iwarping)) & strJunits, fnt, Brushes.Black, x4, y)

            y = y + yPitch

        End If
        y = y + yPitch
        e.Graphics.DrawString("Effective lengths ", fntb, Brushes.Black, x1, y)
        y = y + yPitch

        ' Only the LTB effective length is printed, scaled as a length with c_yDepth.
        e.Graphics.DrawString("Lcr.LTB = " & (mLb * c_yDepth).ToString("0.00"), fnt, Brushes.Black, x1, y)
        y = y + yPitch * 2

        e.Graphics.DrawString("Lateral torsional buckling", fntb, Brushes.Black, x1, y)
        y = y + yPitch
        e.Graphics.DrawString("C1 = " & mC1LTB.ToString("0.00") & "   C2 = " & CStr(mC2LTB), fnt, Brushes.Black, x1, y)
        e.Graphics.DrawString("Mb.Rd = " & (mMbRd * c_iImperial).ToString("0.00"), fnt, Brushes.Black, x4, y)
        e.Graphics.DrawString("Mcr = " & (mMcr * c_iImperial).ToString("0.00"), fnt, Brushes.Black, x6, y)

        y = y + yPitch

        ' The torsion constant is printed as stored, without a unit factor, followed by the length
        ' unit.
        e.Graphics.DrawString("a (torsion bending constant) = (E.Iw/G.It)^0.5 = " & Format(mAtorsionConst, "###0.0 ") & strLengthUnits, fnt, Brushes.Black, x1, y)


        y = y + yPitch * 2

        line1 = "Values of Mz.Ed and Mw.Ed at point x along the beam "
        line2 = "are derived from the torsion derivatives."
        line3 = "Mz.Ed(x) = " & mchrPhi & "(x)(rad) * My.Ed(x)"
        line4 = "Mw.Ed(x) = E.Iflange." & mchrPhi & "''(x).(h-tf)/2    where Iflange approx = Iz/2 "

        e.Graphics.DrawString(line1, fnt, Brushes.Black, x1, y)
        y = y + yPitch
        e.Graphics.DrawString(line2, fnt, Brushes.Black, x1, y)
        y = y + yPitch
        e.Graphics.DrawString(line3, fnt, Brushes.Black, x1, y)

        y = y + yPitch

        e.Graphics.DrawString(line4, fnt, Brushes.Black, x1, y)
        y = y + yPitch * 2

        ' The heading and the rows that follow both depend on mUseCheckPointsTable: the check
        ' points list when set, otherwise the top ten IR results.
        If mUseCheckPointsTable Then
            e.Graphics.DrawString("Code check results at significant points on the beam.", fnt, Brushes.Black, x1, y)
        Else
            e.Graphics.DrawString("Code check results from 2D analysis. The highest 10 IRs", fnt, Brushes.Black, x1, y)
        End If
        y = y + yPitch


        e.Graphics.DrawString("  X", fnt, Brushes.Black, x1, y)
        e.Graphics.DrawString("My.Ed", fnt, Brushes.Black, x2, y)
        e.Graphics.DrawString("Mz.Ed", fnt, Brushes.Black, x3, y)
        e.Graphics.DrawString("Mw.Ed", fnt, Brushes.Black, x4, y)
        e.Graphics.DrawString("V.Ed", fnt, Brushes.Black, x5, y)
        ' The table leaves column x6 empty; the angle goes at x7, IRmax at x8 and FAIL at x9.
        e.Graphics.DrawString(mchrPhi & " deg", fnt, Brushes.Black, x7, y)
        e.Graphics.DrawString("IRmax", fnt, Brushes.Black, x8, y)

        y = y + yPitch

        If mUseCheckPointsTable Then
            Try
                ' Each row prints x, My.Ed, Mz.Ed, Mw.Ed, V.Ed, the angle in degrees and IRmax; an
                ' IRmax above 1 adds FAIL, so 1.00 exactly passes. An exception ends the table
                ' where it happened and keeps the rows already drawn.
                For Each xC In mcolCheckPoints
                    e.Graphics.DrawString((xC.Xdistance * c_yDepth).ToString("0.0"), fnt, Brushes.Black, x1, y)
                    e.Graphics.DrawString((xC.Myed * c_iImperial).ToString("0.00"), fnt, Brushes.Black, x2, y)
                    e.Graphics.DrawString((xC.MzEd * c_iImperial).ToString("0.00"), fnt, Brushes.Black, x3, y)
                    e.Graphics.DrawString((xC.MwEd * c_iImperial).ToString("0.00"), fnt, Brushes.Black, x4, y)
                    e.Graphics.DrawString((xC.Vyed * c_yShear).ToString("0.00"), fnt, Brushes.Black, x5, y)

                    e.Graphics.DrawString(xC.ThetaDeg.ToString("0.0"), fnt, Brushes.Black, x7, y)
                    e.Graphics.DrawString(xC.IRmax.ToString("0.00"), fnt, Brushes.Black, x8, y)
                    If xC.IRmax > 1 Then
                        e.Graphics.DrawString("FAIL", fnt, Brushes.Black, x9, y)
                    End If
                    y = y + yPitch
                Next xC
            Catch ex As Exception

            End Try
        Else
            Try
                ' Same row layout as the check points table, drawn from mcolIRTopTen.
                For Each xC In mcolIRTopTen
                    e.Graphics.DrawString((xC.Xdistance * c_yDepth).ToString("0.0"), fnt, Brushes.Black, x1, y)
                    e.Graphics.DrawString((xC.Myed * c_iImperial).ToString("0.00"), fnt, Brushes.Black, x2, y)
                    e.Graphics.DrawString((xC.MzEd * c_iImperial).ToString("0.00"), fnt, Brushes.Black, x3, y)
                    e.Graphics.DrawString((xC.MwEd * c_iImperial).ToString("0.00"), fnt, Brushes.Black, x4, y)
                    e.Graphics.DrawString((xC.Vyed * c_yShear).ToString("0.00"), fnt, Brushes.Black, x5, y)

                    e.Graphics.DrawString(xC.ThetaDeg.ToString("0.0"), fnt, Brushes.Black, x7, y)
                    e.Graphics.DrawString(xC.IRmax.ToString("0.00"), fnt, Brushes.Black, x8, y)
                    If xC.IRmax > 1 Then
                        e.Graphics.DrawString("FAIL", fnt, Brushes.Black, x9, y)
                    End If
                    y = y + yPitch
                Next
            Catch ex As Exception

            End Try
        End If
        fnt.Dispose()
        fntb.Dispose()


    End Sub

    ''' <summary>
    ''' mLoadingForm is True while defaults are set so lstSteelGrade_SelectedIndexChanged ignores
    ''' changes made during setup.
    ''' </summary>
    Private Sub frmTorsionDev_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        Dim str1 As String = ""
        Dim stra As String
        Dim b As Boolean
        Dim intLastX As Short
        Dim ly As Double
        Dim lz As Double

        mLoadingForm = True

        b = True
        b = False

        mAppName = My.Application.Info.ProductName
        ' The version string joins all four version parts, e.g. 2.1.0.5.
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision

        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\Aisc360.chm"
        mTitle = "Torsion: BS 1993 and SCI P385"
        Me.Text = mTitle

        ' The recent-files list shares the "BS1993Torsion" settings name used by GetSetting and
        ' SaveSetting below.
        m_MruList = New cMruList("BS1993Torsion", "frmMainMRU", mnuFileM, 5)


        lblChannelSections.Text = "Channel section " & mchrLambda & ".bar.LT"

        mCmLT = 1
        mCmy = 0.9
        mCmz = 0.9
        mC1LTB = 1.132
        mC2LTB = 0.45
        mkcLTB = 1
        mkLTB = 1
        mRolled = True
        mWelded = False
        ' The default LTB factors are written into their text boxes with two decimals so the boxes
        ' show the values the code starts with.
        txtInput_11.Text = Format(mC1LTB, "0.00")
        txtInput_12.Text = Format(mC2LTB, "0.00")
        txtInput_13.Text = Format(mkcLTB, "0.00")
        txtInput_Cmz.Text = Format(mCmz, "0.00")
        mNed = 0
        mMyed = 0
        mMzed = 0
        mVed = 0
        mLb = 0
        mLcolMajor = 0
        mLcolMinor = 0

        mGrade = "S 275"
        ' UK units are the default, which is why the labels and grid headers set at the end of
        ' this method are all metric.
        mLoadUnits = "UK"
        mSteelThicknesscode = "EN"

        Dim steel As New cSteelYield
        steel.LoadListBoxEN10025(lstSteelGrade)

        ' A stored grade index below zero is clamped to zero.
        intLastX = Val(GetSetting("BS1993Torsion", "SteelCode", "idx", "0"))
        If intLastX < 0 Then intLastX = 0



        ' The flag is cleared before the grade list is selected, so selecting index 0 runs the
        ' grade handler in full; an empty list makes that line throw, which is ignored.
        mLoadingForm = False
        Try
            lstSteelGrade.SelectedIndex = 0
        Catch ex As Exception

        End Try


        modSectionPropertiesData.LoadSectionFiles(cboSectionFile)
        ' The section file name saved on close is restored here, "British" when none is saved or
        ' when the saved name is "Your data file".
        stra = GetSetting("BS1993Torsion", "Sectionfile", "datafile", "British")
        If stra = "Your data file" Then
            stra = "British"
        End If
        cboSectionFile.Text = stra
        ' When this changes the selection, cboSections_SelectedIndexChanged runs and loads mS,
        ' gets Fy and displays the section.
        cboSections.SelectedIndex = 0

        ' The grade and Fy are read again after the section is chosen, so mGrade matches the list
        ' and mFy is set even if the grade handler was skipped.
        mGrade = lstSteelGrade.Text
        GetFy()
        lblGrade.Text = mGrade

        SetUp_lsvLoadCases()

        SetUp_dgv_output(dgvResults)
        SetUp_dgv_output(dgvTop10)

        lbl_Fy_set.Text = "Specify Fy yourself   (MPa)"
        lblLb_LTB.Text = "Effective lengths  (mm)"
        lblAlphaL.Text = mchrAlpha & ".L  mm"
        lbl_L.Text = "L  mm"
        lblTorque.Text = "T  kNm"

        dgvFlexPoints.Columns(0).HeaderText = "x   mm"
        dgvFlexPoints.Columns(1).HeaderText = "My.Ed  kNm"
        dgvFlexPoints.Columns(2).HeaderText = "V.Ed   kN"

        dgvResults.Columns(0).HeaderText = "x mm"

        dgvTop10.Columns(0).HeaderText = "x mm"


    End Sub

    ''' <summary>
    ''' The section file name saved here is read back in frmTorsionDev_Load. An unknown name is taken as
    ''' it stands, except "Your data file".
    ''' </summary>
    Private Sub frmTorsionDev_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SaveSetting("BS1993Torsion", "Sectionfile", "datafile", cboSectionFile.Text)
    End Sub

	Private Sub cmdDisplaySectProps_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDisplaySectProps.Click
		' frmCodeData is the default form instance, so repeated clicks reuse one window and
		' replace its text.
		With frmCodeData
			.txtData.Text = ReturnSectionProperties(mS)
			.Text = "Section properties"
			.Show()
			.BringToFront()

		End With
	End Sub

	Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewSection.Click
		' A new plot window is created on each click, so several sections can be open side by
		' side.
		Dim dummy As New frmPlotSection
        With dummy
            .SectionObject = mS
            .Text = mS.UserDescription
            .Show()
            .BringToFront()

        End With

	End Sub
    ''' <summary>
    ''' Sets headers for columns 1 to 6 and widths for columns 0 to 6, so the grid needs at least
    ''' seven columns; the column 0 header is set by the caller.
    ''' </summary>
    Private Sub SetUp_dgv_output(ByRef dgv As DataGridView)

        With dgv
            .AllowUserToResizeColumns = True
            .RowHeadersVisible = False
            .Columns(1).HeaderText = "My.Ed"
            .Columns(2).HeaderText = "Mz.Ed"
            .Columns(3).HeaderText = "Mw.Ed"
            .Columns(4).HeaderText = "V.Ed"
            .Columns(5).HeaderText = "IR max"
            .Columns(6).HeaderText = ""

            .Columns(0).Width = 40
            .Columns(1).Width = 75
            .Columns(2).Width = 75
            .Columns(3).Width = 75
            .Columns(4).Width = 75
            .Columns(5).Width = 40
            .Columns(6).Width = 25
        End With


    End Sub

    ''' <summary>
    ''' Each item's image index equals its case number, 0 for the support conditions, so
    ''' imgListLoadCases is expected to hold eleven images in that order. On an error the message is
    ''' shown and the items already added stay.
    ''' </summary>
    Private Sub SetUp_lsvLoadCases()

        Try
            lsvLoadCases.View = View.SmallIcon
            lsvLoadCases.LargeImageList = imgListLoadCases
            lsvLoadCases.SmallImageList = imgListLoadCases

            lsvLoadCases.Items.Add("Support conditions.        Span = L ", 0)
            lsvLoadCases.Items.Add("Case 1. Point torque applied at the free end              ", 1)
            lsvLoadCases.Items.Add("Case 2. T applied to member end, which can rotate about X.", 2)
            lsvLoadCases.Items.Add("Case 3.                                                   ", 3)
            lsvLoadCases.Items.Add("Case 4. T as a UDL.                                       ", 4)
            lsvLoadCases.Items.Add("Case 5.                                                   ", 5)
            lsvLoadCases.Items.Add("Case 6.                                                   ", 6)
            lsvLoadCases.Items.Add("Case 7. As for 1 but fixed support.                       ", 7)
            lsvLoadCases.Items.Add("Case 8.                                                   ", 8)
            lsvLoadCases.Items.Add("Case 9.                                                   ", 9)
            lsvLoadCases.Items.Add("Case 10. T as linearly varying distributed load.         ", 10)
        Catch ex As Exception
            MessageBox.Show("error : " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' An empty selection ends the handler. The order matters: SetSections replaces mS before GetFy
    ''' and DisplaySectionData read it.
    ''' </summary>
    Private Sub cboSections_SelectedIndexChanged() Handles cboSections.SelectedIndexChanged

        If cboSections.SelectedItem = "" Then Exit Sub


        SetSections()

        GetFy()
        DisplaySectionData()

    End Sub
    Private Sub SetSections()

        ' mS is set to a new empty section first, so if the lookup fails mS is left empty rather
        ' than keeping the previous section, and the caller goes on to GetFy and
        ' DisplaySectionData with it.
        mS = New cSectionProperties

        'selection from list box
        '"British , Default , My data files"

        Try
            mS = modSectionPropertiesData.SectionByID(Trim(cboSections.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, Nothing)
            Exit Sub
        End Try

    End Sub

	''' <summary>
	''' Selecting a grade switches off the user Fy and takes Fy from the grade through GetFy.
	''' </summary>
	Private Sub lstSteelGrade_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lstSteelGrade.SelectedIndexChanged

		If IsInitialising Then Exit Sub
		If mLoadingForm Then Exit Sub

		' Clearing txt_Fy raises txt_Fy_TextChanged, which sets mIsUserFy to True, mGrade to
		' "n.a." and mFy to 0; the lines below must come after it to undo those values.
		txt_Fy.Text = ""
		mIsUserFy = False
		lbl_Fy_set.Enabled = False
		lblGeneral_0.Enabled = True


		mGrade = lstSteelGrade.Text
		lblGrade.Text = mGrade
		GetFy()


	End Sub

    Private Sub mnu_calc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_calc.Click
        GetCalculator()
    End Sub
    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any edit makes the typed value the yield strength and drops the grade. Val reads the leading
    ''' number, so "355abc" gives 355 and an empty box gives 0.
    ''' </summary>
    Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.TextChanged
        'special case

        If IsInitialising Then
            Exit Sub
        End If

        mGrade = "n.a."
        lblGrade.Text = ""
        mIsUserFy = True
        mFy = Val(txt_Fy.Text)
        lbl_Fy.Text = mFy

    End Sub
	Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Enter

		Call Got_focus_txt(txt_Fy)
        ' The Fy label is enabled only once the box gets focus; the grade handler disables it
        ' again.
        lbl_Fy_set.Enabled = True
    End Sub
	Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Leave
		Call Lost_focus_txt(txt_Fy)
	End Sub
	Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Fy.KeyPress
        Call KeyPress_TAB(eventArgs)
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' False sends the report to the printer; True in the next handler shows a preview instead.
        PrintOutput(False)
    End Sub
    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)
    End Sub
    Private Sub mnuPrintWord_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub cmdMoreData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' Only sets the display mode on mCrun; no Handles clause is attached to this handler.
        mCrun.DataDisplayContents = "codedata"

    End Sub

    Private Sub txtMz_Torsion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        InputTextChanged(12)

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        frmTorsionHelp.Show()


    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)

    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click

        ' FileRead runs only when the dialog returns OK; a cancelled dialog changes nothing.
        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileRead(.FileName)
            End If

        End With
    End Sub
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click

        With dlgSave
            .Title = "Save code check data"

            ' The file is added to the recent list only after FileSave returns, and only saved
            ' files are added here, not opened ones.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileSave(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub




End Class
