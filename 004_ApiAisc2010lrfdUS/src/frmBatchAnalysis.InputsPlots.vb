Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

' The form's input properties, Load, grids, run/save/delete/new handlers, and the printing of
' its loads, combinations and plots.
Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These write-only properties are the only way the form receives its design inputs. Phi and
    ''' Omega factors are stored whichever design method is chosen.
    ''' </summary>
    Public WriteOnly Property PhiAISC_t() As Single
        Set(ByVal Value As Single)

            mPhi_t = Value

        End Set
    End Property

    Public WriteOnly Property PhiAISC_c() As Single
        Set(ByVal Value As Single)

            mPhi_c = Value

        End Set
    End Property

    Public WriteOnly Property PhiAISC_b() As Single
        Set(ByVal Value As Single)

            mPhi_b = Value

        End Set
    End Property

    Public WriteOnly Property PhiAISC_v() As Single
        Set(ByVal Value As Single)

            mPhi_v = Value

        End Set
    End Property

    Public WriteOnly Property Omega_t() As Single
        Set(ByVal Value As Single)

            mOmega_t = Value

        End Set
    End Property

    Public WriteOnly Property Omega_c() As Single
        Set(ByVal Value As Single)

            mOmega_c = Value

        End Set
    End Property

    Public WriteOnly Property Omega_b() As Single
        Set(ByVal Value As Single)

            mOmega_b = Value

        End Set
    End Property

    Public WriteOnly Property Omega_v() As Single
        Set(ByVal Value As Single)

            mOmega_v = Value

        End Set
    End Property

    Public WriteOnly Property BeamSection() As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            mS = Value
            ' The section label follows the assigned section, so a null section fails here.
            lbl_section.Text = mS.UserDescription
        End Set
    End Property

    Public WriteOnly Property DesignMethod_LRFD_ASD() As String
        Set(ByVal Value As String)

            mDesignMethod = Value

        End Set
    End Property

    Public WriteOnly Property DesignToAISConly() As Boolean
        Set(ByVal Value As Boolean)
            mDesignToAISConly = Value
        End Set
    End Property

    Public WriteOnly Property Eyoung() As Double
        Set(ByVal Value As Double)
            mEyoung = Value
        End Set
    End Property

    Public WriteOnly Property BeamLb() As Double
        Set(ByVal Value As Double)
            mLb = Value
        End Set
    End Property

    Public WriteOnly Property Col_KLx() As Double
        Set(ByVal Value As Double)
            mLcolx = Value
        End Set
    End Property

    Public WriteOnly Property col_KLy() As Double
        Set(ByVal Value As Double)
            mLcoly = Value
        End Set
    End Property

    Public WriteOnly Property Beam_Cb() As Double
        Set(ByVal Value As Double)
            mCb = Value
        End Set
    End Property

    Public WriteOnly Property Col_Cmx() As Double
        Set(ByVal Value As Double)
            mCmx = Value
        End Set
    End Property

    Public WriteOnly Property col_Cmy() As Double
        Set(ByVal Value As Double)
            mCmy = Value
        End Set
    End Property

    Public WriteOnly Property AllowStressFactor() As Double
        Set(ByVal Value As Double)
        End Set
    End Property

    'Delete all combinations
    Private Sub cmdDeleteAllCombs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteAllCombs.Click
        ' Only the combinations grid is cleared; saved basic loads and their indicator are left as
        ' they are.
        grdLoadCombs.Rows.Clear()

    End Sub

    'Delete all loads
    Private Sub cmdDeleteAllLoads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteAllLoads.Click
        grdLoads.Rows.Clear()
        ResetLoading()
        lstBasicLoads.Items.Clear()
    End Sub

    'Delete a single comb
    Private Sub cmdDeleteCombLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteCombLine.Click
        ' Removing the uncommitted new row of a DataGridView throws, so each removal sits in its
        ' own Try and the other selected rows are still removed.
        For Each row As DataGridViewRow In Me.grdLoadCombs.SelectedRows
            Try
                grdLoadCombs.Rows.Remove(row)
            Catch ex As Exception
            End Try
        Next

    End Sub

    'Delete a single load
    Private Sub cmdDeleteBasicLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteBasicLoad.Click
        ' Any removed load invalidates the saved basic loads, so the indicator goes red, results
        ' are cleared and lstBasicLoads is emptied until loads are saved again.
        For Each row As DataGridViewRow In Me.grdLoads.SelectedRows
            Try
                grdLoads.Rows.Remove(row)
                ResetLoading()
                lstBasicLoads.Items.Clear()
            Catch ex As Exception
            End Try
        Next

    End Sub

    'New comb
    Private Sub cmdNewCombLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewCombLine.Click
        grdLoadCombs.Rows.Add()
    End Sub

    'New load
    Private Sub cmdNewLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewLoad.Click
        ' Adding a load invalidates the saved set in the same way as deleting one.
        grdLoads.Rows.Add()
        ResetLoading()
        lstBasicLoads.Items.Clear()
    End Sub

    'Run the analyses
    Private Sub cmdRunAnalyses_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRunAnalyses.Click
        Dim CheckStop As Boolean = False
        Dim message As String = ""

        DisplayListWarning(lstWarnings, "CLEAR")
        ' DoEvents lets the cleared warning list repaint before the checks and any modal dialog.
        Application.DoEvents()

        'check the load combination load factor
        Call CheckLoadCombs(CheckStop)

        Call CheckStiffnessRatio()

        ' The API warning appears only for tubular shape "O" under ASD when not limited to AISC.
        ' Answering No sets CheckStop, so nothing below runs. BeamSection must be set first, since
        ' mS.Shape is read here.
        If mS.Shape = "O" And mDesignMethod = "ASD" And Not mDesignToAISConly Then
            message += "Tubular sections are checked to API WSD which includes an Allowable Stress Factor." & vbNewLine
            message += "This program is based on AISC 360 so does not include an ASF." & vbNewLine
            message += "To apply an ASF correctly use the API WSD programme." & vbNewLine
            message += "Alternatively, for a close approximation, incorporate the ASF in the load factor of this program." & vbNewLine
            message += vbNewLine & "Do you wish to continue?"
            Dim APIWarning As System.Windows.Forms.DialogResult
            APIWarning = MessageBox.Show(message, "API warning", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If APIWarning = Windows.Forms.DialogResult.No Then CheckStop = True
        End If

        ' CheckStop is also passed to CheckLoadCombs, so either that check or the warning can stop
        ' the run.
        If Not CheckStop Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Previous results are cleared only once the run goes ahead; if stopped, the old
            ' results stay on screen.
            grdResults.Rows.Clear()
            ' A second clear: entries listed since the first clear are dropped, so after the run
            ' the list shows only that run's messages.
            DisplayListWarning(lstWarnings, "CLEAR") 'delete any results left over from last analysis
            Call BuildLoadCombCollection()
            Call RunStiffnessAnalyses()

            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub


    Private Sub CheckStiffnessRatio()
        Dim ratio As Double
        ' For example, mSpan 6 and m_i_points 12 give a divisor of 6000 / 12 = 500.
        ratio = mS.Ixx / ((mSpan * 1000.0) / m_i_points)
        Debug.Print("span*1000, Ixx = " & (mSpan * 1000.0) & "   " & mS.Ixx)
        Debug.Print("span*1000/ipoints = " & ((mSpan * 1000.0) / m_i_points))
        Debug.Print("Ixx/span*1000/ipoints = " & Format(mS.Ixx / ((mSpan * 1000.0) / m_i_points), "0"))
    End Sub

    'reset when the loading changes
    Private Sub ResetLoading()
        ' Red means the grid no longer matches the saved basic loads. Results are cleared because
        ' they were computed from the earlier loading.
        lblBasicLoadsApplied.BackColor = System.Drawing.Color.Red
        grdResults.Rows.Clear()
    End Sub

    Private Sub GetInputLoadFactors()
        'convert inputs to program units
        Dim clUnits As cCodeUnitConvert = New cCodeUnitConvert

        ' Any value other than "US" or "UK" leaves the conversion factors at their previous
        ' values.
        Select Case mLoadUnits
            Case "US"
                mcvL = 1.0
                mcvA = 1.0
                mcvP = 1.0
                mcvF = 1.0
                mcvM = 1.0
                ' In US units every factor is 1 except mcvLhyd, which is 12.
                mcvLhyd = 12.0

            Case "UK"
                mcvL = clUnits.mm_inch
                mcvA = clUnits.mm2_inch2
                mcvP = clUnits.kN_kip
                mcvF = clUnits.MPa_ksi
                mcvM = clUnits.kNm_kipin
                mcvLhyd = clUnits.metre_inch

        End Select

    End Sub

    Private Sub cmdSaveBasicLoads_Click() Handles cmdSaveBasicLoads.Click
        Dim CheckStop As Boolean

        Call CheckBasicLoads(CheckStop)

        If Not CheckStop Then
            Call BuildBasicLoadsCollection()

            lstBasicLoads.Items.Clear()
            For Each BasicLoad As cBatchAnalysisLoad In mcolBasicLoads
                ' A tab character separates the load ID from its description in the list.
                lstBasicLoads.Items.Add(BasicLoad.LoadID & Chr(9) & BasicLoad.Description)
            Next

            TabHelp.SelectedIndex = 3

            ' Lime marks the basic loads as saved and matching the grid.
            lblBasicLoadsApplied.BackColor = System.Drawing.Color.Lime
        Else
            ' A failed check leaves the loads unsaved and the indicator red.
            Call ResetLoading()
        End If
    End Sub

    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        Dim sectype As String = ""
        Dim section As String = ""

        ' The selected type decides which section file is read, and lstSections is then refilled
        ' from it.
        sectype = modSectionPropertiesData.SectionsListBoxSelected(Combo_sect.Text, dlgFileOpen)
        Call modSectionPropertiesData.Read_Input_File(sectype, dlgFileOpen, False)
        Call modSectionPropertiesData.LoadSectionsListbox(lstSections)

    End Sub

	Private Sub frmBatchAnalysis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mEyoung = 200000
		mLoadUnits = "UK"
		GetInputLoadFactors()
		mcolBasicLoads = New Collection
		mcolLoadCombinations = New Collection
		m_MruList = New cMruList("EngineersToolkit", "Batchanalysis", mnuFileM, 5)
		m_i_points = 501
		mSpan = 0
		mEC_start = "pin"
		' The end-condition images must stay in step with mEC_start and mEC_end, which
		' CheckLoadCombs validates.
		im_ec_st_p.Visible = True
		im_ec_st_f.Visible = False
		im_ec_st_s.Visible = False
		mEC_end = "pin"
		im_ec_end_p.Visible = True
		im_ec_end_f.Visible = False
		im_ec_end_s.Visible = False
		SetUpResultsGrid()
		SetUpLoadCombsGrid()
		SetUpLoadsGrid()

		'get defaults from main screen
		lblFy.Text = Format(mFy, "Fy = 0.0 MPa")
		lblCb.Text = "Cb  = " & mCb
		lblCmx.Text = Format(mCmx, "Cmx = 0.00")
		lblCmy.Text = Format(mCmy, "Cmy = 0.00")
		lblLb.Text = "Lb    = " & Format(mLb, "0.0")
		lblKxLx.Text = "Kx.Lx = " & Format(mLcolx, "0.0")
		lblKyLy.Text = "Ky.Ly = " & Format(mLcoly, "0.0")
		'Get section details
		modSectionPropertiesData.LoadSectionFiles(Combo_sect)
		' The handler is run once so that section-dependent values match the section shown before
		' the user changes it.
		Combo_sect_SelectedIndexChanged(Combo_sect, New System.EventArgs())

		Dim s As String

		s = "Basic loads: (kN, m)" & vbNewLine
		s = s & "Axial compression is +ve." & vbNewLine
		s = s & "Minor axis moment is always +ve." & vbNewLine
		s = s & "For UDL or Trapezoidal loads:" & vbNewLine
		s = s & "  a >= 0  and b left blank  sets b = member L." & vbNewLine
		s = s & "  -ve a sets a = 0, b = member L." & vbNewLine
		s = s & "  -ve b sets a = a, b = member L." & vbNewLine & vbNewLine
		s = s & "For Point or Moment loads." & vbNewLine
		s = s & "  -ve a (between -1.0 and 0)" & vbNewLine
		s = s & "  sets a = fraction of member length. (-0.5 = L/2)" & vbNewLine
		lblInstructions.Text = s
		TabHelp.SelectedIndex = 0

		s = "Use this form to process code checks for an unlimited number of load combinations using the "
		s = s & "parameters set on the main code check screen. The section can be reset on this screen by selecting another section from the section list." & vbNewLine
		s = s & "Basic loads are entered by clicking on the appropriate basic load type (P, U, T and M) or pressing 'new load' for cases with just axial/minor axis moment. "
		s = s & "Loads are +ve in the direction shown." & vbNewLine
		s = s & "Axial is the axial load, if any, to be included in the code check. Compression is +ve." & vbNewLine
		s = s & "Myy is any minor axis moment." & vbNewLine
		s = s & "Once all basic loads are entered press the 'Apply basic loads' button." & vbNewLine
		s = s & "Enter the load combinations (LC) in the combinations grid, building up each combination with basic load cases and their load factor." & vbNewLine
		s = s & "To start a new combination enter a descriptor (eg Comb 1 or DL + LL etc) in the first cell of the combination." & vbNewLine
		lblInstructions1.Text = s

		s = "Having entered the basic loads and clicked on 'Apply basic loads then entered the combinations, click on the 'Run' button to get output displayed in the output grid." & vbNewLine
		s = s & "This grid repeats some of the input data and shows results." & vbNewLine
		s = s & "The output columns are;" & vbNewLine
		s = s & "LC = Load combination" & vbNewLine
		s = s & "Axial, Mxx, Myy, shear are the loads used in the code check. Mxx and Shear are calculated. Axial and Myy are user input." & vbNewLine
		s = s & "UF A+M is the utilisation factor (or IR) for combined axial and moment." & vbNewLine
		s = s & "UF shear is the shear check" & vbNewLine
		s = s & "Delta is the maximum displacement +ve downwards (mm)." & vbNewLine
		s = s & "Warnings of UF>1 and span/D<50 are given." & vbNewLine
		lblInstructionsOut.Text = s


		s = "Load units are kN, m"
		lblUnits.Text = s
	End Sub
	Private Sub SetUpResultsGrid()

		With grdResults
			.ColumnCount = 9
			.RowHeadersVisible = False

			.Columns(0).Name = "Combination"
			.Columns(1).Name = "A(xial)"
			.Columns(2).Name = "M(xx)"
			.Columns(3).Name = "M(yy)"
			.Columns(4).Name = "Shear"
			.Columns(5).Name = "UF A+M"
			.Columns(6).Name = "UF Shear"
			.Columns(7).Name = "Delta"
			.Columns(8).Name = "span/delta"

			.Columns(0).Width = 100
			.Columns(1).Width = 50
			.Columns(2).Width = 50
			.Columns(3).Width = 50
			.Columns(4).Width = 50
			.Columns(5).Width = 55
			.Columns(6).Width = 60
			.Columns(7).Width = 50
			.Columns(8).Width = 65

			For Each dgvColumn As DataGridViewColumn In .Columns
				dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
			Next
		End With
		General1.DGV_ColumnHeaders(grdResults)
	End Sub
	Private Sub SetUpLoadsGrid()

		With grdLoads
			.ColumnCount = 9
			.RowHeadersWidth = 15

			.Columns(0).Name = "Load ID"
			.Columns(1).Name = "Description"
			.Columns(2).Name = "Axial"
			.Columns(3).Name = "Myy"
			.Columns(4).Name = "L.type"
			.Columns(5).Name = "P/M/w1"
			.Columns(6).Name = "a"
			.Columns(7).Name = "w2"
			.Columns(8).Name = "b"

			.Columns(0).Width = 60
			.Columns(1).Width = 100
			.Columns(2).Width = 50
			.Columns(3).Width = 50
			.Columns(4).Width = 65
			.Columns(5).Width = 50
			.Columns(6).Width = 40
			.Columns(7).Width = 50
			.Columns(8).Width = 40

			For Each dgvColumn As DataGridViewColumn In .Columns
				dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
			Next
		End With
		General1.DGV_ColumnHeaders(grdLoads)
	End Sub
    Private Sub PrintBasicLoads(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim cx As Integer = (e.MarginBounds.Width) / 20
        Dim cx1 As Integer = e.MarginBounds.X
        Dim cx2 As Single = cx1 + cx
        Dim cx3 As Single = cx1 + 2 * cx
        Dim cx4 As Single = cx1 + 3 * cx
        Dim cx5 As Single = cx1 + 4 * cx
        Dim cx6 As Single = cx1 + 5 * cx
        Dim cx7 As Single = cx1 + 6 * cx
        Dim cx8 As Single = cx1 + 7 * cx
        Dim cx9 As Single = cx1 + 8 * cx
        Dim cx10 As Single = cx1 + 9 * cx
        Dim cx11 As Single = cx1 + 10 * cx
        Dim cx12 As Single = cx1 + 11 * cx
        Dim cx13 As Single = cx1 + 12 * cx
        Dim cx14 As Single = cx1 + 13 * cx
        Dim cx15 As Single = cx1 + 14 * cx
        Dim cx16 As Single = cx1 + 15 * cx
        Dim cx17 As Single = cx1 + 16 * cx
        Dim cx18 As Single = cx1 + 17 * cx
        Dim cx19 As Single = cx1 + 18 * cx
        Dim cx20 As Single = cx1 + 19 * cx
        Dim cx21 As Single = cx1 + 20 * cx

        Dim fixedFont As New Font("Courier New", 9, FontStyle.Regular)
        Dim boldFont As New Font("Courier New", 9, FontStyle.Bold)
        Dim blackpen As New Pen(Color.Black, 1)
        Dim redpen As New Pen(Color.Red, 1)
        Dim smallFont As New Font("Arial", 8, FontStyle.Regular)
        Dim Redbrush As New SolidBrush(Color.Red)
        Dim blackbrush As New SolidBrush(Color.Black)

        Dim intSPACE As Single = fixedFont.GetHeight(e.Graphics)

        Dim DrawRectangle As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim imageRectangle As New System.Drawing.RectangleF
        Dim TodayDate As Date

        Dim xpic1, xpic2, ypic1 As Single

        ' get date
        TodayDate = Today()

        ' cx2 to cx8 are set again to uneven steps of 2, 2, 2, 1.5, 2, 1.3 and 1.3 twentieths.
        ' With cx = 37, cx5 lands at X + 277.5.
        cx2 = cx1 + 2 * cx
        cx3 = cx2 + 2 * cx
        cx4 = cx3 + 2 * cx
        cx5 = cx4 + 1.5 * cx
        cx6 = cx5 + 2 * cx
        cx7 = cx6 + 1.3 * cx
        cx8 = cx7 + 1.3 * cx

        ' Top of the table, kept so the load sketches line up with it.
        ypic1 = y

        ' Print basic load condition title
        e.Graphics.DrawString("Basic load cases: ", boldFont, System.Drawing.Brushes.Black, cx1, y)
        y = y + intSPACE

        ' Print basic loads table
        e.Graphics.DrawString("Load", fixedFont, System.Drawing.Brushes.Black, cx1, y)
        e.Graphics.DrawString("Axial ", fixedFont, System.Drawing.Brushes.Black, cx2, y)
        e.Graphics.DrawString("M(yy)", fixedFont, System.Drawing.Brushes.Black, cx3, y)
        e.Graphics.DrawString("Type", fixedFont, System.Drawing.Brushes.Black, cx4, y)
        e.Graphics.DrawString("P,M,w1", fixedFont, System.Drawing.Brushes.Black, cx5, y)
        e.Graphics.DrawString("w2", fixedFont, System.Drawing.Brushes.Black, cx6, y)
        e.Graphics.DrawString("a", fixedFont, System.Drawing.Brushes.Black, cx7, y)
        e.Graphics.DrawString("b", fixedFont, System.Drawing.Brushes.Black, cx8, y)
        y = y + intSPACE

        Dim objLoad As cBatchAnalysisLoad
        For Each objLoad In mcolBasicLoads

            ' Each load takes two printed lines: ID and description first, then its values.
            e.Graphics.DrawString(objLoad.LoadID, fixedFont, System.Drawing.Brushes.Black, cx1, y)
            e.Graphics.DrawString(objLoad.Description, fixedFont, System.Drawing.Brushes.Black, cx3, y)
            y = y + intSPACE

            e.Graphics.DrawString(objLoad.Axial, fixedFont, System.Drawing.Brushes.Black, cx2, y)
            e.Graphics.DrawString(objLoad.MomentMinor, fixedFont, System.Drawing.Brushes.Black, cx3, y)

            ' Keys 1 to 4 print as P, M, U and T. Only T uses a second value, and only U and T use
            ' a distance b. Any other key prints no type or values.
            Select Case objLoad.LoadKey
            Case 1
                e.Graphics.DrawString("P", fixedFont, System.Drawing.Brushes.Black, cx4, y)
                e.Graphics.DrawString(objLoad.LoadValue1, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(objLoad.LoadDistance_a, fixedFont, System.Drawing.Brushes.Black, cx7, y)
            Case 2
                e.Graphics.DrawString("M", fixedFont, System.Drawing.Brushes.Black, cx4, y)
                e.Graphics.DrawString(objLoad.LoadValue1, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(objLoad.LoadDistance_a, fixedFont, System.Drawing.Brushes.Black, cx7, y)
            Case 3
                e.Graphics.DrawString("U", fixedFont, System.Drawing.Brushes.Black, cx4, y)
                e.Graphics.DrawString(objLoad.LoadValue1, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(objLoad.LoadDistance_a, fixedFont, System.Drawing.Brushes.Black, cx7, y)
                e.Graphics.DrawString(objLoad.LoadDistance_b, fixedFont, System.Drawing.Brushes.Black, cx8, y)
            Case 4
                e.Graphics.DrawString("T", fixedFont, System.Drawing.Brushes.Black, cx4, y)
                e.Graphics.DrawString(objLoad.LoadValue1, fixedFont, System.Drawing.Brushes.Black, cx5, y)
                e.Graphics.DrawString(objLoad.LoadValue2, fixedFont, System.Drawing.Brushes.Black, cx6, y)
                e.Graphics.DrawString(objLoad.LoadDistance_a, fixedFont, System.Drawing.Brushes.Black, cx7, y)
                e.Graphics.DrawString(objLoad.LoadDistance_b, fixedFont, System.Drawing.Brushes.Black, cx8, y)
            End Select
            y = y + intSPACE
        Next

        imageRectangle.Width = 70
        ' Sketch height keeps a fixed ratio to width: 70 wide gives about 54.1 high.
        imageRectangle.Height = 0.7727272727272727 * imageRectangle.Width

        ' The 2 by 2 sketch grid is placed from the right. With a margin width of 750, xpic1 is
        ' 550 and xpic2 is 650, so the right column ends at 720.
        xpic1 = e.MarginBounds.Width - 2 * imageRectangle.Width - 60
        xpic2 = xpic1 + imageRectangle.Width + 30

        imageRectangle.X = xpic1
        imageRectangle.Y = ypic1
        e.Graphics.DrawImage(picPoint.Image, imageRectangle)

        imageRectangle.X = xpic2
        e.Graphics.DrawImage(picMoment.Image, imageRectangle)

        imageRectangle.X = xpic1
        imageRectangle.Y = ypic1 + imageRectangle.Height + 10
        e.Graphics.DrawImage(picUDL.Image, imageRectangle)
        imageRectangle.X = xpic2
        e.Graphics.DrawImage(picTrap.Image, imageRectangle)

        ' With fewer than three loads the table is shorter than the sketches. y then moves to the
        ' bottom of the grid, 2 × 54.1 + 20 ≈ 128 below the table top, before the next rule.
        If mcolBasicLoads.Count < 3 Then
            y = ypic1 + 2 * imageRectangle.Height + 20
        Else
        End If
        y = y + intSPACE
        e.Graphics.DrawLine(System.Drawing.Pens.Black, e.MarginBounds.X, y, e.MarginBounds.Width, y)
        y = y + intSPACE

    End Sub

    Dim ir As Short

    ''' <summary>
    ''' Prints the basic loads of one combination as a table and moves y down one line for each
    ''' load, so the caller carries on below the table.
    ''' </summary>
    Private Sub PrintCombLoads(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef lcomb As cBatchAnalysisLoadComb)
        'e argument:  passed by VALUE from the calling procedure.
        Dim dx As Integer
        dx = CInt(e.MarginBounds.Width / 10)
        Dim ix1 As Single = e.MarginBounds.X            'left margin for numerical output
        Dim ix2 As Single = ix1 + dx
        Dim ix3 As Single = ix2 + dx                    'factor
        Dim ix4 As Single = ix3 + dx                    'P
        Dim ix5 As Single = ix4 + dx
        Dim ix6 As Single = ix5 + dx                    'w2
        Dim ix7 As Single = ix6 + dx                    'non printing dummy
        Dim ix8 As Single = ix7 + dx                    'non printing dummy
        Dim ix9 As Single = ix8 + dx                    'non printing dummy
        Dim ix10 As Single = ix9 + dx                   'non printing dummy

        Dim prntFontNum As New Font("Courier New", 10, FontStyle.Regular)
        Dim prntFontNumBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim prntPenBlack As New Pen(Color.Black, 1)
        Dim prntPenRed As New Pen(Color.Red, 1)
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim prntPtDescript As String

        'font parameters
        Dim pFontHeight As Single = prntFontNum.GetHeight(e.Graphics)
        Dim leftMargin As SizeF
        leftMargin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim [cDate] As Date = Today()

        e.Graphics.DrawString("Basic load", prntFontNum, Brushes.Black, ix1, y)
        e.Graphics.DrawString("Load factor", prntFontNum, Brushes.Black, ix3, y)
        e.Graphics.DrawString("P/M/w1", prntFontNum, Brushes.Black, ix4 + dx / 2, y)
        e.Graphics.DrawString("w2", prntFontNum, Brushes.Black, ix6, y)
        y += pFontHeight

        For Each lcase As cBatchAnalysisLoad In lcomb.GetLoadsCollection
            e.Graphics.DrawString(lcase.LoadID, prntFontNum, Brushes.Black, ix1, y)
            e.Graphics.DrawString(lcase.LoadFactor, prntFontNum, Brushes.Black, ix3 + dx / 2, y)
            e.Graphics.DrawString(Format(lcase.LoadValue1, "0.0"), prntFontNum, Brushes.Black, ix4 + dx / 2, y)
            e.Graphics.DrawString(Format(lcase.LoadValue2, "0.0"), prntFontNum, Brushes.Black, ix6, y)
            y += pFontHeight
        Next lcase

    End Sub

    Private Sub PrintCombsOutput(e As System.Drawing.Printing.PrintPageEventArgs)

        'e argument:  passed by VALUE from the calling procedure.
        Dim ptCount, i, ipagelimit As Short
        Dim dx As Integer
        ' Ten equal columns across the margin width, e.g. a width of 650 gives dx = 65 and column
        ' 7 starts at X + 390.
        dx = CInt(e.MarginBounds.Width / 10)
        Dim ix1 As Single = e.MarginBounds.X            'left margin for numerical output, axial
        Dim ix2 As Single = ix1 + dx                    'M(xx)
        Dim ix3 As Single = ix2 + dx                    'M(yy)
        Dim ix4 As Single = ix3 + dx                    'shear
        Dim ix5 As Single = ix4 + dx                    'UF A+M
        Dim ix6 As Single = ix5 + dx                    'UF V
        Dim ix7 As Single = ix6 + dx                    'max displ.
        Dim ix8 As Single = ix7 + dx                    'span/delta
        Dim ix9 As Single = ix8 + dx                    'non printing dummy
        Dim ix10 As Single = ix9 + dx                   'non printing dummy

        Dim prntFontNum As New Font("Courier New", 9, FontStyle.Regular)
        Dim prntFontNumBold As New Font("Courier New", 9, FontStyle.Bold)
        Dim prntPenBlack As New Pen(Color.Black, 1)
        Dim prntPenRed As New Pen(Color.Red, 1)
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim prntPtDescript As String

        'font parameters
        Dim pFontHeight As Single = prntFontNum.GetHeight(e.Graphics)
        Dim leftMargin As SizeF
        leftMargin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim [cDate] As Date = Today()

        Dim y As Single
        Dim lcomb As New cBatchAnalysisLoadComb
        Dim ys As Single

        PrintCalcSheetContinuationHeaderNET(e, False)
        Dim zero_limit As Double
        ' Output starts at 180 so it clears the continuation header drawn just above.
        y = 180

        'ipagelimit flag is set to 1 or 2 when on 2nd or 3rd pass of same load combination
        If mPageCount = 0 Then
            ipagelimit = 1
            ir = 1
        Else
            ipagelimit = ir
        End If

        zero_limit = 0.001    'only plot shear and moment plots if values outside +/-zero_limit
        ptCount = 0

        ' On a continuation page the loop resumes at ir, the first combination not yet printed; ir
        ' and mPageCount are form fields, so they carry over from one PrintPage call to the next.
        For i = ipagelimit To mcolLoadCombinations.Count
            lcomb = mcolLoadCombinations(i)

            'output for load combination
            'output calc
            e.Graphics.DrawString("Combination: ", prntFontNumBold, Brushes.Black, ix1, y)
            e.Graphics.DrawString(lcomb.LoadCombNumber, prntFontNum, Brushes.Black, ix3, y)
            y += pFontHeight

            ' ys keeps the top of the load table so the loading plot can be drawn beside it in
            ' column 7.
            ys = y                                              'store starting y-point of section

            ' y is passed ByRef and comes back below the last basic load, so the checks that
            ' follow know how tall the table was.
            PrintCombLoads(y, e, lcomb)

            'output load plot
            'right graphic for load
            Dim r As New RectangleF
            r.X = ix7
            r.Y = ys
            r.Width = 200
            ' The loading plot is 200 wide by 100 high; the shear and moment plots reuse the same
            ' size.
            r.Height = 0.5 * r.Width

            e.Graphics.DrawImage(PrintLoadingPlotBMP(r.Width, r.Height, lcomb), r.X, r.Y)

            'output shear and moment plots
            If y > r.Y + r.Height + 10 Then
                'move to next line
                y += pFontHeight
                ys = y                                          'starting y-point of this section
            Else
                'loading plot has been printed to the right.
                'set y to loading height
                ys = r.Y + r.Height + 30
            End If

            r.Y = ys

            'left graphic for shear
            r.X = ix1
            e.Graphics.DrawImage(PrintShearforcePlotBMP(r.Width, r.Height, zero_limit, lcomb), r.X, r.Y)

            'right graphic for moment
            r.X = ix7
            e.Graphics.DrawImage(PrintBendingMomentPlotBMP(r.Width, r.Height, zero_limit, lcomb), r.X, r.Y)

            ' Leave 60 below the plots before the results heading.
            y = r.Y + r.Height + 60

            e.Graphics.DrawString("Results.  ASF = " & lcomb.AllowableStressFactor, prntFontNum, Brushes.Black, ix1, y)
            e.Graphics.DrawString("  V = shear, D = deflection (mm)", prntFontNum, Brushes.Black, ix6, y)
            y += pFontHeight

            e.Graphics.DrawString("A(xial)", prntFontNum, Brushes.Black, ix1, y)
            e.Graphics.DrawString("M(xx)", prntFontNum, Brushes.Black, ix2, y)
            e.Graphics.DrawString("M(yy)", prntFontNum, Brushes.Black, ix3, y)
            e.Graphics.DrawString("Shear", prntFontNum, Brushes.Black, ix4, y)
            e.Graphics.DrawString("UF A+M", prntFontNum, Brushes.Black, ix5, y)
            e.Graphics.DrawString("UF V", prntFontNum, Brushes.Black, ix6, y)
            e.Graphics.DrawString("Max D", prntFontNum, Brushes.Black, ix7, y)
            e.Graphics.DrawString("Span/D", prntFontNum, Brushes.Black, ix8, y)
            y += pFontHeight

            'output calc
            e.Graphics.DrawString(lcomb.Axial, prntFontNum, Brushes.Black, ix1, y)
            e.Graphics.DrawString(Format(lcomb.MomentMajor, "0.0"), prntFontNum, Brushes.Black, ix2, y)
            e.Graphics.DrawString(lcomb.MomentMinor, prntFontNum, Brushes.Black, ix3, y)
            e.Graphics.DrawString(Format(lcomb.Shear, "0.00"), prntFontNum, Brushes.Black, ix4, y)
            e.Graphics.DrawString(Format(lcomb.MaxUF, "0.00"), prntFontNum, Brushes.Black, ix5, y)
            e.Graphics.DrawString(Format(lcomb.MaxUFshear, "0.00"), prntFontNum, Brushes.Black, ix6, y)
            ' MaxDelta is multiplied by 1000 to match the mm given in the heading.
            e.Graphics.DrawString(Format(lcomb.MaxDelta * 1000, "0.00"), prntFontNum, Brushes.Black, ix7, y)
            ' Very large span/deflection ratios are printed as ">10000" so the number stays within
            ' its column.
            If lcomb.AbsMaxSpan_Delta > 10000 Then
                e.Graphics.DrawString(">10000", prntFontNum, Brushes.Black, ix8, y)
            Else
                e.Graphics.DrawString(Format(lcomb.AbsMaxSpan_Delta, "0.00"), prntFontNum, Brushes.Black, ix8, y)
            End If

            y += 2 * pFontHeight

            'print underline to separate previous item from the next item
            e.Graphics.DrawLine(prntPenBlack, 0, y, e.MarginBounds.Width, y)
            y += pFontHeight

            'if more load combinations remain and the page is full then store the next one and leave for a continuation page
            If i = mcolLoadCombinations.Count Then
                mPageCount = 0
            Else
                ' ptCount counts the combinations printed on this page. A page takes at most
                ' three: after the first, break if y is past half the area below 200; after the
                ' second, past two thirds; after the third, always.
                ptCount += 1
                ' With MarginBounds.Height = 900 the break after the first combination happens
                ' when y > 200 + 0.5 * 700 = 550.
                If ptCount = 1 And y > 200 + 0.5 * (e.MarginBounds.Height - 200) Then
                    ' Store the next combination and count one more page, then leave so the caller
                    ' can start a continuation page.
                    ir = i + 1
                    mPageCount = mPageCount + 1
                    Exit Sub
                ElseIf ptCount = 2 And y > 200 + (2 / 3) * (e.MarginBounds.Bottom - 200) Then
                    ir = i + 1
                    mPageCount = mPageCount + 1
                    Exit Sub
                ElseIf ptCount = 3 Then
                    ir = i + 1
                    mPageCount = mPageCount + 1
                    Exit Sub
                End If
            End If

        Next i

        'completed so set mpagecount back to zero
        mPageCount = 0
    End Sub

    ''' <summary>
    ''' Draws the loads and end supports of one combination as a bitmap wid by hgt, with the beam
    ''' line across the middle.
    ''' </summary>
    Private Function PrintLoadingPlotBMP(ByVal wid As Single, ByVal hgt As Single, ByRef lcomb As cBatchAnalysisLoadComb) As Bitmap

        'y-axis is positive up
        Dim bmp As New Bitmap(wid, hgt, PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim prntPenDash As New Pen(Color.Black, 0)
        Dim prntPenBeam As New Pen(Color.Black, 0)
        Dim prntPenLoadmarker As New Pen(Color.Black, 2)
        Dim prntPenLoadline As New Pen(Color.Black, 3)
        prntPenLoadline.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim prntPenMoment As New Pen(Color.Black, 3)
        prntPenMoment.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim prntPenRed As New Pen(Color.Red, 1)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim solidBrushLggray As New SolidBrush(Color.LightGray)
        Dim prntPenLtGrayfill As New Pen(Color.Black, 0)
        Dim solidBrushGray As New SolidBrush(Color.Gray)
        Dim prntPenSuppFill As New Pen(Color.Black, 0)
        Dim prntPenThickLine As New Pen(Color.Black, 2)
        prntPenThickLine.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim prntPen1Line As New Pen(Color.Black, 1)
        prntPenThickLine.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor

        Dim bt, by, cx, cy, startY, loadSpacing As Single
        Dim startOffset As Double
        Dim wire_loc As Single = 15
        Dim wire_radius As Single = 5
        Dim loadValue1, loadValue2 As Double
        Dim delta As Single = wid / m_i_points
        Dim j As Short
        Dim iarr As Single = 10
        Dim r As Rectangle
        Dim partHgt As Single

        startOffset = 0
        ' The origin moves to mid-height, so negative y draws above the beam line and positive y
        ' below it.
        g.TranslateTransform(0, hgt / 2)

        bt = 0
        cx = wid
        by = 0
        cy = 0
        g.DrawLine(prntPenDash, bt, by, cx, cy) 'draw line at base
        ' Loads are stacked away from the beam by loadSpacing each, capped at 6. Example: hgt =
        ' 100 with 3 loads gives 50 / 5 = 10, which is capped to 6.
        loadSpacing = 0.5 * hgt / (lcomb.GetLoadsCollection.Count + 2)
        If loadSpacing > 6 Then loadSpacing = 6
        startY = startOffset
        For Each lcase As cBatchAnalysisLoad In lcomb.GetLoadsCollection
            ' The values already carry the load factor, so a negative factor has reversed them.
            loadValue1 = lcase.LoadValue1
            loadValue2 = lcase.LoadValue2

            Select Case lcase.LoadKey
                Case 1  'point load
                    If loadValue1 = 0 Then Continue For
                    ' Scaling by m_i_points * delta equals wid, so the position is the fraction of
                    ' the span times the bitmap width.
                    bt = lcase.LoadDistance_a / mSpan * (m_i_points * delta)
                    cx = bt
                    If loadValue1 >= 0 Then
                        by = -(startY + wire_loc)
                        cy = -startY
                        ' The arrowhead is at the start point on the stacking line, so the arrow
                        ' points toward the beam. Positive loads are drawn above, negative ones
                        ' below.
                        g.DrawLine(prntPenLoadline, cx, cy, bt, by) 'draw load arrow
                    Else
                        by = startY + wire_loc
                        cy = startY
                        g.DrawLine(prntPenLoadline, cx, cy, bt, by) 'draw load arrow
                    End If

                Case 3
                    ' A line load is drawn as a strip of fixed height iarr / 2 = 5, whatever its
                    ' size.
                    iarr = 10
                    If loadValue1 = 0 Then Continue For
                    'line load with constant value so perform single draw
                    bt = lcase.LoadDistance_a / mSpan * (m_i_points * delta)
                    cx = lcase.LoadDistance_b / mSpan * (m_i_points * delta)

                    'set initial top left corner of rectangle
                    r.X = bt
                    r.Width = cx - bt
                    r.Height = iarr / 2
                    If loadValue1 >= 0 Then
                        r.Y = -(startY + r.Height)
                    Else
                        r.Y = startY
                    End If

                    g.FillRectangle(solidBrushLggray, r)
                    g.DrawRectangle(prntPenLtGrayfill, r)

                Case 4
                    'left and right sides of trapezoid line load
                    If loadValue1 = 0 And loadValue2 = 0 Then Continue For
                    Dim n As Short

                    'scale for the largest load value
                    Dim d As Double
                    ' d scales the larger of the two end values to 0.1 * hgt. Example: hgt = 100
                    ' and ends 4 and 8 give heights 5 and 10.
                    d = 0.1 * hgt / Math.Max(Math.Abs(loadValue1), Math.Abs(loadValue2))
                    ' Point holds integers, so these coordinates are truncated when they are set.
                    Dim myPoints(3) As Point
                    'create points for load plot
                    myPoints(0).X = lcase.LoadDistance_a / mSpan * (m_i_points * delta)
                    myPoints(0).Y = startY
                    myPoints(1).X = myPoints(0).X
                    myPoints(1).Y = myPoints(0).Y + Math.Abs(loadValue1 * d)
                    myPoints(2).X = lcase.LoadDistance_b / mSpan * (m_i_points * delta)
                    myPoints(2).Y = myPoints(0).Y + Math.Abs(loadValue2 * d)
                    myPoints(3).X = myPoints(2).X
                    myPoints(3).Y = myPoints(0).Y

                    ' The shape is built below the line. If either end value is positive it is
                    ' mirrored above, so a load with mixed signs is drawn above.
                    If loadValue1 > 0 Or loadValue2 > 0 Then
                        myPoints(0).Y = -myPoints(0).Y
                        myPoints(1).Y = -myPoints(1).Y
                        myPoints(2).Y = -myPoints(2).Y
                        myPoints(3).Y = -myPoints(3).Y
                    End If

                    g.FillPolygon(solidBrushGray, myPoints)
                    g.DrawPolygon(prntPenSuppFill, myPoints)

                Case 2  'Moment
                    'perform arc drawing
                    If loadValue1 = 0 Then Continue For
                    iarr = 15
                    bt = lcase.LoadDistance_a / mSpan * (m_i_points * delta)
                    ' The arc box lies just left of the load position; the sign of the moment sets
                    ' the sweep direction of the 275 degree arc.
                    r.X = bt - 1 * iarr
                    r.Width = 1 * iarr
                    r.Height = 1 * iarr
                    If loadValue1 >= 0 Then
                        r.Y = -(startY + iarr / 2)
                        g.DrawArc(prntPenMoment, r, 90, 275)
                    Else
                        r.Y = startY + iarr / 2
                        g.DrawArc(prntPenMoment, r, 90, -275)
                    End If

            End Select

            startY += loadSpacing
        Next lcase

        'draw at start.  Pin = circle, Fixed = solid rectangle, slide = two circles and a solid rectangle
        'draw at end. Pin = circle, fixed = solid rectangle, slide = two circles and a solid rectangle
        r.Height = iarr / 2
        r.Width = iarr / 2

        r.X = 0
        r.Y = r.Height / 2
        ' Only the exact strings "pin", "fixed", "free" and "slide" match; any other value draws
        ' no support.
        Select Case mEC_start
            Case "pin"
                r.Height = iarr / 2
                r.Width = iarr / 2

                r.X = 0
                r.Y = -r.Height / 2
                g.DrawEllipse(System.Drawing.Pens.Black, r)
            Case "fixed"
                r.Height = iarr
                r.Width = iarr / 4

                r.X = 0
                r.Y = -r.Height / 2
                g.FillRectangle(Brushes.Black, r)
            Case "free"

            Case "slide"
                'set left hand circles
                r.Height = iarr / 2
                r.Width = r.Height
                r.X = 0
                r.Y = -r.Height
                g.DrawEllipse(System.Drawing.Pens.Black, r)
                r.Y = 0
                g.DrawEllipse(System.Drawing.Pens.Black, r)
                'now set right hand rectangle
                r.Height = iarr
                r.Width = r.Height / 4
                r.X = iarr / 2
                r.Y = -r.Height / 2
                g.FillRectangle(Brushes.Black, r)
        End Select

        r.Height = iarr / 2
        r.Width = r.Height

        ' The end support is placed against the right edge of the bitmap.
        r.X = wid - r.Width
        r.Y = -r.Height / 2
        Select Case mEC_end
            Case "pin"
                g.DrawEllipse(System.Drawing.Pens.Black, r)
            Case "fixed"
                r.Height = iarr
                r.Width = iarr / 4

                r.X = wid - r.Width
                r.Y = -r.Height / 2
                g.FillRectangle(Brushes.Black, r)
            Case "free"

            Case "slide"
                'set right hand circles
                r.Height = iarr / 2
                r.Width = r.Height
                r.X = wid - r.Width
                r.Y = -r.Height
                g.DrawEllipse(System.Drawing.Pens.Black, r)
                r.Y = 0
                g.DrawEllipse(System.Drawing.Pens.Black, r)
                'now set left hand rectangle
                r.Height = iarr
                r.Width = r.Height / 4
                r.X = wid - iarr / 2 - r.Width
                r.Y = -r.Height / 2
                g.FillRectangle(Brushes.Black, r)
        End Select

        Return bmp
    End Function

    ''' <summary>
    ''' Plots the bending moment along the beam, scaled so the largest absolute value fills 45% of
    ''' the bitmap height.
    ''' </summary>
    Private Function PrintBendingMomentPlotBMP(ByVal wid As Single, ByVal hgt As Single, ByRef zero_limit As Double, ByRef lcomb As cBatchAnalysisLoadComb) As Bitmap
        'y-axis is positive up
        Dim bmp As New Bitmap(wid, hgt, PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim prntPenDash As New Pen(Color.Black, 0)
        Dim prntPenLinePlot As New Pen(Color.Blue, 0)
        Dim prntPenBeamline As New Pen(Color.Black, 0)
        Dim prntPenLoadmarker As New Pen(Color.Black, 3)
        Dim prntPenValueLine As New Pen(Color.Red, 1)
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim solidBrushLggray As New SolidBrush(Color.Gray)
        Dim solidBrushGray As New SolidBrush(Color.Gray)

        Dim i As Short
        Dim maxVal, scalefactor, xVal1, yVal1, xVal2, yVal2 As Double
        Dim x1, y1, x2, y2 As Single
        Dim bendingMomentArray(,) As Double
        Dim delta As Single = wid / m_i_points

        g.TranslateTransform(0, hgt / 2)

        'set max moment value
        lcomb.GetBendingMomentArray(bendingMomentArray)
        ' The array is read from index 1, column 1. Its largest absolute value among points 1 to
        ' m_i_points - 1 sets the scale.
        maxVal = Abs(bendingMomentArray(1, 1))
        For i = 1 To m_i_points - 1
            If Abs(bendingMomentArray(i, 1)) > maxVal Then maxVal = Abs(bendingMomentArray(i, 1))
        Next i

        g.DrawLine(prntPenDash, 0, 0, wid, 0) 'draw line at base
        ' A plot whose peak is within zero_limit would make the scale blow up, so only the base
        ' line is drawn.
        If maxVal < -zero_limit Or maxVal > zero_limit Then
            ' Example: hgt = 100 and a peak of 250 give a scale of 0.18, so the peak is drawn 45
            ' from the centre line, inside the 50 available.
            scalefactor = 0.45 * hgt / maxVal

            ' drawline commands use screen orientation but moving downwards is positive so a -1 corrects this.
            g.DrawLine(prntPenLinePlot, 0, 0, 0, CSng(-bendingMomentArray(1, 1) * scalefactor))
            ' The loop stops one short of the upper bound so that i + 1 stays inside the array.
            For i = 1 To UBound(bendingMomentArray) - 1
                x1 = i * delta
                y1 = -(bendingMomentArray(i, 1) * scalefactor)
                x2 = (i + 1) * delta
                y2 = -(bendingMomentArray(i + 1, 1) * scalefactor)
                g.DrawLine(prntPenLinePlot, x1, y1, x2, y2)
            Next i
            ' This closes the diagram back to the base line at the right edge, using the last
            ' plotted point.
            g.DrawLine(prntPenLinePlot, wid - 1, 0, wid - 1, y2)
        End If

        Return bmp
    End Function

    ''' <summary>
    ''' Plots the shear force the same way as the bending moment: largest absolute value at 45% of
    ''' the height, nothing drawn within zero_limit.
    ''' </summary>
    Private Function PrintShearforcePlotBMP(ByVal wid As Single, ByVal hgt As Single, ByRef zero_limit As Double, ByRef lcomb As cBatchAnalysisLoadComb) As Bitmap
        'y-axis is positive up
        Dim bmp As New Bitmap(wid, hgt, PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim prntPenDash As New Pen(Color.Black, 0)
        Dim prntPenLinePlot As New Pen(Color.Blue, 0)
        Dim prntPenBeamline As New Pen(Color.Black, 0)
        Dim prntPenLoadmarker As New Pen(Color.Black, 3)
        Dim prntPenValueLine As New Pen(Color.Red, 1)
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim solidBrushLggray As New SolidBrush(Color.Gray)
        Dim solidBrushGray As New SolidBrush(Color.Gray)

        Dim i As Short
        Dim maxVal, scalefactor, xVal1, yVal1, xVal2, yVal2 As Double
        Dim x1, y1, x2, y2 As Single
        Dim shearForceArray(,) As Double

        Dim delta As Single = wid / m_i_points
        g.TranslateTransform(0, hgt / 2)

        'set max shear value
        lcomb.GetShearForceArray(shearForceArray)
        ' The array is read from index 1, column 1. The scan covers points 1 to m_i_points - 1.
        maxVal = Abs(shearForceArray(1, 1))
        For i = 1 To m_i_points - 1
            If Abs(shearForceArray(i, 1)) > maxVal Then maxVal = Abs(shearForceArray(i, 1))
        Next i

        g.DrawLine(prntPenDash, 0, 0, wid, 0) 'draw line at base
        If maxVal < -zero_limit Or maxVal > zero_limit Then
            scalefactor = 0.45 * hgt / maxVal

            ' drawline commands use screen orientation but moving downwards is positive so a -1 corrects this.
            g.DrawLine(prntPenLinePlot, 0, 0, 0, CSng(-shearForceArray(1, 1) * scalefactor))
            ' The loop stops one short of the upper bound so that i + 1 stays inside the array.
            For i = 1 To UBound(shearForceArray) - 1
                x1 = i * delta
                y1 = -(shearForceArray(i, 1) * scalefactor)
                x2 = (i + 1) * delta
                y2 = -(shearForceArray(i + 1, 1) * scalefactor)
                g.DrawLine(prntPenLinePlot, x1, y1, x2, y2)
            Next i
            ' This closes the diagram back to the base line at the right edge.
            g.DrawLine(prntPenLinePlot, wid - 1, 0, wid - 1, y2)
        End If

        Return bmp
    End Function

#Region "Menu handles"

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        ' With no combinations there is nothing to print, so report an error instead of starting a
        ' print job.
        If mcolLoadCombinations.Count = 0 Then
            DisplayListError(lstErrors, "Beam not yet analysed")
        Else
            PrintOutput(False)
        End If
    End Sub

    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        ' Preview has the same guard as printing.
        If mcolLoadCombinations.Count = 0 Then
            DisplayListError(lstErrors, "Beam not yet analysed")
        Else
            PrintOutput(True)
        End If
    End Sub
#End Region

End Class
