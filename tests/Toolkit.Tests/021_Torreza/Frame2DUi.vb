Imports System.Reflection

''' <summary>
''' Drives the 2D frame screens that TorreZa and Frame2D share (structure, member properties,
''' loading) as a user does. Late bound, so one helper serves both programs' forms.
''' A portal frame: columns 5 m high at x = 0 and x = 8, beam at y = 5, fixed bases.
''' </summary>
Friend Module Frame2DUi

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>A mouse click on a control at pixel (px, py).</summary>
    Public Sub Click(c As Control, px As Integer, py As Integer)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, px, py, 0)
        GetType(Control).GetMethod("OnMouseDown", Flags).Invoke(c, {e})
        GetType(Control).GetMethod("OnMouseUp", Flags).Invoke(c, {e})
        GetType(Control).GetMethod("OnClick", Flags).Invoke(c, {EventArgs.Empty})
        Ui.Pump()
    End Sub

    Public Sub DoubleClick(c As Control)
        GetType(Control).GetMethod("OnDoubleClick", Flags).Invoke(c, {EventArgs.Empty})
        Ui.Pump()
    End Sub

    ''' <summary>Shows the structure screen (the main form, after the licence check) with a new structure.</summary>
    Public Sub StartNew(f As Object)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        f.Show()
        Ui.Pump()
        f.cmd_new_structure.PerformClick()
        Ui.Pump()
    End Sub

    ''' <summary>Width 10 m, four node clicks, three members node to node, two fixed supports.</summary>
    Public Sub DrawPortal(f As Object)
        f.txt_width.Text = "10"
        Ui.Pump()
        Dim pic As Control = f.pic_2D_frame
        Dim s = pic.ClientRectangle.Width / 10.0
        Dim o As New Point(CInt(pic.Width * 0.1), CInt(pic.Height * 0.9))
        Dim at = Sub(x As Double, y As Double) Click(pic, CInt(o.X + x * s), CInt(o.Y - y * s))
        f.tabStructure.SelectedIndex = 0
        Ui.Pump()
        at(0, 0) : at(0, 5) : at(8, 5) : at(8, 0)
        f.tabStructure.SelectedIndex = 1
        Ui.Pump()
        at(0, 0) : at(0, 5)
        at(0, 5) : at(8, 5)
        at(8, 5) : at(8, 0)
        f.tabStructure.SelectedIndex = 2
        Ui.Pump()
        Click(f.img_support_3, 5, 5) : at(0, 0)
        Click(f.img_support_3, 5, 5) : at(8, 0)
    End Sub

    ''' <summary>Member properties: every member a library section (metres), by double-click.</summary>
    Public Sub GiveSection(grid As DataGridView, metres As RadioButton, lst As ListBox, name As String)
        For Each r As DataGridViewRow In grid.Rows
            r.Selected = True
        Next
        metres.Checked = True
        For i = 0 To lst.Items.Count - 1
            If lst.Items(i).ToString = name Then lst.SelectedIndex = i
        Next
        DoubleClick(lst)
    End Sub

    ''' <summary>Picks a recent file from the form's File menu (an earlier session put it on the list).</summary>
    Public Sub OpenRecent(menu As ToolStripMenuItem, path As String)
        For Each item As ToolStripItem In menu.DropDownItems
            If item.Text.EndsWith(path) Then
                Ui.Dismissing(Sub() item.PerformClick())
                Ui.Pump()
                Return
            End If
        Next
        Throw New Xunit.Sdk.XunitException("no recent entry " & path)
    End Sub

    ''' <summary>
    ''' Answers a print job's windows as a user does: the print dialog's OK button, then the
    ''' calculation-sheet header's Print button; other windows OK.
    ''' </summary>
    Public Function PressPrint(f As Form) As DialogResult
        Dim owner = f.GetType().GetField("owner", Flags)
        Dim ok As Button = Nothing
        If f.Name = "frmCalcSheetData" Then
            ok = CObj(f).cmd_print
        ElseIf owner IsNot Nothing AndAlso TypeOf owner.GetValue(f) Is PrintDialog Then
            ok = CType(GetType(PrintDialog).GetField("accept_button", Flags).GetValue(owner.GetValue(f)), Button)
        End If
        If ok Is Nothing Then Return DialogResult.OK
        f.BeginInvoke(New Action(Sub() ok.PerformClick()))
        Return DialogResult.None
    End Function

    ''' <summary>The PDF files the PDF printer has written so far.</summary>
    Public Function Pdfs() As String()
        Dim dir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Return If(IO.Directory.Exists(dir), IO.Directory.GetFiles(dir, "*.pdf"), New String() {})
    End Function

    ''' <summary>The text of the printed PDFs (pdftotext -layout, from Debian's poppler-utils), read
    ''' once the printer has finished writing them.</summary>
    Public Function PdfText(pdfs As List(Of String)) As String
        Dim text = ""
        For Each p In pdfs
            For i = 1 To 20
                Dim run = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & p & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim t = run.StandardOutput.ReadToEnd()
                run.WaitForExit()
                If run.ExitCode = 0 AndAlso t.Trim() <> "" Then text &= t : Exit For
                Threading.Thread.Sleep(500)
            Next
        Next
        Return text
    End Function

    ''' <summary>Waits up to 20 s for the PDF printer to write a file not in before.</summary>
    Public Function NewPdfs(before As String()) As List(Of String)
        Dim printed As New List(Of String)
        For i = 1 To 40
            printed = Pdfs().Except(before).ToList()
            If printed.Count > 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Return printed
    End Function

    ''' <summary>
    ''' The portal frame as a TorreZa structure file: UB 203x133x25 members with wave drag and
    ''' inertia coefficients Cd 0.7 and Cm 2, a 3 m 8 s wave in 8 m of water, sea bed at y = -5.
    ''' </summary>
    ''' <summary>A fixed-column line: each value starts at its 1-based column.</summary>
    Private Function Cols(ParamArray cv() As Object) As String
        Dim sb As New Text.StringBuilder
        For k = 0 To cv.Length - 1 Step 2
            sb.Append(" "c, Math.Max(0, CInt(cv(k)) - 1 - sb.Length))
            sb.Append(CStr(cv(k + 1)))
        Next
        Return sb.ToString() & vbCrLf
    End Function

    Public Function WritePortalFile() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "portal_wave_" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".dat")
        Dim member = Function(n As Integer, s As Integer, e As Integer, l As String) _
            Cols(1, n, 10, s, 16, e, 20, 1, 23, 1, 30, "2.34E-05", 45, "0.0032", 60, "UB 203x133x25") &
            Cols(1, 0, 10, "0.2032", 20, "0.1332", 30, "0.0078", 40, "0.0057") &
            Cols(1, l, 15, l, 30, l, 45, 0, 60, 0) &
            Cols(1, 1, 20, "0.85", 30, "0.85", 40, 275, 50, "X", 60, "m") &
            Cols(1, 1, 20, 1, 30, 1, 40, 1, 50, 1, 60, 1) &
            Cols(1, 0, 15, 0, 30, 0, 45, 0, 60, 0) &
            Cols(1, "0.7", 15, 2, 30, 0)
        Dim t = Cols(5, "Filename= ") & vbCrLf &
            Cols(5, "Nodes") &
            Cols(1, 1, 20, "0.000", 40, "0.000") &
            Cols(1, 2, 20, "0.000", 40, "5.000") &
            Cols(1, 3, 20, "8.000", 40, "5.000") &
            Cols(1, 4, 20, "8.000", 40, "0.000") & vbCrLf &
            Cols(5, "Members") & Cols(5, "* No |start|end") &
            member(1, 1, 2, "5") & member(2, 2, 3, "8") & member(3, 3, 4, "5") & vbCrLf &
            Cols(5, "Youngs Modulus") & Cols(5, "205000000") & vbCrLf &
            Cols(5, "Supports") & Cols(5, "* n") &
            Cols(1, 1, 10, 123, 20, "x   y  rz") &
            Cols(1, 4, 10, 123, 20, "x   y  rz") & vbCrLf &
            Cols(5, "WAVE DATA") & Cols(5, "* H") &
            Cols(1, 3, 10, 8, 20, 8, 30, 0, 40, -5, 50, 1) &
            Cols(5, "CURRENT DATA") & Cols(5, "* D") &
            Cols(5, "MARINE GROWTH") & Cols(5, "* D") &
            Cols(5, "LRFD Factors") & Cols(5, "* D") & Cols(1, 1, 10, 1) &
            Cols(5, "Node loads") & Cols(5, "* node") & vbCrLf
        IO.File.WriteAllText(path, t)
        Return path
    End Function

    ''' <summary>
    ''' A 4 m UB 203x133x25 cantilever at y = 5, above the wave (the portal file's wave), fixed at
    ''' node 1, with a 5 kN downward load at its tip (node 2) and Lcr.LTB lb.
    ''' </summary>
    Public Function WriteCantileverFile(lb As String) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "cantilever_" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".dat")
        Dim t = Cols(5, "Filename= ") & vbCrLf &
            Cols(5, "Nodes") &
            Cols(1, 1, 20, "0.000", 40, "5.000") &
            Cols(1, 2, 20, "4.000", 40, "5.000") & vbCrLf &
            Cols(5, "Members") & Cols(5, "* No |start|end") &
            Cols(1, 1, 10, 1, 16, 2, 20, 1, 23, 1, 30, "2.34E-05", 45, "0.0032", 60, "UB 203x133x25") &
            Cols(1, 0, 10, "0.2032", 20, "0.1332", 30, "0.0078", 40, "0.0057") &
            Cols(1, lb, 15, 4, 30, 4, 45, 0, 60, 0) &
            Cols(1, 1, 20, "0.85", 30, "0.85", 40, 275, 50, "X", 60, "m") &
            Cols(1, 1, 20, 1, 30, 1, 40, 1, 50, 1, 60, 1) &
            Cols(1, 0, 15, 0, 30, 0, 45, 0, 60, 0) &
            Cols(1, "0.7", 15, 2, 30, 0) & vbCrLf &
            Cols(5, "Youngs Modulus") & Cols(5, "205000000") & vbCrLf &
            Cols(5, "Supports") & Cols(5, "* n") &
            Cols(1, 1, 10, 123, 20, "x   y  rz") & vbCrLf &
            Cols(5, "WAVE DATA") & Cols(5, "* H") &
            Cols(1, 3, 10, 8, 20, 8, 30, 0, 40, -5, 50, 1) &
            Cols(5, "CURRENT DATA") & Cols(5, "* D") &
            Cols(5, "MARINE GROWTH") & Cols(5, "* D") &
            Cols(5, "LRFD Factors") & Cols(5, "* D") & Cols(1, 1, 10, 1) &
            Cols(5, "Node loads") & Cols(5, "* node") &
            Cols(1, 2, 15, "FY", 20, -5) & vbCrLf
        IO.File.WriteAllText(path, t)
        Return path
    End Function

    ''' <summary>The last analysis output file's text.</summary>
    Public Function AnalysisOutput(saveDir As String) As String
        Return IO.File.ReadAllText(saveDir & "frame2d$_out.txt")
    End Function

    ''' <summary>The reactions table of the output file: node number to (FX, FY, MZ).</summary>
    Public Function Reactions(output As String) As Dictionary(Of Integer, Double())
        Dim d As New Dictionary(Of Integer, Double())
        Dim text = output.Substring(output.IndexOf("REACTIONS"))
        For Each line In text.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim p = line.Split({" "c, vbCr}, StringSplitOptions.RemoveEmptyEntries)
            If p.Length >= 5 AndAlso p(0).StartsWith("NODE") Then
                d(CInt(p(1))) = {Double.Parse(p(2), Globalization.CultureInfo.InvariantCulture),
                                 Double.Parse(p(3), Globalization.CultureInfo.InvariantCulture),
                                 Double.Parse(p(4), Globalization.CultureInfo.InvariantCulture)}
            End If
        Next
        Return d
    End Function
End Module

Friend Module FormReset
    ''' <summary>Disposes every default form instance of a program (My.Forms), so the next test starts afresh.</summary>
    Public Sub DisposeDefaultForms(myForms As Object)
        For Each p In myForms.GetType().GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) AndAlso p.CanWrite Then
                Dim field = myForms.GetType().GetField("m_" & p.Name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
                If field IsNot Nothing AndAlso field.GetValue(myForms) IsNot Nothing Then
                    Try
                        p.SetValue(myForms, Nothing)
                    Catch
                    End Try
                End If
            End If
        Next
        Ui.Pump()
    End Sub
End Module
