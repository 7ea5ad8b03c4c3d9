' Checks the pile, soil, dynamic-load and slab entries on the form, lists any problems, runs the
' pile foundation calculation and sends results to Word. Each check method adds messages through
' DisplayListError or DisplayListWarning and sets its ByRef haveerror flag from the number of
' items in lstErrors. CheckPilesSoilData and CheckDynamicData clear lstErrors first, but
' CheckSlabCoordinates does not, so its count also includes any errors already listed. RunPiles
' reads the text boxes into a cDynamicFoundation, runs it and writes its report into txtResults.
' WriteToWord then pastes that text into a new Word document through the clipboard.
#Region "Imports"

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports UserData_NET.cUserDataClass

#End Region

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Code for Microsoft Word Export "

    ''' <summary>
    ''' Types the mass and inertia results held in mResultsObject into Word at the current selection
    ''' of mobjWord. That object must already refer to a running Word instance with an open
    ''' document. The local object created in WriteToWord is not that one.
    ''' </summary>
    Private Sub PrintMassesWord()

        ' header row
        mobjWord.selection.Paragraphs(1).tabstops.clearall()
        ' Word measures tab positions in points, so the X, Y and Z columns start at 144 and 288
        ' points. The first paragraph's stops are cleared first so that stops left from earlier
        ' text do not shift the columns.
        mobjWord.selection.Paragraphs.tabstops.Add(position:=144)
        mobjWord.selection.Paragraphs.tabstops.Add(position:=288)


        With mResultsObject

            'output the masses 
            mobjWord.selection.font.Bold = True
            mobjWord.selection.typetext("Masses and their Centre of gravity (CofG) coordinates" & vbNewLine)
            mobjWord.selection.font.Bold = False
            ' Mass is written with default number formatting, while the coordinates below are
            ' fixed to three decimals (for example, 1.5 prints as 1.500).
            mobjWord.selection.typetext(.EquipmentSystemMass.Description & "   = " & .EquipmentSystemMass.Mass & vbNewLine)

            mobjWord.selection.typetext("X = " & Format(.EquipmentSystemMass.XCoordinate, "0.000") & vbTab & _
                "Y = " & Format(.EquipmentSystemMass.YCoordinate, "0.000") & _
                vbTab & "Z = " & Format(.EquipmentSystemMass.ZCoordinate, "0.000") & vbNewLine)

            mobjWord.selection.typetext(.FoundationSystemMass.Description & "   = " & .FoundationSystemMass.Mass & vbNewLine)

            mobjWord.selection.typetext("X = " & Format(.FoundationSystemMass.XCoordinate, "0.000") & vbTab & _
                "Y = " & Format(.FoundationSystemMass.YCoordinate, "0.000") & _
                vbTab & "Z = " & Format(.FoundationSystemMass.ZCoordinate, "0.000") & vbNewLine)

            mobjWord.selection.typetext(.TotalSystemMass.Description & "   = " & .TotalSystemMass.Mass & vbNewLine)

            mobjWord.selection.typetext("X = " & Format(.TotalSystemMass.XCoordinate, "0.000") & vbTab & _
                "Y = " & Format(.TotalSystemMass.YCoordinate, "0.000") & _
                vbTab & "Z = " & Format(.TotalSystemMass.ZCoordinate, "0.000") & vbNewLine)

        End With

        With mResultsObject.StaticLoadSystemMass
            mobjWord.selection.typetext("Rotation point." & vbNewLine)
            mobjWord.selection.typetext("X = " & Format(.XcoordRotationPoint, "0.000") & vbTab & _
                "Y = " & Format(.YcoordRotationPoint, "0.000") & _
                vbTab & "Z = " & Format(.ZcoordRotationPoint, "0.000") & vbNewLine)

            mobjWord.selection.typetext("Mass moments of inertia of Equipment + Foundation about their Centre of Mass (C of G)." & vbNewLine)

            ' The named format "scientific" prints each moment of inertia in exponent form, for
            ' example 12345 becomes 1.23E+04, so that large and small values fit the tab columns.
            mobjWord.selection.typetext("Ixx = " & Format(.IxxMassCoG, "scientific") & _
                vbTab & "Iyy = " & Format(.IyyMassCoG, "scientific") & _
                vbTab & "Izz = " & Format(.IzzMassCoG, "scientific") & vbNewLine)

            mobjWord.selection.typetext("Mass moments of inertia of Equipment + Foundation about the point of rotation." & vbNewLine)

            mobjWord.selection.typetext("Ixx = " & Format(.IxxMassRotationPoint, "scientific") & _
                vbTab & "Iyy = " & Format(.IyyMassRotationPoint, "scientific") & _
                vbTab & "Izz = " & Format(.IzzMassRotationPoint, "scientific") & vbNewLine)
        End With

    End Sub


#End Region

#Region " Error Checking "

    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text and reads only the leading number, so "abc"
    ''' counts as missing and "12kN" counts as 12. Only the first four pile and soil boxes are
    ''' checked; the distance to fixity box is not.
    ''' </summary>
    Private Sub CheckPilesSoilData(ByRef haveerror As Boolean)

        ' Clearing first means the count tested at the end covers only the messages added here.
        DisplayListError(lstErrors, "CLEAR")

        haveerror = False

        ' check that the soil/pile data is present
        If Val(txtPileSoilProps_0.Text) <= 0 Then
            DisplayListError(lstErrors, "No vertical pile stiffness entered.")
        End If
        If Val(txtPileSoilProps_1.Text) <= 0 Then
            DisplayListError(lstErrors, "No horizontal pile stiffness entered.")
        End If
        If Val(txtPileSoilProps_2.Text) <= 0 Then
            DisplayListError(lstErrors, "No vertical group factor entered.")
        End If
        If Val(txtPileSoilProps_3.Text) <= 0 Then
            DisplayListError(lstErrors, "No horizontal group factor entered.")
        End If

        If lstErrors.Items.Count > 0 Then haveerror = True

    End Sub
    ''' <summary>
    ''' Each dynamic load box is paired with the frequency box of the same suffix. Suffixes 0, 2 and
    ''' 4 are Px, Py and Pz, and 1, 3 and 5 are Mx, My and Mz. A positive load with a zero, empty or
    ''' non-numeric frequency is an error. haveerror is only ever set to True here, so when no error
    ''' is found the caller's value stays as it was.
    ''' </summary>
    Private Sub CheckDynamicData(ByRef haveerror As Boolean)

        ' dynERR starts as Nothing, and Len of Nothing is 0. It becomes non-empty only if one of
        ' the twelve boxes below holds text.
        Dim dynERR As String
        DisplayListError(lstErrors, "CLEAR")
        DisplayListWarning(lstWarnings, "CLEAR")

        ' check the exciting frequencies entered correctly
        If Val(txtForcingLoads_0.Text) > 0 Then
            If Val(txtforcingFreq_0.Text) <= 0 Then DisplayListError(lstErrors, "Px applied but no frequency entered")
        End If

        If Val(txtForcingLoads_2.Text) > 0 Then
            If Val(txtforcingFreq_2.Text) <= 0 Then DisplayListError(lstErrors, "Py applied but no frequency entered")
        End If

        If Val(txtForcingLoads_4.Text) > 0 Then
            If Val(txtforcingFreq_4.Text) <= 0 Then DisplayListError(lstErrors, "Pz applied but no frequency entered")
        End If

        If Val(txtForcingLoads_1.Text) > 0 Then
            If Val(txtforcingFreq_1.Text) <= 0 Then DisplayListError(lstErrors, "Mx applied but no frequency entered")
        End If

        If Val(txtForcingLoads_3.Text) > 0 Then
            If Val(txtforcingFreq_3.Text) <= 0 Then DisplayListError(lstErrors, "My applied but no frequency entered")
        End If

        If Val(txtForcingLoads_5.Text) > 0 Then
            If Val(txtforcingFreq_5.Text) <= 0 Then DisplayListError(lstErrors, "Mz applied but no frequency entered")
        End If

        If lstErrors.Items.Count > 0 Then haveerror = True

        'check to see if data is entered in any of the driving functions
        If Len(txtForcingLoads_0.Text) > 0 Then dynERR = "pp"
        ' Only the length of the text is tested, so a box holding "0" still counts as entered data
        ' and suppresses the warning.
        If Len(txtforcingFreq_0.Text) > 0 Then dynERR = "pp"
        If Len(txtForcingLoads_1.Text) > 0 Then dynERR = "pp"
        If Len(txtforcingFreq_1.Text) > 0 Then dynERR = "pp"
        If Len(txtForcingLoads_2.Text) > 0 Then dynERR = "pp"
        If Len(txtforcingFreq_2.Text) > 0 Then dynERR = "pp"
        If Len(txtForcingLoads_3.Text) > 0 Then dynERR = "pp"
        If Len(txtforcingFreq_3.Text) > 0 Then dynERR = "pp"
        If Len(txtForcingLoads_4.Text) > 0 Then dynERR = "pp"
        If Len(txtforcingFreq_4.Text) > 0 Then dynERR = "pp"
        If Len(txtForcingLoads_5.Text) > 0 Then dynERR = "pp"
        If Len(txtforcingFreq_5.Text) > 0 Then dynERR = "pp"


        ' This is only a warning: it goes to lstWarnings and does not set haveerror.
        If Len(dynERR) <= 0 Then
            DisplayListWarning(lstWarnings, "No dynamic data entered.")
        Else
        End If

    End Sub
