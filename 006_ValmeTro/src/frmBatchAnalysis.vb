' Drives a batch of beam-column code checks for one section: basic loads go into grdLoads, load
' combinations into grdLoadCombs, and each run writes one set of results into grdResults. Section
' and design parameters arrive through the write-only properties and sit in shared fields. Editing
' the basic loads turns lblBasicLoadsApplied red and clears results until cmdSaveBasicLoads
' validates them, rebuilds mcolBasicLoads and turns it lime. cmdRunAnalyses then checks the
' combinations, builds mcolLoadCombinations and runs the analyses, so basic loads must be applied
' before a run.
#Region "Imports"
Imports System.Collections.ObjectModel
Imports ValmeTro.modCodeCheckPage
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results grid, given 10 fixed, unsortable columns by SetUpResultsGrid and emptied by
    ''' ResetLoading whenever the loads change.
    ''' </summary>
    Friend WithEvents grdResults As System.Windows.Forms.DataGridView
    Public WithEvents cmdDeleteCombLine As System.Windows.Forms.Button
    Public WithEvents cmdNewCombLine As System.Windows.Forms.Button
    Public WithEvents cmdRunAnalyses As System.Windows.Forms.Button
    Public WithEvents cmdDeleteAllCombs As System.Windows.Forms.Button
    Public WithEvents cmdSaveBasicLoads As System.Windows.Forms.Button
    Public WithEvents cmdDeleteBasicLoad As System.Windows.Forms.Button
    Public WithEvents cmdNewLoad As System.Windows.Forms.Button
    Public WithEvents cmdDeleteAllLoads As System.Windows.Forms.Button
    Public WithEvents lblBasicLoadsApplied As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuRecentFilesM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Basic loads grid; its column indexes 0 to 8 map in order to t1 to t9 when EditReadLoadsGrid
    ''' reads rows into cGridContents.
    ''' </summary>
    Friend WithEvents grdLoads As System.Windows.Forms.DataGridView
    Friend WithEvents grdLoadCombs As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Built in the Load handler on the mnuFileM menu.
    ''' </summary>
    Private WithEvents m_MruList As cMruList
    ''' <summary>
    ''' Set to 200000.0 by the Load handler, which runs after any value pushed in through Eyoung
    ''' before the form is first shown.
    ''' </summary>
    Private mEyoung As Double
    Private mDesignMethod As String
    ''' <summary>
    ''' mcvA and mcvLhyd are filled by GetInputLoadFactors from the selected load units.
    ''' </summary>
    Private mcvA As Double
    Private mcvLhyd As Double

