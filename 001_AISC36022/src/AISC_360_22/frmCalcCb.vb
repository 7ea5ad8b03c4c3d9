' Computes the lateral-torsional buckling factor Cb in three ways from four moment values typed
' into text boxes, plus section geometry that the caller passes in through Section. Each
' TextChanged handler keeps the absolute value of its box in a field. The curvature option sets a
' flag. The Calculate click reads all of these fields and writes three results to labels. Section
' should be set before Calculate for I-shapes, because the flange sizes and Iyy are read from it;
' otherwise the default instance is used.
Namespace AISC_360_22
Public Class frmCalcCb
    ''' <summary>
    ''' Moment fields always hold magnitudes, because the TextChanged handlers drop the sign.
    ''' </summary>
    Dim mMa As Double
    Dim mMb As Double
    Dim mMc As Double
    Dim mMmax As Double
    Dim mCb1 As Double
    Dim mCb2 As Double
    Dim mCb3 As Double
    ''' <summary>
    ''' Default instance that stays in use until the Section setter replaces it.
    ''' </summary>
    Dim mS As New cSectionProperties
    ''' <summary>
    ''' Bending curvature - single/double.  Optional. Used to calculate Cb3
    ''' </summary>
    Dim mIsSingleCurvature As Boolean = True

    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property
    Dim m_Lb As Double
    Public WriteOnly Property Lb As Double

        Set(value As Double)
            m_Lb = value
        End Set
    End Property

    ''' <summary>
    ''' Example with equal moments Ma=Mb=Mc=Mmax: Cb1 = 12.5/(2.5+3+4+3) = 1.0. If all four moments
    ''' are zero, both formulas divide 0 by 0 and the labels show NaN.
    ''' </summary>
    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        'calculate 3 cases: equation F1-1, C-F1-2b, C-F1-3
        mCb1 = 12.5 * mMmax / (2.5 * mMmax + 3 * mMa + 4 * mMb + 3 * mMc)
        '
        ' equation C-F1-2b:     Cb = 4Mmax / sqrt(Mmax^2 + 4Ma^2 + 7Mb^2 + 4Mc^2)
        '
        mCb2 = 4 * mMmax / Math.Sqrt(mMmax ^ 2 + 4 * mMa ^ 2 + 7 * mMb ^ 2 + 4 * mMc ^ 2)
        '
        ' equation C-F1-3:     Cb = Cb1 * Rm
        '                      where, Rm = 0.5+2[Iyc/Iy]^2 I-shape
        '

        Dim Iyc As Double
        Dim yc As Double
        Dim Bf As Double
        Dim Tf As Double
        Dim Rm As Double
        If mS.Shape = "I" Then
            If mIsSingleCurvature = True Then
                Rm = 1
            Else
                ' A CompressionFlangeIs of 1 selects flange 1; any other value selects flange 2.
                If mS.CompressionFlangeIs = 1 Then
                    Bf = mS.Bflange1
                Else
                    Bf = mS.Bflange2
                End If
                If mS.CompressionFlangeIs = 1 Then
                    Tf = mS.Tflange1
                Else
                    Tf = mS.Tflange2
                End If
                ' Weak-axis inertia of the compression flange alone, treated as a rectangle of
                ' thickness Tf and width Bf.
                Iyc = Tf * Bf ^ 3 / 12
                yc = Iyc / mS.Iyy
                ' For a doubly symmetric I, Iyc is about Iy/2, so yc = 0.5 and Rm = 0.5+2(0.25) =
                ' 1.0. Min caps Rm at 1, so Rm falls between 0.5 and 1.
                Rm = Math.Min(0.5 + 2 * yc ^ 2, 1)
            End If
        Else
            Rm = 1      'double-channel
        End If
        mCb3 = mCb1 * Rm
        ' The C-F1-3 result is capped at 3.0, which the label reports as "(<=3)".
        mCb3 = Math.Min(mCb3, 3.0)

        lblResult1.Text = "(F1-1)       Cb = " & mCb1.ToString("0.00")
        lblResult2.Text = "(C-F1-2b)  Cb = " & mCb2.ToString("0.00")
        lblResult3.Text = "(C-F1-3)    Cb = " & mCb3.ToString("0.00") & " (<=3).  Rm = " & Rm.ToString("0.00")
    End Sub


    Private Sub txtMa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMa.TextChanged
        ' Val reads the leading numeric part of the text and returns 0 for empty or non-numeric
        ' text.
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

    Private Sub frmCalcCb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '        F1. Transverse loading between brace points
        '

        Dim strNote As String
        strNote = "F1. User Note: For doubly symmetric members with no transverse loading "
        strNote = strNote & "between brace points, Equation F1-1 reduces to:" & vbCrLf & vbCrLf & " 1.0 for the case of equal end "
        strNote = strNote & "moments of opposite sign (uniform moment), " & vbCrLf & vbCrLf & " 2.27 for the case of equal end "
        strNote = strNote & "moments of the same sign (reverse curvature bending), " & vbCrLf & vbCrLf & " and to 1.67 when one end moment equals zero. " & vbCrLf & vbCrLf
        strNote = strNote & "For singly symmetric members, a more detailed "
        strNote = strNote & "analysis for Cb is presented in the Commentary. The Commentary provides "
        strNote = strNote & "additional equations for Cb that provide improved characterization of the "
        strNote = strNote & "effects of a variety of member boundary conditions. " & vbCrLf & vbCrLf
        strNote = strNote & "For cantilevers where warping is prevented at the support and where the free end is unbraced, Cb = 1.0."
        ' Static guidance text shown beside the inputs; it is not used in any calculation.
        lblNote.Text = strNote

    End Sub

    Private Sub optCurvatureSingle_CheckedChanged_1(sender As Object, e As EventArgs) Handles optCurvatureSingle.CheckedChanged
        ' The flag follows only this button's Checked state, so the double-curvature handler has
        ' nothing to set.
        If optCurvatureSingle.Checked = True Then
            mIsSingleCurvature = True
        Else
            mIsSingleCurvature = False
        End If
    End Sub

    Private Sub optCurvatureDouble_CheckedChanged(sender As Object, e As EventArgs) Handles optCurvatureDouble.CheckedChanged

    End Sub
End Class
End Namespace
