' Collects design inputs for a batch member check and manages three grids: basic loads, load
' combinations and results. Write-only properties let a caller push design factors, the section
' and member lengths into private fields. Any edit to the loads goes through ResetLoading, which
' turns the applied-loads label red and clears the results. Saving the loads validates them,
' rebuilds their collection, lists them and turns the label lime. Running the analyses clears the
' warnings, checks the combinations, may ask the user to confirm, then builds the combinations and
' runs the stiffness analyses under a wait cursor.
Namespace AISC_360_22
Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdResults As System.Windows.Forms.DataGridView
    Public WithEvents cmdDeleteCombLine As System.Windows.Forms.Button
    Public WithEvents cmdNewCombLine As System.Windows.Forms.Button
    Public WithEvents cmdRunAnalyses As System.Windows.Forms.Button
    Public WithEvents cmdDeleteAllCombs As System.Windows.Forms.Button
    Public WithEvents cmdSaveBasicLoads As System.Windows.Forms.Button
    Public WithEvents cmdDeleteBasicLoad As System.Windows.Forms.Button
    Public WithEvents cmdNewLoad As System.Windows.Forms.Button
    Public WithEvents cmdDeleteAllLoads As System.Windows.Forms.Button
    ''' <summary>
    ''' Its back colour is the only saved-state signal in this code: red after any change to the
    ''' loads or a failed save, lime after a successful save.
    ''' </summary>
    Public WithEvents lblBasicLoadsApplied As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuRecentFilesM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grdLoads As System.Windows.Forms.DataGridView
    Friend WithEvents grdLoadCombs As System.Windows.Forms.DataGridView
    Friend WithEvents lblCb As System.Windows.Forms.Label
    Friend WithEvents lblLb As System.Windows.Forms.Label
    Friend WithEvents lblKxLx As System.Windows.Forms.Label
    Friend WithEvents lblKyLy As System.Windows.Forms.Label
    Friend WithEvents lblFy As System.Windows.Forms.Label
    Friend WithEvents lblcode As System.Windows.Forms.Label
    Friend WithEvents lblCmx As System.Windows.Forms.Label
    Friend WithEvents lblCmy As System.Windows.Forms.Label
    Friend WithEvents dgvContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents dgvContextCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvContextPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvContextMenuStripLoadCombs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents dgvContextLoadCombsCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvContextLoadCombsPaste As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class respond to the list's events.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Each factor setter copies its argument into the matching private field with no checks or
    ''' unit conversion, and because the properties are write-only the form gives no way to read
    ''' them back.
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
            ' mS is read straight away for the label text, so passing Nothing raises a
            ' NullReferenceException here.
            mS = Value
            lbl_section.Text = mS.UserDescription
        End Set
    End Property

    Public WriteOnly Property DesignMethod_LRFD_ASD() As String
        Set(ByVal Value As String)

            ' The run handler compares this value with "ASD". Any other string skips the
            ' tubular-section prompt.
            mDesignMethod = Value

        End Set
    End Property

    Public WriteOnly Property DesignToAISConly() As Boolean
        Set(ByVal Value As Boolean)
            ' When True, the run handler never shows the API warning, even for tubular ASD
            ' sections.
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
        ' Only the combinations are removed, so the basic loads, the saved-loads list and the
        ' results stay as they are.
        grdLoadCombs.Rows.Clear()

    End Sub

    'Delete all loads
    Private Sub cmdDeleteAllLoads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteAllLoads.Click
        ' The listed saved loads are cleared as well, so the list never shows loads that are no
        ' longer in the grid.
        grdLoads.Rows.Clear()
        ResetLoading()
        lstBasicLoads.Items.Clear()
    End Sub

    'Delete a single comb
    Private Sub cmdDeleteCombLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteCombLine.Click
        ' Every selected row is removed. A Remove that throws, such as one on the grid's
        ' uncommitted new row, is ignored, so the loop carries on with the other rows.
        For Each row As DataGridViewRow In Me.grdLoadCombs.SelectedRows
            Try
                grdLoadCombs.Rows.Remove(row)
            Catch ex As Exception
            End Try
        Next

    End Sub

    'Delete a single load
    Private Sub cmdDeleteBasicLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteBasicLoad.Click
        For Each row As DataGridViewRow In Me.grdLoads.SelectedRows
            Try
                ' Each removed load invalidates the saved loads and the results, so the label goes
                ' red and the list empties.
                grdLoads.Rows.Remove(row)
                ResetLoading()
                lstBasicLoads.Items.Clear()
            Catch ex As Exception
            End Try
        Next

    End Sub

    'New comb
    Private Sub cmdNewCombLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewCombLine.Click
        ' Adding a combination row leaves the saved loads and the results untouched.
        grdLoadCombs.Rows.Add()
    End Sub

    'New load
    Private Sub cmdNewLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewLoad.Click
        ' A new row means the grid no longer matches the saved loads, so the loading is reset.
        grdLoads.Rows.Add()
        ResetLoading()
        lstBasicLoads.Items.Clear()
    End Sub

    'Run the analyses
    Private Sub cmdRunAnalyses_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRunAnalyses.Click
        ' CheckStop starts False and is handed to CheckLoadCombs. The ASD prompt below can set it
        ' True, and then no analysis runs.
        Dim CheckStop As Boolean = False
        Dim message As String = ""

        DisplayListWarning(lstWarnings, "CLEAR")
        ' DoEvents lets the cleared warning list repaint before the checks run.
        Application.DoEvents()

        'check the load combination load factor
        Call CheckLoadCombs(CheckStop)

        Call CheckStiffnessRatio()

        ' The prompt appears only when all three conditions hold: shape "O", method "ASD" and
        ' mDesignToAISConly False.
        If mS.Shape = "O" And mDesignMethod = "ASD" And Not mDesignToAISConly Then
            message += "Tubular sections are checked to API WSD which includes an Allowable Stress Factor." & vbNewLine
            message += "This program is based on AISC 360 so does not include an ASF." & vbNewLine
            message += "To apply an ASF correctly use the API WSD programme." & vbNewLine
            message += "Alternatively, for a close approximation, incorporate the ASF in the load factor of this program." & vbNewLine
            message += vbNewLine & "Do you wish to continue?"
            Dim APIWarning As System.Windows.Forms.DialogResult
            APIWarning = MessageBox.Show(message, "API warning", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Answering Yes leaves CheckStop unchanged, so the run goes ahead.
            If APIWarning = Windows.Forms.DialogResult.No Then CheckStop = True
        End If

        If Not CheckStop Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' The old results and warnings are cleared first. The combination collection is then
            ' rebuilt from the grid before the analyses run.
            grdResults.Rows.Clear()
            DisplayListWarning(lstWarnings, "CLEAR") 'delete any results left over from last analysis
            Call BuildLoadCombCollection()
            Call RunStiffnessAnalyses()

            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' Divides Ixx by span*1000 split into m_i_points parts and writes the figures to the debug
    ''' output only. For example, span 6 with 10 points gives 600, and Ixx 1.2e8 then gives 200000.
    ''' </summary>
    Private Sub CheckStiffnessRatio()
        Dim ratio As Double
        ratio = mS.Ixx / ((mSpan * 1000.0) / m_i_points)
        Debug.Print("span*1000, Ixx = " & (mSpan * 1000.0) & "   " & mS.Ixx)
        Debug.Print("span*1000/ipoints = " & ((mSpan * 1000.0) / m_i_points))
        Debug.Print("Ixx/span*1000/ipoints = " & Format(mS.Ixx / ((mSpan * 1000.0) / m_i_points), "0"))
    End Sub

    'reset when the loading changes
    Private Sub ResetLoading()
        ' Red tells the user that the basic loads must be saved again before running.
        lblBasicLoadsApplied.BackColor = System.Drawing.Color.Red
        grdResults.Rows.Clear()
    End Sub

    Private Sub GetInputLoadFactors()
        'convert inputs to program units
        Dim clUnits As cCodeUnitConvert = New cCodeUnitConvert

        ' "US" sets every factor to 1 except mcvLhyd, which is 12. "UK" takes each factor from
        ' cCodeUnitConvert. Any other value leaves all six fields unchanged.
        Select Case mLoadUnits
            Case "US"
                mcvL = 1.0
                mcvA = 1.0
                mcvP = 1.0
                mcvF = 1.0
                mcvM = 1.0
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

        ' CheckBasicLoads receives CheckStop. The collection is rebuilt and shown only when it
        ' stays False.
        Call CheckBasicLoads(CheckStop)

        If Not CheckStop Then
            Call BuildBasicLoadsCollection()

            lstBasicLoads.Items.Clear()
            For Each BasicLoad As cBatchAnalysisLoad In mcolBasicLoads
                ' Each entry shows the load ID and its description separated by a tab character.
                lstBasicLoads.Items.Add(BasicLoad.LoadID & Chr(9) & BasicLoad.Description)
            Next

            ' Switches the help tab control to its fourth page, index 3.
            TabHelp.SelectedIndex = 3

            lblBasicLoadsApplied.BackColor = System.Drawing.Color.Lime
        Else
            ' A failed check marks the loads unsaved and clears the results, while the previous
            ' list entries stay.
            Call ResetLoading()
        End If
    End Sub

    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_sect.SelectedIndexChanged
        Dim sectype As String = ""
        Dim section As String = ""

        ' The section type is found from the combo text first, because the file read and the list
        ' refill both depend on it.
        sectype = mSectData.SectionsListBoxSelected(Combo_sect.Text, dlgFileOpen)
        Call mSectData.Read_Input_File(sectype, dlgFileOpen, False)
        Call mSectData.LoadSectionsListbox(lstSections)

    End Sub
End Class
End Namespace
