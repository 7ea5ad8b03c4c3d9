' Turns the section and structure inputs of a blast analysis form into shared fields and then
' starts the analysis. Combo-box handlers pick the design code, the beam shear check code, the
' response plot and the section library. ApplySectionData checks the chosen rolled or user
' section, reads its shape, applies the strain and cover-plate options, gets capacities and shows
' the properties. It sets mSectionDataApplied only when every step succeeds.
' cmdApplyStructureData_Click writes the calculation text from those fields and runs the analysis
' only if mass, loading and section data have all been applied, so the section must be applied
' first.
Option Strict Off
Option Explicit On
Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents lblX_1 As System.Windows.Forms.Label
    Public WithEvents lblY_1 As System.Windows.Forms.Label
    Public WithEvents lblY_0 As System.Windows.Forms.Label
    Public WithEvents lblX_0 As System.Windows.Forms.Label
    Public WithEvents _lblgeneral_4 As System.Windows.Forms.Label
    Public WithEvents lblResultsText_13 As System.Windows.Forms.Label
#End Region

    Public Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer

    End Function
    Public ReadOnly Property RegisteredUser() As String
        Get
            ' Assigning to the property name sets the value returned, which is always the current
            ' mRegisteredUser.
            RegisteredUser = mRegisteredUser
        End Get
    End Property
    'CALCULATIONS DETAILS FOR PRINTING
    Private Sub AddCalcDetails(ByRef s As String)
        '-----------------------------------
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub
    Private Sub cboBeamShearCheck_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboBeamShearCheck.SelectedIndexChanged
        ' LRFD is tested before ASD. Text matching neither, such as the "Select code" prompt,
        ' leaves mBeamCheckCode unchanged, yet the controls are still enabled and the check still
        ' runs.
        If InStr(cboBeamShearCheck.Text, "LRFD") > 0 Then
            mBeamCheckCode = "AISC2005LRFD"

        ElseIf InStr(cboBeamShearCheck.Text, "ASD") > 0 Then
            mBeamCheckCode = "AISC2005ASD"

        End If
        ' These controls are disabled by cmdApplyStructureData_Click after each run, and choosing
        ' a code here is what enables them again.
        cmdCheckBeamShear.Enabled = True
        chkBeamCheckPhi.Enabled = True
        CheckBeamShear()
    End Sub
    Private Sub cboCodeToUse_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCodeToUse.SelectedIndexChanged
        ' BS5950 is tested first. Any AISC text without LRFD falls to ASD. Text matching no case
        ' keeps the old mCodeToUse, but the screen is still reset for it.
        If InStr(cboCodeToUse.Text, "BS5950") > 0 Then
            mCodeToUse = "BS5950"
        ElseIf InStr(cboCodeToUse.Text, "AISC") > 0 Then
            If InStr(cboCodeToUse.Text, "LRFD") > 0 Then
                mCodeToUse = "AISC2005LRFD"
            Else
                mCodeToUse = "AISC2005ASD"
            End If
        End If
        Call SetScreenForCodeCheck()
    End Sub
    Private Sub cboPlot_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPlot.SelectedIndexChanged
        '------------------------------------------------------------------------------------
        If mUserSDOF Then
            ' The match is on the substring "Reac", so any plot name containing it is refused for
            ' a user SDOF oscillator.
            If InStr(cboPlot.Text, "Reac") > 0 Then
                MsgBox("Cannot plot reactions for a user SDOF oscillator", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Warning")
            Else
                PlotResponse(cboPlot.Text)

            End If
        Else
            PlotResponse(cboPlot.Text)
        End If

    End Sub
    Private Sub cboSection_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSection.SelectedIndexChanged
        '---------------------------------------------------------------------------------
        Dim aFileName As String = ""

        aFileName = SectionsListBoxSelected(cboSection.Text, dlgOpen)
        Call ReadInputFilePermissableShapes(aFileName, dlgOpen, " I [ ", False)
        Call LoadSectionsListbox(lstSections)
    End Sub
    Private Sub chkBeamCheckPhi_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBeamCheckPhi.CheckStateChanged
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        cboBeamShearCheck_SelectedIndexChanged(cboBeamShearCheck, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Index 0 means a rolled section from the list and 1 means a user-defined section. Any other
    ''' value skips both validations and both cases below, yet still reads the data, updates the
    ''' labels and marks the section applied.
    ''' </summary>
    Private Sub ApplySectionData(ByVal index As Short)
        '-------------------------------------------------------
        Dim HaveCoverPlateErr As Boolean
        Dim myCode, myType As Short
        Dim mSH As String

        DisplayError(lblErrorStructure, "clear")

        myCode = index
        ' Cleared before any early exit, so a failed apply leaves the section unapplied and the
        ' structure apply refuses to run.
        mSectionDataApplied = False

        If index = 0 Then
            'standard rolled section from list
            If lstSections.SelectedIndex >= 0 Then
                'continue
            Else
                'give error
                DisplayError(lblErrorStructure, "Select a section from the list. ")
                Exit Sub
            End If
        ElseIf index = 1 Then
            'user defined section
            Call CheckUserSectionData(HaveCoverPlateErr)
            If HaveCoverPlateErr Then Exit Sub

        End If

        Call ReadSectionData(myCode) 'fills s() with shape data

        If mS.Shape = "I" Or mS.Shape = "[" Then
            'ok
        Else
            MsgBox("You must use an I or [ shape section", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "SECTION ERROR")
            Exit Sub
        End If

        ' Both options are reset so settings from the other tab never carry over.
        mStrainEffectsIncluded = False
        HaveCoverPlate = False
        Select Case index
            Case 0
                If chkStrainEffects_0.CheckState = CheckState.Checked Then mStrainEffectsIncluded = True
                If chkAddCoverPlate_0.CheckState = CheckState.Checked Then HaveCoverPlate = True
            Case 1
                If chkStrainEffects_1.CheckState = CheckState.Checked Then mStrainEffectsIncluded = True
                If chkAddCoverPlate_1.CheckState = CheckState.Checked Then HaveCoverPlate = True
        End Select

        ' The plastic-response yield differs from the elastic one only when strain effects are
        ' checked.
        If mStrainEffectsIncluded Then mFyStrain = GetFyStrain(mFy) Else mFyStrain = mFy

        If HaveCoverPlate Then
            ' Val returns 0 for blank or non-numeric text, so an empty plate box fails the check
            ' below.
            mPlateT = Val(txtcoverPlate_0.Text)
            mPlateWmax = Val(txtcoverPlate_1.Text)
            If CSng(mPlateT) <= 0 Or CSng(mPlateWmax) <= 0 Then
                DisplayError(lblErrorStructure, "Plate input data missing")
                Exit Sub
            End If
            ' The effective width, not the input maximum, is what appears in the labels and the
            ' section ID.
            mPlateWeff = GetPlateEffWidth(mPlateT, mPlateWmax)

        Else
            mPlateWmax = 0
            mPlateT = 0
            mPlateWeff = 0
        End If

        Select Case index
            Case 0
                'standard rolled section from list
                If lstSections.SelectedIndex >= 0 Then
                    'continue
                    mSectionRolled = True
                    GetSectionCapacity(myCode)
                    If HaveCoverPlate = True Then
                        mSH = "Standard section : " & RTrim(mSectionID) & " with cover plate " & Format(mPlateWeff, "0.0") & " x " & mPlateT
                        lblSectProp_0.Text = mSH
                        ' The ID is extended so the calculation text names the plate. For example,
                        ' an effective width of 150.26 and a thickness of 12 give " + cover plate
                        ' 150.3 x 12".
                        mSectionID = RTrim(mSectionID) & " + cover plate " & Format(mPlateWeff, "0.0") & " x " & mPlateT
                    Else
                        lblSectProp_0.Text = "Standard section : " & mSectionID & ". no cover plate"
                    End If
                Else
                    'give error
                    DisplayError(lblErrorStructure, "Select a section from the list.")
                    Exit Sub
                End If

            Case 1
                'user defined section
                mSectionRolled = False
                GetSectionCapacity(myCode)
                If HaveCoverPlate = True Then
                    mSH = "User section : " & RTrim(mSectionID) & " with cover plate " & Format(mPlateWeff, "0.0") & " x " & mPlateT
                    lblSectProp_0.Text = mSH
                    mSectionID = RTrim(mSectionID) & " + cover plate " & Format(mPlateWeff, "0.0") & " x " & mPlateT

                Else
                    lblSectProp_0.Text = "User section : " & mSectionID & ". no cover plate"
                End If

        End Select
        lblSectProp_1.Text = "Depth     : " & mDepth
        lblSectProp_2.Text = "Breadth  : " & mBreadth
        lblSectProp_3.Text = "T flange : " & mTf
        lblSectProp_4.Text = "t web      : " & mtw
        ' The "0,0" format adds thousands separators and drops decimals, so 1234567.8 shows as
        ' "1,234,568".
        lblSectProp_5.Text = "Ix mm4 : " & Format(mIx, "0,0")
        lblSectProp_6.Text = "Sx mm3  : " & Format(mSx, "0,0")

        lblSectProp_7.Text = "Fy (elastic resp) : " & Format(mFy, "0.0")
        lblSectProp_8.Text = "Fy (plastic resp) : " & Format(mFyStrain, "0.0")
        lblSectProp_9.Text = "Mp (el) kNm : " & Format(mMpx_el, "0,0.0")
        lblSectProp_10.Text = "Mp (pl) kNm : " & Format(mMpx_pl, "0,0.0")

        ' The drawing fits the picture box size. The applied flag is set only after every step has
        ' succeeded.
        picSection.Image = DrawSectionBMP(picSection.Width, picSection.Height)
        mSectionDataApplied = True
    End Sub
    Private Sub cmdApplyStructureData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApplyStructureData.Click
        '-----------------------------------------------------------------------------------------------------
        Dim Terror As Boolean
        ' The format gives a two-digit day, an abbreviated month name and a four-digit year.
        Dim dateFormat As String = "dd-MMM-yyyy"
        Dim DateString As Date = Today

        ' Cleared on each press, so the text holds only this run. The header lists the current
        ' field values even if a later check refuses the run.
        mCalcDetails = ""

        Call AddCalcDetails("Blast app. ver " & mAppVersion)
        Call AddCalcDetails("Run on " & DateString.ToString(dateFormat))
        ' AddCalcDetails appends its own newline, so passing vbNewLine leaves a blank line.
        Call AddCalcDetails(vbNewLine)

        Call AddCalcDetails("Section : " & mSectionID)
        Call AddCalcDetails("Depth   : " & mDepth)
        Call AddCalcDetails("Breadth : " & mBreadth)
        Call AddCalcDetails("T flange: " & mTf)
        Call AddCalcDetails("t web   : " & mtw)
        Call AddCalcDetails("Cover plate")
        Call AddCalcDetails("B input : " & mPlateWmax)
        Call AddCalcDetails("B effective : " & Format(mPlateWeff, "0.00"))
        Call AddCalcDetails("T plate :" & mPlateT)

        Call AddCalcDetails("Ix mm4 : " & Format(mIx, "0,0"))

        Call AddCalcDetails("Sx (plastic modulus) mm3  : " & Format(mSx, "0,0"))
        Call AddCalcDetails("Fy elastic response : " & Format(mFy, "0.00"))
        Call AddCalcDetails("Fy plastic response : " & Format(mFyStrain, "0.00") & vbNewLine)


        Call AddCalcDetails("Mp el kNm: " & Format(mMpx_el, "0,0"))
        Call AddCalcDetails("Mp pl kNm: " & Format(mMpx_pl, "0,0"))

        Call AddCalcDetails("")
        Call AddCalcDetails("Mass on beam : " & mMassTotal)
        Call AddCalcDetails("Blast loading   : " & mBeamLoading)
        Call AddCalcDetails("Blast direction : " & mBlastDirection & vbNewLine)

        DisplayError(lblErrorStructure, "clear")
        Call ClearCodeCheckResultsScreen()

        ' Terror starts False. If CheckStructureData reports a problem through it, nothing further
        ' is done.
        CheckStructureData(Terror)
        If Terror Then Exit Sub
        ' A negative damping ratio is clamped to zero, and zero stays as it is.
        If mDampingRatio <= 0 Then mDampingRatio = 0

        ' A negative mass pattern means no mass pattern has been chosen yet.
        If mMassPattern < 0 Then
            'have not applied mass data
            DisplayError(lblErrorStructure, "Select a mass pattern.")

        ElseIf mLoadingDataApplied = False Or mSectionDataApplied = False Then

            DisplayError(lblErrorStructure, "Either Loading or section data have not been applied.")
        Else
            'ok, flag to run analysis
            With cboBeamShearCheck
                ' The list is rebuilt after each accepted apply so the user must choose a code
                ' again. The ASD entry has two spaces but still matches the "ASD" substring test.
                .Items.Clear()
                .Items.Add("AISC 2005 LRFD")
                .Items.Add("AISC 2005  ASD")
                .Text = "Select code"
            End With
            ' The check and its printout stay disabled until the new results exist and a code is
            ' chosen.
            cmdCheckBeamShear.Enabled = False
            chkBeamCheckPhi.Enabled = False
            mnuPrintBeamCheck.Enabled = False
            RunModelAnalysis()
        End If

    End Sub
End Class
