' Validates the beam's span and end supports, builds the analysis load set, runs the stiffness and
' natural-frequency routines, and then refreshes the period text, the three diagrams and the
' cursor readouts. Recalculate_All runs CheckStructure and CheckLoads first and stops if either
' sets the shared error flag. Loads are gathered from mcLoads into mcLoadsAnalysis, with optional
' self weight, and loaded into arrays before the result arrays are sized to i_points.
' PrintLoadData prints a load table from the shared loadcomb and SF_tot arrays, so it relies on an
' analysis having filled them.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.ComTypes


Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws a title, a header row, one row per load and a summation line. y is passed ByRef, so
    ''' the caller carries on printing below the table.
    ''' </summary>
    Private Sub PrintLoadData(ByVal e As PrintPageEventArgs, ByRef y As Single)
        Dim load_no As Short

        ' divide page to 10 columns
        Dim col_width As Integer = CInt(e.MarginBounds.Width / 10)
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + col_width
        Dim x2 As Single = x0 + 2 * col_width
        Dim x3 As Single = x0 + 3 * col_width
        Dim x4 As Single = x0 + 4 * col_width
        Dim x5 As Single = x0 + 5 * col_width
        Dim x6 As Single = x0 + 6 * col_width
        Dim x8 As Single = x0 + 7 * col_width
        Dim x9 As Single = x0 + 8 * col_width
        Dim x10 As Single = x0 + 9 * col_width
        Dim FontSmall As Drawing.Font = New Font("Courier New", 10, FontStyle.Regular)
        Dim Fonttitle As Drawing.Font = New Font("Courier New", 10, FontStyle.Bold)


        Dim linehgt As Single = FontSmall.GetHeight(e.Graphics)
        Dim max_width As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim layoutRect As New RectangleF()

        e.Graphics.DrawString("Loading", Fonttitle, Brushes.Black, x0, y)
        y += linehgt
        e.Graphics.DrawString("Type", FontSmall, Brushes.Black, x0, y)
        e.Graphics.DrawString("P,M", FontSmall, Brushes.Black, x1, y)
        e.Graphics.DrawString("w1", FontSmall, Brushes.Black, x2, y)
        e.Graphics.DrawString("w2", FontSmall, Brushes.Black, x3, y)
        e.Graphics.DrawString("dist. a", FontSmall, Brushes.Black, x4, y)
        e.Graphics.DrawString("dist. b", FontSmall, Brushes.Black, x6, y)
        e.Graphics.DrawString("load ", FontSmall, Brushes.Black, x9, y)
        y += linehgt


        ' Runs over loadcomb rows 1 to array_count, and column 2 picks the load type. Types
        ' outside 1 to 4 draw nothing but still advance y by one line.
        For load_no = 1 To array_count
            Select Case loadcomb(load_no, 2)

                Case 1 ' point load
                    e.Graphics.DrawString(("point"), FontSmall, Brushes.Black, x0, y)
                    e.Graphics.DrawString(loadcomb(load_no, 4), FontSmall, Brushes.Black, x1, y)
                    e.Graphics.DrawString(loadcomb(load_no, 5), FontSmall, Brushes.Black, x4, y)
                    ' For a point load, the last column repeats its magnitude from column 4.
                    e.Graphics.DrawString(Format(loadcomb(load_no, 4), "0.00"), FontSmall, Brushes.Black, x9, y)

                Case 2 ' moment
                    e.Graphics.DrawString("moment", FontSmall, Brushes.Black, x0, y)
                    e.Graphics.DrawString(loadcomb(load_no, 4), FontSmall, Brushes.Black, x1, y)
                    e.Graphics.DrawString(loadcomb(load_no, 5), FontSmall, Brushes.Black, x4, y)
                    ' A moment adds no vertical load, so its total is shown as 0.
                    e.Graphics.DrawString("0", FontSmall, Brushes.Black, x9, y)


                Case 3 'UDL
                    e.Graphics.DrawString("UDL", FontSmall, Brushes.Black, x0, y)
                    e.Graphics.DrawString(Format(loadcomb(load_no, 4), "0.0"), FontSmall, Brushes.Black, x2, y)
                    e.Graphics.DrawString(loadcomb(load_no, 5), FontSmall, Brushes.Black, x4, y)
                    e.Graphics.DrawString(loadcomb(load_no, 6), FontSmall, Brushes.Black, x6, y)
                    ' The total is (b − a) × w. For example, a=1, b=4 and w=2.5 give 7.50.
                    e.Graphics.DrawString(Format(((loadcomb(load_no, 6) - loadcomb(load_no, 5)) * loadcomb(load_no, 4)), "0.00"), FontSmall, Brushes.Black, x9, y)

                Case 4 'Trapz
                    e.Graphics.DrawString("Trapz", FontSmall, Brushes.Black, x0, y)
                    e.Graphics.DrawString(loadcomb(load_no, 3), FontSmall, Brushes.Black, x2, y)
                    e.Graphics.DrawString(loadcomb(load_no, 4), FontSmall, Brushes.Black, x3, y)
                    e.Graphics.DrawString(loadcomb(load_no, 5), FontSmall, Brushes.Black, x4, y)
                    e.Graphics.DrawString(loadcomb(load_no, 6), FontSmall, Brushes.Black, x6, y)
                    ' The trapezoid total is (b − a)(w1 + w2)/2. For example, a=0, b=6, w1=2 and
                    ' w2=4 give 18.00.
                    e.Graphics.DrawString(Format(((loadcomb(load_no, 6) - loadcomb(load_no, 5)) * (loadcomb(load_no, 3) + loadcomb(load_no, 4)) / 2), "0.00"), FontSmall, Brushes.Black, x9, y)

            End Select

            y += linehgt
        Next

        e.Graphics.DrawString("Load summation, all loads  = ", FontSmall, Brushes.Black, x4, y)
        ' The grand total is the shear at the first point minus the shear at the last point. For
        ' example, 10 and −8 give 18.00.
        e.Graphics.DrawString(Format(SF_tot(1) - SF_tot(i_points), "0.00"), FontSmall, Brushes.Black, x9, y)
        FontSmall.Dispose()
        Fonttitle.Dispose()


    End Sub

    ''' <summary>
    ''' Clears the error label, then rejects a non-positive span and six end-condition pairs. It
    ''' stops at the first failure. It only ever sets HaveError to True, so the caller must start
    ''' the flag at False.
    ''' </summary>
    Private Sub CheckStructure(ByRef HaveError As Boolean)
        DisplayError(lbl_error, "CLEAR")

        If Me.mSpan <= 0 Then
            DisplayError(lbl_error, "span <= 0")
            HaveError = True
            Exit Sub

        End If

        ' Any end-condition pair not tested below passes the check.
        If ec_start = "free" And ec_end = "free" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        End If
        If ec_start = "free" And ec_end = "pin" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        End If
        If ec_start = "pin" And ec_end = "free" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        End If

        If ec_start = "slide" And ec_end = "free" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        End If
        If ec_start = "slide" And ec_end = "slide" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        End If
        If ec_start = "free" And ec_end = "slide" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
            Exit Sub
        End If

    End Sub

    Private Sub Recalculate_All()
        Dim BeamLoad As BeamLoad
        Dim i As Short
        Dim instr As String

        ' Skips the analysis while the form is still being set up, so control events raised during
        ' setup do nothing.
        If Me.IsInitialising Then Exit Sub
        Dim HaveError As Boolean = False


        CheckStructure(HaveError)
        ' CheckLoads runs even when the structure check has failed. The flag is tested only after
        ' both checks.
        CheckLoads(Me.mcLoads, HaveError)
        If HaveError Then Exit Sub

        ' make deep copy of loads for analysis. This allows for easy calculation of self weight
        Me.mcLoadsAnalysis = New Collection

        ' The analysis collection is rebuilt on every run, so a self-weight load added last time
        ' is not carried over. Collection items are numbered from 1.
        For i = 1 To Me.mcLoads.Count
            BeamLoad = Me.mcLoads.Item(i)
            Me.mcLoadsAnalysis.Add(BeamLoad)
        Next


        If mAddSelfWeight Then
            With mLoadSelfWeight
                ' The self weight gets the index one past the user loads, and that index as a
                ' string is its collection key.
                .Index = Me.mcLoads.Count + 1
                .Key = 3 ' UDL type 
                ' Self weight is a uniform load of unit weight × area over the full span, from 0
                ' to mSpan, with UDL2 equal to UDL1.
                .UDL1 = mwSteel * mArea
                .UDL2 = mLoadSelfWeight.UDL1
                .Dist_a = 0
                .Dist_b = mSpan
                .IsSelfWeight = True ' used to calculate deflection factor - not to be used for mass calcs
            End With
            mcLoadsAnalysis.Add(mLoadSelfWeight, CStr(mLoadSelfWeight.Index))
        End If
        ' mcLoadsAnalysis is now a copy of the actual loads


        LoadArrayFromCollection()

        ''''''' calculate load comb for display purposes
        ReDim SF_tot(i_points)
        ' The result arrays are sized to i_points and cleared before stiff_analysis fills them.
        ReDim BM_tot(i_points)
        ReDim delta_tot(i_points)

        ' The bending axis option picks which second moment of area stiff_analysis uses.
        If optBendingMajor.Checked Then
            mIbend = mIxx
        Else
            mIbend = mIyy
        End If
        stiff_analysis()
        natural_freq()

        ' A zero period would make the divisions below fail, so only the seconds are shown.
        ' Otherwise the frequency is 1/T and the angular frequency is 2π/T. For example, T=0.25
        ' gives 4.000 Hz and 25.133 rad/sec.
        If period = 0 Then
            instr = "First mode." & vbCrLf
            instr = instr & Format(period, "0.000") & " secs"
            Me.lbl_period.Text = instr
        Else
            instr = "First mode." & vbCrLf
            instr = instr & Format(period, "0.000") & " secs" & vbCrLf
            instr = instr & Format(1 / period, "0.000") & " Hz" & vbCrLf
            instr = instr & Format(2 * 3.1415927F / period, "0.000") & " rad/sec"
            Me.lbl_period.Text = instr
        End If

        Me.pic_comb.Image = CombinationsBMP(Me.pic_comb.Width, Me.pic_comb.Height, False, False, False)
        Me.pic_SFD.Image = ShearForceBMP(pic_SFD.Width, pic_SFD.Height, False)
        Me.pic_BMD.Image = BendingMomentBMP(pic_BMD.Width, pic_BMD.Height, False, True)

        ' The cursor starts at the point index of maximum moment.
        Me.hsc_cursor.Value = Me.max_mom_loc

        ' The distance is (index − 1)/(i_points − 1) × span. For example, index 51 of 101 on an 8
        ' m span gives 4.00.
        Me.lbl_dist.Text = Format(((hsc_cursor.Value - 1) / (Me.i_points - 1)) * mSpan, "#0.00")
        Me.lbl_shear.Text = Format(Me.SF_tot(Me.hsc_cursor.Value), "#0.00")
        ' The moment is scaled by mBMplot, and the deflection shown is delta_tot divided by mcvL.
        Me.lbl_moment.Text = Format(mBMplot * Me.BM_tot(Me.hsc_cursor.Value), "#0.00")
        Me.lbl_deflection.Text = Format(Me.delta_tot(Me.hsc_cursor.Value) / mcvL, "#0.00")
        Me.lbl_rotation.Text = Format(Me.rotation_tot(Me.hsc_cursor.Value), "#0.000E+00")

    End Sub

End Class
End Namespace
