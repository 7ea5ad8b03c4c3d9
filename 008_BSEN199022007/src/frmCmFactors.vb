' Computes moment factors Cmy and Cmz for a member and writes the chosen ones into properties of
' frmMain. With no load between restraints, one factor comes from the two end moments the user
' types, and the moment diagram is drawn. With a load between restraints, each axis factor comes
' from the axial stress compared with that axis's Euler stress, using the values set through the
' write-only properties. mHaveValidResult links the parts: only the two Cm routines set it, and
' Apply refuses to copy values without it. The property values must be set before the loaded
' option is checked, because checking it calculates at once.
Option Strict Off
Option Explicit On
Friend Class frmCmFactors
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each optCm handler sets exactly one of these three flags and clears the other two; while
    ''' none is set, Apply shows "No Cm selected".
    ''' </summary>
    Private mUseCmY As Boolean
    Private mUseCmZ As Boolean
    Private mUseCmBoth As Boolean
    ''' <summary>
    ''' Chooses which Cm routine Calculate runs and how Apply fills mCmy and mCmz.
    ''' </summary>
    Private mHaveTransverseLoad As Boolean
    'Output variables
    Private mCmy As Double
    ''' <summary>
    ''' This single end-moment factor is copied into mCmy or mCmz only at Apply time, and only when
    ''' there is no transverse load.
    ''' </summary>
    Private mCM As Double
    Private mCmz As Double
    Private mNsd As Double
    Private mArea As Double
    Private mkLy As Double
    Private mkLz As Double
    Private mry As Double
    Private mrz As Double
    Private mMomentEnd1 As Double
    Private mMomentEnd2 As Double
    ''' <summary>
    ''' Cleared when Calculate starts, when either moment text changes and when the unloaded option
    ''' is chosen.
    ''' </summary>
    Private mHaveValidResult As Boolean

    ''' <summary>
    ''' Pi to four decimals, used squared in the Euler stress pi^2*E/(kL/r)^2.
    ''' </summary>
    Private Const mPi As Double = 3.1416

    Private Const mEyoung As Integer = 210000


    ''' <summary>
    ''' A negative value is treated as tension by CmTransverseLoad; it is multiplied by 1000 and
    ''' then divided by Area.
    ''' </summary>
    Public WriteOnly Property NcSd() As Double
        Set(ByVal Value As Double)
            mNsd = Value
        End Set
    End Property


    Public WriteOnly Property Area() As Double
        Set(ByVal Value As Double)
            mArea = Value
        End Set
    End Property


    ''' <summary>
    ''' Zero or negative skips the y-axis Euler check, and Cmy becomes 0.85.
    ''' </summary>
    Public WriteOnly Property kLy() As Double
        Set(ByVal Value As Double)
            mkLy = Value
        End Set
    End Property


    Public WriteOnly Property kLz() As Double
        Set(ByVal Value As Double)
            mkLz = Value
        End Set
    End Property


    Public WriteOnly Property ry() As Double
        Set(ByVal Value As Double)
            mry = Value
        End Set
    End Property


    Public WriteOnly Property rz() As Double
        Set(ByVal Value As Double)
            mrz = Value
        End Set
    End Property
    ''' <summary>
    ''' Index 0 closes the form, 1 calculates and 2 applies; the error label is cleared before each
    ''' action.
    ''' </summary>
    Private Sub cmdButtonClick(ByVal Index As Short)
        DisplayError("CLEAR")
        Select Case Index
            Case 0 'Cancel
                Me.Close()
            Case 1 'Calculate
                mHaveValidResult = False
                If mHaveTransverseLoad = True Then
                    'Load between restaints
                    CmTransverseLoad()
                Else
                    'Load not between restraints
                    mMomentEnd1 = Val(txtMoments_0.Text)
                    mMomentEnd2 = Val(txtMoments_1.Text)
                    ' This guard also keeps the ratio in CmNoTransverseLoad and the drawing scale
                    ' from dividing by zero.
                    If mMomentEnd1 = 0 And mMomentEnd2 = 0 Then
                        DisplayError("No moments")
                        Beep()
                        Exit Sub
                    End If


                    'Initialise the error display to nothing
                    lblError.Visible = False

                    CmNoTransverseLoad()
                    DrawMoments(picMoments)
                    ' Calculate then stays disabled until one of the moment texts changes.
                    DisableCalculateButton()
                End If
            Case 2 'Apply Cm factors to main form
                If mHaveValidResult = True Then
                    ' Takes the first flag that is true, checked in the order both, y, z.
                    Select Case True 'Now insert Cm values into calling form ie the main form
                        Case mUseCmBoth
                            ' Without a transverse load, both axes get the same end-moment factor;
                            ' with one, each axis keeps its own Euler-based value.
                            If mHaveTransverseLoad = False Then
                                mCmy = mCM
                                mCmz = mCM
                            End If
                            frmMain.CmyBSEN19902 = mCmy
                            frmMain.CmzBSEN19902 = mCmz
                            Me.Close()

                        Case mUseCmY
                            If mHaveTransverseLoad = False Then
                                mCmy = mCM

                            End If
                            frmMain.CmyBSEN19902 = mCmy
                            Me.Close()

                        Case mUseCmZ
                            If mHaveTransverseLoad = False Then

                                mCmz = mCM
                            End If
                            frmMain.CmzBSEN19902 = mCmz
                            Me.Close()
                        Case Else
                            Beep()
                            DisplayError("No Cm selected")
                    End Select

                Else
                    DisplayError("No valid calculation performed")
                End If

        End Select
        'Display command button and make active
        If mHaveValidResult = True Then
            Me.cmdApply.Enabled = True
        End If

    End Sub
    Private Sub DisableCalculateButton()
        Me.cmdCalculate.Enabled = False
        cmdApply.Enabled = True
    End Sub
    ''' <summary>
    ''' Draws the member axis and a straight-line moment diagram into a new bitmap. The larger end
    ''' moment is scaled to 45% of the box height. Example: with moments 100 and -50 in a box 200
    ''' high, the scale is 0.45*200/100 = 0.9, so the ends plot at 90 and -45.
    ''' </summary>
    Private Sub DrawMoments(ByVal pic As System.Windows.Forms.PictureBox)
        Dim bmpMoments As System.Drawing.Bitmap
        bmpMoments = New System.Drawing.Bitmap(pic.Width, pic.Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

        Dim gr As Graphics
        gr = Graphics.FromImage(bmpMoments)

        gr.Clear(Color.White)

        Dim Pen, Reinforcement, Main, Secondary As Pen

        Pen = New Pen(Color.Black, 0.0!)
        Reinforcement = New Pen(Color.Red, 0.0!)
        Main = New Pen(Color.Red, 0.0!)
        Main.DashStyle = Drawing2D.DashStyle.Dash
        Secondary = New Pen(Color.Blue, 0.0!)

        Dim Font As System.Drawing.Font
        Dim Brush As System.Drawing.SolidBrush
        Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        Brush = New SolidBrush(Color.Black)

        'Translate coordinates so that (0, 0) coordinates coresponds
        'to 0.1 * Image.Width, Image.Height / 2
        gr.TranslateTransform(CSng(0.1 * bmpMoments.Width), CSng(bmpMoments.Height / 2))

        Dim X1, Y1, X2, Y2 As Single
        Dim LengthDrawing As Single
        ' The 10% left offset plus 90% of the width puts end 2 at the right edge.
        LengthDrawing = CSng(pic.Width * 0.9)
        Dim MaxAbsMoment, AbsMoment1, AbsMoment2, MaxMomentLength, MomentEnd1Screen, MomentEnd2Screen As Double
        AbsMoment1 = System.Math.Abs(mMomentEnd1)
        AbsMoment2 = System.Math.Abs(mMomentEnd2)
        'Obtain maximum absolute moment
        MaxAbsMoment = Math.Max(AbsMoment1, AbsMoment2)
        'Screen length of a unit moment
        MaxMomentLength = 0.45 * bmpMoments.Height / MaxAbsMoment
        MomentEnd1Screen = MaxMomentLength * mMomentEnd1
        MomentEnd2Screen = MaxMomentLength * mMomentEnd2

        'Draw Pier long
        X1 = 0
        Y1 = 0
        X2 = LengthDrawing
        Y2 = Y1


        gr.DrawLine(System.Drawing.Pens.Black, X1, Y1, X2, Y2)


        gr.DrawString("1", Font, Brushes.Black, X1, Y1)


        gr.DrawString("2", Font, Brushes.Black, X2 - 5, Y1)


        'Draw End 1 moment
        X1 = 0
        ' Three lines close the diagram: down at end 1, across to the end 2 ordinate, then back to
        ' the axis; positive moments plot below the axis because screen y grows downward.
        Y1 = 0
        X2 = X1
        Y2 = CSng(MomentEnd1Screen)
        gr.DrawLine(Reinforcement, X1, Y1, X2, Y2)
        X1 = 0
        Y1 = Y2
        X2 = LengthDrawing
        Y2 = CSng(MomentEnd2Screen)
        gr.DrawLine(Reinforcement, X1, Y1, X2, Y2)

        X1 = X2
        Y1 = CSng(MomentEnd2Screen)
        X2 = LengthDrawing
        Y2 = 0
        gr.DrawLine(Reinforcement, X1, Y1, X2, Y2)
        ' The new image is assigned before the old one is disposed, so the box never shows a
        ' disposed image.
        Dim oldImage As System.Drawing.Image = pic.Image
        pic.Image = bmpMoments
        If oldImage IsNot Nothing Then oldImage.Dispose()
        gr.Dispose()
        Pen.Dispose()
        Reinforcement.Dispose()
        Main.Dispose()
        Secondary.Dispose()
        Font.Dispose()
        Brush.Dispose()

    End Sub
    ''' <summary>
    ''' Index 0 marks a load between restraints and calculates at once; Index 1 shows the moment
    ''' plot and re-enables Calculate.
    ''' </summary>
    Private Sub optLoaded(ByVal Index As Short)
        Select Case Index
            Case 0 ' Load is between the restraints
                mHaveTransverseLoad = True
                fraMomentPlot.Visible = False
                cmdCalculate.Enabled = False
                CmTransverseLoad()
            Case 1 'No load between restraints
                mHaveTransverseLoad = False
                fraMomentPlot.Visible = True
                cmdCalculate.Enabled = True 'Make calculate button active
                lblCmTransverseLoad_0.Text = ""
                lblCmTransverseLoad_1.Text = ""

        End Select
    End Sub
    ''' <summary>
    ''' Sets mCM = 0.6 + 0.4*ratio, where ratio is smaller/larger moment with its sign, then limits
    ''' it to 0.4..0.85. Example: moments 100 and -50 give ratio -2, which is inverted to 0.5, so Cm
    ''' = 0.6 - 0.2 = 0.40. Equal moments give 1.0, which is capped to "Cm (max)= 0.85".
    ''' </summary>
    Private Sub CmNoTransverseLoad()
        'Cm factor if ther is no transverse load
        'Moment ratio is ratio of smaller moment/greater moment(negative ratio if moments
        'both clockwise or both anti-clockwise)
        Dim MomentRatio, MomentRatioAbs As Double
        'NB if End moment 1 is zero it will be automatically less than moment end2 (unless both are zero)
        'so the smaller moment will be the numerator as required
        If mMomentEnd2 = 0.0# Then
            ' End 1 is nonzero here, so the ratio is 0 and Cm comes out as 0.6.
            MomentRatio = mMomentEnd2 / mMomentEnd1
            MomentRatioAbs = System.Math.Abs(MomentRatio)
        Else
            MomentRatio = mMomentEnd1 / mMomentEnd2
            MomentRatioAbs = System.Math.Abs(MomentRatio)
        End If
        'Cm factor is given in terms of absolute moment values
        If MomentRatioAbs > 1.0# Then
            ' Inverting keeps the magnitude at smaller over larger, whichever end holds the larger
            ' moment.
            MomentRatioAbs = 1.0# / MomentRatioAbs
        End If

        ' Sign of a zero ratio is 0, so it takes the plus branch; both branches give 0.6 in that
        ' case.
        If System.Math.Sign(MomentRatio) = -1 Then
            mCM = 0.6# - (0.4# * MomentRatioAbs)
        Else
            mCM = 0.6# + (0.4# * MomentRatioAbs)
        End If
        If mCM > 0.85# Then
            mCM = 0.85#
            lblCmNoTransverseLoad.Text = "Cm (max)= " & Format(mCM, "0.00")
        ElseIf mCM < 0.4 Then
            mCM = 0.4
            lblCmNoTransverseLoad.Text = "Cm (min)= " & Format(mCM, "0.00")
        Else
            lblCmNoTransverseLoad.Text = "Cm = " & Format(mCM, "0.00")
        End If


        mHaveValidResult = True
    End Sub
    ''' <summary>
    ''' Builds the axial stress NcdArea and each axis's Euler stress fe, then sets Cm = 1 -
    ''' 0.4*NcdArea/fe, capped at 0.85. Example: NcSd 100 and Area 1000 give NcdArea 100; kL/r = 100
    ''' gives fe ≈ 207.26, so Cm ≈ 1 - 0.193 = 0.81.
    ''' </summary>
    Private Sub CmTransverseLoad()
        Dim txt As String
        Dim NcdArea, fey, fez As Double

        NcdArea = (mNsd * 1000.0#) / mArea

        'Linear buckling load  in y direction
        If mkLy > 0 Then 'if kLy = 0 then euler buckling not relevant
            fey = (mPi ^ 2) * mEyoung / (mkLy / mry) ^ 2
            ' When 0.4*NcdArea/fe reaches 1 or more, the factor is fixed at 0.85 instead of going
            ' to zero or below.
            If (0.4 * NcdArea / fey) < 1.0# Then
                mCmy = System.Math.Min(1.0# - (0.4 * NcdArea / fey), 0.85)
            Else
                mCmy = 0.85
            End If

        Else
            mCmy = 0.85
            ' -99 is a marker that the display turns into "fey = infinity".
            fey = -99
        End If
        'Linear buckling load  in z direction
        If mkLz > 0 Then 'if kLz = 0 then euler buckling not relevant
            fez = (mPi ^ 2) * mEyoung / (mkLz / mrz) ^ 2
            If (0.4 * NcdArea / fez) < 1.0# Then
                mCmz = System.Math.Min(1.0# - (0.4 * NcdArea / fez), 0.85)
            Else
                mCmz = 0.85
            End If

        Else
            mCmz = 0.85
            fez = -99
        End If

        ' Tension overrides both factors to 0.85 and shows the message, but the result still
        ' counts as valid.
        If mNsd < 0.0# Then 'tension
            txt = "Tension"
            DisplayError(txt)
            mCmy = 0.85
            mCmz = 0.85
        End If


        'Display results
        mHaveValidResult = True
        ' These labels show the ratio even when kL is zero, which gives 0.00.
        lblCmTransverseLoad_0.Text = "kLy/ry = " & Format(mkLy / mry, "0.00")
        lblCmTransverseLoad_1.Text = "kLz/rz = " & Format(mkLz / mrz, "0.00")
        If fey < 0 Then
            lblCmTransverseLoad_2.Text = "fey = infinity"
        Else
            lblCmTransverseLoad_2.Text = "fey = " & Format(fey, "0.00")
        End If
        If fez < 0 Then
            lblCmTransverseLoad_3.Text = "fez = infinity"
        Else
            lblCmTransverseLoad_3.Text = "fez = " & Format(fez, "0.00")
        End If
        lblCmTransverseLoad_4.Text = "Cmy = " & Format(mCmy, "0.00")
        lblCmTransverseLoad_5.Text = "Cmz = " & Format(mCmz, "0.00")

    End Sub
    ''' <summary>
    ''' "CLEAR" is matched case-insensitively and only empties the label; any other text is shown on
    ''' red and made visible.
    ''' </summary>
    Private Sub DisplayError(ByRef txt As String)
        'Display message on form

        If UCase(txt) = "CLEAR" Then
            Me.lblError.BackColor = System.Drawing.SystemColors.Control
            Me.lblError.Text = ""
        Else
            Me.lblError.BackColor = System.Drawing.Color.Red
            Me.lblError.Text = CStr(txt)
            Me.lblError.Visible = True
        End If

    End Sub
    Private Sub txtMoments_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoments_0.TextChanged
        ' Apply is enabled, but with the result invalidated it only reports "No valid calculation
        ' performed".
        cmdApply.Enabled = True
        If Not mHaveTransverseLoad Then
            mHaveValidResult = False
            cmdCalculate.Enabled = True
        End If
    End Sub

    Private Sub txtMoments_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoments_1.TextChanged
        cmdApply.Enabled = True
        If Not mHaveTransverseLoad Then
            mHaveValidResult = False
            cmdCalculate.Enabled = True
        End If
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        cmdButtonClick(1)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        cmdButtonClick(0)
    End Sub
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        cmdButtonClick(2)
    End Sub
    Private Sub optLoaded_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLoaded_0.CheckedChanged
        If optLoaded_0.Checked Then
            ' The calculation runs immediately from the current property values, and no Calculate
            ' click is needed.
            mHaveTransverseLoad = True
            fraMomentPlot.Visible = False
            cmdCalculate.Enabled = False
            CmTransverseLoad()
        End If
    End Sub
    Private Sub optLoaded_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLoaded_1.CheckedChanged
        If optLoaded_1.Checked Then
            mHaveTransverseLoad = False
            fraMomentPlot.Visible = True
            cmdCalculate.Enabled = True
            ' Only the first two transverse-result labels are cleared; the fey, fez and Cm labels
            ' keep their old text.
            mHaveValidResult = False
            lblCmTransverseLoad_0.Text = ""
            lblCmTransverseLoad_1.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Each radio handler acts only on the newly checked button and keeps exactly one flag set.
    ''' </summary>
    Private Sub optCm_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCm_0.CheckedChanged
        If optCm_0.Checked Then
            mUseCmY = True
            mUseCmZ = False
            mUseCmBoth = False
        End If
    End Sub
    Private Sub optCm_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCm_1.CheckedChanged
        If optCm_1.Checked Then
            mUseCmY = False
            mUseCmZ = True
            mUseCmBoth = False
        End If
    End Sub
    Private Sub optCm_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCm_2.CheckedChanged
        If optCm_2.Checked Then
            mUseCmY = False
            mUseCmZ = False
            mUseCmBoth = True
        End If
    End Sub

End Class
