' Renders the results of a tubular joint punching shear check in two forms: drawn onto a printed
' page with GDI+, and typed into a Word document through late-bound COM automation. Neither
' routine takes the results as parameters; both read form fields for units, member sizes, loads, Q
' factors, resistance factors and interaction ratios. The print routine advances the caller's y by
' reference so the caller can track the vertical position. When lblPrintingFromXchord reads "T",
' both routines stop after the resistance factors, and the Word routine hands its Word instance to
' frmApiPunchLRFD_3. Option Strict Off is what allows the late-bound calls on the Object-typed
' Word references.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Partial Friend Class frmApiPunchLRFD_1
	Inherits System.Windows.Forms.Form
	
	' Code for API Punch shear check
	
    ' connection capacities
    ' there are 5 resistance factors
    ' design loads
	' interaction ratios

    Sub PrintPunchOutput(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' mUnits  "US", "SI"
        ' mChordFy, mChordD, mChordT
        ' mBraceFy, mBraceD, mBraceT
        ' mBeta, mGap, mTheta, mTau
        ' mChordAx, mChordMip, mChordMop
        ' mBraceAx, mBraceMip, mBraceMop
        ' mJointType
        ' mChord_A
        ' mChordFmin
        ' mPhi_j_ip, mPhi_j_ax, mPhi_j_op
        ' mQu_ip,mQf_op,mQu_ax,mQf_ax
        ' mMuj_ip, mPuj_ax, mMuj_op
        ' mIR1,mIR2,mIR3,mIR4, mIR5
        Dim dx As Integer
        ' The header routine decides whether anything is drawn: on False the sub returns at once
        ' and leaves y as the caller passed it. On True, y is overwritten with an absolute 180
        ' page units, whatever the caller had accumulated.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            'top margin of sheet
            y = 180
        Else
            Exit Sub
        End If
        Dim mLbelt, mStrf, mStrp, mStrmom, mStrMomIP, mStrMomOP As String
        ' Any mUnits value other than exactly "US" falls to the SI labels, so an unexpected or
        ' empty unit string prints metric units.
        If mUnits = "US" Then
            mLbelt = "in"
            mStrp = "kip"
            mStrmom = "kip-in"
            mStrf = "ksi"
        Else
            mLbelt = "mm"
            mStrp = "kN"
            mStrmom = "kNm"
            mStrf = "MPa"
        End If

        With e.MarginBounds
            ' The printable width is split into ten equal columns, x0 to x9. dx is an Integer, so
            ' the quotient is rounded. For example, a width of 650 gives dx = 65 and columns at X,
            ' X+65 … X+585. Every label below is placed on one of these columns.
            dx = .Width / 10
            Dim x0, x1, x2, x3, x4, x5, x6, x7, x8, x9 As Single
            x0 = .X                  ' left margin of sheet
            x1 = .X + 1 * dx
            x2 = .X + 2 * dx
            x3 = .X + 3 * dx
            x4 = .X + 4 * dx
            x5 = .X + 5 * dx
            x6 = .X + 6 * dx
            x7 = .X + 7 * dx
            x8 = .X + 8 * dx
            x9 = .X + 9 * dx

            Dim fnt, fntB As Font
            Dim lineHeight As Single
            Dim sz As SizeF
            ' Courier New is monospaced, so the padded labels such as "theta  (deg) = " line up.
            ' The two fonts are created on every call and disposed at the end of the With block on
            ' both branches.
            fnt = New Font("Courier New", 10, FontStyle.Regular)
            fntB = New Font("Courier New", 10, FontStyle.Bold)
            ' lineHeight is measured against the page's Graphics. It is the only unit used for
            ' vertical spacing, so each y += moves down by whole or multiple text lines.
            lineHeight = fnt.GetHeight(e.Graphics)
            sz = New SizeF(.X, .Y)
            e.Graphics.DrawString("Punch check to API RP2A  LRFD (1st Ed) : 1993-2003", fntB, Brushes.Black, x0, y)
            e.Graphics.DrawString("ver : ", fntB, Brushes.Black, x7, y)
            e.Graphics.DrawString(mVersion, fntB, Brushes.Black, x8, y)


            y += (2 * lineHeight)


            '== geometry input
            e.Graphics.DrawString("Member data", fntB, Brushes.Black, x0, y)
            y += lineHeight
            e.Graphics.DrawString("Dia", fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString("t", fnt, Brushes.Black, x2, y)
            e.Graphics.DrawString("Fy", fnt, Brushes.Black, x3, y)
            e.Graphics.DrawString("Pax", fnt, Brushes.Black, x4, y)
            e.Graphics.DrawString("Mip", fnt, Brushes.Black, x5, y)
            e.Graphics.DrawString("Mop", fnt, Brushes.Black, x6, y)
            y += lineHeight
            e.Graphics.DrawString(mLbelt, fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString(mLbelt, fnt, Brushes.Black, x2, y)
            e.Graphics.DrawString(mStrf, fnt, Brushes.Black, x3, y)
            e.Graphics.DrawString(mStrp, fnt, Brushes.Black, x4, y)
            e.Graphics.DrawString(mStrmom, fnt, Brushes.Black, x5, y)
            e.Graphics.DrawString(mStrmom, fnt, Brushes.Black, x6, y)
            y += lineHeight
            e.Graphics.DrawString("Chord", fnt, Brushes.Black, x0, y)
            ' Member sizes and strengths are drawn without a Format pattern, so they appear with
            ' whatever default text conversion the values produce.
            e.Graphics.DrawString(mChordD, fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString(mChordT, fnt, Brushes.Black, x2, y)
            e.Graphics.DrawString(mChordFy, fnt, Brushes.Black, x3, y)
            ' Chord axial load and moments are printed only when A was computed from them. When
            ' the user supplied A directly, those three chord columns stay blank.
            If Not mUserSetA Then
                e.Graphics.DrawString(mChordAx, fnt, Brushes.Black, x4, y)
                e.Graphics.DrawString(mChordMip, fnt, Brushes.Black, x5, y)
                e.Graphics.DrawString(mChordMop, fnt, Brushes.Black, x6, y)
            Else
            End If
            If Not mUserSetA Then
            Else
            End If
            y += lineHeight
            e.Graphics.DrawString("Brace", fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString(mBraceD, fnt, Brushes.Black, x1, y)
            e.Graphics.DrawString(mBraceT, fnt, Brushes.Black, x2, y)
            e.Graphics.DrawString(mBraceFy, fnt, Brushes.Black, x3, y)
            e.Graphics.DrawString(mBraceAx, fnt, Brushes.Black, x4, y)
            e.Graphics.DrawString(mBraceMip, fnt, Brushes.Black, x5, y)
            e.Graphics.DrawString(mBraceMop, fnt, Brushes.Black, x6, y)

            '== some cals
            y += 2 * lineHeight
            ' The reduced chord yield line appears only when mflagFut is set. The blank line
            ' reserved by the next y += is taken either way.
            If mflagFut Then e.Graphics.DrawString("Chord Fy reduced to 2/3 * Fut  (see E.3-1) = " & Format(mChordFmin, "0.0"), fnt, Brushes.Black, x0, y)
            If mflagFut Then
            End If

            y += (2 * lineHeight)
            e.Graphics.DrawString("Joint geometry", fntB, Brushes.Black, x0, y)
            y += lineHeight
            ' mTheta is held in radians and converted for display. For example, 0.7854 rad × 180 /
            ' mPi prints as 45.0.
            e.Graphics.DrawString("theta  (deg) = " & Format(mTheta * 180 / mPi, "##0.0"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("gap       = " & Format(mGap, "##0.0"), fnt, Brushes.Black, x3, y)
            e.Graphics.DrawString("joint type   = " & mJointType, fnt, Brushes.Black, x6, y)
            y += lineHeight
            e.Graphics.DrawString("tau    (t/T) = " & Format(mTau, "##0.00"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("beta (d/D) = " & Format(mBeta, "##0.00"), fnt, Brushes.Black, x3, y)
            e.Graphics.DrawString("gamma (D/2T) = " & Format(mGamma, "##0.00"), fnt, Brushes.Black, x6, y)


            y += (2 * lineHeight)
            e.Graphics.DrawString("Q factors", fntB, Brushes.Black, x0, y)
            y += lineHeight
            ' There are three cases for A. If computed and the chord is in tension, "n.a." is
            ' printed instead of a value. If computed and the chord is in compression, the value
            ' is printed. If set by the user, the value is printed with a note at column x4.
            If Not mUserSetA Then
                If mChordTension Then
                    e.Graphics.DrawString("chord stress ratio  A = n.a., tension in chord", fnt, Brushes.Black, x0, y)
                Else
                    e.Graphics.DrawString("chord stress ratio  A = " & Format(mChord_A, "##0.00"), fnt, Brushes.Black, x0, y)
                End If
            Else
                e.Graphics.DrawString("chord stress ratio  A = " & Format(mChord_A, "##0.00"), fnt, Brushes.Black, x0, y)
                e.Graphics.DrawString("(A has been set by user)", fnt, Brushes.Black, x4, y)
            End If
            y += lineHeight
            e.Graphics.DrawString("Qu(Ax) = " & Format(mQuax, "##0.00"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Qu(ip) = " & Format(mQuip, "##0.00"), fnt, Brushes.Black, x3, y)
            e.Graphics.DrawString("Qu(op) = " & Format(mQuop, "##0.00"), fnt, Brushes.Black, x5, y)
            y += lineHeight
            e.Graphics.DrawString("Qf(Ax) = " & Format(mQfax, "#0.00"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Qf(op) = " & Format(mQfop, "#0.00"), fnt, Brushes.Black, x3, y)
            e.Graphics.DrawString("Qf(Ax) = " & Format(mQfax, "#0.00"), fnt, Brushes.Black, x5, y)
            y += lineHeight
            e.Graphics.DrawString("Q(beta) = " & Format(mQbeta, "##0.00"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString("Q(gap)   (K joints only) = " & Format(mQgap, "##0.00"), fnt, Brushes.Black, x3, y)

            y += (2 * lineHeight)
            e.Graphics.DrawString("Connection resistance factors", fntB, Brushes.Black, x0, y)
            y += lineHeight
            ' Chr(248) is used as the phi symbol for the resistance factors. Its glyph depends on
            ' the system ANSI code page, which for Western Windows gives ø.
            e.Graphics.DrawString(Chr(248) & " axial = " & Format(mPhi_j_ax, "#0.00"), fnt, Brushes.Black, x0, y)
            e.Graphics.DrawString(Chr(248) & " in plane = " & Format(mPhi_j_ip, "#0.00"), fnt, Brushes.Black, x3, y)
            e.Graphics.DrawString(Chr(248) & " out of plane = " & Format(mPhi_j_op, "#0.00"), fnt, Brushes.Black, x6, y)
            y += lineHeight

            ' A "T" in the label skips joint capacities, code check results and footer. The fonts
            ' are still disposed below, because the disposal sits outside this If.
            If lblPrintingFromXchord.Text = "T" Then
            Else
                y += lineHeight
                e.Graphics.DrawString("Joint capacities", fntB, Brushes.Black, x0, y)
                y += lineHeight
                ' Each design capacity is its resistance factor times the nominal capacity. For
                ' example, φ = 0.95 and Puj = 200 prints 190.0. The unit label goes in its own
                ' column x3.
                e.Graphics.DrawString(Chr(248) & ".Pu     = " & Format(mPhi_j_ax * mPuj_ax, "##0.0"), fnt, Brushes.Black, x0, y) : e.Graphics.DrawString(mStrp, fnt, Brushes.Black, x3, y)
                y += lineHeight
                e.Graphics.DrawString(Chr(248) & ".Mu ip  = " & Format(mPhi_j_ip * mMuj_ip, "##0.0"), fnt, Brushes.Black, x0, y) : e.Graphics.DrawString(mStrmom, fnt, Brushes.Black, x3, y)
                y += lineHeight
                e.Graphics.DrawString(Chr(248) & ".Mu op  = " & Format(mPhi_j_op * mMuj_op, "##0.0"), fnt, Brushes.Black, x0, y) : e.Graphics.DrawString(mStrmom, fnt, Brushes.Black, x3, y)

                y += (2 * lineHeight)

                '*************************************************************
                '*  Print code check equations results, one line each
                '*************************************************************
                e.Graphics.DrawString("Code check results", fntB, Brushes.Black, x0, y)
                y += lineHeight

                ' mOverlap picks the check shown. Non-overlapped joints list the five Section E
                ' ratios. Overlapped braces show the overlap lengths and a single axial
                ' interaction ratio.
                If Not mOverlap Then

                    e.Graphics.DrawString("Section E equations", fnt, Brushes.Black, x0, y)
                    y += lineHeight
                    e.Graphics.DrawString("E.3-1    (joint cap.)", fnt, Brushes.Black, x0, y)
                    e.Graphics.DrawString("= " & Format(mIR1, "#0.00"), fnt, Brushes.Black, x4, y)
                    y += lineHeight
                    e.Graphics.DrawString("E.3-2    (axial load)", fnt, Brushes.Black, x0, y)
                    e.Graphics.DrawString("= " & Format(mIR2, "#0.00"), fnt, Brushes.Black, x4, y)
                    y += lineHeight
                    e.Graphics.DrawString("E.3-3    (Moment in plane)", fnt, Brushes.Black, x0, y)
                    e.Graphics.DrawString("= " & Format(mIR3, "#0.00"), fnt, Brushes.Black, x4, y)
                    y += lineHeight
                    e.Graphics.DrawString("E.3-3    (Moment out plane)", fnt, Brushes.Black, x0, y)
                    e.Graphics.DrawString("= " & Format(mIR4, "#0.00"), fnt, Brushes.Black, x4, y)
                    y += lineHeight
                    e.Graphics.DrawString("E.3-4    (1 - axial + moment)", fnt, Brushes.Black, x0, y)
                    e.Graphics.DrawString("= " & Format(mIR5_2, "#0.00"), fnt, Brushes.Black, x4, y)
                    y += lineHeight

                    ' The first four ratios pass at exactly 1, but the fifth must be strictly
                    ' below 1. So IR3 = 1.00 alone gives "Joint OK", while IR5 = 1.00 gives "joint
                    ' FAILS". The And operator evaluates every comparison.
                    If mIR1 <= 1 And mIR2 <= 1 And mIR3 <= 1 And mIR4 <= 1 And mIR5 < 1 Then
                        e.Graphics.DrawString("Joint OK", fntB, Brushes.Black, x5, y)
                        y += lineHeight
                    Else
                        e.Graphics.DrawString("joint FAILS", fntB, Brushes.Black, x5, y)
                        y += lineHeight
                    End If

                Else     'section K.4 punch shear in overlapping braces
                    e.Graphics.DrawString("Joint braces are overlapped.", fnt, Brushes.Black, x0, y)
                    y += lineHeight
                    ' l1 and l2 are concatenated as they stand, so they print with full default
                    ' precision. Only the circumferential length is rounded, to one decimal.
                    e.Graphics.DrawString("length l1 (brace to chord contact)   = " & mOverlapL1, fnt, Brushes.Black, x0, y) ' no format needed
                    y += lineHeight
                    e.Graphics.DrawString("length l2 (projected chord length)   = " & mOverlapL2, fnt, Brushes.Black, x0, y) ' no format needed
                    y += lineHeight
                    e.Graphics.DrawString("length l  (circumf. with no o'lap)   = " & Format(mOverLapLcirc, "##0.0"), fnt, Brushes.Black, x0, y)
                    y += lineHeight
                    e.Graphics.DrawString("In plane and out of plane moments are deemed to be insignificant.", fnt, Brushes.Black, x0, y)
                    y += lineHeight

                    ' The unit label is appended directly after the number with no space, for
                    ' example "120.0kip".
                    e.Graphics.DrawString("Perpendicular component of brace load = " & Format(mBraceAx_perp, "###0.0") & mStrp, fnt, Brushes.Black, x0, y)
                    y += lineHeight
                    e.Graphics.DrawString("eq (E.3-7)", fnt, Brushes.Black, x0, y)
                    y += lineHeight
                    e.Graphics.DrawString("axial capacity component perpendicular to chord = " & Format(mOlap_cap_P, "###0.0") & mStrp, fnt, Brushes.Black, x0, y)
                    y += lineHeight
                    e.Graphics.DrawString("interaction ratio = " & Format(ir_olap, "0.00"), fnt, Brushes.Black, x0, y)
                    y += lineHeight
                    ' The overlapped check passes only below 1, so a ratio that displays as 1.00
                    ' is reported as failing.
                    If ir_olap < 1 Then
                        e.Graphics.DrawString("Joint OK", fntB, Brushes.Black, x5, y)
                        y += lineHeight
                    Else
                        e.Graphics.DrawString("Joint FAILS", fntB, Brushes.Black, x5, y)
                        y += lineHeight
                    End If

                End If

                '*************************************************************
                '*  Print calculation footing
                '*************************************************************
                y += 3 * lineHeight
                ' The three footer lines come from General1 and are drawn last, three lines below
                ' the verdict.
                e.Graphics.DrawString(General1.Footer1, fnt, Brushes.Black, x0, y)
                y += lineHeight
                e.Graphics.DrawString(General1.Footer2, fnt, Brushes.Black, x0, y)
                y += lineHeight
                e.Graphics.DrawString(General1.Footer3, fnt, Brushes.Black, x0, y)
                y += lineHeight
            End If

            fnt.Dispose()
            fntB.Dispose()
        End With

    End Sub
    ' ***** MS WORD OUTPUT *****


    Sub ApiPunchLRFDprintOutputWord()
        ' mUnits  "US", "SI"
        ' mChordFy, mChordD, mChordT
        ' mBraceFy, mBraceD, mBraceT
        ' mBeta, mGap, mTheta, mTau
        ' mChordAx, mChordMip, mChordMop
        ' mBraceAx, mBraceMip, mBraceMop
        ' mJointType
        ' mChord_A
        ' mChordFmin
        ' mPhi_j_ip, mPhi_j_ax, mPhi_j_op
        ' mQu_ip,mQf_op,mQu_ax,mQf_ax
        ' mMuj_ip, mPuj_ax, mMuj_op
        ' mIR1,mIR2,mIR3,mIR4, mIR5
        Dim Comment1 As String = ""
        ' The three comment strings start empty and are passed to the header routine. Whatever
        ' they hold afterwards is typed as the closing lines of the Word output.
        Dim Comment2 As String = ""
        Dim Comment3 As String = ""

        Dim mLbelt, mStrf, mStrp, mStrmom As String

        ' The Word unit labels carry leading spaces because they are typed after a tab or value
        ' rather than placed in fixed columns as on the printed page.
        If mUnits = "US" Then
            mLbelt = "  in"
            mStrp = "  kip"
            mStrmom = " kip-in"
            mStrf = " ksi"
        Else
            mLbelt = "  mm"
            mStrp = "  kN"
            mStrmom = " kNm"
            mStrf = " MPa"
        End If

        ' PrintedFlag starts False and is passed to the Word header routine along with the comment
        ' strings.
        Dim PrintedFlag As Boolean
        PrintedFlag = False

        'create object
        mobjWord = CreateObject("Word.application")
        'make visible
        If Not mobjWord Is Nothing Then mobjWord.Visible = True
        ' The new document is based on toolkit.dot, looked up in the application's executable
        ' folder, and the reference is kept in the mobjDoc field.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        'Call subroutine in General1 to print the sheet header
        General1.PrintCalcSheetHeaderMSWord(mobjWord, "fff", PrintedFlag, Comment1, Comment2, Comment3, "")
        Dim wrdSel As Object 'Word.Selection
        ' Every line is written by TypeText at the current selection, so the document text follows
        ' the exact order of the calls below.
        wrdSel = mobjWord.Selection
        wrdSel.Paragraphs(1).tabstops.clearall()  'Remove all sets in first paragraph, otherwise could be 1/2 inch!
        ' Arial 10 is set on the selection, so it applies to all text typed afterwards, including
        ' the helper output, until a later change.
        wrdSel.Font.Name = "arial"
        wrdSel.Font.Size = 10
        wrdSel.TypeText(vbCrLf) 'Start with empty line.
        wrdSel.TypeText("Punch check to API RP2A  LRFD (1st Ed) : 1993-2003" & vbCrLf)

        ' The design loads and Q factors helpers run between the title and the resistance factors.
        ' Swapping these calls or the TypeText lines around them reorders the document's sections.
        PrintDesignLoadsWord()
        PrintQfactorsWord()

        wrdSel.Font.Bold = True
        ' Chr(216) gives the capital form of the same code-page letter that Chr(248) supplies for
        ' each factor line below. Bold is switched on only for the heading and off again before
        ' the values.
        wrdSel.TypeText("Connection resistance factors   (" & Chr(216) & "j)" & vbCrLf)

        wrdSel.Font.Bold = False
        wrdSel.TypeText(Chr(248) & " axial = " & Format(mPhi_j_ax, "#0.00") & vbTab)
        wrdSel.TypeText(Chr(248) & " in plane = " & Format(mPhi_j_ip, "#0.00") & vbTab)
        wrdSel.TypeText(Chr(248) & " out of plane = " & Format(mPhi_j_op, "#0.00") & vbCrLf & vbCrLf)

        If lblPrintingFromXchord.Text = "T" Then
            ' In the "T" case, the running Word instance is handed to frmApiPunchLRFD_3 so further
            ' output can continue in the same application. The capacities, code check and closing
            ' comments are not typed here.
            frmApiPunchLRFD_3.WordObject = mobjWord
        Else
            wrdSel.Font.Bold = True
            wrdSel.TypeText("Joint capacities" & vbCrLf)

            wrdSel.Font.Bold = False
            ' A tab separates each capacity from its unit. Each value is φ times the nominal
            ' capacity, computed the same way as on the printed page.
            wrdSel.TypeText(Chr(248) & ".Pu     = " & Format(mPhi_j_ax * mPuj_ax, "##0.0") & vbTab & mStrp & vbCrLf)
            wrdSel.TypeText(Chr(248) & ".Mu ip  = " & Format(mPhi_j_ip * mMuj_ip, "##0.0") & vbTab & mStrmom & vbCrLf)
            wrdSel.TypeText(Chr(248) & ".Mu op  = " & Format(mPhi_j_op * mMuj_op, "##0.0") & vbTab & mStrmom & vbCrLf)

            wrdSel.TypeText(vbCrLf)

            '*************************************************************
            '*  Print code check equations results, one line each
            '*************************************************************
            PrintCodeCheckWord()

            ' Two blank lines separate the code check from the three comment lines. The last
            ' comment is typed without a trailing line break.
            wrdSel.TypeText(vbCrLf & vbCrLf)
            wrdSel.TypeText(Comment1 & vbCrLf)
            wrdSel.TypeText(Comment2 & vbCrLf)
            wrdSel.TypeText(Comment3)

            ' Only the local selection reference is released. mobjWord and mobjDoc stay in the
            ' form's fields, and Word stays open and visible.
            wrdSel = Nothing
        End If

    End Sub          ' ***** END MS WORD OUTPUT

End Class
