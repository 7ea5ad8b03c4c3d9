' Prints a one-page summary of a beam blast check that uses an equivalent single-degree-of-freedom
' oscillator. The page shows the SDOF properties, the load-time history, the displacement
' response, section data, the beam response and support reactions, and two result images drawn on
' the right. PrintSDOFoutput is given the PrintPageEventArgs of a print handler and calls
' PrintCalcSheetHeaderNET first, abandoning the page when that returns False. It only reads
' form-level fields and the picResults_0/picResults_1 images, so these must be filled by the
' calculation before printing starts.
Imports UserData_NET

Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

    'beam data
    'beam response from frmSDOF

#Region "Printing"
    
    ''' <summary>
    ''' Draws the whole report onto the single page in e. lngArea is the running vertical position
    ''' in page units, and each printed row moves it down by one linSpace, so rows added or removed
    ''' shift everything below them.
    ''' </summary>
    Private Sub PrintSDOFoutput(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim tabSize As Integer
        Dim lngArea As Single
        Dim linSpace As Single
        Dim strOut As String


        ' Each column stop is one tenth of the printable width, and assigning to an Integer rounds
        ' it. For a width of 650 this gives 65, so x3 = X+130, x4 = X+195, x5 = X+260 and x7 =
        ' X+390.
        tabSize = e.MarginBounds.Width / 10
        'Set before we start, and in this case, it also sets for the rest of the pages being printed.
        Dim x1 As Integer = e.MarginBounds.X
        Dim x2 As Single = x1 + tabSize
        Dim x3 As Single = x1 + 2 * tabSize
        Dim x4 As Single = x1 + 3 * tabSize
        Dim x5 As Single = x1 + 4 * tabSize
        Dim x6 As Single = x1 + 5 * tabSize
        Dim x7 As Single = x1 + 6 * tabSize
        Dim x8 As Single = x1 + 7 * tabSize
        Dim x9 As Single = x1 + 8 * tabSize
        Dim x10 As Single = x1 + 9 * tabSize
        ' Courier New is fixed-width, so the space-padded labels below line up their "=" signs.
        ' Both fonts are disposed on the early exit and again at the end.
        Dim f10Regular As New Font("Courier New", 10, FontStyle.Regular)
        Dim f10Bold As New Font("Courier New", 10, FontStyle.Bold)
        ' The line height is measured against this page's Graphics, so row spacing follows the
        ' printer's resolution and not a fixed number.
        linSpace = f10Regular.GetHeight(e.Graphics)
        Dim fBox As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim pictSize As New RectangleF

        ' When the header prints, the body starts at a fixed Y of 180, whatever the header's
        ' actual height. When it does not, only the fonts are released and nothing else is drawn.
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            lngArea = 180
        Else
            f10Regular.Dispose()
            f10Bold.Dispose()
            Exit Sub
        End If
        e.Graphics.DrawString("Beam check", f10Bold, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Section    : " & mSectionID, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        ' The upward-blast note appears only when the direction equals BL_UP. Any other value adds
        ' no line here.
        If mBlastDirection = BL_UP Then
            e.Graphics.DrawString("Blast load is upwards. Some displacement and shear signs change.", f10Regular, Brushes.Black, x1, lngArea)
            lngArea += linSpace
        End If
        lngArea += linSpace
        e.Graphics.DrawString("Equivalent SDOF oscillator.", f10Bold, Brushes.Black, x1, lngArea)
        lngArea += linSpace

        ' Masses print as they are stored in kg. The stiffness is divided by 1000, so mKe is held
        ' in N/m; for example 2500000 prints as "2500.00".
        e.Graphics.DrawString("Total mass on beam (kg) = " & Format(mMassTotal, "0.0"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Equiv. SDOF mass   (kg) = " & Format(mSDOFmass, "0.0"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Stiffness        (kN/m) = " & Format(mKe / 1000, "0.00"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Period              (s) = " & Format(mSDOFperiod, "0.0000"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace

        e.Graphics.DrawString("Applied loading", f10Bold, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("time (s)", f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString("F(t)  (kN)", f10Regular, Brushes.Black, x3, lngArea)
        lngArea += linSpace
        ' Rows run from 1 to the upper bound of the first dimension, so row 0 is never printed.
        ' Column 1 is time and column 2 is force divided by 1000 for kN, both drawn with default
        ' conversion and no format. For example (0.005, 150000) prints "0.005" and "150". A long
        ' history pushes every later section further down the page.
        For i As Integer = 1 To UBound(mLoadTimeHistory, 1)
            e.Graphics.DrawString(mLoadTimeHistory(i, 1), f10Regular, Brushes.Black, x1, lngArea)
            e.Graphics.DrawString(mLoadTimeHistory(i, 2) / 1000, f10Regular, Brushes.Black, x3, lngArea)
            lngArea += linSpace
        Next

        lngArea += linSpace
        e.Graphics.DrawString("SDOF response.", f10Bold, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Displacements (mm)", f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        ' Displacement fields are held in metres and multiplied by 1000 for mm, so 0.0123 prints
        ' as "12.30". The yield limits use three decimals.
        strOut = "Maximum (+ve) disp.        = " & Format(mMaxDynamicDisplacement * 1000, "0.00")
        e.Graphics.DrawString(strOut, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        strOut = "Min (after max. +ve) disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00")
        e.Graphics.DrawString(strOut, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        strOut = "Max. plastic disp.         = " & Format(mPlasticDisplacement * 1000, "0.000")
        e.Graphics.DrawString(strOut, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        strOut = "Elastic limit +ve          = " & Format(mYieldDisplacementC * 1000, "0.000")
        e.Graphics.DrawString(strOut, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        strOut = "Elastic limit -ve          = " & Format(mYieldDisplacementT * 1000, "0.000")
        e.Graphics.DrawString(strOut, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        ' The damping ratio is stored as a fraction, so 0.05 prints as "5.00".
        strOut = "Damping %                  = " & Format(mDampingRatio * 100, "0.00")
        e.Graphics.DrawString(strOut, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace

        ' The total displacement is listed with its static part and its dynamic maximum and
        ' minimum, which repeat the values printed above.
        e.Graphics.DrawString("Displacements (mm)", f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Total displacement = " & Format(mAbsMaxDisplacement * 1000, "0.00"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString(" static = " & Format(mStaticDisplacement * 1000, "0.00"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString(" dynamic (max) = " & Format(mMaxDynamicDisplacement * 1000, "0.00"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("         (min) = " & Format(mMinDynamicDisplacement * 1000, "0.00"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        ' Chr(181) supplies the µ sign in the usual Windows code page, used here as the ductility
        ' symbol.
        e.Graphics.DrawString("Ductility  " & Chr(181) & "  = " & Format(mMuMaximum, "0.00"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace

        e.Graphics.DrawString("Section data.", f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Section   : " & mSectionID, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        ' Section dimensions are concatenated without a format, so they print in the field's
        ' default string form.
        e.Graphics.DrawString("Depth    = " & mS.Depth, f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString("Web tw = " & mS.tweb, f10Regular, Brushes.Black, x3, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Flange B = " & mS.Bflange, f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString("Flange T = " & mS.Tflange, f10Regular, Brushes.Black, x3, lngArea)
        e.Graphics.DrawString("Plate : " & Format(mPlateWeff, "0.0") & " x " & mPlateT, f10Regular, Brushes.Black, x5, lngArea)
        lngArea += linSpace
        ' Ix and Sx use a scientific format with two digits before the point, because these values
        ' in mm4 and mm3 are large.
        e.Graphics.DrawString("Ix (mm4)  = " & Format(mIx, "00.00e+00"), f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString("Sx (mm3)  = " & Format(mSx, "00.00e+00"), f10Regular, Brushes.Black, x4, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Fy elastic = " & Format(mFy, "0.00"), f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString("Fy plastic   = " & Format(mFyStrain, "0.00"), f10Regular, Brushes.Black, x4, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Mp elastic = " & Format(mMpx_el, "0.0"), f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString("Mp plastic   = " & Format(mMpx_pl, "0.0"), f10Regular, Brushes.Black, x4, lngArea)
        lngArea += linSpace
        ' A response type of 1 reports the elastic moment as the one used. Any other value reports
        ' the plastic moment.
        If mResponseType = 1 Then
            e.Graphics.DrawString("Mp used = " & Format(mMpx_el, "0.0"), f10Regular, Brushes.Black, x1, lngArea)
        Else
            e.Graphics.DrawString("Mp used = " & Format(mMpx_pl, "0.0"), f10Regular, Brushes.Black, x1, lngArea)
        End If
        lngArea += 2 * linSpace

        e.Graphics.DrawString("Beam response.", f10Bold, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        ' The static load is stored in N and divided by 1000 for kN.
        e.Graphics.DrawString("Static load  (kN) = " & Format(mWstatic / 1000, "0.00"), f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace

        ' These descriptive lines print the raw field values. The blast direction therefore shows
        ' the stored code that was compared with BL_UP above, not a word.
        e.Graphics.DrawString("Static loading     : " & mBeamMass, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Blast loading      : " & mBeamLoading, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Blast direction    : " & mBlastDirection, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Response           : " & mstrResponseDesc, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Supports           : " & mBeamSupports, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace
        e.Graphics.DrawString("Span               : " & mSpan, f10Regular, Brushes.Black, x1, lngArea)
        lngArea += linSpace

        ' The reactions table has three columns: the label at x1, the maximum at x3 and the
        ' minimum at x5.
        e.Graphics.DrawString("Reactions (kN)", f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString("Max", f10Regular, Brushes.Black, x3, lngArea)
        e.Graphics.DrawString("Min", f10Regular, Brushes.Black, x5, lngArea)
        lngArea += linSpace

        e.Graphics.DrawString("At 1 dynamic :", f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString(Format(mMaxDynReaction1 / 1000, "0.00"), f10Regular, Brushes.Black, x3, lngArea)
        e.Graphics.DrawString(Format(mMinDynReaction1 / 1000, "0.00"), f10Regular, Brushes.Black, x5, lngArea)
        lngArea += linSpace

        ' A static reaction has a single value, so the same figure fills both the Max and Min
        ' columns.
        e.Graphics.DrawString("At 1 static  :", f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString(Format(mStatReaction1 / 1000, "0.00"), f10Regular, Brushes.Black, x3, lngArea)
        e.Graphics.DrawString(Format(mStatReaction1 / 1000, "0.00"), f10Regular, Brushes.Black, x5, lngArea)
        lngArea += linSpace

        ' Totals come from their own fields and are not summed here from the dynamic and static
        ' rows.
        e.Graphics.DrawString("At 1 TOTAL   :", f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString(Format(mMaxTotReaction1 / 1000, "0.00"), f10Regular, Brushes.Black, x3, lngArea)
        e.Graphics.DrawString(Format(mMinTotReaction1 / 1000, "0.00"), f10Regular, Brushes.Black, x5, lngArea)
        lngArea += linSpace

        e.Graphics.DrawString("At 2 dynamic :", f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString(Format(mMaxDynReaction2 / 1000, "0.00"), f10Regular, Brushes.Black, x3, lngArea)
        e.Graphics.DrawString(Format(mMinDynReaction2 / 1000, "0.00"), f10Regular, Brushes.Black, x5, lngArea)
        lngArea += linSpace


        e.Graphics.DrawString("At 2 static  :", f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString(Format(mStatReaction2 / 1000, "0.00"), f10Regular, Brushes.Black, x3, lngArea)
        e.Graphics.DrawString(Format(mStatReaction2 / 1000, "0.00"), f10Regular, Brushes.Black, x5, lngArea)
        lngArea += linSpace

        e.Graphics.DrawString("At 2 TOTAL   :", f10Regular, Brushes.Black, x1, lngArea)
        e.Graphics.DrawString(Format(mMaxTotReaction2 / 1000, "0.00"), f10Regular, Brushes.Black, x3, lngArea)
        e.Graphics.DrawString(Format(mMinTotReaction2 / 1000, "0.00"), f10Regular, Brushes.Black, x5, lngArea)
        lngArea += linSpace

        ' The images sit at column x7 at fixed Y positions of 250 and 600, each 300 units wide.
        ' The height keeps the first image's aspect ratio: an 800×600 image gives a height of 225.
        pictSize.X = x7
        pictSize.Y = 250
        pictSize.Width = 300
        pictSize.Height = pictSize.Width * picResults_0.Image.Height / picResults_0.Image.Width
        e.Graphics.DrawImage(picResults_0.Image, pictSize)
        ' The rectangle is reused, so the second image is drawn with the first image's height.
        ' Both images must be loaded, or reading their size or drawing them fails.
        pictSize.X = x7
        pictSize.Y = 600
        e.Graphics.DrawImage(picResults_1.Image, pictSize)
        ' The fonts are created on every page, so they are released here at the end of each call.
        f10Regular.Dispose()
        f10Bold.Dispose()

    End Sub



#End Region


End Class
