' Holds the shared state of a ring-stiffener calculation: section dimensions set through
' write-only properties, the current ring gcRing, a history of sections, a load table and result
' maxima. SetTheRingObject checks the dimensions for the chosen section shape, builds and
' evaluates a new ring, shows its properties on a form and records it in the history and combo
' box. calc_case_12 and calc_case_18 read gcRing and add axial force, moment, shear and, for case
' 18, torsion at each of no_points stations into running total arrays, so a ring must exist before
' they run. BuildCombArrayFromCollection flattens load objects into comb_.
Partial Module ROARK1

    Public gNumbReleases As Short
    Public gRS_supp_node() As Short
    Public gRS_supp_cond() As Short
    Public g2Dreactions(,) As Double

    Public flag_plots As Boolean
    Public flag_txt_box As Boolean
    Public A_2D As Boolean
    Public gSectionShape As String
    Public max_moment_kNm As Double
    ' Maximum values - should be defined even if not used for calcs
    Public max_axial, max_moment, max_torsion As Double, max_shear As Object, max_comb, max_fa, max_fb, max_fv As Double
    ''' <summary>
    ''' Filled by BuildCombArrayFromCollection: the row index is the load number, and columns 1 to 6
    ''' hold number, case, value, Theta, Phi and phase; column 0 is never written.
    ''' </summary>
    Public comb_(,) As Double
    Public array_count As Short
    Public max_delta As Double

    ' Material properties
    Public Const E_Young As Integer = 205000    'N/sq.mm
    Private mPi As Double = 3.141592653589793

    Private mYorg_Load, mXorg_Load As Double     ' Reference point for load origin - usually the center of the sphere
    Private mRadiusLoad As Double                ' Radius of the load location - usually the centerline of the ring stiffener
    Public gcRingStiffeners As Collection

    Public Const SW_SHOW As Short = 5
    Private mobjDoc As Object
    Private mCalcDetails As String
    Private mIsStartingUp As Boolean
    Public mAppHomeDirectory As String
    Private mRegisteredUser As String
    Private mDaysRemaining As Integer
    Private mAppLegalDisclaimer As String
    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Public Const LB_SETTABSTOPS As Integer = &H192

    Public Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
    End Function

    Public ReadOnly Property LegalDisclaimer() As String
        Get
            Return mAppLegalDisclaimer
        End Get
    End Property

    Public ReadOnly Property AppName() As String
        Get
            Return mAppName
        End Get
    End Property

    Public ReadOnly Property AppVersion() As String
        Get
            Return mAppVersion
        End Get
    End Property

    Public ReadOnly Property AppVersionDate() As String
        Get
            Return mAppVersionDate
        End Get
    End Property

    Public ReadOnly Property AppAboutMessage() As String
        Get
            Return mAppAboutMessage
        End Get
    End Property

    Public ReadOnly Property AppHelpFileName() As String
        Get
            Return mAppHelpFileName
        End Get
    End Property

    Public ReadOnly Property DaysRemaining() As Integer
        Get
            Return mDaysRemaining
        End Get
    End Property

    Public ReadOnly Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
    End Property

    Public ReadOnly Property IsStartingUp() As Boolean
        Get
            Return mIsStartingUp
        End Get
    End Property

    ''' <summary>
    ''' These setters only store dimensions; nothing is recalculated until SetTheRingObject reads
    ''' them to build a new ring.
    ''' </summary>
    Public WriteOnly Property OuterRadius() As Double
        Set(ByVal value As Double)
            mRing_OR = value
        End Set
    End Property

    Public WriteOnly Property OuterFlangeWidth() As Double
        Set(ByVal value As Double)
            mW_out = value
        End Set
    End Property

    Public WriteOnly Property OuterFlangeThickness() As Double
        Set(ByVal value As Double)
            mT_out = value
        End Set
    End Property

    Public WriteOnly Property WebHeight() As Double
        Set(ByVal value As Double)
            mH_web = value
        End Set
    End Property

    Public WriteOnly Property WebThickness() As Double
        Set(ByVal value As Double)
            mT_web = value
        End Set
    End Property

    Public WriteOnly Property InnerFlangeWidth() As Double
        Set(ByVal value As Double)
            mW_in = value
        End Set
    End Property

    Public WriteOnly Property InnerFlangeThickness() As Double
        Set(ByVal value As Double)
            mT_in = value
        End Set
    End Property

    Public Function ShowAboutForm() As Boolean
        General1.DisplayAboutForm(My.Forms.frm_Main, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Function

    Public ReadOnly Property MaxMoment2D() As Double
        Get
            Return max_moment
        End Get
    End Property

    Public ReadOnly Property MaxMomentkNm() As Double
        Get
            Return max_moment_kNm
        End Get
    End Property

    ''' <summary>
    ''' max_shear is an Object, so this getter converts it to Double at run time; an unassigned
    ''' value (Nothing) converts to 0.
    ''' </summary>
    Public ReadOnly Property MaxShear() As Double
        Get
            Return max_shear
        End Get
    End Property

    Public ReadOnly Property MaxAxial() As Double
        Get
            Return max_axial
        End Get
    End Property

    ''' <summary>
    ''' Each load's LoadNumber is used directly as the row index, so numbers must lie between 0 and
    ''' col.Count or the store throws IndexOutOfRangeException, and two loads with the same number
    ''' leave only the later one. Example: loads numbered 1, 2, 3 give comb_(3, 6) with row 0
    ''' unused.
    ''' </summary>
    Public Sub BuildCombArrayFromCollection(ByRef col As Collection)

        Dim load As New cRoarkLoad

        ' ReDim without Preserve discards the previous table, so each call rebuilds comb_ from the
        ' collection alone.
        ReDim comb_(col.Count, 6)
        array_count = col.Count
        For Each load In col
            comb_(load.LoadNumber, 1) = load.LoadNumber
            comb_(load.LoadNumber, 2) = load.LoadCase
            comb_(load.LoadNumber, 3) = load.LoadValue
            comb_(load.LoadNumber, 4) = load.Theta
            comb_(load.LoadNumber, 5) = load.Phi
            comb_(load.LoadNumber, 6) = load.Phase
        Next
    End Sub

    ''' <summary>
    ''' frm is untyped and used late-bound, so it must expose lbl_Warning, the section-property
    ''' labels and cboprevioussections at run time. Every failure path turns the warning red and
    ''' sets warn_calc_beam_factor to True; only the reset at the top sets it back to False.
    ''' </summary>
    Public Sub SetTheRingObject(ByVal frm)

        frm.lbl_Warning.BackColor = System.Drawing.SystemColors.Control
        frm.lbl_Warning.Text = ""
        warn_calc_beam_factor = False
        If mH_web <= 0 Or mT_web <= 0 Or mRing_OR <= 0 Then
            With frm
                .lbl_Warning.BackColor = System.Drawing.Color.Red
                .lbl_Warning.Text = "Insufficient data "
                warn_calc_beam_factor = True
            End With
        Else
            ' Shape "13a" needs an inner flange, "13b" an outer flange and "15" both; any other
            ' shape string skips both flange checks.
            If gSectionShape = "13a" Or gSectionShape = "15" Then
                If mW_in <= 0 Or mT_in <= 0 Then
                    With frm
                        .lbl_Warning.BackColor = System.Drawing.Color.Red
                        .lbl_Warning.Text = "Insufficient data  "
                        warn_calc_beam_factor = True
                    End With
                    ' Leaving here does not touch gcRing, so later load calculations keep using
                    ' the ring built on the last successful call.
                    Exit Sub
                End If
            End If
            If gSectionShape = "13b" Or gSectionShape = "15" Then
                If mW_out <= 0 Or mT_out <= 0 Then
                    With frm
                        .lbl_Warning.BackColor = System.Drawing.Color.Red
                        .lbl_Warning.Text = "Insufficient data  "
                        warn_calc_beam_factor = True
                    End With
                    Exit Sub
                End If
            End If
            ' Let's start a new ring object
            gcRing = New cRingStiffener
            ' All seven dimensions are copied even when the shape does not use a flange, and
            ' CalculateRingProperties runs after them so the check and labels below read results
            ' for this set.
            With gcRing
                .StiffenerShape = gSectionShape
                .OuterFlangeWidth = mW_out
                .OuterFlangeThickness = mT_out
                .WebHeight = mH_web
                .WebThickness = mT_web
                .InnerFlangeWidth = mW_in
                .InnerFlangeThickness = mT_in
                .OuterRadius = mRing_OR
                .CalculateRingProperties()
                ' A ring failing this check is already in gcRing but is neither shown nor added to
                ' the section history.
                If .CisGreaterThanR Then
                    With frm
                        .lbl_Warning.BackColor = System.Drawing.Color.Red
                        .lbl_Warning.Text = "R/c <= 1 "
                        warn_calc_beam_factor = True
                    End With
                Else
                    'Diplay the essentials on the form for ease of use:
                    frm.lbl_sect_area.Text = Format(.AreaXSA, "######")
                    frm.lbl_sect_I.Text = Format(.Icentroidal / 1000000, "#####0.0#")
                    frm.lbl_sect_z_out.Text = Format(.ElasticModZOuter / 1000, "####0.0#")
                    frm.lbl_sect_z_in.Text = Format(.ElasticModZInner / 1000, "####0.0#")
                    ' Shows the centroid radius over the inner fibre distance; for example 1000 /
                    ' 50 displays as 20.0.
                    frm.lbl_Rc.Text = Format(.RadiusToCentroid / .Cinner, "###0.0#")
                    frm.lbl_k_in.Text = Format(.CurvedBeamKinner, "0.000")
                    frm.lbl_k_out.Text = Format(.CurvedBeamKouter, "0.000")
                    frm.lbl_ring_rad.Text = Format(.RadiusToCentroid, "####0.0")
                    ' Save the ring settings
                    AddSectionToCollection()
                    LoadPreviousSections(frm.cboprevioussections)
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Duplicates are judged by SectionID alone, so a ring whose ID is already stored is not added
    ''' again. The Debug.Print listing appears only in debug builds.
    ''' </summary>
    Private Sub AddSectionToCollection()
        Dim rs As New cRingStiffener
        Dim r As cRingStiffener
        rs = gcRing
        Dim sectid As String
        sectid = rs.SectionID
        Dim found As Boolean
        For Each r In gcRingStiffeners
            If r.SectionID = sectid Then found = True
        Next
        If Not found Then gcRingStiffeners.Add(rs)
        Debug.Print(" ")
        For Each r In gcRingStiffeners
            Debug.Print(r.SectionID)
        Next
    End Sub
    ''' <summary>
    ''' The combo is cleared first and gets one line per stored section in collection order, so
    ''' combo index i matches collection item i + 1. Any exception, including an unset collection,
    ''' ends the fill silently with the lines added so far.
    ''' </summary>
    Public Sub LoadPreviousSections(ByRef cboPreviousSections As ComboBox)
        Dim s As String
        Dim r As cRingStiffener

        cboPreviousSections.Items.Clear()
        Try

            For Each r In gcRingStiffeners
                s = "Wo=" & r.OuterFlangeWidth & _
                    "   To=" & r.OuterFlangeThickness & _
                    "   Hw=" & r.WebHeight & _
                    "   Tw=" & r.WebThickness & _
                    "   Wi=" & r.InnerFlangeWidth & _
                    "   Ti=" & r.InnerFlangeThickness
                cboPreviousSections.Items.Add(s)
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Two opposing radial loads w at angle Theta with opposing couples: base moment mo_y2 and base
    ''' force P2 are found once, then each station adds load terms beyond Theta. reaction stays 0,
    ''' so its terms drop out.
    ''' </summary>
    Private Sub calc_case_12(ByVal w As Double, _
                            ByVal Theta As Double, _
                            ByVal Phase As Double)
        Dim mo_a, cos_t, mo_y, mo_y2, sin_t, P2 As Double
        Dim p_a, p_y, p_y2 As Double
        Dim p_c, P As Double
        Dim alpha, kk As Double
        Dim R_comp As Double    'Component of R.
        'Normal compatibilities.
        'opposing radial loads
        'with moments applied in opposite sense.

        R_comp = gcRing.RadiusToCentroid
        sin_t = System.Math.Sin(Theta)
        cos_t = System.Math.Cos(Theta)
        kk = gcRing.FactorK2
        ' A Theta of 0 or pi makes sin(Theta) zero, so alpha and every result become infinite or
        ' NaN.
        alpha = w / (2 * R_comp * System.Math.Sin(Theta))
        'For positive Y and Z directions
        'For radial forces and couple (0.5*Fr.e) outwards

        mo_a = -(alpha * (R_comp ^ 2) / mPi)
        ' Max. B.M. at theta < phi<= (pi-theta)
        mo_y2 = mo_a * (sin_t + (mPi * cos_t) - (Theta * cos_t) - (kk * (mPi - Theta - (sin_t))))
        'Max. shear at base
        P2 = -alpha * R_comp / mPi * (sin_t + (mPi * cos_t) - (Theta * cos_t))

        Dim reaction As Double = 0.0

        ' Calculate results for phase angle along beam
        Dim local_X As Double
        Dim localX_Array(no_points - 1) As Double
        GetLocalX_Array(Phase, localX_Array)
        For i As Short = 0 To no_points - 1
            local_X = localX_Array(i)
            ' Exit Sub ends the whole routine at the first station past pi, so that station and
            ' every later index get no contribution from this load.
            If local_X > mPi Then
                Exit Sub
            End If
            cos_t = System.Math.Cos(local_X)
            sin_t = System.Math.Sin(local_X)
            ' Load terms only apply to stations past the load angle; at or before Theta only the
            ' base values act.
            If local_X > Theta Then
                'Bending moment, shear etc.
                p_a = -(alpha * (R_comp ^ 2)) * (1 - System.Math.Cos(local_X - Theta))
                p_y = -(alpha * R_comp) * (1 - System.Math.Cos(local_X - Theta))
                p_y2 = -(alpha * R_comp) * (System.Math.Sin(local_X - Theta))
            Else
                p_a = 0
                p_y = 0
                p_y2 = 0
            End If
            mo_y = mo_y2 - (P2 * R_comp * (1 - cos_t)) + (reaction * R_comp * sin_t) + p_a
            ' 3.17
            p_c = (P2 * cos_t) + (reaction * sin_t) + p_y
            'for y+ve shear in x+ve direction,zero+ve out of plane
            'For y+ve moment in x-ve z out of plane
            P = -(P2 * sin_t) + (reaction * cos_t) + p_y2
            ' Now determine axial stress
            If (Phase < mPi) Then
                ' Shear keeps its sign on the half-turn from Phase to Phase + pi (mod 2 pi) and is
                ' negated elsewhere. Example: Phase = pi/2 flips stations below pi/2 or above
                ' 3pi/2; Phase = 3pi/2 flips those between pi/2 and 3pi/2.
                If ((i * step_phase) > (mPi + Phase) Or ((i * step_phase) < Phase)) Then
                    P = -P
                End If
            Else
                If ((i * step_phase) > (Phase - mPi) And ((i * step_phase) < Phase)) Then
                    P = -P
                End If
            End If
            ' Results are added onto the existing totals, so the arrays hold the sum of all loads
            ' applied since they were last cleared.
            axial_tot(i) += p_c
            moment_tot(i) += mo_y
            ' 3.18
            shear_tot(i) += P
        Next
    End Sub

    ' Evaluates reactions, shear, bending moment and axial stress

    Private Sub calc_case_18(ByVal w As Double, ByVal Theta As Double, _
                            ByVal Phi As Double, ByVal Phase As Double)

        Dim R_comp As Double 'Component of R.
        Dim k_ As Double
        Dim sin_t, cos_t, sin_phi, cos_phi As Double
        Dim sin_k, cos_k As Double
        Dim P2, M2 As Double
        Dim p_c, P, M As Double
        Dim alpha, kk As Double
        Dim p_cphase, p_x, p_y As Double
        Dim f_x, f_y As Double
        Dim step_start As Double, step_end As Double
        Dim K_temp As Double
        Dim T As Double
        R_comp = gcRing.RadiusToCentroid
        sin_t = System.Math.Sin(Theta)
        cos_t = System.Math.Cos(Theta)
        sin_phi = System.Math.Sin(Phi)
        cos_phi = System.Math.Cos(Phi)
        kk = gcRing.FactorK2
        ' M2, P2 and alpha depend only on w, Theta and Phi, so they are computed once and carried
        ' to each station by cos_k and sin_k. When Theta equals Phi all three are zero, as is the
        ' torsion T.
        M2 = (w * R_comp / (2 * mPi)) * ((sin_phi ^ 2) - (sin_t ^ 2) - (sin_phi * (mPi - Phi)) + (sin_t * (mPi - Theta)) - (kk * (cos_t - cos_phi)))
        P2 = (w / (2 * mPi)) * ((sin_phi ^ 2) - (sin_t ^ 2))
        alpha = (w / (2 * mPi)) * (Theta - Phi + sin_t - sin_phi + (sin_t * cos_t) - (sin_phi * cos_phi))
        ' Calculate results for phase angle along beam
        Dim i As Short
        For i = 0 To no_points - 1
            step_start = i * step_phase
            step_end = (i + 1) * step_phase
            ' Finds the step containing Phase; f_x is the offset from that step's start. If Phase
            ' lies on a step boundary, or beyond the last step, f_x stays 0.
            If Phase >= step_start And Phase < step_end Then
                k_ = i 'step
                f_x = Phase - step_start
                f_y = step_end - Phase
                Exit For
            End If

        Next
        Dim phase_array(no_points - 1) As Double

        ' Convert the phase into the local rotation for each step
        ' localX = 0 at the loading direction
        ' localX is measured in the same direction as the radial angle (theta)

        If (Phase = 0.0 Or Phase = (2 * mPi)) Then
            'special case - looking at the top of the beam.
            For i = 0 To no_points - 1
                phase_array(i) = i * step_phase
            Next
        Else

            'special  case for point load
            For i = 0 To no_points - 1
                ' Converts each station to an angle measured from the load, wrapped to below 2 pi.
                ' Example: with 10 degree steps and Phase 25 degrees, f_x = 5; station 2 (20) maps
                ' to 355, station 3 (30) to 5 and station 0 to 335.
                If (((i * step_phase) + f_x) <= Phase) Then
                    'has past the point loads yet.
                    phase_array(i) = (2 * mPi) - (Phase - (i * step_phase))
                Else
                    phase_array(i) = (i * step_phase) - Phase
                End If
            Next
        End If

        For i = 0 To no_points - 1
            K_temp = phase_array(i)
            sin_k = System.Math.Sin(K_temp)
            cos_k = System.Math.Cos(K_temp)

            ' Angles are scaled by 1,000,000 and truncated before comparing, so differences below
            ' about one microradian count as equal and a station exactly at Theta or Phi falls in
            ' the not-past branch. Example: Theta 0.5 and K 0.5000004 both give 500000. The four
            ' branches cover past both angles, past Theta only, past Phi only, and neither.
            If Int(K_temp * 1000000) > Int(Theta * 1000000) And Int(K_temp * 1000000) > Int(Phi * 1000000) Then
                p_c = (-(((w * R_comp / (2 * mPi)) * (sin_phi - sin_t) * (K_temp - sin_k))) + (w * R_comp * (sin_k - sin_t)) - _
                        (w * R_comp * (sin_k - sin_phi)))
                ' Here the +w sin_k and -w sin_k terms, and likewise the cos_k terms below,
                ' cancel, so past both angles only the shared first term remains, plus w R (sin
                ' Phi - sin Theta) in p_c.
                p_cphase = (w / (2 * mPi) * (sin_phi - sin_t) * sin_k) + (w * sin_k) - (w * sin_k)
                p_x = (-(((w / (2 * mPi)) * (sin_phi - sin_t) * (1 - cos_k))) + (w * cos_k) - _
                        (w * cos_k))
            ElseIf Int(K_temp * 1000000) > Int(Theta * 1000000) Then
                p_c = (-(((w * R_comp / (2 * mPi)) * (sin_phi - sin_t) * (K_temp - sin_k))) + (w * R_comp * (sin_k - sin_t)))
                p_cphase = (w / (2 * mPi) * (sin_phi - sin_t) * sin_k) + (w * sin_k)
                p_x = (-(((w / (2 * mPi)) * (sin_phi - sin_t) * (1 - cos_k))) + (w * cos_k))
            ElseIf Int(K_temp * 1000000) > Int((Phi * 1000000)) Then
                p_c = (-(((w * R_comp / (2 * mPi)) * (sin_phi - sin_t) * (K_temp - sin_k))) - (w * R_comp * (sin_k - sin_phi)))
                p_cphase = (w / (2 * mPi) * (sin_phi - sin_t) * sin_k) - (w * sin_k)
                p_x = (-(((w / (2 * mPi)) * (sin_phi - sin_t) * (1 - cos_k))) - (w * cos_k))
            Else
                p_c = -(((w * R_comp / (2 * mPi)) * (sin_phi - sin_t) * (K_temp - sin_k)))
                p_cphase = (w / (2 * mPi) * (sin_phi - sin_t) * sin_k)
                p_x = (-(((w / (2 * mPi)) * (sin_phi - sin_t) * (1 - cos_k))))
            End If

            M = M2 - P2 * R_comp * (1 - cos_k) + alpha * R_comp * sin_k + p_c
            ' 3.17
            P = P2 * cos_k + alpha * sin_k + p_cphase
            p_y = -P2 * sin_k + alpha * cos_k + p_x
            ' T does not depend on the station, so every station receives the same torsion, which
            ' is zero when sin Phi equals sin Theta.
            T = (w / (2 * mPi * R_comp)) * (System.Math.Sin(Phi) - System.Math.Sin(Theta))
            ' As in calc_case_12, these add onto the running totals rather than replacing them.
            axial_tot(i) += P
            moment_tot(i) += M
            ' 3.18
            shear_tot(i) += p_y
            torsion_tot(i) += T
        Next

    End Sub



End Module
