' Draws the joint input data and check results onto a printed page, one line of text at a time in
' fixed-pitch Courier New. Each of the two routines takes the page event and a vertical cursor y,
' which is passed by reference. Each sets columns at tenths of the margin width, writes rows, and
' moves y down by the font's line height, so the caller resumes printing below the last row. The
' joint flags mIs_TY, mIs_X, mIs_Kgap, mIs_Kolap and mIs_2KT, plus mIsCHS and mUnits, choose which
' rows appear. All printed values come from form fields that must already hold results, and they
' are scaled by the mcv conversion factors just before drawing.
Option Strict Off
Option Explicit On
Imports System.Math
Namespace AISC_360_16_10
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the title, a table of dimensions, yield stress and required force and moments for the
    ''' chord and each brace, then the joint geometry block. On return y sits two lines below the
    ''' last text drawn.
    ''' </summary>
    Private Sub PrintMemberData(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                                ByRef y As Single)
        ' Width / 10 is a floating division rounded into an Integer, so a 650 margin width gives
        ' 65 and a 655 width gives 66, because 65.5 rounds to the even value.
        Dim tabWidth As Integer = e.MarginBounds.Width / 10
        Dim regularFont As System.Drawing.Font
        Dim boldFont As System.Drawing.Font
        Dim textHeight As Single
        Dim brace As Short
        Dim pageRect As SizeF
        Dim x1 As Single 'first tab
        Dim x2 As Single 'second tab
        Dim x2a As Single 'second tab
        Dim x3 As Single ' third tab
        Dim x4 As Single ' fourth tab
        Dim x5 As Single ' fifth tab
        Dim x6 As Single ' sixth tab
        Dim x6a As Single ' sixth tab
        Dim x7 As Single ' seventh tab
        Dim x8 As Single ' eighth tab
        Dim x9 As Single ' 9th tab

        '----------------------------------------------------------------------
        ' PrintMemberData
        '----------------------------------------------------------------------
        ' set tabs
        x1 = e.MarginBounds.X
        x2 = e.MarginBounds.X + tabWidth
        x2a = e.MarginBounds.X + 2 * tabWidth
        x3 = e.MarginBounds.X + 3 * tabWidth
        x4 = e.MarginBounds.X + 4 * tabWidth
        x5 = e.MarginBounds.X + 5 * tabWidth
        x6 = e.MarginBounds.X + 6 * tabWidth
        ' Half-tab column for the in-plane moment, e.g. with tabWidth 65 it sits 422.5 units right
        ' of the margin, between x6 and x7.
        x6a = e.MarginBounds.X + 6.5 * tabWidth
        x7 = e.MarginBounds.X + 7 * tabWidth
        x8 = e.MarginBounds.X + 8 * tabWidth
        x9 = e.MarginBounds.X + 9 * tabWidth

        ' Both fonts are created on every call and disposed at the end, so the routine owns them
        ' and nothing outside it keeps a reference.
        regularFont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        boldFont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)

        ' Line spacing is measured on the page's own Graphics, so every y step is in the printer's
        ' drawing units rather than a fixed pixel count.
        textHeight = regularFont.GetHeight(e.Graphics)
        pageRect = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        '--------------------------------------------------------
        ' print the title
        e.Graphics.DrawString(mTitle, _
                        boldFont, System.Drawing.Brushes.Black, x1, y)
        ' Advancing two lines leaves one blank line between the title and the table heading.
        y = y + 2 * textHeight
        e.Graphics.DrawString("Member data", boldFont, System.Drawing.Brushes.Black, x1, y)
        y = y + textHeight
        ' Round sections are described by a diameter, so the first dimension column is headed D
        ' instead of H.
        If mIsCHS Then
            e.Graphics.DrawString("D", regularFont, System.Drawing.Brushes.Black, x2, y)
        Else
            e.Graphics.DrawString("H", regularFont, System.Drawing.Brushes.Black, x2, y)
        End If
        e.Graphics.DrawString(" B", regularFont, System.Drawing.Brushes.Black, x2a, y)
        e.Graphics.DrawString(" T", regularFont, System.Drawing.Brushes.Black, x3, y)
        e.Graphics.DrawString(" Fy", regularFont, System.Drawing.Brushes.Black, x4, y)
        e.Graphics.DrawString(" Pr", regularFont, System.Drawing.Brushes.Black, x5, y)
        e.Graphics.DrawString(" Mr-ip", regularFont, System.Drawing.Brushes.Black, x6a, y)
        e.Graphics.DrawString(" Mr-op", regularFont, System.Drawing.Brushes.Black, x8, y)
        y = y + textHeight
        ' Only the exact text "US" selects the inch/kip labels; any other value of mUnits gets the
        ' metric labels.
        If mUnits = "US" Then
            e.Graphics.DrawString(" in", regularFont, System.Drawing.Brushes.Black, x2, y)
            e.Graphics.DrawString(" in", regularFont, System.Drawing.Brushes.Black, x2a, y)
            e.Graphics.DrawString(" in", regularFont, System.Drawing.Brushes.Black, x3, y)
            e.Graphics.DrawString(" ksi", regularFont, System.Drawing.Brushes.Black, x4, y)
            e.Graphics.DrawString(" kip", regularFont, System.Drawing.Brushes.Black, x5, y)
            e.Graphics.DrawString(" kip-in", regularFont, System.Drawing.Brushes.Black, x6a, y)
            e.Graphics.DrawString(" kip-in", regularFont, System.Drawing.Brushes.Black, x8, y)
        Else
            e.Graphics.DrawString(" mm", regularFont, System.Drawing.Brushes.Black, x2, y)
            e.Graphics.DrawString(" mm", regularFont, System.Drawing.Brushes.Black, x2a, y)
            e.Graphics.DrawString(" mm", regularFont, System.Drawing.Brushes.Black, x3, y)
            e.Graphics.DrawString(" MPa", regularFont, System.Drawing.Brushes.Black, x4, y)
            e.Graphics.DrawString(" kN", regularFont, System.Drawing.Brushes.Black, x5, y)
            e.Graphics.DrawString(" kNm", regularFont, System.Drawing.Brushes.Black, x6a, y)
            e.Graphics.DrawString(" kNm", regularFont, System.Drawing.Brushes.Black, x8, y)
        End If
        y = y + textHeight

        ' chord
        e.Graphics.DrawString("Chord", regularFont, System.Drawing.Brushes.Black, x1, y)
        ' Index 0 of each member array holds the chord, and indexes 1 and up hold the braces. With
        ' Option Strict Off, the numeric product is converted to text for DrawString with no
        ' format, so it prints unrounded.
        e.Graphics.DrawString(mH(0) * mcvL, regularFont, System.Drawing.Brushes.Black, x2, y)
        e.Graphics.DrawString(mB(0) * mcvL, regularFont, System.Drawing.Brushes.Black, x2a, y)
        e.Graphics.DrawString(mt(0) * mcvL, regularFont, System.Drawing.Brushes.Black, x3, y)
        e.Graphics.DrawString(mFy(0) * mcvF, regularFont, System.Drawing.Brushes.Black, x4, y)
        e.Graphics.DrawString(mP_r(0) * mcvP, regularFont, System.Drawing.Brushes.Black, x5, y)
        e.Graphics.DrawString(mMr_ip(0) * mcvM, regularFont, System.Drawing.Brushes.Black, x6a, y)
        ' The chord row has no out-of-plane moment, so that column shows n.a.
        e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x8, y)
        y = y + textHeight
        ' brace 1

        e.Graphics.DrawString("Brace 1", regularFont, System.Drawing.Brushes.Black, x1, y)
        e.Graphics.DrawString(mH(1) * mcvL, regularFont, System.Drawing.Brushes.Black, x2, y)
        e.Graphics.DrawString(mB(1) * mcvL, regularFont, System.Drawing.Brushes.Black, x2a, y)
        e.Graphics.DrawString(mt(1) * mcvL, regularFont, System.Drawing.Brushes.Black, x3, y)
        e.Graphics.DrawString(mFy(1) * mcvF, regularFont, System.Drawing.Brushes.Black, x4, y)
        e.Graphics.DrawString(mP_r(1) * mcvP, regularFont, System.Drawing.Brushes.Black, x5, y)
        ' Brace moments are printed only for TY and X joints; every other joint type shows n.a in
        ' both moment columns.
        If mIs_TY Or mIs_X Then
            e.Graphics.DrawString(mMr_ip(1) * mcvM, regularFont, System.Drawing.Brushes.Black, x6a, y)
            e.Graphics.DrawString(mMr_op(1) * mcvM, regularFont, System.Drawing.Brushes.Black, x8, y)
        Else
            e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x6a, y)
            e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x8, y)
        End If


        y = y + textHeight

        ' brace 2

        Select Case True
            Case mIs_TY Or mIs_X
                'nothing
            Case mIs_Kgap

                e.Graphics.DrawString("Brace 2", regularFont, System.Drawing.Brushes.Black, x1, y)
                e.Graphics.DrawString(mH(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x2, y)
                e.Graphics.DrawString(mB(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x2a, y)
                e.Graphics.DrawString(mt(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(mFy(2) * mcvF, regularFont, System.Drawing.Brushes.Black, x4, y)
                e.Graphics.DrawString(mP_r(2) * mcvP, regularFont, System.Drawing.Brushes.Black, x5, y)
                e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x6a, y)
                e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x8, y)

                y = y + textHeight
            Case mIs_Kolap
                e.Graphics.DrawString("Brace 2", regularFont, System.Drawing.Brushes.Black, x1, y)
                e.Graphics.DrawString(mH(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x2, y)
                e.Graphics.DrawString(mB(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x2a, y)
                e.Graphics.DrawString(mt(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(mFy(2) * mcvF, regularFont, System.Drawing.Brushes.Black, x4, y)
                e.Graphics.DrawString(mP_r(2) * mcvP, regularFont, System.Drawing.Brushes.Black, x5, y)
                e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x6a, y)
                e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x8, y)

                y = y + textHeight
            ' This joint type prints two extra brace rows, reading array slots 2 and 3, and
            ' advances y once per row.
            Case mIs_2KT
                e.Graphics.DrawString("Brace 2", regularFont, System.Drawing.Brushes.Black, x1, y)
                e.Graphics.DrawString(mH(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x2, y)
                e.Graphics.DrawString(mB(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x2a, y)
                e.Graphics.DrawString(mt(2) * mcvL, regularFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(mFy(2) * mcvF, regularFont, System.Drawing.Brushes.Black, x4, y)
                e.Graphics.DrawString(mP_r(2) * mcvP, regularFont, System.Drawing.Brushes.Black, x5, y)
                e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x6a, y)
                e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x8, y)

                y = y + textHeight
                e.Graphics.DrawString("Brace 3", regularFont, System.Drawing.Brushes.Black, x1, y)
                e.Graphics.DrawString(mH(3) * mcvL, regularFont, System.Drawing.Brushes.Black, x2, y)
                e.Graphics.DrawString(mB(3) * mcvL, regularFont, System.Drawing.Brushes.Black, x2a, y)
                e.Graphics.DrawString(mt(3) * mcvL, regularFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(mFy(3) * mcvF, regularFont, System.Drawing.Brushes.Black, x4, y)
                e.Graphics.DrawString(mP_r(3) * mcvP, regularFont, System.Drawing.Brushes.Black, x5, y)
                e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x6a, y)
                e.Graphics.DrawString("n.a", regularFont, System.Drawing.Brushes.Black, x8, y)
                y = y + textHeight
            ' When no joint flag is set, a message box appears and no extra brace rows are drawn,
            ' but printing then continues with the geometry block.
            Case Else
                MsgBox("fall through, Printmemberdata")
        End Select


        '-----------------------------------------------------
        ' joint properties


        y = y + textHeight
        e.Graphics.DrawString("Joint geometry", boldFont, System.Drawing.Brushes.Black, x1, y)
        If mIsCHS Then
            e.Graphics.DrawString("(sections are round HSS (CHS))", regularFont, System.Drawing.Brushes.Black, x4, y)
        Else
            e.Graphics.DrawString("(sections are rectangular HSS (RHS))", regularFont, System.Drawing.Brushes.Black, x4, y)
        End If

        y = y + textHeight
        e.Graphics.DrawString("joint type = " & mJointType, regularFont, System.Drawing.Brushes.Black, x1, y)
        If mIs_Kgap Then
            ' Gap is scaled to display length and rounded to one decimal, e.g. 12.345 prints as
            ' "12.3".
            e.Graphics.DrawString("gap  = " & Format(mGap * mcvL, "##0.0"), regularFont, System.Drawing.Brushes.Black, x4, y)
        ElseIf mIs_Kolap Then
            ' The overlap ratio is concatenated with the default number conversion, so it is not
            ' rounded.
            e.Graphics.DrawString("Overlap ratio %  = " & mOverlapRatio, regularFont, System.Drawing.Brushes.Black, x4, y)
        End If
        y = y + textHeight
        ' One line per brace from 1 to mNumBraces; if mNumBraces is 0, no angle lines appear.
        ' Angles are held in radians and converted to degrees, e.g. 0.7854 prints as "45.0".
        For brace = 1 To mNumBraces
            e.Graphics.DrawString("Ɵ (" & brace & ")  (deg) = " & Format(mTheta(brace) * 180 / PI, "##0.0"), regularFont, System.Drawing.Brushes.Black, x1, y)
            y = y + textHeight
        Next brace
        e.Graphics.DrawString("Ɣ (B/2T)) = " & Format(mGamma, "0.00"), regularFont, System.Drawing.Brushes.Black, x1, y)
        e.Graphics.DrawString("U chord  = " & Format(mU_chord, "0.000"), regularFont, System.Drawing.Brushes.Black, x4, y)
        ' The two-line step leaves a blank line before whatever the caller prints next.
        y = y + 2 * textHeight
        regularFont.Dispose()
        boldFont.Dispose()
    End Sub
    ''' <summary>
    ''' Prints derived coefficients, the area and section moduli of the chord and each brace, and
    ''' the capacities with their equation labels. It advances y past each row and ends two lines
    ''' below the last one.
    ''' </summary>
    Private Sub PrintJointProperties(ByVal e As System.Drawing.Printing.PrintPageEventArgs,
                                ByRef y As Single)
        Dim tabWidth As Integer = e.MarginBounds.Width / 10
        Dim regularFont As System.Drawing.Font
        Dim boldFont As System.Drawing.Font
        Dim textHeight As Single
        Dim pageRect As SizeF
        Dim brace As Short
        Dim x1 As Single 'first tab
        Dim x2 As Single 'second tab
        Dim x2a As Single 'second tab
        Dim x3 As Single ' third tab
        Dim x4 As Single ' fourth tab
        Dim x5 As Single ' fifth tab
        Dim x6 As Single ' sixth tab
        Dim x7 As Single ' seventh tab
        Dim x8 As Single ' eighth tab
        Dim x9 As Single ' 9th tab

        '----------------------------------------------------------------------
        ' PrintJointProperties
        '----------------------------------------------------------------------
        ' set tabs
        x1 = e.MarginBounds.X
        x2 = e.MarginBounds.X + tabWidth
        x2a = e.MarginBounds.X + 2 * tabWidth
        x3 = e.MarginBounds.X + 3 * tabWidth
        x4 = e.MarginBounds.X + 4 * tabWidth
        x5 = e.MarginBounds.X + 5 * tabWidth
        x6 = e.MarginBounds.X + 6 * tabWidth
        x7 = e.MarginBounds.X + 7 * tabWidth
        x8 = e.MarginBounds.X + 8 * tabWidth
        x9 = e.MarginBounds.X + 9 * tabWidth

        regularFont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
        boldFont = New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Bold)

        textHeight = regularFont.GetHeight(e.Graphics)
        pageRect = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        '--------------------------------------------------------
        y = y + textHeight
        e.Graphics.DrawString("Derived values", boldFont, System.Drawing.Brushes.Black, x1, y)
        y = y + textHeight
        ' Round sections show only Qf and Qg on one line; rectangular sections show Qf and then a
        ' block of coefficients that depends on the joint type.
        If mIsCHS Then
            ' Qf for round sections comes from a stored field, while Qg is computed by calling
            ' fnc_Qg_CHS at the moment the page is drawn.
            e.Graphics.DrawString("Qf = " & Format(m_Qf_CHS, "##0.000"), regularFont, System.Drawing.Brushes.Black, x1, y)
            e.Graphics.DrawString("Qg = " & Format(fnc_Qg_CHS(), "0.00"), regularFont, System.Drawing.Brushes.Black, x4, y)
        Else
            ' Qf for rectangular sections is computed here by calling fnc_Qf_RHS with 1.0 and
            ' formatted to three decimals.
            e.Graphics.DrawString("Qf = " & fnc_Qf_RHS(1.0).ToString("##0.000"), regularFont, System.Drawing.Brushes.Black, x1, y)
            y = y + textHeight
            ' The first matching case wins. TY or X joints print coefficients for brace 1 only;
            ' gapped K joints print both braces plus the single βeff value on the third line.
            Select Case True
                Case mIs_TY Or mIs_X
                    e.Graphics.DrawString("η 1 = " & mNeta(1).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x1, y)
                    e.Graphics.DrawString("βeop = " & mBeta_eop(1).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x3, y)
                    y = y + textHeight
                Case mIs_Kgap
                    e.Graphics.DrawString("η 1 = " & mNeta(1).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x1, y)
                    e.Graphics.DrawString("η 2 = " & mNeta(2).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x3, y)
                    y = y + textHeight
                    e.Graphics.DrawString("βeop 1 = " & mBeta_eop(1).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x1, y)
                    e.Graphics.DrawString("βeop 2 = " & mBeta_eop(2).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x3, y)
                    y = y + textHeight
                    e.Graphics.DrawString("βeoi 1 = " & mBeta_eoi(1).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x1, y)
                    e.Graphics.DrawString("βeoi 2 = " & mBeta_eoi(2).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x3, y)
                    e.Graphics.DrawString("βeff = " & mBeta_eff.ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x6, y)
                    y = y + textHeight
                Case mIs_Kolap

                    e.Graphics.DrawString("βeoi 1 = " & mBeta_eoi(1).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x1, y)
                    e.Graphics.DrawString("βeoi 2 = " & mBeta_eoi(2).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x3, y)


                ' Joint types not handled above show a message box, and no coefficient lines are
                ' drawn for them.
                Case Else
                    MsgBox("fall through, Print_Output, brace2")

            End Select

        End If

        y = y + 2 * textHeight
        e.Graphics.DrawString("Section properties", boldFont, System.Drawing.Brushes.Black, x1, y)
        y = y + textHeight
        e.Graphics.DrawString("In plane", regularFont, System.Drawing.Brushes.Black, x3, y)
        e.Graphics.DrawString("Out of plane", regularFont, System.Drawing.Brushes.Black, x6, y)
        y = y + textHeight
        e.Graphics.DrawString("Area", regularFont, System.Drawing.Brushes.Black, x2a, y)
        e.Graphics.DrawString("S (el)", regularFont, System.Drawing.Brushes.Black, x3, y)
        e.Graphics.DrawString("Z (pl)", regularFont, System.Drawing.Brushes.Black, x4, y)
        e.Graphics.DrawString("Z (pl)", regularFont, System.Drawing.Brushes.Black, x6, y)
        y = y + textHeight
        ' In US units the stored values are printed without scaling. The metric branch scales them
        ' and adds a unit row before the member rows.
        If mUnits = "US" Then

            ' chord
            e.Graphics.DrawString("Chord", regularFont, System.Drawing.Brushes.Black, x1, y)
            ' The chord row fills only the area and the in-plane elastic modulus columns.
            e.Graphics.DrawString(mSect(0).Area.ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x2a, y)
            e.Graphics.DrawString(mSect(0).Wel_1.ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x3, y)
            y = y + textHeight
            ' braces
            For brace = 1 To mNumBraces
                e.Graphics.DrawString("Brace " & brace, regularFont, System.Drawing.Brushes.Black, x1, y)
                e.Graphics.DrawString(mSect(brace).Area.ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x2a, y)
                e.Graphics.DrawString(mSect(brace).Wel_1.ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x4, y)
                e.Graphics.DrawString(mSect(brace).Wel_2.ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x6, y)
                y = y + textHeight
            Next brace
        Else
            ' In metric units the modulus columns are labeled as multiples of a thousand, and this
            ' extra row costs one more line of height.
            e.Graphics.DrawString("x10^3", regularFont, System.Drawing.Brushes.Black, x3, y)
            e.Graphics.DrawString("x10^3", regularFont, System.Drawing.Brushes.Black, x4, y)
            e.Graphics.DrawString("x10^3", regularFont, System.Drawing.Brushes.Black, x6, y)
            y = y + textHeight
            ' chord
            e.Graphics.DrawString("Chord", regularFont, System.Drawing.Brushes.Black, x1, y)
            ' Area is scaled by mcvA and printed with no decimals.
            e.Graphics.DrawString((mSect(0).Area * mcvA).ToString("0"), regularFont, System.Drawing.Brushes.Black, x2a, y)
            ' Section modulus scales with length cubed and is then divided by 1000 to match the
            ' x10^3 label, e.g. 163870 after scaling prints as "163.87".
            e.Graphics.DrawString((mSect(0).Wel_1 * mcvL ^ 3 / 1000).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x3, y)
            y = y + textHeight
            ' braces
            For brace = 1 To mNumBraces
                e.Graphics.DrawString("Brace " & brace, regularFont, System.Drawing.Brushes.Black, x1, y)
                e.Graphics.DrawString((mSect(brace).Area * mcvA).ToString("0"), regularFont, System.Drawing.Brushes.Black, x2a, y)
                e.Graphics.DrawString((mSect(brace).Wel_1 * mcvL ^ 3 / 1000).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x4, y)
                e.Graphics.DrawString((mSect(brace).Wel_2 * mcvL ^ 3 / 1000).ToString("0.00"), regularFont, System.Drawing.Brushes.Black, x6, y)
                y = y + textHeight
            Next brace
        End If



        '----------------------------------------------------
        ' joint capacities
        y = y + 2 * textHeight

        e.Graphics.DrawString("Joint capacities", boldFont, System.Drawing.Brushes.Black, x1, y)
        e.Graphics.DrawString("Equations", regularFont, System.Drawing.Brushes.Black, x4, y)
        y = y + textHeight
        ' TY and X joints report the axial capacity of brace 1 only, next to the text held in
        ' mP_c_case, which starts in the x4 column.
        If mIs_TY Or mIs_X Then

            brace = 1

            e.Graphics.DrawString("Pc (" & brace & ")  = " & Format(mP_c(brace) * mcvP, "0.0"), regularFont, System.Drawing.Brushes.Black, x1, y)

            e.Graphics.DrawString(mP_c_case(brace), regularFont, System.Drawing.Brushes.Black, x4, y)
            y = y + textHeight

        Else
            If mIsCHS Then
                ' Round-section K joints print one capacity line, for the brace whose index is
                ' stored in m_CHS_K_CompressionBrace.
                brace = m_CHS_K_CompressionBrace
                e.Graphics.DrawString("Pc (" & brace & ") Comp  = " & Format(mP_c(brace) * mcvP, "0.0"), regularFont, System.Drawing.Brushes.Black, x1, y)

                e.Graphics.DrawString(mP_c_case(brace), regularFont, System.Drawing.Brushes.Black, x4, y)
                y = y + textHeight
            Else
                ' Rectangular K joints print a capacity line for every brace from 1 to mNumBraces.
                For brace = 1 To mNumBraces

                    e.Graphics.DrawString("Pc (" & brace & ")  = " & Format(mP_c(brace) * mcvP, "0.0"), regularFont, System.Drawing.Brushes.Black, x1, y)

                    e.Graphics.DrawString(mP_c_case(brace), regularFont, System.Drawing.Brushes.Black, x4, y)
                    y = y + textHeight
                Next brace
            End If


        End If
        ' Moment capacities are printed only for TY and X joints, with an in-plane and an
        ' out-of-plane line per brace. Other joint types match no case, so nothing is drawn and no
        ' message appears.
        Select Case True
            Case mIs_TY Or mIs_X
                For brace = 1 To mNumBraces
                    e.Graphics.DrawString("Mc-ip. (" & brace & ") = " & Format(mMc_ip(brace) * mcvM, "0.0"), regularFont, System.Drawing.Brushes.Black, x1, y)
                    e.Graphics.DrawString(mMc_ip_case(brace), regularFont, System.Drawing.Brushes.Black, x4, y)
                    y = y + textHeight
                    e.Graphics.DrawString("Mc-op. (" & brace & ") = " & Format(mMc_op(brace) * mcvM, "0.0"), regularFont, System.Drawing.Brushes.Black, x1, y)
                    e.Graphics.DrawString(mMc_op_case(brace), regularFont, System.Drawing.Brushes.Black, x4, y)
                    y = y + textHeight
                Next brace

        End Select
        ' y ends two lines below the last row, and the fonts created at the start of this routine
        ' are released before returning.
        y = y + 2 * textHeight
        regularFont.Dispose()
        boldFont.Dispose()
    End Sub
End Class
End Namespace
