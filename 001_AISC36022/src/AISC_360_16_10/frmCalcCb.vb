Namespace AISC_360_16_10
Public Class frmCalcCb

    Private mMa As Double
    Private mMb As Double
    Private mMc As Double
    Private mMmax As Double

    Private mCb1 As Double
    Private mCb2 As Double
    Private mCb3 As Double

    Private mS As New cSectionProperties

    ''' <summary>
    ''' Starts True to match optCurvatureSingle being checked in the designer.
    ''' </summary>
    Private mIsSingleCurvature As Boolean = True


    ''' <summary>
    ''' Replaces the default empty section, so Calculate needs it set for the I-shape
    ''' double-curvature case.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property

    Private m_Lb As Double

    Public WriteOnly Property Lb() As Double
        Set(ByVal value As Double)
            Me.m_Lb = value
        End Set
    End Property


    ''' <summary>
    ''' Reads the cached moment fields, so results follow the last text typed. Equal moments M
    ''' everywhere give 12.5M/12.5M = 1.0. If every moment is zero, F1-1 is 0/0 and shows NaN.
    ''' </summary>
    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click

        '---(F1-1)                            
        mCb1 = 12.5 * mMmax / (2.5 * mMmax + 3 * mMa + 4 * mMb + 3 * mMc)

        '---(C-F1-2b)    
        mCb2 = 4 * mMmax / Math.Sqrt(mMmax ^ 2 + 4 * mMa ^ 2 + 7 * mMb ^ 2 + 4 * mMc ^ 2)

        '---(C-F1-4) For singly symmetric members, Rm should be as follows:
        '    1. Rm = 1.0 for cases in which the curvature is in single curvature.
        '    2. Rm = 1.0 for cases in which the curvature is in double curvature where both the compression and tension flanges are symmetric about the 
        '       x-x axis or the compression flange is the larger flange.
        '    3. For singly symmetric I-shaped members bend in double curvature about the major axis, such that the compression flange is the smaller flange 
        '       over the entire unbraced length, use the following equation to calculate Rm:
        Dim Rm As Double

        ' The shape must match "I" exactly; every other shape gets Rm = 1.
        If mS.Shape = "I" Then

            If mIsSingleCurvature = True Then
                Rm = 1
            Else

                'Width of the compression flange
                Dim Bfc As Double
                ' Any value other than 1 selects flange 2 as the compression flange.
                If mS.CompressionFlangeIs = 1 Then
                    Bfc = mS.Bflange1
                Else
                    Bfc = mS.Bflange2
                End If
                'Thickness of the compression flange
                Dim Tfc As Double
                If mS.CompressionFlangeIs = 1 Then
                    Tfc = mS.Tflange1
                Else
                    Tfc = mS.Tflange2
                End If

                ' Iyc is taken from the compression flange alone. Iyc/Iyy = 0.5 gives Rm = 1.0,
                ' while 0.3 gives Rm = 0.5 + 2*0.09 = 0.68.
                Dim Iyc As Double = Tfc * Bfc ^ 3 / 12
                Dim Af As Double = Iyc / mS.Iyy
                Rm = Math.Min(0.5 + 2 * Af ^ 2, 1)
            End If

        Else
            Rm = 1
        End If

        mCb3 = mCb1 * Rm

        ' Only the Rm-modified value is capped at 3; the F1-1 and C-F1-2b results are shown
        ' uncapped.
        mCb3 = Math.Min(mCb3, 3)

        lblResult1.Text = "(F1-1)       Cb = " & mCb1.ToString("0.00")
        lblResult2.Text = "(C-F1-2b)  Cb = " & mCb2.ToString("0.00")
        lblResult3.Text = "(C-F1-3)    Cb = " & mCb3.ToString("0.00") & " (<=3).  Rm = " & Rm.ToString("0.00")


    End Sub

    Private Sub txtMa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMa.TextChanged

        ' Val reads the leading number and gives 0 for non-numeric text. Abs makes the formulas
        ' use magnitudes only, so sign is ignored.
        mMa = Math.Abs(Val(txtMa.Text))

    End Sub

    Private Sub txtMb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMb.TextChanged
        mMb = Math.Abs(Val(txtMb.Text))

    End Sub

    Private Sub txtMc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMc.TextChanged

        mMc = Math.Abs(Val(txtMc.Text))

    End Sub

    Private Sub txtMmax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMmax.TextChanged

        mMmax = Math.Abs(Val(txtMmax.Text))

    End Sub

    Private Sub frmCalcCb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim text As String
        text = "F1. User Note: For doubly symmetric members with no transverse loading "
        text = text & "between brace points, Equation F1-1 reduces to:" & vbCrLf & vbCrLf
        text = text & " 1.0 for the case of equal end "
        text = text & "moments of opposite sign (uniform moment), " & vbCrLf & vbCrLf
        text = text & " 2.27 for the case of equal end "
        text = text & "moments of the same sign (reverse curvature bending), " & vbCrLf & vbCrLf
        text = text & " and to 1.67 when one end moment equals zero. " & vbCrLf & vbCrLf
        text = text & "For singly symmetric members, a more detailed "
        text = text & "analysis for Cb is presented in the Commentary. The Commentary provides "
        text = text & "additional equations for Cb that provide improved characterization of the "
        text = text & "effects of a variety of member boundary conditions. " & vbCrLf & vbCrLf
        text = text & "For cantilevers where warping is prevented at the support and where the free end is unbraced, Cb = 1.0."


        lblNote.Text = text



    End Sub

    ''' <summary>
    ''' Unchecking Single raises this event too, so this handler alone tracks both buttons.
    ''' </summary>
    Private Sub optCurvatureSingle_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCurvatureSingle.CheckedChanged

        If optCurvatureSingle.Checked = True Then
            mIsSingleCurvature = True
        Else
            mIsSingleCurvature = False
        End If

    End Sub

    Private Sub optCurvatureDouble_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCurvatureDouble.CheckedChanged
    End Sub
End Class
End Namespace
