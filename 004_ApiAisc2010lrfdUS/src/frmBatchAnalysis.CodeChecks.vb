Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

#Region " Variables and objects "
    ''' <summary>
    ''' Declared as Object, so every member used on it is resolved at run time. A property the
    ''' chosen check class lacks fails only when that line runs.
    ''' </summary>
    Private mCC As Object ' object reference to code check object
#End Region 'variables and objects

#Region "analysis routines"
    ''' <summary>
    ''' Splits one trapezoidal load running from A to B into one MLD row per element it touches.
    ''' Rows go after row ArrayCount, and ArrayCount is left on the last row written. ND(i, 1) holds
    ''' node positions from index 1, and the span tests take them as ascending. MLD must have room
    ''' for the added rows. A load lying wholly beyond the last node adds nothing.
    ''' </summary>
    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        'fill in trapezoidal load cases for one load line 

        If w1 = 0 And w2 = 0 Then GoTo skip1

        Dim m, c, d1, d2, d3 As Double
        Dim i As Short

        ' Linear slope between (A, w1) and (B, w2). For w1 = 2, w2 = 6, A = 0 and B = 4 the slope
        ' is (2 - 6) / (0 - 4) = 1. A equal to B gives a zero divisor.
        m = (w1 - w2) / (A - B) 'slope of trapezoidal load, as found from loads w1, w2, positionsA and B

        For i = 1 To m_i_points - 1 'find the first node position for which A<ND(i+1,1)
            d2 = ND(i + 1, 1) - ND(i, 1) 'element length

            d1 = ND(i, 1) 'intercept

            ' A node exactly at B closes the load in this branch. The next element then matches no
            ' branch, so no zero-length row is written.
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then
                'load starts in this span
                If B <= ND(i + 1, 1) Then
                    'trapezoid takes up only part of span
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i 'node 1 of this element
                    MLD(ArrayCount, 2) = i + 1 'node 2 of this element
                    MLD(ArrayCount, 3) = 1 'item 3 = 1, used to identify this as a trapezoidal load item
                    MLD(ArrayCount, 4) = w1
                    ' This works out to w2, the intensity at B.
                    d3 = w1 + m * (B - A)
                    MLD(ArrayCount, 5) = d3
                    MLD(ArrayCount, 6) = A - d1
                    MLD(ArrayCount, 7) = B - A
                    MLD(ArrayCount, 14) = 2 'Use Cubic approximatin for shear and shear distribution factors
                End If
                If B > ND(i + 1, 1) Then
                    'trapezoid takes up end of this span, will have to continue to the next span
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i 'node 1 of this element
                    MLD(ArrayCount, 2) = i + 1 'node 2 of this element
                    MLD(ArrayCount, 3) = 1 'item 3 = 1, used to identify this as a trapezoidal load item
                    MLD(ArrayCount, 4) = w1
                    d3 = w1 + m * (ND(i + 1, 1) - A)
                    MLD(ArrayCount, 5) = d3
                    MLD(ArrayCount, 6) = A - d1
                    MLD(ArrayCount, 7) = ND(i + 1, 1) - A
                    MLD(ArrayCount, 14) = 2 'Use Cubic approximatin for shear and shear distribution factors
                End If
            Else
                If A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                    'portion of trapezoid takes up whole length of this span
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i 'node 1 of this element
                    MLD(ArrayCount, 2) = i + 1 'node 2 of this element
                    MLD(ArrayCount, 3) = 1 'item 3 = 1, used to identify this as a trapezoidal load item
                    ' Intensity at the element's first node, read off the same line. With the
                    ' numbers above and an element from 1 to 3, this gives 2 + 1 * 1 = 3 at node i
                    ' and 3 + 1 * 2 = 5 at node i + 1.
                    d3 = w1 + m * (d1 - A)
                    d3 = d3 + m * d2
                    MLD(ArrayCount, 4) = w1 + m * (d1 - A)
                    MLD(ArrayCount, 5) = d3
                    MLD(ArrayCount, 6) = 0
                    MLD(ArrayCount, 7) = d2
                    MLD(ArrayCount, 14) = 2 'Use Cubic approximatin for shear and shear distribution factors
                Else
                    If A <= ND(i, 1) And B > ND(i, 1) And B < ND(i + 1, 1) Then
                        'portion of trapezoid takes up end of span, which is what we are looking for
                        ArrayCount = ArrayCount + 1
                        MLD(ArrayCount, 1) = i 'node 1 of this element
                        MLD(ArrayCount, 2) = i + 1 'node 2 of this element
                        MLD(ArrayCount, 3) = 1 'item 3 = 1, used to identify this as a trapezoidal load item
                        d3 = w1 + m * (d1 - A)
                        MLD(ArrayCount, 4) = d3
                        MLD(ArrayCount, 5) = w2
                        MLD(ArrayCount, 6) = 0
                        MLD(ArrayCount, 7) = B - d1
                        MLD(ArrayCount, 14) = 2 'Use Cubic approximatin for shear and shear distribution factors
                    End If
                End If 'if A <= nd(i,1) & B >= nd(i+1,1) Then
            End If ' if check out of order.
        Next i

