' Handles the section, apply-and-run and beam shear-check parts of the main blast-analysis form.
' Section data comes either from the standard section list or from user input through
' ApplySectionData into shared form fields (sizes, Fy, plate sizes, plastic moments), and
' mSectionDataApplied is set only when every step succeeds. cmdApplyStructureData_Click writes
' those fields into the mCalcDetails text, checks the structure data, resets the shear-check
' controls and runs the model analysis. The shear check reads the reaction fields, runs the
' code-check class once per end and stores the results in mBeamCheckResults for printing. The
' other handlers copy plots to the clipboard or show explanatory text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports SecureOnCloudClient
Imports SecureOnCloudClient.IUserData
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    Public WithEvents lblX_1 As System.Windows.Forms.Label
    Public WithEvents lblY_1 As System.Windows.Forms.Label
    Public WithEvents lblY_0 As System.Windows.Forms.Label
    Public WithEvents lblX_0 As System.Windows.Forms.Label
    Public WithEvents _lblgeneral_4 As System.Windows.Forms.Label


    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As System.IntPtr, ByVal wMsg As Integer, ByVal wParam As System.IntPtr, ByVal lParam As System.IntPtr) As Integer


    Public ReadOnly Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
    End Property


    'add specified text to calc details variable
    Private Sub AddCalcDetails(ByRef s As String)
        ' Each call adds one line, so passing "" adds a blank line and passing vbNewLine adds two
        ' line breaks.
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub


    Private Sub cboBeamShearCheck_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboBeamShearCheck.SelectedIndexChanged
        ' "LRFD" is tested before "ASD"; text with neither leaves mBeamCheckCode at its previous
        ' value, but the check below still runs with it.
        If InStr(cboBeamShearCheck.Text, "LRFD") > 0 Then : mBeamCheckCode = "AISC2005LRFD"
        ElseIf InStr(cboBeamShearCheck.Text, "ASD") > 0 Then : mBeamCheckCode = "AISC2005ASD"
        End If
        ' The button and phi checkbox stay disabled after a new analysis until a code is picked
        ' here.
        cmdCheckBeamShear.Enabled = True : chkBeamCheckPhi.Enabled = True
        CheckBeamShear()
    End Sub

    Private Sub cboCodeToUse_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCodeToUse.SelectedIndexChanged
        ' "BS5950" is tested first; any AISC text without "LRFD" falls to ASD, and text matching
        ' neither keeps the old mCodeToUse while the screen is still refreshed.
        If InStr(cboCodeToUse.Text, "BS5950") > 0 Then : mCodeToUse = "BS5950"
        ElseIf InStr(cboCodeToUse.Text, "AISC") > 0 Then
            If InStr(cboCodeToUse.Text, "LRFD") > 0 Then : mCodeToUse = "AISC2005LRFD"
            Else : mCodeToUse = "AISC2005ASD"
            End If
        End If
        SetScreenForCodeCheck()
    End Sub

    Private Sub cboPlot_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPlot.SelectedIndexChanged
        ' For a user SDOF oscillator nothing is ever plotted here; only a reaction plot request
        ' gets a message.
        If mUserSDOF Then
            If InStr(cboPlot.Text, "Reac") > 0 Then _
            VB.MsgBox("Cannot plot reactions for a user SDOF oscillator", MsgBoxStyle.Information, "Warning")
        Else : PlotResponse(cboPlot.Text)
        End If
    End Sub


    Private Sub cboSection_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSection.SelectedIndexChanged
        Dim FileName As String = ""
        ' The chosen list name is turned into a file name, whose shapes are read with the " I [ "
        ' filter string before the list box is refilled.
        FileName = SectionsListBoxSelected(cboSection.Text, dlgOpen)
        ReadInputFilePermissableShapes(FileName, dlgOpen, " I [ ", False)
        LoadSectionsListbox(lstSections)
    End Sub

    Private Sub chkBeamCheckPhi_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBeamCheckPhi.CheckStateChanged
        ' Toggling phi reruns the whole shear check through the combobox handler, so the code
        ' string is re-read and the buttons re-enabled.
        cboBeamShearCheck_SelectedIndexChanged(cboBeamShearCheck, New System.EventArgs())
    End Sub


    ''' <summary>
    ''' index 0 means a section picked from lstSections and index 1 means user-entered section data;
    ''' other values skip both branches of each Select Case.
    ''' </summary>
    Private Sub ApplySectionData(ByVal index As Short)
        Dim SectionPropertyFile As String
        Dim Index2 As Short
        Dim InputWorked As Boolean

        DisplayError(lblErrorStructure, "clear")
        ' mSectionDataApplied stays False through every early exit and is only set True at the
        ' end, so cmdApplyStructureData_Click refuses to run unless the whole method completed.
        Index2 = index : mSectionDataApplied = False
        If index = 0 Then
            If lstSections.SelectedIndex >= 0 Then

                'a standard section is selected from the listbox

            Else
                DisplayError(lblErrorStructure, "Select a section from the list. ")
                Exit Sub
            End If
        ElseIf index = 1 Then
            CheckUserSectionData(InputWorked)
            If InputWorked Then
                Exit Sub
            End If
        End If
        ReadSectionData(Index2)

        If mS.Shape <> "I" And mS.Shape <> "[" Then
            MsgBox("You must use an I or [ shape section", MsgBoxStyle.Critical, "SECTION ERROR")
        Else
            ' Both flags are reset first so they follow only the checkboxes belonging to the
            ' chosen input tab.
            mStrainEffectsIncluded = False : HaveCoverPlate = False
            Select Case index
                Case 0
                    If chkStrainEffects_0.CheckState = System.Windows.Forms.CheckState.Checked Then mStrainEffectsIncluded = True
                    If chkAddCoverPlate_0.CheckState = System.Windows.Forms.CheckState.Checked Then HaveCoverPlate = True
                Case 1
                    If chkStrainEffects_1.CheckState = System.Windows.Forms.CheckState.Checked Then mStrainEffectsIncluded = True
                    If chkAddCoverPlate_1.CheckState = System.Windows.Forms.CheckState.Checked Then HaveCoverPlate = True
            End Select

            ' Without strain effects the plastic-response Fy is just the elastic Fy, so both Fy
            ' labels show the same value.
            If mStrainEffectsIncluded Then
                mFyStrain = GetFyStrain(mFy)
            Else : mFyStrain = mFy
            End If

            'get plate details if they exist

            If HaveCoverPlate Then
                ' Val gives 0 for blank or non-numeric text, so a missing thickness or width fails
                ' the positive test below.
                mPlateT = Val(txtcoverPlate_0.Text) : mPlateWmax = Val(txtcoverPlate_1.Text)
                If mPlateT <= 0 Or mPlateWmax <= 0 Then DisplayError(lblErrorStructure, "Plate input data missing") : Exit Sub
                ' The effective width, not the input width, is what later goes into the section
                ' name and labels.
                mPlateWeff = GetPlateEffWidth(mPlateT, mPlateWmax)
            Else : mPlateWmax = 0 : mPlateT = 0 : mPlateWeff = 0
            End If


            Select Case index

                Case 0 'standard section listbox
                    ' The list selection is tested again here because index 1 skips the earlier
                    ' test.
                    If lstSections.SelectedIndex >= 0 Then

                        mSectionRolled = True
                        GetSectionCapacity(Index2)

                        If HaveCoverPlate Then
                            ' For example mSectionID "UB 457  " with mPlateWeff 150 and mPlateT 12
                            ' gives "Standard section : UB 457 with cover plate 150.0 x 12".
                            SectionPropertyFile = "Standard section : " & RTrim(mSectionID) & " with cover plate " & Format(mPlateWeff, "0.0") & " x " & mPlateT
                            lblSectProp_0.Text = SectionPropertyFile
                            ' The plate description is appended to mSectionID itself, so the calc
                            ' details and later output carry it too.
                            mSectionID = RTrim(mSectionID) & " + cover plate " & Format(mPlateWeff, "0.0") & " x " & mPlateT
                        Else : lblSectProp_0.Text = "Standard section : " & mSectionID & ". no cover plate"
                        End If
                    Else : DisplayError(lblErrorStructure, "Select a section from the list.") : Exit Sub
                    End If

                Case 1 'user input data no moment reduction factor effects
                    mSectionRolled = False
                    GetSectionCapacity(Index2) 'get mTT values


                    If HaveCoverPlate Then

                        SectionPropertyFile = "User section : " & RTrim(mSectionID) & " with cover plate " & Format(mPlateWeff, "0.0") & " x " & mPlateT
                        lblSectProp_0.Text = SectionPropertyFile
                        mSectionID = RTrim(mSectionID) & " + cover plate " & Format(mPlateWeff, "0.0") & " x " & mPlateT
                    Else : lblSectProp_0.Text = "User section : " & mSectionID & ". no cover plate"
                    End If


            End Select

            lblSectProp_1.Text = "Depth     : " & mDepth
            lblSectProp_2.Text = "Breadth  : " & mBreadth
            lblSectProp_3.Text = "T flange : " & mTf
            lblSectProp_4.Text = "t web      : " & mtw
            lblSectProp_5.Text = "Ix mm4 : " & Format(mIx, "0,0")
            lblSectProp_6.Text = "Sx mm3  : " & Format(mSx, "0,0")
            lblSectProp_7.Text = "Fy (elastic resp) : " & Format(mFy, "0.0")
            lblSectProp_8.Text = "Fy (plastic resp) : " & Format(mFyStrain, "0.0")
            lblSectProp_9.Text = "Mp (el) kNm : " & Format(mMpx_el, "0,0.0")
            lblSectProp_10.Text = "Mp (pl) kNm : " & Format(mMpx_pl, "0,0.0")

            ' The old image is kept until the new one is assigned, so the PictureBox never holds a
            ' disposed image.
            Dim oldSectionImage As System.Drawing.Image = picSection.Image
            picSection.Image = DrawSectionBMP(picSection.Width, picSection.Height)
            If oldSectionImage IsNot Nothing Then oldSectionImage.Dispose()
            mSectionDataApplied = True
        End If
    End Sub


    ''' <summary>
    ''' Builds the calc details header, validates, then runs the analysis and moves to the results
    ''' tab; nothing runs if any check fails.
    ''' </summary>
    Private Sub cmdApplyStructureData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApplyStructureData.Click
        Dim ErrorFound As Boolean
        Dim f As String = "dd-MMM-yyyy"

        ' The header is written from the current section fields before validation, so it reflects
        ' the last applied section even if the run is then refused.
        mCalcDetails = ""
        AddCalcDetails("Blast app. ver " & mAppVersion)
        AddCalcDetails("Run on " & Now.Date.ToString(f))
        AddCalcDetails(VB.vbNewLine)
        AddCalcDetails("Section : " & mSectionID)
        AddCalcDetails("Depth   : " & mDepth)
        AddCalcDetails("Breadth : " & mBreadth)
        AddCalcDetails("T flange: " & mTf)
        AddCalcDetails("t web   : " & mtw)

        AddCalcDetails("Cover plate")
        AddCalcDetails("B input : " & mPlateWmax)
        AddCalcDetails("B effective : " & Format(mPlateWeff, "0.00"))
        AddCalcDetails("T plate :" & mPlateT)
        AddCalcDetails("Ix mm4 : " & Format(mIx, "0,0"))
        AddCalcDetails("Sx (plastic modulus) mm3  : " & Format(mSx, "0,0"))
        AddCalcDetails("Fy elastic response : " & Format(mFy, "0.00"))
        AddCalcDetails("Fy plastic response : " & Format(mFyStrain, "0.00") & VB.vbNewLine)
        AddCalcDetails("Mp el kNm: " & Format(mMpx_el, "0,0"))
        AddCalcDetails("Mp pl kNm: " & Format(mMpx_pl, "0,0"))
        AddCalcDetails("")
        AddCalcDetails("Mass on beam : " & mMassTotal)
        AddCalcDetails("Blast loading   : " & mBeamLoading)
        AddCalcDetails("Blast direction : " & mBlastDirection & VB.vbNewLine)
        DisplayError(lblErrorStructure, "clear")
        ClearCodeCheckResultsScreen()
        ' When ErrorFound is set nothing further happens here, so no analysis runs.
        CheckStructureData(ErrorFound)
        If ErrorFound Then
        Else
            ' Not (x > 0) also catches zero, negatives and NaN, so for example -0.05 becomes 0.
            If Not (mDampingRatio > 0) Then mDampingRatio = 0
            ' The mass pattern is checked before the applied flags, so only one error message is
            ' shown at a time.
            If mMassPattern < 0 Then
                DisplayError(lblErrorStructure, "Select a mass pattern.")
            ElseIf mLoadingDataApplied = False Or mSectionDataApplied = False Then
                DisplayError(lblErrorStructure, "Either Loading or section data have not been applied.")

            Else
                ' The code list is rebuilt on every run so a shear result from an earlier run must
                ' be produced again by picking a code.
                With cboBeamShearCheck
                    .Items.Clear()
                    .Items.Add("AISC 2005 LRFD")
                    .Items.Add("AISC 2005  ASD")
                    .Text = "Select code"
                End With

                ' Printing is disabled until CheckBeamShear completes and re-enables it.
                cmdCheckBeamShear.Enabled = False
                chkBeamCheckPhi.Enabled = False
                mnuPrintBeamCheck.Enabled = False

                RunModelAnalysis()


                ' Tab index 2 is the results tab, per the existing comment.
                SSTabMain.SelectedIndex = 2 'move to results tab

            End If
        End If


    End Sub

    ''' <summary>
    ''' Checks shear at both beam ends with the largest reaction magnitude at each end, showing Vc
    ''' and Vr/Vc and storing them in mBeamCheckResults.
    ''' </summary>
    Private Sub CheckBeamShear()
        Dim LongFactor, LateralFactor As Double
        Dim VLong1, VLong2 As Double
        Dim Fy As Double
        Dim Code As String

        ' A missing or non-positive Fy exits before the labels are reset, so earlier results stay
        ' on screen.
        Fy = Val(txtBeamCheckFy.Text) : If Fy <= 0 Then DisplayError(lblCodeError, "Fy not set") : Exit Sub
        If InStr(mBeamCheckCode, "LRFD") > 0 Then : Code = "LRFD"
        Else : Code = "ASD"
        End If

        DisplayPassFail(lblPassFailBeamShear_0, -99)
        DisplayPassFail(lblPassFailBeamShear_1, -99)
        lblPassFailBeamShear_0.Visible = True : lblPassFailBeamShear_1.Visible = True
        lblVer103_8.Text = "" : lblVer103_9.Text = ""

        ' The governing reaction is the larger magnitude of max and min, e.g. max 120000 and min
        ' -150000 give 150000, passed below as 150.
        LongFactor = System.Math.Max(System.Math.Abs(mMaxTotReaction1), System.Math.Abs(mMinTotReaction1))
        LateralFactor = System.Math.Max(System.Math.Abs(mMaxTotReaction2), System.Math.Abs(mMinTotReaction2))


        'code check using long boundary condition
        mCCRunAISCBeamCheck = New cAisc2005RunBLAST

        ' CBool of the check state is True for both Checked and Indeterminate.
        mCCRunAISCBeamCheck.PhiFactorsSetToOne = CBool(chkBeamCheckPhi.CheckState)


        With mCCRunAISCBeamCheck

            ' The same object is reused: each InputData call replaces the previous input, so each
            ' capacity and ratio must be read right after its own call.
            .InputData(mS, True, Fy, "n.a", 1.0, 1.0, 1.0, "X", 0.0, 0.0, 0.0, 0, 0, 0, LongFactor / 1000, "UK", Code, "US")
            VLong1 = .ShearCapacity
            ' LongFactor is reused to hold the shear ratio in place of the reaction, and
            ' LateralFactor likewise below.
            LongFactor = .ShearIR

            .InputData(mS, True, Fy, "n.a", 1.0, 1.0, 1.0, "X", 0.0, 0.0, 0.0, 0, 0, 0, LateralFactor / 1000, "UK", Code, "US")

            VLong2 = .ShearCapacity
            LateralFactor = .ShearIR
        End With

        lblVer103_8.Text = "At 1.   Vc = " & Format(VLong1, "0.00") & "    Vr/Vc = " & Format(LongFactor, "0.00")
        DisplayPassFail(lblPassFailBeamShear_0, LongFactor)
        lblVer103_9.Text = "At 2.   Vc = " & Format(VLong2, "0.00") & "    Vr/Vc = " & Format(LateralFactor, "0.00")
        DisplayPassFail(lblPassFailBeamShear_1, LateralFactor)

        ' Index 0 of each dimension is unused; row 1 is end 1 and row 2 is end 2, and only row 1
        ' holds Fy and the phi flag.
        ReDim mBeamCheckResults(2, 4)
        mBeamCheckResults(1, 1) = VLong1 : mBeamCheckResults(1, 2) = LongFactor
        ' CInt of the check state stores 0, 1 or 2.
        mBeamCheckResults(1, 3) = Fy : mBeamCheckResults(1, 4) = CInt(chkBeamCheckPhi.CheckState)
        mBeamCheckResults(2, 1) = VLong2 : mBeamCheckResults(2, 2) = LateralFactor

        mnuPrintBeamCheck.Enabled = True


    End Sub

    Private Sub cmdBeamcheckviewCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBeamcheckviewCalcDetails.Click

        ' Calc details are shown through the same handler as the menu item.
        mnuViewDataM_Click(mnuViewDataM, New System.EventArgs())

    End Sub

    Private Sub cmdBMDcaveat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBMDcaveat.Click
        Dim s As String

        ' The text is fixed and not built from any results.
        s = "The BMD is an approximation and should be treated as indicative rather than absolute and is only valid for elastic response." & vbNewLine
        s = s & "It is constructed from 2D analyses; one of the beam mass loading pattern and another of a unit blast load pattern." & vbNewLine & vbNewLine
        s = s & "The blast BM is the unit load BM scaled by (the SDOF equivalent model dynamic displacement)/(2D analysis unit load displacement)." & vbNewLine
        s = s & "The combined BM = BM(static) + D(SDOF blast)/D(unit blast) * unit blast BM" & vbNewLine & vbNewLine
        s = s & "The final BM is the above scaled by the effective ductility, to reflect the ratio of M(max)/M(elastic limit)" & vbNewLine
        s = s & "Beams with elasto-plastic response are plotted as plastic as a hinge has formed somewhere on the beam." & vbNewLine & vbNewLine
        s = s & "When SDOF yeilds using elastic properties (Rm, K) it will sometimes respond elastically when subsequently using plastic properties." & vbNewLine
        s = s & "In this case assume Mp at point of maximum moment." & vbNewLine & vbNewLine
        s = s & "The elastic shape of the BMD is always correct but the numerical accuracy depends upon the accuracy of the SDOF equivalent model." & vbNewLine

        ' The text is set after Show, and the bounds are fixed in pixels.
        With frmCodeData
            .Text = "BMD explanation"
            .Show()
            .txtData.Text = s
            .SetBounds(80, 40, 1100, 400)

        End With

    End Sub

    Private Sub cmdCheckBeamShear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckBeamShear.Click
        ' Rerunning through the combobox handler also re-reads the chosen code string.
        cboBeamShearCheck_SelectedIndexChanged(cboBeamShearCheck, New System.EventArgs())
    End Sub


    Private Sub cmdCopyBMD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyBMD.Click
        ' The clipboard is cleared first so only the plot image remains on it.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(picBMD.Image)
    End Sub

    Private Sub cmdCopyForce_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyForce.Click
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(picResults_0.Image)

    End Sub

    Private Sub cmdCopyResult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyResult.Click
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(picResults_1.Image)

    End Sub


    Private Sub cmdHelp_Fy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp_Fy.Click
        Dim s As String

        ' Fixed help text shown in an information message box.
        s = "Strain rate effects (if selected) are applied to Fy for beams in elasto-plastic or plastic states." & vbNewLine
        s = s & "The program uses FABIG Tech Note 4 to calculate Fy(strain rate)." & vbNewLine & vbNewLine
        s = s & "ASCE ('Design of blast resistant buildings in petrochemical plants', 1997) " & vbNewLine
        s = s & "SIF and DIF effects are best applied by entering an enhanced Fy which includes these " & vbNewLine
        s = s & "effects (Fy*SIF*DIF) and not selecting the strain rate checkbox. " & vbNewLine

        VB.MsgBox(s, VB.MsgBoxStyle.Information, "Strain rate")
    End Sub


End Class
