' Loads saved design files into the main form and handles the form's buttons, loading, closing and
' section-file choice. FileRead reads a text file whose first line is a header, then one value per
' line in a fixed order. It fills the input text boxes, sets mFy, mS and the unit fields, and ends
' with PassInputData. The section-file combo handler refills lstSections whenever cboSectionsFile
' changes, so restoring a file or the saved setting at load must set that combo before picking a
' section. Closing saves the chosen section file, and Load reads it back.
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' The reader is disposed in Finally even on Exit Sub or an exception, but the MRU entry and
	''' the title are updated only when the whole file was read.
	''' </summary>
	Private Sub FileRead(ByVal fname As String)
		Dim AA As String
		Dim FirstWord As Boolean = False
		Dim SectionRecord As Boolean = False
		Dim S1 As New cSectionProperties
		Dim Cmsg As String
		
		Dim myReader As New System.IO.StreamReader(fname)
		
		Try
			AA = myReader.ReadLine()
			
			' A header without the tag only warns; answering Yes goes on to read the file by the
			' same layout rules.
			If InStr(AA, "BSEN_1993") <= 0 Then
				Cmsg = "This file is not compatible with BS EN 1993-1." & vbCrLf
				Cmsg = Cmsg & "Do you wish to continue?" & vbCrLf
				Dim Ans As DialogResult = MessageBox.Show(Cmsg, "DATA WARNING", MessageBoxButtons.YesNo)
				If Ans = System.Windows.Forms.DialogResult.No Then
					Exit Sub
				End If
			End If
			
			' A header containing "***" makes the stored Fy show in txt_Fy; without it, Fy is
			' still loaded into mFy.
			If InStr(AA, "***") > 0 Then
				FirstWord = True
			End If
			
			' "v2" files keep only list indexes and a section name, while other files carry every
			' section property.
			If InStr(AA, "v2") > 0 Then
				SectionRecord = True
			End If
			
			If SectionRecord = True Then
				' The line text is converted implicitly to an index, for example "2" selects the
				' third entry. Setting it fires the combo handler that reloads lstSections, so
				' this must come before the section name is looked up.
				cboSectionsFile.SelectedIndex = myReader.ReadLine.Trim() 'Section list
				lstSteelGrade.SelectedIndex = myReader.ReadLine() 'Grade
				Dim si As Integer
				Dim ss As String = myReader.ReadLine.Trim()
				' Cleared first so that the list loads the section even when it is already selected,
				' as it stays while a user section is in use.
				lstSections.SelectedIndex = -1
				lstSections.SelectedItem = ss
				' IndexOf gives -1 when the saved name is not in the reloaded list, which leaves
				' lstSections with no selection.
				si = lstSections.Items.IndexOf(ss)
				lstSections.SelectedIndex = si
				' Passing through CDbl rewrites the value in its shortest form, so a line " 0.90 "
				' shows as "0.9". A non-numeric line throws, and the Finally still closes the
				' reader.
				txtInput_0.Text = CDbl(myReader.ReadLine.Trim()) 'Cmlt
				txtInput_1.Text = CDbl(myReader.ReadLine.Trim()) 'Cmy
				txtInput_2.Text = CDbl(myReader.ReadLine.Trim()) 'Cmz
				txtInput_11.Text = CDbl(myReader.ReadLine.Trim()) 'Cb1
				txtInput_12.Text = CDbl(myReader.ReadLine.Trim()) 'Cb2
				txtInput_3.Text = CDbl(myReader.ReadLine.Trim()) 'Lb
				txtInput_4.Text = CDbl(myReader.ReadLine.Trim()) 'Lcolmajor
				txtInput_5.Text = CDbl(myReader.ReadLine.Trim()) 'Lcolminor
				txtLcrT.Text = CDbl(myReader.ReadLine.Trim()) 'LcrT
				txtInput_7.Text = CDbl(myReader.ReadLine.Trim()) 'N
				txtInput_8.Text = CDbl(myReader.ReadLine.Trim()) 'My
				txtInput_9.Text = CDbl(myReader.ReadLine.Trim()) 'Mz
				txtInput_10.Text = CDbl(myReader.ReadLine.Trim()) 'V
				txtShearVy.Text = CDbl(myReader.ReadLine.Trim()) 'Shear_Vy
				' In this layout Fy comes after the loads, while the other layout stores it before
				' the Cm factors.
				mFy = myReader.ReadLine.Trim() 'Fy
				If FirstWord = True Then
					txt_Fy.Text = mFy
				End If
				
			End If
			
			' This branch runs for files without "v2".
			If SectionRecord = False Then
				
				With S1
					' ID and UserDescription share one field, so the description is set after the ID.
					Dim UserDescription As String = myReader.ReadLine.Trim() 'UserDescription
                    .ID = myReader.ReadLine.Trim() 'ID
                    .UserDescription = UserDescription
                    .Shape = myReader.ReadLine.Trim() 'mShape
                    .Depth = myReader.ReadLine.Trim() 'mDepth
                    .Bflange1 = myReader.ReadLine.Trim() 'mBflange1
                    .Bflange2 = myReader.ReadLine.Trim() 'mBflange2
                    .Tflange1 = myReader.ReadLine.Trim() 'mTflange1
                    .Tflange2 = myReader.ReadLine.Trim() 'mTflange2
                    .tweb = myReader.ReadLine.Trim() 'mtweb
					
                    ' The properties read below are assigned after this call, so the file's values
                    ' for area, inertias, moduli and torsion constants are the ones that stay.
                    S1.SetDimensionsByShape(S1.Shape, S1.Depth, S1.Bflange1, S1.Tflange1, S1.Bflange2, S1.Tflange2, S1.tweb)
					
                    .Area = myReader.ReadLine.Trim() 'mArea
                    .Ixx = myReader.ReadLine.Trim() 'mIxx
                    .Iyy = myReader.ReadLine.Trim() 'mIyy
                    .Zmajor = myReader.ReadLine.Trim() 'mZmajor
                    .Zminor = myReader.ReadLine.Trim() 'mZminor
                    .Smajor = myReader.ReadLine.Trim() 'mSmajor
                    .Sminor = myReader.ReadLine.Trim() 'mSminor
                    .Jtorsion = myReader.ReadLine.Trim() 'mJtorsion
                    .Iwarping = myReader.ReadLine.Trim() 'mIwarping
                    S1.WebStiffenerCentres = myReader.ReadLine.Trim() 'WebStiffenerCentres
                    ' This line, along with the LcrT and Shear_Vy lines, is absent from the layout
                    ' FileRead_old expects, so each reader only accepts its own files.
                    S1.AISCtorsion_Eo = myReader.ReadLine.Trim() 'mAISCtorsion_Eo
                    S1.Fabricated = myReader.ReadLine.Trim() 'Fabricated

                    ' Fabricated is read from text such as "True", and the radio buttons mirror
                    ' it: option 1 for fabricated, option 0 otherwise.
                    If S1.Fabricated = True Then
                        optManufacture_1.Checked = True
                    Else
                        optManufacture_0.Checked = True
                    End If
				End With
				
                mFy = myReader.ReadLine.Trim() 'Fy
                If FirstWord = True Then
                    txt_Fy.Text = mFy
                End If
                txtInput_0.Text = CDbl(myReader.ReadLine.Trim()) 'Cmlt
                txtInput_1.Text = CDbl(myReader.ReadLine.Trim()) 'Cmy
                txtInput_2.Text = CDbl(myReader.ReadLine.Trim()) 'Cmz
                txtInput_11.Text = CDbl(myReader.ReadLine.Trim()) 'Cb1
                txtInput_12.Text = CDbl(myReader.ReadLine.Trim()) 'Cb2
                txtInput_3.Text = CDbl(myReader.ReadLine.Trim()) 'Lb
                txtInput_4.Text = CDbl(myReader.ReadLine.Trim()) 'Lcolmajor
                txtInput_5.Text = CDbl(myReader.ReadLine.Trim()) 'Lcolminor
                txtLcrT.Text = CDbl(myReader.ReadLine.Trim()) 'LcrT
                txtInput_7.Text = CDbl(myReader.ReadLine.Trim()) 'N
                txtInput_8.Text = CDbl(myReader.ReadLine.Trim()) 'My
                txtInput_9.Text = CDbl(myReader.ReadLine.Trim()) 'Mz
                txtInput_10.Text = CDbl(myReader.ReadLine.Trim()) 'V
                txtShearVy.Text = CDbl(myReader.ReadLine.Trim()) 'Shear_Vy
				mLoadUnits = myReader.ReadLine.Trim() 'mLoadUnits
                mSteelThicknesscode = myReader.ReadLine.Trim() 'mSteelThicknesscode

                ' Radius of gyration is the square root of inertia over area. For example, Ixx =
                ' 1e8 and Area = 1e4 give rxx = 100.
                S1.rxx = Math.Sqrt(S1.Ixx / S1.Area)
                S1.ryy = Math.Sqrt(S1.Iyy / S1.Area)

                ' Only the exact text "US" gives inches; "UK" or any other value gives
                ' millimetres.
                If mLoadUnits = "US" Then
                    S1.Units = "inch"
                Else
                    S1.Units = "mm"
                End If

                ' The section is flagged as user-defined before the copy is stored in mS and
                ' PassInputData pushes the inputs on.
                mIsUserSection = True
                mS = S1.CopySection()
                PassInputData()
			End If
			
		Finally
			If Not myReader Is Nothing Then
				myReader.Dispose()
			End If
		End Try
		
		m_MruList.Add(fname)
		Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)
		
	End Sub


    ''' <summary>
    ''' Reads the earlier layout with the numbered-file functions. It stores the Cm factors, lengths
    ''' and loads in module fields first, then copies them into the text boxes. LcrT and Shear_Vy
    ''' are neither read nor set.
    ''' </summary>
    Private Sub FileRead_old(ByVal fname As String)

        Dim ff As Short
        Dim AA As String
        Dim S1 As New cSectionProperties
        ff = FreeFile()
        FileOpen(ff, fname, OpenMode.Input)

        Try
        AA = LineInput(ff)
        If InStr(AA, "BSEN_1993") <= 0 Then
            Dim Cmsg As String
            Cmsg = "This file is not compatible with BS EN 1993-1." & vbCrLf
            Cmsg = Cmsg & "Do you wish to continue?" & vbCrLf
            Dim Ans As DialogResult = MessageBox.Show(Cmsg, "DATA WARNING", MessageBoxButtons.YesNo)
            If Ans = System.Windows.Forms.DialogResult.No Then
                ' closing open files
                FileClose(ff)
                ' The file number is closed here because this early exit is not covered by the
                ' Catch below.
                Exit Sub
            End If
        End If

        With S1
            .UserDescription = LineInput(ff).Trim 'mUserDescription
            .ID = LineInput(ff).Trim 'mID
            .Shape = LineInput(ff).Trim 'mShape
            .Depth = LineInput(ff).Trim 'mDepth
            .Bflange1 = LineInput(ff).Trim 'mBflange1
            .Bflange2 = LineInput(ff).Trim 'mBflange2
            .Tflange1 = LineInput(ff).Trim 'mTflange1
            .Tflange2 = LineInput(ff).Trim 'mTflange2
            .tweb = LineInput(ff).Trim 'mtweb

            S1.SetDimensionsByShape(S1.Shape, S1.Depth, S1.Bflange1, S1.Tflange1, S1.Bflange2, S1.Tflange2, S1.tweb)

            .Area = LineInput(ff).Trim 'mArea
            .Ixx = LineInput(ff).Trim 'mIxx
            .Iyy = LineInput(ff).Trim 'mIyy
            .Zmajor = LineInput(ff).Trim 'mZmajor
            .Zminor = LineInput(ff).Trim 'mZminor
            .Smajor = LineInput(ff).Trim 'mSmajor
            .Sminor = LineInput(ff).Trim 'mSminor
            .Jtorsion = LineInput(ff).Trim 'mJtorsion
            .Iwarping = LineInput(ff).Trim 'mIwarping
            .WebStiffenerCentres = LineInput(ff).Trim 'mWebStiffenerCentres
            .Fabricated = LineInput(ff).Trim 'mFabricated
        End With

        mFy = LineInput(ff).Trim
        mCmLT = LineInput(ff).Trim
        mCmy = LineInput(ff).Trim
        mCmz = LineInput(ff).Trim
        mC1LTB = LineInput(ff).Trim
        mC2LTB = LineInput(ff).Trim
        mLb = LineInput(ff).Trim
        mLcolMajor = LineInput(ff).Trim
        mLcolMinor = LineInput(ff).Trim
        mNsd = LineInput(ff).Trim
        mMySd = LineInput(ff).Trim
        mMzSd = LineInput(ff).Trim
        mVsd = LineInput(ff).Trim
        mLoadUnits = LineInput(ff).Trim
        mSteelThicknesscode = LineInput(ff).Trim
        Catch
            FileClose(ff)
            Throw
        End Try

        ' closing open files

        FileClose(ff)

        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)

        S1.rxx = Math.Sqrt(S1.Ixx / S1.Area)
        S1.ryy = Math.Sqrt(S1.Iyy / S1.Area)

        If mLoadUnits = "US" Then
            S1.Units = "inch"
        Else
            S1.Units = "mm"
        End If

        mS = S1.CopySection()
        ' This path marks Fy as user-given, whereas FileRead marks the section as user-defined.
        mIsUserFy = True

        If mS.Fabricated = True Then
            optManufacture_1.Checked = True
        Else
            optManufacture_0.Checked = True
        End If

        txtInput_0.Text = mCmLT
        txtInput_1.Text = mCmy
        txtInput_2.Text = mCmz
        txtInput_11.Text = mC1LTB
        txtInput_12.Text = mC2LTB
        txtInput_3.Text = mLb
        txtInput_4.Text = mLcolMajor
        txtInput_5.Text = mLcolMinor
        txtInput_7.Text = mNsd
        txtInput_8.Text = mMySd
        txtInput_9.Text = mMzSd
        txtInput_10.Text = mVsd
        PassInputData()
    End Sub
	
    ''' <summary>
    ''' Opens a separate beam analysis form on the current section, with area and inertias converted
    ''' to metre units.
    ''' </summary>
    Private Sub cmdBeamAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBeamAnalysis.Click
        Dim NewEC3_2005 As New cEurocode3_2005
        Dim newBeamAnalysis As New frmBeamAnalysisUnits

        With newBeamAnalysis
            .CallingObject = mCrun
            .RegisteredUser = mCrun.RegisteredUser : .BeamSection = mS : .Units = "UK" : .AllowSummaryPrintout = False
            ' The factor of 1000 is applied to the value from cEurocode3_2005 before it is passed
            ' on.
            .YoungsModulus = NewEC3_2005.YoungsModulus * 1000
            Select Case mS.Units
                Case "inch"
                    ' Inch values are scaled to metres. For example, 1 in² × 25.4² = 645.16 mm²,
                    ' which is 6.4516e-4 m². Inertias use the fourth power in the same way.
                    .SectionArea = mS.Area * (25.4 ^ 2 / 1000 ^ 2)
                    .SectionIxx = mS.Ixx * (25.4 ^ 4 / 1000 ^ 4)
                    .SectionIyy = mS.Iyy * (25.4 ^ 4 / 1000 ^ 4)
                Case "mm"
                    .SectionArea = mS.Area / 1000 ^ 2
                    .SectionIxx = mS.Ixx / 1000 ^ 4
                    .SectionIyy = mS.Iyy / 1000 ^ 4
                Case "m"
                    .SectionArea = mS.Area
                    .SectionIxx = mS.Ixx
                    ' Any Units text other than "inch", "mm" or "m" leaves the area and inertias
                    ' unset on the new form.
                    .SectionIyy = mS.Iyy
            End Select
            .Show()
        End With
    End Sub

    Private Sub cmd_test_sec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_test_sec.Click

    End Sub


    Private Sub cmdBetaFactors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBetaFactors.Click
        frmCm_EC3_2005.Icon = Icon
        frmCm_EC3_2005.ShowDialog()
    End Sub


    ''' <summary>
    ''' Clears only the lengths and the loads, then puts the cursor on Lb; the Cm and C1/C2 factors,
    ''' LcrT and Shear_Vy keep their values.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        txtInput_3.Text = ""
        txtInput_4.Text = ""
        txtInput_5.Text = ""
        txtInput_7.Text = ""
        txtInput_8.Text = ""
        txtInput_9.Text = ""
        txtInput_10.Text = ""
        txtInput_3.Focus()
    End Sub

    Private Sub cmdSN003_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSN003.Click
        frmC1C2.Show()
    End Sub


    ''' <summary>
    ''' CallingObject gives the user-section form a way back to this form, and its units frame is
    ''' locked so the units cannot be changed there.
    ''' </summary>
    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click
        With frmUserSection
            .CallingObject = Me
            .fraUnits.Enabled = False
            .Show()
        End With
        ' PassInputData runs only while mUserSectionCancelled is False.
        If mUserSectionCancelled = False Then
            PassInputData()
        End If
    End Sub


    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionsFile.SelectedIndexChanged
        ' Skipped during initialisation so that setting the combo then does not trigger a file
        ' read.
        If IsInitialising = True Then Exit Sub

        Dim NumberOfSections As Integer
        Dim SectFilePath As String = ""
        ' Each file change resets the list to all shapes in normal order.
        mSelectedShape = "ALL"
        mReverseOrder = False

        With mSectData
            ' The combo text is resolved to a path, that file is parsed, and lstSections is
            ' refilled from it.
            SectFilePath = .SectionsListBoxSelected(cboSectionsFile.Text, dlgOpen)
            .Read_Input_File(SectFilePath, dlgOpen, False)
            NumberOfSections = .LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)
        End With

    End Sub	


    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The chosen section file is stored under the same keys that frmMain_Load reads back on
        ' the next start.
        SaveSetting("EC3_2005", "Sectionfile", "datafile", cboSectionsFile.Text)
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The licence client is unregistered only when the licence data file exists. On failure,
        ' End terminates the application at once, after the message.
        If IO.File.Exists(mLicenceDataFileName) Then
            Try
                If Not mClient Is Nothing Then mClient.Unregister()
            Catch ex As Exception
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim useClient As Boolean = True
        ' useClient is always False here, so Main() runs on every load.
        useClient = False
        If Not useClient Then Main()

        mTitle = "BS EN 1993-1-1:2005  (Eurocode 3)"
        Me.Text = mTitle

        RecordUse("BS_EN_1993-1_2005", mRegisteredUser)
        GetNADsettings()

        mAppName = My.Application.Info.ProductName
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\bsen1993-2005.chm"
        mAppHomeDirectory = My.Application.Info.DirectoryPath

        m_MruList = New cMruList("EC3_2005", "frmMainMRU", mnuFileM, 5)
        ' mLoadingForm stays True while the defaults and lists below are set up, and is cleared
        ' just before the first section is selected.
        mLoadingForm = True
        ' Default factors: CmLT = 1, Cmy = Cmz = 0.9, C1 = 1.132 and C2 = 0.45; they are shown to
        ' two decimals, for example "0.90".
        mCmLT = 1 : mCmy = 0.9 : mCmz = 0.9
        mC1LTB = 1.132 : mC2LTB = 0.45 : mkcLTB = 1 : mkLTB = 1

        mRolled = True : mWelded = False
        txtInput_0.Text = Format(mCmLT, "0.00")
        txtInput_1.Text = Format(mCmy, "0.00")
        txtInput_2.Text = Format(mCmz, "0.00")

        txtInput_11.Text = Format(mC1LTB, "0.00")
        txtInput_12.Text = Format(mC2LTB, "0.00")
        txtInput_13.Text = Format(mkcLTB, "0.00")

        mNsd = 0.0#
        mMySd = 0.0#
        mMzSd = 0.0#
        mVsd = 0.0#
        mLb = 0.0#
        mLcolMajor = 0.0#
        mLcolMinor = 0.0#
        mGrade = "S 275"
        mLoadUnits = "UK"
        ' New designs start with grade S 275, UK load units and the EN thickness code.
        mSteelThicknesscode = "EN"

        Dim MySteelYield As New cSteelYield
        MySteelYield.LoadListBoxEN10025(lstSteelGrade)

        ' The combo must hold the section files before the saved choice is applied to it below.
        mSectData.LoadSectionFiles(cboSectionsFile)

        Dim CSect As String

        ' "British" is the fallback when no choice has been saved yet.
        CSect = GetSetting("EC3_2005", "Sectionfile", "datafile", "British")

        ' The saved name "Your data file" is not restored; "British" is used instead.
        If CSect = "Your data file" Then
            CSect = "British"
        End If

        ' Setting the text fires the file-change handler, which fills lstSections before its first
        ' item is selected below.
        cboSectionsFile.Text = CSect

        mLoadingForm = False
        lstSections.SelectedIndex = 0
    End Sub

End Class
