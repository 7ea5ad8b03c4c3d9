Option Strict Off
Option Explicit On

Imports System.Math
Imports ToolkitMain.General1
Imports ToolkitMain.modSectionPropertiesData

''' <summary>
''' Monorail runway beam to BS 2853 (allowable stresses of BS 449, steel to BS 4360): the start,
''' the section choice, the inputs, the check into the result labels, the calculation view, the
''' data file, help, About and exit.
''' Longitudinal bending f1 = M / Zxx against Pbc (lateral torsional buckling, BS 449 Appendix B
''' with Le = kl x span); transverse flange bending under a wheel f2 = k W / T^2, with the
''' coefficients for parallel flanges (mu = 2n / (B - t), n = wheel set-in from the flange tip)
''' for a wheel remote from the end (k1) and a wheel at an unstiffened beam end (k2), against F2;
''' average web shear against the allowable; the combined ratio f1/Pbc + f2/F2 as a guide for
''' simply supported beams.
''' </summary>
Partial Public Class frmRunwayBeam_1

    ''' <summary>The section chosen through frmUserSection comes back here.</summary>
    Public WriteOnly Property SectionObject As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
            lblsection.Text = mS.UserDescription
            Recalculate()
        End Set
    End Property
    Public WriteOnly Property UserSectionCancelled As Boolean
        Set(ByVal value As Boolean)
            mUserSectionCancelled = value
        End Set
    End Property

    Private Sub frmRunwayBeam_1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim bErr As Boolean

        mAppName = "Runway beam - BS 2853"
        mTitle = "Monorail runway beam - BS 2853"
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        mAppVersionDate = My.Application.Info.Description
        mAppAboutMessage = ""
        mAppHelpFile = My.Application.Info.DirectoryPath & "\runway.chm"
        mRegisteredUser = My.Forms.frmOmniMain.RegisteredUser
        Me.Text = mTitle

        RecordUse("RunwayBS2853", mRegisteredUser)

        m_MruList = New cMruList("Toolkit_MRU", "frmRunwayBeam", mnuFileM, 5)

        'steel grade to BS 4360
        List1.Items.Add("43")
        List1.Items.Add("50")
        'position of the trolley wheels on the flange, set in from the flange tip
        list2.Items.Add("B/10")
        list2.Items.Add("B/8")
        list2.Items.Add("B/6")
        list2.Items.Add("B/4")

        Combo_sect.Items.Add("British")
        Combo_sect.Items.Add("European")
        Combo_sect.Items.Add("American")
        Combo_sect.Items.Add("Australian")
        Combo_sect.Items.Add("Japanese")

        ChDir(My.Application.Info.DirectoryPath)
        Read_Input_File("Sect_UK.dat", dlgOpen, bErr)
        If Not bErr Then LoadSectionsListbox(lstSections)

        simple = True : cantilever = False
        electric = True : manual = False
        DAF = 1.25
        kl = 1
        optSpan_0.Checked = True
        optHoist_0.Checked = True
        txt_kl.Text = "1"
        List1.SelectedIndex = 0
        list2.SelectedIndex = 1
        lbl_backspan.Visible = False
        txt_backspan.Visible = False
    End Sub

    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim bErr As Boolean
        Read_Input_File(SectionsListBoxSelected(Combo_sect.Text, dlgOpen), dlgOpen, bErr)
        If bErr Then Exit Sub
        LoadSectionsListbox(lstSections)
    End Sub

    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged
        If IsInitializing Or lstSections.SelectedIndex < 0 Then Exit Sub
        mS = New cSectionProperties
        CalculateSectionProps(mS, lstSections.SelectedIndex, "")
        lblsection.Text = mS.UserDescription
        Recalculate()
    End Sub

    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click
        With frmUserSection
            .CallingObject = Me
            .CodeCheckUnits = "mm"
            .Show()
        End With
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        grade = CShort(Val(List1.Text))
        Recalculate()
    End Sub
    Private Sub list2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles list2.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        set_in = list2.Text
        Recalculate()
    End Sub
    Private Sub chkEndStop_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEndStop.CheckStateChanged
        If IsInitializing Then Exit Sub
        end_stop = chkEndStop.Checked
        Recalculate()
    End Sub
    Private Sub optHoist_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optHoist_0.CheckedChanged
        If IsInitializing Or Not optHoist_0.Checked Then Exit Sub
        electric = True : manual = False : DAF = 1.25
        Recalculate()
    End Sub
    Private Sub optHoist_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optHoist_1.CheckedChanged
        If IsInitializing Or Not optHoist_1.Checked Then Exit Sub
        electric = False : manual = True : DAF = 1.1
        Recalculate()
    End Sub
    Private Sub optSpan_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSpan_0.CheckedChanged
        If IsInitializing Or Not optSpan_0.Checked Then Exit Sub
        simple = True : cantilever = False
        lbl_backspan.Visible = False : txt_backspan.Visible = False
        Recalculate()
    End Sub
    Private Sub optSpan_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSpan_1.CheckedChanged
        If IsInitializing Or Not optSpan_1.Checked Then Exit Sub
        simple = False : cantilever = True
        lbl_backspan.Visible = True : txt_backspan.Visible = True
        Recalculate()
    End Sub

