' Lets the user choose one of four ring-stiffener cross-section shapes, type its dimensions and
' the ring outer radius, see a scaled drawing of the section and pass the result on to the force
' calculation. Choosing a shape, whether by clicking a picture, restoring a file or picking a
' previous section, sets gSectionShape, brings that shape's picture to the front, clears the boxes
' and disables the ones the shape does not use. Each text change is parsed into the m* fields,
' redraws the section and pushes the values into the shared ring object through SetTheRingObject.
' The shared flags flag_txt_box and warn_calc_beam_factor mark stretches where the boxes are being
' filled by code. While warn_calc_beam_factor is set, the analysis step will not run. The analysis
' button copies gcRing's area and inertia into the global member and node arrays, then hands
' control to frm_calc_forces.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class frm_section

    ''' <summary>
    ''' Becomes True after the first handled dimension change; mnuSave refuses to save while it is
    ''' False.
    ''' </summary>
    Dim mHaveResults As Boolean = False
    '-----------------------------------------------------------------------------
    ' CONDITIONS
    '---------------------------------------------------------------------------------------
    'The following conditions MUST be TRUE for this code to work.
    'I have not given any ranges to the styles.
    '----------------------------------------------------------------------------
    'txt_sect0     = not null and not null and between 1 and
    'txt_sect1     = not null and not null and between 1 and
    'txt_sect2    = not null and not null and between 1 and
    'txt_sect3   = not null and not null and between 1 and
    'txt_sect4    = not null and not null and between 1 and
    'txt_sect5   = not null and not null and between 1 and
    'INPUT VARIABLES
    Dim mW_out As Double                    'Outer flange width
    ''' <summary>
    ''' The m* dimension fields hold the last values parsed from txt_sect0 to txt_sect6.
    ''' reset_screen sets them back to 0 whenever a shape is chosen, except mRing_OR.
    ''' </summary>
    Dim mT_out As Double                    'out flange thickness
    Dim mH_web As Double                    'Radial height of outer web
    Dim mT_web As Double                    'Outer web thickness
    Dim mT_in As Double                     'in flange thickness
    Dim mW_in As Double                     'in flange width

    ''' <summary>
    ''' Parsed from txt_sect6. It is not zeroed by reset_screen, so the radius survives a change of
    ''' shape.
    ''' </summary>
    Dim mRing_OR As Double                  'Outer radius of ring

    ''' <summary>
    ''' Stays True while InitializeComponent runs, so the TextChanged and SelectedIndexChanged
    ''' handlers fired while the designer sets up the controls return at once.
    ''' </summary>
    Private IsInitializing As Boolean = True

    ''' <summary>
    ''' Recently used file list; its OpenFile event reloads a section through OpenFile.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    Public Sub New()

        MyBase.New()

        'This call is required by the  Windows Form Designer.
        InitializeComponent()

        IsInitializing = False

    End Sub

    ''' <summary>
    ''' Runs the click handler that matches a shape code; any code other than the four known ones
    ''' does nothing.
    ''' </summary>
    Private Sub picShapeClick(ByRef shape As String)

        Select Case shape

            Case "1"
                Pic_sec_1_Click(Pic_sec_1, New System.EventArgs())
            Case "13a"
                Pic_sec_13a_Click(Pic_sec_13a, New System.EventArgs())
            Case "13b"
                Pic_sec_13b_Click(Pic_sec_13b, New System.EventArgs())
            Case "15"
                Pic_sec_15_Click(Pic_sec_15, New System.EventArgs())

        End Select

    End Sub

    Private Sub cboPreviousSections_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cboPreviousSections.SelectedIndexChanged

        ' Blocks selection events raised while the designer is still filling in the form.
        If IsInitializing Then Return

        If cboPreviousSections.SelectedIndex < 0 Then Exit Sub
        ' The list box is 0-based while gcRingStiffeners is indexed from 1, so entry 0 maps to
        ' element 1.
        gcRing = gcRingStiffeners(cboPreviousSections.SelectedIndex + 1)
        ApplyCurrentSection()

    End Sub

    Private Sub cmd_to_analysis_Click(eventSender As Object, eventArgs As EventArgs) Handles cmd_to_analysis.Click

        Dim i As Short

        ' ApplyCurrentSection holds this flag True while it fills the boxes, so analysis cannot
        ' start from a half-loaded section.
        If warn_calc_beam_factor Then Exit Sub

        With gcRing

            ' Every point from 1 to no_points gets the same section area and centroidal inertia,
            ' because the ring has a uniform section.
            For i = 1 To no_points
                gMember_Array(i, 1) = .AreaXSA   'Area for the projection
                gMember_Array(i, 2) = .Icentroidal 'Moment of inertia existing at that point
            Next i
            ' Nodes lie on a circle of radius RadiusToCentroid, with node 1 at angle 0, i.e. at
            ' (0, R). For example, with step_phase = pi/2, node 2 is at (R, 0) and node 3 at (0,
            ' -R).
            For i = 1 To no_points
                gNode_Array(i, 1) = .RadiusToCentroid * System.Math.Sin((i - 1) * step_phase) 'Location of ring node
                gNode_Array(i, 2) = .RadiusToCentroid * System.Math.Cos((i - 1) * step_phase)
            Next i
        End With

        frm_calc_forces.pic_comb.Image = Nothing
        frm_calc_forces.Show()

        ' DoEvents lets the new form paint before this one hides.
        System.Windows.Forms.Application.DoEvents()
        Hide()

    End Sub

    ''' <summary>
    ''' Renders the section into a fresh bitmap as three centred rectangles stacked from the top:
    ''' outer flange, web, inner flange. Dimensions that are zero for the current shape give empty
    ''' rectangles. The scale fits the larger of the widest part and the total depth into 80% of the
    ''' picture width. For example, with flanges 100 and 60 wide and depth 10+200+12 = 222 in a
    ''' 400-pixel box, size = 320/222 ≈ 1.44 pixels per unit.
    ''' </summary>
    Private Sub draw_section(pic As System.Windows.Forms.PictureBox)
        Dim pen1 As New System.Drawing.Pen(Drawing.Color.Black, 0)
        Dim brush1 As New System.Drawing.SolidBrush(Drawing.Color.DarkGray)
        Dim size As Double, depth As Double
        Dim xx As Double, yy As Double, w As Double, d As Double
        Dim ex As Double, ey As Double, ed As Double

        Dim pic_width As Integer = pic.Width
        Dim pic_height As Integer = pic.Height

        Dim bm As Bitmap
        Dim gr As Graphics

        ' Get the area.
        bm = New Bitmap(pic_width, pic_height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        ' The origin is moved to the centre of the picture. The stack's top edge is at -0.4 *
        ' pic_height, which leaves a 10% margin above it.
        gr = System.Drawing.Graphics.FromImage(bm)

        ' Fill with white.
        gr.Clear(Drawing.Color.White)

        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = SmoothingMode.AntiAlias
        gr.TextRenderingHint = TextRenderingHint.AntiAlias
        gr.TranslateTransform(pic_width / 2, pic_height / 2)

        depth = mH_web + mT_out + mT_in

        ' w is the widest of the two flanges and the web thickness. Together with depth it sets
        ' the uniform scale, so the drawing keeps the section's proportions.
        w = Math.Max(mW_in, mW_out)
        w = Math.Max(w, mT_web)
        size = 0.8 * pic_width / Math.Max(w, depth)

        ex = size * mW_out : ey = size * mT_out
        xx = size * mW_in : yy = size * mT_in
        d = size * mH_web : ed = size * mT_web

        Dim half_depth As Double = size * depth / 2

        ' The outer flange
        gr.DrawRectangle(pen1, CSng(-ex / 2), CSng(-0.4 * pic_height), CSng(ex), CSng(ey))
        gr.FillRectangle(brush1, CSng(-ex / 2), CSng(-0.4 * pic_height), CSng(ex), CSng(ey))

        ' The outer web
        gr.DrawRectangle(pen1, CSng(-ed / 2), CSng(-0.4 * pic_height + ey), CSng(ed), CSng(d))
        gr.FillRectangle(brush1, CSng(-ed / 2), CSng(-0.4 * pic_height + ey), CSng(ed), CSng(d))

        gr.DrawRectangle(pen1, CSng(-xx / 2), CSng(-0.4 * pic_height + ey + d), CSng(xx), CSng(yy))
        gr.FillRectangle(brush1, CSng(-xx / 2), CSng(-0.4 * pic_height + ey + d), CSng(xx), CSng(yy))

        gr.Dispose()
        pen1.Dispose()
        brush1.Dispose()

        ' Display the result.
        Dim oldImage As Image = pic.Image
        pic.Image = bm
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Loads gcRing into the form. First the shape handler runs, which clears and enables the
    ''' boxes. Then each box is filled, and every assignment raises TextChanged, which goes through
    ''' txt_Sect_Change.
    ''' </summary>
    Private Sub ApplyCurrentSection()

        Dim tempRing As cRingStiffener

        warn_calc_beam_factor = True

        ' Values are read from tempRing, captured before the boxes change, because each box
        ' assignment runs txt_Sect_Change, which calls SetTheRingObject.
        tempRing = gcRing
        Select Case tempRing.StiffenerShape
            Case "1"
                Pic_sec_1_Click(Pic_sec_1, New System.EventArgs())
            Case "13a"
                Pic_sec_13a_Click(Pic_sec_13a, New System.EventArgs())
            Case "13b"
                Pic_sec_13b_Click(Pic_sec_13b, New System.EventArgs())
            Case "15"
                Pic_sec_15_Click(Pic_sec_15, New System.EventArgs())
        End Select

        txt_sect0.Text = tempRing.OuterFlangeWidth
        txt_sect1.Text = tempRing.OuterFlangeThickness
        txt_sect2.Text = tempRing.WebHeight
        txt_sect3.Text = tempRing.WebThickness
        txt_sect4.Text = tempRing.InnerFlangeThickness
        txt_sect5.Text = tempRing.InnerFlangeWidth
        txt_sect6.Text = tempRing.OuterRadius
        tempRing = Nothing

        warn_calc_beam_factor = False

    End Sub

    'UPGRADE_WARNING: Event cmdReturn.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdReturn_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdReturn.Click

        ' Returns to the main form and closes this one.
        frm_Main.Show()
        Close()

    End Sub


    'UPGRADE_WARNING: Event frm_section.Load may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub frm_section_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        ' The MRU list keeps up to 5 entries under the given key names and shows them on mnuFile.
        m_MruList = New cMruList("Roark_MRU", "Sections", mnuFile, 5)
        LoadPreviousSections(cboPreviousSections)
        ' Shape 15 is the starting shape, so its picture and gSectionShape are set to match, and
        ' all boxes start enabled.
        Image1.BringToFront()
        gSectionShape = "15"

    End Sub

    Private Sub m_MruList_OpenFile(file_name As String) Handles m_MruList.OpenFile

        OpenFile(file_name)

    End Sub

    ''' <summary>
    ''' The file is added to the MRU list even when SectionRestore could not open or fully read it.
    ''' </summary>
    Private Sub OpenFile(file_name As String)
        SectionRestore(file_name)

        m_MruList.Add(file_name)
    End Sub


    ''' <summary>
    ''' Reads a section file: the first line is the shape code, then seven lines in the order of
    ''' txt_sect0 to txt_sect6. The shape click handler clears the boxes first. Only values greater
    ''' than zero are written back, so a zero leaves its box empty (txt_sect6 keeps its old text).
    ''' </summary>
    Private Sub SectionRestore(ByRef fname As String)
        Dim fnum As Short, temp As String
        Dim ex1 As String, ey2 As String, c3 As String, d4 As String
        Dim w5 As String, b6 As String

        fnum = FreeFile()
        Try
            FileOpen(fnum, fname, OpenMode.Input)
        Catch ex As System.Exception
            ' An unopenable file is ignored silently.
            Exit Sub
        End Try
        If Err().Number > 0 Then Exit Sub
        Try
            gSectionShape = LineInput(fnum)
            Select Case gSectionShape
                Case "1" : Pic_sec_1_Click(Pic_sec_1, New System.EventArgs())
                Case "13a" : Pic_sec_13a_Click(Pic_sec_13a, New System.EventArgs())
                Case "13b" : Pic_sec_13b_Click(Pic_sec_13b, New System.EventArgs())
                Case "15" : Pic_sec_15_Click(Pic_sec_15, New System.EventArgs())
            End Select

            ' A non-numeric line makes CDbl throw. The catch then skips the remaining lines, and
            ' Finally still closes the file.
            temp = LineInput(fnum) : If CDbl(temp) > 0 Then txt_sect0.Text = temp
            ex1 = LineInput(fnum) : If CDbl(ex1) > 0 Then txt_sect1.Text = ex1
            ey2 = LineInput(fnum) : If CDbl(ey2) > 0 Then txt_sect2.Text = ey2
            c3 = LineInput(fnum) : If CDbl(c3) > 0 Then txt_sect3.Text = c3
            d4 = LineInput(fnum) : If CDbl(d4) > 0 Then txt_sect4.Text = d4
            w5 = LineInput(fnum) : If CDbl(w5) > 0 Then txt_sect5.Text = w5
            b6 = LineInput(fnum) : If CDbl(b6) > 0 Then txt_sect6.Text = b6
        Catch ex As System.Exception
        Finally
            FileClose(fnum)
        End Try

    End Sub

    Private Sub DisplayThisScreenHelp()
        Dim msg As String

        msg = "Select a section shape, enter the dimensions" & Chr(13) & Chr(10)
        msg = msg & "and then enter the ring outer RADIUS." & Chr(13) & Chr(10)
        msg = msg & "The radius is always measured from the" & Chr(13) & Chr(10)
        msg = msg & "centre of the ring." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        msg = msg & "In the ratio R/c, R is the radius to the" & Chr(13) & Chr(10)
        msg = msg & "centroid (n-a) of the section and c is" & Chr(13) & Chr(10)
        msg = msg & "the distance from the n-a to the inside" & Chr(13) & Chr(10)
        msg = msg & "face of the section." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        ' Style 0 shows only an OK button.
        MsgBox(msg, 0, "Help")


    End Sub

    ''' <summary>
    ''' In shape 1 (no flanges) only the web height, web thickness and radius boxes stay usable.
    ''' reset_screen must run before the disabling, because it re-enables every box.
    ''' </summary>
    Private Sub Pic_sec_1_Click(eventSender As Object, eventArgs As EventArgs) Handles Pic_sec_1.Click

        gSectionShape = "1"   'This is shape 1

        DisplayShape()

        reset_screen()

        lbl_W_in.Enabled = False 'No Inner flange
        lbl_T_in.Enabled = False
        lbl_W_out.Enabled = False 'No Outer flange
        lbl_T_out.Enabled = False
        txt_sect0.Enabled = False
        txt_sect1.Enabled = False
        txt_sect4.Enabled = False
        txt_sect5.Enabled = False
        txt_sect2.Focus()

    End Sub

    ''' <summary>
    ''' Shape 13a has no outer flange, so txt_sect0 and txt_sect1 are disabled and stay empty.
    ''' </summary>
    Private Sub Pic_sec_13a_Click(eventSender As Object, eventArgs As EventArgs) Handles Pic_sec_13a.Click

        gSectionShape = "13a"

        DisplayShape()

        reset_screen()

        lbl_W_out.Enabled = False 'No Outer flange
        lbl_T_out.Enabled = False
        txt_sect0.Enabled = False
        txt_sect1.Enabled = False
        txt_sect2.Focus()

    End Sub

    ''' <summary>
    ''' Shape 13b has no inner flange, so txt_sect4 and txt_sect5 are disabled and stay empty.
    ''' </summary>
    Private Sub Pic_sec_13b_Click(eventSender As Object, eventArgs As EventArgs) Handles Pic_sec_13b.Click

        gSectionShape = "13b"

        DisplayShape()

        reset_screen()

        lbl_W_in.Enabled = False 'No Inner flange
        lbl_T_in.Enabled = False
        txt_sect4.Enabled = False
        txt_sect5.Enabled = False
        txt_sect0.Focus()

    End Sub

    ''' <summary>
    ''' Shape 15 uses every box, so nothing is disabled after the reset.
    ''' </summary>
    Private Sub Pic_sec_15_Click(eventSender As Object, eventArgs As EventArgs) Handles Pic_sec_15.Click

        gSectionShape = "15"    'This is shape 15

        DisplayShape()
        reset_screen()
        txt_sect0.Focus()

    End Sub

    ''' <summary>
    ''' Brings the picture of the current shape code to the front; an unknown code leaves the
    ''' display unchanged.
    ''' </summary>
    Private Sub DisplayShape()

        Select Case gSectionShape
            Case "1"
                Image3.BringToFront()
            Case "13a"
                Image2.BringToFront()
            Case "13b"
                Image4.BringToFront()
            Case "15"
                Image1.BringToFront()
        End Select

    End Sub

    ''' <summary>
    ''' flag_txt_box is set around the clearing so that blanking six boxes does not run
    ''' txt_Sect_Change six times. txt_sect6 and mRing_OR are left alone.
    ''' </summary>
    Private Sub reset_screen()

        flag_txt_box = True
        txt_sect0.Text = ""
        txt_sect1.Text = ""
        txt_sect2.Text = ""
        txt_sect3.Text = ""
        txt_sect4.Text = ""
        txt_sect5.Text = ""
        lbl_sect_area.Text = ""
        lbl_sect_I.Text = ""
        lbl_sect_z_out.Text = ""
        lbl_sect_z_in.Text = ""
        lbl_ring_rad.Text = ""
        lbl_Rc.Text = ""
        lbl_k_out.Text = ""
        lbl_k_in.Text = ""
        mW_out = 0 : mT_out = 0 : mH_web = 0 : mT_web = 0 : mT_in = 0 : mW_in = 0
        flag_txt_box = False

        lbl_W_out.Enabled = True
        lbl_T_out.Enabled = True
        lbl_H_web.Enabled = True
        lbl_T_web.Enabled = True
        lbl_T_in.Enabled = True
        lbl_W_in.Enabled = True
        txt_sect0.Enabled = True
        txt_sect1.Enabled = True
        txt_sect2.Enabled = True
        txt_sect3.Enabled = True
        txt_sect4.Enabled = True
        txt_sect5.Enabled = True

    End Sub

    ''' <summary>
    ''' Index 0 to 6 matches txt_sect0 to txt_sect6. Val parses the leading numeric part, so ""
    ''' gives 0 and "12abc" gives 12.
    ''' </summary>
    Private Sub txt_Sect_Change(ByRef Index As Short)

        If flag_txt_box Then Exit Sub

        Select Case Index

            Case 0
                mW_out = CDbl(Val(txt_sect0.Text))
                ' A negative entry is rewritten as "0". That raises TextChanged again, and the
                ' nested call parses the 0 and does the drawing and the ring update. The early
                ' Exit Sub keeps the rest from running a second time here.
                If mW_out < 0 Then
                    mW_out = 0
                    txt_sect0.Text = "0"
                    Exit Sub
                End If

            Case 1
                mT_out = CDbl(Val(txt_sect1.Text))
                If mT_out < 0 Then
                    mT_out = 0
                    txt_sect1.Text = "0"
                    Exit Sub
                End If

            Case 2
                mH_web = CDbl(Val(txt_sect2.Text))
                ' Unlike the flange cases, this case has no Exit Sub. After the nested call for
                ' the "0" text, the outer call also goes on to redraw and update the ring.
                If mH_web < 0 Then
                    mH_web = 0
                    txt_sect2.Text = "0"
                End If

            Case 3
                mT_web = CDbl(Val(txt_sect3.Text))
                If mT_web < 0 Then
                    mT_web = 0
                    txt_sect3.Text = "0"
                End If

            Case 4
                mT_in = CDbl(Val(txt_sect4.Text))
                If mT_in < 0 Then
                    mT_in = 0
                    txt_sect4.Text = "0"
                    Exit Sub
                End If

            Case 5
                mW_in = CDbl(Val(txt_sect5.Text))
                If mW_in < 0 Then
                    mW_in = 0
                    txt_sect5.Text = "0"
                    Exit Sub
                End If

            Case 6
                mRing_OR = CDbl(Val(txt_sect6.Text))
                If mRing_OR < 0 Then
                    mRing_OR = 0
                    txt_sect6.Text = "0"
                    Exit Sub
                End If

        End Select

        ' The redraw runs on every keystroke. An exception from drawing is swallowed, so it never
        ' stops the ring values below from being updated.
        Try
            draw_section(Pic_draw)
        Catch ex As System.Exception
        End Try

        ' All seven cached dimensions are copied on every change, not just the one that was
        ' edited. SetTheRingObject then works from the full, current set.
        OuterFlangeWidth = mW_out
        OuterFlangeThickness = mT_out
        WebHeight = mH_web
        WebThickness = mT_web
        InnerFlangeWidth = mW_in
        InnerFlangeThickness = mT_in
        OuterRadius = mRing_OR

        ' Create a new member
        SetTheRingObject(Me)

        If IsNothing(gcRing.OuterRadius) Then
            mHaveResults = False
        Else
            mHaveResults = True
        End If

    End Sub

    ''' <summary>
    ''' "CLEAR", in any case, hides the label and empties it. Any other text shows it as white on
    ''' red.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Label, txt As System.String)

        With lbl
            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Text = ""
            Else
                .Visible = True
                .BackColor = Color.Red
                .ForeColor = Color.White
                .Visible = True
                .Text = txt
            End If
        End With

    End Sub

