' Stores the inputs for a steel member check and puts the results of a late-bound code-check
' object on the main form. The inputs are the member, wave, still-water and ring-stiffener data,
' set through write-only properties. DisplayResults first shows the section shape, grade, Fy,
' section data and warnings. Only when mCC has no errors does it enable printing and call
' DisplayCodeCheckResults and DisplayAdditionalData. Those read mCC and mS without any Nothing
' check, so both must be assigned before DisplayResults runs. Setting DataDisplayContents does
' more than store a value: it can open a window showing mCC's calculation text.
Partial Friend Class cApiWsdRunUS

#Region " member variables"
    ''' <summary>
    ''' Its Shape string ("I", "[", "[]" or "O") picks which image and which label layout the
    ''' display routines use.
    ''' </summary>
    Private mS As cSectionProperties

    ''' <summary>
    ''' Declared As Object, so every mCC member is resolved at run time and a wrong member name
    ''' fails only when that line executes.
    ''' </summary>
    Private mCC As Object
    Private mGrade As String
    Private mFy As Single
    Private mIsUserFy As Boolean
    Private mCmx As Single
    Private mCb As Single
    Private mCmy As Single
    Private mLcolx As Single
    Private mLb As Single
    Private mLcoly As Single
    Private mMyy As Double
    Private mPax As Double
    Private mMxx As Double
    Private mVy As Double

    Private mAllowSF As Single
    Private mRegisteredUser As String
    Private mUseAPIforCHS As Boolean = True

    'wsd data
    Private mWaveL As Single
    Private mWaveH As Single
    Private mSWD As Single      'still water depth
    Private mMemberDepth As Single

    'ring area data
    Private mRingSpacing As Single      '= (imin - 2*t*(h+t/2)/(2t+h)
    Private mRingType As String         'r=rectangular, t=toee
    Private mRingTf As Single
    Private mRingtw As Single           'possibly a fictitious wall thickness for b type ring
    Private mRingWebD As Single         'for t type rings
    Private mRingBf As Single

    Private mApplyAPIhydro As Boolean = False
    Private mHaveHydroData As Boolean = False
    ''' <summary>
    ''' A Single that is set from a Boolean property: VB converts True to -1 and False to 0, so the
    ''' default -1 is the same value that True would store.
    ''' </summary>
    Private mAddHydroEndForce As Single = -1
    Private mSteelThicknessCode As String
    Private mCodeUsed As String   'AISC2005rev15  AISC2010
    Private mUnits As String
    Private mcvL As Single
    Private mcvLhyd As Single
    Private mcvA As Single
    Private mcvP As Single
    Private mcvF As Single
    Private mcvM As Single

    Private mCurrentInputDataFile As String

    Private mobjWord As Object
    Private mobjDoc As Object
#End Region

