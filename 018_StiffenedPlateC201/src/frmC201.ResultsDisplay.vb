' Fills the results area of the stiffened-plate check form and wires up its buttons, menus, option
' controls and input boxes. Input handlers parse each text box with Val into a form field and call
' RecalculateAll. DisplayCodeCheckResults then reads mResults and several form fields, hides all
' eight clause rows with ClearCodeCheckResults, and re-shows only the rows that belong to the
' chosen stiffener type and loaded side. DisplayPassFail colours each row from its utilisation
' ratio. Help buttons build fixed text and show it in a new frmCodeData window, so several such
' windows can be open at once.
Imports System.Math

Imports General1

Partial Public Class frmC201
    Inherits Form

#Region "Output"

    ''' <summary>
    ''' Shows the section name, the effective plate width, the plate thickness and the p0 loading
    ''' every time. Clause rows appear only when at least one load or stress is nonzero. Rows 1 to 4
    ''' take their clause set from mResults.StiffenerType and mResults.LoadedSide, and rows 5 to 8
    ''' are the same in every loaded case.
    ''' </summary>
    Private Sub DisplayCodeCheckResults()
        'This routine displays the code check results on the form

        'Display section properties and loading
        Dim Po_kPa As Double
        Dim Pow_kNm As Double
        Dim txtWarning As String = ""

        ' Worked example: m_po = 0.002 gives Po_kPa = 2.000, and with mBFcc = 600 the line load is
        ' 2 * 600 / 1000 = 1.200, shown with the kN/m suffix.
        Po_kPa = m_po * 1000
        Pow_kNm = Po_kPa * mBFcc / 1000

        lblProp1.Text = mS.ID 'Angle name
        ' Format "0" rounds to a whole number, so 312.6 shows as "313". The Double mPlateT on the
        ' next line is converted to text implicitly, with no format applied.
        lblProp2.Text = mPlateEffWidth.ToString("0")
        lblProp3.Text = mPlateT 'Plate

        lblPo.Text = "p0   (7.8)  =   " & Po_kPa.ToString("0.000") & "    kPa"
        lblPo_w.Text = "w  = p0.S  =   " & Pow_kNm.ToString("0.000") & "   kN/m"

        'Clear previous results
        ClearCodeCheckResults()

        ' Rows are cleared before the load test, so when every load is zero the form shows only
        ' the section data and p0, with all eight rows and the warning hidden.
        Call DisplayWarning(lblWarning, "clear") 'Clear previous warning
        ' Or evaluates all seven terms, and any single nonzero value is enough; for example, only
        ' mSigmaY1 = 5 still shows every applicable row.
        If mResults.Moment1 <> 0 Or mResults.Moment2 <> 0 Or mResults.BeamShear <> 0 Or
           mTauXY_Sd <> 0 Or
           mSigmaX_Sd <> 0 Or
           mSigmaY1 <> 0 Or
           mSigmaY2 <> 0 Then
            'Loads defined

            txtWarning = ""
            ' Only user-supplied moments and shear produce a warning; with derived loads the
            ' warning stays hidden from the clear above.
            If mHaveUserLoads = True Then
                Call DisplayWarning(lblWarning, "M1, M2 and V are user defined.")
            Else
                'M1, M2 and V are derived from p.Sd
            End If

            ' Display each check and result
            ' First, check if, this was a continuous stiffener. If it was, check if the plate or stiffener is loaded
            ' since it has a big effect on rules to follow.
            If mResults.StiffenerType = "Continuous" Then
                ' This test is reached only when StiffenerType is exactly "Continuous"; any other
                ' type goes to the 7.7.2 branch below. Within it, LoadedSide must equal "Plate"
                ' for the 7.50 to 7.53 set, and any other string, empty included, selects the
                ' stiffener-side set 7.54 to 7.57.
                If mResults.LoadedSide = "Plate" Then
                    '  First conduct the main checking
                    lblCC1.Text = "7.7.1 (7.50) ="
                    lblCC2.Text = "7.7.1 (7.51) ="
                    lblCC3.Text = "7.7.1 (7.52) ="
                    lblCC4.Text = "7.7.1 (7.53) ="
                    lblCC1.Visible = True
                    lblCC2.Visible = True
                    lblCC3.Visible = True
                    lblCC4.Visible = True

                    lblCodeOut1.Text = mResults.IR_750.ToString("0.00")
                    lblCodeOut2.Text = mResults.IR_751.ToString("0.00")
                    lblCodeOut3.Text = mResults.IR_752.ToString("0.00")
                    lblCodeOut4.Text = mResults.IR_753.ToString("0.00")

                    ' Pass/fail uses the unrounded ratio, so 1.004 displays as "1.00" yet gets a
                    ' red X, while exactly 1 passes.
                    Call DisplayPassFail(lblPassFail1, mResults.IR_750)
                    Call DisplayPassFail(lblPassFail2, mResults.IR_751)
                    Call DisplayPassFail(lblPassFail3, mResults.IR_752)
                    Call DisplayPassFail(lblPassFail4, mResults.IR_753)

                Else
                    ' Stiffener is loaded instead
                    ' One has to run one, and only one, of the four tests
                    lblCC1.Text = "7.7.1 (7.54) ="
                    lblCC2.Text = "7.7.1 (7.55) ="
                    lblCC3.Text = "7.7.1 (7.56) ="
                    lblCC4.Text = "7.7.1 (7.57) ="
                    lblCC1.Visible = True
                    lblCC2.Visible = True
                    lblCC3.Visible = True
                    lblCC4.Visible = True

                    lblCodeOut1.Text = mResults.IR_754.ToString("0.00")
                    lblCodeOut2.Text = mResults.IR_755.ToString("0.00")
                    lblCodeOut3.Text = mResults.IR_756.ToString("0.00")
                    lblCodeOut4.Text = mResults.IR_757.ToString("0.00")

                    Call DisplayPassFail(lblPassFail1, mResults.IR_754)
                    Call DisplayPassFail(lblPassFail2, mResults.IR_755)
                    Call DisplayPassFail(lblPassFail3, mResults.IR_756)
                    Call DisplayPassFail(lblPassFail4, mResults.IR_757)

                End If
            Else
                ' For the non-continuous case only two rows are filled, so rows 3 and 4 stay
                ' hidden from ClearCodeCheckResults.
                If (mResults.LoadedSide = "Plate") Then
                    ' Plate side is in tension while the stiffener is in compression; thus considered lateral buckling of the stiffener

                    lblCC1.Text = "7.7.2 (7.59) ="
                    lblCC2.Text = "7.7.2 (7.60) ="
                    lblCC1.Visible = True
                    lblCC2.Visible = True
                    lblCodeOut1.Text = mResults.IR_759.ToString("0.00")
                    lblCodeOut2.Text = mResults.IR_760.ToString("0.00")

                    Call DisplayPassFail(lblPassFail1, mResults.IR_759)
                    Call DisplayPassFail(lblPassFail2, mResults.IR_760)

                Else
                    ' Compares the magnitude of Moment2 with the product of mN_Sd and mZ_star.
                    ' Example: Moment2 = -50, mN_Sd = 100 and mZ_star = 0.4 give 50 >= 40, so
                    ' 7.61/7.62 are shown; with Moment2 = -30 it is 30 < 40 and 7.63/7.64 are
                    ' shown.
                    If Abs(mResults.Moment2) >= (mN_Sd * mZ_star) Then

                        lblCC1.Text = "7.7.2 (7.61) ="
                        lblCC2.Text = "7.7.2 (7.62) ="
                        lblCC1.Visible = True
                        lblCC2.Visible = True
                        lblCodeOut1.Text = mResults.IR_761.ToString("0.00")
                        lblCodeOut2.Text = mResults.IR_762.ToString("0.00")

                        Call DisplayPassFail(lblPassFail1, mResults.IR_761)
                        Call DisplayPassFail(lblPassFail2, mResults.IR_762)

                    Else

                        lblCC1.Text = "7.7.2 (7.63) ="
                        lblCC2.Text = "7.7.2 (7.64) ="
                        lblCC1.Visible = True
                        lblCC2.Visible = True
                        lblCodeOut1.Text = mResults.IR_763.ToString("0.00")
                        lblCodeOut2.Text = mResults.IR_764.ToString("0.00")

                        Call DisplayPassFail(lblPassFail1, mResults.IR_763)
                        Call DisplayPassFail(lblPassFail2, mResults.IR_764)

                    End If
                End If

            End If

            ' Now show the calculations that apply for both the continuous and simply supported case

            lblCC5.Text = "7.4    (7.18) ="
            ' Rows 5 to 8 are filled in every loaded case. Three ratios come from form fields and
            ' one from mResults, so both sources must already hold the current calculation when
            ' this routine runs.
            lblCC6.Text = "7.4    (7.19) ="
            lblCC7.Text = "7.7.1  (7.58) ="
            lblCC8.Text = "7.8     (7.76) ="
            lblCC5.Visible = True
            lblCC6.Visible = True
            lblCC7.Visible = True
            lblCC8.Visible = True

            lblCodeOut5.Text = mIR_718.ToString("0.00")
            lblCodeOut6.Text = mIR_719.ToString("0.00")
            lblCodeOut7.Text = mIR_758.ToString("0.00")
            lblCodeOut8.Text = mResults.IR_776.ToString("0.00")

            Call DisplayPassFail(lblPassFail5, mIR_718)
            Call DisplayPassFail(lblPassFail6, mIR_719)
            Call DisplayPassFail(lblPassFail7, mIR_758)
            Call DisplayPassFail(lblPassFail8, mResults.IR_776)
        End If


    End Sub

    ''' <summary>
    ''' Same layout as DisplayCodeCheckResults, but loads and ratios come from form fields rather
    ''' than mResults. The branches are chosen by mIsContinuous and by the signs of mMomentM1 and
    ''' mMomentM2, and the warning names each user-defined load separately.
    ''' </summary>
    Private Sub DisplayCodeCheckResults_nu()
        'This routine displays the code check results on the form

        'Display section properties and loading
        Dim Po_kPa As Double
        Dim Pow_kNm As Double
        Dim txtWarning As String = ""

        Po_kPa = m_po * 1000
        Pow_kNm = Po_kPa * mBFcc / 1000

        lblProp1.Text = mS.ID 'Angle name
        lblProp2.Text = mPlateEffWidth.ToString("0")
        lblProp3.Text = mPlateT 'Plate

        lblPo.Text = "p0   (7.8)  =   " & Po_kPa.ToString("0.000") & "    kPa"
        lblPo_w.Text = "w  = p0.S  =   " & Pow_kNm.ToString("0.000") & "   kN/m"

        'Clear previous results
        ClearCodeCheckResults()

        Call DisplayWarning(lblWarning, "clear") 'Clear previous warning
        ' Same any-nonzero test, this time applied to the form's own moment and shear fields.
        If mMomentM1 <> 0 Or mMomentM2 <> 0 Or mVshear <> 0 Or
            mTauXY_Sd <> 0 Or
           mSigmaX_Sd <> 0 Or
            mSigmaY1 <> 0 Or
            mSigmaY2 <> 0 Then
            'Loads defined

            txtWarning = ""
            ' The warning text is built from the three flags. With M2 and V user-defined it reads
            ' " M2.Sd V.Sd", including the leading space. With M1 and V it reads "M1.Sd V.Sd".
            ' With no flags set the warning stays hidden.
            If mIsUserM1 = True Then txtWarning = "M1.Sd"
            If mIsUserM2 = True Then txtWarning = txtWarning & " M2.Sd"
            If mIsUserV = True Then txtWarning = txtWarning & " V.Sd"
            If mIsUserM1 Or mIsUserM2 Or mIsUserV Then Call DisplayWarning(lblWarning, "Defined load(s) are: " & txtWarning)


            ' Display each check and result
            ' First, check if, this was a continuous stiffener. If it was, check if the plate or stiffener is loaded
            ' since it has a big effect on rules to follow.

            If mIsContinuous = True Then
                ' For a continuous stiffener, a negative M1 selects the plate-side set 7.50 to
                ' 7.53. Zero or a positive M1 selects 7.54 to 7.57. For example, M1 = -30 shows
                ' 7.50.
                If mMomentM1 < 0 Then
                    '  First conduct the main checking
                    lblCC1.Text = "7.7.1 (7.50) ="
                    lblCC2.Text = "7.7.1 (7.51) ="
                    lblCC3.Text = "7.7.1 (7.52) ="
                    lblCC4.Text = "7.7.1 (7.53) ="
                    lblCC1.Visible = True
                    lblCC2.Visible = True
                    lblCC3.Visible = True
                    lblCC4.Visible = True

                    lblCodeOut1.Text = mIR_750.ToString("0.00")
                    lblCodeOut2.Text = mIR_751.ToString("0.00")
                    lblCodeOut3.Text = mIR_752.ToString("0.00")
                    lblCodeOut4.Text = mIR_753.ToString("0.00")

                    Call DisplayPassFail(lblPassFail1, mIR_750)
                    Call DisplayPassFail(lblPassFail2, mIR_751)
                    Call DisplayPassFail(lblPassFail3, mIR_752)
                    Call DisplayPassFail(lblPassFail4, mIR_753)

                Else
                    ' Stiffener is loaded instead
                    ' One has to run one, and only one, of the four tests
                    lblCC1.Text = "7.7.1 (7.54) ="
                    lblCC2.Text = "7.7.1 (7.55) ="
                    lblCC3.Text = "7.7.1 (7.56) ="
                    lblCC4.Text = "7.7.1 (7.57) ="
                    lblCC1.Visible = True
                    lblCC2.Visible = True
                    lblCC3.Visible = True
                    lblCC4.Visible = True

                    lblCodeOut1.Text = mIR_754.ToString("0.00")
                    lblCodeOut2.Text = mIR_755.ToString("0.00")
                    lblCodeOut3.Text = mIR_756.ToString("0.00")
                    lblCodeOut4.Text = mIR_757.ToString("0.00")

                    Call DisplayPassFail(lblPassFail1, mIR_754)
                    Call DisplayPassFail(lblPassFail2, mIR_755)
                    Call DisplayPassFail(lblPassFail3, mIR_756)
                    Call DisplayPassFail(lblPassFail4, mIR_757)

                End If
            Else
                ' For a simply supported stiffener, a positive M2 selects 7.59/7.60. M2 = 0 falls
                ' through and compares 0 >= mN_Sd * mZ_star, which holds when that product is zero
                ' or negative (e.g. mN_Sd = 0), so 7.61/7.62 are shown.
                If mMomentM2 > 0 Then
                    ' Plate side is in tension while the stiffener is in compression; thus considered lateral buckling of the stiffener

                    lblCC1.Text = "7.7.2 (7.59) ="
                    lblCC2.Text = "7.7.2 (7.60) ="
                    lblCC1.Visible = True
                    lblCC2.Visible = True
                    lblCodeOut1.Text = mIR_759.ToString("0.00")
                    lblCodeOut2.Text = mIR_760.ToString("0.00")

                    Call DisplayPassFail(lblPassFail1, mIR_759)
                    Call DisplayPassFail(lblPassFail2, mIR_760)

                Else
                    If Abs(mMomentM2) >= (mN_Sd * mZ_star) Then

                        lblCC1.Text = "7.7.2 (7.61) ="
                        lblCC2.Text = "7.7.2 (7.62) ="
                        lblCC1.Visible = True
                        lblCC2.Visible = True
                        lblCodeOut1.Text = mIR_761.ToString("0.00")
                        lblCodeOut2.Text = mIR_762.ToString("0.00")

                        Call DisplayPassFail(lblPassFail1, mIR_761)
                        Call DisplayPassFail(lblPassFail2, mIR_762)

                    Else

                        lblCC1.Text = "7.7.2 (7.63) ="
                        lblCC2.Text = "7.7.2 (7.64) ="
                        lblCC1.Visible = True
                        lblCC2.Visible = True
                        lblCodeOut1.Text = mIR_763.ToString("0.00")
                        lblCodeOut2.Text = mIR_764.ToString("0.00")

                        Call DisplayPassFail(lblPassFail1, mIR_763)
                        Call DisplayPassFail(lblPassFail2, mIR_764)

                    End If
                End If

            End If

            ' Now show the calculations that apply for both the continuous and simply supported case

            lblCC5.Text = "7.4    (7.18) ="
            lblCC6.Text = "7.4    (7.19) ="
            lblCC7.Text = "7.7.1  (7.58) ="
            lblCC8.Text = "7.8    (7.76) ="
            lblCC5.Visible = True
            lblCC6.Visible = True
            lblCC7.Visible = True
            lblCC8.Visible = True

            lblCodeOut5.Text = mIR_718.ToString("0.00")
            lblCodeOut6.Text = mIR_719.ToString("0.00")
            lblCodeOut7.Text = mIR_758.ToString("0.00")
            lblCodeOut8.Text = mIR_776.ToString("0.00")

            Call DisplayPassFail(lblPassFail5, mIR_718)
            Call DisplayPassFail(lblPassFail6, mIR_719)
            Call DisplayPassFail(lblPassFail7, mIR_758)
            Call DisplayPassFail(lblPassFail8, mIR_776)
        End If


    End Sub
    ''' <summary>
    ''' Hides all eight clause labels, blanks their values and hides their pass/fail boxes. The
    ''' display routines only make rows visible, never hide them, so this must run before filling,
    ''' or rows from an earlier branch would remain on screen.
    ''' </summary>
    Private Sub ClearCodeCheckResults()

        'Display labels
        lblCC1.Visible = False
        lblCC2.Visible = False
        lblCC3.Visible = False
        lblCC4.Visible = False
        lblCC5.Visible = False
        lblCC6.Visible = False
        lblCC7.Visible = False
        lblCC8.Visible = False

        'Clear values
        lblCodeOut1.Text = " "
        lblCodeOut2.Text = " "
        lblCodeOut3.Text = " "
        lblCodeOut4.Text = " "
        lblCodeOut5.Text = " "
        lblCodeOut6.Text = " "
        lblCodeOut7.Text = " "
        lblCodeOut8.Text = " "

        ' -99 is the value DisplayPassFail treats as "hide this box".
        Call DisplayPassFail(lblPassFail1, -99)
        Call DisplayPassFail(lblPassFail2, -99)
        Call DisplayPassFail(lblPassFail3, -99)
        Call DisplayPassFail(lblPassFail4, -99)
        Call DisplayPassFail(lblPassFail5, -99)
        Call DisplayPassFail(lblPassFail6, -99)
        Call DisplayPassFail(lblPassFail7, -99)
        Call DisplayPassFail(lblPassFail8, -99)

    End Sub
    ''' <summary>
    ''' The text "clear", in any letter case, hides the label; any other text is shown. Hiding
    ''' leaves the old text in the label, and it is overwritten the next time text is shown.
    ''' </summary>
    Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
        With lbl
            If UCase(txt) = "CLEAR" Then
                lbl.Visible = False
            Else
                lbl.Visible = True
                lbl.Text = txt
            End If
        End With

    End Sub

    ''' <summary>
    ''' Behaves the same way as DisplayError. Both display routines use it on lblWarning, first with
    ''' "clear" and then with the warning text.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
        With lbl
            If UCase(txt) = "CLEAR" Then
                lbl.Visible = False
            Else
                lbl.Visible = True
                lbl.Text = txt
            End If
        End With

    End Sub

    ''' <summary>
    ''' Exactly -99 hides the box. Any other ratio of 1 or less gives a lime box with no text, and a
    ''' ratio above 1 gives a red box marked "X". A negative ratio such as -0.5 therefore shows as a
    ''' pass. Only the background colour and the text are changed.
    ''' </summary>
    Private Sub DisplayPassFail(ByRef lbl As Label, ByRef IR As Double)
        With lbl
            If (IR = -99) Then
                lbl.Visible = False
            Else
                lbl.Visible = True
                If IR <= 1 Then
                    lbl.BackColor = Color.Lime
                    lbl.Text = ""
                Else
                    lbl.BackColor = Color.Red
                    lbl.Text = "X"
                End If
            End If
        End With

    End Sub

