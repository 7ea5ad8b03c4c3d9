' Handles the torsion form's data: checking inputs, loading and saving input files, showing
' section properties and results, and printing. SaveCheckPointsCollection and InputTextChanged
' scale typed values into the working units held in shared module fields, and LoaddgvResults
' scales them back for display with factors the caller supplies. FileSave and FileRead share one
' fixed line order, and the first line tells FileRead which optional lines follow. Error and
' warning lists are cleared and then appended to through DisplayListError and DisplayListWarning,
' which also toggle their caption labels.
Imports System.IO
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the results grid from mcolCheckPoints in collection order, multiplying distances by
    ''' cvL, moments by cvM and shears by cvP. IRmax is shown unscaled.
    ''' </summary>
    Private Sub LoaddgvResults(ByVal cvL As Double, ByVal cvM As Double, ByVal cvP As Double)
        Dim oChkPt As cTorsionCodeCheckPointEC3
        ' Counts rows as they are added. Because the grid is cleared first, lngR matches the index
        ' of the row just added.
        Dim lngR As Short = 0
        Dim oRow() As Object

        dgvResults.Rows.Clear()
        For Each oChkPt In mcolCheckPoints
            oRow = {"",
                    "",
                    "",
                    "",
                    "",
                    ""}
            oRow(0) = (oChkPt.Xdistance * cvL).ToString("0")
            oRow(1) = (oChkPt.Myed * cvM).ToString("0.00")
            oRow(2) = (oChkPt.MzEd * cvM).ToString("0.00")
            oRow(3) = (oChkPt.MwEd * cvM).ToString("0.00")
            oRow(4) = (oChkPt.Vyed * cvP).ToString("0.00")
            oRow(5) = (oChkPt.IRmax).ToString("0.00")


            dgvResults.Rows.Add(oRow)
            ' The cell at index 6 is coloured red when IRmax exceeds 1 and green otherwise, so a
            ' ratio of exactly 1.00 shows green.
            If oChkPt.IRmax > 1 Then
                dgvResults.Rows(lngR).Cells(6).Style.BackColor = Color.Red
            Else
                dgvResults.Rows(lngR).Cells(6).Style.BackColor = Color.Green
            End If

            lngR += 1
        Next
    End Sub
    ''' <summary>
    ''' Checks that a load case and span are set, then opens frmBeamAnalysisTorsion with the units,
    ''' section, modulus and span scaled for display.
    ''' </summary>
    Private Sub Run2D()


        ' tmpStr is only assigned when a check fails. If both pass it stays Nothing, and Len of
        ' Nothing is 0, so the analysis form opens.
        Dim tmpStr As String

        Dim SpanScl As Double
        Dim units As String

        DisplayListError(lstErrors, "CLEAR")

        If mLoadCase = 0 Then
            tmpStr = "No torsion loadcase selected"
            DisplayListError(lstErrors, tmpStr)
        End If
        If mSpanTorsion = 0 Then
            tmpStr = "Span is zero length"
            DisplayListError(lstErrors, tmpStr)
        End If

        If Len(tmpStr) = 0 Then
            If mLoadUnits = "UK" Then
                mE_Young = 200
                ' Span scale for display: with UK units 6000 becomes 6 and is labelled "Span = 6
                ' m". With other units 240 becomes 20 and is labelled in ft.
                SpanScl = 0.001
                units = "  m"
            Else
                mE_Young = 201.388888888889
                SpanScl = (1 / 12)
                units = "  ft"
            End If

            With frmBeamAnalysisTorsion

                .Show()
                .Units = mLoadUnits
                .Section = mS
                .YoungsModulus = mE_Young
                .txt_span.Text = mSpanTorsion * SpanScl
                .lblSpan.Text = "Span = " & mSpanTorsion * SpanScl & units
            End With
        End If

    End Sub
    ''' <summary>
    ''' Turns the editable rows of dgvFlexPoints into a fresh collection of check points, scaling X
    ''' by cfL, M by cfM and V by cfP. In UK units an M of 150 is stored as 150,000,000 and a V of
    ''' 20 as 20,000.
    ''' </summary>
    Private Sub SaveCheckPointsCollection()

        Dim cfL, cfM, cfP As Double
        If mLoadUnits = "UK" Then
            cfL = 1
            cfM = 1000 * 1000
            cfP = 1000

        Else
            cfL = 12
            cfM = 1 * 12
            cfP = 1

        End If

        Dim chkpt As cTorsionCodeCheckPointEC3

        mcolCheckPoints = New Collection
        ' lngR is the grid row index. It advances on every row, including the new-row placeholder,
        ' so cell reads stay aligned with dgR.
        Dim lngR As Short = 0
        For Each dgR As DataGridViewRow In dgvFlexPoints.Rows
            If dgR.IsNewRow = False Then
                chkpt = New cTorsionCodeCheckPointEC3
                chkpt.Xdistance = Val(DGV_GetCellContents(dgvFlexPoints, lngR, 0)) * cfL
                chkpt.Myed = Val(DGV_GetCellContents(dgvFlexPoints, lngR, 1)) * cfM
                chkpt.Vyed = Val(DGV_GetCellContents(dgvFlexPoints, lngR, 2)) * cfP
                ' The key property holds the 1-based grid row number, separate from the collection
                ' key.
                chkpt.key = lngR + 1
                ' Check points are keyed by their X distance. A row whose X distance is already
                ' used as a key is added without a key.
                If mcolCheckPoints.Contains(CStr(chkpt.Xdistance)) Then
                    mcolCheckPoints.Add(chkpt)
                Else
                    ' For example, rows with X values 0, 2000 and 2000 give keyed entries "0" and
                    ' "2000" and one unkeyed entry for the third row.
                    mcolCheckPoints.Add(chkpt, chkpt.Xdistance)
                End If
            End If
            lngR += 1
        Next

    End Sub
    ''' <summary>
    ''' HaveError is only ever set to True here, never reset, so the caller must pass it in as
    ''' False. Errors block the run; warnings are only listed.
    ''' </summary>
    Private Sub DataCheck(ByRef HaveError As Boolean)

        Dim strError As String = ""
        Dim strWarning As String = ""

        lbl_lstErrors.Visible = False
        lbl_LstWarnings.Visible = False

        DisplayListError(lstErrors, "CLEAR")
        DisplayListWarning(lstWarnings, "CLEAR")

        If mSpanTorsion <= 0 Then
            strError = "Span L is zero"
            HaveError = True
            DisplayListError(lstErrors, strError)
        End If

        If mLoadCase = 0 Then
            strError = "No load case selected"
            HaveError = True
            DisplayListError(lstErrors, strError)
        End If


        ' A zero Lb is reported as a warning, not an error.
        If mLb = 0 Then
            strWarning = "Lb is zero"
            DisplayListWarning(lstWarnings, strWarning)
        End If

        ' The empty-collection warning only applies when the check points table is in use, so
        ' SaveCheckPointsCollection should have run first.
        If mUseCheckPointsTable Then
            If mcolCheckPoints.Count = 0 Then
                strWarning = "No flexure moments or shears applied"
                DisplayListWarning(lstWarnings, strWarning)
            End If
        End If

        If mLoadUnits = "US" Then
            ' The accepted Fy range depends on the unit system: above 15 and up to 150 for US,
            ' above 65 and up to 1000 otherwise.
            If mFy <= 15 Or mFy > 150 Then
                DisplayListError(lstErrors, "Fy is < 10   or > 150")
                HaveError = True
            End If

        Else
            If mFy <= 65 Or mFy > 1000 Then
                DisplayListError(lstErrors, "Fy is < 65  or > 1000")
                HaveError = True
            End If

        End If

        If HaveError Then
            lbl_lstErrors.Visible = True
        End If
        ' strWarning holds only the last warning raised. It is used just to decide whether the
        ' warnings caption is shown.
        If strWarning.Length > 0 Then
            lbl_LstWarnings.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Fills the section panel from mS. It is skipped while the form loads, when mS may not yet be
    ''' set up.
    ''' </summary>
    Private Sub DisplaySectionData()
        If mLoadingForm Then Exit Sub
        Dim strDP As String = "00.00E+00"
        Dim tmpStr As String
        With Me
            ' All four shape pictures are hidden first so only the one for the current shape
            ' shows. A shape code not listed shows none.
            imgShape_0.Visible = False
            imgShape_1.Visible = False
            imgShape_2.Visible = False
            imgShape_3.Visible = False

            Select Case mS.Shape
                Case "I"
                    imgShape_0.Visible = True
                Case "["
                    imgShape_1.Visible = True
                Case "[]"
                    imgShape_2.Visible = True
                Case "O"
                    imgShape_3.Visible = True
            End Select


            .lbl_sec_data_0.Text = "Moduli         y-y                  z-z"

            .lbl_sec_data_16.Text = "Wel"
            .lbl_sec_data_17.Text = "Wpl"
            ' Circular hollow shapes ("O") show diameter, wall thickness and D/t. Other shapes
            ' show depth, flange width, flange thickness and web thickness.
            If mS.Shape = "O" Then
                tmpStr = "D = " & mS.Depth
                .Lbl_sec_data_1.Text = tmpStr
                tmpStr = "t = " & mS.tweb
                .Lbl_sec_data_2.Text = tmpStr
                tmpStr = "D / t  = " & Format(mS.Depth / mS.tweb, "##.#")
                .Lbl_sec_data_3.Text = tmpStr
            Else
                tmpStr = "D = " & mS.Depth
                .Lbl_sec_data_1.Text = tmpStr
                tmpStr = "B = " & mS.Bflange
                .Lbl_sec_data_2.Text = tmpStr
                tmpStr = "T = " & mS.Tflange
                .Lbl_sec_data_3.Text = tmpStr
                tmpStr = "tw = " & mS.tweb
                .Lbl_sec_data_4.Text = tmpStr
            End If

            tmpStr = "Area = " & Format(mS.Area, strDP)
            .lbl_sec_data_5.Text = tmpStr

            ' The labels use the y/z axis names, while the values come from the Ixx/Iyy, rxx/ryy,
            ' Zxx/Zyy and Sxx/Syy properties in that order.
            tmpStr = "Iy = " & Format(mS.Ixx, strDP)
            .lbl_sec_data_6.Text = tmpStr

            tmpStr = "Iz = " & Format(mS.Iyy, strDP)
            .lbl_sec_data_7.Text = tmpStr

            If mS.Shape = "I" Or mS.Shape = "[" Then
                tmpStr = "It = " & Format(mS.Jtorsion, strDP)
                .lbl_sec_data_8.Text = tmpStr
                tmpStr = "Iw = " & Format(mS.Iwarping, strDP)
                .lbl_sec_data_9.Text = tmpStr
            Else
                tmpStr = "ry = " & Format(mS.rxx, "####.## ")
                .lbl_sec_data_8.Text = tmpStr
                tmpStr = "rz = " & Format(mS.ryy, "####.## ")
                .lbl_sec_data_9.Text = tmpStr
            End If

            ' Weight per metre from the area: an area of 10000 gives 10000 × 7850 / 1,000,000 =
            ' 78.5 kg/m.
            tmpStr = "section weight = " & Format((mS.Area * 7850) / 1000 ^ 2, "######.0") & " kg/m"
            .lbl_sec_data_13.Text = tmpStr

            tmpStr = Format(mS.Zxx, strDP)
            .Lbl_sec_data_11.Text = tmpStr

            tmpStr = Format(mS.Zyy, strDP)
            .lbl_sec_data_12.Text = tmpStr

            tmpStr = Format(mS.Sxx, strDP)
            .lbl_sec_data_14.Text = tmpStr

            tmpStr = Format(mS.Syy, strDP)
            .lbl_sec_data_15.Text = tmpStr

        End With
    End Sub
    ''' <summary>
    ''' Picks a number format string from the size of the value, ignoring its sign. In UK units 50
    ''' gives "#,0.0", 5000 gives "#,0" and 20000 gives scientific form. Other units use more
    ''' decimals for small values.
    ''' </summary>
    Private Function fncFormat(ByVal prop As Double) As String
        Dim strformat As String
        Dim absp As Double

        absp = Abs(prop)
        If mLoadUnits = "UK" Then


            If absp <= 100 Then
                strformat = "#,0.0"
            ElseIf absp < 10000 Then
                strformat = "#,0"
            Else
                strformat = "00.00E+00"
            End If
        Else
            If absp <= 2 Then
                strformat = "0.000"  'fine for mm and mm2
            ElseIf absp <= 10 Then
                strformat = "0.00"  'fine for mm and mm2
            ElseIf absp <= 100 Then
                strformat = "0.00"  'fine for mm and mm2
            ElseIf absp <= 10000 Then
                strformat = "0.0"

            Else
                strformat = "00.00E+00"
            End If
        End If

        Return strformat
    End Function
    ''' <summary>
    ''' Writes the current inputs as one value per line, in the layout FileRead expects.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)


        Dim iFile As Short
        Dim cfL, cfM, cfP As Double
        'kNm not Nmm for M's
        If mLoadUnits = "UK" Then
            cfL = 1
            cfP = 1 / 1000
            cfM = 1 / 1000000
        Else
            cfP = 1
            cfL = 1 / 12
            cfM = 1 / 12


        End If


        ' FreeFile returns an unused file number, which this method owns until FileClose.
        iFile = FreeFile()

        FileOpen(iFile, fname, OpenMode.Output)
        Dim cEC3ver As String

        If mIsUserFy Then
            cEC3ver = "BS 1993 torsion *** v1"
        Else
            cEC3ver = "BS 1993 torsion v1"
        End If

        ' FileRead decides on the file layout from this first line: "***" marks a user-entered Fy,
        ' saved in place of the grade index, and "v1" means a grade index and a Cmz line follow.
        PrintLine(iFile, cEC3ver)

        ' The lines below must stay in the order FileRead reads them: section file, two section
        ' lines, grade index or user Fy, C1, C2, Lb, Cmz, load case, torque, alpha L, span, then X,
        ' M and V for each grid row.
        PrintLine(iFile, cboSectionFile.Text)
        With mS
            PrintLine(iFile, .UserDescription)
            PrintLine(iFile, .ID)

        End With

        If mIsUserFy Then
            PrintLine(iFile, mFy)
        Else
            ' Without a user Fy, only the grade list index is saved, not the Fy value, so FileRead
            ' gets Fy back by selecting that grade again.
            PrintLine(iFile, lstSteelGrade.SelectedIndex)
        End If

        PrintLine(iFile, mC1LTB)
        PrintLine(iFile, mC2LTB)
        PrintLine(iFile, mLb)
        PrintLine(iFile, mCmz)

        PrintLine(iFile, mLoadCase)
        PrintLine(iFile, Val(txtTorque.Text))
        PrintLine(iFile, Val(txtAlphaL.Text))
        PrintLine(iFile, Val(txtSpan.Text))

        Dim lngR As Short = 0
        ' Grid cells are written as they stand, three lines per non-placeholder row. lngR keeps
        ' the row index in step with dgR.
        For Each dgR As DataGridViewRow In dgvFlexPoints.Rows
            If dgR.IsNewRow = False Then
                PrintLine(iFile, dgvFlexPoints.Rows(lngR).Cells(0).Value)
                PrintLine(iFile, dgvFlexPoints.Rows(lngR).Cells(1).Value)
                PrintLine(iFile, dgvFlexPoints.Rows(lngR).Cells(2).Value)
            End If
            lngR += 1
        Next

        FileClose(iFile)

        'Update the most recently used file list.
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)

    End Sub
    ''' <summary>
    ''' Opening an entry from the recent-file list reloads it through FileRead.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        FileRead(file_name)
    End Sub

    ''' <summary>
    ''' Restores the form from a file written by FileSave. It sets controls rather than fields, so
    ''' their change handlers carry the values into the working fields.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)
        'This opens a torsion file and reads the input.

        Dim iFile As Short
        Dim tmpStr As String
        Dim Di As Integer
        Dim strEC3ver As String
        Dim isv1Code As Boolean = False
        Dim IsUserFy As Boolean = False

        iFile = FreeFile()
        FileOpen(iFile, fname, OpenMode.Input)
        Try

        strEC3ver = LineInput(iFile)
        ' Files without "v1" or with "***" hold Fy as text where the grade index would be. Files
        ' without "v1" have no Cmz line.
        If InStr(strEC3ver, "***") > 0 Then
            IsUserFy = True
        End If
        If InStr(strEC3ver, "v1") > 0 Then
            isv1Code = True
        End If

        tmpStr = LineInput(iFile)
        cboSectionFile.SelectedItem = tmpStr

        Dim sectionTitle As String
        ' The second section line, which FileSave writes from mS.ID, is the one selected in
        ' cboSections. If it is not in the list, IndexOf gives -1 and no section is selected.
        Dim sectID = LineInput(iFile).Trim
        sectionTitle = LineInput(iFile).Trim

        cboSections.SelectedItem = sectionTitle
        Di = cboSections.Items.IndexOf(sectionTitle)
        cboSections.SelectedIndex = Di

        If isv1Code And Not IsUserFy Then
            ' The saved grade index text is converted to an integer when assigned to
            ' SelectedIndex.
            lstSteelGrade.SelectedIndex = LineInput(iFile).Trim
            ' An unchanged index raises no SelectedIndexChanged, so a user Fy still set is dropped here.
            If mIsUserFy Then lstSteelGrade_SelectedIndexChanged(lstSteelGrade, New System.EventArgs)
        Else
            lbl_Fy.Text = LineInput(iFile).Trim
        End If
        txtInput_11.Text = LineInput(iFile).Trim

        txtInput_12.Text = LineInput(iFile).Trim
        txtLb_LTB.Text = LineInput(iFile).Trim
        If isv1Code Then
            txtInput_Cmz.Text = LineInput(iFile)
        End If
        ' A user Fy is the value read from the file into lbl_Fy.
        If IsUserFy Then
            txt_Fy.Text = lbl_Fy.Text
            lblGrade.Text = ""
        ElseIf isv1Code = False Then  'old v0 codes
            ' Files without "v1" and without "***" hold Fy directly, so it is taken from the label
            ' text straight into mFy.
            mFy = Val(lbl_Fy.Text)
        End If


        ' The load case text is converted to a number. Later steps use it directly as a list
        ' position.
        mLoadCase = LineInput(iFile)
        txtTorque.Text = LineInput(iFile)
        txtAlphaL.Text = LineInput(iFile)
        txtSpan.Text = LineInput(iFile)


        dgvFlexPoints.Rows.Clear()

        Dim Xdist As String, M As String, V As String

        ' Reads the rest of the file as X, M, V triples until end of file. An incomplete final
        ' triple makes LineInput read past the end and fail, and the Finally block still closes
        ' the file.
        While Not EOF(iFile)

            Xdist = LineInput(iFile)
            M = LineInput(iFile)
            V = LineInput(iFile)

            dgvFlexPoints.Rows.Add(Xdist, M, V)


        End While
        Finally
            FileClose(iFile)
        End Try

        ' The load case is shown only when one was saved and the list is populated.
        ' Items(mLoadCase) uses the case number as the list position.
        If mLoadCase > 0 Then
            If lsvLoadCases.Items.Count > 0 Then
                lsvLoadCases.Select()
                lsvLoadCases.Items(mLoadCase).Selected = True
                picLoadcase.Image = imgListLoadCases.Images(mLoadCase)
                lblLoadCase.Visible = False
                lblSelectedCase.Text = "Case " & mLoadCase
                ' Alpha L can only be entered for load cases 3 and 5.
                If mLoadCase = 3 Or mLoadCase = 5 Then
                    lblAlphaL.Enabled = True
                    txtAlphaL.Enabled = True
                Else
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False
                End If
            End If
        End If


        'Update the most recently used file list.
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)
        ' Calculation details and results from earlier input are cleared, since they no longer
        ' match what was loaded.
        txtCalcDetails.Text = ""
        dgvResults.Rows.Clear()


    End Sub

    ''' <summary>
    ''' Looks up Fy for the selected grade from the thickness that governs: wall thickness for
    ''' circular hollow shapes and flange thickness for all others. A user-entered Fy is left
    ''' untouched.
    ''' </summary>
    Private Sub GetFy()
        If mLoadingForm Then Exit Sub
        Dim steelY As New cSteelYield

        If mIsUserFy = False Then
            steelY.OutputUnits = mLoadUnits
            steelY.Grade = mGrade
            Select Case mS.Shape
                Case "O"
                    steelY.thickness = mS.tweb
                Case Else
                    steelY.thickness = mS.Tflange
            End Select

            Select Case mSteelThicknesscode
                Case "US"
                    mFy = steelY.FyByMaterialCode("AISC")
                Case "EN"
                    mFy = steelY.FyByMaterialCode("EN10025")
                Case "BS"
                    mFy = steelY.FyByMaterialCode("BS5950_2000")
                Case Else
                    ' For an unrecognised thickness code only a message is shown. mFy keeps its
                    ' previous value, which is then written to the label.
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select

            lbl_Fy.Text = mFy.ToString("0.0")
        End If
    End Sub
    ''' <summary>
    ''' lbl is late-bound, so any control with BackColor, BorderStyle and Text properties works.
    ''' "CLEAR" in any letter case resets the control, and any other text shows it as a yellow
    ''' warning.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)

        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = BorderStyle.None
            lbl.text = ""
        Else
            lbl.BackColor = Color.Yellow
            lbl.ForeColor = Color.Black
            lbl.BorderStyle = BorderStyle.FixedSingle
            lbl.text = txt
        End If

    End Sub
    ''' <summary>
    ''' "CLEAR" in any letter case hides and empties the list and its caption. Any other text is
    ''' appended and shown, so messages build up until the next clear.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                lbl_lstErrors.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Items.Clear()

            Else
                lbl_lstErrors.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same pattern as DisplayListError, applied to the warnings list and its caption label.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                lbl_LstWarnings.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Items.Clear()

            Else
                lbl_LstWarnings.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies one edited textbox, chosen by Index, into its working field, scaled by the same
    ''' factors as SaveCheckPointsCollection. In UK units a torque of 5 becomes 5,000,000. Indexes 6
    ''' and 8 to 10 change nothing.
    ''' </summary>
    Private Sub InputTextChanged(ByVal Index As Short)
        'general sub to re-instate local vars following text changed
        Dim cfL, cfM, cfP As Double
        ' Skipped while the form is initialising, so controls being filled do not overwrite the
        ' fields.
        If IsInitialising = True Then Exit Sub

        If mLoadUnits = "UK" Then
            cfL = 1
            cfP = 1000
            cfM = 1000 * 1000
        Else
            cfL = 12
            cfP = 1
            cfM = 1 * 12
        End If
        Select Case Index
            Case 0
                mC1LTB = Val(txtInput_11.Text)
            Case 1
                mTorque = Val(txtTorque.Text) * cfM
            Case 2
                mZtorque = Val(txtAlphaL.Text) * cfL
            Case 3
                mLb = Val(txtLb_LTB.Text) * cfL
            Case 4
                mSpanTorsion = Val(txtSpan.Text) * cfL
            Case 5
                mC2LTB = Val(txtInput_12.Text)
            Case 6

            Case 7
                mCmz = Val(txtInput_Cmz.Text)
            Case 8  'LD case

            Case 9

            Case 10

        End Select


    End Sub

    ''' <summary>
    ''' Asks for a printer and then either previews or prints one page through Print_Output.
    ''' Cancelling the dialog prints nothing.
    ''' </summary>
    Private Sub PrintOutput(ByVal mIsPrintPreview As Boolean)

        Dim pd As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the progress dialog that is shown by default.
        pd.PrintController = New StandardPrintController()

        If dlgPrint.ShowDialog() <> Windows.Forms.DialogResult.OK Then

            pd = Nothing
            Exit Sub
        End If
        pd.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName

        ' Margins are in hundredths of an inch. OriginAtMargins puts the drawing origin at the
        ' top-left margin.
        pd.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
        pd.OriginAtMargins = True

        ' The handler is attached only for this job and removed afterwards, so repeated prints do
        ' not stack page handlers.
        AddHandler pd.PrintPage, AddressOf Print_Output

        If mIsPrintPreview = True Then

            dlgPrintPreview.Document = pd
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized

            dlgPrintPreview.ShowDialog()
        Else
            pd.Print()

        End If

        RemoveHandler pd.PrintPage, AddressOf Print_Output


    End Sub
    ''' <summary>
    ''' Draws the single output page. If the calc sheet header cannot be printed, the page is left
    ''' without a body.
    ''' </summary>
    Sub Print_Output(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim yp As Single

        If PrintCalcSheetHeaderNET(mRegisteredUser, e) = True Then yp = 180 Else Exit Sub

        ' The printable width is split into ten equal columns, and each Xpos value is the left
        ' edge of one column.
        Dim ColWidth As Int32 = e.MarginBounds.Width / 10
        Dim Xpos0 As Int32 = e.MarginBounds.X
        Dim Xpos1 As Single = Xpos0 + ColWidth
        Dim Xpos2 As Single = Xpos0 + ColWidth * 2
        Dim Xpos3 As Single = Xpos0 + ColWidth * 3
        Dim Xpos4 As Single = Xpos0 + ColWidth * 4
        Dim Xpos5 As Single = Xpos0 + ColWidth * 5
        Dim Xpos6 As Single = Xpos0 + ColWidth * 6
        Dim Xpos7 As Single = Xpos0 + ColWidth * 7
        Dim XposDCR As Single = Xpos0 + ColWidth * 8
        Dim Xpos9 As Single = Xpos0 + ColWidth * 9
        Dim fnt As New Font("Courier New", 10, FontStyle.Regular) ' <== Sure accessible
        Dim fntB As New Font("Courier New", 10, FontStyle.Bold) ' <== Sure accessible
        Dim grLineHeight As Single
        Dim sec_Logo As New SizeF
        grLineHeight = fnt.GetHeight(e.Graphics)


        '--------Logo--------
        sec_Logo.Width = e.MarginBounds.X
        sec_Logo.Height = e.MarginBounds.Y
        '--------------------

        e.Graphics.DrawString("Design for Torsion to BS EN 1993-1-1:2005 and BS EN 1993-1-6:2007", fntB, Brushes.Black, Xpos0, yp)
        yp = yp + grLineHeight

        ' Design loads and then section data are printed from the current yp.
        PrintDesignLoads(e, yp)
        PrintSectionData(e, yp)

        yp = yp + 2 * grLineHeight


        'Print Company Details at the bottom of the page
        yp = e.MarginBounds.Bottom - 4 * grLineHeight 'Dynamic
        e.Graphics.DrawString(General1.Footer1, fnt, Brushes.Black, Xpos0, yp)
        yp = yp + grLineHeight
        e.Graphics.DrawString(General1.Footer2, fnt, Brushes.Black, Xpos0, yp)
        yp = yp + grLineHeight
        e.Graphics.DrawString(General1.Footer3, fnt, Brushes.Black, Xpos0, yp)
        ' Both fonts are created for each page and disposed here, after the last DrawString that
        ' uses them.
        fnt.Dispose()
        fntB.Dispose()


    End Sub

End Class
