' Renders a member's limit-state stress report in two ways: as text typed into a Word document
' through a late-bound selection object, and as a ring-stiffener block drawn onto a printed page
' with GDI+. Both routines read results already held in the shared calculation object mCC, plus
' the member's unit and ring fields, so those must be computed before either runs. The Word
' routine picks a tension or compression layout from the sign of mPu and hands off to the
' hydrostatic ring routine when hydrostatic checks are on. The page routine moves the caller's y
' cursor down line by line.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing.Printing

Partial Friend Class cApiLrfdRunUS

    ''' <summary>
    ''' Text is typed at the current Word selection, and each call inserts after the previous one,
    ''' so the order of the calls below is the order of the document.
    ''' </summary>
    Private Sub PrintAPIstressesWord()
        Dim fac As Single
        ' fac scales only the moment capacity. With US units a Mnx_cap of 1200 prints as 100.0
        ' under the kip-ft label; with other units it prints unchanged.
        If mUnits = "US" Then fac = 12 : Else : fac = 1
        With mobjWord.selection
            .font.Bold = True
            If mUnits = "UK" Then .typetext(vbNewLine & "Limit state stresses   (MPa)" & vbNewLine) _
                    Else : .typetext(vbNewLine & "Limit state stresses   (ksi)" & vbNewLine)
            .font.Bold = False

            ' Chr(216) is the Ø character, used here as the resistance-factor mark. The factor
            ' itself is concatenated unformatted, so Phi_b 0.9 and Fbn 50 print as "0.9 x 50.0 =
            ' 45.0".
            .typetext(Chr(216) & " Fbn(x,y) = " & mCC.Phi_b & " x ")
            .typetext(Format(mCC.Fbn, "0.0") & " = " & _
                Format(mCC.Phi_b * mCC.Fbn, "0.0") & vbTab & mCC.Fb_eqn & vbNewLine)
            ' A negative mPu selects the tension layout, based on yield, with Pnt. Zero or
            ' positive selects the compression layout, which prints both axis stresses plus Fxe
            ' and Fxc.
            If mPu < 0 Then
                .typetext(Chr(216) & " Ftn = " & mCC.Phi_t & " x ")
                .typetext(Format(mFy, "0.0") & " = " & _
                  Format(mCC.Phi_t * mFy, "0.0") & vbNewLine & vbNewLine)
                If mUnits = "UK" Then .typetext(" Capacity data  (kN, kN-m)" & vbNewLine) _
                    Else : .typetext(" Capacity data  (kip, kip-ft)" & vbNewLine)
                .typetext(Chr(216) & " Mn(x,y) = " & Format(mCC.Mnx_cap / fac, "##0.0") & vbTab)
                .typetext(Chr(216) & " Pnt = " & Format(mCC.Pnt_cap, "##0.0") & vbNewLine)
                .typetext(Chr(216) & " Vn  = " & Format(mCC.Vn_cap, "##0.0") & vbNewLine & vbNewLine)
            Else
                .typetext(Chr(216) & " Fcn(x-x) = " & mCC.Phi_c & " x ")
                .typetext(Format(mCC.Fcnx, "##0.0") & " = " & _
                     Format(mCC.Phi_c * mCC.Fcnx, "##0.0") & vbTab & mCC.Fcx_eqn & vbNewLine)
                .typetext(Chr(216) & " Fcn(y-y) = " & mCC.Phi_c & " x ")
                .typetext(Format(mCC.Fcny, "##0.0") & " = " & _
                    Format(mCC.Phi_c * mCC.Fcny, "##0.0") & vbTab & mCC.Fcy_eqn & vbNewLine)

                .typetext("Fxe = " & Format(mCC.Fxe, "##0.0") & vbTab)
                .typetext("Fxc = " & Format(mCC.Fxc, "##0.0") & vbNewLine & vbNewLine)
                If mUnits = "UK" Then .typetext(" Capacity data  (kN, kN-m)" & vbNewLine) _
                    Else : .typetext(" Capacity data  (kip, kip-ft)" & vbNewLine)
                .typetext(Chr(216) & "Mn(x,y) = " & Format(mCC.Mnx_cap / fac, "##0.0") & vbTab)
                .typetext(Chr(216) & "Vn  = " & Format(mCC.Vn_cap, "##0.0") & vbNewLine)
                .typetext(Chr(216) & "Pnx     = " & Format(mCC.Pnx_cap, "##0.0") & vbTab)
                .typetext(Chr(216) & "Pny = " & Format(mCC.Pny_cap, "##0.0") & vbNewLine & vbNewLine)
            End If
            ' Actual stresses are printed in both layouts, after the capacity block.
            If mUnits = "UK" Then .typetext("Actual stresses    (MPa)" & vbNewLine) _
                  Else : .typetext("Actual stresses    (ksi)" & vbNewLine)
            .typetext("fb(x-x) = " & Format(mCC.FbxActual, "0.0") & vbTab)
            .typetext("fb(y-y) = " & Format(mCC.FbyActual, "0.0") & vbNewLine)
            .typetext("fa      = " & Format(mCC.faxActual, "0.0") & vbTab)
            .typetext("fv      = " & Format(mCC.fvActual, "0.0") & vbTab)
            .typetext("fh      = " & Format(mCC.FhActual, "0.0") & vbNewLine)
            ' Hydrostatic ring output is appended only when the hydrostatic flag is set, so it
            ' always follows the actual stresses.
            If mApplyAPIhydro = True Then
                .typetext(vbNewLine)
                PrintHydroRingWord()
            End If
            .typetext(vbNewLine)
        End With
    End Sub

    ''' <summary>
    ''' y is passed ByRef so the caller keeps drawing below this block. A stiffened member advances
    ''' it by five lines and an unstiffened one by two.
    ''' </summary>
    Private Sub PrintHydroRing(ByVal e As PrintPageEventArgs, ByRef y As Single)
        ' -- Declare and measure fonts.
        Dim columnWidth As Integer = e.MarginBounds.Width / 10
        Dim col0 As Integer = e.MarginBounds.X
        Dim col1 As Single = col0 + columnWidth
        Dim col2 As Single = col0 + 2 * columnWidth
        Dim col3 As Single = col0 + 3 * columnWidth
        Dim col4 As Single = col0 + 4 * columnWidth
        Dim col5 As Single = col0 + 5 * columnWidth
        Dim col6 As Single = col0 + 6 * columnWidth
        Dim col7 As Single = col0 + 7 * columnWidth
        Dim col8 As Single = col0 + 8 * columnWidth
        Dim col9 As Single = col0 + 9 * columnWidth
        Dim printFont As New Font("Courier New", 10, FontStyle.Regular)
        ' The heading is drawn in this bold font and the body lines in the regular one.
        Dim italicFont As New Font("Courier New", 10, FontStyle.Bold)
        Dim h As Single = printFont.GetHeight(e.Graphics)
        Dim topLeft As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' -- Print each column.
        If mUnits = "UK" Then e.Graphics.DrawString("Ring stiffener properties  (mm, mm^4, kg)", italicFont _
    , Brushes.Black, col0, y) Else e.Graphics.DrawString("Ring stiffener properties  (in, in^4, lb)", italicFont _
    , Brushes.Black, col0, y)
        y += h

        Dim io As String
        ' Zero or negative spacing marks an unstiffened member. The jump to skip still moves y
        ' past the message and disposes both fonts.
        If mRingSpacing <= 0 Then
            e.Graphics.DrawString("Member is unstiffened", printFont, Brushes.Black, col0, y)
            GoTo skip : End If

        ' Any ring type other than "EXT" is reported as internal.
        If mRingType = "EXT" Then io = "external" Else : io = "internal"
        e.Graphics.DrawString("ring stiffeners are " & io & " at " & CStr(mRingSpacing) & " centres", _
              printFont, Brushes.Black, col0, y)
        y += h
        e.Graphics.DrawString("web depth    = " & CStr(mRingWebD), printFont, Brushes.Black, col0, y)
        e.Graphics.DrawString("web thickness    = " & CStr(mRingtw), printFont, Brushes.Black, col4, y)
        y += h
        e.Graphics.DrawString("flange width = " & CStr(mRingBf), printFont, Brushes.Black, col0, y)
        e.Graphics.DrawString("flange thickness = " & CStr(mRingTf), printFont, Brushes.Black, col4, y)
        y += h

        e.Graphics.DrawString("ring weight  = " & Format(mCC.RingWeight, "####0.##"), printFont _
            , Brushes.Black, col0, y)
        e.Graphics.DrawString("I required/I of ring = " & Format(mCC.ir20, "#0.00"), printFont _
            , Brushes.Black, col4, y)

skip:
        ' This final advance serves both paths, ending either the weight line or the unstiffened
        ' message.
        y += h
        ' Both fonts are created on each call, so they are released here before returning.
        printFont.Dispose()
        italicFont.Dispose()
    End Sub

End Class
