Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Windows.Forms.ImageList
Imports System.Math

Namespace AISC_360_22
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdUserSection As System.Windows.Forms.Button

#Region " Properties "

#Region " Imports: From frmTorsionMain "
    Private WithEvents m_MruList As cMruList
    Public WriteOnly Property ImageLoading() As Image
        Set(ByVal Value As Image)
            mImageLoading = Value
        End Set
    End Property
    Public WriteOnly Property ImageSF() As Bitmap
        Set(ByVal Value As Bitmap)
            mImageSF = Value
        End Set
    End Property
    Public WriteOnly Property ImageBM() As Bitmap
        Set(ByVal Value As Bitmap)
            mImageBM = Value
        End Set
    End Property

    Public WriteOnly Property AnalysisArray() As Double(,)
        Set(ByVal Value As Double(,))
            mAnalysisArray = Value
        End Set
    End Property


    Public Property SectionObject() As cSectionProperties
        Get
            Return mS
        End Get
        Set(ByVal value As cSectionProperties)
            ' Setting the section also refreshes the section display.
            mS = value
            DisplaySectionData()
        End Set
    End Property
    Public WriteOnly Property Client() As SecureOnCloudClient.SOCClient
        Set(ByVal Value As SecureOnCloudClient.SOCClient)
            mClient = Value
        End Set
    End Property
    Public WriteOnly Property LicenceDataFile() As String
        Set(ByVal Value As String)
            mLicenceDataFileName = Value
        End Set
    End Property

    Public ReadOnly Property HomeDirectory() As String
        Get
            Return mAppHomeDirectory
        End Get
    End Property
    Public ReadOnly Property AppVersionDate() As String
        Get
            Return mAppVersionDate
        End Get
    End Property
    Public ReadOnly Property AppVersion() As String
        Get
            Return mAppVersion
        End Get
    End Property
    Public ReadOnly Property AppName() As String
        Get
            Return mAppName
        End Get
    End Property

    Public Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property
    Public ReadOnly Property AppHelpFile() As String
        Get
            Return mAppHelpFileName
        End Get
    End Property

    Public WriteOnly Property HaveInvalidData() As Boolean
        Set(ByVal Value As Boolean)
            ' Invalid data turns off printing. Valid data turns it back on.
            Select Case Value
                Case True
                    mnuprintM.Enabled = False
                Case False
                    mnuprintM.Enabled = True
            End Select
        End Set
    End Property
    Public WriteOnly Property UserSectionCancelled() As Boolean
        Set(ByVal value As Boolean)
            mUserSectionCancelled = value
        End Set
    End Property
    Public WriteOnly Property Fyield() As Double
        Set(ByVal Value As Double)
            mFy = Value
        End Set
    End Property
    Public WriteOnly Property PhiOmegaNonStandard() As Boolean
        Set(ByVal Value As Boolean)
            ' Only the flag for the current design method changes, so mDesignMethod must be set
            ' before this. The label always follows the value.
            Select Case Value
                Case True
                    If mDesignMethod = "LRFD" Then mPhiNonstandard = True
                    If mDesignMethod = "ASD" Then mOmegaNonstandard = True
                    lblPhiNonstandard.Visible = True
                Case False
                    If mDesignMethod = "LRFD" Then mPhiNonstandard = False
                    If mDesignMethod = "ASD" Then mOmegaNonstandard = False
                    lblPhiNonstandard.Visible = False
            End Select
        End Set
    End Property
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
    'ASD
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
#End Region

    Public ReadOnly Property CodeCheckObject() As Object
        Get
            Return mCrun
        End Get
    End Property

    Public ReadOnly Property BeamLb() As Single
        Get
            Return mLb
        End Get
    End Property

    Public ReadOnly Property BeamLcolMajor() As Single
        Get
            Return mLcolx
        End Get
    End Property
    Public ReadOnly Property BeamLcolMinor() As Single
        Get
            Return mLcoly
        End Get
    End Property

#Region "Private to this routine "

#End Region

#End Region

#Region "Locals "

    'Images and Arrays 
    Private mAnalysisArrayResults(,) As Double 'to hold the print col and values for printing

#End Region

#Region " Sub to add to Calc Details "
    ''' <summary>
    ''' Each entry becomes one line of the calculation notes.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        'Add to Calc Details
        mCalcDetails = mCalcDetails & s & vbNewLine

    End Sub

#End Region