skip1: 'if w1=0 and w2=0 the skip down to here
    End Sub

    ''' <summary>
    ''' Same row layout as calc_trap. A uniform load is stored as a trapezoid with equal end
    ''' intensities and the same type flag, so both read alike downstream. A zero load adds no rows.
    ''' </summary>
    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)

        If w = 0 Then GoTo skip1

        Dim d1, d2 As Double
        Dim i As Short
        For i = 1 To m_i_points - 1 'find the first node position for which A<ND(i+1,1)
            d2 = ND(i + 1, 1) - ND(i, 1) 'element length
            d1 = ND(i, 1) 'intercept
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then
                'load starts in this span
                If B <= ND(i + 1, 1) Then
                    'uniform load only covers portion of this span
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i 'node 1 of this element
                    MLD(ArrayCount, 2) = i + 1 'node 2 of this element
                    MLD(ArrayCount, 3) = 1 'item 3 = 1, used to identify this as a trapezoidal load item
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - d1
                    MLD(ArrayCount, 7) = B - A
                    MLD(ArrayCount, 14) = 2 'Use Cubic approximatin for shear and shear distribution factors
                End If
                If B > ND(i + 1, 1) Then
                    'uniform load covers end of this span and up to and possibly beyond the next
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i 'node 1 of this element
                    MLD(ArrayCount, 2) = i + 1 'node 2 of this element
                    MLD(ArrayCount, 3) = 1 'item 3 = 1, used to identify this as a trapezoidal load item
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - d1
                    MLD(ArrayCount, 7) = ND(i + 1, 1) - A
                    MLD(ArrayCount, 14) = 2 'Use Cubic approximatin for shear and shear distribution factors
                End If
            Else
                If A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                    'UDL takes up entire length of this span
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i 'node 1 of this element
                    MLD(ArrayCount, 2) = i + 1 'node 2 of this element
                    MLD(ArrayCount, 3) = 1 'item 3 = 1, used to identify this as a trapezoidal load item
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = 0
                    MLD(ArrayCount, 7) = d2
                    MLD(ArrayCount, 14) = 2 'Use Cubic approximatin for shear and shear distribution factors
                Else
                    If A <= ND(i, 1) And B > ND(i, 1) And B < ND(i + 1, 1) Then
                        'UDL takes up end of span, only
                        ArrayCount = ArrayCount + 1
                        MLD(ArrayCount, 1) = i 'node 1 of this element
                        MLD(ArrayCount, 2) = i + 1 'node 2 of this element
                        MLD(ArrayCount, 3) = 1 'item 3 = 1, used to identify this as a trapezoidal load item
                        MLD(ArrayCount, 4) = w
                        MLD(ArrayCount, 5) = w
                        MLD(ArrayCount, 6) = 0
                        MLD(ArrayCount, 7) = B - d1
                        MLD(ArrayCount, 14) = 2 'Use Cubic approximatin for shear and shear distribution factors
                    End If
                End If 'if A <= ND(i, 1) And B >= ND(i + 1, 1) Then
            End If 'if check out of order.
        Next i