#End Region

#Region "Tooltips"
    ''' <summary>
    ''' Each click opens a new modeless window titled mTitle and showing mCalcDetails as they stood
    ''' at the last calculation. Earlier windows stay open with their old text.
    ''' </summary>
    Private Sub cmdViewCalcs_Click(sender As System.Object, e As System.EventArgs) Handles cmdViewCalcs.Click

        With New frmCodeData
            .Show()
            .Text = mTitle
            .txtData.Text = mCalcDetails
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Builds fixed help text that starts with a blank line. It reads no form state, so its content
    ''' is the same on every click.
    ''' </summary>
    Private Sub cmdHelp_Lt_Click(sender As System.Object, e As System.EventArgs) Handles cmdHelp_Lt.Click

        Dim x As String = vbCrLf

        x = x & "Help on the use of Lt ( lt in C201 )." & vbCrLf
        x = x & vbCrLf
        x = x & "(A) Plate side loading." & vbCrLf
        x = x & vbCrLf
        x = x & "(1) For simply supported beams Lt is not considered as the stiffener flange/bulb is always in tension." & vbCrLf
        x = x & vbCrLf
        x = x & "(2) For continuous beams the support moment puts the flange/bulb into compression." & vbCrLf
        x = x & "Lt is the length of the flange/bulb in compression and is either a fraction of the span, or the distance between tripping brackets." & vbCrLf
        x = x & "C201 assumes Lt = 0.4*span (7.68)." & vbCrLf
        x = x & vbCrLf
        x = x & "(3) For load patterns that are not uniform, consideration should be given to the likely length of unbraced flange/bulb in compression." & vbCrLf
        x = x & vbCrLf
        x = x & vbCrLf
        x = x & "(B) Stiffener side loading." & vbCrLf
        x = x & vbCrLf
        x = x & "(1) For loading from the stiffener side (e.g. upward blast) the span moment puts the flange/bulb in compression." & vbCrLf
        x = x & "Lt is the length of the flange/bulb in compression and is either a fraction of the span, or the distance between tripping brackets." & vbCrLf
        x = x & "C201 assumes Lt = 0.8*span (7.69)." & vbCrLf
        x = x & vbCrLf
        x = x & "(2) For simply supported beams or for load patterns that are not uniform consideration should be given to the likely length of unbraced flange/bulb in compression." & vbCrLf
        x = x & vbCrLf


        With New frmCodeData
            .Show()
            .Text = "Unbraced compression length"
            .txtData.Text = x
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Both print menu items delegate to PrintOutput; this one passes False, and the preview item
    ''' passes True.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As System.Object, e As System.EventArgs) Handles mnuPrint.Click

        Call PrintOutput(False)

    End Sub

    Private Sub mnuPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles mnuPrintPreview.Click
        Call PrintOutput(True)
    End Sub

    ''' <summary>
    ''' InputError starts as False, so the properties window opens only when it is still False after
    ''' CheckSectionInput. The window receives mS as its section.
    ''' </summary>
    Private Sub cmdViewSectionProps_Click(sender As Object, e As EventArgs) Handles cmdViewSectionProps.Click

        Dim InputError As Boolean

        Call CheckSectionInput(InputError)

        If Not InputError Then
            With New frmSectionProperties
                .SectionObject = mS
                .Show()
            End With
        End If
    End Sub

    Private Sub mnuHelpContents_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpContents.Click
        ' Opens the application help file named by mAppHelpFileName at its table of contents.
        Call Help.ShowHelp(Me, mAppHelpFileName, HelpNavigator.TableOfContents)
    End Sub

    ''' <summary>
    ''' Any family whose name contains "Bulb" fills the list from the bulb-flat data directly. Every
    ''' other family first resolves a data file for the chosen text, using dlgOpen, and reads it, so
    ''' the file must be read before the list is loaded from it.
    ''' </summary>
    Private Sub cboSections_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSections.SelectedIndexChanged

        Dim strFile As String

        If InStr(cboSections.Text, "Bulb") > 0 Then
            modBulbFlatPropertiesData.LoadSectionsListbox(lstSections)
        Else
            strFile = modAngleStiffenerPropertiesData.SectionsListBoxSelected(cboSections.Text, dlgOpen)
            Call modAngleStiffenerPropertiesData.Read_Input_File(strFile, dlgOpen, False)

            Call modAngleStiffenerPropertiesData.LoadSectionsListbox(lstSections)
        End If

        ' Selects the first entry of the refreshed list, which needs the list to hold at least one
        ' section.
        lstSections.SelectedIndex = 0

    End Sub
