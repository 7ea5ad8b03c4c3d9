' Checks a bolted flange for prying action. Ten numeric inputs are typed into text boxes or loaded
' from a ten-line file, parsed into fields, and every change triggers Recalculateall. That method
' validates the inputs, then runs three thickness calculations in a fixed order, because the
' second reuses b' from the first and the third reuses δ, ρ and b' from the first two. Each
' calculation stores a required thickness, divides it by the entered flange thickness to get an
' interaction ratio, colours a label and appends lines to a shared text log. The same fields feed
' the printed calculation sheet, and FileSave writes them in the order FileOpen reads them.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Namespace AISC_360_22
Public Class frmBoltPrying_15Ed

    ''' <summary>
    ''' DataCheck and DisplayError both return at once while this is True, so during that time no
    ''' input is flagged and the error label is left untouched.
    ''' </summary>
    Dim IsInitialising As Boolean

    Dim mFu As Double 'Flange Fu
    Dim mTr As Double 'Required bolt strength Tr (ASD or LRFD)
    Dim mb As Double 'Web to CL of bolt
    Dim mb_Dash As Double '(9-29) 
    Dim mDb As Double 'Bolt diameter db
    Dim mp As Double 'trib length of flange per bolt
    Dim ms As Double 'bolt spacing
    Dim ma As Double 'Distance bolt CL to edge of flange
    Dim md_Dash As Double
    Dim mBc As Double 'Available tension per bolt
    Dim mt As Double 'Flange thickness
    Dim mtnp As Double '(9-17)
    Dim mtmin As Double '(.9-19)
    Dim mtc As Double '(9-26)

    ''' <summary>
    ''' Set by the two radio buttons. Only "LRFD" and "ASD" match the Select Case blocks, so any
    ''' other value would leave the previous thicknesses and equation labels in place.
    ''' </summary>
    Dim mDesignMethod As String = "LRFD"

    ''' <summary>
    ''' Resistance and safety factors. They are declared As Object, so with Option Strict Off the
    ''' arithmetic using them is resolved at run time. LRFD formulas divide by mPhi and ASD formulas
    ''' multiply by mOmega.
    ''' </summary>
    Dim mPhi As Object = 0.9
    Dim mOmega As Object = 1.67

    ''' <summary>
    ''' Equation labels such as "(9-17a)". They are set alongside each thickness so the log and
    ''' printout show which design-method branch produced it.
    ''' </summary>
    Dim mEq17 As String
    Dim mEq19 As String
    Dim mEq26 As String

    'Results. Interaction ratios
    Dim mIR17 As Double '9-17
    ''' <summary>
    ''' Each ratio is a required thickness divided by the entered t. A value of 1 or less is shown
    ''' green and printed as OK; anything above 1 is red and FAIL.
    ''' </summary>
    Dim mIR19 As Double '9-19
    Dim mIR26 As Double '9-26

    'Values derived in 9-19
    Dim mDelta As Double '(9-20)
    Dim mAlpha_dash As Double
    Dim ma_dash As Double '(9-23)

    Dim mBeta As Double '(9-21)
    Dim mrho As Double
    Dim mqr As Double '(9-24) 'not used

    ''' <summary>
    ''' Rebuilt from scratch each time the inputs pass DataCheck. If they fail, the log from the
    ''' last valid run is kept and is what the view button shows.
    ''' </summary>
    Dim mCalcDetails As String

    ''' <summary>
    ''' Greek letters used only as labels in the log and on the printed sheet.
    ''' </summary>
    Dim mchrRho As String = "ρ"
    Dim mchrAlpha As String = "α"
    Dim mchrDelta As String = "δ"
    Dim mchrBeta As String = "β"

    ''' <summary>
    ''' Appends one line and a newline to the log. Calls accumulate, so the order of calls is the
    ''' order of lines in the log.
    ''' </summary>
    Private Sub AddCalcDetails(txt As String)
        mCalcDetails += (txt & vbNewLine)
    End Sub

    ''' <summary>
    ''' Central recalculation, called after every input edit and every design-method change. Invalid
    ''' input stops it before any field or label is updated.
    ''' </summary>
    Private Sub Recalculateall()
        ' Starts False on each call and is only ever set to True by DataCheck, so a fresh local is
        ' needed each time.
        Dim DataError As Boolean

        DataCheck(DataError)

        If DataError = False Then

            mCalcDetails = "Input data"
            AddCalcDetails("")
            AddCalcDetails("Design method = " & mDesignMethod)
            AddCalcDetails("Fu = " & mFu & "   Tr (Ta or Tu) = " & mTr)
            AddCalcDetails("bolt dia. d = " & mDb)
            AddCalcDetails("trib length  p " & mp & "    spacing  s = " & ms)
            AddCalcDetails("a " & ma & "    d' = " & md_Dash)
            AddCalcDetails("Bc " & mBc & "    initial t = " & mt)

            AddCalcDetails("")
            AddCalcDetails("Derived values")

            ' Order matters: Get_tmin9_19 reads mb_Dash set here, and Get_tc9_26 reads mb_Dash,
            ' mDelta and mrho set by the first two.
            Get_tnp9_17()
            Get_tmin9_19()
            Get_tc9_26()

            ' A ratio of exactly 1 counts as a pass, the same threshold the printout uses for
            ' OK/FAIL.
            If mIR17 <= 1 Then
                lblPassFail17.BackColor = Color.Green
            Else
                lblPassFail17.BackColor = Color.Red
            End If

            If mIR19 <= 1 Then
                lblPassFail19.BackColor = Color.Green
            Else
                lblPassFail19.BackColor = Color.Red
            End If

            If mIR26 <= 1 Then
                lblPassFail26.BackColor = Color.Green
            Else
                lblPassFail26.BackColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Computes b' = b − db/2, then the thickness that removes prying: √(4·Tr·b'/(φ·p·Fu)) for LRFD
    ''' or √(Ω·4·Tr·b'/(p·Fu)) for ASD. Example LRFD: Tr=10, b=2, db=0.75 give b'=1.625; with p=3,
    ''' Fu=65, the ratio is 65/175.5=0.370, so tnp=0.61, and with t=0.5 the ratio is 1.22, shown
    ''' red.
    ''' </summary>
    Private Sub Get_tnp9_17()

        ' mb_Dash is kept in a field because the two later calculations also need it, so this
        ' method must run before them.
        mb_Dash = mb - mDb / 2

        Select Case mDesignMethod

            Case "LRFD"
                mtnp = Math.Sqrt(4 * mTr * mb_Dash / (mPhi * mp * mFu))
                mEq17 = "(9-17a)"
            Case "ASD"
                mtnp = Math.Sqrt(mOmega * 4 * mTr * mb_Dash / (mp * mFu))
                mEq17 = "(9-17b)"
        End Select

        AddCalcDetails("Calculating tnp, the required thickness to eliminate prying action.")
        AddCalcDetails("b'  = " & mb_Dash)
        AddCalcDetails("tnp = " & mtnp.ToString("0.00") & "   " & mEq17)
        AddCalcDetails("")

        mIR17 = mtnp / mt
        lblTnp9_17ab.Text = mtnp.ToString("0.00")

    End Sub

    ''' <summary>
    ''' Derives a', ρ, δ, β and α', then the minimum thickness, which is tnp reduced by dividing
    ''' inside the root by (1 + δ·α'). Needs mb_Dash from Get_tnp9_17 and leaves mDelta and mrho for
    ''' Get_tc9_26.
    ''' </summary>
    Private Sub Get_tmin9_19()

        Dim test As Double

        Dim ma_1 As Double
        Dim ma_2 As Double

        ' a' is the smaller of a + db/2 and 1.25·b + db/2 (the second uses b, not b'). Example:
        ' a=1.5, b=2, db=0.75 give 1.875 and 2.875, so a'=1.875 and ρ = 1.625/1.875 = 0.867.
        ma_1 = ma + mDb / 2
        ma_2 = 1.25 * mb + mDb / 2

        ma_dash = Math.Min(ma_1, ma_2)

        mrho = mb_Dash / ma_dash
        ' δ = 1 − d'/p. Example: d'=0.8125, p=3 give δ=0.729.
        mDelta = 1 - md_Dash / mp

        ' β = (Bc/Tr − 1)/ρ. It is zero when Bc equals Tr and negative when Bc is below Tr.
        ' Example: Bc=15, Tr=10, ρ=0.867 give β=0.577.
        mBeta = 1 / mrho * (mBc / mTr - 1)

        ' At β ≥ 1, α' is set to 1 directly, which also avoids dividing by (1 − β) when β is
        ' exactly 1. Below that, α' = β/((1 − β)·δ), capped at 1 from above only. Example:
        ' β=0.577, δ=0.729 give test=1.87, so α'=1.
        If mBeta >= 1 Then
            mAlpha_dash = 1
        Else
            test = 1 / mDelta * (mBeta / (1 - mBeta))
            mAlpha_dash = Math.Min(1, test)
        End If

        Select Case mDesignMethod

            Case "LRFD"
                ' Example LRFD with the numbers above: 65/(175.5·(1 + 0.729·1)) = 0.214, so
                ' tmin=0.46, and with t=0.5 the ratio is 0.93, shown green.
                mtmin = Math.Sqrt(4 * mTr * mb_Dash / (mPhi * mp * mFu * (1 + mDelta * mAlpha_dash)))
                mEq19 = "(9-19a)"
            Case "ASD"
                mtmin = Math.Sqrt(mOmega * 4 * mTr * mb_Dash / (mp * mFu * (1 + mDelta * mAlpha_dash)))
                mEq19 = "(9-19b)"
        End Select

        mIR19 = mtmin / mt


        AddCalcDetails("Calculating tmin,  the required thickness to ensure an acceptable ")
        AddCalcDetails("fitting strength, stiffness and bolt strength.")

        AddCalcDetails(mchrDelta & " (9-20) = " & mDelta.ToString("0.00"))
        AddCalcDetails(mchrBeta & " (9-21) = " & mBeta.ToString("0.00"))
        AddCalcDetails(mchrRho & " (9-22) = " & mrho.ToString("0.00"))
        ' test keeps its default of 0 when β ≥ 1, because it is only assigned in the Else branch.
        AddCalcDetails(mchrAlpha & "' = " & mAlpha_dash.ToString("0.00") & "  " & mchrBeta & "  test = " & test.ToString("0.00"))
        AddCalcDetails("a' (9-23) = " & ma_dash.ToString("0.00") & "  = min( " & ma_1.ToString("0.00") & " , " & ma_2.ToString("0.00") & ")")

        AddCalcDetails("tmin = " & mtmin.ToString("0.00") & "   " & mEq19)
        AddCalcDetails("")

        lblTmin9_19ab.Text = mtmin.ToString("0.00")

    End Sub

    ''' <summary>
    ''' Same form as tnp but with Bc in place of Tr, giving the thickness that develops the full
    ''' bolt strength without prying. Example LRFD: 4·15·1.625/175.5 = 0.556, so tc=0.75, and with
    ''' t=0.5 the ratio is 1.49.
    ''' </summary>
    Private Sub Get_tc9_26()

        Dim Eq26 As String = ""
        Dim mAlpha25 As Double '(9-25)
        Dim mqr As Double '(9-24)

        Select Case mDesignMethod

            Case "LRFD"
                mtc = Math.Sqrt(4 * mBc * mb_Dash / (mPhi * mp * mFu))
                mEq26 = "(9-26a)"
            Case "ASD"
                mtc = Math.Sqrt(mOmega * 4 * mBc * mb_Dash / (mp * mFu))
                mEq26 = "(9-26b)"
        End Select

        mIR26 = mtc / mt
        lblTmin9_26ab.Text = mtc.ToString("0.00")

        ' α (9-25) and qr are written to the log only and do not affect any pass/fail result. They
        ' use δ and ρ left by Get_tmin9_19. Example: Tr/Bc=0.667 and (tc/t)²=2.22 give α=0.66;
        ' then qr = 15·0.729·0.66·0.867·(t/tc)²=0.45 gives 2.82.
        mAlpha25 = 1 / mDelta * (mTr / mBc * (mtc / mt) ^ 2 - 1)
        mqr = mBc * mDelta * mAlpha25 * mrho * (mt / mtc) ^ 2

        AddCalcDetails("Calculating tc,  the required thickness to develop the available strength of the bolt Bc With no prying action.")
        AddCalcDetails("tc = " & mtc.ToString("0.00") & "   " & mEq26)
        AddCalcDetails("")
        AddCalcDetails("For information:")
        AddCalcDetails(mchrAlpha & " (9-25) = " & mAlpha25.ToString("0.00"))
        AddCalcDetails("qr    (9-24) = " & mqr.ToString("0.00"))
    End Sub

    ''' <summary>
    ''' Hides the error label first, then runs every check even after one fails. Each failing check
    ''' overwrites the label text, so only the last failing message stays visible. DataError is only
    ''' ever set to True here, never cleared.
    ''' </summary>
    Private Sub DataCheck(ByRef DataError As Boolean)
        If IsInitialising Then Return
        Me.DisplayError(lblError, "CLEAR")

        If mFu <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "Fu <= 0")
        End If

        If mTr <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "Tr <= 0")
        End If

        If mb <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "b <= 0")
        End If

        If mDb <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "db <= 0")
        End If

        If mp <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "p <= 0")
        End If

        ' Rejects a tributary length larger than the spacing. With s at zero or below, this check
        ' and the next both fire, and the s message is the one left showing.
        If mp > ms Then
            DataError = True
            Me.DisplayError(lblError, "p > s ")
        End If

        If ms <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "s <= 0")
        End If

        If ma <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "a <= 0")
        End If

        If md_Dash <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "d' <= 0")
        End If

        If mBc <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "Bc <= 0")
        End If

        If mt <= 0 Then
            DataError = True
            Me.DisplayError(lblError, "t <= 0")
        End If

    End Sub

    ''' <summary>
    ''' Asks for a printer first. Cancel returns without printing; otherwise the page is either
    ''' printed directly or shown in a maximised preview.
    ''' </summary>
    Private Sub PrintOutput(IsPrintPreview As Boolean)
        Dim PrintDoc As PrintDocument = New PrintDocument

        ' StandardPrintController prints without showing the page-progress dialog.
        PrintDoc.PrintController = New StandardPrintController

        If DlgPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDoc.PrinterSettings.PrinterName = DlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch. OriginAtMargins moves the drawing origin to
            ' the margin corner.
            PrintDoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            PrintDoc.OriginAtMargins = True

        Else
            PrintDoc = Nothing
            Exit Sub
        End If

        'Set Event.
        AddHandler PrintDoc.PrintPage, AddressOf Print_Output

        If IsPrintPreview Then
            DlgPrintPreview.Document = PrintDoc
            DlgPrintPreview.UseAntiAlias = True
            DlgPrintPreview.WindowState = FormWindowState.Maximized

            DlgPrintPreview.ShowDialog()
        Else
            PrintDoc.Print()
        End If
        'Clear Event
        RemoveHandler PrintDoc.PrintPage, AddressOf Print_Output

    End Sub
    ''' <summary>
    ''' Draws one page from the fields left by the last recalculation. Nothing is recalculated here,
    ''' so a page printed after rejected input shows the last valid results.
    ''' </summary>
    Sub Print_Output(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ThisLine As Single
        ' If the shared header routine returns False, nothing else is drawn. Otherwise the body
        ' starts at a fixed offset below the header.
        If PrintCalcSheetHeaderNET(frmMain.RegisteredUser, e, False) Then
            ThisLine = 150
        Else
            Exit Sub
        End If

        'positions
        Dim A As Integer
        Dim XLeft As Integer = e.MarginBounds.X
        Dim XRight As Integer = e.MarginBounds.Right
        Dim Width As Double = e.MarginBounds.Width
        ' A is one tenth of the margin width. Assigning it to an Integer rounds it, and XL to XL9
        ' are ten equal columns. Example: a width of 750 gives A=75, so XL4 is 300 to the right of
        ' the margin.
        A = Width / 10
        XLeft = e.MarginBounds.X

        Dim XL As Single = XLeft
        Dim XL1 As Single = XLeft + A
        Dim XL2 As Single = XLeft + 2 * A
        Dim XL3 As Single = XLeft + 3 * A
        Dim XL4 As Single = XLeft + 4 * A
        Dim XL5 As Single = XLeft + 5 * A
        Dim XL6 As Single = XLeft + 6 * A
        Dim XL7 As Single = XLeft + 7 * A
        Dim XL8 As Single = XLeft + 8 * A
        Dim XL9 As Single = XLeft + 9 * A


        'font
        Dim MyFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim MyFontBold As New Font("Courier New", 10, FontStyle.Bold)
        Try


        Dim FontHeight As Single = MyFont.GetHeight(e.Graphics)


        Dim Loc As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Cursor.Current = Cursors.WaitCursor

        'Print current data

        e.Graphics.DrawString("Bolt prying forces to AISC 360-10. Manual 15th Ed", MyFontBold, Brushes.Black, XL, ThisLine)
        ThisLine += 3 * FontHeight

        Dim X2 As Integer
        ' Input values are drawn in the XL4 column, beside labels padded in a fixed-width font
        ' starting at XL.
        X2 = XL4

        'Input data
        e.Graphics.DrawString("Input data. ", MyFontBold, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString("In consistent units( kip, in or N, mm etc.)", MyFont, Brushes.Black, XL, ThisLine)

        ThisLine += 2 * FontHeight

        'Data
        e.Graphics.DrawString(" Design method is " & mDesignMethod, MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += 2 * FontHeight

        e.Graphics.DrawString(" Flange  UTS              (Fu)    ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & mFu, MyFont, Brushes.Black, X2, ThisLine) 'Flange Fu
        ThisLine += FontHeight

        e.Graphics.DrawString(" Required bolt tension    (Tr)   ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & mTr, MyFont, Brushes.Black, X2, ThisLine) 'Required bolt strength Tr (ASD or LRFD)
        ThisLine += FontHeight

        e.Graphics.DrawString(" Web to CL bolt           (b)   ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & mb, MyFont, Brushes.Black, X2, ThisLine) 'Web to CL of bolt
        ThisLine += FontHeight


        e.Graphics.DrawString(" Diameter of bolt         (d)   ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & mDb, MyFont, Brushes.Black, X2, ThisLine) 'Bolt diameter db
        ThisLine += FontHeight

        e.Graphics.DrawString(" Tributary length of flange", MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight

        e.Graphics.DrawString(" per bolt                 (p)   ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & mp, MyFont, Brushes.Black, X2, ThisLine) 'trib length of flange per bolt
        ThisLine += FontHeight


        e.Graphics.DrawString(" Bolt spacing             (s)", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & ms, MyFont, Brushes.Black, X2, ThisLine) 'bolt spacing
        ThisLine += FontHeight

        e.Graphics.DrawString(" Bolt CL to edge flange   (a)   ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & ma, MyFont, Brushes.Black, X2, ThisLine) 'Distance bolt CL to edge of flange
        ThisLine += FontHeight

        e.Graphics.DrawString(" Diameter of bolt hole    (d')   ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & md_Dash, MyFont, Brushes.Black, X2, ThisLine)
        ThisLine += FontHeight

        e.Graphics.DrawString(" Available bolt tension   (Bc)   ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & mBc, MyFont, Brushes.Black, X2, ThisLine) 'Available tension per bolt
        ThisLine += FontHeight

        e.Graphics.DrawString(" Flange thickness         (t)  ", MyFont, Brushes.Black, XL, ThisLine)
        e.Graphics.DrawString("" & mt, MyFont, Brushes.Black, X2, ThisLine) 'Flange thickness
        ThisLine += FontHeight

        ThisLine += FontHeight

        'Output
        e.Graphics.DrawString("Results", MyFontBold, Brushes.Black, XL, ThisLine)

        ThisLine += FontHeight

        e.Graphics.DrawString("Calculating tnp, required thickness to eliminate prying action.", MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight

        e.Graphics.DrawString("b'  = " & mb_Dash.ToString("0.00"), MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight


        e.Graphics.DrawString("tnp = " & mtnp.ToString("0.00") & "   " & mEq17, MyFont, Brushes.Black, XL, ThisLine)
        ' The ratio is drawn on the same line as the thickness, in the XL3 column, using the same
        ' ≤ 1 threshold as the on-screen colouring.
        If mIR17 <= 1 Then
            e.Graphics.DrawString("IR = " & mIR17.ToString("0.00") & "  OK", MyFontBold, Brushes.Black, XL3, ThisLine)
            ThisLine += FontHeight
        Else
            e.Graphics.DrawString("IR = " & mIR17.ToString("0.00") & "  FAIL", MyFontBold, Brushes.Black, XL3, ThisLine)
            ThisLine += FontHeight
        End If
        ThisLine += FontHeight


        e.Graphics.DrawString("Calculating tmin, required thickness to ensure an acceptable ", MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString("fitting strength, stiffness and bolt strength.", MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight

        e.Graphics.DrawString(mchrDelta & " (9-20) = " & mDelta.ToString("0.00"), MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString(mchrBeta & " (9-21) = " & mBeta.ToString("0.00"), MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString(mchrRho & " (9-22) = " & mrho.ToString("0.00"), MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString(mchrAlpha & "' = " & mAlpha_dash.ToString("0.00"), MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString("a' (9-23) = " & ma_dash.ToString("0.00"), MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight

        e.Graphics.DrawString("tmin = " & mtmin.ToString("0.00") & "   " & mEq19, MyFont, Brushes.Black, XL, ThisLine)
        If mIR19 <= 1 Then
            e.Graphics.DrawString("IR = " & mIR19.ToString("0.00") & "  OK", MyFontBold, Brushes.Black, XL3, ThisLine)
            ThisLine += FontHeight
        Else
            e.Graphics.DrawString("IR = " & mIR19.ToString("0.00") & "  FAIL", MyFontBold, Brushes.Black, XL3, ThisLine)
            ThisLine += FontHeight
        End If
        ThisLine += FontHeight


        e.Graphics.DrawString("Calculating tc, required thickness to develop the available strength", MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString("of the bolt Bc with no prying action.", MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight

        e.Graphics.DrawString("tc = " & mtc.ToString("0.00") & "   " & mEq26, MyFont, Brushes.Black, XL, ThisLine)
        If mIR26 <= 1 Then
            e.Graphics.DrawString("IR = " & mIR26.ToString("0.00") & "  OK", MyFontBold, Brushes.Black, XL3, ThisLine)
            ThisLine += FontHeight
        Else
            e.Graphics.DrawString("IR = " & mIR26.ToString("0.00") & "  FAIL", MyFontBold, Brushes.Black, XL3, ThisLine)
            ThisLine += FontHeight
        End If
        ThisLine += FontHeight

        ' The picture box image is scaled into a fixed rectangle at a fixed height, regardless of
        ' how far the text has reached.
        Dim imgTop As Integer = 760
        Dim imgLeft As Integer = XL2
        Dim imgWidth As Integer = 400
        Dim imgHeight As Integer = 320
        Dim rect As Rectangle
        rect = New Rectangle(imgLeft, imgTop, imgWidth, imgHeight)

        e.Graphics.DrawImage(Me.PictureBox1.Image, rect)

        'print a footer
        ThisLine = e.MarginBounds.Bottom - 4 * FontHeight

        e.Graphics.DrawString(Footer1, MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString(Footer2, MyFont, Brushes.Black, XL, ThisLine)
        ThisLine += FontHeight
        e.Graphics.DrawString(Footer3, MyFont, Brushes.Black, XL, ThisLine)

        Finally
            MyFont.Dispose()
            MyFontBold.Dispose()
        End Try

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Val reads the leading numeric characters and returns 0 when the text does not start with a
    ''' number. Blank or non-numeric boxes therefore become 0 and are rejected by DataCheck. Val
    ''' always takes '.' as the decimal separator.
    ''' </summary>
    Private Sub txtInput_TextChanged(index As Integer)

        Select Case index
            Case 0
                mFu = Val(txtInput_0.Text)

            Case 1
                mTr = Val(txtInput_1.Text)

            Case 2
                mb = Val(txtInput_2.Text)

            Case 3
                mDb = Val(txtInput_3.Text)

            Case 4
                mp = Val(txtInput_4.Text)

            Case 5
                ms = Val(txtInput_5.Text)

            Case 6
                ma = Val(txtInput_6.Text)

            Case 7
                md_Dash = Val(txtInput_7.Text)

            Case 8
                mBc = Val(txtInput_8.Text)

            Case 9
                mt = Val(txtInput_9.Text)
            Case Else
                MsgBox("Boltpryfrm, txtInput. Fallthrough")

        End Select

        ' Every keystroke in any input box leads to a full validation and recalculation.
        Recalculateall()
    End Sub

    ''' <summary>
    ''' Opens a file picked from the recent-files menu and moves it into the list again.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        FileOpen(file_name)
        m_MruList.Add(file_name)
    End Sub
    Private WithEvents m_MruList As cMruList
    ''' <summary>
    ''' Any file type can be chosen. FileOpen adds the file to the recent list only if all ten
    ''' values load.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"

            If (.ShowDialog() = DialogResult.OK) Then
                FileOpen(.FileName)
            End If
        End With
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        With dlgSave
            .Title = "Save code check data"

            If (.ShowDialog() = DialogResult.OK) Then
                'Save new data file
                FileSave(.FileName)
                m_MruList.Add(.FileName)

            End If
        End With
    End Sub
    ''' <summary>
    ''' Reads ten lines in the order FileSave writes them. Each Text assignment raises TextChanged
    ''' and a recalculation, so the error label may flag missing values until the last line is
    ''' loaded. Converting through CDbl and back with the invariant culture gives text with a '.'
    ''' that Val can read.
    ''' </summary>
    Private Sub FileOpen(ByVal fname As String)
        Dim msg As String

        Try
        Using sr As IO.StreamReader = New IO.StreamReader(fname)
            txtInput_0.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'Flange Fu
            txtInput_1.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'Required bolt strength Tr (ASD or LRFD)
            txtInput_2.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'Web to CL of bolt
            txtInput_3.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'Bolt diameter db
            txtInput_4.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'trib length of flange per bolt
            txtInput_5.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'bolt spacing
            txtInput_6.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'Distance bolt CL to edge of flange
            txtInput_7.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'Diameter of bolt hole
            txtInput_8.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'Available tension per bolt
            txtInput_9.Text = CDbl(sr.ReadLine.Trim).ToString(Globalization.CultureInfo.InvariantCulture) 'Flange thickness

        End Using
        Catch ex As Exception
            msg = "Could not read data file " & fname & vbNewLine & ex.Message
            MsgBox(msg, MsgBoxStyle.Exclamation, "Open")
            Exit Sub
        End Try

        m_MruList.Add(fname)

    End Sub
    ''' <summary>
    ''' Writes the ten current field values one per line, in the order FileOpen reads them back.
    ''' Changing the order in one method requires the same change in the other.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)
        Dim msg As String = ""

        Using sw As IO.StreamWriter = New IO.StreamWriter(fname)
            sw.WriteLine(mFu) 'Flange Fu
            sw.WriteLine(mTr) 'Required bolt strength Tr (ASD or LRFD)
            sw.WriteLine(mb) 'Web to CL of bolt
            sw.WriteLine(mDb) 'Bolt diameter db
            sw.WriteLine(mp) 'trib length of flange per bolt
            sw.WriteLine(ms) 'bolt spacing
            sw.WriteLine(ma) 'Distance bolt CL to edge of flange
            sw.WriteLine(md_Dash)  'Diameter of bolt hole
            sw.WriteLine(mBc) 'Available tension per bolt
            sw.WriteLine(mt) 'flange thickness

        End Using

        m_MruList.Add(fname)
    End Sub

    ''' <summary>
    ''' "CLEAR", in any letter case, hides the label. Any other text is shown on a red background.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        If IsInitialising Then Return

        With lbl
            If UCase(txt) = "CLEAR" Then
                .Visible = False
            Else
                .Visible = True
                .BackColor = Color.Red
                .ForeColor = Color.Black
                .Text = txt
            End If
        End With

    End Sub
    ''' <summary>
    ''' Same as DisplayError but with a yellow background, and it is not suppressed while
    ''' IsInitialising is set.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)

        With lbl
            If UCase(txt) = "CLEAR" Then
                .Visible = False
            Else
                .Visible = True
                .BackColor = Color.Yellow
                .ForeColor = Color.Black
                .Text = txt
            End If
        End With

    End Sub
    ''' <summary>
    ''' Switching method raises CheckedChanged on both buttons, so the calculation runs twice. The
    ''' button being cleared leaves mDesignMethod unchanged.
    ''' </summary>
    Private Sub optDesign_LRFD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDesign_LRFD.CheckedChanged

        If optDesign_LRFD.Checked Then mDesignMethod = "LRFD"

        Recalculateall()

    End Sub
    Private Sub optDesign_ASD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDesign_ASD.CheckedChanged

        If optDesign_ASD.Checked Then mDesignMethod = "ASD"

        Recalculateall()

    End Sub

    Private Sub txtInput_0_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.GotFocus
        Got_focus_txt(txtInput_0)
    End Sub

    Private Sub txtInput_0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_0_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.LostFocus
        Lost_focus_txt(txtInput_0)
    End Sub

    Private Sub txtInput_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.TextChanged
        Me.txtInput_TextChanged(0)
    End Sub
    Private Sub txtInput_1_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.GotFocus
        Got_focus_txt(txtInput_1)
    End Sub

    Private Sub txtInput_1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.LostFocus
        Lost_focus_txt(txtInput_1)
    End Sub

    Private Sub txtInput_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.TextChanged
        Me.txtInput_TextChanged(1)
    End Sub
    Private Sub txtInput_2_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.GotFocus
        Got_focus_txt(txtInput_2)
    End Sub

    Private Sub txtInput_2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_2_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.LostFocus
        Lost_focus_txt(txtInput_2)
    End Sub

    Private Sub txtInput_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.TextChanged
        Me.txtInput_TextChanged(2)
    End Sub
    Private Sub txtInput_3_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.GotFocus
        Got_focus_txt(txtInput_3)
    End Sub

    Private Sub txtInput_3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_3_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.LostFocus
        Lost_focus_txt(txtInput_3)
    End Sub

    Private Sub txtInput_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.TextChanged
        Me.txtInput_TextChanged(3)
    End Sub
    Private Sub txtInput_4_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.GotFocus
        Got_focus_txt(txtInput_4)
    End Sub

    Private Sub txtInput_4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_4_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.LostFocus
        Lost_focus_txt(txtInput_4)
    End Sub

    Private Sub txtInput_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.TextChanged
        Me.txtInput_TextChanged(4)
    End Sub
    Private Sub txtInput_5_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.GotFocus
        Got_focus_txt(txtInput_5)
    End Sub

    Private Sub txtInput_5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_5_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.LostFocus
        Lost_focus_txt(txtInput_5)
    End Sub

    Private Sub txtInput_5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.TextChanged
        Me.txtInput_TextChanged(5)
    End Sub
    Private Sub txtInput_6_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.GotFocus
        Got_focus_txt(txtInput_6)
    End Sub

    Private Sub txtInput_6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_6_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.LostFocus
        Lost_focus_txt(txtInput_6)
    End Sub

    Private Sub txtInput_6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.TextChanged
        Me.txtInput_TextChanged(6)
    End Sub
    Private Sub txtInput_7_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.GotFocus
        Got_focus_txt(txtInput_7)
    End Sub

    Private Sub txtInput_7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_7_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.LostFocus
        Lost_focus_txt(txtInput_7)
    End Sub

    Private Sub txtInput_7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.TextChanged
        Me.txtInput_TextChanged(7)
    End Sub
    Private Sub txtInput_8_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.GotFocus
        Got_focus_txt(txtInput_8)
    End Sub

    Private Sub txtInput_8_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_8_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.LostFocus
        Lost_focus_txt(txtInput_8)
    End Sub

    Private Sub txtInput_8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.TextChanged
        Me.txtInput_TextChanged(8)
    End Sub
    Private Sub txtInput_9_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_9_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_9.LostFocus
        Lost_focus_txt(txtInput_9)
    End Sub

    Private Sub txtInput_9_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_9.TextChanged
        Me.txtInput_TextChanged(9)
    End Sub

    ''' <summary>
    ''' Opens a new editor window on each click, filled with a copy of the log as it stands. Later
    ''' recalculations do not update windows already open.
    ''' </summary>
    Private Sub cmdViewCalcDetails_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdViewCalcDetails.Click
        Dim Form As New frmMainTextEditor
        With Form
            .Show()
            .BringToFront()
            .rtbDoc.Text = mCalcDetails
        End With


    End Sub

    ''' <summary>
    ''' The recent-files list is created here. Open, save and recent-file handlers all call
    ''' m_MruList.Add and depend on this having run.
    ''' </summary>
    Private Sub frmBoltPrying_15Ed_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'most recent files list
        m_MruList = New cMruList("AISC_prying", "frmMainMRU", mnuFileM, 5)
    End Sub

    'Print input values and results
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        PrintOutput(False)
    End Sub
    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)
    End Sub
    Private Sub mnufileExit_Click(eventSender As Object, eventArgs As EventArgs) Handles mnufileExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows a short fixed description of the three thickness checks.
    ''' </summary>
    Private Sub mnuHelp_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuHelp.Click
        Dim msg As String

        msg = "This program uses ASC manual Section 9 to determine flange tnp (9-17), tmin (9-19) and tc (9-26). " & vbNewLine
        msg = msg & "These are then compared to the fitting flange (t)."
        MsgBox(msg, MsgBoxStyle.Information, "Help")
    End Sub


End Class
End Namespace
