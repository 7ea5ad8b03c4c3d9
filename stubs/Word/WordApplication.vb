' STAND-IN, not Microsoft Word: Word is a host program that this machine does not have, and Mono
' has no COM. Mono's CreateObject("Word.application") makes the class of the program's folder whose
' ProgId or full name fits, so this library in bin/ plugs in. Only the members the reports call;
' it writes what is typed, as it is typed, to a text file of its own in the temp folder (one file
' per Documents.Add), so that a report can be read.
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("Word.Application")>
Public Class Application
    Public Property Visible As Boolean
    Public ReadOnly Property Documents As Documents
    Public ReadOnly Property Selection As New Selection(Me)
    Public Property ActiveDocument As Document
    Public Property ScreenUpdating As Boolean = True
    Public ReadOnly Property Options As New Options

    Public Sub ScreenRefresh()
    End Sub

    Public Sub New()
        Documents = New Documents(Me)
    End Sub

    Friend Sub Write(ByVal text As String)
        If ActiveDocument IsNot Nothing Then ActiveDocument.Write(text)
    End Sub
End Class

Public Class Documents
    Private ReadOnly mApp As Application
    Friend Sub New(ByVal app As Application)
        mApp = app
    End Sub

    ''' <summary>A new document: a new text file in the temp folder. The template is not needed.</summary>
    Public Function Add(Optional ByVal Template As Object = Nothing) As Document
        mApp.ActiveDocument = New Document(mApp)
        Return mApp.ActiveDocument
    End Function
End Class

Public Class Document
    Private ReadOnly mApp As Application
    Public ReadOnly Property FullName As String
    Public ReadOnly Property PageSetup As New PageSetup
    Public ReadOnly Property Section As Section

    Friend Sub New(ByVal app As Application)
        mApp = app
        FullName = Path.Combine(Path.GetTempPath(), "Word_" & DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".txt")
        File.WriteAllText(FullName, "")
        Section = New Section(app)
    End Sub

    Public Function Sections(Optional ByVal Index As Integer = 1) As Section
        Return Section
    End Function

    Friend Sub Write(ByVal text As String)
        File.AppendAllText(FullName, text)
    End Sub

    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        If mApp.ActiveDocument Is Me Then mApp.ActiveDocument = Nothing
    End Sub
End Class

Public Class Options
    Public Property Pagination As Boolean = True
End Class

Public Class PageSetup
    Public Property Orientation As Integer
End Class

Public Class Font
    Public Property Bold As Object = False
    Public Property Italic As Object = False
    Public Property Underline As Object = False
    Public Property Name As String = "Times New Roman"
    Public Property Size As Single = 10
End Class

Public Class TabStops
    Private ReadOnly mPositions As New List(Of Single)
    Public Sub Add(ByVal Position As Single, Optional ByVal Alignment As Object = Nothing, Optional ByVal Leader As Object = Nothing)
        mPositions.Add(Position)
    End Sub
    Public Sub ClearAll()
        mPositions.Clear()
    End Sub
End Class

Public Class Paragraphs
    Public ReadOnly Property TabStops As New TabStops
End Class

''' <summary>Where typed text goes: appended to the active document's file.</summary>
Public Class Selection
    Private ReadOnly mApp As Application
    Private ReadOnly mParagraphs As New Paragraphs
    Public ReadOnly Property Font As New Font

    Friend Sub New(ByVal app As Application)
        mApp = app
    End Sub

    Public Function Paragraphs(Optional ByVal Index As Integer = 1) As Paragraphs
        Return mParagraphs
    End Function

    Public Sub TypeText(ByVal Text As String)
        mApp.Write(Text)
    End Sub

    Public Sub TypeParagraph()
        mApp.Write(vbCrLf)
    End Sub

    ''' <summary>A break (7 = page break) starts a new page: a form feed in the text file.</summary>
    Public Sub InsertBreak(Optional ByVal Type As Integer = 7)
        mApp.Write(vbCrLf & vbFormFeed)
    End Sub

    Public Sub PasteSpecial()
        Paste()
    End Sub

    ''' <summary>Pastes the clipboard's text; a picture is noted as one.</summary>
    Public Sub Paste()
        Try
            If Clipboard.ContainsText() Then
                mApp.Write(Clipboard.GetText())
            ElseIf Clipboard.ContainsImage() Then
                mApp.Write("[picture]" & vbCrLf)
            End If
        Catch ex As Exception
            mApp.Write("[clipboard not available]" & vbCrLf)
        End Try
    End Sub
End Class

Public Class Section
    Private ReadOnly mHeader As HeaderFooter
    Private ReadOnly mFooter As HeaderFooter
    Friend Sub New(ByVal app As Application)
        mHeader = New HeaderFooter(app)
        mFooter = New HeaderFooter(app)
    End Sub
    Public Function Headers(Optional ByVal Index As Integer = 1) As HeaderFooter
        Return mHeader
    End Function
    Public Function Footers(Optional ByVal Index As Integer = 1) As HeaderFooter
        Return mFooter
    End Function
End Class

Public Class HeaderFooter
    Public ReadOnly Property Range As Range
    Public ReadOnly Property PageNumbers As New PageNumbers
    Friend Sub New(ByVal app As Application)
        Range = New Range(app)
    End Sub
End Class

Public Class PageNumbers
    Public Sub Add(Optional ByVal PageNumberAlignment As Object = Nothing, Optional ByVal FirstPage As Boolean = True)
    End Sub
End Class

Public Class InlineShapes
    Private ReadOnly mApp As Application
    Friend Sub New(ByVal app As Application)
        mApp = app
    End Sub
    Public Sub AddPicture(ByVal FileName As String)
        mApp.Write("[picture " & Path.GetFileName(FileName) & "]")
    End Sub
    Public Sub AddHorizontalLineStandard()
        mApp.Write(New String("-"c, 60) & vbCrLf)
    End Sub
End Class

''' <summary>The page header: what is inserted goes to the document's file too.</summary>
Public Class Range
    Private ReadOnly mApp As Application
    Private ReadOnly mParagraphs As New Paragraphs
    Public Property Text As String = ""
    Public Property Bold As Object = False
    Public ReadOnly Property Font As New Font
    Public ReadOnly Property InlineShapes As InlineShapes

    Friend Sub New(ByVal app As Application)
        mApp = app
        InlineShapes = New InlineShapes(app)
    End Sub

    Public Function Paragraphs(Optional ByVal Index As Integer = 1) As Paragraphs
        Return mParagraphs
    End Function

    Public Sub InsertAfter(ByVal Text As String)
        _Text &= Text
        mApp.Write(Text)
    End Sub

    Public Sub Collapse(Optional ByVal Direction As Object = Nothing)
    End Sub
End Class
