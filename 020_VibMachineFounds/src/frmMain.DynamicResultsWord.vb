' Writes the foundation's dynamic results into the open Word document through mobjWord's
' selection, as a block of tab-aligned tables. It first replaces the paragraph tab stops with six
' evenly spaced columns and then types these sections in order: natural frequencies, disturbing
' loads, and frequency ratios. Most figures come from mResultsObject. The primary and secondary
' loads are read straight from the form's textboxes, and the combined loads come from the form's
' mPx through mMzz fields. Every row uses the same six-column layout (X, Y, Z, then rotations or
' moments about X, Y, Z), so it lines up with the stops set at the start. Bold and italic are
' switched on before each heading and off after it, because typed text takes the selection's
' current font.
Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Private Subs and Functions "

#Region " PrintDynamicResultsWord "

    Private Sub PrintDynamicResultsWord()

        ' Column spacing in character-like units; Scaler is the left margin before the first
        ' column.
        Dim SecondTab As Integer = 12
        Dim ConvFactor As Integer
        Dim Node As cNode

        Dim Scaler As Integer = 17
        Dim Tab1 As Integer = Scaler + SecondTab
        Dim Tab2 As Integer = Tab1 + SecondTab
        Dim Tab3 As Integer = Tab2 + SecondTab
        Dim Tab4 As Integer = Tab3 + SecondTab
        Dim Tab5 As Integer = Tab4 + SecondTab

        ' Each stop position is multiplied by this factor to get Word's tab-stop units. With
        ' SecondTab 12 and Scaler 17, the stops fall at 68, 116, 164, 212, 260 and 308.
        ConvFactor = 4

        With mobjWord.selection

            'Clear all
            .Paragraphs(1).tabstops.clearall()

            ' There are six stops, one for each of the six data columns. Rows start with a tab, or
            ' with a label and then a tab, so the first value lands on the first stop.
            .Paragraphs.tabstops.Add(position:=Scaler * ConvFactor)
            .Paragraphs.tabstops.Add(position:=Tab1 * ConvFactor)
            .Paragraphs.tabstops.Add(position:=Tab2 * ConvFactor)
            .Paragraphs.tabstops.Add(position:=Tab3 * ConvFactor)
            .Paragraphs.tabstops.Add(position:=Tab4 * ConvFactor)
            .Paragraphs.tabstops.Add(position:=Tab5 * ConvFactor)

        End With

        ' Names that start with a dot in this block are read from the results object.
        With mResultsObject

            'Frequency results
            '******************************************************************
            mobjWord.selection.font.Bold = True
            mobjWord.selection.typetext("Foundation system natural frequencies (Hz)" & vbCrLf)
            mobjWord.selection.font.Bold = False

            'Uncoupled
            mobjWord.selection.font.Bold = True
            mobjWord.selection.font.italic = True
            mobjWord.selection.typetext("(a)    Uncoupled frequencies" & vbCrLf)
            mobjWord.selection.font.italic = False
            mobjWord.selection.font.Bold = False
            mobjWord.selection.typetext(vbTab & "  fnx" & vbTab & "  fny" & vbTab & "  fnz" & vbTab &
                       " fnrx" & vbTab & " fnry" & vbTab & " fnrz" & vbCrLf)
            ' Dividing by mTwoPi turns the stored values into the Hz that the heading states. For
            ' example, 62.83 divided by 2π gives 10, which the "scientific" format prints as
            ' 1.00E+01.
            mobjWord.selection.typetext(vbTab & Format(.FreqNatX / mTwoPi, "scientific") & vbTab &
                            Format(.FreqNatY / mTwoPi, "scientific") & vbTab &
                            Format(.FreqNatZ / mTwoPi, "scientific") & vbTab &
                            Format(.FreqNatRx / mTwoPi, "scientific") & vbTab &
                            Format(.FreqNatRy / mTwoPi, "scientific") & vbTab &
                            Format(.FreqNatRz / mTwoPi, "scientific") & vbCrLf)

            'Coupled
            mobjWord.selection.typetext(vbCrLf)
            mobjWord.selection.font.Bold = True
            mobjWord.selection.font.italic = True
            mobjWord.selection.typetext("(b)    Coupled frequencies" & vbCrLf)
            mobjWord.selection.font.italic = False
            mobjWord.selection.font.Bold = False
            'b(i) Pitching and longitudinal response
            mobjWord.selection.typetext("(b) (i)  Pitching and longitudinal (Py and Mx)" & vbCrLf)
            ' Each coupled pair gives two frequencies, fn1 and fn2. A double tab separates them so
            ' the second one skips a column.
            mobjWord.selection.typetext("Coupled natural frequencies (Hz)" & vbTab & "fn1 = " &
                        Format(.FreqNatPyMxx1 / mTwoPi, "scientific") & vbTab & vbTab & "fn2 = " &
                        Format(.FreqNatPyMxx2 / mTwoPi, "scientific") & vbCrLf)
            mobjWord.selection.typetext(vbCrLf)
            'b(ii) Rocking and lateral response
            mobjWord.selection.typetext("(b) (ii) Rocking and lateral       (Px and My)" & vbCrLf)
            mobjWord.selection.typetext("Coupled natural frequencies (Hz)" & vbTab & "fn1 = " &
                       Format(.FreqNatPxMyy1 / mTwoPi, "scientific") & vbTab & vbTab & "fn2 = " &
                       Format(.FreqNatPxMyy2 / mTwoPi, "scientific") & vbCrLf)
            mobjWord.selection.typetext(vbCrLf)

            'Forcing loads
            '******************************************************************
            mobjWord.selection.font.Bold = True
            mobjWord.selection.typetext("Disturbing loads (Primary + Secondary)   (L, F.L and Hertz)" & vbCrLf)
            mobjWord.selection.font.Bold = False
            mobjWord.selection.typetext(vbTab & "   Px" & vbTab & "   Py" & vbTab & "   Pz" & vbTab &
                              "   Mx" & vbTab & "   My" & vbTab & "   Mz" & vbCrLf)
            ' The textbox order here (0, 2, 4, 1, 3, 5) puts forces and moments into the Px, Py,
            ' Pz, Mx, My, Mz header order. Val returns 0 for blank or non-numeric text, so an
            ' empty box prints as 0 and no error is raised.
            mobjWord.selection.typetext("Primary " & vbTab & Val(Me.txtForcingLoads_0.Text) & vbTab & Val(Me.txtForcingLoads_2.Text) & vbTab & Val(Me.txtForcingLoads_4.Text) & vbTab &
                                   Val(Me.txtForcingLoads_1.Text) & vbTab & Val(Me.txtForcingLoads_3.Text) & vbTab & Val(Me.txtForcingLoads_5.Text) & vbCrLf)

            ' The secondary loads follow the same interleaved order, using textboxes 6 to 11.
            mobjWord.selection.typetext("Secondary " & vbTab & Val(Me.txtForcingLoads_6.Text) & vbTab & Val(Me.txtForcingLoads_8.Text) & vbTab & Val(Me.txtForcingLoads_10.Text) & vbTab &
                                   Val(Me.txtForcingLoads_7.Text) & vbTab & Val(Me.txtForcingLoads_9.Text) & vbTab & Val(Me.txtForcingLoads_11.Text) & vbCrLf)

            ' The combined loads are printed as stored, with no format string, unlike the other
            ' numeric rows.
            mobjWord.selection.typetext("Load (P)+(S)" & vbTab & mPx & vbTab & mPy & vbTab & mPz & vbTab &
                                       mMxx & vbTab & mMyy & vbTab & mMzz & vbCrLf)

            ' Forcing frequencies are also divided by mTwoPi, but they use two fixed decimals
            ' instead of scientific format.
            mobjWord.selection.typetext("Frequency " & vbTab & Format(.FreqForcingPx / mTwoPi, "0.00") & vbTab & Format(.FreqForcingPy / mTwoPi, "0.00") & vbTab & Format(.FreqForcingPz / mTwoPi, "0.00") & vbTab &
                                             Format(.FreqForcingMx / mTwoPi, "0.00") & vbTab & Format(.FreqForcingMy / mTwoPi, "0.00") & vbTab & Format(.FreqForcingMz / mTwoPi, "0.00") & vbCrLf)
            mobjWord.selection.typetext(vbCrLf)

            'Dynamic results
            '***************************************************************

            mobjWord.selection.font.Bold = True
            ' Bold is left on here and set again just below. The italic subheading turns it off.
            mobjWord.selection.typetext("Response to disturbing loads" & vbCrLf)

            'Frequency ratios
            mobjWord.selection.font.Bold = True
            mobjWord.selection.font.italic = True
            mobjWord.selection.typetext("(a) Frequency ratios" & vbCrLf)
            mobjWord.selection.font.italic = False
            mobjWord.selection.font.Bold = False
            'Frequency ratios (Py,Mxx)
            mobjWord.selection.typetext("(a) (i)   Pitching and longitudinal (Py and Mx)" & vbCrLf)
            ' These ratios are printed without dividing by mTwoPi. A ratio of two frequencies is
            ' the same whether both are in angular units or in Hz.
            mobjWord.selection.typetext("fmx/fn1 = " & Format(.FreqRatioFMx1, "scientific") & vbTab & vbTab &
                       "fm(x)/fn2 = " & Format(.FreqRatioFMx2, "scientific") & vbCrLf)
            mobjWord.selection.typetext("fpy/fn1 = " & Format(.FreqRatioFPy1, "scientific") & vbTab & vbTab &
                       "fp(y)/fn2 = " & Format(.FreqRatioFPy2, "scientific") & vbCrLf)
            mobjWord.selection.typetext(vbCrLf)
            'Frequency ratios (Px,Myy)
            mobjWord.selection.typetext("(a) (ii)  Rocking and lateral       (Px and My)" & vbCrLf)
            mobjWord.selection.typetext("fmy/fn1 = " & Format(.FreqRatioFMy1, "scientific") & vbTab & vbTab &
                       "fm(y)/fn2 = " & Format(.FreqRatioFMy2, "scientific") & vbCrLf)
            mobjWord.selection.typetext("fpx/fn1 = " & Format(.FreqRatioFPx1, "scientific") & vbTab & vbTab &
                       "fp(x)/fn2 = " & Format(.FreqRatioFPx2, "scientific") & vbCrLf)
            mobjWord.selection.typetext(vbCrLf)
            'Uncoupled ratios
            mobjWord.selection.typetext("(a) (iii) Uncoupled ratios" & vbCrLf)
            mobjWord.selection.typetext(vbTab & "fpx/fnx" & vbTab & "fpy/fny" & vbTab & "fpz/fnz" & vbTab &
                       "fmx/fnrx" & vbTab & "fmy/fnry" & vbTab & "fmz/fnrz" & vbCrLf)
            ' This row lines up under the six-column ratio header. Each load direction is paired
            ' with its matching uncoupled natural frequency.
            mobjWord.selection.typetext(vbTab & Format(.FreqRatioFx, "scientific") & vbTab & Format(.FreqRatioFy, "scientific") & vbTab & Format(.FreqRatioFz, "scientific") & vbTab &
                               Format(.FreqRatioMx, "scientific") & vbTab & Format(.FreqRatioMy, "scientific") & vbTab & Format(.FreqRatioMz, "scientific") & vbCrLf)

            ' Two blank lines separate this block from whatever text is typed next.
            mobjWord.selection.typetext(vbCrLf)
            mobjWord.selection.typetext(vbCrLf)

        End With

    End Sub

#End Region

#End Region

End Class
