' Runs a strength check for a tubular brace-to-chord joint, shows the results on this form, and
' prints them as a one-page calculation sheet. CodeCheck derives the joint ratios, calls the
' validity and Q-factor routines, then builds the four joint resistances and the three interaction
' ratios of eq (6.57). Calc_member_stresses derives tube section properties and nominal stresses.
' Display_results and Print_Output only read the form-level fields those two methods set, so both
' show whatever the last CodeCheck and Calc_member_stresses runs left behind. Every calculation
' step is logged through AddCalcDetails.
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Security.Permissions
Imports System.Math


Partial Friend Class frmNorsokPunch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by Display_results with the tension chord factor _qFaxialTension, next to
    ''' QuestionLabel5, which shows the compression value _qFaxial.
    ''' </summary>
    Public WithEvents QfaxtLabel As System.Windows.Forms.Label
    Private WithEvents m_MruList As cMruList

#Region "Design Code"


    ''' <summary>
    ''' Write-only: the value is stored in mVersion and cannot be read back through this property.
    ''' </summary>
    Public WriteOnly Property Version As String
        Set(value As String)
            mVersion = value
        End Set
    End Property

    ''' <summary>
    ''' The setter relabels the loading frame as ALS/SLS or ULS. Print_Output reads mHaveALSload to
    ''' choose its material-factor wording. Nothing shown here changes mGammaMat from this flag.
    ''' </summary>
    Public Property HaveALSload() As Boolean
        Get
            Return mHaveALSload
        End Get
        Set(ByVal value As Boolean)


            mHaveALSload = value
            If mHaveALSload Then
                Me.fraLoading.Text = "Design loads - ALS/SLS"

            Else
                Me.fraLoading.Text = "Design loads - ULS"
            End If

        End Set
    End Property

    ''' <summary>
    ''' The caller sets geometry, material and loads before calling this method. It must also run
    ''' before Display_results and Print_Output, which read the ratios and resistances it sets. All
    ''' five interaction-ratio fields start from zero on each run, so no value from a previous run
    ''' carries over.
    ''' </summary>
    Public Sub CodeCheck()

        _interactionRatioOne = 0
        _interactionRatioTwo = 0
        _interactionRatioThree = 0
        _interactionRatioFour = 0
        _interactionRatioChordA = 0


        ' These ratios are set before the validity and Q-factor calls below, so those calls see
        ' values for the current input. Example: brace t 12 and chord T 25 give tau 0.48; d 508
        ' and D 1016 give beta 0.5; and D 1016 with T 25 gives gamma 1016/50 = 20.32.
        mTau = mBraceT / mChordT
        mBeta = mBraceD / mChordD
        mGamma = mChordD / (2.0 * mChordT)


        CheckDataValidity()

        ' The chord factors (Qf) are computed before the strength factors (Qu). Both sets must be
        ' in place before the resistance formulas that follow.
        c6_4_3_4_chordQf()

        c6_4_3_3_strength_Qu()

        ' Resistance = Fy·T²·Qu·Qf / (γM·sin θ). MPa times mm² gives N, so ×0.001 gives kN. The
        ' moment forms also multiply by brace d in mm and use ×1e-6 to give kNm. mTheta is in
        ' radians. Example: Fy 355, T 25, Qu 10, Qf 1, γM 1.15 and θ 90° give
        ' 355·625·10·0.001/1.15 ≈ 1929.3 kN.
        mNrd_T = mChordFy * mChordT ^ 2 * _utilisationTension * _qFaxialTension * 0.001 / (mGammaMat * Sin(mTheta))
        mNrd_C = mChordFy * mChordT ^ 2 * _utilisationCompression * _qFaxial * 0.001 / (mGammaMat * Sin(mTheta))
        mMrd_ip = mChordFy * mChordT ^ 2 * mBraceD * mQuip * _qFaceInPlane * 0.000001 / (mGammaMat * Sin(mTheta))
        mMrd_op = mChordFy * mChordT ^ 2 * mBraceD * mQuop * _qFaceOutOfPlane * 0.000001 / (mGammaMat * Sin(mTheta))


        c6_4_3_5_XY_cans()


        'Combined loading: (6.57)
        mNsd = mBraceAx
        ' Only the brace loads enter eq (6.57); the chord loads act through the Qf factors
        ' computed above.
        mMysd = mBraceMip
        mMzsd = mBraceMop
        Dim str1 As String


        str1 = "eq (6.57)"
        AddCalcDetails(str1)
        str1 = "Joint resistances"
        AddCalcDetails(str1)
        str1 = "N.Rd (C) = " & Format(mNrd_C, "0.000")
        AddCalcDetails(str1)
        str1 = "N.Rd (T) = " & Format(mNrd_T, "0.000")
        AddCalcDetails(str1)
        str1 = "My.Rd     = " & Format(mMrd_ip, "0.000")
        AddCalcDetails(str1)
        str1 = "Mz.Rd     = " & Format(mMrd_op, "0.000")
        AddCalcDetails(str1)
        ' Compression is positive. A negative axial load is tension and is divided by the tension
        ' resistance, with its sign dropped. A zero load takes the compression branch and gives a
        ' ratio of 0.
        If mNsd < 0.0 Then
            'Tension
            _interactionRatioOne = Abs(mNsd / mNrd_T)
            str1 = "Brace axial load is tension, use brace axial strength"
            AddCalcDetails(str1)
            str1 = "based on Qu(axial tension)."
            AddCalcDetails(str1)
            str1 = "N.Sd/N.Rd = " & Format(_interactionRatioOne, "0.000")
            AddCalcDetails(str1)

        Else
            'compression
            _interactionRatioOne = mNsd / mNrd_C
            str1 = "Brace axial load is compression, use brace axial strength"
            AddCalcDetails(str1)
            str1 = "based on Qu(axial compression)."
            AddCalcDetails(str1)
            str1 = "N.Sd/N.Rd = " & Format(_interactionRatioOne, "0.000")
            AddCalcDetails(str1)
        End If

        ' The in-plane term is squared, so the sign of Mip has no effect. The out-of-plane term is
        ' linear and uses the magnitude of Mop.
        _interactionRatioTwo = (mMysd / mMrd_ip) ^ 2
        _interactionRatioThree = Abs(mMzsd / mMrd_op)

        str1 = "(My.Sd/My.Rd)^2 = " & Format(_interactionRatioTwo, "0.000")
        AddCalcDetails(str1)
        str1 = "Mz.Sd/Mz.Rd    = " & Format(_interactionRatioThree, "0.000")
        AddCalcDetails(str1)
        ' The logged total uses the uncapped ratios, so the calculation log can show more than the
        ' form or the printed sheet after the caps below.
        str1 = "Total IR  = " & Format(_interactionRatioOne + _interactionRatioTwo + _interactionRatioThree, "0.000")
        AddCalcDetails(str1)

        ' Each ratio is capped at 99.99 to keep the "#0.00" displays bounded, for example 150
        ' becomes 99.99. The totals shown later are sums of the capped values, so at most 299.97.
        If _interactionRatioOne > 99.99 Then _interactionRatioOne = 99.99
        If _interactionRatioTwo > 99.99 Then _interactionRatioTwo = 99.99
        If _interactionRatioThree > 99.99 Then _interactionRatioThree = 99.99

    End Sub

    ''' <summary>
    ''' Builds hollow circular section properties from the outer diameter and wall thickness, then
    ''' the nominal stresses in MPa for the brace and the chord. This method writes its own block to
    ''' the calculation log.
    ''' </summary>
    Public Sub Calc_member_stresses()
        Dim brac_I As Double
        Dim brac_A As Double
        Dim brac_Zel As Double

        Dim chrd_A As Double
        Dim chrd_I As Double
        Dim chrd_Zel As Double

        'Calc section properties at the joint
        brac_A = mPi / 4 * (mBraceD ^ 2 - (mBraceD - 2 * mBraceT) ^ 2)
        brac_I = mPi / 64 * (mBraceD ^ 4 - (mBraceD - 2 * mBraceT) ^ 4)

        brac_Zel = brac_I * 2 / mBraceD
        chrd_A = mPi / 4 * (mChordD ^ 2 - (mChordD - 2 * mChordT) ^ 2)
        chrd_I = mPi / 64 * (mChordD ^ 4 - (mChordD - 2 * mChordT) ^ 4)

        chrd_Zel = chrd_I * 2 / mChordD

        'Check if props are consistant
        If brac_A <= 0 Or brac_I <= 0 Or brac_Zel <= 0 Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Brace input data are inconsistant"
            Exit Sub
        End If

        If chrd_A <= 0 Or chrd_I <= 0 Or chrd_Zel <= 0 Then
            lblerror.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Chord input data are inconsistant"
            Exit Sub
        End If

        'Brace stresses
        mBracefa = mBraceAx * 1000.0 / brac_A
        mBracefip = mBraceMip * 1000000 / brac_Zel
        mBracefop = mBraceMop * 1000000 / brac_Zel

        'Chord stresses
        mChordfa = mChordAx * 1000.0 / chrd_A
        mChordfip = mChordMip * 1000000 / chrd_Zel
        mChordfop = mChordMop * 1000000 / chrd_Zel

        Dim str1 As String
        If mHaveChordCan Then
            str1 = "Section Stresses, using Tcan for chord"
            AddCalcDetails(str1)
        Else
            str1 = "Section Stresses,"
            AddCalcDetails(str1)
        End If

        str1 = "Brace A = " & Format(brac_A, "#,0.0") & "   I = " & Format(brac_I, "#,0.0") & "   Z el = " & Format(brac_Zel, "#,0.0")
        AddCalcDetails(str1)

        str1 = "Chord A = " & Format(chrd_A, "#,0.0") & "   I = " & Format(chrd_I, "#,0.0") & "   Z el = " & Format(chrd_Zel, "#,0.0")
        AddCalcDetails(str1)


        str1 = "Brace fn.Sd = " & Format(mBracefa, "0.0") & "   fmy.Sd = " & Format(mBracefip, "0.0") & "   fmz.Sd = " & Format(mBracefop, "0.0")
        AddCalcDetails(str1)
        str1 = "Chord fn.Sd = " & Format(mChordfa, "0.0") & "   fmy.Sd = " & Format(mChordfip, "0.0") & "   fmz.Sd = " & Format(mChordfop, "0.0")
        AddCalcDetails(str1)

        ' A blank line separates this block from whatever is logged next.
        str1 = vbCrLf
        AddCalcDetails(str1)

    End Sub

    ''' <summary>
    ''' Copies the stored results into the form labels without computing anything, so CodeCheck and
    ''' Calc_member_stresses must have run first.
    ''' </summary>
    Public Sub Display_results()
        lblGammam.Text = mchrGamma & "M factor = " & Format(mGammaMat, "0.00")
        img_tor.Visible = True

        img_beta.Visible = True
        img_gamma.Visible = True

        'Display results on form
        SymbolLabel0.Text = Format(mTau, "#0.00")
        SymbolLabel1.Text = Format(mBeta, "#0.00")
        SymbolLabel2.Text = Format(mGamma, "#0.00")

        QuestionLabel0.Text = Format(_utilisationTension, "##0.00")
        QuestionLabel1.Text = Format(_utilisationCompression, "##0.00")
        QuestionLabel2.Text = Format(mQuip, "##0.00")
        QuestionLabel3.Text = Format(mQuop, "##0.00")
        QuestionLabel5.Text = Format(_qFaxial, "##0.000")
        QuestionLabel6.Text = Format(_qFaceInPlane, "##0.000")
        QuestionLabel7.Text = Format(_qFaceOutOfPlane, "##0.000")
        QfaxtLabel.Text = _qFaxialTension.ToString("##0.000")

        Dim str1 As String
        ' A non-positive Qf means the chord stress parameter A has driven the factor below zero.
        ' The error is shown, but all values are still displayed.
        If _qFaxial <= 0.0 Or _qFaceInPlane <= 0.0 Or _qFaceOutOfPlane <= 0.0 Then
            str1 = "Chord stress parameter A is large. Qf -ve" & vbCrLf & "Results are invalid."
            DisplayError(str1)
        End If

        lbl_cap_0.Text = Format(mNrd_T, "0.00")
        lbl_cap_1.Text = Format(mNrd_C, "0.00")
        lbl_cap_2.Text = Format(mMrd_ip, "0.00")
        lbl_cap_3.Text = Format(mMrd_op, "0.00")
        lbl_chord_A.Text = Format(mChord_A, "#0.00")

        lblPass_Fail_0.Visible = True

        IrValueLabel0.Text = "(6.57) "
        IrValueLabel1.Text = ""
        IrValueLabel2.Text = ""
        IrValueLabel3.Text = ""

        Dim mTotalIR As Double
        ' Summed from the capped ratios, so this total can differ from the "Total IR" line in the
        ' calculation log.
        mTotalIR = _interactionRatioOne + _interactionRatioTwo + _interactionRatioThree
        IrLabel1.Text = Format(_interactionRatioOne, "#0.00") & " + "
        IrLabel2.Text = Format(_interactionRatioTwo, "#0.00") & " + "
        IrLabel3.Text = Format(_interactionRatioThree, "#0.00") & " = "
        IrLabel4.Text = Format(mTotalIR, "#0.00")

        ' The pass limit is inclusive: exactly 1.00 passes. This matches the "<= 1" test on the
        ' printed sheet.
        If mTotalIR > 1 Then
            lblPass_Fail_0.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
            lblPass_Fail_0.Text = "X"
        Else
            lblPass_Fail_0.BackColor = ColorTranslator.FromOle(RGB(0, 255, 0))
            lblPass_Fail_0.Text = ""
        End If


        lbl_chord_f_0.Text = Format(mChordfa, "##0.0")
        lbl_chord_f_1.Text = Format(mChordfip, "##0.0")
        lbl_chord_f_2.Text = Format(mChordfop, "##0.0")

        lbl_brace_f_0.Text = Format(mBracefa, "##0.0")
        lbl_brace_f_1.Text = Format(mBracefip, "##0.0")
        lbl_brace_f_2.Text = Format(mBracefop, "##0.0")

    End Sub