skip1: 'if w=0 the skip down to here
    End Sub

    Private Sub RunCodeCheck(ByRef lcomb As cBatchAnalysisLoadComb)
        Dim i As Short  'used as counter
        Dim col1, col2, col3 As Double
        Dim span_D_string As String
        Dim origUnits As String = mS.Units

        ' The check classes are given the section in inches.
        If mS.Units <> "inch" Then
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If

        'create an instance of the section code class
        Select Case mS.Shape
            Case "O"
                If mDesignToAISConly = True Then
                    ' A new check object for each combination, so no result from an earlier
                    ' combination stays in it.
                    mCC = New cAISC2010
                    RunAISC(lcomb)
                ElseIf mDesignMethod = "ASD" Then
                    mCC = New cApiWsdUnits
                    RunAPI_WSD(lcomb)
                Else
                    mCC = New cAPIlrfdUnits
                    RunAPI_LRFD(lcomb)
                End If
            Case Else
                mCC = New cAISC2010
                RunAISC(lcomb)
        End Select

        If origUnits <> "inch" Then
            mS.ConvertUnits("in_mm") 'convert it back to original units for graphical display
            mS.Units = origUnits
        End If
        lcomb.MaxUFshear = mCC.ir10

        If mS.Shape = "O" And Not mDesignToAISConly Then
            If mDesignMethod = "ASD" Then
                ' Negative axial takes the tension sum ir1 + ir2. Otherwise, ir4 up to 0.15 uses
                ' ir4 + ir5 alone. Above that the larger of the two sums governs, e.g. 0.6 against
                ' 0.7 gives 0.7.
                If lcomb.Axial < 0 Then
                    lcomb.MaxUF = mCC.ir1 + mCC.ir2
                ElseIf mCC.ir4 <= 0.15 Then
                    lcomb.MaxUF = mCC.ir4 + mCC.ir5
                Else
                    col1 = mCC.ir1 + mCC.ir2
                    col2 = mCC.ir4 + mCC.ir5
                    If col1 > col2 Then
                        lcomb.MaxUF = col1
                    Else
                        lcomb.MaxUF = col2
                    End If
                End If
            Else 'LRFD
                If lcomb.Axial < 0 Then
                    lcomb.MaxUF = mCC.ir4 'tension only
                Else
                    ' Governing ratio is the largest of ir3, 1 - ir4 + ir5 and ir6. With ir4 = 0.2
                    ' and ir5 = 0.5 the middle term is 1.3.
                    col1 = mCC.ir3
                    col2 = 1 - mCC.ir4 + mCC.ir5
                    col3 = mCC.ir6
                    If col1 > col2 Then
                        lcomb.MaxUF = col1
                    Else
                        lcomb.MaxUF = col2
                    End If
                    If col3 > lcomb.MaxUF Then
                        lcomb.MaxUF = col3
                    End If
                End If
            End If
        Else
            lcomb.MaxUF = mCC.ir1 + mCC.ir2 + mCC.ir3 'interaction equation used for combined stress checks
        End If

        'display the load case results on the screen
        i = grdResults.RowCount
        ' Zero deflection makes span over deflection unbounded. It gets its own format here and
        ' the infinity warning below in place of the span/D test.
        If lcomb.MaxDelta = 0 Then
            span_D_string = Format(lcomb.AbsMaxSpan_Delta, "0#INF")
        Else
            span_D_string = Format(lcomb.AbsMaxSpan_Delta, "0")
        End If
        ' Rows are appended at the end, one per combination in call order. Deflection is shown
        ' times 1000.
        grdResults.Rows.Insert(i, lcomb.LoadCombNumber, CStr(lcomb.Axial), Format(lcomb.MomentMajor, "0.00"), CStr(lcomb.MomentMinor), Format(lcomb.Shear, "0.00"), Format(lcomb.MaxUF, "0.00"), Format(lcomb.MaxUFshear, "0.00"), Format(lcomb.MaxDelta * 1000, "0.00"), span_D_string)

        ' A ratio of exactly 1 raises no warning. Only ratios above 1 are listed.
        If lcomb.MaxUF > 1 Then DisplayListWarning(lstWarnings, lcomb.LoadCombNumber & "  UF A+M > 1")
        If lcomb.MaxUFshear > 1 Then DisplayListWarning(lstWarnings, lcomb.LoadCombNumber & "  UF Shear > 1")
        If lcomb.MaxDelta = 0 Then
            DisplayListWarning(lstWarnings, lcomb.LoadCombNumber & " span/D = infinity")
        ElseIf lcomb.AbsMaxSpan_Delta < 50 Then
            DisplayListWarning(lstWarnings, lcomb.LoadCombNumber & "  span/D < 50")
        End If


    End Sub
    Private Sub RunAISC(ByRef lcomb As cBatchAnalysisLoadComb)
        With mCC
            .DesignBasis_LRFDorASD = mDesignMethod
            .Section = mS
            ' Lengths, stress, forces and moments each use their own conversion factor. Swapping
            ' one for another scales the input wrongly with no error raised.
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            ' Axial keeps its sign so the check can tell tension from compression. Moments and
            ' shear are passed as magnitudes.
            .Paxial = lcomb.Axial * mcvP
            .Mxx = Math.Abs(lcomb.MomentMajor * mcvM)
            .Myy = Math.Abs(lcomb.MomentMinor * mcvM)
            .Vshear = Math.Abs(lcomb.Shear * mcvP)
            .IPmoment = "X"
            .InputUnits = mLoadUnits
            'we now allow user to change default resistance factors
            .PhiAISC_t = mPhi_t
            .PhiAISC_c = mPhi_c
            .PhiAISC_b = mPhi_b
            .PhiAISC_v = mPhi_v
            .Omega_t = mOmega_t
            .Omega_c = mOmega_c
            .Omega_b = mOmega_b
            .Omega_v = mOmega_v
            .Codecheck()

        End With
    End Sub

    Private Sub RunAPI_WSD(ByRef lcomb As cBatchAnalysisLoadComb)
        With mCC
            .Section = mS
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .AllowableSF = 1
            .Pax = lcomb.Axial * mcvP
            .Mxx = Math.Abs(lcomb.MomentMajor * mcvM)
            .Myy = Math.Abs(lcomb.MomentMinor * mcvM)
            .Vy = Math.Abs(lcomb.Shear * mcvP)
            .InputUnits = mLoadUnits
            .Codecheck()

        End With
    End Sub

    Private Sub RunAPI_LRFD(ByRef lcomb As cBatchAnalysisLoadComb)
        With mCC
            .Section = mS
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .Pu = lcomb.Axial * mcvP
            .Muxx = Math.Abs(lcomb.MomentMajor * mcvM)
            .Muyy = Math.Abs(lcomb.MomentMinor * mcvM)
            .Vu = Math.Abs(lcomb.Shear * mcvP)
            .InputUnits = mLoadUnits
            .Codecheck()

        End With
    End Sub

#End Region 'analysis routines
End Class
