' Writes a member's design loads and code-check results, either as typed text into the Word
' selection held in mobjWord or as text drawn on a printed page. Both result writers first pass
' their local ratio variables to a hydrostatic or a plain API check routine, chosen by
' mApplyAPIhydro. They then add the shear ratio mCC.ir10 and a pass or fail line. The page version
' moves the caller's y cursor down as it draws, so later output continues below it.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Printing

Partial Friend Class cApiLrfdRunUS

    Public Sub PrintDesignLoadsWord()
        Dim UnitConvertion As Single
        ' The moment divisor is 12 only for "US"; any other value, including "UK", gives 1. Labels
        ' test "UK" instead, so a value that is neither prints ft and kip labels with undivided
        ' moments.
        If mUnits = "US" Then
            UnitConvertion = 12 'in-ft to kip-in
        Else
            UnitConvertion = 1 'in-ft to kip-in
        End If
        Dim strLength, strForce, strForceLength As String
        If mUnits = "UK" Then
            strLength = "m"
            strForce = "kN"
            strForceLength = "kn-m"
        Else
            strLength = "ft"
            strForce = "kip"
            strForceLength = "kip-in"
        End If
        With mobjWord.selection
            .Font.Bold = True
            .typetext(vbCrLf & "Design loads" & vbCrLf)
            .Font.Bold = False
            ' Tab stops at 72 and 288 points line up the two value columns on the rows typed
            ' below.
            .Paragraphs.tabstops.Add(position:=72)
            .Paragraphs.tabstops.Add(position:=288)

            If mUnits = "UK" Then
                .typetext(vbTab & strForce & vbTab & "       kN-m" & vbCrLf)
            Else
                .typetext(vbTab & strForce & vbTab & "       kip-ft" & vbCrLf)
            End If
            .typetext(" Axial load (P)  = " & Format(mPu, "##,##0.00") & vbTab)
            .typetext(" Moment x-x (Mx) = " & Format(mMux / UnitConvertion, "##,##0.00") & vbCrLf)
            ' Shape "O" only changes the label; the same mVuy value prints either way.
            If mS.Shape = "O" Then
                .typetext(" Shear (vect sum) = " & Format(mVuy, "##,##0.00") & vbTab)
            Else
                .typetext(" Shear load (Vy) = " & Format(mVuy, "##,##0.00") & vbTab)
            End If
            ' Mx and My are divided by UnitConvertion, so with US units a stored kip-in value prints
            ' in kip-ft under the header, e.g. 1200 becomes 100.00. P and the shear print as
            ' stored.
            .typetext(" Moment y-y (My) = " & Format(mMuy / UnitConvertion, "##,##0.00") & vbCrLf & vbCrLf)
            If mApplyAPIhydro Then
                ' The hydrostatic rows have longer labels, so the first paragraph's tab stops are
                ' replaced with ones at 150 and 300.
                .Paragraphs(1).Tabstops.ClearAll()
                .Paragraphs.tabstops.Add(position:=150)
                .Paragraphs.tabstops.Add(position:=300)
                .typetext(" Still water depth = " & mSWD & strLength & vbTab)
                .typetext("Depth to member = " & mMemberDepth & strLength & vbCrLf)
                .typetext(" Wave height = " & mWaveH & strLength & vbTab)
                .typetext("wave length = " & mWaveL & strLength & vbTab)
                .typetext(" Design head = " & Format(mCC.Headz, "###0.0") & strLength & vbCrLf & vbCrLf)
            End If
        End With
    End Sub

    Public Sub PrintCodeCheckInterActionRatios(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' Ten equal columns across the margin box; for example, a width of 650 gives Column 65, so
        ' col3 sits 195 to the right of the margin's X.
        Dim Column As Integer = CInt(e.MarginBounds.Width / 10)
        Dim DesignColumn As Integer = e.MarginBounds.X
        Dim col1 As Single = DesignColumn + Column
        Dim col2 As Single = DesignColumn + 2 * Column
        Dim col3 As Single = DesignColumn + 3 * Column
        Dim col4 As Single = DesignColumn + 4 * Column
        Dim col5 As Single = DesignColumn + 5 * Column
        Dim col6 As Single = DesignColumn + 6 * Column
        Dim col7 As Single = DesignColumn + 7 * Column
        Dim col8 As Single = DesignColumn + 8 * Column
        Dim col9 As Single = DesignColumn + 9 * Column
        Dim n10FontPlain As New Font("Courier New", 10, FontStyle.Regular)
        Dim n10FontBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim n10FontBoldUnderline As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        Dim Space, AisILoad, UnityCheckTUBX, UnityCheckTUBY, UnityCheckTUBZ As Single
        Dim LineHeight As Single
        ' Each row adds one line height in this font, measured on this Graphics, to y, which is
        ' ByRef so the caller sees the final position.
        LineHeight = n10FontPlain.GetHeight(e.Graphics)
        Dim topOfPage As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Code check results", n10FontBold, Brushes.Black, DesignColumn, y)
        y += LineHeight

        If mApplyAPIhydro Then
            ' The ratios start at 0. Only the hydrostatic call receives UnityCheckTUBY and
            ' UnityCheckTUBZ, so in the plain branch those two stay 0 and cannot fail the check
            ' below.
            PrintAPIcodecheckHydro(e, y, AisILoad, Space, UnityCheckTUBX, UnityCheckTUBY, UnityCheckTUBZ)
        Else
            PrintAPICodeCheck(e, y, AisILoad, Space, UnityCheckTUBX)
        End If
        e.Graphics.DrawString("(D.2.4-1)    Shear", n10FontPlain, Brushes.Black, DesignColumn, y)
        e.Graphics.DrawString("fv/" & Chr(216) & "v.Fvn  = " & Format(mCC.ir10, "#0.00"), n10FontPlain, Brushes.Black, col3, y)
        y += 2 * LineHeight
        ' The section passes only if every ratio is at most 1.0. A ratio of exactly 1.00 passes,
        ' while 1.01 fails.
        If (AisILoad <= 1.0 And Space <= 1.0 And UnityCheckTUBX <= 1.0 And UnityCheckTUBY <= 1.0 And UnityCheckTUBZ <= 1.0) And mCC.ir10 <= 1 Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserDescription, n10FontBoldUnderline, Brushes.Black, col3, y)
        Else
            e.Graphics.DrawString("Section fails", n10FontBoldUnderline, Brushes.Black, col3, y)
        End If
        ' The fonts are created on each call, so they are disposed here before returning.
        n10FontPlain.Dispose()
        n10FontBold.Dispose()
        n10FontBoldUnderline.Dispose()

    End Sub

    ''' <summary>
    ''' Mirrors the printed-page version but types into the Word selection. Bold and underline are
    ''' turned on and off around each heading.
    ''' </summary>
    Public Sub PrintCodeCheckInterActionRatiosWord()
        Dim AisILoad, Space, UnityCheckTUBX, UnityCheckTUBY, UnityCheckTUBZ As Single
        With mobjWord.selection
            .Font.Bold = True
            .typetext("Code check results" & vbCrLf)
            .Font.Bold = False
        End With
        If mApplyAPIhydro Then
            PrintAPIcodecheckHydroWord(AisILoad, Space, UnityCheckTUBX, UnityCheckTUBY, UnityCheckTUBZ)
        Else
            PrintAPICodeCheckWord(AisILoad, Space, UnityCheckTUBX)
        End If
        With mobjWord.selection
            .typetext(vbCrLf)
            .typetext(" (D.2.4-1)    Shear" & vbTab)
            .typetext("fv/" & Chr(216) & "v.Fvn " & vbTab & " = " & Format(mCC.ir10, "#0.00"))
            .typetext(vbCrLf)
            .typetext(vbCrLf)

            ' Uses the same pass rule as the page version, with the same zeroed TUBY and TUBZ
            ' values in the plain branch.
            If (AisILoad <= 1.0 And Space <= 1.0 And UnityCheckTUBX <= 1.0 And UnityCheckTUBY <= 1.0 And UnityCheckTUBZ <= 1.0) And mCC.ir10 <= 1 Then
                .typetext(vbTab)
                .font.Bold = True
                .font.underline = True
                .typetext("Section O.K.    use  " & mS.UserDescription)
                .font.underline = False
                .font.Bold = False
            Else
                ' Unlike the pass line, the fail line is bold but not underlined.
                .font.Bold = True
                .typetext(vbTab & "Section fails")
                .font.Bold = False
            End If


            .typetext(vbCrLf)
            .typetext(vbCrLf)
        End With
    End Sub

End Class
