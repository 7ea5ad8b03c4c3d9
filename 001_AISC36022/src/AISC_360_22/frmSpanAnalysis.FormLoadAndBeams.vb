#Region " Imports object references"
Imports System.Math
Imports System.IO
#End Region

' The span analysis's start, run, plots and menus, as 008_BSEN199022007/src/frmSpanAnalysis.FormStart.vb holds them
' (this form is AISC_360_22.frmSpanAnalysis, so that piece cannot be linked: a partial class
' merges only within its own namespace).
Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    Public WriteOnly Property IsCalledFromExe() As Boolean
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public WriteOnly Property Units() As String
        Set(ByVal value As String)
            mUnits = value
            ' Any value other than "SI", including Nothing or lower-case "si", selects US units.
            If mUnits = "SI" Then
                optUnitsSI.Checked = True
            Else
                optUnitsUS.Checked = True
            End If

        End Set
    End Property

    Public WriteOnly Property CallingForm() As Object
        Set(ByVal value As Object)
            mCallingForm = value
        End Set
    End Property

    Public WriteOnly Property CallingObject() As Object
        Set(ByVal value As Object)
            mCallingObject = value
        End Set
    End Property

#Region "Form events"
    Private Sub frmSpanAnalysis_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Uses the same section and key that Load reads, so the units chosen here are restored on
        ' the next start.
        Call SaveSetting("SpanAnalysis", "frmSpanAnalysis", "Units", mUnits)

    End Sub

    Private Sub frmSpanAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSetting As String

        ' While IsInitialising is set, none of the setup below runs. That leaves the grids, span
        ' list and beam collection unbuilt.
        If IsInitialising Then
            Exit Sub
        End If

        'new code for version 14 11 2011****************
        mAppName = My.Application.Info.ProductName
        ' Joins all four version parts with dots, e.g. 1.2.3.4.
        mAppVersion = CStr(My.Application.Info.Version.Major) + "." + CStr(My.Application.Info.Version.Minor) + "." + CStr(My.Application.Info.Version.Build) + "." + CStr(My.Application.Info.Version.Revision)
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath
        'new code for version 14 11 2011****************

        m_MruList = New cMruList("SpanAnalysis", "frmMain", mnuFileM, 5)
        lblDeflectionDefn.ForeColor = Color.DarkRed
        lblDefln0.Text = "Maximum span deflection (" + mchrDelta + ")"
        lblDelta0.Text = "Span/max span deflection "
        cmdUseMomentValue.Visible = False
        cmdUseShearValue.Visible = False

        Call DisplayError(lblError, "clear")
        Call SetUpLoadingGrids(dgvSpan1)
        Call SetUpLoadingGrids(dgvSpan2)
        Call SetUpLoadingGrids(dgvSpan3)
        Call SetUpLoadingGrids(dgvSpan4)
        Call SetUpLoadingGrids(dgvSpan5)

        cboSpans.Items.Add("1")
        cboSpans.Items.Add("2")
        cboSpans.Items.Add("3")
        cboSpans.Items.Add("4")
        cboSpans.Items.Add("5")
        ' Stays in step with the five grids, the five combo entries and the five beams in mcBeams.
        mNumbSpans = 5

        cmdAddLoad.Enabled = False
        hscCursor.Enabled = False

        mEC_start = "pin" : im_ec_st_p.Visible = True : im_ec_st_f.Visible = False : im_ec_st_s.Visible = False
        mEC_end = "pin" : im_ec_end_p.Visible = True : im_ec_end_f.Visible = False : im_ec_end_s.Visible = False

        ' Must run before anything reads mcBeams. DisplayDeflections reads items 1 to 5 directly.
        Call SetUpBeamsCollection()

        cmdApplySections.BackColor = Color.Yellow
        Call mSectData.LoadSectionFiles(cboSectionFile)
        strSetting = GetSetting("SpanAnalysis", "Sectionfile", "datafile", "American")
        ' A stored "Your data file" is not restored and falls back to "American", which is also
        ' the default when nothing is stored.
        If strSetting = "Your data file" Then
            strSetting = "American"
        End If
        cboSectionFile.Text = strSetting
        ' A section file that gave no sections leaves cboSections empty, so no index is set then.
        If cboSections.Items.Count > 0 Then cboSections.SelectedIndex = 0

        ' Restores the units saved in FormClosing and defaults to "SI". Any stored value other
        ' than "SI" selects US. This overwrites any value assigned through Units before the form
        ' loaded.
        strSetting = GetSetting("SpanAnalysis", "frmSpanAnalysis", "Units", "SI")
        mUnits = strSetting
        If mUnits = "SI" Then
            optUnitsSI.Checked = True
        Else
            optUnitsUS.Checked = True
        End If

    End Sub

