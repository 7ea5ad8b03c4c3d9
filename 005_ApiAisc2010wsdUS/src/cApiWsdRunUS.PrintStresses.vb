Imports System.Drawing.Printing

Partial Friend Class cApiWsdRunUS

    'calculation objects

    'hydrostatic test

    'word document calculation sheet

#Region "Output Subs"
    'v1.8.3.17 - Mod to print using Microsoft Word.Begin changes here 
    Public Sub Print_OutputWord()
        Dim strDesCoeffs As String
        Dim strAllowStress As String
        Dim strSectionProps As String
        Dim blnErrDoc As Boolean

        'define variables
        strDesCoeffs = ""
        strAllowStress = ""
        strSectionProps = ""

        'Instantiate the microsoft word object.
        mobjWord = CreateObject("Word.application")
        'The user may have cancelled the print
        If Not mobjWord Is Nothing Then
            'make the Word window visible
            mobjWord.Visible = True
        End If
        'now open a copy of the template document toolkit.dot 
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")
        ' When blnErrDoc comes back True, the new document is closed and no body text is typed.
        PrintCalcSheetHeaderMSWord(mobjWord, frmMain.RegisteredUser, blnErrDoc, strDesCoeffs, strAllowStress, strSectionProps, "")
        If blnErrDoc Then
            'Close the document
            mobjDoc.Close()
            mobjDoc = Nothing
        Else
            ' Everything is typed at the Word selection, so the order of the calls below is the
            ' order on the sheet.
            With mobjWord.selection
                'clear all the stops
                .Paragraphs(1).tabstops.clearall
                .font.Name = "arial"
                .font.SIZE = 10

                ' Len of an unset string is 0, so no file line is written until a file has been
                ' chosen.
                If Len(mCurrentInputDataFile) > 0 Then
                    'output the file name if one was chosen
                    .typetext("file: " & mCurrentInputDataFile & vbNewLine)
                End If

                'Print main load data 
                PrintDesignLoadsWord()

                'Print section dimensions
                PrintSectionDataWord()

                'print allowable stress factor and stresses
                PrintStressesWord()

                'Print stress ratios 
                PrintCodeCheckInterActionRatiosWord()

                'assign the string variables to the word document
                .typetext(strDesCoeffs)
                .typeparagraph 'insert a new line
                .typetext(strAllowStress)
                .typeparagraph 'insert a new line
                .typetext(strSectionProps)
            End With
        End If

    End Sub
    ''' <summary>
    ''' y is ByRef, so the caller's line cursor ends below everything drawn here, including any ring
    ''' data.
    ''' </summary>
    Private Sub PrintStresses(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        '---------------------------------------------------------------------------------------------
        'v.1.7.1 Function changed to sub because multiple values returned.
        'Print the allowable stress calculations.
        '---------------------------------------------------------------------------------------------
        'Arguments  : e - printer dialogue object instance.
        '           : y - sets the line cursor
        'Returns    : None
        'Date       : 23/02/2009
        '---------------------------------------------------------------------------------------------

        Dim unitConvert As Single
        Dim J As Integer
        Dim X1 As Integer
        Dim X2 As Single
        Dim X3 As Single
        Dim X4 As Single
        Dim X5 As Single
        Dim X6 As Single
        Dim X7 As Single
        Dim X8 As Single
        Dim X9 As Single
        Dim X10 As Single
        Dim prnFont As System.Drawing.Font
        Dim prnFontBold As System.Drawing.Font
        Dim prnStored As System.Drawing.Font
        Dim vertSize As Single
        Dim vertOffset As System.Drawing.SizeF

        ' The printable width is split into ten equal columns X1..X10, and J is rounded to a whole
        ' unit. For example, a margin width of 650 gives J = 65, so X4 = X1 + 195.
        J = CInt(e.MarginBounds.Width / 10)
        X1 = e.MarginBounds.X
        X2 = X1 + J
        X3 = X1 + 2 * J
        X4 = X1 + 3 * J
        X5 = X1 + 4 * J
        X6 = X1 + 5 * J
        X7 = X1 + 6 * J
        X8 = X1 + 7 * J
        X9 = X1 + 8 * J
        X10 = X1 + 9 * J

        'setup correct size font objects for the given printer
        prnFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        prnFontBold = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        'work out how big each line should be
        vertSize = prnFont.GetHeight(e.Graphics)
        'set an offset for each line starting each line the correct distance below the previous on
        vertOffset = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' For US units the moments are divided by 12 before printing, so 1,200 prints as 100. Any
        ' other unit value prints them unchanged.
        If mUnits = "US" Then
            unitConvert = 12
        Else
            unitConvert = 1
        End If
        ' Only "UK" gives the MPa heading. Every other unit value, including the metric case, gets
        ' ksi.
        If mUnits = "UK" Then
            e.Graphics.DrawString("Allowable stresses   (MPa)", prnFontBold, Brushes.Black, X1, y)
        Else
            e.Graphics.DrawString("Allowable stresses   (ksi)", prnFontBold, Brushes.Black, X1, y)
        End If
        y = y + vertSize
        e.Graphics.DrawString("Allowable stress factor = " & Format(mAllowSF, "#0.00"), prnFont, Brushes.Black, X1, y)
        y = y + vertSize
        e.Graphics.DrawString(" Fb = " & Format(mCC.FbxAllow, "###.0"), prnFont, Brushes.Black, X1, y)
        e.Graphics.DrawString(mCC.FbxEqn, prnFont, Brushes.Black, X4, y)
        y = y + vertSize
        e.Graphics.DrawString(" Facx = " & Format(mCC.FcxAllow, "##0.0"), prnFont, Brushes.Black, X1, y)
        e.Graphics.DrawString(mCC.FcxEqn, prnFont, Brushes.Black, X4, y)
        e.Graphics.DrawString("Facy = " & Format(mCC.FcyAllow, "##0.0"), prnFont, Brushes.Black, X6, y)
        e.Graphics.DrawString(mCC.FcyEqn, prnFont, Brushes.Black, X8, y)
        y = y + vertSize

        e.Graphics.DrawString(" Fv(y)= " & Format(mCC.FvyAllow, "##0.0"), prnFont, Brushes.Black, X1, y)
        e.Graphics.DrawString(mCC.FvEqn, prnFont, Brushes.Black, X4, y)

        y = y + vertSize
        ' This format rounds to a whole number with thousands separators, so 1234567.8 prints as
        ' "1,234,568".
        e.Graphics.DrawString(" Mb(x-x) = " & Format(mCC.Mbx / unitConvert, "###,###,###"), prnFont, Brushes.Black, X1, y)
        e.Graphics.DrawString("Mb(y-y) = " & Format(mCC.Mby / unitConvert, "##,###,### "), prnFont, Brushes.Black, X4, y)
        If mUnits = "US" Then
            e.Graphics.DrawString("kip-ft", prnFont, Brushes.Black, X6, y)
        Else
            e.Graphics.DrawString("kN-m", prnFont, Brushes.Black, X6, y)
        End If

        y = y + (2 * vertSize)

        If mUnits = "UK" Then
            e.Graphics.DrawString("Actual stresses   (MPa)", prnFontBold, Brushes.Black, X1, y)
        Else
            e.Graphics.DrawString("Actual stresses   (ksi)", prnFontBold, Brushes.Black, X1, y)
        End If
        y = y + vertSize
        e.Graphics.DrawString("fac= " & Format(mCC.FcActual, "0.00"), prnFont, Brushes.Black, X1, y)
        e.Graphics.DrawString("fbx= " & Format(mCC.FbxActual, "0.00"), prnFont, Brushes.Black, X4, y)
        e.Graphics.DrawString("fby= " & Format(mCC.FbyActual, "0.00"), prnFont, Brushes.Black, X6, y)
        y = y + vertSize 'move to new line
        ' fh goes on the line after the actual stresses, at column X8. The ring routine then
        ' carries on from the advanced y.
        If mApplyAPIhydro Then
            e.Graphics.DrawString("fh = " & Format(mCC.FhActual, "##0.0"), prnFont, Brushes.Black, X8, y)
            y = y + vertSize
            'go on to print the hydro data.
            PrintHydroRing(e, y)
        Else
            ' With no hydro check, two blank lines are left before the next section.
            y = y + 2 * vertSize
        End If


        prnFont.Dispose()
        prnFontBold.Dispose()
    End Sub
    ''' <summary>
    ''' Unlike the printer version, this writes fv and fh even when the hydro check is off. Only the
    ''' ring block depends on mApplyAPIhydro.
    ''' </summary>
    Private Sub PrintStressesWord()
        '---------------------------------------------------------------------------------------------
        'Print the allowable stress calculations.
        '---------------------------------------------------------------------------------------------
        'Arguments  : None
        'Returns    : None
        'Date       : 23/02/2009
        '---------------------------------------------------------------------------------------------

        With mobjWord.selection 'print allowable stress factor and stresses
            'set the font style to bold
            .font.Bold = True
            'output a message in bold
            If mUnits = "UK" Then
                .typetext(vbNewLine & "Allowable stresses   (MPa)" & vbNewLine)
            Else
                .typetext(vbNewLine & "Allowable stresses   (ksi)" & vbNewLine)
            End If
            'set the font style to normal
            .font.Bold = False
            'print the allowable buckling stress factor
            .typetext("Allowable stress factor = " & Format(mAllowSF, "#0.00") & vbNewLine)
            .typetext(" Fb(x,y) = " & Format(mCC.FbxAllow, "0.0") & vbTab & mCC.FbxEqn & vbTab)
            .typetext("Fv(y)= " & Format(mCC.FvyAllow, "##0.0") & vbTab & mCC.FvEqn & vbNewLine)
            .typetext(" Facx = " & Format(mCC.FcxAllow, "##0.0") & vbTab & mCC.FcxEqn & vbTab)
            .typetext("Facy = " & Format(mCC.FcyAllow, "##0.0") & vbTab & mCC.FcyEqn & vbNewLine & vbNewLine)
            .typetext("Actual stresses  " & vbNewLine)
            .typetext("fb(x-x) = " & Format(mCC.FbxActual, "0.0") & vbTab)
            .typetext("fb(y-y) = " & Format(mCC.FbyActual, "0.0") & vbNewLine)
            .typetext("fa      = " & Format(mCC.FcActual, "0.0") & vbTab)
            .typetext("fv      = " & Format(mCC.FvyActual, "0.0") & vbTab)
            .typetext("fh      = " & Format(mCC.FhActual, "0.0") & vbNewLine & vbNewLine)
            If mApplyAPIhydro Then
                PrintHydroRingWord()
            End If
            .typetext(vbNewLine)
        End With
    End Sub
    Private Sub PrintHydroRingWord()
        Dim strRingType As String

        With mobjWord.selection
            .font.Bold = True
            If mUnits = "UK" Then
                .typetext(" Ring stiffener properties  (mm, mm^4)" & vbTab)
            Else
                .typetext(" Ring stiffener properties  (in, in^4)" & vbTab)
            End If
            .font.Bold = False
            ' A spacing of zero or less counts as unstiffened, and no ring dimensions are written.
            If mRingSpacing <= 0 Then
                'member is unstiffened
                .typetext(vbNewLine & " Member is unstiffened" & vbNewLine)
            Else
                ' Any ring type other than "EXT", including an empty one, is reported as internal.
                If mRingType = "EXT" Then
                    strRingType = "external"
                Else
                    strRingType = "internal"
                End If
                ' The spacing and ring dimensions are joined as raw Single values, without a fixed
                ' number of decimals.
                .typetext("  ring stiffeners are " & strRingType & " at " & mRingSpacing & " centres" & vbNewLine)
                .typetext("  web depth    = " & mRingWebD & vbTab & "web thickness    = " & mRingtw & vbNewLine)
                .typetext("  flange width = " & mRingBf & vbTab & "flange thickness = " & mRingTf & vbNewLine)
                .typetext("  ring weight = " & Format(mCC.RingWeight, "####0.##") & vbTab)
                ' "#0.00" always shows two decimals, so a ratio of 0.5 prints as "0.50".
                .typetext("I required/I of ring = " & Format(mCC.ir20, "#0.00") & vbNewLine & vbNewLine)
            End If
        End With
    End Sub
    'v1.8.3.17 - Mod to print using Microsoft Word.End changes here 
#End Region

End Class
