' Partial form class for a single-angle steel design check. It declares the form's labels, text
' boxes, picture box and run button. It also exposes write-only properties through which a caller
' passes the registered user, sections file name, design method and units into backing fields. The
' Load handler then sets defaults, fills the grade list and section sources, and selects the first
' section. RecalculateAll runs only after the loading flag is cleared. A caller should set
' DesignMethod_ASD_LRFD before the form loads, because Load copies mTitle into the caption.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmAISC_360_angle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses elsewhere in the class can bind event handlers
    ''' to these controls.
    ''' </summary>
    Public WithEvents lblPassFail_11 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_Fvx As System.Windows.Forms.Label
    Public WithEvents picSection As System.Windows.Forms.PictureBox
    Public WithEvents lblGeneral_10 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_9 As System.Windows.Forms.Label
    Public WithEvents lblGeneral_8 As System.Windows.Forms.Label
    Public WithEvents lblGrade As System.Windows.Forms.Label
    Public WithEvents lblSection As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmdRun As System.Windows.Forms.Button
    Public WithEvents txtUserData_2 As System.Windows.Forms.TextBox
    Public WithEvents txtUserData_1 As System.Windows.Forms.TextBox
    Public WithEvents txtUserData_0 As System.Windows.Forms.TextBox
    Public WithEvents lblAngle_2 As System.Windows.Forms.Label
    Public WithEvents lblAngle_1 As System.Windows.Forms.Label
    Public WithEvents lblAngle_0 As System.Windows.Forms.Label
    Public WithEvents lblGen_4 As System.Windows.Forms.Label
    Public WithEvents txtFvv_Y As System.Windows.Forms.TextBox
    Public WithEvents lblShear2 As System.Windows.Forms.Label
    Public WithEvents lblResults_Fvy As System.Windows.Forms.Label
    Public WithEvents lblPassFail_Fvy As System.Windows.Forms.Label
    Public WithEvents lblOut_32 As System.Windows.Forms.Label
    Public WithEvents lblOut_33 As System.Windows.Forms.Label
    Public WithEvents lblOut_34 As System.Windows.Forms.Label
    Public WithEvents lblOut_35 As System.Windows.Forms.Label
    Public WithEvents lblOut_36 As System.Windows.Forms.Label
    Public WithEvents lblOut_37 As System.Windows.Forms.Label
    Public WithEvents lblOut_38 As System.Windows.Forms.Label
    Public WithEvents lblChapter_H_3 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_12 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_13 As System.Windows.Forms.Label
    Public WithEvents lblOut_20 As System.Windows.Forms.Label
    Public WithEvents lblOut_21 As System.Windows.Forms.Label
    Public WithEvents lblOut_22 As System.Windows.Forms.Label
    Public WithEvents lblOut_23 As System.Windows.Forms.Label
    Public WithEvents lblOut_24 As System.Windows.Forms.Label
    Public WithEvents lblOut_25 As System.Windows.Forms.Label
    Public WithEvents lblOut_26 As System.Windows.Forms.Label
    Public WithEvents lblChapter_H_2 As System.Windows.Forms.Label

    Public WriteOnly Property registeredUser() As String
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property

    Public WriteOnly Property SectionsFileName() As String
        Set(ByVal value As String)
            mSectionsFileName = value
        End Set
    End Property

    Public WriteOnly Property DesignMethod_ASD_LRFD() As String
        Set(ByVal value As String)
            mDesignMethod = value
            ' ToUpper makes the match case-insensitive, so "asd" or "Lrfd" are accepted; the
            ' caption is set here as well as in Load.
            If mDesignMethod.ToUpper() = "ASD" Then
                mTitle = "Single angles - AISC 360-10 ASD"
                Me.Text = mTitle
            ElseIf mDesignMethod.ToUpper() = "LRFD" Then
                mTitle = "Single angles - AISC 360-10 LRFD"
                Me.Text = mTitle
            Else
                ' Any other value, including an empty string, shows the message and then End stops
                ' the whole application, not just this form.
                MsgBox("AISC360 single angle. Design method not set", MsgBoxStyle.Critical)
                End
            End If
        End Set
    End Property

    Public WriteOnly Property UnitsToUse() As String
        Set(ByVal value As String)
            mUnits = value
            ' This comparison is case-sensitive: only exactly "US" picks optUnits_0, and every
            ' other value, such as "us" or "SI", falls to optUnits_1.
            If mUnits = "US" Then
                optUnits_0.Checked = True
                optUnits_0.TabStop = False
            Else
                optUnits_1.Checked = True
                optUnits_1.TabStop = False
            End If
        End Set
    End Property

    Private Sub frmAISC_360_angle_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            mAppVersionDate = "28 Jan 2013"
            ' This overwrites mUnits with "US", so a value stored earlier by UnitsToUse no longer
            ' holds in this field, although the option button it checked stays checked.
            mUnits = "US"
            mF10_LTBcase = 2
            ' The flag stays True while the controls are filled. Code that reads it can then tell
            ' setup changes apart from user edits. It is cleared after the Try block, and in the
            ' Catch when setup fails.
            mLoadingTheForm = True
            Me.Text = mTitle
            SetScreenForUnits()
            mF10_Cb = 1
            ' Formatting with "0.0" shows the default of 1 as "1.0".
            Me.txtF10_Cb.Text = mF10_Cb.ToString("0.0")
            ' The yield value 36 is set together with grade "A36" and its label, so the three
            ' start out consistent.
            mFy = 36
            mGrade = "A36"
            lblGrade.Text = mGrade
            optF10_Rest_N.Checked = True
            Me.lstGrade.Items.Add("A36")
            Me.lstGrade.Items.Add("A529")
            Me.lstGrade.Items.Add("A242")
            Me.lstGrade.Items.Add("A441")
            Me.lstGrade.Items.Add("A572/42")
            Me.lstGrade.Items.Add("A572/50")
            Me.lstGrade.Items.Add("A572/60")
            Me.lstGrade.Items.Add("A572/65")
            ' Fills cboSection with the available section sources before the default source text
            ' is assigned on the next line.
            modAngleSectionPropertiesData.LoadSectionFiles(cboSection)
            Me.cboSection.Text = "British"
            Me.optE5_c.Checked = True
            optE5_c.TabStop = False
        Catch exc As Exception
            mLoadingTheForm = False
            ' exc.ToString includes the stack trace as well as the message.
            MsgBox("AISC360 single angle. " & exc.ToString(), MsgBoxStyle.Critical)
            ' Leaving here skips selecting a section and RecalculateAll, so a failed setup leaves
            ' the result fields unfilled.
            Exit Sub
        End Try
        mLoadingTheForm = False
        ' This runs outside the Try, and only when setup succeeded. lstSections must hold at
        ' least one item by now, or this assignment throws.
        Me.lstSections.SelectedIndex = 0
        ' This runs after mLoadingTheForm is False and a section is selected, so the first
        ' calculation uses the defaults set above.
        RecalculateAll()

    End Sub
End Class
