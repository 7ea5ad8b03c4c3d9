'PURPOSE - TO SHOW ALL GRAPHING FROM MEMBER DATA TO SCREEN

Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the zoom rectangle from m_StartPoint and m_LastPoint so that it is valid whichever
    ''' way the mouse was dragged. The top-left corner takes the smaller X and the smaller Y, and
    ''' the size is the absolute difference of each. For example, a start of (50,40) and a last
    ''' point of (10,70) give X=10, Y=40, width 40 and height 30.
    ''' </summary>
    Private Function NormalizeSelectRectangle() As System.Drawing.Rectangle
        'Used in moving around in the graphics screen.
        Dim X As Int32 = m_StartPoint.X
        Dim Y As Int32 = m_StartPoint.Y
        Dim r As Rectangle

        ' Negative last coordinates are written back into the m_LastPoint field as -1, so callers
        ' that read it later also see the clamped value. The width and height are then measured to
        ' -1: a start X of 20 with a last X of -30 gives X=-1 and width 21.
        If m_LastPoint.X < 0 Then m_LastPoint.X = -1
        If m_LastPoint.Y < 0 Then m_LastPoint.Y = -1
        If X > m_LastPoint.X Then X = m_LastPoint.X
        If Y > m_LastPoint.Y Then Y = m_LastPoint.Y

        r = New System.Drawing.Rectangle(X, Y, Math.Abs(m_LastPoint.X - m_StartPoint.X), Math.Abs(m_LastPoint.Y - m_StartPoint.Y))

        Return r
    End Function

    ''' <summary>
    ''' Draws straight onto a Graphics made from pic_plots rather than in a Paint handler, so the
    ''' band is not kept when the picture box repaints. The Using block disposes the Graphics after
    ''' each call.
    ''' </summary>
    Private Sub DrawRubberBand()
        Dim r As Rectangle

        'Returns the rectangle that will be drawn in the graphics screen.
        r = NormalizeSelectRectangle()

        Using g As Graphics = Me.pic_plots.CreateGraphics()
            DrawBand(g, r)
        End Using

    End Sub
    ''' <summary>
    ''' Draws an outline with an opaque pen, then lays a translucent fill of the same colour over
    ''' the rectangle, so the plot underneath stays visible.
    ''' </summary>
    Private Sub DrawBand(ByVal eg As Graphics, ByVal Rect As Rectangle)
        'Draw a rectangular zoom band.
        Dim PenColor As Color = Color.FromArgb(255, 51, 153, 255)
        'The SelectBrush is filled with a 25% opacity color. The lightest rectangle is drawn with a 100% opacity
        Using SelectBrush As Brush = New System.Drawing.SolidBrush(Color.FromArgb(64, PenColor))


        Using BandPen As New Pen(PenColor)
            eg.DrawRectangle(BandPen, Rect)
        End Using
        eg.FillRectangle(SelectBrush, Rect)
        End Using

    End Sub
	Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
		ShowHelpFile(Me, g2DHelpFile)
	End Sub
	
	Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
		' Passes the global application name, version, date, message and user strings to the
		' shared About form.
		DisplayAboutForm(Me, g2DFrameAppName, g2DFrameVersion, g2DFrameVersionDate, g2DFrameAppAboutMessage, g2DRegisteredUser)
	End Sub
	
	''' <summary>
	''' Each screen menu item shows its target form first and sets mToLoading before Close. That way
	''' the flag is already True while this form is closing.
	''' </summary>
	Private Sub _mnuScreen_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuScreen_0.Click
        frm2DStructure.Show()
        mToLoading = True ' not the program's end
        Me.Close()
    End Sub
	
	Private Sub _mnuScreen_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuScreen_1.Click
        frm2DGeometry.Show()
        mToLoading = True ' not the program's end
        Me.Close()
    End Sub
	
	Private Sub _mnuScreen_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuScreen_2.Click
        frm2DLoading.Show()
        mToLoading = True ' not the program's end
        Me.Close()
    End Sub
	
	''' <summary>
	''' Save_2D_file runs only when the dialog returns OK. ChDir runs either way and resets the
	''' working directory to gs_HomeDirectory, which the file dialog may have changed.
	''' </summary>
	Private Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
		With dlgSave
			.Title = "Save section data"
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then Save_2D_file((.FileName))
		End With
		
		ChDir((gs_HomeDirectory))
	End Sub
	
	''' <summary>
	''' Each click opens a new frmCodeData window, and its text is filled in after Show.
	''' </summary>
	Private Sub cmdHelpSections_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelpSections.Click
		Dim ch_temp As String = ""
		Dim f_temp As frmCodeData
		
		ch_temp = "This input controls two aspects." & vbCrLf & vbCrLf
        ch_temp = ch_temp & "1. The number of steps along the member at which any subsequent code checks will be carried out." & vbCrLf & vbCrLf
        ch_temp = ch_temp & "2. The number of points on the member that forces (axial, shear and moment) will be plotted in the individual beam plots below." & vbCrLf
        ch_temp = ch_temp & "Press the help button below for more information." & vbCrLf

        f_temp = New frmCodeData
		f_temp.Text = "Help on plotting data points"
        f_temp.Show()
        f_temp.txtData.Text = ch_temp
    End Sub
	
	Private Sub cmdHelpMemberPlot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelpMemberPlot.Click
		Dim ch_temp As String = ""
		Dim f_temp As frmCodeData
		
		ch_temp = "Use this input to set the number of points on the member that forces (axial, shear and moment) will be plotted." & vbCrLf & vbCrLf
		
		ch_temp = ch_temp & "To ensure that any sudden changes in forces are shown, set the number of sections to be at about 10 per metre along the member." & vbCrLf

        f_temp = New frmCodeData
        f_temp.Text = "Help on plotting data points"
        f_temp.Show()
        f_temp.txtData.Text = ch_temp


	End Sub
	
	''' <summary>
	''' Only hides the panel. The TextChanged handlers below have already copied the typed values
	''' into the fields, so cancelling does not restore the earlier values.
	''' </summary>
	Private Sub cmdRotateFontCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRotateFontCancel.Click
		
		fraMemberDescr.Visible = False
		
	End Sub
	''' <summary>
	''' The text "CLEAR" in any letter case is treated as a command rather than a message. Clearing
	''' empties the label and resets its back colour but leaves it visible. Callers test for an
	''' empty Text to decide whether an error is showing.
	''' </summary>
	Private Sub DisplayError(ByRef ErrorLbl As System.Windows.Forms.Label, ByRef txt As String)
		
		With ErrorLbl
			If UCase(txt) = "CLEAR" Then
                .BackColor = System.Drawing.SystemColors.Control
				.Text = ""
			Else
                .Visible = True
                .BackColor = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
				.Text = txt
			End If
		End With
	End Sub
	
	''' <summary>
	''' Only the first failing check in the first chain is reported. The member description check
	''' that follows can replace that message. If any message remains, the method exits and the
	''' panel stays open; otherwise the panel is hidden and the frame is redrawn. For example, a
	''' forces angle of 400 shows an error and no redraw happens.
	''' </summary>
	Private Sub cmdRotateFontDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRotateFontDone.Click
		
		DisplayError(lblRotateTextError, "CLEAR")
		If mRotatedTextAngleForces < - 360 Or mRotatedTextAngleForces > 360 Then
			DisplayError(lblRotateTextError, "Member forces angle <-360 or >360")
		ElseIf mRotatedTextAngleMemberLoads < - 360 Or mRotatedTextAngleMemberLoads > 360 Then 
			DisplayError(lblRotateTextError, "Loadings angle <-360 or >360")
		ElseIf mRotatedTextNodeDisplacements < - 360 Or mRotatedTextNodeDisplacements > 360 Then 
			DisplayError(lblRotateTextError, "Node displacement angle <-360 or >360")
		ElseIf mFontHeight < 2 Or mFontHeight > 50 Then 
			DisplayError(lblRotateTextError, "Font size is  < 0 or >50")
		End If
		
		If optMemberDescParallel.Checked = True Then
			' With the parallel option chosen, the member description angle is set to -99 and its
			' range check is skipped.
			mRotatedTextMemberDesc = - 99
		ElseIf mRotatedTextMemberDesc < - 360 Or mRotatedTextMemberDesc > 360 Then 
			DisplayError(lblRotateTextError, "Member description angle <-360 or >360")
		End If
		
		If lblRotateTextError.Text <> "" Then Exit Sub
		fraMemberDescr.Visible = False
		Call DrawFrame()
    End Sub
	
	Private Sub txtTextRotAngleMembForces_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTextRotAngleMembForces.TextChanged
		' Val reads the leading number from the text and returns 0 for text that is not numeric.
		' The value is stored negated, so typing 30 stores -30. The range checks are symmetric, so
		' the sign change does not affect validation.
		mRotatedTextAngleForces = - Val(txtTextRotAngleMembForces.Text)
	End Sub
	
	Private Sub txtTextRotAngleMembLoads_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTextRotAngleMembLoads.TextChanged
		mRotatedTextAngleMemberLoads = - Val(txtTextRotAngleMembLoads.Text)
	End Sub
	
	Private Sub txtTextRotAngleNodeDisplacements_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTextRotAngleNodeDisplacements.TextChanged
		mRotatedTextNodeDisplacements = - Val(txtTextRotAngleNodeDisplacements.Text)
	End Sub
	
	Private Sub txtTextRotAngleMembDesc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTextRotAngleMembDesc.TextChanged
		mRotatedTextMemberDesc = - Val(txtTextRotAngleMembDesc.Text)
	End Sub
	
	
	Private Sub txtPlotFontsize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPlotFontsize.TextChanged
		' Unlike the angles, the font height is stored without negation.
		mFontHeight = Val(txtPlotFontsize.Text)
	End Sub

End Class