#Region "Input boxes"
    Private Sub txt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SWL.Enter, txt_trolley.Enter, txt_centres.Enter, txt_span.Enter, txt_backspan.Enter, txt_kl.Enter
        Got_focus_txt(CType(sender, TextBox))
    End Sub
    Private Sub txt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SWL.Leave, txt_trolley.Leave, txt_centres.Leave, txt_span.Leave, txt_backspan.Leave, txt_kl.Leave
        Lost_focus_txt(CType(sender, TextBox))
    End Sub
    Private Sub txt_SWL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SWL.TextChanged
        If IsInitializing Then Exit Sub
        SWL = Val(txt_SWL.Text)
        Recalculate()
    End Sub
    Private Sub txt_trolley_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_trolley.TextChanged
        If IsInitializing Then Exit Sub
        trolley = Val(txt_trolley.Text)
        Recalculate()
    End Sub
    Private Sub txt_centres_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_centres.TextChanged
        If IsInitializing Then Exit Sub
        centres = Val(txt_centres.Text)
        Recalculate()
    End Sub
    Private Sub txt_span_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_span.TextChanged
        If IsInitializing Then Exit Sub
        span = Val(txt_span.Text)
        Recalculate()
    End Sub
    Private Sub txt_backspan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_backspan.TextChanged
        If IsInitializing Then Exit Sub
        backspan = Val(txt_backspan.Text)
        Recalculate()
    End Sub
    Private Sub txt_kl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_kl.TextChanged
        If IsInitializing Then Exit Sub
        kl = Val(txt_kl.Text)
        Recalculate()
    End Sub