#End Region

#Region " Run a calculation "
    ''' <summary>
    ''' Loads the form's inputs into a new cDynamicFoundation and runs the pile solution. The
    ''' object's CalculationDetails text is then shown in txtResults, which is what WriteToWord
    ''' later exports.
    ''' </summary>
    Private Sub RunPiles()

        Dim oDynFnd As New cDynamicFoundation

        oDynFnd = New cDynamicFoundation

        With oDynFnd
            ' Input the general data required to run a calculation 
            ' these do not change during boundary range calculations
            .GravitationalAcceleration = mGravity
            .CollectionPileObjects = mcolPileObjects
            .DataPoints = mcolDataPoints

            ' load the pile and soil properties direct into the cDyn Fnd object
            .PileVerticalStiffness = Val(txtPileSoilProps_0.Text)
            .PileHorizontalStiffness = Val(txtPileSoilProps_1.Text)
            .PileGroupFactorVertical = Val(txtPileSoilProps_2.Text)
            .PileGroupFactorHorizontal = Val(txtPileSoilProps_3.Text)
            .DistanceToPileFixity = Val(txtPileSoilProps_4.Text)

            '/////////////////////////////////////////////////////////////////////////////////////////
            '   External loads and frequencies
            '/////////////////////////////////////////////////////////////////////////////////////////
            ' 20101202, collect static + dynamic forces together
            mPx = (Val(txtForcingLoads_0.Text) + Val(txtForcingLoads_6.Text))
            mPy = (Val(txtForcingLoads_2.Text) + Val(txtForcingLoads_8.Text))
            mPz = (Val(txtForcingLoads_4.Text) + Val(txtForcingLoads_10.Text))
            mMxx = (Val(txtForcingLoads_1.Text) + Val(txtForcingLoads_7.Text))
            mMyy = (Val(txtForcingLoads_3.Text) + Val(txtForcingLoads_9.Text))
            mMzz = (Val(txtForcingLoads_5.Text) + Val(txtForcingLoads_11.Text))

            .External_Px = mPx
            .External_Py = mPy
            .External_Pz = mPz
            .External_Mx = mMxx
            .External_My = mMyy
            .External_Mz = mMzz

            ' convert the entered frequencies to angular frequencies (x 2 pi)
            .External_fPx = Val(txtforcingFreq_0.Text) * mTwoPi
            .External_fPy = Val(txtforcingFreq_2.Text) * mTwoPi
            .External_fPz = Val(txtforcingFreq_4.Text) * mTwoPi
            .External_fMx = Val(txtforcingFreq_1.Text) * mTwoPi
            .External_fMy = Val(txtforcingFreq_3.Text) * mTwoPi
            .External_fMz = Val(txtforcingFreq_5.Text) * mTwoPi

            ' collect the masses 
            .CollectionMassObjects = mcolMassObjects

            '-----------------------------------------------------------------
            .Run_PileSolution()

            Debug.Print(.CalculationDetails)

            txtResults.Text = .CalculationDetails

        End With    ' odynfnd

        oDynFnd = Nothing

    End Sub

#End Region


    ''' <summary>
    ''' "CLEAR", in any letter case, is a command rather than a message. It hides the list and its
    ''' caption and empties the items. Any other text makes both visible and is appended as a new
    ''' item, so a message whose text is "clear" can never be listed. The caption shown or hidden is
    ''' always lbl_lstErrors, whatever list is passed.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As Windows.Forms.ListBox, ByRef txt As String)

