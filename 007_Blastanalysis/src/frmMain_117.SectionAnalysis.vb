Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D


Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

#Region " SD input variables "
    '-------------------------------
    ' BeamPropertiesDefinition
    '-------------------------------
    '
    '
    '-------------------------------
    ' LoadingDefinition
    '-------------------------------

    ' Transformation from real beam to 1 DOF system
    ' Beam responses

#End Region

#Region " SD variables   "

#Region " SD DESIGN FUNCTIONS "

#End Region


#End Region


    '=========================================================================

#Region "sle+Lim SD DESIGN FUNCTIONS ---------------------------------------------------------------"
    '
    '   SD DESIGN FUNCTIONS

    '=========================================================================
    Private Sub ReadSectionData(ByRef SectionInputMethod As Short)

        Dim SectionIndex As Short

        ' get the steel section from the dropped down listed from the Section Propeties tables, otherwise just use inputted dimensions
        '-------------------------------------
        mS = New cSectionProperties
        mS.Units = "mm"


        ' Any other SectionInputMethod leaves mS newly created with nothing read into it, and the
        ' dimension fields unchanged.
        Select Case SectionInputMethod

            Case 0
                SectionIndex = lstSections.SelectedIndex

                ' use values obtained from tables in cSectionPropertiesData
                Call CalculateSectionProps(mS, SectionIndex, "")
                mSectionID = mS.ID
                mDepth = mS.Depth
                mBreadth = mS.Bflange
                mtw = mS.tweb
                mTf = mS.Tflange
                mRadius = mS.radius
                mIxBasic = mS.Ixx
                mIy = mS.Iyy
                ' This mSx is the one GetSectionCapacity uses when there is no cover plate.
                mSx = mS.Sxx
                mSy = mS.Syy
                mJtorsion = mS.Jtorsion
                mAreaBasic = mS.Area
                mIw = mS.Iwarping
                mFy = Val(txtFy_0.Text)

            Case 1
                ' inputted dimensions
                mSectionID = txtSection_0.Text
                mDepth = Val(txtSection_1.Text)
                mBreadth = Val(txtSection_2.Text)
                mTf = Val(txtSection_3.Text)
                mtw = Val(txtSection_4.Text)
                ' User-entered sections carry no root radius.
                mRadius = 0
                mFy = Val(txtFy_1.Text)

                mS.ID = "UB " & mDepth & "x" & mBreadth & " Tf= " & mTf & " tw= " & mtw
                ' Top and bottom flanges get the same breadth and thickness.
                mS.SetDimensionsByShape(mS.Shape, mDepth, mBreadth, mTf, mBreadth, mTf, mtw)

        End Select

    End Sub
    '=========================================================================
    Private Function GetFyStrain(ByRef Fy As Double) As Double
        Dim yfs As Object

        yfs = 16.473249299701383
        ' Offsets mFy by fixed constants; the check below keeps the result from ever falling under
        ' mFy.
        yfs = mFy - 25 + 100.21737469055546 - yfs

        ' The result is never below mFy.
        If yfs > mFy Then
            GetFyStrain = yfs
        Else
            GetFyStrain = mFy
        End If
    End Function
    '=========================================================================
    Private Function GetPlateEffWidth(ByRef Tp As Single, ByRef Wmax As Single) As Single
        '   gets the effective flange plate width for the design/analysis work sheet
        Dim k2 As Double
        Dim k3 As Double
        Dim k4 As Double
        Dim W As Double
        Dim Weff As Double
        Dim Y27 As Boolean

        ' outstands
        W = mBreadth
        ' Effective outstand width per unit plate thickness. With E = 205000, Fy = 275, W = 200
        ' and Tp = 10, sqrt(E/Fy) is about 27.3 and k2 is about 22.5, so Tp*k2 is about 225 mm.
        ' mEyoung and mFy must be set and non-zero before this runs.
        k2 = 1.9 * ((mEyoung / mFy) ^ 0.5) * (1 - (0.415 / (W / Tp)) * ((mEyoung / mFy) ^ 0.5))

        ' The effective outstand can never exceed the physical flange breadth, so in the example
        ' above the 225 mm is cut back to 200 mm.
        Y27 = Tp * k2 > mBreadth
        If Y27 Then
            k3 = mBreadth
        Else
            k3 = Tp * k2
        End If

        ' internal
        W = Wmax - mBreadth
        k2 = 1.9 * ((mEyoung / mFy) ^ 0.5) * (1 - (0.415 / (W / Tp)) * ((mEyoung / mFy) ^ 0.5))
        Y27 = Tp * k2 > W
        If Y27 Then
            k4 = W
        Else
            k4 = Tp * k2
        End If

        ' Effective plate width is the outstand part plus the internal part, each no more than its
        ' physical width.
        Weff = k3 + k4

        GetPlateEffWidth = Weff

    End Function
    '=========================================================================
    Private Function DrawSectionBMP(ByVal wid As Integer, ByVal hgt As Integer) As Bitmap
        ' create a small cross section and draw the axes

        Dim bmp As Bitmap
        Dim gr As Graphics
        Dim pn_axis As Pen
        Dim fnt As Font
        Dim br_blue As SolidBrush, br_blk As SolidBrush
        Dim br_red As SolidBrush
        Dim br_green As SolidBrush
        Dim br_white As SolidBrush
        Dim R As Single
        Dim s_flange As Single
        Dim s_depth As Single
        Dim s_tw As Single
        Dim s_tf As Single
        Dim s_tp As Single
        Dim s_wp As Single
        Dim s_dp As Single
        Dim Scale As Double
        Dim X0 As Single
        Dim Y0 As Single
        Dim x1 As Single
        Dim y1 As Single
        Dim w1 As Single
        Dim h1 As Single

        X0 = 0
        Y0 = 0

        bmp = New Bitmap(wid, hgt)
        gr = Graphics.FromImage(bmp)
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = SmoothingMode.AntiAlias
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        ' Origin moves to (wid/2, hgt/2), the centre of the bitmap.
        gr.TranslateTransform(wid / 2, hgt / 2)

        pn_axis = New Pen(System.Drawing.Color.Black, 2)
        pn_axis.DashStyle = DashStyle.Dash
        pn_axis.EndCap = LineCap.ArrowAnchor

        fnt = New Font("Arial", 8, FontStyle.Regular)

        br_blue = New SolidBrush(Color.Red)
        br_blk = New SolidBrush(Color.Black)

        br_red = New SolidBrush(Color.Red)
        br_green = New SolidBrush(Color.Green)
        br_white = New SolidBrush(Color.White)

        s_depth = mS.Depth
        s_flange = mS.Bflange
        s_tf = mS.Tflange
        s_tw = mS.tweb
        s_tp = mPlateT
        s_wp = mPlateWeff
        s_dp = Max(mPlateWeff, mS.Bflange)

        'create scaling factor s.t. cross section will fit on picture box
        R = mS.Depth + mPlateT
        ' The larger of (depth plus plate) and (the wider of plate or flange) fills 80% of wid.
        ' E.g. wid 200, depth 400, plate 10 and plate width 300 give Scale = 160 / 410 ≈ 0.39.
        Scale = 0.8 * wid / Max(s_dp, R)
        s_depth = Scale * s_depth
        s_flange = Scale * s_flange
        s_tf = Scale * s_tf
        s_tw = Scale * s_tw
        s_tp = Scale * s_tp
        s_wp = Scale * s_wp

        Select Case mS.Shape
            ' Shapes other than "I", "[" and "[]" draw nothing, and a blank bitmap is returned.
            Case "I", "["
                ' draw web.

                If mS.Shape = "I" Then
                    x1 = -s_tw / 2
                    y1 = -s_depth / 2
                    w1 = s_tw
                    h1 = s_depth
                    gr.FillRectangle(br_blk, x1, y1, w1, h1)

                Else
                    ' A channel's web sits at the left end of the flanges, not at the centre.
                    x1 = -s_flange / 2
                    y1 = -s_depth / 2
                    w1 = s_tw
                    h1 = s_depth
                    gr.FillRectangle(br_blk, x1, y1, w1, h1)
                End If


                'top flange
                x1 = -s_flange / 2
                y1 = -s_depth / 2
                w1 = s_flange
                h1 = s_tf
                gr.FillRectangle(br_blk, x1, y1, w1, h1)

                'bottom flange
                x1 = -s_flange / 2
                y1 = s_depth / 2 - s_tf
                w1 = s_flange
                h1 = s_tf
                gr.FillRectangle(br_blk, x1, y1, w1, h1)

                'plates
                x1 = -s_wp / 2
                ' Y grows downward in GDI+, so this rectangle sits directly above the top flange.
                ' With mPlateT or mPlateWeff at 0 it has no area.
                y1 = -s_depth / 2 - s_tp
                w1 = s_wp
                h1 = s_tp
                gr.FillRectangle(br_blk, x1, y1, w1, h1)

            Case "[]"

                'right flange
                x1 = s_flange / 2
                y1 = -s_depth / 2
                w1 = s_tf
                h1 = s_depth
                gr.FillRectangle(br_blk, x1, y1, w1, h1)

                'left flange
                x1 = -s_flange / 2 - s_tf
                y1 = -s_depth / 2
                w1 = s_tf
                h1 = s_depth
                gr.FillRectangle(br_blk, x1, y1, w1, h1)

                'upper flange
                x1 = -s_flange / 2
                y1 = -s_depth / 2
                w1 = s_flange
                h1 = s_tf
                gr.FillRectangle(br_blk, x1, y1, w1, h1)

                'lower flange
                x1 = -s_flange / 2
                y1 = s_depth / 2 - s_tf
                w1 = s_flange
                h1 = s_tf
                gr.FillRectangle(br_blk, x1, y1, w1, h1)

                'plates
                x1 = -s_wp / 2
                y1 = -s_depth / 2 - s_tp
                w1 = s_wp
                h1 = s_tp
                gr.FillRectangle(br_blk, x1, y1, w1, h1)



        End Select

        gr.Dispose()
        pn_axis.Dispose()
        fnt.Dispose()
        br_blue.Dispose()
        br_blk.Dispose()
        br_red.Dispose()
        br_green.Dispose()
        br_white.Dispose()

        DrawSectionBMP = bmp

    End Function
    '=========================================================================
    Private Sub GetSectionCapacity(ByRef SectionInputMethod As Short)
        ' mIx & mZx refer to bending of the X-X axis

        ' get section dimensions in mm
        'includes cover plate

        '----------------------------------------
        ' plates go on bottom flange
        Select Case SectionInputMethod

            Case 0

                ' Without a plate, mSx is the value read in ReadSectionData, so that must run
                ' first.
                If HaveCoverPlate Then
                    ' get properties for beam with plate
                    mIx = mS.GetIxIbeamCoverPlate( _
                            mDepth, mBreadth, mTf, mtw, _
                            mBreadth, mTf, mPlateWeff, mPlateT)
                    mSx = mS.GetSxIbeamCoverPlate(
                            mDepth, mBreadth, mTf, mtw,
                            mBreadth, mTf, mPlateWeff, mPlateT)
                    mArea = mS.Area + mPlateWeff * mPlateT
                    ' change the sectional properties values to those with the plated beam
                    ' in case the values of mIx and mSx are required later
                    mS.Ixx = mIx
                    mS.Sxx = mSx
                Else
                    ' plate weff = 0
                    mArea = mAreaBasic
                    mIx = mIxBasic
                End If
                mZx = mS.Zxx
                mZy = mS.Zyy ' zyy is the same for coverplated beam
                mRx = mS.rxx
                mRy = mS.ryy
                ' N/mm² times mm³ gives N·mm, and dividing by 10^6 gives kNm; e.g. Fy = 275 and Sx
                ' = 1.0e6 mm³ give 275 kNm.
                mMpx_el = mFy * mSx / 1000000 'kNm. Mpx based on steel yield for elastic analysis
                ' mFyStrain must already hold its value here, otherwise the plastic moment uses
                ' whatever the field last held.
                mMpx_pl = mFyStrain * mSx / 1000000 'kNm. Mpx based on steel yield strain for plastic analysis

            Case 1

                ' User defined Section
                '---------------------
                If HaveCoverPlate Then
                    ' get properties for beam with plate
                    mIx = mS.GetIxIbeamCoverPlate(mDepth, mBreadth, mTf, mtw,
                            mBreadth, mTf, mPlateWeff, mPlateT)
                    mSx = mS.GetSxIbeamCoverPlate(mDepth, mBreadth, mTf, mtw,
                            mBreadth, mTf, mPlateWeff, mPlateT)
                    mArea = mS.Area + mPlateWeff * mPlateT
                    mAreaBasic = mS.Area
                    ' change the sectional properties values to those with the plated beam
                    ' in case the values of mSx are required later
                    mS.Sxx = mSx
                Else
                    mIx = mS.Ixx
                    mSx = mS.Sxx
                    mArea = mS.Area
                    mAreaBasic = mS.Area
                End If
                ' mS.Ixx is not overwritten in this branch, so this is always the unplated value
                ' even when a plate is present.
                mIxBasic = mS.Ixx
                mIy = mS.Iyy
                mSy = mS.Syy
                mZx = mS.Zxx
                mZy = mS.Zyy

                ' Radius of gyration is taken from the unplated section even with a cover plate.
                mRx = Sqrt(mIxBasic / mAreaBasic)
                mRy = mS.ryy
                mJtorsion = mS.Jtorsion
                mIw = mS.Iwarping


                mMpx_el = mFy * mSx / 1000000 'kNm. Mpx based on steel yield for elastic analysis
                mMpx_pl = mFyStrain * mSx / 1000000 'kNm. Mpx based on steel yield strain for plastic analysis

        End Select

    End Sub
    '=========================================================================
    Private Sub CheckUserSectionData(ByRef DataError As Boolean)
        '   input data checks for user defined sections
        DataError = False
        DisplayError(lblErrorStructure, "clear")

        ' Val reads only leading digits, so blank or non-numeric text gives 0 and fails here.
        ' Checks stop at the first failure, so only one message is shown.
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
        ElseIf Val(txtSection_3.Text) > ((Val(txtSection_1.Text) / 2)) Then
            DisplayError(lblErrorStructure, "Tf > D/2")
            DataError = True
            Exit Sub
        ElseIf Val(txtSection_4.Text) > Val(txtSection_2.Text) Then
            DisplayError(lblErrorStructure, "tw > breadth")
            DataError = True
            Exit Sub
        End If

    End Sub
    '=========================================================================
    Private Sub CheckStructureData(ByRef DataError As Boolean)
        ' Check the input data for errors and prepare it for structural dynamics calculations
        DataError = False
        DisplayError(lblErrorStructure, "clear")
        '---------------------------------------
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
    '=========================================================================
    Private Sub GetDynamicData()
        ' find the dynamic peak resistance in Newtons
        Dim MpxNmm_el As Double
        Dim MpxNmm_pl As Double
        Dim Sl As Double
        Dim E As Double
        Dim Ix As Double

        ' kNm times 1000 gives N·m; with the span in m the resistances come out in N.
        MpxNmm_el = mMpx_el * 1000 ' convert from kNm to Nm
        MpxNmm_pl = mMpx_pl * 1000 ' convert from kNm to Nm
        Sl = mSpan / 1000 ' convert from mm to m
        E = mEyoung * 10 ^ 6 ' convert from N/mm/mm to N/m/m
        Ix = mIx * 10 ^ -12 ' convert from mm.mm.mm.mm to m.m.m.m

        ' mIxx in m/m/m/m. mEyoung in N/m/m. e is in N/m.m
        ' the load and support condition are defined in accordance with Norsok 2004, N004 r2
        ' and All load cases need to be checked for plasticity
        Select Case mLoading
            Case 0 ' simply supported UDL
                mRtotElastic = 8 * MpxNmm_el / Sl
                mRtotElastoplastic = 8 * MpxNmm_pl / Sl
                mRtotPlastic = 8 * MpxNmm_pl / Sl


                mKElastic = 384 * E * Ix / (5 * Sl ^ 3)
                mKElastoPlastic = mKElastic

            Case 1 ' simply supported point load
                mRtotElastic = 4 * MpxNmm_el / Sl
                mRtotElastoplastic = 4 * MpxNmm_pl / Sl
                mRtotPlastic = 4 * MpxNmm_pl / Sl

                mKElastic = 48 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = mKElastic

            Case 2 ' simply supported load mid third
                mRtotElastic = 6 * MpxNmm_el / Sl
                mRtotElastoplastic = 6 * MpxNmm_pl / Sl
                mRtotPlastic = 6 * MpxNmm_pl / Sl

                mKElastic = 56.4 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = mKElastic

            Case 3 ' fixed fixed UDL
                mRtotElastic = 8 * MpxNmm_el / Sl
                ' Support and midspan hinges both use MpxNmm_pl, so this is 12 Mp / L.
                mRtotElastoplastic = 4 / Sl * (MpxNmm_pl + 2 * MpxNmm_pl)
                mRtotPlastic = 4 / Sl * (MpxNmm_pl + 2 * MpxNmm_pl)

                mKElastic = 185 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = 160 * E * Ix / (Sl ^ 3)

            Case 4 ' fixed fixed point load equally spaced
                mRtotElastic = 16 * MpxNmm_el / (3 * Sl)
                mRtotElastoplastic = 2 / Sl * (MpxNmm_pl + 2 * MpxNmm_pl)
                mRtotPlastic = 2 / Sl * (MpxNmm_pl + 2 * MpxNmm_pl)

                mKElastic = 107 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = 106 * E * Ix / (Sl ^ 3)

            Case 5 ' fixed fixed point load at 1/3 points
                mRtotElastic = 6 * MpxNmm_el / Sl
                mRtotElastoplastic = 2 / Sl * (MpxNmm_pl + 3 * MpxNmm_pl)
                mRtotPlastic = 2 / Sl * (MpxNmm_pl + 3 * MpxNmm_pl)

                mKElastic = 132 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = 122 * E * Ix / (Sl ^ 3)

            Case 6 ' cantilever end load
                mRtotElastic = 12 * MpxNmm_el / Sl
                mRtotElastoplastic = 16 * MpxNmm_pl / Sl
                mRtotPlastic = 16 * MpxNmm_pl / Sl

                mKElastic = 384 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = 307 * E * Ix / (Sl ^ 3)

            Case 7 ' fixed fixed load at centre and each end
                mRtotElastic = 4 / Sl * (MpxNmm_el + MpxNmm_el)
                mRtotElastoplastic = 4 / Sl * (MpxNmm_pl + MpxNmm_pl)
                mRtotPlastic = 4 / Sl * (MpxNmm_pl + MpxNmm_pl)

                mKElastic = 192 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = mKElastic

            Case 8 ' propped cantilever load at 0.4 span
                mRtotElastic = 9 * MpxNmm_el / Sl
                mRtotElastoplastic = 6 * (MpxNmm_pl + MpxNmm_pl) / Sl
                mRtotPlastic = 12 * MpxNmm_pl / Sl

                mKElastic = 260 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = 159 * E * Ix / (Sl ^ 3)

            Case 10 ' simply supported end moment
                mRtotElastic = 2 * MpxNmm_el / Sl
                mRtotElastoplastic = 2 * MpxNmm_pl / Sl
                mRtotPlastic = 2 * MpxNmm_pl / Sl

                mKElastic = 8 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = 8 * E * Ix / (Sl ^ 3)

            Case 9 ' fixed fixed end moment
                mRtotElastic = 1 * MpxNmm_el / Sl
                mRtotElastoplastic = 1 * MpxNmm_pl / Sl
                mRtotPlastic = 1 * MpxNmm_pl / Sl

                mKElastic = 3 * E * Ix / (Sl ^ 3)
                mKElastoPlastic = 3 * E * Ix / (Sl ^ 3)

            ' Leaves every resistance and stiffness at the value from the previous run.
            Case Else
                MsgBox("in GetDynamicData, Loading pattern not selected", MsgBoxStyle.Critical, "ERROR")
        End Select

        AddCalcDetails("Biggs, 5.2 Idealised systems. Transformation factors")
        AddCalcDetails("Tables 5.1, 5.2, 5.3 and Norsok N004 r2 2004 Table A6-2")
        ' The KL and KM factors are only reported here; this method does not set them.
        AddCalcDetails("KL elastic = " & VB.Format(mKlElastic, "0.00"))
        AddCalcDetails("KL elastoplastic = " & VB.Format(mKlElastoPlastic, "0.00"))
        AddCalcDetails("KL plastic = " & VB.Format(mKlPlastic, "0.00"))
        AddCalcDetails("KM elastic = " & VB.Format(mKmElastic, "0.00"))
        AddCalcDetails("KM elastoplastic = " & VB.Format(mKmElastoPlastic, "0.00"))
        AddCalcDetails("KM plastic = " & VB.Format(mKmPlastic, "0.00"))
        AddCalcDetails("Rm elastic = " & VB.Format(mRtotElastic, "0.00"))
        AddCalcDetails("Rm elastoplastic = " & VB.Format(mRtotElastoplastic, "0.00"))
        AddCalcDetails("Rm plastic = " & VB.Format(mRtotPlastic, "0.00"))
        AddCalcDetails("K elastic = " & VB.Format(mKElastic, "0.00"))
        AddCalcDetails("Ke elastoplastic = " & VB.Format(mKElastoPlastic, "0.00"))
    End Sub
    '=========================================================================
    Private Function StaticLoadStiffness(ByVal MassLoadPattern As Short) As Double
        Dim E As Double ' E Youngs modulus for section material, say N/m/m
        Dim Sl As Single '  Effective span in m
        Dim Ix As Single ' section second moment of inertia m/m/m/m in the plane of the loading

        Sl = mSpan / 1000 ' span in m
        E = mEyoung * 10 ^ 6 ' switch E from N/mm/mm to N/m/m

        ' Gv = stiffness of the beam under elastic loading N/m
        ' Stiffness is needed to calculate the max elastic displacement
        ' usually a simpler value than the plastic stiffness
        ' Biggs treats these case statement conditions as an index of restraint (IOR)
        ' The IOR is an index of the combined effect of end restraint and loading only.
        ' also apply IOR to secondary load bearing capacity if from plastic behaviour
        Ix = mIx * 10 ^ -12 ' convert from mm.mm.mm.mm to m.m.m.m

        ' Outer case is the mass distribution, inner case the support type from mLoading. Any
        ' unmatched combination shows a message and returns 0, the function's default. Patterns 1
        ' and 2 have no branch for loadings 9 and 10.
        Select Case MassLoadPattern

            Case 0 ' udl
                Select Case mLoading
                    Case 0, 1, 2 ' simply supported
                        StaticLoadStiffness = 384 * E * Ix / (5 * Sl ^ 3)

                    Case 3, 4, 5 ' fixed and fixed
                        StaticLoadStiffness = 185 * E * Ix / (Sl ^ 3)

                    Case 6, 7, 8 ' cantilever with a udl
                        StaticLoadStiffness = 384 * E * Ix / (Sl ^ 3)

                    Case 9, 10 ' moment only
                        StaticLoadStiffness = 8 * E * Ix / (Sl ^ 3)

                    Case Else
                        MsgBox("Static load stiffness not selected, case 0", MsgBoxStyle.Critical, "ERROR")
                End Select

            Case 1 ' point at midspan
                Select Case mLoading
                    Case 0, 1, 2 ' simply supported
                        StaticLoadStiffness = 48 * E * Ix / (Sl ^ 3)

                    Case 3, 4, 5 ' fixed and fixed
                        StaticLoadStiffness = 107 * E * Ix / (Sl ^ 3)

                    Case 6, 7, 8 ' cantilever point at end
                        StaticLoadStiffness = 192 * E * Ix / (Sl ^ 3)

                    Case Else
                        MsgBox("Static load stiffness not selected, case 1", MsgBoxStyle.Critical, "ERROR")
                End Select

            Case 2 ' points at 1/3 pts
                Select Case mLoading
                    Case 0, 1, 2 ' simply supported
                        StaticLoadStiffness = 56.4 * E * Ix / (Sl ^ 3)
                    Case 3, 4, 5 ' fixed and fixed
                        StaticLoadStiffness = 132 * E * Ix / (Sl ^ 3)

                    Case 6, 7, 8 ' cantilever with a udl
                        StaticLoadStiffness = 260 * E * Ix / (Sl ^ 3)

                    Case Else
                        MsgBox("Static load stiffness not selected, case 2", MsgBoxStyle.Critical, "ERROR")
                End Select

            ' mLoading is not consulted here: every support type gets 3EI/L³.
            Case 3 '
                ' end of cantilever beam table B1/B3
                ' any other loading condition is treated as concentrated end load
                ' use the tabulation of Biggs, Table 7.3, p 145
                StaticLoadStiffness = 3 * E * Ix / (Sl ^ 3)

            Case Else
                MsgBox("Static load stiffness not selected, case fall through", MsgBoxStyle.Critical, "ERROR")
        End Select
    End Function
    '=========================================================================
    Private Sub CalculateStaticData()
        'calculate static loading and deflection

        Dim KW As Double
        Dim Pattern As String

        If mMassAsGravityLoad Then
            mWstatic = mMassTotal * 9.81
            KW = StaticLoadStiffness(mMassPattern)

            ' Weight in N over stiffness in N/m gives metres; e.g. 500 kg gives 4905 N, and over
            ' 7.29e6 N/m that is about 0.67 mm.
            mStaticDisplacement = mWstatic / KW
        Else
            ' With no gravity load KW stays 0, and the report below prints a static stiffness of
            ' 0.
            mWstatic = 0
            mStaticDisplacement = 0

        End If

        AddCalcDetails("Static data")
        AddCalcDetails("Mass acts as gravity load = " & CStr(mMassAsGravityLoad))

        ' A mMassPattern outside 0 to 3 leaves Pattern unset, and the line prints with no
        ' description.
        Select Case mMassPattern
            Case 0
                Pattern = "Mass is UDL"
            Case 1
                Pattern = "Mass is lumped at midspan"
            Case 2
                Pattern = "Mass is lumped at 1/3 points"
            Case 3
                Pattern = "Mass is lumped at cantilever end"
        End Select

        AddCalcDetails("Mass distribution = " & Pattern)
        AddCalcDetails("Static load (kN) = " & VB.Format(mWstatic / 1000, "0.00"))
        AddCalcDetails("Static stiffness (N/m) = " & VB.Format(KW, "00.000e+00"))
        AddCalcDetails("Static displacement (mm) = " & VB.Format(mStaticDisplacement * 1000, "0.00"))
        AddCalcDetails(vbCrLf)

    End Sub
    '=========================================================================
    Private Sub RunModelAnalysis()

        mnuPrintSDOF.Enabled = True
        mnuPrintSDOFtable.Enabled = True

        fraBS5950.Text = " Section : " & mSectionID
        ' GetDynamicData must run before CalculateStaticData: the check below compares the static
        ' weight with mRtotElastic, both in N.
        Me.GetDynamicData()
        Me.CalculateStaticData()

        ' If the static weight alone reaches the elastic resistance, the run stops before any
        ' dynamic response is computed.
        If mWstatic >= mRtotElastic Then
            DisplayError(lblErrorStructure, "Static load exceeds member moment capacity.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Me.RunSDOFresponse()

        Me.GetDuctilityResults()

        CalculateDynamicReactions()
        RunDuctilityCheck()
        CalculateTotalReactions()
        DesignCheck()

        Me.RunStiffnessAnalyses()

        GetBMDarrays()
        lblBMDOut_0.Text = ""
        lblBMDOut_1.Text = ""
        lblBMDOut_2.Text = ""

        If mResponseType = 1 Then

            fraBMD.Enabled = True
            PlotBMD()

        ElseIf mResponseType = 2 Then

            ' Loadings 0, 1, 2, 9 and 10 match no case here, so picBMD and fraBMD keep the state
            ' they had.
            Select Case mLoading

                Case 3, 4, 5, 6, 7, 8
                    DrawBMDPlasticResponseText("  End hinge(s) have formed.", "  Bending moments not calculated.")
                    fraBMD.Enabled = False


            End Select

        ElseIf mResponseType = 3 Then

            DrawBMDPlasticResponseText("  Plastic hinge(s) have formed.", "  Bending moments not calculated.")
            fraBMD.Enabled = False

        ElseIf mResponseType = 4 Then

            DrawBMDPlasticResponseText("  Both primary and secondary", "  responses are PLASTIC.", "  Bending moments are therefore irrelevant.")
            fraBMD.Enabled = False

        Else

            fraBMD.Enabled = True
            PlotBMD()


        End If

        Me.DisplayResponseArray()

        lblX_0.Text = ""
        lblY_0.Text = ""
        lblX_1.Text = ""
        lblY_1.Text = ""

        Me.PlotResponseForces()

        ' The same text is shown in cboPlot and passed to PlotResponse, so the combo box and the
        ' plot agree.
        cboPlot.Text = CBO_ST_DISP
        Me.PlotResponse(CBO_ST_DISP)

        Me.DisplayResults()

        Me.Cursor = Cursors.Default


        ' The result tabs are enabled only when a run reaches this point; the early exit above
        ' leaves them as they were.
        SSTabMain.TabPages(2).Enabled = True
        SSTabMain.TabPages(3).Enabled = True
        SSTabMain.TabPages(4).Enabled = True
    End Sub
    '=========================================================================
    Private Sub DrawBMDPlasticResponseText(ByVal txt1 As String, ByVal txt2 As String, Optional ByVal txt3 As String = "")
        Dim bmp As Bitmap
        Dim gr As Graphics

        Dim fnt As Font
        Dim br_blue As SolidBrush
        Dim x As Single
        Dim y As Single
        Dim Ht As Single


        With picBMD
            ' The old image is released from the box before the new bitmap is drawn and assigned.
            Dim oldImg As Image = .Image
            .Image = Nothing
            If oldImg IsNot Nothing Then oldImg.Dispose()
            bmp = New Bitmap(.Width, .Height, Imaging.PixelFormat.Format32bppPArgb)
            gr = Graphics.FromImage(bmp)
            gr.Clear(Color.White)

            fnt = New Font("Arial", 8, FontStyle.Regular)
            br_blue = New SolidBrush(Color.Blue)
            Ht = fnt.GetHeight()
            x = 0
            ' The text block starts two line heights above the middle, and a blank line separates
            ' the third line. An empty txt3 draws nothing visible.
            y = .Height / 2 - 2 * Ht

            gr.DrawString(txt1, fnt, br_blue, x, y)
            y = y + Ht
            gr.DrawString(txt2, fnt, br_blue, x, y)
            y = y + 2 * Ht
            gr.DrawString(txt3, fnt, br_blue, x, y)

            picBMD.Image = bmp
            gr.Dispose()
            fnt.Dispose()
            br_blue.Dispose()
        End With
    End Sub

#End Region

End Class
