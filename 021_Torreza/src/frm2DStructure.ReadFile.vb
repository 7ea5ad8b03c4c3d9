' Loads a 2D frame model from a fixed-column text file into global collections and settings by
' reading it top to bottom in a fixed section order: SW line, nodes, members, YOUN, supports,
' wave, current, marine growth, LRFD factors, node loads and member loads. Each section loop reads
' lines until one starts with the next section's keyword, skips lines beginning with "*" or blank
' lines, then jumps to the next label. Nodes must come before members, supports and node loads
' because those look up node positions by ID, and members must come before member loads. If the
' file ends before the member-load section, the file is closed and the routine returns with the
' collections partly filled.
Partial Friend Class frm2DStructure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WrongFile becomes True only when the first line lacks the "Filename=" prefix; it stays
    ''' unchanged if the file cannot be opened, because that path returns before any assignment.
    ''' </summary>
    Private Sub Read_file(ByVal fname As String, ByRef WrongFile As Boolean, ByRef TK3_file As Boolean)
        Dim f As Short
        Dim marine As New cMarineGrowth
        Dim scrap As String
        Dim currdata As cCurrentData
        Dim Member As CMember
        Dim Support As CSupport
        Dim nodeload As cNodeLoad
        Dim memberLoad As CMemberLoad
        Dim nNodes As Short
        Dim nn As Short
        Dim Node As cNode

        ' FreeFile supplies the file number shared by every later FileOpen, LineInput, EOF and
        ' FileClose call, so they must all use f.
        f = FreeFile()
        Dim errstr As String
        errstr = "frm2DStructure, Read_file" & vbCrLf
        errstr = errstr & "fname = " & fname
        Try
            FileOpen(f, fname, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Cannot find/open file " & errstr, MsgBoxStyle.Critical, "File Error")
            Exit Sub
        End Try

        Try
read_next_member:

        scrap = LineInput(f)
        ' Leading spaces are ignored, so "  Filename=..." is accepted, but the prefix match is
        ' case-sensitive.
        If Not (Strings.Left(LTrim(scrap), 9) = "Filename=") Then
            WrongFile = True
            FileClose(f)
            MsgBox("File is not compatible with program.", MsgBoxStyle.Critical, "FILE ERROR")
            Exit Sub
        Else
            ' The five global collections are replaced before any data is parsed, so the
            ' previously loaded structure is discarded even if reading stops early.
            WrongFile = False
            'SW(45)  0     1.025 1.34 1.34

            gcolNodes = New Collection
            gcolMembers = New Collection
            gcolAllSupports = New Collection
            gcolNodeLoads = New Collection
            gcolMemberLoads = New Collection

' Lines are skipped until one starts with NODE; an SW line met along the way is parsed, but it is
' optional. LineInput past the end of the file raises an error, which the outer Catch closes and
' rethrows.
find_SW: scrap = LineInput(f)
            If Strings.Left(LTrim(scrap), 2) = "SW" Then
                errstr = LTrim(RTrim(Mid(scrap, 5, 10)))
                ' Only TRUE or FALSE in columns 5 to 14, in any case, changes gAddSelfWeight; any
                ' other text keeps its earlier value.
                If UCase(errstr) = "TRUE" Then
                    gAddSelfWeight = True
                ElseIf UCase(errstr) = "FALSE" Then
                    gAddSelfWeight = False
                End If
                ' Val reads the leading number of each 10-character slice and returns 0 for blank
                ' or non-numeric text, so missing factors silently become 0.
                gMaterialDensity = Val(Mid(scrap, 15, 10))
                gLoadFactor2D_SW = Val(Mid(scrap, 25, 10))
                gLoadFactor2D_All = Val(Mid(scrap, 35, 10))
            End If

            If Not (UCase(Strings.Left(LTrim(scrap), 4)) = "NODE") Then GoTo find_SW

            'NODES
            nNodes = 0
            ' The NODE heading itself is not parsed. Each node line holds the ID in columns 1 to
            ' 19, X in 20 to 39 and Y in 40 to 59.
            Do Until UCase(Strings.Left(LTrim(scrap), 4)) = "MEMB"
read_NODE:
                Node = New cNode
                scrap = LineInput(f)

                If UCase(Strings.Left(LTrim(scrap), 4)) = "MEMB" Then GoTo find_members
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else
                    Node.ID = Val(Mid(scrap, 1, 19))
                    Node.X = Val(Mid(scrap, 20, 20))
                    Node.Y = Val(Mid(scrap, 40, 20))
                    ' Nodes are keyed by their ID text, so a repeated node ID makes Add raise an
                    ' error, which ends the read through the outer Catch.
                    gcolNodes.Add(Node, CStr(Node.ID))
                End If

                ' An end of file here exits with WrongFile False and with members and all later
                ' sections unread.
                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_members:
            ' The line right after the MEMB heading is read and not parsed. The loop test does not
            ' trim, but the check inside the loop does.
            scrap = LineInput(f)
            Do Until UCase(Strings.Left(scrap, 4)) = "YOUN"
read_member:
                Member = New CMember
                scrap = LineInput(f)
                If UCase(Strings.Left(LTrim(scrap), 4)) = "YOUN" Then GoTo find_supports
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else
                    ' Each member takes seven consecutive lines, and this first line carries the
                    ' topology, releases, Ibend and Area. ID takes everything from column 60 on,
                    ' for example columns 60 to 70 of a 70-character line.
                    Member.Number = Val(Mid(scrap, 1, 9))
                    Member.startN = Val(Mid(scrap, 10, 6))
                    Member.endN = Val(Mid(scrap, 16, 4))
                    Member.startRelease = Val(Mid(scrap, 20, 3))
                    Member.endRelease = Val(Mid(scrap, 23, 7))
                    Member.Ibend = Val(Mid(scrap, 30, 15))
                    Member.Area = Val(Mid(scrap, 45, 15))
                    If Len(scrap) > 60 Then
                        Member.ID = Trim(Mid(scrap, 60, Len(scrap) - 59))
                    Else
                        Member.ID = ""
                    End If

                    ' get start node x y and find node #
                    For nn = 1 To gcolNodes.Count
                        ' The scan stores the 1-based collection position and coordinates of the
                        ' start and end nodes. Because of ElseIf, a member whose startN equals
                        ' endN gets only its start fields set, and an unknown node ID leaves both
                        ' sets of fields unassigned here.
                        If gcolNodes.Item(nn).ID = Member.startN Then
                            Member.startNi = nn
                            Member.startNX = gcolNodes.Item(nn).X
                            Member.startNY = gcolNodes.Item(nn).Y
                        ElseIf gcolNodes.Item(nn).ID = Member.endN Then
                            Member.endNi = nn
                            Member.endNX = gcolNodes.Item(nn).X
                            Member.endNY = gcolNodes.Item(nn).Y

                        End If
                    Next nn

                    scrap = LineInput(f)
                    ' For shape 2, only tw is read, from column 20, and Bf and Tf are not
                    ' assigned; the other shapes read Bf, Tf and tw from columns 20, 30 and 40.
                    Member.Shape = Val(Mid(scrap, 1, 9))
                    Member.D = Val(Mid(scrap, 10, 10))
                    If Not (Member.Shape = 2) Then
                        Member.Bf = Val(Mid(scrap, 20, 10))
                        Member.Tf = Val(Mid(scrap, 30, 10))
                        Member.tw = Val(Mid(scrap, 40, 10))
                    Else
                        Member.tw = Val(Mid(scrap, 20, 10))
                    End If

                    scrap = LineInput(f)
                    Member.Lb = Val(Mid(scrap, 1, 14))
                    Member.Lx = Val(Mid(scrap, 15, 15))
                    Member.Ly = Val(Mid(scrap, 30, 15))

                    scrap = LineInput(f)
                    Member.Cb = Val(Mid(scrap, 1, 19))
                    Member.Cmx = Val(Mid(scrap, 20, 10))
                    Member.Cmy = Val(Mid(scrap, 30, 10))
                    Member.Fy = Val(Mid(scrap, 40, 10))
                    ' Axis and section units are kept as trimmed text, not numbers.
                    Member.axis = LTrim(RTrim(Mid(scrap, 50, 10)))
                    Member.Section.Units = LTrim(RTrim(Mid(scrap, 60, 10)))

                    scrap = LineInput(f)
                    ' The fifth line holds the 5950 moment factors and the EC3 C1 and kLTB values,
                    ' in 10-column fields after a 19-column first field.
                    Member.mLT5950 = Val(Mid(scrap, 1, 19))
                    Member.mx5950 = Val(Mid(scrap, 20, 10))
                    Member.my5950 = Val(Mid(scrap, 30, 10))
                    Member.myx5950 = Val(Mid(scrap, 40, 10))
                    Member.EC3_C1 = Val(Mid(scrap, 50, 10))
                    Member.EC3_kLTB = Val(Mid(scrap, 60, 10))


                    scrap = LineInput(f)
                    ' The sixth line holds the radii rx, ry and rt together with J_Tor and Iw.
                    Member.rx = Val(Mid(scrap, 1, 14))
                    Member.ry = Val(Mid(scrap, 15, 15))
                    Member.rt = Val(Mid(scrap, 30, 15))
                    Member.J_Tor = Val(Mid(scrap, 45, 15))
                    Member.Iw = Val(Mid(scrap, 60, 15))

                    scrap = LineInput(f)
                    ' The seventh line holds Cd, Cm and IsFlooded, which closes the member record.
                    Member.Cd = Val(Mid(scrap, 1, 14))
                    Member.Cm = Val(Mid(scrap, 15, 15))
                    Member.IsFlooded = Val(Mid(scrap, 30, 15))

                    ' A depth of zero or less marks the member NoCodeCheck and skips
                    ' MemberSection. Otherwise Bf and Tf are passed for both flange argument
                    ' pairs, along with Member.Section.
                    If Member.D <= 0# Then Member.NoCodeCheck = True Else Call MemberSection(Member.Shape, Member.D, Member.Bf, Member.Tf, Member.Bf, Member.Tf, Member.tw, Member.ID, Member.Section)
                    ' Members are keyed by number, so a repeated member number raises an error;
                    ' the member-load lookup below relies on this uniqueness.
                    gcolMembers.Add(Member, CStr(Member.Number))
                End If

                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_supports:
            ' Each value line in the YOUN section overwrites gE_Young, so the last numeric line
            ' wins, and a section with no value line keeps the earlier modulus.
            Do Until UCase(Strings.Left(scrap, 4)) = "SUPP"
                scrap = LineInput(f)
                If UCase(Strings.Left(LTrim(scrap), 4)) = "SUPP" Then GoTo find_sw_current
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else
                    gE_Young = Val(scrap)
                End If

                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_sw_current:
            'SUPPORTS
            Do Until UCase(Strings.Left(scrap, 4)) = "WAVE"
read_support:
                ' Support lines hold the node ID in columns 1 to 9, Restraint in 10 to 19, an
                ' untrimmed Description in 20 to 34 and KS in 35 to 54.
                Support = New CSupport
                scrap = LineInput(f)
                If UCase(Strings.Left(LTrim(scrap), 4)) = "WAVE" Then GoTo find_wavedata
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else
                    Support.node = Val(Mid(scrap, 1, 9))
                    Support.Restraint = Val(Mid(scrap, 10, 10))
                    Support.Description = Mid(scrap, 20, 15)
                    Support.KS = Val(Mid(scrap, 35, 20))

                    ' get start node i
                    For nn = 1 To gcolNodes.Count
                        ' No Exit For is used here, so nodei holds the last matching position;
                        ' with unique node keys that is the only match.
                        If gcolNodes.Item(nn).ID = Support.node Then
                            Support.nodei = nn
                        End If
                    Next nn
                    ' The key is the node ID, so two supports on the same node raise an error.
                    gcolAllSupports.Add(Support, key:=CStr(Support.node))
                End If

                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_wavedata:
            Do Until UCase(Strings.Left(LTrim(scrap), 7)) = "CURRENT"
read_wavedata:
                scrap = LineInput(f)
                If UCase(Strings.Left(LTrim(scrap), 7)) = "CURRENT" Then GoTo find_current
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else
                    ' A new wave object is created for each data line, so only the last line
                    ' survives; if the section has no data line, gWaveData keeps whatever it held
                    ' before.
                    gWaveData = New cWaveData

                    With gWaveData
                        .WaveHeight = Val(Mid(scrap, 1, 9))
                        .WavePeriod = Val(Mid(scrap, 10, 10))
                        .StillWaterDepth = Val(Mid(scrap, 20, 10))
                        .CrestXcoord = Val(Mid(scrap, 30, 10))
                        .SeaBedYcoord = Val(Mid(scrap, 40, 10))
                        .VelocityEnhancementHoriz = Val(Mid(scrap, 50, 10))
                    End With

                End If

                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_current:
            ' Current sets are stored unkeyed in file order, with a fresh collection on each read.
            gcolCurrentDataSets = New Collection
            Do Until UCase(Strings.Left(LTrim(scrap), 6)) = "MARINE"
read_current:
                scrap = LineInput(f)
                If UCase(Strings.Left(LTrim(scrap), 6)) = "MARINE" Then GoTo find_marine
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else
                    currdata = New cCurrentData
                    currdata.Level = Val(Mid(scrap, 1, 9))
                    currdata.Velocity = Val(Mid(scrap, 10, 10))
                    gcolCurrentDataSets.Add(currdata)
                End If

                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_marine:
            gcolGrowthDataSets = New Collection
            Do Until UCase(Strings.Left(LTrim(scrap), 4)) = "LRFD"
read_marine:
                scrap = LineInput(f)
                If UCase(Strings.Left(LTrim(scrap), 4)) = "LRFD" Then GoTo find_lrfd
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else
                    marine = New cMarineGrowth
                    marine.Level = Val(Mid(scrap, 1, 9))
                    ' The thickness is scaled by 1000 after reading, so 0.05 in the file is stored
                    ' as 50.
                    marine.Thickness = Val(Mid(scrap, 10, 10)) * 1000.0
                    gcolGrowthDataSets.Add(marine)
                End If

                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_lrfd:
            ' A fresh factor object replaces the old one even when the section holds no data, and
            ' each data line overwrites both factors.
            gLRDF_LoadFactors = New cApiLrfdLoadFactors
            Do Until UCase(Strings.Left(LTrim(scrap), 6)) = "NODE L"
read_lrfd:
                scrap = LineInput(f)
                If UCase(Strings.Left(LTrim(scrap), 6)) = "NODE L" Then GoTo find_node_loads
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else
                    gLRDF_LoadFactors.FactorD1 = Val(Mid(scrap, 1, 9))
                    gLRDF_LoadFactors.FactorW = Val(Mid(scrap, 10, 10))
                End If

                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_node_loads:
            ' Node loads and member loads replace those of the structure read before.
            Do Until UCase(Strings.Left(scrap, 6)) = "MEMBER"
read_node_loads:
                nodeload = New cNodeLoad
                scrap = LineInput(f)
                If UCase(Strings.Left(LTrim(scrap), 6)) = "MEMBER" Then GoTo find_member_loads
                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else

                    Dim userNodeID As Short
                    ' The node ID comes from the first 14 columns into a Short, so a value beyond
                    ' 32767 overflows and raises an error. The scan stops at the first matching
                    ' node, and if no node matches, Nodei and NodeID are not set but the load is
                    ' still added.
                    userNodeID = Val(Strings.Left(scrap, 14))
                    For nn = 1 To gcolNodes.Count
                        If userNodeID = gcolNodes.Item(nn).ID Then
                            nodeload.Nodei = nn
                            nodeload.NodeID = userNodeID
                            Exit For
                        End If
                    Next nn
                    ' node load direction FX FY or MZ
                    Dim sDirection As String
                    ' The direction match is exact and case-sensitive, so text other than FX, FY
                    ' or MZ, such as "fx", leaves Direction unassigned.
                    sDirection = LTrim(RTrim(Mid(scrap, 15, 5)))
                    If sDirection = "FX" Then
                        nodeload.Direction = 1
                    ElseIf sDirection = "FY" Then
                        nodeload.Direction = 2
                    ElseIf sDirection = "MZ" Then
                        nodeload.Direction = 3
                    End If
                    nodeload.Load = Val(Mid(scrap, 20, 20))

                    ' Debug.Print produces output only in builds where DEBUG is defined.
                    Debug.Print("user node= " & userNodeID & "   nodei " & nodeload.Nodei & " direction " & nodeload.Direction & " load " & nodeload.Load)

                    gcolNodeLoads.Add(nodeload)
                End If

                If EOF(f) Then
                    FileClose(f)
                    Exit Sub
                End If
            Loop

find_member_loads:
            ' Member loads have no closing keyword and run to the end of the file.
            Do Until EOF(f)
                memberLoad = New CMemberLoad
                scrap = LineInput(f)

                If Strings.Left(LTrim(scrap), 1) = "*" Or Strings.Left(LTrim(RTrim(scrap)), 1) = "" Then
                Else

                    ' Columns 20 to 24 are not read, and the magnitudes begin at column 25.
                    memberLoad.Member = Val(Mid(scrap, 1, 11))
                    memberLoad.Description = LTrim(RTrim(Mid(scrap, 12, 6))) 'D, L, As, Aw, Tx, Ty
                    memberLoad.G_L = LTrim(RTrim(Mid(scrap, 18, 1))) 'G on member, L on local axes
                    memberLoad.X_Y = LTrim(RTrim(Mid(scrap, 19, 1))) 'X, Y, or Z direction of members local axes
                    ' These four fields must hold numbers. Double.Parse, unlike Val, raises an error on
                    ' blank or non-numeric text.
                    memberLoad.val1 = Double.Parse(Mid(scrap, 25, 10), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture) '   -83900        0      122145        0        0 (load magnitudes and factors or start and end loads)
                    memberLoad.Ls = Double.Parse(Mid(scrap, 35, 10), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture)
                    memberLoad.val2 = Double.Parse(Mid(scrap, 45, 10), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture)
                    memberLoad.l = Double.Parse(Mid(scrap, 55, 20), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture)
                    ' The load is tied to its member's node positions, as the analysis reads them.
                    For nn = 1 To gcolMembers.Count
                        ' Because member numbers are unique keys, at most one member matches; a
                        ' load on an unknown member keeps its Memberi, startNi and endNi unset.
                        If gcolMembers.Item(nn).Number = memberLoad.Member Then
                            memberLoad.Memberi = nn
                            memberLoad.startNi = gcolMembers.Item(nn).startNi
                            memberLoad.endNi = gcolMembers.Item(nn).endNi
                        End If
                    Next nn
                    gcolMemberLoads.Add(memberLoad)
                End If

            Loop

            ' This is the only normal path that closes the file after reading every section.
            FileClose(f)
        End If
        Catch ex As Exception
            ' The file number is released before the original exception is passed on unchanged to
            ' the caller.
            FileClose(f)
            Throw
        End Try


    End Sub


End Class
