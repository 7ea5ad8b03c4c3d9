' Runs the AISC 360 strength check for torsion check points and saves and loads the form's input
' as a line-ordered text file. Grid rows become cTorsionCodeCheckPoint objects in
' SaveCheckPointsCollection, each holding a position, a moment and a shear. A point passed to
' AISCcheck gets a fresh cAISC2022 object from CreateCodeCheckObject, which runs the check and
' writes interaction ratios back into the point. The section object mS is shared state: AISCcheck
' and DisplaySectionData both switch its Units between "inch" and "mm". FileSave and FileRead must
' keep the same line order, since FileRead reads each value purely by its position in the file.
Namespace AISC_360_22
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets HaveAISCerror to True on a slender section or an F13 limit error and never clears it,
    ''' so the caller must reset it. Ratios are demand over phiC times capacity. For example, with
    ''' LRFD and Fy = 50 the shear capacity is 0.9 * 0.6 * 50 = 27, so FvWebMax = 13.5 gives
    ''' IR_WebShear = 0.5.
    ''' </summary>
    Private Sub AISCcheck(ByRef g As cTorsionCodeCheckPoint, ByRef HaveAISCerror As Boolean)
        Dim phiC As Double
        Dim caf As New cCodeUnitConvert

        ' Convert user input units to internal calculation units
        Dim fIN2cvLength, fIN2cvArea, fIN2cvForce, fIN2cvStress, fIN2cvMoment As Double
        Select Case mLoadUnits
            Case "US"
                fIN2cvLength = 1 / 12
                fIN2cvArea = 1
                fIN2cvForce = 1
                fIN2cvStress = 1
                fIN2cvMoment = 1 / 12
            Case "UK"
                fIN2cvLength = caf.inch_mm
                fIN2cvArea = caf.inch2_mm2
                fIN2cvForce = caf.kip_kN
                fIN2cvStress = caf.ksi_MPa
                fIN2cvMoment = caf.kipin_kNm
        End Select

        ' Phi factor
        Select Case mDesignMethod
            ' ASD turns the safety factor into an equivalent multiplier, so the same division
            ' serves both methods; 1 / 1.67 is about 0.599.
            Case "LRFD" : phiC = 0.9
            Case "ASD" : phiC = 1 / 1.67
        End Select

        ' The code check object works in inches, so a metric section is converted before it is
        ' copied into mCC.
        If mS.Units <> "inch" Then
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If
        ' Builds a new mCC for this point, so errors and warnings from an earlier point do not
        ' carry over.
        CreateCodeCheckObject(g)

        mCC.Codecheck()

        ' Check for slender section
        If mCC.FlexureCompactness = "SL" Then
            HaveAISCerror = True
            DisplayWarning(Lbl_LstWarnings, "The section is slender in flexure. It must be C or NC")
            ' Leaving here skips the conversion back to mm below; DisplaySectionData converts mS
            ' again from its Units flag when it next runs.
            Exit Sub
        End If

        ' Puts a metric section back into mm so the rest of the form sees it in the user's units.
        If mLoadUnits = "UK" Then
            If mS.Units = "inch" Then
                mS.ConvertUnits("in_mm")
            End If
        End If

        ' Weak axis bending is not checked because the tool is designed to be used 
        '     for members such as W12 or W16 (as a purpose) where the web is 
        '     the principal resistant element. With web local buckling, the web 
        '     will be the critical element.

        ' Web shear area
        g.IR_WebShear = g.FvWebMax / (phiC * 0.6 * mFy)

        ' Capacity is capped at Fy, so a computed critical stress above yield never raises the
        ' flange capacity.
        g.Fcr_F2_4 = Math.Min(+mFy, mCC.Fcr_F2_4)

        g.IR_Member = g.FbFlangeMax / (phiC * g.Fcr_F2_4)

        g.IR_FlangeShear = g.FvFlangeMax / (phiC * 0.6 * mFy)

        ' An F13 proportion error is reported but the ratios above are still kept in g.
        If mCC.HaveF13error Then
            HaveAISCerror = True
            DisplayWarning(Lbl_LstWarnings, "The section proportions are outside the code limits (F13.).")
        End If
    End Sub

    ''' <summary>
    ''' Converts form inputs to kip and inch through the mcv factors. The US case uses factors of 1
    ''' and the UK case converts mm, kN and MPa values. The moment and shear come from the check
    ''' point g, while the weak-axis moment and axial load come from form-level values.
    ''' </summary>
    Private Sub CreateCodeCheckObject(g As cTorsionCodeCheckPoint)
        mCC = New cAISC2022 ' Start AISC code check
        Dim cf As New cCodeUnitConvert

        ' Convert input data units
        Select Case mLoadUnits
            Case "US"
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1
            Case "UK"
                mcvL = cf.mm_inch
                mcvA = cf.mm2_inch2
                mcvP = cf.kN_kip
                mcvF = cf.MPa_ksi
                mcvM = cf.kNm_kipin
        End Select

        ' Copy the current switches and factors into the code check top level object
        '        Determine applied loads in consistent units
        '        Copy section data object to code check object
        With mCC
            ' Administrative
            .DesignBasis_LRFDorASD = mDesignMethod
            .Section = mS
            ' Applied loading
            .Lb = mLb * mcvL ' This is the unbraced length for LTB
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Lcolz = mLcolz * mcvL
            .G5_Lv = mG5_Lv * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .Paxial = mPu * mcvP
            .Mxx = g.Mrx * mcvM
            .Myy = mMuy * mcvM
            .Vshear = g.Vr * mcvP
            ' Comfirm that the unit system is consistent
            .InputUnits = mLoadUnits
            .PhiAISC_t = mPhi_t
            .PhiAISC_c = mPhi_c
            .PhiAISC_b = mPhi_b
            .PhiAISC_v = mPhi_v
            ' Save design factors
            .Omega_t = mOmega_t
            .Omega_c = mOmega_c
            .Omega_b = mOmega_b
            .Omega_v = mOmega_v
        End With


    End Sub 'CreateCodeCheckObject

    ''' <summary>
    ''' Clears the error list and then reports a missing load case and a zero span together. It
    ''' opens the beam torsion form only when the span is non-zero and no load case error was
    ''' recorded.
    ''' </summary>
    Private Sub Run2D()
        Dim errormsg, unitL As String
        Dim fl2m As Double

        DisplayListError(lstErrors, "CLEAR")

        If mLoadCase = 0 Then
            errormsg = "No torsion loadcase selected"
            DisplayListError(lstErrors, errormsg)
        End If
        If mSpanTorsion = 0 Then
            errormsg = "Span is zero length"
            DisplayListError(lstErrors, errormsg)
        Else
            ' errormsg is set only by the load case test above, so an empty length means a load
            ' case is selected.
            If Len(errormsg) > 0 Then Exit Sub

            '    Torsion formulas
            ' Units for T(-ine) formulas is N & mm, for others kN & meter
            If mLoadUnits = "UK" Then
                mE_Young = 200.0# ' GPa
                ' Span is scaled for display: 6000 (mm) becomes 6 m in UK units, and 120 (in)
                ' times 1/12 becomes 10 ft in US units.
                fl2m = 0.001
                unitL = "  m"
            Else
                mE_Young = 201.38888888888889#
                fl2m = 0.08333333333333333
                unitL = "  ft"
            End If

            With frmBeamAnalysisTorsion
                ' The form is shown first and then filled, so its properties are set on the
                ' instance that is already visible.
                .Show()
                ' Pass the data to the program
                .Units = mLoadUnits
                .Section = mS
                .YoungsModulus = mE_Young
                .txt_span.Text = mSpanTorsion * fl2m
                .lblSpan.Text = "Span = " & CStr(mSpanTorsion * fl2m) & unitL ' ft or m

            End With
        End If
    End Sub

    ''' <summary>
    ''' Clears only the warning list, so messages DataCheck added to lstErrors stay and code check
    ''' errors are appended to them.
    ''' </summary>
    Private Sub DisplayAISCWarnings()
        Dim stAISC As New cAISC2022.stcMessage

        Dim errors As New Collection
        ' Get error messages from the code object and display them...
        DisplayListWarning(lstWarnings, "CLEAR")
        errors = mCC.ErrorsCollection
        For Each stAISC In errors
            DisplayListError(lstErrors, stAISC.Message)
        Next
        If errors.Count > 0 Then
            Beep()
        End If
        errors = mCC.WarningsCollection
        For Each stAISC In errors
            DisplayListWarning(lstWarnings, stAISC.Message)
        Next
        ' kL/r checks
        Select Case mPu
            ' Slenderness limit depends on the sign of mPu: zero or positive uses 200 and negative
            ' uses 300. For example, Lcolx = 240 and rxx = 1.0 gives "Lx/rx = 240 > 200".
            Case Is >= 0
                If (mLcolx / mS.rxx) > 200 Then
                    DisplayListWarning(lstWarnings, "Lx/rx = " & Format((mLcolx / mS.rxx), "###0") & " > 200")
                End If
                If (mLcoly / mS.ryy) > 200 Then
                    DisplayListWarning(lstWarnings, "Ly/ry = " & Format((mLcoly / mS.ryy), "###0") & " > 200")
                End If
            Case Is < 0
                If (mLcolx / mS.rxx) > 300 Then
                    DisplayListWarning(lstWarnings, "Lx/rx = " & Format((mLcolx / mS.rxx), "###0") & " > 300")
                End If
                If (mLcoly / mS.ryy) > 300 Then
                    DisplayListWarning(lstWarnings, "Ly/ry = " & Format((mLcoly / mS.ryy), "###0") & " > 300")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The scale factors depend on the units. US: position times 12, moment times 12, shear times
    ''' 1. UK: position times 1, shear times 1000, moment times 1000^2. For example, a US row "10,
    ''' 50, 8" gives Zdistance 120, Mrx 600 and Vr 8.
    ''' </summary>
    Private Sub SaveCheckPointsCollection()
        ' Save the value pairs as a collection of check point objects
        Dim v1, v2, v4 As Double
        ' r counts every grid row, including the skipped new row, so it stays equal to the grid
        ' row index used by DGV_GetCellContents.
        Dim r As Short = 0
        Dim XX As cTorsionCodeCheckPoint
        If mLoadUnits = "UK" Then
            v1 = 1
            v2 = 1000
            v4 = 1000 ^ 2
        Else
            v1 = 12
            v2 = 1
            v4 = 12
        End If
        ' A fresh collection replaces earlier points, so rows deleted from the grid do not
        ' survive.
        mcolCheckPoints = New Collection ' Clear old values
        For Each row As DataGridViewRow In dgvFlexPoints.Rows
            If row.IsNewRow = False Then
                XX = New cTorsionCodeCheckPoint
                XX.Zdistance = Val(DGV_GetCellContents(dgvFlexPoints, r, 0)) * v1 'Position on beam where shear and moment applied
                XX.Mrx = Val(DGV_GetCellContents(dgvFlexPoints, r, 1)) * v4
                XX.Vr = Val(DGV_GetCellContents(dgvFlexPoints, r, 2)) * v2

                ' key is the 1-based grid row number, independent of the collection key.
                XX.key = r + 1
                ' The collection key is the position as text. A row at a position already present
                ' is added without a key.
                If mcolCheckPoints.Contains(CStr(XX.Zdistance)) Then
                    mcolCheckPoints.Add(XX)
                Else
                    mcolCheckPoints.Add(XX, CStr(XX.Zdistance))
                End If
            End If
            r += 1
        Next
    End Sub

    ''' <summary>
    ''' HaveError is only ever set to True here, so the caller must start with False. Every check
    ''' runs, so all problems are listed at once.
    ''' </summary>
    Private Sub DataCheck(ByRef HaveError As Boolean)
        Dim errormsg As String
        If mSpanTorsion <= 0.0# Then
            errormsg = "Span L is zero"
            HaveError = True
            DisplayListError(lstErrors, errormsg)
        End If
        If mLoadCase = 0 Then
            errormsg = "No load case selected"
            HaveError = True
            DisplayListError(lstErrors, errormsg)
        End If
        If mUseCheckPointsTable Then
            ' An empty point table is only a warning, so a torsion-only run is not blocked.
            If mcolCheckPoints.Count = 0 Then
                errormsg = "No flexure moments or shears applied"
                DisplayListWarning(lstWarnings, errormsg)
            End If
        End If  ' may be OK if torsion is being tested
        If mLoadUnits = "US" Then
            ' Limits are exclusive at the bottom, so Fy = 15 in US units is rejected and Fy = 150
            ' is accepted.
            If (mFy <= 15.0# Or mFy > 150.0#) Then
                DisplayListError(lstErrors, "Fy is < 10   or > 150")
                HaveError = True
            End If
        Else
            If (mFy <= 65.0# Or mFy > 1000.0#) Then
                DisplayListError(lstErrors, "Fy is < 65  or > 1000")
                HaveError = True
            End If
        End If
    End Sub

    Private Sub DisplaySectionData()
        Dim msg, strFmt As String

        ' Skipped while the form is loading, when the section and labels may not be ready yet.
        If mLoadingForm Then Exit Sub

        imgShape_0.Visible = False
        imgShape_1.Visible = False
        imgShape_2.Visible = False
        imgShape_3.Visible = False

        ' Exactly one shape picture is shown; any other Shape value leaves all four hidden.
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

        ' Every label is blanked first, so labels not filled for this shape do not keep values
        ' from the previous section.
        Lbl_sec_data_1.Text = ""
        Lbl_sec_data_2.Text = ""
        Lbl_sec_data_3.Text = ""
        Lbl_sec_data_4.Text = ""
        Lbl_sec_data_5.Text = ""
        Lbl_sec_data_6.Text = ""
        Lbl_sec_data_7.Text = ""
        Lbl_sec_data_8.Text = ""
        Lbl_sec_data_9.Text = ""
        Lbl_sec_data_10.Text = ""
        Lbl_sec_data_11.Text = ""
        Lbl_sec_data_12.Text = ""
        lblWn2.Text = ""
        lblSw2.Text = ""
        lblSw3.Text = ""
        lblEo.Text = ""

        lblsection.Text = mS.UserDescription

        ' prepare the displayed section data
        If Not IsNothing(mS) Then
            ' Brings mS into the units of mLoadUnits, using the Units flag to avoid converting
            ' twice.
            If mLoadUnits = "UK" Then
                ' mm units
                If mS.Units = "inch" Then
                    mS.ConvertUnits("in_mm")
                    mS.Units = "mm"
                End If
            Else
                ' US - inch units
                If mS.Units = "mm" Then
                    mS.ConvertUnits("mm_in")
                    mS.Units = "inch"
                End If
            End If
        End If

        msg = "D = " & Format(mS.Depth, "0.00")
        Lbl_sec_data_1.Text = msg
        msg = "B = " & Format(mS.Bflange, "0.00")
        Lbl_sec_data_2.Text = msg
        msg = "T = " & Format(mS.Tflange, "0.00")
        Lbl_sec_data_3.Text = msg
        msg = "tw = " & Format(mS.tweb, "0.00")
        Lbl_sec_data_4.Text = msg

        strFmt = fncFormat(mS.Zxx)
        msg = "Elas. mod. = " & Format(mS.Zxx, strFmt)
        Lbl_sec_data_11.Text = msg
        msg = "Ix = " & Format(mS.Ixx, strFmt)
        Lbl_sec_data_12.Text = msg

        strFmt = fncFormat(mS.Jtorsion)
        ' The same values are labelled J and Cw in US units, and It and Iw in UK units.
        If mLoadUnits = "US" Then
            msg = "J = " & Format(mS.Jtorsion, strFmt)
        Else
            msg = "It = " & Format(mS.Jtorsion, strFmt)
        End If
        Lbl_sec_data_5.Text = msg

        strFmt = fncFormat(mS.Iwarping)
        If mLoadUnits = "US" Then
            msg = "Cw = " & Format(mS.Iwarping, strFmt)
        Else
            msg = "Iw = " & Format(mS.Iwarping, strFmt)
        End If
        Lbl_sec_data_6.Text = msg

        strFmt = fncFormat(mS.AISCtorsion_Wn0)
        msg = "Wno = " & Format(mS.AISCtorsion_Wn0, strFmt)
        Lbl_sec_data_7.Text = msg
        strFmt = fncFormat(mS.AISCtorsion_Sw1)
        msg = "Sw1 = " & Format(mS.AISCtorsion_Sw1, strFmt)
        Lbl_sec_data_8.Text = msg
        If mS.Shape = "I" Then
            strFmt = fncFormat(mS.AISCtorsion_Qf)
            msg = "Qf = " & Format(mS.AISCtorsion_Qf, strFmt)
            Lbl_sec_data_9.Text = msg
            strFmt = fncFormat(mS.AISCtorsion_Qw)
            msg = "Qw = " & Format(mS.AISCtorsion_Qw, strFmt)
            Lbl_sec_data_10.Text = msg
        Else
            strFmt = fncFormat(mS.AISCtorsion_Wn2)
            msg = "Wn2 = " & Format(mS.AISCtorsion_Wn2, strFmt)
            lblWn2.Text = msg
            strFmt = fncFormat(mS.AISCtorsion_Sw2)
            msg = "Sw2 = " & Format(mS.AISCtorsion_Sw2, strFmt)
            lblSw2.Text = msg
            strFmt = fncFormat(mS.AISCtorsion_Sw3)
            msg = "Sw3 = " & Format(mS.AISCtorsion_Sw3, strFmt)
            lblSw3.Text = msg
            strFmt = fncFormat(mS.AISCtorsion_Eo)
            msg = "Eo = " & Format(mS.AISCtorsion_Eo, strFmt)
            lblEo.Text = msg
            strFmt = fncFormat(mS.AISCtorsion_Qf)
            msg = "Qf = " & Format(mS.AISCtorsion_Qf, strFmt)
            Lbl_sec_data_9.Text = msg
            strFmt = fncFormat(mS.AISCtorsion_Qw)
            msg = "Qw = " & Format(mS.AISCtorsion_Qw, strFmt)
            Lbl_sec_data_10.Text = msg
        End If

        If mLoadUnits = "UK" Then
            ' Convert to density for kg/m
            msg = "section weight = " & Format(mS.Area * 7850 / 1000000, "######.0") & " kg/m"
        Else
            ' get section weight in lb/ft
            msg = "section weight = " & Format((mS.Area / 144) * 7.85 * 62.5, "######.0") & " lb/ft"
        End If

    End Sub

    ''' <summary>
    ''' Chooses the number format from the magnitude of the value, so decimals drop as values grow.
    ''' For example, 1234.5 shows as "1,235" in UK units and "1234.5" in US units, while 20000
    ''' becomes scientific in both. The absolute value is used, so negative values get the same
    ''' format as positive ones.
    ''' </summary>
    Private Function fncFormat(prop As Double) As String
        '   Used where a numeric field is converted to string
        Dim strFmt As String
        Dim zz As Double

        zz = Math.Abs(prop)
        If mLoadUnits = "UK" Then
            ' metric units
            If (zz <= 100) Then
                strFmt = "#,0.0"
            Else
                If (zz < 10000) Then
                    strFmt = "#,0"
                Else
                    strFmt = "00.00E+00"
                End If
            End If
        Else
            ' U.S. units
            If (zz <= 2) Then
                strFmt = "0.000"
            Else
                If (zz <= 10) Then
                    strFmt = "0.00"
                Else
                    If (zz <= 100) Then
                        strFmt = "0.00"
                    Else
                        If (zz <= 10000) Then
                            strFmt = "0.0"
                        Else
                            strFmt = "00.00E+00"
                        End If
                    End If
                End If
            End If
        End If

        fncFormat = strFmt

    End Function 'fncFormat


    ''' <summary>
    ''' Writes one value per line: a header, the section file, description and ID, Fy, Cb, Cmx, Cmy,
    ''' Lb and the two column lengths. Units, design method, thickness code, grade, load case,
    ''' torque, alpha L and span follow, then three lines per grid row. FileRead depends on exactly
    ''' this order.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)
        Dim msg As String
        Dim v1, v2, v4 As Double
        Dim r As Short

        Dim FileNum As Short = FreeFile() ' Get unused file number.

        FileOpen(FileNum, fname, OpenMode.Output) ' Open file for Output.
        ' Get input data units
        If mLoadUnits = "UK" Then
            v1 = 1
            v2 = 1 / 1000
            v4 = 1 / 1000 ^ 2
        Else
            v2 = 1
            v1 = 1 / 12
            v4 = 1 / 12
        End If

        ' Appending "***" to the header tells FileRead that Fy was entered by the user rather than
        ' taken from a grade.
        If mIsUserFy Then
            msg = "AISC 360 " & mDesignMethod & " ***"
        Else
            msg = "AISC 360 " & mDesignMethod
        End If
        PrintLine(FileNum, msg)
        PrintLine(FileNum, cboSectionFile.Text)
        With mS
            PrintLine(FileNum, .UserDescription)
            PrintLine(FileNum, .ID)
        End With
        PrintLine(FileNum, mFy)
        PrintLine(FileNum, mCb)
        PrintLine(FileNum, mCmx)
        PrintLine(FileNum, mCmy)
        ' L,CL
        PrintLine(FileNum, Val(txt_Lb_LTB.Text))
        PrintLine(FileNum, mLcolx * v1)
        PrintLine(FileNum, mLcoly * v1)

        PrintLine(FileNum, mLoadUnits)
        PrintLine(FileNum, mDesignMethod)
        PrintLine(FileNum, mSteelThicknessCode)
        PrintLine(FileNum, mGrade)
        PrintLine(FileNum, mLoadCase)

        PrintLine(FileNum, Val(txtTorque.Text))
        PrintLine(FileNum, Val(txtAlphaL.Text))
        PrintLine(FileNum, Val(txtSpan.Text))
        ' Entries from the datagrid
        r = 0 ' First row number
        ' Indexing by r works because r advances for every row, matching the position of the row
        ' being enumerated.
        For Each row As DataGridViewRow In dgvFlexPoints.Rows
            If row.IsNewRow = False Then
                ' The last row is the default, which has no cell values - do not save it
                PrintLine(FileNum, dgvFlexPoints.Rows(r).Cells(0).Value)
                PrintLine(FileNum, dgvFlexPoints.Rows(r).Cells(1).Value)
                PrintLine(FileNum, dgvFlexPoints.Rows(r).Cells(2).Value)
            End If
            r += 1 ' Next row
        Next


        FileClose(FileNum) ' Close file.


        ' set the MRU and the form caption
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)
    End Sub

    ''' <summary>
    ''' Opening a file from the recent-files list goes through the same reader as any other open.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        Call FileRead(file_name)
    End Sub

    ''' <summary>
    ''' Reads the lines in the order FileSave writes them. A non-numeric value makes CDbl throw, and
    ''' a file that ends partway through a grid row makes LineInput fail while reading past the end.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)
        ' Assume units can be read from the file...

        Dim datamsg, msg As String
        Dim IsUserFy As Boolean = False
        Dim FileNum As Short = FreeFile() ' Get unused file number.

        FileOpen(FileNum, fname, OpenMode.Input) ' Open file for Input.

        msg = LineInput(FileNum)
        If InStr(msg, "***") > 0 Then IsUserFy = True
        ' The header is compared with the current design method before mDesignMethod is replaced
        ' from the file. Mid from position 10 skips "AISC 360 ", so "AISC 360 ASD ***" is shown as
        ' "ASD ***".
        If InStr(msg, mDesignMethod) <= 0 Then
            datamsg = "This AISC 360 is to " & mDesignMethod & "." & vbCrLf
            datamsg = datamsg & "The data file is to " & Mid(msg, 10) & vbCrLf
            datamsg = datamsg & "Do you wish to continue?" & vbCrLf
            Dim dr As DialogResult = MessageBox.Show(datamsg, "DATA WARNING", MessageBoxButtons.YesNo)
            If dr = System.Windows.Forms.DialogResult.No Then
                ' Declining closes the file before any form value has been changed.
                FileClose(FileNum)
                Exit Sub
            End If

        End If

        Dim selectedFileName As String = LineInput(FileNum)
        ' Select correct item in the cboSectionFile
        cboSectionFile.SelectedItem = selectedFileName
        ' The description line is read only to keep the position; the ID on the next line selects
        ' the section.
        Dim msgID As String = LineInput(FileNum).Trim 'Section name
        Dim mSelectedSection As String = LineInput(FileNum).Trim

        cboSections.SelectedItem = mSelectedSection
        Dim Index As Integer = cboSections.Items.IndexOf(mSelectedSection)
        cboSections.SelectedIndex = Index
        '  read the remaining attributes
        mFy = CDbl(LineInput(FileNum).Trim)
        mCb = CDbl(LineInput(FileNum).Trim)
        mCmx = CDbl(LineInput(FileNum).Trim)
        mCmy = CDbl(LineInput(FileNum).Trim)
        mLb = CDbl(LineInput(FileNum).Trim)
        mLcolx = CDbl(LineInput(FileNum).Trim)
        mLcoly = CDbl(LineInput(FileNum).Trim)
        mLoadUnits = LineInput(FileNum).Trim
        mDesignMethod = LineInput(FileNum).Trim
        mSteelThicknessCode = LineInput(FileNum).Trim
        mGrade = LineInput(FileNum).Trim
        If IsUserFy Then
            txt_Fy.Text = mFy
            lblGrade.Text = ""
        End If
        ' Converted without Trim, unlike the numeric lines above.
        mLoadCase = CInt(LineInput(FileNum))

        ' T, alpha L, span L
        txtTorque.Text = LineInput(FileNum)
        txtAlphaL.Text = LineInput(FileNum)
        txtSpan.Text = LineInput(FileNum)

        ' Rows are read in groups of three (position, moment, shear) until end of file, replacing
        ' the grid's previous content.
        dgvFlexPoints.Rows.Clear()
        Do While Not EOF(FileNum)
            Dim ll As String = LineInput(FileNum)
            Dim M As String = LineInput(FileNum)
            Dim B As String = LineInput(FileNum)
            dgvFlexPoints.Rows.Add(ll, M, B)
        Loop
        FileClose(FileNum)    ' Close file.

        If mLoadCase > 0 Then
            If lsvLoadCases.Items.Count > 0 Then
                lsvLoadCases.Select()
                ' The load case number is used directly as the list and image index, so case 3
                ' selects item 3.
                lsvLoadCases.Items(mLoadCase).Selected = True
                picLoadcase.Image = imgListLoadCases.Images(mLoadCase)
                lblLoadCase.Visible = False
                lblSelectedCase.Text = "Case " & CStr(mLoadCase)
                ' Only cases 3 and 5 take an alpha L input; every other case disables it.
                If mLoadCase = 3 Or
            mLoadCase = 5 Then
                    lblAlphaL.Enabled = True
                    txtAlphaL.Enabled = True
                Else
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False

                End If

            End If
        End If
        ' set the MRU and the form caption
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & IO.Path.GetFileName(fname)

        ' The unit radio buttons are set after all values are read, so they reflect the units
        ' stored in the file.
        If mLoadUnits = "US" Then
            Me.optUnits_0.Checked = True
        Else
            Me.optUnits_1.Checked = True
        End If
        txtInput_0.Text = mCb
        txt_Lb_LTB.Text = mLb

    End Sub

End Class
End Namespace
