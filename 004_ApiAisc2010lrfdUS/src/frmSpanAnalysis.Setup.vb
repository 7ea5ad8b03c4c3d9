' Sets up a continuous-beam analysis form of up to five spans. On load it checks authorisation,
' records application details, prepares five loading grids and five empty beams, and restores the
' saved section file and units. Write-only properties let a caller pass units, the calling form
' and object, and a called-from-exe flag. Closing saves the units and unregisters the licence
' client. The form's shared state (mcBeams, mUnits, mClient, mLicenceDataFileName) links
' BuildLoadCollectionFromDGV, which turns a grid into load objects, and DisplayDeflections, which
' reports each beam's computed deflection.
Option Explicit On

Imports PersistenceManager
Imports System.IO
Imports System.Windows.Forms
Imports System.ComponentModel

Imports SecureOnCloudClient
Imports UserData_NET

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "  Properties  "
    ''' <summary>
    ''' Declared WithEvents so that the list's OpenFile event reaches m_MruList_OpenFile.
    ''' </summary>
    Private WithEvents m_MruList As cMruList
    '
    Public WriteOnly Property IsCalledFromExe() As Boolean
        Set(ByVal value As Boolean)
            ' Setting this flag also unregisters the licence client when the licence data file
            ' exists. mLicenceDataFileName is only filled in Load, and File.Exists returns False
            ' for an unset name.
            mIsCalledFromExe = value

            If File.Exists(mLicenceDataFileName) = True Then ' freeware version OA v1 has not file

                Try
                    ' unregister the app
                    '
                    If mClient IsNot Nothing Then
                        mClient.Unregister()
                    End If

                Catch ex As Exception
                    ' Any unregister failure shows the message and then End stops the whole
                    ' application at once.
                    MessageBox.Show("FormClosing event. Exception: " + ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

        End Set
    End Property
    ''' <summary>
    ''' Only the exact string "SI" selects SI; any other value, including an empty string, checks
    ''' the US option.
    ''' </summary>
    Public WriteOnly Property Units() As String
        Set(ByVal value As String)
            mUnits = value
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
#End Region

    Private Sub frmSpanAnalysis_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Persists the units under the same registry keys that Load reads back, so the next
        ' session starts in the last-used system.
        Call SaveSetting("SpanAnalysis", "frmSpanAnalysis", "Units", mUnits)

        If File.Exists(mLicenceDataFileName) = True Then ' freeware version OA v1 has not file

            Try
                ' unregister the app
                '
                If mClient IsNot Nothing Then
                    mClient.Unregister()
                End If

            Catch ex As Exception
                MessageBox.Show("FormClosing event. Exception: " + ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

    End Sub

    Private Sub frmSpanAnalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Authorised As Boolean = False
        ' SecurityCheck sets Authorised by reference. If it stays False, End terminates the
        ' application before any form setup runs.
        SecurityCheck(Authorised)           'update Authorised
        If Not Authorised Then
            End     ' close app
        Else
            mRegisteredUser = RegisteredUser
            '
            If File.Exists(LicenceDataFileName) = True Then ' freeware version OA v1 has not file
                ' The client and file name are kept only when the licence data file exists.
                ' FormClosing relies on both to decide whether to unregister.
                mClient = Client    ' so app can unregister on close
                mLicenceDataFileName = LicenceDataFileName
            End If
        End If


        mAppName = My.Application.Info.ProductName
        ' Builds a dotted four-part version string from the assembly version, for example 1.2.3.4.
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & _
            My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath

        ' The recent-files list is attached to mnuFileM. Choosing an entry raises OpenFile, which
        ' the handler below passes to the form's OpenFile.
        m_MruList = New cMruList("SpanAnalysis", "frmMain", mnuFileM, 5)

        lblDeflectionDefn.ForeColor = Color.DarkRed
        lblDefln0.Text = "Maximum span deflection (" & mchrDelta & ")"
        lblDelta0.Text = "Span/max span deflection "
        cmdUseMomentValue.Visible = False
        cmdUseShearValue.Visible = False


        ' Each of the five grids gets the same column layout. BuildLoadCollectionFromDGV later
        ' reads columns 0 to 5 by position.
        Call DisplayError(lblError, "clear")
        Call SetUpLoadingGrids(dgvSpan1)
        Call SetUpLoadingGrids(dgvSpan2)
        Call SetUpLoadingGrids(dgvSpan3)
        Call SetUpLoadingGrids(dgvSpan4)
        Call SetUpLoadingGrids(dgvSpan5)

        ' Span choices 1 to 5 match the five grids and the five beams built by
        ' SetUpBeamsCollection.
        cboSpans.Items.Add("1")
        cboSpans.Items.Add("2")
        cboSpans.Items.Add("3")
        cboSpans.Items.Add("4")
        cboSpans.Items.Add("5")
        mNumbSpans = 5

        cmdAddLoad.Enabled = False
        hscCursor.Enabled = False

        ' Both beam ends default to pinned, and only the pin image is shown at each end.
        mEC_start = "pin"
        im_ec_st_p.Visible = True
        im_ec_st_f.Visible = False
        im_ec_st_s.Visible = False

        mEC_end = "pin"
        im_ec_end_p.Visible = True
        im_ec_end_f.Visible = False
        im_ec_end_s.Visible = False

        ' Must run before anything reads mcBeams, because DisplayDeflections indexes items 1 to 5
        ' directly.
        Call SetUpBeamsCollection()
        cmdApplySections.BackColor = Color.Yellow

        Call modSectionPropertiesData.LoadSectionFiles(cboSectionFile)
        Dim strDataFile As String = GetSetting("SpanAnalysis", "Sectionfile", "datafile", "American")
        ' A stored value of "Your data file" is replaced by the "American" file.
        If strDataFile = "Your data file" Then strDataFile = "American" ' 1st time using SecProp2010US
        cboSectionFile.Text = strDataFile
        ' Needs at least one entry in cboSections after the section file is chosen; an empty list
        ' throws here.
        cboSections.SelectedIndex = 0

        ' Defaults to "SI" when no units setting has been saved yet.
        Dim strUnits As String = GetSetting("SpanAnalysis", "frmSpanAnalysis", "Units", "SI")
        mUnits = strUnits
        If mUnits = "SI" Then
            optUnitsSI.Checked = True
        Else
            optUnitsUS.Checked = True
        End If
    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)

    End Sub

    ''' <summary>
    ''' Replaces mcBeams with five new beams, discarding any earlier ones. Each beam gets ID 1 to 5,
    ''' an empty description, zero span and its own empty load collection, so loads never share a
    ''' collection. Collection indexes start at 1, so Item(n) is the beam with ID n.
    ''' </summary>
    Private Sub SetUpBeamsCollection()
        ' sdtup collection of 5 cBeams
        ' and set each beams span to zero
        'create a variable of cBeams
        Dim cBeam1 As cBeam = New cBeam     'create an instance of cBeams class
        Dim cBeam2 As cBeam = New cBeam     'create an instance of cBeams class
        Dim cBeam3 As cBeam = New cBeam     'create an instance of cBeams class
        Dim cBeam4 As cBeam = New cBeam     'create an instance of cBeams class
        Dim cBeam5 As cBeam = New cBeam     'create an instance of cBeams class

        Dim cLoadsBeam1 As Collection = New Collection
        Dim cLoadsBeam2 As Collection = New Collection
        Dim cLoadsBeam3 As Collection = New Collection
        Dim cLoadsBeam4 As Collection = New Collection
        Dim cLoadsBeam5 As Collection = New Collection

        cBeam1.ID = 1
        cBeam2.ID = 2
        cBeam3.ID = 3
        cBeam4.ID = 4
        cBeam5.ID = 5

        cBeam1.Description = ""
        cBeam2.Description = ""
        cBeam3.Description = ""
        cBeam4.Description = ""
        cBeam5.Description = ""

        cBeam1.Span = 0
        cBeam2.Span = 0
        cBeam3.Span = 0
        cBeam4.Span = 0
        cBeam5.Span = 0

        cBeam1.cLoads = cLoadsBeam1
        cBeam2.cLoads = cLoadsBeam2
        cBeam3.cLoads = cLoadsBeam3
        cBeam4.cLoads = cLoadsBeam4
        cBeam5.cLoads = cLoadsBeam5

        '
        mcBeams = New Collection
        mcBeams.Add(cBeam1)
        mcBeams.Add(cBeam2)
        mcBeams.Add(cBeam3)
        mcBeams.Add(cBeam4)
        mcBeams.Add(cBeam5)

    End Sub

    ''' <summary>
    ''' Every grid row becomes one cBeamLoad, blank rows included. Val reads only a leading number
    ''' and gives 0 for blank or non-numeric text, so "2.5kN" becomes 2.5 and "kN" becomes 0.
    ''' </summary>
    Private Function BuildLoadCollectionFromDGV(ByVal dgv As DataGridView) As Collection
        ' returns collectionof beam loads
        ' read from the passed DataGridView object textboxes
        Dim cLoads As Collection = New Collection
        Dim cLoad As cBeamLoad

        Dim rowCount As Int16
        Dim colCount As Int16
        Dim strValue As String

        For rowCount = 0 To dgv.RowCount - 1
            'read contents of each cell into collection
            '
            cLoad = New cBeamLoad
            '
            colCount = 0 ' load type
            strValue = General1.DGV_GetCellContents(dgv, rowCount, colCount)
            cLoad.Description = strValue.Trim
            '
            colCount = 1 ' point value
            strValue = General1.DGV_GetCellContents(dgv, rowCount, colCount)
            cLoad.PointValue = Val(strValue)
            '
            colCount = 2 ' UDL1
            strValue = General1.DGV_GetCellContents(dgv, rowCount, colCount)
            cLoad.UDL1 = Val(strValue)
            '
            colCount = 3 ' UDL2
            strValue = General1.DGV_GetCellContents(dgv, rowCount, colCount)
            cLoad.UDL2 = Val(strValue)
            '
            colCount = 4 ' distance from start of beam/span
            strValue = General1.DGV_GetCellContents(dgv, rowCount, colCount)
            cLoad.Dist_a = Val(strValue)
            '
            colCount = 5 ' distance from end of beam/span
            strValue = General1.DGV_GetCellContents(dgv, rowCount, colCount)
            cLoad.Dist_b = Val(strValue)
            '
            Select Case cLoad.Description
                Case Is = "point"
                    cLoad.Key = 1
                Case Is = "moment"
                    cLoad.Key = 2
                Case Is = "UDL"
                    cLoad.Key = 3
                Case Is = "trapz."
                    cLoad.Key = 4
            End Select
            '
            cLoads.Add(cLoad) ' add each load to the collection 
            '
        Next
        Return cLoads
    End Function

    ''' <summary>
    ''' Shows each beam's maximum deflection and its span-to-deflection ratio. The displayed
    ''' deflection is scaled by 1000 for SI or 12 otherwise, but the ratio uses the unscaled values,
    ''' so span and deflection must be in the same unit.
    ''' </summary>
    Private Sub DisplayDeflections()
        ' display maximum deflections
        Dim cBeam As cBeam
        Dim factor As Double
        If mUnits = "SI" Then
            factor = 1000
        Else
            factor = 12
        End If
        '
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
        Dim maxDeflectionPermitted As Integer = 1000

        ' Worked example: with Span 6 and MaxAbsDeflection 0.005 the ratio is 1200, which exceeds
        ' 1000, so the label reads "S1/Δ1 > 1000". With 0.01 the ratio is 600, shown as "= 600". A
        ' zero deflection shows "inf." and so avoids a division by zero.
        cBeam = mcBeams.Item(1)
        ' MaxDeflection keeps its sign, while the ratio uses MaxAbsDeflection. For SI, 0.0045
        ' scales to 4.5 and prints as "4.50e+0".
        lblDefln1.Text = mchrDelta & "1=" & (cBeam.MaxDeflection * factor).ToString("0.00e+0")
        If cBeam.MaxAbsDeflection > 0 Then
            If cBeam.Span / cBeam.MaxAbsDeflection > maxDeflectionPermitted Then
                lblDelta1.Text = ("S1/" & mchrDelta & "1 > " & maxDeflectionPermitted)
            Else
                lblDelta1.Text = "S1/" & mchrDelta & "1 = " & (cBeam.Span / cBeam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta1.Text = "S1/" & mchrDelta & "1 = " & "inf."
        End If


        ' Beams 2 to 5 repeat the same scaling, the same 1000 threshold and the same
        ' zero-deflection guard.
        cBeam = mcBeams.Item(2)
        lblDefln2.Text = mchrDelta & "2=" & (cBeam.MaxDeflection * factor).ToString("0.00e+0")
        If cBeam.MaxAbsDeflection > 0 Then
            If cBeam.Span / cBeam.MaxAbsDeflection > maxDeflectionPermitted Then
                lblDelta2.Text = "S2/" & mchrDelta & "2 > " & maxDeflectionPermitted
            Else
                lblDelta2.Text = "S2/" & mchrDelta & "2 = " & (cBeam.Span / cBeam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta2.Text = "S2/" & mchrDelta & "2 = " & "inf."
        End If


        cBeam = mcBeams.Item(3)
        lblDefln3.Text = mchrDelta & "3=" & (cBeam.MaxDeflection * factor).ToString("0.00e+0")
        If cBeam.MaxAbsDeflection > 0 Then
            If cBeam.Span / cBeam.MaxAbsDeflection > maxDeflectionPermitted Then
                lblDelta3.Text = "S3/" & mchrDelta & "3 > " & maxDeflectionPermitted
            Else
                lblDelta3.Text = "S3/" & mchrDelta & "3 = " & (cBeam.Span / cBeam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta3.Text = "S3/" & mchrDelta & "3 = " & "inf."
        End If

        cBeam = mcBeams.Item(4)
        lblDefln4.Text = mchrDelta & "4=" & (cBeam.MaxDeflection * factor).ToString("0.00e+0")
        If cBeam.MaxAbsDeflection > 0 Then
            If cBeam.Span / cBeam.MaxAbsDeflection > maxDeflectionPermitted Then
                lblDelta4.Text = "S4/" & mchrDelta & "4 > " & maxDeflectionPermitted
            Else
                lblDelta4.Text = "S4/" & mchrDelta & "4 = " & (cBeam.Span / cBeam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta4.Text = "S4/" & mchrDelta & "4 = " & "inf."
        End If

        ' Item(5) is always read, so mcBeams must hold five beams whatever the number of spans
        ' selected.
        cBeam = mcBeams.Item(5)
        lblDefln5.Text = mchrDelta & "5=" & (cBeam.MaxDeflection * factor).ToString("0.00e+0")
        If cBeam.MaxAbsDeflection > 0 Then
            If cBeam.Span / cBeam.MaxAbsDeflection > maxDeflectionPermitted Then
                lblDelta5.Text = "S5/" & mchrDelta & "5 > " & maxDeflectionPermitted
            Else
                lblDelta5.Text = "S5/" & mchrDelta & "5 = " & (cBeam.Span / cBeam.MaxAbsDeflection).ToString("0")
            End If
        Else
            lblDelta5.Text = "S5/" & mchrDelta & "5 = " & "inf."
        End If
    End Sub

End Class
