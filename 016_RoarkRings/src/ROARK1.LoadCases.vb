Imports System.Math
Partial Module ROARK1
    ' and in the t-direction (i=2) along the RMA

    ''' <summary>
    ''' Adds the contribution of a load w placed at ring angle Phase into the totals. Q_local is
    ''' fixed at 0, so S = 0 and C = 1. That gives M1 = -w/2, V1 = 0 and Tau = -w/(2π R2) * (1 +
    ''' 2k/j). FactorK1 must be nonzero.
    ''' </summary>
    Private Sub calc_case_19(ByVal w As Double, ByVal Phase As Double)
        Dim q1 As Double, q2 As Double, i As Short
        Dim j As Double, k As Double, X As Double, Mo As Double
        Dim Mi As Double, Tau As Double, Omega As Double, Omega_torsion As Double
        Dim M1 As Double, V1 As Double, [To] As Double, n As Double
        Dim Theta As Double, S As Double, C As Double
        Dim defel As Double
        Dim defel_end As Double
        Dim Q_local As Double
        Dim R2 As Double
        Dim Moment As Double, Axial As Double, Shear As Double
        Q_local = 0
        R2 = gcRing.RadiusToCentroid
        S = Sin(Q_local)
        C = Cos(Q_local)
        j = gcRing.FactorK1
        k = gcRing.FactorK2
        M1 = -w / (2 * mPi) * (mPi - Q_local - 2 * k * S / j)
        V1 = w / (mPi * R2) * (k * S / j)
        Tau = -w / (2 * mPi * R2) * (1 + 2 * k * C / j)
        For i = 0 To no_points - 1
            ' The test is half-open, so a load exactly on node i falls in segment i with defel =
            ' 0. If Phase is not below no_points * step_phase, no segment matches and defel stays
            ' 0.
            If Phase >= i * step_phase And Phase < (i + 1) * step_phase Then
                n = i
                defel = Phase - i * step_phase
                defel_end = (i + 1) * step_phase - Phase
                Exit For
            End If
        Next
        Dim Q_(no_points - 1) As Double
        If Phase = 0 Or Phase = 2 * mPi Then
            For i = 0 To no_points - 1
                Q_(i) = i * step_phase
            Next
        Else
            For i = 0 To no_points - 1
                ' Nodes at or before the load are measured the other way round, as 2π minus their
                ' distance. With step π/4 and Phase π/2, node 0 gets 3π/2, node 1 gets 7π/4, node
                ' 2 (on the load) gets 2π, and node 3 gets π/4.
                If i * step_phase + defel <= Phase Then
                    Q_(i) = 2 * mPi - (Phase - i * step_phase)
                Else
                    'the deflection of the ring at the node considered is (row - beginning of arc)* step of the ring minus the position of the concentrated load
                    Q_(i) = (i * step_phase - Phase)
                End If
            Next
        End If
        For i = 0 To no_points - 1
            Theta = Q_(i)
            S = Sin(Theta)
            C = Cos(Theta)
            ' With Q_local = 0, every node except one at local angle 0 takes the "+ w" branch.
            If Math.Abs(Theta) > Math.Abs(Q_local) Then
                Mo = -w / (2 * mPi) * (Theta - S) + w
            Else
                Mo = -w / (2 * mPi) * (Theta - S)
            End If
            Mi = w * S / (2 * mPi * R2)
            X = -w / (2 * mPi * R2) * (1 - C)
            ' These results and the torsion are multiplied by 1000 before they are added to the
            ' shared totals.
            Moment = (M1 - V1 * R2 * (1 - C) + Tau * R2 * S + Mo) * 1000        'moment
            Axial = (V1 * C + Tau * S + Mi) * 1000  'axial
            Shear = (-V1 * S + Tau * C + X) * 1000  'shear
            ' The torsion here is the same at every node: w * 1000 / (2π R2²).
            [To] = w * 1000 / (2 * mPi * R2 ^ 2)
            axial_tot(i) = axial_tot(i) + Axial
            moment_tot(i) = moment_tot(i) + Moment
            shear_tot(i) = shear_tot(i) + Shear
            torsion_tot(i) = torsion_tot(i) + [To]
        Next

    End Sub

    ''' <summary>
    ''' Adds the contribution of load w at local angle Theta, located at ring angle Phase. Its [To]
    ''' goes into shear_tot, and torsion_tot is left unchanged.
    ''' </summary>
    Private Sub calc_case_2(ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        Dim q2 As Double, k2 As Double, t2 As Double, M1 As Double, V1 As Double, s2 As Double, c2 As Double
        Dim Mo As Double, Mi As Double, X As Double, [To] As Double
        Dim b2 As Double
        Dim T As Double
        Dim i As Short
        Dim Theta_i As Double
        Dim c_ As Double
        Dim s_ As Double
        Dim defel As Double
        Dim defel_end As Double
        Dim n As Double
        Dim R2 As Double
        Dim Moment As Double, Axial As Double
        R2 = gcRing.RadiusToCentroid
        s2 = Sin(Theta)
        c2 = Cos(Theta)
        k2 = gcRing.FactorK2
        ' M1 and V1 are the moment and axial force at local angle 0. With Mo = 0 and c_ = 1,
        ' Moment reduces to M1 and Axial to V1.
        M1 = -w * R2 / mPi * ((mPi - Theta) * (1 - c2) - s2 * (k2 - c2))
        V1 = (-w / mPi) * (mPi - Theta + s2 * c2)
        T = 0
        For i = 0 To no_points - 1
            If Phase >= i * step_phase And Phase < (i + 1) * step_phase Then
                n = i
                defel = Phase - i * step_phase
                defel_end = (i + 1) * step_phase - Phase
                Exit For
            End If
        Next
        'this bit of code defines the rotations of the line joined with the centre of the ring and of the node
        'on the sections of the ring.It has les node at PI  for case 4
        'see Report case 4 for comments
        Dim Q_(no_points - 1) As Double
        If Phase = 0 Or Phase = 2 * mPi Then
            For i = 0 To no_points - 1
                Q_(i) = i * step_phase
                If Q_(i) > mPi Then
                    Q_(i) = 2 * mPi - Q_(i)
                End If
            Next
        Else
            ' Local angles are measured from the load and folded into 0..mPi, so both sides of the
            ' load get the same angle. With step π/4 and Phase π/2, node 2 gets 0, nodes 1 and 3
            ' get π/4, node 6 gets π, and node 7 (5π/4) folds to 3π/4.
            For i = 0 To no_points - 1
                If i * step_phase + defel <= Phase Then
                    Q_(i) = Phase - i * step_phase
                    If Q_(i) > mPi Then
                        Q_(i) = 2 * mPi - Q_(i)
                    End If
                Else
                    'the deflection of the ring at the node considered is (row - beginning of arc)* step of the ring minus the position of the concentrated load
                    Q_(i) = (i * step_phase - Phase)
                    If Q_(i) > mPi Then
                        Q_(i) = 2 * mPi - Q_(i)
                    End If
                End If
            Next
        End If
        'end of code defining the rotations of the line joined with the centre of the ring and of the node
        For i = 0 To no_points - 1                          'this loop calculates the forces in the ring
            Theta_i = Q_(i)
            ' Leaving here stops the loop, so this case adds nothing to the remaining nodes. Their
            ' totals keep earlier contributions.
            If Theta_i > mPi Then
                Exit Sub
            End If
            s_ = Sin(Theta_i)
            c_ = Cos(Theta_i)

            ' Angles are scaled by 1e6 and truncated before comparing, so a node sitting on the
            ' load angle counts as not yet past it. For example, 0.78539810 and 0.78539816 both
            ' become 785398, so Mo, Mi and X stay zero there.
            If Int(Theta_i * 1000000.0R) > Int(Theta * 1000000.0R) Then
                Mo = -w * R2 * (c2 - c_)
                Mi = w * c_
                X = -w * s_
            Else
                Mo = 0
                Mi = 0
                X = 0
            End If
            Moment = M1 - V1 * R2 * (1 - c_) + T * R2 * s_ + Mo  'moment
            Axial = V1 * c_ + T * s_ + Mi  'axial
            [To] = -V1 * s_ + T * c_ + X
            If Phase <= mPi Then
                ' Folding loses which side of the load a node is on, so shear/torsion changes sign
                ' on one half. For Phase = π/2, nodes below π/2 or above 3π/2 are flipped. The
                ' node exactly at Phase is not flipped.
                If (i * step_phase > mPi + Phase) Or (i * step_phase < Phase) Then
                    'minus sign as torsion has been defined as positive when the line from the centre of the ring
                    'rotates downwards
                    [To] = -[To]
                End If
            Else
                ' Int on the negative value rounds down, so the bound is the whole degree at or
                ' above Phase - mPi. For example, 20.3° gives Int(-20.3) = -21, so only nodes
                ' beyond 21° and before Phase are flipped.
                If i * step_phase * 180 / mPi > Math.Abs(Int((-(Phase - mPi)) * 180 / mPi)) And i * step_phase < Phase Then
                    [To] = -[To]
                End If
            End If
            axial_tot(i) = axial_tot(i) + Axial
            moment_tot(i) = moment_tot(i) + Moment
            shear_tot(i) = shear_tot(i) + [To]
        Next
        Return
    End Sub

    Private Sub calc_case_20(ByVal w As Double, ByVal Phase As Double)
        Dim i As Short
        Dim M1 As Double, V1 As Double, X As Double, Mo As Double
        Dim Mi As Double, Tau As Double, Omega As Double, Omega_torsion As Double
        Dim [To] As Double, n As Double
        Dim Theta As Double, S As Double, C As Double
        Dim k2 As Double
        Dim defel As Short
        Dim T As Double
        Dim R2 As Double
        Dim Moment As Double, Axial As Double, Shear As Double
        '***************************************************************************************************
        ' Codes to output: Axial (kips), Moment (ft-kips) and Shear (kips)
        ' add forces to directions as follows: t-dir force (kips) is positive outward,
        ' r-dir (kips) is positive upward, To torsion is positive clockwise
        ' z-dir (kips) is positive out of page
        '***************************************************************************************************
        'assumes that bottom of ring has support for forces P2 and M2
        R2 = gcRing.RadiusToCentroid
        k2 = gcRing.FactorK2
        ' M1, V1 and T do not depend on the node, so they are computed once per call.
        M1 = w * R2 / (2 * mPi) * (k2 - 1 / 2)
        V1 = 3 / 4 * w / mPi
        T = 0
        Dim Q_(no_points - 1) As Double
        GetLocalX_Array(Phase, Q_)
        For i = 0 To no_points - 1
            Theta = Q_(i)
            ' Q_ comes from GetLocalX_Array. The first node whose local angle exceeds mPi ends
            ' this case, and later nodes get nothing from it.
            If Theta > mPi Then
                Exit Sub
            End If
            S = Sin(Theta)
            C = Cos(Theta)
            Mo = w * R2 / mPi * (1 - C - Theta * S / 2)
            Mi = -w / (2 * mPi) * Theta * S
            X = w / (2 * mPi) * (S - Theta * C)
            Moment = M1 - V1 * R2 * (1 - C) + T * R2 * S + Mo    'moment
            Axial = V1 * C + T * S + Mi 'axial
            Shear = -V1 * S + T * C + X    'shear
            ' The torsion sign depends on the node index, not on the angle. With no_points = 8,
            ' nodes 0 to 4 get the negative form and nodes 5 to 7 the positive one. With 9 nodes,
            ' Int(4.5) = 4 is the split.
            If i <= Int(no_points / 2) Then
                [To] = (-w / (mPi * R2) * Sin(Theta))
            Else
                [To] = (w / (mPi * R2) * Sin(Theta))
            End If
            'This part of the code is a shortcut to just subtract the force in the angle from the
            'moment that is calculated at the angle PI+ Q
            If Phase < mPi Then
                ' Same half-ring sign flip as in the other cases. For Phase ≥ mPi, only nodes
                ' strictly between Phase - mPi and Phase are flipped.
                If i * step_phase > mPi + Phase Or i * step_phase < Phase Then
                    'minus sign as torsion has been defined as positive when the line from the centre of the
                    ' ring rotates downwards
                    Shear = -Shear
                End If
            Else
                If i * step_phase > Phase - mPi And i * step_phase < Phase Then
                    Shear = -Shear
                End If
            End If
            'end of short cut
            axial_tot(i) = axial_tot(i) + Axial
            moment_tot(i) = moment_tot(i) + Moment
            shear_tot(i) = shear_tot(i) + Shear
            torsion_tot(i) = torsion_tot(i) + [To]
        Next

    End Sub

    Private Sub calc_case_4(ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        Dim i As Short
        Dim Theta_i As Double
        Dim Tvalue As Double
        Dim comb() As Double
        Dim T As Double
        Dim Vvalue As Double
        Dim M1 As Double, V1 As Double, X As Double, Mo As Double
        Dim Mi As Double, Tau As Double, Omega As Double, Omega_torsion As Double
        Dim [To] As Double, n As Double
        Dim Q2 As Double, C2 As Double, S2 As Double
        Dim S As Double, C As Double, K2 As Double
        Dim R2 As Double
        Dim Moment As Double, Axial As Double, Shear As Double
        R2 = gcRing.RadiusToCentroid
        '***************************************************************************************************
        ' Codes to output: Axial (kips), Moment (ft-kips) and Shear (kips)
        ' add forces to directions as follows: t-dir force (kips) is positive outward,
        ' r-dir (kips) is positive upward, To torsion is positive clockwise
        ' z-dir (kips) is positive out of page
        '***************************************************************************************************
        S2 = Sin(Theta)
        C2 = Cos(Theta)
        K2 = gcRing.FactorK2
        ' V1 depends only on Sin(Theta)², so Theta and π - Theta give the same V1.
        M1 = -w * R2 / mPi * (S2 * (S2 - mPi + Theta) + K2 * (1 + C2))
        V1 = (-w / mPi) * S2 ^ 2
        Tvalue = 0
        Dim Q_(no_points - 1) As Double
        GetLocalX_Array(Phase, Q_)
        For i = 0 To no_points - 1
            Theta_i = Q_(i)
            If Theta_i > mPi Then
                Exit Sub
            End If
            S = Sin(Theta_i)
            C = Cos(Theta_i)

            ' The load terms apply only to nodes whose local angle is beyond the load's local
            ' angle Theta.
            If Math.Abs(Theta_i) > Math.Abs(Theta) Then
                Mo = w * R2 * (S - S2)
            Else
                Mo = 0
            End If
            'this code is to define the moments at the angle PI+q after PI
            If Theta_i - Theta > 0 Then
                Mi = w * S
            Else
                Mi = 0
            End If
            'X is the shear coming from a concentrated load
            If Math.Abs(Theta_i) > Math.Abs(Theta) Then
                X = -w * C
            Else
                X = 0
            End If
            Moment = M1 - V1 * R2 * (1 - C) + Tvalue * R2 * S + Mo  'moment
            Axial = V1 * C + Tvalue * S + Mi  'axial
            ' The whole shear is negated before the half-ring flip below. The two sign changes
            ' combine.
            Shear = -1 * (-V1 * S + Tvalue * C + X)  'shear
            'this sign change is due to torsion being taken positive when the cross section
            'rotates in the opposite of clockwise direction
            If Phase < mPi Then
                If (i * step_phase > mPi + Phase) Or (i * step_phase < Phase) Then
                    'minus sign as torsion has been defined as positive when the line from the centre of the ring
                    'rotates downwards
                    Shear = -Shear
                End If
            Else
                If i * step_phase > Phase - mPi And i * step_phase < Phase Then
                    Shear = -Shear
                End If
            End If
            axial_tot(i) = axial_tot(i) + Axial
            moment_tot(i) = moment_tot(i) + Moment
            shear_tot(i) = shear_tot(i) + Shear

        Next

    End Sub

    Private Sub calc_case_5(ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        Dim q2 As Double, k2 As Double, t2 As Double, M1 As Double, V1 As Double, s2 As Double, c2 As Double
        Dim Mo As Double, Mi As Double, X As Double, [To] As Double
        Dim b2 As Double
        Dim T As Double
        Dim i As Short
        Dim Theta_i As Double
        Dim c_ As Double
        Dim s_ As Double
        Dim defel As Double
        Dim defel_end As Double
        Dim n As Double
        Dim R2 As Double
        Dim Moment As Double, Axial As Double
        R2 = gcRing.RadiusToCentroid
        s2 = Sin(Theta)
        c2 = Cos(Theta)
        k2 = gcRing.FactorK2
        M1 = -w * R2 / mPi * (s2 * (mPi - Theta) - k2 * (1 + c2))
        V1 = (-w / mPi) * s2 * (mPi - Theta)
        T = 0
        For i = 0 To no_points - 1
            If Phase >= i * step_phase And Phase < (i + 1) * step_phase Then
                n = i
                defel = Phase - i * step_phase
                defel_end = (i + 1) * step_phase - Phase
                Exit For
            End If
        Next
        'this bit of code defines the rotations of the line joined with the centre of the ring and of the node
        'on the sections of the ring.It has les node at PI  for case 4
        'see Report case 4 for comments
        Dim Q_(no_points - 1) As Double
        If Phase = 0 Or Phase = 2 * mPi Then
            For i = 0 To no_points - 1
                Q_(i) = i * step_phase
                If Q_(i) > mPi Then
                    Q_(i) = 2 * mPi - Q_(i)
                End If
            Next
        Else
            For i = 0 To no_points - 1
                If i * step_phase + defel <= Phase Then
                    Q_(i) = Phase - i * step_phase
                    If Q_(i) > mPi Then
                        Q_(i) = 2 * mPi - Q_(i)
                    End If
                Else
                    'the deflection of the ring at the node considered is (row - beginning of arc)* step of the ring minus the position of the concentrated load
                    Q_(i) = (i * step_phase - Phase)
                    If Q_(i) > mPi Then
                        Q_(i) = 2 * mPi - Q_(i)
                    End If
                End If
            Next
        End If
        'end of code defining the rotations of the line joined with the centre of the ring and of the node
        For i = 0 To no_points - 1                          'this loop calculates the forces in the ring
            Theta_i = Q_(i)
            If Theta_i > mPi Then
                Exit Sub
            End If
            s_ = Sin(Theta_i)
            c_ = Cos(Theta_i)

            If Int(Theta_i * 1000000.0R) > Int(Theta * 1000000.0R) Then
                Mo = -w * R2 * Sin(Theta_i - Theta)
                ' Past the load, each term uses the angle from the load, Theta_i - Theta, instead
                ' of the node's own angle.
                Mi = -w * Sin(Theta_i - Theta)
                X = -w * Cos(Theta_i - Theta)
            Else
                Mo = 0
                Mi = 0
                X = 0
            End If
            Moment = M1 - V1 * R2 * (1 - c_) + T * R2 * s_ + Mo  'moment
            Axial = V1 * c_ + T * s_ + Mi  'axial
            [To] = -V1 * s_ + T * c_ + X
            If Phase <= mPi Then
                If (i * step_phase > mPi + Phase) Or (i * step_phase < Phase) Then
                    'minus sign as torsion has been defined as positive when the line from the centre of the ring
                    'rotates downwards
                    [To] = -[To]
                End If
            Else
                ' This bound truncates at the milliradian, not at the whole degree as in cases 2,
                ' 8 and 9. A node within 0.001 rad above Phase - mPi is therefore not flipped.
                If Int(i * step_phase * 1000) > Int((Phase - mPi) * 1000) And i * step_phase < Phase Then
                    [To] = -[To]
                End If
            End If
            axial_tot(i) = axial_tot(i) + Axial
            moment_tot(i) = moment_tot(i) + Moment
            shear_tot(i) = shear_tot(i) + [To]
        Next
        Return
    End Sub

    Private Sub calc_case_8(ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        Dim q2 As Double, k2 As Double, t2 As Double, M1 As Double, V1 As Double, s2 As Double, c2 As Double
        Dim Mo As Double, Mi As Double, X As Double, [To] As Double
        Dim b2 As Double
        Dim T As Double
        Dim i As Short
        Dim Theta_i As Double
        Dim c_ As Double
        Dim s_ As Double
        Dim defel As Double
        Dim n As Short
        Dim G As Double     'defined G=dP/dtheta*R2/ (dP have to be already defined)
        Dim E5 As Double
        Dim E6 As Double
        Dim E7 As Double
        Dim E8 As Double
        Dim R2 As Double
        Dim Moment As Double, Axial As Double
        R2 = gcRing.RadiusToCentroid
        s2 = Sin(Theta)
        c2 = Cos(Theta)
        k2 = gcRing.FactorK2

        ' Theta must not be 0 or π. Sin(Theta) is zero or near zero there, so G becomes huge or
        ' infinite and every total becomes infinite or NaN.
        G = w / (2 * R2 * Math.Sin(Theta))
        E5 = G * R2 ^ 2 / (2 * mPi)                      ' must use values of w_1 for each Pi+Q
        E6 = mPi * (s2 ^ 2 - 1 / 2) - (s2 * c2 - Theta) / 2
        E7 = (s2 ^ 2) * (Theta + 2 * s2 / 3)
        E8 = k2 * (2 * s2 + s2 * c2 - mPi + Theta)
        M1 = E5 * (E6 - E7 - E8)
        V1 = -G * R2 * s2 ^ 3 / (3 * mPi)

        T = 0
        Dim Q_(no_points - 1) As Double
        GetLocalX_Array(Phase, Q_)
        For i = 0 To no_points - 1
            Theta_i = Q_(i)
            If Theta_i > mPi Then
                Exit Sub
            End If
            s_ = Sin(Theta_i)
            c_ = Cos(Theta_i)
            ' Same truncated comparison as in case 2: a node on the load angle gets no load terms.
            If Int(Theta_i * 1000000.0R) > Int(Theta * 1000000.0R) Then
                Mo = -G * R2 ^ 2 / 2 * (s_ - s2) ^ 2
                Mi = -G * R2 * s_ * (s_ - s2)
                X = -G * R2 * c_ * (s_ - s2)
            Else
                Mo = 0
                Mi = 0
                X = 0
            End If
            Moment = M1 - V1 * R2 * (1 - c_) + T * R2 * s_ + Mo  'moment
            Axial = V1 * c_ + T * s_ + Mi  'axial
            [To] = -V1 * s_ + T * c_ + X
            'This part of the code is a shortcut to just subtract the force in the angle from the
            'moment that is calculated at the angle PI+ Q
            If Phase < mPi Then
                If (i * step_phase > mPi + Phase) Or (i * step_phase < Phase) Then
                    'minus sign as torsion has been defined as positive when the line from the centre of the ring
                    'rotates downwards
                    [To] = -[To]
                End If
            Else
                If i * step_phase * 180 / mPi > Math.Abs(Int((-(Phase - mPi)) * 180 / mPi)) And i * step_phase < Phase Then
                    [To] = -[To]
                End If
            End If
            axial_tot(i) = axial_tot(i) + Axial
            moment_tot(i) = moment_tot(i) + Moment
            shear_tot(i) = shear_tot(i) + [To]
        Next
        Return
    End Sub

    Private Sub calc_case_9(ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double)
        Dim i As Short, k2 As Double
        Dim [To] As Double
        Dim T As Double
        Dim V1 As Double, X As Double, Mo As Double
        Dim Mi As Double
        Dim Theta_i As Double
        Dim E1 As Double, E2 As Double, E5 As Double
        Dim n As Short
        Dim M1 As Double, S As Double, C As Double
        Dim R2 As Double
        Dim Moment As Double, Axial As Double
        R2 = gcRing.RadiusToCentroid
        Dim t2 As Double, C2 As Double, S2 As Double
        C2 = Cos(Theta)
        S2 = Sin(Theta)
        K2 = gcRing.FactorK2


        ' Sin(Theta) divides here and S2 divides again below. Theta at 0 or π therefore makes
        ' every term blow up.
        t2 = w / (R2 * Sin(Theta))
        E1 = t2 * R2 ^ 2 / (36 * mPi * S2)
        E2 = (mPi - Theta) * (6 * S2 ^ 3 - 9 * S2)
        E2 = E2 - 3 * S2 ^ 4 + 8 + 8 * C2 - 5 * S2 ^ 2 * C2
        E5 = 6 * k2 * (3 * S2 * (S2 - mPi + Theta) + S2 ^ 2 * C2 + 2 + 2 * C2)
        M1 = E1 * (E2 - E5)
        V1 = -t2 * R2 * S2 ^ 3 / (12 * mPi)

        T = 0
        Dim Q_(no_points - 1) As Double
        GetLocalX_Array(Phase, Q_)
        For i = 0 To no_points - 1
            Theta_i = Q_(i)
            If Theta_i > mPi Then
                Exit Sub
            End If
            S = Sin(Theta_i)
            C = Cos(Theta_i)
            If Int(Theta_i * 1000000.0R) > Int(Theta * 1000000.0R) Then
                Mo = t2 * (R2 ^ 2) / (6 * S2) * (S - S2) ^ 3
                Mi = t2 * R2 * S / (2 * S2) * (S - S2) ^ 2
                X = t2 * R2 * C / (2 * S2) * (S - S2) ^ 2
            Else
                Mo = 0
                Mi = 0
                X = 0
            End If
            Moment = M1 - V1 * R2 * (1 - C) + T * R2 * S + Mo    'moment
            Axial = V1 * C + T * S + Mi  'axial
            [To] = -V1 * S + T * C + X
            If Phase < mPi Then
                If (i * step_phase > mPi + Phase) Or (i * step_phase < Phase) Then
                    'minus sign as torsion has been defined as positive when the line from the centre of the ring
                    'rotates downwards
                    [To] = -[To]
                End If
            Else
                If i * step_phase * 180 / mPi > Math.Abs(Int((-(Phase - mPi)) * 180 / mPi)) And i * step_phase < Phase Then
                    [To] = -[To]
                End If
            End If
            axial_tot(i) = axial_tot(i) + Axial
            moment_tot(i) = moment_tot(i) + Moment
            shear_tot(i) = shear_tot(i) + [To]
        Next

    End Sub

    Public Sub calc_comb_forces()
        Dim i As Short
        ' ReDim without Preserve zeroes the totals, and every case adds into them with +=. This
        ' must run before the loop, or a second call would add onto the previous results.
        ReDim axial_tot(no_points + 1)
        ReDim moment_tot(no_points + 1)
        ReDim shear_tot(no_points + 1)
        ' torsion_tot is one element shorter than the other totals. Cases write only indices
        ' 0..no_points-1.
        ReDim torsion_tot(no_points)
        ReDim axial_tot_e(no_points + 1)                    'ee letter for the end casing
        ReDim moment_tot_e(no_points + 1)
        ReDim shear_tot_e(no_points + 1)
        ' comb_ is read from row 1 to array_count. Column 2 is the load code, 3 the load w, 4 the
        ' local angle Theta, 5 the extra value for case 18, and 6 the ring angle Phase. Rows with
        ' zero load are skipped.
        For i = 1 To array_count
            If comb_(i, 3) <> 0 Then
                ' Codes above 20 combine two cases by joining their numbers. For example, 420 is
                ' case 4 plus case 20, and 1820 is case 18 plus case 20. Each part adds into the
                ' same totals.
                Select Case comb_(i, 2)    'check loading type
                    Case 2
                        calc_case_2(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 5
                        calc_case_5(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 8
                        calc_case_8(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 9
                        calc_case_9(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 12
                        calc_case_12(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 18
                        calc_case_18(comb_(i, 3), comb_(i, 4), comb_(i, 5), comb_(i, 6))
                    Case 19
                        calc_case_19(comb_(i, 3), comb_(i, 6))
                    Case 20
                        calc_case_20(comb_(i, 3), comb_(i, 6))
                    Case 420
                        calc_case_4(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                        ' In this combination case 20 receives twice the row's load.
                        calc_case_20(2 * comb_(i, 3), comb_(i, 6))

                    Case 1220
                        calc_case_12(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                        calc_case_20(comb_(i, 3), comb_(i, 6))

                    Case 1820
                        calc_case_18(comb_(i, 3), comb_(i, 4), comb_(i, 5), comb_(i, 6))
                        ' Here case 20 is applied half a turn away from the row's angle.
                        calc_case_20(comb_(i, 3), mPi + comb_(i, 6))

                    Case 820
                        calc_case_8(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                        calc_case_20(comb_(i, 3), comb_(i, 6))

                    Case 920
                        calc_case_9(comb_(i, 3), comb_(i, 4), comb_(i, 6))
                        calc_case_20(comb_(i, 3), comb_(i, 6))

                    Case Else
                        ' An unknown code shows a message and adds nothing for that row. The
                        ' remaining rows are still processed.
                        MsgBox("Fall through in calc_comb_forces")
                End Select
            End If
        Next
    End Sub

    Public Sub clear_all_nu()
        Dim i As Short
        ' These arrays get indices 0..no_points, all reset to zero.
        ReDim f_ax_(no_points)
        ReDim f_bo_(no_points)
        ReDim f_bi_(no_points)
        ReDim f_v_(no_points)
        ReDim f_axbo_(no_points)
        ReDim f_axbi_(no_points)
        ReDim f_comb_(no_points)
        ReDim f_ax_e(no_points)
        ReDim f_bo_e(no_points)
        ReDim f_bi_e(no_points)
        ReDim f_v_e(no_points)
        ReDim f_axbo_e(no_points)
        ReDim f_axbi_e(no_points)
        ReDim f_comb_e(no_points)
        ReDim axial_tot(no_points + 1)
        ReDim moment_tot(no_points + 1)
        ReDim shear_tot(no_points + 1)
        ReDim axial_tot_e(no_points + 1)                'ee letter for the end casing
        ReDim moment_tot_e(no_points + 1)
        ReDim shear_tot_e(no_points + 1)
        ReDim torsion_tot(no_points)
        ReDim delta_x(no_points + 1)
        ReDim delta_y(no_points + 1)
        ReDim delta_z(no_points + 1)
        ' This is a late-bound call on the control found by name. It needs Option Strict Off, and
        ' it fails at run time if the form has no direct child named lst_nodes.
        CObj(frm_calc_forces.Controls("lst_nodes")).Items.Clear()
        Dim s As String
        s = "Node" + vbTab + "angle"
        ' The header takes index 0, so list index i matches row i of gNode_Numbers.
        CObj(frm_calc_forces.Controls("lst_nodes")).Items.Insert(0, s)
        For i = 1 To no_points
            ' Column 1 holds the node number and column 2 the angle, shown with no decimals; 37.4
            ' appears as 37.
            s = gNode_Numbers(i, 1) & vbTab & Format(gNode_Numbers(i, 2), "0")
            CObj(frm_calc_forces.Controls("lst_nodes")).Items.Insert(i, s)
        Next
    End Sub
End Module
