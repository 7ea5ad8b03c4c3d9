' Builds a printed calculation sheet for a Norsok N-004 tubular joint check in Microsoft Word. It
' starts Word through late binding and opens a new document from toolkit.dot in the application
' folder. It then writes a header through General1 and, unless the user cancels there, adds
' sections in a fixed order: title, design loads, Q factors, joint capacities and code check
' results. The three sheet lines close the page. Every routine types at the shared mobjWord
' selection, so sections appear in call order, and the private helpers depend on mobjWord being
' set by PrintOutputWord first.
Option Strict Off
Option Explicit On
Partial Friend Class frmNorsokPunch
    Inherits System.Windows.Forms.Form
#Region "Declarations"


    ' this form solves the steel section punching resistance from Norsok004

#End Region

#Region "MS Word stuff"

    Sub PrintOutputWord()
        Dim sheetLine1 As String
        Dim sheetLine2 As String
        Dim sheetLine3 As String
        Dim HasUserCancelledPrinting As Boolean

        ' Word is reached by late binding, so members such as typetext and font are resolved at
        ' run time, which Option Strict Off permits.
        mobjWord = CreateObject("Word.application")
        If Not mobjWord Is Nothing Then
            mobjWord.Visible = True
        End If

        mobjDoc = mobjWord.Documents.Add(My.Application.Info.DirectoryPath & "\toolkit.dot")

        ' The three sheet lines handed to the header routine are the ones typed at the foot of the
        ' sheet.
        Call General1.PrintCalcSheetHeaderMSWord(mobjWord, frmMain.RegisteredUser, HasUserCancelledPrinting, sheetLine1, sheetLine2, sheetLine3, "")
        ' On cancel the new document is closed before any text is typed, and Word itself is left
        ' open.
        If HasUserCancelledPrinting = True Then
            mobjDoc.Close()
            mobjDoc = Nothing
            Exit Sub
        End If


        With mobjWord.selection

            ' With the paragraph's tab stops cleared, the vbTab separators used below fall on
            ' Word's default stops.
            .Paragraphs(1).tabstops.clearall()
            .font.Name = "arial"
            .font.SIZE = 10

            .typetext(vbNewLine)

            .typetext("Norsok N-004 Rev 3 2013 :  6.4 Tubular joints" & vbNewLine)
            .typetext(vbNewLine)

            ' The order of these calls fixes the order of the sections on the sheet.
            Call Me.PrintDesignLoadsWord()
            Call PrintQfactorsWord()

            .font.Bold = True
            .typetext("Joint capacities" & vbNewLine)
            .font.Bold = False
            .typetext("Material factor " & mchrGamma & "M" & "   = " & Format(mGammaMat, "##0.000") & vbNewLine)
            ' The "##0.0" format rounds to one decimal, so 1234.56 prints as 1234.6.
            .typetext("Nt.Rd       = " & Format(mNrd_T, "##0.0") & vbTab & "kN" & vbNewLine)
            .typetext("Nc.Rd       = " & Format(mNrd_C, "##0.0") & vbTab & "kN" & vbNewLine)

            .typetext("My.Rd (ip)  = " & Format(mMrd_ip, "##0.0") & vbTab & "kN-m" & vbNewLine)
            .typetext("Mz.Rd (op)  = " & Format(mMrd_op, "##0.0") & vbTab & "kN-m" & vbNewLine)
            .typetext(vbNewLine)

            Call Me.PrintCodeCheckWord()

            .typetext(vbNewLine & vbNewLine)
            .typetext(sheetLine1 & vbNewLine)
            .typetext(sheetLine2 & vbNewLine)
            .typetext(sheetLine3)
        End With

    End Sub

    Private Sub PrintCodeCheckWord()
        Dim mUR As Double
        With mobjWord.selection
            .font.Bold = True
            .typetext("Code check results" & vbNewLine)
            .font.Bold = False
            .typetext(vbNewLine)
            ' The utilisation is the plain sum of the three interaction ratios.
            mUR = _interactionRatioOne + _interactionRatioTwo + _interactionRatioThree
            .typetext("6.4.3.6 strength check" & vbNewLine)
            .typetext("(6.57)" & vbNewLine)
            ' Each term is rounded on its own, so the printed terms can differ from the printed
            ' total: 0.334 three times prints as 0.33 + 0.33 + 0.33 = 1.00.
            .typetext(Format(_interactionRatioOne, "#0.00") & " + " & Format(_interactionRatioTwo, "#0.00") & " + " & Format(_interactionRatioThree, "#0.00") & " = " & Format(mUR, "#0.00") & vbNewLine)
            .font.Bold = True
            ' The verdict tests the sum of the three ratios against 1, so 0.45 + 0.30 + 0.40 =
            ' 1.15 prints FAILS.
            If (mUR <= 1) Then
                ' The tabs are typed before underlining is switched on, so only the O.K text is
                ' underlined.
                .typetext(vbTab & vbTab & vbTab & vbTab)
                .font.underline = True
                .typetext("Joint  O.K ")
            Else
                .typetext(vbTab & vbTab & vbTab & vbTab & " Joint  FAILS")
            End If
            ' Bold and underline are reset so that any text typed later is plain.
            .font.Bold = False
            .font.underline = False
        End With
    End Sub

    Private Sub PrintQfactorsWord()
        'Print Q factors to ms WORD
        With mobjWord.selection
            .font.Bold = True
            .typetext("Q factors" & vbNewLine)
            .font.Bold = False
            ' When the user has set A, a note saying so follows the printed value.
            If mUserSetA = False Then
                .typetext("chord stress ratio  " & "A = " & Format(mChord_A, "##0.00") & vbNewLine)
            Else
                .typetext("chord stress ratio  " & "A = " & Format(mChord_A, "##0.00") & vbNewLine)
                .typetext(vbNewLine & vbNewLine & "(A has been set by user)" & vbNewLine)
            End If
            .typetext("Qu(T) = " & Format(_utilisationTension, "##0.00") & vbTab)
            .typetext("Qu(C) = " & Format(_utilisationCompression, "##0.00") & vbNewLine)
            .typetext("Qu(ip) = " & Format(mQuip, "##0.00") & vbTab)

            .typetext("Qu(op) = " & Format(mQuop, "##0.00") & vbNewLine)
            .typetext("Qf(Ax) = " & Format(_qFaxial, "#0.00") & vbTab)
            .typetext("Qf(ip) = " & Format(_qFaceInPlane, "#0.00") & vbTab)
            .typetext("Qf(op) = " & Format(_qFaceOutOfPlane, "#0.00") & vbNewLine)
            ' This line ends in a tab so that Q(gap) prints on the same row.
            .typetext("Q(beta) = " & Format(_qBeta, "#0.00") & vbTab)

            .typetext("Q(gap)   (K joints only) = " & Format(_qGap, "##0.00") & vbNewLine)

            .typetext(vbNewLine)

        End With

    End Sub

#End Region


End Class