#Region "Text box procedures"
    ''' <summary>
    ''' Each of the seven boxes has the same four handlers. KeyPress, Enter and Leave go to General1
    ''' helpers. TextChanged passes the box number to txt_Sect_Change, except while IsInitializing.
    ''' </summary>
    Private Sub txt_sect0_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect0.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub


    'UPGRADE_WARNING: Event txt_sect0.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txt_sect0_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txt_sect0.TextChanged
        If IsInitializing Then Return
        txt_Sect_Change(0)
    End Sub

    Private Sub txt_sect0_Enter(eventSender As Object, eventArgs As EventArgs) Handles txt_sect0.Enter
        Call General1.Got_focus_txt(txt_sect0)
    End Sub


    Private Sub txt_sect0_Leave(eventSender As Object, eventArgs As EventArgs) Handles txt_sect0.Leave
        Call General1.Lost_focus_txt(txt_sect0)
    End Sub


    Private Sub txt_sect1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect1.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub


    'UPGRADE_WARNING: Event txt_sect1.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txt_sect1_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txt_sect1.TextChanged
        If IsInitializing Then Return
        txt_Sect_Change(1)
    End Sub

    Private Sub txt_sect1_Enter(eventSender As Object, eventArgs As EventArgs) Handles txt_sect1.Enter
        Call General1.Got_focus_txt(txt_sect1)
    End Sub


    Private Sub txt_sect1_Leave(eventSender As Object, eventArgs As EventArgs) Handles txt_sect1.Leave
        Call General1.Lost_focus_txt(txt_sect1)
    End Sub


    Private Sub txt_sect2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect2.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub


    'UPGRADE_WARNING: Event txt_sect2.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txt_sect2_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txt_sect2.TextChanged
        If IsInitializing Then Return
        txt_Sect_Change(2)
    End Sub

    Private Sub txt_sect2_Enter(eventSender As Object, eventArgs As EventArgs) Handles txt_sect2.Enter
        Call General1.Got_focus_txt(txt_sect2)
    End Sub


    Private Sub txt_sect2_Leave(eventSender As Object, eventArgs As EventArgs) Handles txt_sect2.Leave
        Call General1.Lost_focus_txt(txt_sect2)
    End Sub


    Private Sub txt_sect3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect3.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub


    'UPGRADE_WARNING: Event txt_sect3.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txt_sect3_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txt_sect3.TextChanged
        If IsInitializing Then Return
        txt_Sect_Change(3)
    End Sub

    Private Sub txt_sect3_Enter(eventSender As Object, eventArgs As EventArgs) Handles txt_sect3.Enter
        Call General1.Got_focus_txt(txt_sect3)
    End Sub


    Private Sub txt_sect3_Leave(eventSender As Object, eventArgs As EventArgs) Handles txt_sect3.Leave
        Call General1.Lost_focus_txt(txt_sect3)
    End Sub


    Private Sub txt_sect4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect4.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub


    'UPGRADE_WARNING: Event txt_sect4.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txt_sect4_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txt_sect4.TextChanged
        If IsInitializing Then Return
        txt_Sect_Change(4)
    End Sub

    Private Sub txt_sect4_Enter(eventSender As Object, eventArgs As EventArgs) Handles txt_sect4.Enter
        Call General1.Got_focus_txt(txt_sect4)
    End Sub


    Private Sub txt_sect4_Leave(eventSender As Object, eventArgs As EventArgs) Handles txt_sect4.Leave
        Call General1.Lost_focus_txt(txt_sect4)
    End Sub


    Private Sub txt_sect5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect5.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub


    'UPGRADE_WARNING: Event txt_sect5.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txt_sect5_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txt_sect5.TextChanged
        If IsInitializing Then Return
        txt_Sect_Change(5)
    End Sub

    Private Sub txt_sect5_Enter(eventSender As Object, eventArgs As EventArgs) Handles txt_sect5.Enter
        Call General1.Got_focus_txt(txt_sect5)
    End Sub


    Private Sub txt_sect5_Leave(eventSender As Object, eventArgs As EventArgs) Handles txt_sect5.Leave
        Call General1.Lost_focus_txt(txt_sect5)
    End Sub


    ''' <summary>
    ''' txt_sect6 holds the ring outer radius, which reset_screen neither clears nor disables.
    ''' </summary>
    Private Sub txt_sect6_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect6.KeyPress
        Call General1.KeyPress_TAB(e)
    End Sub


    'UPGRADE_WARNING: Event txt_sect6.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txt_sect6_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txt_sect6.TextChanged
        If IsInitializing Then Return
        txt_Sect_Change(6)
    End Sub

    Private Sub txt_sect6_Enter(eventSender As Object, eventArgs As EventArgs) Handles txt_sect6.Enter
        Call General1.Got_focus_txt(txt_sect6)
    End Sub


    Private Sub txt_sect6_Leave(eventSender As Object, eventArgs As EventArgs) Handles txt_sect6.Leave
        Call General1.Lost_focus_txt(txt_sect6)
    End Sub

#End Region

    ''' <summary>
    ''' The chosen file goes through OpenFile, so it is restored and then added to the MRU list.
    ''' </summary>
    Private Sub mnuOpen_Click(sender As Object, e As System.EventArgs) Handles mnuOpen.Click

        With dlgOpen
            .Title = "Open existing section file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = DialogResult.OK Then
                OpenFile(dlgOpen.FileName)
            End If
        End With

    End Sub


    ''' <summary>
    ''' Any old warning is cleared first, so only the result of this attempt is shown.
    ''' </summary>
    Private Sub mnuSave_Click(sender As Object, e As System.EventArgs) Handles mnuSave.Click
        DisplayWarning(lbl_warning, "CLEAR")

        ' can only save if we have results
        If Not mHaveResults Then
            DisplayWarning(lbl_warning, "No section generated yet.")
        Else
            With dlgSave
                .Title = "Save section"
                If .ShowDialog() = DialogResult.OK Then
                    SectionSave(.FileName)
                    ' Only a file chosen with OK is saved and added to the recent list.
                    m_MruList.Add(dlgSave.FileName)
                End If
            End With
        End If
    End Sub


    ''' <summary>
    ''' Ends the program from this form through EndProgram rather than just closing the form.
    ''' </summary>
    Private Sub mnuExit_Click(sender As Object, e As System.EventArgs) Handles mnuExit.Click

        EndProgram()

    End Sub

End Class