#Region "Code Modification History"

        ' 1      - 20100331 - Created sub

#End Region

        'Purpose: Put the passed string into the first available row in the passed list 

        With lst    ' this is the list box object
            If UCase(txt) = "CLEAR" Then
                lbl_lstErrors.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                lbl_lstErrors.Visible = True
                .BackColor = White
                .ForeColor = Black
                .Visible = True

                .Items.Add(txt)

            End If
        End With

    End Sub

    ''' <summary>
    ''' Works the same way as DisplayListError but for warnings. "CLEAR" in any case hides and
    ''' empties the list, and any other text is appended. It always toggles Lbl_LstWarnings,
    ''' whichever list is passed.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As Windows.Forms.ListBox, ByRef txt As String)

#Region "Code Modification History"

        ' 1      - 20100331 - Created function

#End Region

        'Purpose: Put the passed string into the first available row in the passed list 

        With lst    ' this is the list box object
            If UCase(txt) = "CLEAR" Then
                Lbl_LstWarnings.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                Lbl_LstWarnings.Visible = True
                .BackColor = White
                .ForeColor = Black
                .Visible = True

                .Items.Add(txt)

            End If
        End With

    End Sub

    Private Sub WriteToWord()

#Region "Code Modification History"

        ' 1      - 20100411 - user could not see text as black background : wrote to word using the following chages
        '-----------------------------------------------------------------------------------------
        ' setting the  text box attribute to item1 BACKCOLOR to WHITE, IN txtresults showed in black or any other colour
        '  setting the format to RTF CâSEABLE IN bOTH CAST AND BY WORD PADE.
        ' 2 - 20101122 - no change in code, just updated the header

