Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    Private mFy As Double

    Private mLcolx As Double
    Private mLb As Double
    Private mLcoly As Double
    Private mCmx As Double
    Private mCb As Double
    Private mCmy As Double

    ''' <summary>
    ''' mCC has no declared type, so its members are resolved at run time. Both code check classes
    ''' must expose the same members used below.
    ''' </summary>
    Private mCC
    Private mCurrentInputDataFile As String
    Private mLoadUnits As String

    Private mcvL As Double
    Private mcvP As Double
    Private mcvF As Double
    Private mcvM As Double

    Public WithEvents lstWarnings As System.Windows.Forms.ListBox


#Region "UDL"
    '------------------------------------------------------------------------------------
    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, _
                         ByRef MLD(,) As Double, ByRef ArrayCount As Short)

        'Added on 20150910
        'Before adding load length parameters A and B to MLD, these 
        '  parameters were set to 0 between node locations.
        'Now, this will pass the correct load lenght for "UDL across a few segments"
        'when segment length calculation includes A & B.

        'Added on 20151006
        'This overload to calc_UDL is tailored to the batch analysis option
        'Any changes done here might affect the other overload for calc_udl only
        'used with batch analysis

        Dim n As Short
        Dim El As Double
        Dim w_Length As Double

        'avoid recalc() when 0
        If w = 0 Then Exit Sub
        '---------------------

        For n = 1 To m_i_points - 1
            w_Length = ND(n + 1, 1) - ND(n, 1)
            El = ND(n, 1)

            ' A is tested against a half-open range, so a load that starts exactly on a node goes
            ' to the segment starting there. Example: with nodes 0, 2, 4, 6 and A=1, B=5, the rows
            ' are offset 1 length 1, then offset 0 length 2, then offset 0 length 1, totalling
            ' B-A=4.
            If A >= ND(n, 1) And A < ND(n + 1, 1) Then
                '
                'The start of the load application is within the n segment
                If B <= ND(n + 1, 1) Then
                    'The end of the load is within the same segment
                    'defined from A to D
                    ArrayCount = ArrayCount + 1
                    ' ArrayCount is shared with the caller and only ever increases. Each call
                    ' appends rows after earlier loads, so MLD must already be sized for them.
                    MLD(ArrayCount, 1) = n
                    MLD(ArrayCount, 2) = n + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - El
                    MLD(ArrayCount, 7) = B - A
                    MLD(ArrayCount, 14) = 2
                End If
                ' This test and the one above exclude each other, so each segment adds at most one
                ' row.
                If B > ND(n + 1, 1) Then
                    'The end of the load is in the next segment or a few
                    'define the load from A to the end of the segment.
                    'The following segments will be calculated during
                    'subsequent passes
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = n
                    MLD(ArrayCount, 2) = n + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - El
                    MLD(ArrayCount, 7) = ND(n + 1, 1) - A
                    MLD(ArrayCount, 14) = 2
                End If
            Else
                'The start of the load application is before the nth segment
                If A <= ND(n, 1) And B >= ND(n + 1, 1) Then
                    'we are in a middle segment, define the load for the full
                    'segment
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = n
                    MLD(ArrayCount, 2) = n + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = 0
                    MLD(ArrayCount, 7) = w_Length
                    MLD(ArrayCount, 14) = 2
                Else
                    'This is for the last segment in most cases
                    'This is going to run after the first pass, so ArrayCount is
                    'going to increment by 1 for each segment
                    '
                    'This code is used when a UDL is applied across a few segments
                    If A <= ND(n, 1) And B > ND(n, 1) And B < ND(n + 1, 1) Then
                        ArrayCount = ArrayCount + 1
                        MLD(ArrayCount, 1) = n
                        MLD(ArrayCount, 2) = n + 1
                        MLD(ArrayCount, 3) = 1
                        MLD(ArrayCount, 4) = w
                        MLD(ArrayCount, 5) = w
                        MLD(ArrayCount, 6) = 0
                        MLD(ArrayCount, 7) = B - El
                        MLD(ArrayCount, 14) = 2
                    End If
                End If
            End If
        Next n
    End Sub
