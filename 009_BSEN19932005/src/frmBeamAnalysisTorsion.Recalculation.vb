Imports System.Drawing.Drawing2D
Imports System.Math

Partial Friend Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

#Region "Variables"

    'Member variables
    'Analysis

    ''

    'Controls

    ''' <summary>
    ''' HaveError is only ever set to True here, never cleared, so the caller must pass in False.
    ''' The ElseIf chain reports only the first problem found, and the span check runs before any
    ''' end condition check.
    ''' </summary>
    Private Sub CheckStructure(ByRef HaveError As Boolean)
        'Check structure data for errors
        'Set a logical if an error is found

        DisplayError(lbl_error, "CLEAR")
        'check all members (common ones checked first)?
        If mSpan <= 0 Then      'can't have negative or zero span
            DisplayError(lbl_error, "span <= 0")
            HaveError = True
        ElseIf (ec_start = "free") And (ec_end = "free") Then ' structure unstable if ec both free
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf (ec_start = "free") And (ec_end = "pin") Then ' structure unstable
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf (ec_start = "pin") And (ec_end = "free") Then ' structure unstable
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf (ec_start = "slide") And (ec_end = "free") Then ' structure unstable
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf (ec_start = "slide") And (ec_end = "slide") Then ' structure unstable if ec both slide
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        ElseIf (ec_start = "free") And (ec_end = "slide") Then ' structure unstable
            DisplayError(lbl_error, "invalid end conditions")
            HaveError = True
        End If

    End Sub

    Private Sub Recalculate_All()
        'master routine calling others

        If IsInitialising Then Exit Sub

        'General checks
        Dim HaveError As Boolean = False
        CheckStructure(HaveError)
        CheckLoads(mcLoads, HaveError)

        'Exit this routine if have errors 
        If HaveError Then Exit Sub

        'Initialise the analysis loads colllection
        mcLoadsAnalysis = New Collection

        'Copy loads from load collection to load analysis collection
        Dim i As Short
        For i = 1 To mcLoads.Count()
            Dim ld As BeamLoad = CType(mcLoads.Item(i), BeamLoad)
            mcLoadsAnalysis.Add(ld)
        Next

        'Add self weight load to analysis loads collection
        If mAddSelfWeight Then
            ' The index follows the user loads, so with 4 loads the self weight is load 5 with key
            ' "5".
            mLoadSelfWeight.Index = mcLoads.Count + 1
            mLoadSelfWeight.Key = 3
            ' The self weight is a uniform load over the whole span, from 0 to mSpan, with both
            ' end intensities equal to mwSteel times mArea.
            mLoadSelfWeight.UDL1 = mwSteel * mArea
            mLoadSelfWeight.UDL2 = mLoadSelfWeight.UDL1
            mLoadSelfWeight.Dist_a = 0
            mLoadSelfWeight.Dist_b = mSpan
            mLoadSelfWeight.IsSelfWeight = True
            mcLoadsAnalysis.Add(mLoadSelfWeight, CStr(mLoadSelfWeight.Index))
        End If

        'Copy the analysis loads collection to an array
        LoadArrayFromCollection()

        ''initialise results arrays
        ReDim SF_tot(i_points) 'shear force array
        ReDim BM_tot(i_points) 'bending moment array
        ReDim delta_tot(i_points) 'deflection array
        ' The second moment must be chosen before stiff_analysis runs.
        If optBendingMajor.Checked Then
            mIbend = mIxx    'mIxx set in CSframe
        Else
            mIbend = mIyy
        End If

        'stiffness analysis for self weight and displacement at controlled points
        stiff_analysis()
        natural_freq()
        ' This check keeps the Hz and rad/sec lines from dividing by zero. For example, a period
        ' of 0.5 s gives 2.000 Hz and 12.566 rad/sec.
        If period = 0 Then
            lbl_period.Text = "First mode." & vbNewLine & _
                              Format(period, "0.000") & " secs"
        Else
            lbl_period.Text = "First mode." & vbNewLine & _
                              Format(period, "0.000") & " secs" & vbNewLine & _
                              Format(1 / period, "0.000") & " Hz" & vbNewLine & _
                              Format(2 * CSng(PI) / period, "0.000") & " rad/sec"
        End If


        'showing results in pictures
        pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height, False, False, False)
        pic_SFD.Image = ShearForceBMP(pic_SFD.Width, pic_SFD.Height, False)
        pic_BMD.Image = BendingMomentBMP(pic_BMD.Width, pic_BMD.Height, False, True)

        'initialise the cursor hsc_cursor safely
        hsc_cursor.Value = max_mom_loc

        'initialise labels to show value at cursor location
        lbl_dist.Text = Format(((hsc_cursor.Value - 1) / (i_points - 1)) * mSpan, "#0.00")
        lbl_shear.Text = Format(SF_tot(hsc_cursor.Value), "#0.00")
        lbl_moment.Text = Format(BM_tot(hsc_cursor.Value), "#0.00")
        lbl_deflection.Text = Format(delta_tot(hsc_cursor.Value) / mcvL, "#0.000")
        lbl_rotation.Text = Format(rotation_tot(hsc_cursor.Value), "#0.000E+00")

        ''Pass the image and Arrays to the Torsional Form
        '==============================================
        '' Initialise the array
        Dim SFConversion As Double
        Dim BMConversion As Double
        Dim ResultsConversion As Double
        ' For "UK" the location and shear are scaled by 1000 and the moment by 1000000. Otherwise
        ' the location and moment are scaled by 12 and the shear is left as is.
        If mUnits = "UK" Then
            SFConversion = 1000
            ResultsConversion = 1000
            BMConversion = 1000000
        Else
            SFConversion = 12
            ResultsConversion = 1
            BMConversion = 12
        End If
        ReDim mAnalysisArray(i_points, 3)
        For i = 1 To i_points
            mAnalysisArray(i, 1) = ND(i, 1) * SFConversion
            ' Only the size of the shear is passed on; the moment keeps its sign.
            mAnalysisArray(i, 2) = System.Math.Abs(SF_tot(i) * ResultsConversion)
            mAnalysisArray(i, 3) = BM_tot(i) * BMConversion
        Next
        ''Pass the array to the Torsion Form
        frmTorsionDev.AnalysisArray = mAnalysisArray
        frmTorsionDev.ImageLoading = pic_comb.Image
        frmTorsionDev.ImageSF = pic_SFD.Image
        frmTorsionDev.ImageBM = pic_BMD.Image
    End Sub

    
#End Region

End Class
