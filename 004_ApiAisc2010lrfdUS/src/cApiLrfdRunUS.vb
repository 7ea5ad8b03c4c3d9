' Holds the inputs and results of one AISC member check (section properties, yield stress,
' effective lengths, factored forces, wave and ring-stiffener settings) and writes them onto the
' main form. Callers set the write-only properties, and the calculation object held in mCC
' supplies capacities, equation labels, actual stresses, calculation text and error and warning
' collections. DisplayResults is the entry point: it shows the shape image, grade and Fy, then
' fills section data, warnings, API stresses, code-check results and additional data in that
' order. When the units setting is "US", moment capacities are divided by 12 before they are
' shown.
Imports System.Math
Imports System.Collections.ObjectModel
Imports UserData_NET.cUserData

Partial Friend Class cApiLrfdRunUS
    Private mS As cSectionProperties
    ''' <summary>
    ''' Late bound, so members such as CalculationDetails, Fb_eqn or ErrorsCollection are resolved
    ''' only at run time, when a display routine first reads them.
    ''' </summary>
    Private mCC As Object
    Private mFy As Single
    Private mGrade As String
    ''' <summary>
    ''' When True, DisplayResults shows "n.a" for the grade instead of mGrade.
    ''' </summary>
    Private mIsUserFy As Boolean   ' user specified member yield stress
    Private mCmx As Single
    Private mCb As Single
    Private mCmy As Single
    Private mLcolx As Single
    Private mLb As Single
    Private mLcoly As Single
    Private mMuy As Double
    Private mPu As Double
    Private mMux As Double
    Private mVuy As Double
    Private mIPmoment As String
    'settings
    Private mUseAPIforCHS As Boolean = True
    Private mWaveL, mWaveH, mSWD, mMemberDepth As Single
    Private mRingSpacing As Single
    Private mRingType As String
    Private mRingTf As Single, mRingtw As Single, mRingWebD As Single, mRingBf As Single 'ring dimensions
    ''' <summary>
    ''' Both hydro flags start False. mApplyAPIhydro later chooses between DisplayAPIhydro and
    ''' DisplayAPI.
    ''' </summary>
    Private mApplyAPIhydro As Boolean = False
    Private mHaveHydroData As Boolean = False
    Private mAddHydroEndForce As Boolean
    Private mRegisteredUser As String
    Private mCurrentInputDataFile As String
    Private mSteelThicknessCode As String
    Private mUnits As String
    Private mcvL, mcvLhyd, mcvA, mcvP, mcvF, mcvM As Single
    Private mobjWord As Object
    Private mobjDoc As Object

    Public ReadOnly Property CodeCheckUsed() As String
        Get
            Return "AISC"
        End Get
    End Property

    Public WriteOnly Property UseAPIforCHS() As Boolean
        Set(ByVal RHS As Boolean)
            mUseAPIforCHS = RHS
        End Set
    End Property

    Public WriteOnly Property HydroDataLoaded() As Boolean
        Set(ByVal RHS As Boolean)
            mHaveHydroData = RHS
        End Set
    End Property

    Public WriteOnly Property ApplyAPIhydrostatic() As Boolean
        Set(ByVal RHS As Boolean)
            mApplyAPIhydro = RHS
        End Set
    End Property

    Public WriteOnly Property AddHydrostaticEndForce() As Boolean
        Set(ByVal RHS As Boolean)
            mAddHydroEndForce = RHS
        End Set
    End Property

    Public WriteOnly Property WaveLength() As Single
        Set(ByVal RHS As Single)
            mWaveL = RHS
        End Set
    End Property

    Public WriteOnly Property WaveHeight() As Single
        Set(ByVal RHS As Single)
            mWaveH = RHS
        End Set
    End Property

    Public WriteOnly Property StillWaterDepth() As Single
        Set(ByVal RHS As Single)
            mSWD = RHS
        End Set
    End Property

    Public WriteOnly Property MemberDepth() As Single
        Set(ByVal RHS As Single)
            mMemberDepth = RHS
        End Set
    End Property

    Public WriteOnly Property RingSpacing() As Single
        Set(ByVal RHS As Single)
            mRingSpacing = RHS
        End Set
    End Property

    Public WriteOnly Property RingType() As String
        Set(ByVal RHS As String)
            mRingType = RHS
        End Set
    End Property

    Public WriteOnly Property RingWebT() As Single
        Set(ByVal RHS As Single)
            mRingtw = RHS
        End Set
    End Property

    Public WriteOnly Property RingWebD() As Single
        Set(ByVal RHS As Single)
            mRingWebD = RHS
        End Set
    End Property

    Public WriteOnly Property RingFlangeT() As Single
        Set(ByVal RHS As Single)
            mRingTf = RHS
        End Set
    End Property

    Public WriteOnly Property RingFlangeB() As Single
        Set(ByVal RHS As Single)
            mRingBf = RHS
        End Set
    End Property

    Public Property CurrentInputDataFile() As String
        Get
            Return mCurrentInputDataFile
        End Get
        Set(ByVal RHS As String)
            mCurrentInputDataFile = RHS
        End Set
    End Property

    Public Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
        Set(ByVal RHS As String)
            mRegisteredUser = RHS
        End Set
    End Property

    Public ReadOnly Property YieldStress() As Single
        Get
            ' Returns whatever mFy currently holds. This property never computes it.
            YieldStress = mFy
        End Get
    End Property

    Public WriteOnly Property DataDisplayContents() As String
        Set(ByVal RHS As String)
            ' The comparison is case-insensitive through UCase. "REVISIONRECORD" is matched with
            ' no action, and unmatched values are ignored.
            Select Case UCase(RHS)
                Case "REVISIONRECORD"
                Case "CODEDATA"
                    With mCC
                        DisplayData(.CalculationDetails, "Code check detail calculations")
                    End With
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Each call creates a new frmCodeData, so repeated requests open separate windows. Caption and
    ''' text are set after Show.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)
        Dim frm As New frmCodeData
        With frm
            .Show()
            .Text = caption_
            .txtData.Text = txt
            .BringToFront()
        End With
    End Sub

    Public Sub DisplayResults()
        'display data in frmMain
        Dim hc As frmMain = frmMain
        '... show section image
        hc.imgShape_0.Visible = False
        hc.imgShape_1.Visible = False
        hc.imgShape_2.Visible = False
        hc.imgShape_3.Visible = False
        ' Exactly one of the four images is made visible. An unknown shape code leaves all four
        ' hidden and raises a message box.
        Select Case mS.Shape
            Case "I"
                hc.imgShape_0.Visible = True
            Case "["
                hc.imgShape_1.Visible = True
            Case "[]"
                hc.imgShape_2.Visible = True
            Case "O"
                hc.imgShape_3.Visible = True
            Case Else
                MsgBox("Displayresults, imgShape, no index")
        End Select
        If mIsUserFy Then
            hc.lblGrade.Text = "n.a"
        Else
            hc.lblGrade.Text = mGrade
        End If
        hc.lbl_Fy.Text = Format(mFy, "0.0")
        ' Clears only the local reference. The later routines still write to frmMain directly.
        hc = Nothing
        ' Warnings are filled before the results, so error and warning lists reflect this run
        ' before any capacities are shown.
        DisplaySectionData()
        DisplayWarnings()
        DisplayAPIstresses()
        DisplayCodeCheckResults()
        DisplayAdditionalData()
    End Sub

    Private Sub DisplayAdditionalData()
        Dim convert As Single
        ' In US units, moments are converted before display; for example, an Mnx_cap of 1200 is
        ' shown as 100.00. Other units leave values unchanged.
        If mUnits = "US" Then
            convert = 12.0!    'feet  to inches
        Else
            convert = 1
        End If
        Dim lStr As String
        ' Every additional-data label is blanked first, so labels the shape branch does not set
        ' show nothing left over from an earlier member.
        With frmMain
            .lbl_add_data_1.Text = ""
            .lbl_add_data_2.Text = ""
            .lbl_add_data_3.Text = ""
            .lbl_add_data_4.Text = ""
            .lbl_add_data_5.Text = ""
            .lbl_add_data_6.Text = ""
            .lbl_add_data_7.Text = ""
            .lbl_add_data_8.Text = ""
            .lblYieldRatioShear.Text = ""
            Select Case mS.Shape
                Case "I", "[", "[]"
                    ' Compares web slenderness (depth minus both flanges, over web thickness) with
                    ' 2547 / sqrt(Fy). With Fy = 36 the limit is 2547 / 6 = 424.5, so a clear web
                    ' of 23 and thickness 0.05 (ratio 460) gets the "PG" label.
                    If (mS.Depth - 2 * mS.Tflange) / mS.tweb > 2547.0! / Math.Sqrt(mFy) Then
                        .lbl_add_data_1.Text = "F'bx from  " & mCC.Fb_eqn & "   PG"
                    Else
                        .lbl_add_data_1.Text = "Fbx from  " & mCC.Fb_eqn
                    End If
                    .lbl_add_data_2.Text = "Fac(x-x) from  " & mCC.Fcx_eqn
                    .lbl_add_data_3.Text = "Fac(y-y) from  " & mCC.Fcy_eqn
                    ' Slenderness uses the stored effective lengths and the section radii of
                    ' gyration directly, so both must be in the same length unit.
                    lStr = "Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0")
                    .lbl_add_data_4.Text = lStr
                    lStr = "Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0")
                    .lbl_add_data_5.Text = lStr
                    lStr = Chr(216) & " Pnx = " & Format(mCC.Pnx_cap, "##0.0")
                    .lbl_add_data_6.Text = lStr
                    lStr = Chr(216) & " Pny = " & Format(mCC.Pny_cap, "##0.0")
                    .lbl_add_data_7.Text = lStr
                ' Round sections show only the two compression-equation labels. Labels 3 to 8 stay
                ' blank.
                Case "O"
                    .lbl_add_data_1.Text = "Fcn(x) from  " & mCC.Fcx_eqn
                    .lbl_add_data_2.Text = "Fcn(y) from  " & mCC.Fcy_eqn
            End Select
            .lblMemberStresses_0.Text = "Section elastic stresses"
            .lblMemberStresses_1.Text = "fac = " & Format(mCC.faxActual, "0.00")
            .lblMemberStresses_2.Text = "fbx = " & Format(mCC.FbxActual, "0.00")
            .lblMemberStresses_3.Text = "fby = " & Format(mCC.FbyActual, "0.00")
            .lblMemberStresses_4.Text = "fv = " & Format(mCC.fvActual, "0.00")
            ' The slender-in-compression note applies only to non-round shapes; round sections
            ' always get an empty label.
            If mS.Shape <> "O" Then
                If mCC.SectionIsSlenderInCompression Then .lbl_axial_SL.Text = "Section is SL in pure compression" Else .lbl_axial_SL.Text = ""
            Else
                .lbl_axial_SL.Text = ""
            End If
            ' The lower of the two axial capacities is marked "min". When they are equal, neither
            ' label is marked.
            If mCC.Pnx_cap < mCC.Pny_cap Then
                .lbl_Px.Text = Chr(216) & "c.Pnx min"
                .lbl_Py.Text = Chr(216) & "c.Pny"
            ElseIf mCC.Pnx_cap > mCC.Pny_cap Then
                .lbl_Px.Text = Chr(216) & "c.Pnx"
                .lbl_Py.Text = Chr(216) & "c.Pny min"
            Else
                .lbl_Px.Text = Chr(216) & "c.Pnx"
                .lbl_Py.Text = Chr(216) & "c.Pny"
            End If
            .lbl_Pt.Text = Chr(216) & "t.Pnt"
            .lbl_Mx.Text = Chr(216) & "b.Mnx"
            .lbl_My.Text = Chr(216) & "b.Mny"
            .lbl_Pv.Text = Chr(216) & "v.Vn"
            'data
            .lbl_Px_dat.Text = Format(mCC.Px_cap_axial, "##,##0.00")
            .lbl_Py_dat.Text = Format(mCC.Py_cap_axial, "##,##0.00")
            .lbl_Pt_dat.Text = Format(mCC.Pnt_cap, "##,##0.00")
            ' Only the two moment capacities pass through the unit conversion. Axial, tension and
            ' shear values are shown as mCC returns them.
            .lbl_Mx_dat.Text = Format(mCC.Mnx_cap / convert, "##,##0.00")
            .lbl_My_dat.Text = Format(mCC.Mny_cap / convert, "##,##0.00")
            .lbl_Pv_dat.Text = Format(mCC.Vn_cap, "##,##0.00")
        End With

    End Sub

    Private Sub DisplayCodeCheckResults()
        'display code check results
        If mPu <> 0.0# Or mMux <> 0.0# Or mMuy <> 0 Or mVuy <> 0 Then
            With frmMain
                .lblShear_0.Text = "Shear.    Fv = " & Format(mCC.Fvn, "##,##0.00") & "  MPa"
                .lblShear_1.Text = mCC.Vn_eqn
                ' ir10 is the shear ratio shown, and it is also the value passed to
                ' DisplayPassFail.
                .lblShear_2.Text = "fv / " & Chr(216) & "v.Fvn   = " & Format(mCC.ir10, "#0.0#")
                DisplayPassFail(.lblPass_Fail_0, mCC.ir10)
                ' The hydrostatic flag selects which API display routine fills the combined
                ' results.
                If mApplyAPIhydro Then
                    DisplayAPIhydro()
                Else
                    DisplayAPI()
                End If
            End With
        End If

    End Sub

    Private Sub DisplayWarnings()
        '... display warnings
        Dim hc As New cMessage
        Dim col As New Collection
        With frmMain
            ' Both lists are cleared before refilling, so messages never accumulate across runs.
            DisplayListWarning(.lstWarnings, "CLEAR")
            DisplayListError(.lstErrors, "CLEAR")
            '... errors
            col = mCC.ErrorsCollection
            ' Each item of the collection is cast to cMessage, and its Message text is listed.
            For Each hc In col
                DisplayListError(.lstErrors, hc.Message)
            Next hc
            ' Beeps once if there is any error, however many.
            If col.Count > 0 Then Beep()
            '... warnings
            col = mCC.WarningsCollection
            For Each hc In col
                DisplayListWarning(.lstWarnings, hc.Message)
            Next hc
            ' Zero or positive Pu gets the slenderness limit of 200, and negative Pu gets 300. For
            ' example, Lx = 360 and rx = 1.5 give 240, which warns only when Pu is not negative.
            Select Case mPu
                Case Is >= 0.0#
                    If mLcolx / mS.rxx > 200 Then
                        DisplayListWarning(.lstWarnings, "Warning : Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 200")
                    End If
                    If mLcoly / mS.ryy > 200 Then
                        DisplayListWarning(.lstWarnings, "Warning : Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 200")
                    End If
                Case Is < 0.0#
                    If mLcolx / mS.rxx > 300 Then
                        DisplayListWarning(.lstWarnings, "Warning : Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 300")
                    End If
                    If mLcoly / mS.ryy > 300 Then
                        DisplayListWarning(.lstWarnings, "Warning : Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 300")
                    End If
            End Select
        End With
    End Sub

End Class