#Region " Run 2D Analysis check "
    ''' <summary>
    ''' Rebuilds every check point from the analysis array, replacing any earlier points.
    ''' </summary>
    Private Sub Run2DAnalysisCheck()
        Dim err As Boolean = False
        Dim CrunOK As Boolean = False
        Dim i, no_increments As Integer
        Dim g As cTorsionCodeCheckPoint
        DisplayListError(lstErrors, "CLEAR")
        Try
            ' UBound throws when no analysis array has been set. Any exception here is taken to
            ' mean no 2D analysis has been run.
            no_increments = UBound(mAnalysisArray, 1)
        Catch ex As Exception
            'No 2D analysis was run that includes the reaction table
            DisplayListError(lstErrors, "CLEAR")
            DisplayListError(lstErrors, "No 2D analysis has been performed.")
            Exit Sub
        End Try
        'Check the data
        DataCheck(err)
        If err = True Then Exit Sub 'leave if errors

        'Form the collection of Check Points
        Me.Cursor = Cursors.WaitCursor

        ' A new collection, so points from an earlier run do not remain.
        mcolCheckPoints = New Collection
        ' Row 0 of the analysis array is skipped. Columns 1, 2 and 3 are read as z distance, Vr
        ' and Mrx.
        For i = 1 To no_increments
            g = New cTorsionCodeCheckPoint
            g.key = i
            g.Zdistance = mAnalysisArray(i, 1)
            g.Vr = mAnalysisArray(i, 2)
            g.Mrx = mAnalysisArray(i, 3)
            ' The string key lets the top-ten step look a point up by key rather than by position.
            mcolCheckPoints.Add(g, CStr(i))

        Next

        'Calculate
        CalculateResults()

        'Populate data top ten array with IR values and the corresponding data points
        Dim a(no_increments, 2) As Double
        'Return an array of top ten IRs in descending order
        'This is located in the modArrays module
        '
        'Open an array
        'Populate with IR analysisit
        i = 1
        For Each g In mcolCheckPoints
            ' A Collection is 1-based and the points were added in key order, so position i is the
            ' point with key i.
            g = mcolCheckPoints(i)
            a(i, 1) = g.IRmax
            a(i, 2) = g.key
            i = i + 1

        Next

        'Sort the array 
        Dim objSort As New cArraySorting
        ' After the descending sort, the first rows hold the largest IRs, and these feed the
        ' top-ten list.
        objSort.MatrixSort(a, UBound(a, 1), "descend", 2, 1)

        'Populate the data grid view dgvTopIR with the worst value
        'dgv is 700 wide. Cols 1 and 2 for the code check point and the IR value

        'Form a collection for transfer to the printing routine
        mcolIRTopTen = New Collection
        ' Assumes at least ten check points. With fewer, a(i, 1) runs past the array bound and
        ' throws before the grid is filled.
        For i = 1 To 10
            System.Diagnostics.Debug.Print("IR top 10.   IR = " & a(i, 1) & "    g.key =" & a(i, 2))

            g = New cTorsionCodeCheckPoint
            ' a(i, 2) holds a whole-number key as a Double, so CStr gives the same text as the
            ' CStr(i) key used when the point was added.
            g = mcolCheckPoints(CStr(a(i, 2)))
            'Add to collection
            mcolIRTopTen.Add(g)
        Next

        ' A factor of 1 keeps UK lengths as they are. Otherwise inches are divided by 12, so 120
        ' shows as 10.00.
        Dim cvL As Double ' to convert to m 
        If mLoadUnits = "UK" Then
            'Convert to mm
            cvL = 1.0
        Else
            'Convert to ft
            cvL = 1 / 12.0
        End If
        'load the data from the collection to the dgv array
        LoaddgvTopTen(cvL)

        'Other possible methods
        'http://stackoverflow.com/questions/8266608/how-to-sort-multi-dimensional-array-in-visual-basic


        Me.Cursor = Cursors.Default

    End Sub

#End Region


#Region " Routine to load and display dvgFirstTen "
    Private Sub LoaddgvTopTen(ByVal cvL As Double)
        Dim g As cTorsionCodeCheckPoint
        Dim counter As Int16 = 0

        dgvTop10.Rows.Clear()

        ' Rows follow mcolIRTopTen order, which is worst IR first.
        For Each g In mcolIRTopTen
            dgvTop10.Rows.Add(New Object() {(g.Zdistance * cvL).ToString("0.00"), g.FbFlangeMax.ToString("0.00"), g.FvFlangeMax.ToString("0.00"), g.FvWebMax.ToString("0.00"), g.IRmax.ToString("0.00")})
            ' Only an IR strictly above 1.0 is coloured red. Exactly 1.0 is green.
            If g.IRmax > 1.0 Then
                'red
                dgvTop10.Rows.Item(counter).Cells(5).Style.BackColor = Color.Red
            Else
                dgvTop10.Rows.Item(counter).Cells(5).Style.BackColor = Color.Green
            End If
            ' The rows were cleared first and are added in order, so counter matches the row
            ' index.
            counter = counter + 1

        Next
    End Sub
#End Region

#Region " Run checks on data "
    ''' <summary>
    ''' Points are saved before the data check, so CalculateResults works on the values currently
    ''' entered.
    ''' </summary>
    Private Sub RunCheck()
        'INPUT DATA CHECKS AND CONVERSIONS
        Dim err As Boolean = False
        Dim CrunOK As Boolean = False
        'Save the Check point data
        SaveCheckPointsCollection()
        'Check the data
        DataCheck(err)
        If err = True Then Exit Sub 'leave if errors

        'Calculate
        CalculateResults()

    End Sub
#End Region

#Region " Calculate the results "

    Private Sub CalculateResults()

        'Local variables
        Dim err As Boolean = False
        Dim cv_st, cv_disp, cv_IR, cv_force_kNm As Double

        'Default is U.S. Customary (inches, ft, * lb, psi)
        Dim xx1, xx2, xx4 As Double ' for decimel places in variable above
        Dim xxu1, xxu2, xxu4 As String ' for variable units
        Dim xx3 As String 'Torque units

        If mLoadUnits = "UK" Then
            mE_Young = 200000.0
            cv_st = 1.0
            cv_disp = 0.000001
            cv_IR = 1.0 ' no conversion necessary for deflections and units set to mm
            cv_force_kNm = 0.001

            xx1 = 1
            xx2 = 1000
            xx4 = 1000000

            'xxu provide the units
            xxu1 = " mm"
            xxu2 = " m"
            xxu4 = " MPa"
            xx3 = " kN-m"

            'Convert to mm unit
            'convert to metric only 
            If mS.Units = "inch" Then mS.ConvertUnits("in_mm")

        Else
            'User chooses U.S. customary or US imperial mixed.
            mE_Young = 29000.0
            ' Lengths come in inches. Example: z = 120 prints as 10.00 ft.
            cv_st = 1.0 / 12.0 'convert to feet
            cv_disp = 1 / 12.0 'convert to ft
            cv_IR = 1.0 / 12.0 ' MUST convert to ft
            cv_force_kNm = 1.0

            xx1 = 12
            xx2 = 1
            xx4 = 144

            'xxu provide the units
            xxu1 = " ft"
            xxu2 = " ft"
            xxu4 = " ksi"
            xx3 = " kip-ft"


            'CONVERT TO U S customary values const for loading stresses
            If mS.Units = "mm" Then mS.ConvertUnits("mm_in")

        End If

        'the ratio G/E for steel the sectional shear modulus 
        mG_shear = mE_Young / 2.6 ' In USC 11200 ksi In Metric 76900 MPa

        'Calculate the value for alpha from Lee's equation (B4)
        'Used in the equation for vreping
        mAtorsionConst = Sqrt(mE_Young * mS.Iwarping / (mG_shear * mS.Jtorsion))

        'BEGIN AISC STRENGTH CALCULATIONS =======================================================


        'ADD the calc string from the code run to the calc details      
        'only input variables present  input load values first
        'Load details of model.
        mCalcDetails = "" 'reset the string
        AddCalcDetails("Section = " & mS.UserDescription & "    Units = " & mLoadUnits & "   Design method = " & mDesignMethod)

        AddCalcDetails(" Fy = " & mFy & xxu4)
        AddCalcDetails(" E (Young) = " & mE_Young & xxu4)

        AddCalcDetails("Torsional loading is Case " & mLoadCase)
        AddCalcDetails(" T = " & txtTorque.Text & xx3)
        AddCalcDetails(" " & mchrAlpha & ".L = " & txtAlphaL.Text & xxu1)
        AddCalcDetails("")


        'Loop the collection of check points
        Dim g As cTorsionCodeCheckPoint
        For Each g In mcolCheckPoints

            'Instantate a new object to derive the bending moment, shear, torque 
            Dim objTD As New cTorsionDerivatives
            objTD.Youngs_modulus = mE_Young
            objTD.Section = mS
            objTD.LengthOfBeam = mSpanTorsion
            ' Torque position as a fraction of span. Example: 3 / 12 = 0.25. A zero span gives
            ' Infinity or NaN.
            objTD.Alpha = (mZtorque / mSpanTorsion)
            objTD.Z_distance = g.Zdistance
            objTD.Torque = mTorque
            objTD.LoadCase = mLoadCase
            objTD.GetDerivatives()
            ' P1, P2 and P3 are printed below as theta', theta'' and theta'''. They must be copied
            ' before CalculateStresses runs.
            g.P0 = objTD.P0
            g.P1 = objTD.P1
            g.P2 = objTD.P2
            g.P3 = objTD.P3

            If mLoadUnits = "UK" Then
                g.Eyoung = mE_Young
            Else
                g.Eyoung = 29000
            End If

            ' Section and Eyoung must be set before CalculateStresses.
            g.Section = mS
            g.CalculateStresses()

            ' In UK units the moment is scaled by 0.000001 and the shear by 0.001. Example: Mrx =
            ' 5,000,000 prints as 5.00.
            AddCalcDetails("Point " & g.key & ".   z = " & (g.Zdistance * cv_st).ToString("0.00") & "      Mrx = " & (g.Mrx * cv_disp).ToString("0.00") & "     Vr =  " & (g.Vr * cv_force_kNm).ToString("0.00"))
            AddCalcDetails("Flexure")

            'the word Web is load in the section property. only Z sections have a second web
            If mS.Shape = "[" Then

                AddCalcDetails(" fb (M/El mod) = " & g.Fbx.ToString("0.00") & "   " & mchrtau & ".b(2) (V.Q/Ix.tf) = " & g.tbf.ToString("0.00") & "   " & mchrtau & ".b(3) (V.Q/Ix.tw) = " & g.tbw.ToString("0.00"))

                AddCalcDetails("Torsion")
                AddCalcDetails(" " & mchrTheta & " = " & g.ThetaRad.ToString("0.000") & " rad = " & g.ThetaDeg.ToString("0.0") & " deg.  ")
                AddCalcDetails(" " & mchrTheta & "' = " & g.P1.ToString("0.00E00") & "    " & mchrTheta & "'' = " & g.P2.ToString("0.00E00") & "    " & mchrTheta & "''' = " & g.P3.ToString("0.00E00"))
                AddCalcDetails(" " & mchrtau & ".t flange(0,1,2) = " & g.Tau_tf1.ToString("0.00") & "    " & mchrtau & ".t web (3)= " & g.Tau_tw.ToString("0.00"))
                AddCalcDetails("  " & mchrSigma & ".w(0) = " & g.fw0.ToString("0.00") & "    " & mchrSigma & ".w(2) = " & g.fw2.ToString("0.00"))
                AddCalcDetails("  " & mchrtau & ".w(1) = " & g.Tau_warp1.ToString("0.00") & "     " & mchrtau & ".w(2) = " & g.Tau_warp2.ToString("0.00") & "     " & mchrtau & ".w(3) = " & g.Tau_warp3.ToString("0.00"))

            Else

                AddCalcDetails(" fb (M/El mod) = " & g.Fbx.ToString("0.00") & "   " & mchrtau & ".b(1) (V.Q/Ix.tf) = " & g.tbf.ToString("0.00") & "   " & mchrtau & ".b(3) (V.Q/Ix.tw) = " & g.tbw.ToString("0.00"))

                AddCalcDetails("Torsion")
                AddCalcDetails(" " & mchrTheta & " = " & g.ThetaRad.ToString("0.000") & " rad = " & g.ThetaDeg.ToString("0.0") & " deg.  ")
                AddCalcDetails(" " & mchrTheta & "' = " & g.P1.ToString("0.00E00") & "    " & mchrTheta & "'' = " & g.P2.ToString("0.00E00") & "    " & mchrTheta & "''' = " & g.P3.ToString("0.00E00"))
                AddCalcDetails(" " & mchrtau & ".t flange(0,1) = " & g.Tau_tf1.ToString("0.00") & "    " & mchrtau & ".t web (3)= " & g.Tau_tw.ToString("0.00"))
                AddCalcDetails("  " & mchrSigma & ".w(0) = " & g.fw0.ToString("0.00"))
                AddCalcDetails("  " & mchrtau & ".w(1) = " & g.Tau_warp1.ToString("0.00"))

            End If

            AddCalcDetails("Combined stresses")
            AddCalcDetails("Flange, bending = " & g.FbFlangeMax.ToString("0.00") & "    Flange shear = " & g.FvFlangeMax.ToString("0.00") & "   Web = " & g.FvWebMax.ToString("0.00"))

            AddCalcDetails("")
            'Run the AISC check
            AISCcheck(g, err)
            'if error leave
            If err = True Then Exit Sub

            'SUMMARY
            AddCalcDetails("Code check")
            ' This line and the capacities printed below use fixed 0.90 and 1.67, not the
            ' Phi/Omega properties.
            AddCalcDetails("Member check to H3.3.   " & mchrPhi & ".t = 0.90,   " & mchrOmega & ".t = 1.67")
            If mDesignMethod = "LRFD" Then
                AddCalcDetails("(H3-7) and (H3-9). Fn = Fcr (F2.) = " & g.Fcr_F2_4.ToString("0.00") & ".    Fc = " & mchrPhi & ".t * Fn = " & (0.9 * g.Fcr_F2_4).ToString("0.00"))
                AddCalcDetails("fr.flange = " & g.FbFlangeMax.ToString("0.00") & "  IR = " & g.IR_Member.ToString("0.00"))
                ' 0.54 = 0.90 x 0.6. Example: Fy = 50 gives Fn.v = 30.00 and Fc.v = 27.00.
                AddCalcDetails("(H3-8).  Fn.v = 0.6.Fy = " & (0.6 * mFy).ToString("0.00") & ".     Fc.v = " & mchrPhi & ".t * Fn.v = " & (0.54 * mFy).ToString("0.00"))
                AddCalcDetails("frv.flange = " & g.FvFlangeMax.ToString("0.00") & "  IR.flange = " & g.IR_FlangeShear.ToString("0.00"))
                AddCalcDetails("frv.web    = " & g.FvWebMax.ToString("0.00") & "  IR.web    = " & g.IR_WebShear.ToString("0.00"))

            Else
                'ASD
                AddCalcDetails("(H3-7) and (H3-9).  Fn = Fcr (F2.) = " & g.Fcr_F2_4.ToString("0.00") & ".   Fc = Fn/" & mchrOmega & ".t  = " & (1 / 1.67 * g.Fcr_F2_4).ToString("0.00"))
                AddCalcDetails("fr.flange = " & g.FbFlangeMax.ToString("0.00") & "  IR = " & g.IR_Member.ToString("0.00"))
                ' Example: Fy = 50 gives 0.6 / 1.67 x 50 = 17.96.
                AddCalcDetails("(H3-8).   Fn.v = 0.6.Fy = " & (0.6 * mFy).ToString("0.00") & ".    Fc.v = Fn.v/" & mchrOmega & ".t  = " & (0.6 / 1.67 * mFy).ToString("0.00"))
                AddCalcDetails("frv.flange = " & g.FvFlangeMax.ToString("0.00") & "  IR.flange = " & g.IR_FlangeShear.ToString("0.00"))
                AddCalcDetails("frv.web    = " & g.FvWebMax.ToString("0.00") & "  IR.web    = " & g.IR_WebShear.ToString("0.00"))
            End If

            AddCalcDetails("=====================================================")

        Next
        ' The text box is written once, after all points are done.
        txtCalcDetails.Text = mCalcDetails


        'DISPLAY RESULTS
        LoaddgvResults(cv_st)

    End Sub
#End Region

#Region " Loads values from collection to datagridview "
    'Loads values from collection to datagridview
    Private Sub LoaddgvResults(ByVal cvL As Double)

        Dim g As cTorsionCodeCheckPoint
        Dim counter As Int16 = 0

        dgvResults.Rows.Clear()

        ' Lists every check point in collection order, not sorted by IR.
        For Each g In mcolCheckPoints
            'calls from the collection
            'USC and SI using ft * ft data
            dgvResults.Rows.Add(New Object() {(g.Zdistance * cvL).ToString("0.00"), g.FbFlangeMax.ToString("0.00"), g.FvFlangeMax.ToString("0.00"), g.FvWebMax.ToString("0.00"), g.IRmax.ToString("0.00")})
            ' Only an IR strictly above 1.0 is coloured red. Exactly 1.0 is green.
            If g.IRmax > 1.0 Then
                'red
                dgvResults.Rows.Item(counter).Cells(5).Style.BackColor = Color.Red
            Else
                dgvResults.Rows.Item(counter).Cells(5).Style.BackColor = Color.Green
            End If
            ' The rows were cleared first and are added in order, so counter matches the row
            ' index.
            counter = counter + 1

        Next
    End Sub

#End Region

End Class
End Namespace
