' Lets the user pick one of four ring stiffener section shapes, type its dimensions and the ring
' outer radius, and see the section drawn to scale. Each box edit goes through txt_Sect_Change,
' which parses the value into the m* fields, redraws the section, calls Recalculate_all and
' enables the results buttons from gcRing. A section can also be loaded from the previous-sections
' combo or from a file. Either way the matching shape click handler runs first, because it clears
' the boxes, and the values are filled in afterwards. Printing uses a PrintDocument whose page
' handlers keep the page state in mPageNumber between PrintPage events.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Drawing.Printing

Public Class frm_geometry

  ''' <summary>
  ''' Declared WithEvents so that its OpenFile event reaches m_MruList_OpenFile; it is created in
  ''' the Load handler.
  ''' </summary>
  Private WithEvents m_MruList As cMruList

  Dim mPi As Single = 3.14159       ' (radians)

  'properties for each item
  Dim mW_out As Double
  ''' <summary>
  ''' These dimension fields, with mW_out above, hold the values last parsed from the boxes;
  ''' reset_screen zeroes all six section values but leaves mRing_OR alone.
  ''' </summary>
  Dim mT_out As Double
  Dim mH_web As Double
  Dim mT_web As Double
  Dim mT_in As Double
  Dim mW_in As Double
  ''' <summary>
  ''' Filled only by box 6 in txt_Sect_Change; reset_screen does not clear it, just as it does not
  ''' clear txt_sect6.
  ''' </summary>
  Dim mRing_OR As Double

  ''' <summary>
  ''' Each print menu handler sets this before calling the shared print routine, which reads it to
  ''' choose between a maximised preview dialog and a direct print.
  ''' </summary>
  Dim mIsPrintPreview As Boolean = False
  ''' <summary>
  ''' Page state for the print handlers: 0 is the first page of the general report, 1 is member
  ''' actions and 2 is result plots. It is reset before each job and again by BeginPrint.
  ''' </summary>
  Dim mPageNumber As Short
  ''' <summary>
  ''' Passed to the member-actions and plots printers; PrintGenReport moves on to the plots page
  ''' only when this is zero after Print_MemberActions returns.
  ''' </summary>
  Dim mPageCount As Short
  ''' <summary>
  ''' Printing, saving, Word output and most results menus refuse to run and show a red warning
  ''' while this is False.
  ''' </summary>
  Dim mHaveResults As Boolean = False           'set when we have results with which to calculate
  Dim IsInitializing As Boolean = True          'stops form update code run when form initialising
  ''' <summary>
  ''' Read only in txt_Sect_Change; while it is True, box edits neither redraw nor recalculate.
  ''' </summary>
  Dim mApplyingCurrentSection As Boolean        'ensures we don't update section when currently assinging a new section

  'NB Symbols (Greek) used in labels
  'σ = ALT & 229    sigma
  'τ = ALT & 231    tau

  '********************************************************************************************************
  '
  '                       Screen control
  '
  '********************************************************************************************************
  Private Sub picShapeClick(ByRef shape As String)
    ' Maps a shape code to the matching picture click handler, so a code-driven selection goes the
    ' same way as a user click; an unknown code does nothing.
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

  '   This procedure finds out which section we want to analyse and displays the drawing
  '  'of it. It then resets the screen for the new section
  Private Sub cboPreviousSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.SelectedIndexChanged

    ' Selecting an item only loads a section once initialisation has finished, and index -1 (no
    ' selection) is ignored.
    If IsInitializing Then Exit Sub
    If cboPreviousSections.SelectedIndex < 0 Then Exit Sub

    ' The combo is zero-based and gcRingStiffeners is read from 1, so the first item (index 0)
    ' loads gcRingStiffeners(1).
    gcRing = gcRingStiffeners(cboPreviousSections.SelectedIndex + 1)
    ApplyCurrentSection()
  End Sub

  '********************************************************************************************************
  '
  '                    VIEW RESULTS HANDLERS
  '
  '********************************************************************************************************
  Private Sub cmd_view_plots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_view_plots.Click
    ' The global flag is set before the modal ShowDialog, so it is already in place while
    ' frm_plots is open.
    flag_plots = True
    frm_plots.ShowDialog()
  End Sub

  Private Sub cmd_von_mises_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_von_mises.Click
    ' Shown modelessly, unlike the plots form, so this form stays usable while the von Mises
    ' window is open.
    frm_vonmises.Show()

  End Sub


  '********************************************************************************************************
  '
  '                      DRAW_SECTION
  '
  ' This procedure draws the sections giving the specified geometry as the input
  '  data.
  '********************************************************************************************************
  Private Sub draw_section(ByVal pic As System.Windows.Forms.PictureBox)
    ' The pens and brush are created on every redraw and disposed in the Finally block below.
    Dim pen_black As Pen = New Pen(Color.Black, 1)
    Dim pen_red As Pen = New Pen(Color.Red, 1)
    Dim brush1 As SolidBrush = New SolidBrush(Color.DarkGray)

    Dim scale As Double
    Dim temp_scale As Double
    Dim len As Double
    Dim depth As Double

    ' Total stack depth is outer flange plus web plus inner flange; the variable is reused further
    ' down for each plate's own height.
    depth = mH_web + mT_out + mT_in

    ' Make a bitmap.
    Dim wid As Integer = pic.Width
    Dim hgt As Integer = pic.Height
    ' A new premultiplied-ARGB bitmap sized to the picture box is built on every call and only
    ' replaces the shown image once drawing has succeeded.
    Dim bm As New Bitmap(wid, hgt, _
    System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

    ' Draw on the bitmap.
    Dim gr As Graphics = Graphics.FromImage(bm)
    ' The Try/Finally frees the GDI objects even if drawing throws; txt_Sect_Change catches that
    ' exception.
    Try
    gr.Clear(Color.White)
    gr.InterpolationMode = _
        Drawing2D.InterpolationMode.HighQualityBicubic
    gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
    gr.TextRenderingHint = _
        System.Drawing.Text.TextRenderingHint.AntiAlias


    'SCALE TO FIT ALL SECTION IN DEPTH & WIDTH
    temp_scale = Math.Max(mW_in, mW_out)
    ' The scale fits the larger of the widest part and the total depth into 70% of the box width.
    ' For example, with flange widths 100 and 80, web 10 thick and 200 high, and flanges 10 thick,
    ' depth is 220, so a 300-pixel box gives scale 0.7*300/220 ≈ 0.955.
    temp_scale = Math.Max(temp_scale, mT_web)
    scale = 0.7 * wid / Math.Max(temp_scale, depth)

    'NOW DRAW OUTER FLANGE

    ' Set the matrix to move (0, 0) to the center.
    gr.TranslateTransform(wid / 2, hgt / 2)

    'Set Outer Flange
    len = scale * mW_out
    depth = scale * mT_out

    ' The origin is now at the box centre, so each plate is centred horizontally at -len/2, and
    ' the stack top sits at minus half the scaled total depth. In the example above the total is
    ' about 210 px, so the outer flange starts at y ≈ -105.
    gr.DrawRectangle(pen_black, CInt(-len / 2), CInt(-scale * (mH_web + mT_out + mT_in) / 2), CInt(len), CInt(depth))
    gr.FillRectangle(brush1, CInt(-len / 2), CInt(-scale * (mH_web + mT_out + mT_in) / 2), CInt(len), CInt(depth))

    ' NOW DRAW WEB

    'Set Web
    len = scale * mT_web
    depth = scale * mH_web

    ' The web starts directly below the outer flange: stack top plus the scaled outer thickness,
    ' about -105 + 9.5 in the example.
    gr.DrawRectangle(pen_black, CInt(-len / 2), CInt(-scale * (mH_web + mT_out + mT_in) / 2 + scale * mT_out), CInt(len), CInt(depth))
    gr.FillRectangle(brush1, CInt(-len / 2), CInt(-scale * (mH_web + mT_out + mT_in) / 2 + scale * mT_out), CInt(len), CInt(depth))

    ' NOW DRAW INNER FLANGE

    'Set Inner Flange
    len = scale * mW_in
    depth = scale * mT_in

    ' The inner flange is placed from the stack bottom up, at half the scaled depth minus its own
    ' scaled thickness, so its lower edge meets y ≈ +105.
    gr.DrawRectangle(pen_black, CInt(-len / 2), CInt(scale * (mH_web + mT_out + mT_in) / 2 - scale * mT_in), CInt(len), CInt(depth))
    gr.FillRectangle(brush1, CInt(-len / 2), CInt(scale * (mH_web + mT_out + mT_in) / 2 - scale * mT_in), CInt(len), CInt(depth))

    ' Display the result.
    Dim old_image As Image = pic.Image
    pic.Image = bm
    If old_image IsNot Nothing Then old_image.Dispose()
    Finally
      ' The bitmap is kept when it became pic.Image; it is disposed only when drawing failed
      ' before that assignment.
      gr.Dispose()
      pen_black.Dispose()
      pen_red.Dispose()
      brush1.Dispose()
      If pic.Image IsNot bm Then bm.Dispose()
    End Try

  End Sub

  Private Sub DisplayPrintingHelp()
    Dim s As String
    ' The help text is built as separate lines joined with vbCrLf and shown in one message box.
    s = "To print the output for inclusion in calculation" & vbCrLf
    s = s & "file, select Print from menu bar. However" & vbCrLf
    s = s & "before doing this, select the contents of" & vbCrLf
    s = s & "output required by checking the appropriate" & vbCrLf
    s = s & "check boxes under the 'Printed output contents'" & vbCrLf
    s = s & "frame at the bottom right of the screen." & vbCrLf
    s = s & "(boxes toggle on/off)." & vbCrLf & vbCrLf
    s = s & "The contents of the reports are :-" & vbCrLf
    s = s & "General report" & vbCrLf
    s = s & "   - section input data and derived properties" & vbCrLf
    s = s & "   - combination constituant load cases and data" & vbCrLf
    s = s & "   - maximum stresses in the section" & vbCrLf
    s = s & "   - stresses at each point around the ring (new page)" & vbCrLf
    s = s & " It does not include the plots of loading, BMD etc" & vbCrLf & vbCrLf
    s = s & "Shear flow in ring" & vbCrLf
    s = s & "   - The shear across the ring section at each of the" & vbCrLf
    s = s & "     data points, set on the opening screen." & vbCrLf & vbCrLf
    s = s & "Plots of BMD etc" & vbCrLf
    s = s & "   - plots of loading, BMD, SFD & axial load." & vbCrLf & vbCrLf
    s = s & "Definition diagrams" & vbCrLf
    s = s & "   - plots of all the load cases available with " & vbCrLf
    s = s & "     this program" & vbCrLf
    MsgBox(s, vbOKOnly, "Help print")
  End Sub

  Private Sub DisplayThisScreenHelp()
    Dim s As String
    ' Same pattern as the printing help; the text explains the R/c ratio shown in the results.
    s = "Select a section shape, enter the dimensions" & vbCrLf
    s = s & "and then enter the ring outer RADIUS." & vbCrLf
    s = s & "The radius is always measured from the" & vbCrLf
    s = s & "centre of the ring." & vbCrLf & vbCrLf
    s = s & "In the ratio R/c, R is the radius to the" & vbCrLf
    s = s & "centroid (n-a) of the section and c is" & vbCrLf
    s = s & "the distance from the n-a to the inside" & vbCrLf
    s = s & "face of the section." & vbCrLf & vbCrLf
    s = s & "To print results, select the Print option" & vbCrLf
    s = s & "on the menu bar after selecting the 'Printed" & vbCrLf
    s = s & "output contents' items."
    MsgBox(s, vbOKOnly, "Help")
  End Sub

  ''' <summary>
  ''' Copies the current gcRing into the screen. The shape handler must run first because it calls
  ''' reset_screen, which empties the boxes that are filled in afterwards.
  ''' </summary>
  Private Sub ApplyCurrentSection()

    ' The global flag is raised only while the boxes are refilled and is lowered again at the end.
    warn_calc_beam_factor = True
    With gcRing
      Select Case .StiffenerShape
        Case "1"
          Pic_sec_1_Click(Pic_sec_1, New System.EventArgs())
        Case "13a"
          Pic_sec_13a_Click(Pic_sec_13a, New System.EventArgs())
        Case "13b"
          Pic_sec_13b_Click(Pic_sec_13b, New System.EventArgs())
        Case "15"
          Pic_sec_15_Click(Pic_sec_15, New System.EventArgs())
      End Select
      ' Each Text assignment raises TextChanged, which, outside initialisation, runs
      ' txt_Sect_Change for that box, so the drawing and recalculation are rebuilt box by box as
      ' the values arrive.
      txt_sect0.Text = .OuterFlangeWidth
      txt_sect1.Text = .OuterFlangeThickness
      txt_sect2.Text = .WebHeight
      txt_sect3.Text = .WebThickness
      txt_sect4.Text = .InnerFlangeThickness
      txt_sect5.Text = .InnerFlangeWidth
      txt_sect6.Text = .OuterRadius

      ' The combo text is set to the section's ID after the values so that it shows which stored
      ' section is loaded.
      cboPreviousSections.Text = gcRing.SectionID

    End With
    warn_calc_beam_factor = False

  End Sub

  '********************************************************************************************************
  '
  '               Top menu bar handlers
  '
  '********************************************************************************************************
  Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
    ' The main form is shown before this one closes, so an application window stays open.
    frm_Main.Show()
    Me.Close()
  End Sub

  '********************************************************************************************************
  '
  '               FORM LOAD
  '
  '   Code to run when the form is first displayed
  '********************************************************************************************************
  Private Sub frm_geometry_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    'get ready to use the MRU code
    m_MruList = New cMruList("Roark_MRU", "Sections", mnuFile, 5)

    'load combo with previous sections
    Call ROARK1.LoadPreviousSections(cboPreviousSections)

    'set default to plain rectangle
    Image1.BringToFront()
    ' Only the diagram for shape 15 is chosen here; reset_screen is not called, so the boxes keep
    ' their designer state.
    gSectionShape = "15"
    DisplayShape()
  End Sub


  '********************************************************************************************************
  '
  '               Menu bar handlers
  '
  '********************************************************************************************************
#Region "MenuBar"

  ' GENERAL DESCRIPTION - MenuBar
  '  This region contains the procedures that

  Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile

    ' MRU selections go through the same OpenFile path as the Open menu.
    OpenFile(file_name)

  End Sub

  Private Sub OpenFile(ByVal file_name As String)

    ' The file is added to the MRU list after SectionRestore returns.
    Call SectionRestore(file_name)
    m_MruList.Add(file_name)

  End Sub

  '                   MENU BAR HANDLERS
  Private Sub Pic_sec_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pic_sec_1.Click
    ' Shape 1 uses only web height, web thickness and radius. reset_screen re-enables every box,
    ' so the unused flange boxes must be disabled after it.
    gSectionShape = "1"
    DisplayShape()
    reset_screen()
  
    lbl_W_in.Enabled = False
    lbl_T_in.Enabled = False
    lbl_W_out.Enabled = False
    lbl_T_out.Enabled = False
    txt_sect0.Enabled = False
    txt_sect1.Enabled = False
    txt_sect4.Enabled = False
    txt_sect5.Enabled = False
    txt_sect2.Focus()
  End Sub

  Private Sub Pic_sec_13a_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pic_sec_13a.Click
    ' Shape 13a has no outer flange, so boxes 0 and 1 and their labels are disabled and focus
    ' moves to web height.
    gSectionShape = "13a"
    DisplayShape()
    reset_screen()

    lbl_W_out.Enabled = False
    lbl_T_out.Enabled = False
    txt_sect0.Enabled = False
    txt_sect1.Enabled = False
    txt_sect2.Focus()
  End Sub

  Private Sub Pic_sec_13b_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pic_sec_13b.Click
    ' Shape 13b has no inner flange, so boxes 4 and 5 are disabled and focus starts at outer
    ' flange width.
    gSectionShape = "13b"
    DisplayShape()

    reset_screen()
    lbl_W_in.Enabled = False
    lbl_T_in.Enabled = False
    txt_sect4.Enabled = False
    txt_sect5.Enabled = False
    txt_sect0.Focus()
  End Sub

  Private Sub Pic_sec_15_BackgroundImageLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_sec_15.BackgroundImageLayoutChanged

  End Sub

  Private Sub Pic_sec_15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pic_sec_15.Click
    ' Shape 15 uses all six section boxes, so nothing is disabled after the reset.
    gSectionShape = "15"
    DisplayShape()

    reset_screen()
    txt_sect0.Focus()
  End Sub

  Private Sub DisplayShape()

    ' Brings the diagram for the current shape code to the front of the stacked images; an
    ' unrecognised code leaves whichever image was on top.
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
  ''' Clears the drawing, zeroes the six section fields and empties the boxes and result labels,
  ''' then re-enables every input so that each shape handler can disable its own unused ones.
  ''' </summary>
  Private Sub reset_screen()
    Pic_draw.Image = Nothing


    mW_out = 0
    mT_out = 0
    mH_web = 0
    mT_web = 0
    mT_in = 0
    mW_in = 0
    ' While this global flag is True, txt_Sect_Change returns at once, so clearing six boxes does
    ' not trigger six recalculations on empty input.
    flag_txt_box = True
    txt_sect0.Text = ""
    txt_sect1.Text = ""
    txt_sect2.Text = ""
    txt_sect3.Text = ""
    txt_sect4.Text = ""
    txt_sect5.Text = ""
    flag_txt_box = False

    ' Every result label is blanked so that no figures from the previous section remain on screen.
    lbl_sect_area.Text = ""
    lbl_sect_I.Text = ""
    lbl_sect_z_out.Text = ""
    lbl_sect_z_in.Text = ""
    lbl_ring_rad.Text = ""
    lbl_Rc.Text = ""
    lbl_k_out.Text = ""
    lbl_k_in.Text = ""
    lbl_max_fa.Text = ""
    lbl_max_fb.Text = ""
    lbl_max_comb.Text = ""
    lbl_max_fv.Text = ""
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
  ''' Index maps to boxes: 0 outer flange width, 1 outer flange thickness, 2 web height, 3 web
  ''' thickness, 4 inner flange thickness, 5 inner flange width, 6 ring radius.
  ''' </summary>
  Private Sub txt_Sect_Change(ByRef Index As Short)

    ' This check also covers boxes 4, 5 and 6, whose TextChanged handlers do not test flag_txt_box
    ' themselves.
    If flag_txt_box Then Exit Sub 'we use this flag so that the proc is called only after all the updating is finished

    If mApplyingCurrentSection Then Exit Sub 'when applying a section, don't send updates

    Select Case Index
      Case 0    'outer flange width
        ' Val reads the leading number and ignores the rest, so "12mm" gives 12 and blank or "abc"
        ' gives 0. A negative value is clamped to 0 and the box is rewritten, which raises
        ' TextChanged again and reruns this routine with "0".
        mW_out = Val(txt_sect0.Text)
        If mW_out < 0 Then
          mW_out = 0
          txt_sect0.Text = "0"
          Exit Sub
        End If
      Case 1    'outer flange thickness
        mT_out = Val(txt_sect1.Text)
        If mT_out < 0 Then
          mT_out = 0
          txt_sect1.Text = "0"
          Exit Sub
        End If
      Case 2    'web height
        ' For web height and thickness the clamp does not exit, so the redraw and recalculation
        ' below also run in this call.
        mH_web = Val(txt_sect2.Text)
        If mH_web < 0 Then
          mH_web = 0
          txt_sect2.Text = "0"
        End If
      Case 3    'web thickness
        mT_web = Val(txt_sect3.Text)
        If mT_web < 0 Then
          mT_web = 0
          txt_sect3.Text = "0"
        End If
      Case 4    'inner flange thickness
        mT_in = Val(txt_sect4.Text)
        If mT_in < 0 Then
          mT_in = 0
          txt_sect4.Text = "0"
          Exit Sub
        End If
      Case 5    'inner flange width
        mW_in = Val(txt_sect5.Text)
        If mW_in < 0 Then
          mW_in = 0
          txt_sect5.Text = "0"
          Exit Sub
        End If
      Case 6    'ring radius
        mRing_OR = Val(txt_sect6.Text)
        If mRing_OR < 0 Then
          mRing_OR = 0
          txt_sect6.Text = "0"
          Exit Sub
        End If
    End Select

    ' Drawing errors are swallowed so that recalculation still runs. For example, with every
    ' dimension 0 the scale divides by zero, becomes infinite and CInt overflows.
    Try
      Call draw_section(Pic_draw)
    Catch ex As Exception 'catch the obvious error
    End Try

    ' The arguments follow the field order W_out, T_out, H_web, T_web, W_in, T_in, radius, which
    ' differs from the box index order (inner width before inner thickness).
    Call Recalculate_all(mW_out, mT_out, mH_web, mT_web, mW_in, mT_in, mRing_OR)

    ' Whether results exist is decided from gcRing after the recalculation; the plot and von Mises
    ' buttons follow the same decision.
    If IsNothing(gcRing.OuterRadius) Then
      mHaveResults = False
      cmd_view_plots.Enabled = False
      cmd_von_mises.Enabled = False
    Else
      mHaveResults = True
      cmd_view_plots.Enabled = True
      cmd_von_mises.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' Expects a text file with the shape code on the first line, then seven numeric lines in box
  ''' order 0 to 6.
  ''' </summary>
  Private Sub SectionRestore(ByRef fname As String)

    Dim rf As Short

    ' FreeFile supplies an unused file number for the legacy FileOpen and LineInput calls.
    rf = FreeFile()
    FileOpen(rf, fname, OpenMode.Input)
    If Err().Number > 0 Then Exit Sub

    Dim s1, s2, s3, s4, s5, s6, s7, s8 As String
    Dim myfile() As Integer

    Try
    gSectionShape = LineInput(rf)

    ' Selecting the shape first clears boxes 0 to 5 through reset_screen, so a file value that is
    ' not written below leaves that box empty.
    Select Case gSectionShape
      Case "1"
        Pic_sec_1_Click(Pic_sec_1, New System.EventArgs())
      Case "13a"
        Pic_sec_13a_Click(Pic_sec_13a, New System.EventArgs())
      Case "13b"
        Pic_sec_13b_Click(Pic_sec_13b, New System.EventArgs())
      Case "15"
        Pic_sec_15_Click(Pic_sec_15, New System.EventArgs())
    End Select


    ' A value is written to its box only when it is greater than zero. CDbl throws on a blank or
    ' non-numeric line, and LineInput throws past the end of the file, in which case the Finally
    ' block still closes the file.
    s1 = LineInput(rf)  
    If CDbl(s1) > 0 Then    
      txt_sect0.Text = s1
    End If

    s2 = LineInput(rf)  
    If CDbl(s2) > 0 Then   
      txt_sect1.Text = s2
    End If

    s3 = LineInput(rf) 
    If CDbl(s3) > 0 Then   
      txt_sect2.Text = s3
    End If

    s4 = LineInput(rf)
    If CDbl(s4) > 0 Then 
      txt_sect3.Text = s4
    End If


    s5 = LineInput(rf)
    If CDbl(s5) > 0 Then 
      txt_sect4.Text = s5
    End If


    s6 = LineInput(rf)  
    If CDbl(s6) > 0 Then   
      txt_sect5.Text = s6
    End If


    s7 = LineInput(rf) 
    ' txt_sect6 is never cleared by reset_screen, so a radius of zero or less in the file leaves
    ' the previous radius in place.
    If CDbl(s7) > 0 Then
      txt_sect6.Text = s7
    End If

    Finally
    ' FileClose takes an array of file numbers, so rf is wrapped in a one-element array.
    ReDim myfile(0)
    myfile(0) = rf
    FileClose(myfile)
    End Try

  End Sub

  Private Sub DisplayWarning(ByRef lbl As Label, ByVal txt As String)

    With lbl
      ' "CLEAR" in any letter case hides and blanks the label; any other text is shown as white on
      ' red.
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

  ''' <summary>
  ''' Shared print pattern: check results, ask for a printer, set margins (left 40, others 10, in
  ''' hundredths of an inch) with the origin at the margins, attach the page handlers, then preview
  ''' or print and detach.
  ''' </summary>
  Private Sub PrintGeneralReport()    'prints only part 1 of report here

    mPageNumber = 0
    mPageCount = 0

    DisplayWarning(lbl_warning, "CLEAR")
    'check that we have some results
    If mHaveResults = False Then
      DisplayWarning(lbl_warning, "No results generated yet.")
      Exit Sub
    End If

    Dim PrintIt As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument
    ' StandardPrintController prints without the status dialog that a PrintDocument shows by
    ' default.
    PrintIt.PrintController = New System.Drawing.Printing.StandardPrintController

    'show the print dialog
    If (PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
      'set the printer
      PrintIt.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
      PrintIt.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 10, 10)
      PrintIt.OriginAtMargins = True
    Else
      PrintIt = Nothing
      Exit Sub
    End If

    'attach sub which does the actual printing
    AddHandler PrintIt.PrintPage, AddressOf PrintGenReport
    ' BeginPrint resets the page state, so printing from inside the preview dialog starts again at
    ' the first page.
    AddHandler PrintIt.BeginPrint, AddressOf ResetGenReportPages

    If mIsPrintPreview Then
      PrintPreviewDialog1.Document = PrintIt
      PrintPreviewDialog1.UseAntiAlias = True
      PrintPreviewDialog1.WindowState = FormWindowState.Maximized
      PrintPreviewDialog1.ShowDialog()
    Else
      'Print to page 
      PrintIt.Print()
    End If

    'detach sub which does the actual printing
    RemoveHandler PrintIt.PrintPage, AddressOf PrintGenReport
    ' The handlers are removed only after the modal preview or the synchronous Print has returned,
    ' so they stay attached while pages are rendered.
    RemoveHandler PrintIt.BeginPrint, AddressOf ResetGenReportPages

  End Sub

  Private Sub ResetGenReportPages(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
    mPageNumber = 0
    mPageCount = 0
  End Sub

  Private Sub PrintGenReport(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    Dim Normal_font As New Font("Courier New", 10, FontStyle.Regular)
    Dim Bold_font As New Font("Courier New", 10, FontStyle.Bold)
    Dim nlines As Single
    Dim nlines2 As Single

    Dim TextToPrint As SizeF = New SizeF   'output text + page width and height

    Dim line_height As Single = Normal_font.GetHeight(e.Graphics)

    ' The first page prints the general report and always asks for another page.
    If mPageNumber = 0 Then
      'print the input data
      Print_GeneralReportRK(Me, e)       'initializes global vble mPageCount above
      e.HasMorePages = True
      mPageNumber = mPageNumber + 1
    ElseIf mPageNumber = 1 Then
      ' The second state prints a continuation header and member actions; only when mPageCount is
      ' zero afterwards does it move to the plots state and request another page.
      Call PrintCalcSheetContinuationHeaderNET(e, False)
      Call Print_MemberActions(e, mPageCount)
      If mPageCount = 0 Then

        mPageNumber = 2
        e.HasMorePages = True

      End If

    ElseIf mPageNumber = 2 Then

      ' The final plots page resets the state to 0 and ends the document.
      Call ROARK1.Print_ResultPlots(e, mPageCount)
      mPageNumber = 0
      e.HasMorePages = False
    End If

  End Sub

  Private Sub PrintShearFlow()    'prints only the mcsn/sfd for one load point on a page

    ' Starting at 0 lets the shear-flow printer produce the report title on its first page.
    mPageNumber = 0                'ensures we get the report title printed

    DisplayWarning(lbl_warning, "CLEAR")
    'check that we have some results
    If mHaveResults = False Then
      DisplayWarning(lbl_warning, "No results generated yet.")
      Exit Sub
    End If

    Dim PrintIt As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument
    PrintIt.PrintController = New System.Drawing.Printing.StandardPrintController

    'show the print dialog
    If (PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
      'set the printer
      PrintIt.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
      PrintIt.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 10, 10)
      PrintIt.OriginAtMargins = True
    Else
      PrintIt = Nothing
      Exit Sub
    End If

    'attach sub which does the actual printing
    AddHandler PrintIt.PrintPage, AddressOf PrintShear
    ' The same BeginPrint reset as the general report is reused, so a print started from the
    ' preview also starts at page 0.
    AddHandler PrintIt.BeginPrint, AddressOf ResetGenReportPages

    If mIsPrintPreview Then
      PrintPreviewDialog1.Document = PrintIt
      PrintPreviewDialog1.UseAntiAlias = True
      PrintPreviewDialog1.WindowState = FormWindowState.Maximized
      PrintPreviewDialog1.ShowDialog()
    Else
      'Print to page 
      PrintIt.Print()
    End If

    'detach sub which does the actual printing
    RemoveHandler PrintIt.PrintPage, AddressOf PrintShear
    RemoveHandler PrintIt.BeginPrint, AddressOf ResetGenReportPages
  End Sub

  Private Sub PrintShear(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    ' -1 in mPageNumber makes this handler return without drawing, and the job ends because
    ' HasMorePages stays False.
    If mPageNumber = -1 Then Exit Sub
    ' The shared routine receives mPageNumber along with the page arguments.
    Call ROARK1.Print_ShearFlow(e, mPageNumber)
  End Sub

  ''' <summary>
  ''' Unlike the other reports, definition diagrams are not gated by mHaveResults and have no
  ''' BeginPrint reset.
  ''' </summary>
  Private Sub PrintDefinitions()

    mPageNumber = 0

    Dim PrintIt As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument
    PrintIt.PrintController = New System.Drawing.Printing.StandardPrintController

    'show the print dialog
    If (PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
      'set the printer
      PrintIt.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
      PrintIt.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 10, 10)
      PrintIt.OriginAtMargins = True
    Else
      PrintIt = Nothing
      Exit Sub
    End If

    'attach sub which does the actual printing
    AddHandler PrintIt.PrintPage, AddressOf PrintDefns

    If mIsPrintPreview Then
      PrintPreviewDialog1.Document = PrintIt
      PrintPreviewDialog1.UseAntiAlias = True
      PrintPreviewDialog1.WindowState = FormWindowState.Maximized
      PrintPreviewDialog1.ShowDialog()
    Else
      'Print to page 
      PrintIt.Print()

    End If

    'detach sub which does the actual printing
    RemoveHandler PrintIt.PrintPage, AddressOf PrintDefns
  End Sub

  Private Sub PrintDefns(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    ' Each page is drawn entirely by the shared loading-definitions routine.
    Call ROARK1.DrawLoadingDefinitions(e)
  End Sub
#End Region

  ' GENERAL DESCRIPTION - txt change routines
  '  This region contains the procedures that allow data changes by keyboard input.

  '                  keypress event added so that read-only boxes can be made to ignore TAB key
  Private Sub txt_sect0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect0.KeyPress
    ' Every box forwards its key presses to the shared TAB handler.
    Call KeyPress_TAB(e)
  End Sub
  ''' <summary>
  ''' Each TextChanged handler skips during initialisation and then passes its box index to
  ''' txt_Sect_Change.
  ''' </summary>
  Private Sub txt_sect0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect0.TextChanged
    If IsInitializing Then Exit Sub
    If flag_txt_box Then Exit Sub
    txt_Sect_Change(0)
  End Sub
  Private Sub txt_sect0_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect0.Enter
    ' Focus enter and leave go to the shared focus helpers with the box itself.
    Got_focus_txt(txt_sect0)
  End Sub
  Private Sub txt_sect0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect0.Leave
    Lost_focus_txt(txt_sect0)
  End Sub
  Private Sub txt_sect1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect1.KeyPress
    Call KeyPress_TAB(e)
  End Sub
  Private Sub txt_sect1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect1.TextChanged
    If IsInitializing Then Exit Sub
    If flag_txt_box Then Exit Sub

    txt_Sect_Change(1)
  End Sub
  Private Sub txt_sect1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect1.Enter
    Got_focus_txt(txt_sect1)
  End Sub
  Private Sub txt_sect1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect1.Leave
    Lost_focus_txt(txt_sect1)
  End Sub
  Private Sub txt_sect2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect2.KeyPress
    Call KeyPress_TAB(e)
  End Sub
  Private Sub txt_sect2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect2.TextChanged
    If IsInitializing Then Exit Sub
    If flag_txt_box Then Exit Sub

    txt_Sect_Change(2)
  End Sub
  Private Sub txt_sect2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect2.Enter
    Got_focus_txt(txt_sect2)
  End Sub
  Private Sub txt_sect2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect2.Leave
    Lost_focus_txt(txt_sect2)
  End Sub
  Private Sub txt_sect3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect3.KeyPress
    Call KeyPress_TAB(e)
  End Sub
  Private Sub txt_sect3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect3.TextChanged
    If IsInitializing Then Exit Sub
    If flag_txt_box Then Exit Sub

    txt_Sect_Change(3)
  End Sub
  Private Sub txt_sect3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect3.Enter
    Got_focus_txt(txt_sect3)
  End Sub
  Private Sub txt_sect3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect3.Leave
    Lost_focus_txt(txt_sect3)
  End Sub
  Private Sub txt_sect4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect4.KeyPress
    Call KeyPress_TAB(e)
  End Sub
  Private Sub txt_sect4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect4.TextChanged
    If IsInitializing Then Exit Sub
    txt_Sect_Change(4)
  End Sub
  Private Sub txt_sect4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect4.Enter
    Got_focus_txt(txt_sect4)
  End Sub
  Private Sub txt_sect4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect4.Leave
    Lost_focus_txt(txt_sect4)
  End Sub
  Private Sub txt_sect5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect5.KeyPress
    Call KeyPress_TAB(e)
  End Sub
  Private Sub txt_sect5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect5.TextChanged
    If IsInitializing Then Exit Sub
    txt_Sect_Change(5)
  End Sub
  Private Sub txt_sect5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect5.Enter
    Got_focus_txt(txt_sect5)
  End Sub
  Private Sub txt_sect5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect5.Leave
    Lost_focus_txt(txt_sect5)
  End Sub
  Private Sub txt_sect6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sect6.KeyPress
    Call KeyPress_TAB(e)
  End Sub
  Private Sub txt_sect6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect6.TextChanged
    If IsInitializing Then Exit Sub
    txt_Sect_Change(6)
  End Sub
  Private Sub txt_sect6_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect6.Enter
    Got_focus_txt(txt_sect6)
  End Sub
  Private Sub txt_sect6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_sect6.Leave
    Lost_focus_txt(txt_sect6)
  End Sub

  ' GENERAL DESCRIPTION - Menu items
  '  This region contains the procedures that provide the facilities
  '  as listed on the menu bar


  Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
    With dlgOpen
      .Title = "Open existing section file"
      ' Any file can be chosen; OpenFile both restores it and records it in the MRU list.
      .Filter = "All files (*.*)|*.*"
      If .ShowDialog() = Windows.Forms.DialogResult.OK Then
        OpenFile(.FileName)
      End If
    End With
  End Sub

  Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
    ' Saving needs results, because a section with no computed properties is refused.
    DisplayWarning(lbl_warning, "CLEAR")
    'check that we have some results
    If mHaveResults = False Then
      DisplayWarning(lbl_warning, "No section generated yet.")
      Exit Sub
    End If

    With dlgSave
      .Title = "Save section"

      If .ShowDialog() = Windows.Forms.DialogResult.OK Then
        SectionSave(.FileName)
        ' The MRU list is updated only after a confirmed save dialog.
        m_MruList.Add(dlgSave.FileName)
      End If
    End With
  End Sub

  Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
    EndProgram()       'this will exit the program!
  End Sub

  Private Sub mnuPrintFullReport_Click() Handles mnuFullReport.Click
    ' Each print menu sets the preview flag before calling the shared routine, since the routine
    ' reads it only at display time.
    mIsPrintPreview = False
    PrintGeneralReport()
  End Sub

  Private Sub mnuPrintPreview_full_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview_full.Click
    mIsPrintPreview = True
    PrintGeneralReport()
  End Sub

  Private Sub mnuPrintPreview_shear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview_shear.Click
    mIsPrintPreview = True
    PrintShearFlow()
  End Sub

  Private Sub mnuShearFlowInRing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShearFlowInRing.Click
    mIsPrintPreview = False
    PrintShearFlow()
  End Sub

  Private Sub mnuDefinitionDiagrams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDefinitionDiagrams.Click
    mIsPrintPreview = False
    PrintDefinitions()
  End Sub

  Private Sub mnuPrintPreview_definition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview_definition.Click
    mIsPrintPreview = True
    PrintDefinitions()
  End Sub

  Private Sub mnuMSWord_full_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMSWord_full.Click
    DisplayWarning(lbl_warning, "CLEAR")
    'check that we have some results
    If mHaveResults = False Then
      DisplayWarning(lbl_warning, "No results generated yet.")
      Exit Sub
    End If
    ' Argument 0 is used for the full-report Word menu and 1 for the shear menu below.
    Print_Output_WORD(0)

  End Sub

  Private Sub mnuMSWord_shear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMSWord_shear.Click
    DisplayWarning(lbl_warning, "CLEAR")
    'check that we have some results
    If mHaveResults = False Then
      DisplayWarning(lbl_warning, "No results generated yet.")
      Exit Sub
    End If
    Print_Output_WORD(1)
  End Sub

  Private Sub mnuResults_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResults_2.Click
    ' This menu is not gated by mHaveResults; the form is shown first and then filled with
    ' gcRing's calculation details and a title.
    Dim ring_data As New frmRingData  'show the data in gcRing output file
    With ring_data

      .Show()                       'before displaying it in the file 
      .txtData.Text = gcRing.CalculationDetails


      .Text = "Ring property details"

    End With
  End Sub

  Private Sub mnuResults_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResults_3.Click
    DisplayWarning(lbl_warning, "CLEAR")
    'check that we have some results
    If mHaveResults = False Then
      DisplayWarning(lbl_warning, "No results generated yet.")
      Exit Sub
    End If

    ' Shown modally so this form waits until the shear factor dialog closes.
    frmShearFactors.ShowDialog()               'modal dialog so we can check the response
  End Sub

  Private Sub mnuResults_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResults_4.Click
    DisplayWarning(lbl_warning, "CLEAR")
    'check that we have some results
    If mHaveResults = False Then
      DisplayWarning(lbl_warning, "No results generated yet.")
      Exit Sub
    End If

    ' Guarded like the other results menus before the section stresses form is loaded.
    Call LoadformSectionStresses()

  End Sub

  Private Sub mnuResults_1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResults_1.Click
    DisplayWarning(lbl_warning, "CLEAR")
    'check that we have some results
    If mHaveResults = False Then
      DisplayWarning(lbl_warning, "No results generated yet.")
      Exit Sub
    End If
    ' Guarded like the other results menus before the general report is written to RTF.
    Call print_gen_rpt_to_RTF()
  End Sub
  Private Sub cmdViewCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCalcDetails.Click

  End Sub
End Class