#End Region

#Region " Batch analysis - Run code check "
    '------------------------------------------------------------------------------------
    Private Sub RunCodeCheck(ByRef lcomb As cBatchAnalysisLoadComb)
        ' Calculate the unity factor for the beam

        Dim n As Short
        Dim str3 As String
        Dim m1 As Double
        Dim m2 As Double
        Dim str As String

        'Set the code check object
        If mS.Shape = "O" Then
            mCC = New cApiWsdUnits
        Else
            mCC = New cAiscWSDUnits
        End If

        ' The code check works on inch section properties, so a section in any other unit is
        ' converted in place and converted back once the check is done.
        Dim origUnits As String = mS.Units
        Select Case mS.Units
            Case "inch" 'do nothing
            Case Else
                mS.ConvertUnits("mm_in")
                mS.Units = "inch"
        End Select

        ' Return the results
        With mCC

            'Load the section properties object
            .Section = mS

            ' The mcv factors scale the stored inputs into the code check units; Cb, Cmx and Cmy
            ' are ratios and stay unscaled.
            .Lb = mLb * mcvL
            .Lcolx = mLcolx * mcvL
            .Lcoly = mLcoly * mcvL
            .Cb = mCb 'dimensionless
            .Cmx = mCmx
            .Cmy = mCmy
            .Fy = mFy * mcvF
            .Pax = lcomb.Axial * mcvP
            ' Moments and shear lose their sign here; only magnitudes reach the code check.
            .Mxx = Math.Abs(lcomb.MomentMajor * mcvM)
            .Myy = Math.Abs(lcomb.MomentMinor * mcvM)
            .Vy = Math.Abs(lcomb.Shear * mcvP)
            .AllowableSF = Math.Abs(lcomb.AllowableStressFactor)
            .InputUnits = mLoadUnits

            If mS.Shape = "O" Then
                'do nothing
            End If

            'code check
            .Codecheck()

        End With

        If origUnits <> "inch" Then
            mS.ConvertUnits("in_mm") 'return to default units
            mS.Units = origUnits
        End If

        lcomb.MaxUFshear = mCC.ir10

        If mS.Shape = "O" Then
            'For tubular members
            If lcomb.Axial < 0 Then
                lcomb.MaxUF = mCC.ir1 + mCC.ir2
            Else
                ' When ir4 is at most 0.15 only the ir4 group is used. Otherwise the larger sum
                ' governs; for example 0.7 against 0.8 gives 0.8.
                If mCC.ir4 <= 0.15 Then
                    lcomb.MaxUF = mCC.ir4 + mCC.ir5
                Else
                    m1 = mCC.ir1 + mCC.ir2
                    m2 = mCC.ir4 + mCC.ir5
                    If m1 > m2 Then
                        lcomb.MaxUF = m1
                    Else
                        lcomb.MaxUF = m2
                    End If
                End If
            End If
        Else
            'For wide flange members
            If lcomb.Axial < 0 Then
                ' The sign of Axial picks which group of interaction terms applies, which is why
                ' Axial is passed without Math.Abs.
                lcomb.MaxUF = mCC.ir1 + mCC.ir2 + mCC.ir3
            Else
                If mCC.ir4 <= 0.15 Then
                    lcomb.MaxUF = mCC.ir4 + mCC.ir5 + mCC.ir6
                Else
                    m2 = mCC.ir4 + mCC.ir5 + mCC.ir6
                    m1 = mCC.ir1 + mCC.ir2 + mCC.ir3
                    If m1 > m2 Then
                        lcomb.MaxUF = m1
                    Else
                        lcomb.MaxUF = m2
                    End If
                End If
            End If
        End If

        ' Taking the current row count places each combination after the rows already listed.
        n = grdResults.RowCount

        If lcomb.MaxDelta = 0 Then
            str = Format(lcomb.AbsMaxSpan_Delta, "0#INF")
        Else
            str = Format(lcomb.AbsMaxSpan_Delta, "0")
        End If

        With grdResults.Rows()
            .Insert(n, lcomb.LoadCombNumber, CStr(lcomb.Axial), Format(lcomb.MomentMajor, "0.00"), CStr(lcomb.MomentMinor), _
                    Format(lcomb.Shear, "0.00"), Format(lcomb.AllowableStressFactor, "0.00"), _
                    Format(lcomb.MaxUF, "0.00"), Format(lcomb.MaxUFshear, "0.00"), _
                    Format(lcomb.MaxDelta * 1000, "0.00"), str)
        End With

        If lcomb.MaxUF > 1 Then
            str3 = lcomb.LoadCombNumber & "  UF A+M > 1"
            DisplayListWarning(lstWarnings, str3)
        End If

        If lcomb.MaxUFshear > 1 Then
            str3 = lcomb.LoadCombNumber & "  UF Shear > 1"
            DisplayListWarning(lstWarnings, str3)
        End If

        ' Zero deflection gets its own warning, so the span/D < 50 test only runs for non-zero
        ' deflection.
        If lcomb.MaxDelta = 0 Then
            str3 = lcomb.LoadCombNumber & " span/D = infinity"
            DisplayListWarning(lstWarnings, str3)
        Else
            If lcomb.AbsMaxSpan_Delta < 50 Then
                str3 = lcomb.LoadCombNumber & "  span/D < 50"
                DisplayListWarning(lstWarnings, str3)
            End If
        End If
    End Sub
