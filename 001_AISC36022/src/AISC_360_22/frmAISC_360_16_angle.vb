' Declares the fields of a Windows Forms form: designer-managed controls, plus section, material,
' length, load, unit and status values shared by the form's other members.
Namespace AISC_360_22
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

	Private components As System.ComponentModel.IContainer
    Friend WithEvents optDesignMethodASD As System.Windows.Forms.RadioButton
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents cmdHelpMoments As System.Windows.Forms.Button
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem

    Private IsInitializing As Boolean
Dim mS As cSectionAngle, mA As cAISC_360_16_angle
	'values taken when Compute button is clicked
	Dim mFy As Double
	Dim mGrade As String
    Dim mE5_L1 As Double
    Dim mE5_L2 As Double
    Dim mF10_LTBcase As Short
    ''' <summary>
    ''' The three LTB case constants are the distinct Short values 0, 1 and 2, matching the Short
    ''' type of mF10_LTBcase.
    ''' </summary>
    Const conLTB_continuous As Short = 0
    Const conLTB_maxM As Short = 1
    Const conLTB_none As Short = 2
    Dim mF10_Cb As Double
    Dim mF10_L As Double
	Dim mPax As Double, mMxx As Double, mMyy As Double, mMuu As Double, mMvv As Double, mMtorsion As Double
	Dim mFvv_X As Double, mFvv_Y As Double
	Dim mUnits As String
	''' <summary>
	''' These five fields are Single while the loads above are Double, so arithmetic mixing them
	''' widens to Double.
	''' </summary>
	Dim mcvL As Single, mcvA As Single, mcvP As Single, mcvF As Single, mcvM As Single
	Dim mIR As Single()
	''' <summary>
	''' Declared without bounds, this array is Nothing until assigned, as are mIR and mSectID.
	''' </summary>
	Dim mProp(,) As Double
    Dim mSectID As String()
	Dim mSectionID As String
    Dim mIsUserSection As Boolean
    Dim mSectionData As String
	''' <summary>
	''' The Microsoft.VisualBasic Collection is indexed from 1, not 0.
	''' </summary>
	Dim mcMessages As Collection
    Dim mAppVersionDate As String
	Dim mLoadingTheForm As Boolean
	Dim mSectionsFileName As String
    Dim mRegisteredUser As String
    Dim mcboSectionsIndex As Integer
    Dim mlstSectionsSelectedIndex As Integer

End Class
End Namespace
