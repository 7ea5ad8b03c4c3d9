' Runs a torsion code check on a beam section and shows the results on this form. The analysis
' array, section object and images are passed in through the properties. Run2DAnalysisCheck turns
' each analysis row into a check point keyed by its row number. CalculateResults then works out
' the torsion derivatives and code check for every point, builds the logged text in mCalcDetails
' and fills the results grid. After that, the top ten points by IRmax are shown. RunCheck takes a
' shorter path that only calls CalculateResults, and a class 4 section found on any point stops
' both paths early.
Option Strict Off
Option Explicit On


Imports System.IO


Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    Public WithEvents imgShape_2 As System.Windows.Forms.PictureBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents txtLb_LTB As System.Windows.Forms.TextBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents lbl_sec_data_17 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_16 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_9 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_8 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_7 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_6 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_0 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_15 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_14 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_13 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_5 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_12 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmdHelpB3 As System.Windows.Forms.Button
    Public WithEvents cmdHelpChannels As System.Windows.Forms.Button
    ''' <summary>
    ''' Reset to False at the start of each CalculateResults run and set True when a point is class
    ''' 4. Run2DAnalysisCheck reads it to skip the top-ten table, and RunCheck reads it to disable
    ''' the calculation details button.
    ''' </summary>
    Private mIsClass4Section As Boolean


#Region "Properties"

    Public WriteOnly Property ImageLoading() As Image
        Set(ByVal value As Image)
            mImageLoading = value
        End Set
    End Property

    Public WriteOnly Property ImageSF() As Bitmap
        Set(ByVal value As Bitmap)
            mImageSF = value
        End Set
    End Property

    Public WriteOnly Property ImageBM() As Bitmap
        Set(ByVal value As Bitmap)
            mImageBM = value
        End Set
    End Property

    Public WriteOnly Property AnalysisArray() As Double(,)
        Set(ByVal value As Double(,))
            mAnalysisArray = value
        End Set
    End Property

    Public Property SectionObject() As cSectionProperties
        Get
            Return mS
        End Get
        Set(ByVal Value As cSectionProperties)
            mS = Value
            ' Every assignment refreshes the displayed section data at once, so the form shows the
            ' section that the next calculation will use.
            Me.DisplaySectionData()

        End Set
    End Property

    Public ReadOnly Property HomeDirectory() As String
        Get
            HomeDirectory = Me.mAppHomeDirectory
        End Get
    End Property

    Public ReadOnly Property AppVersionDate() As String
        Get
            AppVersionDate = Me.mAppVersionDate
        End Get
    End Property

    Public ReadOnly Property AppVersion() As String
        Get
            AppVersion = Me.mAppVersion
        End Get
    End Property

    Public ReadOnly Property AppName() As String
        Get
            AppName = Me.mAppName
        End Get
    End Property

    Public Property RegisteredUser() As String
        Get
            RegisteredUser = Me.mRegisteredUser
        End Get
        Set(ByVal Value As String)
            Me.mRegisteredUser = Value
        End Set
    End Property

    Public ReadOnly Property AppHelpFile() As String
        Get
            AppHelpFile = Me.mAppHelpFileName
        End Get
    End Property

    Public WriteOnly Property HaveInvalidData() As Boolean
        Set(ByVal bInValid As Boolean)
            Dim bValid As Boolean = True
            Const bNOTValid As Boolean = False

            ' Only the two Boolean values are possible, so True always disables the print menu and
            ' False always enables it.
            If bInValid = bNOTValid Then
                Me.mnuprintM.Enabled = True
            ElseIf bInValid = bValid Then
                Me.mnuprintM.Enabled = False
            End If

        End Set
    End Property

    Public WriteOnly Property UserSectionCancelled() As Boolean
        Set(ByVal bCancelled As Boolean)
            mUserSectionCancelled = bCancelled

        End Set
    End Property

#End Region

#Region "Analysis Subroutines and Functions"


    Private Sub AddCalcDetails(ByRef s As String)
        ' Each call adds one line; CalculateResults empties mCalcDetails first so text from an
        ' earlier run is not repeated.
        mCalcDetails = mCalcDetails & s & vbNewLine

    End Sub


    Private Sub Run2DAnalysisCheck()
        'add check point collection from the analysis
        'bend around rotated z axis ie associated with Iy

        Dim bIsInvalid As Boolean = False
        Dim bIsPureTorsion As Boolean = False

        Dim pt As cTorsionCodeCheckPointEC3
        Dim dMultiplierL As Double
        Dim dMultiplierM As Double
        Dim dMultiplierP As Double

        ' Highest row index of the analysis array; rows start at 1 here, so this is also the
        ' number of check points.
        Dim UBoundFiniteElement As Integer
        Dim i As Integer
        Dim ArrayIRmax(,) As Double
        Dim sm As cArraySorting

        Me.DisplayListError(Me.lstErrors, "CLEAR")

        'Display error message if there are no results
        Try
            ' UBound raises an exception when no array has been assigned, and that case is
            ' reported as no analysis rather than failing.
            UBoundFiniteElement = UBound(Me.mAnalysisArray, 1)
        Catch ex As Exception
            'no results
            Me.DisplayListError(Me.lstErrors, "CLEAR")
            Me.DisplayListError(Me.lstErrors, "No 2D analysis has been performed.")
            Exit Sub
        End Try

        ' DataCheck sets bIsInvalid by reference; when it comes back True nothing is calculated
        ' and the cursor is left unchanged.
        DataCheck(bIsInvalid)
        If bIsInvalid Then
            'ok
        Else
            Cursor = Cursors.WaitCursor
            mcolCheckPoints = New Collection

            'create check point collection
            For i = 1 To UBoundFiniteElement
                pt = New cTorsionCodeCheckPointEC3
                pt.key = i
                pt.Xdistance = mAnalysisArray(i, 1)
                pt.Vyed = mAnalysisArray(i, 2)
                pt.Myed = mAnalysisArray(i, 3)
                ' With Option Strict Off the integer key becomes a string key, so point 3 is
                ' stored under "3" and can be found later by that text.
                mcolCheckPoints.Add(pt, i)
            Next

            'output to text file - displayed on logging tab
            CalculateResults()
            ' A class 4 section leaves the later points uncalculated, so the ranking below is
            ' skipped.
            If mIsClass4Section Then
                Cursor = Cursors.Default
                Exit Sub
            End If

            'create integer array for IR results
            ReDim ArrayIRmax(UBoundFiniteElement, 2)
            i = 1
            For Each pt In mcolCheckPoints
                ' Collection indexes start at 1 and follow insertion order, so item i is the same
                ' point the loop is on.
                pt = mcolCheckPoints(i)
                ArrayIRmax(i, 1) = pt.IRmax
                ArrayIRmax(i, 2) = pt.key
                i = i + 1
            Next

            For i = 1 To UBound(ArrayIRmax, 1)
            Next

            sm = New cArraySorting
            ' The loop below reads rows 1 to 10 after this call, so it relies on the sort leaving
            ' the rows with the largest IRmax first.
            sm.MatrixSort(ArrayIRmax, UBound(ArrayIRmax, 1), "descend", 2, 1)

            'create top ten IR values collection for display
            mcolIRTopTen = New Collection
            i = 1
            ' Stops at ten rows or at the number of points, whichever is smaller; for example, six
            ' points give six rows.
            Do While i <= 10 AndAlso i <= UBoundFiniteElement
                pt = New cTorsionCodeCheckPointEC3
                ' The key is stored as a Double, and CStr(3.0) gives "3", which matches the string
                ' key used when the point was added.
                pt = mcolCheckPoints(CStr(ArrayIRmax(i, 2)))
                mcolIRTopTen.Add(pt)
                i = i + 1
            Loop

            ' These follow mLoadUnits as in CalculateResults, e.g. a UK moment of
            ' 2500000 × 0.000001 = 2.50 kNm.
            If mLoadUnits = "UK" Then
                dMultiplierL = 1
                dMultiplierP = 0.001
                dMultiplierM = 0.000001
            Else
                ' Outside UK units, lengths and moments are divided by 12, so x = 240 is shown as
                ' 20, and forces stay as they are.
                dMultiplierP = 1
                dMultiplierL = 1 / 12
                dMultiplierM = 1 / 12
            End If
            LoaddgvTopTen(dMultiplierL, dMultiplierM, dMultiplierP)

            Cursor = Cursors.Default

        End If


    End Sub

    ''' <summary>
    ''' Fills the top-ten grid with scaled distance, moments, shear and IRmax for each ranked point.
    ''' The IR cell is coloured red above 1 and green otherwise, so an IR of exactly 1.00 shows
    ''' green.
    ''' </summary>
    Private Sub LoaddgvTopTen(ByVal cvL As Double, ByVal cvM As Double, ByVal cvP As Double)

        Dim pt As cTorsionCodeCheckPointEC3
        Dim i As Short

        i = 0
        ' Clearing first keeps the counter i equal to the index of the row just added.
        dgvTop10.Rows.Clear()
        For Each pt In mcolIRTopTen
            dgvTop10.Rows.Add(New Object() {(pt.Xdistance * cvL).ToString("0"), _
                                            (pt.Myed * cvM).ToString("0.00"), _
                                            (pt.MzEd * cvM).ToString("0.00"), _
                                            (pt.MwEd * cvM).ToString("0.00"), _
                                            (pt.Vyed * cvP).ToString("0.00"), _
                                            (pt.IRmax).ToString("0.00")})

            If pt.IRmax > 1 Then
                dgvTop10.Rows(i).Cells(6).Style.BackColor = Color.Red
            Else
                dgvTop10.Rows(i).Cells(6).Style.BackColor = Color.Green
            End If

            i = i + 1

        Next pt

    End Sub

    ''' <summary>
    ''' Opens the information window first, then joins each point's CalculationDetails with a blank
    ''' line and a rule between points.
    ''' </summary>
    Private Sub DisplayCalcDetails()

        Dim frmInfo As frmInformation
        Dim pt As cTorsionCodeCheckPointEC3
        Dim sCalcDetailsForAll As String

        frmInfo = New frmInformation
        With frmInfo
            .Width = 500
            .Height = 700
            .Show()
        End With

        sCalcDetailsForAll = ""
        For Each pt In mcolCheckPoints
            sCalcDetailsForAll = sCalcDetailsForAll + pt.CalculationDetails + vbNewLine + vbNewLine
            sCalcDetailsForAll = sCalcDetailsForAll + "===============================" + vbNewLine

        Next pt

        frmInfo.txtInformation.Text = sCalcDetailsForAll

    End Sub


    ''' <summary>
    ''' Checks and calculates without the analysis array. CalculateResults reads mcolCheckPoints,
    ''' which this path does not build itself, so SaveCheckPointsCollection runs first.
    ''' </summary>
    Private Sub RunCheck()
        'bend around rotated z axis ie associated with Iy

        Dim bIsInvalid As Boolean = False

        Dim bIsPureTorsion As Boolean = False

        SaveCheckPointsCollection()

        'Check data for valid values
        DataCheck(bIsInvalid)
        If bIsInvalid Then
            ' Invalid data leaves no new results, so the details button is turned off.
            Me.btnViewCalcDetails.Enabled = False

        Else
            'output to text file - displayed on logging tab
            CalculateResults()
            ' Calculation details are offered only when no point was found to be class 4.
            Me.btnViewCalcDetails.Enabled = Not mIsClass4Section

        End If

    End Sub

    ''' <summary>
    ''' For each check point, works out the torsion derivatives P0 to P3, passes the section, yield
    ''' strength and LTB factors to the point, and runs its code check. It adds the results to
    ''' mCalcDetails and finally fills the results grid. The point values are only changed in place,
    ''' so they are available afterwards to the top-ten ranking and DisplayCalcDetails.
    ''' </summary>
    Private Sub CalculateResults()

        Dim pt As cTorsionCodeCheckPointEC3
        Dim dMultiplierL As Double
        Dim dMultiplierM As Double
        Dim dMultiplierP As Double
        Dim objTorsionDerivatives As cTorsionDerivatives
        Dim bIsPureTorsion As Boolean = False

        'cross section size multipliers for display if required
        'SI
        If mLoadUnits = "UK" Then
            ' UK units use E = 210000 MPa; other units use E = 29000, with the same multipliers as
            ' in Run2DAnalysisCheck.
            mE_Young = 210000
            dMultiplierL = 1
            dMultiplierM = 0.000001
            dMultiplierP = 0.001
        Else
            mE_Young = 29000
            dMultiplierP = 1
            dMultiplierL = 1 / 12
            dMultiplierM = 1 / 12
        End If
        ' G = E/2.6 matches G = E/(2(1+ν)) with ν = 0.3, which gives about 80769 MPa for E =
        ' 210000.
        mG_shear = mE_Young / 2.6

        ' a = √(E·Iw/(G·J)); E and G only appear as a ratio, so the units chosen for E do not
        ' change this constant.
        mAtorsionConst = System.Math.Sqrt(mE_Young * mS.Iwarping / (mG_shear * mS.Jtorsion))

        mCalcDetails = ""
        ' Cleared here so that a class 4 result from an earlier run does not block this one.
        mIsClass4Section = False

        AddCalcDetails("Section = " & mS.UserDescription)
        AddCalcDetails("Units: Length mm, Moment kNm, Force kN, Stress MPa (N/mm2), " & mchrPhi & " rad, mm")

        AddCalcDetails("Fy = " & mFy & " MPa")
        AddCalcDetails("Lcr LTB = " & mLb & " mm")
        AddCalcDetails("Span L = " & mSpanTorsion & " mm")
        AddCalcDetails("Torsional loading is Case " & mLoadCase)
        AddCalcDetails("T = " & txtTorque.Text & " kNm   " & mchrAlpha & ".L = " & txtAlphaL.Text & " mm")

        AddCalcDetails("")

        'output to text file - displayed on logging tab

        For Each pt In mcolCheckPoints

            'evaluate first and higher order torsion equations constants

            objTorsionDerivatives = New cTorsionDerivatives

            objTorsionDerivatives.Youngs_modulus = mE_Young
            objTorsionDerivatives.Section = mS
            objTorsionDerivatives.LengthOfBeam = mSpanTorsion
            ' The torque position as a fraction of the span, for example 1500/6000 = 0.25. A zero
            ' span would make this ratio Infinity or NaN.
            objTorsionDerivatives.Alpha = mZtorque / mSpanTorsion
            objTorsionDerivatives.Z_distance = pt.Xdistance
            objTorsionDerivatives.Torque = mTorque
            objTorsionDerivatives.LoadCase = mLoadCase

            ' P0 to P3 must be read only after this call, because they are the rotation and its
            ' derivatives at this point's distance.
            objTorsionDerivatives.GetDerivatives()

            'compute code check

            pt.P0 = objTorsionDerivatives.P0
            pt.P1 = objTorsionDerivatives.P1
            pt.P2 = objTorsionDerivatives.P2
            pt.P3 = objTorsionDerivatives.P3
            'other variables required for code check
            pt.Section = mS
            pt.Fy = mFy
            pt.Lb_LTB = mLb
            pt.C1_LTB = mC1LTB
            pt.C2_LTB = mC2LTB
            pt.Cmz = mCmz


            'PI code check plastic and elastic
            pt.CalculateCodeCheck()
            ' These are overwritten for every point, so after the loop they hold the values of the
            ' last point calculated.
            mMbRd = pt.MbRd
            mMcr = pt.Mcr

            ' Stopping here leaves the later points uncalculated, clears txtCalcDetails and skips
            ' the results grid.
            If pt.IsClass4 Then
                MsgBox("The section classification is class 4. Sections need to be class 1, 2 or 3 for use with this program", MsgBoxStyle.Critical, "Classification Error")
                mIsClass4Section = True
                txtCalcDetails.Text = ""
                Exit Sub
            End If

            AddCalcDetails("Point " & pt.key & ".   x = " & (pt.Xdistance * dMultiplierL).ToString("0"))
            AddCalcDetails("My.Ed = " & (pt.Myed * dMultiplierM).ToString("0.00") & _
                      "      Mz.Ed = " & (pt.MzEd * dMultiplierM).ToString("0.00") & _
                      "      Mw.Ed = " & (pt.MwEd * dMultiplierM).ToString("0.00") & _
                      "     V.Ed =  " & (pt.Vyed * dMultiplierP).ToString("0.00"))
            AddCalcDetails("My.Rd = " & (pt.MyRd * dMultiplierM).ToString("0.00") & _
                      "      Mz.Rd = " & (pt.MzRd * dMultiplierM).ToString("0.00") & _
                      "      Mw.Rd = " & (pt.MwRd * dMultiplierM).ToString("0.00") & _
                      "     V.Rd =  " & (pt.VRd * dMultiplierP).ToString("0.00"))

            'plastic strength BS EN 6.2.8 and 6.2.9 for plastic
            AddCalcDetails("Plastic verification 6.2.9 using (6.41)")
            AddCalcDetails("(My.Ed/My.Rd)^2 = " & (pt.IR_PI_y).ToString("0.00") & "      Mw.Ed/Mw.Rd = " & (pt.IR_PI_w).ToString("0.00"))
            AddCalcDetails("Mz.Ed//Mz.Rd = " & (pt.IR_PI_z).ToString("0.00") & "      " & _
                           mchrSigmaU & " IR =  " & (pt.IR_PI).ToString("0.00"))

            AddCalcDetails("LTB to BS EN 1993-1-6 Appendix A")
            AddCalcDetails("Mb= " & (pt.MbRd * dMultiplierM).ToString("0.00") & "   Mcr = " & (pt.Mcr * dMultiplierM).ToString("0.00") & ",     Cmz = " & mCmz & ",  kw = " & pt.kw_LTB.ToString("0.00") & " ,  kzw = " & (pt.kzw_LTB).ToString("0.00") & ",  ka = " & (pt.ka_LTB).ToString("0.00"))
            AddCalcDetails("My.Ed/Mb.Rd = " & (pt.IR_LTB_y).ToString("0.00") & "     Cmz.Mz.Ed/Mz.Rd = " & (pt.IR_LTB_z).ToString("0.00"))
            AddCalcDetails("kw kzw ka Mw.Ed/Mw.Rd = " & (pt.IR_LTB_w).ToString("0.00") & _
                            "      " & mchrSigmaU & "  IR =  " & (pt.IR_LTB).ToString("0.00"))


            AddCalcDetails("Shear BS EN 1993-1-1 6.2.6")
            AddCalcDetails("V.pl.Rd = " & (pt.VplRd * dMultiplierP).ToString("0.00") & "   " & mchrtau & ".St Venant = " & (pt.StVenantStress).ToString("0.00") & _
                            "   V.Rd =  " & (pt.VRd * dMultiplierP).ToString("0.00"))
            AddCalcDetails("Shear IR =  " & pt.IR_WebShear.ToString("0.00"))


            AddCalcDetails("Maximum IR =  " & pt.IRmax.ToString("0.00"))

            AddCalcDetails("Torsion")
            AddCalcDetails(" " & mchrPhi & " = " & pt.ThetaRad.ToString("0.000") & " rad = " & pt.ThetaDeg.ToString("0.0") & " deg.  ")

            AddCalcDetails(" " & mchrPhi & "' = " & pt.P1.ToString("0.00E00") & "    " & mchrPhi & "'' = " & pt.P2.ToString("0.00E00") & "    " & mchrPhi & "''' = " & pt.P3.ToString("0.00E00"))
            AddCalcDetails("=====================================================" & vbNewLine)

        Next pt
        ' The text box is filled only once every point has been added, so a class 4 exit leaves it
        ' empty.
        txtCalcDetails.Text = mCalcDetails

        ' The results grid uses the same unit multipliers as the text above, so both show matching
        ' numbers.
        LoaddgvResults(dMultiplierL, dMultiplierM, dMultiplierP)
    End Sub


#End Region

End Class
