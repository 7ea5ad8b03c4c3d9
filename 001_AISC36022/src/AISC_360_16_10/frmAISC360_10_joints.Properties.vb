' Declares the controls of a Windows Forms joint-selection form and three write-only properties
' through which a caller passes values into the form. Each setter stores its value in a field, and
' only Units also triggers further work, by calling SetUpUnits.
#Region "Imports directives"

Imports AISC_360_16_10.modAISC360_10
Imports AISC_360_16_10.modDatabase
Imports AISC_360_16_10.modGeneral
Imports AISC_360_16_10.modHelpRoutines
Imports System.Type
Imports System.Runtime.InteropServices.Marshal
#End Region

Namespace AISC_360_16_10
Partial Public Class frmAISC360_10_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These four radio buttons share the suffixes 0 to 3 with the four picture boxes declared
    ''' below.
    ''' </summary>
    Public WithEvents optJoint_3 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_2 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_1 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_0 As System.Windows.Forms.RadioButton
    Public WithEvents imgJoint_3 As System.Windows.Forms.PictureBox
    Public WithEvents imgJoint_2 As System.Windows.Forms.PictureBox
    Public WithEvents imgJoint_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgJoint_0 As System.Windows.Forms.PictureBox
    Public WithEvents lblGen_16 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this menu's events.
    ''' </summary>
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblMop As System.Windows.Forms.Label
    Public WithEvents lblMip As System.Windows.Forms.Label
    Public WithEvents lblAxial As System.Windows.Forms.Label
    Public WithEvents lblerror As System.Windows.Forms.Label
    Public WithEvents cboSectionFile As System.Windows.Forms.ComboBox
    Public WithEvents lblGen_5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Callers can set this value but never read it back through the property.
    ''' </summary>
    Public WriteOnly Property RegisteredUser() As String
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored before SetUpUnits is called, so that call already sees the new units in
    ''' mUnits, and every later assignment runs it again.
    ''' </summary>
    Public WriteOnly Property Units() As String
        Set(ByVal value As String)
            mUnits = value
            SetUpUnits()
        End Set
    End Property

    ''' <summary>
    ''' Unlike Units, this setter only stores the value and starts no further work.
    ''' </summary>
    Public WriteOnly Property DesignMethod() As String
        Set(ByVal value As String)
            mDesignMethod = value
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so the form can handle events raised by this cMruList instance.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

End Class
End Namespace