#End Region

#Region "Menu"
    Private Sub mnuHelpPDF_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpPDF.Click
        ' The PDF is looked up in the folder the executable runs from.
        Call ShowAnyFile(My.Application.Info.DirectoryPath & "\StiffenedPlateC201.pdf")
    End Sub
#End Region

#Region "Event code"

    Private Sub chkUse_po_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkUse_po.CheckedChanged

        ' The check state is not read here; recalculating makes it take effect.
        Call RecalculateAll()

    End Sub

    Private Sub cmdHelp_po_Click(sender As System.Object, e As System.EventArgs) Handles cmdHelp_po.Click

        Dim x As String = vbCrLf

        ' mchrSigma supplies the sigma character, so the text reads as the stress symbol followed
        ' by y.Sd.
        x = x & "When the plate is in compression from " & mchrSigma & "y.Sd an equivalent lateral pressure, p0, is generated which C201 adds to p.Sd in equation (7.8)." & vbCrLf
        x = x & vbCrLf
        x = x & "This pressure produces an additional UDL of p0.S where S=stiffener centres" & vbCrLf
        x = x & vbCrLf
        x = x & "When p0 is not zero the calculated values of M1.Sd, M2.Sd and V.Sd should include the loading from p0*S ." & vbCrLf
        x = x & "Note that if p0 is greater than p.Sd then the stiffener should be checked for both +ve and -ve values of p0 (see 7.2 (7.8))."
        x = x & vbCrLf

        With New frmCodeData
            .Show()
            .Text = "Application of p0"
            .txtData.Text = x
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Empties the three user-load boxes and then recalculates, so the results no longer use the
    ''' values that were typed there.
    ''' </summary>
    Private Sub cmdClearDefinedLoads_Click(sender As System.Object, e As System.EventArgs) Handles cmdClearDefinedLoads.Click

        txtM1.Text = ""
        txtM2.Text = ""
        txtVshear.Text = ""
        Call RecalculateAll()

    End Sub

    ''' <summary>
    ''' Opens a separate beam analysis window with IsCalledFromExe set and with its units frame and
    ''' both use-value buttons hidden. Units is set to "SI" only after the window has been shown.
    ''' </summary>
    Private Sub cmdBeamAnalysis_Click(sender As Object, e As EventArgs) Handles cmdBeamAnalysis.Click

        With New frmSpanAnalysis
            .IsCalledFromExe = True
            .fraUnits.Visible = False
            .cmdUseMomentValue.Visible = False
            .cmdUseShearValue.Visible = False
            .Show()

            .Units = "SI"

        End With

    End Sub

    Private Sub cmdHelpBeamAnalysis_Click(sender As Object, e As EventArgs) Handles cmdHelpBeamAnalysis.Click

        Dim x As String = vbCrLf

        ' Fixed guidance text about which stiffener properties to type into the beam analysis
        ' form.
        x = x & "When using the Beam analysis form enter the stiffener Ibending (Ie = Iyy) and effective area (Ae)" & vbCrLf
        x = x & "in the 'User defined' tab under beam properties." & vbCrLf
        x = x & vbCrLf

        With New frmCodeData
            .Show()
            .Text = "User defined stiffener properties"
            .txtData.Text = x
            .BringToFront()
        End With
    End Sub


    Private Sub cmdHelp_Se_Click(sender As Object, e As EventArgs) Handles cmdHelp_Se.Click

        Dim x As String = vbCrLf

        ' Fixed guidance text; the limitation it describes applies because the user width replaces
        ' the plate width over the full length.
        x = x & "Use this option to set the plate effective width directly." & vbCrLf
        x = x & vbCrLf
        x = x & "This could be used, for example, if there are deck penetrations that remove plate that would normally be part of the effective width." & vbCrLf
        x = x & vbCrLf
        x = x & "Note that this reduced width is used for the entire member length so it might be necessary to perform two analyses, "
        x = x & "checking locally at the reduced section and then elsewhere using the DNV value of Se."

        With New frmCodeData
            .Show()
            .Text = "User defined effective plate width"
            .txtData.Text = x
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' mIsUserSetSe mirrors the check box, and the width box can be edited only while the box is
    ''' checked. Recalculation runs in both directions, so unchecking takes effect at once.
    ''' </summary>
    Private Sub chkUserBe_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserBe.CheckedChanged
        If chkUserBe.Checked = True Then
            mIsUserSetSe = True
            txtUserSe.Enabled = True
        Else
            mIsUserSetSe = False
            txtUserSe.Enabled = False

        End If
        Call RecalculateAll()

    End Sub

    Private Sub optSS_CheckedChanged(sender As Object, e As EventArgs) Handles optSS.CheckedChanged
        ' Skips work while the form is being set up, when option states are assigned
        ' programmatically.
        If mIsInitialising = True Then Exit Sub

        ' CheckedChanged fires for both buttons of the pair when the selection moves, and this
        ' test lets only the newly checked button act. mIsSimple and mIsContinuous are always set
        ' as opposites.
        If sender.Checked Then
            mIsSimple = True
            mIsContinuous = False
            Call RecalculateAll()
            ' The M1 input is disabled for simple support only after recalculating, so this
            ' recalculation sees the same M1 box state as before the switch.
            Me.lblM1Sd.Enabled = False
            Me.txtM1.Enabled = False
        End If

    End Sub

    Private Sub optCont_CheckedChanged(sender As Object, e As EventArgs) Handles optCont.CheckedChanged
        If mIsInitialising = True Then Exit Sub

        ' Mirrors optSS: sets the continuous flags, recalculates, then re-enables the M1 input.
        If sender.Checked Then
            mIsSimple = False
            mIsContinuous = True
            Call RecalculateAll()
            Me.lblM1Sd.Enabled = True
            Me.txtM1.Enabled = True
        End If

    End Sub

    Private Sub mnuHelpAbout_Click(sender As Object, e As EventArgs) Handles mnuHelpAbout.Click
        ' Passes the application name, version, version date, message and registered user to the
        ' shared About form.
        Call DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mHelpAboutMessage, mRegisteredUser)
    End Sub


    ''' <summary>
    ''' Each numeric box uses the same four handlers: KeyPress, GotFocus and LostFocus defer to
    ''' shared helpers, and TextChanged stores the value and recalculates.
    ''' </summary>
    Private Sub txtPlateThickness_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPlateThickness.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtPlateThickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlateThickness.GotFocus
        Call Got_focus_txt(txtPlateThickness)
    End Sub

    Private Sub txtPlateThickness_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlateThickness.LostFocus
        Call Lost_focus_txt(txtPlateThickness)
    End Sub

    Private Sub txtPlateThickness_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlateThickness.TextChanged
        ' Val reads only the leading number, so "12.5" gives 12.5, "12mm" gives 12, and an empty
        ' or non-numeric box gives 0. Since TextChanged fires on every edit, a partly typed value
        ' is also recalculated.
        mPlateT = Val(txtPlateThickness.Text)
        Call RecalculateAll()
    End Sub

    Private Sub txtBFcentres_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtBFcentres.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtBFcentres_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBFcentres.GotFocus
        Call Got_focus_txt(txtBFcentres)
    End Sub

    Private Sub txtBFcentres_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBFcentres.LostFocus
        Call Lost_focus_txt(txtBFcentres)
    End Sub

    Private Sub txtBFcentres_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBFcentres.TextChanged
        'NB. This is the girder centres spacing for Fcc (Cl. 7.4.3 )
        mBFcc = Val(txtBFcentres.Text)
        ' mBFcc also scales p0 into the line load w shown by the display routines.
        Call RecalculateAll()
    End Sub

    Private Sub txtPlateFy_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPlateFy.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtPlateFy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlateFy.GotFocus
        Call Got_focus_txt(txtPlateFy)
    End Sub

    Private Sub txtPlateFy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlateFy.LostFocus
        Call Lost_focus_txt(txtPlateFy)
    End Sub

    Private Sub txtPlateFy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlateFy.TextChanged
        ' The plate yield value is kept separate from the stiffener yield in mFy_BF.
        mFy_plate = Val(txtPlateFy.Text)
        Call RecalculateAll()
    End Sub


    Private Sub txtBF_Fy_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBF_Fy.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtBF_Fy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBF_Fy.GotFocus
        Call Got_focus_txt(txtBF_Fy)
    End Sub

    Private Sub txtBF_Fy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBF_Fy.LostFocus
        Call Lost_focus_txt(txtBF_Fy)
    End Sub

    Private Sub txtBF_Fy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBF_Fy.TextChanged
        ' The stiffener yield value, parsed the same way with Val, so a cleared box gives 0.
        mFy_BF = Val(txtBF_Fy.Text)
        Call RecalculateAll()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        ' All exit handling is done by the shared EndProgram routine.
        Call EndProgram()
    End Sub

    Private Sub txt_Lt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_Lt.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txt_Lt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Lt.GotFocus
        Call Got_focus_txt(txt_Lt)
    End Sub

    Private Sub txt_Lt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Lt.LostFocus
        Call Lost_focus_txt(txt_Lt)
    End Sub

    Private Sub txt_Lt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Lt.TextChanged
        ' The Lt value is stored as typed; the guidance on choosing it is shown by
        ' cmdHelp_Lt_Click.
        mLt = Val(txt_Lt.Text)
        Call RecalculateAll()
    End Sub

#End Region

End Class