#Region " properties"

    Public ReadOnly Property CodeCheckUsed() As String
        Get
            Return "AISC"     'currently must agree with the Dll code
        End Get
    End Property

    Public WriteOnly Property UseAPIforCHS() As Boolean
        Set(ByVal Value As Boolean)
            mUseAPIforCHS = Value
        End Set
    End Property

    Public WriteOnly Property HydroDataLoaded() As Boolean
        Set(ByVal Value As Boolean)
            mHaveHydroData = Value
        End Set
    End Property

    Public WriteOnly Property ApplyAPIhydrostatic() As Boolean
        Set(ByVal Value As Boolean)
            mApplyAPIhydro = Value
        End Set
    End Property

    Public WriteOnly Property WaveLength() As Single
        Set(ByVal Value As Single)
            mWaveL = Value
        End Set
    End Property

    Public WriteOnly Property WaveHeight() As Single
        Set(ByVal Value As Single)
            mWaveH = Value
        End Set
    End Property

    Public WriteOnly Property StillWaterDepth() As Single
        Set(ByVal Value As Single)
            mSWD = Value
        End Set
    End Property

    Public WriteOnly Property MemberDepth() As Single
        Set(ByVal Value As Single)
            mMemberDepth = Value
        End Set
    End Property

    Public WriteOnly Property RingSpacing() As Single
        Set(ByVal Value As Single)
            mRingSpacing = Value
        End Set
    End Property

    Public WriteOnly Property RingType() As String
        Set(ByVal Value As String)
            mRingType = Value
        End Set
    End Property

    Public WriteOnly Property RingWebT() As Single
        Set(ByVal Value As Single)
            mRingtw = Value
        End Set
    End Property

    Public WriteOnly Property RingWebD() As Single
        Set(ByVal Value As Single)
            mRingWebD = Value
        End Set
    End Property

    Public WriteOnly Property RingFlangeT() As Single
        Set(ByVal Value As Single)
            mRingTf = Value
        End Set
    End Property

    Public WriteOnly Property RingFlangeB() As Single
        Set(ByVal Value As Single)
            mRingBf = Value
        End Set
    End Property

    Public WriteOnly Property AddHydrostaticEndForce() As Boolean
        Set(ByVal Value As Boolean)
            ' The Boolean is widened to Single here, so the field only ever receives -1 or 0
            ' through this setter.
            mAddHydroEndForce = Value
        End Set
    End Property

    Public WriteOnly Property DataDisplayContents() As String
        Set(ByVal Value As String)
            ' Upper-casing makes the key case-insensitive. "REVISIONRECORD" is matched but does
            ' nothing, and any other text is ignored without an error.
            Dim ss As String = UCase(Value)
            Select Case ss
                Case "REVISIONRECORD"
                Case "CODEDATA"
                    ' Each assignment of "CodeData" opens another window; earlier ones stay open.
                    DisplayData(mCC.CalculationDetails, "Code check detail calculations")
            End Select
        End Set
    End Property

    Public Property CurrentInputDataFile() As String
        Get
            Return mCurrentInputDataFile
        End Get
        Set(ByVal Value As String)
            mCurrentInputDataFile = Value
        End Set
    End Property

    Public Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    Public ReadOnly Property YieldStress() As Single
        Get
            Return mFy
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The parameters are ByRef but are only read. A new frmCodeData instance is created and shown
    ''' on every call, and its caption and text are filled after Show.
    ''' </summary>
    Private Sub DisplayData(ByRef txt As String, ByRef caption_ As String)
        Dim fd As New frmCodeData
        With fd
            .Show()
            .Text = caption_
            .txtData.Text = txt
            .BringToFront()
        End With
    End Sub

    Public Sub DisplayResults()
        ' Uses the form's default instance, so every display routine in this class writes to the
        ' same main window.
        Dim fM As frmMain = frmMain
        With fM
            ' All four shape images are hidden first so that only the one matching mS.Shape ends
            ' up visible. An unrecognised shape shows a message box and leaves all four hidden.
            .imgShape_0.Visible = False
            .imgShape_1.Visible = False
            .imgShape_2.Visible = False
            .imgShape_3.Visible = False

            Select Case mS.Shape
                Case "I"
                    .imgShape_0.Visible = True
                Case "["
                    .imgShape_1.Visible = True
                Case "[]"
                    .imgShape_2.Visible = True
                Case "O"
                    .imgShape_3.Visible = True
                Case Else
                    MsgBox("Displayresults, imgShape, no index")
            End Select

            .lblGrade.Text = mGrade
            ' The Single mFy is converted implicitly to text.
            .lbl_Fy.Text = mFy
        End With

        Call DisplaySectionData()
        Call DisplayWarnings()

        ' When errors exist, printing is disabled and the result routines are skipped, so result
        ' labels keep whatever a previous run left in them.
        If mCC.ErrorsCollection.Count >= 1 Then
            'errors have been displayed, now fix them and run them again
            frmMain.mnuprintM.Enabled = False

        Else
            frmMain.mnuprintM.Enabled = True
            Call DisplayCodeCheckResults()
            Call DisplayAdditionalData()
        End If

    End Sub

    Private Sub DisplayCodeCheckResults()
        Dim fM As frmMain = frmMain
        With fM
            ' mCC.ir10 is shown as the shear ratio fv/Fv and is also the value passed to PassFail
            ' further down.
            .lblShear_0.Text = "Shear.    Fv = " & Format(mCC.FvyAllow, "##,##0.00") & "  MPa"
            .lblShear_1.Text = mCC.FvEqn
            .lblShear_2.Text = "fv / Fv = " & Format(mCC.ir10, "#0.0#")

            .lbl_res_1.Text = "Allow.bending stresses(MPa)"
            .lbl_res_2.Text = "Fbx-x"
            .lbl_res_3.Text = Format(mCC.FbxAllow, "##0.0")
            .lbl_res_4.Text = "Fby-y"
            .lbl_res_5.Text = Format(mCC.FbyAllow, "##0.0")

            .lbl_res_6.Text = "Allowable axial stresses  (MPa)"
            .lbl_res_7.Text = "Facx"
            .lbl_res_8.Text = Format(mCC.FcxAllow, "##0.0")
            .lbl_res_9.Text = "Facy"
            .lbl_res_10.Text = Format(mCC.FcyAllow, "##0.0")
            'use the above data to evaluate legitimate member strengths
            If mPax <> 0 Or mMxx <> 0 Or mMyy <> 0 Or mVy <> 0 Then
                Call PassFail(.lblPass_Fail_0, mCC.ir10)
                ' mApplyAPIhydro chooses between the hydrostatic and the plain API display; it is
                ' False unless ApplyAPIhydrostatic has been set.
                If mApplyAPIhydro Then
                    Call DisplayAPIhydro()
                Else
                    Call DisplayAPI()
                End If
                .lblMemberStresses_1.Text = "fac = " & Format(mCC.FcActual, "0.00")
                .lblMemberStresses_2.Text = "fbx = " & Format(mCC.FbxActual, "0.00")
                .lblMemberStresses_3.Text = "fby = " & Format(mCC.FbyActual, "0.00")
                .lblMemberStresses_4.Text = "fv  = " & Format(mCC.FvyActual, "0.00")
            End If
        End With
    End Sub

    Private Sub DisplayAdditionalData()
        ' Divisor for the Mbx and Mby capacities shown below: with mUnits "US" a value of 1200
        ' displays as 100.00, and for any other unit text the value is shown unchanged.
        Dim tonf As Single
        If mUnits = "US" Then
            tonf = 12
        Else
            tonf = 1
        End If
        Dim s As String
        Dim fM As frmMain = frmMain
        With fM
            ' All eight labels are blanked first because the "[]" and "O" cases fill fewer of
            ' them, and without this they would keep text from an earlier shape.
            .lbl_add_data_1.Text = ""
            .lbl_add_data_2.Text = ""
            .lbl_add_data_3.Text = ""
            .lbl_add_data_4.Text = ""
            .lbl_add_data_5.Text = ""
            .lbl_add_data_6.Text = ""
            .lbl_add_data_7.Text = ""
            .lbl_add_data_8.Text = ""

            Select Case mS.Shape
                Case "I", "["
                    ' Compares the web ratio (Depth - 2*Tflange)/tweb with 1996/sqrt(FbxAllow)
                    ' only to pick the label prefix. For example, Depth 400, Tflange 20 and tweb
                    ' 10 give 36; with FbxAllow 165 the limit is about 155.4, so the label reads
                    ' "Fbx". Above the limit it reads "F'bx".
                    If (mS.Depth - 2 * mS.Tflange) / mS.tweb > 1996 / Math.Sqrt(mCC.FbxAllow) Then
                        .lbl_add_data_1.Text = "F'bx  from  " & mCC.FbxEqn
                    Else
                        .lbl_add_data_1.Text = "Fbx   from  " & mCC.FbxEqn
                    End If

                    .lbl_add_data_2.Text = "Fby   from  " & mCC.FbyEqn
                    .lbl_add_data_3.Text = "Fac(x-x) from  " & mCC.FcxEqn
                    .lbl_add_data_4.Text = "Fac(y-y) from  " & mCC.FcyEqn

                Case "[]"
                    .lbl_add_data_1.Text = "Fbx  from  " & mCC.FbxEqn
                    .lbl_add_data_2.Text = "Fby  from  " & mCC.FbyEqn
                    .lbl_add_data_3.Text = "Fac(x-x) from  " & mCC.FcxEqn
                    .lbl_add_data_4.Text = "Fac(y-y) from  " & mCC.FcyEqn
                Case "O"
                    ' A single bending line covers both axes here, so the label that shows Fby for
                    ' the other shapes is left blank.
                    .lbl_add_data_1.Text = "Fbx,y    from " & mCC.FbxEqn
                    .lbl_add_data_2.Text = ""
                    .lbl_add_data_3.Text = "Fac(x-x) from  " & mCC.FcxEqn
                    .lbl_add_data_4.Text = "Fac(y-y) from  " & mCC.FcyEqn
            End Select
            If mS.Shape = "I" Or mS.Shape = "[" Then
                s = "Lcrit = " & Format(mCC.Lcritical, "#####.#")
                .lbl_add_data_5.Text = s
                s = "Lb/rt = " & Format(mLb / mS.rt, "###0.0")
                .lbl_add_data_6.Text = s
                s = "Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0")
                .lbl_add_data_7.Text = s
                s = "Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0")
                .lbl_add_data_8.Text = s

            Else
                s = "Lb/ry = " & Format(mLb / mS.ryy, "###0.0")
                .lbl_add_data_5.Text = s
                s = "Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0")
                .lbl_add_data_6.Text = s
                s = "Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0")
                .lbl_add_data_7.Text = s
            End If

            ' The smaller of the two compression capacities gets the "min" tag. When they are
            ' equal, neither label is tagged.
            If mCC.PcxSafe < mCC.PcySafe Then
                .lbl_Px.Text = "Pc(x)min"
                .lbl_Py.Text = "Pc(y)"
            ElseIf mCC.PcySafe < mCC.PcxSafe Then
                .lbl_Px.Text = "Pc(x)"
                .lbl_Py.Text = "Pc(y)min"
            Else
                .lbl_Px.Text = "Pc(x)"
                .lbl_Py.Text = "Pc(y)"
            End If

            .lbl_Pt.Text = "Pt"
            .lbl_Mx.Text = "Mbx"
            .lbl_My.Text = "Mby"
            .lbl_Pv.Text = "Pv"

            .lbl_Px_dat.Text = Format(mCC.PcxSafe, "##,##0.00")
            .lbl_Py_dat.Text = Format(mCC.PcySafe, "##,##0.00")
            .lbl_Pt_dat.Text = Format(mCC.Ptension, "##,##0.00")
            ' Only the moment capacities are divided by tonf; the axial, tension and shear values
            ' are shown as mCC returns them.
            .lbl_Mx_dat.Text = Format(mCC.Mbx / tonf, "##,##0.00")
            .lbl_My_dat.Text = Format(mCC.Mby / tonf, "##,##0.00")
            .lbl_Pv_dat.Text = Format(mCC.Pvy, "##,##0.00")

        End With

    End Sub

End Class
