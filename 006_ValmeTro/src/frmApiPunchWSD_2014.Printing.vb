' Renders the results of the tubular joint check, held in the form's fields, in two ways: onto a
' printed page through a PrintPageEventArgs handler, and into a Word document through late-bound
' automation. Both paths first emit a calc-sheet header and stop if it reports a problem. They
' then pick unit labels from mUnits and write member data, Q factors, capacities and the code
' check in a fixed top-to-bottom order; the printed page also shows joint geometry. The fields
' must already hold computed values, since nothing here calculates them apart from summing the
' three interaction ratios. Both paths use the same pass test: mIR1 + mIR2 + mIR3 must be at most
' 1.
Imports System.Math

Partial Friend Class frmApiPunchWSD_2014
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws one page only, because e.HasMorePages is never set, so the whole sheet must fit on a
    ''' single page. Text is placed at absolute coordinates, so a new row needs x advanced by
    ''' Lineheight before it is drawn.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Result As Boolean
        Dim Lineheight As Single
        Dim Units As String
        Dim Momentunits As String, Axialunits As String, Areaunits As String
        Dim Fonty As Font, FontyB As Font, FontyBU As Font
        ' x is the vertical position of the current line, not a horizontal one.
        Dim x As Single
        Dim stra As String
        Dim int1 As Double
        Dim rEX As SizeF

        'print call sheet header
        Result = PrintCalcSheetHeaderNET(mRegisteredUser, e, False)
        ' When the header routine returns False, nothing else is drawn; the exit comes before the
        ' fonts are created, so there is nothing to dispose on that path. Otherwise drawing
        ' resumes at vertical position 180.
        If Result Then
            x = 155 + 25
        Else
            Exit Sub
        End If
        Dim w As Integer, width10 As Integer
        Dim c1 As Single, c2 As Single, c3 As Single, c4 As Single, c5 As Single
        Dim c6 As Single, c7 As Single, c8 As Single, c9 As Single

        'setup the column headers for significant values
        width10 = e.MarginBounds.Width / 10
        ' Columns c1 to c9 split the margin width into tenths, offset from the left margin.
        ' width10 is an Integer, so the quotient is rounded: a 650-wide margin gives 65, which
        ' puts c3 at X + 195.
        w = e.MarginBounds.X

        c1 = w + width10
        c2 = w + 2 * width10
        c3 = w + 3 * width10

        c4 = w + 4 * width10
        c5 = w + 5 * width10
        c6 = w + 6 * width10
        c7 = w + 7 * width10


        c8 = w + 8 * width10
        c9 = w + 9 * width10

        'set up the fonts
        Fonty = New Font("Courier New", 10, FontStyle.Regular)
        FontyB = New Font("Courier New", 10, FontStyle.Bold)
        FontyBU = New Font("Courier New", 10, FontStyle.Underline Or FontStyle.Bold)

        ' Every row advances by the regular font's height on this Graphics; the bold fonts have
        ' the same face and size, so one line height serves all three.
        Lineheight = Fonty.GetHeight(e.Graphics)
        rEX = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' Any value of mUnits other than "US" gets the metric labels.
        If mUnits = "US" Then
            Units = "in"
            Axialunits = "kip"
            Momentunits = "kip-in"
            Areaunits = "ksi"
        Else
            Units = "mm"
            Axialunits = "kN"
            Momentunits = "kNm"
            Areaunits = "MPa"
        End If

        e.Graphics.DrawString("API WSD 22nd Ed 2014 :  7.3 Simple joints", FontyB, Brushes.Black, w, x)
        e.Graphics.DrawString("ver : ", FontyB, Brushes.Black, c7, x)
        e.Graphics.DrawString(mVersion, FontyB, Brushes.Black, c8, x)
        x += 2 * Lineheight
        e.Graphics.DrawString("Member data", FontyB, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Dia", Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString("t", Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString("Fy", Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("Pax", Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString("Mip", Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString("Mop", Fonty, Brushes.Black, c6, x)
        x += Lineheight
        e.Graphics.DrawString(Units, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(Units, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(Areaunits, Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(Axialunits, Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString(Momentunits, Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString(Momentunits, Fonty, Brushes.Black, c6, x)
        x += Lineheight
        e.Graphics.DrawString("Chord", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(mChordD, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(mChordTnom, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(mChordFy, Fonty, Brushes.Black, c3, x)
        ' When A was set by the user, the chord load columns stay blank; the Q factor section
        ' later notes that A was user-set.
        If Not mUserSetA Then
            e.Graphics.DrawString(mChordAx, Fonty, Brushes.Black, c4, x)
            e.Graphics.DrawString(mChordMip, Fonty, Brushes.Black, c5, x)
            e.Graphics.DrawString(mChordMop, Fonty, Brushes.Black, c6, x)
        Else
        End If

        x += Lineheight
        e.Graphics.DrawString("Brace", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(mBraceD, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(mBraceT, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(mBraceFy, Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(mBraceAx, Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString(mBraceMip, Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString(mBraceMop, Fonty, Brushes.Black, c6, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Axial load P : compression is positive.", Fonty, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Allowable stress factor = " & mAllowSF, Fonty, Brushes.Black, w, x)

        x += Lineheight
        ' The chord-can block adds three rows only when a can is used, so in that case every later
        ' row shifts down by three line heights.
        If mHaveChordCan Then

            e.Graphics.DrawString("Chord can used.", Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("Can T = " & mChordTcan, Fonty, Brushes.Black, w, x)
            e.Graphics.DrawString("Effective total distance Lc = " & mChordCanL, Fonty, Brushes.Black, c3, x)
            x += Lineheight
            e.Graphics.DrawString("r + (1-r)[Tn/Tc]^0.5 = " & Format(mCanFactor, "0.00"), Fonty, Brushes.Black, w, x)
            x += Lineheight

        End If

        x += Lineheight
        e.Graphics.DrawString("Joint geometry", FontyB, Brushes.Black, w, x)
        x += Lineheight
        ' mTheta is held in radians and converted for display, so 0.7854 rad × 180 / π prints as
        ' 45.0.
        e.Graphics.DrawString(mchrTheta & "  (deg) = " & Format(mTheta * 180 / mPi, "##0.0"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("gap         = " & Format(mGap, "##0.0"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("joint type   = " & mJointType, Fonty, Brushes.Black, c6, x)

        x += Lineheight
        e.Graphics.DrawString(mchrtau & "   (t/T) = " & Format(mTau, "##0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(mchrBeta & " (d/D) = " & Format(mBeta, "##0.00"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(mchrGamma & " (D/2T) = " & Format(mGamma, "##0.00"), Fonty, Brushes.Black, c6, x)

        x += Lineheight
        ' The three limit warnings share one row at columns w, c3 and c6, so any combination can
        ' appear without overlap; the row is reserved even when none of them fires.
        If mBetaInvalid Then e.Graphics.DrawString("* " & mchrBeta & " is outside limits", Fonty, Brushes.Black, w, x)
        If mGammaInvalid Then e.Graphics.DrawString("* " & mchrGamma & " is outside limits", Fonty, Brushes.Black, c3, x)
        If mThetaInvalid Then e.Graphics.DrawString("* " & mchrTheta & " is outside limits", Fonty, Brushes.Black, c6, x)


        x += Lineheight
        e.Graphics.DrawString("Q factors", FontyB, Brushes.Black, w, x)
        x += Lineheight
        ' Both branches print the same A line; the user-set case only adds a note at column c4.
        If Not mUserSetA Then
            e.Graphics.DrawString("chord stress ratio  A = " & Format(mChord_A, "##0.00"), Fonty, Brushes.Black, w, x)
        Else
            e.Graphics.DrawString("chord stress ratio  A = " & Format(mChord_A, "##0.00"), Fonty, Brushes.Black, w, x)
            e.Graphics.DrawString("(A has been set by user)", Fonty, Brushes.Black, c4, x)

        End If
        x += Lineheight
        e.Graphics.DrawString("Qu(T) = " & Format(mQuT, "##0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("Qu(C) = " & Format(mQuC, "##0.00"), Fonty, Brushes.Black, c3, x)
        x += Lineheight
        e.Graphics.DrawString("Qu(ip) = " & Format(mQuip, "##0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("Qu(op) = " & Format(mQuop, "##0.00"), Fonty, Brushes.Black, c3, x)
        x += Lineheight
        e.Graphics.DrawString("Qf.ax = " & Format(mQfax, "#0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("Qf.mom = " & Format(mQfmom, "#0.00"), Fonty, Brushes.Black, c3, x)

        x += Lineheight
        e.Graphics.DrawString("Q(beta) = " & Format(mQbeta, "##0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("Q(gap)   (K joints only) = " & Format(mQgap, "##0.00"), Fonty, Brushes.Black, c3, x)
        x += 2 * Lineheight
        e.Graphics.DrawString("Joint capacities", FontyB, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Allowable stress factor  = " & Format(mAllowSF, "##0.00"), Fonty, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("P (T)   = " & Format(mPa_T, "##0.0"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(Axialunits, Fonty, Brushes.Black, c3, x)
        x += Lineheight
        e.Graphics.DrawString("P (C)   = " & Format(mPa_C, "##0.0"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(Axialunits, Fonty, Brushes.Black, c3, x)
        x += Lineheight
        e.Graphics.DrawString("M(ip)   = " & Format(mMa_ip, "##0.0"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(Momentunits, Fonty, Brushes.Black, c3, x)

        x += Lineheight
        e.Graphics.DrawString("M(op)   = " & Format(mMa_op, "##0.0"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(Momentunits, Fonty, Brushes.Black, c3, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Code check results", FontyB, Brushes.Black, w, x)
        x += Lineheight
        ' The three ratios are summed unrounded and held as a Double; for example 0.45 + 0.30 +
        ' 0.20 = 0.95.
        int1 = mIR1 + mIR2 + mIR3
        e.Graphics.DrawString("7.3.6 strength check", Fonty, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("(7.6)", Fonty, Brushes.Black, w, x)
        x += Lineheight
        stra = Format(mIR1, "#0.00")
        stra = stra & " + " & Format(mIR2, "#0.00")
        stra = stra & " + " & Format(mIR3, "#0.00") & " = " & Format(int1, "#0.00")

        e.Graphics.DrawString(stra, Fonty, Brushes.Black, w, x)
        x += Lineheight

        x += Lineheight
        ' The verdict compares the unrounded sum with 1, so exactly 1.00 passes, and a total of
        ' 1.004 is printed as 1.00 yet reported as failing.
        If int1 <= 1 Then
            e.Graphics.DrawString(" Joint  O.K ", FontyBU, Brushes.Black, c5, x)
        Else
            e.Graphics.DrawString(" Joint  FAILS", FontyBU, Brushes.Black, c5, x)
        End If

        x += Lineheight
        x += Lineheight
        'print the footer
        e.Graphics.DrawString(Footer1, Fonty, Brushes.Black, w, x) : x += Lineheight
        e.Graphics.DrawString(Footer2, Fonty, Brushes.Black, w, x) : x += Lineheight
        e.Graphics.DrawString(Footer3, Fonty, Brushes.Black, w, x) : x += Lineheight
        Fonty.Dispose()
        FontyB.Dispose()
        FontyBU.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the same report in a new Word document based on toolkit.dot from the application
    ''' folder. Text is typed at Word's selection, so sections appear in the order their calls are
    ''' made; PrintCodeCheckWord types at that same selection.
    ''' </summary>
    Public Sub PrintOutputWord()
        Dim result As Boolean
        Dim strfooter1 As String = ""
        Dim strfooter2 As String = ""
        Dim strfooter3 As String = ""
        Dim Momentunits As String, Axialunits As String, Areaunits As String
        Dim Units As String

        'make sure we have an instance of word
        mobjWord = CreateObject("Word.application", "")
        ' Word is made visible so the document can be watched as it is filled.
        If Not (mobjWord Is Nothing) Then mobjWord.Visible = True
        'add a new document from our template
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")


        'print standard form
        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, result, strfooter2, strfooter1, strfooter3, "")

        'any errors return
        If result Then
            ' A True result from the Word header routine marks an error, the opposite sense to the
            ' print path; the new document is then closed and released, while the Word instance
            ' itself is left open.
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        End If


        'print results
        If mUnits = "US" Then
            ' The unit labels carry leading spaces because each is typed straight after a tab.
            Units = "  in"
            Axialunits = "  kip"
            Momentunits = " kip-in"
            Areaunits = " ksi"
        Else
            Units = "  mm"
            Axialunits = "  kN"
            Momentunits = " kNm"
            Areaunits = " MPa"
        End If

        ' Formatting set on the selection applies to all text typed after it until changed, which
        ' is why bold is switched on and off around each heading.
        Dim objRan As Object = mobjWord.selection
        ' With the tab stops cleared, the vbTab separators fall on Word's default stops.
        objRan.Paragraphs(1).tabstops.clearall()
        objRan.Font.Name = "arial"
        objRan.Font.Size = 10

        objRan.typetext(vbCrLf)
        objRan.typetext("API WSD 22nd Ed 2014 :  7.3 Simple joints" & vbCrLf)

        objRan.typetext(vbCrLf)
        'member data
        PrintDesignLoadsWord()

        'q factors
        PrintQfactorsWord()

        'joint capacities
        objRan.Font.Bold = True
        objRan.typetext("Joint capacities" & vbCrLf)
        objRan.Font.Bold = False
        objRan.typetext("Allowable stress factor   = " & Format(mAllowSF, "##0.00") & vbCrLf)
        objRan.typetext("Pa (T)      = " & Format(mPa_T, "##0.0") & vbTab & Axialunits & vbCrLf)
        objRan.typetext("Pa (C)      = " & Format(mPa_C, "##0.0") & vbTab & Axialunits & vbCrLf)
        objRan.typetext("M(ip)       = " & Format(mMa_ip, "##0.0") & vbTab & Momentunits & vbCrLf)
        objRan.typetext("M(op)       = " & Format(mMa_op, "##0.0") & vbTab & Momentunits & vbCrLf)

        'results
        objRan.typetext(vbCrLf)
        PrintCodeCheckWord()

        objRan.typetext(vbCrLf & vbCrLf)
        ' The footers are typed in the order 2, 1, 3, the same order in which they are passed to
        ' the header routine.
        objRan.typetext(strfooter2 & vbCrLf)
        objRan.typetext(strfooter1 & vbCrLf)
        objRan.typetext(strfooter3)

        objRan = Nothing
    End Sub

    ''' <summary>
    ''' Writes the code-check section at the current Word selection. The three ratios are summed as
    ''' on the printed page but held in a Single, and the same test against 1 decides the verdict.
    ''' </summary>
    Private Sub PrintCodeCheckWord()

        Dim value As Single
        Dim objRan As Object = mobjWord.selection

        objRan.Font.Bold = True
        objRan.typetext("Code check results" & vbCrLf)
        objRan.Font.Bold = False
        objRan.typetext(vbCrLf)
        value = mIR1 + mIR2 + mIR3

        objRan.typetext("7.3.6 strength check" & vbCrLf)
        objRan.typetext("(7.6)" & vbCrLf)
        objRan.typetext(Format(mIR1, "#0.00") & " + " & Format(mIR2, "#0.00") & " + " & Format(mIR3, "#0.00") & " = " & Format(value, "#0.00") & vbCrLf)

        objRan.Font.Bold = True
        ' Underline is turned on only for the pass verdict; bold and underline are both reset
        ' afterwards so that the footers that follow are typed plain.
        If value <= 1 Then
            objRan.typetext(vbTab & vbTab & vbTab & vbTab)
            objRan.Font.underline = True
            objRan.typetext("Joint  O.K ")
        Else
            objRan.typetext(vbTab & vbTab & vbTab & vbTab & " Joint  FAILS")
        End If
        objRan.Font.Bold = False
        objRan.Font.underline = False

        objRan = Nothing
    End Sub

End Class
