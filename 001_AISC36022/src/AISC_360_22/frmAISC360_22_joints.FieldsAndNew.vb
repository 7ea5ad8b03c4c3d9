' Holds the joints form's per-instance state at fixed starting defaults, together with a
' constructor that raises an initialising flag only while the designer builds the controls, and
' the disposal override.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar

Imports SectionPropertiesLibrary.SectionPropertiesGroup
Imports SectionPropertiesLibrary.eShape
Imports SectionPropertiesLibrary.eLabel
Imports SectionPropertiesLibrary.eDetail

Imports AISC_360_22

Imports DrawingToolsLibrary.frmExportImage
Imports DrawingToolsLibrary.eImageFormat

Imports System.Xml.Serialization

Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Class level variables"

    ''' <summary>
    ''' Starts True, so the form begins in its loading state.
    ''' </summary>
    Dim mIsLoading As Boolean = True
    Dim mSectPropData As New cSectionPropertiesData

    Dim mGap As Double = 0

    Dim mJointType As String = "Y" ' used for Cached variables
    Dim mChordIsFabricated As Boolean = False
    Dim mConnectingSurfaceIsTension As Boolean = False

    Dim mUnits As String = "UK" 'cached variables
    Dim mDesignMethod As String = "LRFD" 'cached variables

    Dim mCalcDetails As String = ""
    Dim mRegisteredUser As String = "J Doe"
    Dim mIsPrintAllowed As Boolean = False
    Dim mIsChordSet As Boolean = False
    Dim mReverseOrder As Boolean = False

#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The flag is set before and cleared after InitializeComponent, bracketing designer setup.
        mIsInitialising = True
        InitializeComponent()
        mIsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is disposed even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
