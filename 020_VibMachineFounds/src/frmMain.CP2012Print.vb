' Draws one report page for a CP 2012:1974 foundation analysis and builds a plain-text listing of
' mass properties for the form. PrintOutputCP2012 is called with a page-print event. It first has
' General1 draw the job header and stops if that fails. It then lays text out in ten equal
' columns, reading results from mResultsObject and raw soil values from the form's text boxes.
' GenerateMassProperties validates and reads the mass grid, then rebuilds mCalcDetails from
' mcolMassObjects and three cMassObjectSum totals before copying it into txtResults.
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Print handlers"


#Region "Print handlers F1"

#End Region

#Region "Print handlers CP2012"
    ''' <summary>
    ''' Writes the CP 2012 results below the job header on the page in e, working down with intY as
    ''' the running vertical position, and frees its fonts, pens and brushes at the end.
    ''' </summary>
    Private Sub PrintOutputCP2012(e As System.Drawing.Printing.PrintPageEventArgs)
        Dim charSlab As Integer
        Dim intY As Single
        Dim X0 As Integer
        Dim X1, X2, X3, X4, X5, X6, X7, X8, X9 As Single
        Dim RedBrush As Drawing.SolidBrush
        Dim BlackBrush As Drawing.SolidBrush
        Dim lineHeight As Single
        Dim Position As Drawing.SizeF
        Dim NowTime As Date
        Dim Font8 As Drawing.Font
        Dim Font10 As Drawing.Font
        Dim FontBold10 As Drawing.Font
        Dim linePen As Drawing.Pen
        Dim linePenRed As Drawing.Pen

        '----------------------------------

        '   Print job header
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then
            ' Nothing has been created yet at this exit, so there is nothing to dispose.
            Exit Sub
        End If

        '------------------------------
        With Me

            ' Splits the margin width into ten column slabs, and CInt rounds the result. For
            ' example, a width of 650 gives 65, so X1 = X0 + 65 and X9 = X0 + 585.
            charSlab = CInt(e.MarginBounds.Width / 10)
            '   set up column coords
            X0 = e.MarginBounds.X
            X1 = X0 + charSlab
            X2 = X0 + 2 * charSlab
            X3 = X0 + 3 * charSlab
            X4 = X0 + 4 * charSlab
            X5 = X0 + 5 * charSlab
            X6 = X0 + 6 * charSlab
            X7 = X0 + 7 * charSlab
            X8 = X0 + 8 * charSlab
            X9 = X0 + 9 * charSlab

            '   set up Font

            Font10 = New Drawing.Font("Courier New", 10, FontStyle.Regular)
            FontBold10 = New Drawing.Font("Courier New", 10, FontStyle.Bold)

            '   set up line  Pen

            linePen = New Drawing.Pen(Drawing.Color.Black, 1)
            linePenRed = New Drawing.Pen(Drawing.Color.Red, 1)

            Font8 = New Drawing.Font("Arial", 8, FontStyle.Regular)
            RedBrush = New Drawing.SolidBrush(Drawing.Color.Red)
            BlackBrush = New Drawing.SolidBrush(Drawing.Color.Black)

            ' Row spacing comes from the 10 pt font measured on the printer's Graphics, so every
            ' intY step below is one or two text rows in page units.
            lineHeight = Font10.GetHeight(e.Graphics)
            ' set up local position for text - start from top of job header
            Position = New Drawing.SizeF(e.MarginBounds.X, e.MarginBounds.Y)
            '   set up local time
            NowTime = Today
            '   start below the job header
            intY = 180
            '-----------------
            '   title
            e.Graphics.DrawString("Foundation analysis to CP 2012:1974", FontBold10, System.Drawing.Brushes.Black, X0, intY)
            ' The version text starts at X5, halfway across the margin width, on the same row as
            ' the title.
            e.Graphics.DrawString("version " & mAppVersion, Font10, System.Drawing.Brushes.Black, X5, intY)
            intY += 2 * lineHeight
            '-----------------
            PrintMasses(intY, e)
            intY += 2 * lineHeight
            '-----------------
            '   Main results
            With mResultsObject

                '---------------------------------------------------
                e.Graphics.DrawString("Eccentricity ratio of foundation and equipment along foundation sides", Font10, System.Drawing.Brushes.Black, X0, intY)
                intY += lineHeight

                ' The offset ratios are stored as fractions and shown as percentages to three
                ' decimals. For example, 0.0125 prints as "1.250 %". Lx goes at the left margin
                ' and Ly at X3 on the same row.
                e.Graphics.DrawString("Along Lx = " & Format(.EquipmentFoundationOffsetRatioX * 100, "0.000") & " %", Font10, System.Drawing.Brushes.Black, X0, intY)
                e.Graphics.DrawString("Along Ly = " & Format(.EquipmentFoundationOffsetRatioY * 100, "0.000") & " %", Font10, System.Drawing.Brushes.Black, X3, intY)

                intY += 2 * lineHeight

                '---------------------------------------------------
                e.Graphics.DrawString("Geometry", FontBold10, System.Drawing.Brushes.Black, X0, intY)
                intY += lineHeight

                ' The lengths are concatenated without a format string, so they appear in their
                ' default string form.
                e.Graphics.DrawString("Base Lx = " & .FoundationLx, Font10, System.Drawing.Brushes.Black, X0, intY)
                e.Graphics.DrawString("Ly = " & .FoundationLy, Font10, System.Drawing.Brushes.Black, X4, intY)
                intY += lineHeight

                ' The named format "scientific" prints two decimals with an exponent. For example,
                ' 12345 prints as "1.23E+04". The three values share one row at X0, X4 and X7.
                e.Graphics.DrawString("Ixc = " & Format(.CP2012_Ixc, "scientific"), Font10, System.Drawing.Brushes.Black, X0, intY)
                e.Graphics.DrawString("Iyc = " & Format(.CP2012_Iyc, "scientific"), Font10, System.Drawing.Brushes.Black, X4, intY)
                e.Graphics.DrawString("Izc = " & Format(.CP2012_Izc, "scientific"), Font10, System.Drawing.Brushes.Black, X7, intY)
                intY += lineHeight

                e.Graphics.DrawString("Ix(c)x(c) = " & Format(.CP2012_Ixcxc, "scientific"), Font10, System.Drawing.Brushes.Black, X0, intY)
                e.Graphics.DrawString("Iy(c)y(c) = " & Format(.CP2012_Iycyc, "scientific"), Font10, System.Drawing.Brushes.Black, X4, intY)
                intY += lineHeight

                e.Graphics.DrawString("Ratios, r1 = " & Format(.CP2012_ratioR1, "scientific"), Font10, System.Drawing.Brushes.Black, X0, intY)
                e.Graphics.DrawString("r2 = " & Format(.CP2012_ratioR2, "scientific"), Font10, System.Drawing.Brushes.Black, X4, intY)
                intY += 2 * lineHeight

                '---------------------------------------------------
                e.Graphics.DrawString("Average static soil stress", FontBold10, System.Drawing.Brushes.Black, X0, intY)
                intY += lineHeight

                ' The stress is indented to X1 and rounded to two decimals, so 12.345 prints as
                ' "12.35" (or "12.34", depending on how Format resolves the exact half).
                e.Graphics.DrawString("P/A = " & Format(.StaticSoilStress, "0.00") & "  (F/L2)", Font10, System.Drawing.Brushes.Black, X1, intY)
                intY += 2 * lineHeight

            End With

            '---------------------------------------------------
            e.Graphics.DrawString("Soil properties  (F/L3)", FontBold10, System.Drawing.Brushes.Black, X0, intY)
            intY += lineHeight

            ' The soil values are read straight from the text boxes, not from the results object.
            ' Val takes only the leading numeric part, so "12abc" prints 12 and a blank or
            ' non-numeric box prints 0.
            e.Graphics.DrawString("Cu = " & Val(txtSoilPropSlab_0.Text), Font10, System.Drawing.Brushes.Black, X0, intY)
            e.Graphics.DrawString("Cr = " & Val(txtSoilPropSlab_1.Text), Font10, System.Drawing.Brushes.Black, X3, intY)
            intY += lineHeight

            e.Graphics.DrawString("C" & Chr(248) & " = " & Val(txtSoilPropSlab_2.Text), Font10, System.Drawing.Brushes.Black, X0, intY)
            e.Graphics.DrawString("Cs = " & Val(txtSoilPropSlab_3.Text), Font10, System.Drawing.Brushes.Black, X3, intY)
            intY += lineHeight

        End With

        ' These objects were all created above in this call, so they are released here on every
        ' path that got past the header check.
        Font8.Dispose()
        Font10.Dispose()
        FontBold10.Dispose()
        linePen.Dispose()
        linePenRed.Dispose()
        RedBrush.Dispose()
        BlackBrush.Dispose()

        e.HasMorePages = True

    End Sub
