' Runs the torsion design calculation for the form and reports it as text and in a results grid.
' CalculateResults sets the unit system and elastic constants. For each check point it gets the
' twist derivatives, computes the stresses and writes them to the report. It then calls AISCcheck,
' which builds a cAISC2016 object through CreateCodeCheckObject and turns stresses into
' interaction ratios. The shared section mS is switched between inch and mm as the code check and
' the chosen units need. Run2D opens the separate beam analysis form, and DisplayAISCWarnings
' copies the code object's messages into the lists.
Namespace AISC_360_16_10
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

#Region " Class Variable declarations "


#End Region

    Private Sub CalculateResults()
        Dim cvL, cvM, cvV As Double
        Dim strStress, strLength, strMoment As String

        ' In UK units lengths stay in mm and stresses in MPa, so the factors only scale forces and
        ' moments: 0.001 shows N as kN and 0.000001 shows N-mm as kN-m. In US units the factor
        ' 1/12 shows inches as feet and kip-in as kip-ft. The section is moved to match the units
        ' before any section property is used.
        If mLoadUnits = "UK" Then
            mE_Young = 200000
            cvL = 1
            cvV = 0.001
            cvM = 0.000001
            strLength = " mm"
            strStress = " MPa"
            strMoment = " kN-m"
            If mS.Units = "inch" Then mS.ConvertUnits("in_mm")
        Else
            mE_Young = 29000
            cvV = 1
            cvL = 1 / 12
            cvM = 1 / 12
            If mS.Units = "mm" Then mS.ConvertUnits("mm_in")
            strLength = " ft"
            strStress = " ksi"
            strMoment = " kip-ft"
        End If

        ' This is E/(2(1+ν)) with ν = 0.3. For example, 200000/2.6 gives about 76923 MPa, and
        ' 29000/2.6 gives about 11154 ksi.
        mG_shear = mE_Young / 2.6
        ' This is the torsion length parameter a = √(E·Cw/(G·J)), in the section's current length
        ' unit. A zero Jtorsion makes it infinite.
        mAtorsionConst = Math.Sqrt(mE_Young * mS.Iwarping / (mG_shear * mS.Jtorsion))

        ' The report is rebuilt from empty on every run, and AddCalcDetails appends to it line by
        ' line.
        mCalcDetails = ""
        Me.AddCalcDetails("Section = " & mS.UserDescription & "    Units = " & mLoadUnits & "   Design method = " & mDesignMethod)
        Me.AddCalcDetails(" Fy = " & CStr(mFy) & strStress)
        Me.AddCalcDetails(" E (Young) = " & CStr(mE_Young) & strStress)
        Me.AddCalcDetails("Torsional loading is Case " & CStr(mLoadCase))
        Me.AddCalcDetails(" T = " & txtTorque.Text & strMoment)
        Me.AddCalcDetails(" " & mchrAlpha & ".L = " & txtAlphaL.Text & strLength)
        Me.AddCalcDetails("")

        ' The order for each point matters: the derivatives must be set on the point before
        ' CalculateStresses, and the stresses must exist before AISCcheck turns them into ratios.
        For Each CheckPoint As cTorsionCodeCheckPoint In mcolCheckPoints
            'Calculate derivatives of theta
            Dim tod As New cTorsionDerivatives
            tod.Youngs_modulus = mE_Young
            tod.Section = mS
            tod.LengthOfBeam = mSpanTorsion
            ' Alpha is the torque position as a fraction of the span. For example, a torque at
            ' 3000 on a 6000 span gives 0.5.
            tod.Alpha = mZtorque / mSpanTorsion
            tod.Z_distance = CheckPoint.Zdistance
            tod.Torque = mTorque
            tod.LoadCase = mLoadCase
            tod.GetDerivatives()
            CheckPoint.P0 = tod.P0
            CheckPoint.P1 = tod.P1
            CheckPoint.P2 = tod.P2
            CheckPoint.P3 = tod.P3
            ' These values match the mE_Young chosen above for the same units.
            If mLoadUnits = "UK" Then
                CheckPoint.Eyoung = 200000
            Else
                CheckPoint.Eyoung = 29000
            End If

            CheckPoint.Section = mS

            CheckPoint.CalculateStresses()

            Me.AddCalcDetails("Point " & CStr(CheckPoint.key) & ".   z = " & (CheckPoint.Zdistance * cvL).ToString("0.00") &
                              "      Mrx = " & (CheckPoint.Mrx * cvM).ToString("0.00") &
                              "     Vr =  " & (CheckPoint.Vr * cvV).ToString("0.00"))
            Me.AddCalcDetails("Flexure")
            ' Channel sections ("[") report flange shear at points 0, 1 and 2, and warping
            ' stresses at points 2 and 3. Other shapes report only point 0 normal and point 1
            ' shear warping values.
            If mS.Shape = "[" Then
                Me.AddCalcDetails(" fb (M/El mod) = " & (CheckPoint.Fbx).ToString("0.00") &
                                  "   " & mchrtau & ".b(2) (V.Q/Ix.tf) = " & (CheckPoint.tbf).ToString("0.00") &
                                  "   " & mchrtau & ".b(3) (V.Q/Ix.tw) = " & (CheckPoint.tbw).ToString("0.00"))
                Me.AddCalcDetails("Torsion")
                Me.AddCalcDetails(" " & mchrTheta & " = " & (CheckPoint.ThetaRad).ToString("0.000") & " rad = " &
                                      (CheckPoint.ThetaDeg).ToString("0.0") & " deg.  ")
                Me.AddCalcDetails(" " & mchrTheta & "' = " & (CheckPoint.P1).ToString("0.00E00") & "    " & mchrTheta & "'' = " &
                                      (CheckPoint.P2).ToString("0.00E00") & "    " & mchrTheta & "''' = " & (CheckPoint.P3).ToString("0.00E00"))
                Me.AddCalcDetails(" " & mchrtau & ".t flange(0,1,2) = " & (CheckPoint.Tau_tf1).ToString("0.00") & "    " &
                                  mchrtau & ".t web (3)= " & (CheckPoint.Tau_tw).ToString("0.00"))
                Me.AddCalcDetails("  " & mchrSigma & ".w(0) = " & (CheckPoint.fw0).ToString("0.00") & "    " &
                                  mchrSigma & ".w(2) = " & (CheckPoint.fw2).ToString("0.00"))
                Me.AddCalcDetails("  " & mchrtau & ".w(1) = " & (CheckPoint.Tau_warp1).ToString("0.00") & "     " & mchrtau & ".w(2) = " &
                                  (CheckPoint.Tau_warp2).ToString("0.00") & "     " & mchrtau & ".w(3) = " & (CheckPoint.Tau_warp3).ToString("0.00"))
            Else
                Me.AddCalcDetails(" fb (M/El mod) = " & (CheckPoint.Fbx).ToString("0.00") &
                                  "   " & mchrtau & ".b(1) (V.Q/Ix.tf) = " & (CheckPoint.tbf).ToString("0.00") &
                                  "   " & mchrtau & ".b(3) (V.Q/Ix.tw) = " & (CheckPoint.tbw).ToString("0.00"))
                Me.AddCalcDetails("Torsion")
                Me.AddCalcDetails(" " & mchrTheta & " = " & (CheckPoint.ThetaRad).ToString("0.000") & " rad = " &
                                      (CheckPoint.ThetaDeg).ToString("0.0") & " deg.  ")
                Me.AddCalcDetails(" " & mchrTheta & "' = " & (CheckPoint.P1).ToString("0.00E00") & "    " & mchrTheta & "'' = " &
                                      (CheckPoint.P2).ToString("0.00E00") & "    " & mchrTheta & "''' = " & (CheckPoint.P3).ToString("0.00E00"))
                Me.AddCalcDetails(" " & mchrtau & ".t flange(0,1) = " & (CheckPoint.Tau_tf1).ToString("0.00") & "    " &
                                  mchrtau & ".t web (3)= " & (CheckPoint.Tau_tw).ToString("0.00"))
                Me.AddCalcDetails("  " & mchrSigma & ".w(0) = " & (CheckPoint.fw0).ToString("0.00"))
                Me.AddCalcDetails("  " & mchrtau & ".w(1) = " & (CheckPoint.Tau_warp1).ToString("0.00"))
            End If

            'Just as a double check of how the stresses add up check the combined stresses
            Me.AddCalcDetails("Combined stresses")
            Me.AddCalcDetails("Flange, bending = " & (CheckPoint.FbFlangeMax).ToString("0.00") & "    Flange shear = " & (CheckPoint.FvFlangeMax).ToString("0.00") &
                              "   Web = " & (CheckPoint.FvWebMax).ToString("0.00"))
            Me.AddCalcDetails("")

            'Code checks to H3.3: member check and flange and web shear
            Dim HaveAISCerror As Boolean = False
            ' AISCcheck fills the ratios on the point and sets the flag for a slender or
            ' out-of-limit section.
            AISCcheck(CheckPoint, HaveAISCerror)
            ' An error ends the whole calculation. Later points are not processed, and neither the
            ' text box nor the grid is refreshed.
            If HaveAISCerror Then Exit Sub
            Me.AddCalcDetails("Code check")
            Me.AddCalcDetails("Member check to H3.3.   " & mchrPhi & ".t = 0.90,   " & mchrOmega & ".t = 1.67")
            If mDesignMethod = "LRFD" Then
                ' For LRFD, Fc = 0.9·Fn. The shear line uses 0.54 = 0.9 × 0.6. For example, Fy =
                ' 50 gives Fc.v = 27, so frv = 13.5 gives IR 0.50.
                Me.AddCalcDetails("(H3-7) and (H3-9). Fn = Fcr (F2.) = " & (CheckPoint.Fcr_F2_4).ToString("0.00") & ".    Fc = " & mchrPhi & ".t * Fn = " & (0.9 * CheckPoint.Fcr_F2_4).ToString("0.00"))
                Me.AddCalcDetails("fr.flange = " & (CheckPoint.FbFlangeMax).ToString("0.00") & "  IR = " & (CheckPoint.IR_Member).ToString("0.00"))
                Me.AddCalcDetails("(H3-8).  Fn.v = 0.6.Fy = " & (0.6 * mFy).ToString("0.00") & ".     Fc.v = " & mchrPhi & ".t * Fn.v = " & (0.54 * mFy).ToString("0.00"))
                Me.AddCalcDetails("frv.flange = " & (CheckPoint.FvFlangeMax).ToString("0.00") & "  IR.flange = " & (CheckPoint.IR_FlangeShear).ToString("0.00"))
                Me.AddCalcDetails("frv.web    = " & (CheckPoint.FvWebMax).ToString("0.00") & "  IR.web    = " & (CheckPoint.IR_WebShear).ToString("0.00"))
            Else
                ' For ASD, 0.5988… is 1/1.67 and 0.3593… is 0.6/1.67. For example, Fy = 50 gives
                ' Fc.v ≈ 17.96.
                Me.AddCalcDetails("(H3-7) and (H3-9).  Fn = Fcr (F2.) = " & (CheckPoint.Fcr_F2_4).ToString("0.00") & ".   Fc = Fn/" & mchrOmega & ".t  = " &
                                  (0.59880239520958084 * CheckPoint.Fcr_F2_4).ToString("0.00"))
                Me.AddCalcDetails("fr.flange = " & (CheckPoint.FbFlangeMax).ToString("0.00") & "  IR = " & (CheckPoint.IR_Member).ToString("0.00"))
                Me.AddCalcDetails("(H3-8).   Fn.v = 0.6.Fy = " & (0.6 * mFy).ToString("0.00") & ".    Fc.v = Fn.v/" & mchrOmega & ".t  = " &
                                  (0.35928143712574851 * mFy).ToString("0.00"))
                Me.AddCalcDetails("frv.flange = " & (CheckPoint.FvFlangeMax).ToString("0.00") & "  IR.flange = " & (CheckPoint.IR_FlangeShear).ToString("0.00"))
                Me.AddCalcDetails("frv.web    = " & (CheckPoint.FvWebMax).ToString("0.00") & "  IR.web    = " & (CheckPoint.IR_WebShear).ToString("0.00"))
            End If
            Me.AddCalcDetails("=====================================================")
        Next CheckPoint


        ' The text box is written once, after every point has been added to the report.
        txtCalcDetails.Text = mCalcDetails
        LoaddgvResults(cvL)

    End Sub

    ''' <summary>
    ''' Fills one grid row per check point, with the z position scaled by cvL and the largest ratio
    ''' colour-coded.
    ''' </summary>
    Private Sub LoaddgvResults(ByVal cvL As Double)
        'Populate the datagrid with the results
        'In the gridview the row numbers increment from zero however the checkpoint are
        'counted from one so I need a separate count for the grid rows.

        Dim RowNumber As Int16 = 0
        ' Clearing first keeps rows from earlier runs from piling up under the new ones.
        dgvResults.Rows.Clear()
        For Each CheckPoint As cTorsionCodeCheckPoint In mcolCheckPoints
            With dgvResults.Rows
                Dim row(4) As Object
                row(0) = (CheckPoint.Zdistance * cvL).ToString("0.00")
                row(1) = (CheckPoint.FbFlangeMax).ToString("0.00")
                row(2) = (CheckPoint.FvFlangeMax).ToString("0.00")
                row(3) = (CheckPoint.FvWebMax).ToString("0.00")
                row(4) = (CheckPoint.IRmax).ToString("0.00")
                .Add(row)
            End With
            'Set a warning color if IR is more than 1.0
            If CheckPoint.IRmax > 1 Then
                dgvResults.Rows(RowNumber).Cells(5).Style.BackColor = Color.Red
            Else
                dgvResults.Rows(RowNumber).Cells(5).Style.BackColor = Color.Green
            End If
            RowNumber += 1
        Next CheckPoint
    End Sub

    Private Sub AISCcheck(ByRef g As cTorsionCodeCheckPoint, ByRef HaveAISCerror As Boolean)
        Dim CodeUnitConvert As New cCodeUnitConvert

        Dim cvL, cvA, cvP, cvF, cvM, viO As Double

        Select Case mLoadUnits
            Case "US" 'US units to kips and inches
                cvL = 1.0 / 12
                cvA = 1.0F
                cvP = 1.0F
                cvF = 1.0F
                cvM = 1.0 / 12
            Case "UK"
                cvL = CodeUnitConvert.inch_mm 'Convert mm to inch
                cvA = CodeUnitConvert.inch2_mm2 'mm2 to in2
                cvP = CodeUnitConvert.kip_kN
                cvF = CodeUnitConvert.ksi_MPa
                cvM = CodeUnitConvert.kipin_kNm
        End Select

        '18 Jan 2010 changes because of an error in the Omega_t factor of these codes.
        Select Case mDesignMethod
            ' viO is the factor that turns the nominal strength into the available strength. If
            ' the design method is neither value, viO stays 0, so the ratios below become infinite
            ' (or NaN when the stress is also zero).
            Case "LRFD" 'LRFD 16 = Phit which is 0.9
                viO = 0.9
            Case "ASD" 'ASD 16, 1/Omegat = 1/1.67
                viO = 0.59880239520958084
        End Select

        ' The cAISC2016 check is fed kip and inch values (see CreateCodeCheckObject), so the
        ' section must be in inches before the object is built.
        If mS.Units <> "inch" Then
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If

        ' CreateCodeCheckObject makes a new mCC for every point, so its results belong to this
        ' point's Mrx and Vr only.
        Me.CreateCodeCheckObject(g)
        mCC.Codecheck()      'Code check for this section

        'Check if section is slender. 12 Jan 2010 
        If mCC.FlexureCompactness = "SL" Then
            HaveAISCerror = True
            Me.DisplayWarning(Lbl_LstWarnings, "The section is slender in flexure. It must be C or NC")
            Exit Sub
        End If

        ' Converting back to mm keeps the UK section in the units that the stresses and report
        ' use.
        If mLoadUnits = "UK" Then
            If mS.Units = "inch" Then mS.ConvertUnits("in_mm")
        Else 'US
        End If

        'Calc interaction ratio from working stresses.
        g.IR_WebShear = g.FvWebMax / (viO * 0.6 * mFy)
        '18 Jan 2010 changes because of an error in the Omega_t factor
        g.Fcr_F2_4 = Math.Min(mFy, mCC.Fcr_F2_4)
        g.IR_Member = g.FbFlangeMax / (viO * g.Fcr_F2_4)
        g.IR_FlangeShear = g.FvFlangeMax / (viO * 0.6 * mFy)

        '25 Jan 2010 changes. To show error if the section is not satisfy the F13. limits
        If mCC.HaveF13error Then
            HaveAISCerror = True
            Me.DisplayWarning(Lbl_LstWarnings, "The section proportions are outside the code limits (F13.).")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh code-check object for one point, converting the input lengths, forces,
    ''' moments and stresses into kip and inch.
    ''' </summary>
    Private Sub CreateCodeCheckObject(ByVal g As cTorsionCodeCheckPoint)

        'Calc the unit conversion factors going to AISC
        mCC = New cAISC2016
        Dim CodeUnitConvert As New cCodeUnitConvert
        Select Case mLoadUnits
            Case "US" 'US units to kips and inches
                ' In US units, moments such as Mrx are passed with a factor of 1, so they must
                ' already be in kip-in.
                mcvL = 1.0F
                mcvA = 1.0F
                mcvP = 1.0F
                mcvF = 1.0F
                mcvM = 1.0F
            Case "UK"
                mcvL = CodeUnitConvert.mm_inch 'Convert mm to inch
                mcvA = CodeUnitConvert.mm2_inch2 'mm2 to in2
                mcvP = CodeUnitConvert.kN_kip
                mcvF = CodeUnitConvert.MPa_ksi
                mcvM = CodeUnitConvert.kNm_kipin
        End Select

        With mCC
            .DesignBasis_LRFDorASD = mDesignMethod
            ' The section is handed over as it stands, so the caller must already have converted
            ' it to inches.
            .Section = mS
            .Lb = mLb * mcvL  'Convert to the correct units
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Lcolz = mLcolz * mcvL
            .G5_Lv = mG5_Lv * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .Paxial = mPu * mcvP
            .Mxx = g.Mrx * mcvM
            .Myy = mMuy * mcvM
            .Vshear = g.Vr * mcvP
            .InputUnits = mLoadUnits
            .PhiAISC_t = mPhi_t
            .PhiAISC_c = mPhi_c
            .PhiAISC_b = mPhi_b
            .PhiAISC_v = mPhi_v
            .Omega_t = mOmega_t
            .Omega_c = mOmega_c
            .Omega_b = mOmega_b
            .Omega_v = mOmega_v
        End With
    End Sub



    ''' <summary>
    ''' Validates the load case and span, then opens the beam analysis form with the span shown in m
    ''' or ft.
    ''' </summary>
    Private Sub Run2D()
        DisplayListError(lstErrors, "CLEAR")
        ' strError starts as Nothing, and Len(Nothing) is 0. A missing load case therefore stops
        ' the run only when the span is non-zero, while a zero span lists its own error and skips
        ' the form.
        Dim strError As String
        If mLoadCase = 0 Then
            strError = "No torsion loadcase selected"
            DisplayListError(lstErrors, strError)
        End If
        If mSpanTorsion = 0.0 Then
            strError = "Span is zero length"
            DisplayListError(lstErrors, strError)
        Else
            If Len(strError) > 0 Then Exit Sub

            Dim cvLength As Double
            Dim strLength As String
            If mLoadUnits = "UK" Then
                mE_Young = 200
                ' 0.001 turns the span from mm to m, and 1/12 turns it from inches to feet. For
                ' example, 6000 mm shows as 6 m.
                cvLength = 0.001
                strLength = "  m"
            Else
                mE_Young = 201.38888888888889
                cvLength = 1 / 12
                strLength = "  ft"
            End If

            With frmBeamAnalysisTorsion
                ' The form is shown before its properties are set, so it receives units, section
                ' and modulus after it is already visible.
                .Show()
                .Units = mLoadUnits
                .Section = mS
                .YoungsModulus = mE_Young
                .txt_span.Text = CStr(mSpanTorsion * cvLength)
                .lblSpan.Text = "Span = " & CStr(mSpanTorsion * cvLength) & strLength
            End With
        End If
    End Sub

    ''' <summary>
    ''' Lists the code object's errors and warnings, then adds slenderness warnings from the column
    ''' lengths.
    ''' </summary>
    Private Sub DisplayAISCWarnings()
        Dim structError As cAISC2016.stcMessage
        Dim col_ErrorsCollection As New Collection

        structError = New cAISC2016.stcMessage
        ' Only the warning list is cleared here, so the error messages are added to whatever
        ' lstErrors already holds.
        DisplayListWarning(Me.lstWarnings, "CLEAR")

        col_ErrorsCollection = mCC.ErrorsCollection
        For Each structError In col_ErrorsCollection
            Me.DisplayListError(Me.lstErrors, structError.Message)
        Next structError
        ' The beep sounds only when the code object reported at least one error, not for warnings.
        If col_ErrorsCollection.Count > 0 Then Beep()

        col_ErrorsCollection = mCC.WarningsCollection
        For Each structError In col_ErrorsCollection
            Me.DisplayListWarning(Me.lstWarnings, structError.Message)
        Next structError

        ' A non-negative mPu uses the 200 limit and a negative one uses 300. For example, Lx =
        ' 6000 and rx = 25 gives 240, which warns under the first limit but not the second.
        If mPu >= 0 Then
            If mLcolx / mS.rxx > 200 Then Me.DisplayListWarning(Me.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 200")
            If mLcoly / mS.ryy > 200 Then Me.DisplayListWarning(Me.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 200")
        ElseIf mPu < 0 Then
            If mLcolx / mS.rxx > 300 Then Me.DisplayListWarning(Me.lstWarnings, "Lx/rx = " & Format(mLcolx / mS.rxx, "###0") & " > 300")
            If mLcoly / mS.ryy > 300 Then Me.DisplayListWarning(Me.lstWarnings, "Ly/ry = " & Format(mLcoly / mS.ryy, "###0") & " > 300")
        End If
    End Sub
End Class
End Namespace
