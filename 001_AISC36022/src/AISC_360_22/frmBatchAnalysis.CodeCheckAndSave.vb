Option Explicit On
Option Infer On
#Disable Warning IDE0079 ' Remove unnecessary suppression
#Disable Warning IDE1006 ' Naming Styles
Namespace AISC_360_22
Partial Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form
    Dim mEyoung As Double
    Dim mFy As Double 'yield stress
    Dim mLcolx As Double  'effective length of the member with respect to x
    Dim mLb As Double 'unbraced length of member
    Dim mLcoly As Double  'effective length of the member with respect to y
    Dim mCmx As Double
    Dim mCb As Double
    Dim mCmy As Double
    Dim mDesignMethod As String 'ASD or LRFD
    Dim mCC As Object 'design code object
    Dim mCurrentInputDataFile As String 'path and fname of input data
    Dim mLoadUnits As String 'input units for load
    Dim mcvL As Double 'conversion factor lenght
    Dim mcvA As Double
    Dim mcvLhyd As Double
    Dim mcvP As Double 'conversion factor force
    Dim mcvF As Double 'conversion factor stress
    Dim mcvM As Double 'conversion factor for moment
    Dim mPhi_t As Single
    Dim mPhi_c As Single
    Dim mPhi_b As Single
    Dim mPhi_v As Single
    Dim mOmega_t As Single
    Dim mOmega_c As Single
    Dim mOmega_b As Single
    Dim mOmega_v As Single

    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        'calc end moments and reaction due to a trapeze
        If w1 = 0 And w2 = 0 Then Exit Sub 'no load, do NOTHING
        Dim i As Short
        Dim x As Double
        Dim dx As Double
        Dim xnx As Double
        Dim w As Double
        Dim m As Double 'slope of trape
        ' Slope of the load intensity per unit length, so the intensity at x is w1 + m*(x - A).
        ' Example: w1 = 2, w2 = 6, A = 1, B = 3 gives m = (2 - 6)/(1 - 3) = 2. With A = B the
        ' Double division does not throw, but m is not finite.
        m = (w1 - w2) / (A - B)
        ' ND(i, 1) is used as the position of node i, ascending, so the elements run from node i
        ' to i + 1. Each element the load touches adds one MLD row. ArrayCount keeps counting
        ' across calls, so MLD needs room for every row of every load.
        For i = 1 To m_i_points - 1 'Find elemnts on gird that the trape or part of trape is loacted
            dx = ND(i + 1, 1) - ND(i, 1)
            x = ND(i, 1)
            ' The load starts inside this element. An A exactly on a node belongs to the element
            ' on its right. An A at or beyond the last node matches no element and adds nothing.
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then
                'First condition to check
                If B <= ND(i + 1, 1) Then
                    'Add data to member diagram array which is;
                    'First Node, seocnd node, starting point of load on the mid span of a single element, first reaction, trapeze, width of trapeze, load case no
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i
                    MLD(ArrayCount, 2) = i + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w1
                    xnx = w1 + m * (B - A)
                    MLD(ArrayCount, 5) = xnx
                    MLD(ArrayCount, 6) = A - x
                    MLD(ArrayCount, 7) = B - A
                    'Set load case
                    MLD(ArrayCount, 14) = 2
                End If
                ' This cannot run with the If above, since that one needs B <= and this one B >.
                ' Here the piece is cut at node i + 1 and the rest is picked up by the following
                ' elements.
                If B > ND(i + 1, 1) Then
                    'Same procedure as before
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i
                    MLD(ArrayCount, 2) = i + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w1
                    xnx = w1 + m * (ND(i + 1, 1) - A)
                    MLD(ArrayCount, 5) = xnx
                    MLD(ArrayCount, 6) = A - x
                    MLD(ArrayCount, 7) = ND(i + 1, 1) - A
                    'Set load case
                    MLD(ArrayCount, 14) = 2
                End If
            ElseIf A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                'Slope condition check
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = i
                MLD(ArrayCount, 2) = i + 1
                MLD(ArrayCount, 3) = 1
                ' Intensity at the element start, stepped by m*dx to the end. Example: with m = 2,
                ' A = 1, x = 2 and dx = 1, w = 4 and the end value is 6.
                w = w1 + m * (x - A)
                xnx = w + m * (dx)
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = xnx
                MLD(ArrayCount, 6) = 0.0#
                MLD(ArrayCount, 7) = dx
                'Set load case
                MLD(ArrayCount, 14) = 2
            ElseIf A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then
                'Slope condition check
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = i
                MLD(ArrayCount, 2) = i + 1
                MLD(ArrayCount, 3) = 1
                w = w1 + m * (x - A)
                MLD(ArrayCount, 4) = w
                ' The end intensity is w2 itself, the same value that w1 + m*(B - A) gives.
                MLD(ArrayCount, 5) = w2
                MLD(ArrayCount, 6) = 0.0#
                MLD(ArrayCount, 7) = B - x
                'Set load case
                MLD(ArrayCount, 14) = 2
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Same element split as calc_trap, with equal start and end intensity in columns 4 and 5.
    ''' </summary>
    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        'calc moment and reaction of a udl
        If w = 0 Then Exit Sub 'w=0 : no load 
        Dim i As Short
        Dim x As Double
        Dim dx As Double
        For i = 1 To m_i_points - 1
            dx = ND(i + 1, 1) - ND(i, 1)
            x = ND(i, 1)
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then
                If B <= ND(i + 1, 1) Then
                    'Add data to member diagram array which is;
                    'First Node, seocnd node, starting point of load on the mid span of a single element, first reaction, UDL, 0, infinity 
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i
                    MLD(ArrayCount, 2) = i + 1
                    MLD(ArrayCount, 3) = 1.0#
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - x
                    MLD(ArrayCount, 7) = B - A
                    'set load case
                    MLD(ArrayCount, 14) = 2
                End If
                If B > ND(i + 1, 1) Then
                    'Same procedure as before
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = i
                    MLD(ArrayCount, 2) = i + 1
                    MLD(ArrayCount, 3) = 1.0#
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - x
                    MLD(ArrayCount, 7) = ND(i + 1, 1) - A
                    'set load case
                    MLD(ArrayCount, 14) = 2
                End If
            ElseIf A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = i
                MLD(ArrayCount, 2) = i + 1
                MLD(ArrayCount, 3) = 1.0#
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w
                MLD(ArrayCount, 6) = 0.0#
                MLD(ArrayCount, 7) = dx
                'set load case
                MLD(ArrayCount, 14) = 2
            ElseIf A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = i
                MLD(ArrayCount, 2) = i + 1
                MLD(ArrayCount, 3) = 1.0#
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w
                MLD(ArrayCount, 6) = 0.0#
                MLD(ArrayCount, 7) = B - x
                'set load case
                MLD(ArrayCount, 14) = 2
            End If
        Next i
    End Sub
    Private Sub RunCodeCheck(ByRef lcomb As cBatchAnalysisLoadComb)
        'Get code check results after applying the load
        Dim API_moment_divisor As Double
        Dim SS_test As Double
        Dim AB_total As Double

        Dim max_LabelOnInput As String

        ' The check classes are given the section in inches; after the check the section is
        ' converted with in_mm.
        If mS.Units <> "inch" Then
            mS.ConvertUnits("mm_in")
            mS.Units = "inch"
        End If
        ' Only shape "O" with mDesignToAISConly False goes to the API classes; every other case
        ' uses cAISC2022. mCC is Object, so ir1 to ir10 are resolved at run time on whichever
        ' class was created.
        Select Case mS.Shape
            Case "O"
                If Not mDesignToAISConly Then
                    If mDesignMethod = "ASD" Then
                        mCC = New cApiWsdUnits 'API CODE CHECK CLASS
                        RunAPI_WSD(lcomb)
                    Else
                        mCC = New cAPIlrfdUnits 'API CODE CHECK CLASS
                        RunAPI_LRFD(lcomb)
                    End If
                Else
                    mCC = New cAISC2022 'AISC CODE CHECK CLASS
                    RunAISC(lcomb)
                End If
            Case Else
                mCC = New cAISC2022 'AISC CODE CHECK CLASS
                RunAISC(lcomb)
        End Select
        mS.ConvertUnits("in_mm")
        lcomb.MaxUFshear = mCC.ir10


        'Calculate Max UF
        If mS.Shape = "O" And Not mDesignToAISConly Then
            'IF MEMBER IS BOTH IN COMPRESSION AND TENSION
            If mDesignMethod = "ASD" Then
                'IF MEMBER IS BOTH IN COMPRESSION AND TENSION
                If lcomb.Axial < 0 Then 'COMPRESSION
                    lcomb.MaxUF = mCC.ir1 + mCC.ir2
                Else
                    ' In tension with ir4 at most 0.15, only ir4 + ir5 is used; above that the
                    ' larger sum governs. Example: ir1 = 0.3, ir2 = 0.4, ir4 = 0.2, ir5 = 0.6
                    ' gives max(0.7, 0.8) = 0.8.
                    If mCC.ir4 <= 0.15 Then
                        lcomb.MaxUF = mCC.ir4 + mCC.ir5
                    Else
                        SS_test = mCC.ir1 + mCC.ir2
                        AB_total = mCC.ir4 + mCC.ir5

                        If SS_test > AB_total Then
                            lcomb.MaxUF = SS_test
                        Else
                            lcomb.MaxUF = AB_total
                        End If
                    End If
                End If
            Else
                ' Negative axial is compression, and zero axial takes the tension branch.
                If lcomb.Axial < 0 Then 'COMPRESSION
                    lcomb.MaxUF = mCC.ir4
                Else
                    SS_test = mCC.ir3
                    ' LRFD in tension takes the largest of ir3, 1 - ir4 + ir5 and ir6. Example:
                    ' ir3 = 0.5, ir4 = 0.9, ir5 = 0.3, ir6 = 0.6 gives max(0.5, 0.4, 0.6) = 0.6.
                    AB_total = 1 - mCC.ir4 + mCC.ir5
                    API_moment_divisor = mCC.ir6

                    If SS_test > AB_total Then
                        lcomb.MaxUF = SS_test
                    Else
                        lcomb.MaxUF = AB_total
                    End If

                    If API_moment_divisor > lcomb.MaxUF Then
                        lcomb.MaxUF = API_moment_divisor
                    End If
                End If
            End If
        Else 'CODIGO MASSIVE
            ' AISC ratios are added together, not compared.
            lcomb.MaxUF = mCC.ir1 + mCC.ir2 + mCC.ir3 'No need for taking the worst member.
        End If
        ' Inserting at RowCount adds each combination below the earlier ones.
        Dim rowN As Short = grdResults.RowCount
        'Max deflection load comb and value
        If lcomb.MaxDelta = 0.0# Then
            ' A zero deflection makes span/deflection unbounded, so the label uses a different
            ' format.
            max_LabelOnInput = Format(lcomb.AbsMaxSpan_Delta, "0#INF")
        Else
            max_LabelOnInput = Format(lcomb.AbsMaxSpan_Delta, "0")
        End If

        grdResults.Rows.Insert(rowN, lcomb.LoadCombNumber, CStr(lcomb.Axial), Format(lcomb.MomentMajor, "0.00"), CStr(lcomb.MomentMinor), _
           Format(lcomb.Shear, "0.00"), Format(lcomb.MaxUF, "0.00"), Format(lcomb.MaxUFshear, "0.00"), Format(lcomb.MaxDelta * 1000, "0.00"), max_LabelOnInput)

        ' Strictly greater than 1, so a UF of exactly 1 gives no warning.
        If lcomb.MaxUF > 1 Then DisplayListWarning(lstWarnings, lcomb.LoadCombNumber & "  UF A+M > 1")
        If lcomb.MaxUFshear > 1 Then DisplayListWarning(lstWarnings, lcomb.LoadCombNumber & "  UF Shear > 1")
        If lcomb.MaxDelta = 0.0# Then
            DisplayListWarning(lstWarnings, lcomb.LoadCombNumber & " span/D = infinity")
        Else
            ' Checked only for nonzero deflection; the zero case already got its own warning.
            If lcomb.AbsMaxSpan_Delta < 50 Then DisplayListWarning(lstWarnings, lcomb.LoadCombNumber & "  span/D < 50")
        End If
    End Sub
    Private Sub RunAISC(ByRef lcomb As cBatchAnalysisLoadComb)
        'Get code check results after applying the load
        With mCC
            .DesignBasis_LRFDorASD = mDesignMethod
            .Section = mS
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF

            ' Axial keeps its sign, which picks compression or tension in RunCodeCheck; moments
            ' and shear are passed as magnitudes.
            .Paxial = lcomb.Axial * mcvP
            .Mxx = Math.Abs(lcomb.MomentMajor * mcvM)
            .Myy = Math.Abs(lcomb.MomentMinor * mcvM)
            .Vshear = Math.Abs(lcomb.Shear * mcvP)

            .IPmoment = "X"
            .InputUnits = mLoadUnits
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
        'Get code check results after applying the load
        With mCC
            .Section = mS
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            ' Fixed at 1.0 for every combination.
            .AllowableSF = 1.0#
            .Pax = lcomb.Axial * mcvP
            .Mxx = Math.Abs(lcomb.MomentMajor * mcvM)
            .Myy = Math.Abs(lcomb.MomentMinor * mcvM)
            .Vy = Math.Abs(lcomb.Shear * mcvP)
            .InputUnits = mLoadUnits
            .Codecheck()
        End With
    End Sub
    Private Sub RunAPI_LRFD(ByRef lcomb As cBatchAnalysisLoadComb)
        'Get code check results after applying the load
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
    Private Sub SaveData(ByVal fname As String)
        'write all the data to the data file
        Dim fnum As Short
        fnum = CShort(FreeFile())
        FileOpen(fnum, fname, OpenMode.Output)
        If Err.Number > 0 Then
            Exit Sub
        End If

        'Save path and name of input data file
        mCurrentInputDataFile = fname
        Me.Text = "Batch analysis.   File: " & mCurrentInputDataFile

        PrintLine(fnum, "file: " & fname) 'Name of this input data file
        PrintLine(fnum, "Batch analysis loads")
        PrintLine(fnum, mSpan)
        PrintLine(fnum, mEC_start)
        PrintLine(fnum, mEC_end)

        ' Layout: the label, the row count, then nine lines per row.
        PrintLine(fnum, "Basic loads")
        PrintLine(fnum, grdLoads.RowCount) 'Basic loads
        If grdLoads.RowCount > 0 Then
            SaveLoads(fnum)
        End If

        ' No count comes before the combinations, so their number follows only from the lines
        ' left, three per combination.
        PrintLine(fnum, "Combinations")
        ' The last grid row is never written, so a grid with one row writes no combinations.
        If grdLoadCombs.RowCount > 1 Then
            SaveCombs(fnum)
        End If

        FileClose(fnum)

    End Sub

    Private Sub SaveLoads(ByVal f As Integer)
        With Me.grdLoads
            Dim i As Integer
            ' Every row is written, matching the count saved before it.
            For i = 0 To Me.grdLoads.RowCount - 1
                PrintLine(f, Me.grdLoads.Rows(i).Cells(0).Value) 'case label
                PrintLine(f, Me.grdLoads.Rows(i).Cells(1).Value) 'load type
                PrintLine(f, Me.grdLoads.Rows(i).Cells(2).Value) 'value 1
                PrintLine(f, Me.grdLoads.Rows(i).Cells(3).Value) 'value 2
                PrintLine(f, Me.grdLoads.Rows(i).Cells(4).Value) 'Start point
                PrintLine(f, Me.grdLoads.Rows(i).Cells(5).Value) 'End point
                PrintLine(f, Me.grdLoads.Rows(i).Cells(6).Value) 'EC-start
                PrintLine(f, Me.grdLoads.Rows(i).Cells(7).Value) 'EC-end
                PrintLine(f, Me.grdLoads.Rows(i).Cells(8).Value)
            Next
        End With
    End Sub
    Private Sub SaveCombs(ByVal f As Integer)
        With Me.grdLoadCombs
            Dim i As Integer
            For i = 0 To .RowCount - 2
                PrintLine(f, Me.grdLoadCombs.Rows(i).Cells(0).Value) 'Case number
                PrintLine(f, Me.grdLoadCombs.Rows(i).Cells(1).Value) 'type
                PrintLine(f, Me.grdLoadCombs.Rows(i).Cells(2).Value) 'factor
            Next
        End With
    End Sub
End Class
End Namespace
