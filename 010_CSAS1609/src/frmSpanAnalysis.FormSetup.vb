' Sets up and closes the span analysis form, and holds its setup helpers. On load, the form checks
' registration and records the licence client details and application info. It then prepares five
' load grids, five empty beams in mcBeams, pinned ends, the section file list and the saved units.
' On closing, it saves the units and releases the licence. BuildLoadCollectionFromDGV turns one
' grid's rows into cBeamLoad objects, and DisplayDeflections writes each beam's deflection and
' span ratio into labels; it reads items 1 to 5 of mcBeams, so SetUpBeamsCollection must run
' first.
Imports Microsoft.VisualBasic.ControlChars
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.ComponentModel

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list's OpenFile event is handled by m_MruList_OpenFile below, which passes the chosen
    ''' file name on to OpenFile.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Besides storing the flag, setting this property releases the licence through mClient when
    ''' the licence data file exists and a client has been recorded; if that call throws, a message
    ''' is shown and End stops the whole application.
    ''' </summary>
    Public WriteOnly Property IsCalledFromExe() As Boolean
        Set(ByVal value As Boolean)
            mIsCalledFromExe = value
            If File.Exists(mLicenceDataFileName) = True Then
                Try
                    If IsNothing(mClient) = False Then
                        mClient.Unregister() 'release the licence for other users
                    Else
                    End If
                Catch ex As Exception
                    MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any value other than "SI" selects the US option button, so "US", an empty string or a typo
    ''' all give US units on screen while mUnits keeps the raw text.
    ''' </summary>
    Public WriteOnly Property Units() As String
        Set(ByVal Value As String)
            mUnits = Value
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

    ''' <summary>
    ''' Units are saved under the same key Load reads, where "SI" is the default. The licence is
    ''' released only when the licence data file exists and a client was stored during Load; an
    ''' exception shows a message and ends the application instead of letting the form close
    ''' normally.
    ''' </summary>
    Private Sub frmSpanAnalysis_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSetting("SpanAnalysis", "frmSpanAnalysis", "Units", mUnits)

        If File.Exists(mLicenceDataFileName) = True Then
            Try
                If IsNothing(mClient) = False Then
                    mClient.Unregister() 'release the licence for other users
                Else
                End If
            Catch ex As Exception
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If
    End Sub

    Private Sub frmSpanAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All setup is skipped while IsInitialising is True.
        If IsInitialising = True Then Exit Sub

        Dim flgRegistered As Boolean
        ' flgRegistered is read after SecurityCheck returns; if it is False, End stops the
        ' application before any controls are set up.
        SecurityCheck(flgRegistered)
        If flgRegistered = False Then End
        mRegisteredUser = RegisteredUser
        ' mClient and mLicenceDataFileName are filled only when the licence data file exists,
        ' which is the same test FormClosing uses before unregistering.
        If File.Exists(LicenceDataFileName) = True Then
            mClient = Client
            mLicenceDataFileName = LicenceDataFileName
        End If

        'set up program name and directory so can find files
        mAppName = My.Application.Info.ProductName
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & _
                            "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath

        m_MruList = New cMruList("SpanAnalysis", "frmMain", mnuFileM, 5)


        lblDeflectionDefn.ForeColor = Color.DarkRed
        lblDefln0.Text = "Maximum span deflection (" & mchrDelta & ")"
        lblDelta0.Text = "Span/max span deflection "

        cmdUseMomentValue.Visible = False
        cmdUseShearValue.Visible = False
        Call DisplayError(lblError, "clear") 'clear any error messages saved on exit

        ' Each of the five span grids is prepared the same way; BuildLoadCollectionFromDGV later
        ' reads columns 0 to 5 of such a grid.
        Call SetUpLoadingGrids(dgvSpan1)
        Call SetUpLoadingGrids(dgvSpan2)
        Call SetUpLoadingGrids(dgvSpan3)
        Call SetUpLoadingGrids(dgvSpan4)
        Call SetUpLoadingGrids(dgvSpan5)


        ' Span counts 1 to 5 are offered, and mNumbSpans starts at 5, matching the five beams
        ' built in SetUpBeamsCollection.
        cboSpans.Items.Add("1")
        cboSpans.Items.Add("2")
        cboSpans.Items.Add("3")
        cboSpans.Items.Add("4")
        cboSpans.Items.Add("5")
        mNumbSpans = 5


        ' Adding loads and moving the cursor scrollbar start disabled.
        cmdAddLoad.Enabled = False
        hscCursor.Enabled = False

        ' Both ends start as "pin", with only the matching pin image shown at each end.
        mEC_start = "pin"
        im_ec_st_p.Visible = True
        im_ec_st_f.Visible = False
        im_ec_st_s.Visible = False

        mEC_end = "pin"
        im_ec_end_p.Visible = True
        im_ec_end_f.Visible = False
        im_ec_end_s.Visible = False

        Call SetUpBeamsCollection()

        cmdApplySections.BackColor = Color.Yellow
        Call mSectData.LoadSectionFiles(cboSectionFile)

        Dim strSectionFile As String
        ' The saved section file name defaults to "American", and a stored "Your data file" is
        ' also turned back into "American" before it is put in the combo box.
        strSectionFile = GetSetting("SpanAnalysis", "Sectionfile", "datafile", "American")
        If strSectionFile = "Your data file" Then strSectionFile = "American"
        cboSectionFile.Text = strSectionFile

        cboSections.SelectedIndex = 0

        ' A value set through the Units property before Load runs is replaced here by the stored
        ' setting, which defaults to "SI".
        strSectionFile = GetSetting("SpanAnalysis", "frmSpanAnalysis", "Units", "SI")
        mUnits = strSectionFile
        If mUnits = "SI" Then
            optUnitsSI.Checked = True
        Else
            optUnitsUS.Checked = True
        End If

    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        Call OpenFile(file_name)
    End Sub

    ''' <summary>
    ''' Builds five beams with IDs 1 to 5, an empty description, zero span and a separate empty load
    ''' collection each, then replaces mcBeams with a new collection holding them. Because a VB
    ''' Collection is 1-based, mcBeams.Item(n) returns the beam with ID n, which DisplayDeflections
    ''' relies on.
    ''' </summary>
    Private Sub SetUpBeamsCollection()
        Dim beam1 As New cBeam
        Dim beam2 As New cBeam
        Dim beam3 As New cBeam
        Dim beam4 As New cBeam
        Dim beam5 As New cBeam
        Dim cLoads1 As New Collection
        Dim cLoads2 As New Collection
        Dim cLoads3 As New Collection
        Dim cLoads4 As New Collection
        Dim cLoads5 As New Collection

        beam1.ID = 1
        beam2.ID = 2
        beam3.ID = 3
        beam4.ID = 4
        beam5.ID = 5

        beam1.Description = ""
        beam2.Description = ""
        beam3.Description = ""
        beam4.Description = ""
        beam5.Description = ""

        beam1.Span = 0.0
        beam2.Span = 0.0
        beam3.Span = 0.0
        beam4.Span = 0.0
        beam5.Span = 0.0

        beam1.cLoads = cLoads1
        beam2.cLoads = cLoads2
        beam3.cLoads = cLoads3
        beam4.cLoads = cLoads4
        beam5.cLoads = cLoads5

        mcBeams = New Collection
        mcBeams.Add(beam1)
        mcBeams.Add(beam2)
        mcBeams.Add(beam3)
        mcBeams.Add(beam4)
        mcBeams.Add(beam5)

    End Sub

    ''' <summary>
    ''' Each grid row becomes one cBeamLoad, in row order. Numeric columns go through Val, so blank
    ''' or non-numeric text gives 0 and text such as "12kN" gives 12.
    ''' </summary>
    Private Function BuildLoadCollectionFromDGV(ByVal dgv As DataGridView) As Collection
        Dim cLoads As New Collection
        Dim beamLoad As cBeamLoad
        Dim iColIndex As Short
        Dim iRowIndex As Short

        With dgv
            For iRowIndex = 0 To .RowCount - 1
                beamLoad = New cBeamLoad
                iColIndex = 0
                beamLoad.Description = DGV_GetCellContents(dgv, iRowIndex, iColIndex).Trim
                iColIndex = 1
                beamLoad.PointValue = Val(DGV_GetCellContents(dgv, iRowIndex, iColIndex))
                iColIndex = 2
                beamLoad.UDL1 = Val(DGV_GetCellContents(dgv, iRowIndex, iColIndex))
                iColIndex = 3
                beamLoad.UDL2 = Val(DGV_GetCellContents(dgv, iRowIndex, iColIndex))
                iColIndex = 4
                beamLoad.Dist_a = Val(DGV_GetCellContents(dgv, iRowIndex, iColIndex))
                iColIndex = 5
                beamLoad.Dist_b = Val(DGV_GetCellContents(dgv, iRowIndex, iColIndex))

                ' Only the exact trimmed texts "point", "moment", "UDL" and "trapz." set Key; the
                ' match is case-sensitive, so any other description leaves Key unassigned by this
                ' method.
                Select Case beamLoad.Description
                    Case "point"
                        beamLoad.Key = LoadType.Point
                    Case "moment"
                        beamLoad.Key = LoadType.Moment
                    Case "UDL"
                        beamLoad.Key = LoadType.UDL
                    Case "trapz."
                        beamLoad.Key = LoadType.Trapz
                End Select

                ' Rows are added without a key, and a grid with no rows returns an empty
                ' collection.
                cLoads.Add(beamLoad)
            Next iRowIndex
        End With

        Return cLoads
    End Function


    ''' <summary>
    ''' For each of the five beams in mcBeams, shows the signed maximum deflection scaled to mm or
    ''' inches, and the ratio of span to the absolute maximum deflection.
    ''' </summary>
    Private Sub DisplayDeflections()
        Dim beam As cBeam
        Dim dMults As Double
        Dim iDelta As Integer

        ' The factor is 1000 for SI or 12 for US; for example, a MaxDeflection of 0.0123 in SI
        ' gives 12.3, which the "0.00e+0" format shows as 1.23e+1.
        If mUnits = "SI" Then
            dMults = 1000 'convert to mm
        Else
            dMults = 12 'convert to inches
        End If

        'zero labels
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

        ' Ratios above iDelta are shown only as "> 1000". For example, span 6 with
        ' MaxAbsDeflection 0.012 gives 500, printed as "= 500"; with 0.003 the ratio is 2000 and
        ' shows as "> 1000".
        iDelta = 1000

        '1st span
        beam = mcBeams.Item(1)
        lblDefln1.Text = mchrDelta & "1=" & (beam.MaxDeflection * dMults).ToString("0.00e+0")
        ' A MaxAbsDeflection of zero would make the ratio a division by zero, so "inf." is shown
        ' instead.
        If beam.MaxAbsDeflection > 0 Then
            If beam.Span / beam.MaxAbsDeflection > iDelta Then
                lblDelta1.Text = "S1/" & mchrDelta & "1 > " & iDelta.ToString
            Else
                lblDelta1.Text = "S1/" & mchrDelta & "1 = " & (beam.Span / beam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta1.Text = "S1/" & mchrDelta & "1 = inf."
        End If

        '2nd span
        beam = mcBeams.Item(2)
        ' Spans 2 to 5 repeat the same steps as span 1, each with its own labels and collection
        ' item.
        lblDefln2.Text = mchrDelta & "2=" & (beam.MaxDeflection * dMults).ToString("0.00e+0")
        If beam.MaxAbsDeflection > 0 Then
            If beam.Span / beam.MaxAbsDeflection > iDelta Then
                lblDelta2.Text = "S2/" & mchrDelta & "2 > " & iDelta.ToString
            Else
                lblDelta2.Text = "S2/" & mchrDelta & "2 = " & (beam.Span / beam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta2.Text = "S2/" & mchrDelta & "2 = inf."
        End If
        '3rd span
        beam = mcBeams.Item(3)
        lblDefln3.Text = mchrDelta & "3=" & (beam.MaxDeflection * dMults).ToString("0.00e+0")
        If beam.MaxAbsDeflection > 0 Then
            If beam.Span / beam.MaxAbsDeflection > iDelta Then
                lblDelta3.Text = "S3/" & mchrDelta & "3 > " & iDelta.ToString
            Else
                lblDelta3.Text = "S3/" & mchrDelta & "3 = " & (beam.Span / beam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta3.Text = "S3/" & mchrDelta & "3 = inf."
        End If

        '4th span
        beam = mcBeams.Item(4)
        lblDefln4.Text = mchrDelta & "4=" & (beam.MaxDeflection * dMults).ToString("0.00e+0")
        If beam.MaxAbsDeflection > 0 Then
            If beam.Span / beam.MaxAbsDeflection > iDelta Then
                lblDelta4.Text = "S4/" & mchrDelta & "4 > " & iDelta.ToString
            Else
                lblDelta4.Text = "S4/" & mchrDelta & "4 = " & (beam.Span / beam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta4.Text = "S4/" & mchrDelta & "4 = inf."
        End If

        '5th span
        beam = mcBeams.Item(5)
        lblDefln5.Text = mchrDelta & "5=" & (beam.MaxDeflection * dMults).ToString("0.00e+0")
        If beam.MaxAbsDeflection > 0 Then
            If beam.Span / beam.MaxAbsDeflection > iDelta Then
                lblDelta5.Text = "S5/" & mchrDelta & "5 > " & iDelta.ToString
            Else
                lblDelta5.Text = "S5/" & mchrDelta & "5 = " & (beam.Span / beam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta5.Text = "S5/" & mchrDelta & "5 = inf."
        End If

    End Sub
End Class
