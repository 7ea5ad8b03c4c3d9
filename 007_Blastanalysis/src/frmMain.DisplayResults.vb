' Turns the results of a single-degree-of-freedom blast response calculation, held in the form's
' module fields, into what the user sees and into support reactions. DisplayResults fills the
' result labels, a tab-aligned reaction listbox, the response warning and the beam tab. It also
' runs the ductility check and enables its print menu. CalculateDynamicReactions writes columns 9
' and 10 of mResponse row by row, using a formula picked by loading pattern and response type,
' then stores their extremes in mMaxDynReaction1/2 and mMinDynReaction1/2. DisplayResults reads
' those fields, so they are stale unless the reaction calculation has run first. PlotBMD draws the
' moment envelopes on picBMD and points the scroll bar at the node with the largest moment.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Display results"
    ''' <summary>
    ''' Only reads module fields and writes controls; it computes nothing new except a few sums and
    ''' ratios. Lengths are multiplied by 1000 to match the mm headings and forces divided by 1000
    ''' to show kN, so a stored 0.0123 displacement shows as "12.30".
    ''' </summary>
    Private Sub DisplayResults()
        Dim Wcap1max, Wcap1min, WCap2max, Wcap2min As Double
        Dim i As Short
        Dim s As String

        Dim n As Integer
        Dim strtot As String
        Dim StrTab(1) As Integer

        'Objects on File-MENU
        txtDisplayResults.Text = mCalcDetails
        fraStructureData.Visible = True
        fraSectionData.Visible = True

        'defaults for Graphical displays - allow graphs to be redrawn
        fraResponseData.Text = " SDOF displacements (mm) "
        ' Each label uses a fixed decimal pattern, so values are rounded for display only; the
        ' stored fields keep full precision for later checks.
        lblResultsText_0.Text = "Maximum dynamic disp. = " & Format(mMaxDynamicDisplacement * 1000, "0.00")
        lblResultsText_1.Text = "Min (after max.) dynamic disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00")
        lblResultsText_2.Text = "Static displacement = " & Format(mStaticDisplacement * 1000, "0.00")
        lblResultsText_3.Text = "Maximum total disp. = " & Format(mMaxTotDisplacement * 1000, "0.00")
        ' No field holds the minimum total, so it is built here from minimum dynamic plus static.
        ' For example, -0.004 + 0.010 gives 0.006, shown as "6.00".
        lblResultsText_4.Text = "Minimum total disp. = " & Format((mMinDynamicDisplacement + mStaticDisplacement) * 1000, "0.00")
        lblResultsText_5.Text = "Effective ductility,(max) " & Chr(181) & " = " & Format(mMuMaximum, "0.00")
        lblResultsText_6.Text = "Max. plastic disp.  = " & Format(mPlasticDisplacement * 1000, "0.000")
        ' Load limits are shown in N with a four-decimal exponent pattern, for example 1.2345E+05,
        ' because they can span many orders of magnitude.
        lblResultsText_7.Text = "Elastic load limit +ve (N) = " & Format(mOsc.ElasticLoadLimitC, "0.0000E+00")
        lblResultsText_8.Text = "Elastic load limit -ve (N) = " & Format(mOsc.ElasticLoadLimitT, "0.0000E+00")
        lblResultsText_9.Text = "Yeild displacement +ve  = " & Format(mYieldDisplacementC * 1000, "0.00")
        lblResultsText_10.Text = "Yeild displacement -ve   = " & Format(mYieldDisplacementT * 1000, "0.00")
        lblResultsText_11.Text = "Damping %        = " & Format(mOsc.DampingRatio * 100, "0.00")
        ' "scientific" is a named Format style rather than a digit pattern, so its digit count
        ' differs from the neighbouring labels.
        lblResultsText_12.Text = "Damping co-eff C = " & Format(mOsc.DampingC, "scientific")

        lblResultsSection_0.Text = "Section : " & mSectionID
        lblResultsSection_1.Text = "Cover plate : " & Format(mPlateWeff, "0.0") & " x " & mPlateT
        ' The "00.00e+00" pattern forces two integer digits in the mantissa, so Ix and Sx look
        ' different from the load limits above.
        lblResultsSection_2.Text = "Ix (mm4) = " & Format(mIx, "00.00e+00")
        lblResultsSection_3.Text = "Sx (mm3) = " & Format(mSx, "00.00e+00")
        lblResultsSection_4.Text = "Fy elastic resp. = " & Format(mFy, "0.00")
        lblResultsSection_5.Text = "Fy plastic resp. = " & Format(mFyStrain, "0.00")

        lblResultsGen_0.Text = "Total mass  (kg) = " & Format(mMassTotal, "0.0")
        lblResultsGen_1.Text = "Equiv. SDOF mass = " & Format(mOsc.mass, "0.0")
        lblResultsGen_2.Text = "  Kl  = " & Format(mKl, "0.000")
        lblResultsGen_3.Text = "  Km  = " & Format(mKm, "0.000")
        lblResultsGen_4.Text = "  Klm = " & Format(mKlm, "0.000")
        ' The stiffness is stored per metre in N, so dividing by 1000 gives kN/m; for example,
        ' 250000 shows as "250.00".
        lblResultsGen_5.Text = "Stiffness  (kN/m) = " & Format(mKe / 1000, "0.00")
        lblResultsGen_6.Text = "Period        (s) = " & Format(mOsc.Period, "0.0000")
        lblResultsGen_7.Text = "Static load  (kN) = " & Format(mWstatic / 1000, "0.00")
        ' The static-loading, blast-loading, direction and support labels show the stored
        ' description strings as they are, with no formatting.
        lblResultsGen_8.Text = "Static loading     : " & mBeamMass
        lblResultsGen_9.Text = "Blast loading   : " & mBeamLoading
        lblResultsGen_10.Text = "Blast direction : " & mBlastDirection
        lblResultsGen_11.Text = "Response : " & mstrResponseDesc
        lblResultsGen_12.Text = "Supports  : " & mBeamSupports
        lblResultsGen_13.Text = "Span       : " & CStr(mSpan)


        '******************************************************************************************
        StrTab(0) = 60 'first set of tabs
        StrTab(1) = 120 'second set

        ' LB_SETTABSTOPS is sent with a count of 2 and the first array element. This sets both
        ' stops on the listbox itself, so clearing the items afterwards does not reset them.
        n = SendMessage(lstCapacity.Handle.ToInt32, LB_SETTABSTOPS, 2, StrTab(0))

        'clear existing data from listbox
        lstCapacity.Items.Clear()

        strtot = "Reactions (kN)" + "" + Chr(9) + "Max" + "" + Chr(9) + "Min" + ""
        lstCapacity.Items.Add(strtot)
        strtot = "At 1 dynamic :" + "" + Chr(9) + Format(mMaxDynReaction1 / 1000, "0.00") + "" + Chr(9) + Format(mMinDynReaction1 / 1000, "0.00") + ""
        lstCapacity.Items.Add(strtot)
        ' A static reaction has one value, so the same figure fills both the Max and Min columns.
        strtot = "At 1 static     :" + "" + Chr(9) + Format(mStatReaction1 / 1000, "0.00") + "" + Chr(9) + Format(mStatReaction1 / 1000, "0.00") + ""
        lstCapacity.Items.Add(strtot)
        ' The total reactions come from fields set elsewhere; this block only formats them in kN.
        strtot = "At 1 TOTAL    :" + "" + Chr(9) + Format(mMaxTotReaction1 / 1000, "0.00") + "" + Chr(9) + Format(mMinTotReaction1 / 1000, "0.00") + ""
        lstCapacity.Items.Add(strtot)
        strtot = "----------------------------------------------------------------------------------------------"
        lstCapacity.Items.Add(strtot)
        strtot = "At 2 dynamic :" + "" + Chr(9) + Format(mMaxDynReaction2 / 1000, "0.00") + "" + Chr(9) + Format(mMinDynReaction2 / 1000, "0.00") + ""
        lstCapacity.Items.Add(strtot)
        strtot = "At 2 static     :" + "" + Chr(9) + Format(mStatReaction2 / 1000, "0.00") + "" + Chr(9) + Format(mStatReaction2 / 1000, "0.00") + ""
        lstCapacity.Items.Add(strtot)
        strtot = "At 2 TOTAL     :" + "" + Chr(9) + Format(mMaxTotReaction2 / 1000, "0.00") + "" + Chr(9) + Format(mMinTotReaction2 / 1000, "0.00") + ""
        lstCapacity.Items.Add(strtot)
        '******************************************************************************************

        'commence by clearing warning
        DisplayWarning(lblWarningResponse, "clear")

        'note that ResponseType refers to "primary-rebound" combinations
        Select Case mResponseType
            Case ResponseType.Elastic
                DisplayWarning(lblWarningResponse, "Elastic response.")

            Case ResponseType.PlasticPlastic
                ' In a plastic-plastic run, a ductility of at most 1 means the plastic-property
                ' run never yielded. For example, mMuMaximum = 0.85 gives the two-line message
                ' rather than "Plastic response."
                If mMuMaximum <= 1 Then
                    DisplayWarning(lblWarningResponse, "Plastic hinge formed using elastic properties." & vbNewLine & _
                    "Beam is 'elastic' when using plastic properties.")
                Else
                    DisplayWarning(lblWarningResponse, "Plastic response.")
                End If

            Case ResponseType.ElasticPlastic
                DisplayWarning(lblWarningResponse, "Elasto-plastic response.")

            Case ResponseType.PlasticElastic
                DisplayWarning(lblWarningResponse, "Primary and rebound responses plastic.")

            ' Any other response type leaves the label cleared.
            Case Else
                'do not display
        End Select

        'display section Ver1.03
        lblVer103_0.Text = mstrResponseDesc
        ' The absolute maximum displacement, not the dynamic maximum, is used here and in the span
        ' ratio below.
        lblVer103_1.Text = Format(mAbsMaxDisplacement * 1000, "0.00")
        lblVer103_2.Text = Format(mStaticDisplacement * 1000, "0.00")
        lblVer103_3.Text = Format(mMaxDynamicDisplacement * 1000, "0.00") & " ,   " & Format(mMinDynamicDisplacement * 1000, "0.00")
        lblVer103_4.Text = Format(mMuMaximum, "0.00")
        ' Span divided by peak displacement in mm. For example, mSpan 6000 and mAbsMaxDisplacement
        ' 0.024 give 6000 / 24 = "250.00". A zero displacement makes a Double division by zero,
        ' which gives infinity rather than raising an error.
        lblVer103_5.Text = Format(mSpan / (mAbsMaxDisplacement * 1000), "0.00")
        s = mBlastDirection
        ' With no Case Else, a direction string that matches none of the three constants leaves
        ' the label with its previous text.
        Select Case s
            Case BL_UP : lblBeamTabBlastUP.Text = "Blast load is upwards."
            Case BL_DOWN : lblBeamTabBlastUP.Text = "Blast load is down."
            Case BL_HORIZ : lblBeamTabBlastUP.Text = "Blast load is horizontal."
        End Select

        'Max reactions
        Wcap1max = System.Math.Max(System.Math.Abs(mMaxTotReaction1), Math.Abs(mMinTotReaction1))
        WCap2max = System.Math.Max(System.Math.Abs(mMaxTotReaction2), System.Math.Abs(mMinTotReaction2))
        'reaction capacities for shear and compression linear buckling
        Wcap1min = Wcap1max / (mS.Depth * mS.tweb)
        ' Each peak reaction is divided by the product of mS.Depth and mS.tweb, giving an average
        ' stress. For example, 84000 / (300 × 8) = 35.00, which with mFy 350 shows as "0.10 * Fy".
        Wcap2min = WCap2max / (mS.Depth * mS.tweb)

        lblVer103_6.Text = Format(Wcap1min, "0.00") & "    [" & Format(Wcap1min / mFy, "0.00") & " *  Fy (" & CStr(mFy) & ")]"
        lblVer103_7.Text = Format(Wcap2min, "0.00") & "    [" & Format(Wcap2min / mFy, "0.00") & " *  Fy (" & CStr(mFy) & ")]"

        '*************************************************************************************************
        'Ductility check moved to the ductility tab sheet
        '*************************************************************************************************
        RunDuctilityCheck()
        mnuPrintDuctility.Enabled = True
        '*************************************************************************************************

        'in Beam tab
        lblBeamCheckTitle.Text = "Beam response - " & mSectionID
        lblCodeCheckReaction1Max.Text = "1 max = " & Format(mMaxTotReaction1 / 1000, "0.00")
        lblCodeCheckReaction1Min.Text = "1 min = " & Format(mMinTotReaction1 / 1000, "0.00")
        lblCodeCheckReaction2Max.Text = "2 max = " & Format(mMaxTotReaction2 / 1000, "0.00")
        lblCodeCheckReaction2Min.Text = "2 min = " & Format(mMinTotReaction2 / 1000, "0.00")
        ' The beam tab's yield inputs are preset from mFy; the user can overwrite them before
        ' running the beam check.
        txtCodeCheckIn_12.Text = CStr(mFy)
        ' The checkbox caption is built from the phi and omega character fields so the symbols
        ' render in the label.
        chkBeamCheckPhi.Text = "Set " & mchrPhi & " =1, " & mchrOmega & " = 1.5"
        txtBeamCheckFy.Text = CStr(mFy)

    End Sub
    ''' <summary>
    ''' For every row of mResponse, column 9 (support 1) and column 10 (support 2) are set to
    ''' a·column7 + b·column2. Column 7 is the R term and column 2 the F term of the formula text.
    ''' The coefficients depend on mLoading, mResponseType and, for cantilever UDL, mMassPattern.
    ''' Some pin-fixed plastic cases add or subtract an Mp/L term.
    ''' </summary>
    Private Sub CalculateDynamicReactions()
        '- CalcDetails provides new line for post
        Dim ComboDesc As String = "" 'description of the primary rebound combinations
        Dim i, lastpoint As Integer
        Dim Firstrow, Norows As Integer
        Const StartColumnTotal As Integer = 7 ' the first column before "Total dynamic shear"
        Dim Startpoint As Integer
        ' Rows are walked from index 0, while the extreme search below starts at LBound; both
        ' agree only when mResponse is zero-based.
        Startpoint = 0 'start at first line

        lastpoint = UBound(mResponse, 1)
        'U/B model based  on 50/50 mass/stiffness
        For i = Startpoint To lastpoint
            ' mLoading and mResponseType do not change inside the loop, so every row takes the
            ' same branch and ComboDesc ends up as that branch's formula.
            Select Case mLoading
                Case LoadingPattern.PinPinUDL 'pin-pin UDL
                    ' Symmetric patterns use the same formula for both supports. For example, R =
                    ' 100000 and F = 40000 give 0.39·100000 + 0.11·40000 = 43400 in columns 9 and
                    ' 10.
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.39 * mResponse(i, StartColumnTotal) + 0.11 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.39 * mResponse(i, StartColumnTotal) + 0.11 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.39*R + 0.11*F"
                    Else
                        'Plastic
                        mResponse(i, 9) = 0.38 * mResponse(i, StartColumnTotal) + 0.12 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.38 * mResponse(i, StartColumnTotal) + 0.12 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.38*Rm + 0.12*F "
                    End If
                Case LoadingPattern.PinPinCentral 'pin-pin central load
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.78 * mResponse(i, StartColumnTotal) - 0.28 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.78 * mResponse(i, StartColumnTotal) - 0.28 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.78*R - 0.28*F "
                    Else
                        'Plastic
                        mResponse(i, 9) = 0.75 * mResponse(i, StartColumnTotal) - 0.25 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.75 * mResponse(i, StartColumnTotal) - 0.25 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.75*Rm - 0.25*F "
                    End If

                Case LoadingPattern.PinPinThirds 'pin-pin third-point loads
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.62 * mResponse(i, StartColumnTotal) - 0.12 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.62 * mResponse(i, StartColumnTotal) - 0.12 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.62*R - 0.12*F "
                    Else
                        'Plastic
                        mResponse(i, 9) = 0.52 * mResponse(i, StartColumnTotal) - 0.02 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.52 * mResponse(i, StartColumnTotal) - 0.02 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.52*Rm - 0.02*F "
                    End If
                ' Pin-fixed patterns are asymmetric, so support 1 and support 2 get different
                ' coefficients.
                Case LoadingPattern.PinFixUDL 'pin-fixed UDL
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.26 * mResponse(i, StartColumnTotal) + 0.12 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.43 * mResponse(i, StartColumnTotal) + 0.19 * mResponse(i, 2) 'min
                        ComboDesc = "V1 = 0.26*R + 0.12*F,   V2 = 0.43*R + 0.19*F"
                    ElseIf mResponseType = ShortResponseType.Plastic Then
                        'Plastic
                        mResponse(i, 9) = 0.39 * mResponse(i, StartColumnTotal) + 0.11 * mResponse(i, 2) - mMpx_pl * 1000 / (mSpan / 1000) 'max
                        mResponse(i, 10) = 0.39 * mResponse(i, StartColumnTotal) + 0.11 * mResponse(i, 2) + mMpx_pl * 1000 / (mSpan / 1000) 'min
                        ComboDesc = "V1 = 0.39*R + 0.11*F - Mp/L,   V2 = 0.39*Rm + 0.11*F + Mp/L"
                    Else
                        'Plastic or rebound plastic
                        mResponse(i, 9) = 0.38 * mResponse(i, StartColumnTotal) + 0.12 * mResponse(i, 2) - mMpx_pl * 1000 / (mSpan / 1000) 'max
                        mResponse(i, 10) = 0.38 * mResponse(i, StartColumnTotal) + 0.12 * mResponse(i, 2) + mMpx_pl * 1000 / (mSpan / 1000) 'min
                        ComboDesc = "V1 = 0.38*R + 0.12*F - Mp/L,   V2 = 0.38*Rm + 0.12*F + Mp/L"
                    End If
                Case LoadingPattern.PinFixCentral 'pin-fixed central load
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.54 * mResponse(i, StartColumnTotal) + 0.14 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.25 * mResponse(i, StartColumnTotal) + 0.07 * mResponse(i, 2) 'min
                        ComboDesc = "V1 = 0.54*R + 0.14*F,   V2 = 0.25*R + 0.07*F"
                    ElseIf mResponseType = ShortResponseType.Plastic Then
                        'Plastic
                        mResponse(i, 9) = 0.78 * mResponse(i, StartColumnTotal) - 0.28 * mResponse(i, 2) - mMpx_pl * 1000 / (mSpan / 1000) 'max
                        mResponse(i, 10) = 0.78 * mResponse(i, StartColumnTotal) - 0.28 * mResponse(i, 2) + mMpx_pl * 1000 / (mSpan / 1000) 'min
                        ComboDesc = "V1 = 0.78*R - 0.28*F - Mp/L,   V2 = 0.78*Rm - 0.28*F  + Mp/L"
                    Else
                        'Plastic or rebound plastic
                        mResponse(i, 9) = 0.75 * mResponse(i, StartColumnTotal) - 0.25 * mResponse(i, 2) - mMpx_pl * 1000 / (mSpan / 1000) 'max
                        mResponse(i, 10) = 0.75 * mResponse(i, StartColumnTotal) - 0.25 * mResponse(i, 2) + mMpx_pl * 1000 / (mSpan / 1000) 'min
                        ComboDesc = "V1 = 0.75*R - 0.25*F - Mp/L,   V2 = 0.75*Rm - 0.25*F  + Mp/L"
                    End If
                Case LoadingPattern.PinFixThirds 'pin-fixed third-point loads
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.17 * mResponse(i, StartColumnTotal) + 0.17 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.33 * mResponse(i, StartColumnTotal) + 0.33 * mResponse(i, 2) 'min
                        ComboDesc = "V1 = 0.17*R + 0.17*F,   V2 = 0.33*R + 0.33*F"
                    ElseIf mResponseType = ShortResponseType.Plastic Then
                        'Plastic
                        mResponse(i, 9) = 0.62 * mResponse(i, StartColumnTotal) - 0.12 * mResponse(i, 2) - mMpx_pl * 1000 / (mSpan / 1000) 'max
                        mResponse(i, 10) = 0.62 * mResponse(i, StartColumnTotal) - 0.12 * mResponse(i, 2) + mMpx_pl * 1000 / (mSpan / 1000) 'min
                        ComboDesc = "V1 = 0.62*R - 0.12*F - Mp/L,   V2 = 0.62*Rm - 0.12*F  + Mp/L"
                    Else
                        'Plastic or rebound plastic
                        mResponse(i, 9) = 0.52 * mResponse(i, StartColumnTotal) - 0.02 * mResponse(i, 2) - mMpx_pl * 1000 / (mSpan / 1000) 'max
                        mResponse(i, 10) = 0.52 * mResponse(i, StartColumnTotal) - 0.02 * mResponse(i, 2) + mMpx_pl * 1000 / (mSpan / 1000) 'min
                        ComboDesc = "V1 = 0.52*R - 0.02*F - Mp/L,   V2 = 0.52*Rm - 0.02*F  + Mp/L"
                    End If
                ' The fixed-fixed UDL case keeps both supports equal and has no Mp/L term, unlike
                ' the pin-fixed cases.
                Case LoadingPattern.FixFixUDL 'fixed-fixed UDL
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.36 * mResponse(i, StartColumnTotal) + 0.14 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.36 * mResponse(i, StartColumnTotal) + 0.14 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.36*R + 0.14*F"
                    ElseIf mResponseType = ShortResponseType.Plastic Then
                        'Plastic
                        mResponse(i, 9) = 0.39 * mResponse(i, StartColumnTotal) + 0.11 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.39 * mResponse(i, StartColumnTotal) + 0.11 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.39*Rm + 0.11*F"
                    Else
                        'Plastic or rebound plastic
                        mResponse(i, 9) = 0.38 * mResponse(i, StartColumnTotal) + 0.12 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.38 * mResponse(i, StartColumnTotal) + 0.12 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.38*Rm + 0.12*F"
                    End If
                Case LoadingPattern.FixFixCentral 'fixed-fixed central load
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.71 * mResponse(i, StartColumnTotal) - 0.21 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.71 * mResponse(i, StartColumnTotal) - 0.21 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.71*R - 0.21*F"
                    Else
                        'Plastic
                        mResponse(i, 9) = 0.75 * mResponse(i, StartColumnTotal) - 0.25 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.75 * mResponse(i, StartColumnTotal) - 0.25 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.75*Rm - 0.25*F"
                    End If
                Case LoadingPattern.FixFixThirds 'fixed-fixed third-point loads
                    If mResponseType = ShortResponseType.Elastic Then
                        'Elastic
                        mResponse(i, 9) = 0.48 * mResponse(i, StartColumnTotal) + 0.02 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.48 * mResponse(i, StartColumnTotal) + 0.02 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.48*R + 0.02*F"
                    Else
                        'Plastic
                        mResponse(i, 9) = 0.52 * mResponse(i, StartColumnTotal) - 0.02 * mResponse(i, 2) 'max
                        mResponse(i, 10) = 0.52 * mResponse(i, StartColumnTotal) - 0.02 * mResponse(i, 2) 'min
                        ComboDesc = "V = 0.52*Rm - 0.02*F"
                    End If
                Case LoadingPattern.CantileverEnd 'total shear
                    If mResponseType = ShortResponseType.Elastic Then
                        ' Cantilever cases always write 0 to column 9 and put the whole reaction
                        ' in column 10.
                        mResponse(i, 9) = 0
                        mResponse(i, 10) = 0.63 * mResponse(i, StartColumnTotal) + 0.37 * mResponse(i, 2)
                        ComboDesc = "V = 0.63*R + 0.37*F"
                    Else
                        mResponse(i, 9) = 0
                        mResponse(i, 10) = 0.75 * mResponse(i, StartColumnTotal) + 0.25 * mResponse(i, 2)
                        ComboDesc = "V = 0.75*Rm + 0.25*F"
                    End If
                Case LoadingPattern.CantileverUDL
                    ' Only the simple-support mass distribution uses the R and F combination;
                    ' every other mass pattern takes R unchanged.
                    If (mMassPattern = MassDistribution.SimpleSupportMass) Then
                        If mResponseType = ShortResponseType.Elastic Then
                            ' Use 1.26*R - 0.26*F
                            mResponse(i, 9) = 0 'max
                            mResponse(i, 10) = 1.26 * mResponse(i, StartColumnTotal) - 0.26 * mResponse(i, 2)
                            ComboDesc = "V = 1.26*R - 0.26*F"
                        Else ' use 1.5R-0.5F
                            ' Support 1 is the free end, so it carries no reaction.
                            mResponse(i, 9) = 0 'max
                            mResponse(i, 10) = 1.5 * mResponse(i, StartColumnTotal) - 0.5 * mResponse(i, 2)
                            ComboDesc = "V = 1.5*Rm - 0.5*F"
                        End If
                    Else
                        'For other mass patterns use 1.0 R - always delivers largest reaction
                        If mResponseType = ShortResponseType.Elastic Then
                            mResponse(i, 9) = 0 'max
                            ' Both branches here write the same 1.0·R result, so the response type
                            ' makes no difference for these mass patterns.
                            mResponse(i, 10) = 1.0 * mResponse(i, StartColumnTotal)
                            ComboDesc = "V = 1.0*R "
                        Else
                            'use 1.0 R
                            mResponse(i, 9) = 0 'max
                            mResponse(i, 10) = 1.0 * mResponse(i, StartColumnTotal)
                            ComboDesc = "V = 1.0*R "
                        End If
                    End If

                Case Else
                    ' This runs once per row, so an unmatched pattern raises one message box for
                    ' every row. Columns 9 and 10 stay as they were, and ComboDesc stays empty.
                    MsgBox("in CalcDynamicReactions. Loading pattern not selected", MsgBoxStyle.Critical, "ERROR")
            End Select
        Next i

        'find MAX MIN dynamic shear strength
        Firstrow = LBound(mResponse, 1)
        Norows = UBound(mResponse, 1)
        ' These four fields feed the reaction listbox rows that DisplayResults builds.
        mMaxDynReaction1 = MathFunctions.gMaximumArrayValue(mResponse, (9), Firstrow, Norows)
        mMaxDynReaction2 = MathFunctions.gMaximumArrayValue(mResponse, (10), Firstrow, Norows)
        mMinDynReaction1 = MathFunctions.gMinimumArrayValue(mResponse, (9), Firstrow, Norows)
        mMinDynReaction2 = MathFunctions.gMinimumArrayValue(mResponse, (10), Firstrow, Norows)

        'write results to details
        AddCalcDetails("Biggs dynamic reactions")
        ' The formula text is written once, after the loop, because every row used the same
        ' branch.
        AddCalcDetails(ComboDesc)
        AddCalcDetails("Vmax 1 = " & Format(mMaxDynReaction1, "0.00") & "   Vmax 2 = " & Format(mMaxDynReaction2, "0.00"))
        AddCalcDetails("Vmin 1 = " & Format(mMinDynReaction1, "0.00") & "   Vmin 2 = " & Format(mMinDynReaction2, "0.00"))
        ' The trailing newline separates this block from the next entry added to the calculation
        ' details.
        AddCalcDetails(vbNewLine)

    End Sub
    ''' <summary>
    ''' Draws both moment envelopes into a new bitmap on picBMD. It also marks the plastic moment on
    ''' both sides and labels the supports. Finally it sets the scroll bar to the node whose moment
    ''' has the largest magnitude.
    ''' </summary>
    Private Sub PlotBMD()
        ' draw shear force diagram and bending moment diagram in Graphical display
        ' used to cycle through elements
        Dim i As Short
        Dim j As Double = 1
        Dim x As Double

        '*********************************************************************************
        ' find max bending moment in dynamic mode
        ' find the node with max Bm
        '*********************************************************************************
        With picBMD
            ' The previous bitmap is disposed before being replaced, so repeated redraws do not
            ' pile up undisposed images.
            If .Image IsNot Nothing Then .Image.Dispose()
            .Image = Nothing
            ' The bitmap matches the picture box size, so plot coordinates map one-to-one to the
            ' control.
            Dim bm As New Bitmap( _
                .Width, .Height, _
                Imaging.PixelFormat.Format32bppPArgb)
            Dim gr As Graphics = Graphics.FromImage(bm)

            ' Draw on the PictureBox control.
            gr.Clear(Color.White)
            gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            Dim Span1 As cPlot1X_nY
            Span1 = New cPlot1X_nY
            ' Node arrays below run from 1 to TotalNodes; index 0 is sized but never filled.
            Dim TotalNodes As Short = UBound(mNodeCoords, 1)
            Dim DyPoints As Short = TotalNodes - 1
            ' "omega" plot - each element is plot between two nodes
            ' - this is to plot a window - used if start and end on Groups are chosen
            ' - Start effectively becomes node 1; and End becomes the last node.
            Span1 = New cPlot1X_nY
            With Span1
                .PlotObject = gr
                .WidthX = CInt(picBMD.Width)
                .HeightY = CInt(picBMD.Height)
                .BorderX = 0 'y-axis range 0 to 1 allows for label
                .BorderY = 0.2
                .Yaxis = False
                .PlotTitle = ""
                .LabelX = ""
                .LabelY = ""
                ' Setting the y range to ±mMpx_pl scales both envelopes against the plastic
                ' moment, so values beyond it fall outside the range.
                .YUpperBound = mMpx_pl
                .YLowerBound = -mMpx_pl
            End With

            Dim Y1array(TotalNodes) As Double
            For i = 1 To TotalNodes Step 1
                ' Column 1 of mNodeCoords supplies the horizontal position of each node.
                Y1array(i) = mNodeCoords(i, 1)   'defines vertical nodes - does not plot node 2 in a continuous beam
            Next i
            Span1.Xarray = Y1array
            ' Y array should consist of BMMIn values
            '*********************************************************************************
            ' "omega" plot doesnot act like POSNEG and continuous beam
            ' Node1 BM = -ve; Node 2 BM = +ve
            ' Elements plot between NODES 1 to 2. 2 to 3 etc.
            ' Reaction 1 therefore plots to left(-ve) and right (+ve)
            ' Reaction 2 therefore plots right only.
            '*********************************************************************************
            ReDim mBMposPlot(TotalNodes)
            x = 0
            ' Nodes 1 to TotalNodes−1 take end 1 of the element that starts there. The last node
            ' has no such element, so it takes end 2 of the element before it, negated. For
            ' example, with 5 nodes, node 5 takes −mBMpos(4, 2).
            For i = 1 To TotalNodes Step 1
                ' **For "omega" plot exchange J and I
                If i = TotalNodes Then
                    mBMposPlot(i) = -mBMpos(i - 1, 2)
                Else
                    mBMposPlot(i) = mBMpos(i, 1)
                End If
                ' x and j track the node with the largest absolute moment. x is not reset before
                ' the negative envelope, so j ends at the largest value across both envelopes. If
                ' every moment is zero, j stays 1.
                If Math.Abs(mBMposPlot(i)) > Math.Abs(x) Then
                    x = mBMposPlot(i)
                    j = i
                End If
            Next i
            ' The positive envelope is passed to Span1 before the negative one, and both go in
            ' before DrawTheGraph draws them.
            Span1.Yarray(mBMposPlot)
            ReDim mBMnegPlot(TotalNodes)
            ' The negative envelope uses the same end-1/end-2 rule as the positive loop above.
            For i = 1 To TotalNodes Step 1
                ' **For "omega" plot exchange J and I
                If i = TotalNodes Then
                    mBMnegPlot(i) = -mBMneg(i - 1, 2)
                Else
                    mBMnegPlot(i) = mBMneg(i, 1)
                End If

                If Math.Abs(mBMnegPlot(i)) > Math.Abs(x) Then
                    x = mBMnegPlot(i)
                    j = i
                End If
            Next i
            Span1.Yarray(mBMnegPlot)

            Span1.DrawTheGraph()
            Dim dataFont As Font = New Font("Arial", 8, FontStyle.Regular)
            Dim labelPen As Pen = New Pen(Color.Blue, 1)
            Dim labelbrush As SolidBrush = New SolidBrush(Color.Blue)
            Dim labelsize As SizeF
            ' The width of "20" is measured so the support-2 label can be placed that far in from
            ' the right edge.
            labelsize = gr.MeasureString("20", dataFont, labelsize)

            Dim ystart As Single
            Dim xstart As Single
            Dim yfinish As Single
            Dim xfinish As Single
            xstart = 0
            xfinish = bm.Width
            ' The Mp reference line sits at mMpx_pl times the plot's y scale. The second line and
            ' its label use the negated coordinate for the opposite sign.
            ystart = mMpx_pl * Span1.ScaleY
            yfinish = ystart
            gr.DrawLine(labelPen, xstart, ystart, xfinish, yfinish)
            gr.DrawString("Mp = " & Format(mMpx_pl, "0.0"), dataFont, labelbrush, xstart, ystart)
            gr.DrawLine(labelPen, xstart, -ystart, xfinish, -yfinish)
            gr.DrawString("Mp", dataFont, labelbrush, xstart, -ystart)

            ' "1" and "2" mark the supports at the left and right ends of the diagram.
            gr.DrawString("1", dataFont, labelbrush, xstart, 0)
            gr.DrawString("2", dataFont, labelbrush, xfinish - labelsize.Width, 0)

            ' The bitmap is handed to the picture box and kept. The Graphics, font, pen and brush
            ' are disposed after it because they are no longer needed once drawing ends.
            .Image = bm

            gr.Dispose()
            dataFont.Dispose()
            labelPen.Dispose()
            labelbrush.Dispose()
        End With

        '-Set up controls for scroll bar
        '"span" scroll box must be equal to total number of nodes
        hscBMD.LargeChange = 1
        hscBMD.Minimum = 1
        hscBMD.Maximum = UBound(mNodeCoords, 1)
        ' j is a Double and is converted implicitly under Option Strict Off. hscBMD_Change is then
        ' called directly with the same node index.
        hscBMD.Value = j
        hscBMD_Change(j)
    End Sub
#End Region
End Class
