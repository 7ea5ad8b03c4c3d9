' Prints the beam's load table for a report page and reruns the whole beam analysis when inputs
' change. Recalculate_All checks the span and end conditions through CheckStructure and the loads
' through CheckLoads. It then copies the user loads into a fresh analysis collection, appends a
' self-weight UDL if it is enabled, builds the load arrays, resizes the result arrays, and runs
' the stiffness and natural-frequency analysis before redrawing the diagrams and readouts.
' PrintLoadData takes the load rows, their count and the shear totals from shared fields, not from
' parameters.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports Microsoft.Win32

Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' y is advanced by one line height for the title, the header and each load row, but not past
    ''' the final summation row, so on return it still points at that row.
    ''' </summary>
    Private Sub PrintLoadData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        ' Prints the location of the loads in terms of axis A-A (and B-B where necessary)


        '-------------------------------------------------------------------------------
        Dim colwidth As Integer       'width of each column
        Dim X_LR As Integer           'Left Boundary of margin
        Dim X0, X1, X2, X3, X4, X5, X6, X7, X8, X9 As Single  ' x axis points for columns
        Dim i As Short
        ' try defining the tabs
        colwidth = e.MarginBounds.Width / 10
        X_LR = e.MarginBounds.X
        X0 = X_LR
        X1 = X_LR + colwidth
        X2 = X_LR + 2 * colwidth
        X3 = X_LR + 3 * colwidth
        X4 = X_LR + 4 * colwidth
        X5 = X_LR + 5 * colwidth
        X6 = X_LR + 6 * colwidth
        X7 = X_LR + 7 * colwidth
        X8 = X_LR + 8 * colwidth
        X9 = X_LR + 9 * colwidth
        '=================================================================================
        ' Print fonts
        '=================================================================================
        Dim font1 As New Font("Courier New", 10, FontStyle.Regular)
        Dim font3 As New Font("Courier New", 10, FontStyle.Bold)
        Dim H1 As Single = font1.GetHeight(e.Graphics)
        Dim headerSize As New SizeF(e.MarginBounds.X, CSng(e.MarginBounds.Y))
        Dim headerRect As New RectangleF
        ' Print line heading
        e.Graphics.DrawString("Loading", font3, Brushes.Black, X0, y)
        y = y + H1
        ' Print Output headers
        e.Graphics.DrawString("Type", font1, Brushes.Black, X0, y)
        e.Graphics.DrawString("P,M", font1, Brushes.Black, X1, y)
        e.Graphics.DrawString("w1", font1, Brushes.Black, X2, y)
        e.Graphics.DrawString("w2", font1, Brushes.Black, X3, y)
        e.Graphics.DrawString("dist. a", font1, Brushes.Black, X4, y)
        e.Graphics.DrawString("dist. b", font1, Brushes.Black, X6, y)
        e.Graphics.DrawString("load ", font1, Brushes.Black, X8, y)
        y = y + H1
        ' now print the actual loads
        For i = 1 To array_count
            ' Column 2 of each loadcomb row holds the type code 1 to 4; any other code prints
            ' nothing on that row, yet y still advances below.
            Select Case loadcomb(i, 2)  'swtich on load type
                Case 1  ' point load
                    e.Graphics.DrawString("point", font1, Brushes.Black, X0, y)
                    e.Graphics.DrawString(loadcomb(i, 4), font1, Brushes.Black, X1, y)
                    e.Graphics.DrawString(loadcomb(i, 5), font1, Brushes.Black, X4, y)
                    e.Graphics.DrawString(Format(loadcomb(i, 4), "0.00"), font1, Brushes.Black, X8, y)
                Case 2    ' moment
                    e.Graphics.DrawString("moment", font1, Brushes.Black, X0, y)
                    e.Graphics.DrawString(loadcomb(i, 4), font1, Brushes.Black, X1, y)
                    e.Graphics.DrawString(loadcomb(i, 5), font1, Brushes.Black, X4, y)
                    ' A moment adds no vertical force, so its load total is printed as zero.
                    e.Graphics.DrawString("0", font1, Brushes.Black, X8, y)
                Case 3    ' udl
                    e.Graphics.DrawString("UDL", font1, Brushes.Black, X0, y)
                    e.Graphics.DrawString(Format(loadcomb(i, 4), "0.0"), font1, Brushes.Black, X2, y)
                    e.Graphics.DrawString(loadcomb(i, 5), font1, Brushes.Black, X4, y)
                    e.Graphics.DrawString(loadcomb(i, 6), font1, Brushes.Black, X6, y)
                    ' The UDL total is intensity times loaded length, e.g. w=2.5 from a=1 to b=5
                    ' gives (5-1)*2.5 = 10.00.
                    e.Graphics.DrawString(Format((loadcomb(i, 6) - loadcomb(i, 5)) * (loadcomb(i, 4)), "0.00"), font1, Brushes.Black, X8, y)
                Case 4    ' trapz
                    e.Graphics.DrawString("Trapz", font1, Brushes.Black, X0, y)
                    e.Graphics.DrawString(loadcomb(i, 3), font1, Brushes.Black, X2, y)
                    e.Graphics.DrawString(loadcomb(i, 4), font1, Brushes.Black, X3, y)
                    e.Graphics.DrawString(loadcomb(i, 5), font1, Brushes.Black, X4, y)
                    e.Graphics.DrawString(loadcomb(i, 6), font1, Brushes.Black, X6, y)
                    ' The trapezoid total is loaded length times mean intensity, e.g. w1=2, w2=4
                    ' from 0 to 3 gives 3*(2+4)/2 = 9.00.
                    e.Graphics.DrawString(Format((loadcomb(i, 6) - loadcomb(i, 5)) * (loadcomb(i, 3) + loadcomb(i, 4)) / 2, "0.00"), font1, Brushes.Black, X8, y)
            End Select
            y = y + H1

        Next i

        e.Graphics.DrawString("Load summation, all loads  = ", font1, Brushes.Black, X4, y)
        ' The summation is the change in total shear between the first and last stations, not a
        ' sum of the rows above.
        e.Graphics.DrawString(Format(SF_tot(1) - SF_tot(i_points), "0.00"), font1, Brushes.Black, X8, y)
        font1.Dispose()
        font3.Dispose()

    End Sub

    Private Sub CheckStructure(ByRef HaveError As Boolean)

        ' Clearing first means a valid structure leaves the error label empty.
        DisplayError(lbl_error, "CLEAR")

        ' The ElseIf chain reports only the first failure. HaveError is only ever set to True
        ' here, so the caller can combine this check with CheckLoads in one flag.
        If mSpan <= 0# Then
            DisplayError(lbl_error, "span <= 0")
            HaveError = True
        ElseIf ec_start = "free" And ec_end = "free" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf ec_start = "free" And ec_end = "pin" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf ec_start = "pin" And ec_end = "free" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf ec_start = "slide" And ec_end = "free" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf ec_start = "slide" And ec_end = "slide" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf ec_start = "free" And ec_end = "slide" Then
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        End If

    End Sub

    Private Sub Recalculate_All()

        Dim HaveError As Boolean

        ' Returns while IsInitialising is set, so changes raised during setup do not start an
        ' analysis.
        If IsInitialising Then
            Exit Sub
        End If

        Call CheckStructure(HaveError)

        Call CheckLoads(mcLoads, HaveError)

        If HaveError Then
            Exit Sub
        End If

        Dim s As String
        Dim load As BeamLoad

        Dim count As Short

        ' The collection is rebuilt each time, so a self-weight entry from an earlier run never
        ' builds up and mcLoads itself is never changed.
        mcLoadsAnalysis = New Collection


        For count = 1 To mcLoads.Count()
            load = CType(mcLoads.Item(count), BeamLoad)
            mcLoadsAnalysis.Add(load)
        Next

        If mAddSelfWeight Then
            With mLoadSelfWeight
                ' The self-weight gets the index after the last user load and spans the whole beam
                ' at steel weight times area, e.g. 77 * 0.01 = 0.77 per unit length.
                .Index = mcLoads.Count + 1
                .Key = frmBeamAnalysisUnits.BeamLoad.enumLoadType.tlUDL
                .UDL1 = mwSteel * mArea
                .UDL2 = .UDL1
                .Dist_a = 0.0
                .Dist_b = mSpan
                .IsSelfWeight = True
            End With

            ' Only the self-weight entry is added with a key, taken from its index as a string.
            mcLoadsAnalysis.Add(mLoadSelfWeight, CType(mLoadSelfWeight.Index, String))

        End If


        Call LoadArrayFromCollection()

        ' ReDim without Preserve discards the previous results and sizes each array for i_points
        ' stations.
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)
        ReDim delta_tot(i_points)

        'select the correct value of Ixx
        If optBendingMajor.Checked = True Then
            mIbend = mIxx
        Else
            mIbend = mIyy
        End If


        Call stiff_analysis()

        Call natural_freq()

        ' A zero period would divide by zero in the frequency lines, so only the period is shown.
        ' A period of 0.5 s gives 2.000 Hz and 12.566 rad/sec.
        If period = 0.0 Then
            s = "First mode." & vbNewLine
            s = s & Format(period, "0.000") & " secs"
            lbl_period.Text = s
        Else
            s = "First mode." & vbNewLine
            s = s & Format(period, "0.000") & " secs" & vbNewLine
            s = s & Format(1 / period, "0.000") & " Hz" & vbNewLine
            s = s & Format(2 * 3.1415927F / period, "0.000") & " rad/sec"
            lbl_period.Text = s
        End If

        pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        pic_SFD.Image = ShearForceBMP(pic_SFD.Width, pic_SFD.Height, False)
        pic_BMD.Image = BendingMomentBMP(pic_BMD.Width, pic_BMD.Height, False, True)


        ' The readouts start at the station of maximum moment. Its distance is
        ' (station-1)/(i_points-1) times the span, e.g. station 51 of 101 on a 6 span gives 3.00.
        ' The moment is scaled by mBMplot and the deflection divided by mcvL.
        hsc_cursor.Value = max_mom_loc
        lbl_dist.Text = Format(((hsc_cursor.Value - 1) / (i_points - 1)) * mSpan, "#0.00")
        lbl_shear.Text = Format(SF_tot(hsc_cursor.Value), "#0.00")
        lbl_moment.Text = Format(mBMplot * BM_tot(hsc_cursor.Value), "#0.00")
        lbl_deflection.Text = Format((delta_tot(hsc_cursor.Value)) / mcvL, "#0.00")
        lbl_rotation.Text = Format(rotation_tot(hsc_cursor.Value), "#0.000E+00")

    End Sub


End Class