#End Region

#Region "File output"
    '------------------------------------------------------------------------------------
    Private Sub SaveData(ByVal fname As String)
        Dim f As Short

        f = FreeFile()
        FileOpen(f, fname, OpenMode.Output)
        If Err.Number > 0 Then Exit Sub

        ' The form title and current file name are updated before any data is written.
        mCurrentInputDataFile = fname
        Me.Text = "Batch analysis.   File: " & mCurrentInputDataFile

        PrintLine(f, "file: " & fname)

        PrintLine(f, "Batch analysis loads")
        PrintLine(f, mSpan)
        PrintLine(f, mEC_start)
        PrintLine(f, mEC_end)
        PrintLine(f, "Basic loads")
        ' The row count tells a reader how many nine-line load blocks follow.
        PrintLine(f, grdLoads.RowCount)

        If grdLoads.RowCount > 0 Then
            SaveLoads(f)
        End If

        PrintLine(f, "Combinations")
        ' Combinations have no count line and run to the end of the file. The last grid row is
        ' never saved, so a grid with a single row writes none.
        If grdLoadCombs.RowCount > 1 Then
            SaveCombs(f)
        End If

        FileClose(f)
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub SaveLoads(ByVal f As Integer)

        Dim r As Integer

        With grdLoads
            For r = 0 To grdLoads.RowCount - 1

                ' Each load row is written as nine lines in column order, so the file layout
                ' follows the grid columns.
                PrintLine(f, grdLoads.Rows(r).Cells(0).Value)
                PrintLine(f, grdLoads.Rows(r).Cells(1).Value)
                PrintLine(f, grdLoads.Rows(r).Cells(2).Value)
                PrintLine(f, grdLoads.Rows(r).Cells(3).Value)
                PrintLine(f, grdLoads.Rows(r).Cells(4).Value)
                PrintLine(f, grdLoads.Rows(r).Cells(5).Value)
                PrintLine(f, grdLoads.Rows(r).Cells(6).Value)
                PrintLine(f, grdLoads.Rows(r).Cells(7).Value)
                PrintLine(f, grdLoads.Rows(r).Cells(8).Value)

            Next r
        End With
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub SaveCombs(ByVal f As Integer)

        Dim r As Integer

        With grdLoadCombs
            ' Each combination is written as four lines, and the last grid row is skipped.
            For r = 0 To .RowCount - 2

                PrintLine(f, grdLoadCombs.Rows(r).Cells(0).Value)
                PrintLine(f, grdLoadCombs.Rows(r).Cells(1).Value)
                PrintLine(f, grdLoadCombs.Rows(r).Cells(2).Value)
                PrintLine(f, grdLoadCombs.Rows(r).Cells(3).Value)

            Next r
        End With
    End Sub
#End Region

End Class
