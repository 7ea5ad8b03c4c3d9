' Takes design inputs for a member check, validates them, works out the yield stress and runs the
' code check, then shows the results. InputData stores the inputs and sets the unit factors before
' it calls RecalculateAll, because the Fy lookup divides by mcvF. RecalculateAll converts the
' section to inches, has mCC do the check, and converts the section back to mm for UK units.
' SaveInputData writes the inputs as "name = value" lines that RestoreInputData reads back into
' the form. PrintAPIcodecheckWord types the interaction equations into the Word selection.
Imports BRADAZA.Aisc2005
Imports UserData
Partial Friend Class cApiWsdRunUS
    
    ''' <summary>
    ''' The sign of mPax picks the equations. A negative value gets the tension check (3.3.1-2) and
    ''' sets only sum1. Otherwise, if ir4 &lt;= 0.15, only (3.3.1-3) runs and sets only sum2. Above
    ''' 0.15, both are set. A ByRef sum that is not assigned keeps the caller's value. Example: ir4
    ''' = 0.10 and ir5 = 0.62 give sum2 = 0.72, and sum1 is left untouched.
    ''' </summary>
    Private Sub PrintAPIcodecheckWord(ByRef sum1 As Single, ByRef sum2 As Single)
        With mobjWord.selection
            If mPax < 0 Then
                sum1 = mCC.ir1 + mCC.ir2
                .TypeText(" (3.3.1-2)    tension " & vbCrLf)
                .TypeText(" fa/0.6*Fy + [fbx^2 + fby^2]^0.5 / Fb = ")
                .TypeText(Format(mCC.ir1, "#0.00") & " + ")
                .TypeText(Format(mCC.ir2, "#0.00") & " = ")
                .TypeText(Format(sum1, "#0.00") & vbCrLf)
            Else
                ' The Cm factors are printed only on the compression path.
                .TypeText(" Cm(x) = " & mCmx & "     Cm(y) = " & mCmy & vbCrLf & vbCrLf)
                If mCC.ir4 <= 0.15 Then
                    sum2 = mCC.ir4 + mCC.ir5
                    .TypeText(" (3.3.1-3)      fa/Fa <= 0.15" & vbCrLf)
                    .TypeText(" fa/Fa + [fbx^2 + fby^2]^0.5 / Fb = ")
                    .TypeText(Format(mCC.ir4, "#0.00") & " + ")
                    .TypeText(Format(mCC.ir5, "#0.00") & " = ")
                    .TypeText(Format(sum2, "#0.00") & vbCrLf)
                Else
                    sum1 = mCC.ir1 + mCC.ir2
                    .TypeText(" (3.3.1-2)")
                    .TypeText(" fa/0.6*Fy + [fbx^2 + fby^2]^0.5 / Fb " & vbCrLf)
                    .TypeText(Format(mCC.ir1, "#0.00") & " + ")
                    .TypeText(Format(mCC.ir2, "#0.00") & " = ")
                    .TypeText(Format(sum1, "#0.00") & vbCrLf)
                    .TypeText(vbCrLf)
                    sum2 = mCC.ir4 + mCC.ir5
                    .TypeText(" (3.3.1-4)")
                    .TypeText(" fa/Fa + {[Cmx.fbx/(magn.)]^2 + ")
                    .TypeText("[Cmy.fby/[(magn.)]^2}^0.5 /Fb ")
                    .TypeText(Format(mCC.ir4, "#0.00") & " + ")
                    .TypeText(Format(mCC.ir5, "#0.00") & " = ")
                    .TypeText(Format(sum2, "#0.00") & vbCrLf)
                End If
                .TypeText(vbCrLf)
            End If
        End With

    End Sub

    Public Sub RecalculateAll()

        Me.DisplayListError(frmMain.lstErrors, "CLEAR")
        Dim DataError As Boolean
        CheckInputData(DataError)

        ' Fy is looked up from the grade and a governing thickness: the wall for a pipe ("O"),
        ' otherwise the flange.
        If Not mIsUserFy Then
            Dim ofy As New cSteelYield
            ofy.OutputUnits = "US"
            ofy.Grade = mGrade
            'thickness to find Fy
            Select Case mS.Shape
                Case "O"
                    ofy.thickness = mS.tweb
                Case Else
                    ofy.thickness = mS.Tflange
            End Select
            ' The lookup takes millimetres, so an inch section is scaled first (0.5 in becomes
            ' 12.7 mm). The result is then divided by mcvF, which is 1 for US.
            If mS.Units = "inch" Then ofy.thickness = ofy.thickness * 25.4
            Select Case mSteelThicknessCode
                Case "US"
                    mFy = ofy.FyByMaterialCode("AISC") / mcvF
                Case "EN"
                    mFy = ofy.FyByMaterialCode("EN10025") / mcvF
                Case "BS"
                    mFy = ofy.FyByMaterialCode("BS5950_2000") / mcvF
                Case Else
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select
        Else
            Select Case mUnits
                Case "US"
                    ' A user-entered Fy is accepted in the range (15, 150] for US units and (65,
                    ' 1000] for other units.
                    If mFy <= 15.0 Or mFy > 150.0 Then
                        Me.DisplayListError(frmMain.lstErrors, "Fy is < 10   or > 150")
                        DataError = True
                    Else
                    End If
                Case Else
                    If mFy <= 65.0 Or mFy > 1000.0 Then
                        Me.DisplayListError(frmMain.lstErrors, "Fy is < 65  or > 1000")
                        DataError = True
                    Else
                    End If
            End Select
        End If
        ' Any error stops the run here, before the section units or mCC are touched.
        If DataError Then Exit Sub

        ' The check always runs with the section in inches. For UK input it is converted back to
        ' mm afterwards, so the display shows mm. US input stays in inches.
        If mS.Units <> "inch" Then
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If
        ' mCC is created, then checked. The form receives its allowable Fbx and the Fy that was
        ' actually used.
        CreateCodeCheckObject()
        mCC.Codecheck()
        frmMain.FbxAllow = mCC.FbxAllow
        frmMain.Fyield = mFy

        If mUnits = "UK" Then
            mS.ConvertUnits("in_mm")
            mS.Units = "mm"
        End If
        Call DisplayResults()

    End Sub
    ''' <summary>
    ''' Every check runs even after an earlier one fails, so the list shows all errors at once.
    ''' DataError is reset first, and there is a single beep at the end.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataError As Boolean)

        DataError = False
        Me.DisplayListError(frmMain.lstErrors, "CLEAR")
        If mAllowSF < 1 Then
            Me.DisplayListError(frmMain.lstErrors, "allowable stress factor < 1")
            DataError = True
        End If
        If mCb <= 0 Or mCb > 2.3 Then
            Me.DisplayListError(frmMain.lstErrors, "Cb is  < 0   or > 2.3")
            DataError = True
        End If
        If mCmx <= 0 Or mCmy <= 0 Or mCmx > 1.0 Or mCmy > 1.0 Then
            Me.DisplayListError(frmMain.lstErrors, "Cm(x,y) is  < 0   or > 1.0")
            DataError = True
        End If
        'pipe D/t
        If mS.Shape = "O" Then
            ' This limits the diameter-to-thickness ratio of a pipe. Example: depth 24 with wall
            ' 0.075 gives 320, which is flagged. This is the only check that also sets the form's
            ' HaveInvalidData.
            If mS.Depth / mS.tweb > 300 Then
                Me.DisplayListError(frmMain.lstErrors, "D/t > 300. Change section dimensions.")
                DataError = True
                frmMain.HaveInvalidData = True
            End If
        End If
        ' Hydro data is required only for a pipe that uses the API option with the hydro check
        ' turned on.
        If mS.Shape = "O" And mUseAPIforCHS Then
            If mApplyAPIhydro Then
                If Not mHaveHydroData Then
                    Me.DisplayListError(frmMain.lstErrors, "Hydro data not loaded")
                    DataError = True
                End If
            End If
        End If

        If DataError Then Beep()

    End Sub
    ''' <summary>
    ''' Lines starting with "*" are skipped. Each value is read from character 10 for 20 characters,
    ''' which skips the 9-character label SaveInputData writes ("Cb     = "). Data lines fill the
    ''' inputs by counter value: Cb goes to txtInput_0, and so on through V to txtInput_10. Counter
    ''' value 6 (ASF) has no branch, so that line is read and dropped.
    ''' </summary>
    Public Sub RestoreInputData(ByVal fname As String)

        Dim a As Short, c As String

        a = FreeFile()
        FileOpen(a, fname, OpenMode.Input)
        Try
        Dim i As Short = 0
        Do
LoopNext:
            c = LineInput(a)
            If Left(c, 1) = "*" Then GoTo LoopNext
            If i <= 10 Then
                Select Case i
                    Case 0
                        frmMain.txtInput_0.Text = CDbl(Mid(c, 10, 20))
                    Case 1
                        frmMain.txtInput_1.Text = CDbl(Mid(c, 10, 20))
                    Case 2
                        frmMain.txtInput_2.Text = CDbl(Mid(c, 10, 20))
                    Case 3
                        frmMain.txtInput_3.Text = CDbl(Mid(c, 10, 20))
                    Case 4
                        frmMain.txtInput_4.Text = CDbl(Mid(c, 10, 20))
                    Case 5
                        frmMain.txtInput_5.Text = CDbl(Mid(c, 10, 20))
                    Case 7
                        frmMain.txtInput_7.Text = CDbl(Mid(c, 10, 20))
                    Case 8
                        frmMain.txtInput_8.Text = CDbl(Mid(c, 10, 20))
                    Case 9
                        frmMain.txtInput_9.Text = CDbl(Mid(c, 10, 20))
                    Case 10
                        frmMain.txtInput_10.Text = CDbl(Mid(c, 10, 20))
                End Select
                i = i + 1
            ElseIf i = 11 Then
                ' When the counter reaches 11 it stops increasing, so Fy and any later data line
                ' are written into mFy.
                mFy = CDbl(Mid(c, 10, 20))
            End If

        Loop Until EOF(a)

        Finally
        ' The Finally block closes the file even if LineInput or CDbl throws.
        FileClose(a)
        End Try

    End Sub
    Public Sub SaveInputData(ByVal fname As String)

        Dim a As Short

        a = FreeFile()
        FileOpen(a, fname, OpenMode.Output)

        ' Header lines start with "*" so RestoreInputData skips them. The data lines follow the
        ' order its counter expects.
        PrintLine(a, "* file = " & fname)
        PrintLine(a, "* data ")
        PrintLine(a, "Cb     = " & mCb)
        PrintLine(a, "Cmx    = " & mCmx)
        PrintLine(a, "Cmy    = " & mCmy)
        PrintLine(a, "Lb     = " & mLb)
        PrintLine(a, "Lx     = " & mLcolx)
        PrintLine(a, "Ly     = " & mLcoly)
        PrintLine(a, "ASF    = " & mAllowSF)
        PrintLine(a, "* loads ")
        PrintLine(a, "Fx     = " & mPax)
        PrintLine(a, "Mx     = " & mMxx)
        PrintLine(a, "My     = " & mMyy)
        PrintLine(a, "V      = " & mVy)
        PrintLine(a, "Fy     = " & mFy)

        FileClose(a)

    End Sub
    ''' <summary>
    ''' The section object and all inputs are stored as fields before the check runs. Both units
    ''' strings are passed ByRef but are only read.
    ''' </summary>
    Public Sub InputData(ByRef SectionObject As cSectionProperties, ByVal IsUserFy As Boolean, ByVal Fy As Double, _
                         ByVal Grade As String, _
                         ByVal Cb As Double, ByVal Cmx As Double, ByVal Cmy As Double, _
                         ByVal AllowableSF As Double, ByVal Lb As Double, _
                         ByVal LcolMajor As Double, ByVal LcolMinor As Double, _
                        ByVal Pax As Double, ByVal Mxx As Double, ByVal Myy As Double, ByVal Vy As Double, _
        ByRef InputUnits As String, ByRef SteelThicknessCode As String)

        mS = SectionObject
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mCb = Cb
        mCmx = Cmx
        mCmy = Cmy
        mAllowSF = AllowableSF
        mLb = Lb
        mLcolx = LcolMajor
        mLcoly = LcolMinor
        mPax = Pax
        mMxx = Mxx
        mMyy = Myy
        mVy = Vy
        mUnits = InputUnits
        mSteelThicknessCode = SteelThicknessCode

        ' Unit factors must be set before RecalculateAll, because the Fy lookup divides by mcvF.
        GetInputLoadFactors()

        Call RecalculateAll()

    End Sub
    ''' <summary>
    ''' US units use factors of 1, and mcvLhyd is 12. UK units take the factors from
    ''' cCodeUnitConvert. Any other units string leaves the factors as they were.
    ''' </summary>
    Private Sub GetInputLoadFactors()

        Dim u As New cCodeUnitConvert
        Select Case mUnits
            Case "US"
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1
                mcvLhyd = 12
            Case "UK"
                mcvL = u.mm_inch
                mcvA = u.mm2_inch2
                mcvP = u.kN_kip
                mcvF = u.MPa_ksi
                mcvM = u.kNm_kipin
                mcvLhyd = u.metre_inch
        End Select

    End Sub
End Class
