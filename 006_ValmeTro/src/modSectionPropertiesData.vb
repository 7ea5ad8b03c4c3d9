Option Strict Off
Option Explicit On
Module modSectionPropertiesData

	Private mData(,) As Double
	Private mSectionIDArray() As String
	Private mcSections As Collection

	''' <summary>
	''' An ID not in mcSections raises an error.
	''' </summary>
	Public Function SectionByID(ByVal ID As String) As cSectionProperties
		SectionByID = mcSections.Item(ID)
	End Function
	Public ReadOnly Property SectionsCollection() As Collection
		Get
			SectionsCollection = mcSections
		End Get
	End Property
	''' <summary>
	''' fname is ByRef and receives the file picked in the dialog. lFileError is only ever set True.
	''' </summary>
	Public Sub Read_Input_File(ByRef fname As String, ByRef cdlg As System.Windows.Forms.OpenFileDialog, Optional ByRef lFileError As Boolean = False) ' Read Section Properties from Data File

		' This routine is an informal module, modSectionPropertiesData.Read_Input_File()
		' In this routine the array mSectionIDArray holds the section name, used in the ComboBox  and 
		' ListBoxes, and the array mData holds section data.  i.e. use mSectionIDArray(index) or mData(index, *).
		'
		Dim iFile, i, j As Integer
		Dim s As String
		Dim UserCancelled As Boolean

		iFile = FreeFile()

		If (FileExists(fname) = False) Then
			OpenfileDialogue(cdlg, fname, UserCancelled)
			If fname = "" Or UserCancelled Then
				lFileError = True
				Exit Sub
			End If
		End If
		'
		' Get number of lines, loooped once to get total number of lines before redim
		' *** Change here if new line added in data file
		'
		FileOpen(iFile, fname, OpenMode.Input)
		i = 0
		' A line is read before EOF is tested, so the file must hold at least one line.
		Do
			s = LineInput(iFile)
			' This skip test for "*" comment lines and blank lines must match the second pass
			' exactly, or the count and index j fall out of step.
			If Not (Left(s, 1) = "*" Or Len(s) = 0) Then
				i = i + 1
			End If
		Loop Until EOF(iFile)
		' i becomes the upper bound, one less than the number of data lines.
		i = i - 1
		ReDim mSectionIDArray(i)
		' Columns 0 and 1 are never filled; data sits in columns 2 to 14.
		ReDim mData(i, 14)
		FileClose(iFile)

		FileOpen(iFile, fname, OpenMode.Input)

		j = 0
		Do
			s = LineInput(iFile)
			If Not (Left(s, 1) = "*" Or Len(s) = 0) Then
				'
				' If you add columns then you must add a value for these columns for ALL lines
				' The Val() function will error for any missing values
				mSectionIDArray(j) = Trim(Mid(s, 1, 16))
				mData(j, 2) = Val(Mid(s, 17, 6)) ' Depth
				mData(j, 3) = Val(Mid(s, 23, 6)) ' Breadth
				mData(j, 4) = Val(Mid(s, 29, 5)) ' Web t 
				mData(j, 5) = Val(Mid(s, 34, 5)) ' Flange T 
				mData(j, 6) = Val(Mid(s, 39, 5)) ' Radius
				' Some fields are in scaled units: inertias by 10^6, moduli and J by 10^3, Iw by
				' 10^9. An Ixx field of 45.7 is stored as 45,700,000. Dimensions and area are
				' taken as written.
				mData(j, 7) = Val(Mid(s, 44, 7)) * 1000000.0# ' Ixx, major inertia
				mData(j, 8) = Val(Mid(s, 51, 7)) * 1000000.0# ' Iyy, minor inertia
				mData(j, 9) = Val(Mid(s, 58, 6)) * 1000.0# ' Zxx elastic major modulus
				mData(j, 10) = Val(Mid(s, 64, 6)) * 1000.0# ' Zyy elastic minor modulus
				mData(j, 11) = Val(Mid(s, 70, 6)) * 1000.0# ' J torsion constant
				mData(j, 12) = Val(Mid(s, 76, 7)) ' area
				mData(j, 13) = Val(Mid(s, 83, 7)) * 1000000000.0# ' Iw warping constant
				mData(j, 14) = Val(Mid(s, 90, 7)) ' Eo AISC's torsion constant for tubular sections
				j = j + 1
			End If
		Loop Until EOF(iFile)
		j = j - 1
		FileClose(iFile)
		' The collection is keyed by the trimmed ID, so two lines with the same ID make
		' Collection.Add raise an error.
		GenerateCollection()
	End Sub
	Private Sub GenerateCollection()
		mcSections = New Collection
		' This is a Short because CalculateSectionProps takes the index ByRef as Short. More than
		' 32,767 sections overflow it.
		Dim i As Short
		Dim UB As Integer
		Dim s As cSectionProperties
		UB = mData.GetUpperBound(0)
		For i = 0 To UB
			s = New cSectionProperties
			CalculateSectionProps(s, i)
			mcSections.Add(s, mSectionIDArray(i))
		Next
	End Sub
	Public Function LoadSectionsListBoxByShape(ByVal shape As String, ByVal lstbox As System.Windows.Forms.ListBox, Optional ByVal ReverseOrder As Boolean = False) As Integer
		' Load up the main screen list and return the number in the list
		Dim isection As cSectionProperties
		Dim tempColl As Collection
		Dim count As Integer
		Dim i As Integer
		count = 0
		tempColl = New Collection
		For Each isection In mcSections
			' In order to allow toggling the Shape in the list box to say ALL this part is needed
			If shape.ToUpper = "ALL" Then
				tempColl.Add(isection, isection.ID)
			ElseIf isection.Shape = shape Then
				tempColl.Add(isection, isection.ID)
			End If
		Next
		' With no match the list keeps its old items and 0 is returned.
		If (tempColl.Count >= 1) Then
			lstbox.Items.Clear()
			With lstbox
				If ReverseOrder = True Then
					' Collection indexes start at 1. Inserting at count appends, so the last match
					' comes first.
					For i = tempColl.Count To 1 Step -1
						isection = tempColl.Item(i)
						.Items.Insert(count, isection.ID)
						count = count + 1
					Next
				Else
					For Each isection In tempColl
						.Items.Insert(count, isection.ID)
						count = count + 1
					Next
				End If
			End With
		End If
		Return count
	End Function
	Public Function LoadSectionsComboBoxByShape(ByVal shape As String, ByVal cbobox As System.Windows.Forms.ComboBox, Optional ByVal ReverseOrder As Boolean = False) As Integer
		' Load up the main screen combo and return the number in the combo
		Dim isection As cSectionProperties
		Dim tempColl As Collection
		Dim count As Integer
		Dim i As Integer
		count = 0
		tempColl = New Collection
		For Each isection In mcSections
			' In order to allow toggling the Shape in the list box to say ALL this part is needed
			If shape.ToUpper = "ALL" Then
				tempColl.Add(isection, isection.ID)
			ElseIf isection.Shape = shape Then
				tempColl.Add(isection, isection.ID)
			End If
		Next
		If (tempColl.Count >= 1) Then
			cbobox.Items.Clear()
			With cbobox
				If ReverseOrder = True Then
					For i = tempColl.Count To 1 Step -1
						isection = tempColl.Item(i)
						.Items.Insert(count, isection.ID)
						count = count + 1
					Next
				Else
					For Each isection In tempColl
						.Items.Insert(count, isection.ID)
						count = count + 1
					Next
				End If
			End With
			' SelectedIndex is set only when items were added, so an empty result leaves the
			' previous selection.
			cbobox.SelectedIndex = 0
		End If
		Return count
	End Function
	''' <summary>
	''' This fills mData and mSectionIDArray only. mcSections is not rebuilt, so SectionByID and the
	''' ByShape loaders still show the last Read_Input_File. IDs here are not trimmed.
	''' </summary>
	Public Sub ReadInputFilePermissableShapes(ByRef fname As String, ByRef cdlg As System.Windows.Forms.OpenFileDialog, ByRef PermissibleShapes As String, Optional ByRef lFileError As Boolean = False)
		' Read Section Properties from Data File for certain shapes i.e. Permissible shapes
		'
		' PermssibleShapes is array of zeros and ones of true or false for Standard, 0 Channel, 
		' 1 MChannel, 2 Tube The same method is used in ApiAiscMemberDataCheck.vb
		' In this routine the array mSectionIDArray holds the section name, used in the ComboBox  and 
		' ListBoxes, and the array mData holds section data.  i.e. use mSectionIDArray(index) or mData(index, *).
		'
		' It is necessary to read the sectionfiles twice, the first time into a temporary text file and count the number
		' of qualifying sections, the second time to read into permanent storage arrays mData and mSectionIDArray
		'
		' This version is a working copy from which all variables used have been structured
		'
		Dim i, iFileSource, iFileTemp, SectionCount As Integer
		Dim CopyOfSectionProps As cSectionProperties
		Dim s As String
		Dim cvals As String = ""
		Dim tempFileName As String
		Dim UserCancelled As Boolean

		' Set up codes according to selection controls CheckBoxes on main form
		If InStr(PermissibleShapes, "I", CompareMethod.Binary) > 0 Then
			' cvals holds single digit codes that are matched by InStr, e.g. "I" plus "O" gives "0
			' 1 2". An empty PermissibleShapes leaves cvals empty, so nothing matches and
			' lFileError is set.
			cvals = cvals + "0 1"
		End If
		If InStr(PermissibleShapes, "O", CompareMethod.Binary) > 0 Then
			cvals = cvals + " 2"
		End If
		If InStr(PermissibleShapes, "[]", CompareMethod.Binary) > 0 Then
			cvals = cvals + " 4"
		End If
		' The trailing space keeps a plain channel apart from "[]".
		If InStr(PermissibleShapes, "[ ", CompareMethod.Binary) > 0 Then
			cvals = cvals + " 3"
		End If

		iFileSource = FreeFile()

		If (FileExists(fname) = False) Then
			OpenfileDialogue(cdlg, fname, UserCancelled, "*.dat|*.dat|")
			If fname = "" Or UserCancelled Then
				lFileError = True
				Exit Sub
			End If
		End If

		FileOpen(iFileSource, fname, OpenMode.Input)

		' The temp file name is fixed, so each call overwrites it. It is deleted at the end even
		' when no section matched.
		tempFileName = FindTempFilesdir()
		tempFileName += "tempsects"

		iFileTemp = FreeFile()

		FileOpen(iFileTemp, tempFileName, OpenMode.Output)

		SectionCount = 0
		Do
			s = LineInput(iFileSource)

			If Not (Left(s, 1) = "*" Or Len(s) = 0) Then
				CopyOfSectionProps = New cSectionProperties  ' At start of every loop, reinitialise
				' SectionType is read only after ID is set on this fresh object; keep that order.
				CopyOfSectionProps.ID = Mid(s, 1, 16)
				' Get only shapes with correct sectiontype, test is replication of code at start
				If InStr(cvals, CStr(CopyOfSectionProps.SectionType)) > 0 Then
					SectionCount = SectionCount + 1
					PrintLine(iFileTemp, s)
				End If
			End If
		Loop Until EOF(iFileSource)
		FileClose(iFileSource)
		FileClose(iFileTemp)

		' Open temp file twice, once to get total number of lines before redim, and then to get data
		If SectionCount = 0 Then
			lFileError = True
		Else
			ReDim mSectionIDArray(SectionCount - 1)
			ReDim mData(SectionCount - 1, 14)

			FileOpen(iFileTemp, tempFileName, OpenMode.Input)
			i = 0
			Do
				s = LineInput(iFileTemp)
				' The temp file holds only lines that passed the filter above, so this test always
				' passes and i stays below SectionCount.
				If Not (Left(s, 1) = "*" Or Len(s) = 0) Then

					' For section array i, read and set from ID in file
					mSectionIDArray(i) = Mid(s, 1, 16)

					' If you add columns then you must add a value for these columns for ALL lines
					' The Val() function will error for any missing values
					mData(i, 2) = Val(Mid(s, 17, 6)) ' Depth
					mData(i, 3) = Val(Mid(s, 23, 6)) ' Breadth
					mData(i, 4) = Val(Mid(s, 29, 5)) ' Web t 
					mData(i, 5) = Val(Mid(s, 34, 5)) ' Flange T 
					mData(i, 6) = Val(Mid(s, 39, 5)) ' Radius
					mData(i, 7) = Val(Mid(s, 44, 7)) * 1000000.0# ' Ixx, major inertia
					mData(i, 8) = Val(Mid(s, 51, 7)) * 1000000.0# ' Iyy, minor inertia
					mData(i, 9) = Val(Mid(s, 58, 6)) * 1000.0# ' Zxx elastic major modulus
					mData(i, 10) = Val(Mid(s, 64, 6)) * 1000.0# ' Zyy elastic minor modulus
					mData(i, 11) = Val(Mid(s, 70, 6)) * 1000.0# ' J torsion constant
					mData(i, 12) = Val(Mid(s, 76, 7)) ' area
					mData(i, 13) = Val(Mid(s, 83, 7)) * 1000000000.0# ' Iw warping constant
					mData(i, 14) = Val(Mid(s, 90, 7)) ' Eo AISC torsion constant, tubular sections
					i = i + 1
				End If
			Loop Until EOF(iFileTemp)
			i = i - 1
			FileClose(iFileTemp)
		End If
		' Done with tempfile so Kill it
		Kill(tempFileName)
	End Sub

	Public Sub LoadSectionsListbox(ByRef lstBox As System.Windows.Forms.ListBox)

		lstBox.Items.Clear()
		With lstBox
			Dim i As Integer
			' These loaders read the arrays directly, so after ReadInputFilePermissableShapes they
			' list the filtered sections, unlike the ByShape loaders.
			For i = 0 To UBound(mSectionIDArray)
				.Items.Insert(i, mSectionIDArray(i))
			Next
		End With
	End Sub
	Public Sub LoadSectionsCombobox(ByRef cboBox As System.Windows.Forms.ComboBox)

		cboBox.Items.Clear()
		With cboBox
			Dim i As Integer
			For i = 0 To UBound(mSectionIDArray)
				.Items.Insert(i, mSectionIDArray(i))
			Next
		End With
	End Sub
	''' <summary>
	''' These texts must match the Case labels in SectionsListBoxSelected exactly.
	''' </summary>
	Public Sub LoadSectionFiles(ByRef cbo As System.Windows.Forms.ComboBox)
		With cbo
			.Items.Add("British")
			.Items.Add("Tubulars (Nordic)")
			.Items.Add("European")
			.Items.Add("American")
			.Items.Add("Australian")
			.Items.Add("Japanese")
			.Items.Add("Your data file")
		End With
	End Sub

	Public Sub CalculateSectionProps(ByRef s As cSectionProperties, ByRef StandardSectionIndex As Short, Optional ByRef sID As String = "")

		Dim i As Integer

		i = StandardSectionIndex
		s.ID = mSectionIDArray(StandardSectionIndex) & " " & sID
		s.UserDescription = mSectionIDArray(StandardSectionIndex)
		With s
			'
			' Fabricated sections it better to use rectangles
			' The F data files will give query output on ID when misinterpretation is possible
			' Fiij use FI500
			' Fiji use FIG500
			'
			Select Case .Shape
				Case "I", "[]", "["
					If .Shape = "[]" Then
						' This writes back into mData, so a box with a blank flange thickness
						' keeps the web thickness for later calls too. It must run before
						' SetDimensionsByShape reads column 5.
						If mData(i, 5) = 0.0# Then mData(i, 5) = mData(i, 4)	' For a [] what is the  width?
					End If
					.radius = mData(i, 6)
					.SetDimensionsByShape(.Shape, mData(i, 2), mData(i, 3), mData(i, 5), mData(i, 3), mData(i, 5), mData(i, 4))
					' Each file value replaces the value SetDimensionsByShape computed only when
					' it is positive, so a blank or zero field keeps the geometric value.
					If mData(i, 7) > 0.0# Then s.Imajor = mData(i, 7)
					' Zmajor is never read from the file. It is the final Imajor over half the
					' depth, e.g. I = 100,000,000 and depth 400 give 500,000. Column 9 goes to
					' Smajor, which the report prints as the plastic modulus.
					s.Zmajor = s.Imajor / (0.5 * s.Depth)  ' default zmajor
					If mData(i, 8) > 0.0# Then s.Iminor = mData(i, 8)
					If .Shape = "[" Then
						If mData(i, 14) > 0.0# Then
							.AISCtorsion_Eo = mData(i, 14)
						Else

						End If
					Else
						s.Zminor = s.Iminor / (0.5 * s.Bflange1)  ' default zminor
					End If
					If mData(i, 9) > 0.0# Then s.Smajor = mData(i, 9)
					If mData(i, 10) > 0.0# Then s.Sminor = mData(i, 10)
					If mData(i, 11) > 0.0# Then .Jtorsion = mData(i, 11)
					If mData(i, 12) > 0.0# Then .Area = mData(i, 12)
					If mData(i, 13) > 0.0# Then .Iwarping = mData(i, 13)
					' These must follow the area and inertia overwrites above. A zero area gives
					' an infinite or undefined radius.
					s.rxx = System.Math.Sqrt(s.Ixx / s.Area)
					s.ryy = System.Math.Sqrt(s.Iyy / s.Area)
				Case "O"
					' For a tube, column 3 is the wall thickness. Columns 4 to 14 are not applied.
					.SetDimensionsByShape(.Shape, mData(i, 2), 0.0#, 0.0#, 0.0#, 0.0#, mData(i, 3))
					.Depth = mData(i, 2)
					.tweb = mData(i, 3)
				' Every value is taken as written, zeros included, and no radii of gyration are
				' derived.
				Case "USR"
					s.Depth = mData(i, 2)
					s.Bflange = mData(i, 3)
					s.tweb = mData(i, 4)
					s.Tflange = mData(i, 5)
					s.radius = mData(i, 6)
					s.Ixx = mData(i, 7)
					s.Iyy = mData(i, 8)
					s.Sxx = mData(i, 9)
					s.Syy = mData(i, 10)
					s.Jtorsion = mData(i, 11)
					s.Area = mData(i, 12)
					s.Iwarping = mData(i, 13)
				Case Else
					' End stops the whole application.
					MsgBox("Fall through in CalculateSectionProps")
					End
			End Select
		End With
		s.Units = "mm"
		s.WebStiffenerCentres = 0.0#  ' makes no sense for biaxial or diaxial
	End Sub
	''' <summary>
	''' An unknown shape returns only "No section shape", without the header lines.
	''' </summary>
	Public Function ReturnSectionProperties(ByRef s As cSectionProperties) As String

		Dim a As String
		a = "The program initially calculates all properties assuming parallel flanges and no corner radii. "
		a = a & "However the properties of sections in the screen lists are read from (manufacturers) data files "
		a = a & "and where property data are available in the data file the initially calculated properties are overwritten. " & vbCrLf
		a = a & vbCrLf
		a = a & "Description  " & s.UserDescription & vbCrLf
		a = a & "Shape        " & s.Shape & vbCrLf
		a = a & "Fabricated?  " & CStr(s.Fabricated) & vbCrLf & vbCrLf
		a = a & "Dimensions  " & s.Units & vbCrLf
		Select Case s.Shape
			Case "I", "[", "[]"
				a = a & ReturnFlangedSection(s)
			Case "O"
				a = a & ReturnCHSSection(s)
			Case Else
				Return "No section shape"
		End Select
		Return a

	End Function
	Private Function ReturnFlangedSection(ByRef s As cSectionProperties) As String
		'Inputs are dimensions in any unit. No Checking
		'Result is section properties No units given
		Dim tempstring As String
		' p is built from the dimensions only, so its values are the geometric "calc." figures,
		' while s holds the file overrides.
		Dim p As New cSectionProperties
		tempstring = ""
		p.SetDimensionsByShape(s.Shape, s.Depth, s.Bflange1, s.Tflange1, s.Bflange2, s.Tflange2, s.tweb)
		tempstring = tempstring & "Depth    = " & Format(s.Depth, "0.000") & vbCrLf
		tempstring = tempstring & "Breadth  = " & Format(s.Bflange, "0.000") & vbCrLf
		tempstring = tempstring & "Flange T = " & Format(s.Tflange, "0.000") & vbCrLf
		tempstring = tempstring & "Web    t = " & Format(s.tweb, "0.000") & vbCrLf
		tempstring = tempstring & "Radius   = " & Format(s.radius, "0.000") & vbCrLf

		tempstring = tempstring & vbCrLf
		tempstring = tempstring & "Derived properties" & vbCrLf
		tempstring = tempstring & "Area calculated = " & Format(p.Area, "#,##0.000") & "   Area used  = " & Format(s.Area, "#,##0.000") & vbCrLf & vbCrLf

		tempstring = tempstring & "Major axis" & vbCrLf
		tempstring = tempstring & "I calc.  = " & Format(p.Imajor, "#,##0.000") & "    I used  = " & Format(s.Imajor, "#,##0.000") & vbCrLf
		tempstring = tempstring & "Radius of gyration used = " & Format(s.rmajor, "#,##0.000") & vbCrLf

		tempstring = tempstring & "Elastic modulus" & vbCrLf
		tempstring = tempstring & "Calc.  Top  = " & Format(p.ZmajorTop, "#,##0.000") & "    Bottom = " & Format(p.ZmajorBot, "#,##0.000") & vbCrLf
		tempstring = tempstring & "Used   = " & Format(s.Zmajor, "#,##0.000") & vbCrLf

		tempstring = tempstring & "Plastic modulus" & vbCrLf
		tempstring = tempstring & "Calc.  = " & Format(p.Smajor, "#,##0.000") & "     Used  = " & Format(s.Smajor, "#,##0.000") & vbCrLf

		tempstring = tempstring & vbCrLf
		tempstring = tempstring & "Minor axis" & vbCrLf
		tempstring = tempstring & "I calc.  = " & Format(p.Iminor, "0.000") & "    I used  = " & Format(s.Iminor, "0.000") & vbCrLf
		tempstring = tempstring & "radius of gyration used = " & Format(s.rminor, "#,##0.000") & vbCrLf

		tempstring = tempstring & "Elastic modulus " & vbCrLf
		tempstring = tempstring & "Calc.  Left   = " & Format(p.ZminorLeft, "#,##0.000") & "    right = " & Format(p.ZminorRight, "#,##0.000") & vbCrLf
		tempstring = tempstring & "Used   = " & Format(s.Zminor, "#,##0.000") & vbCrLf

		tempstring = tempstring & "Plastic modulus " & vbCrLf
		tempstring = tempstring & "Calc.  = " & Format(p.Sminor, "#,##0.000") & "    Used =" & Format(s.Sminor, "#,##0.000") & vbCrLf
		If s.Shape = "[" Then
			tempstring = tempstring & "shear centre from geometric centre   = " & Format(s.ShearCentreChannelMajor, "#,##0.000") & vbCrLf
		End If

		tempstring = tempstring & vbCrLf
		tempstring = tempstring & "Other properties" & vbCrLf
		tempstring = tempstring & "Torsion const.   = " & Format(s.Jtorsion, "0.000E+00") & vbCrLf
		tempstring = tempstring & "Warping const. (Iw, Cw)  = " & Format(s.Iwarping, "0.000E+00") & vbCrLf

		Return tempstring
	End Function
	Private Function ReturnCHSSection(ByRef s As cSectionProperties) As String
		'Inputs are dimensions in any unit, for this module mm. No checking
		'Result is section properties
		Dim result As String
		result = ""
		result = result & "Diameter    = " & Format(s.Depth, "0.000") & vbCrLf
		result = result & "Thickness  = " & Format(s.tweb, "0.000") & vbCrLf
		' For example, 168.3 / 7.1 gives 23.704. A zero thickness has no finite ratio.
		result = result & "D/t    = " & Format(s.Depth / s.tweb, "0.000") & vbCrLf

		result = result & vbCrLf
		result = result & "Derived properties" & vbCrLf
		' In some data files, not all have area of inertia etc listed so the
		' values of inertia etc would have to be calculated
		result = result & "Area   = " & Format(s.Area, "#,##0.000") & vbCrLf

		result = result & "I   = " & Format(s.Imajor, "#,##0.000") & vbCrLf
		result = result & "radius of gyration = " & Format(s.rmajor, "#,##0.000") & vbCrLf
		result = result & "Elastic modulus   = " & Format(s.Zmajor, "#,##0.000") & vbCrLf
		result = result & "Plastic modulus   = " & Format(s.Smajor, "#,##0.000") & vbCrLf

		result = result & vbCrLf
		result = result & "Other properties" & vbCrLf
		result = result & "Torsion const.   = " & Format(s.Jtorsion, "0.000E+00") & vbCrLf
		result = result & "Warping const.   = " & Format(s.Iwarping, "0.000E+00") & vbCrLf

		Return result

	End Function
	Public Sub OpenfileDialogue(ByRef c As System.Windows.Forms.OpenFileDialog, _
		ByRef fname As String, _
		ByRef UserCancelled As Boolean, Optional ByRef FilterString As String = "")

		With c
			.Title = "Select section data file, " & fname
			' fname is cleared first, so a cancel hands back an empty name. UserCancelled is only
			' ever set True, so callers must start it False.
			fname = ""
			.Filter = "Data files (*.dat)|*.dat"
			.Filter = "All files (*.*)|*.*|Data files (*.dat)|*.dat"
			' FilterIndex counts from 1; here it selects the "All files" entry.
			.FilterIndex = 1

			If .ShowDialog = Windows.Forms.DialogResult.OK Then
				fname = .FileName
			Else
				UserCancelled = True
			End If

		End With
	End Sub
	Public Function SectionsListBoxSelected(ByVal cboText As String, ByVal dlgOpen As System.Windows.Forms.OpenFileDialog) As String

		' Return fname
		' The name of the data file depends on the section text selected
		'

		Dim fname As String = ""
		Dim UserCancelled As Boolean = False
		Dim u As String = ""

		' An unmatched text or a cancelled pick returns an empty string.
		Select Case cboText
			Case "British"
				fname = "Sect_UK.dat"
			Case "Tubulars (Nordic)"
				fname = "Sect_nor.dat"
			Case "European"
				fname = "Sect_EU.dat"
			Case "American"
				fname = "Sect_US.dat"
			Case "Australian"
				fname = "Sect_NZ.dat"
			Case "Japanese"
				fname = "Sect_JIS.dat"
			Case "Your data file"
				OpenfileDialogue(dlgOpen, u, UserCancelled)
				If UserCancelled = False Then fname = u
				' This runs even after a cancel, so relative names such as Sect_UK.dat resolve
				' against the application folder.
				ChDir(My.Application.Info.DirectoryPath) ' The LoadSectionFiles() has a dialog box which 
				' changes  directories for the mycomputer
				' directory and thus the sectiondata  files have to be reset
		End Select
		Return fname
	End Function
End Module
