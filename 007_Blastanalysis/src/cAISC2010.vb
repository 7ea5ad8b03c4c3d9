' Runs an AISC 360-10 member check on one section: Codecheck writes a report header, screens
' proportions in F13_, then computes tension (Chapt_D), compression (Chapt_E), flexure (Chapt_F),
' shear (Chapt_G) and the combined interaction (Chapt_H), followed by the extreme fibre stresses.
' Each step writes its nominal and design strengths into class fields that later steps read, so
' the call order matters: Chapt_H needs every capacity, and Chapt_F needs the compactness flags it
' sets through Chapt_B. Helpers for slenderness limits, effective widths and buckling stresses
' read the shared section, Fy and the cached sqrt(E/Fy). Every step appends its working to the
' report text and may add warnings or errors.
Partial Friend Class cAISC2010
    '   Compactness flags (Table B4.1)
    Private mFlangeXisC As Boolean
    Private mFlangeXisNC As Boolean
    Private mFlangeXisSL As Boolean
    Private mWebXisC As Boolean
    Private mWebXisNC As Boolean
    Private mWebXisSL As Boolean
    Private mFlangeYisC As Boolean
    Private mFlangeYisNC As Boolean
    Private mFlangeYIsSL As Boolean
    Private mWebYisC As Boolean
    Private mWebYisNC As Boolean
    Private mWebYisSL As Boolean

    '   Slender element reduction factors (Chapter E)
    Private mQ_a As Double
    Private mQ_s As Double
    ''' <summary>
    ''' mQ_sa = mQ_s × mQ_a, capped at 1 in Chapt_E and applied to the E3 and E4 buckling stresses.
    ''' </summary>
    Private mQ_sa As Double

    ''' <summary>
    ''' Nominal tension strength and its design value; the same pairing of nominal field and _cap
    ''' design field holds for the groups below.
    ''' </summary>
    Private mPnt As Double
    Private mPnt_cap As Double

    ''' <summary>
    ''' Critical stresses after the E4 comparison and the Q reduction; times the gross area they
    ''' give mPncx and mPncy.
    ''' </summary>
    Private mFcrx As Double
    Private mFcr As Double
    Private mFcry As Double

    Private mPnc As Double
    Private mPnc_cap As Double

    Private mPncx As Double
    Private mPncx_cap As Double
    Private mPncy As Double
    Private mPncy_cap As Double

    '   Flexure capacity
    Private mMnx As Double
    Private mMnx_cap As Double
    Private mMny As Double
    Private mMny_cap As Double

    '   Shear capacity
    Private mVn As Double
    Private mVn_cap As Double

    '   Torsion
    Private mTn As Double
    Private mT_cap As Double

    Private mShearFlowTopFlange As Double
    Private mShearFlowBottomFlange As Double

    ''' <summary>
    ''' Section stresses from CalcSectionStresses and shear stresses from Chapt_G and H3_, bending
    ''' and axial positive in compression.
    ''' </summary>
    Private mfac, mfbx1, mfbx2, mfby, mFv, mfv_tor, mf_max, mf_min As Double

    ''' <summary>
    ''' Labels of the governing equations for x and y flexure, the interaction and shear, returned
    ''' through the properties.
    ''' </summary>
    Private mChaptF_eqn As String
    Private mChaptF_eqnY As String
    Private mChaptH_eqn As String
    Private mVc_eqn As String

    ''' <summary>
    ''' Wraps a message so warnings and errors can be stored as items in the Collections.
    ''' </summary>
    Public Structure stcMessage
        Dim Message As String
    End Structure
