' Lays out a structural member check report in two forms: a printed page drawn through a
' PrintPageEventArgs handler, and a document typed into Word through late-bound automation. Each
' form writes the page header first, then design loads, section data, stresses and interaction
' ratios in that fixed order, then closing text. The GDI path passes a running vertical position y
' by reference from one helper to the next, so each block begins where the previous one ended. The
' Word path relies on the shared mobjWord selection instead: every helper types at the current
' insertion point, so call order alone decides document order.
Partial Friend Class cApiLrfdRunUS

    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ok As Boolean
        Dim dw As Integer
        Dim x1 As Integer
        Dim normFont As Font
        Dim boldFont As Font
        Dim fonth As Single
        Dim sizeF1 As SizeF

        Dim col2, col3, col4, col5, col6, col7, col8, col9, col10 As Single

        Dim y As Single

        ' The header routine draws the page top; when it returns False nothing else is drawn, and
        ' the body starts at a fixed y of 180 below it.
        ok = PrintCalcSheetHeaderNET(mRegisteredUser, e, False)
        If ok = False Then Exit Sub
        y = 180

        ' The printable width is split into ten equal columns. For example, a width of 650 gives
        ' dw = 65, so col5 is x1 + 260. CInt rounds halves to even, so a width of 645 gives 64.
        dw = CInt(e.MarginBounds.Width / 10)
        x1 = e.MarginBounds.X

        col2 = x1 + dw * 1
        col3 = x1 + dw * 2
        col4 = x1 + dw * 3
        col5 = x1 + dw * 4
        col6 = x1 + dw * 5
        col7 = x1 + dw * 6
        col8 = x1 + dw * 7
        col9 = x1 + dw * 8
        col10 = x1 + dw * 9

        normFont = New Font("Courier New", 10, FontStyle.Regular)
        boldFont = New Font("Courier New", 10, FontStyle.Bold)
        fonth = normFont.GetHeight(e.Graphics)
        sizeF1 = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        e.Graphics.DrawString(mCC.title, boldFont, Brushes.Black, x1, y)
        y = y + fonth

        ' PrintDesignLoads moves y forward by reference, so the next block starts below the loads.
        PrintDesignLoads(e, y)
        PrintSectionData(e, y)

        y = y + fonth

        ' Shape "O" (pipe) gets no web stiffener line. For other shapes, a spacing of 0 means
        ' unstiffened.
        If mS.Shape <> "O" Then
            If mS.WebStiffenerCentres = 0 Then
                e.Graphics.DrawString(" Web unstiffened", normFont, Brushes.Black, x1, y)
            Else
                e.Graphics.DrawString(" Web stiffeners at " & mS.WebStiffenerCentres & " centres", normFont, Brushes.Black, x1, y)
            End If
        End If

        y = y + fonth


        PrintAPIstresses(e, y)
        y = y + fonth

        PrintCodeCheckInterActionRatios(e, y)


        ' The footer is anchored four line heights above the bottom margin rather than after the
        ' body text, so a long body can overlap it.
        y = e.MarginBounds.Bottom - 4 * fonth
        e.Graphics.DrawString(Footer1, normFont, Brushes.Black, x1, y)
        y = y + fonth
        e.Graphics.DrawString(Footer2, normFont, Brushes.Black, x1, y)
        y = y + fonth
        e.Graphics.DrawString(Footer3, normFont, Brushes.Black, x1, y)

        normFont.Dispose()
        boldFont.Dispose()

    End Sub
    Public Sub Print_OutputWord()

        Dim addpage As Boolean
        Dim Title1 As String
        Dim Title2 As String
        Dim Title3 As String
        Dim Doc As Object

        ' Word is created late-bound, so every later member call on mobjWord or the selection is
        ' resolved at run time.
        mobjWord = CreateObject("Word.application")

        If Not (mobjWord Is Nothing) Then
            mobjWord.Visible = True
        End If

        ' The new document is based on toolkit.dot in the application folder.
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, addpage, Title1, Title2, Title3, "")

        ' When the header routine reports addpage as True, the fresh document is closed and no
        ' body text is typed.
        If addpage = True Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        End If
        ' Text is typed at the current selection, so the helper calls below must keep this order.
        Doc = mobjWord.selection

        With Doc.Paragraphs(1).tabstops
            .clearall()
        End With

        With Doc.font
            .Name = "arial"
            .SIZE = 10
        End With

        Doc.typetext(mCC.title & vbTab & vbTab)

        If Len(mCurrentInputDataFile) > 0 Then
            Doc.typetext("file: " & mCurrentInputDataFile & vbCrLf)
        End If

        PrintDesignLoadsWord()

        PrintSectionDataWord()

        PrintAPIstressesWord()

        PrintCodeCheckInterActionRatiosWord()

        ' The three titles returned by the header routine are typed last, after all the body
        ' sections.
        Doc.typetext(Title1)
        Doc.typeparagraph()
        Doc.typetext(Title2)
        Doc.typeparagraph()
        Doc.typetext(Title3)

        Doc = Nothing

    End Sub
    Private Sub PrintSectionDataWord()

        Dim DimL As String
        Dim DimA As String
        Dim Dimz As String
        Dim Dimi As String
        Dim Dimw As String
        Dim Dimf As String
        Dim w As String
        Dim Doc, Tabs As Object

        If mUnits = "UK" Then
            DimL = "mm"
            DimA = " mm2"
            Dimz = " mm3"
            Dimi = " mm4"
            Dimw = " mm6"
            Dimf = " MPa"
            ' Weight per metre is area in mm² divided by 1,000,000 (giving m²) times 7850 kg/m³.
            ' An area of 10,000 mm² gives 0.01 × 7850 = 78.5, shown as 79.
            w = "w = " & Format(mS.Area / 1000000 * 7850.0, "0") & " kg/m"
        Else
            DimL = "in"
            DimA = " in2"
            Dimz = " in3"
            Dimi = " in4"
            Dimw = " in6"
            Dimf = " ksi"
            ' Weight per foot is area in in² divided by 144 (giving ft²) times 7.85 × 62.5 =
            ' 490.625 lb/ft³. An area of 14.4 in² gives 0.1 × 490.625 ≈ 49.
            w = "w = " & Format(mS.Area / 144.0 * 7.85 * 62.5, "0") & " lb/ft"
        End If

        Doc = mobjWord.selection

        With Doc.Paragraphs(1).tabstops
            .clearall()
        End With

        ' The tab collection is fetched again before each Add. The stops at 150, 260 and 360
        ' points line up the tabbed values on the lines below.
        Tabs = Doc.Paragraphs.tabstops
        Tabs.Add(position:=150)
        Tabs = Doc.Paragraphs.tabstops
        Tabs.Add(position:=260)
        Tabs = Doc.Paragraphs.tabstops
        Tabs.Add(position:=360)

        Doc.font.Bold = True
        Doc.typetext("Effective lengths " & vbTab)
        Doc.font.Bold = False
        Doc.typetext("Lx = " & mLcolx & vbTab & "Ly = " & mLcoly & vbCrLf & vbCrLf)

        Doc.font.Bold = True
        Doc.typetext("Section Data " & vbCrLf)
        Doc.font.Bold = False

        Doc.typetext(mS.UserDescription & vbTab)
        ' Fabricated sections print "welded", all others "rolled".
        If mS.Fabricated = True Then
            Doc.typetext("welded" & vbTab)
        Else
            Doc.typetext("rolled" & vbTab)
        End If

        ' A user-entered Fy prints without a grade name. Otherwise the grade and its Fy share the
        ' line.
        If mIsUserFy = True Then
            Doc.typetext("Fy =" & Format(mFy, "0.0") & Dimf & vbCrLf)
        Else
            Doc.typetext("Grade : " & mGrade & vbTab & "Fy =" & Format(mFy, "0.0") & Dimf & vbCrLf)
        End If
        ' These lines use pipe labels (diameter, wall thickness and D/t) for every shape. D/t
        ' divides by tweb, so a wall thickness of zero cannot be formatted as a number.
        Doc.typetext("Dia  = " & Format(mS.Depth, "0.0") & vbTab)
        Doc.typetext("t.wall = " & Format(mS.tweb, "0.00") & vbTab & "D / t = " & Format(mS.Depth / mS.tweb, "####.#") & vbCrLf)
        Doc.typetext("Area = " & Format(mS.Area, "###,###.0 ") & DimA & vbTab & w & vbCrLf)

        Doc.typetext("Elastic Mod = " & Format(mS.Zxx, "###,###,###") & vbTab)
        Doc.typetext("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & Dimz & vbCrLf)


        Doc.typetext("rx,y = " & Format(mS.rxx, "###0.0 ") & vbTab)
        ' Lx/r uses rxx and Ly/r uses ryy. Both radii must be nonzero for the slenderness values
        ' to be meaningful.
        Doc.typetext("Lx/r = " & Format(mLcolx / mS.rxx, "###0.0 ") & vbTab)
        Doc.typetext("Ly/r = " & Format(mLcoly / mS.ryy, "###0.0 ") & vbCrLf)

        Doc = Nothing

    End Sub
    Public Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        Dim boldFont As Font
        Dim normFont As Font
        Dim fonth As Single
        Dim x1, dw As Integer
        Dim sizeF1 As SizeF
        Dim UnitsFactor As Single

        Dim col2, col3, col4, col5, col6, col7, col8, col9, col10 As Single

        Dim Lunits As String
        Dim Punits As String
        Dim Munits As String

        dw = CInt(e.MarginBounds.Width / 10)
        x1 = e.MarginBounds.X

        col2 = x1 + dw * 1
        col3 = x1 + dw * 2
        col4 = x1 + dw * 3
        col5 = x1 + dw * 4
        col6 = x1 + dw * 5
        col7 = x1 + dw * 6
        col8 = x1 + dw * 7
        col9 = x1 + dw * 8
        col10 = x1 + dw * 9

        normFont = New Font("Courier New", 10, FontStyle.Regular)
        boldFont = New Font("Courier New", 10, FontStyle.Bold)
        fonth = normFont.GetHeight(e.Graphics)
        sizeF1 = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        ' Only "US" divides moments by 12, converting inch-based values to the kip-ft label. For
        ' example, mMux = 1200 prints as 100.00. Any unit code other than "US" or "UK" keeps a
        ' factor of 1 but still gets the ft/kip labels.
        If mUnits = "US" Then
            UnitsFactor = 12.0
        Else
            UnitsFactor = 1.0
        End If

        If mUnits = "UK" Then
            Lunits = "m"
            Punits = "kN"
            Munits = "kN-m"
        Else
            Lunits = "ft"
            Punits = "kip"
            Munits = "kip-ft"
        End If

        'Print loads
        y = y + fonth
        e.Graphics.DrawString("Design loads (LRFD)", boldFont, Brushes.Black, x1, y)

        y = y + fonth
        e.Graphics.DrawString(Punits, normFont, Brushes.Black, col3, y)
        e.Graphics.DrawString(Munits, normFont, Brushes.Black, col7, y)

        y = y + fonth
        e.Graphics.DrawString("Axial load (Pu)  = " & Format(mPu, "##,##0.00"), normFont, Brushes.Black, x1, y)
        e.Graphics.DrawString("Moment x-x (Mx) = " & Format(mMux / UnitsFactor, "##,##0.00"), normFont, Brushes.Black, col5, y)

        y = y + fonth

        'Print shear
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Shear (vect sum) = " & Format(mVuy, "##,##0.00"), normFont, Brushes.Black, x1, y)
        Else
            e.Graphics.DrawString("Shear load (Vuy) = " & Format(mVuy, "##,##0.00"), normFont, Brushes.Black, x1, y)
        End If

        y = y + fonth

        'print Hydrodynamic consideration if a pipe and user chooses and by-passes C section

        If mS.Shape = "O" And mUseAPIforCHS = True Then

            If mApplyAPIhydro = True Then
                e.Graphics.DrawString("Still water depth = " & mSWD & Lunits, normFont, Brushes.Black, x1, y)
                e.Graphics.DrawString("Depth to member = " & mMemberDepth & Lunits, normFont, Brushes.Black, col5, y)
                y = y + fonth
                e.Graphics.DrawString("Wave height = " & mWaveH & Lunits, normFont, Brushes.Black, x1, y)
                e.Graphics.DrawString("wave length = " & mWaveL & Lunits, normFont, Brushes.Black, col5, y)
                y = y + fonth
                e.Graphics.DrawString("Design head = " & Format(mCC.Headz, "###0.0") & Lunits, normFont, Brushes.Black, x1, y)
                y = y + fonth
            End If

        Else

            e.Graphics.DrawString("Required capacity moments (Chapter C). B2 is taken as zero.", normFont, Brushes.Black, x1, y)
            y = y + fonth

            ' The B1-amplified moments use the same unit factor as the design moment, so both sets
            ' of figures share one unit.
            e.Graphics.DrawString(" Mu(x) = " & Format(mCC.B1_Mux / UnitsFactor, "##,##0.00"), normFont, Brushes.Black, x1, y)
            e.Graphics.DrawString(" Mu(y) = " & Format(mCC.B1_Muy / UnitsFactor, "##,##0.00"), normFont, Brushes.Black, col6, y)
            e.Graphics.DrawString(Munits, normFont, Brushes.Black, col9, y)

            y = y + fonth

        End If

        ' The trailing blank line is carried back to the caller through the ByRef y.
        y = y + fonth


        normFont.Dispose()
        boldFont.Dispose()
    End Sub


End Class
