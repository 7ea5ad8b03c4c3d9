' Turns the results of a single-degree-of-freedom blast response run into what the form shows.
' DisplayResults copies module-level results into labels, a tab-aligned reaction list and a
' response warning, then calls RunDuctilityCheck and fills the beam check fields.
' CalculateDynamicReactions fills columns 9 and 10 of mResponse, one row at a time, with end
' reactions chosen by mLoading and mResponseType. It then stores their extremes in
' mMaxDynReaction1/2 and mMinDynReaction1/2. Those are the dynamic reactions DisplayResults lists,
' so it must run before the display is refreshed. PlotBMD draws the positive and negative moment
' envelopes into picBMD and moves hscBMD to the node with the largest moment.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class frmMain_117
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------------------
    '   LOAD DATA
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub DisplayResults()
        ' Holds a reaction divided by the web area Depth*tweb, reused for end 1 and then end 2.
        Dim dblRatio As Double
        Dim str As String = ""


        'Display the results
        '(and change settings so can display column alone)
        txtDisplayResults.Text = mCalcDetails


        fraStructureData.Visible = True
        fraSectionData.Visible = True


        fraResponseData.Text = " SDOF displacements (mm) "
        ' Displacements are kept in metres and multiplied by 1000 for the mm shown in the frame
        ' title, e.g. 0.01234 becomes "12.34".
        lblResultsText_0.Text = "Maximum dynamic disp. = " & Format(mMaxDynamicDisplacement * 1000, "0.00")
        lblResultsText_1.Text = "Min (after max.) dynamic disp. = " & Format(mMinDynamicDisplacement * 1000, "0.00")
        lblResultsText_2.Text = "Static displacement = " & Format(mStaticDisplacement * 1000, "0.00")
        lblResultsText_3.Text = "Maximum total disp. = " & Format(mMaxTotDisplacement * 1000, "0.00")
        ' The minimum total is built here as minimum dynamic plus static, while the maximum total
        ' reads its own stored value.
        lblResultsText_4.Text = "Minimum total disp. = " & Format((mMinDynamicDisplacement + mStaticDisplacement) * 1000, "0.00")
        ' Ductility is a ratio, so it is shown without scaling; mchrMu is placed into the text as
        ' stored.
        lblResultsText_5.Text = "Effective ductility,(max) " & mchrMu & " = " & Format(mMuMaximum, "0.00")
        lblResultsText_6.Text = "Max. plastic disp.  = " & Format(mPlasticDisplacement * 1000, "0.000")
        ' Load limits are shown in exponent form, e.g. 12345 formats as "1.2345E+04".
        lblResultsText_7.Text = "Elastic load limit +ve (N) = " & Format(mOsc.ElasticLoadLimitC, "0.0000E+00")
        lblResultsText_8.Text = "Elastic load limit -ve (N) = " & Format(mOsc.ElasticLoadLimitT, "0.0000E+00")
        lblResultsText_9.Text = "Yeild displacement +ve  = " & Format(mYieldDisplacementC * 1000, "0.00")
        lblResultsText_10.Text = "Yeild displacement -ve   = " & Format(mYieldDisplacementT * 1000, "0.00")
        ' DampingRatio is a fraction, so 0.05 shows as "5.00".
        lblResultsText_11.Text = "Damping %        = " & Format(mOsc.DampingRatio * 100, "0.00")
        ' "scientific" is a Visual Basic named format, giving two decimals and an exponent.
        lblResultsText_12.Text = "Damping co-eff C = " & Format(mOsc.DampingC, "scientific")
        lblResultsText_13.Text = " "

        'Results section properties
        lblResultsSection_0.Text = "Section : " & mSectionID
        ' Only the width is formatted; mPlateT is concatenated as it stands.
        lblResultsSection_1.Text = "Cover plate : " & Format(mPlateWeff, "0.0") & " x " & mPlateT
        ' The pattern keeps two digits before the decimal point in the mantissa, with a signed
        ' two-digit exponent.
        lblResultsSection_2.Text = "Ix (mm4) = " & Format(mIx, "00.00e+00")
        lblResultsSection_3.Text = "Sx (mm3) = " & Format(mSx, "00.00e+00")
        lblResultsSection_4.Text = "Fy elastic resp. = " & Format(mFy, "0.00")
        lblResultsSection_5.Text = "Fy plastic resp. = " & Format(mFyStrain, "0.00")

        'results general tab
        lblResultsGen_0.Text = "Total mass  (kg) = " & Format(mMassTotal, "0.0")
        lblResultsGen_1.Text = "Equiv. SDOF mass = " & Format(mOsc.mass, "0.0")
        lblResultsGen_2.Text = "  Kl  = " & Format(mKl, "0.000")
        lblResultsGen_3.Text = "  Km  = " & Format(mKm, "0.000")
        lblResultsGen_4.Text = "  Klm = " & Format(mKlm, "0.000")
        ' mKe is divided by 1000 to give the kN/m in the label; the static load is scaled the same
        ' way below.
        lblResultsGen_5.Text = "Stiffness  (kN/m) = " & Format(mKe / 1000, "0.00")
        lblResultsGen_6.Text = "Period        (s) = " & Format(mOsc.Period, "0.0000")
        lblResultsGen_7.Text = "Static load  (kN) = " & Format(mWstatic / 1000, "0.00")
        lblResultsGen_8.Text = "Static loading     : " & mBeamMass
        lblResultsGen_9.Text = "Blast loading   : " & mBeamLoading
        lblResultsGen_10.Text = "Blast direction : " & mBlastDirection
        lblResultsGen_11.Text = "Response : " & mstrResponseDesc
        lblResultsGen_12.Text = "Supports  : " & mBeamSupports
        lblResultsGen_13.Text = "Span       : " & mSpan


        'Display the beam end reactions
        'Set up the tabs in listbox to align data
        Const sWidth As Integer = 2
        Dim sTab(sWidth - 1) As Integer
        Dim j As Integer
        sTab(0) = 60
        sTab(1) = 120
        ' LB_SETTABSTOPS takes the stop count and the first array element by reference, so the
        ' list box reads both stops (60 and 120, in dialog template units). The return value in j
        ' is not checked.
        j = SendMessage(lstCapacity.Handle.ToInt32, LB_SETTABSTOPS, sWidth, sTab(0))

        Dim dblReact1 As Double, dblReact2 As Double


        ' Clearing first keeps repeated calls from appending another copy of the table.
        lstCapacity.Items.Clear()

        str = "Reactions (kN)" & vbTab & "Max" & vbTab & "Min"
        lstCapacity.Items.Add(str)

        str = "At 1 dynamic :" & vbTab _
            & Format(mMaxDynReaction1 / 1000, "0.00") & vbTab _
            & Format(mMinDynReaction1 / 1000, "0.00")
        lstCapacity.Items.Add(str)

        ' A static reaction has a single value, so it fills both the Max and Min columns.
        str = "At 1 static     :" & vbTab _
            & Format(mStatReaction1 / 1000, "0.00") & vbTab _
            & Format(mStatReaction1 / 1000, "0.00")
        lstCapacity.Items.Add(str)

        str = "At 1 TOTAL    :" & vbTab _
            & Format(mMaxTotReaction1 / 1000, "0.00") & vbTab _
            & Format(mMinTotReaction1 / 1000, "0.00")
        lstCapacity.Items.Add(str)

        str = "----------------------------------------------------------------------------------------------"
        lstCapacity.Items.Add(str)

        str = "At 2 dynamic :" & vbTab _
            & Format(mMaxDynReaction2 / 1000, "0.00") & vbTab _
            & Format(mMinDynReaction2 / 1000, "0.00")
        lstCapacity.Items.Add(str)

        str = "At 2 static     :" & vbTab _
            & Format(mStatReaction2 / 1000, "0.00") & vbTab _
            & Format(mStatReaction2 / 1000, "0.00")
        lstCapacity.Items.Add(str)

        str = "At 2 TOTAL     :" & vbTab _
            & Format(mMaxTotReaction2 / 1000, "0.00") & vbTab _
            & Format(mMinTotReaction2 / 1000, "0.00")
        lstCapacity.Items.Add(str)


        ' Cleared first so an earlier message does not remain when mResponseType matches none of
        ' the cases below.
        DisplayWarning(lblWarningResponse, "clear")


        ' Codes 1 to 4 are elastic, elasto-plastic, plastic and both plastic; any other value
        ' leaves the label clear.
        Select Case mResponseType
            Case 1      'elastic
                DisplayWarning(lblWarningResponse, "Elastic response.")

            Case 3      'plastic
                ' A plastic response with mMuMaximum at or below 1 never went past yield with the
                ' plastic properties, so it gets its own message.
                If mMuMaximum <= 1 Then
                    DisplayWarning(lblWarningResponse, "Plastic hinge formed using elastic properties." & vbCrLf _
                     & "Beam is 'elastic' when using plastic properties.")
                Else
                    DisplayWarning(lblWarningResponse, "Plastic response.")
                End If

            Case 2      'elasto-plastic
                DisplayWarning(lblWarningResponse, "Elasto-plastic response.")

            Case 4      'both responses plastic
                DisplayWarning(lblWarningResponse, "Primary and rebound responses plastic.")
        End Select


        '----------------------------------------------------------------------------------------------
        'Fill list boxes
        '----------------------------------------------------------------------------------------------

        lblVer103_0.Text = mstrResponseDesc
        lblVer103_1.Text = Format(mAbsMaxDisplacement * 1000, "0.00")
        lblVer103_2.Text = Format(mStaticDisplacement * 1000, "0.00")
        lblVer103_3.Text = Format(mMaxDynamicDisplacement * 1000, "0.00") & " ,   " _
            & Format(mMinDynamicDisplacement * 1000, "0.00")
        lblVer103_4.Text = Format(mMuMaximum, "0.00")
        ' Span over peak deflection. mSpan is divided by a value in mm, e.g. span 6000 with 0.024
        ' m (24 mm) gives "250.00".
        lblVer103_5.Text = Format(mSpan / (mAbsMaxDisplacement * 1000), "0.00")

        ' Any other direction leaves the label with its earlier text.
        Select Case mBlastDirection
            Case BL_UP
                lblBeamTabBlastUP.Text = "Blast load is upwards."
            Case BL_DOWN
                lblBeamTabBlastUP.Text = "Blast load is down."
            Case BL_HORIZ
                lblBeamTabBlastUP.Text = "Blast load is horizontal."
        End Select

        '----------------------------------------------------------------------------------------------
        'check results
        '----------------------------------------------------------------------------------------------

        'calculate reactions at 1 and 2
        dblReact1 = Max(Abs(mMaxTotReaction1), Abs(mMinTotReaction1))
        dblReact2 = Max(Abs(mMaxTotReaction2), Abs(mMinTotReaction2))

        '       value/(D.tw)                       v/fy      fy
        dblRatio = dblReact1 / (mS.Depth * mS.tweb)
        lblVer103_6.Text = Format(dblRatio, "0.00") & "    [" & Format(dblRatio / mFy, "0.00") & " *  Fy (" & mFy & ")]"
        dblRatio = dblReact2 / (mS.Depth * mS.tweb)
        lblVer103_7.Text = Format(dblRatio, "0.00") & "    [" & Format(dblRatio / mFy, "0.00") & " *  Fy (" & mFy & ")]"


        'run ductility check
        RunDuctilityCheck()


        ' Printing the ductility result is enabled only once a result has been displayed.
        mnuPrintDuctility.Enabled = True

        '----------------------------------------------------------------------------------------------
        'beam capacity check
        '----------------------------------------------------------------------------------------------

        lblBeamCheckTitle.Text = "Beam response - " & mSectionID
        lblCodeCheckReaction1Max.Text = "1 max = " & Format(mMaxTotReaction1 / 1000, "0.00")
        lblCodeCheckReaction1Min.Text = "1 min = " & Format(mMinTotReaction1 / 1000, "0.00")
        lblCodeCheckReaction2Max.Text = "2 max = " & Format(mMaxTotReaction2 / 1000, "0.00")
        lblCodeCheckReaction2Min.Text = "2 min = " & Format(mMinTotReaction2 / 1000, "0.00")

        ' Under Option Strict Off the numeric mFy is converted to text implicitly, here and for
        ' txtBeamCheckFy.
        txtCodeCheckIn_12.Text = mFy

        'beam types and plastic factors
        chkBeamCheckPhi.Text = "Set " & Chr(248) & ", omega = 1"

        txtBeamCheckFy.Text = mFy

    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    '   RUN CALCULTIONS
    '-------------------------------------------------------------------------------------------------------------------

    Private Sub CalculateDynamicReactions()
        'based on Biggs 1964 pages 40 - 43 for each loading type

        Dim str As String = ""
        ' Starts at 0 for the loop; after the loop it is reset from LBound for the extreme-value
        ' search.
        Dim intLower As Integer = 0
        Dim intUpper As Integer
        Dim i As Integer


        ' Each row is handled on its own. Column 7 holds R (or Rm) and column 2 holds F, as the
        ' formula strings label them. Results go to column 9 for end 1 and column 10 for end 2.
        For i = intLower To UBound(mResponse, 1)

            'one point loading
            '----------------------------------------------
            Select Case mLoading
                Case 0
                    If mResponseType = RESP_ELASTIC Then
                        ' Symmetric cases write the same value to both ends, e.g. R = 100000 and F
                        ' = 120000 give 39000 + 13200 = 52200.
                        mResponse(i, 9) = (0.39 * mResponse(i, 7)) + (0.11 * mResponse(i, 2))
                        mResponse(i, 10) = (0.39 * mResponse(i, 7)) + (0.11 * mResponse(i, 2))
                        str = "V = 0.39*R + 0.11*F"
                    Else
                        mResponse(i, 9) = (0.38 * mResponse(i, 7)) + (0.12 * mResponse(i, 2))
                        mResponse(i, 10) = (0.38 * mResponse(i, 7)) + (0.12 * mResponse(i, 2))
                        str = "V = 0.38*Rm + 0.12*F "
                    End If

                Case 1

                    If mResponseType = 1 Then
                        ' A negative F coefficient lowers the reaction as the load grows, e.g. R =
                        ' 50000 and F = 60000 give 39000 - 16800 = 22200.
                        mResponse(i, 9) = (0.78 * mResponse(i, 7)) - (0.28 * mResponse(i, 2))
                        mResponse(i, 10) = (0.78 * mResponse(i, 7)) - (0.28 * mResponse(i, 2))
                        str = "V = 0.78*R - 0.28*F "
                    Else
                        mResponse(i, 9) = (0.75 * mResponse(i, 7)) - (0.25 * mResponse(i, 2))
                        mResponse(i, 10) = (0.75 * mResponse(i, 7)) - (0.25 * mResponse(i, 2))
                        str = "V = 0.75*Rm - 0.25*F "
                    End If
                Case 2
                    If mResponseType = 1 Then
                        mResponse(i, 9) = (0.62 * mResponse(i, 7)) - (0.12 * mResponse(i, 2))
                        mResponse(i, 10) = (0.62 * mResponse(i, 7)) - (0.12 * mResponse(i, 2))
                        str = "V = 0.62*R - 0.12*F "
                    Else
                        mResponse(i, 9) = (0.52 * mResponse(i, 7)) - (0.02 * mResponse(i, 2))
                        mResponse(i, 10) = (0.52 * mResponse(i, 7)) - (0.02 * mResponse(i, 2))
                        str = "V = 0.52*Rm - 0.02*F "
                    End If


                    'uniformly distributed loading no supports
                    '----------------------------------------------
                Case 3

                    If mResponseType = 1 Then
                        mResponse(i, 9) = (0.26 * mResponse(i, 7)) + (0.12 * mResponse(i, 2))
                        ' This case is not symmetric: end 2 takes the larger coefficients on both
                        ' R and F.
                        mResponse(i, 10) = (0.43 * mResponse(i, 7)) + (0.19 * mResponse(i, 2))
                        str = "V1 = 0.26*R + 0.12*F,   V2 = 0.43*R + 0.19*F"
                    ElseIf mResponseType = 2 Then
                        ' The Mp/L term scales mMpx_pl by 1000 and mSpan by 1/1000 before
                        ' dividing. With Mp = 200 and span 5000 that is 200000 / 5 = 40000, taken
                        ' from end 1 and added to end 2.
                        mResponse(i, 9) = (0.39 * mResponse(i, 7)) + (0.11 * mResponse(i, 2)) - mMpx_pl * 1000 / (mSpan / 1000)
                        mResponse(i, 10) = (0.39 * mResponse(i, 7)) + (0.11 * mResponse(i, 2)) + mMpx_pl * 1000 / (mSpan / 1000)
                        str = "V1 = 0.39*R + 0.11*F - Mp/L,   V2 = 0.39*Rm + 0.11*F + Mp/L"
                    Else
                        mResponse(i, 9) = (0.38 * mResponse(i, 7)) + (0.12 * mResponse(i, 2)) - mMpx_pl * 1000 / (mSpan / 1000)
                        mResponse(i, 10) = (0.38 * mResponse(i, 7)) + (0.12 * mResponse(i, 2)) + mMpx_pl * 1000 / (mSpan / 1000)
                        str = "V1 = 0.38*R + 0.12*F - Mp/L,   V2 = 0.38*Rm + 0.12*F + Mp/L"
                    End If

                    'uniformly distributed loading with supports, one support at beam end
                    '----------------------------------------------
                Case 4


                    If mResponseType = 1 Then
                        mResponse(i, 9) = (0.54 * mResponse(i, 7)) + (0.14 * mResponse(i, 2))
                        mResponse(i, 10) = (0.25 * mResponse(i, 7)) + (0.07 * mResponse(i, 2))
                        str = "V1 = 0.54*R + 0.14*F,   V2 = 0.25*R + 0.07*F"
                    ElseIf mResponseType = 2 Then
                        ' Same Mp/L split as the case above, taken from end 1 and added to end 2,
                        ' on top of the shared coefficients.
                        mResponse(i, 9) = (0.78 * mResponse(i, 7)) - (0.28 * mResponse(i, 2)) - mMpx_pl * 1000 / (mSpan / 1000)
                        mResponse(i, 10) = (0.78 * mResponse(i, 7)) - (0.28 * mResponse(i, 2)) + mMpx_pl * 1000 / (mSpan / 1000)

                        str = "V1 = 0.78*R - 0.28*F - Mp/L,   V2 = 0.78*Rm - 0.28*F  + Mp/L"

                    Else
                        mResponse(i, 9) = (0.75 * mResponse(i, 7)) - (0.25 * mResponse(i, 2)) - mMpx_pl * 1000 / (mSpan / 1000)
                        mResponse(i, 10) = (0.75 * mResponse(i, 7)) - (0.25 * mResponse(i, 2)) + mMpx_pl * 1000 / (mSpan / 1000)
                        str = "V1 = 0.75*R - 0.25*F - Mp/L,   V2 = 0.75*Rm - 0.25*F  + Mp/L"

                    End If

                    'uniformly distributed loading with supports, one support at beam end
                    '----------------------------------------------
                Case 5

                    If mResponseType = 1 Then
                        mResponse(i, 9) = (0.17 * mResponse(i, 7)) + (0.17 * mResponse(i, 2))
                        mResponse(i, 10) = (0.33 * mResponse(i, 7)) + (0.33 * mResponse(i, 2))
                        str = "V1 = 0.17*R + 0.17*F,   V2 = 0.33*R + 0.33*F"
                    ElseIf mResponseType = 2 Then
                        ' Same pattern again: one R and F combination for both ends, with Mp/L
                        ' subtracted at end 1 and added at end 2.
                        mResponse(i, 9) = (0.62 * mResponse(i, 7)) - (0.12 * mResponse(i, 2)) - mMpx_pl * 1000 / (mSpan / 1000)
                        mResponse(i, 10) = (0.62 * mResponse(i, 7)) - (0.12 * mResponse(i, 2)) + mMpx_pl * 1000 / (mSpan / 1000)
                        str = "V1 = 0.62*R - 0.12*F - Mp/L,   V2 = 0.62*Rm - 0.12*F  + Mp/L"
                    Else
                        mResponse(i, 9) = (0.52 * mResponse(i, 7)) - (0.02 * mResponse(i, 2)) - mMpx_pl * 1000 / (mSpan / 1000)
                        mResponse(i, 10) = (0.52 * mResponse(i, 7)) - (0.02 * mResponse(i, 2)) + mMpx_pl * 1000 / (mSpan / 1000)
                        str = "V1 = 0.52*R - 0.02*F - Mp/L,   V2 = 0.52*Rm - 0.02*F  + Mp/L"
                    End If


                    'UDL with both ends fixed
                    '----------------------------------------------
                Case 6
                    If mResponseType = 1 Then
                        ' With response type 2 or higher, this case has no Mp/L term, unlike the
                        ' cases above.
                        mResponse(i, 9) = (0.36 * mResponse(i, 7)) + (0.14 * mResponse(i, 2))
                        mResponse(i, 10) = (0.36 * mResponse(i, 7)) + (0.14 * mResponse(i, 2))
                        str = "V = 0.36*R + 0.14*F"
                    ElseIf mResponseType = 2 Then
                        mResponse(i, 9) = (0.39 * mResponse(i, 7)) + (0.11 * mResponse(i, 2))
                        mResponse(i, 10) = (0.39 * mResponse(i, 7)) + (0.11 * mResponse(i, 2))
                        str = "V = 0.39*Rm + 0.11*F"
                    Else
                        mResponse(i, 9) = (0.38 * mResponse(i, 7)) + (0.12 * mResponse(i, 2))
                        mResponse(i, 10) = (0.38 * mResponse(i, 7)) + (0.12 * mResponse(i, 2))
                        str = "V = 0.38*Rm + 0.12*F"
                    End If

                    'UDL below supports
                    '----------------------------------------------
                Case 7
                    If mResponseType = 1 Then
                        mResponse(i, 9) = (0.71 * mResponse(i, 7)) - (0.21 * mResponse(i, 2))
                        mResponse(i, 10) = (0.71 * mResponse(i, 7)) - (0.21 * mResponse(i, 2))
                        str = "V = 0.71*R - 0.21*F"
                    Else
                        mResponse(i, 9) = (0.75 * mResponse(i, 7)) - (0.25 * mResponse(i, 2))
                        mResponse(i, 10) = (0.75 * mResponse(i, 7)) - (0.25 * mResponse(i, 2))
                        str = "V = 0.75*Rm - 0.25*F"
                    End If

                    'Both end fixed two point loads
                    '----------------------------------------------
                Case 8

                    If mResponseType = 1 Then
                        mResponse(i, 9) = (0.48 * mResponse(i, 7)) + (0.02 * mResponse(i, 2))
                        mResponse(i, 10) = (0.48 * mResponse(i, 7)) + (0.02 * mResponse(i, 2))
                        str = "V = 0.48*R + 0.02*F"
                    Else
                        mResponse(i, 9) = (0.52 * mResponse(i, 7)) - (0.02 * mResponse(i, 2))
                        mResponse(i, 10) = (0.52 * mResponse(i, 7)) - (0.02 * mResponse(i, 2))
                        str = "V = 0.52*Rm - 0.02*F"
                    End If


                    'cantilever end load
                Case 10
                    If mResponseType = 1 Then
                        ' For the cantilever cases, end 1 is always zero and the whole reaction is
                        ' given to end 2.
                        mResponse(i, 9) = 0
                        mResponse(i, 10) = (0.63 * mResponse(i, 7)) + (0.37 * mResponse(i, 2))
                        str = "V = 0.63*R + 0.37*F"
                    Else
                        mResponse(i, 9) = 0
                        mResponse(i, 10) = (0.75 * mResponse(i, 7)) + (0.25 * mResponse(i, 2))
                        str = "V = 0.75*Rm + 0.25*F"
                    End If


                    'cantilever distributed load
                Case 9
                    ' Only mMassPattern 0 uses an R and F combination; any other pattern sets the
                    ' end 2 reaction to R for every response type.
                    If mMassPattern = 0 Then   'load acts on 13/8ths of mass
                        If mResponseType = 1 Then
                            mResponse(i, 9) = 0
                            mResponse(i, 10) = (1.26 * mResponse(i, 7)) - (0.26 * mResponse(i, 2))
                            str = "V = 1.26*R - 0.26*F"
                        Else
                            mResponse(i, 9) = 0
                            mResponse(i, 10) = (1.5 * mResponse(i, 7)) - (0.5 * mResponse(i, 2))
                            str = "V = 1.5*Rm - 0.5*F"
                        End If
                    Else
                        If mResponseType = 1 Then
                            mResponse(i, 9) = 0
                            mResponse(i, 10) = 1.0 * mResponse(i, 7)
                            str = "V = 1.0*R "
                        Else
                            mResponse(i, 9) = 0
                            mResponse(i, 10) = 1.0 * mResponse(i, 7)
                            str = "V = 1.0*R "
                        End If
                    End If
                Case Else
                    ' With an unrecognised mLoading, this message appears once per row and columns
                    ' 9 and 10 keep their earlier contents.
                    MsgBox("in CalcDynamicReactions. Loading pattern not selected", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ERROR")
            End Select
        Next i


        'get maximum results for all responses
        intUpper = UBound(mResponse, 1)
        ' The extremes cover every row, with bounds read from the array itself.
        intLower = LBound(mResponse, 1)
        mMaxDynReaction1 = gMaximumArrayValue(mResponse, 9, intLower, intUpper)
        mMaxDynReaction2 = gMaximumArrayValue(mResponse, 10, intLower, intUpper)
        mMinDynReaction1 = gMinimumArrayValue(mResponse, 9, intLower, intUpper)
        mMinDynReaction2 = gMinimumArrayValue(mResponse, 10, intLower, intUpper)


        'save calc details
        AddCalcDetails("Biggs dynamic reactions")
        ' str holds the formula from the last row. mLoading and mResponseType do not change inside
        ' the loop, so it is the same formula for every row.
        AddCalcDetails(str)
        AddCalcDetails("Vmax 1 = " & Format(mMaxDynReaction1, "0.00") & "   Vmax 2 = " & Format(mMaxDynReaction2, "0.00"))
        AddCalcDetails("Vmin 1 = " & Format(mMinDynReaction1, "0.00") & "   Vmin 2 = " & Format(mMinDynReaction2, "0.00"))
        AddCalcDetails(vbCrLf)

    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    '   PLOT DATA IN VB6
    '-------------------------------------------------------------------------------------------------------------------

    Private Sub PlotBMD()
        Dim i As Short
        Dim numPoints As Short
        Dim numElements As Short
        Dim oneX_nY As cPlot1X_nY

        Dim PropPicture As System.Windows.Forms.PictureBox
        Dim bm As System.Drawing.Bitmap
        Dim linePointer As System.Drawing.Pen

        Dim myBrush As SolidBrush
        Dim myFont As Font
        Dim g As System.Drawing.Graphics
        Dim size As SizeF
        Dim x1 As Single
        Dim x2 As Single
        Dim y1 As Single
        Dim y2 As Single
        Dim xPos As Double = 1

        'declare picture box
        PropPicture = Me.picBMD
        'remove any old graph
        Dim oldImage As System.Drawing.Image = PropPicture.Image
        ' The image is detached before it is disposed, so the control never points at a disposed
        ' bitmap.
        PropPicture.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        'create a bitmap object
        bm = New System.Drawing.Bitmap(PropPicture.Width, PropPicture.Height, Imaging.PixelFormat.Format32bppPArgb)

        ' All drawing, by cPlot1X_nY and by the code below, goes through g onto this bitmap.
        g = Graphics.FromImage(bm)

        g.Clear(Color.White)

        'used to get a smooth graph
        g.InterpolationMode = InterpolationMode.HighQualityBicubic

        'instantiate graphing class and override default values
        oneX_nY = New cPlot1X_nY

        ' Node rows are taken from index 1 to the upper bound of mNodeCoords, so numPoints is also
        ' the highest node index.
        numPoints = UBound(mNodeCoords, 1)
        numElements = numPoints - 1
        'set up data to graph
        oneX_nY = New cPlot1X_nY
        With oneX_nY
            .PlotObject = g
            .WidthX = PropPicture.Width
            .HeightY = PropPicture.Height
            ' The vertical range is fixed at plus and minus mMpx_pl, so the Mp lines drawn later
            ' sit at the same scale as both curves.
            .BorderX = 0.0#
            .BorderY = 0.2
            .Yaxis = False
            .PlotTitle = ""
            .LabelX = ""
            .LabelY = ""
            .YUpperBound = mMpx_pl
            .YLowerBound = -mMpx_pl
        End With
        'copy 'x' data into an array
        Dim zXarray(numPoints) As Double
        ' Index 0 of zXarray is left at zero; node data starts at index 1.
        For i = 1 To numPoints
            zXarray(i) = mNodeCoords(i, 1)
        Next i
        oneX_nY.Xarray = zXarray
        'add the 'y' data
        ReDim mBMposPlot(numPoints)
        Dim BMmaxPos1 As Double = 0.0#
        For i = 1 To numPoints

            'invert the lower beam plot
            If i = numPoints Then
                ' Nodes 1 to n-1 plot column 1 of their own row, and the last node plots column 2
                ' of row n-1 with its sign flipped, e.g. 15 plots as -15.
                mBMposPlot(i) = -mBMpos(i - 1, 2)
            Else
                mBMposPlot(i) = mBMpos(i, 1)
            End If
            ' This tracks the node with the largest moment magnitude. xPos stays at node 1 if every
            ' moment is zero.
            If Abs(mBMposPlot(i)) > Abs(BMmaxPos1) Then
                BMmaxPos1 = mBMposPlot(i)
                xPos = i
            End If
        Next i
        ' Each Yarray call adds one series, so the positive and negative envelopes become two
        ' curves.
        oneX_nY.Yarray(mBMposPlot)

        ReDim mBMnegPlot(numPoints)
        For i = 1 To numPoints
            If i = numPoints Then
                mBMnegPlot(i) = -mBMneg(i - 1, 2)
            Else
                mBMnegPlot(i) = mBMneg(i, 1)
            End If

            ' Tracking continues from the positive pass, so xPos ends at the largest magnitude
            ' across both envelopes.
            If Abs(mBMnegPlot(i)) > Abs(BMmaxPos1) Then
                BMmaxPos1 = mBMnegPlot(i)
                xPos = i
            End If

        Next i
        oneX_nY.Yarray(mBMnegPlot)

        'draw the graph
        oneX_nY.DrawTheGraph()

        'create font objects
        myFont = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        'create pen objects
        linePointer = New Pen(Color.Blue, 1)
        'create a Solid brush object
        myBrush = New SolidBrush(Color.Blue)

        ' Determine the size of the string.
        size = g.MeasureString("20", myFont, size)

        x1 = 0
        x2 = bm.Width
        'reverse the chart y axis
        y1 = mMpx_pl * oneX_nY.ScaleY
        y2 = y1

        g.DrawLine(linePointer, x1, y1, x2, y2)
        g.DrawString("Mp = " & Format(mMpx_pl, "0.0"), myFont, myBrush, x1, y1)
        'invert the -ve plot
        g.DrawLine(linePointer, x1, -y1, x2, -y2)
        g.DrawString("Mp", myFont, myBrush, x1, -y1)

        'draw node numbers
        g.DrawString("1", myFont, myBrush, x1, 0)
        g.DrawString("2", myFont, myBrush, x2 - size.Width, 0)

        'draw on control
        PropPicture.Image = bm
        ' The drawing objects are released once the bitmap is handed to the control. The bitmap
        ' itself stays in use and is disposed on the next call.
        g.Dispose()
        myFont.Dispose()
        linePointer.Dispose()
        myBrush.Dispose()

        hscBMD.LargeChange = 1
        hscBMD.Minimum = 1
        ' The scrollbar range runs over node numbers, from 1 to the highest node index.
        hscBMD.Maximum = UBound(mNodeCoords, 1)
        hscBMD.Value = CInt(xPos)

        ' The change handler is called directly with the same node, so whatever it shows for the
        ' selected node matches the starting position.
        hscBMD_Change(CInt(xPos))

    End Sub
End Class
