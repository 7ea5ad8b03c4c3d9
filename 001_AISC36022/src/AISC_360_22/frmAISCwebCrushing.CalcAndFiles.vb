' Works out the AISC 360 J10 strengths of an I-section under a concentrated flange force (flange
' bending, web yielding, crippling, sidesway buckling and compression buckling) and the ratio of
' the applied force to each. RecalculateAll drives a run: it checks the input and sets the yield
' moment. It then has Calculate360 fill the mPlim limits from the fnc_J10 functions and scale them
' by phi or omega, and finally turns them into the mIR ratios and shows them. All methods share
' the form's fields: the section mS, the input values and the calc text mCalcDetails. FileSave
' writes those fields one per line, and FileRead reads them back in the same order, fills the text
' boxes in display units and recalculates. PrintOutput and Print_Output render a one-page sheet
' from the same fields.
Namespace AISC_360_22
Partial Class frmAISCwebCrushing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole result set from the form's current fields. It does nothing while
    ''' IsInitialising is True, so setting up controls cannot start a calculation on half-loaded
    ''' input.
    ''' </summary>
    Private Sub RecalculateAll()
        'Recalculate all
        If IsInitialising = True Then Exit Sub
        ' Starts False on every call; CheckInput only ever sets it to True.
        Dim HaveError As Boolean
        Dim kl As Double

        CheckInput(HaveError)
        ' The yield moment must be set before Calculate360, because fnc_J10_6 and fnc_J10_7
        ' compare the applied moment against it to pick their coefficient. Example: Zmajor 100 and
        ' Fyf 50 give 5000.
        mMyield = mS.Zmajor * mFyf

        'calc details for output
        mCalcDetails = ""
        ' mCalcDetails was just emptied so details do not pile up across recalculations. These
        ' lines record the raw field values, without the mcv unit factors that the printed sheet
        ' applies.
        AddCalcDetails(mTitle)
        AddCalcDetails("Design method = " & mDesignMethod)
        AddCalcDetails("Section = " & mS.UserDescription)
        AddCalcDetails("Depth " & Format(mS.Depth, "0.00"))
        AddCalcDetails("Breadth " & Format(mS.Bflange1, "0.00"))
        AddCalcDetails("Tf " & Format(mS.Tflange, "0.00"))
        AddCalcDetails("Tf1 " & Format(mS.Tflange1, "0.00"))
        AddCalcDetails("Tf2 " & Format(mS.Tflange2, "0.00"))
        AddCalcDetails("tw " & Format(mS.tweb, "0.00"))
        AddCalcDetails("Fyf " & Format(mFyf, "0.00"))
        AddCalcDetails("Fyw " & Format(mFyw, "0.00"))
        AddCalcDetails("lb " & Format(mNbearing, "0.00"))
        AddCalcDetails("k " & Format(mkflange, "0.00"))
        AddCalcDetails("Lb " & Format(mUnbraced_L, "0.00"))
        AddCalcDetails("Flange force " & Format(mFlangeForce, "0.00"))
        AddCalcDetails("Mu, Ma " & Format(mMua_WSB, "0.00"))

        ' On bad input nothing below runs, so txtOut and the ratios keep whatever the previous
        ' successful run left.
        If Not HaveError Then
            ' Afterwards the mPlim fields hold available strengths, already multiplied by phi or
            ' divided by omega, and every ratio below divides by these.
            Call Calculate360()

            ' Halving comes after the phi/omega scaling, so it halves the available strength and
            ' doubles the ratio: a limit of 80 becomes 40, and a force of 20 then gives 0.5
            ' instead of 0.25.
            If chkFLBend.Checked = True Then
                mPlimLFB = mPlimLFB / 2
            End If

            mIR_LFB = mFlangeForce / mPlimLFB

            ' A zero limit occurs, for example, when bearing length and k are both zero. Double
            ' division would then give Infinity or NaN rather than an error, so 999 is stored as a
            ' plain large ratio instead.
            If mPlimLWYspan = 0 Then
                mIR_LWYspan = 999
            Else
                mIR_LWYspan = mFlangeForce / mPlimLWYspan
            End If

            If mPlimLWYend = 0 Then
                mIR_LWYend = 999
            Else
                mIR_LWYend = mFlangeForce / mPlimLWYend
            End If


            mIR_WCspan = mFlangeForce / mPlimWCspan
            mIR_WCend1 = mFlangeForce / mPlimWCend1
            mIR_WCend2 = mFlangeForce / mPlimWCend2

            'Webs of singly symmetric between eq 6-1 and Mn/My > 1.
            mEq_6_7_notreq = False
            ' kl is the distance between flange faces over the web thickness, without the root
            ' radius that ho in fnc_J10_6 also subtracts. Example: depth 12, flanges 0.5 each and
            ' tw 0.25 give kl = 44.
            kl = (mS.Depth - mS.Tflange1 - mS.Tflange2) / mS.tweb

            ' The threshold is 2.3·Lb/bf when the sidesway restraint box is ticked and 1.7·Lb/bf
            ' otherwise. Example: Lb 100 and bf 10 give 23 or 17, so kl = 44 sets mEq_6_7_notreq
            ' in both cases.
            If chkWSBrestrained.CheckState = CheckState.Checked Then
                If kl > 2.3 * mUnbraced_L / mS.Bflange1 Then mEq_6_7_notreq = True
            Else
                If kl > 1.7 * mUnbraced_L / mS.Bflange1 Then mEq_6_7_notreq = True
            End If
            ' fnc_J10_6 and fnc_J10_7 return -99 exactly when the unbraced length is zero, so the
            ' sign of the first limit stands for both. The two sidesway ratios are then set to 0
            ' instead of being divided.
            If mPlimWSB1 < 0 Then
                mIR_WSB1 = 0 : mIR_WSB2 = 0
            Else
                mIR_WSB1 = mFlangeForce / mPlimWSB1 : mIR_WSB2 = mFlangeForce / mPlimWSB2
            End If

            ' Same halving as for flange bending, applied to the available J10-8 strength when the
            ' end box is ticked, which doubles mIR_CBW.
            If chkCBWend.CheckState = CheckState.Checked Then
                mPlimCBW = mPlimCBW / 2
            End If

            mIR_CBW = mFlangeForce / mPlimCBW

            ' DisplayResults runs after every ratio is set and before the calc text goes to
            ' txtOut.
            DisplayResults()

            txtOut.Text = mCalcDetails
        End If

    End Sub
    ''' <summary>
    ''' Clears the error label first, then flags each bad value. A zero flange force passes and
    ''' gives zero ratios wherever the limit is non-zero; section dimensions are not checked here.
    ''' </summary>
    Private Sub CheckInput(ByRef HaveError As Boolean)

        DisplayError(lblError, "CLEAR")

        If mFyw <= 0 Then DisplayError(lblError, "Fyw <= zero") : HaveError = True
        If mFyf <= 0 Then DisplayError(lblError, "Fyf <= zero") : HaveError = True
        If mFlangeForce < 0 Then DisplayError(lblError, "Flange force < zero") : HaveError = True

    End Sub

    ''' <summary>
    ''' Fills the nine mPlim fields with nominal strengths, logs them, then converts them in place
    ''' to available strengths. Because the update is in place, the nominal lines must be written to
    ''' the calc text before the scaling block.
    ''' </summary>
    Private Sub Calculate360()
        'Row numbers from AISC V14 manual spec 2010
        'Values are compared to flange force without required strength factor

        Dim MSUC_Kip As Double

        ' mcvP is applied only to the logged numbers, so the stored limits stay in the units the
        ' formulas use while the calc text shows the chosen force units.
        MSUC_Kip = mcvP
        '-------------  assuming US units for now

        mPlimLFB = fnc_J10_1()
        ' Every formula reads section data from mS and the steel strengths from form fields. All
        ' calls here receive the same bearing length, so the end and interior cases differ only
        ' inside the functions.
        mPlimLWYspan = fnc_J10_2(mNbearing, mkflange)
        mPlimLWYend = fnc_J10_3(mNbearing, mkflange)
        mPlimWCspan = fnc_J10_4(mNbearing)
        mPlimWCend1 = fnc_J10_5a(mNbearing)
        mPlimWCend2 = fnc_J10_5b(mNbearing)
        mPlimWSB1 = fnc_J10_6()
        mPlimWSB2 = fnc_J10_7()
        mPlimCBW = fnc_J10_8()

        AddCalcDetails("Calc 360 nominal strengths")
        AddCalcDetails("J10-1  Rn = " & Format(mPlimLFB * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-2  Rn = " & Format(mPlimLWYspan * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-3  Rn = " & Format(mPlimLWYend * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-4  Rn = " & Format(mPlimWCspan * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-5A  Rn = " & Format(mPlimWCend1 * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-5B  Rn = " & Format(mPlimWCend2 * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-6  Rn = " & Format(mPlimWSB1 * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-7  Rn = " & Format(mPlimWSB2 * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-8  Rn = " & Format(mPlimCBW * MSUC_Kip, "0.00"))

        ' Any design method other than the exact string LRFD takes the ASD branch.
        If mDesignMethod = "LRFD" Then
            AddCalcDetails("Calc 360  LRFD")
            mPlimLFB = mPlimLFB * mPhi_1       'ie Pc=Pn*PHI
            mPlimLWYspan = mPlimLWYspan * mPhi_2
            mPlimLWYend = mPlimLWYend * mPhi_2
            mPlimWCspan = mPlimWCspan * mPhi_3
            mPlimWCend1 = mPlimWCend1 * mPhi_3
            mPlimWCend2 = mPlimWCend2 * mPhi_3
            mPlimWSB1 = mPlimWSB1 * mPhi_4
            mPlimWSB2 = mPlimWSB2 * mPhi_4
            mPlimCBW = mPlimCBW * mPhi_5
        Else
            AddCalcDetails("Calc 360  ASD")
            mPlimLFB = mPlimLFB / mOmega_1       'ie Pc=Pn/OMEGA
            mPlimLWYspan = mPlimLWYspan / mOmega_2
            mPlimLWYend = mPlimLWYend / mOmega_2
            mPlimWCspan = mPlimWCspan / mOmega_3
            mPlimWCend1 = mPlimWCend1 / mOmega_3
            mPlimWCend2 = mPlimWCend2 / mOmega_3
            mPlimWSB1 = mPlimWSB1 / mOmega_4
            mPlimWSB2 = mPlimWSB2 / mOmega_4
            mPlimCBW = mPlimCBW / mOmega_5
        End If
        AddCalcDetails("Calc 360 available strengths = Rn * phi or /omega")
        AddCalcDetails("J10-1  Pc = " & Format(mPlimLFB * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-2  Pc = " & Format(mPlimLWYspan * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-3  Pc = " & Format(mPlimLWYend * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-4  Pc = " & Format(mPlimWCspan * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-5A  Pc = " & Format(mPlimWCend1 * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-5B  Pc = " & Format(mPlimWCend2 * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-6  Pc = " & Format(mPlimWSB1 * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-7  Pc = " & Format(mPlimWSB2 * MSUC_Kip, "0.00"))
        AddCalcDetails("J10-8  Pc = " & Format(mPlimCBW * MSUC_Kip, "0.00"))

    End Sub
    ''' <summary>
    ''' Flange local bending is 6.25·tf²·Fyf, using only the first flange thickness. Example: tf 0.5
    ''' and Fyf 50 give 6.25 × 0.25 × 50 = 78.125.
    ''' </summary>
    Private Function fnc_J10_1() As Double

        fnc_J10_1 = 6.25 * mS.Tflange1 ^ 2 * mFyf

    End Function
    ''' <summary>
    ''' Web local yielding away from the member end is (5k + N)·Fyw·tw. Example: k 1, N 4, Fyw 50
    ''' and tw 0.3 give 9 × 50 × 0.3 = 135.
    ''' </summary>
    Private Function fnc_J10_2(N As Double, k As Double) As Double

        fnc_J10_2 = (5 * k + N) * mFyw * mS.tweb

    End Function
    ''' <summary>
    ''' End case of web local yielding, with 2.5k in place of 5k. The same inputs give 6.5 × 15 =
    ''' 97.5.
    ''' </summary>
    Private Function fnc_J10_3(N As Double, k As Double) As Double

        fnc_J10_3 = (2.5 * k + N) * mFyw * mS.tweb

    End Function
    ''' <summary>
    ''' Web crippling away from the end is 0.8·tw² times a bearing-length bracket times the root of
    ''' 29000·Fyw·tf/tw. The ratio tw/tf is raised to the power CONOmega_2, and with N = 0 the
    ''' bracket reduces to 1.
    ''' </summary>
    Private Function fnc_J10_4(N As Double) As Double

        fnc_J10_4 = 0.8 * mS.tweb ^ 2 * (1 + 3 * (N / mS.Depth) * (mS.tweb / mS.Tflange1) ^ CONOmega_2) * Math.Sqrt(29000 * mFyw * mS.Tflange1 / mS.tweb)

    End Function
    ''' <summary>
    ''' Same bracket as fnc_J10_4 with half the leading coefficient, so for the same N it is exactly
    ''' half of fnc_J10_4.
    ''' </summary>
    Private Function fnc_J10_5a(N As Double) As Double

        fnc_J10_5a = 0.4 * mS.tweb ^ 2 * (1 + 3 * (N / mS.Depth) * (mS.tweb / mS.Tflange1) ^ CONOmega_2) * Math.Sqrt(29000 * mFyw * mS.Tflange1 / mS.tweb)

    End Function
    ''' <summary>
    ''' The bracket uses 4N/d − 0.2 instead of 3N/d. No choice between 5A and 5B is made here; both
    ''' limits and both ratios are computed.
    ''' </summary>
    Private Function fnc_J10_5b(N As Double) As Double

        fnc_J10_5b = 0.4 * mS.tweb ^ 2 * (1 + (4 * N / mS.Depth - 0.2) * (mS.tweb / mS.Tflange1) ^ CONOmega_2) * Math.Sqrt(29000 * mFyw * mS.Tflange1 / mS.tweb)

    End Function

    Private Function fnc_J10_6_for_2016_nu() As Double
        '2016 version using nu to account for stress in compression flange

        Dim MyNon, Mcr, ho As Double
        MyNon = mMyield
        If mDesignMethod = "LRFD" Then
            If mMua_WSB < MyNon Then
                Mcr = 960000
            Else
                Mcr = 480000 ' can use same Mcr for ho/Lb given in Table 9-1
            End If
        Else
            '  *omega
            If CONOmega_2 * mMua_WSB < MyNon Then
                Mcr = 960000
            Else
                Mcr = 480000  ' can use same Mcr for ho/Lb given in Table 9-1
            End If
        End If
        ho = mS.Depth - mS.Tflange1 - mS.Tflange2 - 2 * mS.radius
        If mUnbraced_L = 0 Then
            fnc_J10_6_for_2016_nu = -99
        Else
            fnc_J10_6_for_2016_nu = Mcr * mS.tweb ^ 3 * mS.Tflange1 / ho ^ 2 * (1 + 0.4 * (ho / mS.tweb / (mUnbraced_L / mS.Bflange1)) ^ 3)
        End If
    End Function

    ''' <summary>
    ''' Web sidesway buckling is a coefficient times tw³·tf/ho², times 1 + 0.4·((ho/tw)/(Lb/bf))³.
    ''' The coefficient is the larger value while nu times the applied moment stays below mMyield,
    ''' and half of it otherwise.
    ''' </summary>
    Private Function fnc_J10_6() As Double
        ' modified in 2016
        Dim Mcr, ho As Double
        ' nu is 1 for LRFD and 2 for any other method; it scales the applied moment before the
        ' comparison with the yield moment.
        Dim nu As Integer
        Dim MyNon As Double

        If mDesignMethod = "LRFD" Then
            nu = 1
        Else
            nu = 2
        End If
        MyNon = mMyield
        ' Example: Mua 3000 and mMyield 5000 keep 960000 under LRFD, but under ASD 2 × 3000 = 6000
        ' reaches the yield moment and 480000 is used.
        If nu * mMua_WSB < MyNon Then
            Mcr = 960000
        Else
            Mcr = 480000 ' can use same Mcr for ho/Lb given in Table 9-1
        End If

        ' ho removes both flanges and twice the root radius; a file saved without a radius loads
        ' it as 0.
        ho = mS.Depth - mS.Tflange1 - mS.Tflange2 - 2 * mS.radius
        ' A zero unbraced length would divide by zero inside the bracket. -99 is returned instead
        ' as a flag, which RecalculateAll turns into a zero ratio.
        If mUnbraced_L = 0 Then
            fnc_J10_6 = -99
        Else
            ' Example: ho/tw 50 and Lb/bf 25 give a ratio of 2, which cubed is 8, so the bracket
            ' is 1 + 3.2 = 4.2.
            fnc_J10_6 = Mcr * mS.tweb ^ 3 * mS.Tflange1 / ho ^ 2 * (1 + 0.4 * (ho / mS.tweb / (mUnbraced_L / mS.Bflange1)) ^ 3)
        End If
    End Function
    Private Function fnc_J10_7_for_2016_nu() As Double

        'Version using nu to allow for stress in compression flange
        Dim MyNon, Mcr, ho As Double
        MyNon = mMyield

        If mDesignMethod = "LRFD" Then
            If mMua_WSB < MyNon Then
                Mcr = 960000
            Else
                Mcr = 480000 ' can use same Mcr for ho/Lb given in Table 9-1
            End If
        Else
            '  *omega
            If CONOmega_2 * mMua_WSB < MyNon Then
                Mcr = 960000
            Else
                Mcr = 480000  ' can use same Mcr for ho/Lb given in Table 9-1
            End If
        End If
        mCr_J10 = Mcr
        ho = mS.Depth - mS.Tflange1 - mS.Tflange2 - 2 * mS.radius
        If mUnbraced_L = 0 Then
            fnc_J10_7_for_2016_nu = -99
        Else
            fnc_J10_7_for_2016_nu = Mcr * mS.tweb ^ 3 * mS.Tflange1 / ho ^ 2 * (0.4 * (ho / mS.tweb / (mUnbraced_L / mS.Bflange1)) ^ 3)
        End If
    End Function
    ''' <summary>
    ''' Same coefficient choice, ho and zero-length flag as fnc_J10_6, but the bracket drops the
    ''' leading 1. With the earlier example it is 3.2 instead of 4.2, so fnc_J10_6 minus this result
    ''' equals coefficient·tw³·tf/ho².
    ''' </summary>
    Private Function fnc_J10_7() As Double

        'Version using nu on MuaorMua to allow for stress in compression flang
        Dim MyNon, Mcr, ho As Double
        Dim nu As Integer

        If mDesignMethod = "LRFD" Then
            nu = 1
        Else
            nu = 2
        End If
        MyNon = mMyield

        If nu * mMua_WSB < MyNon Then
            Mcr = 960000
        Else
            Mcr = 480000 ' can use same Mcr for ho/Lb given in Table 9-1
        End If
        ' The chosen coefficient is kept in the shared field mCr_J10; fnc_J10_6 does not set it.
        mCr_J10 = Mcr
        ho = mS.Depth - mS.Tflange1 - mS.Tflange2 - 2 * mS.radius
        If mUnbraced_L = 0 Then
            fnc_J10_7 = -99
        Else
            fnc_J10_7 = Mcr * mS.tweb ^ 3 * mS.Tflange1 / ho ^ 2 * (0.4 * (ho / mS.tweb / (mUnbraced_L / mS.Bflange1)) ^ 3)
        End If
    End Function
    ''' <summary>
    ''' Compression buckling of the web is 24·tw³·√(29000·Fyw) over the clear distance between
    ''' flanges, which here excludes the root radius.
    ''' </summary>
    Private Function fnc_J10_8() As Double

        fnc_J10_8 = 24 * mS.tweb ^ 3 * Math.Sqrt(29000 * mFyw) / (mS.Depth - mS.Tflange1 - mS.Tflange2)

    End Function

    ''' <summary>
    ''' Choosing a recent file loads it through FileRead, which also recalculates.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        FileRead(file_name)
    End Sub
    ''' <summary>
    ''' Writes one value per line, and FileRead reads by position. Any new value must therefore be
    ''' added at the end of both methods in the same order, as the radius and restraint lines are.
    ''' </summary>
    Private Sub FileSave(ByVal FileName As String)
        'Save the design file

        Using writer As New System.IO.StreamWriter(FileName)

            ' The header repeats the design method, but FileRead skips this line and takes the
            ' method from the third line.
            writer.WriteLine("AISC 360  J10 " & mDesignMethod)

            writer.WriteLine(mLoadUnits)
            writer.WriteLine(mDesignMethod)
            With mS
                writer.WriteLine(.UserDescription)
                writer.WriteLine(.ID)
                writer.WriteLine(.Shape)

                ' Numbers are written with the current culture's formatting, which
                ' ParseSavedNumber expects on reading. A file read under a culture with a
                ' different decimal separator may parse to other values or to 0.
                writer.WriteLine(.Depth)
                writer.WriteLine(.Bflange1)
                writer.WriteLine(.Bflange2)
                writer.WriteLine(.Tflange1)
                writer.WriteLine(.Tflange2)
                writer.WriteLine(.tweb)

                writer.WriteLine(.Area)
                writer.WriteLine(.Ixx)
                writer.WriteLine(.Iyy)
                writer.WriteLine(.Zmajor)
                writer.WriteLine(.Zminor)
                writer.WriteLine(.Smajor)
                writer.WriteLine(.Sminor)
                writer.WriteLine(.Jtorsion)
                writer.WriteLine(.Iwarping)
                writer.WriteLine(.WebStiffenerCentres)
                writer.WriteLine(.AISCtorsion_Eo)
                writer.WriteLine(.Fabricated)
            End With

            ' The input fields are written as stored, without the mcv factors; FileRead multiplies
            ' by them when it fills the text boxes.
            writer.WriteLine(mFyf)
            writer.WriteLine(mFyw)
            writer.WriteLine(mNbearing)
            writer.WriteLine(mkflange)
            writer.WriteLine(mUnbraced_L)
            writer.WriteLine(mFlangeForce)
            writer.WriteLine(mMua_WSB)

            ' Checkbox states are written as Boolean text, which FileRead converts back on
            ' assignment.
            writer.WriteLine(chkFLBend.Checked)
            writer.WriteLine(chkFLB.Checked)
            writer.WriteLine(chkLWYend.Checked)
            writer.WriteLine(chkLWY.Checked)
            writer.WriteLine(chkWCend.Checked)
            writer.WriteLine(chkWC.Checked)
            writer.WriteLine(chkWSB.Checked)
            writer.WriteLine(chkCBWend.Checked)
            writer.WriteLine(chkCBW.Checked)

            ' The root radius (for ho in J10-6 and J10-7) and the web sidesway restraint come last,
            ' so the lines above keep their places.
            writer.WriteLine(mS.radius)
            writer.WriteLine(chkWSBrestrained.Checked)
        End Using


        ' Only a completed write reaches here: if the writer throws, the file is not added to the
        ' recent list and the title stays unchanged.
        m_MruList.Add(FileName)
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(FileName)
    End Sub
    ''' <summary>
    ''' Reads the lines in the order FileSave writes them. It sets the unit and method options,
    ''' loads the section into mS, puts the inputs into the text boxes in display units and then
    ''' recalculates.
    ''' </summary>
    Private Sub FileRead(ByVal FileName As String)
        'read Section details

        Dim temp As String

        ' ParseSavedNumber returns 0 for text it cannot parse, so a short or corrupt file loads
        ' zeros rather than failing on those lines.
        Using reader As New System.IO.StreamReader(FileName)
            ' The header line is read only to skip it.
            temp = reader.ReadLine  ' Vb version details
            mLoadUnits = reader.ReadLine

            ' Any value other than US selects SI.
            If mLoadUnits = "US" Then
                optUnitsUS.Checked = True
            Else
                optUnitsSI.Checked = True
            End If

            mDesignMethod = reader.ReadLine
            ' Any value other than ASD selects LRFD.
            If mDesignMethod = "ASD" Then
                optASD.Checked = True
            Else
                optLRFD.Checked = True
            End If

            With mS
                .UserDescription = reader.ReadLine
                .ID = reader.ReadLine
                .Shape = reader.ReadLine

                .Depth = ParseSavedNumber(reader.ReadLine)
                .Bflange1 = ParseSavedNumber(reader.ReadLine)
                .Bflange2 = ParseSavedNumber(reader.ReadLine)
                .Tflange1 = ParseSavedNumber(reader.ReadLine)
                .Tflange2 = ParseSavedNumber(reader.ReadLine)
                .tweb = ParseSavedNumber(reader.ReadLine)

                .Area = ParseSavedNumber(reader.ReadLine)
                .Ixx = ParseSavedNumber(reader.ReadLine)
                .Iyy = ParseSavedNumber(reader.ReadLine)
                .Zmajor = reader.ReadLine
                .Zminor = reader.ReadLine
                .Smajor = reader.ReadLine
                .Sminor = reader.ReadLine
                .Jtorsion = reader.ReadLine
                .Iwarping = reader.ReadLine
                .WebStiffenerCentres = reader.ReadLine
                .AISCtorsion_Eo = reader.ReadLine
                .Fabricated = reader.ReadLine
            End With

            ' Stored values are multiplied by the mcv factors and formatted to two decimals. A
            ' value read back therefore goes through that rounding before the recalculation uses
            ' it.
            txtFyf.Text = (ParseSavedNumber(reader.ReadLine) * mcvF).ToString("0.00")
            txtFyw.Text = (ParseSavedNumber(reader.ReadLine) * mcvF).ToString("0.00")
            txtBearingN.Text = (ParseSavedNumber(reader.ReadLine) * mcvL).ToString("0.00")
            txtDistanceK.Text = (ParseSavedNumber(reader.ReadLine) * mcvL).ToString("0.00")
            txtUnbracedL.Text = (ParseSavedNumber(reader.ReadLine) * mcvL).ToString("0.00")
            txtFBForce.Text = (ParseSavedNumber(reader.ReadLine) * mcvP).ToString("0.00")
            txtMua_WSB.Text = (ParseSavedNumber(reader.ReadLine) * mcvM).ToString("0.00")

            chkFLBend.Checked = reader.ReadLine
            chkFLB.Checked = reader.ReadLine
            chkLWYend.Checked = reader.ReadLine
            chkLWY.Checked = reader.ReadLine
            chkWCend.Checked = reader.ReadLine
            chkWC.Checked = reader.ReadLine
            chkWSB.Checked = reader.ReadLine
            chkCBWend.Checked = reader.ReadLine
            chkCBW.Checked = reader.ReadLine

            ' Older files end before this line; ReadLine then returns Nothing, which parses to 0,
            ' so ho falls back to the clear distance between flanges.
            mS.radius = ParseSavedNumber(reader.ReadLine)
            ' A file saved without the restraint line reopens with the box unticked.
            chkWSBrestrained.Checked = (reader.ReadLine = "True")
        End Using

        'Recalculate
        Call RecalculateAll()
    End Sub
    ''' <summary>
    ''' Parses with the current culture and the float number style. When TryParse fails it leaves
    ''' value at 0, and that 0 is returned.
    ''' </summary>
    Private Function ParseSavedNumber(ByVal text As String) As Double
        Dim value As Double
        Double.TryParse(text, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.CurrentCulture, value)
        Return value
    End Function
    ''' <summary>
    ''' Asks for a printer, then either previews or prints the sheet drawn by Print_Output;
    ''' cancelling the dialog returns without printing.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim pd As New System.Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the status dialog that the default controller
        ' shows.
        pd.PrintController = New Printing.StandardPrintController()
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName  'select prv printer
            ' Margins are in hundredths of an inch, and OriginAtMargins moves the drawing origin
            ' to the top-left margin corner.
            pd.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            pd.OriginAtMargins = True
        Else
            pd = Nothing
            Exit Sub
        End If

        ' The handler is attached for this call only and removed once the modal preview or the
        ' print call returns.
        AddHandler pd.PrintPage, AddressOf Print_Output

        If IsPrintPreview Then
            PrintPreviewDialog1.Document = pd
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            pd.Print()
        End If

        RemoveHandler pd.PrintPage, AddressOf Print_Output

    End Sub
    ''' <summary>
    ''' Draws a single page: header, title, method and units, section sizes, inputs, the phi or
    ''' omega factors, the ratios from Print360 and three footer lines. Lengths, stresses, forces
    ''' and moments are multiplied by mcvL, mcvF, mcvP and mcvM so the sheet shows the chosen units.
    ''' </summary>
    Private Sub Print_Output(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs)
        ' Splits the margin width into ten equal columns, so values that share a row start at
        ' xcol2, xcol3, xcol4 or xcol6.
        Dim intColW As Integer = CInt(e.MarginBounds.Width / 10)
        Dim xleftmargin As Integer = e.MarginBounds.X
        Dim xcol1 As Single = xleftmargin + intColW
        Dim xcol2 As Single = xleftmargin + 2 * intColW
        Dim xcol3 As Single = xleftmargin + 3 * intColW
        Dim xcol4 As Single = xleftmargin + 4 * intColW
        Dim xcol5 As Single = xleftmargin + 5 * intColW
        Dim xcol6 As Single = xleftmargin + 6 * intColW
        Dim xcol7 As Single = xleftmargin + 7 * intColW
        Dim xcol8 As Single = xleftmargin + 8 * intColW
        Dim xcol9 As Single = xleftmargin + 9 * intColW
        Dim font10Normal As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim font10Bold As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim penBlack As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim penRed As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        Dim font8Regularc As New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        Dim redBrush As SolidBrush = New SolidBrush(System.Drawing.Color.Red)
        Dim blackBrush As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim singlelinespacing As Single = font10Normal.GetHeight(e.Graphics)
        Dim offset As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim d1 As Date = Today

        'print a header
        PrintCalcSheetHeaderNET(mRegisteredUser, e, False)

        ' Body text starts at a fixed 180 units, below the header drawn just above, and ysng then
        ' moves down by multiples of the line height.
        Dim ysng As Single = 180

        e.Graphics.DrawString(mTitle, font10Bold, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + 3 * singlelinespacing

        If mDesignMethod = "LRFD" Then
            e.Graphics.DrawString("Design method = LRFD", font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        Else
            e.Graphics.DrawString("Design method = ASD", font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        End If

        ysng = ysng + singlelinespacing
        If mLoadUnits = "US" Then
            e.Graphics.DrawString("Units are; kips, inch, ksi", font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        Else
            e.Graphics.DrawString("Units are; kN, mm, MPa", font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        End If

        'results
        ysng = ysng + 2 * singlelinespacing
        e.Graphics.DrawString("Section :   " & mS.UserDescription, font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)

        ysng = ysng + singlelinespacing
        e.Graphics.DrawString("D = " & Format(mS.Depth * mcvL, "0.00"), font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        e.Graphics.DrawString("Bf = " & Format(mS.Bflange1 * mcvL, "0.00"), font10Normal, System.Drawing.Brushes.Black, xcol2, ysng)
        e.Graphics.DrawString("Tf = " & Format(mS.Tflange1 * mcvL, "0.00"), font10Normal, System.Drawing.Brushes.Black, xcol4, ysng)
        e.Graphics.DrawString("tw = " & Format(mS.tweb * mcvL, "0.00"), font10Normal, System.Drawing.Brushes.Black, xcol6, ysng)

        ysng = ysng + 2 * singlelinespacing
        e.Graphics.DrawString("Input data", font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + singlelinespacing
        e.Graphics.DrawString("Flange yield      Fyf   " & Format(mFyf * mcvF, "0.00"), font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + singlelinespacing
        e.Graphics.DrawString("Web yield         Fyw   " & Format(mFyw * mcvF, "0.00"), font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + 2 * singlelinespacing
        e.Graphics.DrawString("Bearing length    lb    " & Format(mNbearing * mcvL, "0.00"), font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + singlelinespacing
        e.Graphics.DrawString("Distance          k     " & Format(mkflange * mcvL, "0.00"), font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + singlelinespacing
        e.Graphics.DrawString("Unbraced length   Lb    " & Format(mUnbraced_L * mcvL, "0.00"), font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + 2 * singlelinespacing
        e.Graphics.DrawString("Design force on flange  " & Format(mFlangeForce * mcvP, "0.00"), font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + 2 * singlelinespacing
        e.Graphics.DrawString("Mu or Ma                " & Format(mMua_WSB * mcvM, "0.00"), font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)

        ysng = ysng + 2 * singlelinespacing
        If mDesignMethod = "LRFD" Then
            e.Graphics.DrawString("Resistance factors", font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
            ysng = ysng + singlelinespacing
            ' Printed index n is the factor Calculate360 applies to its group: 2 for J10-2 and
            ' J10-3, 3 for J10-4, 5A and 5B, 4 for J10-6 and J10-7, and 5 for J10-8.
            e.Graphics.DrawString("J10.1  " & mchrPhi & " = " & mPhi_1, font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
            e.Graphics.DrawString("J10.2  " & mchrPhi & " = " & mPhi_2, font10Normal, System.Drawing.Brushes.Black, xcol3, ysng)
            e.Graphics.DrawString("J10.3  " & mchrPhi & " = " & mPhi_3, font10Normal, System.Drawing.Brushes.Black, xcol6, ysng)
            ysng = ysng + singlelinespacing
            e.Graphics.DrawString("J10.4  " & mchrPhi & " = " & mPhi_4, font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
            e.Graphics.DrawString("J10.5  " & mchrPhi & " = " & mPhi_5, font10Normal, System.Drawing.Brushes.Black, xcol3, ysng)
        Else
            e.Graphics.DrawString("Safety factors", font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
            ysng = ysng + singlelinespacing
            e.Graphics.DrawString("J10.1  " & mchrOmega & " = " & mOmega_1, font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
            e.Graphics.DrawString("J10.2  " & mchrOmega & " = " & mOmega_2, font10Normal, System.Drawing.Brushes.Black, xcol3, ysng)
            e.Graphics.DrawString("J10.3  " & mchrOmega & " = " & mOmega_3, font10Normal, System.Drawing.Brushes.Black, xcol6, ysng)
            ysng = ysng + singlelinespacing
            e.Graphics.DrawString("J10.4  " & mchrOmega & " = " & mOmega_4, font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
            e.Graphics.DrawString("J10.5  " & mchrOmega & " = " & mOmega_5, font10Normal, System.Drawing.Brushes.Black, xcol3, ysng)
        End If

        ysng = ysng + 2 * singlelinespacing
        e.Graphics.DrawString("Interaction ratios.", font10Bold, System.Drawing.Brushes.Black, xleftmargin, ysng)

        ysng = ysng + 2 * singlelinespacing
        ' Print360 draws the ratio lines starting at ysng.
        Call Print360(ysng, e)

        'print footer
        ysng = ysng + 3 * singlelinespacing
        e.Graphics.DrawString(Footer1, font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + singlelinespacing
        e.Graphics.DrawString(Footer2, font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)
        ysng = ysng + singlelinespacing
        e.Graphics.DrawString(Footer3, font10Normal, System.Drawing.Brushes.Black, xleftmargin, ysng)

        ' The fonts, pens and brushes are created for each page and disposed here once drawing
        ' ends.
        font10Normal.Dispose()
        font10Bold.Dispose()
        penBlack.Dispose()
        penRed.Dispose()
        font8Regularc.Dispose()
        redBrush.Dispose()
        blackBrush.Dispose()

    End Sub
End Class
End Namespace
