''' <summary>
''' Loads structural section data from a fixed-width text file into a numeric array and a parallel
''' array of section IDs, then turns each row into a cSectionProperties object held in a collection
''' keyed by ID. Read_Input_File reads the file in two passes, first counting lines and then parsing
''' them, and ends by calling GenerateCollection, which uses CalculateSectionProps to map array
''' columns onto section properties according to shape. ReadInputFilePermissableShapes instead
''' copies only lines of allowed section types to a temporary file and parses that. The list and
''' combo box loaders fill screen controls either from the collection filtered by shape or directly
''' from the ID array, and the report functions build display text comparing calculated and used
''' properties. The module-level arrays and collection are shared state, so a read must run before
''' any lookup or list load, and each successful read replaces the arrays.
''' </summary>
Module modSectionPropertiesData

    'v 3.2.7 April 2013
    ' this module reads data for all sections available
    ' in the software from an input data file
    ' it creates storage and saves all of the section data into arrays
    ' functions and subs to deal with the data are displayed here

    Private mData(,) As Double
    ''' <summary>
    ''' Holds one section ID per data row, at the same index as that row of mData, whose columns 2
    ''' to 14 receive the fixed-width fields of each line; columns 0 and 1 are never written by the
    ''' parsing here and stay zero.
    ''' </summary>
    Private mSectionIDArray() As String

    ''' <summary>
    ''' Built by GenerateCollection with each row's ID as key, so SectionByID and the shape filters
    ''' see what the last Read_Input_File produced; it is Nothing until then.
    ''' </summary>
    Private mcSections As Collection
    ''' <summary>
    ''' Looks the ID up as a Collection key; an ID that is not in the collection raises an error
    ''' rather than returning Nothing.
    ''' </summary>
    Public Function SectionByID(ByVal ID As String) As cSectionProperties
        Return CType(mcSections.Item(ID), cSectionProperties)
    End Function

    ''' <summary>
    ''' Returns the live collection itself, so adding or removing items through it changes what
    ''' SectionByID and the shape loaders see.
    ''' </summary>
    Public ReadOnly Property SectionsCollection() As Collection
        Get
            Return mcSections
        End Get
    End Property
    ''' <summary>
    ''' fname is ByRef so that a file picked in the dialog replaces the caller's name; lFileError is
    ''' set True only when the file is missing and no file is chosen, and is otherwise left as
    ''' passed.
    ''' </summary>
    Public Sub Read_Input_File(ByRef fname As String, ByRef cdlg As OpenFileDialog, _
                                Optional ByRef lFileError As Boolean = False)

        Dim k As Integer
        Dim iFile As Integer
        ' One file number serves both passes, because the first open is closed before the second.
        iFile = FreeFile()
        Dim lines As Integer
        Dim InLine As String
        Dim UserCancelled As Boolean
        Dim lArray() As Integer

        If Not (FileExists(fname)) Then
            ' A missing file is replaced through the dialog, and fname comes back empty on cancel,
            ' which the next test catches.
            OpenfileDialogue(cdlg, fname, UserCancelled)
            If fname = "" Or UserCancelled Then
                lFileError = True
                Exit Sub
            End If
        End If


        ' The first pass only counts data lines, so the arrays can be sized exactly before any
        ' parsing.
        FileOpen(iFile, fname, OpenMode.Input)
        Try
        'Count how many lines in file
        lines = 0
        ' Do...Loop Until reads a line before testing EOF, so a file with no lines at all fails at
        ' the first LineInput.
        Do
            InLine = LineInput(iFile)
            ' Lines starting with an asterisk and empty lines are skipped in both passes, which
            ' keeps the count equal to the number of parsed rows.
            If Left(InLine, 1) = "*" Or Len(InLine) = 0 Then
                'a comment line or blank line
            Else
                'a data line
                lines += 1

            End If
        Loop Until EOF(iFile)
        ' Turns the count into an upper bound: five data lines give lines = 4 and rows 0 to 4.
        lines -= 1

        'now know how many lines, so can dimension arrays
        ReDim mSectionIDArray(lines), mData(lines, 14)

        Finally
            ' The Finally closes the file even if counting throws, so the reopen below does not
            ' find the number still in use; FileClose takes an array of file numbers, hence
            ' lArray.
            ReDim lArray(0)
            lArray(0) = iFile
            FileClose(lArray)
        End Try
        'rewind to start of file
        FileOpen(iFile, fname, OpenMode.Input)

        ' read data from file and populate arrays
        k = 0
        ' Val turns a blank or non-numeric field into 0, and a line too short to reach a field
        ' gives an empty Mid and so 0 for that field and every later one.
        Do
            InLine = LineInput(iFile)

            If Left(InLine, 1) = "*" Or Len(InLine) = 0 Then
            Else
                '1.37 Changed 5 and 6 and 10 and 11 to read reals instead of integers
                mSectionIDArray(k) = Trim(Mid(InLine, 1, 16))
                ' The layout is by character position: 1-16 hold the ID, 17-22 column 2, 23-28
                ' column 3, 29-33 column 4, and so on up to 90-96 for column 14.
                mData(k, 2) = Val(Mid(InLine, 17, 6))
                mData(k, 3) = Val(Mid(InLine, 23, 6))
                mData(k, 4) = Val(Mid(InLine, 29, 5))
                mData(k, 5) = Val(Mid(InLine, 34, 5))
                mData(k, 6) = Val(Mid(InLine, 39, 5))
                ' Columns 7 and 8 are multiplied by 1,000,000, so a field reading 12.5 is stored
                ' as 12,500,000; columns 9 to 11 are multiplied by 1000 and column 13 by
                ' 1,000,000,000, while columns 2 to 6, 12 and 14 are kept as read.
                mData(k, 7) = Val(Mid(InLine, 44, 7)) * 1000000 'major
                mData(k, 8) = Val(Mid(InLine, 51, 7)) * 1000000 'minor
                mData(k, 9) = Val(Mid(InLine, 58, 6)) * 1000
                mData(k, 10) = Val(Mid(InLine, 64, 6)) * 1000
                mData(k, 11) = Val(Mid(InLine, 70, 6)) * 1000
                mData(k, 12) = Val(Mid(InLine, 76, 7))
                mData(k, 13) = Val(Mid(InLine, 83, 7)) * 1000000000 'warping const
                mData(k, 14) = Val(Mid(InLine, 90, 7))
                k += 1
            End If


        Loop Until EOF(iFile)
        k -= 1

        ReDim lArray(0)
        lArray(0) = iFile
        FileClose(lArray)

        ' Rebuilds mcSections from the newly filled arrays; without this call the collection would
        ' still describe the previous file.
        GenerateCollection()

    End Sub
    ''' <summary>
    ''' Replaces the collection with a new one holding one section per array row, keyed by the row's
    ''' ID; a repeated ID in the file makes Collection.Add raise an error at its second occurrence.
    ''' </summary>
    Private Sub GenerateCollection()
        mcSections = New Collection

        Dim N As Integer
        ' Index is a Short, so more than 32,768 rows would overflow the CShort conversion of the
        ' upper bound.
        N = mData.GetUpperBound(0)
        Dim Index As Short
        Dim p As cSectionProperties
        For Index = CType(0, Short) To CType(CShort(N), Short)
            p = New cSectionProperties
            CalculateSectionProps(p, Index)
            ' The key is the bare row ID, while CalculateSectionProps, called with no sID, gives
            ' p.ID the row ID followed by a space.
            mcSections.Add(p, mSectionIDArray(Index))
        Next Index


    End Sub

    ''' <summary>
    ''' Sections are copied into a temporary collection keyed by p.ID, filtered by exact,
    ''' case-sensitive match of p.Shape, except that "ALL" in any letter case takes every section.
    ''' When nothing matches, the list box is left untouched and 0 is returned; otherwise it is
    ''' cleared and refilled, and the number of inserted items is returned.
    ''' </summary>
    Public Function LoadSectionsListBoxByShape(ByVal shape As String, ByVal lstbox As ListBox, Optional ByVal ReverseOrder As Boolean = False) As Integer

        Dim k As Integer
        k = 0

        Dim p As cSectionProperties
        Dim cShapes As New Collection
        For Each p In mcSections
            If shape.ToUpper = "ALL" Then
                cShapes.Add(p, p.ID)
            ElseIf p.Shape = shape Then
                cShapes.Add(p, p.ID)
            End If
        Next p
        Dim j As Integer
        If cShapes.Count >= 1 Then
            lstbox.Items.Clear()
            With lstbox
                If ReverseOrder Then
                    ' Collection indexes run from 1, so stepping from Count down to 1 lists the
                    ' sections last-first while k still inserts at 0, 1, 2: three matches A, B, C
                    ' give C, B, A and return 3.
                    For j = cShapes.Count To 1 Step -1
                        p = CType(cShapes(j), cSectionProperties)
                        .Items.Insert(k, p.ID)
                        k += 1
                    Next j
                Else
                    For Each p In cShapes
                        .Items.Insert(k, p.ID)
                        k += 1
                    Next p
                End If
            End With
        End If
        Return k
    End Function


    ''' <summary>
    ''' Works the same way as LoadSectionsListBoxByShape for filtering, ordering, the untouched
    ''' control on no match and the returned count, but fills a combo box.
    ''' </summary>
    Public Function LoadSectionsComboBoxByShape(ByVal shape As String, _
                                    ByVal cbobox As ComboBox, _
                                    Optional ByVal ReverseOrder As Boolean = False _
                                    ) As Integer

        Dim k As Integer
        k = 0

        Dim p As cSectionProperties
        Dim cShapes As New Collection
        For Each p In mcSections
            If shape.ToUpper = "ALL" Then
                cShapes.Add(p, p.ID)
            ElseIf p.Shape = shape Then
                cShapes.Add(p, p.ID)
            End If
        Next p
        Dim j As Integer
        If cShapes.Count >= 1 Then
            cbobox.Items.Clear()
            With cbobox
                If ReverseOrder Then
                    For j = cShapes.Count To 1 Step -1
                        p = CType(cShapes(j), cSectionProperties)
                        .Items.Insert(k, p.ID)
                        k += 1
                    Next j
                Else
                    For Each p In cShapes
                        .Items.Insert(k, p.ID)
                        k += 1
                    Next p
                End If
            End With
        End If
        Return k
    End Function


    ''' <summary>
    ''' Reads only data lines whose section type PermissibleShapes allows, staging them in a
    ''' temporary file so the arrays can be sized to the matches. lFileError becomes True when no
    ''' file is chosen or when no line matches, and in the second case the arrays keep their
    ''' previous contents. It does not call GenerateCollection.
    ''' </summary>
    Public Sub ReadInputFilePermissableShapes(ByRef fname As String, ByRef cdlg As OpenFileDialog, ByRef PermissibleShapes As String, Optional ByRef lFileError As Boolean = False)
        ' Shape types are
        '1 = I-section
        '2 = Open Box
        '3 = Channel
        '4 = Closed box

        Dim AllowedTypes As String
        AllowedTypes = ""
        'PermissibleShapes is a string from the screen which lists shapes to consider
        If InStr(PermissibleShapes, "I", CompareMethod.Binary) > 0 Then AllowedTypes &= "0 1"
        If InStr(PermissibleShapes, "O", CompareMethod.Binary) > 0 Then AllowedTypes &= " 2"
        If InStr(PermissibleShapes, "[]", CompareMethod.Binary) > 0 Then AllowedTypes &= " 4"
        If InStr(PermissibleShapes, "[ ", CompareMethod.Binary) > 0 Then AllowedTypes &= " 3"

        Dim iFile As Integer
        iFile = FreeFile()
        If Not (FileExists(fname)) Then
            Dim UserCancelled As Boolean
            OpenfileDialogue(cdlg, fname, UserCancelled, "*.dat|*.dat|")
            If fname = "" Or UserCancelled Then
                lFileError = True
                Exit Sub
            End If
        End If

        FileOpen(iFile, fname, OpenMode.Input)

        ' what file to write permitted sections to...
        Dim tempFileName As String
        ' The staging file sits in the directory returned by FindTempFilesdir. Opening it for
        ' Output overwrites any earlier copy.
        tempFileName = FindTempFilesdir() & "tempsects"

        'write to file
        Dim tempFile As Integer
        tempFile = FreeFile()
        FileOpen(tempFile, tempFileName, OpenMode.Output)
        Dim InLine As String
        Dim s As cSectionProperties
        Dim count As Integer
        count = 0
        Do
            InLine = LineInput(iFile)
            If Left(InLine, 1) = "*" Or Len(InLine) = 0 Then
                '# a comment line or blank line
            Else
                'a data line
                s = New cSectionProperties
                'just read enough of data line to find name of section
                s.ID = Mid(InLine, 1, 16)
                ' Only the ID is set on this throwaway section before its SectionType is turned
                ' into text and searched for. InStr matches any substring, so code 1 passes when
                ' AllowedTypes is "0 1".
                If InStr(AllowedTypes, CStr(s.SectionType)) > 0 Then
                    count += 1
                    ' The whole line is copied unchanged, so the second pass can parse the same
                    ' fixed-width columns.
                    PrintLine(tempFile, InLine)
                End If
            End If
        Loop Until EOF(iFile)

        FileClose(iFile)
        FileClose(tempFile)

        ' Zero matches, including a file that holds only comments, set the error flag and skip the
        ' resizing.
        If count = 0 Then
            lFileError = True
        Else

            'now know how many lines, so can dimension arrays

            ReDim mSectionIDArray(count - 1), mData(count - 1, 14)

            'rewind to start of file
            FileOpen(tempFile, tempFileName, OpenMode.Input)

            ' read data from file and populate arrays
            Dim k As Integer
            k = 0
            Dim temp As String
            Do
                ' The comment and blank checks are kept here even though only data lines were
                ' written to the staging file.
                temp = LineInput(tempFile) 'reads from temp file
                If Left(temp, 1) = "*" Or Len(temp) = 0 Then
                    'a comment line or blank line
                Else
                    'a data line

                    mSectionIDArray(k) = Mid(temp, 1, 16)
                    ' Columns and scaling are the same as in Read_Input_File, but the ID above is
                    ' not trimmed, so it keeps all 16 characters, trailing spaces included.
                    mData(k, 2) = Val(Mid(temp, 17, 6)) 'depth
                    mData(k, 3) = Val(Mid(temp, 23, 6)) 'B top
                    mData(k, 4) = Val(Mid(temp, 29, 5)) 'tweb
                    mData(k, 5) = Val(Mid(temp, 34, 5)) 'Tflange
                    mData(k, 6) = Val(Mid(temp, 39, 5)) 'radius
                    mData(k, 7) = Val(Mid(temp, 44, 7)) * 1000000 'Ixx
                    mData(k, 8) = Val(Mid(temp, 51, 7)) * 1000000 'Iyt
                    mData(k, 9) = Val(Mid(temp, 58, 6)) * 1000
                    mData(k, 10) = Val(Mid(temp, 64, 6)) * 1000
                    mData(k, 11) = Val(Mid(temp, 70, 6)) * 1000
                    mData(k, 12) = Val(Mid(temp, 76, 7))
                    mData(k, 13) = Val(Mid(temp, 83, 7)) * 1000000000
                    mData(k, 14) = Val(Mid(temp, 90, 7))
                    k += 1
                End If
            Loop Until EOF(tempFile)
            k -= 1

            Dim lArray(0) As Integer
            lArray(0) = tempFile
            FileClose(lArray)
        End If


        ' Runs on both branches of the count test, so the staging file is removed whether or not
        ' any line matched.
        Kill(tempFileName)

    End Sub

    ''' <summary>
    ''' Fills the list directly from mSectionIDArray in array order, so it shows the IDs from the
    ''' last array fill, whichever reader produced it.
    ''' </summary>
    Public Sub LoadSectionsListbox(ByRef lstBox As ListBox)
        'load the list of standard sections instatiate the list box and populate it

        lstBox.Items.Clear()
        Dim k As Integer
        With lstBox
            For k = 0 To UBound(mSectionIDArray)
                .Items.Insert(k, mSectionIDArray(k))
            Next
        End With
    End Sub
    Public Sub LoadSectionsCombobox(ByRef cboBox As ComboBox)
        'load the list of standard sections to combo box cboBox

        cboBox.Items.Clear()
        Dim k As Integer
        With cboBox
            For k = 0 To UBound(mSectionIDArray)
                .Items.Insert(k, mSectionIDArray(k))
            Next
        End With
    End Sub
    ''' <summary>
    ''' These labels must match the Case strings in SectionsListBoxSelected exactly, since that
    ''' function maps the chosen text to a file name; items are added without clearing, so a second
    ''' call adds duplicates.
    ''' </summary>
    Public Sub LoadSectionFiles(ByRef cbo As ComboBox)
        'to get section data from a single file choose one from list
        cbo.Items.Add("British")
        cbo.Items.Add("Tubulars (Nordic)")
        cbo.Items.Add("European")
        cbo.Items.Add("American")
        cbo.Items.Add("Australian")
        cbo.Items.Add("Japanese")
        cbo.Items.Add("Your data file") 'v1.50

    End Sub

    ''' <summary>
    ''' Copies row StandardSectionIndex into s according to s.Shape. For flanged shapes the
    ''' properties are first derived from dimensions, and file values replace them only when
    ''' positive, so a zero or blank field keeps the derived value; "O" and "USR" take their fields
    ''' directly.
    ''' </summary>
    Public Sub CalculateSectionProps(ByRef s As cSectionProperties, ByRef StandardSectionIndex As Short, Optional ByRef sID As String = "")
        'take the chosen index from the list of standard sections
        Dim k As Integer
        'find the array index in mSectionIDArray which holds the chosen section
        k = StandardSectionIndex

        s.ID = mSectionIDArray(StandardSectionIndex) & " " & sID
        s.UserDescription = mSectionIDArray(StandardSectionIndex)

        With s
            Select Case .Shape
                'populate all the constants we have available from standard sections
                Case "I", "[]", "["
                    ' For a "[]" row with a zero column 5, column 4 is written into the shared
                    ' array itself, so the row keeps that value for any later call.
                    If .Shape = "[]" AndAlso mData(k, 5) = 0 Then mData(k, 5) = mData(k, 4) 'equal flanges

                    ' Both flange widths come from column 3 and both flange thicknesses from
                    ' column 5, with column 4 for the web, so the derived values assume equal
                    ' flanges.
                    .SetDimensionsByShape(.Shape, mData(k, 2), mData(k, 3), mData(k, 5), mData(k, 3), mData(k, 5), mData(k, 4))
                    .radius = mData(k, 6)
                    If mData(k, 7) > 0 Then s.Imajor = mData(k, 7)
                    'v1.1 Changed Zx1 to (0.5 * s.depth) 
                    s.Zmajor = s.Imajor / (0.5 * s.Depth)
                    If mData(k, 8) > 0 Then s.Iminor = mData(k, 8)
                    ' For a channel, the larger distance from rsc_y to a flange edge is used, for
                    ' example Bflange 100 and rsc_y 30 give 70, so Iminor 7,000,000 gives Zminor
                    ' 100,000. A positive column 14 supplies rsc_y, and otherwise ybar is used.
                    If .Shape = "[" Then
                        If mData(k, 14) > 0 Then
                            .rsc_y = mData(k, 14)
                        Else
                            .rsc_y = s.ybar
                        End If
                        '1.37.00 changed to get max of ybar i.e set in SetDimensionsByShape to account for unsymmetric box
                        s.Zminor = s.Iminor / Math.Max(s.rsc_y, s.Bflange - s.rsc_y)
                    Else
                        ' Other flanged shapes use half of the first flange width: Iminor
                        ' 20,000,000 with Bflange1 200 gives 200,000.
                        s.Zminor = s.Iminor / (0.5 * s.Bflange1)
                    End If


                    ' Plastic moduli, torsion and warping constants and area follow the same rule:
                    ' a positive file value replaces the derived one.
                    If mData(k, 9) > 0 Then s.Smajor = mData(k, 9)
                    If mData(k, 10) > 0 Then s.Sminor = mData(k, 10)
                    If mData(k, 11) > 0 Then .Jtorsion = mData(k, 11)
                    If mData(k, 12) > 0 Then .Area = mData(k, 12)
                    If mData(k, 13) > 0 Then .Iwarping = mData(k, 13)
                    '1.42
                    s.rxx = Math.Sqrt(s.Ixx / s.Area)
                    s.ryy = Math.Sqrt(s.Iyy / s.Area)

                ' Tubes read only column 2 as the diameter, passed as depth, and column 3 as the
                ' wall thickness, passed as the web value.
                Case "O"
                    .SetDimensionsByShape(.Shape, mData(k, 2), 0, 0, 0, 0, mData(k, 3))
                    .Depth = mData(k, 2)
                    .tweb = mData(k, 3)

                ' User sections copy every column exactly as read, zeros included, with no derived
                ' values and no positive-only test.
                Case "USR" 'user defined section
                    s.Depth = mData(k, 2)
                    s.Bflange = mData(k, 3)
                    s.tweb = mData(k, 4)
                    s.Tflange = mData(k, 5)
                    s.radius = mData(k, 6)
                    s.Ixx = mData(k, 7)
                    s.Iyy = mData(k, 8)
                    s.Sxx = mData(k, 9)
                    s.Syy = mData(k, 10)
                    s.Jtorsion = mData(k, 11)
                    s.Area = mData(k, 12)
                    s.Iwarping = mData(k, 13)

                ' An unknown shape shows a message, and then End stops the whole application, so
                ' no caller ever receives a partly filled section.
                Case Else
                    MsgBox("Fall through in CalculateSectionProps")
                    End
            End Select
        End With

        s.Units = "mm"
        s.WebStiffenerCentres = 0
    End Sub


    ''' <summary>
    ''' Builds a fixed explanatory header and then appends text for the shape. Any shape other than
    ''' "I", "[", "[]" and "O", including "USR", returns only "No section shape", and the header is
    ''' discarded.
    ''' </summary>
    Public Function ReturnSectionProperties(ByRef s As cSectionProperties) As String
        'takes the given section and compiles a string of properties for displaying on the screen or printing


        Dim text1 As String
        text1 = "The program initially calculates all properties assuming parallel flanges and no corner radii. "
        text1 &= "However the properties of sections in the screen lists are read from (manufacturers) data files "
        text1 &= "and where property data are available in the data file the initially calculated properties are overwritten. " & vbCrLf
        text1 &= vbCrLf
        text1 &= "Description  " & s.UserDescription & vbCrLf
        text1 &= "Shape        " & s.Shape & vbCrLf
        text1 &= "Fabricated?  " & s.Fabricated & vbCrLf & vbCrLf

        text1 &= "Dimensions  " & s.Units & vbCrLf


        With s
            Select Case .Shape
                Case "I", "[", "[]"
                    text1 &= ReturnFlangedSection(s)

                Case "O"
                    text1 &= ReturnCHSSection(s)

                Case Else
                    Return "No section shape"
            End Select
        End With


        Return text1
    End Function

    Private Function ReturnFlangedSection(ByRef s As cSectionProperties) As String
        Dim text1 As String
        text1 = ""
        ' temp gets the same dimensions as s, so its properties are those calculated from
        ' dimensions alone, while s holds the values in use after file overrides; each line below
        ' prints the two side by side.
        Dim temp As New cSectionProperties
        temp.SetDimensionsByShape(s.Shape, s.Depth, s.Bflange1, s.Tflange1, s.Bflange2, s.Tflange2, s.tweb)

        text1 = text1 & "Depth    = " & Format(s.Depth, "0.000") & vbCrLf
        text1 = text1 & "Breadth  = " & Format(s.Bflange, "0.000") & vbCrLf
        text1 = text1 & "Flange T = " & Format(s.Tflange, "0.000") & vbCrLf
        text1 = text1 & "Web    t = " & Format(s.tweb, "0.000") & vbCrLf
        text1 = text1 & "Radius   = " & Format(s.radius, "0.000") & vbCrLf

        text1 = text1 & vbCrLf

        '1.41 display all the properties from file not just the string
        text1 = text1 & "Derived properties" & vbCrLf
        text1 = text1 & "Area calculated = " & Format(temp.Area, "#,##0.000") &
                        "   Area used  = " & Format(s.Area, "#,##0.000") & vbCrLf & vbCrLf
        'v3.2.6 swapped labels
        text1 = text1 & "Major axis" & vbCrLf
        text1 = text1 & "I calc.  = " & Format(temp.Imajor, "#,##0.000") &
                        "    I used  = " & Format(s.Imajor, "#,##0.000") & vbCrLf
        text1 = text1 & "Radius of gyration used = " & Format(s.rmajor, "#,##0.000") & vbCrLf


        'Ex.50.45.31.1 August 2010
        text1 = text1 & "Elastic modulus" & vbCrLf
        text1 = text1 & "Calc.  Top  = " & Format(temp.ZmajorTop, "#,##0.000") & "    Bottom = " & Format(temp.ZmajorBot, "#,##0.000") & vbCrLf
        text1 = text1 & "Used   = " & Format(s.Zmajor, "#,##0.000") & vbCrLf

        text1 = text1 & "Plastic modulus" & vbCrLf
        text1 = text1 & "Calc.  = " & Format(temp.Smajor, "#,##0.000") & "     Used  = " & Format(s.Smajor, "#,##0.000") & vbCrLf

        text1 = text1 & vbCrLf
        'v3.2.6 swapped labels
        text1 = text1 & "Minor axis" & vbCrLf
        text1 = text1 & "I calc.  = " & Format(temp.Iminor, "0.000") & "    I used  = " & Format(s.Iminor, "0.000") & vbCrLf
        text1 = text1 & "radius of gyration used = " & Format(s.rminor, "#,##0.000") & vbCrLf

        'Ex.50.45.31.1 August 2010
        text1 = text1 & "Elastic modulus " & vbCrLf
        text1 = text1 & "Calc.  Left   = " & Format(temp.ZminorLeft, "#,##0.000") & "    right = " & Format(temp.ZminorRight, "#,##0.000") & vbCrLf
        text1 = text1 & "Used   = " & Format(s.Zminor, "#,##0.000") & vbCrLf

        text1 = text1 & "Plastic modulus " & vbCrLf
        text1 = text1 & "Calc.  = " & Format(temp.Sminor, "#,##0.000") & "    Used =" & Format(s.Sminor, "#,##0.000") & vbCrLf

        ' Only channels get the shear-centre offset line.
        If s.Shape = "[" Then text1 = text1 & "shear centre from geometric centre   = " & Format(s.ShearCentreChannelMajor, "#,##0.000") & vbCrLf


        text1 = text1 & vbCrLf
        text1 = text1 & "Other properties" & vbCrLf
        ' Torsion and warping constants are printed in scientific notation: 123,400 shows as
        ' 1.234E+05.
        text1 = text1 & "Torsion const.   = " & Format(s.Jtorsion, "0.000E+00") & vbCrLf
        text1 = text1 & "Warping const.   = " & Format(s.Iwarping, "0.000E+00") & vbCrLf


        Return text1
    End Function

    ''' <summary>
    ''' Tubes print only the stored values, with no calculated column. D/t divides depth by wall
    ''' thickness, so 168.3 and 7.1 give 23.704, and a zero thickness gives a non-finite ratio.
    ''' </summary>
    Private Function ReturnCHSSection(ByRef s As cSectionProperties) As String
        Dim text1 As String
        text1 = ""

        text1 = text1 & "Diameter    = " & Format(s.Depth, "0.000") & vbCrLf
        text1 = text1 & "Thickness  = " & Format(s.tweb, "0.000") & vbCrLf
        text1 = text1 & "D/t    = " & Format(s.Depth / s.tweb, "0.000") & vbCrLf

        text1 = text1 & vbCrLf
        text1 = text1 & "Derived properties" & vbCrLf
        text1 = text1 & "Area   = " & Format(s.Area, "#,##0.000") & vbCrLf
        text1 = text1 & "I   = " & Format(s.Imajor, "#,##0.000") & vbCrLf
        text1 = text1 & "radius of gyration = " & Format(s.rmajor, "#,##0.000") & vbCrLf
        text1 = text1 & "Elastic modulus   = " & Format(s.Zmajor, "#,##0.000") & vbCrLf
        text1 = text1 & "Plastic modulus   = " & Format(s.Smajor, "#,##0.000") & vbCrLf


        text1 = text1 & vbCrLf
        text1 = text1 & "Other properties" & vbCrLf
        text1 = text1 & "Torsion const.   = " & Format(s.Jtorsion, "0.000E+00") & vbCrLf
        text1 = text1 & "Warping const.   = " & Format(s.Iwarping, "0.000E+00") & vbCrLf


        Return text1

    End Function

    ''' <summary>
    ''' fname is cleared before the dialog, so it comes back empty on cancel and as the chosen path
    ''' on OK, while the title still shows the name passed in. UserCancelled is only ever set True
    ''' here, so callers must start it False.
    ''' </summary>
    Public Sub OpenfileDialogue(ByRef c As OpenFileDialog, ByRef fname As String, ByRef UserCancelled As Boolean, Optional ByRef FilterString As String = "")
        'gather filename from user with the given open file dialog
        ' The user should be warned if they cancel
        With c
            .Title = "Select section data file, " & fname
            fname = ""


            .Filter = "Data files (*.dat)|*.dat"
            ' The second assignment replaces the first, and FilterIndex 1 selects the all-files
            ' entry.
            .Filter = "All files (*.*)|*.*|Data files (*.dat)|*.dat"
            .FilterIndex = 1
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                fname = .FileName
            Else
                'the user cancelled
                UserCancelled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Maps a label from LoadSectionFiles to a data file name, or to the user's own choice for
    ''' "Your data file"; unknown text or a cancelled dialog returns an empty string.
    ''' </summary>
    Public Function SectionsListBoxSelected(ByVal cboText As String, ByVal dlgOpen As OpenFileDialog) As String
        'when the user selects from cboSections set the default database file to read from
        Dim Dbfile As String = ""
        Dim UserCancelled As Boolean = False
        Dim user1 As String
        user1 = ""

        Select Case cboText
            Case "British"
                Dbfile = "Sect_UK.dat"
            Case "Tubulars (Nordic)"
                Dbfile = "Sect_nor.dat"
            Case "European"
                Dbfile = "Sect_EU.dat"
            Case "American"
                Dbfile = "Sect_US.dat"
            Case "Australian"
                Dbfile = "Sect_NZ.dat"
            Case "Japanese"
                Dbfile = "Sect_JIS.dat"
            Case "Your data file"
                OpenfileDialogue(dlgOpen, user1, UserCancelled)
                If Not UserCancelled Then
                    Dbfile = user1
                End If
                ' The dialog can change the current directory, so the working directory is reset
                ' to the application folder, where relative names such as "Sect_UK.dat" are
                ' resolved; this also runs after a cancel.
                ChDir(My.Application.Info.DirectoryPath)
        End Select
        Return Dbfile

    End Function
End Module