#End Region

#Region " Calculations and Drawings"

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)
    End Sub

    Private Sub SetUpBeamsCollection()
        'this routine creates one beam object for each span and attaches a load collection to it.
        Dim Beam1 As New cBeam
        Dim Beam2 As New cBeam
        Dim Beam3 As New cBeam
        Dim Beam4 As New cBeam
        Dim Beam5 As New cBeam
        ' Each beam gets its own Collection, so loads added to one span never show up on another.
        Dim mcBeam1Loads As New Collection
        Dim mcBeam2Loads As New Collection
        Dim mcBeam3Loads As New Collection
        Dim mcBeam4Loads As New Collection
        Dim mcBeam5Loads As New Collection

        Beam1.ID = 1
        Beam2.ID = 2
        Beam3.ID = 3
        Beam4.ID = 4
        Beam5.ID = 5
        Beam1.Description = ""
        Beam2.Description = ""
        Beam3.Description = ""
        Beam4.Description = ""
        Beam5.Description = ""
        Beam1.Span = 0
        Beam2.Span = 0
        Beam3.Span = 0
        Beam4.Span = 0
        Beam5.Span = 0

        Beam1.cLoads = mcBeam1Loads
        Beam2.cLoads = mcBeam2Loads
        Beam3.cLoads = mcBeam3Loads
        Beam4.cLoads = mcBeam4Loads
        Beam5.cLoads = mcBeam5Loads

        ' Each call replaces the previous collection. The Add order fixes each beam's index, and
        ' it matches the ID set above.
        mcBeams = New Collection
        mcBeams.Add(Beam1)
        mcBeams.Add(Beam2)
        mcBeams.Add(Beam3)
        mcBeams.Add(Beam4)
        mcBeams.Add(Beam5)
    End Sub

    ''' <summary>
    ''' Expects the grid columns in this order: description, point value, UDL1, UDL2, distance a,
    ''' distance b. Every row becomes a load, including blank ones. Val reads only leading numeric
    ''' text and returns 0 for none, so "12kN" gives 12 and "" gives 0.
    ''' </summary>
    Private Function BuildLoadCollectionFromDGV(ByVal dgv As DataGridView) As Collection
        'returns a collection of all the loads in a dgv.
        Dim cLoads As New Collection
        Dim cLoad As cBeamLoad
        Dim Row As Short
        Dim Col As Short

        With dgv
            For Row = 0 To .RowCount - 1
                cLoad = New cBeamLoad
                Col = 0
                cLoad.Description = DGV_GetCellContents(dgv, Row, Col).Trim

                Col = 1
                cLoad.PointValue = Val(DGV_GetCellContents(dgv, Row, Col))
                Col = 2
                cLoad.UDL1 = Val(DGV_GetCellContents(dgv, Row, Col))
                Col = 3
                cLoad.UDL2 = Val(DGV_GetCellContents(dgv, Row, Col))
                Col = 4
                cLoad.Dist_a = Val(DGV_GetCellContents(dgv, Row, Col))
                Col = 5
                cLoad.Dist_b = Val(DGV_GetCellContents(dgv, Row, Col))
                ' Matching is exact and case-sensitive after Trim. Any other description leaves
                ' Key at whatever New cBeamLoad gave it.
                Select Case cLoad.Description

                    Case "point"
                        cLoad.Key = 1
                    Case "moment"
                        cLoad.Key = 2
                    Case "UDL"
                        cLoad.Key = 3
                    Case "trapz."
                        cLoad.Key = 4

                End Select
                cLoads.Add(cLoad)
            Next
        End With
        Return cLoads
    End Function

    ''' <summary>
    ''' Shows each span's peak deflection scaled to mm (SI) or inches (US), and the span/deflection
    ''' ratio. The ratio divides the unscaled Span by MaxAbsDeflection, so dGear does not touch it.
    ''' Example: Span 6, MaxAbsDeflection 0.012 gives a ratio of 500 and shows "S1/δ1 = 500".
    ''' MaxDeflection 0.012 m × 1000 shows "1.20e+1".
    ''' </summary>
    Private Sub DisplayDeflections()
        Dim Beam1 As cBeam
        Dim dGear As Double
        Dim intMaxSpanDeflectionRatio As Integer

        If mUnits = "SI" Then
            dGear = 1000.0 'm to mm
        Else
            dGear = 12.0 'ft to inches
        End If
        lblDefln1.Text = ""
        lblDefln2.Text = ""
        lblDefln3.Text = ""
        lblDefln4.Text = ""
        lblDefln5.Text = ""

        lblDelta1.Text = ""
        lblDelta2.Text = ""
        lblDelta3.Text = ""
        lblDelta4.Text = ""
        lblDelta5.Text = ""

        ' Ratios above this are shown as "> 1000" instead of a number. With Span 6 and
        ' MaxAbsDeflection 0.003 the ratio is 2000, so the label reads "S1/δ1 > 1000".
        intMaxSpanDeflectionRatio = 1000
        ' VB Collection indexes start at 1. Item(n) is span n only because SetUpBeamsCollection
        ' adds the beams in order 1 to 5.
        Beam1 = mcBeams.Item(1)
        lblDefln1.Text = mchrDelta + "1=" + (Beam1.MaxDeflection * dGear).ToString("0.00e+0")
        ' A zero deflection would divide by zero, so the ratio is shown as "inf." instead.
        If Beam1.MaxAbsDeflection > 0 Then
            If Beam1.Span / Beam1.MaxAbsDeflection > intMaxSpanDeflectionRatio Then
                lblDelta1.Text = "S1/" + mchrDelta + "1 > " + CStr(intMaxSpanDeflectionRatio)
            Else
                lblDelta1.Text = "S1/" + mchrDelta + "1 = " + (Beam1.Span / Beam1.MaxAbsDeflection).ToString("0")
            End If

        Else
            lblDelta1.Text = "S1/" + mchrDelta + "1 = inf."
        End If

        Beam1 = mcBeams.Item(2)
        lblDefln2.Text = mchrDelta + "2=" + (Beam1.MaxDeflection * dGear).ToString("0.00e+0")
        If Beam1.MaxAbsDeflection > 0 Then
            If Beam1.Span / Beam1.MaxAbsDeflection > intMaxSpanDeflectionRatio Then
                lblDelta2.Text = "S2/" + mchrDelta + "2 > " + CStr(intMaxSpanDeflectionRatio)
            Else
                lblDelta2.Text = "S2/" + mchrDelta + "2 = " + (Beam1.Span / Beam1.MaxAbsDeflection).ToString("0")
            End If

        Else
            lblDelta2.Text = "S2/" + mchrDelta + "2 = inf."
        End If

        Beam1 = mcBeams.Item(3)
        lblDefln3.Text = mchrDelta + "3=" + (Beam1.MaxDeflection * dGear).ToString("0.00e+0")
        If Beam1.MaxAbsDeflection > 0 Then
            If Beam1.Span / Beam1.MaxAbsDeflection > intMaxSpanDeflectionRatio Then
                lblDelta3.Text = "S3/" + mchrDelta + "3 > " + CStr(intMaxSpanDeflectionRatio)
            Else
                lblDelta3.Text = "S3/" + mchrDelta + "3 = " + (Beam1.Span / Beam1.MaxAbsDeflection).ToString("0")
            End If

        Else
            lblDelta3.Text = "S3/" + mchrDelta + "3 = inf."
        End If

        Beam1 = mcBeams.Item(4)
        lblDefln4.Text = mchrDelta + "4=" + (Beam1.MaxDeflection * dGear).ToString("0.00e+0")
        If Beam1.MaxAbsDeflection > 0 Then
            If Beam1.Span / Beam1.MaxAbsDeflection > intMaxSpanDeflectionRatio Then
                lblDelta4.Text = "S4/" + mchrDelta + "4 > " + CStr(intMaxSpanDeflectionRatio)
            Else
                lblDelta4.Text = "S4/" + mchrDelta + "4 = " + (Beam1.Span / Beam1.MaxAbsDeflection).ToString("0")
            End If

        Else
            lblDelta4.Text = "S4/" + mchrDelta + "4 = inf."
        End If

        Beam1 = mcBeams.Item(5)
        lblDefln5.Text = mchrDelta + "5=" + (Beam1.MaxDeflection * dGear).ToString("0.00e+0")
        If Beam1.MaxAbsDeflection > 0 Then
            If Beam1.Span / Beam1.MaxAbsDeflection > intMaxSpanDeflectionRatio Then
                lblDelta5.Text = "S5/" + mchrDelta + "5 > " + CStr(intMaxSpanDeflectionRatio)
            Else
                lblDelta5.Text = "S5/" + mchrDelta + "5 = " + (Beam1.Span / Beam1.MaxAbsDeflection).ToString("0")
            End If

        Else
            lblDelta5.Text = "S5/" + mchrDelta + "5 = inf."
        End If

    End Sub

#End Region

End Class
End Namespace