#End Region


        ' This local variable hides any form-level variable of the same name, so the Word instance
        ' started here is not the one PrintMassesWord writes to.
        Dim mobjWord As Object
        ' Late binding through COM starts Word, so Word must be installed on the machine, and
        ' calls on mobjWord are resolved only at run time.
        mobjWord = VB.CreateObject("Word.application")

        'display the report in word
        mobjWord.Visible = True

        'add a document so one exists when we paste our results into it
        mobjWord.Documents.Add()

        ' The report is moved through the system clipboard, so whatever the user had copied is
        ' replaced by the contents of txtResults.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(txtResults.Text)
        mobjWord.selection.Paste()

    End Sub

    ''' <summary>
    ''' Rebuilds mcolSlabCoordinates as a new 1-based Collection of four corner nodes with IDs 1 to
    ''' 4, all at z = 0. CheckSlabCoordinates reads these nodes by position.
    ''' </summary>
    Private Sub ReadSlabCoordinates()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' J1 ' wrote code to read the slab coordinates
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim ndSlab As cNode

        mcolSlabCoordinates = New Collection

        ' When typed coordinates are used, the nodes take the X and Y box pairs in order, 0/1
        ' through 6/7, without any reordering.
        If mUseSlabCoordinates = True Then
            ' user has entered slab coordinates

            ndSlab = New cNode
            ndSlab.ID = 1
            ndSlab.X = Val(txtSlabCoord_0.Text)
            ndSlab.Y = Val(txtSlabCoord_1.Text)
            ndSlab.z = 0
            mcolSlabCoordinates.Add(ndSlab)

            ndSlab = New cNode
            ndSlab.ID = 2
            ndSlab.X = Val(txtSlabCoord_2.Text)
            ndSlab.Y = Val(txtSlabCoord_3.Text)
            ndSlab.z = 0
            mcolSlabCoordinates.Add(ndSlab)

            ndSlab = New cNode
            ndSlab.ID = 3
            ndSlab.X = Val(txtSlabCoord_4.Text)
            ndSlab.Y = Val(txtSlabCoord_5.Text)
            ndSlab.z = 0
            mcolSlabCoordinates.Add(ndSlab)

            ndSlab = New cNode
            ndSlab.ID = 4
            ndSlab.X = Val(txtSlabCoord_6.Text)
            ndSlab.Y = Val(txtSlabCoord_7.Text)
            ndSlab.z = 0
            mcolSlabCoordinates.Add(ndSlab)

        Else
            ' use the Lx and Ly values
            ndSlab = New cNode
            ndSlab.ID = 1
            ndSlab.X = -Val(txtSlabL_0.Text) / 2
            ndSlab.Y = -Val(txtSlabL_1.Text) / 2
            ndSlab.z = 0
            mcolSlabCoordinates.Add(ndSlab)

            ndSlab = New cNode
            ndSlab.ID = 2
            ndSlab.X = -Val(txtSlabL_0.Text) / 2
            ndSlab.Y = Val(txtSlabL_1.Text) / 2
            ndSlab.z = 0
            mcolSlabCoordinates.Add(ndSlab)

            ndSlab = New cNode
            ndSlab.ID = 3
            ndSlab.X = Val(txtSlabL_0.Text) / 2
            ndSlab.Y = Val(txtSlabL_1.Text) / 2
            ndSlab.z = 0
            mcolSlabCoordinates.Add(ndSlab)

            ndSlab = New cNode
            ndSlab.ID = 4
            ndSlab.X = Val(txtSlabL_0.Text) / 2
            ndSlab.Y = -Val(txtSlabL_1.Text) / 2
            ndSlab.z = 0
            mcolSlabCoordinates.Add(ndSlab)
        End If

    End Sub

    ''' <summary>
    ''' Collection items 1 to 4 are read as SW, SE, NE and NW. Two pairs of side lengths must match
    ''' exactly and be positive. Because the comparison is exact on Doubles, typed corners must
    ''' match to the last digit.
    ''' </summary>
    Private Sub CheckSlabCoordinates(ByRef haveerror As Boolean)

        ' this checks the slab extents are the same i.e. Lx and Ly. 
        Dim ndSW As cNode
        Dim ndSE As cNode
        Dim ndNE As cNode
        Dim ndNW As cNode
        Dim Ly21 As Double    ' these are used to test the orthogonality of the slab/pile cap
        Dim Lx21 As Double
        Dim Ly43 As Double
        Dim lx34 As Double

        ndSW = New cNode
        ndSE = New cNode
        ndNE = New cNode
        ndNW = New cNode
        ' The New cNode objects above are replaced by the collection items. This call is what
        ' rebuilds the collection from the current text boxes.
        ReadSlabCoordinates()

        ndSW = mcolSlabCoordinates.Item(1)
        ndSE = mcolSlabCoordinates.Item(2)
        ndNE = mcolSlabCoordinates.Item(3)
        ndNW = mcolSlabCoordinates.Item(4)

        ' Using the Lx = 4, Ly = 6 rectangle: Ly21 = 2 - (-2) = 4 and Ly43 = 2 - (-2) = 4, Lx21 =
        ' 3 - (-3) = 6 and lx34 = 3 - (-3) = 6. No errors are added.
        Ly21 = ndNE.X - ndSE.X
        Ly43 = ndNW.X - ndSW.X
        Lx21 = ndSE.Y - ndSW.Y
        lx34 = ndNE.Y - ndNW.Y

        If Ly21 <> Ly43 Then
            DisplayListError(lstErrors, "Slab Lx not equal")
        End If

        If Lx21 <> lx34 Then
            DisplayListError(lstErrors, "Slab Ly not equal")
        End If

        If Ly21 <= 0 Then
            DisplayListError(lstErrors, "Slab Lx <= zero")
        End If

        If Lx21 <= 0 Then
            DisplayListError(lstErrors, "Slab Ly <= zero")
        End If

        ' lstErrors is not cleared in this method, so errors listed by an earlier check also set
        ' haveerror here.
        If lstErrors.Items.Count > 0 Then haveerror = True

    End Sub


End Class
