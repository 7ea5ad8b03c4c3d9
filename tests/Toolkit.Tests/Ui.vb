Imports System.Reflection

''' <summary>
''' Test helper: runs a job while a timer answers the modal windows it opens (message boxes, file
''' dialogs, the program's own dialogs), recording each one's text.
''' </summary>
Public Module Ui
    Public Class Answered
        Public Result As Object
        Public ReadOnly Texts As New List(Of String)
    End Class

    ''' <summary>The repository's bin/ folder, where the programs and their data files are built.</summary>
    Public ReadOnly Property BinDir As String
        Get
            Dim d = New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            While d IsNot Nothing AndAlso Not IO.File.Exists(IO.Path.Combine(d.FullName, "Toolkit.sln"))
                d = d.Parent
            End While
            Return IO.Path.Combine(d.FullName, "bin")
        End Get
    End Property

    ''' <summary>Runs job; each modal window it opens is answered with answer (or by answerFor).</summary>
    Public Function Dismissing(job As Func(Of Object), Optional answer As DialogResult = DialogResult.OK,
                               Optional answerFor As Func(Of Form, DialogResult) = Nothing) As Answered
        Dim a As New Answered
        Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Modal AndAlso Not before.Contains(f) AndAlso f.Visible Then
                                       a.Texts.Add(TextOf(f))
                                       Dim result = If(answerFor Is Nothing, answer, answerFor(f))
                                       ' None leaves the window to its own buttons (a file dialog being answered).
                                       If result <> DialogResult.None Then f.DialogResult = result
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            a.Result = job()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return a
    End Function

    Public Function Dismissing(job As Action, Optional answer As DialogResult = DialogResult.OK) As Answered
        Return Dismissing(Function()
                              job()
                              Return Nothing
                          End Function, answer)
    End Function

    ''' <summary>
    ''' A path for a test's file in a small folder of its own: Mono's file dialog lists the folder
    ''' before it answers, which in a crowded temp folder takes longer than a test waits.
    ''' </summary>
    Public Function FileIn(name As String) As String
        Dim folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "files")
        IO.Directory.CreateDirectory(folder)
        Dim f = IO.Path.Combine(folder, name)
        IO.File.Delete(f)
        Return f
    End Function

    ''' <summary>Runs job, answering the file dialog it opens as a user would: the file name in
    ''' the dialog's name box and its Open/Save button pressed; other windows are answered OK.</summary>
    Public Function WithFile(dialog As FileDialog, fname As String, job As Action) As Answered
        Dim bf = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim button = CType(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(dialog), Button)
        dialog.FileName = fname
        Dim opened As Date = Nothing
        Return Dismissing(Function()
                              job()
                              Return Nothing
                          End Function, DialogResult.OK,
                          Function(dlg)
                              If button.FindForm() Is dlg Then
                                  ' Mono lists the folder on a thread of its own: the button is pressed
                                  ' once that has had time to end, else the program comes down.
                                  If opened = Nothing Then opened = Now
                                  If (Now - opened).TotalSeconds > 1 Then
                                      opened = Date.MaxValue
                                      dlg.BeginInvoke(New Action(Sub() button.PerformClick()))
                                  End If
                                  Return DialogResult.None
                              End If
                              Return DialogResult.OK
                          End Function)
    End Function

    ''' <summary>A message box's caption and message (Mono keeps the message in a private field).</summary>
    Private Function TextOf(f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim msg = If(field Is Nothing, "", CStr(field.GetValue(f)))
        Return f.Text & ": " & msg
    End Function

    ''' <summary>Brings the tab pages holding a control to the front, as a user would before using it.</summary>
    Public Sub Reveal(c As Control)
        Dim p = c.Parent
        While p IsNot Nothing
            Dim page = TryCast(p, TabPage)
            If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = page
            p = p.Parent
        End While
        Pump()
    End Sub

    ''' <summary>Lets the form's queued events run.</summary>
    Public Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub
End Module

''' <summary>
''' Around every test: the test starts in its own output folder (where the data files are), and a
''' test that hangs (a window nobody answers) ends the run instead of blocking it.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly Or AttributeTargets.Class Or AttributeTargets.Method)>
Public Class EachTestAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Private mWatchdog As Threading.Timer

    Public Overrides Sub Before(methodUnderTest As Reflection.MethodInfo)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim name = methodUnderTest.DeclaringType.Name & "." & methodUnderTest.Name
        mWatchdog = New Threading.Timer(Sub()
                                            Console.Error.WriteLine("Test hung: " & name)
                                            Environment.Exit(3)
                                        End Sub, Nothing, 180000, Threading.Timeout.Infinite)
    End Sub

    Public Overrides Sub After(methodUnderTest As Reflection.MethodInfo)
        mWatchdog.Dispose()
    End Sub
End Class
