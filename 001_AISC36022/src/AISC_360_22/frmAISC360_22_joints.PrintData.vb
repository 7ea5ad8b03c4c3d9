' Draws the printed report for a hollow-section joint check onto one print page, taking its values
' from the form's fields. PrintMemberData writes the member table and the joint geometry, and
' PrintJointProperties writes the derived values, section properties and joint capacities. Each
' method takes the page event and a ByRef vertical cursor y, and moves y down one font height per
' row, so calls can be chained down the same page. Shared arrays use index 0 for the chord and 1
' to mNumBraces for the braces. Flags such as mIsCHS, mUnits and the joint-type booleans decide
' which rows and columns get drawn.
Option Strict Off
Option Explicit On

Imports ExtendedRichTextBox
Imports LicenceVB_DLL
Imports SecureOnCloudClient
Imports UserData_NET
Imports System.Drawing.Printing

Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

#Region " member vars "

    ' private member variables


    ''      Derived quantities 

    ''       Joint resistance

#End Region

#Region "output "

    ''''
    ''''  print 
    ''''
    Private Sub PrintMemberData(e As Printing.PrintPageEventArgs, ByRef y As Single)

        ' Width / 10 is floating division, and assigning it to an Integer rounds it (ties go to
        ' even), so a 650 margin width gives col = 65. The ten column positions are then whole
        ' multiples of col from the left margin.
        Dim col As Integer = e.MarginBounds.Width / 10

        Dim col1X As Integer = e.MarginBounds.X
        Dim col2X As Single = col1X + col
        Dim col3X As Single = col1X + 2 * col
        Dim col4X As Single = col1X + 3 * col
        Dim col5X As Single = col1X + 4 * col
        Dim col6X As Single = col1X + 5 * col
        Dim col7X As Single = col1X + 6 * col
        ' This sits halfway between columns 7 and 8. With X = 100 and col = 65 it falls at 522.5,
        ' which leaves room for the wider in-plane moment header.
        Dim col7Xhalf As Single = col1X + 6.5 * col
        Dim col8X As Single = col1X + 7 * col
        Dim col9X As Single = col1X + 8 * col
        Dim col10X As Single = col1X + 9 * col

        ' The fonts are created on every call and disposed at the end of the method. A monospaced
        ' font keeps the digits lined up under each header.
        Dim Font As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim FontBold As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        ' The line height is measured against the printer's Graphics, and every row step below
        ' adds this value to y.
        Dim Height As Single = Font.GetHeight(e.Graphics)
        Dim printFont As Font
        Dim sizF As New SizeF(e.MarginBounds.X, CSng(e.MarginBounds.Y))

        '       Title 
        e.Graphics.DrawString(mTitle, FontBold, Brushes.Black, col1X, y) : y = y + 2 * Height

        ' Member data
        e.Graphics.DrawString("Member data", FontBold, Brushes.Black, col1X, y) : y = y + Height
        ' A round section has one outer dimension, D, while a rectangular section has H and B. For
        ' round sections the B column is left empty in the header, units and data rows.
        If mIsCHS Then
            e.Graphics.DrawString("D", Font, Brushes.Black, col2X, y)
        Else
            e.Graphics.DrawString("H", Font, Brushes.Black, col2X, y)
            e.Graphics.DrawString(" B", Font, Brushes.Black, col3X, y)
        End If
        e.Graphics.DrawString(" T", Font, Brushes.Black, col4X, y)
        e.Graphics.DrawString(" Fy", Font, Brushes.Black, col5X, y)
        e.Graphics.DrawString(" Pr", Font, Brushes.Black, col6X, y)
        e.Graphics.DrawString(" Mr-ip", Font, Brushes.Black, col7Xhalf, y)
        e.Graphics.DrawString(" Mr-op", Font, Brushes.Black, col9X, y) : y = y + Height

        ' Any units value other than "US" falls to the SI labels.
        If mUnits = "US" Then
            e.Graphics.DrawString(" in", Font, Brushes.Black, col2X, y)
            If Not mIsCHS Then e.Graphics.DrawString(" in", Font, Brushes.Black, col3X, y)
            e.Graphics.DrawString(" in", Font, Brushes.Black, col4X, y)
            e.Graphics.DrawString(" ksi", Font, Brushes.Black, col5X, y)
            e.Graphics.DrawString(" kip", Font, Brushes.Black, col6X, y)
            e.Graphics.DrawString(" kip-in", Font, Brushes.Black, col7Xhalf, y)
            e.Graphics.DrawString(" kip-in", Font, Brushes.Black, col9X, y)
        Else

            e.Graphics.DrawString(" mm", Font, Brushes.Black, col2X, y)
            If Not mIsCHS Then e.Graphics.DrawString(" mm", Font, Brushes.Black, col3X, y)
            e.Graphics.DrawString(" mm", Font, Brushes.Black, col4X, y)
            e.Graphics.DrawString(" MPa", Font, Brushes.Black, col5X, y)
            e.Graphics.DrawString(" kN", Font, Brushes.Black, col6X, y)
            e.Graphics.DrawString(" kNm", Font, Brushes.Black, col7Xhalf, y)
            e.Graphics.DrawString(" kNm", Font, Brushes.Black, col9X, y)
        End If
        y = y + Height

        e.Graphics.DrawString("Chord", Font, Brushes.Black, col1X, y)
        ' Lengths and stresses are scaled into display units by mcvL and mcvF. The numeric product
        ' is passed straight to DrawString, so Option Strict Off converts it with default
        ' formatting, unlike the forces and moments, which use "0.00".
        e.Graphics.DrawString(mH(0) * mcvL, Font, Brushes.Black, col2X, y)
        If Not mIsCHS Then e.Graphics.DrawString(mB(0) * mcvL, Font, Brushes.Black, col3X, y)
        e.Graphics.DrawString(mt(0) * mcvL, Font, Brushes.Black, col4X, y)
        e.Graphics.DrawString(mFy(0) * mcvF, Font, Brushes.Black, col5X, y)

        e.Graphics.DrawString((mP_r(0) * mcvP).ToString("0.00"), Font, Brushes.Black, col6X, y)
        e.Graphics.DrawString((mMr_ip(0) * mcvM).ToString("0.00"), Font, Brushes.Black, col7Xhalf, y) 'Mrx

        ' The chord row always shows n.a for the out-of-plane moment.
        e.Graphics.DrawString("n.a", Font, Brushes.Black, col9X, y)
        y = y + Height


        e.Graphics.DrawString("Brace 1", Font, Brushes.Black, col1X, y)
        e.Graphics.DrawString(mH(1) * mcvL, Font, Brushes.Black, col2X, y)
        If Not mIsCHS Then e.Graphics.DrawString(mB(1) * mcvL, Font, Brushes.Black, col3X, y)
        e.Graphics.DrawString(mt(1) * mcvL, Font, Brushes.Black, col4X, y)
        e.Graphics.DrawString(mFy(1) * mcvF, Font, Brushes.Black, col5X, y)

        e.Graphics.DrawString((mP_r(1) * mcvP).ToString("0.00"), Font, Brushes.Black, col6X, y)
        ' Only T/Y and X joints report brace moments. K-type joints print n.a in both moment
        ' columns.
        If mIs_TY Or mIs_X Then

            e.Graphics.DrawString((mMr_ip(1) * mcvM).ToString("0.00"), Font, Brushes.Black, col7Xhalf, y) 'Mr1x
            e.Graphics.DrawString((mMr_op(1) * mcvM).ToString("0.00"), Font, Brushes.Black, col9X, y)
        Else
            e.Graphics.DrawString("n.a", Font, Brushes.Black, col7Xhalf, y)
            e.Graphics.DrawString("n.a", Font, Brushes.Black, col9X, y)
        End If
        y = y + Height

        Dim ib As Short
        ' Select Case True runs the first Case whose expression is True, so the order of the cases
        ' matters if more than one flag is set.
        Select Case True
            ' T/Y and X joints have only brace 1, which was drawn above, so no further member rows
            ' are added.
            Case mIs_TY Or mIs_X

            Case mIs_Kgap
                e.Graphics.DrawString("Brace 2", Font, Brushes.Black, col1X, y)
                e.Graphics.DrawString(mH(2) * mcvL, Font, Brushes.Black, col2X, y)
                If Not mIsCHS Then e.Graphics.DrawString(mB(2) * mcvL, Font, Brushes.Black, col3X, y)
                e.Graphics.DrawString(mt(2) * mcvL, Font, Brushes.Black, col4X, y)
                e.Graphics.DrawString(mFy(2) * mcvF, Font, Brushes.Black, col5X, y)

                e.Graphics.DrawString((mP_r(2) * mcvP).ToString("0.00"), Font, Brushes.Black, col6X, y)
                e.Graphics.DrawString("n.a", Font, Brushes.Black, col7Xhalf, y)
                e.Graphics.DrawString("n.a", Font, Brushes.Black, col9X, y)
                y = y + Height

            Case mIs_Kolap
                e.Graphics.DrawString("Brace 2", Font, Brushes.Black, col1X, y)
                e.Graphics.DrawString(mH(2) * mcvL, Font, Brushes.Black, col2X, y)
                If Not mIsCHS Then e.Graphics.DrawString(mB(2) * mcvL, Font, Brushes.Black, col3X, y)
                e.Graphics.DrawString(mt(2) * mcvL, Font, Brushes.Black, col4X, y)
                e.Graphics.DrawString(mFy(2) * mcvF, Font, Brushes.Black, col5X, y)

                e.Graphics.DrawString((mP_r(2) * mcvP).ToString("0.00"), Font, Brushes.Black, col6X, y)
                e.Graphics.DrawString("n.a", Font, Brushes.Black, col7Xhalf, y)
                e.Graphics.DrawString("n.a", Font, Brushes.Black, col9X, y)
                y = y + Height

            ' A 2KT joint adds two brace rows, for indices 2 and 3, using the same layout as brace
            ' 1 without moments.
            Case mIs_2KT
                e.Graphics.DrawString("Brace 2", Font, Brushes.Black, col1X, y)
                e.Graphics.DrawString(mH(2) * mcvL, Font, Brushes.Black, col2X, y)
                If Not mIsCHS Then e.Graphics.DrawString(mB(2) * mcvL, Font, Brushes.Black, col3X, y)
                e.Graphics.DrawString(mt(2) * mcvL, Font, Brushes.Black, col4X, y)
                e.Graphics.DrawString(mFy(2) * mcvF, Font, Brushes.Black, col5X, y)
                e.Graphics.DrawString((mP_r(2) * mcvP).ToString("0.00"), Font, Brushes.Black, col6X, y)
                e.Graphics.DrawString("n.a", Font, Brushes.Black, col7Xhalf, y)
                e.Graphics.DrawString("n.a", Font, Brushes.Black, col9X, y)
                y = y + Height

                e.Graphics.DrawString("Brace 3", Font, Brushes.Black, col1X, y)
                e.Graphics.DrawString(mH(3) * mcvL, Font, Brushes.Black, col2X, y)
                If Not mIsCHS Then e.Graphics.DrawString(mB(3) * mcvL, Font, Brushes.Black, col3X, y)
                e.Graphics.DrawString(mt(3) * mcvL, Font, Brushes.Black, col4X, y)
                e.Graphics.DrawString(mFy(3) * mcvF, Font, Brushes.Black, col5X, y)
                e.Graphics.DrawString((mP_r(3) * mcvP).ToString("0.00"), Font, Brushes.Black, col6X, y)
                e.Graphics.DrawString("n.a", Font, Brushes.Black, col7Xhalf, y)
                e.Graphics.DrawString("n.a", Font, Brushes.Black, col9X, y)
                y = y + Height

            ' When no joint-type flag is set, a message box is shown during printing, no extra
            ' rows are drawn, and the method carries on.
            Case Else
                MsgBox("fall through, Printmemberdata")

        End Select

        y = y + Height

        '''''
        '    Joint geometry 

        e.Graphics.DrawString("Joint geometry", FontBold, Brushes.Black, col1X, y)
        If mIsCHS Then
            e.Graphics.DrawString("(sections are round HSS (CHS))", Font, Brushes.Black, col5X, y)
        Else
            e.Graphics.DrawString("(sections are rectangular HSS (RHS))", Font, Brushes.Black, col5X, y)
        End If
        y = y + Height


        '        *      Print joint type 
        '        *      Print gap or overlap 
        '        *       Print geometry values
        e.Graphics.DrawString("joint type = " + mJointType, Font, Brushes.Black, col1X, y)
        ' For gap and overlap K joints, the extra geometry goes in the right half of the page. The
        ' first value shares its line with the joint type, and the e offset goes on the next line.
        If mIs_Kgap Then
            e.Graphics.DrawString("gap  = " + Format(mGap * mcvL, "##0.0"), Font, Brushes.Black, col5X, y)
            y = y + Height
            e.Graphics.DrawString("e offset = " + (mexOffset * mcvL).ToString("0.00"), Font, Brushes.Black, col5X, y)

        ElseIf mIs_Kolap Then
            ' The overlap ratio is printed without a unit conversion, because it is a percentage.
            e.Graphics.DrawString("Overlap ratio %  = " + mOverlapRatio.ToString("0.00"), Font, Brushes.Black, col5X, y)
            y = y + Height
            e.Graphics.DrawString("e offset = " + (mexOffset * mcvL).ToString("0.00"), Font, Brushes.Black, col5X, y)
        End If

        y = y + Height

        ' One angle line is printed per brace. mTheta is held in radians and converted to degrees,
        ' so π/4 prints as 45.0. If mNumBraces is 0, no line is drawn.
        For ib = 1 To mNumBraces
            e.Graphics.DrawString("Ɵ (" & CStr(ib) & ")  (deg) = " & Format(mTheta(ib) * 180 / Math.PI, "##0.0"), Font, Brushes.Black, col1X, y)
            y = y + Height
        Next ib

        ' Two blank lines are left before the caller's next section, and the updated y goes back
        ' to the caller through ByRef.
        y = y + (2 * Height)
        Font.Dispose()
        FontBold.Dispose()
    End Sub

    ''' <summary>
    ''' Continues the report from the y left by the previous section, using the same ten-column grid
    ''' and font setup.
    ''' </summary>
    Private Sub PrintJointProperties(e As Printing.PrintPageEventArgs, ByRef y As Single)

        Dim col As Integer = e.MarginBounds.Width / 10

        Dim col1X As Integer = e.MarginBounds.X
        Dim col2X As Single = col1X + col
        Dim col3X As Single = col1X + 2 * col
        Dim col4X As Single = col1X + 3 * col
        Dim col5X As Single = col1X + 4 * col
        Dim col6X As Single = col1X + 5 * col
        Dim col7X As Single = col1X + 6 * col
        Dim col8X As Single = col1X + 7 * col
        Dim col9X As Single = col1X + 8 * col
        Dim col10X As Single = col1X + 9 * col

        Dim Font As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim FontBold As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim Height As Single = Font.GetHeight(e.Graphics)
        Dim printFont As Font
        Dim sizF As New SizeF(e.MarginBounds.X, CSng(e.MarginBounds.Y))

        ' derived values 
        y = y + Height
        ' y is advanced before the heading, which adds one blank line above "Derived values".
        e.Graphics.DrawString("Derived values", FontBold, Brushes.Black, col1X, y) : y = y + Height
        If mIsCHS Then
            ' Round sections show four values: gamma on its own line, then U, Qf and Qg side by
            ' side. Rectangular sections show U and Qf, followed by values that depend on the
            ' joint type.
            e.Graphics.DrawString("Ɣ (D/2t)) = " + Format(mGamma, "0.00"), Font, Brushes.Black, col1X, y)
            y = y + Height
            e.Graphics.DrawString("U chord  = " + Format(mU_chord, "0.000"), Font, Brushes.Black, col1X, y)
            e.Graphics.DrawString("Qf = " + Format(mQf, "##0.000"), Font, Brushes.Black, col4X, y)
            ' Qg is computed at print time by calling fnc_Qg_CHS, not read from a stored field.
            e.Graphics.DrawString("Qg = " + Format(fnc_Qg_CHS(), "0.00"), Font, Brushes.Black, col7X, y)
        Else
            e.Graphics.DrawString("U chord  = " + Format(mU_chord, "0.000"), Font, Brushes.Black, col1X, y)
            e.Graphics.DrawString("Qf = " + mQf.ToString("##0.000"), Font, Brushes.Black, col4X, y)
            y = y + Height

            Select Case True
                Case mIs_TY Or mIs_X
                    e.Graphics.DrawString("η 1 = " + mNeta(1).ToString("0.00"), Font, Brushes.Black, col1X, y)
                    e.Graphics.DrawString("βeop = " + mBeta_eop(1).ToString("0.00"), Font, Brushes.Black, col4X, y)
                    y = y + Height

                ' A gap K joint prints three paired rows: η, βeop and Be for braces 1 and 2, with
                ' βeff added at column 7.
                Case mIs_Kgap
                    e.Graphics.DrawString("η 1 = " + mNeta(1).ToString("0.00"), Font, Brushes.Black, col1X, y)
                    e.Graphics.DrawString("η 2 = " + mNeta(2).ToString("0.00"), Font, Brushes.Black, col4X, y)
                    y = y + Height

                    e.Graphics.DrawString("βeop 1 = " + mBeta_eop(1).ToString("0.00"), Font, Brushes.Black, col1X, y)
                    e.Graphics.DrawString("βeop 2 = " + mBeta_eop(2).ToString("0.00"), Font, Brushes.Black, col4X, y)
                    y = y + Height

                    e.Graphics.DrawString("Be 1 = " + mBe_b(1).ToString("0.00"), Font, Brushes.Black, col1X, y)
                    e.Graphics.DrawString("Be 2 = " + mBe_b(2).ToString("0.00"), Font, Brushes.Black, col4X, y)
                    e.Graphics.DrawString("βeff = " + mBeta_eff.ToString("0.00"), Font, Brushes.Black, col7X, y) : y = y + Height

                ' The overlap row does not advance y itself. The two-line step after the End If
                ' therefore leaves one blank line fewer here than in the other cases.
                Case mIs_Kolap
                    e.Graphics.DrawString("Be 1 = " + mBe_b(1).ToString("0.00"), Font, Brushes.Black, col1X, y)
                    e.Graphics.DrawString("Be 2 = " + mBe_b(2).ToString("0.00"), Font, Brushes.Black, col4X, y)

                ' A 2KT joint on rectangular sections, and any joint with no type flag, reaches
                ' this branch and shows a message box.
                Case Else
                    MsgBox("fall through, Print_Output, brace2")

            End Select

        End If

        y = y + 2 * Height


        '    Section properties
        e.Graphics.DrawString("Section properties", FontBold, Brushes.Black, col1X, y)
        y = y + Height

        ' The column headers group Area and S/Z under in plane, and the second Z under out of
        ' plane.
        e.Graphics.DrawString("In plane", Font, Brushes.Black, col4X, y)
        e.Graphics.DrawString("Out of plane", Font, Brushes.Black, col7X, y) : y = y + Height

        e.Graphics.DrawString("Area", Font, Brushes.Black, col3X, y)
        e.Graphics.DrawString("S (el)", Font, Brushes.Black, col4X, y)
        e.Graphics.DrawString("Z (pl)", Font, Brushes.Black, col5X, y)
        e.Graphics.DrawString("Z (pl)", Font, Brushes.Black, col7X, y) : y = y + Height

        Dim ib As Short
        ' In US units the stored section values are printed as they are. In the SI branch, area is
        ' scaled by mcvA and the section moduli by mcvL cubed, then divided by 1000 to match the
        ' "x10^3" row. A scaled modulus of 45600 prints as 45.60.
        If mUnits = "US" Then
            e.Graphics.DrawString("Chord", Font, Brushes.Black, col1X, y)
            e.Graphics.DrawString(mSect(0).Area.ToString("0.00"), Font, Brushes.Black, col3X, y)
            ' The chord row prints only area and Wel_1, under S (el). Brace rows place Wel_1 at
            ' column 5 and Wel_2 at column 7.
            e.Graphics.DrawString(mSect(0).Wel_1.ToString("0.00"), Font, Brushes.Black, col4X, y) : y = y + Height

            For ib = 1 To mNumBraces
                e.Graphics.DrawString("Brace " & ib, Font, Brushes.Black, col1X, y)
                e.Graphics.DrawString(mSect(ib).Area.ToString("0.00"), Font, Brushes.Black, col3X, y)
                e.Graphics.DrawString(mSect(ib).Wel_1.ToString("0.00"), Font, Brushes.Black, col5X, y)
                e.Graphics.DrawString(mSect(ib).Wel_2.ToString("0.00"), Font, Brushes.Black, col7X, y) : y = y + Height
            Next ib
        Else     'mUnits <> "US"
            e.Graphics.DrawString("x10^3", Font, Brushes.Black, col4X, y)
            e.Graphics.DrawString("x10^3", Font, Brushes.Black, col5X, y)
            e.Graphics.DrawString("x10^3", Font, Brushes.Black, col7X, y) : y = y + Height

            e.Graphics.DrawString("Chord", Font, Brushes.Black, col1X, y)
            ' The "0" format rounds the SI area to a whole number.
            e.Graphics.DrawString((mSect(0).Area * mcvA).ToString("0"), Font, Brushes.Black, col3X, y)
            e.Graphics.DrawString((mSect(0).Wel_1 * mcvL ^ 3 / 1000).ToString("0.00"), Font, Brushes.Black, col4X, y) : y = y + Height

            For ib = 1 To mNumBraces
                e.Graphics.DrawString("Brace " & ib, Font, Brushes.Black, col1X, y)
                e.Graphics.DrawString((mSect(ib).Area * mcvA).ToString("0"), Font, Brushes.Black, col3X, y)
                e.Graphics.DrawString((mSect(ib).Wel_1 * mcvL ^ 3 / 1000).ToString("0.00"), Font, Brushes.Black, col5X, y)
                e.Graphics.DrawString((mSect(ib).Wel_2 * mcvL ^ 3 / 1000).ToString("0.00"), Font, Brushes.Black, col7X, y) : y = y + Height
            Next ib
        End If
        y = y + 2 * Height
        '    Joint resistance 

        e.Graphics.DrawString("Joint capacities", FontBold, Brushes.Black, col1X, y)
        e.Graphics.DrawString("Equations", Font, Brushes.Black, col5X, y)
        y = y + Height

        ' Axial capacities are printed by joint type. T/Y and X joints show brace 1 only,
        ' round-section K joints show only the brace indexed by m_CHS_K_CompressionBrace, and
        ' rectangular K joints show every brace. Each capacity line is paired with its equation
        ' text from mP_c_case at column 5.
        If mIs_TY Or mIs_X Then
            ib = 1

            e.Graphics.DrawString("Pc     (" & ib & ") = " + Format(mP_c(ib) * mcvP, "0.0"), Font, Brushes.Black, col1X, y)
            e.Graphics.DrawString(mP_c_case(ib), Font, Brushes.Black, col5X, y) : y = y + Height
        Else
            If mIsCHS Then
                ' This stored index picks which entry of mP_c and mP_c_case is printed, so it must
                ' lie within those arrays.
                ib = m_CHS_K_CompressionBrace

                e.Graphics.DrawString("Pc   Comp  (" & ib & ") = " + Format(mP_c(ib) * mcvP, "0.0"), Font, Brushes.Black, col1X, y)
                e.Graphics.DrawString(mP_c_case(ib), Font, Brushes.Black, col5X, y) : y = y + Height
            Else  'RHS. untested
                For ib = 1 To mNumBraces

                    e.Graphics.DrawString("Pc     (" & ib & ") = " + Format(mP_c(ib) * mcvP, "0.0"), Font, Brushes.Black, col1X, y)
                    e.Graphics.DrawString(mP_c_case(ib), Font, Brushes.Black, col5X, y) : y = y + Height

                Next ib
            End If

        End If

        ' Moment capacities are listed only for T/Y and X joints: in-plane then out-of-plane for
        ' each brace, each with its equation text. Every other joint type matches no Case, so
        ' nothing is drawn here.
        Select Case True
            Case mIs_TY Or mIs_X

                For ib = 1 To mNumBraces
                    e.Graphics.DrawString("Mc-ip. (" & ib & ") = " + Format(mMc_ip(ib) * mcvM, "0.0"), Font, Brushes.Black, col1X, y)
                    e.Graphics.DrawString(mMc_ip_case(ib), Font, Brushes.Black, col5X, y) : y = y + Height
                    e.Graphics.DrawString("Mc-op. (" & ib & ") = " + Format(mMc_op(ib) * mcvM, "0.0"), Font, Brushes.Black, col1X, y)
                    e.Graphics.DrawString(mMc_op_case(ib), Font, Brushes.Black, col5X, y) : y = y + Height
                Next ib

        End Select

        ' Two trailing blank lines are added, and the final y is returned to the caller through
        ' ByRef.
        y = y + ((2 * Height))
        Font.Dispose()
        FontBold.Dispose()


    End Sub

#End Region

End Class
End Namespace
