' Prints a single-page calculation sheet for a stiffened plate check through a PrintPage handler.
' Print_Output draws the header, title, lengths, section data and two images, and calls
' PrintDesignLoads and PrintCodeCheck to draw the loads, stresses and interaction ratios. It
' finishes with a pass/fail line and three footer lines. The routines share one vertical cursor y,
' passed ByRef, so each block starts where the previous one ended. Every routine lays out text on
' a ten-column grid derived from the page margins, using 10 pt Courier New fonts that it creates
' and disposes itself.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Partial Public Class frmC201
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles one PrintPage event and draws the whole sheet top to bottom; HasMorePages is never
    ''' set, so the printout is always this one page.
    ''' </summary>
    Sub Print_Output(ByVal sender As Object, ByVal e As PrintPageEventArgs)


		Dim column_width As Integer
		Dim x, x2, x3, x4, x5, x6, x7, x8, x9 As Single
		Dim y, y_plot As Single
        Dim LeftMargin As Integer
		Dim Ok As Boolean

        ' The shared header routine decides whether printing goes ahead; when it returns False
        ' nothing else is drawn on the page.
        Ok = PrintCalcSheetHeaderNET(mRegisteredUser, e, False)
        If Ok = False Then Exit Sub
		
		' The body starts at a fixed 170 units down the page, below whatever the header routine
		' drew.
		y = 170
		
		LeftMargin = e.MarginBounds.X
		' Integer/Integer division gives a Double that is rounded into the Integer (banker's
		' rounding under Option Strict Off), e.g. width 625 gives 62.5 and then 62, while 635
		' gives 63.5 and then 64.
		column_width = e.MarginBounds.Width / 10
		
		'               Columns	  2 ,       3 ,       4 ,       5 ,       6 ,       7 ,       8 ,       9 ,     10
		x = LeftMargin + column_width
		x2 = LeftMargin + 2 * column_width
		x3 = LeftMargin + 3 * column_width
		x4 = LeftMargin + 4 * column_width
		x5 = LeftMargin + 5 * column_width
		x6 = LeftMargin + 6 * column_width
		x7 = LeftMargin + 7 * column_width
		x8 = LeftMargin + 8 * column_width
		x9 = LeftMargin + 9 * column_width
		' Monospaced fonts keep the "name = value" labels aligned; all three are disposed at the
		' end of this routine.
		Dim Fonts As New Font("Courier New", CSng(10), FontStyle.Regular)
		Dim Bold As New Font("Courier New", CSng(10), FontStyle.Bold)
		Dim ul As New Font("Courier New", CSng(10), FontStyle.Underline Or FontStyle.Bold)
		
		
		' One text line height, in the page units of this Graphics, is the step used to advance y
		' throughout.
		Dim height As Single = Fonts.GetHeight(e.Graphics)
		
		Dim pt As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		Dim rect As New RectangleF

        e.Graphics.DrawString(mTitle, Bold, Brushes.Black, LeftMargin, y)
        y = y + 2 * height
        ' PrintDesignLoads moves y past the loads block and returns in y_plot the y where the
        ' "Stresses (MPa)" heading starts; the Single y_plot is copied into and back out of the
        ' ByRef Double parameter.
        PrintDesignLoads(e, y, y_plot)
        y = y + 2 * height
        ' The stress picture is drawn at 90% of the on-screen control size in column 6 (x5), level
        ' with the stresses text on the left half of the page.
        rect.Width = 0.9 * picStresses.Width
        rect.Height = 0.9 * picStresses.Height
        rect.X = x5
        rect.Y = y_plot
        e.Graphics.DrawImage(picStresses.Image, rect)
		
		e.Graphics.DrawString("Lengths    (mm)", Bold, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString(" Unbraced segment Lt = " & mLt, Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString(" Column buckling Lk = " & mLk, Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString(" Stiffener c/c = " & mBFcc, Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString(" Stiffener span = " & mSpan, Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString(" Girder span = " & mLgirder, Fonts, Brushes.Black, LeftMargin, y)
		y = y + 2 * height
		
		e.Graphics.DrawString("Section  ", Bold, Brushes.Black, LeftMargin, y)
		y = y + 1 * height
		e.Graphics.DrawString(mS.UserSectionID, Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString("Plate    Se = " & Format(mS.PlateEffectiveWidth, "0.0"), Fonts, Brushes.Black, LeftMargin, y)
		e.Graphics.DrawString("t = " & mS.PlateThickness, Fonts, Brushes.Black, x3, y)
		y = y + height
		e.Graphics.DrawString("Fy of plate     (MPa) = " & CStr(mFy_plate), Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString("Fy of stiffener (MPa) = " & CStr(mFy_BF), Fonts, Brushes.Black, LeftMargin, y)
		
		' The 110 x 110 section sketch goes in column 8; y - 4 * height moves back up the four
		' lines drawn since the "Section" heading, so the sketch's top lines up with that heading.
		rect.Width = 110
		rect.Height = 110
		rect.X = x7
		rect.Y = y - 4 * height
		e.Graphics.DrawImage(DrawSectionBMP(rect.Width, rect.Height, False), rect)
		y = y + 2 * height
		e.Graphics.DrawString("Section data", Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		
		' Format "0" rounds the section properties to whole numbers, e.g. 1234.6 prints as 1235.
		e.Graphics.DrawString(" Area = " & Format(mS.AreaEffective, "0"), Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString(" Is (Iyy) = " & Format(mS.Ixxtotal, "0"), Fonts, Brushes.Black, LeftMargin, y)
		e.Graphics.DrawString(" Ie (Iyy) = " & Format(mS.IbendingAxiseff, "0"), Fonts, Brushes.Black, x4, y)
		y = y + height
		e.Graphics.DrawString(" Wep (Wel.y at plate) = " & Format(mS.ElasticModulus_Top, "0"), Fonts, Brushes.Black, LeftMargin, y)
		e.Graphics.DrawString(" Wes (Wel.y at flange) = " & Format(mS.ElasticModulus_Bottom, "0"), Fonts, Brushes.Black, x4, y)
		y = y + height
		e.Graphics.DrawString(" rat hole web depth loss (shear only) mm = " & Format(mRatHole, "0"), Fonts, Brushes.Black, LeftMargin, y)
		' PrintCodeCheck advances y past all the interaction ratios, so the verdict below lands
		' after them.
		y = y + 2 * height
		' print check
		PrintCodeCheck(e, y)
		
		
		' The verdict combines the governing interaction ratio, the shear check (7.76) and both
		' panel-shear ratios (7.18, 7.19); a value of exactly 1 still passes, but a single ratio
		' such as 1.02 makes the section fail even when the others are 0.98.
		If mResults.IRmax <= 1 And mResults.IR_776 <= 1 And mIR_718 <= 1 And mIR_719 <= 1 Then
            e.Graphics.DrawString("Section O.K.    use  " & mS.UserSectionID, ul, Brushes.Black, x, y)
        Else
            e.Graphics.DrawString("Section fails", ul, Brushes.Black, x, y)
        End If
		
		Dim lin As Single = Fonts.GetHeight(e.Graphics)
		' The footers are placed relative to the bottom margin (three lines starting four line
		' heights above it), not relative to y, so they stay in the same place however long the
		' body runs.
		y = e.MarginBounds.Bottom - 4 * lin
        e.Graphics.DrawString(Footer1, Fonts, Brushes.Black, e.MarginBounds.Left, y)
		y = y + lin
        e.Graphics.DrawString(Footer2, Fonts, Brushes.Black, e.MarginBounds.Left, y)
		y = y + lin
        e.Graphics.DrawString(Footer3, Fonts, Brushes.Black, e.MarginBounds.Left, y)
		' The fonts are released here, after the last DrawString that uses them.
		Fonts.Dispose()
		Bold.Dispose()
		ul.Dispose()
		
	End Sub
	
	''' <summary>
	''' Draws the design loads, the stiffener type and the design stresses, and pushes y down past
	''' them; y_plot returns the y of the stresses heading so the caller can place the stress image
	''' beside it.
	''' </summary>
	Private Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef y_plot As Double)
		
		Dim column_width As Integer
		Dim x, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        Dim LeftMargin As Integer
        ' The column grid is rebuilt here the same way as in Print_Output, so column positions
        ' match between the two routines.
        column_width = e.MarginBounds.Width / 10
		LeftMargin = e.MarginBounds.X
		'                   Columns	  2 ,       3 ,       4 ,       5 ,       6 ,       7 ,       8 ,       9 ,     10
		x = LeftMargin + column_width
		x2 = LeftMargin + 2 * column_width
		x3 = LeftMargin + 3 * column_width
		x4 = LeftMargin + 4 * column_width
        x5 = LeftMargin + 5 * column_width
        x6 = LeftMargin + 6 * column_width
		x7 = LeftMargin + 7 * column_width
		x8 = LeftMargin + 8 * column_width
		x9 = LeftMargin + 9 * column_width
        Dim Fonts As New Font("Courier New", CSng(10), FontStyle.Regular)
		Dim Bold As New Font("Courier New", CSng(10), FontStyle.Bold)
		Dim ul As New Font("Courier New", CSng(10), FontStyle.Underline Or FontStyle.Bold)
		
		Dim height As Single = Fonts.GetHeight(e.Graphics)
		Dim pt As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		Dim rect As New RectangleF
		Dim s As String = ""

        y = y + height
        e.Graphics.DrawString("Design loads ", Bold, Brushes.Black, LeftMargin, y)

        y = y + height
        ' Moments are divided by 1e6 and forces by 1000 to print kNm and kN, so the stored values
        ' are in N·mm and N; e.g. Moment2 = 12,345,678 prints as 12.35 under format "##,##0.00".
        If mIsContinuous = True Then
            e.Graphics.DrawString("M1.Sd (kNm) = " & (mResults.Moment1 / 1000000#).ToString("##,##0.00"), Fonts, Brushes.Black, LeftMargin, y)
            e.Graphics.DrawString("M2.Sd (kNm) = " & (mResults.Moment2 / 1000000#).ToString("##,##0.00"), Fonts, Brushes.Black, x3, y)
            y = y + height
            e.Graphics.DrawString("N.Sd   (kN) = " & (mN_Sd / 1000).ToString("##,##0.00"), Fonts, Brushes.Black, LeftMargin, y)
            e.Graphics.DrawString("V.Sd   (kN) = " & (mResults.BeamShear / 1000).ToString("##,##0.00"), Fonts, Brushes.Black, x3, y)
        Else
            e.Graphics.DrawString("M2.Sd (kNm) = " & (mResults.Moment2 / 1000000#).ToString("##,##0.00"), Fonts, Brushes.Black, LeftMargin, y)
            y = y + height
            e.Graphics.DrawString("N.Sd   (kN) = " & (mN_Sd / 1000).ToString("##,##0.00"), Fonts, Brushes.Black, LeftMargin, y)
            e.Graphics.DrawString("V.Sd   (kN) = " & (mResults.BeamShear / 1000).ToString("##,##0.00"), Fonts, Brushes.Black, x3, y)
        End If


        y = y + 2 * height
        ' User-defined loads add a two-line note and push the rest of the block down.
        If mHaveUserLoads = True Then
            e.Graphics.DrawString("The moments and shear are those defined by the user.", Fonts, Brushes.Black, LeftMargin, y)
            y = y + 2 * height
        End If
		
		' The stiffener type is taken from the result's exact string "Continuous"; any other value
		' prints as single span.
		If mResults.StiffenerType = "Continuous" Then
            e.Graphics.DrawString("Stiffener is continuous", Fonts, Brushes.Black, LeftMargin, y)
        Else
            e.Graphics.DrawString("Stiffener is single span", Fonts, Brushes.Black, LeftMargin, y)
        End If


        y = y + 2 * height
        ' y_plot is taken before the stresses heading is drawn, so the image top lines up with
        ' that heading.
        y_plot = y
		
		e.Graphics.DrawString("Stresses (MPa)", Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString(mchrSigma & "x.Sd = " & CStr(mSigmaX_Sd), Fonts, Brushes.Black, LeftMargin, y)
		e.Graphics.DrawString(mchrtau & ".Sd = " & CStr(mTauXY_Sd), Fonts, Brushes.Black, x3, y)
		y = y + height
		e.Graphics.DrawString(mchrSigma & "y1.Sd = " & CStr(mSigmaY1), Fonts, Brushes.Black, LeftMargin, y)
        e.Graphics.DrawString(mchrSigma & "y2.Sd = " & CStr(mSigmaY2), Fonts, Brushes.Black, x3, y)
        y = y + height
        ' With user loads the lateral pressure lines are replaced by a two-line note, and the p0
        ' and q lines are skipped.
        If mHaveUserLoads = True Then
            e.Graphics.DrawString("p.Sd is not applicable as user ", Fonts, Brushes.Black, LeftMargin, y)
            y = y + height
            e.Graphics.DrawString("defined moments and shear are used.", Fonts, Brushes.Black, LeftMargin, y)
        Else
            e.Graphics.DrawString("p.Sd = " & CStr(mP_Sd), Fonts, Brushes.Black, LeftMargin, y)
            e.Graphics.DrawString("p0.Sd = " & CStr(m_po), Fonts, Brushes.Black, x3, y)
            y = y + 2 * height
            ' When the p0 flag is set, two line loads are printed; the format "0.0 kN/m" copies "
            ' kN/m" literally, so 12.34 prints as "12.3 kN/m".
            If mFlag_po_IsLarge = True Then
                e.Graphics.DrawString("q.Sd1 = " & mq_Sd1.ToString("0.0 kN/m"), Fonts, Brushes.Black, LeftMargin, y)
                e.Graphics.DrawString("q.Sd2 = " & mq_Sd2.ToString("0.0 kN/m"), Fonts, Brushes.Black, x3, y)
            Else
                e.Graphics.DrawString("q.Sd = " & mq_Sd1.ToString("0.0 kN/m"), Fonts, Brushes.Black, LeftMargin, y)
            End If
            y = y + height

        End If
        y = y + height
        Fonts.Dispose()
        Bold.Dispose()
        ul.Dispose()
    End Sub
	
	''' <summary>
	''' A variant of PrintDesignLoads that takes the moments and shear from mMomentM1, mMomentM2 and
	''' mVshear instead of mResults, decides the stiffener type from mIsContinuous instead of the
	''' result string, and prints no p0 or q lines; it advances y and sets y_plot the same way.
	''' </summary>
	Private Sub PrintDesignLoads_nu(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef y_plot As Double)
		
		Dim column_width As Integer
		Dim x, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        Dim LeftMargin As Integer
        column_width = e.MarginBounds.Width / 10
		LeftMargin = e.MarginBounds.X
		'                   Columns	  2 ,       3 ,       4 ,       5 ,       6 ,       7 ,       8 ,       9 ,     10
		x = LeftMargin + column_width
		x2 = LeftMargin + 2 * column_width
		x3 = LeftMargin + 3 * column_width
		x4 = LeftMargin + 4 * column_width
        x5 = LeftMargin + 5 * column_width
        x6 = LeftMargin + 6 * column_width
		x7 = LeftMargin + 7 * column_width
		x8 = LeftMargin + 8 * column_width
		x9 = LeftMargin + 9 * column_width
        Dim Fonts As New Font("Courier New", CSng(10), FontStyle.Regular)
		Dim Bold As New Font("Courier New", CSng(10), FontStyle.Bold)
		Dim ul As New Font("Courier New", CSng(10), FontStyle.Underline Or FontStyle.Bold)
		
		Dim height As Single = Fonts.GetHeight(e.Graphics)
		Dim pt As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		Dim rect As New RectangleF
		Dim s As String = ""

        y = y + height
        e.Graphics.DrawString("Design loads ", Bold, Brushes.Black, LeftMargin, y)

        y = y + height
        ' The unit conversion follows PrintDesignLoads: N·mm / 1e6 gives kNm and N / 1000 gives
        ' kN.
        If mIsContinuous = True Then
            e.Graphics.DrawString("M1.Sd (kNm) = " & (mMomentM1 / 1000000#).ToString("##,##0.00"), Fonts, Brushes.Black, LeftMargin, y)
            e.Graphics.DrawString("M2.Sd (kNm) = " & (mMomentM2 / 1000000#).ToString("##,##0.00"), Fonts, Brushes.Black, x3, y)
            y = y + height
            e.Graphics.DrawString("N.Sd   (kN) = " & (mN_Sd / 1000).ToString("##,##0.00"), Fonts, Brushes.Black, LeftMargin, y)
            e.Graphics.DrawString("V.Sd   (kN) = " & (mVshear / 1000).ToString("##,##0.00"), Fonts, Brushes.Black, x3, y)
        Else
            e.Graphics.DrawString("M2.Sd (kNm) = " & (mMomentM2 / 1000000#).ToString("##,##0.00"), Fonts, Brushes.Black, LeftMargin, y)
            y = y + height
            e.Graphics.DrawString("N.Sd   (kN) = " & (mN_Sd / 1000).ToString("##,##0.00"), Fonts, Brushes.Black, LeftMargin, y)
            e.Graphics.DrawString("V.Sd   (kN) = " & (mVshear / 1000).ToString("##,##0.00"), Fonts, Brushes.Black, x3, y)
        End If


        y = y + 2 * height
        If mHaveUserLoads = True Then
            e.Graphics.DrawString("The moments and shear are those defined by the user.", Fonts, Brushes.Black, LeftMargin, y)
            y = y + 2 * height
        End If
        If mIsContinuous = True Then
            e.Graphics.DrawString("Stiffener is continuous", Fonts, Brushes.Black, LeftMargin, y)
        Else
            e.Graphics.DrawString("Stiffener is single span", Fonts, Brushes.Black, LeftMargin, y)
        End If


        y = y + 2 * height
        y_plot = y

        e.Graphics.DrawString("Stresses (MPa)", Fonts, Brushes.Black, LeftMargin, y)
        y = y + height
        e.Graphics.DrawString(mchrSigma & "x.Sd = " & CStr(mSigmaX_Sd), Fonts, Brushes.Black, LeftMargin, y)
        e.Graphics.DrawString(mchrtau & ".Sd = " & CStr(mTauXY_Sd), Fonts, Brushes.Black, x3, y)
        y = y + height
        e.Graphics.DrawString(mchrSigma & "y1.Sd = " & CStr(mSigmaY1), Fonts, Brushes.Black, LeftMargin, y)
        e.Graphics.DrawString(mchrSigma & "y2.Sd = " & CStr(mSigmaY2), Fonts, Brushes.Black, x3, y)
        y = y + height
        ' Only p.Sd is printed here, and y moves on by one line in either branch.
        If mHaveUserLoads = True Then
            e.Graphics.DrawString("p.Sd is not applicable as user ", Fonts, Brushes.Black, LeftMargin, y)
            y = y + height
            e.Graphics.DrawString("defined moments and shear are used.", Fonts, Brushes.Black, LeftMargin, y)
        Else
            e.Graphics.DrawString("p.Sd = " & CStr(mP_Sd), Fonts, Brushes.Black, LeftMargin, y)
        End If

        y = y + height
    End Sub
	
	
	''' <summary>
	''' Draws the verification block: which side is loaded, the material factor, the interaction
	''' ratios chosen by stiffener type and loaded side, then panel shear and shear. It advances y
	''' so that the caller's verdict line follows.
	''' </summary>
	Sub PrintCodeCheck(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
		
		Dim column_width As Integer
		Dim x, x2, x3, x4, x5, x6, x7, x8, x9 As Single
        Dim LeftMargin As Integer
        column_width = e.MarginBounds.Width / 10
		LeftMargin = e.MarginBounds.X
		'                   Columns	  2 ,       3 ,       4 ,       5 ,       6 ,       7 ,       8 ,       9 ,     10
		x = LeftMargin + column_width
		x2 = LeftMargin + 2 * column_width
		x3 = LeftMargin + 3 * column_width
        x4 = LeftMargin + 4 * column_width
        x5 = LeftMargin + 5 * column_width
        x6 = LeftMargin + 6 * column_width
		x7 = LeftMargin + 7 * column_width
		x8 = LeftMargin + 8 * column_width
		x9 = LeftMargin + 9 * column_width
		Dim Fonts As New Font("Courier New", CSng(10), FontStyle.Regular)
		Dim Bold As New Font("Courier New", CSng(10), FontStyle.Bold)
        Dim Ul As New Font("Courier New", CSng(10), FontStyle.Underline Or FontStyle.Bold)
		
		Dim height As Single = Fonts.GetHeight(e.Graphics)
		Dim pt As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		Dim rect As New RectangleF
		e.Graphics.DrawString("7.0 Verification", Bold, Brushes.Black, LeftMargin, y)
		y = y + height

		' When the p0 flag is set, a two-line note says that only the governing one of the two p0
		' sign cases is reported.
		If mFlag_po_IsLarge = True Then
			e.Graphics.DrawString("p0 > p.Sd. Two checks have been made, for +ve p0 and -ve p0.", Fonts, Brushes.Black, LeftMargin, y)
			y = y + height
			e.Graphics.DrawString("The governing case is reported here.", Fonts, Brushes.Black, LeftMargin, y)
			y = y + 2 * height
		End If
		' Any LoadedSide other than the exact string "Plate" is reported as stiffener side; both
		' stiffener types print the same text.
		If mResults.StiffenerType = "Continuous" Then
			If mResults.LoadedSide = "Plate" Then
				e.Graphics.DrawString("Plate side loading", Fonts, Brushes.Black, LeftMargin, y)
			Else
                e.Graphics.DrawString("Stiffener side", Fonts, Brushes.Black, LeftMargin, y)
            End If
		Else
			'  single span
			If mResults.LoadedSide = "Plate" Then
				e.Graphics.DrawString("Plate side loading", Fonts, Brushes.Black, LeftMargin, y)
			Else
                e.Graphics.DrawString("Stiffener side", Fonts, Brushes.Black, LeftMargin, y)
            End If
		End If
        ' γM shares the loaded-side line, in column 5 (x4).
        e.Graphics.DrawString(mchrGamma & "M = " & mGammaDNV.ToString("0.00"), Fonts, Brushes.Black, x4, y)
		y = y + height
		
		e.Graphics.DrawString("7.7 Interaction formulae", Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		' Each branch prints its own set of ratios in two columns: four ratios (two lines) for a
		' continuous stiffener, two ratios (one line) for a single span.
		If mResults.StiffenerType = "Continuous" Then
			If mResults.LoadedSide = "Plate" Then
				e.Graphics.DrawString("(7.50) = " & mResults.IR_750.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
				e.Graphics.DrawString("(7.51) = " & mResults.IR_751.ToString("0.00"), Fonts, Brushes.Black, x4, y)
				y = y + height
				
				e.Graphics.DrawString("(7.52) = " & mResults.IR_752.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
				e.Graphics.DrawString("(7.53) = " & mResults.IR_753.ToString("0.00"), Fonts, Brushes.Black, x4, y)
				y = y + height
			Else
				e.Graphics.DrawString("(7.54) = " & mResults.IR_754.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
				e.Graphics.DrawString("(7.55) = " & mResults.IR_755.ToString("0.00"), Fonts, Brushes.Black, x4, y)
				y = y + height
				e.Graphics.DrawString("(7.56) = " & mResults.IR_756.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
				e.Graphics.DrawString("(7.57) = " & mResults.IR_757.ToString("0.00"), Fonts, Brushes.Black, x4, y)
				y = y + height

			End If
		Else
			'   single span
			If mResults.LoadedSide = "Plate" Then
				e.Graphics.DrawString("(7.59) = " & mResults.IR_759.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
                e.Graphics.DrawString("(7.60) = " & mResults.IR_760.ToString("0.00"), Fonts, Brushes.Black, x4, y)
				y = y + height
			Else
				' For single-span stiffener-side loading, the |M2| against N.Sd·z* comparison
				' picks the pair to show, e.g. N.Sd = 200,000 and z* = 50 give 1e7, so M2 = -1.5e7
				' (|M2| = 1.5e7 ≥ 1e7) shows 7.61/7.62, while M2 = 5e6 shows 7.63/7.64.
				If Math.Abs(mResults.Moment2) >= mN_Sd * mZ_star Then
					e.Graphics.DrawString("(7.61) = " & mResults.IR_761.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
					e.Graphics.DrawString("(7.62) = " & mResults.IR_762.ToString("0.00"), Fonts, Brushes.Black, x4, y)
					y = y + height
				Else
					e.Graphics.DrawString("(7.63) = " & mResults.IR_763.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
					e.Graphics.DrawString("(7.64) = " & mResults.IR_764.ToString("0.00"), Fonts, Brushes.Black, x4, y)
					y = y + height
					
				End If
			End If
		End If
		y = y + 1 * height
		
		e.Graphics.DrawString("7.4 Panel shear", Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		' The panel-shear ratios come from form fields rather than mResults, but the caller's
		' verdict reads the same fields.
		e.Graphics.DrawString("(7.18) = " & mIR_718.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
        e.Graphics.DrawString("(7.19) = " & mIR_719.ToString("0.00"), Fonts, Brushes.Black, x4, y)
		y = y + 2 * height
		e.Graphics.DrawString("7.8 Check shear", Fonts, Brushes.Black, LeftMargin, y)
		y = y + height
		e.Graphics.DrawString("(7.76) = " & mResults.IR_776.ToString("0.00"), Fonts, Brushes.Black, LeftMargin, y)
		' The three-line gap leaves space before the verdict line that Print_Output draws at the
		' returned y.
		y = y + 3 * height
		Fonts.Dispose()
		Bold.Dispose()
		Ul.Dispose()

		
	End Sub
	
	
End Class
