' Prints the tubular joint strength calculation sheet in two forms: Print_Output draws the whole
' report with GDI+ on the page it is given by a PrintPage event, and PrintOutputWord types a
' similar report into a new Word document through late-bound automation. Both only read the form's
' stored results (geometry, Q factors, resistance factors, capacities and utilisation ratios), so
' the calculation must have filled those fields before either is called. Each starts with a shared
' header routine and gives up if that fails. Sections then follow in a fixed order: data,
' geometry, Q factors, capacities, code check and footer.
Imports BS_EN_19902_2007.General1
Imports System.Drawing.Printing

Partial Public Class frmJointPunch1
   Inherits System.Windows.Forms.Form

   '********************************************
   'Class variables
   '
   '
   '
   '
   '
   '
   '
   '
   '
   '
   '
   'ISO
   '
   '
   '********************************************
   'Class constants
   Private Const mPi = 3.141592653589793
   '********************************************

   '******************************************************************************
   Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

      Dim i1 As Integer
      Dim i2 As Integer
      Dim i3 As Integer
      Dim i4 As Integer
      Dim i5 As Integer
      Dim i6 As Integer
      Dim i7 As Integer
      Dim i8 As Integer
      Dim i9 As Integer
      Dim yPosn As Single

      Dim drFont As Font
      Dim drFontBold As Font
      Dim drFontBU As Font
      Dim drBrush As Brush

      Dim charFit As Integer
      Dim charFitWidth As Integer
      Dim LinesFilled As Integer
      Dim PrintingStatus As Integer
      Dim NumberOfLinesPerPage As Integer
      Dim rectPrintingArea As SizeF
      Dim Font_Height As Single
      Dim leftmargin As Integer
      Dim topmargin As Integer
      Dim intFileNo As Integer
      Dim PathAndFile As String
      Dim LineOfFile As String
      Const ForReading = 1

      ' The header routine returns True when it has drawn the calculation sheet heading. The body
      ' then starts at y = 180 in page units, below that heading. On False the method exits before
      ' any font is created, so nothing remains to dispose.
      If PrintCalcSheetHeaderNET(frmMain.RegisteredUser, e, False) = True Then
         yPosn = 180
      Else
         Exit Sub
      End If

      '15 chars per inch for courier 10
      Const CharHeight = 10
      Const MonoSpacedFactor = 0.6

      Const ColWidth As Double = 0.1
      ' The margin width is split into ten equal columns, and i1..i9 are their left edges measured
      ' from the left margin. For example, a width of 650 and an X of 100 give ColChars 65, so i1
      ' = 165, i3 = 295, i5 = 425 and i6 = 490. The division is floating point, and the result is
      ' rounded when it is stored in an Integer.
      Dim ColChars As Integer = e.MarginBounds.Width / 10
      Dim Col1 As Integer = e.MarginBounds.X
      i1 = CInt(Col1 + ColChars)
      i2 = CInt(Col1 + 2 * ColChars)
      i3 = CInt(Col1 + 3 * ColChars)
      i4 = CInt(Col1 + 4 * ColChars)
      i5 = CInt(Col1 + 5 * ColChars)
      i6 = CInt(Col1 + 6 * ColChars)
      i7 = CInt(Col1 + 7 * ColChars)
      i8 = CInt(Col1 + 8 * ColChars)
      i9 = CInt(Col1 + 9 * ColChars)

      ' Courier New is monospaced, so the space-padded labels below line up from row to row. All
      ' three fonts are created on every call and disposed at the end of the method.
      drFont = New Font("Courier New", 10, FontStyle.Regular)
      drFontBold = New Font("Courier New", 10, FontStyle.Bold)
      drFontBU = New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)

      ' Every vertical step below is a whole multiple of this height. One step gives the next
      ' line, and two steps leave a blank line between sections.
      Font_Height = drFont.GetHeight(e.Graphics)

      rectPrintingArea = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

      e.Graphics.DrawString("BS EN ISO 19902:2007 :  14 Strength of tubular joints", drFontBold, Brushes.Black, Col1, yPosn)

      yPosn += 2 * Font_Height
      e.Graphics.DrawString("Member data", drFontBold, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Dia", drFont, Brushes.Black, i1, yPosn)
      e.Graphics.DrawString("t", drFont, Brushes.Black, i2, yPosn)
      e.Graphics.DrawString("Fy", drFont, Brushes.Black, i3, yPosn)
      e.Graphics.DrawString("Pax", drFont, Brushes.Black, i4, yPosn)
      e.Graphics.DrawString("Mip", drFont, Brushes.Black, i5, yPosn)
      e.Graphics.DrawString("Mop", drFont, Brushes.Black, i6, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString(" mm", drFont, Brushes.Black, i1, yPosn)
      e.Graphics.DrawString(" mm", drFont, Brushes.Black, i2, yPosn)
      e.Graphics.DrawString(" MPa", drFont, Brushes.Black, i3, yPosn)
      e.Graphics.DrawString(" kN", drFont, Brushes.Black, i4, yPosn)
      e.Graphics.DrawString(" kNm", drFont, Brushes.Black, i5, yPosn)
      e.Graphics.DrawString(" kNm", drFont, Brushes.Black, i6, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Chord", drFont, Brushes.Black, Col1, yPosn)
      ' CStr writes the raw stored values at full precision, unlike the fixed Format patterns used
      ' in later sections.
      e.Graphics.DrawString(CStr(mChordD), drFont, Brushes.Black, i1, yPosn)
      e.Graphics.DrawString(CStr(mChordTnom), drFont, Brushes.Black, i2, yPosn)
      e.Graphics.DrawString(CStr(mChordFy), drFont, Brushes.Black, i3, yPosn)
      ' When mUserSetA is True, the chord load and moment columns are left blank and only the
      ' chord size and yield values appear.
      If mUserSetA = False Then
         e.Graphics.DrawString(CStr(mChordPc), drFont, Brushes.Black, i4, yPosn)
         e.Graphics.DrawString(CStr(mChordMcip), drFont, Brushes.Black, i5, yPosn)
         e.Graphics.DrawString(CStr(mChordMcop), drFont, Brushes.Black, i6, yPosn)
      Else
      End If
      yPosn += Font_Height
      e.Graphics.DrawString("Brace", drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString(CStr(mBraceD), drFont, Brushes.Black, i1, yPosn)
      e.Graphics.DrawString(CStr(mBraceT), drFont, Brushes.Black, i2, yPosn)
      e.Graphics.DrawString(CStr(mBraceFy), drFont, Brushes.Black, i3, yPosn)
      e.Graphics.DrawString(CStr(mBracePb), drFont, Brushes.Black, i4, yPosn)
      e.Graphics.DrawString(CStr(mBraceMbipb), drFont, Brushes.Black, i5, yPosn)
      e.Graphics.DrawString(CStr(mBraceMbopb), drFont, Brushes.Black, i6, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Axial load P : compression is positive.", drFont, Brushes.Black, Col1, yPosn)
      yPosn += 2 * Font_Height
      ' The chord can block appears only when a can is present. It adds two lines, the factor line
      ' and a blank line, so everything after it moves down.
      If mHaveChordCan = True Then
         e.Graphics.DrawString("Chord can used   (mm).", drFont, Brushes.Black, Col1, yPosn)
         yPosn += Font_Height
         e.Graphics.DrawString("Can T = " & CStr(mChordTcan), drFont, Brushes.Black, Col1, yPosn)
         e.Graphics.DrawString("Effective total distance Lc = " & CStr(mChordCanL), drFont, Brushes.Black, i3, yPosn)
         yPosn += Font_Height
         ' The can factor is rounded to two decimals for display only, for example 0.8567 prints
         ' as 0.86.
         e.Graphics.DrawString("r + (1-r)[Tn/Tc]^0.5 = " & Format(mCanFactor, "0.00"), drFont, Brushes.Black, Col1, yPosn)
         yPosn += 2 * Font_Height
      End If
      e.Graphics.DrawString("Joint geometry", drFontBold, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      ' mTheta is held in radians and converted to degrees here, for example 0.7854 rad * 180 /
      ' mPi prints as 45.0.
      e.Graphics.DrawString(mchrTheta & "     (deg) = " & Format(mTheta * 180 / mPi, "##0.0"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("gap   (mm) = " & Format(mGap, "##0.0"), drFont, Brushes.Black, i3, yPosn)
      e.Graphics.DrawString("joint type   = " & mJointType, drFont, Brushes.Black, i6, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString(mchrtau & "  (t/T) = " & Format(mTau, "##0.00"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString(mchrBeta & " (d/D) = " & Format(mBeta, "##0.00"), drFont, Brushes.Black, i3, yPosn)
      e.Graphics.DrawString(mchrGamma & " (D/2T) = " & Format(mGamma, "##0.00"), drFont, Brushes.Black, i6, yPosn)
      yPosn += Font_Height
      ' Each limit flag adds its own warning line, so zero to three extra lines can appear before
      ' the blank line that precedes the Q factors.
      If mBetaInvalid = True Then
         e.Graphics.DrawString("* " & mchrBeta & " is outside limits", drFont, Brushes.Black, Col1, yPosn)
         yPosn += Font_Height
      End If
      If mGammaInvalid = True Then
         e.Graphics.DrawString("* " & mchrGamma & " is outside limits", drFont, Brushes.Black, Col1, yPosn)
         yPosn += Font_Height
      End If
      If mThetaInvalid = True Then
         e.Graphics.DrawString("* " & mchrTheta & " is outside limits", drFont, Brushes.Black, Col1, yPosn)
         yPosn += Font_Height
      End If
      yPosn += Font_Height
      e.Graphics.DrawString("Q factors", drFontBold, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Qu(T) = " & Format(mQuT, "##0.00"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("Qu(C) = " & Format(mQuC, "##0.00"), drFont, Brushes.Black, i3, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Qu(ip) = " & Format(mQuip, "##0.00"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("Qu(op) = " & Format(mQuop, "##0.00"), drFont, Brushes.Black, i3, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Qf(Ax) = " & Format(mQfax, "#0.00"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("Qf(ip) = " & Format(mQfip, "#0.00"), drFont, Brushes.Black, i3, yPosn)
      e.Graphics.DrawString("Qf(op) = " & Format(mQfop, "#0.00"), drFont, Brushes.Black, i6, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Q(beta) = " & Format(mQbeta, "##0.00"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("Q(gap)   (K joints only) = " & Format(mQgap, "##0.00"), drFont, Brushes.Black, i3, yPosn)
      yPosn += 2 * Font_Height
      e.Graphics.DrawString("Joint capacities", drFontBold, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Joint resistance factor " & mchrGamma & "Rj             = " & Format(mGammaRj, "0.000"), drFont, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Joint material factor " & mchrGamma & "Rq               = " & Format(mGammaRq, "0.000"), drFont, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Joint partial resistance factor " & mchrGamma & "Zj   = " & Format(mGammaZj, "0.000"), drFont, Brushes.Black, Col1, yPosn)
      yPosn += 2 * Font_Height
      e.Graphics.DrawString("Pd  T       = " & Format(mPd_T, "##0.0"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("kN", drFont, Brushes.Black, i3, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Pd  C       = " & Format(mPd_C, "##0.0"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("kN", drFont, Brushes.Black, i3, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Md  ip      = " & Format(mMd_ipb, "##0.0"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("kN-m", drFont, Brushes.Black, i3, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Md  op      = " & Format(mMd_opb, "##0.0"), drFont, Brushes.Black, Col1, yPosn)
      e.Graphics.DrawString("kN-m", drFont, Brushes.Black, i3, yPosn)
      yPosn += 2 * Font_Height
      e.Graphics.DrawString("Code check results", drFontBold, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      ' The joint utilisation Uj is the sum of the three interaction ratios. It is printed term by
      ' term and then checked against two limits. For example, 0.40 + 0.30 + 0.20 gives 0.90.
      Dim dTot = mIR1 + mIR2 + mIR3
      e.Graphics.DrawString("14.3.6 strength check", drFont, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      Dim s As String = "Uj = " & Format(mIR1, "#0.00") & " + " & Format(mIR2, "#0.00") & " + " & Format(mIR3, "#0.00") & " = " & Format(dTot, "#0.00")
      e.Graphics.DrawString(s, drFont, Brushes.Black, Col1, yPosn)
      yPosn += 2 * Font_Height
      e.Graphics.DrawString("14.3-12 all joints: Uj <= " & mIR14_3_12, drFont, Brushes.Black, Col1, yPosn)
      ' The test is inclusive, so a total exactly equal to the limit is reported as O.K. The
      ' verdict is drawn in bold underline at column i5, on the same line as the limit.
      If dTot <= mIR14_3_12 Then
         e.Graphics.DrawString(" Joint  O.K ", drFontBU, Brushes.Black, i5, yPosn)
      Else
         e.Graphics.DrawString(" Joint  FAILS", drFontBU, Brushes.Black, i5, yPosn)
      End If
      yPosn += 2 * Font_Height
      e.Graphics.DrawString("14.3-13 all critical joints, Ub = " & mUbrace, drFont, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString("Uj <= Ub / " & mchrGamma & "zj  = " & Format(mIR14_3_13, "0.00"), drFont, Brushes.Black, Col1, yPosn)
      ' The same total is checked against the second limit, which is printed above as Ub divided
      ' by the gamma zj factor. A joint can pass the first check and still fail this one.
      If dTot <= mIR14_3_13 Then
         e.Graphics.DrawString(" Joint  O.K ", drFontBU, Brushes.Black, i5, yPosn)
      Else
         e.Graphics.DrawString(" Joint  FAILS", drFontBU, Brushes.Black, i5, yPosn)
      End If


      ' Four line heights separate the verdicts from the three footer lines.
      yPosn += 4 * Font_Height
      e.Graphics.DrawString(Footer1, drFont, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString(Footer2, drFont, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height
      e.Graphics.DrawString(Footer3, drFont, Brushes.Black, Col1, yPosn)
      yPosn += Font_Height

      ' The fonts are disposed only on this path. Brushes.Black is a shared system brush, so it is
      ' not disposed.
      drFont.Dispose()
      drFontBold.Dispose()
      drFontBU.Dispose()

   End Sub 'Print_Output
   '***********************************************************************************
   Public Sub PrintOutputWord()

      ' Word is started by late binding through CreateObject and made visible, so the report is
      ' built while the user can watch.
      mobjWord = CreateObject("Word.application")
      If Not mobjWord Is Nothing Then mobjWord.Visible = True
      'A template is required to run this in runtime mode
      mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
      Dim Footer1Text As String
      Dim Footer2Text As String
      Dim Footer3Text As String
      Dim HeaderFailed As Boolean
      Dim OutAtEnd As String = ""
      ' The header routine receives the Word application and the footer and OutAtEnd variables.
      ' HeaderFailed is read right after the call to decide whether to continue.
      PrintCalcSheetHeaderMSWord(mobjWord, frmMain.RegisteredUser, HeaderFailed, Footer1Text, Footer2Text, Footer3Text, OutAtEnd)
      ' When the header fails, the new document is closed and nothing more is typed.
      If HeaderFailed = True Then
         mobjDoc.Close()
         Exit Sub
      End If
      '
      With mobjWord.Selection
         ' Text typed through the Selection is inserted at the cursor, which then moves past it.
         ' The order of the calls below is therefore the order of the document, and the font set
         ' here applies to everything that follows until it is changed.
         .Paragraphs(1).tabstops.clearall 'Set Tab to zero
         .font.Name = "arial"
         .font.SIZE = 10
         .typetext(vbCrLf)
         .typetext("BS EN ISO 19902:2007 :  14 Strength of tubular joints" & vbCrLf)
         .typetext(vbCrLf)
         'Print the design loads 
         PrintDesignLoadsWord()
         PrintQfactorsWord()
         ' Bold is switched on only for the heading and switched off before the body text.
         .font.Bold = True
         .typetext("Joint capacities" & vbCrLf)
         .font.Bold = False
         .typetext("Joint resistance factor  ")
         ' OutAtEnd is reused for each factor and holds the subscript and value text passed to
         ' PrintGammaWord. For example, mGammaRj = 1.1 formats as "R,j = 1.100" followed by a line
         ' break.
         OutAtEnd = "R,j = " & Format(mGammaRj, "##0.000") & vbCrLf
         PrintGammaWord(OutAtEnd)
         .typetext("Joint material factor  ")
         OutAtEnd = "R,q = " & Format(mGammaRq, "##0.000") & vbCrLf
         PrintGammaWord(OutAtEnd)
         .typetext("Joint partial resistance factor  ")
         OutAtEnd = "Z,j = " & Format(mGammaZj, "##0.000") & vbCrLf
         PrintGammaWord(OutAtEnd)
         .typetext(vbCrLf)
         ' Each capacity is rounded to one decimal, and its unit follows a tab so the units line
         ' up on a tab stop.
         .typetext("Pd T      = " & Format(mPd_T, "##0.0") & vbTab & "kN" & vbCrLf)
         .typetext("Pd C      = " & Format(mPd_C, "##0.0") & vbTab & "kN" & vbCrLf)
         .typetext("Md (ip)  = " & Format(mMd_ipb, "##0.0") & vbTab & "kN-m" & vbCrLf)
         .typetext("Md (op)  = " & Format(mMd_opb, "##0.0") & vbTab & "kN-m" & vbCrLf)
         .typetext(vbCrLf)
         ' The code check section is produced by its helper routine after the capacities, matching
         ' the order of the printed page.
         PrintCodeCheckWord()
         .typetext(vbCrLf & vbCrLf)
         ' The three footer texts come back from the header routine. The last one is typed without
         ' a trailing line break.
         .typetext(Footer1Text & vbCrLf)
         .typetext(Footer2Text & vbCrLf)
         .typetext(Footer3Text)
      End With
      '
   End Sub

End Class
