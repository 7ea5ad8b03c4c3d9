Imports System.IO

Namespace AISC_360_22
''' <summary>
''' Keeps up to num_entries recent file names, most recent first, shown in the File menu and saved
''' as FileName1, FileName2 and on.
''' </summary>
Public Class cMruList
    Private m_ApplicationName As String
    Private m_AppFormName As String
    Private m_FileMenu As ToolStripMenuItem
    Private m_NumEntries As Integer
    ''' <summary>
    ''' 1-based, keyed by the file name itself; adding an existing key throws, which is why Add
    ''' removes a present entry first.
    ''' </summary>
    Private m_FileNames As Collection
    Private m_MenuItems As Collection

    Public Event OpenFile(ByVal file_name As String)

    Public Sub New(ByVal application_name As String,
            ByVal form_name As String,
            ByVal file_menu As ToolStripMenuItem,
            ByVal num_entries As Integer)

        ' Save the information.
        m_ApplicationName = application_name
        m_AppFormName = form_name
        m_FileMenu = file_menu
        m_NumEntries = num_entries
        m_FileNames = New Collection
        m_MenuItems = New Collection

        ' Load the MRU list.
        LoadMruList()

        ' Display the MRU list.
        DisplayMruList()
    End Sub
    ' Load the MRU list.
    Private Sub LoadMruList()
        Dim file_name As String
        For i As Integer = 1 To m_NumEntries
            file_name = GetSetting(
                m_ApplicationName, m_AppFormName, "FileName" & i, "")
            If file_name.Length > 0 Then
                ' Blank or missing files are dropped, so the list can load shorter and is
                ' renumbered on the next save.
                If File.Exists(file_name) Then
                    m_FileNames.Add(file_name, file_name)
                End If
            End If
        Next i
    End Sub

    ' Save the MRU list.
    Private Sub SaveMruList()
        ' Deleting the whole section stops keys beyond the new count from lingering; DeleteSetting
        ' raises an error if the section is absent, hence the check.
        If GetSetting(
            m_ApplicationName, m_AppFormName, "FileName1", "").Length > 0 Then
            DeleteSetting(m_ApplicationName, m_AppFormName)
        End If

        For i As Integer = 1 To m_FileNames.Count
            SaveSetting(m_ApplicationName, m_AppFormName, "FileName" & i,
                m_FileNames.Item(i).ToString())
        Next i
    End Sub

    ' Remove any current menu items from the File menu. Load the Collection to hold the new menu items. Create a ToolStripMenuItem for each entry in the MRU list. Set the caption to show the file name and access key. Add a Click event handler. Add the new item to the Collection. Add the new item to the File menu. 
    Private Sub DisplayMruList()
        ' Remove all current menu items.
        For Each item As ToolStripItem In m_MenuItems
            m_FileMenu.DropDownItems.Remove(item)
        Next item

        ' Make the new Collection to hold the new menu items.
        m_MenuItems = New Collection

        If m_FileNames.Count > 0 Then
            Dim separator As New ToolStripSeparator()

            ' Add the new menu items.
            Dim menu_item As ToolStripMenuItem
            For i As Integer = 1 To m_FileNames.Count
                ' Create the new item.
                menu_item = New ToolStripMenuItem()
                ' The leading & makes the number the access key; the caption shows the full path
                ' while the stored name is left as is.
                menu_item.Text = "&" & i & " " &
                    New FileInfo(m_FileNames.Item(i).ToString()).FullName
                AddHandler menu_item.Click, New EventHandler(AddressOf MruItem_Click)

                ' Add it to the Collection.
                m_MenuItems.Add(menu_item)

                ' Add it to the File menu.
                m_FileMenu.DropDownItems.Add(menu_item)

            Next i
        End If
    End Sub

    ' Fire the OpenFile event passing the selected file name. 
    Private Sub MruItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim menu_item As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        For i As Integer = 1 To m_FileNames.Count
            ' Relies on both collections sharing order and count; the clicked item is matched by
            ' reference.
            If m_MenuItems.Item(i) Is menu_item Then
                RaiseEvent OpenFile(m_FileNames.Item(i).ToString())
                Return
            End If
        Next i
    End Sub

    ' Add a file name to the MRU list. If the file name is
    ' already in the list, move it to the top.
    Public Sub Add(ByVal file_name As String)
        ' See if the name is already in the list.
        Dim index As Integer = FileNameIndex(file_name)

        If index > 0 Then
            ' The file name is in the list. Remove it.
            m_FileNames.Remove(index)
        End If

        ' Add the file name at the beginning of the list.
        If m_FileNames.Count > 0 Then
            ' A string Before is read as a key, which works because every entry's value equals its
            ' key.
            m_FileNames.Add(file_name, file_name, m_FileNames.Item(1))
        Else
            m_FileNames.Add(file_name, file_name)
        End If

        ' Remove extra entries from the list.
        If m_FileNames.Count > m_NumEntries Then
            ' The count never exceeds the limit before an insert, so at most one entry is over.
            m_FileNames.Remove(m_NumEntries + 1)
        End If

        ' Display the new MRU list.
        DisplayMruList()

        ' Save the new MRU list.
        SaveMruList()

    End Sub

    ' Return the file name's index in the MRU list (or 0).
    Private Function FileNameIndex(ByVal file_name As String) As Integer
        For i As Integer = 1 To m_FileNames.Count
            ' Case-insensitive match, like the collection keys; 0 means not found, since indexes start at 1.
            If String.Equals(m_FileNames.Item(i).ToString, file_name, StringComparison.OrdinalIgnoreCase) Then Return i
        Next i
        Return 0
    End Function

    ' Remove the file from the MRU list. Don't worry if it isn't really in the list.
    Public Sub Remove(ByVal file_name As String)
        Dim index As Integer = FileNameIndex(file_name)
        If index > 0 Then
            ' The file name is in the list. Remove it.
            m_FileNames.Remove(index)

            ' Display the new MRU list.
            DisplayMruList()

            ' Save the new MRU list.
            SaveMruList()

        End If
    End Sub
End Class



End Namespace
