' Writes a pile group report into an open Word document by typing text at the current Word
' selection, one line at a time. The first pile's shape and breadth head the report. Tab stops are
' then set for the tabbed rows that follow. The table after that depends on whether results can be
' read from mResultsObject: it shows pile coordinates only, or group loads plus per-pile loads.
' Last, a new cPileGroup is built from the same piles to print the group centroid and second
' moments. Option Strict Off lets Word be driven by late binding through a plain Object variable.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Collections.ObjectModel
Imports SharedCode

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    '--- Word Variables ---
#Region "Print Pile group properties to Word document"
    ''' <summary>
    ''' PileObjects is a 1-based Collection of cPileObject and must hold at least one pile, because
    ''' Item(1) is read before any loop.
    ''' </summary>
    Private Sub PrintPileGroupPropertiesWord(ByRef PileObjects As Collection)
        '----------------------------------------------------------------
        'Purpose:   Print pile group table info to Word
        '-----------------------------------------------------------------
        Dim NumTabs As Short, i As Short, j As Single
        Dim PileObject As cPileObject, PileGroup_Renamed As cPileGroup
        Dim LoadMax As Double
        ' Declared as Object so that calls such as typetext and tabstops bind to Word at run time.
        Dim RngTable As Object


        ' Text is typed at the current selection, so the report appears wherever the Word cursor
        ' stands, and each call moves the cursor on.
        RngTable = mobjWord.selection

        PileObject = New cPileObject
        ' The first pile's shape and breadth are reported for the whole group.
        PileObject = PileObjects.Item(1)

        ' Only the code "S" is reported as square; any other shape code is reported as circular.
        If PileObject.Shape = "S" Then
            RngTable.typetext("Pile shape is Square, breadth = ")
        Else
            RngTable.typetext("Pile shape is circular, diameter = ")
        End If
        ' Breadth is joined without a format string, so it prints in the default numeric text
        ' form.
        RngTable.typetext(PileObject.Breadth & vbCrLf)

        RngTable.typetext(vbCrLf)

        ' The tabbed rows typed below carry on this paragraph's formatting, so their columns line
        ' up on these stops.
        RngTable.Paragraphs(1).tabstops.clearall()
        ' Nine stops 50 points apart, the last at 450, inside the text width of a portrait page.
        j = 0.5
        RngTable.Paragraphs.tabstops.Add(position:=j * 100S)
        RngTable.Paragraphs.tabstops.Add(position:=j * 200S)
        RngTable.Paragraphs.tabstops.Add(position:=j * 300S)
        RngTable.Paragraphs.tabstops.Add(position:=j * 400S)
        RngTable.Paragraphs.tabstops.Add(position:=j * 500S)
        RngTable.Paragraphs.tabstops.Add(position:=j * 600S)
        RngTable.Paragraphs.tabstops.Add(position:=j * 700S)
        RngTable.Paragraphs.tabstops.Add(position:=j * 800S)
        RngTable.Paragraphs.tabstops.Add(position:=j * 900S)

        PileObject = New cPileObject
        RngTable.typetext("Pile group." & vbCrLf)
        RngTable = Nothing

        ' Reading PileLoadMax serves as a probe: if results cannot be read, an error is raised and
        ' only coordinates are printed.
        On Error Resume Next
        LoadMax = mResultsObject.PileGroup.PileLoadMax
        If Err.Number > 0 Then
            ' Normal error handling is restored at once in each branch, so later faults are not
            ' silently skipped.
            On Error GoTo 0
            RngTable = mobjWord.selection
            RngTable.typetext("Pile" & vbTab & "   X" & vbTab & "   Y" & vbCrLf)
            For Each PileObject In PileObjects
                RngTable = mobjWord.selection
                ' Coordinates use three fixed decimals in this branch, so 1.5 prints as "1.500".
                RngTable.typetext(PileObject.Description & vbTab & VB.Format(PileObject.XCoordinate, "0.000") & vbTab & VB.Format(PileObject.YCoordinate, "0.000") & vbCrLf)
            Next PileObject
        Else
            On Error GoTo 0
            PileGroup_Renamed = mResultsObject.PileGroup
            RngTable = mobjWord.selection
            RngTable.typetext(" Pz(stat) load is from foundation plus equipment." & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext(" Dynamic loads are absolute values." & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext(" Pz (Max, Min) = Pz(static) +/- Pz(dynamic)." & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext(vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext(" Loads on Pile group about pile group CofG, including moment(s) from dynamic Pz offset." & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext(" Units are Force." & vbCrLf)
            RngTable = mobjWord.selection
            ' Column headings sit one tab apart, matching the value rows typed below.
            RngTable.typetext(vbTab & "   Px" & vbTab & "   Py" & vbTab & "   Pz" & vbTab & " Mx" & vbTab & "   My" & vbTab & "   Mz" & vbCrLf)
            RngTable = mobjWord.selection
            ' Three tabs follow the label: the first reaches the Px column and the next two skip
            ' the empty Px and Py columns. This places the static Pz under its heading. The
            ' "scientific" named format writes 1234.5 as "1.23E+03".
            RngTable.typetext("  static" & vbTab & vbTab & vbTab & VB.Format(PileGroup_Renamed.LoadStaticZ, "scientific") & vbTab & VB.Format(PileGroup_Renamed.MomentStaticXX, "scientific") & vbTab & VB.Format(PileGroup_Renamed.MomentStaticYY, "scientific") & vbCrLf)
            RngTable = mobjWord.selection
            ' The dynamic row fills all six columns, one tab before each value.
            RngTable.typetext("  dynamic" & vbTab & VB.Format(PileGroup_Renamed.LoadX, "scientific") & vbTab & VB.Format(PileGroup_Renamed.LoadY, "scientific") & vbTab & VB.Format(PileGroup_Renamed.LoadZ, "scientific") & vbTab & VB.Format(PileGroup_Renamed.MomentXX, "scientific") & vbTab & VB.Format(PileGroup_Renamed.MomentYY, "scientific") & vbTab & VB.Format(PileGroup_Renamed.MomentZZ, "scientific") & vbCrLf)
            PileGroup_Renamed = Nothing
            RngTable = mobjWord.selection
            RngTable.typetext(vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext("Pile coordinates and axial loads." & vbCrLf)
            RngTable = mobjWord.selection
            ' Nine headings separated by eight tabs use the first eight of the nine stops.
            RngTable.typetext("Pile" & vbTab & "   X" & vbTab & "   Y" & vbTab & "  PX" & vbTab & "   PY" & vbTab & "   PZ" & vbTab & "PZ(stat)" & vbTab & "PZ (Min)" & vbTab & "PZ (Max)" & vbCrLf)
            For Each PileObject In PileObjects
                RngTable = mobjWord.selection
                RngTable.typetext(PileObject.Description & vbTab & VB.Format(PileObject.XCoordinate, "scientific") & vbTab & VB.Format(PileObject.YCoordinate, "scientific") & vbTab & VB.Format(PileObject.LoadX, "scientific") & vbTab & VB.Format(PileObject.LoadY, "scientific") & vbTab & VB.Format(PileObject.LoadZ, "scientific") & vbTab & VB.Format(PileObject.LoadStaticZ, "scientific") & vbTab & VB.Format(PileObject.LoadMinZ, "scientific") & vbTab & VB.Format(PileObject.LoadMaxZ, "scientific") & vbCrLf)
            Next PileObject
        End If

        RngTable = mobjWord.selection
        RngTable.typetext(vbCrLf)

        'Calculate pile group properties
        'Loop over all piles.
        PileObject = PileObjects.Item(1)
        ' A separate group object is built here from the piles alone, so the centroid section
        ' prints whether or not results were found.
        PileGroup_Renamed = New cPileGroup
        PileGroup_Renamed.PileObjectCollection = PileObjects
        ' PileObjectCollection must be set before this call, and this call must come before any of
        ' the properties read below.
        PileGroup_Renamed.GenerateGroupProperties()

        With PileGroup_Renamed
            RngTable = mobjWord.selection
            RngTable.typetext("Centre of gravity of pile group." & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext("No. piles    = " & .NumberOfPiles & vbCrLf)
            RngTable = mobjWord.selection
            ' "0.00" rounds to two places, so 2.5 prints as "2.50".
            RngTable.typetext("X coord     = " & VB.Format(.XcoordinateCentreofArea, "0.00") & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext("Y coord     = " & VB.Format(.YcoordinateCentreofArea, "0.00") & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext(vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext("Second moment of pile group about axis xx and yy." & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext("Ixx  = " & VB.Format(.IxxArea, "0.00") & "   (sum Ycoord^2)" & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext("Iyy  = " & VB.Format(.IyyArea, "0.00") & "   (sum Xcoord^2)" & vbCrLf)
            RngTable = mobjWord.selection
            ' The label states Izz as the sum of the two values printed above it.
            RngTable.typetext("Izz  = " & VB.Format(.IzzArea, "0.00") & "   (Ipolar = Ixx + Iyy)" & vbCrLf)
            RngTable = mobjWord.selection
            RngTable.typetext(vbCrLf)
        End With
    End Sub
#End Region
End Class
