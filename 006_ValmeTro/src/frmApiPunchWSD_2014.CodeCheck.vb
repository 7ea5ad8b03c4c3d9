Imports System.Drawing.Printing
Imports System.Resources
Imports SecureOnCloudClient
Partial Friend Class frmApiPunchWSD_2014
    Inherits System.Windows.Forms.Form



    ' New  May, 2012

    ' end New  May, 2012


    Private WithEvents m_MruList As cMruList

    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property

    Public WriteOnly Property Version() As String
        Set(ByVal value As String)
            mVersion = value
        End Set
    End Property

    Public Sub Codecheck()
        'This subroutine carries out the  joint strength check based on rules 
        'covered in API WSD and AISC 9th edition.  Usage of these two codes
        'is mixed to some extent.


        mIR1 = 0             'Define variables
        mIR2 = 2
        mIR3 = 0
        ir4 = 0
        ir5 = 0

        ' Ratios are set before CheckDataValidity runs. For example, chord D 36 and T 1 give gamma
        ' = 36 / 2 = 18.
        mTau = mBraceT / mChordT    'work in ratios
        mBeta = mBraceD / mChordD
        mGamma = mChordD / (2 * mChordT)

        CheckDataValidity()


        ' The safety factor is 1.6 divided by the allowable stress factor. A factor of 1.0 gives
        ' 1.6 and 1.333 gives 1.2, so a larger allowable stress factor raises every Pa and Ma
        ' below.
        mSF_ASF = 1.6 / mAllowSF

        AddCalcDetails("FS used ( 7.3.2 and 7.3.4) = 1.6/Allowable stress factor = " & Format(mSF_ASF, "0.00"))
        AddCalcDetails("")

        ' Qf must be found before Qu and before the capacities, since Pa and Ma multiply both.
        c4_3_4_chordQf()             ' eq (7.2) to (7.5)
        c4_3_3_strength_Qu()  ' Equations (7.6a) - (7.6c)
        'qf's to axial and moment caopacities on lhs of punch cans
        'Qf = 1 + a - b - c - d   Two equations  one lhs the other rhs

        'Find all Pa and Ma parameters
        mPa_T = mQuT * mQfax * mChordFy * System.Math.Pow(mChordT, 2) / (mSF_ASF * System.Math.Sin(mTheta) * mcvP) 'Eq 15
        mPa_C = mQuC * mQfax * mChordFy * System.Math.Pow(mChordT, 2) / (mSF_ASF * System.Math.Sin(mTheta) * mcvP) 'Eq 15

        ' Moment capacities carry an extra brace diameter factor and use mcvM instead of mcvP.
        mMa_ip = mQuip * mQfmom * mChordFy * System.Math.Pow(mChordT, 2) * mBraceD / (mSF_ASF * System.Math.Sin(mTheta) * mcvM)
        mMa_op = mQuop * mQfmom * mChordFy * System.Math.Pow(mChordT, 2) * mBraceD / (mSF_ASF * System.Math.Sin(mTheta) * mcvM)

        'Find any cans that are required

        c4_3_5_XY_cans()

        'All parameters needed for check found
        AddCalcDetails("7.3.6  Strength check")
        AddCalcDetails("eq (7.6)")
        AddCalcDetails("Pa (C) = " & Format(mPa_C, "0.000") & "")
        AddCalcDetails("Pa (T) = " & Format(mPa_T, "0.000") & "")
        AddCalcDetails("Ma.ip    = " & Format(mMa_ip, "0.000") & "")
        AddCalcDetails("Ma.op    = " & Format(mMa_op, "0.000") & "")

        ' Now carry out strength check

        ' Sign convention for forces:
        'Brace 1 on punch end, chord 2 at right
        'If M2 < M1 then Ma.op  is +ve
        'If M2 < M1 then Q(uop) is +ve

        'Pa(tension) always > 0 so Pa(T) always +ve
        'If Pa(compression) > 0 then Pa(compression),
        '  if Pa(compression) < 0 then Pa(tension)

        ' Ma.ip  always >= 0.
        ' Hence Ma.ip terms always +ve 
        'For Pa and Ma.op terms (plus or minus) value can be used to determine the compession/tension
        'For the Ax and Mop terms sign convention used to decide if there is tension or compression in brace.

        ' Given sign convention, to calculate IR1 need to know brace Ax is positive 
        ' and Pa negative ie Pa(tension) used or brace Ax -ve and Pa +ve ie Pa(compression)
        ' In both cases the ratio Ax/Pa is positive and a tension member
        ' if both Ax and Pa are +ve or both are -ve then the ratio will be -ve and a compression member


        If mBraceAx < 0 Then                           'IR part 1 Brace axial tension
            mIR1 = System.Math.Abs(mBraceAx / mPa_T)
            AddCalcDetails("Brace axial load is tension, use brace axial strength")
            AddCalcDetails("based on Qu(axial tension).")
            AddCalcDetails("P/Pa = " & Format(mIR1, "0.000") & "")

        Else
            mIR1 = mBraceAx / mPa_C
            AddCalcDetails("Brace axial load is compression, use brace axial strength")
            AddCalcDetails("based on Qu(axial compression).")
            AddCalcDetails("P/Pa = " & Format(mIR1, "0.000") & "")
        End If

            ' The in-plane term is squared and the out-of-plane term taken as an absolute value,
            ' so the sign of either brace moment never lowers the total.
            mIR2 = System.Math.Pow(mBraceMip / mMa_ip, 2)     'IR part 2 Brace moment in plane
            mIR3 = System.Math.Abs(mBraceMop / mMa_op)         'IR part 3 Brace moment out of plane

            AddCalcDetails("(M/Ma)^2(ipb) = " & Format(mIR2, "0.000") & "")
            AddCalcDetails("|M/Ma|  (opb) = " & Format(mIR3, "0.000") & "")
            ' The total is written here before the 99.99 caps below are applied.
            AddCalcDetails("Total IR  = " & Format(mIR1 + mIR2 + mIR3, "0.000") & "")


            ' The caps apply only after the total was written to the calculation details, so the
            ' working shows the uncapped sum while the screen sums the capped terms. Any capped
            ' term still pushes the total above 1, so the result stays a fail.
            If mIR1 > 99.99 Then mIR1 = 99.99
            If mIR2 > 99.99 Then mIR2 = 99.99
            If mIR3 > 99.99 Then mIR3 = 99.99
    End Sub
    Public Sub CalcMemberStressesCapacities()

        'Carry out all joint stress checks. Uses stresses based on brace
        'and chord section forces that are provided as checking direct input

        Dim Ab As Double
        Dim Ib As Double
        Dim sBr As Double

        Dim Ac As Double
        Dim Ic As Double
        Dim sCH As Double

        Dim kcp As Double

        Ab = 3.14159265 / 4 * (System.Math.Pow(mBraceD, 2) - System.Math.Pow((mBraceD - 2 * mBraceT), 2))   '-------brace area
        Ib = 3.14159265 / 64 * (System.Math.Pow(mBraceD, 4) - System.Math.Pow((mBraceD - 2 * mBraceT), 4))  '-------brace moment I
        sBr = Ib * 2 / mBraceD                                                                 '------brace section modulus

        Ac = 3.14159265 / 4 * (System.Math.Pow(mChordD, 2) - System.Math.Pow((mChordD - 2 * mChordT), 2))   '-------chord A
        Ic = 3.14159265 / 64 * (System.Math.Pow(mChordD, 4) - System.Math.Pow((mChordD - 2 * mChordT), 4))  '-------chord Ip
        sCH = Ic * 2 / mChordD                                                                 '------chord section modulus

        ' This is the plastic modulus of a tube, (D^3 - (D - 2T)^3) / 6. D 10 and T 0.5 give (1000
        ' - 729) / 6 = 45.17.
        kcp = 1 / 6 * (System.Math.Pow(mChordD, 3) - System.Math.Pow((mChordD - 2 * mChordT), 3))   '------chord plastic section modulus, used for Mp

        ' Exits before the stress and capacity fields are assigned, so they keep whatever values
        ' the previous run left.
        If (Ab <= 0) Or (Ib <= 0) Or (sBr <= 0) Then
            lblerror.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Brace input data are inconsistant"
            Exit Sub
        ElseIf (Ac <= 0) Or (Ic <= 0) Or (sCH <= 0) Then
            lblerror.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
            lblerror.Text = "Chord input data are inconsistant"
            Exit Sub
        End If

        '----------------new added on July 2011, August 2011 ----------------------------

        mBracefa = mBraceAx * mcvP / Ab                 'compute axial and bending stresses---brace
        mBracefip = mBraceMip * mcvM / sBr
        mBracefop = mBraceMop * mcvM / sBr

        mChordfa = mChordAx * mcvP / Ac                 'compute axial and bending stresses---chord
        mChordfip = mChordMip * mcvM / sCH
        mChordfop = mChordMop * mcvM / sCH

        mChordPy = Ac * mChordFy / mcvP                 'axial yield strength in kips---chord
        mChordMp = kcp * mChordFy / mcvM                'plastic moment in kips-inch

        ' The flag only changes the heading. The chord properties come from whatever mChordD and
        ' mChordT hold.
        If mHaveChordCan Then
            AddCalcDetails("Section Stresses, capacities using Tcan for chord")
        Else
            AddCalcDetails("Section Stresses, capacities")
        End If

        AddCalcDetails("Brace A = " & Format(Ab, "#,0.0") & "   I = " & Format(Ib, "#,0.0") & "   Z el = " & Format(sBr, "#,0.0"))
        AddCalcDetails("Chord A = " & Format(Ac, "#,0.0") & "   I = " & Format(Ic, "#,0.0") & "   Z el = " & Format(sCH, "#,0.0"))
        AddCalcDetails("Brace fa = " & Format(mBracefa, "0.0") & "   fbip = " & Format(mBracefip, "0.0") & "   fbop = " & Format(mBracefop, "0.0"))
        AddCalcDetails("Chord fa = " & Format(mChordfa, "0.0") & "   fbip = " & Format(mChordfip, "0.0") & "   fbop = " & Format(mChordfop, "0.0"))
        AddCalcDetails("Chord Py = " & Format(mChordPy, "0.0"))
        AddCalcDetails("Chord Mp = " & Format(mChordMp, "0.0"))
        AddCalcDetails(vbCrLf)

    End Sub

    Public Sub Display_results()

        lbl_sym_0.Text = Format(mTau, "#0.00")  'mTau
        lbl_sym_1.Text = Format(mBeta, "#0.00")  'mBeta 
        lbl_sym_2.Text = Format(mGamma, "#0.00")  'Gamma

        Lbl_q_0.Text = Format(mQuT, "##0.00")  'Qu(AxT)
        Lbl_q_1.Text = Format(mQuC, "##0.00")  'Qu(CxT)
        Lbl_q_2.Text = Format(mQuip, "##0.00")  'Qu(ipb)
        Lbl_q_3.Text = Format(mQuop, "##0.00")  'Qu(opb)

        Lbl_q_5.Text = Format(mQfax, "##0.000")   'Qf(axial)
        Lbl_q_6.Text = Format(mQfmom, "##0.000")   'Qf(ipb)
        ' One Qf value serves both in-plane and out-of-plane bending.
        Lbl_q_7.Text = Format(mQfmom, "##0.000")   'Qf(opb)


        ' The warning does not stop the display, so the capacities and ratio shown after it come
        ' from a non-positive Qf.
        If mQfax <= 0 Or mQfmom <= 0 Then
            DisplayError("Chord stress parameter A is large. Qf -ve" & vbCrLf _
                        & "Results are invalid.")
        End If

        lbl_cap_0.Text = Format(mPa_T, "0.00")  'Pa(T)
        lbl_cap_1.Text = Format(mPa_C, "0.00")  'Pa(C)
        lbl_cap_2.Text = Format(mMa_ip, "0.00")  'Ma-ip
        lbl_cap_3.Text = Format(mMa_op, "0.00")  'Ma-op
        lbl_chord_A.Text = Format(mChord_A, "#0.00")      'Total area of chord and cans


        lblPass_Fail_0.Visible = True           'Final strength check
        lbl_ir_0.Text = "(7.6) "
        lbl_ir_1.Text = ""
        lbl_ir_2.Text = ""
        lbl_ir_3.Text = ""

        ' The total uses the capped terms. A total of exactly 1 passes, and only a total above 1
        ' fails.
        Dim ir As Double = mIR1 + mIR2 + mIR3

        lblIR1.Text = Format(mIR1, "#0.00") + " + "
        lblIR2.Text = Format(mIR2, "#0.00") + " + "
        lblIR3.Text = Format(mIR3, "#0.00") + " = "
        lblIR4.Text = Format(ir, "#0.00")

        If ir > 1 Then
            lblPass_Fail_0.BackColor = Color.Red
            lblPass_Fail_0.Text = "X"
        Else
            lblPass_Fail_0.BackColor = Color.LimeGreen
            lblPass_Fail_0.Text = ""
        End If

        lbl_chord_f_0.Text = Format(mChordfa, "##0.0")                     'chord stresses (fa,fbip,fbop)
        lbl_chord_f_1.Text = Format(mChordfip, "##0.0")
        lbl_chord_f_2.Text = Format(mChordfop, "##0.0")

        lbl_brace_f_0.Text = Format(mBracefa, "##0.0")                     'brace stresses (fa,fbip,fbop)
        lbl_brace_f_1.Text = Format(mBracefip, "##0.0")
        lbl_brace_f_2.Text = Format(mBracefop, "##0.0")

    End Sub

    Private Sub PrintOutput()

        Dim pdc As PrintDocument = New PrintDocument
        ' On cancel, no handler is attached and nothing is printed.
        If (PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            pdc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' PrintDocument margins are in hundredths of an inch, so the left margin is half an
            ' inch. OriginAtMargins puts drawing coordinates at the margin corner.
            pdc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(50, 10, 10, 10)
            pdc.OriginAtMargins = True
        Else
            pdc = Nothing
            Exit Sub
        End If

        ' Handle PrintPage event to print output. This handles 
        ' also print preview event
        AddHandler pdc.PrintPage, AddressOf Print_Output

        If mIsPrintPreview = True Then
            PrintPreviewDialog1.Document = pdc
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            ' Print document.
            pdc.Print()
        End If

        ' Remove PrintPage Eventhander
        RemoveHandler pdc.PrintPage, AddressOf Print_Output

    End Sub
End Class
