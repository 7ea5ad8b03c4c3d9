' Checks a bolted tee or angle flange for prying action by the allowable-stress method. Nine text
' boxes feed the input fields, and every text change stores one value and reruns the whole
' calculation. That calculation validates the inputs, then derives delta, tc, alpha and Q. It
' writes them to result labels and rebuilds a plain-text log, which the calc-details button opens
' in a separate editor form. Printing and preview read the same fields, so they show the results
' of the last run that passed validation. Red errors and yellow warnings share one label.
Imports System.Drawing.Printing

''' <summary>
''' The fields from mDelta down, plus mtc, hold results of the last successful recalculation. They
''' keep their old values whenever validation stops a run.
''' </summary>
Friend Class frmBoltPryingForces_89

    Private mFy As Double
    Private mTf As Double
    Private mDhole As Double
    Private mD As Double
    Private mP As Double
    Private mBoltOffset As Double
    Private mFlangeOutstand As Double
    Private mT As Double
    Private mB As Double
    Private mtc As Double
    Private mBf As Double
    Private mBoltCC As Double
    Private mtw As Double
    ''' <summary>
    ''' Passed to the shared header routine when a page is printed.
    ''' </summary>
    Private mRegisteredUser As String

    Private mDelta As Double
    Private mFlangemoment As Double
    Private mAlpha As Double
    Private mAlphaUsed As Double
    Private mBc As Double
    Private mTfRequired As Double
    Private mQ As Double
    ''' <summary>
    ''' Rebuilt from empty on each successful recalculation, so the calc-details view shows only the
    ''' latest run.
    ''' </summary>
    Private mCalcDetails As String

    ''' <summary>
    ''' Greek letters are held as strings so the labels, the log and the printout all use the same
    ''' symbols.
    ''' </summary>
    Private mchrRho As String = "ρ"
    Private mchrAlpha As String = "α"
    Private mchrDelta As String = "δ"
    Private mchrBeta As String = "β"

    ''' <summary>
    ''' Appends one line ending in CRLF. A caller that wants a blank line after it adds its own
    ''' vbCrLf, as the p line does.
    ''' </summary>
    Private Sub AddCalcDetails(ByVal txt As String)
        mCalcDetails = mCalcDetails + txt + vbCrLf
    End Sub
    ''' <summary>
    ''' Runs the check in a fixed order: validation, geometry checks that stop with a red message,
    ''' then delta, tc, lambda, beta, alpha', required thickness, alpha and Q, then the log, labels
    ''' and pass mark. Any early exit leaves every result field and label as it was.
    ''' </summary>
    Private Sub boltPryRecalculateAll()

        'THIS USES THE ASD (WSD) METHOD, PG 4-89, AISC9 ED

        Dim A As Double
        Dim Aprime As Double
        Dim Bprime As Double
        Dim AlphaPrime As Double
        Dim Lambda As Double
        Dim Beta As Double

        Dim Dataerror As Boolean
        ' DataCheck only ever sets DataError to True, so it relies on this fresh local starting
        ' False on each call.
        DataCheck(Dataerror)

        If Dataerror = True Then Exit Sub

        ' a runs from the bolt line to the flange edge. Example: outstand 4 and b 1.875 give a =
        ' 2.125, which is under 1.25b = 2.344, so no warning is shown.
        A = mFlangeOutstand - mBoltOffset
        If A > 1.25 * mBoltOffset Then
            DisplayWarning(lblError, "Warning.   a > 1.25b")
        End If

        'CALCULATE A' AND B'   AND  CHECK IF TOO LARGE
        Bprime = mBoltOffset - mD / 2
        Aprime = mFlangeOutstand - Bprime

        If Bprime <= 0 Then
            DisplayError(lblError, "b - d/2 <=0. Check data")
            Exit Sub
        End If

        If Aprime >= mFlangeOutstand Then
            DisplayError(lblError, "a + d/2 >= flange outstand. Check data")
            Exit Sub
        End If

        'CHECK IF BOLT HOLE DIAMETER IS LARGER THAN TRIB LENGTH
        If mDhole >= mP Then
            ' Keeping the hole smaller than p keeps delta above zero, which the divisions by delta
            ' below rely on.
            DisplayError(lblError, "Bolt hole D >= trib length of flange.")
            Exit Sub
        End If

        ' This hides the label, unless the a > 1.25b warning was set above.
        If A <= 1.25 * mBoltOffset Then DisplayError(lblError, "CLEAR")

        ' With d' 0.9375 and p 3.75, delta = 1 - 0.25 = 0.75.
        mDelta = 1 - mDhole / mP


        ' tc uses the available tension B. With B 20, b' 1.5, p 3.75 and Fy 36 it is
        ' sqrt(240/135), about 1.333. It is kept in a field because alpha, Q and the printout all
        ' read it.
        mtc = Math.Sqrt((8 * mB * Bprime) / (mP * mFy))

        ' Shown as rho in the log; 1.5/2.5 gives 0.6.
        Lambda = Bprime / Aprime

        Dim temp1 As Double
        ' With B 20 and T 15, beta = (1/0.6)(20/15 - 1), about 0.556.
        Beta = (1 / Lambda) * ((mB / mT) - 1)
        ' Sending beta of 1 or more straight to alpha' = 1 also avoids dividing by 1 - beta, which
        ' is zero at exactly 1.
        If Beta >= 1 Then
            AlphaPrime = 1.0#
        Else
            ' Continuing the example, temp1 = (1/0.75)(0.556/0.444), about 1.667, so Math.Min caps
            ' alpha' at 1.
            temp1 = (1 / mDelta) * (Beta / (1 - Beta))
            AlphaPrime = Math.Min(temp1, 1)
        End If

        ' Required thickness uses the applied tension T, not B, together with alpha' from above.
        ' With T 15, b' 1.5, p 3.75, Fy 36, delta 0.75 and alpha' 1 it is sqrt(180/236.25), about
        ' 0.873.
        mTfRequired = Math.Sqrt((8 * mT * Bprime) / (mP * mFy * (1 + mDelta * AlphaPrime)))

        ' Alpha compares the provided thickness with tc. With T/B 0.75, tf 0.75 and tc 1.333,
        ' (tf/tc)^2 is about 0.316, so alpha = (0.75/0.316 - 1)/0.75, about 1.83, before the clamp
        ' below.
        mAlpha = (1 / mDelta) * ((mT / mB) / ((mTf / mtc) ^ 2) - 1)

        ' A negative alpha is taken as zero, which makes Q zero. Alpha above 1 is taken as 1.
        If mAlpha < 0 Then
            mAlphaUsed = 0
        Else : mAlphaUsed = Math.Min(mAlpha, 1)
        End If

        ' With B 20, delta 0.75, alpha used 1, rho 0.684 and (tf/tc)^2 0.344, Q is about 3.53.
        mQ = mB * mDelta * mAlphaUsed * Lambda * (mTf / mtc) ^ 2

        '-------------------------------

        mCalcDetails = ""
        ' The log is emptied just above, so repeated keystrokes replace the previous log rather
        ' than stacking onto it.
        AddCalcDetails("Calculate prying forces to the alternative method, p9-11")
        AddCalcDetails("Input")
        AddCalcDetails("Fy= " & mFy)
        AddCalcDetails("Flange outstand (b+a) = " & mFlangeOutstand)
        AddCalcDetails("Web to CL bolt  (b)   = " & mBoltOffset)
        AddCalcDetails("Bolt diameter   (d)   = " & mD)
        AddCalcDetails("Bolt hole dia   (d')   = " & mDhole)
        AddCalcDetails("Required bolt strength (T)   = " & mT)
        AddCalcDetails("Available tension/bolt (B)   = " & mB)
        AddCalcDetails("Tributary length of flange (p)   = " & mP & vbCrLf)

        AddCalcDetails("Output")
        AddCalcDetails(mchrDelta & " = " & mDelta.ToString("0.000"))
        AddCalcDetails("tc = " & mtc.ToString("0.000"))
        AddCalcDetails(mchrRho & " = " & Lambda.ToString("0.000"))
        AddCalcDetails(mchrBeta & " = " & Beta.ToString("0.000"))
        AddCalcDetails(mchrAlpha & "' = " & AlphaPrime.ToString("0.000"))
        AddCalcDetails(mchrAlpha & " calculated = " & mAlpha.ToString("0.000"))
        AddCalcDetails(mchrAlpha & " used = " & mAlphaUsed.ToString("0.000"))
        AddCalcDetails("q = " & mQ.ToString("0.000"))
        AddCalcDetails("Tf min = " & mTfRequired.ToString("0.000"))
        AddCalcDetails("tf provided = " & mTf.ToString("0.000"))

        '-----------------
        lblResults_0.Text = Format(mDelta, "0.000")
        ' These labels round tc, Q and required thickness to two places, against three in the log.
        ' lblResults_2 puts calculated and used alpha side by side, matching the caption set on
        ' load.
        lblResults_1.Text = Format(mtc, "0.00")
        lblResults_2.Text = Format(mAlpha, "0.000") & " :: " & Format(mAlphaUsed, "0.000")
        lblResults_3.Text = Format(mQ, "0.00")
        lblResults_4.Text = Format(mQ + mT, "0.00")
        lblResults_5.Text = Format(mTfRequired, "0.00")

        ' Equal thicknesses count as a pass, the same rule the printout uses for OK and FAIL.
        If mTfRequired > mTf Then
            lblResults_6.BackColor = System.Drawing.Color.Red
            lblResults_6.Text = "X"
        Else
            lblResults_6.BackColor = System.Drawing.Color.MediumSpringGreen
            lblResults_6.Text = ""
        End If

        ' Debug.Print writes only to the debugger output in debug builds, so these lines do not
        ' change what the form shows.
        Debug.Print("frmBoltPrying, A = " & A)
        Debug.Print("frmBoltPrying, B = " & mBoltOffset)
        Debug.Print("frmBoltPrying, A' = " & Aprime)
        Debug.Print("frmBoltPrying, B' = " & Bprime)
        Debug.Print("beta = " & Beta & "temp1 " & temp1 & "  alphadash " & AlphaPrime)
        Debug.Print("mtc = " & mtc & "  mp " & mP & "  mB " & mB)


    End Sub
    ''' <summary>
    ''' Checks the inputs in order and stops at the first failure, setting a red message and
    ''' DataError. All nine inputs must be positive, and a blank or non-numeric box reads as 0. Then
    ''' the hole must fit inside the outstand, the bolt line plus or minus half the hole must stay
    ''' within the flange, and the bolt must not exceed its hole. On success the label stays visible
    ''' but empty, in the normal control colour.
    ''' </summary>
    Private Sub DataCheck(ByRef DataError As Boolean)

        ' Reset at each call so that a message from an earlier run does not linger when this run
        ' passes.
        lblError.Text = ""
        lblError.Visible = True

        If mFy <= 0 Then DataError = True
        If mFlangeOutstand <= 0 Then DataError = True
        If mBoltOffset <= 0 Then DataError = True
        If mTf <= 0 Then DataError = True
        If mD <= 0 Then DataError = True
        If mDhole <= 0 Then DataError = True
        If mT <= 0 Then DataError = True
        If mB <= 0 Then DataError = True
        If mP <= 0 Then DataError = True

        ' A single message covers all nine positivity checks, so it does not say which input is
        ' missing.
        If DataError = True Then
            lblError.BackColor = System.Drawing.Color.Red
            lblError.Text = "Input data incomplete"
            Exit Sub
        End If

        If mDhole >= mFlangeOutstand Then
            lblError.BackColor = System.Drawing.Color.Red
            lblError.Text = "Bolt hole D >= flange outstand."
            DataError = True
            Exit Sub
        End If

        If mBoltOffset + mDhole / 2 >= mFlangeOutstand Then
            lblError.BackColor = System.Drawing.Color.Red
            lblError.Text = "Bolt offset + D/2 >= flange outstand."
            DataError = True
            Exit Sub
        End If

        If mBoltOffset - mDhole / 2 <= 0 Then
            lblError.BackColor = System.Drawing.Color.Red
            lblError.Text = "Bolt offset - D/2 <= zero."
            DataError = True
            Exit Sub
        End If

        If mD > mDhole Then
            lblError.BackColor = System.Drawing.Color.Red
            lblError.Text = "Bolt diam > bolt hole D."
            DataError = True
            Exit Sub
        End If

        lblError.BackColor = System.Drawing.SystemColors.Control
        lblError.Text = ""

    End Sub
    ''' <summary>
    ''' The captions are set in code because they contain delta and alpha characters. The spacing on
    ''' the alpha caption lines up "calculated :: used" with the two values in lblResults_2.
    ''' </summary>
    Private Sub frmBoltPryingForces_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        lblGeneral_6.Text = mchrDelta & ", ratio net  to gross area"
        lblGeneral_8.Text = mchrAlpha & "'                         calculated :: used"

    End Sub
    ''' <summary>
    ''' Builds a new PrintDocument on each call, asks for a printer, then either previews or prints
    ''' through Print_Output. Cancelling the printer dialog ends the call without printing.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)

        Dim pd As New Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the default status dialog.
        pd.PrintController = New StandardPrintController

        If DlgPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
            pd.PrinterSettings.PrinterName = DlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: left 40, right 10, top 15, bottom 10.
            pd.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
            pd.OriginAtMargins = True
        Else
            pd = Nothing
            Exit Sub
        End If

        ' The handler is removed only after the modal preview closes or Print returns, so every
        ' page the preview renders still reaches Print_Output.
        AddHandler pd.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            DlgPrintPreview.Document = pd
            DlgPrintPreview.UseAntiAlias = True
            DlgPrintPreview.WindowState = FormWindowState.Maximized
            DlgPrintPreview.ShowDialog()
        Else
            pd.Print()
        End If
        RemoveHandler pd.PrintPage, AddressOf Print_Output

    End Sub
    ''' <summary>
    ''' Draws one page: the shared header, the inputs, the results, an OK or FAIL line and two
    ''' figures. It never sets HasMorePages, so the output is a single page, and every value comes
    ''' from the fields of the last successful recalculation.
    ''' </summary>
    Sub Print_Output(ByVal sender As System.Object, ByVal e As PrintPageEventArgs)

        Dim PrintFont As Font
        Dim Printfont_bold As Font
        Dim lineheight As Single
        Dim PrintAt As SizeF
        Dim CapPrintLenght As Integer
        Dim CapLenght As Integer
        Dim yStart As Single
        Dim str As String
        Dim CapPrintLeft As Integer
        Dim C0 As Single
        Dim C1 As Single
        Dim C2 As Single
        Dim C3 As Single
        Dim C4 As Single
        Dim C5 As Single
        Dim C6 As Single
        Dim C7 As Single
        Dim C8 As Single
        Dim yFigureStart As Integer

        ' If the shared header routine returns False, nothing else is drawn on the page.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then Exit Sub
        yStart = 180

        'SET COLUMN POS
        CapLenght = (e.MarginBounds.Width) / 10

        'CAP LENGHT IS 1/10 OF THE TOTAL LENGHT
        CapPrintLeft = e.MarginBounds.X 'VALUE IN PRINT UNITS, 1/100 OF AN INCH
        ' Columns are tenths of the margin width, stored as an Integer. With a width of 750,
        ' CapLenght is 75 and C4 lies 375 units right of the left margin.
        C0 = CapPrintLeft + CapLenght
        C1 = CapPrintLeft + CapLenght * 2
        C2 = CapPrintLeft + CapLenght * 3
        C3 = CapPrintLeft + CapLenght * 4
        C4 = CapPrintLeft + CapLenght * 5
        C5 = CapPrintLeft + CapLenght * 6
        C6 = CapPrintLeft + CapLenght * 7
        C7 = CapPrintLeft + CapLenght * 8
        C8 = CapPrintLeft + CapLenght * 9

        'FONTS
        PrintFont = New System.Drawing.Font("Courier New", 10, Drawing.FontStyle.Regular)
        Printfont_bold = New System.Drawing.Font("Courier New", 10, Drawing.FontStyle.Bold)
        ' Line height is taken from the regular font on this Graphics, so all vertical spacing
        ' follows it.
        lineheight = (PrintFont.GetHeight(e.Graphics))
        PrintAt = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        'START PRINT ---------------------------------------------------------

        e.Graphics.DrawString("Bolt prying forces to AISC (allow.stress) : 1989", Printfont_bold, Brushes.Black, CapPrintLeft, yStart)

        yStart = yStart + 3 * lineheight
        ' Values are drawn at C4, half way across the page, while captions start at the left
        ' margin.
        CapPrintLenght = C4
        e.Graphics.DrawString("Input data.", Printfont_bold, Brushes.Black, CapPrintLeft, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString("In consistent units( kip, in or N, mm etc.)", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        yStart = yStart + 2 * lineheight

        e.Graphics.DrawString(" Flange yield stress           ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        ' The Double is turned into text in its default format, so inputs print unrounded, while
        ' the results below use fixed formats.
        e.Graphics.DrawString(mFy, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Flange outstand from web (b+a) ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mFlangeOutstand, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Flange thickness         (tf)  ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mTf, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Face of web to CL bolt   (b)   ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mBoltOffset, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Diameter of bolt         (d)   ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mD, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Diameter of bolt hole    (d')  ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mDhole, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Applied bolt tension     (T)   ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mT, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" (excludes tightening)", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Allowable bolt tension   (B)   ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mB, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Tributary length of flange", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" per bolt                 (p)   ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mP, PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight


        yStart = yStart + lineheight

        e.Graphics.DrawString("Results", Printfont_bold, Brushes.Black, CapPrintLeft, yStart)

        yStart = yStart + lineheight

        e.Graphics.DrawString(" " & mchrDelta & " area ratio                  ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mDelta.ToString("0.00"), PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" (net at bolt line to gross at face of web)", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" Flange thickness to develop B in   ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        yStart = yStart + lineheight
        e.Graphics.DrawString(" bolts with no prying action       ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mtc.ToString("0.000"), PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight

        e.Graphics.DrawString(" " & mchrAlpha & " calculated    ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mAlpha.ToString("0.000"), PrintFont, Brushes.Black, CapPrintLenght, yStart)

        yStart = yStart + lineheight

        e.Graphics.DrawString(" " & mchrAlpha & " used in calculation (0< " & mchrAlpha & " <=1)", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mAlphaUsed.ToString("0.000"), PrintFont, Brushes.Black, CapPrintLenght, yStart)

        yStart = yStart + lineheight

        e.Graphics.DrawString(" Prying force per bolt         (Q) ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mQ.ToString("0.00"), PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight

        e.Graphics.DrawString(" Total load per bolt         (T+Q) ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString((mQ + mT).ToString("0.00"), PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight

        e.Graphics.DrawString(" Required flange thickness    (treq'd) ", PrintFont, Brushes.Black, CapPrintLeft, yStart)
        e.Graphics.DrawString(mTfRequired.ToString("0.00"), PrintFont, Brushes.Black, CapPrintLenght, yStart)
        yStart = yStart + lineheight

        yStart = yStart + 3 * lineheight

        ' Same comparison as the pass mark on the form: equal thicknesses print as OK.
        If mTfRequired <= mTf Then
            str = "Actual flange Tf (" & mTf & ") >= required (" & mTfRequired.ToString("0.000") & ")     OK"
            e.Graphics.DrawString(str, Printfont_bold, Brushes.Black, C1, yStart)
            yStart = yStart + lineheight
        Else
            str = "Actual flange Tf (" & mTf & ") < required (" & mTfRequired.ToString("0.000") & ")     FAIL"
            e.Graphics.DrawString(str, Printfont_bold, Brushes.Black, C1, yStart)
            yStart = yStart + lineheight
        End If

        ' The figures start at a fixed 800 units from the top, however far the text above reached.
        ' The tee sits at C0 and the angle at C4.
        yFigureStart = 800
        e.Graphics.DrawImage(picTee.Image, CInt(C0), yFigureStart)
        e.Graphics.DrawImage(picAngle.Image, CInt(C4), yFigureStart)

        ' Both fonts are created anew for each page, so they are disposed here.
        PrintFont.Dispose()
        Printfont_bold.Dispose()

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Stores the text of the box with the given index in its input field, then reruns the whole
    ''' calculation, so each keystroke gives fresh results. Index order: 0 Fy, 1 outstand, 2 tf, 3
    ''' b, 4 d, 5 d', 6 T, 7 B, 8 p. Val reads only a leading number, with a period as decimal
    ''' point, and gives 0 otherwise, which DataCheck then rejects.
    ''' </summary>
    Private Sub txtInput_TextChanged(ByVal index As Integer)

        Select Case index
            Case 0 : mFy = Val(txtInput_0.Text)
            Case 1 : mFlangeOutstand = Val(txtInput_1.Text)
            Case 2 : mTf = Val(txtInput_2.Text)
            Case 3 : mBoltOffset = Val(txtInput_3.Text)
            Case 4 : mD = Val(txtInput_4.Text)
            Case 5 : mDhole = Val(txtInput_5.Text)
            Case 6 : mT = Val(txtInput_6.Text)
            Case 7 : mB = Val(txtInput_7.Text)
            Case 8 : mP = Val(txtInput_8.Text)
            ' The handlers below pass only 0 to 8, so this branch is reached only if a box is
            ' wired with another index.
            Case Else : MsgBox("Boltpryfrm, txtInput. Fallthrough")
        End Select

        Call boltPryRecalculateAll()

    End Sub
    ''' <summary>
    ''' Shows a red message on the label, or hides the label when the text is "CLEAR" in any letter
    ''' case. When hidden, the old text stays in place.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        With lbl
            'IF ITS A MESSAGES, DISPLAY IT
            'IF ITS A SIGN TO REMOVE PAST MESSAGES

            If UCase(txt) = "CLEAR" Then
                .Visible = False
            Else
                .Visible = True
                .BackColor = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                .Text = txt
            End If
        End With
    End Sub
    ''' <summary>
    ''' Works like DisplayError but in black on yellow, for warnings that do not stop the
    ''' calculation.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
        With lbl
            'IF ITS A MESSAGES, DISPLAY IT
            'IF ITS A SIGN TO REMOVE PAST MESSAGES

            If UCase(txt) = "CLEAR" Then
                .Visible = False
            Else
                .Visible = True
                .BackColor = System.Drawing.Color.Yellow
                .ForeColor = System.Drawing.Color.Black
                .Text = txt
            End If
        End With
    End Sub
    Private Sub txtInput_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub txtInput_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        PrintOutput(False)
    End Sub
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        PrintOutput(True)
    End Sub

#Region "Controls."

    ''' <summary>
    ''' Closes the form, the same as the Exit menu item.
    ''' </summary>
    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each of the nine boxes has the same four handlers. Focus and key events go to shared
    ''' helpers, and TextChanged passes the box's index to txtInput_TextChanged.
    ''' </summary>
    Private Sub txtInput_0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.GotFocus
        Got_focus_txt(txtInput_0)
    End Sub
    Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.LostFocus
        Lost_focus_txt(txtInput_0)
    End Sub
    Private Sub txtInput_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.TextChanged
        txtInput_TextChanged(0)
    End Sub

    Private Sub txtInput_1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_1.GotFocus
        Got_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_1.LostFocus
        Lost_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_1.TextChanged
        txtInput_TextChanged(1)
    End Sub

    Private Sub txtInput_2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_2.GotFocus
        Got_focus_txt(txtInput_2)
    End Sub
    Private Sub txtInput_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_2.LostFocus
        Lost_focus_txt(txtInput_2)
    End Sub
    Private Sub txtInput_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_2.TextChanged
        txtInput_TextChanged(2)
    End Sub

    Private Sub txtInput_3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_3.GotFocus
        Got_focus_txt(txtInput_3)
    End Sub
    Private Sub txtInput_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_3.LostFocus
        Lost_focus_txt(txtInput_3)
    End Sub
    Private Sub txtInput_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_3.TextChanged
        txtInput_TextChanged(3)
    End Sub

    Private Sub txtInput_4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_4.GotFocus
        Got_focus_txt(txtInput_4)
    End Sub
    Private Sub txtInput_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_4.LostFocus
        Lost_focus_txt(txtInput_4)
    End Sub
    Private Sub txtInput_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_4.TextChanged
        txtInput_TextChanged(4)
    End Sub

    Private Sub txtInput_5_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_5.GotFocus
        Got_focus_txt(txtInput_5)
    End Sub
    Private Sub txtInput_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_5.LostFocus
        Lost_focus_txt(txtInput_5)
    End Sub
    Private Sub txtInput_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_5.TextChanged
        txtInput_TextChanged(5)
    End Sub

    Private Sub txtInput_6_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_6.GotFocus
        Got_focus_txt(txtInput_6)
    End Sub
    Private Sub txtInput_6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_6.LostFocus
        Lost_focus_txt(txtInput_6)
    End Sub
    Private Sub txtInput_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_6.TextChanged
        txtInput_TextChanged(6)
    End Sub

    Private Sub txtInput_7_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_7.GotFocus
        Got_focus_txt(txtInput_7)
    End Sub
    Private Sub txtInput_7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_7.LostFocus
        Lost_focus_txt(txtInput_7)
    End Sub
    Private Sub txtInput_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_7.TextChanged
        txtInput_TextChanged(7)
    End Sub

    Private Sub txtInput_8_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_8.GotFocus
        Got_focus_txt(txtInput_8)
    End Sub
    Private Sub txtInput_8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_8_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_8.LostFocus
        Lost_focus_txt(txtInput_8)
    End Sub
    Private Sub txtInput_8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_8.TextChanged
        txtInput_TextChanged(8)
    End Sub

    ''' <summary>
    ''' Shows a fixed help text naming the design procedure used.
    ''' </summary>
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        Dim s As String
        s = "This program uses the Method 1 (Design) solution procedure of ASIC 9th Ed design manual (p4-90)" & vbCrLf

        MsgBox(s, MsgBoxStyle.Information, "Help")

    End Sub

    ''' <summary>
    ''' Opens a new editor form on each click, showing the log from the last successful
    ''' recalculation. Earlier clicks leave their editors open.
    ''' </summary>
    Private Sub cmdViewCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCalcDetails.Click
        Dim F As New frmMainTextEditor
        With F
            .Show()
            .BringToFront()
            .rtbDoc.Text = mCalcDetails
        End With
    End Sub

#End Region



End Class
