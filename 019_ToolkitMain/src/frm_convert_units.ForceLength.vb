' Unit conversion form: typing a number in a tab's text box refreshes a block of metric and
' imperial result labels that show the value in each target unit. The shared mUnit string chooses
' the conversion table, and each Case multiplies or divides the parsed input by fixed factors,
' writing one label per target unit. The handlers shown read mUnit but never assign it, so it must
' already name the input's unit when the text changes. Load fills the version fields that the
' About menu passes, with the registered user, to DisplayAboutForm.
Option Strict Off
Option Explicit On

Partial Friend Class frm_convert_units
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Stores the user name in mRegisteredUser, which mnuHelpAbout_Click passes as the last
	''' argument to DisplayAboutForm.
	''' </summary>
	Public Property RegisteredUser() As String
		Get
			RegisteredUser = mRegisteredUser
		End Get
		Set(ByVal Value As String)
			mRegisteredUser = Value
		End Set
	End Property
	
	
	Private Sub Cmd_done_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_done.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Sets mVersion and mVersionDate when the form loads, so the About dialog reads them only
	''' after they have been filled.
	''' </summary>
	Private Sub frm_convert_units_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Version number and date
        mVersion = "1.0.3"
		mVersionDate = "27 Mar 2012"
	End Sub

    Public Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
		Me.Close()
	End Sub
	
	Private Sub mnu_help_Click()
	End Sub
	
	Public Sub mnuHelpAbout_Click() Handles mnuHelpAbout.Click
		
        ' The empty string fills the fifth argument position, so the registered user stays last.
        DisplayAboutForm(Me, "Convert Units", mVersion, mVersionDate, "", mRegisteredUser)
	End Sub
	
	''' <summary>
	''' Moves focus to the input box of the selected tab: index 0 is length, 1 is force, and 2 to 4
	''' are the S, V and O boxes. Any other index focuses nothing. The Visible check skips this
	''' while the form is not yet shown.
	''' </summary>
	Private Sub tabConvert_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tabConvert.Enter
		
		If Me.Visible Then
			Select Case tabConvert.SelectedIndex
				Case 0
					txt_L.Focus()
				Case 1
					txt_F.Focus()
				Case 2
					txt_S.Focus()
				Case 3
					txt_V.Focus()
				Case 4
					txt_O.Focus()
			End Select
		End If
	End Sub
	
	
	
	''' <summary>
	''' Recomputes all eight force labels on every keystroke. Val reads only the leading numeric
	''' part of the text, so "12abc" converts as 12 and "abc" as 0. A mUnit value that matches no
	''' Case leaves the labels with their previous text. In each Case, the label whose factor is 1.0
	''' is the column for the input's own unit.
	''' </summary>
	Private Sub txt_F_TextChanged() Handles txt_F.TextChanged
		Select Case mUnit
            ' Example for a value of 2: lbl_m_F_2 shows 2 × 9.807 = 19.614 and lbl_i_F_0 shows 2 /
            ' 0.4536 = 4.409. The "#,0.000" format adds thousands separators and three decimals,
            ' so 1234.5 is shown as 1,234.500.
            Case "kg"
                lbl_m_F_0.Text = Format(Val(txt_F.Text) * 1.0, "#,0.000")
                lbl_m_F_1.Text = Format(Val(txt_F.Text) / 1000.0, "#,0.000")
                lbl_m_F_2.Text = Format(Val(txt_F.Text) * 9.807, "#,0.000")
                lbl_m_F_3.Text = Format(Val(txt_F.Text) * 0.009807, "#,0.000")

                lbl_i_F_0.Text = Format(Val(txt_F.Text) / 0.4536, "#,0.000")
                lbl_i_F_1.Text = Format(Val(txt_F.Text) / 453.6, "#,0.000")
                lbl_i_F_2.Text = Format(Val(txt_F.Text) / 1016.0, "#,0.000")
                lbl_i_F_3.Text = Format(Val(txt_F.Text) / 907.2, "#,0.000")
            ' Each factor here is 1000 times the matching kg factor, so 1 gives 1,000.000 in
            ' lbl_m_F_0 and 9,807.000 in lbl_m_F_2.
            Case "M_ton"
                lbl_m_F_0.Text = Format(Val(txt_F.Text) * 1000.0, "#,0.000")
                lbl_m_F_1.Text = Format(Val(txt_F.Text) * 1.0, "#,0.000")
                lbl_m_F_2.Text = Format(Val(txt_F.Text) * 9807.0, "#,0.000")
                lbl_m_F_3.Text = Format(Val(txt_F.Text) * 9.807, "#,0.000")

                lbl_i_F_0.Text = Format(Val(txt_F.Text) / 0.0004536, "#,0.000")
                lbl_i_F_1.Text = Format(Val(txt_F.Text) / 0.4536, "#,0.000")
                lbl_i_F_2.Text = Format(Val(txt_F.Text) / 1.016, "#,0.000")
                lbl_i_F_3.Text = Format(Val(txt_F.Text) / 0.9072, "#,0.000")
            ' Divides by the per-unit newton values, so 9.807 gives 1.000 in lbl_m_F_0 and 9.807 /
            ' 4.448 = 2.205 in lbl_i_F_0.
            Case "Newton"
                lbl_m_F_0.Text = Format(Val(txt_F.Text) / 9.807, "#,0.000")
                lbl_m_F_1.Text = Format(Val(txt_F.Text) / 9807.0, "#,0.000")
                lbl_m_F_2.Text = Format(Val(txt_F.Text) * 1.0, "#,0.000")
                lbl_m_F_3.Text = Format(Val(txt_F.Text) / 1000.0, "#,0.000")

                lbl_i_F_0.Text = Format(Val(txt_F.Text) / 4.448, "#,0.000")
                lbl_i_F_1.Text = Format(Val(txt_F.Text) / 4448.0, "#,0.000")
                lbl_i_F_2.Text = Format(Val(txt_F.Text) / 9964.0, "#,0.000")
                lbl_i_F_3.Text = Format(Val(txt_F.Text) / 8896.9, "#,0.000")
            Case "k_N"
                lbl_m_F_0.Text = Format(Val(txt_F.Text) / 0.009807, "#,0.000")
                lbl_m_F_1.Text = Format(Val(txt_F.Text) / 9.807, "#,0.000")
                lbl_m_F_2.Text = Format(Val(txt_F.Text) * 1000.0, "#,0.000")
                lbl_m_F_3.Text = Format(Val(txt_F.Text) * 1.0, "#,0.000")

                lbl_i_F_0.Text = Format(Val(txt_F.Text) / 0.004448, "#,0.000")
                lbl_i_F_1.Text = Format(Val(txt_F.Text) / 4.448, "#,0.000")
                lbl_i_F_2.Text = Format(Val(txt_F.Text) / 9.964, "#,0.000")
                lbl_i_F_3.Text = Format(Val(txt_F.Text) / 8.88969, "#,0.000")
            Case "pound"
                lbl_m_F_0.Text = Format(Val(txt_F.Text) * 0.4536, "#,0.000")
                lbl_m_F_1.Text = Format(Val(txt_F.Text) * 0.0004536, "#,0.000")
                lbl_m_F_2.Text = Format(Val(txt_F.Text) * 4.448, "#,0.000")
                lbl_m_F_3.Text = Format(Val(txt_F.Text) * 0.004448, "#,0.000")

                lbl_i_F_0.Text = Format(Val(txt_F.Text) * 1.0, "#,0.000")
                lbl_i_F_1.Text = Format(Val(txt_F.Text) / 1000.0, "#,0.000")
                lbl_i_F_2.Text = Format(Val(txt_F.Text) / 2240.0, "#,0.000")
                lbl_i_F_3.Text = Format(Val(txt_F.Text) / 2000.0, "#,0.000")
            Case "kip"
                lbl_m_F_0.Text = Format(Val(txt_F.Text) * 453.6, "#,0.000")
                lbl_m_F_1.Text = Format(Val(txt_F.Text) * 0.4536, "#,0.000")
                lbl_m_F_2.Text = Format(Val(txt_F.Text) * 4448.0, "#,0.000")
                lbl_m_F_3.Text = Format(Val(txt_F.Text) * 4.448, "#,0.000")

                lbl_i_F_0.Text = Format(Val(txt_F.Text) * 1000.0, "#,0.000")
                lbl_i_F_1.Text = Format(Val(txt_F.Text) * 1.0, "#,0.000")
                lbl_i_F_2.Text = Format(Val(txt_F.Text) / 2.24, "#,0.000")
                lbl_i_F_3.Text = Format(Val(txt_F.Text) / 2.0, "#,0.000")
            Case "I_ton"
                lbl_m_F_0.Text = Format(Val(txt_F.Text) * 1016.0, "#,0.000")
                lbl_m_F_1.Text = Format(Val(txt_F.Text) * 1.01605, "#,0.000")
                ' Chains pounds per unit with newtons per pound: 1 gives 2240 × 4.448 = 9,963.520,
                ' while lbl_m_F_3 below uses its own single factor.
                lbl_m_F_2.Text = Format(Val(txt_F.Text) * 2240.0 * 4.448, "#,0.000")
                lbl_m_F_3.Text = Format(Val(txt_F.Text) * 9.96436, "#,0.000")

                lbl_i_F_0.Text = Format(Val(txt_F.Text) * 2240.0, "#,0.000")
                lbl_i_F_1.Text = Format(Val(txt_F.Text) * 2.24, "#,0.000")
                lbl_i_F_2.Text = Format(Val(txt_F.Text) * 1.0, "#,0.000")
                ' 2240 / 2000 = 1.12, so 1 gives 1.120 in lbl_i_F_3.
                lbl_i_F_3.Text = Format(Val(txt_F.Text) * 2240.0 / 2000.0, "#,0.000")
            Case "US_ton"
                lbl_m_F_0.Text = Format(Val(txt_F.Text) * 907.19, "#,0.000")
                lbl_m_F_1.Text = Format(Val(txt_F.Text) * 0.90719, "#,0.000")
                ' Chains kilograms per unit with newtons per kilogram: 1 gives 907.19 × 9.807 =
                ' 8,896.812.
                lbl_m_F_2.Text = Format(Val(txt_F.Text) * 907.19 * 9.807, "#,0.000")
                lbl_m_F_3.Text = Format(Val(txt_F.Text) * 0.90719 * 9.807, "#,0.000")

                lbl_i_F_0.Text = Format(Val(txt_F.Text) * 2000.0, "#,0.000")
                lbl_i_F_1.Text = Format(Val(txt_F.Text) * 2.0, "#,0.000")
                ' 2000 / 2240 means 1 gives 0.893 in lbl_i_F_2.
                lbl_i_F_2.Text = Format(Val(txt_F.Text) * 2000.0 / 2240.0, "#,0.000")
                lbl_i_F_3.Text = Format(Val(txt_F.Text) * 1.0, "#,0.000")
        End Select
	End Sub
	
	''' <summary>
	''' Length counterpart of txt_F_TextChanged, with three metric and four imperial labels. The
	''' same Val parsing, the same fall-through on an unmatched mUnit and the same factor-of-1.0
	''' column rule apply.
	''' </summary>
	Private Sub txt_L_TextChanged() Handles txt_L.TextChanged
		
		Select Case mUnit
            Case "mm" ' To mm, m, km / in, ft, yd, mile
                lbl_m_L_0.Text = Format(Val(txt_L.Text) * 1.0, "#,0.000")
                lbl_m_L_1.Text = Format(Val(txt_L.Text) / 1000.0, "#,0.000")
                ' The largest-unit columns switch to the "scientific" named format, which shows an
                ' exponent, because small inputs fall below the three decimals of "#,0.000".
                lbl_m_L_2.Text = Format(Val(txt_L.Text) / 1000000.0, "scientific")

                lbl_i_L_0.Text = Format(Val(txt_L.Text) / 25.4, "#,0.000")
                lbl_i_L_1.Text = Format(Val(txt_L.Text) / 304.8, "#,0.000")
                lbl_i_L_2.Text = Format(Val(txt_L.Text) / 914.4, "#,0.000")
                lbl_i_L_3.Text = Format(Val(txt_L.Text) / 1609000.0, "scientific")
            Case "metre"
                lbl_m_L_0.Text = Format(Val(txt_L.Text) * 1000.0, "#,0.000")
                lbl_m_L_1.Text = Format(Val(txt_L.Text) * 1.0, "#,0.000")
                ' For metre input the km column stays in scientific format, but for kilometre
                ' input below the km column uses "#,0.000" and the mm column switches to
                ' scientific instead.
                lbl_m_L_2.Text = Format(Val(txt_L.Text) / 1000.0, "scientific")

                lbl_i_L_0.Text = Format(Val(txt_L.Text) / 0.0254, "#,0.000")
                lbl_i_L_1.Text = Format(Val(txt_L.Text) / 0.3048, "#,0.000")
                lbl_i_L_2.Text = Format(Val(txt_L.Text) / 0.9144, "#,0.000")
                lbl_i_L_3.Text = Format(Val(txt_L.Text) / 1609.0, "scientific")
            Case "kilometre"
                lbl_m_L_0.Text = Format(Val(txt_L.Text) * 1000000.0, "scientific")
                lbl_m_L_1.Text = Format(Val(txt_L.Text) * 1000.0, "#,0.000")
                lbl_m_L_2.Text = Format(Val(txt_L.Text) * 1.0, "#,0.000")

                lbl_i_L_0.Text = Format(Val(txt_L.Text) / 0.0000254, "#,0.000")
                lbl_i_L_1.Text = Format(Val(txt_L.Text) / 0.0003048, "#,0.000")
                lbl_i_L_2.Text = Format(Val(txt_L.Text) / 0.0009144, "#,0.000")
                ' Divides kilometres by 1.609344 to get miles, so 1 gives 0.621.
                lbl_i_L_3.Text = Format(Val(txt_L.Text) / 1.609344, "#,0.000")
            Case "inch"
                lbl_m_L_0.Text = Format(Val(txt_L.Text) * 25.4, "#,0.000")
                lbl_m_L_1.Text = Format(Val(txt_L.Text) * 0.0254, "#,0.000")
                ' Converts to millimetres first, then scales by 1,000,000 to reach the km column.
                lbl_m_L_2.Text = Format((Val(txt_L.Text) * 25.4) / 1000000.0, "scientific")

                lbl_i_L_0.Text = Format(Val(txt_L.Text) * 1.0, "#,0.000")
                lbl_i_L_1.Text = Format(Val(txt_L.Text) / 12.0, "#,0.000")
                lbl_i_L_2.Text = Format(Val(txt_L.Text) / 36.0, "#,0.000")
                ' 5280 × 12 = 63,360 inches per mile, so 63360 gives 1.00E+00.
                lbl_i_L_3.Text = Format(Val(txt_L.Text) / (5280.0 * 12.0), "scientific")
            Case "feet"
                lbl_m_L_0.Text = Format(Val(txt_L.Text) * 304.8, "#,0.000")
                lbl_m_L_1.Text = Format(Val(txt_L.Text) * 0.3048, "#,0.000")
                lbl_m_L_2.Text = Format(Val(txt_L.Text) * 0.0003048, "scientific")

                lbl_i_L_0.Text = Format(Val(txt_L.Text) * 12.0, "#,0.000")
                lbl_i_L_1.Text = Format(Val(txt_L.Text) * 1.0, "#,0.000")
                lbl_i_L_2.Text = Format(Val(txt_L.Text) / 3.0, "#,0.000")
                ' 5280 feet per mile, so 2640 gives 5.00E-01.
                lbl_i_L_3.Text = Format(Val(txt_L.Text) / 5280.0, "scientific")
            Case "yard"
                lbl_m_L_0.Text = Format(Val(txt_L.Text) * 914.4, "#,0.000")
                lbl_m_L_1.Text = Format(Val(txt_L.Text) * 0.9144, "#,0.000")
                lbl_m_L_2.Text = Format(Val(txt_L.Text) * 0.0009144, "scientific")

                lbl_i_L_0.Text = Format(Val(txt_L.Text) * 36.0, "#,0.000")
                lbl_i_L_1.Text = Format(Val(txt_L.Text) * 3.0, "#,0.000")
                lbl_i_L_2.Text = Format(Val(txt_L.Text) * 1.0, "#,0.000")
                ' 1760 yards per mile, so 1760 gives 1.00E+00.
                lbl_i_L_3.Text = Format(Val(txt_L.Text) / 1760.0, "scientific")
            Case "mile"
                ' Builds millimetres from feet, inches and 25.4 mm per inch, so 1 gives
                ' 1,609,344.000 mm, and the metre column below gives 1,609.344.
                lbl_m_L_0.Text = Format(Val(txt_L.Text) * 5280.0 * 12.0 * 25.4, "#,0.000")
                lbl_m_L_1.Text = Format(Val(txt_L.Text) * 5280.0 * 12.0 * 0.0254, "#,0.000")
                lbl_m_L_2.Text = Format(Val(txt_L.Text) * 1.609344, "#,0.000")

                ' 1 gives 63,360.000 inches, 5,280.000 feet and 1,760.000 yards; the miles column
                ' echoes the input.
                lbl_i_L_0.Text = Format(Val(txt_L.Text) * 5280.0 * 12.0, "#,0.000")
                lbl_i_L_1.Text = Format(Val(txt_L.Text) * 5280.0, "#,0.000")
                lbl_i_L_2.Text = Format(Val(txt_L.Text) * 1760.0, "#,0.000")
                lbl_i_L_3.Text = Format(Val(txt_L.Text) * 1.0, "#,0.000")
        End Select
	End Sub
End Class
