''' <summary>
''' Keeps the recent-files entries in the File menu and in the registry under the given application
''' and form names. Both collections are 1-based.
''' </summary>
Public Class cMruList
    ' Application and form names you supply for registry entries.
    Private m_ApplicationName As String
    Private m_AppFormName As String

    ' The File menu.
    Private m_FileMenu As ToolStripMenuItem

    ' The number of entries in the most recently used list.
    Private m_NumEntries As Integer

    ' Collections to manage the file names and menu items.
    Private m_FileNames As Collection
    Private m_MenuItems As Collection

    ' This event is fired when the user selects an MRU menu item.
    Public Event OpenFile(ByVal file_name As String)

    ' initialise the MRU menu
    Public Sub New( _
        ByVal application_name As String, _
        ByVal form_name As String, _
        ByVal file_menu As ToolStripMenuItem, _
        ByVal num_entries As Integer)

        ' Save the application name, form name, and file menu reference.
        m_ApplicationName = application_name
        m_AppFormName = form_name
        m_FileMenu = file_menu
        m_NumEntries = num_entries

        m_FileNames = New Collection()
        m_MenuItems = New Collection()

        ' Load the current list from the registry.
        LoadMruList()

        ' Display the MRU list.
        DisplayMruList()
    End Sub

    ' Read the MRU list from the registry and initialize
    ' the m_FileNames collection.
    Private Sub LoadMruList()
        Dim file_name As String

        For i As Integer = 1 To m_NumEntries
            file_name = GetSetting(m_ApplicationName, m_AppFormName, "FileName" & _
                CStr(i), "")
            ' Names whose files no longer exist are dropped, so the list may be shorter than
            ' m_NumEntries.
            If file_name.Length > 0 AndAlso System.IO.File.Exists(file_name) Then
                ' The name is also the key, so each name may appear only once. A repeated key
                ' makes Add throw.
                m_FileNames.Add(file_name, file_name)
            End If
        Next i
    End Sub

    ' Save the files in the m_FileNames collection in the registry.
    Private Sub SaveMruList()
        ' Start with a clean slate by clearing out the
        ' FormSettings key.
        If GetSetting(m_ApplicationName, m_AppFormName, _
            "FileName1", "").Length > 0 Then
            ' Clears the whole section so leftover higher-numbered entries do not survive a
            ' shrunken list. DeleteSetting raises an error on a missing section, hence the check.
            DeleteSetting(m_ApplicationName, m_AppFormName)
        End If

        ' Save the file names.
        For i As Integer = 1 To m_FileNames.Count
            SaveSetting(m_ApplicationName, m_AppFormName, _
                "FileName" & CStr(i), m_FileNames(i).ToString)
        Next i
    End Sub

    ' Display the most recently used file names in the File menu.
    Private Sub DisplayMruList()
        ' Remove the existing menu items.
        Dim item As ToolStripItem
        ' The old items are removed first so that a rebuild does not duplicate entries.
        For Each item In m_MenuItems
            m_FileMenu.DropDownItems.Remove(item)
        Next item
        m_MenuItems = New Collection()

        ' If we have no files, do nothing.
        If m_FileNames.Count < 1 Then Exit Sub

        ' Create a separator.
        Dim separator As New ToolStripSeparator()

        ' Create the entries.
        Dim entry_text As String
        For i As Integer = 1 To m_FileNames.Count
            ' Create a menu item.
            Dim new_item As New ToolStripMenuItem()

            ' Set up the text.
            entry_text = "&" & CStr(i) + " " + _
                New System.IO.FileInfo(m_FileNames.Item(i).ToString).FullName
            new_item.Text = entry_text

            ' Make the event handler display the file.
            AddHandler new_item.Click, AddressOf MruItem_Click

            ' Add the item to the File menu.
            m_MenuItems.Add(new_item)
            m_FileMenu.DropDownItems.Add(new_item)
        Next i
    End Sub

    ' A user wants to open an MRU file.
    ' Find the corresponding menu item.
    Private Sub MruItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim clicked_item As ToolStripMenuItem = _
            DirectCast(sender, ToolStripMenuItem)

        For i As Integer = 1 To m_FileNames.Count
            ' Menu items and file names share the same index because the menu is rebuilt after
            ' every change.
            If m_MenuItems(i) Is clicked_item Then
                RaiseEvent OpenFile(m_FileNames(i).ToString)
                Exit For
            End If
        Next i
    End Sub

    ' Add a file name.
    Public Sub Add(ByVal file_name As String)
        ' See if the name is already present.
        Dim index As Integer = FileNameIndex(file_name)
        ' Frees the key so the name can be re-added at the front.
        If index > 0 Then m_FileNames.Remove(index)

        ' Add the file name at the beginning of the list.
        If m_FileNames.Count > 0 Then
            ' Before is given the first name, which is also its key, so the new name goes to
            ' position 1.
            m_FileNames.Add(file_name, file_name, m_FileNames(1))
        Else
            m_FileNames.Add(file_name, file_name)
        End If

        ' Trim the list if necessary.
        If m_FileNames.Count > m_NumEntries Then
            ' The list holds at most one extra entry here, so this drops the oldest.
            m_FileNames.Remove(m_NumEntries + 1)
        End If

        ' Display the names and save the list.
        DisplayMruList()
        SaveMruList()
    End Sub

    ' Find the file name in the list.
    ' Return the name's index in the collection.
    ' Return 0 if the name is not in the collection.
    Private Function FileNameIndex(ByVal file_name As String) As Integer
        ' Find the file name in the list.
        For i As Integer = 1 To m_FileNames.Count
            If String.Equals(m_FileNames(i).ToString, file_name, StringComparison.OrdinalIgnoreCase) Then Return i
        Next i

        ' If we didn't find the file name, return 0.
        Return 0
    End Function

    ' Remove a file name from the MRU list.
    Public Sub Remove(ByVal file_name As String)
        ' Remove the file name from the collection.
        Dim index As Integer = FileNameIndex(file_name)
        If index > 0 Then
            m_FileNames.Remove(index)

            ' Display the names and save the list.
            DisplayMruList()
            SaveMruList()
        End If
    End Sub
End Class