#End Region

    ''' <summary>
    ''' Allowable compressive bending stress (BS 449 Appendix B): critical stress
    ''' Cs = 26.5e5 / lambda^2 * sqrt(1 + (lambda / (D/T))^2 / 20), Perry-Robertson with
    ''' eta = 0.3 (lambda/100)^2, factor 1.5, and not above 0.66 Ys.
    ''' </summary>
    Private Function AllowablePbc(ByVal lam As Double, ByVal DoverT As Double, ByVal Ys As Double) As Double
        Dim Cs, eta, s, p As Double
        If lam <= 0 Then Return 0.66 * Ys
        Cs = 2650000.0 / lam ^ 2 * Sqrt(1 + (lam / DoverT) ^ 2 / 20)
        eta = 0.3 * (lam / 100) ^ 2
        s = (Ys + (eta + 1) * Cs) / 2
        p = (s - Sqrt(s ^ 2 - Ys * Cs)) / 1.5
        Return Min(p, 0.66 * Ys)
    End Function

    Private Sub ClearResults()
        For Each lbl As Label In New Label() {lbl_delta, lbl_l_span, lbl_R1, lbl_R2, lbl_f1, lbl_f2_rem, lbl_f2_close, lbl_fvy, lbl_Pbc, lbl_f2_allow, lbl_shear_allow,
                                               lbl_Pass_fail_0, lbl_Pass_fail_1, lbl_Pass_fail_2, lbl_Pass_fail_3, lbl_ir_2, lbl_fig_5_6, lbl_fig_5_6_pass, lblBeamWeight}
            lbl.Text = ""
        Next
        cmdViewCalcs.Visible = False
    End Sub

    Private Sub ShowPassFail(ByVal lbl As Label, ByVal stress As Double, ByVal allowable As Double)
        If stress <= allowable Then
            lbl.Text = "PASS"
            lbl.ForeColor = Color.Green
        Else
            lbl.Text = "FAIL"
            lbl.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Works the check from the current inputs into the result labels. Loads in kN, lengths in
    ''' mm, stresses in N/mm2.
    ''' </summary>
    Private Sub Recalculate()
        Dim Ys As Double
        Dim P, Pstatic, Wwheel, w, M, V, L, a, x As Double
        Dim Ixx, Zxx, B, T, tw, D As Double
        Dim n, mu, IR As Double
        Dim nAxles As Integer

        If IsInitializing Then Exit Sub
        ClearResults()
        lbl_warning.Text = ""
        If mS Is Nothing Then Exit Sub
        If span <= 0 Or SWL <= 0 Then Exit Sub
        If cantilever And backspan <= 0 Then
            lbl_warning.Text = "Enter the back span"
            Exit Sub
        End If

        D = mS.Depth : B = mS.Bflange : T = mS.Tflange : tw = mS.tweb
        Ixx = mS.Ixx : Zxx = mS.Ixx / (0.5 * D)
        If Ixx <= 0 Or T <= 0 Or tw <= 0 Or B <= tw Then
            lbl_warning.Text = "Section data incomplete"
            Exit Sub
        End If
        L = span : a = centres
        If grade = 50 Then
            Ys = 350 : Fv_allow = 140
        Else
            Ys = 250 : Fv_allow = 100
        End If
        f2_allow = 0.66 * Ys

        'loads: SWL with the dynamic factor plus the trolley; one or two axles of two wheels
        P = (SWL * DAF + trolley) * 1000
        Pstatic = (SWL + trolley) * 1000
        nAxles = IIf(a > 0, 2, 1)
        Wwheel = P / (2 * nAxles)
        w = mS.Area * 0.00000785 * 9.81 'N/mm self weight
        mBeamWeightkg = mS.Area * 0.00000785 * (L + IIf(cantilever, backspan, 0))

        If simple Then
            If a > 0 And a < 0.586 * L Then
                M = P / (4 * L) * (L - a / 2) ^ 2
            Else
                M = (P / nAxles) * L / 4
            End If
            M = M + w * L ^ 2 / 8
            r1 = P / nAxles + IIf(nAxles = 2, (P / 2) * Max(L - a, 0) / L, 0) + w * L / 2
            r2 = r1
            V = r1
            x = Max(L - a, 0) / 2
            delta = (Pstatic / 2) * x * (3 * L ^ 2 - 4 * x ^ 2) / (24 * E * Ixx)
        Else
            M = P * (L - IIf(nAxles = 2, a / 2, 0)) + w * L ^ 2 / 2
            r1 = (P * (L - IIf(nAxles = 2, a / 2, 0) + backspan) + w * (L + backspan) ^ 2 / 2) / backspan
            r2 = r1 - P - w * (L + backspan)
            V = Max(P + w * L, Abs(r2))
            delta = Pstatic * L ^ 2 * (L + backspan) / (3 * E * Ixx)
        End If
        sheary = V

        'longitudinal bending and lateral torsional buckling
        fbx = M / Zxx
        F1 = fbx
        Le = kl * L
        lambda = Le / mS.ryy
        L_ry_error = (lambda > 300)
        If L_ry_error Then lbl_warning.Text = "Le / ry > 300"
        Pbc = AllowablePbc(lambda, D / T, Ys)

        'transverse flange bending under a wheel
        Select Case set_in
            Case "B/10" : n = B / 10
            Case "B/6" : n = B / 6
            Case "B/4" : n = B / 4
            Case Else : n = B / 8
        End Select
        mu = 2 * n / (B - tw)
        c_constant = mu
        k1_con = Max(Abs(-2.11 + 1.977 * mu + 0.0076 * Exp(6.53 * mu)), Abs(10.108 - 7.408 * mu - 10.108 * Exp(-1.364 * mu)))
        k2_con = 5.6 - 3.225 * mu - 2.8 * mu ^ 3
        f2_rem = k1_con * Wwheel / T ^ 2
        f2_close = k2_con * Wwheel / T ^ 2

        'web shear
        fvy = V / (D * tw)

        'results
        lblBeamWeight.Text = Format(mBeamWeightkg, "0")
        lbl_delta.Text = Format(delta, "0.0") & " mm"
        lbl_l_span.Text = "span / " & Format(L / delta, "0")
        lbl_R1.Text = Format(r1 / 1000, "0.0")
        lbl_R2.Text = Format(r2 / 1000, "0.0")
        lbl_f1.Text = Format(F1, "0.0")
        lbl_f2_rem.Text = Format(f2_rem, "0.0")
        lbl_fvy.Text = Format(fvy, "0.0")
        lbl_Pbc.Text = Format(Pbc, "0.0")
        lbl_f2_allow.Text = Format(f2_allow, "0.0")
        lbl_shear_allow.Text = Format(Fv_allow, "0.0")
        ShowPassFail(lbl_Pass_fail_0, F1, Pbc)
        ShowPassFail(lbl_Pass_fail_1, f2_rem, f2_allow)
        If end_stop Then
            'end stops keep the wheels more than B from the end: no end case
            lbl_f2_close.Text = "n/a"
            lbl_Pass_fail_2.Text = ""
        Else
            lbl_f2_close.Text = Format(f2_close, "0.0")
            ShowPassFail(lbl_Pass_fail_2, f2_close, f2_allow)
        End If
        ShowPassFail(lbl_Pass_fail_3, fvy, Fv_allow)

        If simple Then
            IR = F1 / Pbc + f2_rem / f2_allow
            comb_pass = (IR <= 1)
            lbl_ir_2.Text = "= " & Format(IR, "0.00")
            lbl_fig_5_6.Text = "IR = " & Format(IR, "0.00")
            ShowPassFail(lbl_fig_5_6_pass, IR, 1)
        Else
            lbl_fig_5_6.Text = "n/a"
        End If

        'calculation details
        mCalcData = mTitle & vbCrLf & vbCrLf
        mCalcData &= "Section " & mS.UserDescription & "   D = " & D & "  B = " & B & "  T = " & T & "  t = " & tw & vbCrLf
        mCalcData &= "Ixx = " & Format(Ixx, "0") & " mm4   Zxx = " & Format(Zxx, "0") & " mm3   ry = " & Format(mS.ryy, "0.0") & " mm" & vbCrLf
        mCalcData &= "Steel grade " & IIf(grade = 50, 50, 43) & "   Ys = " & Ys & " N/mm2" & vbCrLf
        mCalcData &= "SWL = " & SWL & " kN   trolley = " & trolley & " kN   DAF = " & DAF & "   wheel centres = " & a & " mm" & vbCrLf
        mCalcData &= IIf(simple, "Simply supported span = " & L & " mm", "Cantilever = " & L & " mm   back span = " & backspan & " mm") & vbCrLf
        mCalcData &= "Design load P = " & Format(P / 1000, "0.00") & " kN   wheel load W = " & Format(Wwheel / 1000, "0.00") & " kN" & vbCrLf
        mCalcData &= "Self weight = " & Format(w, "0.0000") & " N/mm" & vbCrLf
        mCalcData &= "M = " & Format(M / 1000000.0, "0.00") & " kNm   f1 = M/Zxx = " & Format(F1, "0.0") & " N/mm2" & vbCrLf
        mCalcData &= "Le = " & Format(Le, "0") & " mm   Le/ry = " & Format(lambda, "0.0") & "   D/T = " & Format(D / T, "0.0") & "   Pbc = " & Format(Pbc, "0.0") & " N/mm2" & vbCrLf
        mCalcData &= "Wheel set in n = " & Format(n, "0.0") & " mm   mu = 2n/(B - t) = " & Format(mu, "0.000") & vbCrLf
        mCalcData &= "k1 = " & Format(k1_con, "0.000") & "   f2 (remote) = k1.W/T^2 = " & Format(f2_rem, "0.0") & " N/mm2" & vbCrLf
        mCalcData &= "k2 = " & Format(k2_con, "0.000") & "   f2 (beam end) = k2.W/T^2 = " & Format(f2_close, "0.0") & " N/mm2" & vbCrLf
        mCalcData &= "F2 = " & Format(f2_allow, "0.0") & " N/mm2" & vbCrLf
        mCalcData &= "V = " & Format(V / 1000, "0.0") & " kN   fv = V/(D.t) = " & Format(fvy, "0.0") & " N/mm2   allowable = " & Fv_allow & vbCrLf
        mCalcData &= "R1 = " & Format(r1 / 1000, "0.0") & " kN   R2 = " & Format(r2 / 1000, "0.0") & " kN" & vbCrLf
        mCalcData &= "Static deflection = " & Format(delta, "0.0") & " mm" & vbCrLf
        If simple Then mCalcData &= "IR = f1/Pbc + f2/F2 = " & Format(IR, "0.00") & vbCrLf
        txtData.Text = mCalcData
        cmdViewCalcs.Visible = True
    End Sub

    Private Sub cmdViewCalcs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdViewCalcs.Click
        Dim f As New frmViewResults_rchtxt
        f.txtResults.Text = mCalcData
        f.Show()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim s As String
        s = "Definitions" & vbCrLf & vbCrLf
        s &= "B = flange breadth, T = flange thickness, t = web thickness, D = depth." & vbCrLf
        s &= "n = set in of the trolley wheel from the flange tip." & vbCrLf
        s &= "Wheel centres = distance between the trolley axles along the beam (zero for two wheels)." & vbCrLf
        s &= "Span = beam span, or the cantilever length; back span = span behind the cantilever support." & vbCrLf
        s &= "R1 = reaction at the support nearest the load (cantilever: at the cantilever root), R2 = other reaction." & vbCrLf
        s &= "f2 is the transverse bending stress in the bottom flange under a wheel."
        MsgBox(s, MsgBoxStyle.Information, "Runway beam definitions")
    End Sub

    Private Sub lbl_comb_title_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_comb_title.Click
        MsgBox("Interaction ratio IR = f1 / Pbc + f2 / F2." & vbCrLf & lbl_comb_txt.Text, MsgBoxStyle.Information, "Combined f1 and f2")
    End Sub

    Private Sub SaveData(ByVal fname As String)
        Dim nFile As Short
        nFile = FreeFile()
        FileOpen(nFile, fname, OpenMode.Output)
        PrintLine(nFile, "RunwayBS2853")
        With mS
            PrintLine(nFile, .UserDescription)
            PrintLine(nFile, .Shape)
            PrintLine(nFile, .Depth)
            PrintLine(nFile, .Bflange)
            PrintLine(nFile, .Tflange)
            PrintLine(nFile, .tweb)
            PrintLine(nFile, .Area)
            PrintLine(nFile, .Ixx)
            PrintLine(nFile, .Iyy)
            PrintLine(nFile, .ryy)
        End With
        PrintLine(nFile, List1.SelectedIndex)
        PrintLine(nFile, list2.SelectedIndex)
        PrintLine(nFile, txt_SWL.Text)
        PrintLine(nFile, txt_trolley.Text)
        PrintLine(nFile, txt_centres.Text)
        PrintLine(nFile, txt_span.Text)
        PrintLine(nFile, txt_backspan.Text)
        PrintLine(nFile, txt_kl.Text)
        PrintLine(nFile, simple)
        PrintLine(nFile, electric)
        PrintLine(nFile, end_stop)
        FileClose(nFile)
        Me.Text = mTitle & "   File: " & IO.Path.GetFileName(fname)
    End Sub

    Private Sub RestoreData(ByVal fname As String)
        Dim nFile As Short
        Dim s As New cSectionProperties

        nFile = FreeFile()
        FileOpen(nFile, fname, OpenMode.Input)
        If LineInput(nFile) <> "RunwayBS2853" Then
            FileClose(nFile)
            MsgBox("Not a runway beam data file", MsgBoxStyle.Exclamation, "File error")
            Exit Sub
        End If
        IsInitializing = True
        s.UserDescription = LineInput(nFile)
        s.Shape = LineInput(nFile)
        Dim dD As Double = Val(LineInput(nFile))
        Dim dB As Double = Val(LineInput(nFile))
        Dim dT As Double = Val(LineInput(nFile))
        Dim dTw As Double = Val(LineInput(nFile))
        s.SetDimensionsByShape(s.Shape, dD, dB, dT, dB, dT, dTw)
        s.Area = Val(LineInput(nFile))
        s.Ixx = Val(LineInput(nFile))
        s.Iyy = Val(LineInput(nFile))
        s.ryy = Val(LineInput(nFile))
        List1.SelectedIndex = CInt(LineInput(nFile))
        list2.SelectedIndex = CInt(LineInput(nFile))
        txt_SWL.Text = LineInput(nFile)
        txt_trolley.Text = LineInput(nFile)
        txt_centres.Text = LineInput(nFile)
        txt_span.Text = LineInput(nFile)
        txt_backspan.Text = LineInput(nFile)
        txt_kl.Text = LineInput(nFile)
        simple = CBool(LineInput(nFile))
        electric = CBool(LineInput(nFile))
        end_stop = CBool(LineInput(nFile))
        FileClose(nFile)

        grade = CShort(Val(List1.Text)) : set_in = list2.Text
        SWL = Val(txt_SWL.Text) : trolley = Val(txt_trolley.Text) : centres = Val(txt_centres.Text)
        span = Val(txt_span.Text) : backspan = Val(txt_backspan.Text) : kl = Val(txt_kl.Text)
        cantilever = Not simple : manual = Not electric : DAF = IIf(electric, 1.25, 1.1)
        optSpan_0.Checked = simple : optSpan_1.Checked = cantilever
        optHoist_0.Checked = electric : optHoist_1.Checked = manual
        chkEndStop.Checked = end_stop
        lbl_backspan.Visible = cantilever : txt_backspan.Visible = cantilever
        IsInitializing = False

        mS = s
        lblsection.Text = mS.UserDescription
        Me.Text = mTitle & "   File: " & IO.Path.GetFileName(fname)
        Recalculate()
    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        RestoreData(file_name)
        m_MruList.Add(file_name)
    End Sub

    Private Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click
        With dlgOpen
            .Title = "Open runway beam data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                RestoreData(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub
    Private Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        If mS Is Nothing Then
            MsgBox("Select a section first", MsgBoxStyle.Exclamation, "Save")
            Exit Sub
        End If
        With dlgSave
            .Title = "Save runway beam data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                SaveData(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub

    Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
        ShowHelpFile(Me, mAppHelpFile)
    End Sub
    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub
    Private Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

End Class
