' Computes concentrated-force checks on a steel section's flange and web: flange bending, web
' yielding, web crippling, sidesway buckling and compression buckling. It uses either the "1989"
' formulas (fnc_K1_*) or the "360" formulas (fnc_J10_*). RecalculateAll is the entry point. It
' validates input, sets mMyield, logs the section data to mCalcDetails, and runs Calculate1989 or
' Calculate360 to fill the shared mPlim* capacity fields. It then turns each capacity into a ratio
' mIR_* = mFlangeForce / capacity. Display360 reads those fields, and the form's end/span
' checkboxes decide which variant is shown.
Option Strict On
Option Explicit On

Imports UserDataLrfd_VB_NET

Partial Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used two ways: as the 1.5 exponent on (tw/tf) in every crippling formula, and as the
    ''' multiplier on mMua_WSB in the ASD branch of the Cr selection in fnc_J10_6/7.
    ''' </summary>
    Private Const CONOmega_2 As Double = 1.5


    ''' <summary>
    ''' Only reads fields that RecalculateAll has already filled, so it shows stale values if
    ''' nothing was recalculated. Capacities are shown multiplied by mcvP, while ratios are shown as
    ''' stored, because they were computed from the unscaled capacities.
    ''' </summary>
    Private Sub Display360()

        'Flange bending
        If chkFLBend.CheckState = CheckState.Checked Then
            lblFlangeBending1.Text = "Section capacity (J10-1) (end) ="
        Else
            lblFlangeBending1.Text = "Section capacity (J10-1) (span) ="
        End If
        lblFlangeBending2.Text = Format((mPlimLFB * mcvP), "0.00")
        lblIR_LFB.Text = Format(mIR_LFB, "IR = 0.00")
        DisplayPassFail(lblPassFail_LFB, mIR_LFB)

        'Web yielding
        lblWebYielding2.Text = Format((mPlimLWYend * mcvP), "0.00")
        If chkLWYend.CheckState = CheckState.Checked Then
            lblWebYielding1.Text = "Web capacity (J10-3)  (end) ="

            lblIR_LWY.Text = Format(mIR_LWYend, "IR = 0.00")
            DisplayPassFail(lblPassFail_LWY, mIR_LWYend)
        Else
            lblWebYielding1.Text = "Web capacity (J10-2)  (span) ="
            lblWebYielding2.Text = Format((mPlimLWYspan * mcvP), "0.00")
            lblIR_LWY.Text = Format(mIR_LWYspan, "IR = 0.00")
            DisplayPassFail(lblPassFail_LWY, mIR_LWYspan)
        End If

        'Web crippling
        If chkWCend.CheckState = CheckState.Checked Then
            ' The end crippling formula is chosen by bearing length over depth. For example, N = 2
            ' with depth 12 gives 0.167 and uses J10-5a, while N = 3 gives 0.25 and uses J10-5b.
            If mNbearing / mS.Depth <= 0.2 Then
                lblWebCrippling1.Text = "Web capacity (J10-5a) (end) ="
                lblWebCrippling2.Text = Format((mPlimWCend1 * mcvP), "0.00")
                lblIR_WC.Text = Format(mIR_WCend1, "IR = 0.00")
                DisplayPassFail(lblPassFail_WC, mIR_WCend1)
            Else
                lblWebCrippling1.Text = "Web capacity (J10-5b) (end) ="
                lblWebCrippling2.Text = Format((mPlimWCend2 * mcvP), "0.00")
                lblIR_WC.Text = Format(mIR_WCend2, "IR = 0.00")
                DisplayPassFail(lblPassFail_WC, mIR_WCend2)
            End If
        Else
            lblWebCrippling1.Text = "Web capacity (J10-4) (span) ="
            lblWebCrippling2.Text = Format((mPlimWCspan * mcvP), "0.00")
            lblIR_WC.Text = Format(mIR_WCspan, "IR = 0.00")
            DisplayPassFail(lblPassFail_WC, mIR_WCspan)
        End If

        'web sidesway buckling
        lblWSBnote.Visible = False
        ' A restrained flange pairs J10-6 with the 2.3 slenderness limit, and an unrestrained one
        ' pairs J10-7 with 1.7. These match the tests in RecalculateAll that set mEq_6_7_notreq.
        ' The note is added, but the ratio is still displayed.
        If chkWSBrestrained.CheckState = CheckState.Checked Then
            If mEq_6_7_notreq = True Then
                lblWSBnote.Visible = True
                lblWSBnote.Text = " Note." & vbNewLine & " (h/tw)/(l/bf) >2.3" & vbNewLine & " Check not required"
            End If

            ' A negative capacity is the -99 marker returned when the unbraced length is zero. It
            ' is shown as "infinity.", and RecalculateAll has already set the matching ratio to
            ' zero.
            If mPlimWSB1 < 0.0# Then
                lblWSB1.Text = "Web capacity (J10-6) ="
                lblWSB2.Text = "infinity."
                lblIR_WSB.Text = Format(mIR_WSB1, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB1)
            Else
                lblWSB1.Text = "Web capacity (J10-6) ="
                lblWSB2.Text = Format((mPlimWSB1 * mcvP), "0.00")
                lblIR_WSB.Text = Format(mIR_WSB1, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB1)
            End If
        Else
            If mEq_6_7_notreq = True Then
                lblWSBnote.Visible = True
                lblWSBnote.Text = " Note." & vbNewLine & " (h/tw)/(l/bf) >1.7" & vbNewLine & " Check not required"
            End If
            If mPlimWSB2 < 0.0# Then
                lblWSB1.Text = "Web capacity (J10-7) ="
                lblWSB2.Text = "infinity."
                lblIR_WSB.Text = Format(mIR_WSB2, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB2)
            Else
                lblWSB1.Text = "Web capacity (J10-7) ="
                lblWSB2.Text = Format((mPlimWSB2 * mcvP), "0.00")
                lblIR_WSB.Text = Format(mIR_WSB2, "IR = 0.00")
                DisplayPassFail(lblPassFail_WSB, mIR_WSB2)
            End If
        End If

        'web compression buckling
        If chkCBWend.CheckState = CheckState.Checked Then
            ' Only the label depends on this box; the end-case halving of mPlimCBW happens in
            ' RecalculateAll.
            lblCompressionBuckling1.Text = "Web capacity (J10-8) (end) ="

        Else
            lblCompressionBuckling1.Text = "Web capacity (J10-8) (span) ="
        End If

        lblCompressionBuckling2.Text = Format((mPlimCBW * mcvP), "0.00")
        lblIR_CBW.Text = Format(mIR_CBW, "IR = 0.00")
        DisplayPassFail(lblPassFail_CBW, mIR_CBW)
    End Sub


    ''' <summary>
    ''' The order matters: validate, set mMyield, log inputs, compute capacities, adjust end cases,
    ''' form ratios, then display. Every ratio divides mFlangeForce by an unscaled capacity, so both
    ''' must be in the same units.
    ''' </summary>
    Private Sub RecalculateAll()

        Dim c As Double
        Dim HaveError As Boolean
        ' While IsInitialising is True, nothing is computed, logged or displayed.
        If IsInitialising = True Then Exit Sub
        ' CheckInput can only set this flag to True, so it must start as False on every run.
        HaveError = False

        CheckInput(HaveError)

        ' This must come before Calculate360, because fnc_J10_6 and fnc_J10_7 compare the required
        ' moment against mMyield to choose Cr.
        mMyield = mS.Zmajor * mFyf


        ' The log is rebuilt from scratch on each run. It is only copied to txtOut when there is
        ' no input error.
        mCalcDetails = ""
        AddCalcDetails(mTitle)
        If mDesignCode = "360" Then AddCalcDetails("Design method = " & mDesignMethod)
        AddCalcDetails("Section = " & mS.UserDescription)
        AddCalcDetails("Depth " & Format(mS.Depth, "0.00"))
        AddCalcDetails("Breadth " & Format(mS.Bflange1, "0.00"))
        AddCalcDetails("Tf " & Format(mS.Tflange, "0.00"))
        AddCalcDetails("Tf1 " & Format(mS.Tflange1, "0.00"))
        AddCalcDetails("Tf2 " & Format(mS.Tflange2, "0.00"))
        AddCalcDetails("tw " & Format(mS.tweb, "0.00"))
        AddCalcDetails("Fyf " & Format(mFyf, "0.00"))
        AddCalcDetails("Fyw " & Format(mFyw, "0.00"))
        AddCalcDetails("N " & Format(mNbearing, "0.00"))
        AddCalcDetails("k " & Format(mkflange, "0.00"))
        AddCalcDetails("l " & Format(mUnbraced_L, "0.00"))
        AddCalcDetails("Flange force " & Format(mFlangeForce, "0.00"))

        AddCalcDetails("Mu, Ma " & Format(mMua_WSB, "0.00"))

        ' When an input error exists, no capacity, ratio or display field is refreshed, so the
        ' previous results remain.
        If HaveError = False Then
            ' Any design code other than "1989" takes the 360 path.
            Select Case mDesignCode
                Case "1989"
                    Calculate1989()
                Case Else
                    Calculate360()
            End Select


            ' Halving happens after Calculate360 has logged its values, so the log shows the full
            ' capacity while the ratio and display use half. For example, a factored 40 gives IR =
            ' F / 20. The 1989 path is never halved.
            If mDesignCode = "360" And chkFLBend.Checked Then
                mPlimLFB = mPlimLFB / 2.0#
            End If

            mIR_LFB = mFlangeForce / mPlimLFB
            ' A zero yielding capacity yields a ratio of 999 instead of a division by zero.
            If mPlimLWYspan = 0.0# Then
                mIR_LWYspan = 999.0#
            Else
                mIR_LWYspan = mFlangeForce / mPlimLWYspan
            End If

            If mPlimLWYend = 0.0# Then
                mIR_LWYend = 999.0#
            Else
                mIR_LWYend = mFlangeForce / mPlimLWYend
            End If

            mIR_WCspan = mFlangeForce / mPlimWCspan
            mIR_WCend1 = mFlangeForce / mPlimWCend1
            ' The 1989 path sets mPlimWCend2 to zero, so its ratio is fixed at zero rather than
            ' divided.
            If mDesignCode = "1989" Then
                mIR_WCend2 = 0.0#
            Else
                mIR_WCend2 = mFlangeForce / mPlimWCend2
            End If

            mEq_6_7_notreq = False
            ' c is clear web height over web thickness. For example, depth 12, flanges 0.5 each
            ' and tw 0.25 give c = 44. With l = 120 and bf = 6, l/bf = 20. The restrained limit is
            ' 2.3 × 20 = 46, so the check is still required. The unrestrained limit is 1.7 × 20 =
            ' 34, so it is marked not required.
            c = (mS.Depth - mS.Tflange1 - mS.Tflange2) / mS.tweb

            If chkWSBrestrained.CheckState = CheckState.Checked Then
                If c > 2.3 * mUnbraced_L / mS.Bflange1 Then
                    mEq_6_7_notreq = True
                End If
            Else
                If c > 1.7 * mUnbraced_L / mS.Bflange1 Then
                    mEq_6_7_notreq = True
                End If
            End If

            ' Only mPlimWSB1 is tested, but both ratios are zeroed. Both sidesway functions return
            ' -99 under the same zero-length condition.
            If mPlimWSB1 < 0.0# Then
                mIR_WSB1 = 0.0#
                mIR_WSB2 = 0.0#
            Else
                mIR_WSB1 = mFlangeForce / mPlimWSB1
                mIR_WSB2 = mFlangeForce / mPlimWSB2
            End If

            If mDesignCode = "360" Then
                ' The end case of compression buckling uses half the factored capacity, and only
                ' on the 360 path.
                If chkCBWend.CheckState = CheckState.Checked Then mPlimCBW = mPlimCBW / 2.0#
            End If
            mIR_CBW = mFlangeForce / mPlimCBW

            DisplayResults()

            ' txtOut receives the full log, including the per-formula lines added by Calculate1989
            ' or Calculate360.
            txtOut.Text = mCalcDetails
        End If

    End Sub


    ''' <summary>
    ''' The message is cleared first. Each failed test then reports and sets HaveError, but the flag
    ''' is never reset to False, so the caller must initialise it. A zero flange force passes and
    ''' gives ratios of zero. Section dimensions are not checked here.
    ''' </summary>
    Private Sub CheckInput(ByRef HaveError As Boolean)

        DisplayError(lblError, "CLEAR")
        If mFyw <= 0.0# Then
            DisplayError(lblError, "Fyw <= zero")
            HaveError = True
        End If

        If mFyf <= 0.0# Then
            DisplayError(lblError, "Fyf <= zero")
            HaveError = True
        End If


        If mFlangeForce < 0.0# Then
            DisplayError(lblError, "Flange force < zero")
            HaveError = True
        End If

    End Sub
    ''' <summary>
    ''' Fills every mPlim* field with nominal K1 values and applies no phi or omega step.
    ''' mPlimWCend2 is set to zero because this path has a single end crippling formula, fnc_K1_5,
    ''' which Display360 does not distinguish.
    ''' </summary>
    Private Sub Calculate1989()

        ' x scales only the logged values; the stored capacities stay unscaled for the ratio
        ' calculations.
        Dim x As Double = mcvP
        mPlimLFB = fnc_K1_1()
        mPlimLWYspan = fnc_K1_2(mNbearing, mkflange)
        mPlimLWYend = fnc_K1_3(mNbearing, mkflange)
        mPlimWCspan = fnc_K1_4(mNbearing)
        mPlimWCend1 = fnc_K1_5(mNbearing)
        mPlimWSB1 = fnc_K1_6()
        mPlimWSB2 = fnc_K1_7()
        mPlimWCend2 = 0.0#
        mPlimCBW = fnc_K1_8()




        AddCalcDetails("Calc1989 basic resistances")
        AddCalcDetails("K1-1  R = " & Format(mPlimLFB * x, "0.00"))
        AddCalcDetails("K1-2  R = " & Format(mPlimLWYspan * x, "0.00"))
        AddCalcDetails("K1-3  R = " & Format(mPlimLWYend * x, "0.00"))
        AddCalcDetails("K1-4  R = " & Format(mPlimWCspan * x, "0.00"))
        AddCalcDetails("K1-5  R = " & Format(mPlimWCend1 * x, "0.00"))
        AddCalcDetails("K1-6  R = " & Format(mPlimWSB1 * x, "0.00"))
        AddCalcDetails("K1-7  R = " & Format(mPlimWSB2 * x, "0.00"))
        AddCalcDetails("K1-8  R = " & Format(mPlimCBW * x, "0.00"))

    End Sub

    ''' <summary>
    ''' Logs the nominal capacities, then factors them and logs them again. With LRFD each capacity
    ''' is multiplied by its phi; any other method string divides by its omega. For example, a
    ''' nominal 100 with phi 0.75 becomes 75, and with omega 2.0 becomes 50.
    ''' </summary>
    Private Sub Calculate360()
        'For LRFD capacity vary with phi
        'For ASD capacity varies with omega

        Dim x As Double = mcvP
        mPlimLFB = fnc_J10_1()
        mPlimLWYspan = fnc_J10_2(mNbearing, mkflange)
        mPlimLWYend = fnc_J10_3(mNbearing, mkflange)
        mPlimWCspan = fnc_J10_4(mNbearing)
        mPlimWCend1 = fnc_J10_5a(mNbearing)
        mPlimWCend2 = fnc_J10_5b(mNbearing)
        mPlimWSB1 = fnc_J10_6()
        mPlimWSB2 = fnc_J10_7()
        mPlimCBW = fnc_J10_8()

        'Displayed
        AddCalcDetails("Calc 360 basic resistances, no phi or omega")
        AddCalcDetails("J10-1  R = " & Format(mPlimLFB * x, "0.00"))
        AddCalcDetails("J10-2  R = " & Format(mPlimLWYspan * x, "0.00"))
        AddCalcDetails("J10-3  R = " & Format(mPlimLWYend * x, "0.00"))
        AddCalcDetails("J10-4  R = " & Format(mPlimWCspan * x, "0.00"))
        AddCalcDetails("J10-5A  R = " & Format(mPlimWCend1 * x, "0.00"))
        AddCalcDetails("J10-5B  R = " & Format(mPlimWCend2 * x, "0.00"))
        AddCalcDetails("J10-6  R = " & Format(mPlimWSB1 * x, "0.00"))
        AddCalcDetails("J10-7  R = " & Format(mPlimWSB2 * x, "0.00"))
        AddCalcDetails("J10-8  R = " & Format(mPlimCBW * x, "0.00"))

        ' Span and end variants of each check share a factor: mPhi_2 serves both yielding cases,
        ' mPhi_3 all three crippling cases and mPhi_4 both sidesway cases.
        If mDesignMethod = "LRFD" Then
            AddCalcDetails("Calc 360  LRFD")

            mPlimLFB = (mPlimLFB * mPhi_1)
            mPlimLWYspan = (mPlimLWYspan * mPhi_2)
            mPlimLWYend = (mPlimLWYend * mPhi_2)
            mPlimWCspan = (mPlimWCspan * mPhi_3)
            mPlimWCend1 = (mPlimWCend1 * mPhi_3)
            mPlimWCend2 = (mPlimWCend2 * mPhi_3)
            mPlimWSB1 = (mPlimWSB1 * mPhi_4)
            mPlimWSB2 = (mPlimWSB2 * mPhi_4)
            mPlimCBW = (mPlimCBW * mPhi_5)

        Else
            AddCalcDetails("Calc 360  ASD")

            mPlimLFB = (mPlimLFB / mOmega_1)
            mPlimLWYspan = (mPlimLWYspan / mOmega_2)
            mPlimLWYend = (mPlimLWYend / mOmega_2)
            mPlimWCspan = (mPlimWCspan / mOmega_3)
            mPlimWCend1 = (mPlimWCend1 / mOmega_3)
            mPlimWCend2 = (mPlimWCend2 / mOmega_3)
            mPlimWSB1 = (mPlimWSB1 / mOmega_4)
            mPlimWSB2 = (mPlimWSB2 / mOmega_4)
            mPlimCBW = (mPlimCBW / mOmega_5)

        End If


        'Displayed
        AddCalcDetails("Calc 360 basic resistances, * phi or /omega")
        AddCalcDetails("J10-1  R = " & Format(mPlimLFB * x, "0.00"))
        AddCalcDetails("J10-2  R = " & Format(mPlimLWYspan * x, "0.00"))
        AddCalcDetails("J10-3  R = " & Format(mPlimLWYend * x, "0.00"))
        AddCalcDetails("J10-4  R = " & Format(mPlimWCspan * x, "0.00"))
        AddCalcDetails("J10-5A  R = " & Format(mPlimWCend1 * x, "0.00"))
        AddCalcDetails("J10-5B  R = " & Format(mPlimWCend2 * x, "0.00"))
        AddCalcDetails("J10-6  R = " & Format(mPlimWSB1 * x, "0.00"))
        AddCalcDetails("J10-7  R = " & Format(mPlimWSB2 * x, "0.00"))
        AddCalcDetails("J10-8  R = " & Format(mPlimCBW * x, "0.00"))
    End Sub

    ''' <summary>
    ''' Applies a 3/5 factor to 6.25·tf²·Fyf. For example, tf = 0.5 and Fyf = 50 give 78.125 × 0.6 =
    ''' 46.875.
    ''' </summary>
    Private Function fnc_K1_1() As Double
        Dim PL As Double

        ' AISC 2010 Section K1.1.  Flange Local Bending (p.16.1-101)
        PL = 6.25 * mS.Tflange1 ^ 2 * mFyf * 3.0# / 5.0#
        fnc_K1_1 = PL
    End Function

    ''' <summary>
    ''' The span case spreads the load over N + 5k. For example, tw 0.3, N 4, k 1 and Fyw 50 give
    ''' 0.3 × 9 × 0.66 × 50 = 89.1.
    ''' </summary>
    Private Function fnc_K1_2(ByVal N As Double, ByVal k As Double) As Double
        Dim PL As Double

        ' AISC 2010 Section K1.2  Web local yielding (p.16.1-101)
        PL = mS.tweb * (N + 5.0# * k) * 0.66 * mFyw
        fnc_K1_2 = PL
    End Function

    ''' <summary>
    ''' The end case uses N + 2.5k, so the same inputs give 0.3 × 6.5 × 0.66 × 50 = 64.35.
    ''' </summary>
    Private Function fnc_K1_3(ByVal N As Double, ByVal k As Double) As Double
        Dim PL As Double

        ' AISC 2010 Section K1.2  Web local yielding (p.16.1-101)
        PL = mS.tweb * (N + 2.5 * k) * 0.66 * mFyw
        fnc_K1_3 = PL
    End Function

    ''' <summary>
    ''' The tw/tf term is raised to 1.5 through CONOmega_2. The end formula, fnc_K1_5, has the same
    ''' shape with 34 in place of 67.5.
    ''' </summary>
    Private Function fnc_K1_4(ByVal N As Double) As Double
        Dim PL As Double

        ' AISC 2010 Section K1.3.  Web Crippling (p.16.1-101)
        PL = 67.5 * mS.tweb ^ 2 * (1.0# + 3.0# * (N / mS.Depth) * (mS.tweb / mS.Tflange1) ^ CONOmega_2) * Math.Sqrt(mFyw * mS.Tflange1 / mS.tweb)
        fnc_K1_4 = PL
    End Function

    Private Function fnc_K1_5(ByVal N As Double) As Double
        Dim PL As Double

        ' AISC 2010 Section K1.3.  Web Crippling (p.16.1-101)
        PL = 34 * mS.tweb ^ 2 * (1.0# + 3.0# * (N / mS.Depth) * (mS.tweb / mS.Tflange1) ^ CONOmega_2) * Math.Sqrt(mFyw * mS.Tflange1 / mS.tweb)
        fnc_K1_5 = PL
    End Function

    ''' <summary>
    ''' ho here subtracts 2k from depth, and hc is the clear web height used as the divisor. A zero
    ''' unbraced length returns -99, which callers treat as no sidesway limit.
    ''' </summary>
    Private Function fnc_K1_6() As Double
        Dim ho As Double
        Dim hc As Double

        ' AISC 2010 Section K1.4.  Web Sidesway buckling
        '                               (p.16.1-102)
        ho = mS.Depth - 2.0# * mkflange
        hc = mS.Depth - mS.Tflange1 - mS.Tflange2
        If mUnbraced_L = 0.0# Then
            fnc_K1_6 = -99.0#
        Else
            fnc_K1_6 = 6800.0# * (mS.tweb ^ 3.0#) / hc * (1.0# + 0.4 * (ho / mS.tweb / (mUnbraced_L / mS.Bflange1)) ^ 3.0#)
        End If

    End Function

    ''' <summary>
    ''' Identical to fnc_K1_6 except that the leading 1.0 term inside the bracket is dropped.
    ''' </summary>
    Private Function fnc_K1_7() As Double
        Dim ho As Double
        Dim hc As Double

        ' AISC 2010 Section K1.4.  Web Sidesway buckling
        '                               (p.16.1-102)
        ho = mS.Depth - 2.0# * mkflange
        hc = mS.Depth - mS.Tflange1 - mS.Tflange2
        If mUnbraced_L = 0.0# Then
            fnc_K1_7 = -99.0#
        Else
            fnc_K1_7 = 6800.0# * (mS.tweb ^ 3.0#) / hc * (0.4 * (ho / mS.tweb / (mUnbraced_L / mS.Bflange1)) ^ 3.0#)
        End If

    End Function


    ''' <summary>
    ''' Like fnc_K1_1, the result carries a final 3/5 factor.
    ''' </summary>
    Private Function fnc_K1_8() As Double
        Dim PL As Double

        Dim hc As Double

        hc = mS.Depth - mS.Tflange1 - mS.Tflange2
        PL = 4100.0# * (mS.tweb ^ 3.0#) * Math.Sqrt(mFyw) / hc
        fnc_K1_8 = PL * 3.0# / 5.0#
    End Function

    '---------------------------------------------------------------------------
    ' AISC/ASD/89/Spec J10 (p5-75)

    Private Function fnc_J10_1() As Double

        ' AISC 2010 Section K1.1.  Flange Local Bending (p.16.1-101)
        fnc_J10_1 = 6.25 * mS.Tflange1 ^ 2 * mFyf

    End Function


    ''' <summary>
    ''' Nominal span yielding with no 0.66 factor. Phi or omega is applied afterwards in
    ''' Calculate360.
    ''' </summary>
    Private Function fnc_J10_2(ByVal N As Double, ByVal k As Double) As Double


        ' AISC 2010 Section K1.2  Web local yielding (p.16.1-101)
        fnc_J10_2 = (5.0# * k + N) * mFyw * mS.tweb

    End Function
    ''' <summary>
    ''' The end variant uses 2.5k; for example, k = 1 and N = 4 give a length of 6.5 instead of 9.
    ''' </summary>
    Private Function fnc_J10_3(ByVal N As Double, ByVal k As Double) As Double
        ' AISC 2010 Section K1.2  Web local yielding (p.16.1-101)
        fnc_J10_3 = (2.5 * k + N) * mFyw * mS.tweb

    End Function


    ''' <summary>
    ''' Uses the same bracket as fnc_K1_4, with 0.8 as the coefficient and 29000 multiplying Fyw
    ''' inside the root.
    ''' </summary>
    Private Function fnc_J10_4(ByVal N As Double) As Double


        ' AISC 2010 Section K1.3.  Web Crippling (p.16.1-101)
        fnc_J10_4 = 0.8 * mS.tweb ^ 2 * (1.0# + 3.0# * (N / mS.Depth) * (mS.tweb / mS.Tflange1) ^ CONOmega_2) * Math.Sqrt(29000.0# * mFyw * mS.Tflange1 / mS.tweb)

    End Function

    ''' <summary>
    ''' Display360 uses this only when N/d ≤ 0.2. It differs from the span formula only in its 0.4
    ''' coefficient.
    ''' </summary>
    Private Function fnc_J10_5a(ByVal N As Double) As Double

        ' AISC 2010 Section K1.3.  Web Crippling (p.16.1-101)
        '(N/d) <= 0.2
        fnc_J10_5a = 0.4 * mS.tweb ^ 2 * (1.0# + 3.0# * (N / mS.Depth) * (mS.tweb / mS.Tflange1) ^ CONOmega_2) * Math.Sqrt(29000.0# * mFyw * mS.Tflange1 / mS.tweb)
    End Function

    ''' <summary>
    ''' For N/d &gt; 0.2 the bracket becomes 1 + (4N/d − 0.2)(tw/tf)^1.5. For example, N/d = 0.25
    ''' gives a multiplier of 0.8 on the tw/tf term.
    ''' </summary>
    Private Function fnc_J10_5b(ByVal N As Double) As Double
        ' AISC 2010 Section K1.3.  Web Crippling (p.16.1-101)
        ' (N/d) > 0.2
        fnc_J10_5b = 0.4 * mS.tweb ^ 2 * (1.0# + (4.0 * N / mS.Depth - 0.2) * (mS.tweb / mS.Tflange1) ^ CONOmega_2) * Math.Sqrt(29000.0# * mFyw * mS.Tflange1 / mS.tweb)

    End Function

    ''' <summary>
    ''' Cr is 960000 when the required moment is below mMyield, and 480000 otherwise. ASD scales the
    ''' required moment by 1.5 first.
    ''' </summary>
    Private Function fnc_J10_6() As Double

        Dim ho As Double
        Dim Mu_compare As Double
        Dim Cr As Double


        '         2010 version, function has changed Fy Mp 7-2-2012

        Mu_compare = mMyield
        ' For example, with mMyield = 5000: under LRFD, Mu = 4000 picks 960000. Under ASD, 4000 ×
        ' 1.5 = 6000 is not below 5000 and picks 480000.
        If mDesignMethod = "LRFD" Then
            If mMua_WSB < Mu_compare Then
                Cr = 960000.0#
            Else
                Cr = 480000.0#
            End If
        Else
            If CONOmega_2 * mMua_WSB < Mu_compare Then
                Cr = 960000.0#
            Else
                Cr = 480000.0#
            End If
        End If


        ' This ho subtracts both flanges and twice the root radius, unlike fnc_K1_6, which
        ' subtracts 2k.
        ho = mS.Depth - mS.Tflange1 - mS.Tflange2 - 2.0 * mS.radius
        If mUnbraced_L = 0.0# Then
            fnc_J10_6 = -99.0#
        Else
            fnc_J10_6 = Cr * (mS.tweb ^ 3.0#) * mS.Tflange1 / (ho ^ 2.0#) * (1.0# + 0.4 * (ho / mS.tweb / (mUnbraced_L / mS.Bflange1)) ^ 3.0#)
        End If

    End Function
    ''' <summary>
    ''' Same Cr choice and ho as fnc_J10_6 without the leading 1.0 term. It is the only function
    ''' that stores Cr in mCr_J10.
    ''' </summary>
    Private Function fnc_J10_7() As Double
        Dim ho As Double
        Dim Mu_compare As Double
        Dim Cr As Double

        'J10-6 Cr
        '         2010 version, function has changed Fy Mp 7-2-2012
        Mu_compare = mMyield
        If mDesignMethod = "LRFD" Then
            If mMua_WSB < Mu_compare Then
                Cr = 960000.0#
            Else
                Cr = 480000.0#
            End If
        Else
            If CONOmega_2 * mMua_WSB < Mu_compare Then
                Cr = 960000.0#
            Else
                Cr = 480000.0#
            End If
        End If

        'J10-6 Cr
        mCr_J10 = Cr

        ho = mS.Depth - mS.Tflange1 - mS.Tflange2 - 2.0 * mS.radius

        ' A zero unbraced length returns the -99 marker, which is tested only through mPlimWSB1 in
        ' RecalculateAll.
        If mUnbraced_L = 0.0# Then
            fnc_J10_7 = -99.0#
        Else
            fnc_J10_7 = Cr * (mS.tweb ^ 3.0#) * mS.Tflange1 / (ho ^ 2.0#) * (0.4 * (ho / mS.tweb / (mUnbraced_L / mS.Bflange1)) ^ 3.0#)
        End If
    End Function


    ''' <summary>
    ''' Nominal compression buckling over the clear web height. The end-case halving and the
    ''' phi/omega factors are applied elsewhere.
    ''' </summary>
    Private Function fnc_J10_8() As Double
        Dim hc As Double

        hc = mS.Depth - mS.Tflange1 - mS.Tflange2
        fnc_J10_8 = (24.0# * mS.tweb ^ 3.0# * Math.Sqrt(29000.0# * mFyw)) / hc

    End Function


    ''' <summary>
    ''' Builds a new PrintDocument on each call. If the printer dialog is cancelled, it returns
    ''' before any handler is attached.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim PrintDocument1 As New System.Drawing.Printing.PrintDocument

        ' A StandardPrintController prints without the default status dialog.
        PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' The Margins constructor takes left, right, top and bottom in that order, so the left
            ' margin is the widest.
            PrintDocument1.DefaultPageSettings.Margins = _
             New System.Drawing.Printing.Margins(40, 10, 15, 10)    'This sets the margins
            ' With OriginAtMargins, drawing in Print_Output starts at the margin corner rather
            ' than the page corner.
            PrintDocument1.OriginAtMargins = True
        Else
            PrintDocument1 = Nothing
            Exit Sub
        End If
        ' The handler is attached only after a printer has been chosen and detached once printing
        ' or the modal preview returns, so repeated calls do not stack handlers.
        AddHandler PrintDocument1.PrintPage, AddressOf Print_Output

        If IsPrintPreview = True Then

            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            PrintDocument1.Print()
        End If

        RemoveHandler PrintDocument1.PrintPage, AddressOf Print_Output
    End Sub

End Class
