Option Strict Off
Option Explicit On

Friend Class frmUserSection
	Inherits System.Windows.Forms.Form
	' ======================================================================
	' This section of code is the interface used for data input and
	' review, allowing direct input of section properties
	' Options also control the plotted output of the cross-section
	' shape i.e., a sketch.
	' It uses a rename of a previously developed form as an outline start,
	' Other code (but little of the graphics renders from
	' an earlier design - as such a lot of it may be redundant but still
	' included.
	' ======================================================================
	
	
	Private mS As cSectionProperties
	Private mLoadingForm As Boolean
	Private mUserDescription As String
	Private mSectionShape As String
	Private mSectionDescriptor As String
	Private mDepth As Single
	Private mtw As Single
	Private mBf1 As Single
	Private mTf1 As Single
	Private mBf2 As Single
	Private mTf2 As Single
	Private mArea As Double
	Private mImajor As Double
	Private mIminor As Double
	Private mWplMajor As Double
	Private mWplMinor As Double
	Private mJ_tor As Double
	Private mIw As Double
	Private mWebStiffCentres As Double
	Private mcPreviousSections As Microsoft.VisualBasic.Collection
	Private mCallingObject As Object
	Private mUnits As String
	Private mCodeCheckUnits As String ' this string holds what units are being used in code-checking
	Private mIshapeSymmetry As String
	
	''' <summary>
	''' mIshapeSymmetry holds one of these two values.
	''' </summary>
	Private Const I_AXES_BOTH As String = "Both"
	Private Const I_AXES_MINOR As String = "Minor"
	
	Private IsInitializing As Boolean
	
	''' <summary>
	''' Late bound under Option Strict Off: the object must expose SectionObject and
	''' UserSectionCancelled, which are resolved by name at run time.
	''' </summary>
	Public WriteOnly Property CallingObject() As Object
		Set(ByVal Value As Object)
			mCallingObject = Value
		End Set
	End Property
	
	''' <summary>
	''' Checking a units button fires its handler, which sets mUnits and relabels the fields; any
	''' other value leaves the buttons as they are.
	''' </summary>
	Public WriteOnly Property CodeCheckUnits As String
		Set(ByVal Value As String)
            mCodeCheckUnits = Value
            Select Case Value
                Case "in"
                    optUnits_in.Checked = True
                Case "mm"
                    optUnits_mm.Checked = True
            End Select
		End Set
	End Property
	
	''' <summary>
	''' Checks the fields filled by ReadAllInputData, not the text boxes, so it must run after that
	''' read; DataNeedsCorrecting comes back True when a check fails.
	''' </summary>
	Private Sub CheckInputData(ByRef DataNeedsCorrecting As Boolean)
		Dim mesg As String
		
		DataNeedsCorrecting = False
		' Each later failing check replaces mesg, so only the last failure found is shown.
		Select Case mSectionShape
			Case "I", "[" , "[]"
                If mDepth <= 0 Then
                    mesg = "Depth missing" & vbNewLine
                ElseIf mtw <= 0 Then
                    mesg = "Web thickness missing" & vbNewLine
                ElseIf mBf1 <= 0 Then
                    mesg = "Flange breadth missing" & vbNewLine
                ElseIf mTf1 <= 0 Then
                    mesg = "Flange thickness missing" & vbNewLine
                End If
                ' For channel and box shapes ReadAllInputData copies BF1 and TF1 into the second
                ' flange, so this check adds nothing new there.
                If mIshapeSymmetry = I_AXES_MINOR Then
                    If mBf2 <= 0 Then
                        mesg = "Flange 2 breadth missing" & vbNewLine
                    ElseIf mTf2 <= 0 Then
                        mesg = "Flange 2 thickness missing" & vbNewLine
                    End If
                End If
                If mSectionShape = "[]" Then
                    ' The two webs must leave a void within the breadth: BF 200 with tw 99 passes,
                    ' tw 100 is rejected.
                    If 2 * mtw >= mBf1 Then
                        mesg = "Web thickness >= (flange breadth) / 2 " & vbNewLine
                    End If
                End If
			Case "O"
				If mDepth <= 0 Then
					mesg = "Depth missing" & vbNewLine
				ElseIf mtw <= 0 Then
					mesg = "Wall thickness missing" & vbNewLine
				ElseIf 2 * mtw >= mDepth Then
					mesg = "Internal diameter is > external. " & vbNewLine & vbNewLine
				End If
		End Select
		
		' mesg starts as Nothing and Len of Nothing is 0, so when no check fails no message box
		' appears.
		If Len(mesg) > 0 Then
			DataNeedsCorrecting = True
		End If
		
		If DataNeedsCorrecting = True Then
			MsgBox(mesg, MsgBoxStyle.Critical, "Data error")
		End If
	End Sub
	
	Private Sub ProceedToMainScreen()
		
		' The description must be read before SaveSectionData, which keys the stored entry on it,
		' and before the fields are cleared below.
		mUserDescription = cboPreviousSections.Text
		SaveSectionData()
		' Create a new section property object to hold our input data
		mS = New cSectionProperties
		mS.ID = mSectionDescriptor
		mS.UserDescription = mUserDescription
		mS.SetDimensionsByShape(mSectionShape, mDepth, mBf1, mTf1, mBf2, mTf2, mtw)
		
		Select Case mUnits
			' The section object is given "inch", not the form's own "in".
			Case "in" : mS.Units = "inch"
			Case "mm" : mS.Units = "mm"
		End Select
		
		' ReadAllInputData resets this to 0 and a blank field reads as 0, so a blank passes 0 on;
		' only a negative entry leaves the property untouched.
		If mWebStiffCentres >= 0 Then
			mS.WebStiffenerCentres = mWebStiffCentres
		End If
		
		' set this property value, then raise an EVENT
		' when the event is handled in the RECEIVING object,
		' we can then act on this.
		' The working code to do this summary work goes in cGlb_SteelCode.
		' The result appears in Form_Cod-AS4100-1990.
		
		mCallingObject.SectionObject = mS
		
		' The fields are cleared only after the section has been handed to the caller, so the next
		' showing starts empty.
		txtIn_0.Text = ""
		txtIn_1.Text = ""
		txtIn_2.Text = ""
		txtIn_3.Text = ""
		txtIn_4.Text = ""
		txtIn_5.Text = ""
		txtIn_6.Text = ""
		txtIn_7.Text = ""
		txtIn_0.Text = ""
		cboPreviousSections.Text = ""
		
		' Hide rather than Close keeps this instance, and with it mcPreviousSections, for the next
		' time the dialog is shown.
		Me.Hide()
	End Sub
	
	
	
	''' <summary>
	''' Val reads the leading number and stops at the first non-numeric character, always with "."
	''' as the decimal point: "12.5mm" gives 12.5, and a blank or " " gives 0, which CheckInputData
	''' then reports as missing.
	''' </summary>
	Private Sub ReadAllInputData()
		'read the data which has been input from the Form
		mDepth = 0
		mtw = 0
		mTf1 = 0
		mBf1 = 0
		mTf2 = 0
		mBf2 = 0
		mImajor = 0
		mIminor = 0
		mWplMajor = 0
		mWplMinor = 0
		mJ_tor = 0
		mArea = 0
		mIw = 0
		mWebStiffCentres = 0
		' read the input form data per shape type
		Select Case mSectionShape
			Case "I", "[" , "[]"
				mDepth = CSng(Val(txtIn_1.Text))
				mtw = CSng(Val(txtIn_2.Text))
				mBf1 = CSng(Val(txtIn_3.Text))
				mTf1 = CSng(Val(txtIn_4.Text))
				' The second flange is read only for a singly symmetric I; every other case copies
				' the first flange so both flanges are always set downstream.
				If mSectionShape = "I" And mIshapeSymmetry = I_AXES_MINOR Then
                    mBf2 = CSng(Val(txtIn_5.Text))
                    mTf2 = CSng(Val(txtIn_6.Text))
                Else
                    mBf2 = mBf1
                    mTf2 = mTf1
                End If
                ' Kept as Double, unlike the other dimensions.
                mWebStiffCentres = Val(txtIn_7.Text)
			' For a pipe the flange and stiffener fields stay 0 from the reset above.
			Case "O"
				mDepth = CSng(Val(txtIn_1.Text))
				mtw = CSng(Val(txtIn_2.Text))
		End Select
	End Sub
	
	
	''' <summary>
	''' Refills the form from a stored entry picked in the list. Setting each Text fires its
	''' TextChanged handler, so the sketch is redrawn as the fields fill in.
	''' </summary>
	Private Sub cboPreviousSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.SelectedIndexChanged
		Dim section As Object
		Dim s As Object
		
		If cboPreviousSections.SelectedIndex < 0 Then Exit Sub
		mUserDescription = cboPreviousSections.Text
        ' The Collection is 1-based while SelectedIndex is 0-based; this match holds only because
        ' SaveSectionData rebuilds the list items in collection order.
        section = mcPreviousSections.Item(cboPreviousSections.SelectedIndex + 1)
        ' and now set all the display data values
        s = section.SectionShape
        ' The shape button is set before the fields because its handler reruns SetScreen and
        ' redraws; mLoadingForm keeps that handler from clearing the combo text.
        mLoadingForm = True
        If s = "O" Then
            optShape_CHS.Checked = True
            txtIn_1.Text = section.Depth
            txtIn_2.Text = section.tweb
        ElseIf s = "I" OrElse s = "[" OrElse s = "[]" Then
            If section.SectionShape = "I" Then
                optShape_UB.Checked = True
            ElseIf section.SectionShape = "[" Then
                optShape_C.Checked = True
            ElseIf section.SectionShape = "[]" Then
                optShape_RHS.Checked = True
            End If
            txtIn_1.Text = section.Depth
            txtIn_2.Text = section.tweb
            txtIn_3.Text = section.Bflange1
            txtIn_4.Text = section.Tflange1
            ' BF2 and TF2 are filled only for a singly symmetric I; other entries hold copies of
            ' the first flange.
            If section.SectionShape = "I" Then
                If section.IsSinglySymmetric Then
                    optSymmetry_1.Checked = True
                    txtIn_5.Text = section.Bflange2
                    txtIn_6.Text = section.Tflange2
                Else
                    optSymmetry_0.Checked = True
                End If
            End If
            ' Zero means no stiffeners, so the field is cleared in that case.
            If section.WebStiffenerCentres > 0 Then
                txtIn_7.Text = section.WebStiffenerCentres
            Else
                txtIn_7.Text = ""
            End If
        End If
        section = Nothing
        mLoadingForm = False
	End Sub
	
	Private Sub cboPreviousSections_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.Enter
		' Highlights the box while it has focus; Leave restores white.
		cboPreviousSections.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
	End Sub
	
	Private Sub cboPreviousSections_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPreviousSections.KeyPress
		' Enter moves focus on as Tab does; setting KeyAscii to 0 marks the key handled so the
		' combo box does not act on it.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case 13 ' return key
				SendKeys.Send("{TAB}")
				KeyAscii = 0
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub cboPreviousSections_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.Leave
		cboPreviousSections.BackColor = System.Drawing.Color.White
	End Sub
	
	
	''' <summary>
	''' Index 0 is Cancel and 1 is Apply, as passed by the two button handlers.
	''' </summary>
	Private Sub cmdFinished_Click(ByVal index As Short)
		
		Select Case index
			Case 0 ' Cancel
				Me.Hide()
				mCallingObject.UserSectionCancelled = True
			Case 1 ' Accept this data
				' Set before validation, so a rejected entry leaves the flag False while the
				' dialog stays open.
				mCallingObject.UserSectionCancelled = False
				ReadAllInputData()
				Dim DataNeedsCorrecting As Boolean
				CheckInputData(DataNeedsCorrecting)
				' Leaving here keeps the dialog open with the entered text so the user can correct
				' it.
				If DataNeedsCorrecting = True Then
					Exit Sub
				End If
				
				ProceedToMainScreen()
		End Select
	End Sub
	
	Private Sub SaveSectionData()
		Dim p As cPreviousSection
		Dim InPCProperties As Boolean
		
		' Entries are matched on the description typed in the combo box; when it already exists,
		' the stored entry is kept and the new dimensions are not written over it.
		For Each p In mcPreviousSections
			If mUserDescription = p.UniqueID Then
				InPCProperties = True
			End If
		Next p
        If Not InPCProperties Then
            p = New cPreviousSection
            p.UniqueID = mUserDescription
            p.ID = mSectionDescriptor
            p.SectionShape = mSectionShape
            p.Depth = mDepth
            p.tweb = mtw
            p.Bflange1 = mBf1
            p.Tflange1 = mTf1
            p.Bflange2 = mBf2
            p.Tflange2 = mTf2
            ' This literal matches I_AXES_MINOR; a change to the constant has to be made here too.
            If mIshapeSymmetry = "Minor" Then
                p.IsSinglySymmetric = True
            Else
                p.IsSinglySymmetric = False
            End If
            p.Area = mArea
            p.Imajor = mImajor
            p.Iminor = mIminor
            p.PlasticModMajor = mWplMajor
            p.PlasticModMinor = mWplMinor
            p.Jtorsion = mJ_tor
            p.Iwarping = mIw
            p.WebStiffenerCentres = mWebStiffCentres
            mcPreviousSections.Add(p)
            ' Rebuilding the items from the collection keeps list item i equal to collection item
            ' i + 1, which the selection handler depends on.
            cboPreviousSections.Items.Clear()
            For Each p In mcPreviousSections
                cboPreviousSections.Items.Add(p.UniqueID)
            Next p
        End If
    End Sub
	Private Function DrawSectionBMP(ByVal wid As Integer, ByVal hgt As Integer) As Bitmap
		
		Dim bfs1, bfs2, bfs3, bfs4, bfs5, bfs6 As Single 'user section input dimensions
		Dim SectDepth As Single
		Dim SectTfb1 As Single
		Dim SectTft1 As Single
		Dim SectBfb1 As Single
		Dim g As System.Drawing.Graphics
		Dim SectPen As Pen
		Dim SectBMP As Bitmap
		Dim wide, deep As Long
		Dim SectBrush0, SectBrush1, SectBrush2, whitebrush As SolidBrush
		Dim scaled_PixPerUnit As Single 'scaling factor
		Dim scaled_height As Single
		Dim SectPixPerUnit_H, SectPixPerUnit_W As Single
		Dim SectPSmaller As Single
		Dim f As System.Drawing.SizeF
		Dim CentroidY1, CentroidX1 As Single
		Dim RectHgt As Single
		Dim RectWid As Single
		Dim RectW, RectH As Single
		Dim scaledAsy, scaledTw As Single
		
        ' retrieve user input dimensions
        Select Case mSectionShape
            Case "I", "[", "[]"
                bfs1 = Val(txtIn_1.Text)
                bfs2 = Val(txtIn_2.Text)
                bfs3 = Val(txtIn_3.Text)
                bfs4 = Val(txtIn_4.Text)
                If mSectionShape = "I" And mIshapeSymmetry = I_AXES_MINOR Then
                    bfs5 = Val(txtIn_5.Text)
                    bfs6 = Val(txtIn_6.Text)
                Else
                    bfs5 = bfs3
                    bfs6 = bfs4
                End If
            Case "O"
                bfs1 = Val(txtIn_1.Text)
                bfs2 = Val(txtIn_2.Text)
        End Select
		
		'make a bitmap image (a .Net thing)
		SectBMP = New Bitmap(wid, hgt)
		
		g = Graphics.FromImage(SectBMP)
		g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
		g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
		g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
		f = New SizeF(wid, hgt)
		
		' set up a rectangle, slightly smaller
		' than the available "picture box"
		wide = wid
		deep = hgt
		
		RectHgt = 0
		RectWid = 0
		' The origin moves to the centre of the bitmap, so each shape below is placed by
		' half-widths either side of 0; RectWid and RectHgt stay 0.
		g.TranslateTransform(CSng(wide / 2), CSng(deep / 2))
		
		SectPen = New Pen(System.Drawing.Color.Black, 2)
		SectPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		SectPen.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
		
		Dim myFont As New Font("Arial", 8, FontStyle.Regular)
		Dim textBrush As New SolidBrush(Color.Red)
		
		SectBrush0 = New SolidBrush(System.Drawing.Color.Black)
		SectBrush1 = New SolidBrush(System.Drawing.Color.Red)
		SectBrush2 = New SolidBrush(System.Drawing.Color.Green)
		whitebrush = New SolidBrush(System.Drawing.Color.White)
		scaled_height = 0.7
		
		' re-size the input section dimensions so that
		' it can be rendered without the need to scale.
		Select Case mSectionShape
			Case "I", "[" , "[]"
                ' The scale is the smaller of 0.7 × height / depth and 0.7 × width / widest of
                ' BF1, BF2 and tw, so the shape fills at most 70% of the box either way. E.g. a
                ' 130 px box with D 300 and BF 100 gives 91/300 = 0.303 and 91/100 = 0.91, so
                ' 0.303 px per unit, drawn 91 px deep and 30 px wide. A blank depth divides by
                ' zero in Single arithmetic and gives infinity, not an exception, so the width
                ' scale is taken whenever any width is entered.
                SectPSmaller = scaled_height * deep / bfs1
                SectPixPerUnit_W = Math.Max(Math.Max(bfs3, bfs5), bfs2)
                If SectPixPerUnit_W > 0 Then
                    SectPixPerUnit_H = scaled_height * wide / SectPixPerUnit_W
                    If SectPSmaller < SectPixPerUnit_H Then
                        scaled_PixPerUnit = SectPSmaller
                    Else
                        scaled_PixPerUnit = SectPixPerUnit_H
                    End If
                Else
                    scaled_PixPerUnit = SectPSmaller
                End If
			Case "O"
				scaled_PixPerUnit = scaled_height * wide / bfs1
		End Select
		' dimension of h, BF1, TF1, BF2, TF2, Tw in pixels of picturebox
		SectDepth = scaled_PixPerUnit * bfs1
		SectTfb1 = scaled_PixPerUnit * bfs3
		SectTft1 = scaled_PixPerUnit * bfs4
		SectBfb1 = scaled_PixPerUnit * bfs5
		scaledAsy = scaled_PixPerUnit * bfs6
		scaledTw = scaled_PixPerUnit * bfs2
		
		' now draw the section shape using rectangles
        Select Case mSectionShape
            ' For a channel the web is drawn at the left flange edge, not on the centre line.
            Case "I", "[" 'draw I or channel
                If mSectionShape = "I" Then
                    ' web on the centre line
                    CentroidX1 = RectWid - scaledTw / 2
                    CentroidY1 = RectHgt - SectDepth / 2
                    RectW = scaledTw
                    RectH = SectDepth
                    g.DrawRectangle(Pens.Black, CentroidX1, CentroidY1, RectW, RectH)
                    g.FillRectangle(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)
                Else
                    ' web at the flange edge
                    CentroidX1 = RectWid - SectTfb1 / 2
                    CentroidY1 = RectHgt - SectDepth / 2
                    RectW = scaledTw
                    RectH = SectDepth
                    g.DrawRectangle(Pens.Black, CentroidX1, CentroidY1, RectW, RectH)
                    g.FillRectangle(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)
                End If
                ' 1 rect top
                CentroidX1 = RectWid - SectTfb1 / 2
                CentroidY1 = RectHgt - SectDepth / 2
                RectW = SectTfb1
                RectH = SectTft1
                g.DrawRectangle(Pens.Black, CentroidX1, CentroidY1, RectW, RectH)
                g.FillRectangle(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)
                ' 1 rect bottom
                CentroidX1 = RectWid - SectBfb1 / 2
                ' The bottom flange is placed up from the lower edge by its own thickness so it
                ' sits flush with the full depth.
                CentroidY1 = RectHgt + SectDepth / 2 - scaledAsy
                RectW = SectBfb1
                RectH = scaledAsy
                g.DrawRectangle(Pens.Black, CentroidX1, CentroidY1, RectW, RectH)
                g.FillRectangle(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)

			' A box uses the first flange for both top and bottom.
			Case "[]" 'draw hollow RHS (do with 4 rectangles)
				' left web
				CentroidX1 = RectWid - SectTfb1 / 2
				CentroidY1 = RectHgt - SectDepth / 2
				RectW = scaledTw
				RectH = SectDepth
				g.DrawRectangle(Pens.Black, CentroidX1, CentroidY1, RectW, RectH)
				g.FillRectangle(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)
				' right web
				CentroidX1 = RectWid + SectTfb1 / 2 - scaledTw
				g.DrawRectangle(Pens.Black, CentroidX1, CentroidY1, RectW, RectH)
				g.FillRectangle(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)
				' 1 rect top
				CentroidX1 = RectWid - SectTfb1 / 2
				CentroidY1 = RectHgt - SectDepth / 2
				RectW = SectTfb1
				RectH = SectTft1
				g.DrawRectangle(Pens.Black, CentroidX1, CentroidY1, RectW, RectH)
				g.FillRectangle(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)
				' 1 rect bottom
				CentroidX1 = RectWid - SectTfb1 / 2
				CentroidY1 = RectHgt + SectDepth / 2 - SectTft1
				RectW = SectTfb1
				RectH = SectTft1
				g.DrawRectangle(Pens.Black, CentroidX1, CentroidY1, RectW, RectH)
				g.FillRectangle(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)
			Case "O" 'Draw a CHS pipe, ie an outer disk and an inner disk
				'define a pen to use to draw
				Dim pen1 As Pen = New Pen(System.Drawing.Color.Black, 1)
				' Same limit as CheckInputData; a blank diameter gives 0 > 0, which is false, so
				' the text is drawn instead of the two disks.
				If bfs1 > 2 * bfs2 Then
					'OK, looks like it will make a reasonable section
					'outside
					CentroidX1 = RectWid - SectDepth / 2
					CentroidY1 = RectHgt - SectDepth / 2
					RectW = SectDepth
					RectH = SectDepth
					g.DrawEllipse(pen1, CentroidX1, CentroidY1, RectW, RectH)
					g.FillEllipse(SectBrush0, CentroidX1, CentroidY1, RectW, RectH)
					'inside
					CentroidX1 = RectWid - SectDepth / 2 + scaledTw
					CentroidY1 = RectHgt - SectDepth / 2 + scaledTw
					RectW = SectDepth - 2 * scaledTw
					RectH = RectW
					g.DrawEllipse(pen1, CentroidX1, CentroidY1, RectW, RectH)
					' The inner disk is filled white over the black outer disk to leave the wall
					' as a ring.
					g.FillEllipse(whitebrush, CentroidX1, CentroidY1, RectW, RectH)
				Else
					g.DrawString("ID>OD", myFont, textBrush, 0, 0)
					myFont.Dispose()
					textBrush.Dispose()
				End If
				pen1.Dispose()
		End Select
		g.Dispose()
		SectPen.Dispose()
		SectBrush0.Dispose()
		SectBrush1.Dispose()
		SectBrush2.Dispose()
		whitebrush.Dispose()
		myFont.Dispose()
		textBrush.Dispose()
		' Every caller puts the result in Pic_draw, so the sketch it replaces is released here.
		Dim oldBMP As System.Drawing.Image = Pic_draw.Image
		Pic_draw.Image = Nothing
		If oldBMP IsNot Nothing Then
			oldBMP.Dispose()
		End If
		DrawSectionBMP = SectBMP
		
	End Function
	
	''' <summary>
	''' Load runs once, before the first showing, so the collection built here survives each Hide.
	''' </summary>
	Private Sub frmUserSection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Must be set before the call below, because SetScreen branches on it.
		mIshapeSymmetry = I_AXES_BOTH
		
		' this collection holds all the data which we have previously
		' stored - this is so that we can use the data from an earlier
		' save
		mcPreviousSections = New Microsoft.VisualBasic.Collection
		' define units to use in form
		mUnits = "mm"
		' Runs the I-shape setup directly so the labels and sketch match the default selection.
		optShape_UB_CheckedChanged()
		
	End Sub
	
	Private Sub optShape_CheckedChanged(ByVal index As Short)
        fraIshapeSymmetry.Enabled = False
        optSymmetry_0.Enabled = False
        optSymmetry_1.Enabled = False
		Dim s As String
		' Change the setup screen in accordance with
		' the selected cross-section shape
		' define the descriptor and section shape to
		' be used depending on what button has been selected.
        s = "Section identifier. . .  "
        ' Clearing the description keeps Apply from storing the new shape under the previously
        ' chosen description; a stored entry being loaded keeps its own.
        If Not mLoadingForm Then cboPreviousSections.Text = ""
		Select Case index
			Case 1 ' I
                mSectionDescriptor = "UB" ' default - user can specify
                mSectionShape = "I"
                s = s & "e.g.  1000x300 50/20 PG  "
                fraIshapeSymmetry.Enabled = True
                optSymmetry_0.Enabled = True
                optSymmetry_1.Enabled = True
			Case 2 'RSC
                mSectionDescriptor = "RSC"
                mSectionShape = "["
                s = s & "eg. 300 x 100 20/8 RSC"
			Case 3 'RHS
                mSectionDescriptor = "RHS"
                mSectionShape = "[]"
                s = s & "e.g.  1000x300 50/20 RHS "
			Case 4 ' CHS hollow circular section
                mSectionDescriptor = "CHS"
                mSectionShape = "O"
                s = s & "e.g.  1000x30.5 CHS   ..."
		End Select
		
        lblSectID.Text = s

        SetScreen()
        'draw the section from the user-supplied items
        'in units of pixels - download to screen
		Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
	End Sub
	
	Private Sub optSymmetry_CheckedChanged(ByVal index As Short)
        Select Case index
            Case 0 ' Symmetric about both axes
                mIshapeSymmetry = I_AXES_BOTH
            Case 1 ' Symmetric about y y axis only
                mIshapeSymmetry = I_AXES_MINOR
        End Select
        ' re-draw the section on screen
        SetScreen()
        Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
	End Sub
	
	''' <summary>
	''' Hides the shape-dependent fields, then shows them again per shape; txtIn_1 and txtIn_2 are
	''' never hidden since every shape uses depth and thickness.
	''' </summary>
	Private Sub SetScreen()
		' Use this routine to tune the options available
		' to the user, depending on the selected shape.
		
		'hide all the setup controls which may need to change
		lbl_1.Visible = False
		lbl_2.Visible = False
		lbl_3.Visible = False
		lbl_4.Visible = False
		lbl_5.Visible = False
		lbl_6.Visible = False
		lbl_7.Visible = False
		txtIn_3.Visible = False
		txtIn_4.Visible = False
		txtIn_5.Visible = False
		txtIn_6.Visible = False
		txtIn_7.Visible = False
		
		' make labels which are now relevant
		Select Case mSectionShape
			Case "O" 'enable D, tee  only
                lbl_1.Visible = True
                lbl_2.Visible = True
                Select Case mUnits
                    Case "mm"
                        lbl_1.Text = "Diameter              (mm)"
                        lbl_2.Text = "Wall thickness     (mm)"
                    Case "in"
                        lbl_1.Text = "Diameter             (in)"
                        lbl_2.Text = "Wall thickness    (in)"
                End Select
			Case "I"
                ' All options available for I shape
                lbl_1.Visible = True
                lbl_2.Visible = True
                lbl_3.Visible = True
                lbl_4.Visible = True
                lbl_5.Visible = True
                lbl_6.Visible = True
                lbl_7.Visible = True
                txtIn_3.Visible = True
                txtIn_4.Visible = True
                txtIn_5.Visible = True
                txtIn_6.Visible = True
                txtIn_7.Visible = True
                ' make sure BF2 and TF2 textboxes
                ' can be visible
				
                lbl_5.Enabled = True
                lbl_6.Enabled = True
                ' make sure captions are present
                ' they may have been disabled
                ' due to another shape being
                ' selected in SetUp
                Select Case mUnits
                    Case "mm"
                        lbl_1.Text = "Total depth              (mm)"
                        lbl_2.Text = "Web thickness        (mm)"
                        lbl_3.Text = "Top flange breadth     (mm)"
                        lbl_4.Text = "Top flange thickness (mm)"
                        lbl_5.Text = "Bottom flange breadth   (mm)"
                        lbl_6.Text = "Bottom flange thickness (mm)"
                    Case "in"
                        lbl_1.Text = "Total depth              (in)"
                        lbl_2.Text = "Web thickness        (in)"
                        lbl_3.Text = "Top flange breadth     (in)"
                        lbl_4.Text = "Top flange thickness (in)"
                        lbl_5.Text = "Bottom flange breadth     (in)"
                        lbl_6.Text = "Bottom flange thickness (in)"
                End Select
				
				Select Case mIshapeSymmetry
					Case I_AXES_BOTH 'is symmetric about both axes
                        ' it can be read from miSymmetry variable
                        Select Case mUnits
                            Case "mm"
                                lbl_3.Text = "Flange breadth        (mm)"
                                lbl_4.Text = "Flange thickness    (mm)"
                            Case "in"
                                lbl_3.Text = "Flange breadth        (in)"
                                lbl_4.Text = "Flange thickness   (in)"
						End Select
                        ' The bottom flange boxes stay visible here with disabled labels;
                        ' ReadAllInputData and the sketch ignore them while both axes are
                        ' symmetric.
                        lbl_5.Enabled = False
                        lbl_6.Enabled = False
                        ' by default, enable only BF1, TF1
                        txtIn_3.Visible = True
                        txtIn_4.Visible = True
                        txtIn_7.Visible = True
                    Case I_AXES_MINOR 'is singly symmetric
                        'just enable BF, TF, BF2, TF2, Asy
                        txtIn_3.Visible = True
                        txtIn_4.Visible = True
                        txtIn_5.Visible = True
                        txtIn_6.Visible = True
                        txtIn_7.Visible = True
                End Select
	
            Case Else
                 ' channel and rect hollow; DT, tw, BF, TF
                 lbl_1.Visible = True
                 lbl_2.Visible = True
                 lbl_3.Visible = True
                 lbl_4.Visible = True
                Select Case mUnits
                    Case "mm"
                        lbl_1.Text = "Total depth              (mm)"
                        lbl_2.Text = "Web thickness        (mm)"
                        lbl_3.Text = "Flange breadth         (mm)"
                        lbl_4.Text = "flange thickness       (mm)"
                    Case "in"
                        lbl_1.Text = "Total depth              (in)"
                        lbl_2.Text = "Web thickness        (in)"
                        lbl_3.Text = "Flange breadth         (in)"
                        lbl_4.Text = "flange thickness       (in)"
                End Select
                ' enable both BF, FT textboxes
                txtIn_3.Visible = True
                txtIn_4.Visible = True
			End Select
    End Sub
    Private Sub optShape_UB_CheckedChanged() Handles optShape_UB.CheckedChanged
        optShape_CheckedChanged(1)
    End Sub
    Private Sub optShape_C_CheckedChanged() Handles optShape_C.CheckedChanged
        optShape_CheckedChanged(2)
    End Sub
    Private Sub optShape_RHS_CheckedChanged() Handles optShape_RHS.CheckedChanged
        optShape_CheckedChanged(3)
    End Sub
    Private Sub optShape_CHS_CheckedChanged() Handles optShape_CHS.CheckedChanged
        optShape_CheckedChanged(4)
    End Sub

    Private Sub txtIn_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_1.GotFocus
        Got_focus_txt(txtIn_1)
    End Sub
    Private Sub txtIn_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_1.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_1.LostFocus
        Lost_focus_txt(txtIn_1)
    End Sub
    Private Sub txtIn_1_TextChanged() Handles txtIn_1.TextChanged
        Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
    End Sub
    Private Sub txtIn_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_2.GotFocus
        Got_focus_txt(txtIn_2)
    End Sub
    Private Sub txtIn_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_2.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_2.LostFocus
        Lost_focus_txt(txtIn_2)
    End Sub
    Private Sub txtIn_2_TextChanged() Handles txtIn_2.TextChanged
        Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
    End Sub
    Private Sub txtIn_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_3.GotFocus
        Got_focus_txt(txtIn_3)
    End Sub
    Private Sub txtIn_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_3.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_3.LostFocus
        Lost_focus_txt(txtIn_3)
    End Sub
    Private Sub txtIn_3_TextChanged() Handles txtIn_3.TextChanged
        ' Fields 3 to 6 are hidden for a pipe, so they trigger no redraw there.
        If mSectionShape <> "O" Then
            Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
        End If
    End Sub
    Private Sub txtIn_4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_4.GotFocus
        Got_focus_txt(txtIn_4)
    End Sub
    Private Sub txtIn_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_4.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_4.LostFocus
        Lost_focus_txt(txtIn_4)
    End Sub
    Private Sub txtIn_4_TextChanged() Handles txtIn_4.TextChanged
        If mSectionShape <> "O" Then
            Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
        End If
    End Sub
    Private Sub txtIn_5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_5.GotFocus
        Got_focus_txt(txtIn_5)
    End Sub

    Private Sub txtIn_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_5.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_5.LostFocus
        Lost_focus_txt(txtIn_5)
    End Sub

    Private Sub txtIn_5_TextChanged() Handles txtIn_5.TextChanged
        If mSectionShape <> "O" Then
            Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
        End If
    End Sub

    Private Sub txtIn_6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_6.GotFocus
        Got_focus_txt(txtIn_6)
    End Sub

    Private Sub txtIn_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_6.KeyPress
        KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_6.LostFocus
        Lost_focus_txt(txtIn_6)
    End Sub

    Private Sub txtIn_6_TextChanged() Handles txtIn_6.TextChanged
        If mSectionShape <> "O" Then
            Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
        End If
    End Sub

    Private Sub optSymmetry_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSymmetry_0.CheckedChanged
        optSymmetry_CheckedChanged(0)
    End Sub

	Private Sub optSymmetry_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSymmetry_1.CheckedChanged
		optSymmetry_CheckedChanged(1)
	End Sub

    Private Sub optUnits_in_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnits_in.CheckedChanged
        If optUnits_in.Checked Then
            ' Changing units only relabels the fields; entered numbers are not converted.
            mUnits = "in"
        End If
        SetScreen()
    End Sub

    Private Sub optUnits_mm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnits_mm.CheckedChanged
        If optUnits_mm.Checked Then
            mUnits = "mm"
        End If
        SetScreen()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        cmdFinished_Click(0)
    End Sub
    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        cmdFinished_Click(1)
    End Sub
End Class
