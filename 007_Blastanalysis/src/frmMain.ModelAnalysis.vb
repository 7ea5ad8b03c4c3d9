' Turns a beam's section data, support arrangement and mass into the resistances, stiffnesses and
' static deflection of a single-degree-of-freedom model, then runs the rest of the blast analysis
' and writes each stage to the detailed calculation log. GetSectionCapacity fills mIx, mSx and the
' moment capacities mMpx_el and mMpx_pl. GetDynamicData reads those with mSpan, mEyoung and
' mLoading. CalculateStaticData gets its stiffness from StaticLoadStiffness. RunModelAnalysis
' calls these in that order and checks the static load against the elastic resistance before
' starting the response, reaction, ductility and plotting steps. All state passes through
' form-level fields, so the call order matters.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Drawing.Printing


Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used both as the combo box text and as the key passed to PlotResponse, so the displayed
    ''' selection and the plotted quantity stay the same.
    ''' </summary>
    Private Const CBO_ST_DISP As String = "Displace."

    ''' <summary>
    ''' Selector 0 and selector 1 both fill the section fields from the section object mS. Any other
    ''' value leaves every field unchanged. A cover plate is modelled by recomputing Ix and Sx with
    ''' the same flange dimensions at top and bottom plus the plate width and thickness.
    ''' </summary>
    Private Sub GetSectionCapacity(ByRef SectionInputMethod As Short)

        Select Case SectionInputMethod

            '  Read design data from 'section properties'

            Case 0

                ' Get area & section modulii

                If HaveCoverPlate Then
                    mIx = mS.GetIxIbeamCoverPlate(mDepth, mBreadth, mTf, mtw, mBreadth, mTf, mPlateWeff, mPlateT)
                    mSx = mS.GetSxIbeamCoverPlate(mDepth, mBreadth, mTf, mtw, mBreadth, mTf, mPlateWeff, mPlateT)

                    ' The section area plus one plate's area. For example, a 200 x 10 plate adds
                    ' 2000.
                    mArea = mS.Area + mPlateWeff * mPlateT

                    ' mS is overwritten with the plated values, so later reads of mS.Ixx or mS.Sxx
                    ' see the plated section, not the bare one.
                    mS.Ixx = mIx
                    mS.Sxx = mSx
                Else
                    mArea = mAreaBasic
                    mIx = mIxBasic
                End If

                ' cross section moduli

                mZx = mS.Zxx
                mZy = mS.Zyy

                ' Radii of gyration

                mRx = mS.rxx
                mRy = mS.ryy


                ' Elastic and plastic moment capacities

                mMpx_el = mFy * mSx / 1000000.0#
                ' If Fy is in N/mm² and Sx in mm³, the product is in N·mm, and dividing by 10^6
                ' gives kN·m. For example, 275 x 1e6 / 1e6 = 275.
                mMpx_pl = mFyStrain * mSx / 1000000.0#

                '*************************************************
                ' Read data from 'section properties (British Standard Database)'

            Case 1    '  BS5950  code

                ' Get area & section modulii

                If HaveCoverPlate Then

                    mIx = mS.GetIxIbeamCoverPlate(mDepth, mBreadth, mTf, mtw, mBreadth, mTf, mPlateWeff, mPlateT)
                    mSx = mS.GetSxIbeamCoverPlate(mDepth, mBreadth, mTf, mtw, mBreadth, mTf, mPlateWeff, mPlateT)

                    mArea = mS.Area + mPlateWeff * mPlateT
                    ' The bare area is kept separately so the radius of gyration below uses the
                    ' unplated section.
                    mAreaBasic = mS.Area

                    ' Only Sxx is written back in this branch, so mS.Ixx still holds the bare
                    ' value read into mIxBasic below.
                    mS.Sxx = mSx
                Else

                    mIx = mS.Ixx
                    mSx = mS.Sxx
                    mArea = mS.Area
                    mAreaBasic = mS.Area

                End If

                mIxBasic = mS.Ixx
                mIy = mS.Iyy
                mSy = mS.Syy

                ' c/s modulii
                mZx = mS.Zxx
                mZy = mS.Zyy

                ' Radii of gyration
                mRx = Math.Sqrt(mIxBasic / mAreaBasic)
                mRy = mS.ryy

                ' Torsion properties
                mJtorsion = mS.Jtorsion
                mIw = mS.Iwarping

                ' Elastic and plastic moment capacities
                mMpx_el = mFy * mSx / 1000000.0#
                mMpx_pl = mFyStrain * mSx / 1000000.0#

        End Select

    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, so only one message is shown. Val returns
    ''' 0 for blank or non-numeric text, so an empty box fails the positive-value checks.
    ''' </summary>
    Private Sub CheckUserSectionData(ByRef DataError As Boolean)

        DataError = False
        DisplayError(lblErrorStructure, "clear")

        If Val(txtSection_1.Text) <= 0 Then
            DisplayError(lblErrorStructure, "Depth <= 0")
            DataError = True
            Exit Sub
        ElseIf Val(txtSection_2.Text) <= 0 Then
            DisplayError(lblErrorStructure, "Breadth <= 0")
            DataError = True
            Exit Sub
        ElseIf Val(txtSection_3.Text) <= 0 Then
            DisplayError(lblErrorStructure, "Tf <= 0")
            DataError = True
            Exit Sub
        ElseIf Val(txtSection_4.Text) <= 0 Then
            DisplayError(lblErrorStructure, "tw  <= 0")
            DataError = True
            Exit Sub
        ElseIf Val(txtSection_3.Text) > (Val(txtSection_1.Text) / 2) Then
            DisplayError(lblErrorStructure, "Tf > D/2")
            DataError = True
            Exit Sub
        ElseIf Val(txtSection_4.Text) > Val(txtSection_2.Text) Then
            DisplayError(lblErrorStructure, "tw > breadth")
            DataError = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Span, mass, Fy and E must be strictly positive. A damping ratio of exactly zero is accepted.
    ''' </summary>
    Private Sub CheckStructureData(ByRef DataError As Boolean)

        ' Clear data error message
        DataError = False
        DisplayError(lblErrorStructure, "clear")

        If mSpan <= 0 Then
            DisplayError(lblErrorStructure, "Span <= 0")
            DataError = True
            Exit Sub
        ElseIf mMassTotal <= 0 Then
            DisplayError(lblErrorStructure, "Mass <= 0")
            DataError = True
            Exit Sub
        ElseIf mFy <= 0 Then
            DisplayError(lblErrorStructure, "Fy <= 0")
            DataError = True
            Exit Sub
        ElseIf mEyoung <= 0 Then
            DisplayError(lblErrorStructure, "E young <= 0")
            DataError = True
            Exit Sub
        ElseIf mDampingRatio < 0 Then
            DisplayError(lblErrorStructure, "Damping < 0")
            DataError = True
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Builds the peak resistance Rm and spring stiffness K for the chosen support and loading
    ''' case. Each resistance is a multiple of Mp/L, and each stiffness is a coefficient times
    ''' E·I/L³.
    ''' </summary>
    Private Sub GetDynamicData()

        ' Calculate dynamic data '

        Dim E_MN_m2 As Double
        Dim I_m4 As Double
        Dim S_m As Double
        Dim mMpx_el_N_m, mMpx_pl_N_m As Double

        ' Multiplying by 1000 turns the kN·m capacities into N·m. Together with the span in
        ' metres, this gives resistances in N.
        mMpx_el_N_m = 1000.0# * mMpx_el
        mMpx_pl_N_m = 1000.0# * mMpx_pl

        S_m = mSpan / 1000.0#

        E_MN_m2 = mEyoung * 1000000.0#


        ' Converts mm^4 to m^4. For example, 1e8 mm^4 becomes 1e-4 m^4.
        I_m4 = mIx * 10 ^ (-12)
        ''''''' calculate response capacities &  stiffness  '''''''''
        'set dynamic terms for Rmax and K from loading pattern

        Select Case mLoading

            ' 2 pinned ends;
            ' L = elastic; E     = elastic-plastic; P = plastic

            ' LOAD 0      - UDL
            ' LOAD 1      - point at midspan
            ' LOAD 2      - twin points equispaced


            Case 0

                ' Worked example: Mp_el of 100 kN·m gives 100000 N·m. Over a 5 m span that is 8 x
                ' 100000 / 5 = 160000 N.
                mRtotElastic = (8.0# * mMpx_el_N_m) / S_m
                mRtotElastoplastic = (8.0# * (mMpx_pl_N_m)) / S_m
                mRtotPlastic = (8.0# * (mMpx_pl_N_m)) / S_m

                ' With E = 210000 scaled to 2.1e11 and I = 1e-4 m^4 over 5 m, K = 384 x 2.1e7 /
                ' 625 = 1.29e7 N/m.
                mKElastic = (384.0# * E_MN_m2 * I_m4) / (5.0# * S_m ^ 3)
                mKElastoPlastic = mKElastic

            Case 1

                mRtotElastic = 4.0# * mMpx_el_N_m / S_m
                mRtotElastoplastic = 4.0# * (mMpx_pl_N_m) / S_m
                mRtotPlastic = 4.0# * (mMpx_pl_N_m) / S_m

                mKElastic = (48.0# * E_MN_m2 * I_m4) / S_m ^ 3
                mKElastoPlastic = mKElastic

            Case 2

                mRtotElastic = 6.0# * mMpx_el_N_m / S_m
                mRtotElastoplastic = 6.0# * (mMpx_pl_N_m) / S_m
                mRtotPlastic = 6.0# * (mMpx_pl_N_m) / S_m

                mKElastic = (56.4 * E_MN_m2 * I_m4) / S_m ^ 3
                mKElastoPlastic = mKElastic

            Case 3 ' cantilever propped
                '8mp/S + 4mp/S = 12/S(mp) at 0.586L from fixed end
                mRtotElastic = 8.0# * mMpx_el_N_m / S_m
                ' Reduces to 12·Mp/L. The elastoplastic and plastic resistances are equal here,
                ' while the stiffness drops from 185 to 160.
                mRtotElastoplastic = (4.0# / S_m) * (mMpx_pl_N_m + 2 * mMpx_pl_N_m)
                mRtotPlastic = (4.0# / S_m) * (mMpx_pl_N_m + 2 * mMpx_pl_N_m)

                mKElastic = (185.0# * E_MN_m2 * I_m4) / S_m ^ 3
                mKElastoPlastic = (160.0# * E_MN_m2 * I_m4) / S_m ^ 3


            Case 4 ' cantilever fixed
                'Mp at the fixed and free end
                mRtotElastic = 16.0# * mMpx_el_N_m / (3.0# * S_m)
                ' Reduces to 6·Mp/L, compared with 16·Mp_el/(3L) for the elastic stage.
                mRtotElastoplastic = (2.0# / S_m) * (mMpx_pl_N_m + 2 * mMpx_pl_N_m)
                mRtotPlastic = (2.0# / S_m) * (mMpx_pl_N_m + 2 * mMpx_pl_N_m)


                mKElastic = (107.0# * E_MN_m2 * I_m4) / S_m ^ 3
                mKElastoPlastic = (106.0# * E_MN_m2 * I_m4) / S_m ^ 3

            Case 5    'cantilever with mass at free end
                'Mp at the fixed and free end
                mRtotElastic = 6.0# * mMpx_el_N_m / S_m

                ' Reduces to 8·Mp/L.
                mRtotElastoplastic = (2.0# / S_m) * (mMpx_pl_N_m + 3 * mMpx_pl_N_m)
                mRtotPlastic = (2.0# / S_m) * (mMpx_pl_N_m + 3 * mMpx_pl_N_m)


                mKElastic = (132.0# * E_MN_m2 * I_m4) / S_m ^ 3
                mKElastoPlastic = (122.0# * E_MN_m2 * I_m4) / S_m ^ 3

            Case 6    ' fixed-fixed

                ' 8mp + 8mp/S ... mid span and at ends
                mRtotElastic = (12.0# * mMpx_el_N_m) / S_m
                ' 16·Mp/L counts hinges at both ends and at midspan. The elastic value of
                ' 12·Mp_el/L is governed by the end moments.
                mRtotElastoplastic = (16.0# * mMpx_pl_N_m) / S_m
                mRtotPlastic = (16.0# * mMpx_pl_N_m) / S_m

                mKElastic = (384.0# * E_MN_m2 * I_m4) / (S_m ^ 3.0#)
                mKElastoPlastic = (307.0# * E_MN_m2 * I_m4) / (S_m ^ 3.0#)

            ' multi-span cases

            Case 7 ' 2-equal span(mp), same i view, 3 hinge, central side hinge;
                '4(mp/S + mp/S)... central side & 2 in spans.
                mRtotElastic = (4.0# / S_m) * (mMpx_el_N_m + mMpx_el_N_m)
                ' Reduces to 8·Mp/L for each stage.
                mRtotElastoplastic = (4.0# / S_m) * (mMpx_pl_N_m + mMpx_pl_N_m)
                mRtotPlastic = (4.0# / S_m) * (mMpx_pl_N_m + mMpx_pl_N_m)

                mKElastic = (192.0# * E_MN_m2 * I_m4) / S_m ^ 3
                mKElastoPlastic = mKElastic

            Case 8 ' 2-equal span(mp), same i view, 3 hinge, cetral prop, central hinge;
                '   1.5*(mp/S + 2*mp/S + 2*mp/S)... central prop & mid span
                mRtotElastic = (9.0# * mMpx_el_N_m) / S_m
                ' Reduces to 12·Mp/L, the same as the plastic value on the next line.
                mRtotElastoplastic = 6.0# * (mMpx_pl_N_m + mMpx_pl_N_m) / S_m
                mRtotPlastic = (12.0# * mMpx_pl_N_m) / S_m

                mKElastic = (260.0# * E_MN_m2 * I_m4) / S_m ^ 3
                mKElastoPlastic = (159.0# * E_MN_m2 * I_m4) / S_m ^ 3


            ' Case order inside Select Case does not matter, so 10 can appear before 9.
            Case 10 ' lumped forces at 1/3 points
                mRtotElastic = (2.0# * mMpx_el_N_m) / S_m
                mRtotElastoplastic = (2.0# * mMpx_pl_N_m) / S_m
                mRtotPlastic = (2.0# * mMpx_pl_N_m) / S_m
                mKElastic = (8.0# * E_MN_m2 * I_m4) / (S_m ^ 3.0#)
                mKElastoPlastic = (8.0# * E_MN_m2 * I_m4) / (S_m ^ 3.0#)

            Case 9 ' lumped force at mid span
                mRtotElastic = (1.0# * mMpx_el_N_m) / S_m
                mRtotElastoplastic = (1.0# * mMpx_pl_N_m) / S_m
                mRtotPlastic = (1.0# * mMpx_pl_N_m) / S_m
                mKElastic = (3.0# * E_MN_m2 * I_m4) / (S_m ^ 3.0#)
                mKElastoPlastic = (3.0# * E_MN_m2 * I_m4) / (S_m ^ 3.0#)

            ' The message is the only action taken. All R and K fields keep whatever values they
            ' held before.
            Case Else
                MsgBox("in GetDynamicData, Loading pattern not selected", MsgBoxStyle.Critical, "ERROR")

        End Select

        AddCalcDetails("Biggs, 5.2 Idealised systems. Transformation factors")
        AddCalcDetails("Tables 5.1, 5.2, 5.3 and Norsok N004 r2 2004 Table A6-2")

        ' These load and mass factor fields are logged as they stand; this method does not assign
        ' them.
        AddCalcDetails("KL elastic = " & Format(mKlElastic, "0.00"))
        AddCalcDetails("KL elastoplastic = " & Format(mKlElastoPlastic, "0.00"))
        AddCalcDetails("KL plastic = " & Format(mKlPlastic, "0.00"))
        AddCalcDetails("KM elastic = " & Format(mKmElastic, "0.00"))
        AddCalcDetails("KM elastoplastic = " & Format(mKmElastoPlastic, "0.00"))
        AddCalcDetails("KM plastic = " & Format(mKmPlastic, "0.00"))

        AddCalcDetails("Rm elastic = " & Format(mRtotElastic, "0.00"))
        AddCalcDetails("Rm elastoplastic = " & Format(mRtotElastoplastic, "0.00"))
        AddCalcDetails("Rm plastic = " & Format(mRtotPlastic, "0.00"))

        AddCalcDetails("K elastic = " & Format(mKElastic, "0.00"))
        AddCalcDetails("Ke elastoplastic = " & Format(mKElastoPlastic, "0.00"))

    End Sub

    ''' <summary>
    ''' The outer choice is the mass distribution and the inner choice is the support group of
    ''' mLoading. Each coefficient matches the elastic K that GetDynamicData uses for the loading
    ''' case in that group with the same load shape. Unmatched combinations, such as mass pattern 1
    ''' with loading 9 or 10, show a message and return the Double default of 0.
    ''' </summary>
    Private Function StaticLoadStiffness(ByVal MassLoadPattern As Short) As Double
        ' get static load stiffness

        Dim E_MN_m2 As Double
        Dim I_m4 As Single
        Dim S_m As Single

        S_m = mSpan / 1000.0#

        E_MN_m2 = mEyoung * 1000000.0#

        I_m4 = mIx * 10 ^ (-12)

        Select Case MassLoadPattern

            Case 0 ' mass UDL

                Select Case mLoading

                    Case 0, 1, 2
                        ' Same expression as the UDL elastic K of loading case 0.
                        StaticLoadStiffness = (384.0# * E_MN_m2 * I_m4) / (5.0# * S_m ^ 3)

                    Case 3, 4, 5

                        StaticLoadStiffness = (185.0# * E_MN_m2 * I_m4) / S_m ^ 3

                    Case 6, 7, 8
                        StaticLoadStiffness = (384.0# * E_MN_m2 * I_m4) / (S_m ^ 3.0#)

                    Case 9, 10
                        StaticLoadStiffness = (8.0# * E_MN_m2 * I_m4) / S_m ^ 3

                    Case Else
                        MsgBox("Static load stiffness not selected, case 0", MsgBoxStyle.Critical, "ERROR")


                End Select

            Case 1 ' concentrated load at midspan

                Select Case mLoading

                    Case 0, 1, 2
                        StaticLoadStiffness = (48.0# * E_MN_m2 * I_m4) / S_m ^ 3

                    Case 3, 4, 5
                        StaticLoadStiffness = (107.0# * E_MN_m2 * I_m4) / S_m ^ 3

                    Case 6, 7, 8
                        StaticLoadStiffness = (192.0# * E_MN_m2 * I_m4) / S_m ^ 3

                    Case Else
                        MsgBox("Static load stiffness not selected, case 1", MsgBoxStyle.Critical, "ERROR")

                End Select


            Case 2 ' 2 equal concentrated loads at 1/3 points
                Select Case mLoading

                    Case 0, 1, 2
                        StaticLoadStiffness = 56.4 * E_MN_m2 * I_m4 / S_m ^ 3

                    Case 3, 4, 5
                        StaticLoadStiffness = 132.0# * E_MN_m2 * I_m4 / S_m ^ 3

                    Case 6, 7, 8
                        StaticLoadStiffness = 260.0# * E_MN_m2 * I_m4 / S_m ^ 3

                    Case Else
                        MsgBox("Static load stiffness not selected, case 2", MsgBoxStyle.Critical, "ERROR")


                End Select

            Case 3 ' mass lumped at cantilever end
                ' Same expression as the elastic K of loading case 9, whatever the support group.
                StaticLoadStiffness = (3.0# * E_MN_m2 * I_m4) / S_m ^ 3

            Case Else
                MsgBox("Static load stiffness not selected, case fall through", MsgBoxStyle.Critical, "ERROR")

        End Select

    End Function

    ''' <summary>
    ''' Produces the gravity load mWstatic and the displacement mStaticDisplacement that
    ''' RunModelAnalysis and later steps read.
    ''' </summary>
    Private Sub CalculateStaticData()

        ' Calculate static displacement, stiffness and loading '

        Dim mKstatic As Double
        Dim sMass As String

        ' Starting at zero makes the log report zero stiffness when the mass is not applied as
        ' gravity.
        mKstatic = 0.0#

        ' mass acts as an applied static gravity load
        If mMassAsGravityLoad Then

            ' assume elastic-plastic stiffness is applicable
            mWstatic = mMassTotal * 9.81
            mKstatic = StaticLoadStiffness(mMassPattern)

            ' calculated deflection under static load
            mStaticDisplacement = mWstatic / mKstatic
        Else
            ' mass is excluded from the analysis
            mWstatic = 0.0#
            mStaticDisplacement = 0.0#
        End If

        AddCalcDetails("Static data")
        AddCalcDetails("Mass acts as gravity load = " & CStr(mMassAsGravityLoad))

        Select Case mMassPattern
            Case 0
                sMass = "Mass is UDL"
            Case 1
                sMass = "Mass is lumped at midspan"
            Case 2
                sMass = "Mass is lumped at 1/3 points"
            Case 3
                sMass = "Mass is lumped at cantilever end"
        End Select

        AddCalcDetails("Mass distribution = " & sMass)
        ' Logged in kN and mm, while the stored values stay in N and m.
        AddCalcDetails("Static load (kN) = " & Format(mWstatic / 1000, "0.00"))
        AddCalcDetails("Static stiffness (N/m) = " & Format(mKstatic, "00.000e+00"))
        AddCalcDetails("Static displacement (mm) = " & Format(mStaticDisplacement * 1000.0#, "0.00"))
        AddCalcDetails(vbCrLf)

    End Sub

    ''' <summary>
    ''' Entry point for a full analysis. The dynamic and static data must both be built before the
    ''' static load can be compared with the elastic resistance and before the response and reaction
    ''' steps run.
    ''' </summary>
    Private Sub RunModelAnalysis()

        ' Run the model analysis
        mnuPrintSDOF.Enabled = True
        mnuPrintSDOFtable.Enabled = True

        ' update section label in main screen
        fraBS5950.Text = " Section : " & mSectionID

        ' calculate dynamic results for each load case
        GetDynamicData()

        ' calculate static results for the deflection
        CalculateStaticData()

        ' check that static load is not greater than the member resistance
        If mWstatic >= mRtotElastic Then
            DisplayError(lblErrorStructure, "Static load exceeds member moment capacity.")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        'calculate associated displacement and response codes (elastic, elastoplastic, plastic)
        RunSDOFresponse()

        'calculate ductility, structural damping & displacement)
        GetDuctilityResults()

        ' calculate dynamic reactions (total, primary, secondary)
        CalculateDynamicReactions()

        ' run ductility check
        RunDuctilityCheck()

        ' calculate total reactions
        CalculateTotalReactions()

        ' run design check
        DesignCheck()

        ' run the stiffness analysis
        RunStiffnessAnalyses()

        ' Get Bending Moment & Shear diagram arrays
        GetBMDarrays()
        lblBMDOut_0.Text = ""
        lblBMDOut_1.Text = ""
        lblBMDOut_2.Text = ""

        ' Plot BMD diagram
        If mResponseType = RESP_ELASTIC Then

            fraBMD.Enabled = True
            PlotBMD()

        ElseIf mResponseType = RESP_ELASTOPLASTIC Then

            ' For elastoplastic responses with loadings 0, 1, 2, 9 or 10, no case matches, so the
            ' BMD frame and picture are left unchanged.
            Select Case mLoading

                Case 3, 4, 5, 6, 7, 8

                    DrawBMDPlasticResponseText("  End hinge(s) have formed.", "  Bending moments not calculated.")
                    fraBMD.Enabled = False

            End Select

        ElseIf mResponseType = RESP_PLASTIC Then

            DrawBMDPlasticResponseText("  Plastic hinge(s) have formed.", "  Bending moments not calculated.")
            fraBMD.Enabled = False

        ElseIf mResponseType = RESP_RB_PLASTIC Then

            DrawBMDPlasticResponseText("  Both primary and secondary", "  responses are PLASTIC.", "  Bending moments are therefore irrelevant.")
            fraBMD.Enabled = False

        Else

            fraBMD.Enabled = True
            PlotBMD()

        End If

        ' display response array + force labels
        DisplayResponseArray()
        ' The X and Y labels are cleared before plotting so values from an earlier run are not
        ' left showing.
        lblX_0.Text = "" : lblY_0.Text = ""
        lblX_1.Text = "" : lblY_1.Text = ""
        PlotResponseForces()

        ' display the displacement
        cboPlot.Text = CBO_ST_DISP

        PlotResponse(CBO_ST_DISP)

        ' output results details to the detailed calcs
        DisplayResults()

        ' return cursor icon to arrow
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' enable the results tabs
        SSTabMain.TabPages(2).Enabled = True
        ' Tabs 2 to 4 are enabled only when the run reaches this point, after the static-load
        ' check has passed.
        SSTabMain.TabPages(3).Enabled = True
        SSTabMain.TabPages(4).Enabled = True

    End Sub

    ''' <summary>
    ''' Replaces the BMD picture with a white bitmap carrying two or three lines of text. The old
    ''' image is disposed first so its memory is released.
    ''' </summary>
    Private Sub DrawBMDPlasticResponseText(ByVal txt1 As String, ByVal txt2 As String, Optional ByVal txt3 As String = "")

        Dim TextHeight As Single, bm As Bitmap
        Dim b As SolidBrush, f As Font, g As Graphics

        Dim y, x As Single

        With picBMD

            Dim oldImage As Image = .Image
            .Image = Nothing
            If oldImage IsNot Nothing Then oldImage.Dispose()
            bm = New Bitmap(.Width, .Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
            g = Graphics.FromImage(bm)

            g.Clear(Color.White)
            f = New Font("Arial", 8, FontStyle.Regular)
            b = New SolidBrush(Color.Blue)

            'get text, column widths & heights
            TextHeight = f.GetHeight

            ' draw row of text at top of graph
            x = 0
            ' The first line starts two line heights above the vertical centre. The second line is
            ' one height lower, and the third is two heights below that, leaving a blank line. For
            ' example, in a 200-high box with a 13-unit line height, the lines start at 74, 87 and
            ' 113.
            y = .Height / 2 - (2 * TextHeight)
            g.DrawString(txt1, f, b, x, y)

            y = y + TextHeight
            g.DrawString(txt2, f, b, x, y)

            y = y + (2 * TextHeight)
            ' An omitted third argument draws an empty string, which puts nothing visible on the
            ' picture.
            g.DrawString(txt3, f, b, x, y)

            g.Dispose()
            f.Dispose()
            b.Dispose()
            picBMD.Image = bm

        End With

    End Sub

    ''' <summary>
    ''' Logs shear, ductility and displacement figures for the design check. The post-yield
    ''' ductility ratios are added only when the effective positive ductility reaches 1.
    ''' </summary>
    Private Sub DesignCheck()

        Dim maxR1, maxR2, Vend1, Vend2 As Double

        ' Takes the larger magnitude of the extreme reactions. For example, a maximum of 50 kN and
        ' a minimum of -80 kN give 80 kN.
        maxR1 = Math.Max(Math.Abs(mMaxTotReaction1), Math.Abs(mMinTotReaction1))
        maxR2 = Math.Max(Math.Abs(mMaxTotReaction2), Math.Abs(mMinTotReaction2))

        AddCalcDetails("Design check")

        ' shear
        AddCalcDetails("Beam shear (maxima of end shears)")
        AddCalcDetails("Maximum shear at end 1 (kN) = " & Format(maxR1 / 1000.0#, "0.00"))
        AddCalcDetails("Maximum shear at end 2 (kN) = " & Format(maxR2 / 1000.0#, "0.00"))

        ' shear stress over the web area
        Vend1 = maxR1 / (mS.Depth * mS.tweb)
        Vend2 = maxR2 / (mS.Depth * mS.tweb)

        AddCalcDetails("Web shear streses (MPa)")
        AddCalcDetails(" at 1 = " & Format(Vend1, "0.00") & "    [" & Format(Vend1 / mFy, "0.00") & " *  Fy(" & CStr(mFy) & ")]")
        AddCalcDetails(" at 2 = " & Format(Vend2, "0.00") & "    [" & Format(Vend2 / mFy, "0.00") & " *  Fy(" & CStr(mFy) & ")]")


        ' Ductility demand / capacity
        AddCalcDetails("Maximum ductility = " & Format(mMuMaximum, "0.00"))


        ' Displacement check
        AddCalcDetails("Maximum displacement (mm) = " & Format(mAbsMaxDisplacement * 1000.0#, "0.00"))
        ' Span in mm over displacement converted to mm. For example, 5000 / 20 reports span/250.
        AddCalcDetails("Max displacement = span/" & Format(mSpan / (mAbsMaxDisplacement * 1000.0#), "0.00"))

        If mEffDuctilityPos >= 1 Then

            With mcDuctilityCheck

                AddCalcDetails("Beam ductility IR")
                AddCalcDetails("IR ductility = " & Format(.IRBeamDuctility, "0.00"))
                AddCalcDetails("IR Local buckling = " & Format(.IRSectionPostYieldCompactness, "0.00"))
                AddCalcDetails("Maximum permitted Le = " & Format(.MaxLe, "0.00 mm"))

            End With

        End If

        AddCalcDetails(vbCrLf)

    End Sub

End Class
