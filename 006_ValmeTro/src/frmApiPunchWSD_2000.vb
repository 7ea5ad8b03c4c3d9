' Writes a joint's Q factors and code-check results as formatted text into a Word document through
' the late-bound selection object held in mobjWord. Both methods read values already stored in the
' form's fields, such as the interaction ratios, overlap data, unit system and Q factors, and
' change none of them. Each method types at the current selection, which moves forward as text is
' added, so the report sections appear in the order the methods are called. Bold and underline are
' switched on before a heading or verdict and off afterwards, so formatting does not carry over
' into later text.
Imports System.Math
Imports System.Runtime.InteropServices.Marshal
Imports _SecureOnCloudClient_

Partial Friend Class frmApiPunchWSD_2000
    Inherits Form

    '=======================================================================================
#Region " Private constants "
    '=======================================================================================

    '=======================================================================================
#End Region

    '=======================================================================================
#Region " Private Variables "
    '=======================================================================================

    'word

    '=======================================================================================
#End Region

    '=======================================================================================
#Region " Private Methods "
    '=======================================================================================

    Private Sub PrintCodeCheckWord()

        Dim SS As String
        Dim StSt As String
        Dim KsiK As String
        Dim KLf As String

        ' Any mUnits value other than "US" falls to SI labels, so the force suffix SS becomes kip
        ' or kN.
        If mUnits = "US" Then
            StSt = "  in"
            SS = "  kip"
            KsiK = " kip-in"
            KLf = " ksi"
        Else
            StSt = "  mm"
            SS = "  kN"
            KsiK = " kNm"
            KLf = " MPa"
        End If

        ' Text typed at the selection takes the font settings in force at that moment, which is
        ' why Bold is set before the heading and cleared straight after it.
        Dim myRange As Object = mobjWord.selection
        myRange.Font.Bold = True
        myRange.typetext("Code check results" & vbCrLf)
        myRange.Font.Bold = False

        ' A zero mOverlap reports the three Section 4 ratios, and any other value reports the
        ' overlapped-brace check instead.
        If mOverlap = 0 Then 'no overlap
            myRange.typetext("Section 4 equations" & vbCrLf)
            myRange.typetext("eq (4.1-1)    = " & Format(mIR1, "#0.00") & vbCrLf)
            myRange.typetext("eq (4.3.1-3a) = ")
            ' Each sum is printed with its two terms, so mIR2 = 0.40 and mIR3 = 0.55 come out as
            ' "0.40 + 0.55 = 0.95".
            myRange.typetext(Format(mIR2, "#0.00") & " + " & Format(mIR3, "#0.00") & " = ")
            myRange.typetext(Format(mIR2 + mIR3, "#0.00") & vbCrLf)
            myRange.typetext("eq (4.3.1-3b) = ")
            myRange.typetext(Format(mIR4, "#0.00") & " + " & Format(mIR5, "#0.00") & " = ")
            myRange.typetext(Format(mIR4 + mIR5, "#0.00") & vbCrLf)
            myRange.typetext(vbCrLf & vbCrLf)
            myRange.Font.Bold = True
            ' The joint passes only if mIR1 and both sums are each below 1.0, so a ratio of
            ' exactly 1.00 fails.
            If mIR1 < 1.0 And (mIR2 + mIR3) < 1.0 And (mIR4 + mIR5) < 1.0 Then
                myRange.typetext(vbTab & vbTab & vbTab & vbTab)
                myRange.Font.underline = True
                myRange.typetext("Joint  O.K ")
            Else
                myRange.typetext(vbTab & vbTab & " Joint  FAILS")
            End If
            myRange.Font.Bold = False
            ' Underline is cleared on both paths, including the fail path where it was never set,
            ' so no later text is underlined.
            myRange.Font.underline = False
        Else
            myRange.typetext("Joint braces are overlapped." & vbCrLf)
            ' The overlap lengths are joined as they stand with no Format call, so their decimals
            ' depend on the stored values.
            myRange.typetext("length l1 (brace to chord contact)  = " & mOverlapL1 & vbCrLf)
            myRange.typetext("length l2 (projected chord length)   = " & mOverlapL2 & vbCrLf & vbCrLf)
            myRange.typetext("In plane and out of plane moments are deemed to be insignificant." & vbCrLf)
            myRange.typetext("Perpendicular component of brace load =")
            myRange.typetext(Format(mBraceAxPerp, "###0.0") & SS & vbCrLf & vbCrLf)
            myRange.typetext("eq (4.3.2-1)" & vbCrLf)
            myRange.typetext("Allowable axial component perpendicular to chord = ")
            myRange.typetext(Format(mOverlapAllowP, "###0.0") & SS & vbCrLf & vbCrLf)
            myRange.typetext("interaction ratio = " & Format(mIR_Olap, "#0.00") & vbCrLf)
            myRange.typetext(vbCrLf & vbCrLf)
            myRange.Font.Bold = True
            ' Here the verdict depends on the single overlap ratio alone, and a value of 1.0 or
            ' more fails.
            If mIR_Olap < 1.0 Then
                myRange.typetext(vbTab & vbTab & vbTab & vbTab)
                myRange.Font.underline = True
                myRange.typetext("Joint  O.K ")
            Else
                myRange.typetext(vbTab & vbTab & " Joint  FAILS")
            End If
            myRange.Font.Bold = False
            myRange.Font.underline = False
        End If

        ' Releases this method's reference to the selection object.
        myRange = Nothing

    End Sub

    Private Sub PrintQfactorsWord()
        Dim myRange As Object = mobjWord.selection
        myRange.Font.Bold = True
        myRange.typetext("Q factors" & vbCrLf)
        myRange.Font.Bold = False

        ' With A computed rather than set by the user, a chord in tension prints n.a. in place of
        ' a value, while a user-set A is always printed with a note.
        If Not mUserSetA Then
            If mChordTension Then
                myRange.typetext("chord stress ratio  A = n.a., tension in chord" & vbCrLf)
            Else
                myRange.typetext("chord stress ratio  A = " & Format(mChord_A, "##0.00") & vbCrLf)
            End If
        Else
            myRange.typetext("chord stress ratio  A = " & Format(mChord_A, "##0.00") & vbCrLf)
            myRange.typetext(vbCrLf & vbCrLf & "(A has been set by user)" & vbCrLf)
        End If

        ' Each Qq and Qf triple shares one line, with the three values separated by tabs.
        myRange.typetext("Qq(Ax) = " & Format(mQqax, "##0.00") & vbTab)
        myRange.typetext("Qq(ip) = " & Format(mQqip, "##0.00") & vbTab)
        myRange.typetext("Qq(op) = " & Format(mQqop, "##0.00") & vbCrLf)

        myRange.typetext("Qf(Ax) = " & Format(mQfax, "#0.00") & vbTab)
        myRange.typetext("Qf(ip) = " & Format(mQfip, "#0.00") & vbTab)
        myRange.typetext("Qf(op) = " & Format(mQfop, "#0.00") & vbCrLf)
        myRange.typetext(vbCrLf)

        myRange = Nothing
    End Sub

    '=======================================================================================
#End Region

End Class