#End Region

#End Region

#Region "Generate sub"
    ''' <summary>
    ''' Rebuilds the calculation details text from the mass grid and shows it in txtResults. If the
    ''' grid check fails, neither is touched, so the previous text stays on screen.
    ''' </summary>
    Private Sub GenerateMassProperties()

        Dim inputFault As Boolean

        ' The check reports its result through inputFault, and the exit that follows depends on
        ' that flag.
        CheckMassGridData(inputFault)

        If inputFault = True Then
            Exit Sub
        End If

        ' The grid is read only after the check has passed, so the listing below is built from
        ' validated data.
        ReadMassGrid()

        ' This clears the previous text, because AddCalcDetails builds on mCalcDetails and old
        ' output would otherwise remain.
        mCalcDetails = ""

        AddCalcDetails("Masses")

        Dim objToLook As cMassObject

        For Each objToLook In mcolMassObjects
            ' Objects flagged "L" are listed with their Lx, Ly and Lz dimensions. Any other flag
            ' value lists the local mass moments of inertia instead. Both forms end with the X, Y
            ' and Z coordinates.
            If objToLook.MassInertiaIsUserDefinedFlag = "L" Then
                AddCalcDetails(objToLook.Description _
                & "   class.= " & objToLook.Classification _
                & "   mass= " & objToLook.Mass _
                & "  F/M= " & objToLook.MassInertiaIsUserDefinedFlag _
                & "  Lx= " & CStr(objToLook.Lx) _
                & "  Ly= " & CStr(objToLook.Ly) _
                & "  Lz= " & CStr(objToLook.Lz) _
                & "  X= " & CStr(objToLook.XCoordinate) _
                & "  Y= " & CStr(objToLook.YCoordinate) _
                & "  Z= " & CStr(objToLook.ZCoordinate))

            Else
                AddCalcDetails(objToLook.Description _
                & "   class.= " & objToLook.Classification _
                & "  mass= " & objToLook.Mass _
                & "  F/M= " & objToLook.MassInertiaIsUserDefinedFlag _
                & "  Ixx= " & CStr(objToLook.IxxMassLocal) _
                & "  Iyy= " & CStr(objToLook.IyyMassLocal) _
                & "  Izz= " & CStr(objToLook.IzzMassLocal) _
                & "  X= " & CStr(objToLook.XCoordinate) _
                & "  Y= " & CStr(objToLook.YCoordinate) _
                & "  Z= " & CStr(objToLook.ZCoordinate))

            End If
        Next

        ' Adds a line break to separate the per-object list from the summed totals.
        AddCalcDetails(vbCrLf)

        Dim mySumAll As New cMassObjectSum()
        ' Each sum is built from the whole collection and filtered by the code passed in, "A", "F"
        ' or "E". The third argument becomes the sum's Description, which heads its block and
        ' names the centroid line.
        mySumAll.GetObjectInertias(mcolMassObjects, "A", "Foundation & equipment")

        Dim myFoundationSum As New cMassObjectSum()
        myFoundationSum.GetObjectInertias(mcolMassObjects, "F", "Foundation only")

        Dim myEquipmentSum As New cMassObjectSum()
        myEquipmentSum.GetObjectInertias(mcolMassObjects, "E", "Equipment only")

        ' Each of the three blocks prints its mass unformatted, its centre of gravity to three
        ' decimals, and its inertias rounded to whole numbers with "0". For example, 1234.6 prints
        ' as 1235.
        With mySumAll
            AddCalcDetails(.Description)
            AddCalcDetails("Mass = " & CStr(.Mass))
            AddCalcDetails("C of G in global axis system")
            AddCalcDetails("X = " & Format(.XCoordinate, "0.000") _
            & "  Y=" & Format(.YCoordinate, "0.000") _
            & "  Z=" & Format(.ZCoordinate, "0.000"))

            AddCalcDetails("Mass moments of inertia about " & .Description & " centroid")
            AddCalcDetails("Ixx = " & Format(.IxxMassCoG, "0") _
            & "  Iyy=" & Format(.IyyMassCoG, "0") _
            & "  Izz=" & Format(.IzzMassCoG, "0"))

            AddCalcDetails("Mass moments of inertia about global origin")
            AddCalcDetails("Ixx = " & Format(.IxxMassOrigin, "0") _
            & "  Iyy=" & Format(.IyyMassOrigin, "0") _
            & "  Izz=" & Format(.IzzMassOrigin, "0"))

        End With

        AddCalcDetails(vbCrLf)

        With myFoundationSum
            AddCalcDetails(.Description)
            AddCalcDetails("Mass = " & CStr(.Mass))
            AddCalcDetails("C of G in global axis system")
            AddCalcDetails("X = " & Format(.XCoordinate, "0.000") _
            & "  Y=" & Format(.YCoordinate, "0.000") _
            & "  Z=" & Format(.ZCoordinate, "0.000"))

            AddCalcDetails("Mass moments of inertia about " & .Description & " centroid")
            AddCalcDetails("Ixx = " & Format(.IxxMassCoG, "0") _
            & "  Iyy=" & Format(.IyyMassCoG, "0") _
            & "  Izz=" & Format(.IzzMassCoG, "0"))

            AddCalcDetails("Mass moments of inertia about global origin")
            AddCalcDetails("Ixx = " & Format(.IxxMassOrigin, "0") _
            & "  Iyy=" & Format(.IyyMassOrigin, "0") _
            & "  Izz=" & Format(.IzzMassOrigin, "0"))

        End With

        AddCalcDetails(vbCrLf)

        With myEquipmentSum
            AddCalcDetails(.Description)
            AddCalcDetails("Mass = " & CStr(.Mass))
            AddCalcDetails("C of G in global axis system")
            AddCalcDetails("X = " & Format(.XCoordinate, "0.000") _
            & "  Y=" & Format(.YCoordinate, "0.000") _
            & "  Z=" & Format(.ZCoordinate, "0.000"))

            AddCalcDetails("Mass moments of inertia about " & .Description & " centroid")
            AddCalcDetails("Ixx = " & Format(.IxxMassCoG, "0") _
            & "  Iyy=" & Format(.IyyMassCoG, "0") _
            & "  Izz=" & Format(.IzzMassCoG, "0"))

            AddCalcDetails("Mass moments of inertia about global origin")
            AddCalcDetails("Ixx = " & Format(.IxxMassOrigin, "0") _
            & "  Iyy=" & Format(.IyyMassOrigin, "0") _
            & "  Izz=" & Format(.IzzMassOrigin, "0"))

        End With

        '   Display calc details
        txtResults.Text = ""
        ' Shows the rebuilt text, replacing whatever was displayed before.
        txtResults.Text = mCalcDetails

    End Sub
#End Region

End Class
