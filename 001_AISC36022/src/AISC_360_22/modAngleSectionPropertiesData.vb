' Loads a fixed-width table of angle sections from a text file into a keyed collection of
' cSectionAngle objects, and fills Windows Forms controls from it. Read_Input_File reads the file
' twice: the first pass counts data lines to size the module arrays mSectID and mProp, and the
' second parses each line into them. It then calls GenerateCollection. Each section's properties
' are first computed from its depth, breadth and thickness, then overwritten by any positive
' tabulated values. SectionByID and LoadSectionListBoxByShape read mcSections, so Read_Input_File
' must have completed first.
Namespace AISC_360_22
Module modAngleSectionPropertiesData
    ''' <summary>
    ''' One row per section; columns 2 to 13 hold the fields parsed in Read_Input_File.
    ''' </summary>
    Private mProp(,) As Double
    Private mSectID() As String
    Private mcSections As Collection
    Public Function SectionByID(ByVal ID As String) As cSectionAngle
        ' Keys are the trimmed section IDs; a key not in the collection makes Item throw.
        Return mcSections.Item(ID)
    End Function
    ''' <summary>
    ''' Reads the section data file and builds the collection of angle sections
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Read_Input_File(ByRef fname As String, ByRef cdlg As System.Windows.Forms.OpenFileDialog, Optional ByRef lFileError As Boolean = False)
        Dim sFile As Integer
        Dim strFfila As String
        Dim i As Integer

        sFile = FreeFile()

        Dim UserCancelled As Boolean
        ' A missing file lets the user pick one; cancelling or choosing nothing sets lFileError
        ' and returns before any file is opened or any array is touched.
        If FileExists(fname) = False Then
            OpenfileDialogue(cdlg, fname, UserCancelled)
            If fname = "" Or UserCancelled Then
                lFileError = True
                Exit Sub
            End If
        End If

        Try
            FileOpen(sFile, fname, OpenMode.Input)
        Catch Res As Exception
            MsgBox(Res.ToString, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "File loading error")
            lFileError = True
            Exit Sub
        End Try

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
        ' The first pass only counts lines that are neither empty nor start with "*"; such a line
        ' at end of file ends the loop.
        i = 0
        Do
nextline:
            strFfila = LineInput(sFile)
            If Left(strFfila, 1) = "*" Or Len(strFfila) = 0 Then
                If EOF(sFile) Then Exit Do
                GoTo nextline
            End If
            i = i + 1
        Loop Until EOF(sFile)
        ' The count becomes an upper bound: three data lines give i = 2, so the arrays hold
        ' indexes 0 to 2.
        i = i - 1
        ReDim mSectID(i)
        ReDim mProp(i, 14)
        FileClose(sFile)
        ' Reopening restarts reading at the top for the parsing pass, which must skip exactly the
        ' same lines so row indexes match the count.
        FileOpen(sFile, fname, OpenMode.Input)
        i = 0
        Do
nextline2:
            strFfila = LineInput(sFile)
            If Left(strFfila, 1) = "*" Or Len(strFfila) = 0 Then 'for lines starting with an astherisk
                If EOF(sFile) Then Exit Do
                GoTo nextline2
            End If
            ' Fields sit at fixed character columns. Val gives 0 for a blank or non-numeric field,
            ' which CalculateSectionProps treats as no tabulated value.
            mSectID(i) = Mid(strFfila, 1, 16) 'Section label
            mProp(i, 2) = Val(Mid(strFfila, 17, 6)) 'depth
            mProp(i, 3) = Val(Mid(strFfila, 23, 6)) 'width - dimension perpendicular to the depth of the section
            mProp(i, 4) = Val(Mid(strFfila, 29, 5)) 'thickness

            mProp(i, 5) = Val(Mid(strFfila, 34, 5)) 'distance to the centroid, cx
            mProp(i, 6) = Val(Mid(strFfila, 39, 5)) 'distance to the centroid, cy
            mProp(i, 7) = Val(Mid(strFfila, 44, 7)) 'Moment of inertia about the x-axis Ix (10^6 mm^4)
            mProp(i, 8) = Val(Mid(strFfila, 51, 7)) 'Moment of inertia about the y-axis Iy (10^6 mm^4)
            mProp(i, 9) = Val(Mid(strFfila, 58, 6)) 'Moment of inertia about the u-axis Iu (10^6 mm^4)

            mProp(i, 10) = Val(Mid(strFfila, 64, 6)) 'Moment of inertia about the v-axis Iv (10^6 mm^4)
            mProp(i, 11) = Val(Mid(strFfila, 70, 6)) 'Bw
            mProp(i, 12) = Val(Mid(strFfila, 76, 7)) 'Cross-sectional area of the member Ag in^2 or mm^2
            mProp(i, 13) = Val(Mid(strFfila, 83, 7)) 'tangent of the angle theta

            i = i + 1
        Loop Until EOF(sFile)
        Finally
        FileClose(sFile)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
        ' An exception while parsing still closes the file in Finally, but then propagates, so
        ' this line is skipped and mcSections is not rebuilt.
        GenerateCollection()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub GenerateCollection()
        mcSections = New Collection
        Dim Sec As cSectionAngle
        Dim i As Short
        Dim j As Short = mProp.GetUpperBound(0)
        For i = 0 To j
            Sec = New cSectionAngle
            Sec.ID = Trim(mSectID(i))
            Sec.Depth = mProp(i, 2)
            Sec.Breadth = mProp(i, 3)
            Sec.thickness = mProp(i, 4)
            Sec.SetProperties()
            ' This must follow SetProperties so that tabulated values replace the computed ones.
            CalculateSectionProps(Sec, i)
            ' A second section with the same trimmed ID makes Add fail.
            mcSections.Add(Sec, Sec.ID)
        Next i
    End Sub
    Public Sub CalculateSectionProps(ByRef s As cSectionAngle, ByRef StandardSectionIndex As Short, Optional ByRef sID As String = "")
        Dim index As Integer = StandardSectionIndex
        ' Only positive tabulated values replace the computed ones; 0 or negative keeps the value
        ' from SetProperties.
        If mProp(index, 5) > 0 Then s.cx = mProp(index, 5)
        If mProp(index, 6) > 0 Then s.cy = mProp(index, 6)
        ' Inertias are tabulated in 10^6 mm^4: a field of 2.5 stores 2.5e6.
        If mProp(index, 7) > 0 Then s.Ixx = mProp(index, 7) * 1000000.0#
        If mProp(index, 8) > 0 Then s.Iyy = mProp(index, 8) * 1000000.0#
        If mProp(index, 9) > 0 Then s.Iuu = mProp(index, 9) * 1000000.0#
        If mProp(index, 10) > 0 Then s.Ivv = mProp(index, 10) * 1000000.0#
        If mProp(index, 11) > 0 Then s.Bw = mProp(index, 11)
        If mProp(index, 12) > 0 Then s.Area = mProp(index, 12)
        ' The file holds tan(theta), so a field of 0.5 gives theta = Atan(0.5) ≈ 0.4636 rad.
        If mProp(index, 13) > 0 Then s.theta = System.Math.Atan(mProp(index, 13))
        ' The moduli are recomputed from the final, possibly overridden, values. A zero distance
        ' gives an infinite Double, not an exception.
        s.Zxx1 = s.Ixx / (s.Depth - s.cx)
        s.Zxx2 = s.Ixx / s.cx
        s.Zyy1 = s.Iyy / s.cy
        s.Zyy2 = s.Iyy / (s.Depth - s.cy)
        s.Zuu1 = s.Iuu / s.c_vv1
        s.Zuu2 = s.Iuu / s.c_vv2
        s.Zuu3 = s.Iuu / s.c_vv3
        s.Zvv1 = s.Ivv / s.c_uu1
        s.Zvv2 = s.Ivv / s.c_uu2
        s.Zvv3 = s.Ivv / s.c_uu3
        s.rxx = System.Math.Sqrt(s.Ixx / s.Area)
        s.ryy = System.Math.Sqrt(s.Iyy / s.Area)
        s.ruu = System.Math.Sqrt(s.Iuu / s.Area)
        s.rvv = System.Math.Sqrt(s.Ivv / s.Area)
        s.Units = "mm" ' careful with the American shapes!

    End Sub

    Public Sub LoadSectionsListbox(ByRef lstBox As System.Windows.Forms.ListBox)

        Dim i As Integer

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        lstBox.Items.Clear()

        With lstBox
            ' These are the raw 16-character IDs with their padding, unlike the trimmed keys used
            ' by SectionByID and the by-shape list.
            For i = 0 To UBound(mSectID)
                .Items.Insert(i, mSectID(i))
            Next i
        End With
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Public Sub LoadSectionListBoxByShape(ByRef lstbox As System.Windows.Forms.ListBox)
        Dim s As cSectionAngle
        Dim i = 0

        lstbox.Items.Clear()

        For Each s In mcSections
            lstbox.Items.Insert(i, s.ID)
            i = i + 1
        Next

    End Sub

    Private Sub OpenfileDialogue(ByRef c As System.Windows.Forms.OpenFileDialog, ByRef fname As String, ByRef UserCancelled As Boolean, Optional ByRef FilterString As String = "")
        With c
            .Title = "Select section data file, " & fname
            ' fname is cleared first, so on cancel the caller sees an empty name as well as
            ' UserCancelled.
            fname = ""
            .Filter = "Data files (*.dat)|*.dat"
            .Filter = "All files (*.*)|*.*|Data files (*.dat)|*.dat"
            ' Index 1 selects the first entry of the filter string in effect, "All files".
            .FilterIndex = 1
            If .ShowDialog <> Windows.Forms.DialogResult.OK Then
                UserCancelled = True
            Else
                fname = .FileName
            End If
        End With
    End Sub
    Public Sub LoadSectionFiles(ByRef cbo As System.Windows.Forms.ComboBox)

        cbo.Items.Add("British")
        cbo.Items.Add("American")

    End Sub
    ''' <summary>
    ''' Returns the data file name for the selected set of sections
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SectionsListBoxSelected(ByVal cboText As System.String, ByVal dlgOpen As System.Windows.Forms.OpenFileDialog) As String

        Dim fname As String = ""
        Dim UserCancelled As Boolean = False
        Dim UserDefinedFile As String = ""
        Select Case cboText
            Case "British"
                ' Names are relative, so they resolve against the current directory.
                fname = "Sect_ANG.dat" 'we may add sorting options based on shape, radius of gyration, etc later
            Case "American"
                fname = "Sect_ANG_US.dat" 'we may add sorting options based on shape, radius of gyration, etc later

            Case "Your data file"
                'open file dialogue
                Call OpenfileDialogue(dlgOpen, UserDefinedFile, UserCancelled)
                If UserCancelled = False Then fname = UserDefinedFile
                ' Restores the application folder as the current directory, which a file dialog
                ' may have changed, so later relative names resolve there.
                ChDir(My.Application.Info.DirectoryPath)
        End Select
        Return fname
    End Function

End Module
End Namespace
