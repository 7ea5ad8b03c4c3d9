' Supports the torsion design form's input side. It turns grid rows into check points, validates
' the entered data, shows the section's properties, looks up Fy, and shows errors and warnings in
' lists. It also saves and reads the input as a plain text file with one value per line. The "UK"
' or "US" value in mLoadUnits decides every unit factor, label prefix and number format used here.
' FileSave and FileRead must write and read lines in exactly the same order, because the file
' holds no field names. The section object mS is shared, and DisplaySectionData converts it in
' place to the current units.
Imports System.IO
Imports UserData_NET

Namespace AISC_360_16_10
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds mcolCheckPoints from scratch from the non-blank grid rows. Columns 0, 1 and 2
    ''' become distance, moment and shear, each scaled by a unit factor. For "UK", a row of 2, 15,
    ''' 40 becomes Zdistance 2, Mrx 15000000 and Vr 40000. For "US", the same row becomes Zdistance
    ''' 24, Mrx 180 and Vr 40.
    ''' </summary>
    Private Sub SaveCheckPointsCollection()

        Dim ff, mm, vv As Double
        Dim lsvRow As System.Windows.Forms.DataGridViewRow

        Dim ChkPt As cTorsionCodeCheckPoint
        Dim i As Short

        If mLoadUnits = "UK" Then
            ff = 1.0#
            vv = 1000.0#
            mm = 1000000.0#
        Else
            ff = 12.0#
            vv = 1.0#
            mm = 12.0#
        End If

        mcolCheckPoints = New Collection

        ' The counter i advances for every grid row, so it also serves as the row index passed to
        ' DGV_GetCellContents.
        i = 0
        For Each lsvRow In dgvFlexPoints.Rows
            If lsvRow.IsNewRow = False Then

                ChkPt = New cTorsionCodeCheckPoint

                ChkPt.Zdistance = Val(General1.DGV_GetCellContents(dgvFlexPoints, i, 0)) * ff
                ChkPt.Mrx = Val(General1.DGV_GetCellContents(dgvFlexPoints, i, 1)) * mm
                ChkPt.Vr = Val(General1.DGV_GetCellContents(dgvFlexPoints, i, 2)) * vv

                ChkPt.key = i + 1   'Counter - MUST be LAST LINE !

                ' The key is the converted distance; a row at a distance already keyed is added
                ' without a key, and rows at 2.5 and 2.50 share the key "2.5".
                If mcolCheckPoints.Contains(CStr(ChkPt.Zdistance)) Then
                    mcolCheckPoints.Add(ChkPt)
                Else
                    mcolCheckPoints.Add(ChkPt, CStr(ChkPt.Zdistance))
                End If
            End If
            i = i + 1
        Next

    End Sub

    ''' <summary>
    ''' HaveError is only ever set to True here, never cleared, so the caller must set it to False
    ''' before the call. Messages are appended to the lists, so earlier ones stay until the lists
    ''' are cleared.
    ''' </summary>
    Private Sub DataCheck(ByRef HaveError As Boolean)
        Dim s As String

        'Routine to check all necessary input has been entered
        If mSpanTorsion <= 0.0# Then
            s = "Span L is zero"
            HaveError = True
            DisplayListError(lstErrors, s)
        End If

        If mLoadCase = 0 Then
            s = "No load case selected"
            HaveError = True
            DisplayListError(lstErrors, s)
        End If

        ' An empty check point table is only a warning: HaveError is left unchanged and the check
        ' can go on.
        If mUseCheckPointsTable = True Then
            If mcolCheckPoints.Count = 0 Then
                s = "No flexure moments or shears applied"
                DisplayListWarning(lstWarnings, s)
            End If
        End If

        ' The accepted Fy range depends on units. For "US", a value of 15 or less, or above 150,
        ' is an error. For any other units the bounds are 65 and 1000. For example, Fy = 50 passes
        ' for "US" but is an error for metric input.
        If mLoadUnits = "US" Then
            If mFy <= 15 Or mFy > 150 Then
                'always show error
                DisplayListError(lstErrors, "Fy is < 10   or > 150")
                HaveError = True
            Else
            End If
        Else
            'metric
            If mFy <= 65 Or mFy > 1000 Then
                DisplayListError(lstErrors, "Fy is < 65  or > 1000")
                HaveError = True
            Else
                'no warning 
            End If

        End If

    End Sub

    ''' <summary>
    ''' Refreshes the section picture and property labels from mS. It does nothing while
    ''' mLoadingForm is True, so events fired during form setup do not touch mS.
    ''' </summary>
    Private Sub DisplaySectionData()
        'Display all aisc props for user

        Dim Tmp As String
        Dim s As String
        Dim fmt As String

        If mLoadingForm = True Then Exit Sub

        'Section image change
        With Me
            ' All four pictures are hidden first, so only the one matching the shape code shows. A
            ' shape code outside the four cases leaves no picture visible.
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False
            s = mS.Shape

            Select Case s
                Case "I"
                    .imgShape_0.Visible = True
                Case "["
                    .imgShape_1.Visible = True
                Case "[]"
                    .imgShape_2.Visible = True
                Case "O"
                    .imgShape_3.Visible = True
            End Select

            ' Every label is blanked first, so values from a previous section do not remain when
            ' the new shape fills fewer labels.
            .Lbl_sec_data_1.Text = ""
            .Lbl_sec_data_2.Text = ""
            .Lbl_sec_data_3.Text = ""
            .Lbl_sec_data_4.Text = ""
            .Lbl_sec_data_5.Text = ""
            .Lbl_sec_data_6.Text = ""
            .Lbl_sec_data_7.Text = ""
            .Lbl_sec_data_8.Text = ""
            .Lbl_sec_data_9.Text = ""
            .Lbl_sec_data_10.Text = ""
            .Lbl_sec_data_11.Text = ""
            .Lbl_sec_data_12.Text = ""
            Me.lblWn2.Text = ""
            Me.lblSw2.Text = ""
            Me.lblSw3.Text = ""
            Me.lblEo.Text = ""

            .lblsection.Text = mS.UserDescription

            If IsNothing(mS) = False Then

                'Convert units to current selection

                If mLoadUnits = "UK" Then
                    ' The section's own data are converted in place, and Units is updated straight
                    ' after. This makes the conversion run once; calling the method again does not
                    ' scale the values a second time.
                    If mS.Units = "inch" Then
                        mS.ConvertUnits("in_mm")
                        mS.Units = "mm"
                    End If

                Else
                    If mS.Units = "mm" Then
                        mS.ConvertUnits("mm_in")
                        mS.Units = "inch"
                    End If

                End If
            End If

            'Depth
            Tmp = "D = " & Format(mS.Depth, "0.00")
            .Lbl_sec_data_1.Text = Tmp
            'Flange width
            Tmp = "B = " & Format(mS.Bflange, "0.00")
            .Lbl_sec_data_2.Text = Tmp
            'Thickness Top F
            Tmp = "T = " & Format(mS.Tflange, "0.00")
            .Lbl_sec_data_3.Text = Tmp
            'Thickness web
            Tmp = "tw = " & Format(mS.tweb, "0.00")
            .Lbl_sec_data_4.Text = Tmp

            'Zx elastic modulus
            fmt = fncFormat(mS.Zxx)
            Tmp = "Elas. mod. = " & Format(mS.Zxx, fmt)
            .Lbl_sec_data_11.Text = Tmp
            Tmp = "Ix = " & Format(mS.Ixx, fmt)
            .Lbl_sec_data_12.Text = Tmp

            fmt = fncFormat(mS.Jtorsion)
            If mLoadUnits = "US" Then
                Tmp = "J = " & Format(mS.Jtorsion, fmt)
            Else
                Tmp = "It = " & Format(mS.Jtorsion, fmt)
            End If
            .Lbl_sec_data_5.Text = Tmp

            fmt = fncFormat(mS.Iwarping)
            If mLoadUnits = "US" Then
                Tmp = "Cw = " & Format(mS.Iwarping, fmt)
            Else
                Tmp = "Iw = " & Format(mS.Iwarping, fmt)
            End If
            .Lbl_sec_data_6.Text = Tmp

            fmt = fncFormat(mS.AISCtorsion_Wn0)
            Tmp = "Wno = " & Format(mS.AISCtorsion_Wn0, fmt)
            .Lbl_sec_data_7.Text = Tmp
            fmt = fncFormat(mS.AISCtorsion_Sw1)
            Tmp = "Sw1 = " & Format(mS.AISCtorsion_Sw1, fmt)
            .Lbl_sec_data_8.Text = Tmp

            ' I-shapes fill only the Qf and Qw labels. Other shapes also fill Wn2, Sw2, Sw3 and
            ' Eo, which stay blank for I-shapes.
            If mS.Shape = "I" Then
                fmt = fncFormat(mS.AISCtorsion_Qf)
                Tmp = "Qf = " & Format(mS.AISCtorsion_Qf, fmt)
                .Lbl_sec_data_9.Text = Tmp
                fmt = fncFormat(mS.AISCtorsion_Qw)
                Tmp = "Qw = " & Format(mS.AISCtorsion_Qw, fmt)
                .Lbl_sec_data_10.Text = Tmp
            Else
                fmt = fncFormat(mS.AISCtorsion_Wn2)
                Tmp = "Wn2 = " & Format(mS.AISCtorsion_Wn2, fmt)
                .lblWn2.Text = Tmp
                fmt = fncFormat(mS.AISCtorsion_Sw2)
                Tmp = "Sw2 = " & Format(mS.AISCtorsion_Sw2, fmt)
                .lblSw2.Text = Tmp
                fmt = fncFormat(mS.AISCtorsion_Sw3)
                Tmp = "Sw3 = " & Format(mS.AISCtorsion_Sw3, fmt)
                .lblSw3.Text = Tmp
                fmt = fncFormat(mS.AISCtorsion_Eo)
                Tmp = "Eo = " & Format(mS.AISCtorsion_Eo, fmt)
                .lblEo.Text = Tmp
                fmt = fncFormat(mS.AISCtorsion_Qf)
                Tmp = "Qf = " & Format(mS.AISCtorsion_Qf, fmt)
                .Lbl_sec_data_9.Text = Tmp
                fmt = fncFormat(mS.AISCtorsion_Qw)
                Tmp = "Qw = " & Format(mS.AISCtorsion_Qw, fmt)
                .Lbl_sec_data_10.Text = Tmp
            End If


            If mLoadUnits = "UK" Then
                Tmp = "section weight = " & Format(mS.Area * 7850 / 1000000.0, "######.0") & " kg/m"
            Else
                Tmp = "section weight = " & Format(mS.Area / 144.0 * 7.85 * 62.5, "######.0") & " lb/ft"
            End If


        End With

    End Sub

    ''' <summary>
    ''' Chooses a format string from the size of the value, ignoring its sign. For "UK", a value of
    ''' 100 or less gets one decimal with thousand separators, and a value under 10000 gets a whole
    ''' number. For "US", a value of 2 or less gets three decimals, up to 100 gets two, and up to
    ''' 10000 gets one. Larger values in either system use scientific notation, so an Ix of 250000
    ''' is shown as "25.00E+04".
    ''' </summary>
    Private Function fncFormat(ByVal prop As Double) As String
        Dim prp As Double

        prp = Math.Abs(prop)

        If mLoadUnits = "UK" Then
            If prp <= 100 Then
                fncFormat = "#,0.0"
            ElseIf prp < 10000 Then
                fncFormat = "#,0"
            Else
                fncFormat = "00.00E+00"
            End If
        Else
            If prp <= 2.0 Then
                fncFormat = "0.000"
            ElseIf prp <= 10.0 Then
                fncFormat = "0.00"
            ElseIf prp <= 100.0 Then
                fncFormat = "0.00"
            ElseIf prp <= 10000.0 Then
                fncFormat = "0.0"
            Else
                fncFormat = "00.00E+00"
            End If
        End If

    End Function

    ''' <summary>
    ''' Writes the input as one value per line in a fixed order that FileRead relies on. The file
    ''' starts with a header line, then the section file and section, then the design factors, units
    ''' and codes, then the load case and torsion inputs. After that come three lines for each grid
    ''' row.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)

        Dim fnum As Short
        Dim lsvRow As System.Windows.Forms.DataGridViewRow
        Dim i As Short
        Dim Tbl As String
        Dim convL, convF, convM As Double

        fnum = FreeFile()

        FileOpen(fnum, fname, OpenMode.Output)

        ' In "US" units the two column lengths are held in inches and saved in feet (convL =
        ' 1/12); FileRead multiplies them by 12 again. In "UK" units they are saved unchanged.
        If mLoadUnits = "UK" Then
            convL = 1.0#
            convF = 0.001
            convM = 0.000001
        Else
            convF = 1.0#
            convL = 1.0 / 12
            convM = 1.0 / 12
        End If
        ' The " ***" suffix marks that Fy was entered by the user. FileRead tests the header for
        ' "***" to restore it into the Fy text box.
        If mIsUserFy = True Then
            Tbl = "AISC 360 " & mDesignMethod & " ***"
        Else
            Tbl = "AISC 360 " & mDesignMethod
        End If

        PrintLine(fnum, Tbl)
        PrintLine(fnum, cboSectionFile.Text)

        With mS
            PrintLine(fnum, .UserDescription)
            PrintLine(fnum, .ID)
        End With


        PrintLine(fnum, mFy)
        PrintLine(fnum, mCb)
        PrintLine(fnum, mCmx)
        PrintLine(fnum, mCmy)
        ' The unbraced length is saved from the text box as shown, not from a stored field.
        PrintLine(fnum, Val(txt_Lb_LTB.Text))
        PrintLine(fnum, mLcolx * convL)
        PrintLine(fnum, mLcoly * convL)

        PrintLine(fnum, mLoadUnits)
        PrintLine(fnum, mDesignMethod)
        PrintLine(fnum, mSteelThicknessCode)
        PrintLine(fnum, mGrade)

        PrintLine(fnum, mLoadCase)
        PrintLine(fnum, Val(txtTorque.Text))
        PrintLine(fnum, Val(txtAlphaL.Text))
        PrintLine(fnum, Val(txtSpan.Text))

        i = 0
        ' Grid cells are written as stored, without unit scaling. Each non-blank row therefore
        ' adds exactly three lines, which FileRead reads back in groups of three until the end of
        ' the file.
        For Each lsvRow In dgvFlexPoints.Rows
            If lsvRow.IsNewRow = False Then
                PrintLine(fnum, dgvFlexPoints.Rows(i).Cells(0).Value)
                PrintLine(fnum, dgvFlexPoints.Rows(i).Cells(1).Value)
                PrintLine(fnum, dgvFlexPoints.Rows(i).Cells(2).Value)


            End If
            i = i + 1
        Next

        FileClose(fnum)

        'Add to list of last saved files
        m_MruList.Add(fname)

        'Show name in caption
        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)

    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String)
        FileRead(file_name)
    End Sub

    ''' <summary>
    ''' Reads a file written by FileSave, line by line in the same order. String lines are assigned
    ''' straight into numeric fields, which relies on implicit conversion. A bad number therefore
    ''' raises an error at that assignment.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)
        Dim str_name As String
        Dim str_id As String
        Dim SectionFile As String
        Dim fnum As Short
        Dim md As Integer
        Dim Src As String
        Dim DGV1 As String, DGV2 As String, DGV3 As String
        Dim IsSectionType1 As Boolean = False

        fnum = FreeFile()
        FileOpen(fnum, fname, OpenMode.Input)

        Src = LineInput(fnum)
        ' Only the header line shows whether Fy was user-entered. The flag is applied later, once
        ' mFy has been read.
        If InStr(Src, "***") > 0 Then
            IsSectionType1 = True
        End If

        'Check file is for correct design code
        If InStr(Src, mDesignMethod) <= 0 Then
            Dim msg As String = "This AISC 360 is to " & mDesignMethod & ".  " & vbCrLf
            ' A saved header starts with "AISC 360 " (9 characters), so this shows only the
            ' method part after that prefix.
            msg = msg & "The data file is to " & Mid(Src, 10) & vbCrLf
            msg = msg & "Do you wish to continue?" & vbCrLf
            Dim ans = MessageBox.Show(msg, "DATA WARNING", MessageBoxButtons.YesNo)
            If ans = DialogResult.No Then
                FileClose(fnum)
                Exit Sub
            End If
        End If

        SectionFile = LineInput(fnum) 'Section type file name
        cboSectionFile.SelectedItem = SectionFile

        str_name = LineInput(fnum).Trim           'Steel section name eg W14x90
        str_id = LineInput(fnum).Trim             'ID eg Columns

        ' The section is found by the ID line. Its index is looked up and set directly, and if the
        ' ID is not in the list, IndexOf gives -1, which clears the selection.
        cboSections.SelectedItem = str_id
        md = cboSections.Items.IndexOf(str_id)
        cboSections.SelectedIndex = md

        mFy = LineInput(fnum).Trim
        mCb = LineInput(fnum).Trim
        mCmx = LineInput(fnum).Trim
        mCmy = LineInput(fnum).Trim
        mLb = LineInput(fnum).Trim
        mLcolx = LineInput(fnum).Trim
        mLcoly = LineInput(fnum).Trim

        mLoadUnits = LineInput(fnum).Trim
        ' Column lengths in "US" files were saved in feet, so they are multiplied by 12 to give
        ' inches again.
        If mLoadUnits = "US" Then
            mLcolx = mLcolx * 12
            mLcoly = mLcoly * 12
        End If
        mDesignMethod = LineInput(fnum).Trim
        mSteelThicknessCode = LineInput(fnum).Trim
        mGrade = LineInput(fnum).Trim

        If IsSectionType1 Then
            txt_Fy.Text = mFy
            lblGrade.Text = ""
        End If

        mLoadCase = LineInput(fnum)               'Torsion load case eg case 3
        txtTorque.Text = LineInput(fnum)          'Torsion Moment nom t
        txtAlphaL.Text = LineInput(fnum)          'Load eccentricity e nom 0 or 0.5 
        txtSpan.Text = LineInput(fnum)            'Torsion member length Lt nom Lb

        dgvFlexPoints.Rows.Clear()
        ' Grid rows come back as groups of three lines until the end of the file. The values are
        ' added as text, in the units they were saved in.
        Do Until EOF(fnum)
            DGV1 = LineInput(fnum)
            DGV2 = LineInput(fnum)
            DGV3 = LineInput(fnum)
            dgvFlexPoints.Rows.Add(DGV1, DGV2, DGV3)
        Loop

        FileClose(fnum)

        ' The load case number is used directly as both the list item index and the image index.
        ' An alpha (eccentricity) entry is enabled only for cases 3 and 5.
        If mLoadCase > 0 Then
            If lsvLoadCases.Items.Count > 0 Then
                lsvLoadCases.Select()
                lsvLoadCases.Items.Item(mLoadCase).Selected = True
                picLoadcase.Image = imgListLoadCases.Images(mLoadCase)
                lblLoadCase.Visible = False
                lblSelectedCase.Text = "Case " & mLoadCase

                If mLoadCase = 3 Or mLoadCase = 5 Then
                    lblAlphaL.Enabled = True
                    txtAlphaL.Enabled = True
                Else
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False
                End If

            End If
        End If

        'Add to list of last saved files
        m_MruList.Add(fname)

        'Show name in caption
        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)

        ' The unit option buttons are set after all fields are read, so they match the file's
        ' units.
        If mLoadUnits = "US" Then
            optUnits_0.Checked = True
        Else
            optUnits_1.Checked = True
        End If

        txtInput_0.Text = mCb
        txt_Lb_LTB.Text = mLb

    End Sub
    ''' <summary>
    ''' Looks up Fy from the grade, the thickness and the selected thickness table, unless the user
    ''' entered Fy. Round sections ("O") use the web thickness and all other shapes use the flange
    ''' thickness. For an unknown table code, a message is shown and mFy keeps its previous value.
    ''' </summary>
    Private Sub GetFy()
        Dim fx As Double
        Dim sty As cSteelYield
        Dim table As String

        If mLoadUnits = "UK" Then
            fx = 6.895
        Else
            fx = 1.0#
        End If

        sty = New cSteelYield

        If mIsUserFy = False Then
            'get fy for this thickness and grade
            sty.OutputUnits = mLoadUnits
            sty.Grade = mGrade

            Select Case mS.Shape
                Case "O"
                    sty.thickness = mS.tweb
                Case Else
                    sty.thickness = mS.Tflange
            End Select

            'Now read fy
            table = mSteelThicknessCode
            Select Case table
                Case "US"
                    mFy = sty.FyByMaterialCode("AISC")      'fy in KSI
                Case "EN"
                    mFy = sty.FyByMaterialCode("EN10025")
                Case "BS"   '5950 Table 10
                    mFy = sty.FyByMaterialCode("BS5950_2000")
                Case Else
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select

            lbl_Fy.Text = mFy.ToString("0.0")
        Else
            'fy is latest
        End If
    End Sub
    ''' <summary>
    ''' Sets the conversion factors mcvL to mcvM. "US" input needs none, so all are 1. "UK" input
    ''' takes the metric-to-US factors from cCodeUnitConvert. Any other units value leaves the
    ''' factors as they were.
    ''' </summary>
    Private Sub GetInputLoadFactors()
        Dim cvt As New cCodeUnitConvert

        Select Case mLoadUnits
            Case "US"
                mcvL = 1.0
                mcvA = 1.0
                mcvP = 1.0
                mcvF = 1.0
                mcvM = 1.0
            Case "UK"
                mcvL = cvt.mm_inch
                mcvA = cvt.mm2_inch2
                mcvP = cvt.kN_kip
                mcvF = cvt.MPa_ksi
                mcvM = cvt.kNm_kipin
        End Select

    End Sub
    ''' <summary>
    ''' The word "CLEAR", in any letter case, resets the label to plain and empty. Any other text is
    ''' shown on a yellow background with a border. The label is accessed late-bound through Object.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)
        'Displays a warning label text if txt = anything
        'otherwise if name = cls then check whether clear option

        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = 0
            lbl.text = ""
        Else
            lbl.BackColor = Color.Yellow
            lbl.ForeColor = Color.Black
            lbl.BorderStyle = 1
            lbl.text = txt
        End If

    End Sub

    ''' <summary>
    ''' "CLEAR", in any letter case, hides and empties the error list and its caption. Any other
    ''' text is appended and the list is shown. Errors therefore accumulate until a "CLEAR" call.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)

        If UCase(txt) = "CLEAR" Then
            lbl_lstErrors.Visible = False
            lst.BackColor = SystemColors.Control
            lst.Visible = False
            lst.Items.Clear()

        Else
            lbl_lstErrors.Visible = True
            lst.BackColor = Color.White
            lst.ForeColor = Color.Black
            lst.Visible = True
            lst.Items.Add(txt)

        End If

    End Sub

    ''' <summary>
    ''' Works the same way as DisplayListError but for the warning list and its caption, so warnings
    ''' also accumulate until "CLEAR" is passed.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)

        If UCase(txt) = "CLEAR" Then
            Lbl_LstWarnings.Visible = False
            lst.BackColor = SystemColors.Control
            lst.Visible = False
            lst.Items.Clear()

        Else
            Lbl_LstWarnings.Visible = True
            lst.BackColor = Color.White
            lst.ForeColor = Color.Black
            lst.Visible = True
            lst.Items.Add(txt)

        End If

    End Sub

End Class
End Namespace