#Region "   Global variables"
    ''' <summary>
    ''' Also shows the section's UserDescription in lbl_section, so the assigned section must not be
    ''' Nothing or the label update throws.
    ''' </summary>
    Public WriteOnly Property BeamSection() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
            lbl_section.Text = mS.UserDescription
        End Set
    End Property
    Public WriteOnly Property DesignMethod_LRFD_ASD() As String
        Set(ByVal value As String)
            mDesignMethod = value
        End Set
    End Property
    Public WriteOnly Property Fy() As Double
        Set(ByVal value As Double)
            mFy = value
        End Set
    End Property
    Public WriteOnly Property Eyoung() As Double
        Set(ByVal value As Double)
            mEyoung = value
        End Set
    End Property
    Public WriteOnly Property BeamLb() As Double
        Set(ByVal value As Double)
            mLb = value
        End Set
    End Property
    Public WriteOnly Property Col_KLx() As Double
        Set(ByVal value As Double)
            mLcolx = value
        End Set
    End Property
    Public WriteOnly Property col_KLy() As Double
        Set(ByVal value As Double)
            mLcoly = value
        End Set
    End Property
    Public WriteOnly Property Beam_Cb() As Double
        Set(ByVal value As Double)
            mCb = value
        End Set
    End Property
    Public WriteOnly Property Col_Cmx() As Double
        Set(ByVal value As Double)
            mCmx = value
        End Set
    End Property
    Public WriteOnly Property col_Cmy() As Double
        Set(ByVal value As Double)
            mCmy = value
        End Set
    End Property
    ''' <summary>
    ''' The Load handler resets mAllowSF to 1.0, so as with Eyoung, a value set before the form
    ''' first loads is replaced.
    ''' </summary>
    Public WriteOnly Property AllowStressFactor() As Double
        Set(ByVal value As Double)
            mAllowSF = value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Clears only the combination rows; basic loads, their applied state and existing results are
    ''' left as they are.
    ''' </summary>
    Private Sub cmdDeleteAllCombs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteAllCombs.Click
        grdLoadCombs.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Removing every basic load also marks the loads as not applied and empties the list of
    ''' applied loads.
    ''' </summary>
    Private Sub cmdDeleteAllLoads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteAllLoads.Click
        grdLoads.Rows.Clear()
        ResetLoading()
        lstBasicLoads.Items.Clear()
    End Sub
    ''' <summary>
    ''' A row whose removal throws is skipped silently, so the remaining selected rows are still
    ''' processed.
    ''' </summary>
    Private Sub cmdDeleteCombLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteCombLine.Click
        Dim aRow As DataGridViewRow
        For Each aRow In grdLoadCombs.SelectedRows
            Try
                grdLoadCombs.Rows.Remove(aRow)
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Each removed load resets the applied state, so the loads must be applied again before
    ''' results can match the grid.
    ''' </summary>
    Private Sub cmdDeleteBasicLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteBasicLoad.Click
        Dim aRow As DataGridViewRow
        For Each aRow In grdLoads.SelectedRows
            Try
                grdLoads.Rows.Remove(aRow)
                ResetLoading()
                lstBasicLoads.Items.Clear()
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Adding a combination row needs no reset, because combinations are read only when a run
    ''' starts.
    ''' </summary>
    Private Sub cmdNewCombLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewCombLine.Click
        grdLoadCombs.Rows.Add()
    End Sub
    Private Sub cmdNewLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewLoad.Click
        grdLoads.Rows.Add()
        ResetLoading()
        lstBasicLoads.Items.Clear()
    End Sub
    ''' <summary>
    ''' Runs checks first and analyses only if CheckLoadCombs reports no error; on error the
    ''' previous results and the new warnings stay visible.
    ''' </summary>
    Private Sub cmdRunAnalyses_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRunAnalyses.Click

        Dim lbError As Boolean = False
        DisplayListWarning(lstWarnings, "CLEAR")
        ' Lets the cleared warning list repaint before the checks run.
        System.Windows.Forms.Application.DoEvents()

        ' CheckLoadCombs reports failure back through lbError, which gates the rest of the run.
        CheckLoadCombs(lbError) 'check there is a combination to analyse
        'Not vital to run stiffness ratio check, but might be useful
        CheckStiffnessRatio()   'check the section has a low enough span/depth ratio
        If lbError = False Then
            ' Results and warnings are cleared again only on a passing check, so each run shows
            ' only its own rows.
            grdResults.Rows.Clear()
            DisplayListWarning(lstWarnings, "CLEAR")
            ' The combination collection must be built before RunStiffnessAnalyses uses it.
            BuildLoadCombCollection()
            RunStiffnessAnalyses()
        End If

    End Sub
    ''' <summary>
    ''' Divides Ixx by the span in mm split into m_i_points segments, e.g. mSpan 6.0 and 501 points
    ''' give 6000/501 ≈ 11.98, and Ixx 1.2e8 gives about 1.0e7; the figures go to debug output only.
    ''' With mSpan still 0 the Double division yields Infinity rather than an exception.
    ''' </summary>
    Private Sub CheckStiffnessRatio()
        Dim SpanDepthRatio As Double
        SpanDepthRatio = mS.Ixx / (mSpan * 1000# / m_i_points)
        System.Diagnostics.Debug.Print("span*1000, Ixx = " & CStr(mSpan * 1000#) & "   " & CStr(mS.Ixx))
        System.Diagnostics.Debug.Print("span*1000/ipoints = " & CStr(mSpan * 1000# / m_i_points))
        System.Diagnostics.Debug.Print("Ixx/span*1000/ipoints = " & Format(mS.Ixx / (mSpan * 1000# / m_i_points), "0"))
    End Sub
    ''' <summary>
    ''' Red marks loads as not yet applied; results are cleared so they can't be mistaken for
    ''' results of the edited loads.
    ''' </summary>
    Private Sub ResetLoading()
        lblBasicLoadsApplied.BackColor = Color.Red
        grdResults.Rows.Clear()    'empty the results in case an analysis is carried out after new loadings (but before updating new results)
    End Sub

    ''' <summary>
    ''' Picks conversion factors for the current mLoadUnits: all 1.0 for "US" except mcvLhyd at
    ''' 12.0, and cCodeUnitConvert values for "UK". Any other unit string leaves the factors
    ''' unchanged.
    ''' </summary>
    Private Sub GetInputLoadFactors()
        Dim unit_conv As New cCodeUnitConvert
        Select Case mLoadUnits
            Case "US"
                mcvL = 1.0
                mcvA = 1.0
                mcvP = 1.0
                mcvF = 1.0
                mcvM = 1.0
                mcvLhyd = 12.0
            Case "UK"
                mcvL = unit_conv.mm_inch
                mcvA = unit_conv.mm2_inch2
                mcvP = unit_conv.kN_kip
                mcvF = unit_conv.MPa_ksi
                mcvM = unit_conv.kNm_kipin
                mcvLhyd = unit_conv.metre_inch
        End Select
    End Sub
    ''' <summary>
    ''' On valid loads, rebuilds mcolBasicLoads, lists each load as ID, tab, description, switches
    ''' to tab 3 and shows the lime applied state. On invalid loads only ResetLoading runs, so the
    ''' previous list entries remain.
    ''' </summary>
    Private Sub cmdSaveBasicLoads_Click() Handles cmdSaveBasicLoads.Click
        Dim lb_error As Boolean
        Dim Load As cBatchAnalysisLoad
        CheckBasicLoads(lb_error)
        If lb_error = False Then
            BuildBasicLoadsCollection()
            lstBasicLoads.Items.Clear()
            For Each Load In mcolBasicLoads
                lstBasicLoads.Items.Add(Load.LoadID & Chr(9) & Load.Description)
            Next Load
            TabHelp.SelectedIndex = 3
            lblBasicLoadsApplied.BackColor = Color.Lime
        Else
            ResetLoading()
        End If
    End Sub

#Region "load and open data files"
    ''' <summary>
    ''' Resolves the chosen combo entry to a section file, reads it and refills lstSections; the
    ''' Load handler calls this directly to load the first entry.
    ''' </summary>
    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        Dim dum_s, xfiletag As String
        dum_s = ""
        xfiletag = ""
        dum_s = modSectionPropertiesData.SectionsListBoxSelected(Combo_sect.Text, dlgFileOpen)
        modSectionPropertiesData.Read_Input_File(dum_s, dlgFileOpen, False)
        modSectionPropertiesData.LoadSectionsListbox(lstSections)
    End Sub
#End Region

    ''' <summary>
    ''' Order matters here: mLoadUnits must be set before GetInputLoadFactors, both collections must
    ''' exist before loads are applied, and LoadSectionFiles must fill Combo_sect before the
    ''' simulated selection reads it.
    ''' </summary>
    Private Sub frmBatchAnalysis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim tString As String

        'Initialise basic parameters.
        mEyoung = 200000.0
        mAllowSF = 1.0
        mLoadUnits = "UK"
        GetInputLoadFactors()
        mcolBasicLoads = New Collection
        mcolLoadCombinations = New Collection
        m_MruList = New cMruList("EngineersToolkit", "Batchanalysis", mnuFileM, 5)

        ' Divisor for the segment length in CheckStiffnessRatio.
        m_i_points = 501

        ' A zero span stands for no value entered yet.
        mSpan = 0.0  'set initial span to zero to represent no entered value

        ' Both ends start as pinned, showing only the pinned images out of the three per end.
        mEC_start = "pin"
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

        modSectionPropertiesData.LoadSectionFiles(Combo_sect)
        Combo_sect_SelectedIndexChanged(Combo_sect, New System.EventArgs()) 'Fake action to get it to load section 1.

        tString = "Basic loads: (kN, m)" & vbCrLf
        tString = tString & "Axial compression is +ve." & vbCrLf
        tString = tString & "Minor axis moment is always +ve." & vbCrLf
        tString = tString & "For UDL or Trapezoidal loads:" & vbCrLf
        tString = tString & "  a >= 0  and b left blank  sets b = member L." & vbCrLf
        tString = tString & "  -ve a sets a = 0, b = member L." & vbCrLf
        tString = tString & "  -ve b sets a = a, b = member L." & vbCrLf & vbCrLf
        tString = tString & "For Point or Moment loads." & vbCrLf
        tString = tString & "  -ve a (between -1.0 and 0)" & vbCrLf
        tString = tString & "  sets a = fraction of member length. (-0.5 = L/2)" & vbCrLf
        lblInstructions.Text = tString
        ' Opens on the first help tab; applying basic loads later switches to tab 3.
        TabHelp.SelectedIndex = 0


        tString = "Use this form to process code checks for an unlimited number of load combinations using the "
        tString = tString & "parameters set on the main code check screen. The section can be reset on this screen by selecting another section from the section list." & vbCrLf
        tString = tString & "Basic loads are entered by clicking on the appropriate basic load type (P, U, T and M) or pressing 'new load' for cases with just axial/minor axis moment. "
        tString = tString & "Loads are +ve in the direction shown." & vbCrLf
        tString = tString & "Axial is the axial load, if any, to be included in the code check. Compression is +ve." & vbCrLf
        tString = tString & "Myy is any minor axis moment." & vbCrLf
        tString = tString & "Once all basic loads are entered press the 'Apply basic loads' button." & vbCrLf
        tString = tString & "Enter the load combinations (LC) in the combinations grid, building up each combination with basic load cases and their load factor." & vbCrLf
        tString = tString & "To start a new combination enter a descriptor (eg Comb 1 or DL + LL etc) in the first cell of the combination and an ASF in the second." & vbCrLf
        tString = tString & "ASF is the allowable stress factor to be used with the combination." & vbCrLf
        lblInstructions1.Text = tString

        tString = "Having entered the basic loads and clicked on 'Apply basic loads' then entered the combinations, click on the 'Run' button to get output displayed in the output grid." & vbCrLf
        tString = tString & "This grid repeats some of the input data and shows results." & vbCrLf
        tString = tString & "The output columns are;" & vbCrLf
        tString = tString & "LC = Load combination" & vbCrLf
        tString = tString & "Axial, Mxx, Myy, shear are the loads used in the code check. Mxx and Shear are calculated. Axial and Myy are user input." & vbCrLf
        tString = tString & "ASF is repeated from the combination grid." & vbCrLf
        tString = tString & "UF A+M is the utilisation factor (or IR) for combined axial and moment." & vbCrLf
        tString = tString & "UF shear is the shear check" & vbCrLf
        tString = tString & "Delta is the maximum displacement +ve downwards (mm)." & vbCrLf
        tString = tString & "Warnings of UF>1 and span/D<50 are given." & vbCrLf
        lblInstructionsOut.Text = tString

        tString = "Units are kN, m"
        lblUnits.Text = tString
    End Sub
    ''' <summary>
    ''' Columns are made unsortable so header clicks can't reorder result rows; DGV_ColumnHeaders
    ''' runs after the columns exist.
    ''' </summary>
    Private Sub SetUpResultsGrid()
        With grdResults
            .ColumnCount = 10
            .RowHeadersVisible = False
            .Columns(0).Name = "Combination"
            .Columns(1).Name = "A(xial)"
            .Columns(2).Name = "M(xx)"
            .Columns(3).Name = "M(yy)"
            .Columns(4).Name = "Shear"
            .Columns(5).Name = "ASF"
            .Columns(6).Name = "UF A+M"
            .Columns(7).Name = "UF Shear"
            .Columns(8).Name = "Delta"
            .Columns(9).Name = "span/delta"
            .Columns(0).Width = 100
            .Columns(1).Width = 50
            .Columns(2).Width = 50
            .Columns(3).Width = 50
            .Columns(4).Width = 50
            .Columns(5).Width = 40
            .Columns(6).Width = 55
            .Columns(7).Width = 60
            .Columns(8).Width = 50
            .Columns(9).Width = 65
            'prevent sorting of columns
            Dim c As DataGridViewColumn
            For Each c In .Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        DGV_ColumnHeaders(grdResults)
    End Sub
    Private Sub SetUpLoadsGrid()
        With grdLoads
            .ColumnCount = 9
            .RowHeadersWidth = 15
            .Columns(0).Name = "Load ID"          't1
            .Columns(1).Name = "Description"      't2
            .Columns(2).Name = "Axial"            't3
            .Columns(3).Name = "Myy"              't4
            .Columns(4).Name = "L.type"           't5
            .Columns(5).Name = "P/M/w1"           't6
            .Columns(6).Name = "a"                't7
            .Columns(7).Name = "w2"               't8
            .Columns(8).Name = "b"                't9
            .Columns(0).Width = 60
            .Columns(1).Width = 100
            .Columns(2).Width = 50
            .Columns(3).Width = 50
            .Columns(4).Width = 65
            .Columns(5).Width = 50
            .Columns(6).Width = 40
            .Columns(7).Width = 50
            .Columns(8).Width = 40
            'prevent sorting of columns
            Dim c As DataGridViewColumn
            For Each c In .Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        DGV_ColumnHeaders(grdLoads)
    End Sub
    ''' <summary>
    ''' Column order is combination, ASF, load ID, factor, so the tag comments run t10, t12, t11,
    ''' t13 rather than in index order.
    ''' </summary>
    Private Sub SetUpLoadCombsGrid()
        With grdLoadCombs
            .ColumnCount = 4
            .RowHeadersWidth = 15
            .Columns(0).Name = "L. Combination"    't10
            .Columns(1).Name = "ASF"               't12
            .Columns(2).Name = "Load ID"           't11
            .Columns(3).Name = "Factor"            't13
            .Columns(0).Width = 200
            .Columns(1).Width = 40
            .Columns(2).Width = 80
            .Columns(3).Width = 40
            'prevent sorting of columns
            Dim c As DataGridViewColumn
            For Each c In .Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        DGV_ColumnHeaders(grdLoadCombs)
    End Sub
    ''' <summary>
    ''' Copies each row's nine cells into a cGridContents, keyed by the row index as a string. The
    ''' collection should be empty on entry, since a repeated key such as "0" makes Collection.Add
    ''' throw. RowCount includes the blank new-entry row when the grid allows user-added rows, and
    ''' the Short counter limits the rows read to 32767.
    ''' </summary>
    Private Sub EditReadLoadsGrid(ByRef col As Collection)
        With grdLoads
            Dim i As Short
            Dim Lc As cGridContents
            For i = 0 To (.RowCount - 1)
                Lc = New cGridContents
                Lc.t1 = DGV_GetCellContents(grdLoads, i, 0)
                Lc.t2 = DGV_GetCellContents(grdLoads, i, 1)
                Lc.t3 = DGV_GetCellContents(grdLoads, i, 2)
                Lc.t4 = DGV_GetCellContents(grdLoads, i, 3)
                Lc.t5 = DGV_GetCellContents(grdLoads, i, 4)
                Lc.t6 = DGV_GetCellContents(grdLoads, i, 5)
                Lc.t7 = DGV_GetCellContents(grdLoads, i, 6)
                Lc.t8 = DGV_GetCellContents(grdLoads, i, 7)
                Lc.t9 = DGV_GetCellContents(grdLoads, i, 8)
                col.Add(Lc, CStr(i))
            Next
        End With
    End Sub
    Private Sub RefreshLoadsGrid(ByRef col As Collection)
    End Sub
End Class
