Option Explicit On
Option Strict On

Imports System.Text.RegularExpressions

Partial Public Class frmBatchMode
    Inherits System.Windows.Forms.Form


    Private Sub frmBatchMode_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim s As String = ""

        ' 72 points round the ring gives the 5 degree node spacing (360 / 72 = 5) stated in the
        ' example file.
        mNumPoints = 72
        m_MruList = New cMruList("Roark_MRU", "batchmode", mnuFileM, 6)

        s = "Case     " & mchrTheta & "        " & mchrPhi & "      Phase" & vbCrLf

        ' The label shows each && as a single &, because a single & would be read as a mnemonic
        ' marker and hidden.
        s &= "Roark cases 2, 5, 12, 4&&20 (420), 12&&20 (1220)" & vbCrLf
        s &= "        0-180     0       0-360" & vbCrLf
        s &= "" & vbCrLf

        s &= "Roark cases 8, 9, 9&&20 (920), 8&&20 (820)" & vbCrLf
        s &= "       90-180     0       0-360" & vbCrLf
        s &= "18     0-360      0-360   0-360" & vbCrLf
        s &= "" & vbCrLf

        s &= "90     0-360      0       0" & vbCrLf
        s &= "91     0-360      0       0" & vbCrLf
        s &= "92     0          0       0-360" & vbCrLf
        s &= "93     0-180      0       0-360" & vbCrLf
        s &= "94     90-180     0       0-360" & vbCrLf
        s &= "95     0          0       0-360" & vbCrLf
        lblInstructions.Text = s

        s = "****  This must be a plain text file" & vbCrLf
        s &= "* This is a comment line." & vbCrLf
        s &= "* Blank lines are permitted." & vbCrLf
        s &= "* Comments on 'fixed' input lines can be used" & vbCrLf
        s &= "* as the program will only read the fields required." & vbCrLf
        s &= "*" & vbCrLf
        s &= "* ANALYSIS" & vbCrLf
        s &= "* The analysis method is either 2D (a 2D frame analysis) or Roark." & vbCrLf
        s &= "* The 2D analysis file includes the supports (RESTRAINTS) " & vbCrLf
        s &= "* however the Roark analysis does not have any RESTRAINT lines." & vbCrLf
        s &= "*" & vbCrLf

        s &= "* LOAD CASES" & vbCrLf
        s &= "* The Roark case numbers are as shown. The Roark" & vbCrLf
        s &= "* combinations case numbers are 1220, 820, 920, 1820, 420." & vbCrLf
        s &= "* The 2D case numbers are as shown." & vbCrLf
        s &= "*" & vbCrLf

        s &= "* UNITS" & vbCrLf
        s &= "* Load units are kN, kNm, kN/m." & vbCrLf
        s &= "* Stress units (Fy) are MPa (=N/mm2)." & vbCrLf
        s &= "* All dimensions are mm." & vbCrLf
        s &= "* All angles are degrees." & vbCrLf
        s &= "*" & vbCrLf
        s &= "*" & vbCrLf

        s &= "* The analysis uses nodes at 5 degrees." & vbCrLf
        s &= "*" & vbCrLf

        s &= "* Test file" & vbCrLf
        s &= "* The identifier 2D or ROARK must be included." & vbCrLf
        s &= "2D" & vbCrLf
        s &= "*" & vbCrLf

        s &= "This is ring title 1" & vbCrLf
        s &= "355   * The max acceptable stress, 355MPa in this example " & vbCrLf
        s &= "1000  * Ring OD" & vbCrLf
        s &= "* The outer flange will be the tubular wall for internal rings." & vbCrLf
        s &= "* The inner flange will be the tubular wall for external rings." & vbCrLf
        s &= "* Dimensions for both flanges and web must be given" & vbCrLf
        s &= "* even if they are zero values." & vbCrLf
        s &= "*" & vbCrLf
        s &= "300   20   * The outer flange. Width, thickness." & vbCrLf
        s &= "200 20   * the web. H tw" & vbCrLf
        s &= "0 0      * The inner flange. Width, thickness. No flange in this example." & vbCrLf
        s &= "*" & vbCrLf

        s &= "* Use RESTRAINTS only for a 2D analysis." & vbCrLf
        s &= "* Omit the RESTRAINT section for Roark analyses." & vbCrLf
        s &= "RESTRAINT" & vbCrLf
        s &= "* theta type (pin or fix)" & vbCrLf
        s &= "135   Fix" & vbCrLf
        s &= "235   pin" & vbCrLf
        s &= "*" & vbCrLf

        s &= "LOADCOMB load comb 1 title" & vbCrLf
        s &= "* LC W theta phi phase" & vbCrLf
        s &= "90  100  0  0  0   * zero values are required as all 5 fields are read" & vbCrLf
        s &= "91  100  45  0  0" & vbCrLf
        s &= "*" & vbCrLf

        s &= "LOADCOMB load comb 2 title" & vbCrLf
        s &= "* LC W theta phi phase" & vbCrLf
        s &= "90  200  0  0  0   * zero values are required as all 5 fields are read" & vbCrLf
        s &= "91  200  45  0  0" & vbCrLf
        s &= "*" & vbCrLf
        s &= "* New ring" & vbCrLf
        s &= "*" & vbCrLf
        s &= "NEWRING" & vbCrLf
        s &= "This is ring title 2" & vbCrLf
        s &= "455   * Use 455 as max acceptable stress" & vbCrLf
        s &= "2000  * Ring OD" & vbCrLf
        s &= "300 20   * This is part of the tubular wall" & vbCrLf
        s &= "200 20   * the web" & vbCrLf
        s &= "0 0      * there is no inner flange" & vbCrLf
        s &= "*" & vbCrLf

        s &= "RESTRAINT" & vbCrLf
        s &= "* theta type (pin or fix)" & vbCrLf
        s &= "135  Fix" & vbCrLf
        s &= "235  pin" & vbCrLf
        s &= "*" & vbCrLf

        s &= "LOADCOMB load comb 1 title" & vbCrLf
        s &= "* LC W theta phi phase" & vbCrLf
        s &= "90  100  0  0  0   * zero values are required as 5 fields are read" & vbCrLf
        s &= "91  100  45  0  0" & vbCrLf
        s &= "*" & vbCrLf

        s &= "LOADCOMB load comb 2 title" & vbCrLf
        s &= "* LC W theta phi phase" & vbCrLf
        s &= "90  200  0  0  0   * zero values are required as 5 fields are read" & vbCrLf
        s &= "91  200  45  0  0" & vbCrLf
        s &= "*" & vbCrLf
        txtExampleFile.Text = s

    End Sub

    Private Sub frmBatchMode_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Keeps the result box filling the form, with fixed right and bottom margins of 20 and 45
        ' pixels.
        txtResult.Width = Me.Width - txtResult.Left - 20
        txtResult.Height = Me.Height - txtResult.Top - 45
    End Sub

    Private Sub AddCalcDetails(txt As String)
        mCalcDetails &= txt & vbCrLf
    End Sub

    Private Sub AddAnalysisDetails(txt As String)
        mAnalysisDetails &= txt & vbCrLf
    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        OpenFile(file_name)
    End Sub

    ''' <summary>
    ''' Only records the path and shows it. Nothing is run until the batch is started.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)

        ' Move this file to the top of the MRU list.
        m_MruList.Add(file_name)

        txtBatchFile.Text = file_name
    End Sub

    Private Sub RunBatchFile()

        mCalcDetails = ""


        '****************************************************************************************************************
        'Process the input file
        'This reads all data and does some analyses
        '****************************************************************************************************************
        txtResult.Text = ""
        Dim chr As String
        Dim chrOpt As String
        Dim infileindex As Int16
        Dim ex As Exception

        If mInputFile.Length = 0 Then
            MsgBox("No input file selected", MsgBoxStyle.Exclamation, "Input error")
        Else

            ' FreeFile returns the lowest unused file number, so each number must be taken after
            ' the previous file is opened or two handles get the same number.
            infileindex = CShort(FreeFile())

            Try
                FileOpen(infileindex, mInputFile, OpenMode.Input)
            Catch ex
                MsgBox("Input file read error. The input file must be a plain text file", MsgBoxStyle.Critical, "FileError")
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End Try

            Me.Cursor = Cursors.WaitCursor

            '****************************************************************************************************************
            'Copy and trim the input file to remove spare text on the single value input lines
            '****************************************************************************************************************
            mFreeFileTempInput = CShort(FreeFile())
            ' The temp file has a fixed name, so every run deletes and overwrites the previous
            ' copy.
            mTempInputFile = FindTempFilesdir() & "RoarkBatchTempInput"

            If FileExists(mTempInputFile) Then
                Kill(mTempInputFile)
            End If


            FileOpen(mFreeFileTempInput, mTempInputFile, OpenMode.Output)

            Do
                chr = LineInput(infileindex)
                ' Only lines that are empty or start with * after trimming are dropped. Every
                ' other line is copied unchanged, trailing comments included, so the readers below
                ' rely on Val and fixed field positions to ignore extra text.
                If chr.Trim.StartsWith("*") = False And Not (chr.Length = 0) Then
                    PrintLine(mFreeFileTempInput, chr)
                    Debug.Print(chr)
                End If
            Loop Until EOF(infileindex)

            ' The temp file must be closed here, because FileContentsCheckOK reopens it with the
            ' same file number.
            FileClose(mFreeFileTempInput)

            '****************************************************************************************************************
            'Now scan through the temp input file to see if all required data is present
            '****************************************************************************************************************

            Dim chrCheckMode As String = Nothing

            ' errtxt is only set when the check fails.
            If Not FileContentsCheckOK(chrCheckMode) Then
                MsgBox("File error. " & chrCheckMode & " data missing in the input file", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Arrow
                FileClose(infileindex)
                Exit Sub
            End If

            FileClose(infileindex)
            '****************************************************************************************************************
            'And open the temp file for reading
            '****************************************************************************************************************

            FileOpen(mFreeFileTempInput, mTempInputFile, OpenMode.Input)

            chrOpt = ""

            ' The first non-comment line is the analysis keyword. It is consumed here so that
            ' Run_Batch starts at the ring title.
            chrOpt = LineInput(mFreeFileTempInput)

            mFreeFileOutput = CShort(FreeFile())
            mOutputFile = FindTempFilesdir() & "RoarkBatch_out.txt"

            ' This needs an exact match after trimming, while FileContentsCheckOK only needs the
            ' line to start with 2D or ROARK. A line such as "2D frame" passes the check but ends
            ' here as "No analysis method found".
            If chrOpt.ToUpper.Trim = "ROARK" Then
                mIs2Danalysis = False
                Run_Batch()
                GetMaxFileUF()
                PrintResults()
                ' The output file is complete at this point because PrintResults writes it inside
                ' a Using block that closes it.
                txtResult.LoadFile(mOutputFile, RichTextBoxStreamType.PlainText)

            ElseIf chrOpt.ToUpper.Trim = "2D" Then
                mIs2Danalysis = True
                Run_Batch()
                GetMaxFileUF()
                PrintResults()
                txtResult.LoadFile(mOutputFile, RichTextBoxStreamType.PlainText)

            Else
                MsgBox("No analysis method found", MsgBoxStyle.Exclamation, "Input error")
                FileClose(mFreeFileOutput)
            End If

        End If

        Me.Cursor = Cursors.Arrow

        FileClose(mFreeFileOutput)
        FileClose(mFreeFileTempInput)

    End Sub

    ''' <summary>
    ''' Checks the contents of the temp file - it must contain the data required by the analysis mode 2D or Roark
    ''' </summary>
    Public Function FileContentsCheckOK(ByRef errtxt As String) As Boolean
        Dim chrln As String
        Dim bolRestraintOK As Boolean = False
        Dim bolLoadCombOK As Boolean = False
        Dim chrAnalysismode As String = Nothing
        Dim ok As Boolean

        ' This reuses the caller's temp file number. The caller must not have it open.
        FileOpen(mFreeFileTempInput, mTempInputFile, OpenMode.Input)

        ' The first line must begin with 2D or ROARK. Anything else falls through to the "not
        ' found" branch.
        chrln = LineInput(mFreeFileTempInput).ToUpper.Trim
        If InStr(chrln, "2D") = 1 Then
            chrAnalysismode = "2D"
        ElseIf InStr(chrln, "ROARK") = 1 Then
            chrAnalysismode = "ROARK"
        End If

        Do
            chrln = LineInput(mFreeFileTempInput)
            ' The keywords match anywhere in a line, so a title containing LOADCOMB or RESTRAINT
            ' also counts. A line containing both counts only as LOADCOMB.
            If InStr(chrln.ToUpper.Trim, "LOADCOMB") > 0 Then
                bolLoadCombOK = True
            ElseIf InStr(chrln.ToUpper.Trim, "RESTRAINT") > 0 Then
                bolRestraintOK = True
            End If
        Loop Until EOF(mFreeFileTempInput)

        FileClose(mFreeFileTempInput)

        If chrAnalysismode = "2D" Then
            ' When both sections are missing, only "Restraint" is reported.
            If bolRestraintOK And bolLoadCombOK Then
                ok = True
            ElseIf bolRestraintOK = False Then
                errtxt = "Restraint"
                ok = False
            ElseIf bolLoadCombOK = False Then
                errtxt = "Loadcomb"
                ok = False
            End If
        ElseIf chrAnalysismode = "ROARK" Then
            If bolLoadCombOK Then
                ok = True
            Else
                errtxt = "Loadcomb"
                ok = False
            End If
        Else
            errtxt = "Analysis type not found Sub RunBatchFile"
            ok = False
        End If

        FileContentsCheckOK = ok

    End Function

    Private Sub PrintResults()

        '****************************************************************************************************************
        'Print the results to the output files
        '****************************************************************************************************************

        Dim objLoadCombination As cLoadCombination
        Dim chrTemp As String

        Dim bolUseStreamWriter As Boolean = True

        If bolUseStreamWriter Then
            ' False overwrites any earlier report instead of appending.
            Using swFile As New System.IO.StreamWriter(mOutputFile, False, System.Text.Encoding.UTF8)
                With swFile
                    .WriteLine("Input file = " & mInputFile)
                    .WriteLine("Date run = " & Now.ToString)
                    .WriteLine("Max UF (fa+fb)/Fallowable= " & mMaxUFvalue.ToString("0.00") & Chr(9) & "    " & "Load combination = " & mMaxUFtitle)
                    .WriteLine("Max UF (fv)/(0.6*Fallowable) = " & mMaxUFvalueShear.ToString("0.00") & Chr(9) & "    " & "Load combination = " & mMaxUFtitleShear & vbCrLf)
                    For Each objLoadCombination In mcLoadCombinations
                        PrintOutputToFileStream(objLoadCombination, swFile)
                    Next
                End With
            End Using
        Else
            chrTemp = "Input file = " & mInputFile & vbCrLf
            chrTemp &= "Date run = " & Now & vbCrLf
            chrTemp &= "Maximum UF found = " & mMaxUFvalue.ToString("0.00")
            chrTemp &= "    Load combination = " & mMaxUFtitle & vbCrLf


            PrintLine(mFreeFileOutput, chrTemp)

            For Each objLoadCombination In mcLoadCombinations
                PrintOutputToFileText(objLoadCombination)
            Next

            FileClose(mFreeFileOutput)
        End If

    End Sub

    Private Sub GetMaxFileUF()

        Dim objLoadCombination As cLoadCombination

        ' The maxima start at zero and use a strict >. If no combination has a UF above zero, the
        ' title stays "No max UF found". Ties keep the first combination in file order.
        mMaxUFvalue = 0
        mMaxUFtitle = "No max UF found"

        mMaxUFvalueShear = 0
        mMaxUFtitleShear = "No max UF found"

        For Each objLoadCombination In mcLoadCombinations
            If objLoadCombination.UF_fa_fb_stress > mMaxUFvalue Then
                mMaxUFvalue = objLoadCombination.UF_fa_fb_stress
                mMaxUFtitle = objLoadCombination.Title
            End If
            If objLoadCombination.UF_shear_stress > mMaxUFvalueShear Then
                mMaxUFvalueShear = objLoadCombination.UF_shear_stress
                mMaxUFtitleShear = objLoadCombination.Title
            End If
        Next

    End Sub

    Private Sub Run_Batch()
        Dim chr As String = ""
        Dim infileindex As Int16 = mFreeFileTempInput

        mcLoadCombinations = New Collection

        ' ReadRingData returns, through chr, the LOADCOMB line it stopped on. Each reader hands
        ' back the next LOADCOMB or NEWRING line for this loop to dispatch.
        ReadRingData(infileindex, chr)

        Do
            If InStr(chr.ToUpper.Trim, "LOADCOMB") > 0 Then
                ReadAnalyseLoadCombination(infileindex, chr)
            ElseIf InStr(chr.ToUpper.Trim, "NEWRING") > 0 Then
                ReadRingData(infileindex, chr)
            End If
        Loop Until EOF(infileindex)

        FileClose(infileindex)
    End Sub

    Private Sub ReadRingData(ByVal f As Int16, ByRef Returncurrentinputline As String)

        Dim chr As String
        Dim strarr As String()
        Dim bolsuccess As Boolean = False

        '****************************************************************************************************************
        'Read the ring data and the first restraint 
        '****************************************************************************************************************
        '
        'Get past the 'NEWRING' line and its title
        '

        mRingTitle = ""
        ' On the first ring the keyword line has already been read. For later rings the NEWRING
        ' line was read by ReadAnalyseLoadCombination. So the next non-comment line is always the
        ' title.
        Do
            chr = LineInput(f)
            If Not (chr.Trim.StartsWith("*") Or chr.Length = 0) Then
                mRingTitle = chr  'this is ring title line
            End If
        Loop Until mRingTitle.Length > 0

        '
        'Then get the ring design stresses
        '

        mFallow = 0
        Do
            chr = LineInput(f)
            If Not (chr.Trim.StartsWith("*") Or chr.Length = 0) Then
                ' Val reads only the leading number, so "355 * comment" gives 355. Lines that give
                ' zero or less are skipped and the next line is tried.
                mFallow = Val(chr)  'ring F allowable
            End If
        Loop Until mFallow > 0

        '
        'Get the ring OD
        '

        mRingOD = 0
        Do
            chr = LineInput(f)
            If Not (chr.Trim.StartsWith("*") Or chr.Length = 0) Then
                mRingOD = Val(chr)  'ring OD
            End If
        Loop Until mRingOD > 0

        '
        'Then get the ring W_out and T_out
        '

        strarr = Nothing

        bolsuccess = False
        Do
            chr = LineInput(f)
            If Not (chr.Trim.StartsWith("*") Or chr.Length = 0) Then
                ' Both numbers must be present, or strarr(1) does not exist. This is why the
                ' example file asks for zero values. The line must also start with the first
                ' number, because leading whitespace yields an empty first element and shifts the
                ' fields.
                strarr = Regex.Split(chr, "\s+")  'ring W_out and T_out
                mW_out = Val(strarr(0))
                mT_out = Val(strarr(1))
                bolsuccess = True
            End If
        Loop Until bolsuccess

        '
        'Then get the ring H_web and T_web
        '

        strarr = Nothing

        bolsuccess = False
        Do
            chr = LineInput(f)
            If Not (chr.Trim.StartsWith("*") Or chr.Length = 0) Then
                strarr = Regex.Split(chr, "\s+")  'ring H_web and T_web
                mH_web = Val(strarr(0))
                mT_web = Val(strarr(1))
                bolsuccess = True
            End If
        Loop Until bolsuccess

        '
        'Then get the ring W_in and T_in
        '

        strarr = Nothing

        bolsuccess = False
        Do
            chr = LineInput(f)
            If Not (chr.Trim.StartsWith("*") Or chr.Length = 0) Then
                strarr = Regex.Split(chr, "\s+")  'ring W_in and T_in
                mW_in = Val(strarr(0))
                mT_in = Val(strarr(1))
                bolsuccess = True
            End If
        Loop Until bolsuccess

        'This next section reads the restraints following on from above.
        '
        'READ THE FIRST RESTRAINT IF THIS IS A 2D CASE
        '
        If mIs2Danalysis Then

            'Do this only if the 2D analysis option has been selected


            'NOTE there is only ONE 2D analysis model but there are several load cases
            'Therefore the supports only need to be set once.
            'However if there are changes in the supports for specific load combinations, then these changes would 
            'need to be included in the load combination in order to vary the support conditions from the rings defined in
            'this section.

            mcRestraints = New Collection

            ' Every line before an exact RESTRAINT line is discarded, including any LOADCOMB. So
            ' for 2D, RESTRAINT must come before the ring's first load combination. Reaching end
            ' of file makes LineInput throw.
            Try 'look for restraints for the first time
                Do
                    chr = LineInput(f)
                    If chr.Trim.StartsWith("*") Then chr = "*"
                    'pick up any comment line
                Loop Until chr.ToUpper.Trim = "RESTRAINT"
                'so at this point we have found the first restraint input line

            Catch ex As Exception
                ' The rest of the file has been read, so returning an empty line ends this batch run.
                MsgBox("No restraint input data found. Please check the input file.", vbCritical)
                Returncurrentinputline = ""
                Exit Sub
            End Try


            Do
                chr = LineInput(f) 'go look at the line after the restraint line
                ' Restraint rows are read up to the first LOADCOMB line. That line is returned to
                ' the caller so the combination is not lost.
                If (chr.Trim.StartsWith("*") Or InStr(chr.ToUpper.Trim, "LOADCOMB") > 0 Or chr.Length = 0) Then
                    'this is a comment line so skip
                Else
                    strarr = Regex.Split(chr, "\s+")
                    Dim Restraint As New cRestraint()
                    ' Theta is rounded to whole degrees. The condition text (Fix or pin) is stored
                    ' as typed.
                    Restraint.Theta = CInt(Val(strarr(0)))
                    Restraint.Condition = strarr(1)
                    mcRestraints.Add(Restraint)
                End If
            Loop Until InStr(chr.ToUpper.Trim, "LOADCOMB") > 0

            '
            'Now exit the ring data routine

        Else
            'This is for Roark rings
            'Skip the restraint data if there is any.
            Do
                ' For Roark every line up to the first LOADCOMB is discarded, so a RESTRAINT block
                ' in a Roark file is ignored.
                chr = LineInput(f) 'go look at the line after the restraint line
                If (chr.Trim.StartsWith("*") Or InStr(chr.ToUpper.Trim, "LOADCOMB") > 0 Or chr.Length = 0) Then
                    'this is a comment line so skip
                Else

                End If
            Loop Until InStr(chr.ToUpper.Trim, "LOADCOMB") > 0

        End If

        Returncurrentinputline = chr

    End Sub

    Private Sub ReadAnalyseLoadCombination(ByVal f As Int16, ByRef currentinputstring As String)

        Dim currentcombinedloadcaseindex As Int16
        Dim chr As String
        Dim myloadcomb As New cLoadCombination
        Dim myloadcase As cLoadCase = Nothing
        Dim chrtitle As String

        chr = currentinputstring

        ' InStr is 1-based. For "LOADCOMB load comb 1 title" it returns 1.
        currentcombinedloadcaseindex = CShort(InStr(chr.ToUpper.Trim, "LOADCOMB"))


        ' This skips the 8 keyword characters plus one separator. In the example, Mid from
        ' position 10 gives "load comb 1 title".
        chrtitle = Mid(chr, currentcombinedloadcaseindex + 9)
        'must read the following line even if not required 
        'to ensure that the file pointer is moved to the correct place for the less than 5 figure lines
        chr = LineInput(f)

        myloadcomb.Title = chrtitle

        ' LineInput throws when it reads past the last line. The catch ends the final combination,
        ' and the cases added so far are still analysed. currentinputstring then keeps the
        ' LOADCOMB line, and Run_Batch stops on EOF.
        Try
            Do
                ' If a LOADCOMB or NEWRING line follows immediately, the combination has no load
                ' cases.
                If InStr(chr.ToUpper.Trim, "NEWRING") > 0 Or InStr(chr.ToUpper.Trim, "LOADCOMB") > 0 Then
                    'Just remain in this loop
                Else
                    'Keep adding load cases to this load combination
                    Try
                        AddLoadCase(chr, myloadcomb)
                    Catch exLine As Exception
                        MsgBox(chrtitle & "   Load case line not read: " & chr, vbCritical, "INPUT ERROR")
                    End Try
                    'then read a new line from the file
                    chr = LineInput(f)
                End If
            Loop Until InStr(chr.ToUpper.Trim, "NEWRING") > 0 Or InStr(chr.ToUpper.Trim, "LOADCOMB") > 0
            'this is the END of the load case section
            currentinputstring = chr

        Catch ex As Exception
            'nothing

        End Try


        If mIs2Danalysis Then
            AnalyseLoadComb2D(myloadcomb)
        Else
            'We do not need to inform the user that the rings maybe strong axis or weak axis bending
            'We therefore do not need to see the M_inplane_only or the M_outofplane_only
            'all we need to provide is the resultant
            AnalyseRoark(myloadcomb)
        End If
    End Sub

    Private Sub AddLoadCase(ByVal inp As String, ByRef loadcomb As cLoadCombination)

        Dim vals As String()
        vals = Nothing

        ' Five fields are read by position: case, load, theta, phi, phase. Fewer fields raise an
        ' exception, which the caller reports before skipping that line.
        vals = Regex.Split(inp, "\s+")

        Dim loadcase As New cLoadCase

        loadcase.LoadCase = CInt(Val(vals(0)))
        loadcase.Load_W = Val(vals(1))
        ' Theta, Phi and Phase are rounded to whole degrees by CInt. Load_W keeps its fraction.
        loadcase.Theta = CInt(Val(vals(2)))
        loadcase.Phi = CInt(Val(vals(3)))
        loadcase.Phase = CInt(Val(vals(4)))
        ' A case that fails its check is dropped after its message, and the rest of the
        ' combination still runs.
        If DataCheckOK(loadcase) Then
            loadcomb.AddLoadCase(loadcase)
        End If

    End Sub

    Private Function DataCheckOK(lc As cLoadCase) As Boolean

        If mIs2Danalysis Then
            Return DataCheckOK_2D(lc)
        Else
            Return DataCheckOK_ROARK(lc)
        End If

    End Function

    Private Function DataCheckOK_ROARK(lc As cLoadCase) As Boolean
        Dim b As String = ""
        With lc
            ' Each failing test overwrites b, so only the last failure found is reported.
            If (.Load_W = 0) Then
                b = "For case " & .LoadCase & ".   Load = 0"
            End If
            If (.Theta < 0 Or .Theta > 360) Then
                b = "For case " & .LoadCase & "   0 <= Theta <= 360"
            End If
            'Allowable theta depend on the case number
            Select Case .LoadCase
                Case 2, 5, 420
                    ' Theta = 0 is accepted here, as the message shows 0 <= Theta.
                    If (.Theta < 0 Or .Theta > 180) Then
                        b = "For case " & .LoadCase & ".    0 <= Theta <= 180"
                    End If
                Case 12, 1220
                    ' calc_case_12 divides by Sin(Theta), so Theta = 0 stays out.
                    If (.Theta <= 0 Or .Theta > 180) Then
                        b = "For case " & .LoadCase & ".    0 < Theta <= 180"
                    End If

                Case 8, 9, 920, 820
                    If (.Theta < 90 Or .Theta > 180) Then
                        b = "For case " & .LoadCase & ".   90 <= Theta <= 180"
                    End If

                ' These cases and any unlisted case number get only the general 0 to 360 Theta
                ' check.
                Case 18, 19, 20, 1820
                    'These just use the main line here
                    'Others modify these inplane bending loads with the 6/7/8/9 cases
                    'Do Not test here
            End Select

            'Angle phi is allowed in case 18 (P & M ) only
            If .LoadCase = 18 Then
                If .Phi < 0 Or .Phi > 360 Then
                    b = "For case " & .LoadCase & ".   0 <= Phi <= 360"
                End If
            End If

            If (.Phase < 0 Or .Phase > 360) Then
                b = "For case " & .LoadCase & ".   0 <= Phase <= 360"
            End If
        End With

        '*****************************************

        If b.Length > 0 Then
            MsgBox(lc.Title & "   " & b, vbCritical, "INPUT ERROR")
            DataCheckOK_ROARK = False
            GoTo exitDataCheckOK
        End If

        DataCheckOK_ROARK = True

exitDataCheckOK:
    End Function
End Class