#Region "Calculate AISC 360-10 2010"


    ''' <summary>
    ''' Runs the whole check; callers set section, Fy, loads and lengths first. Each step appends to
    ''' the report, and everything after F13_ runs only when the proportions pass.
    ''' </summary>
    Public Sub Codecheck()

        AddCalcDetails(mTitle)
        AddCalcDetails("Design method: " & mDesignMethod)
        AddCalcDetails("Units are: " & mLoadUnits)

        If mLoadUnits = "US" Then
            AddCalcDetails("kip, inch. Within these code check calcs moment = kip-in")
        End If

        AddCalcDetails("Design loads")
        ' Loads are printed in output units by multiplying the stored kip-inch values by the
        ' conversion factors.
        AddCalcDetails("P = " & Format(mPu * mcvP, "0.00"))
        AddCalcDetails("Mx = " & Format(mMux * mcvM, "0.00"))
        AddCalcDetails("My = " & Format(mMuy * mcvM, "0.00"))
        AddCalcDetails("Mz = " & Format(mMuz * mcvM, "0.00"))
        AddCalcDetails("V = " & Format(mVuy * mcvP, "0.00"))
        AddCalcDetails("Section = " & mS.UserDescription & "  Fy=" & Format(mFy * mcvF, "0"))

        If mS.Fabricated = True Then
            AddCalcDetails("Welded")
        Else
            AddCalcDetails("Rolled")
        End If

        ' Shape codes used throughout the class: O round, I, T tee, [ channel and [] rectangular
        ' HSS.
        If mS.Shape = "O" Then
            AddCalcDetails("Dia. = " & Format(mS.Depth * mcvL, "0.00") _
                           & "  tw = " & Format(mS.tweb * mcvL, "0.00"))
        ElseIf mS.Shape = "I" And mS.IsSingleSymmetricI = True Then
            AddCalcDetails("Singly-symmetric I shape")
            AddCalcDetails("D = " & Format(mS.Depth * mcvL, "0.00") _
                           & "   tw = " & Format(mS.tweb * mcvL, "0.00"))

            ' CompressionFlangeIs picks which flange is labelled compression; 1 is the
            ' Bflange1/Tflange1 flange.
            Select Case mS.CompressionFlangeIs
                Case 1
                    AddCalcDetails("Bend comp flange. Bf = " & Format(mS.Bflange1 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange1 * mcvL, "0.00"))
                    AddCalcDetails("Bend tens flange. Bf = " & Format(mS.Bflange2 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange2 * mcvL, "0.00"))
                Case 2
                    AddCalcDetails("Bend tens flange. Bf = " & Format(mS.Bflange1 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange1 * mcvL, "0.00"))
                    AddCalcDetails("Bend comp flange. Bf = " & Format(mS.Bflange2 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange2 * mcvL, "0.00"))
            End Select

        ElseIf mS.Shape = "T" Then
            AddCalcDetails("Tee shape.  D = " & Format(mS.Depth * mcvL, "0.00") _
                           & "   B = " & Format(mS.Bflange * mcvL, "0.00") _
                           & "   Tf = " & Format(mS.Tflange * mcvL, "0.00") _
                           & "   tw = " & Format(mS.tweb * mcvL, "0.00"))
        Else
            AddCalcDetails("D = " & Format(mS.Depth * mcvL, "0.00") _
                           & "   B = " & Format(mS.Bflange * mcvL, "0.00") _
                           & "   Tf = " & Format(mS.Tflange * mcvL, "0.00") _
                           & "   tw = " & Format(mS.tweb * mcvL, "0.00"))
        End If

        If mPhiFactersAreSetToOne = True Then
            AddCalcDetails("phi and omega factors = 1")
        End If

        AddCalcDetails("Lb = " & Format(mLb * mcvL, "0.00") _
                       & "   Kx.L = " & Format(mLcolx * mcvL, "0.00") _
                       & "   Ky.L = " & Format(mLcoly * mcvL, "0.00") _
                       & "   Kz.L = " & Format(mLcolz * mcvL, "0.00"))
        AddCalcDetails("")

        If mIsLRFD = True Then
            AddCalcDetails("Resistance factors")
            AddCalcDetails(mchrPhi & ".t = " & mPhi_t & "   " _
                           & mchrPhi & ".c = " & mPhi_c & "   " _
                           & mchrPhi & ".f = " & mPhi_b & "   " _
                           & mchrPhi & ".v = " & mPhi_v)
        Else
            AddCalcDetails("Safety factors")
            AddCalcDetails(mchrOmega & ".t = " & mOmega_t & "   " _
                           & mchrOmega & ".c = " & mOmega_c & "   " _
                           & mchrOmega & ".f = " & mOmega_b & "   " _
                           & mchrOmega & ".v = " & mOmega_v)
        End If
        AddCalcDetails("")

        AddCalcDetails("Gross section stresses under design loads")
        ' Gross stresses divide the unamplified loads by area and elastic moduli, so they show the
        ' raw demand before Appendix 8.
        AddCalcDetails(" fa = " & Format(mPu / mS.Area * mcvF, "0.00"))
        AddCalcDetails(" fbx top = " & Format(mMux / mS.ZmajorTop * mcvF, "0.00"))
        AddCalcDetails(" fbx bot = " & Format(mMux / mS.ZmajorBot * mcvF, "0.00"))
        AddCalcDetails(" fby = " & Format(mMuy / mS.Zminor * mcvF, "0.00") & vbCrLf)

        ' Must be set before F13_ and every later step, since the slenderness limits all read
        ' msqrE_Fy; Fy = 50 gives 24.08.
        msqrE_Fy = Math.Sqrt(mE_Young / mFy)

        ' F13_ both screens the section and records errors; when it fails, the capacity and ratio
        ' fields are not refreshed in this run.
        mHaveF13error = F13_()
        If mHaveF13error = True Then

            Select Case mS.Shape
                Case "I"
                    AddCalcDetails(" The section proportions are outside limits set in F13.2")
                Case "["
                    AddCalcDetails(" The channel must be compact (Table F1.1 and F2)")
                Case "[]"
                    AddCalcDetails(" Web is slender in flexure, Lambda> lambda_r")
                Case "O"
                    AddCalcDetails(" D/t > 0.45E/Fy")
            End Select
        Else
            ' The amplified moments must be ready before Chapt_H, which reads only mB1_Mux and
            ' mB1_Muy.
            If mUseAppx8 = True Then
                Appendix_8()
            Else
                mB1_Mux = mMux
                mB1_Muy = mMuy
            End If

            ' Order matters: Chapt_H reads the design strengths from D, E, F and G, and H3_ also
            ' reads mPnt_cap and mPnc_cap.
            Chapt_D()
            Chapt_E()
            Chapt_F()
            Chapt_G()
            Chapt_H()

            CalcSectionStresses()

            If mS.Shape = "I" Or mS.Shape = "[" Then
                ' Shear flow q = V·Q/I at each flange-web junction, with Q the flange area times
                ' its lever arm from the neutral axis. xbar is measured from the bottom face, so
                ' the top arm is Depth − xbar − Tf1/2 and the bottom one xbar − Tf2/2. Example: V
                ' = 50, flange 8 × 0.5, arm 9.75, Ixx = 1000 gives 50 × 4 × 9.75/1000 = 1.95
                ' kip/in.
                mShearFlowTopFlange = (mVuy * mS.Bflange1 * mS.Tflange1 * (mS.Depth - mS.xbar - mS.Tflange1 / 2)) / mS.Ixx
                mShearFlowBottomFlange = (mVuy * mS.Bflange2 * mS.Tflange2 * (mS.xbar - (mS.Tflange2 / 2))) / mS.Ixx
                If mLoadUnits = "US" Then
                    AddCalcDetails(vbCrLf & "Shear flow top flange/web (kip/in) = " & (mShearFlowTopFlange * mcvF * mcvL).ToString("0.00"))
                    AddCalcDetails("Shear flow bottom flange/web (kip/in) = " & (mShearFlowBottomFlange * mcvF * mcvL).ToString("0.00") & vbCrLf)
                Else
                    AddCalcDetails(vbCrLf & "Shear flow top flange/web (N/mm) = " & (mShearFlowTopFlange * mcvF * mcvL).ToString("0.00"))
                    AddCalcDetails("Shear flow bottom flange/web (N/mm) = " & (mShearFlowBottomFlange * mcvF * mcvL).ToString("0.00") & vbCrLf)
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Screens section proportions the later chapters assume, adding an error and a report line for
    ''' each failed rule; returns True when any rule failed. Each rule sets the result on its own,
    ''' so several failures are all reported.
    ''' </summary>
    Private Function F13_() As Boolean
        '   True means the section proportions are outside the limits set in F13.2
        Dim flangeC As Single
        Dim flangeT As Single
        Dim flangeT_A As Single
        Dim D As Single
        Dim h_tw As Single
        Dim h_tw_lim As Single
        Dim Iyc As Double

        F13_ = False

        D = fnc_hwebx()
        h_tw = D / mS.tweb

        Select Case mS.Shape
            Case "I"
                If mS.IsSingleSymmetricI = True Then
                    ' Picks the compression flange of a singly symmetric I; flangeC and flangeT
                    ' first hold its width and thickness.
                    If mS.CompressionFlangeIs = 1 Then
                        flangeC = mS.Bflange1
                        flangeT = mS.Tflange1
                    ElseIf mS.CompressionFlangeIs = 2 Then
                        flangeC = mS.Bflange2
                        flangeT = mS.Tflange2
                    End If
                    ' Iyc of the compression flange alone; flangeC is then reused to hold its area
                    ' Afc for the Aw/Af test. Example: a 10 × 1 flange gives Iyc = 1 × 1000/12 ≈
                    ' 83.3.
                    Iyc = flangeT * flangeC ^ 3 / 12
                    flangeC = flangeT * flangeC
                    ' Accepts 0.1 ≤ Iyc/Iy ≤ 0.9; the empty Then branch means within limits.
                    If Iyc / mS.Iminor >= 0.1 And Iyc / mS.Iminor <= 0.9 Then
                    Else
                        ' (F13-2) Iyc/Iy is outside limits
                        F13_ = True
                        AddError("Iyc/Iy=" & Format(Iyc / mS.Iminor, "0.0") & " outside limits (F13.2, F13-2)")
                        AddCalcDetails("Iyc/Iy=" & Format(Iyc / mS.Iminor, "0.0") & " outside limits (F13.2, F13-2)")
                    End If
                Else
                    ' Doubly symmetric I: flangeC holds one flange's area, Bflange × Tflange.
                    flangeC = mS.Bflange * mS.Tflange
                End If

                ' The stiffener-spacing limits apply only when stiffeners exist and the web is
                ' slender (h/tw > 5.7·sqrt(E/Fy)). Otherwise the h/tw limit is a flat 260.
                If mS.WebStiffenerCentres > 0 And h_tw > fncLambda15_rw() Then
                    ' flangeT is reused as the stiffener spacing a; a/h ≤ 1.5 gives 12·sqrt(E/Fy),
                    ' 289 at Fy = 50, otherwise 11600/Fy, 232 at Fy = 50.
                    flangeT = mS.WebStiffenerCentres
                    If (flangeT / D <= 1.5) Then
                        h_tw_lim = 12 * msqrE_Fy
                    Else
                        h_tw_lim = 11600 / mFy
                    End If
                Else
                    h_tw_lim = 260
                End If

                If (h_tw > h_tw_lim) Then
                    ' h/tw exceeds the F13.2 limit
                    F13_ = True
                    AddError("h/tw > lim (F13.2)")
                    AddCalcDetails("h/tw > lim (F13.2)")
                End If

                ' flangeT_A is reused as the web area h·tw and compared with the compression
                ' flange area. Example: h = 40, tw = 0.375 gives 15 in² against a 10 × 1 flange, a
                ' ratio of 1.5.
                flangeT_A = D * mS.tweb
                If (flangeT_A / flangeC > 10) Then
                    ' (F13.2) Aw/Af > 10
                    F13_ = True
                    AddError("aw/af > 10 (F13.2)")
                    AddCalcDetails("aw/af > 10 (F13.2)")
                End If

            Case "["
                ' Channels need compact flanges, full bf/tf ≤ 0.38·sqrt(E/Fy) (9.15 at Fy = 50),
                ' and then a compact web, h/tw ≤ 3.76·sqrt(E/Fy) (90.6 at Fy = 50); the web is
                ' tested only when the flange passes.
                If mS.Bflange / mS.Tflange > fncLambda10_11_p() Then
                    F13_ = True
                    AddError("[ must have Compact flanges, F2")
                    AddCalcDetails("Section must have Compact flanges, Table F1.1 and F2")
                Else
                    If fnc_hwebx() / mS.tweb > fncLambda15_pw() Then
                        F13_ = True
                        AddError("[ must have Compact web, F2")
                        AddCalcDetails("Section must have Compact web, Table F1.1 and F2")
                    End If
                End If

            Case "[]"    'RHS
                ' h here comes from fnc_hwebx, so Tflange1, Tflange2 and radius define the RHS web
                ' height; the limit is 137.3 at Fy = 50.
                If (h_tw > 5.7 * msqrE_Fy) Then  ' Web is slender
                    F13_ = True
                    AddError("h/tw >5.7.sqr(E/Fy). Slender.")
                    AddCalcDetails("h/tw >5.7.sqr(E/Fy). Slender.")
                End If

            Case "O"     'Circular 
                ' The limit is 261 at Fy = 50, with the outside diameter and tweb as the wall
                ' thickness.
                If mS.Depth / mS.tweb > 13050 / mFy Then  ' (F8) D/t <= 0.45E/Fy
                    F13_ = True
                    AddError("D/t > 0.45E/Fy (F8.)")
                    AddCalcDetails("D/t > 0.45E/Fy (F8.)")
                End If
        End Select

    End Function

    Private Function fnc_hwebx() As Double
        '   Clear web height between flanges and root radii
        fnc_hwebx = mS.Depth - (mS.Tflange1 + mS.Tflange2 + 2 * mS.radius)
    End Function

    ''' <summary>
    ''' Computes B1 about each axis, stores the amplified moments in mB1_Mux and mB1_Muy and reports
    ''' them. Example (LRFD): Cm = 0.85, Pr = 300, Pe1 = 1000 gives 0.85/(1 − 0.3) ≈ 1.21; with Pr =
    ''' 100 the value 0.94 is raised to the 1.0 minimum.
    ''' </summary>
    Private Sub Appendix_8()
        '   Appendix 8.2.1. Get B1 amplifier for compression members
        '       B1 = Cm / (1 - α.Pr / Pe1)
        '       B1min = 1.0   (note: no attempt to determine or apply B2)
        '       α     = 1.6 (ASD) or  1.0 (LRFD)
        '       Pe1   = Critical load
        '=====
        AddCalcDetails("Appendix 8. 8.2.1 Multiplier B1 for P-" & mchrdelta & " effects")
        AddCalcDetails("Get B1. B2 is taken as zero")

        Dim alph As Single
        If mIsLRFD = True Then alph = 1 Else alph = 1.6
        Dim Pr As Single
        Pr = mPu

        Dim Pe_x, Pe_y As Double
        Dim b_x, b_y As Double
        ' Tension, a negative P, gets no amplification: B1 stays 1 about both axes.
        If Pr < 0 Then
            b_x = 1.0#
            b_y = 1.0#
        Else
            '  x - x
            If mLcolx = 0 Then
                b_x = 1.0#
            Else
                ' Pe1 = π²EI/(KL)² with the given length as the effective length. Example: Ixx =
                ' 1000, KxL = 300 gives π² × 29000 × 1000/90000 ≈ 3180 kip.
                Pe_x = Math.PI ^ 2 * mE_Young * mS.Ixx / (mLcolx ^ 2)
                ' When α·Pr exceeds Pe1 the quotient turns negative and the Max returns 1.0.
                b_x = Math.Max(mCmx / (1 - alph * mPu / Pe_x), 1.0#)
            End If
            '  y - y
            If mLcoly = 0 Then
                b_y = 1.0#
            Else
                Pe_y = Math.PI ^ 2 * mE_Young * mS.Iyy / (mLcoly ^ 2)
                b_y = Math.Max(mCmy / (1 - alph * mPu / Pe_y), 1.0#)
            End If
            AddCalcDetails("Pel x=" & Format(Pe_x * mcvP, "0.00"))
            AddCalcDetails("Pel y=" & Format(Pe_y * mcvP, "0.00"))
        End If
        mB1_Mux = (b_x * mMux)
        mB1_Muy = (b_y * mMuy)
        AddCalcDetails("B1 (x)=" & Format(b_x, "0.00"))
        AddCalcDetails("B1 (y)=" & Format(b_y, "0.00"))
        AddCalcDetails("M(x)= Mrx =" & Format((mB1_Mux * mcvM), "0.00"))
        AddCalcDetails("M(y)= Mry =" & Format((mB1_Muy * mcvM), "0.00") & vbCrLf)
    End Sub

    ''' <summary>
    ''' Same B1 calculation as Appendix_8 but with mPi in place of Math.PI; it only reports B1 and
    ''' leaves mB1_Mux and mB1_Muy as they are, so the printed moments are whatever those fields
    ''' hold.
    ''' </summary>
    Private Sub Chapt_C_nu()
        '   Appendix 8.2.1. Get B1 amplifier for compression members
        '       B1 = Cm / (1 - α.Pr / Pe1)
        '       B1min = 1.0   (note: no attempt to determine or apply B2)
        '       α     = 1.6 (ASD) or  1.0 (LRFD)
        '       Pe1   = Critical load
        '=====
        AddCalcDetails("Chapter C")
        AddCalcDetails("Get B1. B2 is taken as zero")

        Dim alph As Single
        If mIsLRFD = True Then alph = 1 Else alph = 1.6
        Dim Pr As Single
        Pr = mPu

        Dim Pe_x, Pe_y As Double
        Dim b_x, b_y As Double
        If Pr < 0 Then
            b_x = 1.0#
            b_y = 1.0#
        Else
            '  x - x
            If mLcolx = 0 Then
                b_x = 1.0#
            Else
                Pe_x = mPi ^ 2 * mE_Young * mS.Ixx / (mLcolx ^ 2)
                b_x = Math.Max(mCmx / (1 - alph * mPu / Pe_x), 1.0#)
            End If
            '  y - y
            If mLcoly = 0 Then
                b_y = 1.0#
            Else
                Pe_y = mPi ^ 2 * mE_Young * mS.Iyy / (mLcoly ^ 2)
                b_y = Math.Max(mCmy / (1 - alph * mPu / Pe_y), 1.0#)
            End If
            AddCalcDetails("Pe1 x=" & Format(Pe_x * mcvP, "0.00"))
            AddCalcDetails("Pe1 y=" & Format(Pe_y * mcvP, "0.00"))
        End If
        AddCalcDetails("B1 (x)=" & Format(b_x, "0.00"))
        AddCalcDetails("B1 (y)=" & Format(b_y, "0.00"))
        AddCalcDetails("M(x)= Mrx =" & Format((mB1_Mux * mcvM), "0.00"))
        AddCalcDetails("M(y)= Mry =" & Format((mB1_Muy * mcvM), "0.00") & vbCrLf)
    End Sub

    ''' <summary>
    ''' Nominal tension yield Pn = Fy·Ag, design value Φt·Pn or Pn/Ωt. Example: Fy = 50, Ag = 10
    ''' gives 500 kip, 450 kip under LRFD or 299.4 kip under ASD; H1_, H2_ and H3_ use the design
    ''' value when P is negative.
    ''' </summary>
    Private Sub Chapt_D()
        '   Tension
        mPnt = mFy * mS.Area
        Dim str As String
        If mIsLRFD = True Then
            mPnt_cap = mPhi_t * mPnt
            str = mchrPhi & "t.Pn  = "
        Else
            mPnt_cap = mPnt / mOmega_t
            str = "Pnt/" & mchrOmega & " = "
        End If

        AddCalcDetails("Chapter D tension member.")
        AddCalcDetails("Pnt = " & Format(mPnt * mcvP, "0.00"))
        AddCalcDetails(str & Format(mPnt_cap * mcvP, "0.00") & vbCrLf)
    End Sub

    Private Sub Chapt_E()
        '   Axial compressive capacity (Pnc). E3 flexural buckling, E4 torsional and
        '   flexural-torsional buckling, E7 slender elements.
        '   Sets:
        '       mQ_sa, mFcrx, mFcry, mPnc
        '=====
        Dim FcrEY, FcrEX, FcrFT, FeyBuck, FexBuck, Fe, sglFcr As Double
        Dim lPnc_caption As String

        ' codeOK tracks whether E4 applies; where it does not, Fe is set to −1 as a marker and
        ' FcrFT is never computed.
        Dim codeOK As Boolean
        codeOK = True

        AddCalcDetails("Chapter E compression members.")
        AddCalcDetails("Kx.L/rx = " & Format(mLcolx / mS.rxx, "0.00"))
        AddCalcDetails("Ky.L/ry = " & Format(mLcoly / mS.ryy, "0.00"))
        AddCalcDetails("Kz.L  = " & Format(mLcolz * mcvL, "0.00"))

        ' Q starts at 1 so the E3 and E4 stresses are computed unreduced; the Q found later in
        ' this routine is applied afterwards as a plain multiplier.
        mQ_sa = 1.0#
        '   a) E3 get Fcr for x-x and y-y axis
        AddCalcDetails("E3. Axial, x-x  ")
        ' A zero length means no buckling about that axis, so Fcr takes Fy.
        If mLcolx = 0 Then
            FcrEX = mFy
            AddCalcDetails(" Kx.L=0, set Fcrx = Fy = " & Format(mFy * mcvF, "0.00"))
        Else
            ' Euler stress Fe = π²E/(KL/r)². Example: KL/r = 100 gives π² × 29000/10000 ≈ 28.6
            ' ksi, and at Fy = 50 fncFcr returns 0.658^(50/28.6) × 50 ≈ 24.1 ksi.
            FexBuck = (mPi ^ 2 * mE_Young) / (mLcolx / mS.rxx) ^ 2
            FcrEX = fncFcr(FexBuck, mQ_sa)
            AddCalcDetails("Fex = " & Format(FexBuck * mcvF, "0.00") & _
                           "  Fcrx = " & Format(FcrEX * mcvF, "0.00"))
        End If

        AddCalcDetails("E3. Axial, y-y ")
        If mLcoly = 0 Then
            FcrEY = mFy
            AddCalcDetails(" Ky.L=0, set Fcry = Fy = " & Format(mFy * mcvF, "0.00"))
        Else
            FeyBuck = (mPi ^ 2 * mE_Young) / (mLcoly / mS.ryy) ^ 2
            FcrEY = fncFcr(FeyBuck, mQ_sa)
            AddCalcDetails("Fey = " & Format(FeyBuck * mcvF, "0.00") & _
                           "  Fcry = " & Format(FcrEY * mcvF, "0.00"))
        End If


        '   b) E4 get Fcr by torsional/flexural-torsional buckling
        AddCalcDetails("E4. Torsional and Flexural-torsional.")

        Select Case mS.Shape
            Case "I"
                If mS.IsSingleSymmetricI = True Then
                    Fe = fncFe_E4_5()
                    AddCalcDetails(" Singly symm I . Fe = " & Format(Fe * mcvF, "0.00"))
                Else
                    If mLcolz > mLb Then
                        Fe = fncFe_E4_4(mLcolz)
                        AddCalcDetails(" Doubly symm I, Kz.L > Lb, Fe = " & Format(Fe * mcvF, "0.00"))
                    Else
                        Fe = -1
                        codeOK = False
                        AddCalcDetails(" doubly symm I, Kz.L < Lb, E4 not applicable")
                    End If
                End If

            Case "[]"
                Fe = -1
                codeOK = False
                AddCalcDetails(" RHS/HSS, E4 not applicable")

            Case "["
                Fe = fncFe_E4_5()

            Case "T"
                Fe = fncFe_E4_2()

            Case "O"
                Fe = -1
                codeOK = False
                AddCalcDetails(" Circular section, E4 not applicable")
        End Select

        If codeOK = True Then
            FcrFT = fncFcr(Fe, mQ_sa)
            AddCalcDetails("Fe (flex-tor)= " & Format(Fe * mcvF, "0.00") & _
                           "  Fcr (flex-tor)= " & Format(FcrFT * mcvF, "0.00"))
        End If


        '   c. Get Q (slender factor) for x-x and y-y axis

        AddCalcDetails(vbCrLf & "Check local element compactness to get Q = Qs * Qa using Eq E7-2, E7-3")
        mQ_s = 1.0#
        mQ_a = 1.0#
        ' mQ_s and mQ_a are reset to 1 so each shape helper only has to set the factors it
        ' reduces.
        Select Case mS.Shape
            Case "I", "["
                GetAxialCompactness_I()
            Case "[]"
                GetAxialCompactness_RHS_iterated()

            Case "O"
                ' Qa reduces only when D/t ≥ 29000 × 0.11 / Fy, which is 63.8 at Fy = 50. Below that
                ' Q stays 1.
                If mS.Depth / mS.tweb >= 29000 * 0.11 / mFy Then
                    mQ_a = (1102 / (mFy * (mS.Depth / mS.tweb))) + 2 / 3
                End If
                mQ_s = 1.0

            Case "T"
                GetAxialCompactness_T()
        End Select

        mQ_sa = mQ_s * mQ_a
        AddCalcDetails("Q = Qs * Qa = " & Format(mQ_sa, "0.000"))
        ' Caps Q at 1: at D/t = 63.8 and Fy = 50 the round-section formula gives 1102/(50 × 63.8)
        ' + 2/3 ≈ 1.01.
        If mQ_sa > 1 Then mQ_sa = 1
        AddCalcDetails("Q used = " & Format(mQ_sa, "0.000") & vbCrLf)

        ' Q scales the E3 stresses and the E4 stress alike; when E4 did not apply FcrFT is zero
        ' and its product is not used.
        FcrEX = FcrEX * mQ_sa
        FcrEY = FcrEY * mQ_sa
        sglFcr = Math.Min(FcrEX, FcrEY)
        FcrFT = FcrFT * mQ_sa
        If codeOK = True Then
            AddCalcDetails("E4 is applicable")
            AddCalcDetails("E3. Fcrx =" & Format(FcrEX, "0.000"))
            AddCalcDetails("E3. Fcry =" & Format(FcrEY, "0.000"))
            AddCalcDetails("E4. FcrLTB =" & Format(FcrFT, "0.000"))
            ' When E4 gives the lower stress it replaces both axis values, so Pncx and Pncy both
            ' carry it. Example: Fcrx = 30, Fcry = 25, FcrFT = 20 sets both to 20; with FcrFT = 28
            ' they stay 30 and 25.
            If sglFcr < FcrFT Then
                mFcrx = FcrEX
                mFcry = FcrEY
            Else
                mFcrx = FcrFT
                mFcry = FcrFT
            End If
        Else
            AddCalcDetails("E4 is not applicable")
            AddCalcDetails("E3. Fcrx =" & Format(FcrEX, "0.000"))
            AddCalcDetails("E3. Fcry =" & Format(FcrEY, "0.000"))
            mFcrx = FcrEX
            mFcry = FcrEY
        End If
        ' Nominal strengths per axis; Pnc is the smaller, the value the Chapter H checks compare
        ' against.
        mPncx = mFcrx * mS.Area
        mPncy = mFcry * mS.Area
        mPnc = Math.Min(mPncx, mPncy)

        If mIsLRFD = True Then
            mPnc_cap = mPhi_c * mPnc
            mPncx_cap = mPhi_c * mPncx
            mPncy_cap = mPhi_c * mPncy

            lPnc_caption = mchrPhi & "c.Pn  = Pc = "
        Else
            mPnc_cap = mPnc / mOmega_c
            mPncx_cap = mPncx / mOmega_c
            mPncy_cap = mPncy / mOmega_c

            lPnc_caption = "Pn/" & mchrOmega & "  = Pc = "
        End If

        AddCalcDetails("Pnx = " & Format(mPncx * mcvP, "0.00") & _
                       "   Pny  = " & Format(mPncy * mcvP, "0.00"))
        AddCalcDetails("Pnc = " & Format(mPnc * mcvP, "0.00"))

        AddCalcDetails(lPnc_caption & Format(mPnc_cap * mcvP, "0.00") & vbCrLf)
    End Sub

    ''' <summary>
    ''' Flexural-torsional elastic stress for a tee. xo is the distance from the centroid to the
    ''' flange mid-thickness, taken as the shear centre; ro² = xo² + (Ix + Iy)/A and H = 1 −
    ''' xo²/ro². The result is the smaller root combining the flexural stress Fex, from KyL and ry,
    ''' with the torsional stress Fez = GJ/(A·ro²).
    ''' </summary>
    Private Function fncFe_E4_2() As Double
        '   Tee torsional/flexural-torsional buckling
        '=====
        Dim Fex, Fez, ro_2, xo, H As Double
        xo = mS.Depth - (mS.Tflange1 / 2) - mS.xbar
        ro_2 = ((xo ^ 2) + (mS.Ixx + mS.Iyy) / mS.Area)
        H = 1 - ((xo ^ 2) / ro_2)

        Fex = (Math.PI ^ 2 * mE_Young) / (mLcoly / mS.ryy) ^ 2
        Fez = (mGshear * mS.Jtorsion) / (mS.Area * ro_2)

        ' Example: Fex = 40, Fez = 60, H = 0.8 gives 62.5 × (1 − sqrt(1 − 0.768)) ≈ 32.4 ksi,
        ' below either component.
        fncFe_E4_2 = ((Fex + Fez) / (2 * H)) * (1 - Math.Sqrt(1 - ((4 * Fex * Fez * H) / ((Fex + Fez) ^ 2))))
        AddCalcDetails("E4.(b), Eq(E4-2).")
        AddCalcDetails("xo = " & Format(xo * mcvL, "0.00") & _
                       "   H = " & Format(H, "0.00"))
        AddCalcDetails("Fcry = " & Format(Fex * mcvF, "0.00") & _
                       "   Fcrz = " & Format(Fez * mcvF, "0.00"))
    End Function

    ''' <summary>
    ''' Elastic torsional buckling stress (π²E·Cw/L² + GJ)/(Ix + Iy); Chapt_E passes KzL. A longer
    ''' length shrinks only the warping term, so Fe tends towards GJ/(Ix + Iy).
    ''' </summary>
    Private Function fncFe_E4_4(ByRef columnL As Single) As Double
        '   Doubly sym I (E4-4), rolled or welded
        '=====
        fncFe_E4_4 = ((mPi ^ 2 * mE_Young * mS.Iwarping) / (columnL ^ 2) + (mGshear * mS.Jtorsion)) / (mS.Ixx + mS.Iyy)
    End Function

    Private Sub GetAxialCompactness_T()
        '   Get slender Q_s in compression for T's
        '   Returns: mQ_s 
        '=====
        Dim Q_s_flange, Q_s_stem, b_t, D_t As Double
        AddCalcDetails("Checking E7.1 to get Q for flange and stem of T.")

        With mS
            ' The flange outstand is half the flange width; limits 0.56 and 1.03·sqrt(E/Fy) are
            ' 13.5 and 24.8 at Fy = 50.
            Dim B As Single = .Bflange1 / 2
            b_t = B / .Tflange1
            If b_t < 0.56 * Math.Sqrt(mE_Young / mFy) Then
                Q_s_flange = 1.0#
            ElseIf b_t < 1.03 * Math.Sqrt(mE_Young / mFy) Then
                Q_s_flange = 1.415 - 0.74 * b_t * Math.Sqrt(mFy / mE_Young)
            Else
                Q_s_flange = 20010 / (mFy * (b_t ^ 2))
            End If

            ' The stem uses the full depth over tweb, with limits 0.75 and 1.03·sqrt(E/Fy), 18.1
            ' and 24.8 at Fy = 50.
            Dim D As Single = .Depth
            D_t = D / .tweb
            If D_t < 0.75 * Math.Sqrt(mE_Young / mFy) Then
                Q_s_stem = 1.0#
            ElseIf D_t < 1.03 * Math.Sqrt(mE_Young / mFy) Then
                Q_s_stem = 1.908 - 1.22 * D_t * Math.Sqrt(mFy / mE_Young)
            Else
                Q_s_stem = 20010 / (mFy * (D_t ^ 2))
            End If
        End With


        ' The more slender element governs: Qs is the smaller of the two reductions.
        mQ_s = Math.Min(Q_s_stem, Q_s_flange)
        AddCalcDetails("Flange b/t = " & Format(b_t, "0.00") & "   Qs_f = " & Format(Q_s_flange, "0.00"))
        AddCalcDetails("Stem b/t = " & Format(D_t, "0.00") & "   Qs_s = " & Format(Q_s_stem, "0.00"))
    End Sub

    Private Sub GetAxialCompactness_I()
        '   B4.1 cases 1, 2 and 5.          Get slender Q_sa in compression for I's and channels
        '   Returns: mQ_s and mQ_a
        '=====
        Dim flange, f1, f2, Qs1, Qs2 As Double
        Dim web, kc As Double
        Dim Be As Double
        Dim f, f_2, A_c As Double

        AddCalcDetails("Checking Table B4.1, cases 1, 2 and 5 for I or [.")

        '   a) flange
        With mS
            web = fnc_hwebx()
            ' kc depends on the web h/tw and is used only by the welded branch of
            ' fncQs_B4_Cases_1_2.
            kc = fncKc(web, mS.tweb)
            If .Shape = "I" Then
                f1 = .Bflange1 / 2
                f2 = .Bflange2 / 2
                Dim t_b_1, t_b_2 As Double
                t_b_1 = f1 / .Tflange1
                t_b_2 = f2 / .Tflange2
                Qs1 = fncQs_B4_Cases_1_2(t_b_1, kc)
                Qs2 = fncQs_B4_Cases_1_2(t_b_2, kc)
                AddCalcDetails("flange 1 (top) b/t =" & Format(t_b_1, "0.00") & "  Qs1 = " & Format(Qs1, "0.000"))
                AddCalcDetails("flange 2 (bot) b/t =" & Format(t_b_2, "0.00") & "  Qs2 = " & Format(Qs2, "0.000"))
                mQ_s = Math.Min(Qs1, Qs2)
            Else
                flange = .Bflange
                f1 = flange / .Tflange1
                AddCalcDetails("flange  b/t =" & Format(f1, "0.00"))
                mQ_s = fncQs_B4_Cases_1_2(f1, kc)
            End If

            '   b) Web
            Dim lambda_r As Double = web / .tweb
            AddCalcDetails("web h/t =" & Format(lambda_r, "0.00"))

            '   Table B4.1, case 5. Iterate to get Be
            If lambda_r >= 1.49 * msqrE_Fy Then
                '   Iterate to get effective web width and stress.
                f = (mPu / mS.Area)

                ' Reached when h/tw ≥ 1.49·sqrt(E/Fy), 35.9 at Fy = 50. The first effective width
                ' uses the gross-area stress f = Pr/Ag; a zero or tension load gives f ≤ 0 and the
                ' full web.
                Be = fncBe_E7_17(f, web, .tweb)
                If Be >= web Then
                    AddCalcDetails("Web axial stress is low, Be = h, Qa = 1")
                    mQ_a = 1.0#
                Else
                    AddCalcDetails("Web of I is slender in uniform compression. Iterate f. ")
                    AddCalcDetails("Stress before iteration, f = Pr/Ag = " & Format(f * mcvF, "0.00"))
                    ' Each pass removes the ineffective strip (h − be)·tw from the area,
                    ' recomputes f on that smaller area and a new be, and stops when successive be
                    ' values agree within 1%. A higher f narrows be, so the area shrinks until it
                    ' settles.
                    Do While True
                        A_c = .Area - ((web - Be) * .tweb)
                        f = mPu / A_c
                        f_2 = fncBe_E7_17(f, web, .tweb)
                        Debug.Print("f = Pr/Ae = " & f.ToString("0.000") & _
                                    "     B1/B = " & (f_2 / Be).ToString("0.000"))
                        If f_2 / Be > 0.99 And f_2 / Be < 1.01 Then
                            Be = f_2
                            Exit Do
                        End If
                        Be = f_2
                    Loop
                    ' Qa is effective over gross area. Example: A = 20, h = 40, be = 30, tw = 0.3
                    ' gives (20 − 3)/20 = 0.85.
                    mQ_a = (.Area - ((web - Be) * .tweb)) / .Area
                    AddCalcDetails("Stress iterated, f = Pr/Aeff = " & Format(f * mcvF, "0.00"))
                    AddCalcDetails("Be=" & Format(Be * mcvL, "0.00") & "     Qa = " & Format(mQ_a, "0.000"))
                    AddWarning("Web is slender in uniform compression")
                End If

            Else
                mQ_a = 1.0#
                AddCalcDetails("Web of I, [ is non compact in uniform compression")
            End If
        End With
    End Sub

    Private Sub GetAxialCompactness_RHS_iterated()
        '   B4.1 cases 12 and 14. Rectangular HSS (RHS)
        '   Iterates the effective area to get the slenderness factor Q_a
        '=====
        Dim FlangeNC As Boolean = False 'True = flange (x-x) is slender
        Dim WebNC As Boolean = False  'True = web (x-x) is slender
        Dim flange As Double
        Dim web As Double
        Dim sngArea, stressAv As Double
        AddCalcDetails("Checking TableB4.1, cases 12 and 14 for HSS (RHS).")
        With mS
            ' Flat widths subtract two wall thicknesses when fabricated and three otherwise.
            ' Example: an 8 in wall 0.5 thick, not fabricated, gives 8 − 1.5 = 6.5, so b/t = 13.
            If .Fabricated = True Then
                flange = .Bflange - 2 * .Tflange
                web = .Depth - 2 * .Tflange
            Else
                flange = .Bflange - 3 * .Tflange
                web = .Depth - 3 * .Tflange
            End If
            Dim lambda_f As Double = flange / mS.Tflange
            Dim lambda_w As Double = web / mS.tweb
            ' stress = Pr / area
            stressAv = (mPu / mS.Area)
            ' Walls of equal thickness use the fixed limits 1.12 and 1.4·sqrt(E/Fy), 27.0 and 33.7
            ' at Fy = 50; otherwise each wall is judged against 1.49·sqrt(E/f) with f the
            ' gross-area stress, so a lighter load raises the limit.
            If .Tflange = .tweb Then
                If lambda_f <= 1.12 * msqrE_Fy Then
                    AddCalcDetails("Flange (x-x) is compact in uniform compression")
                ElseIf lambda_f <= 1.4 * msqrE_Fy Then
                    AddCalcDetails("Flange (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Flange (x-x) of HSS (RHS) is slender in uniform compression")
                    FlangeNC = True
                End If

                If lambda_w <= 1.12 * msqrE_Fy Then
                    AddCalcDetails("Web (x-x) is compact in uniform compression")
                ElseIf lambda_w <= 1.4 * msqrE_Fy Then
                    AddCalcDetails("Web (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Web (x-x) of HSS (RHS) is slender in uniform compression")
                    WebNC = True
                End If
            Else
                If lambda_f <= 1.49 * Math.Sqrt(mE_Young / stressAv) Then    ' (E7.2(a))
                    AddCalcDetails("Flange (x-x) is compact in uniform compression (E7.2(a))")
                Else
                    AddCalcDetails("Flange (x-x) of HSS (RHS) is slender in uniform compression")
                    FlangeNC = True
                End If

                If lambda_w <= 1.49 * Math.Sqrt(mE_Young / stressAv) Then    ' (E7.2(a))
                    AddCalcDetails("Web (x-x) is compact in uniform compression (E7.2(a)")
                Else
                    AddCalcDetails("Web (x-x) of HSS (RHS) is slender in uniform compression")
                    WebNC = True
                End If
            End If

            ' Only when a wall is slender: each pass takes be for flanges and webs at the current
            ' stress, removes 2(b − be)t for each pair, recomputes the stress on the reduced area
            ' and repeats until the area changes by less than 1% between passes.
            If FlangeNC = True Or WebNC = True Then
                Dim AreaStart, Be, BeW, AreaTot, W_1, W_2 As Double
                AreaStart = mS.Area
                AddCalcDetails("Web of RHS is slender in uniform compression ")
                AddCalcDetails("Stress before iteration, f = Pr/Ag = " & Format(stressAv * mcvF, "0.00"))
                Do While True
                    If .Tflange = .tweb Then
                        Be = fncBe_E7_18(stressAv, flange, .Tflange)
                        BeW = fncBe_E7_18(stressAv, web, .tweb)
                    Else
                        Be = fncBe_E7_17(stressAv, flange, .Tflange)
                        BeW = fncBe_E7_17(stressAv, web, .tweb)
                    End If

                    W_1 = 2 * (flange - Be) * .Tflange
                    W_2 = 2 * (web - BeW) * .tweb
                    AreaTot = .Area - W_1 - W_2
                    sngArea = AreaTot / AreaStart

                    If sngArea > 0.99 And sngArea < 1.01 Or sngArea > 0.99 And sngArea < 1.01 Then
                        ' At exit AreaStart still holds the previous pass's area, within 1% of
                        ' AreaTot, and Qa is that area over the gross area.
                        mQ_a = AreaStart / mS.Area
                        AreaStart = AreaTot
                        stressAv = mPu / AreaTot
                        Exit Do
                    End If
                    stressAv = mPu / AreaTot
                    AreaStart = AreaTot
                Loop
                AddCalcDetails("Stress iterated, f = Pr/Aeff = " & Format(stressAv * mcvF, "0.00"))
                AddCalcDetails("Qa = " & Format(mQ_a, "0.000"))
                AddWarning("Web is slender in uniform compression")
            End If
        End With
    End Sub

    Private Sub GetAxialCompactness_RHS(ByRef lFcr As Double)

        '   B4.1 cases 12 and 14. Rectangular HSS (RHS)
        '   Gets the slenderness factor Q_a from the effective widths at stress lFcr
        '=====
        AddCalcDetails("Checking TableB4.1, cases 12 and 14 for HSS (RHS).")
        With mS
            Dim flange, web As Double
            If .Fabricated Then
                flange = .Bflange - (2 * .Tflange)
                web = .Depth - (2 * .Tflange)
            Else
                flange = .Bflange - (3 * .Tflange)
                web = .Depth - (3 * .Tflange)
            End If
            Dim flange_t, web_t As Double

            ' Area losses stay zero unless a wall is found slender below.
            flange_t = 0
            web_t = 0

            Dim lambda_r As Double = flange / mS.Tflange
            AddCalcDetails("flange h/t =" & Format(lambda_r, "0.00"))
            ' Equal wall thickness uses the fixed 1.12 and 1.4·sqrt(E/Fy) limits with E7-18;
            ' unequal thickness uses 1.49·sqrt(E/Fy) with E7-17.
            If .Tflange = .tweb Then
                If lambda_r <= 1.12 * msqrE_Fy Then
                    AddCalcDetails("Flange (x-x) is compact in uniform compression")
                ElseIf lambda_r <= 1.4 * msqrE_Fy Then
                    AddCalcDetails("Flange (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Flange (x-x) of HSS (RHS) is slender in uniform compression")
                    flange_t = .Tflange * .Bflange - (.Tflange * fncBe_E7_18(lFcr, flange, .Tflange))
                    AddWarning("Flange (x-x) is SL in uniform comp.")
                End If
            Else
                If lambda_r <= 1.49 * msqrE_Fy Then    ' (E7.2(a))
                    AddCalcDetails("Flange (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Flange (x-x) is slender in uniform compression")
                    flange_t = .Tflange * .Bflange - (mS.Tflange * fncBe_E7_17(lFcr, flange, .Tflange))
                    AddWarning("Flange (x-x) is SL in uniform comp.")
                End If
            End If

            lambda_r = web / .tweb
            AddCalcDetails("web h/t =" & Format(lambda_r, "0.00"))
            If .Tflange = .tweb Then
                If lambda_r <= 1.12 * msqrE_Fy Then
                    AddCalcDetails("Web (x-x) is compact in uniform compression")
                ElseIf lambda_r <= 1.4 * msqrE_Fy Then
                    AddCalcDetails("Web (x-x) is non compact in uniform compression")
                Else
                    web_t = web * .tweb - (.tweb * fncBe_E7_18(lFcr, web, .tweb))
                    AddCalcDetails("Web (x-x) is slender in uniform compression")
                    AddWarning("Web (x-x) is SL in uniform compression")
                End If
            Else
                If lambda_r <= 1.49 * msqrE_Fy Then
                    AddCalcDetails("Web (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Web (x-x) is slender in uniform compression")
                    web_t = web * .tweb - (.tweb * fncBe_E7_17(lFcr, web, .tweb))
                    AddWarning("Web (x-x) is SL in uniform compression")
                End If
            End If

            mQ_s = 1.0#
            ' Two flanges and two webs each lose their computed area. Example: A = 10, flange loss
            ' 0.4, web loss 0.2 gives (10 − 0.8 − 0.4)/10 = 0.88.
            mQ_a = (.Area - (2 * flange_t) - (2 * web_t)) / .Area
        End With
    End Sub

    ''' <summary>
    ''' Inelastic (E3-2, E7-2) when Fe ≥ 0.44·Q·Fy, elastic 0.877·Fe otherwise. Example Q = 1, Fy =
    ''' 50: Fe = 100 is above 22 and gives 0.658^0.5 × 50 ≈ 40.6 ksi; Fe = 20 is below and gives
    ''' 17.5 ksi. The ByRef arguments are not modified.
    ''' </summary>
    Private Function fncFcr(ByRef lFe As Double, ByRef Q As Double) As Double
        '   Critical stress from the elastic buckling stress
        '=====
        If lFe >= 0.44 * Q * mFy Then
            fncFcr = Q * (0.658 ^ (Q * mFy / lFe)) * mFy
            AddCalcDetails("Fcr using (E3-2), (E7-2)")
        Else
            fncFcr = 0.877 * lFe
            AddCalcDetails("Fcr using (E3-3), (E7-3)")
        End If
    End Function

    Private Function fncQs_B4_Cases_1_2(ByRef B_T As Double, ByRef kc As Double) As Double
        '   Evaluate slender element (flanges of I or C)
        Dim Qs As Double
        AddCalcDetails("Getting slender element Q for I or [. (Table B4.1 and E7.1)")
        ' Welded flanges use limits scaled by kc: with kc = 0.4 and Fy = 50, sqrt(0.4 × 29000/50)
        ' ≈ 15.2, so b/t ≤ 9.75 gives Qs = 1 and b/t ≥ 17.8 uses the elastic formula. Rolled
        ' limits are 13.5 and 24.8 at Fy = 50.
        If mS.Fabricated = True Then
            '   welded
            AddCalcDetails("kc (table B4.1) = " & Format(kc, "0.00"))
            If B_T <= 0.64 * Math.Sqrt(kc * mE_Young / mFy) Then
                Qs = 1
                AddCalcDetails("Welded, flange is noncompact, table B4.1 case 2")
            ElseIf B_T < 1.17 * Math.Sqrt(kc * mE_Young / mFy) Then
                Qs = 1.415 - 0.65 * B_T * Math.Sqrt(mFy / (mE_Young * kc))
                AddCalcDetails("welded,  b/t = " & Format(B_T, "0.0") & " < 1.17/(E.kc/Fy)^0.5  (E7-8)")
            ElseIf B_T >= 1.17 * Math.Sqrt(kc * mE_Young / mFy) Then
                Qs = (0.9 * mE_Young * kc) / (mFy * (B_T ^ 2))
                AddCalcDetails("welded,  b/t = " & Format(B_T, "0.00") & " > 1.17*(E.kc/Fy)^0.5  (E7-9)")
            Else
                AddCalcDetails("welded,  b/t = " & Format(B_T, "0.00") & " fncQs_B4_Cases_1_2, compactness not set")
            End If
        Else
            ' Rolled
            If B_T <= 0.56 * msqrE_Fy Then
                Qs = 1
                AddCalcDetails("Rolled, flange is compact, table B4.1 case 1")
            ElseIf B_T < 1.03 * msqrE_Fy Then
                Qs = 1.415 - 0.74 * B_T * Math.Sqrt(mFy / mE_Young)
                AddCalcDetails("Rolled,  b/t = " & Format(B_T, "0.0") & " < 1.03*(E/Fy)^0.5  (E7-5)")
            ElseIf B_T >= 1.03 * msqrE_Fy Then
                Qs = 20010 / (mFy * (B_T ^ 2))
                AddCalcDetails("Rolled,  b/t = " & Format(B_T, "0.00") & " > 1.03*(E/Fy)^0.5  (E7-6)")
            Else
                AddCalcDetails("Rolled,  b/t = " & Format(B_T, "0.00") & "  compactness not set")
            End If
        End If
        fncQs_B4_Cases_1_2 = Qs

        AddCalcDetails("Qs = " & Format(Qs, "0.00"))
    End Function
#End Region
#Region "Chapter F. Flexure strength"

    ''' <summary>
    ''' Picks the Chapter F section by shape and compactness, takes the smallest limit-state moment
    ''' about each axis, then turns them into design strengths. Chapt_B runs first because every
    ''' branch below reads the flags it sets.
    ''' </summary>
    Private Sub Chapt_F()
        '   Chapt F
        '=====
        Chapt_B()  'Compactness table B4.1

        Dim Mnx_YLD, Mnx_LTB, Mnx_FLB, Mnx_TFY As Double
        Dim Mny_YLD, Mny_FLB As Double
        Dim Mn_WLB As Double
        Dim Mn_cap_lbl, Mn_capY_lbl As String

        AddCalcDetails("Chapter F Flexure")
        Select Case mS.Shape
            Case "I", "["
                If mS.IsSingleSymmetricI Then
                    If mWebXisSL = False Then
                        F4_(Mnx_YLD, Mnx_LTB, Mnx_FLB, Mnx_TFY)
                        mMnx = Math.Min(Math.Min(Mnx_YLD, Mnx_LTB), Math.Min(Mnx_FLB, Mnx_TFY))
                    Else
                        F5_(Mnx_YLD, Mnx_LTB, Mnx_FLB, Mnx_TFY)
                        mMnx = Math.Min(Math.Min(Mnx_YLD, Mnx_LTB), Math.Min(Mnx_FLB, Mnx_TFY))
                    End If
                Else
                    If mFlangeXisC = True And mWebXisC = True Then
                        F2_(Mnx_YLD, Mnx_LTB)
                        mMnx = Math.Min(Mnx_YLD, Mnx_LTB)
                    ElseIf (mFlangeXisNC = True Or mFlangeXisSL = True) And mWebXisC = True Then
                        F3_(Mnx_LTB, Mnx_FLB)
                        mMnx = Math.Min(Mnx_LTB, Mnx_FLB)
                    ElseIf (mFlangeXisC = True Or mFlangeXisNC = True Or _
                            mFlangeXisSL = True) And (mWebXisC = True Or mWebXisNC = True) Then
                        F4_(Mnx_YLD, Mnx_LTB, Mnx_FLB, Mnx_TFY)
                        mMnx = Math.Min(Math.Min(Mnx_YLD, Mnx_LTB), Math.Min(Mnx_FLB, Mnx_TFY))
                    ElseIf (mFlangeXisC = True Or mFlangeXisNC = True Or _
                            mFlangeXisSL = True) And mWebXisSL = True Then
                        F5_(Mnx_YLD, Mnx_LTB, Mnx_FLB, Mnx_TFY)
                        mMnx = Math.Min(Math.Min(Mnx_YLD, Mnx_LTB), Math.Min(Mnx_FLB, Mnx_TFY))
                    End If
                End If

                ' bending about y-axis
                F6_(Mny_YLD, Mny_FLB)
                mMny = Math.Min(Mny_YLD, Mny_FLB)

            Case "[]"
                '   RHS
                F7_("X", Mnx_YLD, Mnx_FLB, Mn_WLB)
                ' The same three output variables serve both axes, so the x result is taken before
                ' the y call overwrites them.
                mMnx = Math.Min(Math.Min(Mnx_YLD, Mnx_FLB), Mn_WLB)
                F7_("Y", Mnx_YLD, Mnx_FLB, Mn_WLB)
                mMny = Math.Min(Math.Min(Mnx_YLD, Mnx_FLB), Mn_WLB)

            Case "O"
                '   CHS
                F8_(Mn_WLB, Mnx_YLD)
                mMnx = Math.Min(Mn_WLB, Mnx_YLD)
                ' A round section has the same strength about every axis.
                mMny = mMnx

            Case "T"
                '   single symm shape. ie "T"
                F9_(Mnx_YLD, Mny_YLD)
                mMnx = Mnx_YLD
                mMny = Mny_YLD
        End Select

        ' LRFD multiplies by Φb, ASD divides by Ωb. Example: Mn = 4000 kip-in gives 3600 or
        ' 2395.2.
        If mIsLRFD = True Then
            mMnx_cap = mPhi_b * mMnx
            Mn_cap_lbl = mchrPhi & "b.Mnx  = Mcx = "
            mMny_cap = mPhi_b * mMny
            Mn_capY_lbl = mchrPhi & "b.Mny  = Mcy = "
        Else
            mMnx_cap = mMnx / mOmega_b
            Mn_cap_lbl = "Mnx/" & mchrOmega & "  = Mcx = "
            mMny_cap = mMny / mOmega_b
            Mn_capY_lbl = "Mny/" & mchrOmega & "  = Mcy = "
        End If

        AddCalcDetails(vbCrLf & "Mnx = " & Format(mMnx * mcvM, "0.00"))
        AddCalcDetails(Mn_cap_lbl & Format(mMnx_cap * mcvM, "0.00") & vbCrLf)
        AddCalcDetails("Mny = " & Format(mMny * mcvM, "0.00"))
        AddCalcDetails(Mn_capY_lbl & Format(mMny_cap * mcvM, "0.00") & vbCrLf)
    End Sub

    ''' <summary>
    ''' Yield moment Fy × Sxx: in this class Sxx and Syy act as plastic moduli and Zxx and Zyy as
    ''' elastic ones, as the F6 report lines state. A zero Lb skips lateral-torsional buckling and
    ''' returns the yield moment for both limit states.
    ''' </summary>
    Private Sub F2_(ByRef lMnxY As Double, ByRef lMnxLTB As Double)
        Dim strEqn As String
        strEqn = ""
        AddCalcDetails("Using F2.")
        lMnxY = mFy * mS.Sxx
        AddCalcDetails("Mn Yield (F2-1) = " & Format(lMnxY * mcvM, "0.00"))
        If mLb = 0 Then
            lMnxLTB = lMnxY
            mChaptF_eqn = "F2-1"
            AddCalcDetails("Lb=0, LTB not considered")
        Else
            F2_2(lMnxLTB, strEqn)
            mChaptF_eqn = strEqn
        End If
    End Sub

    Private Sub F2_2(ByRef lMnxLTB As Double, ByRef eqn As String)
        '   Lateral-torsional buckling, F2-1 to F2-4. Sets mLp and mLr
        Dim Mu, Mp, Fr As Double
        Dim rts As Double
        Dim h1 As Double
        Dim c As Double
        AddCalcDetails("Using F2.2")
        Mp = mFy * mS.Sxx
        ' Lp = 1.76·ry·sqrt(E/Fy); ry = 2 at Fy = 50 gives about 84.8 in.
        mLp = fncLpF2_5()
        h1 = mS.Depth - mS.Tflange

        ' rts² = sqrt(Iy·Cw)/Sx, with the elastic Zxx as Sx.
        rts = Math.Sqrt(Math.Sqrt(mS.Iyy * mS.Iwarping) / mS.Zxx)

        Select Case mS.Shape
            Case "I"
                '   doubly symmetric I
                c = 1.0#
            Case "["
                c = h1 / 2 * Math.Sqrt(mS.Iyy / mS.Iwarping)
        End Select

        mLr = (1.95 * rts * mE_Young / (0.7 * mFy) * Math.Sqrt(mS.Jtorsion * c / (mS.Zxx * h1) + Math.Sqrt((mS.Jtorsion * c / (mS.Zxx * h1)) ^ 2 + 6.76 * (0.7 * mFy / mE_Young) ^ 2)))

        ' Fr is the elastic critical stress (F2-4) used past Lr; Lb = 0 would divide by zero, so
        ' Fr takes Fy instead.
        If mLb = 0 Then
            Fr = mFy
            mChaptF_eqn = "F2-0"
        Else
            Mu = mCb * 9.869604378534024 * mE_Young / (mLb / rts) ^ 2 * Math.Sqrt(1 + 0.078 * mS.Jtorsion * c / (mS.Zxx * h1) * (mLb / rts) ^ 2)
            Fr = Mu
        End If

        AddCalcDetails("F2.2")
        AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))
        AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))
        If mCb > 1 Then AddWarning("Default Cb = 1.0 has been overwritten")
        ' Three ranges: up to Lp the plastic moment; between Lp and Lr a straight line from Mp to
        ' 0.7·Fy·Sx, times Cb; beyond Lr Fcr·Sx; both reduced values are capped at Mp. Example: Mp
        ' = 1000, 0.7·Fy·Sx = 600, Lp = 100, Lr = 300, Lb = 200, Cb = 1 gives 1000 − 400 × 0.5 =
        ' 800.
        If mLb <= mLp Then
            lMnxLTB = Mp
        ElseIf mLp < mLb And mLb <= mLr Then
            lMnxLTB = mCb * (Mp - (Mp - (0.7 * mFy * mS.Zxx)) * (mLb - mLp) / (mLr - mLp))
            AddCalcDetails("F2.2(b) Mn = " & Format(lMnxLTB * mcvM, "0.00"))
            lMnxLTB = Math.Min(lMnxLTB, Mp)
            AddCalcDetails("Mn used = " & Format(lMnxLTB * mcvM, "0.00"))
            eqn = "F2-2"
        Else
            lMnxLTB = (Fr * mS.Zxx)
            AddCalcDetails("Fcr = " & Format(Fr * mcvF, "0.00"))
            AddCalcDetails("F2.2(c) Mn = " & Format(lMnxLTB * mcvM, "0.00"))
            lMnxLTB = Math.Min(lMnxLTB, Mp)
            AddCalcDetails("Mn used = " & Format(lMnxLTB * mcvM, "0.00"))
            eqn = "F2-3"
        End If

        ' Relabels the result F2-1 when Lb ≤ Lp, since yielding then governs.
        If mLb <= mLp Then
            AddCalcDetails("Lb<=Lp, LTB not considered")
            eqn = "F2-1"
        Else
            AddCalcDetails("Mnx LTB = " & Format(lMnxLTB * mcvM, "0.00") & "    " & eqn)
        End If

    End Sub

    ''' <summary>
    ''' Also used by F3_ to decide whether lateral-torsional buckling applies at all.
    ''' </summary>
    Private Function fncLpF2_5() As Double
        '   F2.2
        fncLpF2_5 = 1.76 * mS.ryy * msqrE_Fy
    End Function

    Private Sub F3_(ByRef lMnxLTB As Double, ByRef lMnxFLB As Double)
        '   Doubly symmetric I with compact web and noncompact or slender flanges
        '       LTB from F2.2
        '       FLB from F3-1, F3-2
        '   Uses: mCb, mLb
        '===
        Dim strEqn_LTB, strEqn_FLB As String
        strEqn_LTB = ""
        strEqn_FLB = ""

        AddCalcDetails("F3.")
        AddCalcDetails("LTB, uses (F2-2).")
        ' LTB is checked only past Lp, so mLp and mLr are refreshed by F2_2 only in that case.
        If mLb <= Me.fncLpF2_5() Then
            AddCalcDetails("Lb<=Lp, LTB not considered")
            lMnxLTB = (mS.Sxx * mFy)
        Else
            F2_2(lMnxLTB, strEqn_LTB)
        End If


        '   FLB
        AddCalcDetails("FLB")

        Dim FlangeStress, lambda, lambda_p, lambda_r As Double
        ' FlangeStress holds the plastic moment Fy·Sxx, the upper end of the F3-1 interpolation.
        FlangeStress = (mS.Sxx * mFy)

        lambda = ((0.5 * mS.Bflange) / mS.Tflange)
        lambda_p = fncLambda10_11_p()
        lambda_r = fncLambda10_11_r()

        ' Noncompact: a straight line from Mp at λpf to 0.7·Fy·Sx at λrf. Example: λ = 12, λpf =
        ' 9.15, λrf = 24.08, Mp = 1000, 0.7·Fy·Sx = 600 gives 1000 − 400 × 2.85/14.93 ≈ 924.
        If mFlangeXisNC = True Then
            lMnxFLB = FlangeStress - (FlangeStress - (0.7 * mFy * mS.Zxx)) * (lambda - lambda_p) / (lambda_r - lambda_p)
            strEqn_FLB = "F3-1"
        ElseIf mFlangeXisSL = True Then
            ' Elastic flange buckling, with kc taken from the clear web height and the web
            ' thickness.
            lMnxFLB = ((26100 * fncKc(fnc_hwebx(), mS.tweb)) * mS.Zxx / (lambda ^ 2))
            strEqn_FLB = "F3-2"
        Else
            MsgBox("sub F3, flange compactness not found.", MsgBoxStyle.Critical)
        End If

        AddCalcDetails("MnxFLB = " & Format(lMnxFLB * mcvM, "0.00"))

        ' The label follows whichever limit state is lower; Chapt_F takes the numerical minimum
        ' itself.
        If lMnxLTB < lMnxFLB Then
            mChaptF_eqn = strEqn_LTB
        Else
            mChaptF_eqn = strEqn_FLB
        End If

    End Sub

    Private Sub F4_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
        '   I shapes with compact or noncompact web. F4-1 to F4-16
        '   Returns the limit state moments. Sets mLp, mLr and mChaptF_eqn
        '=====
        Dim Afc, b, tf As Single
        Dim hc, hc_tw, lambda_pw, lambda_rw As Double
        Dim Iyc, Fl, h1, ho, h_web, aw, rt, J_LTB, Fcr As Double
        Dim lambda_f, lambda_pf, lambda_rf As Double
        Dim Mp, Myc, Myt, Rpc, Rpt, Mn_gov As Double
        Dim Lr_1, Lr_2, Lr_3 As Double
        Dim Sxc, Sxt As Double
        Dim strEqn_LTB, strEqn_FLB, strEqn_TFY As String
        strEqn_LTB = ""
        strEqn_FLB = ""
        strEqn_TFY = ""
        ' CompressionFlangeIs = 1 puts flange 1 and the top modulus in compression; any other
        ' value takes flange 2 and the bottom modulus.
        If mS.CompressionFlangeIs = 1 Then
            Sxc = mS.ZmajorTop
            Sxt = mS.ZmajorBot
            Afc = mS.Bflange1 * mS.Tflange1
            b = mS.Bflange1
            tf = mS.Tflange1
            hc = mS.AISC2005_hc1
        Else
            Sxc = mS.ZmajorBot
            Sxt = mS.ZmajorTop
            Afc = mS.Bflange2 * mS.Tflange2
            b = mS.Bflange2
            tf = mS.Tflange2
            hc = mS.AISC2005_hc2
        End If
        ' Iyc of the compression flange, used for the rule that drops J in the elastic LTB
        ' formula.
        Iyc = tf * b ^ 3 / 12
        ' FL from the ratio of tension to compression moduli; see fncFL.
        Fl = fncFL(Sxt, Sxc)
        AddCalcDetails("F4.")
        AddCalcDetails("Compression flange yield")
        Myc = mFy * Sxc
        ' Mp is limited to 1.6·Sxc·Fy; Rpc then scales the compression-flange yield moment Myc =
        ' Fy·Sxc.
        Mp = Math.Min(mS.Sxx * mFy, 1.6 * Sxc * mFy)
        hc_tw = hc / mS.tweb
        If mS.IsSingleSymmetricI = True Then
            lambda_pw = fncLambda16_pw()
            lambda_rw = fncLambda16_rw()
        Else
            lambda_pw = fncLambda15_pw()
            lambda_rw = fncLambda15_rw()
        End If
        AddCalcDetails("Myc = " & Format(Myc * mcvM, "0.00") & _
                       "     Mp = " & Format(Mp * mcvM, "0.00"))
        ' Rpc is Mp/Myc for a compact web and falls linearly towards 1 as hc/tw rises from λpw to
        ' λrw. Example: Mp/Myc = 1.3 with hc/tw halfway gives 1.3 − 0.3 × 0.5 = 1.15.
        If hc / mS.tweb <= lambda_pw Then
            Rpc = Mp / Myc
        Else
            Rpc = Mp / Myc - (Mp / Myc - 1) * (hc_tw - lambda_pw) / (lambda_rw - lambda_pw)
            AddCalcDetails("Rpc = " & Format(Rpc, "0.00"))
            If Rpc > Mp / Myc Then Rpc = Mp / Myc
            AddCalcDetails("Rpc used = " & Format(Rpc, "0.00"))
        End If
        lMnxY = Rpc * Myc
        mChaptF_eqn = "F4-1"
        AddCalcDetails("Mnx yield (F4-1) = " & Format(lMnxY * mcvM, "0.00"))

        '   LTB   -  F4.2
        AddCalcDetails("LTB F4.2")
        ' rt uses aw = hc·tw/Afc, h0 the distance between flange centroids and h the clear web
        ' height.
        h1 = mS.Depth
        ho = h1 - (mS.Tflange1 + mS.Tflange2) / 2
        h_web = fnc_hwebx()
        aw = hc * mS.tweb / Afc
        rt = b / Math.Sqrt(12 * (ho / h1 + aw * h_web ^ 2 / (6 * ho * h1)))
        ' Example: rt = 2.5 at Fy = 50 gives Lp = 1.1 × 2.5 × 24.08 ≈ 66.2 in.
        mLp = 1.1 * rt * msqrE_Fy
        Lr_1 = 1.95 * rt * mE_Young / Fl
        Lr_2 = Math.Sqrt(mS.Jtorsion / (Sxc * ho))
        Lr_3 = 1 + 6.76 * (Fl * Sxc * ho / (mE_Young * mS.Jtorsion)) ^ 2
        mLr = Lr_1 * Lr_2 * Math.Sqrt(1 + Math.Sqrt(Lr_3))
        AddCalcDetails("rt = " & Format(rt * mcvL, "0.00"))
        AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))
        AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))
        If mLb <= mLp Then
            lMnxLTB = lMnxY
            AddCalcDetails("Lb<=Lp, LTB not considered")
        ElseIf mLb <= mLr Then
            lMnxLTB = mCb * (Rpc * Myc - (Rpc * Myc - Fl * Sxc) * (mLb - mLp) / (mLr - mLp))
            AddCalcDetails("Mn LTB = " & Format(lMnxLTB * mcvM, "0.00"))
            If lMnxLTB > Rpc * Myc Then lMnxLTB = Rpc * Myc
            AddCalcDetails("Mn LTB used = (F4-2) =" & Format(lMnxLTB * mcvM, "0.00"))
            strEqn_LTB = "F4-2"
        Else
            '   J is taken as zero when Iyc/Iy < 0.23
            If Iyc / mS.Iminor < 0.23 Then
                J_LTB = 0
            Else
                J_LTB = mS.Jtorsion
            End If

            Fcr = mCb * 9.869604378534024 * mE_Young / (mLb / rt) ^ 2 * Math.Sqrt(1 + 0.078 * J_LTB / (Sxc * ho) * (mLb / rt) ^ 2)

            lMnxLTB = Fcr * Sxc
            AddCalcDetails("Mn LTB = " & Format(lMnxLTB * mcvM, "0.00"))
            If lMnxLTB > Rpc * Myc Then lMnxLTB = Rpc * Myc
            AddCalcDetails("Mn LTB used = (F4-3) =" & Format(lMnxLTB * mcvM, "0.00"))
            strEqn_LTB = "F4-3"

        End If

        ' Mn_gov and the label track which limit state is lowest so mChaptF_eqn names it; the
        ' moments go back to Chapt_F, which takes the minimum.
        Mn_gov = lMnxY
        mChaptF_eqn = "F4-1"
        If mLb <= mLp Then
            'already written above
        ElseIf lMnxLTB < lMnxY Then
            Mn_gov = lMnxLTB
            mChaptF_eqn = strEqn_LTB
        End If


        '   FLB     -   F4.3, (F4-13) and (F4-14)
        lambda_f = 0.5 * b / tf
        lambda_pf = fncLambda10_11_p()
        ' λrf for welded flanges uses this FL rather than 0.7·Fy.
        lambda_rf = fncLambda10_11_r(Fl)
        If mFlangeXisC = True Then
            lMnxFLB = lMnxY
        ElseIf mFlangeXisNC Then
            ' Noncompact flanges interpolate from Rpc·Myc down to FL·Sx between λpf and λrf;
            ' slender ones use the elastic formula with kc from the web.
            lMnxFLB = Rpc * Myc - (Rpc * Myc - Fl * mS.Zxx) * (lambda_f - lambda_pf) / (lambda_rf - lambda_pf)
            strEqn_FLB = "F4-12"
        ElseIf mFlangeXisSL Then
            lMnxFLB = 26100 * fncKc(h_web, mS.tweb) * Sxc / (lambda_f ^ 2)
            strEqn_FLB = "F4-13"
        End If
        If mFlangeXisC = True Then
            AddCalcDetails("Flange is compact, FLB not considered")
        Else
            AddCalcDetails("Mnx FLB = " & Format(lMnxFLB * mcvM, "0.00") & "    " & strEqn_FLB)
        End If


        If mFlangeXisC = True Then
            'already assigned
        ElseIf lMnxFLB < Mn_gov Then
            Mn_gov = lMnxFLB
            mChaptF_eqn = strEqn_FLB
        End If
        '   TFY     -   F4.4, Tension flange yielding
        If Sxt >= Sxc Then
            AddCalcDetails("F4.4. Sxt >= Sxc. Tension flange yielding not considered")
            lMnxTFY = lMnxY
        Else
            ' Tension flange yielding applies only when the tension modulus is smaller; Rpt
            ' mirrors Rpc using Myt = Fy·Sxt.
            AddCalcDetails("Tension flange yielding F4.4")
            Myt = mFy * Sxt
            AddCalcDetails("Myt = " & Format(Myt * mcvM, "0.00"))

            If hc / mS.tweb <= lambda_pw Then
                Rpt = Mp / Myt
            Else
                Rpt = Mp / Myt - (Mp / Myt - 1) * (hc_tw - lambda_pw) / (lambda_rw - lambda_pw)
                AddCalcDetails(" hc/tw>lam_pw, Rpt = " & Format(Rpt, "0.00"))
                If Rpt > Mp / Myt Then Rpt = Mp / Myt
                AddCalcDetails("Rpt used = " & Format(Rpt, "0.00"))
            End If
            lMnxTFY = Rpt * Myt
            strEqn_TFY = "F4-14"
            AddCalcDetails("Mnx TFY = " & Format(lMnxTFY * mcvM, "0.00") & "    " & strEqn_TFY)
        End If

        If Sxt >= Sxc Then
            'nothing
        ElseIf lMnxTFY < Mn_gov Then
            Mn_gov = lMnxTFY
            mChaptF_eqn = strEqn_TFY
        End If

    End Sub

    ''' <summary>
    ''' FL = 0.7·Fy when Sxt/Sxc ≥ 0.7, 0.5·Fy when ≤ 0.5, and Sxt/Sxc·Fy between. Example Fy = 50:
    ''' a ratio of 0.6 gives 30 ksi; the defaults give a ratio of 1 and 35 ksi.
    ''' </summary>
    Private Function fncFL(Optional ByRef Sxt As Double = 1, Optional ByRef Sxc As Double = 1) As Double
        If Sxt / Sxc >= 0.7 Then
            fncFL = 0.7 * mFy
        ElseIf Sxt / Sxc <= 0.5 Then
            fncFL = 0.5 * mFy
        Else
            fncFL = (Sxt / Sxc * mFy)
        End If
    End Function

    Private Sub F5_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
        '   I shapes with slender web. F5-1 to F5-10
        '   Returns the limit state moments. Sets mLp, mLr and mChaptF_eqn
        '=====
        Dim Afc, b, tf As Single
        Dim hc, aw, Rpg, h1, ho, h_web, rt, Fcr As Double
        Dim Mn_gov, lambda_f, lambda_pf, lambda_rf As Double
        Dim Sxc, Sxt As Double
        Dim strEqn_LTB, strEqn_FLB, strEqn_TFY As String

        strEqn_LTB = ""
        strEqn_FLB = ""
        strEqn_TFY = ""
        '   compression flange
        If mS.CompressionFlangeIs = 1 Then
            Sxc = mS.ZmajorTop
            Sxt = mS.ZmajorBot
            Afc = mS.Bflange1 * mS.Tflange1
            b = mS.Bflange1
            tf = mS.Tflange1
            hc = mS.AISC2005_hc1
        Else
            Sxc = mS.ZmajorBot
            Sxt = mS.ZmajorTop
            Afc = mS.Bflange2 * mS.Tflange2
            b = mS.Bflange2
            tf = mS.Tflange2
            hc = mS.AISC2005_hc2
        End If

        AddCalcDetails("F5.")
        '   Bending strength reduction factor Rpg
        aw = hc * mS.tweb / Afc
        ' aw is capped at 10 before Rpg, and Rpg at 1. Example: aw = 2, hc/tw = 200, Fy = 50 gives
        ' 2/1800 × (200 − 137.3) ≈ 0.070, so Rpg ≈ 0.93.
        If aw > 10 Then aw = 10
        Rpg = 1 - aw / (1200 + 300 * aw) * (hc / mS.tweb - 5.7 * msqrE_Fy)
        AddCalcDetails("Rpg calc = " & Format(Rpg, "0.00"))
        If Rpg > 1 Then Rpg = 1
        AddCalcDetails("Rpg used = " & Format(Rpg, "0.00"))

        '   F5.1 compression flange yielding
        lMnxY = (Rpg * mFy * Sxc)
        AddCalcDetails("Mnx Yield = " & Format(lMnxY * mcvM, "0.00"))

        '   F5.2 LTB
        '=====
        h1 = mS.Depth
        ho = h1 - (mS.Tflange1 + mS.Tflange2) / 2
        h_web = fnc_hwebx()
        ' aw is recomputed here without the cap of 10 for use in rt.
        aw = hc * mS.tweb / Afc
        rt = b / Math.Sqrt(12 * (ho / h1 + aw * h_web ^ 2 / (6 * ho * h1)))
        mLp = 1.1 * rt * msqrE_Fy
        ' Lr = π·rt·sqrt(E/0.7Fy), the length where the LTB stress reaches 0.7·Fy.
        mLr = mPi * rt * Math.Sqrt(mE_Young / (0.7 * mFy))

        AddCalcDetails("rt = " & Format(rt * mcvL, "0.00"))
        AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))
        AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))

        If mLb <= mLp Then
            Fcr = mFy
            AddCalcDetails("Lb<=Lp, LTB not considered")
        ElseIf mLb <= mLr Then
            ' Between Lp and Lr the stress drops linearly by up to 0.3·Fy, times Cb; beyond Lr it
            ' is elastic; both are capped at Fy. Example: Fy = 50, Lb midway, Cb = 1 gives 50 −
            ' 7.5 = 42.5 ksi.
            Fcr = mCb * (mFy - 0.3 * mFy * (mLb - mLp) / (mLr - mLp))
            If Fcr > mFy Then Fcr = mFy
            strEqn_LTB = "F5-3"
        ElseIf mLb > mLr Then
            Fcr = mCb * 9.869604378534024 * mE_Young / ((mLb / rt) ^ 2)
            If Fcr > mFy Then Fcr = mFy
            strEqn_LTB = "F5-4"
        Else
            MsgBox("cAISC2010, fall through in F5, LTB", MsgBoxStyle.Critical)
        End If
        lMnxLTB = (Rpg * Fcr * Sxc)

        If mLb > mLp Then
            AddCalcDetails("Mnx LTB = " & Format(lMnxLTB * mcvM, "0.00") & "    " & strEqn_LTB)
        End If

        ' Mn_gov and the labels are bookkeeping for mChaptF_eqn; Chapt_F takes the numerical
        ' minimum of the four moments.
        Mn_gov = lMnxY
        mChaptF_eqn = "F5-1"
        If mLb <= mLp Then
            '   leave as yielding
        Else
            If lMnxLTB < Mn_gov Then
                Mn_gov = lMnxLTB
                mChaptF_eqn = strEqn_LTB
            End If
            Mn_gov = lMnxLTB
            mChaptF_eqn = strEqn_LTB
        End If

        '   F5.3.    FLB    -   F5-8 and F5-9
        '=====
        lambda_f = 0.5 * b / tf
        lambda_pf = fncLambda10_11_p()
        lambda_rf = fncLambda10_11_r(fncFL(Sxt, Sxc))

        If mFlangeXisC = True Then
            Fcr = mFy
            strEqn_FLB = "F5-07"
        ElseIf mFlangeXisNC Then
            ' Noncompact flange stress interpolates from Fy to 0.7·Fy between λpf and λrf; slender
            ' flanges use the elastic kc formula.
            Fcr = mFy - 0.3 * mFy * (lambda_f - lambda_pf) / (lambda_rf - lambda_pf)
            strEqn_FLB = "F5-8"
        ElseIf mFlangeXisSL Then
            Fcr = (26100 * fncKc(h_web, mS.tweb)) / (lambda_f ^ 2)
            strEqn_FLB = "F5-9"
        Else
            MsgBox("cAISC2010, fall through in F5, FLB", MsgBoxStyle.Critical)
        End If

        lMnxFLB = Rpg * Fcr * Sxc
        If mFlangeXisC = True Then
            AddCalcDetails("Flange is compact, FLB not considered")
        Else
            AddCalcDetails("Mnx FLB = " & Format(lMnxFLB * mcvM, "0.00") & "    " & strEqn_FLB)
            If lMnxFLB < Mn_gov Then mChaptF_eqn = strEqn_FLB
        End If

        '   F5.4.   TFY    -   F5-10, Tension flange yielding
        '=====
        If Sxt >= Sxc Then
            AddCalcDetails("Sxt >= Sxc. Tension flange yielding not considered")
            lMnxTFY = lMnxY
        Else
            ' Tension flange yield Fy·Sxt counts only when the tension side has the smaller
            ' modulus.
            AddCalcDetails("Tension flange yielding F5.10")
            lMnxTFY = mFy * Sxt
            strEqn_TFY = "F5-10"
            AddCalcDetails("Mnx TFY = " & Format(lMnxTFY * mcvM, "0.00"))
        End If
        If Sxt >= Sxc Then
            'nothing
        ElseIf lMnxTFY < Mn_gov Then
            Mn_gov = lMnxTFY
            mChaptF_eqn = strEqn_TFY
        End If
    End Sub

    Private Sub F6_(ByRef lMnyY As Double, ByRef lMnyFLB As Double)
        '   I shapes and channels bent about the minor axis
        '=====
        Dim Bf1, flange As Single
        Dim Bf2 As Single
        Dim LambdaY_f1, LambdaY_f2 As Single
        Dim lambdaY, lambdaY_pf, lambdY_rf As Double
        Dim strn As String
        strn = ""

        AddCalcDetails("F6. minor axis bending")

        AddCalcDetails("F6.1 yielding  (F6-1)")

        ' Yield uses Fy·Syy, the plastic value, capped at 1.6·Fy·Zyy. Example: Syy = 20, Zyy = 12,
        ' Fy = 50 gives min(1000, 960) = 960 kip-in.
        lMnyY = mFy * mS.Syy
        AddCalcDetails("Mny yield (Fy*Plastic mod (y-y)) = " & Format(lMnyY * mcvM, "0.00"))
        AddCalcDetails("1.6*Fy*Elastic mod (y-y) = " & Format(1.6 * mFy * mS.Zyy * mcvM, "0.00"))
        If lMnyY > 1.6 * mFy * mS.Zyy Then lMnyY = 1.6 * mFy * mS.Zyy
        AddCalcDetails("Mny yield used = " & Format(lMnyY * mcvM, "0.00"))


        If mS.Shape = "I" Then
            Bf1 = mS.Bflange1 / 2
            Bf2 = mS.Bflange2 / 2
            LambdaY_f1 = Bf1 / mS.Tflange1
            LambdaY_f2 = Bf2 / mS.Tflange2

            If LambdaY_f1 > LambdaY_f2 Then
                flange = LambdaY_f1
            Else
                flange = LambdaY_f2
            End If

        Else
            Bf1 = mS.Bflange1
            flange = Bf1 / mS.Tflange1

        End If
        lambdaY = flange
        ' Rolled and welded flanges share λpf; λrf changes with fabrication.
        lambdaY_pf = fncLambda10_11_p()
        lambdY_rf = fncLambda10_11_r()

        AddCalcDetails("lam = " & Format(lambdaY, "0.00"))
        AddCalcDetails("lam_pf = " & Format(lambdaY_pf, "0.00"))
        AddCalcDetails("lam_rf = " & Format(lambdY_rf, "0.00"))

        If mFlangeYisC = True Then
            'already assigned
            lMnyFLB = lMnyY
        ElseIf mFlangeYisNC Then
            ' Noncompact: interpolate from the yield moment to 0.7·Fy·Zyy; slender: an elastic
            ' stress varying as 1/λ², times Zyy.
            lMnyFLB = lMnyY - (lMnyY - 0.7 * mFy * mS.Zyy) * (lambdaY - lambdaY_pf) / (lambdY_rf - lambdaY_pf)
            strn = "(F6-2)"

        ElseIf mFlangeYIsSL Then
            lMnyFLB = 20010 / (lambdaY ^ 2) * mS.Zyy
            strn = "(F6-3)"
        Else
            MsgBox("cAISC2010, fall through in F6, FLB", MsgBoxStyle.Critical)
        End If


        If mFlangeYisC = True Then
            AddCalcDetails("flange is compact, FLB not considered, use (F6-1)")
            mChaptF_eqnY = "(F6-1)"
        Else
            AddCalcDetails("Mny FLB = " & Format(lMnyFLB * mcvM, "0.00") & "    " & strn)

            If lMnyFLB < lMnyY Then
                mChaptF_eqnY = strn
            End If
        End If

    End Sub

    Private Sub F7_(ByRef axisX_Y As String, ByRef lMnY As Double, ByRef lMnFLB As Double, ByRef lMnWLB As Double)
        '   Rectangular HSS and box sections, bending about x-x or y-y
        '=====
        Dim B, D As Double              'flange and web flat widths
        Dim tf, tw As Double            'flange and web thickness
        Dim S, Z, Z_eff As Double
        Dim Mp_, Mn_gov As Double
        Dim strnX, strn As String
        Dim flangeC, flangeNC, flangeSL As Boolean
        Dim webC, webNC, webSL As Boolean
        strnX = ""
        strn = ""
        AddCalcDetails("F7. Flexure axis is " & axisX_Y)
        ' For y bending the roles swap: the depth walls become the compression flanges and the
        ' width walls the webs, with their thicknesses swapped too.
        Select Case UCase(axisX_Y)
            Case "X"   'major axis bending. Bending about x-x axis.
                S = mS.Sxx
                Z = mS.Zxx
                Z_eff = mS.EffZxx
                If mS.Fabricated = True Then
                    ' Flat widths subtract two wall thicknesses when fabricated and three
                    ' otherwise.
                    B = mS.Bflange - 2 * mS.tweb
                    D = mS.Depth - 2 * mS.Tflange
                Else
                    B = mS.Bflange - 3 * mS.tweb
                    D = mS.Depth - 3 * mS.Tflange
                End If
                tf = mS.Tflange
                tw = mS.tweb
                flangeC = mFlangeXisC
                flangeNC = mFlangeXisNC
                flangeSL = mFlangeXisSL
                webC = mWebXisC
                webNC = mWebXisNC
                webSL = mWebXisSL

            Case "Y"
                S = mS.Syy
                Z = mS.Zyy
                Z_eff = mS.EffZyy
                If mS.Fabricated = True Then
                    B = mS.Depth - 2 * mS.Tflange
                    D = mS.Bflange - 2 * mS.tweb
                Else
                    B = mS.Depth - 3 * mS.Tflange
                    D = mS.Bflange - 3 * mS.tweb
                End If
                tf = mS.tweb
                tw = mS.Tflange
                flangeC = mFlangeYisC
                flangeNC = mFlangeYisNC
                flangeSL = mFlangeYIsSL
                webC = mWebYisC
                webNC = mWebYisNC
                webSL = mWebYisSL
        End Select
        ' The plastic moment Fy·S is both the yield strength and the cap for the local buckling
        ' formulas.
        lMnY = mFy * S
        Mp_ = lMnY
        strnX = "F7-1"
        If flangeC = True And webC = True Then
            AddCalcDetails("Section is compact, FLB and WLB are not considered")
            Select Case UCase(axisX_Y)
                Case "X"
                    mChaptF_eqn = "F7-1"
                Case "Y"
                    mChaptF_eqnY = "F7-1"
            End Select

            lMnFLB = lMnY
            lMnWLB = lMnY
        Else
            '   Flange local buckling
            If flangeC = True Then
                lMnFLB = lMnY
            ElseIf flangeNC = True Then
                ' F7-2 factor 3.57·(b/t)·sqrt(Fy/E) − 4. Example: b/t = 30, Fy = 50 gives 3.57 ×
                ' 30 × 0.0415 − 4 ≈ 0.45, so Mn = Mp − 0.45(Mp − Fy·Z).
                lMnFLB = Mp_ - (Mp_ - mFy * Z) * (3.57 * B / tf * Math.Sqrt(mFy / mE_Young) - 4)
                If lMnFLB > Mp_ Then lMnFLB = Mp_
                strnX = "F7-2"
            ElseIf flangeSL = True Then
                ' A slender flange uses the effective elastic modulus stored by
                ' GetFlexuralCompactness_RHS, which Chapt_B runs before this.
                lMnFLB = mFy * Z_eff
                strnX = "F7-3"
            Else
                MsgBox("cAISC2010, fall through in F7, FLB", MsgBoxStyle.Critical)
            End If

            If flangeC = True Then
                AddCalcDetails("Flange is compact, FLB not applied")
                Mn_gov = Mp_
                strn = "F7-1"
            ElseIf lMnFLB < lMnY Then
                Mn_gov = lMnFLB
                strn = strnX
            Else
                Mn_gov = lMnY
                strn = "F7-1"
            End If

            '   Web local buckling
            If webC = True Then
                lMnWLB = lMnY
            ElseIf webNC = True Then
                ' F7-5 factor 0.305·(h/tw)·sqrt(Fy/E) − 0.738. Example: h/tw = 80, Fy = 50 gives
                ' 0.305 × 80 × 0.0415 − 0.738 ≈ 0.275.
                lMnWLB = Mp_ - (Mp_ - mFy * Z) * (0.305 * D / tw * Math.Sqrt(mFy / mE_Young) - 0.738)
                If lMnWLB > Mp_ Then lMnWLB = Mp_
                strnX = "F7-5"
            ElseIf webSL = True Then
                MsgBox("cAISC2010, F7, WLB. Web is SL.", MsgBoxStyle.Critical)
            Else
                MsgBox("cAISC2010, fall through in F7, FLB", MsgBoxStyle.Critical)
            End If
            If webC = True Then
                AddCalcDetails("Web is compact, FLB not applied")
            ElseIf lMnWLB < Mn_gov Then
                strn = "F7-5"
            End If

            Select Case UCase(axisX_Y)
                Case "X"
                    mChaptF_eqn = strn
                Case "Y"
                    mChaptF_eqnY = strn
            End Select
        End If
    End Sub

    Private Sub F8_(ByRef lMnY As Double, ByRef lMnLB As Double)
        '   Shape circular
        '=====
        Dim lambda As Double
        Dim strnX As String
        strnX = ""
        AddCalcDetails("F8. Round HSS, (CHS)")
        lMnY = mFy * mS.Sxx
        mChaptF_eqn = "F8-1"
        ' λ = D/t with the outside diameter; the compactness flags come from
        ' GetFlexuralCompactness_CHS.
        lambda = mS.Depth / mS.tweb

        If mFlangeXisC = True Then
            lMnLB = lMnY
        ElseIf mFlangeXisNC = True Then
            ' Noncompact (F8-2) adds 609/λ to Fy before multiplying by the elastic modulus;
            ' slender uses the stress 9570/λ. Example: λ = 100, Fy = 50 gives 56.09 ksi and 95.7
            ' ksi respectively.
            lMnLB = ((609 / lambda) + mFy) * mS.Zxx
            strnX = "F8-2"
        Else
            Dim Fcr As Double = 9570 / lambda
            lMnLB = Fcr * mS.Zxx
            strnX = "F8-3"
        End If

        If mFlangeXisC = True Then
            AddCalcDetails("Section is compact, LB not considered")
        Else
            AddCalcDetails("MnLB = " & Format(lMnLB * mcvM, "0.00") & "    " & strnX)
            If lMnLB < lMnY Then mChaptF_eqn = strnX
        End If
        ' Both axes get the same label because Chapt_F uses one strength for both.
        mChaptF_eqnY = mChaptF_eqn

    End Sub

    Private Sub F9_(ByRef lMn_xx As Double, ByRef lMn_yy As Double)
        '   Tee section
        '=====
        Dim FL As Double
        Dim B_ As Double
        Dim Fcr, Mn_yield As Double
        Dim strn As String
        strn = ""

        AddCalcDetails("F9. Tee section")

        ' A positive Mx is taken as stem in compression and uses Fy·Zxx; zero or negative uses
        ' min(Fy·Sxx, 1.6·Fy·Zxx).
        If mMux > 0 Then
            Mn_yield = mFy * mS.Zxx
            AddCalcDetails("F9.1 +ve Mxx. Stem in compression")
        Else
            Mn_yield = Math.Min(mFy * mS.Sxx, 1.6 * mFy * mS.Zxx)
            AddCalcDetails("F9.1 -ve Mxx. Stem always in tension")
        End If
        AddCalcDetails("Mny = " & Format(Mn_yield * mcvM, "0.00") & "    " & strn)

        '   LTB
        mChaptF_eqn = "F9-1"

        ' With Lb = 0 a closed form in J and depth replaces the LTB expression, which would divide
        ' by Lb.
        If mLb = 0 Then
            FL = 12296 * mS.Jtorsion / mS.Depth
            AddCalcDetails("MnLTB (Lb=0) = " & Format(FL * mcvM, "0.00"))
        Else
            ' Mcr = π·sqrt(E·Iy·G·J)/Lb × (±B + sqrt(1 + B²)) with B = 2.3·(d/Lb)·sqrt(Iy/J); the
            ' minus sign, for positive Mx, gives the lower value. FL holds a moment here, not a
            ' stress.
            B_ = 2.3 * mS.Depth / mLb * Math.Sqrt(mS.Iyy / mS.Jtorsion)
            FL = Math.PI * Math.Sqrt(mE_Young * mS.Iyy * mGshear * mS.Jtorsion) / mLb

            If mMux > 0 Then
                FL = FL * (-B_ + Math.Sqrt(1 + B_ ^ 2))
            Else
                FL = FL * (B_ + Math.Sqrt(1 + B_ ^ 2))
            End If
            AddCalcDetails("MnLTB = " & Format(FL * mcvM, "0.00"))
        End If

        strn = "F9-4"
        ' Fcr carries the running minimum moment through the LTB and FLB comparisons.
        If FL < Mn_yield Then
            mChaptF_eqn = strn
            Fcr = FL
        Else
            Fcr = Mn_yield
        End If

        ' Flange outstand λ is half the width over thickness; limits 0.38 and 1.0·sqrt(E/Fy), 9.15
        ' and 24.08 at Fy = 50, select yield, linear or elastic stress.
        Dim Lambda_pf As Double = 0.5 * mS.Bflange1 / mS.Tflange1

        If Lambda_pf < 0.38 * Math.Sqrt(mE_Young / mFy) Then
            FL = mFy
        ElseIf Lambda_pf < 1 * Math.Sqrt(mE_Young / mFy) Then
            FL = mFy * (1.19 - (0.5 * Lambda_pf * Math.Sqrt(mFy / mE_Young)))
        Else
            FL = 20010 / (Lambda_pf ^ 2)
        End If

        ' The flange stress gives both the x moment for flange buckling and the y strength through
        ' Zyy.
        Dim Mnf_lb As Double
        Mnf_lb = FL * mS.Zxx
        lMn_yy = FL * mS.Zyy

        AddCalcDetails("MnFLB = " & Format(Mnf_lb * mcvM, "0.00"))
        strn = "F9-6"
        If Mnf_lb < Fcr Then
            Fcr = Mnf_lb
            mChaptF_eqn = strn
        End If

        ' The x strength is the least of yield, LTB and flange buckling; the y strength is the
        ' flange stress times Zyy.
        lMn_xx = Fcr
        mChaptF_eqnY = mChaptF_eqn
    End Sub

    ''' <summary>
    ''' 90.6 at Fy = 50.
    ''' </summary>
    Private Function fncLambda15_pw() As Double
        '   web f(doub sym I). Limiting slenderness factor for compact web
        '=====
        fncLambda15_pw = 3.76 * msqrE_Fy
    End Function

    ''' <summary>
    ''' 137.3 at Fy = 50.
    ''' </summary>
    Private Function fncLambda15_rw() As Double

        '   web f(doub sym I). Limiting slenderness factor for noncompact web
        '=====
        fncLambda15_rw = 5.7 * msqrE_Fy
    End Function

    ''' <summary>
    ''' 9.15 at Fy = 50.
    ''' </summary>
    Private Function fncLambda10_11_p() As Double

        '   flange. Limiting slenderness factor for compact flange
        '=====
        fncLambda10_11_p = 0.38 * msqrE_Fy
    End Function

    ''' <summary>
    ''' With no FL given, FL = 0.7·Fy. Welded: 0.95·sqrt(kc·E/FL), e.g. kc = 0.4 and FL = 35 give
    ''' 0.95 × sqrt(331.4) ≈ 17.3; rolled: sqrt(E/Fy), 24.08 at Fy = 50.
    ''' </summary>
    Private Function fncLambda10_11_r(Optional ByRef FL As Double = 0) As Double
        '   flange. Limiting slenderness factor for noncompact flange
        '=====
        If FL = 0 Then FL = 0.7 * mFy
        If mS.Fabricated = True Then
            '   welded. Table B4.1, case 11
            fncLambda10_11_r = 0.95 * Math.Sqrt(fncKc(fnc_hwebx(), mS.tweb) * mE_Young / FL)
        Else
            '   rolled. Table B4.1, case 10
            fncLambda10_11_r = 1.0 * msqrE_Fy
        End If
    End Function

    ''' <summary>
    ''' λpw = (hc/hp)·sqrt(E/Fy)/(0.54·Mp/My − 0.09)², with Sxx/Sxc as Mp/My, capped at λrw.
    ''' Example: hc/hp = 1, Sxx/Sxc = 1.2, Fy = 50 gives 24.08/0.558² ≈ 77.3, below 137.3.
    ''' </summary>
    Private Function fncLambda16_pw() As Double
        '   web of singly symmetric I. Limiting slenderness factor for compact web
        Dim Sxc As Double
        Dim lambda_d16_p As Double
        Dim Temp As Double
        If mS.CompressionFlangeIs = 1 Then
            lambda_d16_p = mS.AISC2005_hc1 / mS.AISC2005_hp1 * msqrE_Fy
            Sxc = mS.ZmajorTop
        ElseIf mS.CompressionFlangeIs = 2 Then
            lambda_d16_p = mS.AISC2005_hc2 / mS.AISC2005_hp2 * msqrE_Fy
            Sxc = mS.ZmajorBot
        Else
            MsgBox("fncLambda16_pw, fall through", MsgBoxStyle.Critical)
        End If

        Temp = (0.54 * mS.Sxx / Sxc - 0.09) ^ 2
        If lambda_d16_p / Temp > fncLambda16_rw() Then
            fncLambda16_pw = fncLambda16_rw()
        Else
            fncLambda16_pw = lambda_d16_p / Temp
        End If

    End Function

    ''' <summary>
    ''' The same 5.7·sqrt(E/Fy) limit as for doubly symmetric webs.
    ''' </summary>
    Private Function fncLambda16_rw() As Double
        fncLambda16_rw = 5.7 * msqrE_Fy

    End Function

    ''' <summary>
    ''' Clears all twelve flags so no classification from an earlier run survives, then classifies
    ''' by shape; tees set none, and F9_ handles their local buckling without the flags.
    ''' </summary>
    Private Sub Chapt_B()
        AddCalcDetails("Table B4.1 Local buckling in flexure")
        '   Table B4.1. Get slenderness condition of flanges and webs
        '=====
        mFlangeXisC = False
        mFlangeXisNC = False
        mFlangeXisSL = False
        mWebXisC = False
        mWebXisNC = False
        mWebXisSL = False
        mFlangeYisC = False
        mFlangeYisNC = False
        mFlangeYIsSL = False
        mWebYisC = False
        mWebYisNC = False
        mWebYisSL = False

        Select Case mS.Shape
            Case "I", "["
                GetFlexuralCompactness_I()
            Case "[]"
                GetFlexuralCompactness_RHS()
            Case "O"
                GetFlexuralCompactness_CHS()
            Case "T"
                AddCalcDetails("Local buckling in flexure is covered in F9.")
        End Select
        AddCalcDetails("")
    End Sub

    Private Sub GetFlexuralCompactness_RHS()
        '   Rectangular HSS, bending about x-x and y-y axes
        '=====
        Dim Q_bT, h_tw As Double
        ' Flat widths subtract two wall thicknesses when fabricated, three otherwise; each width
        ' subtracts the thickness of the walls at its ends.
        If mS.Fabricated = True Then
            Q_bT = (mS.Bflange - (2 * mS.tweb)) / mS.Tflange
            h_tw = (mS.Depth - (2 * mS.Tflange)) / mS.tweb
        Else
            Q_bT = (mS.Bflange - (3 * mS.tweb)) / mS.Tflange
            h_tw = (mS.Depth - (3 * mS.Tflange)) / mS.tweb
        End If
        ' Flange limits 1.12 and 1.4·sqrt(E/Fy), 27.0 and 33.7 at Fy = 50.
        If Q_bT <= 1.12 * msqrE_Fy Then
            mFlangeXisC = True
            AddCalcDetails("Flange is compact in flexure x-x")
        ElseIf Q_bT <= 1.4 * msqrE_Fy Then
            mFlangeXisNC = True
            AddCalcDetails("Flange is non compact in flexure x-x")
        Else
            mFlangeXisSL = True
            AddCalcDetails("Flange is SL in flexure (x-x). Get reduced elastic modulus")
            ' A slender flange needs the effective modulus F7_ reads for F7-3, so it is computed
            ' and stored on the section object here.
            mS.EffZxx = Zeff_RHS(CSng(mS.Depth), CSng(mS.Bflange), CSng(mS.Tflange), CSng(mS.tweb))
            AddCalcDetails("Mod x-x eff = " & Format(mS.EffZxx * mcvL ^ 3, "#,0.00") _
                           & "      [ Mod x-x = " & Format(mS.Zxx * mcvL ^ 3, "#,0.00") & " ]" _
                           & vbCrLf)
        End If

        ' The web limits are 2.42 and 5.7 × sqrt(E/Fy), 58.3 and 137.3 at Fy = 50.
        If h_tw <= 2.42 * msqrE_Fy Then
            mWebXisC = True
            AddCalcDetails("Web is compact in flexure x-x")
        ElseIf h_tw <= 5.7 * msqrE_Fy Then
            mWebXisNC = True
            AddCalcDetails("Flange is non compact in flexure x-x")
        Else
            mWebXisSL = True
            AddCalcDetails("Flange is slender in flexure x-x")
        End If

        ' For y bending the depth walls become the flanges, so Q_bT and h_tw swap which walls they
        ' measure.
        If mS.Fabricated = True Then
            h_tw = (mS.Bflange - (2 * mS.tweb)) / mS.Tflange
            Q_bT = (mS.Depth - (2 * mS.Tflange)) / mS.tweb
        Else
            h_tw = (mS.Bflange - (3 * mS.tweb)) / mS.Tflange
            Q_bT = (mS.Depth - (3 * mS.Tflange)) / mS.tweb
        End If

        If Q_bT <= 1.12 * msqrE_Fy Then
            mFlangeYisC = True
            AddCalcDetails("Flange is compact in flexure y-y")
        ElseIf Q_bT <= 1.4 * msqrE_Fy Then
            mFlangeYisNC = True
            AddCalcDetails("Flange is non compact in flexure y-y")
        Else
            mFlangeYIsSL = True
            AddCalcDetails("Flange is SL in flexure (y-y). Get reduced elastic modulus")
            AddCalcDetails("Modulus y-y")
            ' Zeff_RHS is called with width and depth and with both thicknesses swapped, as for
            ' bending about y.
            mS.EffZyy = Zeff_RHS(CSng(mS.Bflange), CSng(mS.Depth), CSng(mS.tweb), CSng(mS.Tflange))
            AddCalcDetails("Mod y-y eff = " & Format(mS.EffZyy * mcvL ^ 3, "#,0.00") _
                           & "      [ Mod y-y = " & Format(mS.Zyy * mcvL ^ 3, "#,0.00") & " ]" _
                           & vbCrLf)
        End If

        '   Y-Y axis
        If h_tw <= 2.42 * msqrE_Fy Then
            mWebYisC = True
            AddCalcDetails("Web of RHS is compact in flexure y-y")
        ElseIf h_tw <= 5.7 * msqrE_Fy Then
            mWebYisNC = True
            AddCalcDetails("Web is non compact in flexure y-y")
        Else
            mWebYisSL = True
            AddCalcDetails("Web is slender in flexure y-y")
        End If
    End Sub

    Private Sub GetFlexuralCompactness_I()
        '   bending about x-x and y-y axes
        '=====
        Dim h_tw As Double
        Dim h_tf1, D As Double
        Dim kc As Double
        Dim Bf1hT, Bf2hT As Double

        AddCalcDetails("Flanges of I beams, channels. flex compactness, bending about x-x and y-y ")
        D = fnc_hwebx()

        If mS.Shape = "I" Then
            If Me.mS.IsSingleSymmetricI = True Then
                If mS.CompressionFlangeIs = 1 Then
                    h_tf1 = 0.5 * mS.Bflange1 / mS.Tflange1
                Else
                    h_tf1 = 0.5 * mS.Bflange2 / mS.Tflange2
                End If
            Else
                h_tf1 = 0.5 * mS.Bflange1 / mS.Tflange1
            End If
            kc = fncKc(D, mS.tweb)
        Else
            '  Channel
            h_tf1 = mS.Bflange1 / mS.Tflange1
            kc = 0.76
        End If
        B4_Cases_10_11(h_tf1, kc, "X")
        AddCalcDetails("flange b/t C flange =" & Format(h_tf1, "0.00"))

        ' y-y uses the more slender of the two half-width outstands.
        Bf1hT = 0.5 * mS.Bflange1 / mS.Tflange1
        Bf2hT = 0.5 * mS.Bflange2 / mS.Tflange2
        h_tf1 = Math.Max(Bf1hT, Bf2hT)
        B4_Cases_10_11(h_tf1, kc, "Y")
        AddCalcDetails("flange b/t (max) =" & Format(h_tf1, "0.00"))

        h_tw = D / mS.tweb
        AddCalcDetails("web h/t =" & Format(h_tw, "0.00"))
        ' Singly symmetric webs use the case 16 limits based on hc and hp; others use case 15.
        If mS.IsSingleSymmetricI = True Then
            B4_cases_16(h_tw)
        Else
            B4_cases_15(h_tw)
        End If
    End Sub


    Private Sub GetFlexuralCompactness_CHS()
        Dim Q_bT As Double
        '   circular, pipe, tube
        '=====
        Q_bT = mS.Depth / mS.tweb
        AddCalcDetails("D/t =" & Format(Q_bT, "0.00"))
        ' Limits 0.07·E/Fy and 8990/Fy are 40.6 and 179.8 at Fy = 50.
        If Q_bT <= 0.07 * mE_Young / mFy Then
            '   Test for compact section
            mFlangeXisC = True
            AddCalcDetails("Section is compact in bending")
        ElseIf Q_bT <= 8990 / mFy Then
            '   Test for non compact section
            mFlangeXisNC = True
            AddCalcDetails("Section is noncompact in bending")
        Else
            '   Slender condition
            mFlangeXisSL = True
            AddCalcDetails("Section is slender in bending")
        End If
    End Sub

    Private Sub B4_Cases_10_11(ByRef B_T As Double, ByRef kc As Double, Optional ByRef BendingAxis As String = "X")
        ' Returns - mFlangeX/YisC, isNC, isSL (compact, noncompact, slender)
        Dim FL, Sxt, Sxc As Double
        Dim strg As String

        ' FL comes from the modulus ratio of a singly symmetric I; fncFL(1, 1) gives 0.7·Fy for
        ' other sections.
        If mS.IsSingleSymmetricI = True Then
            If mS.CompressionFlangeIs = 1 Then
                Sxc = mS.ZmajorTop
                Sxt = mS.ZmajorBot
            Else
                Sxc = mS.ZmajorBot
                Sxt = mS.ZmajorTop
            End If
            FL = fncFL(Sxt, Sxc)
        Else
            FL = fncFL(1, 1)
        End If

        ' Welded flanges compare with 0.38·sqrt(E/Fy) and 0.95·sqrt(kc·E/FL); rolled ones with
        ' 0.38 and 1.0·sqrt(E/Fy), 9.15 and 24.08 at Fy = 50.
        If mS.Fabricated = True Then
            '   welded
            strg = "kc (table B4.1) = " & Format(kc, "0.00")
            AddCalcDetails(strg)
            If B_T <= 0.38 * msqrE_Fy Then
                If BendingAxis = "X" Then
                    mFlangeXisC = True
                    AddCalcDetails("Welded, C flange is compact in flexure, table B4.1 case 11")
                Else
                    mFlangeYisC = True
                End If
            ElseIf B_T <= 0.95 * Math.Sqrt(kc * mE_Young / FL) Then
                If BendingAxis = "X" Then
                    mFlangeXisNC = True
                    AddCalcDetails("Welded, C flange is non-compact in flexure, table B4.1 case 11")
                Else
                    mFlangeYisNC = True
                End If
                AddCalcDetails("FL/Fy = " & Format(FL / mFy, "0.00") & "   (table B4.1, note [b])")
            Else
                If BendingAxis = "X" Then
                    mFlangeXisSL = True
                    AddCalcDetails("welded, C flange SL in flexure (case 11). b/t = " & Format(B_T, "0.0"))
                Else
                    mFlangeYIsSL = True
                    AddWarning("b/t is SL y-y flexure table B4.1, case 11")
                End If
            End If
        Else
            ' Rolled
            If B_T <= 0.38 * msqrE_Fy Then
                ' The rolled branch sets the x and y flags together, whichever axis is passed.
                mFlangeXisC = True
                mFlangeYisC = True
                AddCalcDetails("Rolled, flange is compact in flexure, table B4.1, case 10")
            ElseIf B_T <= 1 * msqrE_Fy Then
                mFlangeXisNC = True
                mFlangeYisNC = True
                AddCalcDetails("Rolled, flange is non-compact in flexure, table B4.1, case 10")
            Else
                mFlangeXisSL = True
                mFlangeYIsSL = True
                AddWarning("b/t is SL flexure table B4.1, case 1")
                AddCalcDetails("Rolled, flange SL in flexure (case 10). b/t = " & Format(B_T, "0.0"))
            End If
        End If

    End Sub


    ''' <summary>
    ''' h/tw ≤ 3.76·sqrt(E/Fy) is compact, ≤ 5.7·sqrt(E/Fy) noncompact, else slender: 90.6 and 137.3
    ''' at Fy = 50. The parameter holds h/tw.
    ''' </summary>
    Private Sub B4_cases_15(ByRef B_T As Double)
        Dim strg As String
        If B_T <= fncLambda15_pw() Then
            mWebXisC = True
            strg = "web is compact, table B4.1 case 15"
            AddCalcDetails(strg)
        ElseIf B_T <= fncLambda15_rw() Then
            mWebXisNC = True
            strg = "web is non-compact, table B4.1 case 15"
            AddCalcDetails(strg)
        Else
            mWebXisSL = True
            strg = "web is slender, table B4.1 case 15"
            AddCalcDetails(strg)
            AddWarning("web is SL flexure table B4.1, case 15")
        End If
    End Sub


    ''' <summary>
    ''' Same three bands, with the singly symmetric λpw from fncLambda16_pw.
    ''' </summary>
    Private Sub B4_cases_16(ByRef h_tw As Double)
        Dim strg As String
        If h_tw <= fncLambda16_pw() Then
            mWebXisC = True
            strg = "h_tw <= " & Format(fncLambda16_pw(), "0.00") & "  singly-symm, web is compact in flexure, table B4.1, case 16"
            AddCalcDetails(strg)
        ElseIf h_tw <= fncLambda16_rw() Then
            mWebXisNC = True
            strg = "h_tw <= " & Format(fncLambda16_rw(), "0.00") & "  singly-symm, web is non-compact in flexure, table B4.1, case 16"
            AddCalcDetails(strg)

        Else
            mWebXisSL = True
            strg = "h_tw > " & Format(fncLambda16_rw(), "0.00") & "   singly-symm, web is slender in flexure, table B4.1, case 16"
            AddCalcDetails(strg)
            AddWarning("web is SL flexure table B4.1, case 16")
        End If
    End Sub

    ''' <summary>
    ''' Full width when f ≤ 0 or b/t &lt; 1.4·sqrt(E/f), otherwise the E7-18 value capped at b.
    ''' Example: t = 0.5, f = 50, b/t = 60 gives 0.96 × 24.08 × (1 − 0.38 × 24.08/60) ≈ 19.6.
    ''' </summary>
    Private Function fncBe_E7_18(ByRef f As Double, ByRef B As Double, ByRef t As Double) As Double
        '   Effective width of walls of rectangular HSS of uniform thickness (E7-18)
        '=====

        If f <= 0 Then  ' Be = b
            fncBe_E7_18 = B
        ElseIf B / t < 1.4 * Math.Sqrt(mE_Young / f) Then
            fncBe_E7_18 = B
        Else    '  Be = 1.92.t.sqrt(E/f)(1 - (0.38/(b/t)).sqrt(E/f))
            fncBe_E7_18 = Math.Min(1.92 * t * Math.Sqrt(mE_Young / f) * (1 - 0.38 * Math.Sqrt(mE_Young / f) / (B / t)), B)
        End If
    End Function
    ''' <summary>
    ''' Like E7-18 with the 1.49 limit and the 0.34 coefficient; the same example gives 23.12 ×
    ''' 0.8635 ≈ 20.0 against b = 30.
    ''' </summary>
    Private Function fncBe_E7_17(ByRef f As Double, ByRef B As Double, ByRef t As Double) As Double
        '   Effective width of slender stiffened elements (E7-17)
        '=====

        If f <= 0 Then  ' Be = b
            fncBe_E7_17 = B
        ElseIf B / t < 1.49 * Math.Sqrt(mE_Young / f) Then
            fncBe_E7_17 = B
        Else    '  Be = 1.92.t.sqrt(E/f)(1 - (0.34/(b/t)).sqrt(E/f))
            fncBe_E7_17 = Math.Min(1.92 * t * Math.Sqrt(mE_Young / f) * (1 - 0.34 * Math.Sqrt(mE_Young / f) / (B / t)), B)
        End If
    End Function

#End Region
#Region "Chapter G. Shear strength"

    Private Sub Chapt_G()
        '   Shear capacity Vn = 0.6.Fy.Aw.Cv (or Fcr.Ag/2 for round HSS)
        '=====
        Dim Cv, h_tw, L_t, w_A, Ao, kv As Double
        Dim Fcr_b As Double
        Dim s As String
        Dim Fcr_y, Fcrt_y As Double
        Dim D As Double

        '   3 cases,  I sect/channel/tee, RHS/HSS, CHS/pipes
        AddCalcDetails("Chapter G Shear.")
        ' mIR10 is reset before each shear check.
        mIR10 = 0.0
        ' Shear areas: d·tw for I, channel and tee; 2·tw·(d − 3tw) for RHS; half the gross area
        ' for round sections. An unknown shape code shows a message and the End statement stops
        ' the whole program.
        If mS.Shape = "I" Or mS.Shape = "[" Or mS.Shape = "T" Then
            Ao = mS.Depth * mS.tweb
            AddCalcDetails("Shear, G2")
        ElseIf mS.Shape = "[]" Then
            Ao = 2 * mS.tweb * (mS.Depth - 3 * mS.tweb)
            AddCalcDetails("Shear, G5")
        ElseIf mS.Shape = "O" Then
            Ao = (1 / 2) * mS.Area
            w_A = mS.Depth / mS.tweb
            AddCalcDetails("shear area G6-1")
        Else
            MsgBox("Fall through in calculating shear area")
            End
        End If
        ' Average shear stress on that area, returned by FvyActual.
        mFv = mVuy / Ao
        AddCalcDetails("Shear area = " & Format(Ao * mcvA, "0.00") & _
                       ".   Shear stress = Vu/Av = " _
                       & (mFv * mcvF).ToString("0.00"))

        If mS.Shape = "I" Or mS.Shape = "[" Or mS.Shape = "[]" Then
            D = fnc_hwebx()
            h_tw = D / mS.tweb
            ' L_t is stiffener spacing over clear web height, a/h; kv = 5 for RHS, unstiffened
            ' webs, a/h > 3 or a/h > (260/(h/tw))², else 5 + 5/(a/h)². Example: a/h = 1.5 gives 5
            ' + 5/2.25 ≈ 7.22.
            L_t = mS.WebStiffenerCentres / D
            If mS.Shape = "[]" Then
                kv = 5
            ElseIf mS.WebStiffenerCentres = 0 Then
                kv = 5
            ElseIf L_t > 3 Or L_t > (260 / h_tw) ^ 2 Then
                kv = 5
            Else
                kv = 5 + (5 / (L_t ^ 2))
            End If
            AddCalcDetails("h/tw  = " & Format(h_tw, "0.00") & "   kv = " & Format(kv, "0.00"))

            If mS.Shape = "I" And mS.Fabricated = False And h_tw <= 2.24 * msqrE_Fy Then
                '   G2.1(a), rolled I shapes
                Cv = 1
                mPhi_v = 1
                mOmega_v = 1.5
                mVc_eqn = "G2-2"
                AddCalcDetails("G2.1.(a) is used, " & mchrPhi & " = " & Me.mPhi_v & " ,  " & mchrOmega & " = " & Me.mOmega_v)
            Else
                '   G2.1(b)
                AddCalcDetails("G2.1.(b) is used, " & mchrPhi & " = " & Me.mPhi_v & " ,  " & mchrOmega & " = " & Me.mOmega_v)
                ' Cv from G2-3 to G2-5 by h/tw against 1.1 and 1.37·sqrt(kv·E/Fy). Example: kv =
                ' 5, Fy = 50 gives limits 59.2 and 73.8; h/tw = 65 gives Cv = 59.2/65 ≈ 0.91.
                If h_tw <= 1.1 * Math.Sqrt(kv * mE_Young / mFy) Then
                    Cv = 1.0
                    mVc_eqn = "G2-3"
                ElseIf h_tw <= 1.37 * Math.Sqrt(kv * mE_Young / mFy) Then
                    Cv = ((1.1 * Math.Sqrt(kv * mE_Young / mFy)) / (h_tw))
                    mVc_eqn = "G2-4"
                Else
                    Cv = (43790 * kv) / ((h_tw ^ 2) * mFy)
                    mVc_eqn = "G2-5"
                End If

            End If

            If mS.WebStiffenerCentres = 0 Then
                If h_tw > 260 Then
                    AddWarning("Use stiffeners: h/tw > 260 (G2.1 (b))")
                    AddCalcDetails("WARN : Use stiffeners: h/tw > 260 (G2.1 (b))")
                    mVn = 0
                End If
            End If
            ' Vn = 0.6·Fy·Aw·Cv. Example: Fy = 50, Aw = 7.5, Cv = 1 gives 225 kip.
            mVn = (0.6 * mFy * Ao * Cv)


        ElseIf mS.Shape = "T" Then
            AddCalcDetails("Tee. " & mchrPhi & " = " & Me.mPhi_v & " ,  " & mchrOmega & " = " & Me.mOmega_v)
            ' Tees use the full depth over tw and kv = 1.2.
            h_tw = mS.Depth / mS.tweb
            kv = 1.2
            If h_tw <= 1.1 * Math.Sqrt(kv * mE_Young / mFy) Then
                Cv = 1.0
                mVc_eqn = "G2-3"
            ElseIf h_tw <= 1.37 * Math.Sqrt(kv * mE_Young / mFy) Then
                Cv = ((1.1 * Math.Sqrt(kv * mE_Young / mFy)) / (h_tw))
                mVc_eqn = "G2-4"
            Else
                Cv = (43790 * kv) / ((h_tw ^ 2) * mFy)
                mVc_eqn = "G2-5"
            End If

            mVn = (0.6 * mFy * Ao * Cv)

        ElseIf mS.Shape = "O" Then
            AddCalcDetails("Tube/pipe. " & mchrPhi & " = " & Me.mPhi_v & " ,  " & mchrOmega & " = " & Me.mOmega_v)
            Fcr_b = 0
            ' Fcr_b is 0, so the Max keeps Fcr_y, then the cap of 0.6·Fy applies. Example: D/t =
            ' 40 gives 22620/253 ≈ 89.4, capped to 30 at Fy = 50.
            Fcr_y = 22620 / w_A ^ 1.5

            Fcrt_y = Math.Max(Fcr_b, Fcr_y)
            Fcrt_y = Math.Min(Fcrt_y, 0.6 * mFy)

            mVn = (Fcrt_y * Ao)
            mVc_eqn = "G6-2b"
            AddCalcDetails("Fcr = " & Format(Fcr_y * mcvF, "0.00") & "    " _
                           & "Fcr used = " & Format(Fcrt_y * mcvF, "0.00"))
        Else
            MsgBox(" Fall through in Shear force (Vn) calculation")
            End
        End If

        ' Capacity

        If mIsLRFD = True Then
            mVn_cap = (mPhi_v) * mVn
            s = mchrPhi & "v.Vn  = Vcap ="
        Else
            mVn_cap = (mVn / mOmega_v)
            s = "Vn/" & mchrOmega & "  = Vcap = "
        End If
        AddCalcDetails("Vn = " & Format(mVn * mcvP, "0.00"))
        AddCalcDetails(s & Format(mVn_cap * mcvP, "0.00"))

        ' A zero Vn reports 99.99; otherwise Vr/Vcap, capped at 99.99 below.
        If mVn = 0 Then
            mIR10 = 99.99
        Else
            mIR10 = mVuy / mVn_cap
        End If
        AddCalcDetails("Vr/Vcap = " & Format(mVuy / mVn_cap, "0.00") & vbCrLf)

        If mIR10 > 99.99 Then
            mIR10 = 99.99
        End If
    End Sub
#End Region
#Region "Chapt H"
    Private Sub H3_()
        '   Torsion of HSS, H3
        Dim Pr, Pc, KL, Area, Ag, Fcr, Fcr_e, C, Fcr_b As Double
        Dim h1, t As Double
        Dim lMn_lbl As String

        ' Axial demand is the magnitude; the sign picks the tension (negative P) or compression
        ' capacity.
        Pr = Math.Abs(mPu)
        If mPu < 0 Then
            Pc = mPnt_cap
        Else
            Pc = mPnc_cap
        End If

        Select Case mS.Shape
            Case "O", "[]"
                AddCalcDetails("Section H3 Torsion.")
                h1 = mS.Depth
                t = mS.tweb
                ' For round sections KL is KzL, h1 the outside diameter and t the wall; Area holds
                ' 1.5t, used only in the enclosed-area deduction for boxes that are not
                ' fabricated.
                KL = mLcolz
                Area = 1.5 * t
                If mS.Shape = "O" Then
                    ' Round HSS: the larger of the two buckling stresses, capped at 0.6·Fy; C =
                    ' π(D − t)²t/2 and the enclosed area π(D − t)²/4 use the wall mid-line.
                    Fcr_e = (35670 / (Math.Sqrt(KL / h1) * (h1 / t) ^ 1.25))
                    Fcr_b = 17400 / (h1 / t) ^ 1.5
                    Fcr = Math.Max(Fcr_e, Fcr_b)
                    Fcr = Math.Min(Fcr, 0.6 * mFy)
                    C = ((Math.PI * (h1 - t) ^ 2 * t) / 2)
                    Ag = (Math.PI * (h1 - t) ^ 2) / 4
                    AddCalcDetails("Fcr (H3-2a) = " & (Fcr_e * mcvF).ToString("0.0"))
                    AddCalcDetails("Fcr (H3-2b) = " & (Fcr_b * mcvF).ToString("0.0"))
                Else
                    '   Rectangle. RHS, HSS, Box beams.
                    If mS.Fabricated = True Then
                        ' The larger flat width sets h/t.
                        h1 = Math.Max(mS.Depth - (2 * t), (mS.Bflange - (2 * t)))
                    Else
                        h1 = Math.Max(mS.Depth - (3 * t), (mS.Bflange - (3 * t)))
                    End If
                    Dim h_t As Double = h1 / t
                    Dim sqrt_E_Fy As Double = Math.Sqrt(mE_Young / mFy)
                    AddCalcDetails("h/t for web = " & h_t.ToString("0.00"))
                    ' Limits 2.45 and 3.07·sqrt(E/Fy), 59.0 and 73.9 at Fy = 50; beyond them a
                    ' stress varying as 1/(h/t)² applies up to h/t = 260, and zero past that.
                    If h_t <= 2.45 * sqrt_E_Fy Then
                        Fcr = 0.6 * mFy
                        AddCalcDetails("Fcr from (H3-3)")
                    ElseIf h_t <= 3.07 * sqrt_E_Fy Then
                        Fcr = 0.6 * mFy * 2.45 * sqrt_E_Fy / h_t
                        AddCalcDetails("Fcr from (H3-4)")
                    ElseIf h_t < 260 Then
                        Fcr = 131088.08565526886 / (h_t) ^ 2
                        AddCalcDetails("Fcr from (H3-5)")
                    Else
                        Fcr = 0
                        AddCalcDetails("h/t > 260, Fcr=0")
                    End If

                    '   torsional constant C
                    C = (2 * (mS.Bflange - t) * (mS.Depth - t) * t) - _
                        4.5 * (4 - Math.PI) * t ^ 3

                    ' Ag is the area enclosed by the wall mid-line; for boxes that are not
                    ' fabricated a corner allowance built from 1.5t is deducted.
                    Ag = (mS.Depth - t) * (mS.Bflange - t)
                    If mS.Fabricated = True Then
                    Else
                        Ag = Ag - (4 * Area ^ 2) * ((4 - Math.PI) / 4)
                    End If
                End If

                ' Writes the torsional constant back to the shared section object.
                mS.C_AISCtorsion = C
                ' Torsional shear stress T/(2·Ag·t). Example: T = 100 kip-in, Ag = 40, t = 0.5
                ' gives 2.5 ksi.
                mfv_tor = (mMuz / (2 * Ag * t))   'shear stress fv
                AddCalcDetails("Torsion shear stress = " & Format(mfv_tor * mcvF, "0.00"))
                mTn = Fcr * C
                AddCalcDetails("Fcr = " & (Fcr * mcvF).ToString("0.0"))
                AddCalcDetails("C   = " & (C * mcvL ^ 3).ToString("0.0"))
                AddCalcDetails("Tn  = " & Format(mTn * mcvM, "0.00"))

                If mIsLRFD = True Then
                    mT_cap = mPhi_tor * mTn
                    lMn_lbl = mchrPhi & "T.Tn  = Tc ="
                Else
                    mT_cap = mTn / mOmega_tor
                    lMn_lbl = "Tn/" & mchrOmega & ".T = Tc = "
                End If
                AddCalcDetails(lMn_lbl & Format(mT_cap * mcvM, "0.00") & vbCrLf)

                ' Torsion at or below 20% of the design strength is neglected and the H1_ ratios
                ' stand; above it, mIR1 to mIR3 are replaced by the H3-6 terms, the third being
                ' the squared shear-plus-torsion sum.
                If (Math.Abs(mMuz) / mT_cap <= 0.2) Then
                    AddCalcDetails("Tr/Tc <= 0.2. Neglect torsion check. Use H1")
                Else
                    mIR1 = Pr / Pc
                    mIR2 = (Math.Abs(mB1_Mux / mMnx_cap) + Math.Abs(mB1_Muy / mMny_cap))
                    mIR3 = (mVuy / mVn_cap + Math.Abs(mMuz) / mT_cap) ^ 2
                    mChaptH_eqn = "H3-6"
                    AddCalcDetails("(H3-6)  =  (Pr/Pc + Mr/Mc) + (Vr/Vc + Tr/Tc)^2 <= 1.0")
                    AddCalcDetails("Pr/Pc = " & Format(mIR1, "0.000"))
                    AddCalcDetails("Mrx/Mcx = " & Format(mB1_Mux / mMnx_cap, "0.000"))
                    AddCalcDetails("Mry/Mcy= " & Format(mB1_Muy / mMny_cap, "0.000"))
                    AddCalcDetails("Vr/Vc  = " & Format(mVuy / mVn_cap, "0.000"))
                    AddCalcDetails("Tr/Tc = " & Format(Math.Abs(mMuz) / mT_cap, "0.000"))
                    AddCalcDetails("(Pr/Pc + Mrx/Mcx + Mry/Mcy) = " & Format(mIR1 + mIR2, "0.000"))
                    AddCalcDetails("(Vr/Vc +Tr/Tc)^2  = " & Format(mIR3, "0.000"))
                    AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000"))
                End If
            Case "I" Or "["
        End Select
    End Sub


    Private Sub Chapt_H()
        AddCalcDetails("Chapter H")
        If mS.Shape = "T" Then
            ' Tees use the stress interaction H2 when the flange alone supplies over 90% of Iy,
            ' otherwise H1. Example: an 8 × 0.5 flange gives 0.5 × 512/12 ≈ 21.3; against Iyy = 22
            ' the ratio is 0.97, so H2.
            Dim Iy As Double = mS.Tflange1 * (mS.Bflange1 ^ 3) / 12
            If Iy / mS.Iyy > 0.9 Then
                H2_()
            Else
                H1_()
            End If
        Else
            H1_()
            If mS.Shape = "[]" Or mS.Shape = "O" Then
                ' The torsion interaction runs only for box and round sections and only when Mz is
                ' nonzero.
                If mMuz <> 0 Then
                    H3_()
                End If
            End If
        End If
    End Sub


    Private Sub H1_()
        '   Doubly and singly symmetric members, H1-1a and H1-1b
        '=====

        Dim Pr, Pc As Double

        Pr = Math.Abs(mPu)
        If mPu < 0 Then
            Pc = mPnt_cap
        Else
            Pc = mPnc_cap
        End If

        AddCalcDetails("H1.")
        AddCalcDetails("Pr/Pc = " & Format(Pr / Pc, "0.00"))
        ' At Pr/Pc ≥ 0.2 the moment terms are scaled by 8/9 (H1-1a); below it the axial term is
        ' halved (H1-1b). Example: Pr/Pc = 0.3, Mrx/Mcx = 0.5 gives 0.3 + 0.444; Pr/Pc = 0.1 gives
        ' 0.05 + 0.5. The moments are the B1-amplified ones.
        If Pr / Pc >= 0.2 Then
            '   H1-1a
            mIR1 = Pr / Pc
            mIR2 = Math.Abs(((8 / 9) * mB1_Mux) / (mMnx_cap))
            mIR3 = Math.Abs(((8 / 9) * mB1_Muy) / (mMny_cap))
            mChaptH_eqn = "H1-1a"
            AddCalcDetails("Pr/Pc >= 0.2. IRs are;")
            AddCalcDetails("Pr/Pc = " & Format(mIR1, "0.000"))
            AddCalcDetails("8/9 * Mrx/Mcx = " & Format(mIR2, "0.000"))
            AddCalcDetails("8/9 * Mry/Mcy = " & Format(mIR3, "0.000"))
            AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000"))
        Else
            '   H1-1b
            mIR1 = Pr / (2 * Pc)
            mIR2 = Math.Abs((mB1_Mux) / (mMnx_cap))
            mIR3 = Math.Abs((mB1_Muy) / (mMny_cap))
            mChaptH_eqn = "H1-1b"
            AddCalcDetails("Pr/Pc < 0.2. IRs are;")
            AddCalcDetails("Pr/2.Pc = " & Format(mIR1, "0.000"))
            AddCalcDetails("Mrx/Mcx = " & Format(mIR2, "0.000"))
            AddCalcDetails("Mry/Mcy = " & Format(mIR3, "0.000"))
            AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000") & vbCrLf)
        End If

    End Sub
    Private Sub H2_()
        '   Interaction by stresses, H2-1
        '=====
        Dim Fa_c As Double
        Dim Fbw_c As Double
        Dim Fbz_c As Double
        Dim fa As Double
        Dim fa_x As Double
        Dim fa_y As Double
        fa = Math.Abs(mPu) / mS.Area
        ' Required stresses use the smallest elastic modulus about each axis, giving the extreme
        ' fibre; available stresses divide the design strengths by the same moduli, so each
        ' bending ratio equals the moment ratio.
        fa_x = Math.Abs(((mB1_Mux)) / Math.Min(mS.ZmajorTop, mS.ZmajorBot))
        fa_y = (((mB1_Muy))) / Math.Min(mS.ZminorLeft, mS.ZminorRight)
        If mPu < 0 Then
            Fa_c = Math.Abs(mPnt_cap / mS.Area)
        Else
            Fa_c = Math.Abs(mPnc_cap / mS.Area)
        End If

        Fbw_c = mMnx_cap / Math.Min(mS.ZmajorTop, mS.ZmajorBot)

        Fbz_c = mMny_cap / Math.Min(mS.ZminorLeft, mS.ZminorRight)

        AddCalcDetails("H2. (Iyc/Iy > 0.9)")

        AddCalcDetails("Actual (required) stresses.")
        AddCalcDetails("fa = " & Format(fa * mcvF, "0.00"))
        AddCalcDetails("fbw = " & Format(fa_x * mcvF, "0.00"))
        AddCalcDetails("fbz = " & Format(fa_y * mcvF, "0.00"))
        AddCalcDetails("Available stresses.")
        AddCalcDetails("Fa = " & Format(Fa_c * mcvF, "0.00"))
        AddCalcDetails("Fbw = " & Format(Fbw_c * mcvF, "0.00"))
        AddCalcDetails("Fbz = " & Format(Fbz_c * mcvF, "0.00"))

        mIR1 = fa / Fa_c
        mIR2 = fa_x / Fbw_c
        mIR3 = fa_y / Fbz_c

        mChaptH_eqn = "H2-1"
        AddCalcDetails("fa/Fa = " & Format(mIR1, "0.000"))
        AddCalcDetails("fbw/Fbw = " & Format(mIR2, "0.000"))
        AddCalcDetails("fbz/Fbz = " & Format(mIR3, "0.000"))
        AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000"))
    End Sub


    Private Function fncFe_E4_5() As Double
        '   Flexural-torsional buckling of singly symmetric members (E4-5)
        Dim Fe_y As Double
        Dim Fe_z As Double
        Dim KL, r_y As Double
        Dim ho As Double
        Dim cy, yo As Double
        Dim e_bar As Double
        Dim ro_2 As Double
        Dim H As Double

        AddCalcDetails("E4, (E4-5)")
        If mS.Shape = "[" Then
            Dim Schan As New cSectionProperties
            '   channel shear centre
            Schan.SetDimensionsByShape("[", mS.Depth, mS.Bflange, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb)
            e_bar = Schan.ShearCentreChannelMajor
            KL = mLcolx
            r_y = mS.rxx
            AddCalcDetails("Axis of symmetry is x-x")
        Else
            e_bar = 0
            KL = mLcoly
            r_y = mS.ryy
            AddCalcDetails("Axis of symmetry is y-y")
        End If

        ' The shear-centre height cy splits h0 by the flanges' width cubes and adds half of
        ' Tflange2; yo is its offset from xbar. Equal flanges put cy at h0/2 + Tf2/2, the
        ' mid-depth of an equal I.
        ho = mS.Depth - mS.Tflange1 / 2 - mS.Tflange2 / 2
        '   shear centre position
        cy = ho * (mS.Bflange1 ^ 3 / (mS.Bflange1 ^ 3 + mS.Bflange2 ^ 3)) + mS.Tflange2 / 2
        yo = cy - mS.xbar
        ro_2 = (e_bar ^ 2) + yo ^ 2 + (mS.Ixx + mS.Iyy) / mS.Area
        H = 1 - (e_bar ^ 2 + yo ^ 2) / ro_2

        ' A zero length is replaced by 0.01 to keep the Euler stress finite.
        If KL = 0 Then
            Fe_y = (mPi ^ 2 * mE_Young) / (0.01 / r_y) ^ 2
            AddCalcDetails("K.L = 0, so a small value of K.L = 0.01 is assumed")
        Else
            Fe_y = (mPi ^ 2 * mE_Young) / (KL / r_y) ^ 2
        End If
        ' Fez uses Lb as the torsional length, with ro² built from the offsets above.
        Fe_z = (mPi ^ 2 * mE_Young * mS.Iwarping / mLb ^ 2 + mGshear * mS.Jtorsion) / (mS.Area * ro_2)

        AddCalcDetails("xo = " & Format(e_bar * mcvL, "0.00") & _
                       "    ro^2=" & Format(ro_2 * mcvA, "0.00"))
        AddCalcDetails("Fey = " & Format(Fe_y * mcvF, "0.00") & _
                       "     Fez=" & Format(Fe_z * mcvF, "0.00"))

        If mLb = 0 Then
            ' Lb = 0 leaves Fez unbounded, and the expression below then tends to Fey.
            fncFe_E4_5 = Fe_y
        Else
            fncFe_E4_5 = ((Fe_y + Fe_z) / (2 * H)) * (1 - Math.Sqrt(1 - 4 * Fe_y * Fe_z * H / (Fe_y + Fe_z) ^ 2))
        End If

    End Function

#End Region


    ''' <summary>
    ''' Appends one line and a CRLF; every report line in the class goes through here.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

    ''' <summary>
    ''' kc = 4/sqrt(h/tw) clamped to 0.35–0.763. Example: h/tw = 100 gives 0.4; 16 gives 1.0,
    ''' clamped to 0.763; 200 gives 0.283, raised to 0.35.
    ''' </summary>
    Private Function fncKc(ByRef h As Double, ByRef t As Double) As Single
        '   Used for flanges of I and C shapes. 
        fncKc = 4 / Math.Sqrt(h / t)
        If fncKc < 0.35 Then
            fncKc = 0.35
        ElseIf fncKc > 0.763 Then
            fncKc = 0.763
        End If
    End Function

    Private Function Zeff_RHS(ByRef d1 As Single, ByRef B1 As Single, ByRef Tf As Single, ByRef tw As Single) As Double
        '   Effective elastic section modulus of a rectangular HSS with a slender
        '   compression flange, using the effective flange width be (F7-4)
        '=====
        Dim A1, A2, B2, Be, k, lambda As Double
        Dim tw2, M1, M2, AreaEff, ModEff, ModEffU As Double
        Dim ModResult As Double

        If mS.Fabricated = True Then
            tw2 = 2 * tw
        Else
            tw2 = 3 * tw
        End If

        ' k is the compression flange flat width; be follows F7-4 with Fy as the stress, hence
        ' sqrt(E/Fy).
        k = B1 - tw2
        lambda = k / Tf

        AddCalcDetails("Using F7.2 (F7-4) to get effective elastic modulus of RHS")

        Be = 1.92 * Tf * msqrE_Fy * (1 - 0.38 * msqrE_Fy / lambda)
        ' Areas: A1 the two webs over the full depth d1, A2 the tension flange between the webs,
        ' B2 the effective compression flange be·Tf.
        A1 = 2 * d1 * tw
        A2 = (B1 - (2 * tw)) * Tf
        B2 = Be * Tf

        AreaEff = A1 + A2 + B2
        ' M1 becomes the centroid height above the tension face: webs at d1/2, tension flange at
        ' Tf/2, effective compression flange at d1 − Tf/2.
        M1 = (2 * tw * (d1 ^ 2) / 2) + ((A2 * Tf) / 2) + (Be * Tf * (d1 - (Tf / 2)))
        M1 = M1 / AreaEff
        ' M2 is the second moment about that centroid by the parallel-axis rule; dividing by the
        ' distance to the compression face gives the modulus returned.
        M2 = ((2 * tw * (d1 ^ 3)) / 12) + ((A1 * ((d1 / 2) - M1) ^ 2)) + ((A2 * (Tf ^ 2)) / 12) + (A2 * ((Tf / 2) - M1) ^ 2) + ((B2 * (Tf ^ 2)) / 12) + (B2 * ((d1 - Tf / 2) - M1) ^ 2)

        ModEff = M2 / (d1 - M1)
        ModEffU = M2 / M1
        ModResult = ModEff

        AddCalcDetails("Be (F7-4) = " & Format(Be * mcvL, "0.00"))
        AddCalcDetails("Modulus to comp flange = " & Format(ModEff * mcvL ^ 3, "0.00"))
        AddCalcDetails("Modulus to tension flange = " & Format(ModEffU * mcvL ^ 3, "0.00"))
        AddCalcDetails("Modulus returned = " & Format(ModEff * mcvL ^ 3, "0.00") & vbCrLf)

        Zeff_RHS = ModResult
    End Function

    Private Sub CalcSectionStresses()
        Dim fby1, fby2, F_bYx1, F_bYx2 As Double

        '   Get stresses in section under the design loads
        '=====
        AddCalcDetails("" & vbCrLf & vbCrLf)
        AddCalcDetails("Get section stresses")

        ' axial stress, +ve in compression
        mfac = mPu / mS.Area
        ' Bending stresses are positive in compression: x stresses at the top and bottom faces, y
        ' stresses added at the flange tips, so fby1 and fby2 are corner values; mf_max and mf_min
        ' add the axial stress to each corner.
        If mS.Shape = "I" Or mS.Shape = "[]" Or mS.Shape = "[" Then
            Dim s_1, s_2 As Double

            If mS.IsSingleSymmetricI = True Then
                ' Singly symmetric flanges get y moduli from Iyy over each half-width.
                s_1 = mS.Iyy / (mS.Bflange1 / 2)
                s_2 = mS.Iyy / (mS.Bflange2 / 2)
                F_bYx1 = mMuy / s_1
                F_bYx2 = mMuy / s_2
                If mS.CompressionFlangeIs = 1 Then
                    '   Bending about the x-x axis.  +ve in compression
                    mfbx1 = mMux / mS.ZmajorTop   'fbx1 at Top flange
                    mfbx2 = -mMux / mS.ZmajorBot
                    fby1 = mfbx1 + F_bYx1
                    fby2 = mfbx2 - F_bYx2
                    AddCalcDetails("Singly symmetric, top flange in compression")
                    AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & _
                                   ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                    AddCalcDetails("fby1 = " & (fby1 * mcvF).ToString("0.00") & _
                                   ".    fby2 = " & (fby2 * mcvF).ToString("0.00"))
                Else
                    '   Bending about the x-x axis.  +ve in compression
                    mfbx1 = -mMux / mS.ZmajorTop   'fbx1 at Top flange
                    mfbx2 = mMux / mS.ZmajorBot
                    fby1 = mfbx1 - F_bYx1
                    fby2 = mfbx2 + F_bYx2
                    AddCalcDetails("Singly symmetric, bottom flange in compression")
                    AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & _
                                    ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                    AddCalcDetails("fby1 = " & (fby1 * mcvF).ToString("0.00") & _
                                    ".    fby2 = " & (fby2 * mcvF).ToString("0.00"))
                End If
            Else
                mfbx1 = mMux / mS.ZmajorTop   'fbx1 at Top flange
                mfbx2 = -mMux / mS.ZmajorBot

                '   Bending about the y-y axis.  +ve in compression
                mfby = mMuy / mS.Zyy
                F_bYx1 = mfby
                F_bYx2 = mfby
                fby1 = mfbx1 + F_bYx1
                fby2 = mfbx2 - F_bYx2
                AddCalcDetails("top flange in compression")
                AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & _
                                ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                AddCalcDetails("fby1 = " & (fby1 * mcvF).ToString("0.00") & _
                                ".    fby2 = " & (fby2 * mcvF).ToString("0.00"))
            End If

            '   maximum and minimum stresses
            mf_max = Math.Max(fby1 + mfac, fby2 + mfac)
            mf_min = Math.Min(fby1 + mfac, fby2 + mfac)
        ElseIf mS.Shape = "O" Then
            ' Round sections combine Mx and My into one resultant moment on Zxx; other shapes,
            ' such as tees, get no bending stresses here.
            mfbx1 = Math.Sqrt((mMux ^ 2) + (mMuy ^ 2)) / mS.Zxx
            mfbx2 = -mfbx1
            mf_max = Math.Max(mfbx1 + mfac, mfbx2 + mfac)
            mf_min = Math.Min(mfbx2 + mfac, mfbx2 + mfac)
        End If

        AddCalcDetails("Axial stress = " & (mfac * mcvF).ToString("0.00"))
        AddCalcDetails("Max/Min stresses")
        AddCalcDetails("fmax = " & (mf_max * mcvF).ToString("0.00") & _
                       ".    fmin = " & (mf_min * mcvF).ToString("0.00"))
        AddCalcDetails("fmax/Fy = " & (mf_max / mFy).ToString("0.00") & _
                       ".    fmin/Fy = " & (mf_min / mFy).ToString("0.00"))
    End Sub


    ''' <summary>
    ''' Stores the text in an stcMessage so WarningsCollection items expose it through Message.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)
        Dim m As stcMessage
        m.Message = wng
        mcWarnings.Add(m)
    End Sub

    ''' <summary>
    ''' Same wrapping for ErrorsCollection.
    ''' </summary>
    Private Sub AddError(ByRef e As String)
        Dim m As stcMessage
        m.Message = e
        mcErrors.Add(m)
    End Sub

End Class
