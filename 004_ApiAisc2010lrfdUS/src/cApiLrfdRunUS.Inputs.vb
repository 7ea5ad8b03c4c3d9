' Runs a code check for one member and feeds it its inputs. InputData stores the raw inputs and
' picks unit factors from mUnits, then calls RecalculateAll. RecalculateAll validates the inputs,
' settles Fy, and converts the section to inches. CreateCodeCheckObject then copies the scaled
' inputs into mCC, mCC.Codecheck runs, the section returns to mm for UK input, and results are
' shown. The other routines print ring data to Word, dump the section to debug output, save inputs
' to a text file and colour a pass/fail label.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Class cApiLrfdRunUS

    'API Hydrostatic Ring

    Private Sub PrintHydroRingWord()
        Dim RIBType As String

        ' Writes into the current Word selection; a ring spacing of zero or less is reported as an
        ' unstiffened member, so no ring details are printed.
        With mobjWord.selection
            .font.Bold = True
            If mUnits = "UK" Then
                .typetext(" Ring stiffener properties  (mm, mm^4, kg)" & vbTab)
            Else
                .typetext(" Ring stiffener properties  (in, in^4, lb)" & vbTab)
            End If
            .font.Bold = False
            If mRingSpacing <= 0 Then
                .typetext(ControlChars.CrLf & " Member is unstiffened" & ControlChars.CrLf)
            Else

                If mRingType = "EXT" Then RIBType = "external" Else RIBType = "internal"
                .typetext("  ring stiffeners are " & RIBType & " at " & mRingSpacing & "  centres" & vbCrLf)
                .typetext("  web depth    = " & mRingWebD & vbTab & "web thickness    = " & mRingtw & vbCrLf)
                .typetext("  flange width = " & mRingBf & vbTab & "flange thickness = " & mRingTf & vbCrLf)
                .typetext("  ring weight  = " & Format(mCC.RingWeight, "####0.##") & vbTab)
                ' Prints the required-to-actual ring inertia ratio from the code check, so this
                ' only shows current values after Codecheck has run.
                .typetext("I required/I of ring = " & Format(mCC.ir20, "#0.00") & vbCrLf & vbCrLf)
            End If
        End With

    End Sub

    Private Sub CheckInputData(ByRef DataError As Boolean)
        'Routine to check input data for data input errors.
        DataError = False
        ' The list is cleared first, so only errors from this pass remain; each failed test adds
        ' its own message and sets DataError.
        DisplayListError(frmMain.lstErrors, "CLEAR")
        ' Cb must lie in (0, 2.3]; Cmx and Cmy below must each lie in (0, 1].
        If mCb <= 0 Or mCb > 2.3 Then
            DisplayListError(frmMain.lstErrors, "Cb is  < 0   or > 2.3")
            DataError = True
        End If
        If mCmx <= 0 Or mCmy <= 0 Or mCmx > 1 Or mCmy > 1 Then
            DisplayListError(frmMain.lstErrors, "Cm(x,y) is  < 0   or > 1.0")
            DataError = True
        End If
        If mS.Shape = "O" Then 'Circular Tube only
            If mUseAPIforCHS Then
                ' Example: Depth 48 with tweb 0.15 gives D/t = 320, which is rejected.
                If (mS.Depth / mS.tweb) > 300 Then
                    DisplayListError(frmMain.lstErrors, "D/t > 300. Change section dimensions.")
                    DataError = True
                    frmMain.HaveInvalidData = True
                End If
                ' Hydrostatic data is only required for circular tubes checked to API with the
                ' hydrostatic option on.
                If mApplyAPIhydro Then
                    If mHaveHydroData = False Then
                        DisplayListError(frmMain.lstErrors, "Hydro data not loaded")
                        DataError = True
                    End If
                End If
            End If
        End If
        If DataError Then
            Beep()
        End If
    End Sub

    Public Sub RecalculateAll()
        Dim DataError As Boolean
        Dim oYield As cSteelYield
        Dim YieldCode As String
        'Code to recalculate code check when user changes parameters and recalculates check
        CheckInputData(DataError)
        ' Any input error stops the recalculation before mCC is built, so the previous results
        ' stay on screen.
        If DataError Then Exit Sub
        'Code to recalculate Fy if user asks for Fy to based on tube thickness
        If mIsUserFy Then
            ' A user-given Fy is range-checked in the input units, allowing (15, 150] for US and
            ' (65, 1000] otherwise; a failure exits without a result.
            If mUnits = "US" Then
                If mFy <= 15 Or mFy > 150 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 10   or > 150")
                    DataError = True : Exit Sub
                End If
            Else
                If mFy <= 65 Or mFy > 1000 Then
                    DisplayListError(frmMain.lstErrors, "Fy is < 65  or > 1000")
                    DataError = True : Exit Sub
                End If
            End If
        Else
            oYield = New cSteelYield
            With oYield
                .OutputUnits = "US"
                .Grade = mGrade
                Select Case mS.Shape
                    Case "O"
                        ' Tubes take their thickness from the wall and other shapes from the
                        ' flange.
                        .thickness = CSng(mS.tweb)
                    Case Else
                        .thickness = CSng(mS.Tflange)
                End Select
                If mS.Units <> "mm" Then
                    ' Thickness is passed in mm, so an inch section is scaled; for example 0.5 in
                    ' becomes 12.7 mm.
                    .thickness = .thickness * 25.4
                End If
                Select Case mSteelThicknessCode
                    Case "US"
                        YieldCode = "AISC"
                        ' Dividing by mcvF stores Fy in the input units, and CreateCodeCheckObject
                        ' multiplies by mcvF again, so the check gets the looked-up value back.
                        mFy = .FyByMaterialCode(YieldCode) / mcvF
                    Case "EN"
                        YieldCode = "EN10025"
                        mFy = .FyByMaterialCode(YieldCode) / mcvF
                    Case "BS"
                        YieldCode = "BS5950_2000"
                        mFy = .FyByMaterialCode(YieldCode) / mcvF
                    Case Else
                        ' With an unknown code, mFy keeps its previous value and the check still
                        ' runs.
                        MsgBox("Steel Fy by thickness not set.", vbOKOnly + vbCritical)
                End Select
            End With
        End If
        'Set the section units
        If mS.Units <> "inch" Then mS.ConvertUnits("mm_in") : mS.Units = "inch"
        CreateCodeCheckObject()
        'Now recalculate the code check object
        mCC.Codecheck()
        If mUnits = "UK" Then mS.ConvertUnits("in_mm") : mS.Units = "mm"
        DisplayResults()
    End Sub

    Private Sub CreateCodeCheckObject()
        'Routine to set up input values in the code check object

        Select Case mS.Shape
            ' A new cAPIlrfdUnits is only created for circular tubes under API; in every other
            ' case the properties below go to whatever object mCC already holds.
            Case "O"
                If mUseAPIforCHS Then
                    mCC = New cAPIlrfdUnits
                End If

            Case Else

        End Select
        With mCC
            .Section = mS
            ' Each stored input is multiplied by its factor from GetInputLoadFactors, so the check
            ' object always receives US-unit values.
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .Pu = mPu * mcvP
            .Muxx = mMux * mcvM
            .Muyy = mMuy * mcvM
            .Vu = mVuy * mcvP
            .InputUnits = mUnits
            If mS.Shape = "O" Then
                If mUseAPIforCHS = True Then
                    .ApplyAPIhydrostatic = mApplyAPIhydro
                    ' Wave and depth lengths use mcvLhyd rather than mcvL, so they are entered in
                    ' a larger unit than member lengths.
                    .WaveLength = mWaveL * mcvLhyd
                    .WaveHeight = mWaveH * mcvLhyd
                    .StillWaterDepth = mSWD * mcvLhyd
                    .MemberDepth = mMemberDepth * mcvLhyd
                    .RingSpacing = mRingSpacing * mcvL
                    .RingType = mRingType
                    ' Val screens the ring dimensions, so a zero, blank or non-numeric entry is
                    ' not passed and the object keeps its existing value.
                    If Val(mRingtw) > 0.0# Then .RingWebT = mRingtw * mcvL
                    If Val(mRingWebD) > 0.0# Then .RingWebD = mRingWebD * mcvL
                    If Val(mRingTf) > 0.0# Then .RingFlangeT = mRingTf * mcvL
                    If Val(mRingBf) > 0.0# Then .RingFlangeB = mRingBf * mcvL
                    .AddHydrostaticEndForce = mAddHydroEndForce
                Else
                    .IPmoment = mIPmoment
                End If
            Else
                .IPmoment = mIPmoment
            End If

        End With
    End Sub

    Public Sub InputData(ByRef SectionObject As cSectionProperties, ByVal IsUserFy As Boolean, ByVal Fy As Single, ByVal Grade As String, ByVal Cb As Single, ByVal Cmx As Single, ByVal Cmy As Single, ByVal IPmoment As String, ByVal Lb As Single, ByVal LcolMajor As Single, ByVal LcolMinor As Single, ByVal Pu As Double, ByVal Mux As Double, ByVal Muy As Double, ByVal Vuy As Double, ByRef InputUnits As String, ByRef SteelThicknessCode As String)
        mS = SectionObject
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mCb = Cb
        mCmx = Cmx
        mCmy = Cmy
        mIPmoment = IPmoment
        'Convert data if required to current units of calculation
        mUnits = InputUnits
        GetInputLoadFactors()
        mLb = Lb
        mLcolx = LcolMajor
        mLcoly = LcolMinor
        mPu = Pu
        mMux = Mux
        mMuy = Muy
        mVuy = Vuy
        mSteelThicknessCode = SteelThicknessCode
        ' All values are stored in input units; conversion happens only when RecalculateAll builds
        ' the check object.
        RecalculateAll()
    End Sub

    Private Sub GetInputLoadFactors()
        Dim uc As cCodeUnitConvert

        uc = New cCodeUnitConvert


        ' The factors convert input units to inches, kips and ksi. For any unit string other than
        ' US or UK, the factors keep their previous values.
        Select Case mUnits
            Case "US"
                mcvL = 1
                mcvA = 1
                mcvP = 1
                mcvF = 1
                mcvM = 1
                mcvLhyd = 12
            Case "UK"
                mcvL = uc.mm_inch
                mcvA = uc.mm2_inch2
                mcvP = uc.kN_kip
                mcvF = uc.MPa_ksi
                mcvM = uc.kNm_kipin
                mcvLhyd = uc.metre_inch
            Case Else

        End Select
    End Sub

    Private Sub PrintSectionToDebug()
        ' Lists the section properties in the debug output.
        Debug.Print("** cSectionProperties")
        With mS
            Debug.Print("ID " & .ID)
            Debug.Print("Depth " & .Depth)
            Debug.Print("Bflange " & .Bflange)
            Debug.Print("Bflange1 " & .Bflange1)
            Debug.Print("Bflange2 " & .Bflange2)
            Debug.Print("Tflange " & .Tflange)
            Debug.Print("Tflange1 " & .Tflange1)
            Debug.Print("Tflange2 " & .Tflange2)
            Debug.Print("Area " & .Area)
            Debug.Print("Imajor " & .Imajor)
            Debug.Print("Iminor " & .Iminor)
            Debug.Print("Smajor " & .Smajor)
            Debug.Print("Sminor " & .Sminor)
            Debug.Print("Web stiff c/c " & .WebStiffenerCentres)
        End With
    End Sub

    Public Sub SaveInputData(ByVal fname As String)
        Dim ff As Short
        ff = FreeFile()
        ' Overwrites any existing file and makes it the current data file shown in the window
        ' title.
        FileOpen(ff, fname, OpenMode.Output)
        mCurrentInputDataFile = fname
        frmMain.Text = "AISC / API LRFD Code check.       File: " & mCurrentInputDataFile
        With mS
            PrintLine(ff, "* file = " & fname)
            PrintLine(ff, "* data - AISC/API - LRFD")
            PrintLine(ff, .ID)
            ' Shape and the Fabricated flag share one line, with the flag starting at column 11.
            PrintLine(ff, .Shape, TAB(11), .Fabricated)
            PrintLine(ff, .Depth)
            PrintLine(ff, .Bflange)
            PrintLine(ff, .Tflange)
            PrintLine(ff, .tweb)
            PrintLine(ff, .Area)
            PrintLine(ff, .Ixx)
            PrintLine(ff, .Iyy)
            PrintLine(ff, .Sxx)
            PrintLine(ff, .Syy)
            PrintLine(ff, .Jtorsion)
            PrintLine(ff, .Iwarping)
        End With
        PrintLine(ff, "Cb     = " & mCb)
        PrintLine(ff, "Cmx    = " & mCmx)
        PrintLine(ff, "Cmy    = " & mCmy)
        PrintLine(ff, "Lb     = " & mLb)
        PrintLine(ff, "Lx     = " & mLcolx)
        PrintLine(ff, "Ly     = " & mLcoly)
        ' The ASF line is written with no value.
        PrintLine(ff, "ASF    = ")
        PrintLine(ff, "* loads ")

        PrintLine(ff, "Pu     = " & mPu)
        PrintLine(ff, "Mux    = " & mMux)
        PrintLine(ff, "Muy    = " & mMuy)
        PrintLine(ff, "Vu     = " & mVuy)
        PrintLine(ff, "Fy     = " & mFy)
        FileClose(ff)
    End Sub


    Private Sub DisplayPassFail(ByRef lbl As Label, ByRef IR As Single)
        ' -99 marks a ratio with no result, and the label is hidden.
        If IR = -99.0# Then
            lbl.Visible = False
        Else
            lbl.Visible = True
            ' A ratio of exactly 1.0 passes (lime, blank), while 1.01 fails (red, X).
            If IR <= 1.0# Then
                lbl.BackColor = Color.Lime
                lbl.Text = ""
            Else
                lbl.BackColor = Color.Red
                lbl.Text = "X"
            End If
        End If
    End Sub

End Class
