' Sets up the complex-section properties form and recalculates its results. On load it resets the
' element collections, fills the notes, units and catalogue lists, creates the recent-files menu
' and reads the section table from a file in the application folder. RecalculateAll either clears
' the outputs when there are no elements, or validates the input and computes each element's
' properties before the whole-section properties. It then redraws the section and shows the
' results. The element count, the m_elem_ table and the per-element arrays are shared state that
' the validation and calculation routines called here read and fill.
Imports ToolkitMain.General1
Imports ToolkitMain.SectionGeometry
Imports ToolkitMain.modSectionPropertiesData
Imports UserDataNET

Partial Friend Class frm_sect_comp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that handlers in the form can bind to their events
    ''' through Handles clauses.
    ''' </summary>
    Public WithEvents _img_elem_2 As System.Windows.Forms.PictureBox
    Public WithEvents lbl_out_12 As System.Windows.Forms.Label
    Public WithEvents lblMohr As System.Windows.Forms.Label
    Public WithEvents img_axes_2 As System.Windows.Forms.PictureBox
    Public WithEvents img_axes_1 As System.Windows.Forms.PictureBox
    Public WithEvents img_axes_0 As System.Windows.Forms.PictureBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lbl_error As System.Windows.Forms.Label
    Public WithEvents lbl_notes As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents _tabElement_ImageList As System.Windows.Forms.ImageList
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFile_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewSection As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lbl_out_23 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lbl_out_22 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' WithEvents lets the form handle events raised by the recent-files list, which Form_Load
    ''' creates.
    ''' </summary>
    Dim WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Get and Set pass the mcElements reference itself, so a caller's collection becomes the
    ''' form's working collection.
    ''' </summary>
    Public Property colElements() As Collection
        Get
            Return mcElements
        End Get
        Set(ByVal value As Collection)
            mcElements = value
        End Set
    End Property

    ' PNA details

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Both collections start empty on each load, so elements from an earlier session are not
        ' carried over.
        mcElements = New Collection
        mcElementsPNA = New Collection

        Dim stringMessage As String = ""

        mAppName = "Complex sections - properties"
        mVersionDate = "21 Dec 2013"   ' version date
        mVersion = "1.0.5.4"
        mAboutMessage = ""

        ' The help file is expected beside the executable.
        mHelpFile = My.Application.Info.DirectoryPath & "\TKComplexSections.chm"

        ' record usage
        mRegisteredUser = frmOmniMain.RegisteredUser
        ' Usage is recorded against the user held by the main form.
        RecordUse("ComplexSection", mRegisteredUser)

        Me.Text = "Complex sections"

        ' display the type of analysis and notes
        stringMessage = stringMessage & "The X, Y axes are set by the user." & vbCrLf
        stringMessage = stringMessage & "Element axes x', y' are // to X, Y," & vbCrLf
        stringMessage = stringMessage & "r, s are the principal element axes. "
        stringMessage = stringMessage & "XX, YY are the section centroidal axes." & vbCrLf
        stringMessage = stringMessage & "Theta = rotation of r, s from x', y' and u, v from xx, yy axes."
        stringMessage = stringMessage & " u,v are the section principal axes." & vbCrLf
        stringMessage = stringMessage & "Plastic properties are approximate as they are derived from numerical integration of areas." & vbCrLf

        lbl_notes.Text = stringMessage

        stringMessage = "Units for standard section entry are set using the list below." & vbCrLf
        stringMessage = stringMessage & "Select the units required before selecting the standard section." & vbCrLf
        stringMessage = stringMessage & "The section can be added to any existing elements by checking the option below." & vbCrLf
        stringMessage = stringMessage & "Note that the units selection only applies to the standard section." & vbCrLf
        stringMessage = stringMessage & "It has no effect on any existing elements." & vbCrLf

        lbl_sects.Text = stringMessage

        cboUnits.Items.Add("millimetre")
        cboUnits.Items.Add("centimetre")
        cboUnits.Items.Add("metre")
        cboUnits.Items.Add("inch")
        cboUnits.Items.Add("foot")

        ' The Mohr caption label is kept the same width as the Mohr image.
        lblMohr.Width = imgMohr.Width

        ' set up for first entry
        img_axes_0.Visible = True
        img_axes_1.Visible = False
        img_axes_2.Visible = False

        ' Entry starts on the element type "R", which RecalculateAll handles with calc_rect_props,
        ' and on the first axes image.
        mElementType = "R"

        txt_rect_0.Visible = True
        If txt_rect_0.Visible = True Then txt_rect_0.Focus()

        ' set up the MRU list using a max of 5 entries
        m_MruList = New cMruList("Toolkit_MRU", "complex", mnuFileM, 5)

        ' The PNA element count is assigned before SetUpgrdElements runs.
        mNelementsPNA = 750
        SetUpgrdElements()

        ' set the default file path
        ChDir(My.Application.Info.DirectoryPath)

        ' read SECTION PROPERTIES from file
        Dim bErr As Boolean
        ' Read_Input_File reports failure through bErr. On failure, the section list box and the
        ' catalogue combo are left unfilled.
        Read_Input_File("Sect_UK.dat", dlgOpen, bErr)

        If bErr Then
            Cursor.Current = System.Windows.Forms.Cursors.Default
        Else
            ' fill the list boxes
            LoadSectionsListbox(lst_sections)

            Combo_sect.Items.Add("British")
            Combo_sect.Items.Add("Tubulars (Nordic)")
            Combo_sect.Items.Add("European")
            Combo_sect.Items.Add("American")
            Combo_sect.Items.Add("Australian")
            Combo_sect.Items.Add("Japanese")
        End If

        fraCofG.Visible = False

        ' properties output window
        RTBresults.SelectAll()
        ' Selecting all text first applies the tab stop of 100 pixels to the whole results box.
        RTBresults.SelectionTabs = {100}

    End Sub

    ''' <summary>
    ''' Called after the elements change. It either clears the display or runs the full calculation,
    ''' with per-element properties, then section properties, then drawing, then display, in that
    ''' order.
    ''' </summary>
    Private Sub RecalculateAll()

        Dim nEle As Short

        ' check if any elements
        If mElementCount = 0 Then
            ' The old bitmap is disposed before the reference is dropped so that its image
            ' resources are released at once.
            If Me.pic_sect.Image IsNot Nothing Then Me.pic_sect.Image.Dispose()
            Me.pic_sect.Image = Nothing
            lbl_out_0.Text = ""
            lbl_out_1.Text = ""
            lbl_out_2.Text = ""
            lbl_out_3.Text = ""
            lbl_out_4.Text = ""
            lbl_out_5.Text = ""
            lbl_out_6.Text = ""
            lbl_out_7.Text = ""
            lbl_out_8.Text = ""
            lbl_out_9.Text = ""
            lbl_out_10.Text = ""
            lbl_out_11.Text = ""
            lbl_out_12.Text = ""
            lbl_out_13.Text = ""
            lbl_out_14.Text = ""
            lbl_out_15.Text = ""
            lbl_out_16.Text = ""
            lbl_out_17.Text = ""
            lbl_out_18.Text = ""
            lbl_out_19.Text = ""

        Else

            ' When CheckInputData fails, the method beeps and leaves, so the previous drawing and
            ' results stay on screen.
            If CheckInputData() Then

                Cursor = System.Windows.Forms.Cursors.WaitCursor

                ' reinitialise the PNA collection
                mcElementsPNA = New Collection

                ' do the calculations
                For nEle = 1 To mElementCount

                    ' gets the element theta, xo, yo coords
                    ' and copies to the old PNA structure
                    m_theta_(nEle) = m_elem_(nEle, 5)
                    m_xo_(nEle) = m_elem_(nEle, 6)
                    m_yo_(nEle) = m_elem_(nEle, 7)

                    ' calculate secondary geometric values for each element
                    Select Case mcElements.Item(nEle).ElementType

                        Case "C"
                            calc_circ_props(nEle)

                        Case "R"
                            calc_rect_props(nEle)

                        Case "A"
                            calc_arc_props(nEle)

                    End Select

                Next

                ' now calculate overall section properties
                calc_sect_props()

                ' draw the section
                Dim oldImage As System.Drawing.Image = pic_sect.Image
                ' The checkbox states choose which axes, numbers and fills are drawn, and the
                ' bitmap is sized to the picture box.
                pic_sect.Image() = DrawSectionBMP(chkDrawOrigin.Checked, chkDrawGeometricAxes.Checked, chkDrawPrincipalAxes.Checked, chkDrawPlasticAxes.Checked, chkElementNumbers.Checked, chkFillShapes.Checked, pic_sect.Width, pic_sect.Height)
                ' The previous image is disposed only when a different object replaced it, so the
                ' image now on display is never disposed.
                If oldImage IsNot Nothing AndAlso oldImage IsNot pic_sect.Image Then oldImage.Dispose()

                ' display the results
                Display_results()

                Cursor = System.Windows.Forms.Cursors.Default

            Else
                ' The beep is the only signal of invalid input here.
                Beep()
                Exit Sub
            End If
        End If

    End Sub

End Class
