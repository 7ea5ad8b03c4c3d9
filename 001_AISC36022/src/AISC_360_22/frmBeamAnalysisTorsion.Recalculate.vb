' Recalculates the beam analysis and refreshes the form. Span and end conditions are checked
' first, then the loads. If all checks pass, the user loads are copied into a fresh analysis
' collection, with an optional full-span self-weight load added. Then the stiffness analysis and
' natural frequency run, and the diagrams and cursor labels are filled in. Finally, scaled results
' and the diagram images are handed to frmTorsionDev.
Imports System.Math

Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops at the first failure, so only one message is shown. HaveError is only ever set True
    ''' here, never reset, so the caller must pass in False.
    ''' </summary>
    Private Sub CheckStructure(ByRef HaveError As Boolean)
        DisplayError(lbl_error, "CLEAR")

        If mSpan <= 0# Then
            DisplayError(lbl_error, "span <= 0")
            HaveError = True
            Exit Sub
        End If

        ' Each rejected start/end pair is listed separately. Pairs not listed, such as free with
        ' fixed, pass.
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
        Dim load_1 As BeamLoad
        Dim i As Short
        Dim mtext As String
        ' Skips all work while the form is still loading its controls.
        If IsInitialising Then Return
        Dim HaveError As Boolean = False
        CheckStructure(HaveError)
        ' CheckLoads runs even when CheckStructure has already failed, and either one can set the
        ' flag.
        CheckLoads(mcLoads, HaveError)
        If HaveError Then Exit Sub
        ' Rebuilt on each run so that self-weight is never added twice.
        mcLoadsAnalysis = New Collection
        For i = 1 To mcLoads.Count()
            Dim objNextLoad As BeamLoad = mcLoads.Item(i)
            load_1 = objNextLoad
            mcLoadsAnalysis.Add(load_1)
        Next
        If mAddSelfWeight = True Then
            With mLoadSelfWeight
                ' Given the index one past the user loads and keyed by that index as a string.
                .Index = mcLoads.Count() + 1
                .Key = 3
                ' Unit weight times area gives a uniform load (UDL2 equals UDL1) from 0 to the
                ' full span.
                .UDL1 = mwSteel * mArea
                .UDL2 = .UDL1
                .Dist_a = 0.0
                .Dist_b = mSpan

                .IsSelfWeight = True
            End With
            mcLoadsAnalysis.Add(mLoadSelfWeight, CStr(mLoadSelfWeight.Index))
        End If

        LoadArrayFromCollection()

        ReDim SF_tot(i_points), BM_tot(i_points), delta_tot(i_points)

        ' The second moment of area must be chosen before stiff_analysis uses mIbend.
        If optBendingMajor.Checked Then mIbend = mIxx Else mIbend = mIyy
        stiff_analysis()
        natural_freq()
        ' A zero period shows seconds only, which avoids dividing by zero for Hz.
        If period = 0.0 Then
            mtext = "First mode." & vbCrLf
            mtext = mtext & Format(period, "0.000") & " secs"
            lbl_period.Text = mtext
        Else
            mtext = "First mode." & vbCrLf
            mtext = mtext & Format(period, "0.000") & " secs" & vbCrLf
            mtext = mtext & Format(1.0# / period, "0.000") & " Hz" & vbCrLf
            ' Angular frequency is 2π divided by the period; for example, a period of 0.5 gives 2
            ' Hz and 12.566 rad/sec.
            mtext = mtext & Format(CSng(2.0# * PI) / period, "0.000") & " rad/sec"
            lbl_period.Text = mtext
        End If

        pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        pic_SFD.Image = ShearForceBMP(pic_SFD.Width, pic_SFD.Height, False)
        pic_BMD.Image = BendingMomentBMP(pic_BMD.Width, pic_BMD.Height, False, True)


        ' The cursor opens at the point of maximum moment. For example, with 101 points, index 51
        ' on a 6 span reads 3.00.
        hsc_cursor.Value = max_mom_loc
        lbl_dist.Text = Format(((hsc_cursor.Value - 1) / (i_points - 1)) * mSpan, "#0.00")
        lbl_shear.Text = Format(SF_tot(hsc_cursor.Value), "#0.00")
        lbl_moment.Text = Format(BM_tot(hsc_cursor.Value), "#0.00")
        lbl_deflection.Text = Format(delta_tot(hsc_cursor.Value) / mcvL, "#0.000")
        lbl_rotation.Text = Format(rotation_tot(hsc_cursor.Value), "#0.000E+00")
        Dim disp_fac As Double
        Dim shear_factor As Double
        Dim moment_factor As Double
        ' Result columns are scaled by 1000, 1000 and 1000000 for "UK", and by 12, 1 and 12
        ' otherwise.
        If mUnits = "UK" Then
            disp_fac = 1000.0#
            shear_factor = 1000.0#
            moment_factor = 1000000.0#
        Else
            disp_fac = 12.0#
            shear_factor = 1.0#
            moment_factor = 12.0#
        End If


        ReDim mAnalysisArray(i_points, 3)
        For i = 1 To i_points
            mAnalysisArray(i, 1) = ND(i, 1) * disp_fac
            ' Shear is stored as a magnitude, while moment keeps its sign.
            mAnalysisArray(i, 2) = Abs(SF_tot(i) * shear_factor)
            mAnalysisArray(i, 3) = BM_tot(i) * moment_factor
        Next

        frmTorsionDev.AnalysisArray = mAnalysisArray
        frmTorsionDev.ImageLoading = pic_comb.Image
        frmTorsionDev.ImageSF = pic_SFD.Image
        frmTorsionDev.ImageBM = pic_BMD.Image

    End Sub

End Class
End Namespace
