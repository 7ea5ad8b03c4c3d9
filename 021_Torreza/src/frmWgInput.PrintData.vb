' Prints the wave calculation sheet as a run of pages. PrintWaveData draws the sheet header, the
' wave parameters, any current parameters and the axis notes, then passes the running vertical
' position y to PrintSurfaceData, which lists the surface point values. PrintNodeResults always
' begins under a continuation header and lists velocities, accelerations and pressures at each
' node. Both tables break across pages by setting HasMorePages and storing where to resume, in ht
' or in hu and hv, and the shared mPageCount tells a later call whether it is resuming. Each
' routine builds its own fonts, pens and brushes and releases them through DisposePrintObjects on
' every exit after they are created.
Imports wpfColBlockWaveLib
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Printing
Imports WaveLib2014
Imports WaveLib2014.cWaveAnalysis
Imports SectProps

Partial Friend Class frmWgInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of the surface point where PrintSurfaceData resumes on the next page. It is set to 1
    ''' when the table starts and to the row after the last printed one at a page break. Because it
    ''' is a Short, x_points must stay within the Short range.
    ''' </summary>
    Private ht As Short
    ''' <summary>
    ''' Level index where PrintNodeResults resumes. Levels count down. It keeps the level that was
    ''' being printed when the page filled, because that level may still have points left.
    ''' </summary>
    Private hu As Short
    ''' <summary>
    ''' Point index within level hu where PrintNodeResults resumes. It equals x_points + 1 when the
    ''' page fills on a level's last point; that level then prints nothing more and the loop moves
    ''' to the next lower level.
    ''' </summary>
    Private hv As Short

    ''' <summary>
    ''' Disposes each object passed and skips Nothing entries, so every exit can hand over the whole
    ''' set of fonts, pens and brushes in one call.
    ''' </summary>
    Private Sub DisposePrintObjects(ByVal ParamArray items As IDisposable())
        For Each item As IDisposable In items
            If item IsNot Nothing Then item.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Draws the first page: header, run details, wave parameters and notes, then the surface table
    ''' continues straight on at the current y. Because y is ByRef, the caller sees where drawing
    ''' ended.
    ''' </summary>
    Private Sub PrintWaveData(ByVal e As PrintPageEventArgs, ByRef y As Single)
        ' variables used in printing.
        Dim PrintFont3 As Font
        Dim PrintFont4 As Font
        Dim pFont1 As Font
        Dim pen1 As Pen
        Dim pen2 As Pen
        Dim brushBlue As SolidBrush
        Dim brushBlack As SolidBrush
        Dim dc As Integer
        Dim ColDate As Date
        Dim LineHeight As Single
        Dim it, leftIt As Integer
        Dim cup As cCurrentData
        Dim prbox1 As RectangleF
        Dim s As String
        Dim x1, x2, x3, x4, x5, x6, x7, x8, x9, x10 As Single

        ' A False result ends the page before any drawing objects are created, so nothing needs
        ' disposing on this exit.
        If General1.PrintCalcSheetHeaderNET(g2DRegisteredUser, e, False) = False Then Exit Sub
        ' The body starts 180 units down, which is 1.8 inches under the default printer page unit
        ' of hundredths of an inch.
        y = 3 * 60

        'Determine a dc, so that 10 columns fit across the page
        dc = e.MarginBounds.Width / 10
        ' dc is an Integer, so the width/10 quotient is rounded to even. A margin 655 wide gives
        ' 66 and one 645 wide gives 64. The ten column starts x1 to x10 are whole multiples of dc
        ' from the left margin.
        x1 = e.MarginBounds.X
        x2 = x1 + dc
        x3 = x1 + 2 * dc
        x4 = x1 + 3 * dc
        x5 = x1 + 4 * dc
        x6 = x1 + 5 * dc
        x7 = x1 + 6 * dc
        x8 = x1 + 7 * dc
        x9 = x1 + 8 * dc
        x10 = x1 + 9 * dc

        'Font changed to Courier New.
        PrintFont3 = New Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        PrintFont4 = New Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        pen1 = New Pen(Color.Black, 1)
        pen2 = New Pen(Color.Red, 1)
        pFont1 = New Font("Arial", 8, System.Drawing.FontStyle.Regular)
        brushBlue = New SolidBrush(Color.Red)
        brushBlack = New SolidBrush(Color.Black)
        ' Row spacing comes from the regular Courier font's height on this Graphics, so every y
        ' step below is one or two lines of that font.
        LineHeight = PrintFont3.GetHeight(e.Graphics)
        Dim SizeF1 As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ColDate = Today
        e.Graphics.DrawString("Program Wave. " & g2DFrameVersion, PrintFont3, Brushes.Black, x1, y)
        e.Graphics.DrawString("Run on " & Date_dd_mm_yyyy(), PrintFont3, Brushes.Black, x5, y)
        y = y + 2 * LineHeight

        ' With current data, a table of current levels is printed and the input period is shown
        ' beside the period actually used. Without it, only mTused appears, on one line with the
        ' other parameters.
        If (mUseCurrentData) Then
            s = "Current applied in same direction as wave. (includes blockage factor=" & mCurrentBlockageFactor & ")"
            e.Graphics.DrawString(s, PrintFont3, System.Drawing.Brushes.Black, x1, y)
            y = y + 1 * LineHeight
            e.Graphics.DrawString("From seabed", PrintFont3, System.Drawing.Brushes.Black, x1, y)
            e.Graphics.DrawString("velocity", PrintFont3, System.Drawing.Brushes.Black, x3, y)
            y = y + 1 * LineHeight
            For Each cup In mcolCurrentDataSets
                ' Level is scaled by the still water depth to print a height above the seabed. For
                ' example, a level of 0.5 in 20 m of water prints as 10.0.
                e.Graphics.DrawString(Format(cup.Level * mWave.StillWaterDepth, "0.0"), PrintFont3, System.Drawing.Brushes.Black, x1, y)
                ' The velocity printed is the blockage-adjusted value, matching the factor quoted
                ' in the heading line.
                e.Graphics.DrawString(Format(cup.Vel_X_blockage, "0.00"), PrintFont3, System.Drawing.Brushes.Black, x3, y)
                y = y + 1 * LineHeight
            Next cup
            y = y + 1 * LineHeight
            e.Graphics.DrawString("Wave height  =" & mWave.WaveHeight, PrintFont3, System.Drawing.Brushes.Black, x1, y)
            e.Graphics.DrawString("Period input =" & mWave.WavePeriod, PrintFont3, System.Drawing.Brushes.Black, x4, y)
            e.Graphics.DrawString("Period used =" & Format(mTused, "0.00"), PrintFont3, System.Drawing.Brushes.Black, x7, y)
            y = y + 1 * LineHeight
            e.Graphics.DrawString("Still water depth =" & mWave.StillWaterDepth, PrintFont3, System.Drawing.Brushes.Black, x1, y)
            e.Graphics.DrawString("Celerity   =" & Format(mWave.Celerity, "0.00"), PrintFont3, System.Drawing.Brushes.Black, x5, y)
            y = y + 1 * LineHeight
        Else
            e.Graphics.DrawString("Wave height =" & mWave.WaveHeight, PrintFont3, System.Drawing.Brushes.Black, x1, y)
            e.Graphics.DrawString("Period =" & mTused, PrintFont3, System.Drawing.Brushes.Black, x3, y)
            s = "Still water depth =" & mWave.StillWaterDepth
            e.Graphics.DrawString(s, PrintFont3, System.Drawing.Brushes.Black, x5, y)
            s = "Celerity =" & Format(mWave.Celerity, "0.00")
            e.Graphics.DrawString(s, PrintFont3, System.Drawing.Brushes.Black, x8, y)
            y = y + 1 * LineHeight
        End If
        s = "Wave theory = " & mWave.WaveTheory
        e.Graphics.DrawString(s, PrintFont3, System.Drawing.Brushes.Black, x1, y)
        e.Graphics.DrawString("Wavelength = " & Format(mWave.WaveLength, "0.00"), PrintFont3, System.Drawing.Brushes.Black, x5, y)
        y = y + 1 * LineHeight
        e.Graphics.DrawString("Crest elev  = " & Format(mWave.CrestHeight, "0.00"), PrintFont3, System.Drawing.Brushes.Black, x1, y)
        ' Lambda and kd are printed only for Stokes fifth order, on the crest elevation line.
        If mWave.WaveTheoryKey = ModWaveAnal.enumWaveTheory.StokesFifth Then
            e.Graphics.DrawString("Lambda = " & Format(mWave.Lambda, "0.00000"), PrintFont3, System.Drawing.Brushes.Black, x5, y)
            e.Graphics.DrawString("kd = " & Format(mWave.K_D, "0.000"), PrintFont3, System.Drawing.Brushes.Black, x8, y)
        End If
        y = y + 1 * LineHeight
        s = "Wave kinematics factor applied to horizontal wave velocity and acceleration = " & mWaveKinematicsFactor
        e.Graphics.DrawString(s, PrintFont3, System.Drawing.Brushes.Black, x1, y)
        y = y + 2 * LineHeight

        e.Graphics.DrawString("u and v are the horizontal and vertical wave axes respectively.", PrintFont3, System.Drawing.Brushes.Black, x1, y)
        y = y + 1 * LineHeight
        e.Graphics.DrawString("Origin is on the seabed, beneath the crest.", PrintFont3, System.Drawing.Brushes.Black, x1, y)
        y = y + 1 * LineHeight
        e.Graphics.DrawString("Units are metres, sec", PrintFont3, System.Drawing.Brushes.Black, x1, y)
        y = y + 1 * LineHeight
        e.Graphics.DrawString(" (normal = total component of u and v velocities, normal", PrintFont3, System.Drawing.Brushes.Black, x1, y)
        y = y + 1 * LineHeight
        e.Graphics.DrawString(" to the water surface (for wave slam).)", PrintFont3, System.Drawing.Brushes.Black, x1, y)
        y = y + 2 * LineHeight
        ' A zero mPageCount makes PrintSurfaceData keep the y passed in, so the surface table
        ' starts on this same page below the notes.
        mPageNumber = 1
        Call PrintSurfaceData(e, y)
        ' Only this routine's own objects are released here; PrintSurfaceData created and released
        ' its own set.
        DisposePrintObjects(PrintFont3, PrintFont4, pFont1, pen1, pen2, brushBlue, brushBlack)
    End Sub
    ''' <summary>
    ''' Prints one row per surface index from 1 to x_points, over as many pages as needed. On a
    ''' fresh start it continues at the caller's y. When resuming, it draws the continuation header,
    ''' restarts at 180 and picks up at row ht.
    ''' </summary>
    Private Sub PrintSurfaceData(ByVal e As PrintPageEventArgs, ByRef y As Single)
        ' variables used in printing.
        Dim PrintFont3 As Font
        Dim PrintFont4 As Font
        Dim pFont1 As Font
        Dim pen1 As Pen
        Dim pen2 As Pen
        Dim brushBlue As SolidBrush
        Dim brushBlack As SolidBrush
        Dim dc As Integer
        Dim ColDate As Date
        Dim i As Integer
        Dim LineHeight As Single
        Dim it As Integer
        Dim cup As cCurrentData
        Dim prbox1 As RectangleF
        Dim s As String
        Dim x1, x2, x3, x4, x5, x6, x7, x8, x9, x10 As Single

        'Determine a dc, so that 10 columns fit across the page
        dc = e.MarginBounds.Width / 10
        x1 = e.MarginBounds.X
        x2 = x1 + dc
        x3 = x1 + 2 * dc
        x4 = x1 + 3 * dc
        x5 = x1 + 4 * dc
        x6 = x1 + 5 * dc
        x7 = x1 + 6 * dc
        x8 = x1 + 7 * dc
        x9 = x1 + 8 * dc
        x10 = x1 + 9 * dc

        'Font changed to Courier New.
        PrintFont3 = New Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        PrintFont4 = New Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        pen1 = New Pen(Color.Black, 1)
        pen2 = New Pen(Color.Red, 1)
        pFont1 = New Font("Arial", 8, System.Drawing.FontStyle.Regular)
        brushBlue = New SolidBrush(Color.Red)
        brushBlack = New SolidBrush(Color.Black)
        LineHeight = PrintFont3.GetHeight(e.Graphics)
        Dim SizeF1 As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim i1 As Short
        If mPageCount = 0 Then
            i1 = 1
            ' ht is reset here so a value left over from an earlier print cannot shift the start
            ' of the table.
            ht = 1
        Else
            i1 = ht
            Call General1.PrintCalcSheetContinuationHeaderNET(e, False)
            y = 3 * 60
        End If
        e.Graphics.DrawString("Surface data", PrintFont4, Brushes.Black, x1, y)
        y = y + 1 * LineHeight
        e.Graphics.DrawString("u coord", PrintFont3, System.Drawing.Brushes.Black, x1, y)
        e.Graphics.DrawString("elevation", PrintFont3, System.Drawing.Brushes.Black, x2, y)
        e.Graphics.DrawString("u vel", PrintFont3, System.Drawing.Brushes.Black, x3, y)
        e.Graphics.DrawString("v vel", PrintFont3, System.Drawing.Brushes.Black, x4, y)
        e.Graphics.DrawString("u acc", PrintFont3, System.Drawing.Brushes.Black, x5, y)
        e.Graphics.DrawString("v acc", PrintFont3, System.Drawing.Brushes.Black, x6, y)
        e.Graphics.DrawString("slope", PrintFont3, System.Drawing.Brushes.Black, x7, y)
        ' Slope is printed to six decimals, so column x8 is left empty to hold its wider text and
        ' normal moves to x9.
        e.Graphics.DrawString("normal", PrintFont3, System.Drawing.Brushes.Black, x9, y)

        y = y + LineHeight
        For i = i1 To x_points
            e.Graphics.DrawString(Format(wgs_uloc(i), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x1, y)
            e.Graphics.DrawString(Format(wgs_vloc(i), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x2, y)
            e.Graphics.DrawString(Format(wgs_u(i), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x3, y)
            e.Graphics.DrawString(Format(wgs_v(i), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x4, y)
            e.Graphics.DrawString(Format(wgs_udot(i), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x5, y)
            e.Graphics.DrawString(Format(wgs_vdot(i), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x6, y)
            e.Graphics.DrawString(Format(wgs_slope(i), "0.000000"), PrintFont3, System.Drawing.Brushes.Black, x7, y)
            e.Graphics.DrawString(Format(wgs_normal(i), "0.00"), PrintFont3, System.Drawing.Brushes.Black, x9, y)

            y = y + 1 * LineHeight
            ' The page break test runs after a row is drawn, so the row that crosses 85% of the
            ' bottom margin stays on this page and the next page starts at the following index.
            ' For example, with Bottom = 1000, rows stop once y reaches 850.
            If y >= 0.85 * e.MarginBounds.Bottom Then
                e.HasMorePages = True
                ht = i + 1
                ' A nonzero mPageCount is how the next call knows to resume rather than start
                ' over.
                mPageCount = mPageCount + 1
                DisposePrintObjects(PrintFont3, PrintFont4, pFont1, pen1, pen2, brushBlue, brushBlack)
                Exit Sub
            End If
        Next i

        ' The shared counter must be reset on completion. PrintNodeResults reads the same
        ' mPageCount, and a leftover nonzero value would make it resume from hu and hv instead of
        ' starting at level y_points.
        mPageCount = 0

        y = y + LineHeight
        DisposePrintObjects(PrintFont3, PrintFont4, pFont1, pen1, pen2, brushBlue, brushBlack)

    End Sub

    ''' <summary>
    ''' Prints every level from y_points down to 1 and, within each, every point from 1 to x_points.
    ''' It records mPageNumber as 2 and keeps its resume position in hu and hv.
    ''' </summary>
    Private Sub PrintNodeResults(ByVal e As PrintPageEventArgs, ByRef y As Single)
        ' variables used in printing.
        Dim PrintFont3 As Font
        Dim PrintFont4 As Font
        Dim pFont1 As Font
        Dim pen1 As Pen
        Dim pen2 As Pen
        Dim brushBlue As SolidBrush
        Dim brushBlack As SolidBrush
        Dim dc As Integer
        Dim ColDate As Date
        Dim i As Integer
        Dim j As Integer
        Dim LineHeight As Single
        Dim cup As cCurrentData
        Dim prbox1 As RectangleF
        Dim s As String
        Dim x1, x2, x3, x4, x5, x6, x7, x8, x9, x10 As Single

        'Determine a dc, so that 10 columns fit across the page
        dc = e.MarginBounds.Width / 10
        x1 = e.MarginBounds.X
        x2 = x1 + dc
        x3 = x1 + 2 * dc
        x4 = x1 + 3 * dc
        x5 = x1 + 4 * dc
        x6 = x1 + 5 * dc
        x7 = x1 + 6 * dc
        x8 = x1 + 7 * dc
        x9 = x1 + 8 * dc
        x10 = x1 + 9 * dc

        'Font changed to Courier New.
        PrintFont3 = New Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        PrintFont4 = New Font("Courier New", 10, System.Drawing.FontStyle.Bold)
        pen1 = New Pen(Color.Black, 1)
        pen2 = New Pen(Color.Red, 1)
        pFont1 = New Font("Arial", 8, System.Drawing.FontStyle.Regular)
        brushBlue = New SolidBrush(Color.Red)
        brushBlack = New SolidBrush(Color.Black)
        LineHeight = PrintFont3.GetHeight(e.Graphics)
        Dim SizeF1 As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        mPageNumber = 2
        Dim j1 As Short
        Dim i1 As Short
        ' A fresh start begins at the top level and the first point; a resumed page takes the
        ' saved level and point.
        If mPageCount = 0 Then
            j1 = y_points
            i1 = 1
        Else
            j1 = hu
            i1 = hv
        End If


        ' Unlike PrintSurfaceData, this routine applies the continuation header and the top y on
        ' every call, so the incoming y value is discarded.
        Call General1.PrintCalcSheetContinuationHeaderNET(e, False)
        y = 3 * 60
        e.Graphics.DrawString("Node results", PrintFont4, Brushes.Black, x1, y)
        y = y + 1 * LineHeight
        e.Graphics.DrawString("u coord", PrintFont3, System.Drawing.Brushes.Black, x1, y)
        e.Graphics.DrawString("elev", PrintFont3, System.Drawing.Brushes.Black, x2, y)
        e.Graphics.DrawString("u vel", PrintFont3, System.Drawing.Brushes.Black, x3, y)
        e.Graphics.DrawString("v vel", PrintFont3, System.Drawing.Brushes.Black, x4, y)

        e.Graphics.DrawString("u acc", PrintFont3, System.Drawing.Brushes.Black, x5, y)
        e.Graphics.DrawString("v acc", PrintFont3, System.Drawing.Brushes.Black, x6, y)
        e.Graphics.DrawString("pressure kPa", PrintFont3, System.Drawing.Brushes.Black, x7, y)

        y = y + LineHeight
        ' Levels are printed from the highest index down, with a blank line after each level.
        For i = j1 To 1 Step -1
            For j = i1 To x_points
                e.Graphics.DrawString(Format(wg_uloc(i, j), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x1, y)
                e.Graphics.DrawString(Format(wg_vloc(i, j), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x2, y)
                e.Graphics.DrawString(Format(wg_u(i, j), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(Format(wg_v(i, j), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x4, y)
                e.Graphics.DrawString(Format(wg_udot(i, j), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x5, y)
                e.Graphics.DrawString(Format(wg_vdot(i, j), "0.000"), PrintFont3, System.Drawing.Brushes.Black, x6, y)
                ' Pressure is divided by 1000 to match the kPa heading. A value of 12345 prints as
                ' 12.3.
                e.Graphics.DrawString(Format(wg_pressure(i, j) / 1000, "0.0"), PrintFont3, System.Drawing.Brushes.Black, x7, y)

                y = y + 1 * LineHeight
                If y >= 0.85 * e.MarginBounds.Bottom Then
                    ' The current level is kept and the point index advanced, so the next page can
                    ' continue part-way through a level.
                    hu = i
                    hv = j + 1
                    mPageCount = mPageCount + 1
                    e.HasMorePages = True
                    DisposePrintObjects(PrintFont3, PrintFont4, pFont1, pen1, pen2, brushBlue, brushBlack)
                    Exit Sub
                End If
            Next
            ' Only the first level printed after a resume starts part-way; every later level
            ' starts at point 1.
            i1 = 1
            y = y + LineHeight
        Next i
        ' Clearing the counter marks the table as finished, so the next print of either table
        ' starts from its beginning.
        mPageCount = 0
        DisposePrintObjects(PrintFont3, PrintFont4, pFont1, pen1, pen2, brushBlue, brushBlack)
    End Sub
End Class
