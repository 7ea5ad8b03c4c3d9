Option Strict Off
Option Explicit On

Partial Friend Class frmApiPunchWSD_1993
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintPage handler for PrintOutput: the calc sheet on one page, in the order of the Word
    ''' report (member data, joint geometry, Q factors, punching shear stresses, code check).
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Lineheight As Single
        Dim Units, Axialunits, Momentunits, Stressunits As String
        Dim Fonty, FontyB, FontyBU As Font
        Dim x As Single

        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            x = 155 + 25
        Else
            Exit Sub
        End If

        Dim w, width10 As Integer
        Dim c1, c2, c3, c4, c5, c6 As Single
        width10 = e.MarginBounds.Width / 10
        w = e.MarginBounds.X
        c1 = w + width10
        c2 = w + 2 * width10
        c3 = w + 3 * width10
        c4 = w + 4 * width10
        c5 = w + 5 * width10
        c6 = w + 6 * width10

        Fonty = New Font("Courier New", 10, FontStyle.Regular)
        FontyB = New Font("Courier New", 10, FontStyle.Bold)
        FontyBU = New Font("Courier New", 10, FontStyle.Underline Or FontStyle.Bold)
        Lineheight = Fonty.GetHeight(e.Graphics)

        If mUnits = "US" Then
            Units = "in" : Axialunits = "kip" : Momentunits = "kip-in" : Stressunits = "ksi"
        Else
            Units = "mm" : Axialunits = "kN" : Momentunits = "kNm" : Stressunits = "MPa"
        End If

        e.Graphics.DrawString(mAppName, FontyB, Brushes.Black, w, x)
        e.Graphics.DrawString("ver : " & mVersion, FontyB, Brushes.Black, c6, x)
        x += 2 * Lineheight
        e.Graphics.DrawString("Member data", FontyB, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Dia", Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString("t", Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString("Fy", Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("Pax", Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString("Mip", Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString("Mop", Fonty, Brushes.Black, c6, x)
        x += Lineheight
        e.Graphics.DrawString(Units, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(Units, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(Stressunits, Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(Axialunits, Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString(Momentunits, Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString(Momentunits, Fonty, Brushes.Black, c6, x)
        x += Lineheight
        e.Graphics.DrawString("Chord", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(mChordD, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(mChordT, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(mChordFy, Fonty, Brushes.Black, c3, x)
        ' As in the Word report, a user-set chord area leaves the chord load cells blank.
        If Not mUserSetA Then
            e.Graphics.DrawString(mChordAx, Fonty, Brushes.Black, c4, x)
            e.Graphics.DrawString(mChordMip, Fonty, Brushes.Black, c5, x)
            e.Graphics.DrawString(mChordMop, Fonty, Brushes.Black, c6, x)
        End If
        x += Lineheight
        e.Graphics.DrawString("Brace", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(mBraceD, Fonty, Brushes.Black, c1, x)
        e.Graphics.DrawString(mBraceT, Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(mBraceFy, Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(mBraceAx, Fonty, Brushes.Black, c4, x)
        e.Graphics.DrawString(mBraceMip, Fonty, Brushes.Black, c5, x)
        e.Graphics.DrawString(mBraceMop, Fonty, Brushes.Black, c6, x)
        x += Lineheight
        e.Graphics.DrawString("Chord tensile strength, Futs = " & mChordFut & "   Fyc = " & Format(mChordFmin, "0.0"), Fonty, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Allowable stress factor = " & mAllow_SF, Fonty, Brushes.Black, w, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Joint geometry", FontyB, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("theta (deg) = " & Format(mTheta * 180 / mPi, "##0.0"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("gap = " & Format(mGap, "0.0"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("joint type = " & mJointType, Fonty, Brushes.Black, c5, x)
        x += Lineheight
        e.Graphics.DrawString("tau (t/T) = " & Format(mTau, "##0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("beta (d/D) = " & Format(mBeta, "##0.00"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("gamma (D/2T) = " & Format(mGamma, "##0.00"), Fonty, Brushes.Black, c5, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Q factors", FontyB, Brushes.Black, w, x)
        x += Lineheight
        If mChordTension And Not mUserSetA Then
            e.Graphics.DrawString("chord stress ratio  A = n.a., tension in chord", Fonty, Brushes.Black, w, x)
        Else
            e.Graphics.DrawString("chord stress ratio  A = " & Format(mChord_A, "##0.00"), Fonty, Brushes.Black, w, x)
            If mUserSetA Then e.Graphics.DrawString("(A has been set by user)", Fonty, Brushes.Black, c4, x)
        End If
        x += Lineheight
        e.Graphics.DrawString("Qq(Ax) = " & Format(mQqax, "##0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("Qq(ip) = " & Format(mQqip, "##0.00"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("Qq(op) = " & Format(mQqop, "##0.00"), Fonty, Brushes.Black, c5, x)
        x += Lineheight
        e.Graphics.DrawString("Qf(Ax) = " & Format(mQfax, "#0.00"), Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString("Qf(ip) = " & Format(mQfip, "#0.00"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("Qf(op) = " & Format(mQfop, "#0.00"), Fonty, Brushes.Black, c5, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Punching shear stresses (" & Stressunits & ")", FontyB, Brushes.Black, w, x)
        x += Lineheight
        e.Graphics.DrawString("Ax", Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString("ip", Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString("op", Fonty, Brushes.Black, c4, x)
        x += Lineheight
        e.Graphics.DrawString("vp", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(Format(mvpAx, "##0.0"), Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(Format(mvpip, "##0.0"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(Format(mvpop, "##0.0"), Fonty, Brushes.Black, c4, x)
        x += Lineheight
        e.Graphics.DrawString("vpa", Fonty, Brushes.Black, w, x)
        e.Graphics.DrawString(Format(mvpaAx, "##0.0"), Fonty, Brushes.Black, c2, x)
        e.Graphics.DrawString(Format(mvpaip, "##0.0"), Fonty, Brushes.Black, c3, x)
        e.Graphics.DrawString(Format(mvpaop, "##0.0"), Fonty, Brushes.Black, c4, x)

        x += 2 * Lineheight
        e.Graphics.DrawString("Code check results", FontyB, Brushes.Black, w, x)
        x += Lineheight
        Dim JointOK As Boolean
        If mOverlap = 0 Then
            e.Graphics.DrawString("eq (4.1-1)    = " & Format(mIR1, "#0.00"), Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("eq (4.3.1-3a) = " & Format(mIR2, "#0.00") & " + " & Format(mIR3, "#0.00") & " = " & Format(mIR2 + mIR3, "#0.00"), Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("eq (4.3.1-3b) = " & Format(mIR4, "#0.00") & " + " & Format(mIR5, "#0.00") & " = " & Format(mIR4 + mIR5, "#0.00"), Fonty, Brushes.Black, w, x)
            JointOK = mIR1 < 1.0 And (mIR2 + mIR3) < 1.0 And (mIR4 + mIR5) < 1.0
        Else
            e.Graphics.DrawString("Joint braces are overlapped: l1 = " & mOverlapL1 & "   l2 = " & mOverlapL2, Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("Perpendicular component of brace load = " & Format(mBraceAxPerp, "###0.0") & " " & Axialunits, Fonty, Brushes.Black, w, x)
            x += Lineheight
            e.Graphics.DrawString("eq (4.3.2-1) allowable = " & Format(mOverlapAllowP, "###0.0") & " " & Axialunits & "   ratio = " & Format(mIR_Olap, "#0.00"), Fonty, Brushes.Black, w, x)
            JointOK = mIR_Olap < 1.0
        End If
        x += 2 * Lineheight
        If JointOK Then
            e.Graphics.DrawString(" Joint  O.K ", FontyBU, Brushes.Black, c5, x)
        Else
            e.Graphics.DrawString(" Joint  FAILS", FontyBU, Brushes.Black, c5, x)
        End If

        x += 2 * Lineheight
        e.Graphics.DrawString(Footer1, Fonty, Brushes.Black, w, x) : x += Lineheight
        e.Graphics.DrawString(Footer2, Fonty, Brushes.Black, w, x) : x += Lineheight
        e.Graphics.DrawString(Footer3, Fonty, Brushes.Black, w, x)
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' The same report typed into a new Word document: header, member data, Q factors, punching
    ''' shear stresses and the code check.
    ''' </summary>
    Public Sub APIpunchWSDPrintOutputWord()
        Dim result As Boolean
        Dim strfooter1 As String = ""
        Dim strfooter2 As String = ""
        Dim strfooter3 As String = ""
        Dim Stressunits As String

        mobjWord = CreateObject("Word.application", "")
        If Not (mobjWord Is Nothing) Then mobjWord.Visible = True
        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        PrintCalcSheetHeaderMSWord(mobjWord, mRegisteredUser, result, strfooter2, strfooter1, strfooter3, "")
        If result Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        End If

        If mUnits = "US" Then Stressunits = " ksi" Else Stressunits = " MPa"

        Dim objRan As Object = mobjWord.selection
        objRan.Paragraphs(1).tabstops.clearall()
        objRan.Font.Name = "arial"
        objRan.Font.Size = 10
        objRan.typetext(vbCrLf)
        objRan.typetext(mAppName & vbCrLf & vbCrLf)

        PrintDesignLoadsWord()
        PrintQfactorsWord()

        objRan.Font.Bold = True
        objRan.typetext("Punching shear stresses" & vbCrLf)
        objRan.Font.Bold = False
        objRan.typetext("vp  (Ax, ip, op) = " & Format(mvpAx, "##0.0") & ", " & Format(mvpip, "##0.0") & ", " & Format(mvpop, "##0.0") & Stressunits & vbCrLf)
        objRan.typetext("vpa (Ax, ip, op) = " & Format(mvpaAx, "##0.0") & ", " & Format(mvpaip, "##0.0") & ", " & Format(mvpaop, "##0.0") & Stressunits & vbCrLf & vbCrLf)

        PrintCodeCheckWord()

        objRan.typetext(vbCrLf & vbCrLf)
        objRan.typetext(strfooter2 & vbCrLf)
        objRan.typetext(strfooter1 & vbCrLf)
        objRan.typetext(strfooter3)
        objRan = Nothing
    End Sub

End Class
