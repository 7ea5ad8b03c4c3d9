' Declares, as public WithEvents fields of the main form, the menu items and the list boxes,
' labels, group boxes, panel, radio buttons, buttons and combo box that the form's event handlers
' and display code reach by name. Each field holds Nothing until a control is assigned to it, so
' reading one earlier throws a NullReferenceException. Because the fields are WithEvents, a method
' in the class with a Handles clause naming one of them is wired to that control's events, and
' assigning a new control to the field moves those handlers to it. Option Strict Off permits
' implicit narrowing conversions and late binding throughout, while Option Explicit On still
' requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	' ******************************************************************
	' *** START OF DECLARATIONS ***

    'for menu coding
    Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These ToolStripMenuItem fields appear on screen only after being added to a MenuStrip's
    ''' Items or to a parent item's DropDownItems collection.
    ''' </summary>
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintWord As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_Part_8_joints As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWebTransverse As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This entry is a ToolStripSeparator, not a ToolStripMenuItem, so code that loops over menu
    ''' entries and casts each one to ToolStripMenuItem fails on it.
    ''' </summary>
    Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem

	''' <summary>
	''' A MenuStrip acts as the form's main menu when it is added to the form's Controls and set as
	''' its MainMenuStrip.
	''' </summary>
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Both list boxes show items in the order Items.Add adds them unless Sorted is set, and
    ''' Items.Clear empties them before a new set of messages.
    ''' </summary>
    Public WithEvents lstWarnings As System.Windows.Forms.ListBox
    Public WithEvents lstErrors As System.Windows.Forms.ListBox
    Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
    Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls placed inside a GroupBox or Panel are positioned relative to it, and they are
    ''' hidden or disabled along with it.
    ''' </summary>
    Public WithEvents fraMessages As System.Windows.Forms.GroupBox
    Public WithEvents cmdMoreData As System.Windows.Forms.Button
    ''' <summary>
    ''' Label.Text is a String; with Option Strict Off a number assigned to it is converted using
    ''' the current culture, so 1.5 shows as "1,5" where the comma is the decimal separator.
    ''' </summary>
    Public WithEvents lbl_res_25 As System.Windows.Forms.Label
    Public WithEvents lbl_res_21 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_4 As System.Windows.Forms.Label
    Public WithEvents lbl_res_22 As System.Windows.Forms.Label
    Public WithEvents lbl_res_23 As System.Windows.Forms.Label
    Public WithEvents lbl_res_24 As System.Windows.Forms.Label
    Public WithEvents lbl_res_20 As System.Windows.Forms.Label
    Public WithEvents lbl_res_19 As System.Windows.Forms.Label
    Public WithEvents lbl_res_14 As System.Windows.Forms.Label
    Public WithEvents lbl_res_12 As System.Windows.Forms.Label
    Public WithEvents lbl_res_13 As System.Windows.Forms.Label
    Public WithEvents lbl_res_11 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_3 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_2 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_1 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_0 As System.Windows.Forms.Label
    Public WithEvents lbl_res_6 As System.Windows.Forms.Label
    Public WithEvents lbl_res_3 As System.Windows.Forms.Label
    Public WithEvents lbl_res_2 As System.Windows.Forms.Label
    Public WithEvents lbl_res_1 As System.Windows.Forms.Label
    Public WithEvents lbl_res_10 As System.Windows.Forms.Label
    Public WithEvents lbl_res_9 As System.Windows.Forms.Label
    Public WithEvents lbl_res_8 As System.Windows.Forms.Label
    Public WithEvents lbl_res_7 As System.Windows.Forms.Label
    Public WithEvents lbl_res_5 As System.Windows.Forms.Label
    Public WithEvents lbl_res_4 As System.Windows.Forms.Label
    Public WithEvents lbl_res_0 As System.Windows.Forms.Label
    Public WithEvents lbl_res_18 As System.Windows.Forms.Label
    Public WithEvents lbl_res_17 As System.Windows.Forms.Label
    Public WithEvents lbl_res_16 As System.Windows.Forms.Label
    Public WithEvents lbl_res_15 As System.Windows.Forms.Label
    Public WithEvents _Frame1_2 As System.Windows.Forms.GroupBox
    Public WithEvents lbl_add_data_0 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_9 As System.Windows.Forms.Label
    Public WithEvents lblCapacities_1 As System.Windows.Forms.Label
    Public WithEvents lblCapacities As System.Windows.Forms.Label
    Public WithEvents lblSecRd_8 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_7 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_6 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_5 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_4 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_3 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_2 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_1 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_0 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_8 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_1 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_2 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_3 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_4 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_5 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_6 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_7 As System.Windows.Forms.Label
    Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' If these two radio buttons sit in the same container, checking one clears the other
    ''' automatically, and CheckedChanged then fires on both of them.
    ''' </summary>
    Public WithEvents optManufacture_0 As System.Windows.Forms.RadioButton
    Public WithEvents optManufacture_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame2_1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected, so code that reads the selected section must
    ''' handle that case before indexing.
    ''' </summary>
    Public WithEvents lstSections As System.Windows.Forms.ListBox
    Public WithEvents cmdUserSection As System.Windows.Forms.Button
    Public WithEvents cmd_test_sec As System.Windows.Forms.Button

    ''' <summary>
    ''' With the default DropDown style the user can type text that matches no list entry; Text then
    ''' holds that text while SelectedIndex stays -1.
    ''' </summary>
    Public WithEvents cboSectionsFile As System.Windows.Forms.ComboBox

    Public WithEvents lblLine4 As System.Windows.Forms.Label
    Public WithEvents lblLine5 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_17 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_16 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_4 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_3 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_2 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_1 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_5 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_9 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_8 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_7 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_6 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_10 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_0 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_15 As System.Windows.Forms.Label
    ''' <summary>
    ''' The lbl_sec_data fields declared here carry the suffixes 0 to 10 and 14 to 17, so code that
    ''' builds a control name from a number or loops over an index range must keep to those values.
    ''' </summary>
    Public WithEvents lbl_sec_data_14 As System.Windows.Forms.Label
	' *** END OF DECLARATIONS ***
	' ******************************************************************
		
#Region "Variables"

#End Region

#Region "Events"

#End Region

#Region "Functions"

#End Region 'Functions
End Class

#Region "Old Designer Variables"


#End Region 'Old Designer Variables