#End Region

#Region "Print Sheet"


    ''' <summary>
    ''' Asks for a printer, then either previews or prints a new PrintDocument. If the dialog is
    ''' cancelled, the method returns before any page handler is attached, so nothing is drawn.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)

        Dim document As New PrintDocument
        Dim DialogResult As DialogResult

        DialogResult = PrintDialog1.ShowDialog()
        If DialogResult = Windows.Forms.DialogResult.OK Then
            document.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Set margins.
            document.DefaultPageSettings.Margins = New Margins(50, 10, 10, 10)
            document.OriginAtMargins = True
        Else
            document = Nothing
            Exit Sub
        End If

        ' Print_Output renders each page. The handler is detached after the preview dialog closes
        ' or Print returns.
        AddHandler document.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Print_Output)

        If IsPrintPreview Then
            PrintPreviewDialog1.Document = document
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            document.Print()
        End If

        RemoveHandler document.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Print_Output)

    End Sub

    ''' <summary>
    ''' Draws the whole sheet on one page, because HasMorePages is never set. It reads the same
    ''' fields as Display_results, so it reflects the last check that was run.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ytop As Single

        ' If the shared header cannot be drawn, the page is left blank. Otherwise the body starts
        ' at 180 units to clear the header.
        If PrintCalcSheetHeaderNET(frmMain.RegisteredUser, e, False) = True Then
            ytop = 180
        Else
            Exit Sub
        End If

        Dim margin_x As Integer = e.MarginBounds.X
        ' The usable width is split into ten equal columns, converted to Integer. Example: a width
        ' of 740 gives 74, so col_C sits at margin + 222.
        Dim column_width As Integer = e.MarginBounds.Width / 10

        Dim left_column As Single = margin_x
        Dim col_A As Single = margin_x + column_width
        Dim col_B As Single = margin_x + 2 * column_width
        Dim col_C As Single = margin_x + 3 * column_width
        Dim col_D As Single = margin_x + 4 * column_width
        Dim col_E As Single = margin_x + 5 * column_width
        Dim col_F As Single = margin_x + 6 * column_width
        Dim col_G As Single = margin_x + 7 * column_width
        Dim col_H As Single = margin_x + 8 * column_width
        Dim col_I As Single = margin_x + 9 * column_width

        Dim fnt10RegularCourier As New Font("Courier New", 10, FontStyle.Regular)
        Dim fnt10BoldCourier As New Font("Courier New", 10, FontStyle.Bold)
        Dim fnt10BoldunderlineCourier As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)

        'Get the height of the selected font
        Dim yPos As Single
        ' yPos is the line height of the regular font, not a position. Every row below advances
        ' ytop by a multiple of it.
        yPos = fnt10RegularCourier.GetHeight(e.Graphics)


        Dim pageSize As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString("Norsok N-004 Rev 3 2013 :  6.4 Tubular joints", fnt10BoldCourier, Brushes.Black, left_column, ytop)
        ytop += 2 * yPos

        e.Graphics.DrawString("Member data", fnt10BoldCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + yPos


        e.Graphics.DrawString("Dia", fnt10RegularCourier, Brushes.Black, col_A, ytop)
        e.Graphics.DrawString("t", fnt10RegularCourier, Brushes.Black, col_B, ytop)
        e.Graphics.DrawString("Fy", fnt10RegularCourier, Brushes.Black, col_C, ytop)
        e.Graphics.DrawString("Pax", fnt10RegularCourier, Brushes.Black, col_D, ytop)
        e.Graphics.DrawString("Mip", fnt10RegularCourier, Brushes.Black, col_E, ytop)
        e.Graphics.DrawString("Mop", fnt10RegularCourier, Brushes.Black, col_F, ytop)
        ytop = ytop + yPos

        e.Graphics.DrawString(" mm", fnt10RegularCourier, Brushes.Black, col_A, ytop)
        e.Graphics.DrawString(" mm", fnt10RegularCourier, Brushes.Black, col_B, ytop)
        e.Graphics.DrawString(" MPa", fnt10RegularCourier, Brushes.Black, col_C, ytop)
        e.Graphics.DrawString(" kN", fnt10RegularCourier, Brushes.Black, col_D, ytop)
        e.Graphics.DrawString(" kNm", fnt10RegularCourier, Brushes.Black, col_E, ytop)
        e.Graphics.DrawString(" kNm", fnt10RegularCourier, Brushes.Black, col_F, ytop)
        ytop = ytop + yPos

        e.Graphics.DrawString("Chord", fnt10RegularCourier, Brushes.Black, left_column, ytop)
        ' The numeric fields are passed straight to DrawString and appear unformatted.
        e.Graphics.DrawString(mChordD, fnt10RegularCourier, Brushes.Black, col_A, ytop)
        e.Graphics.DrawString(mChordTnom, fnt10RegularCourier, Brushes.Black, col_B, ytop)
        e.Graphics.DrawString(mChordFy, fnt10RegularCourier, Brushes.Black, col_C, ytop)

        ' When A is set by the user, the chord load cells are left blank. The "A has been set by
        ' user" note is printed further down.
        If mUserSetA = False Then
            e.Graphics.DrawString(mChordAx, fnt10RegularCourier, Brushes.Black, col_D, ytop)
            e.Graphics.DrawString(mChordMip, fnt10RegularCourier, Brushes.Black, col_E, ytop)
            e.Graphics.DrawString(mChordMop, fnt10RegularCourier, Brushes.Black, col_F, ytop)
        Else
            'Can't do this
        End If
        ytop = ytop + yPos

        e.Graphics.DrawString("Brace", fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString(mBraceD, fnt10RegularCourier, Brushes.Black, col_A, ytop)
        e.Graphics.DrawString(mBraceT, fnt10RegularCourier, Brushes.Black, col_B, ytop)
        e.Graphics.DrawString(mBraceFy, fnt10RegularCourier, Brushes.Black, col_C, ytop)
        e.Graphics.DrawString(mBraceAx, fnt10RegularCourier, Brushes.Black, col_D, ytop)
        e.Graphics.DrawString(mBraceMip, fnt10RegularCourier, Brushes.Black, col_E, ytop)
        e.Graphics.DrawString(mBraceMop, fnt10RegularCourier, Brushes.Black, col_F, ytop)
        ytop = ytop + yPos

        e.Graphics.DrawString("Axial load P : compression is positive.", fnt10RegularCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + 2 * yPos

        ' The can block appears only when a chord can is in use. It shows the can thickness, the
        ' effective length and the stored factor mCanFactor.
        If mHaveChordCan Then
            e.Graphics.DrawString("Chord can used   (mm).", fnt10RegularCourier, Brushes.Black, left_column, ytop)
            ytop = ytop + yPos
            e.Graphics.DrawString("Can T = " & mChordTcan, fnt10RegularCourier, Brushes.Black, left_column, ytop)
            e.Graphics.DrawString("Effective total distance Lc = " & mChordCanL, fnt10RegularCourier, Brushes.Black, col_C, ytop)
            ytop = ytop + yPos
            e.Graphics.DrawString("r + (1-r)[Tn/Tc]^0.5 = " & Format(mCanFactor, "0.00"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
            ytop = ytop + yPos
        End If

        e.Graphics.DrawString("Joint geometry", fnt10BoldCourier, Brushes.Black, left_column, ytop)

        ytop = ytop + yPos

        ' mTheta is held in radians and converted to degrees only for printing.
        e.Graphics.DrawString(mchrTheta & "  (deg) = " & Format(mTheta * 180 / mPi, "##0.0"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("gap   (mm) = " & Format(mGap, "##0.0"), fnt10RegularCourier, Brushes.Black, col_C, ytop)
        e.Graphics.DrawString("joint type   = " & mJointType, fnt10RegularCourier, Brushes.Black, col_F, ytop)

        ytop = ytop + yPos

        e.Graphics.DrawString(mchrtau & "   (t/T) = " & Format(mTau, "##0.00"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString(mchrBeta & " (d/D) = " & Format(mBeta, "##0.00"), fnt10RegularCourier, Brushes.Black, col_C, ytop)
        e.Graphics.DrawString(mchrGamma & " (D/2T) = " & Format(mGamma, "##0.00"), fnt10RegularCourier, Brushes.Black, col_F, ytop)

        ytop = ytop + yPos

        ' Each geometry ratio that is out of range adds one flagged line and moves later rows
        ' down.
        If mBetaInvalid Then
            e.Graphics.DrawString("* " & mchrBeta & " is outside limits", fnt10RegularCourier, Brushes.Black, left_column, ytop)
            ytop = ytop + yPos
        End If
        If mGammaInvalid Then
            e.Graphics.DrawString("* " & mchrGamma & " is outside limits", fnt10RegularCourier, Brushes.Black, left_column, ytop)
            ytop = ytop + yPos
        End If
        If mThetaInvalid Then
            e.Graphics.DrawString("* " & mchrTheta & " is outside limits", fnt10RegularCourier, Brushes.Black, left_column, ytop)
            ytop = ytop + yPos
        End If

        ytop = ytop + yPos
        e.Graphics.DrawString("Q factors", fnt10BoldCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + yPos


        ytop = ytop + yPos

        ' Both branches print A; the user-set branch adds only the note in column D.
        If mUserSetA = False Then
            e.Graphics.DrawString("chord parameter A = " & Format(mChord_A, "##0.00"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        Else
            e.Graphics.DrawString("chord parameter A = " & Format(mChord_A, "##0.00"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
            e.Graphics.DrawString("(A has been set by user)", fnt10RegularCourier, Brushes.Black, col_D, ytop)
        End If

        ytop = ytop + yPos
        e.Graphics.DrawString("Qu(T) = " & Format(_utilisationTension, "##0.00"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("Qu(C) = " & Format(_utilisationCompression, "##0.00"), fnt10RegularCourier, Brushes.Black, col_C, ytop)
        ytop = ytop + yPos
        e.Graphics.DrawString("Qu(ip) = " & Format(mQuip, "##0.00"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("Qu(op) = " & Format(mQuop, "##0.00"), fnt10RegularCourier, Brushes.Black, col_C, ytop)

        ytop = ytop + yPos
        e.Graphics.DrawString("Qf(Ax) = " & Format(_qFaxial, "#0.00"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("Qf(ip) = " & Format(_qFaceInPlane, "#0.00"), fnt10RegularCourier, Brushes.Black, col_C, ytop)
        e.Graphics.DrawString("Qf(op) = " & Format(_qFaceOutOfPlane, "#0.00"), fnt10RegularCourier, Brushes.Black, col_F, ytop)

        ytop = ytop + yPos
        e.Graphics.DrawString("Q(beta) = " & Format(_qBeta, "##0.00"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("Q(gap)   (K joints only) = " & Format(_qGap, "##0.00"), fnt10RegularCourier, Brushes.Black, col_C, ytop)
        ytop = ytop + 2 * yPos
        e.Graphics.DrawString("Joint capacities", fnt10BoldCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + yPos
        ' Only the wording changes with the load category. The printed γM is whatever value
        ' mGammaMat holds.
        If mHaveALSload Then
            e.Graphics.DrawString("Material factor. Loads are ALS/SLS.  " & mchrGamma & "M  = " & Format(mGammaMat, "##0.000"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        Else
            e.Graphics.DrawString("Material factor. Loads are ULS. " & mchrGamma & "M  = " & Format(mGammaMat, "##0.000"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        End If

        ytop = ytop + 2 * yPos
        e.Graphics.DrawString("Nt.Rd       = " & Format(mNrd_T, "##0.0"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("kN", fnt10RegularCourier, Brushes.Black, col_C, ytop)
        ytop = ytop + yPos
        e.Graphics.DrawString("Nc.Rd       = " & Format(mNrd_C, "##0.0"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("kN", fnt10RegularCourier, Brushes.Black, col_C, ytop)

        ytop = ytop + yPos
        e.Graphics.DrawString("My.Rd (ip)  = " & Format(mMrd_ip, "##0.0"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("kN-m", fnt10RegularCourier, Brushes.Black, col_C, ytop)
        ytop = ytop + yPos
        e.Graphics.DrawString("Mz.Rd (op)  = " & Format(mMrd_op, "##0.0"), fnt10RegularCourier, Brushes.Black, left_column, ytop)
        e.Graphics.DrawString("kN-m", fnt10RegularCourier, Brushes.Black, col_C, ytop)
        ytop = ytop + 2 * yPos

        e.Graphics.DrawString("Code check results", fnt10BoldCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + yPos

        ' Built from the capped ratios, the same way as on the form.
        Dim mTotalIR As Double = _interactionRatioOne + _interactionRatioTwo + _interactionRatioThree
        e.Graphics.DrawString("6.4.3.6 Strength Check", fnt10RegularCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + yPos
        e.Graphics.DrawString("(6.57)", fnt10RegularCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + yPos

        Dim str1 As String
        str1 = Format(_interactionRatioOne, "#0.00") & " + " & Format(_interactionRatioTwo, "#0.00") & " + " & Format(_interactionRatioThree, "#0.00") & " = " & Format(mTotalIR, "#0.00")
        e.Graphics.DrawString(str1, fnt10RegularCourier, Brushes.Black, left_column, ytop)
        ' Uses the same inclusive limit of 1 as Display_results, so the sheet and the form always
        ' agree on pass or fail.
        If mTotalIR <= 1 Then
            e.Graphics.DrawString(" Joint  OK ", fnt10BoldunderlineCourier, Brushes.Black, col_E, ytop)
        Else
            e.Graphics.DrawString(" Joint  FAILS ", fnt10BoldunderlineCourier, Brushes.Black, col_E, ytop)
        End If


        ytop = ytop + 4 * yPos

        e.Graphics.DrawString(Footer1, fnt10RegularCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + yPos
        e.Graphics.DrawString(Footer2, fnt10RegularCourier, Brushes.Black, left_column, ytop)
        ytop = ytop + yPos
        e.Graphics.DrawString(Footer3, fnt10RegularCourier, Brushes.Black, left_column, ytop)
        ' The fonts are created for each page and released here, after the last DrawString call
        ' that uses them.
        fnt10RegularCourier.Dispose()
        fnt10BoldCourier.Dispose()
        fnt10BoldunderlineCourier.Dispose()


        ytop = ytop + yPos

    End Sub

#End Region


End Class
