Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Namespace AISC_360_22
''' <summary>
''' Dialog for entering a custom I, channel, RHS or CHS section. It hands a cSectionProperties to
''' the calling screen.
''' </summary>
Friend Class frmUserSection
	Inherits System.Windows.Forms.Form
	Private mS As cSectionProperties
	
	Private mLoadingForm As Boolean 'True if we are in the process of loading the form so determines whether to repaint the form from the code form cboImperailSizes
	
	Private mUserDescription As String 'User specified string that (uniquely) defines this shape in words for future recall (by selection from the combo box)
	Private mSectionShape As String 'The shape we are handling - an I, RHS etc
	Private mSectionDescriptor As String 'a unique description of the section shape type.  "CHS", "UB" etc
	
	'Dim shape properties to be obtained from this form
	Private mDepth As Single
	Private mtw As Single 'web thickness
	Private mBf1 As Single 'Top flange breadth
	Private mTf1 As Single 'Top flange thickness
	Private mBf2 As Single 'Bottom flange breadth
	Private mTf2 As Single 'Bottom flange thickness
	Private mArea As Double
	Private mImajor As Double
	Private mIminor As Double
	Private mWplMajor As Double
	Private mWplMinor As Double
	Private mJ_tor As Double
	Private mIw As Double 'warping
	Private mWebStiffCentres As Double 'Distance between web stiffeners that prevent flange torsional buckling
	
	'A collection of sections already imported here
	Private mcPreviousSections As Collection
	
	'The screen that called this form
	Private mCallingObject As Object
	
	'Units to be used
	Private mUnits As String 'in or mm at present
	
	Private mCodeCheckUnits As String 'The same values are parsed into here, or not - allows us to check which units the user selected for code runs
	
	'Other labels for I shape details
	Private mIshapeSymmetry As String 'Either symmetric about both axes or just the minor
	Private Const I_AXES_BOTH As String = "Both"
	Private Const I_AXES_MINOR As String = "Minor"
	
	Private Const mchrPhi As String = "Φ"
	
	Private IsInitializing As Boolean = True
	
	
	Public WriteOnly Property CallingObject() As Object
		Set(ByVal CallingObjectIn As Object)
			mCallingObject = CallingObjectIn
		End Set
	End Property
	
	Public WriteOnly Property CodeCheckUnits() As String
		Set(ByVal sUnit As String)
			' The raw string is kept even when it is neither "in" nor "mm". Setting Checked fires
			' the unit handlers, which set mUnits and relabel the screen.
			mCodeCheckUnits = sUnit 'units that may be reset in the screen but need a record of
			
			Select Case sUnit
				Case "in"
					optUnits_in.Checked = True
				Case "mm"
					optUnits_mm.Checked = True
				Case Else
					'nothing
			End Select
		End Set
	End Property
	
	''' <summary>
	''' Sets DataNeedsCorrecting and shows one message box when any required dimension is zero or
	''' negative, or the shape is geometrically impossible.
	''' </summary>
	Private Sub CheckInputData(ByRef DataNeedsCorrecting As Boolean)
		
		
		'Check - if the user has selected to input the section by dimension entries, then check
		'that all the required boxes are filled in
		Dim Msg As String
		
		
		DataNeedsCorrecting = False
		
		Select Case mSectionShape
			Case "I", "[", "[]"
				If mDepth <= 0 Then
					Msg = "Depth missing" & vbCrLf
				ElseIf mtw <= 0 Then 
					Msg = "Web thickness missing" & vbCrLf
				ElseIf mBf1 <= 0 Then 
					Msg = "Flange breadth missing" & vbCrLf
				ElseIf mTf1 <= 0 Then 
					Msg = "Flange thickness missing" & vbCrLf
				End If
				
				'For an I shape, are the two flanges identical?
				If (mIshapeSymmetry = I_AXES_MINOR) Then
					' For channel and RHS, ReadAllInputData has already copied flange 1 into
					' flange 2, so this adds nothing beyond the flange 1 checks.
					If mBf2 <= 0 Then
						Msg = "Flange 2 breadth missing" & vbCrLf
					ElseIf mTf2 <= 0 Then 
						Msg = "Flange 2 thickness missing" & vbCrLf
					End If
				End If
				
				'There is a missed condition in which the web plate tw >= b (the flange breadth / 2)
				'That was never considered previously.  Check that the web plate thickness < b/2. If not, the section is completely wrong
				'Check for []  RHS section
				If mSectionShape = "[]" Then
					' For example, a 100 wide RHS with tw = 60 gives 120 > 100 and is rejected,
					' and tw = 50 gives 100, which is >= 100, and is also rejected.
					If (2 * mtw >= mBf1) Then
						Msg = "Web thickness >= (flange breadth) / 2 " & vbCrLf
					End If
				End If
				
			Case "O" 'check CHS sections
				If mDepth <= 0 Then
					Msg = "Depth missing" & vbCrLf
				ElseIf mtw <= 0 Then 
					Msg = "Wall thickness missing" & vbCrLf
				ElseIf mDepth - 2 * mtw <= 0 Then 
					Msg = "Internal diameter is > external. " & vbCrLf & vbCrLf
				End If
		End Select
		
		' Msg starts as Nothing, and Len(Nothing) is 0 in VB, so no message means the data passes.
		' Each later check replaces Msg, so only the last failing rule is shown.
		If Len(Msg) > 0 Then DataNeedsCorrecting = True
		
		If DataNeedsCorrecting Then
			'Notify the user
			MsgBox(Msg, MsgBoxStyle.Critical, "Data error")
		End If
	End Sub
	
	''' <summary>
	''' Builds the section object from the fields read by ReadAllInputData, stores it in the calling
	''' screen and clears the inputs.
	''' </summary>
	Private Sub ProceedToMainScreen()
		'Proceed back to the main screen.
		'Check for blank user description and insert a default
		Dim UD As String
		UD = ""
		If cboPreviousSections.Text.Length > 0 Then
			mUserDescription = cboPreviousSections.Text
		Else 
			Select Case mSectionShape
				Case "I"
					UD = "User section, I shape"
				Case "["
					UD = "User section, Channel"
				Case "[]"
					UD = "User section, [] RHS"
				Case "O"
					' For example, D = 168.3 and t = 7.1 give "CHS 168.3 Φ 7.1". CStr formats with
					' the current culture.
					UD = "CHS " & CStr(mDepth) & " Φ " & CStr(mtw)
			End Select
			mUserDescription = UD
		End If
		
        'Save this to a list of previous sections.
		SaveSectionData()

        'Construct the cSectionProperties.  Add that properties of this section are needed.
        mS = New cSectionProperties
        mS.ID = mSectionDescriptor
        mS.UserDescription = mUserDescription
        mS.SetDimensionsByShape(mSectionShape, mDepth, mBf1, mTf1, mBf2, mTf2, mtw)

        Select Case mUnits
            Case "in"
                mS.Units = "inch"
            Case "mm"
                mS.Units = "mm"
        End Select

        'If we have a web spacing, add it in
        If mWebStiffCentres >= 0 Then
            mS.WebStiffenerCentres = mWebStiffCentres
        End If

        'Add the section object to the calling form
        mCallingObject.SectionObject = mS

        'Blank the entry text boxes (these hold other screens values)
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

        'And go back
        Me.Hide()
    End Sub
	
	''' <summary>
	''' Val reads up to the first character it cannot parse and always uses "." as the decimal
	''' point. For example, Val("12.5mm") = 12.5. The designer's default " " and an empty box both
	''' give 0, which CheckInputData reports as missing.
	''' </summary>
	Private Sub ReadAllInputData()
		
		
		'======================================================================
		'Read the input.
		'If the user is entering dimensions, read these values as strings
		'first and then convert them.
		'NOTE that the _Leave events will have done this but if the user didn't leave the textbox, read the contents directly
		'
		
		'Get the correct definitions.  Different sections have different names for the same dimensions.  Set all section dimensions to default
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
		mIw = 0 'warping
		mWebStiffCentres = 0
		
		' Every value was zeroed above, so a shape that reads fewer boxes leaves the rest at 0.
		Select Case mSectionShape
			Case "I", "[", "[]"
				'Set dimensions for an I Section
				mDepth = Val(txtIn_1.Text)
				mtw = Val(txtIn_2.Text)
				mBf1 = Val(txtIn_3.Text)
				mTf1 = Val(txtIn_4.Text)
				'For an I shape, are the two flanges identical?
                If (mSectionShape = "I") And (mIshapeSymmetry = I_AXES_MINOR) Then
					mBf2 = Val(txtIn_5.Text)
					mTf2 = Val(txtIn_6.Text)
				Else
					mBf2 = mBf1
					mTf2 = mTf1
				End If
				' A blank stiffener box gives 0, which the label treats as no stiffeners. It still
				' passes the >= 0 test in ProceedToMainScreen.
				mWebStiffCentres = Val(txtIn_7.Text)
				
			Case "O"
				'Set dimensions for a CHS
				mDepth = Val(txtIn_1.Text)
				mtw = Val(txtIn_2.Text) 'running variable only.  Not displayed to order
		End Select
    End Sub
	
	Private Sub cboPreviousSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.SelectedIndexChanged
		
		If cboPreviousSections.SelectedIndex >= 0 Then
			'Clicking on a section here gives the dimensions
			mUserDescription = cboPreviousSections.Text
			
			'Get the item that is clicked on
            Dim cP As Object = mcPreviousSections.Item(cboPreviousSections.SelectedIndex + 1)

            Select Case cP.SectionShape

                Case "O"
                    optShape_CHS.Checked = True
                    ' Setting Text fires TextChanged, which redraws the preview for each box
                    ' loaded.
                    txtIn_1.Text = cP.Depth
                    txtIn_2.Text = cP.tweb

                Case "I", "[", "[]"

                    If cP.SectionShape = "I" Then
                        optShape_UB.Checked = True
                    ElseIf cP.SectionShape = "[" Then
                        optShape_C.Checked = True
                    ElseIf cP.SectionShape = "[]" Then
                        optShape_RHS.Checked = True
                    End If
                    txtIn_1.Text = cP.Depth
                    txtIn_2.Text = cP.tweb
                    txtIn_3.Text = cP.Bflange1
                    txtIn_4.Text = cP.Tflange1
                    'For an I shape, are the two flanges identical?
                    If (cP.SectionShape = "I") Then
                        If cP.IsSinglySymmetric Then
                            optSymmetry_1.Checked = True
                            txtIn_5.Text = cP.Bflange2
                            txtIn_6.Text = cP.Tflange2
                        Else
                            optSymmetry_0.Checked = True
                        End If
                    End If
                    ' A zero spacing clears txtIn_7.
                    If cP.WebStiffenerCentres > 0 Then
                        txtIn_7.Text = cP.WebStiffenerCentres
                    Else
                        txtIn_7.Text = ""
                    End If

            End Select
            cboPreviousSections.Text = mUserDescription
            cP = Nothing

        End If
    End Sub
	
	Private Sub cboPreviousSections_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.Enter
		


        cboPreviousSections.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
    End Sub

    Private Sub cboPreviousSections_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPreviousSections.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter is turned into a Tab to move to the next control. Clearing KeyChar and setting
        ' Handled stops the Enter itself from reaching the combo.
        If KeyAscii = 13 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboPreviousSections_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.Leave

        cboPreviousSections.BackColor = System.Drawing.Color.White
    End Sub
	
	
	Private Sub cmdFinished_Click(ByVal index As Short)
		
		
		'Close this screen without doing anything this time.  The orginal values in
		'the calling screen than are used
		
		Select Case index
			Case 0
				Me.Hide()
				mCallingObject.UserSectionCancelled = True
			Case 1

				' The flag is cleared before validation. If the check fails, the form stays open
				' with the flag already False.
				mCallingObject.UserSectionCancelled = False

                'Read the data on screen
                ReadAllInputData()
                'Check it - if carrying on, then go back to the main calling form.
                Dim DataNeedsCorrecting As Boolean
                CheckInputData(DataNeedsCorrecting)
                If DataNeedsCorrecting Then
				Else
					'Proceed back to the calling screen
					ProceedToMainScreen()
				End If
		End Select
	End Sub
	
	
	
	
	
	''' <summary>
	''' Adds the current section to the in-memory list and refreshes the combo.
	''' </summary>
	Private Sub SaveSectionData()
		
		'As new sections are made, they are saved in a memory collection for re-use.

        'Check whether this is already there
		Dim FoundIndex As Integer
		Dim Idx As Integer
		' The user description is the lookup key. If an entry with the same description already
		' exists, it is replaced so the current dimensions are kept under that name.
		For Each PS As cPreviousSection In mcPreviousSections
			Idx += 1
			If mUserDescription = PS.UniqueID Then
				FoundIndex = Idx
			End If
		Next 
		If FoundIndex > 0 Then mcPreviousSections.Remove(FoundIndex)
		
		Dim PreviousSection As New cPreviousSection
		
		'Assign members
		With PreviousSection
			.UniqueID = mUserDescription
			.ID = mSectionDescriptor
			.SectionShape = mSectionShape
			.Depth = mDepth
			.tweb = mtw 'web thickness
			.Bflange1 = mBf1 'Top flange breadth
			.Tflange1 = mTf1 'Top flange thickness
			.Bflange2 = mBf2 'Bottom flange breadth
			.Tflange2 = mTf2 'Bottom flange thickness
			If mIshapeSymmetry = I_AXES_MINOR Then
				.IsSinglySymmetric = True
			Else
				.IsSinglySymmetric = False
			End If
			.Area = mArea
			.Imajor = mImajor
			.Iminor = mIminor
			.PlasticModMajor = mWplMajor
			.PlasticModMinor = mWplMinor
			.Jtorsion = mJ_tor
			.Iwarping = mIw
			.WebStiffenerCentres = mWebStiffCentres
			
		End With 
		
		'Add the section to the list
		mcPreviousSections.Add(PreviousSection)
		
		'Now show these in the combo drop down
		cboPreviousSections.Items.Clear()
		' The combo is refilled from the whole collection, so combo index n stays matched to
		' collection item n+1 for the lookup in cboPreviousSections_SelectedIndexChanged.
		For Each PS As cPreviousSection In mcPreviousSections
			cboPreviousSections.Items.Add(PS.UniqueID)
		Next 
	End Sub
	
	
	''' <summary>
	''' The dimensions come from the text boxes, not the fields, so the preview follows typing
	''' before Apply reads anything.
	''' </summary>
	Private Function DrawSectionBMP(ByVal wid As Integer, ByVal hgt As Integer) As Bitmap
		'Returns a bitmap of the section
		
		Dim Depth As Single, tweb As Single, BF1 As Single, TF1 As Single, BF2 As Single, TF2 As Single
		Select Case mSectionShape
			Case "I", "[", "[]"
				'Get the shape dimensions
				Depth = Val(txtIn_1.Text)
				tweb = Val(txtIn_2.Text)
				BF1 = Val(txtIn_3.Text)
				TF1 = Val(txtIn_4.Text)
				'If we are dealing with two flange breadths, get them now
				If (mSectionShape = "I") And (mIshapeSymmetry = I_AXES_MINOR) Then
					BF2 = Val(txtIn_5.Text)
					TF2 = Val(txtIn_6.Text)
				Else
					BF2 = BF1
					TF2 = TF1
				End If
				
			Case "O"
				Depth = Val(txtIn_1.Text)
				tweb = Val(txtIn_2.Text)
				
		End Select
		
		Dim BM As New Bitmap(wid, hgt)
		Dim GR As Graphics = Graphics.FromImage(BM)

        GR.InterpolationMode = InterpolationMode.HighQualityBicubic
		GR.SmoothingMode = SmoothingMode.AntiAlias
		GR.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
		
		'Dimension variables
		Dim bmp As SizeF = New SizeF(wid, hgt)
		Dim bufImgWid As Long = wid
		Dim bufImgHt As Long = hgt
		Dim XMin As Single = 0, YMin As Single = 0
		
		'Move the centre of axes to the centre of the picture
		GR.TranslateTransform(bufImgWid / 2, bufImgHt / 2)
		
		'Set up the pens for colouring and drawing
		Dim myPen As New Pen(Drawing.Color.Black, 2)
		myPen.DashStyle = Drawing2D.DashStyle.Dash
		myPen.EndCap = LineCap.ArrowAnchor
		Dim myFont As New Font("Arial", 8, FontStyle.Regular)
		Dim mybrush As New SolidBrush(Drawing.Color.Red)
		Dim myblackbrush As New SolidBrush(Drawing.Color.Black)
		Dim RedBrush As New SolidBrush(Drawing.Color.Red)
		Dim GreenBrush As New SolidBrush(Drawing.Color.Green)
		Dim whitebrush As New SolidBrush(Drawing.Color.White)
		
		'Get the scaling factor so the section fits inside the screen
		'Leave some margin on the sides
		Dim Margin As Single = 0.7 'typically from 0 to 1
		'Get scaling factor as the smaller of that required to fit the
		'depth or breadth of the section in the screen
		Dim DepthScale As Single
		Dim BreadthScale As Single
		Dim ReqdScale As Single
		
		Select Case mSectionShape
			Case "I", "[", "[]"
				' For example, the 130x130 box with Margin 0.7 allows 91 px. Depth 500 gives 0.182
				' px per unit and breadth 200 gives 0.455, so the smaller, 0.182, is used and the
				' depth fills 91 px. With depth still blank this scale is infinite rather than an
				' error, so the breadth scale is chosen.
				DepthScale = (Margin * bufImgHt) / Depth 'Pixels per mm
				' The web thickness is included so a web wider than the flanges still fits in the
				' box.
				Dim MaxBreadth As Single = Math.Max(Math.Max(BF1, BF2), tweb)
				' Skipping the breadth scale when all breadths are 0 avoids dividing by zero while
				' the boxes are still empty.
				If MaxBreadth > 0 Then
					BreadthScale = (Margin * bufImgWid) / MaxBreadth
					If DepthScale < BreadthScale Then
						ReqdScale = DepthScale
					Else
						ReqdScale = BreadthScale
					End If
				Else
					ReqdScale = DepthScale
				End If
			Case "O"
				' Only the width is used. The preview box is 130 by 130, so a circle that fits the
				' width also fits the height.
				ReqdScale = (Margin * bufImgWid) / Depth
		End Select
		
		
		'Overall scaled dimensions
		Dim ImgDepth As Single = ReqdScale * Depth
		Dim ImgBF1 As Single = ReqdScale * BF1
		Dim ImgTF1 As Single = ReqdScale * TF1
		Dim ImgBF2 As Single = ReqdScale * BF2
		Dim ImgTF2 As Single = ReqdScale * TF2
		Dim Imgtweb As Single = ReqdScale * tweb
		
		
		'Draw the section
		Dim YTop As Single, XTop As Single, xSide As Single, ySide As Single
		Select Case mSectionShape
			Case "I", "["
				If mSectionShape = "I" Then
					' The origin is the picture centre. Despite the names, YTop is the left edge
					' and XTop the top edge of each rectangle.
					YTop = YMin - Imgtweb / 2
					XTop = XMin - ImgDepth / 2
					xSide = Imgtweb
					ySide = ImgDepth
					GR.DrawRectangle(System.Drawing.Pens.Black, YTop, XTop, xSide, ySide)
					GR.FillRectangle(myblackbrush, YTop, XTop, xSide, ySide)
				Else
					' The channel web lines up with the left edge of the flange breadth, so the
					' open side is on the right.
					YTop = YMin - ImgBF1 / 2
					XTop = XMin - ImgDepth / 2
					xSide = Imgtweb
					ySide = ImgDepth
					GR.DrawRectangle(System.Drawing.Pens.Black, YTop, XTop, xSide, ySide)
					GR.FillRectangle(myblackbrush, YTop, XTop, xSide, ySide)
				End If
				
				'Draw in the top flange
				YTop = YMin - ImgBF1 / 2
				XTop = XMin - ImgDepth / 2
				xSide = ImgBF1
				ySide = ImgTF1
				GR.DrawRectangle(System.Drawing.Pens.Black, YTop, XTop, xSide, ySide)
				GR.FillRectangle(myblackbrush, YTop, XTop, xSide, ySide)
				
				
				'Draw in the bottom flange
				YTop = YMin - ImgBF2 / 2
				' The bottom flange starts one flange thickness above half the depth, so it sits
				' flush with the bottom.
				XTop = (XMin + ImgDepth / 2) - ImgTF2
				xSide = ImgBF2
				ySide = ImgTF2
				GR.DrawRectangle(System.Drawing.Pens.Black, YTop, XTop, xSide, ySide)
				GR.FillRectangle(myblackbrush, YTop, XTop, xSide, ySide)
				
			Case "[]"
				'Draw in the left web
				YTop = YMin - ImgBF1 / 2
				XTop = XMin - ImgDepth / 2
				xSide = Imgtweb
				ySide = ImgDepth
				GR.DrawRectangle(System.Drawing.Pens.Black, YTop, XTop, xSide, ySide)
				GR.FillRectangle(myblackbrush, YTop, XTop, xSide, ySide)
				
				'Draw in the right web
				YTop = (YMin + ImgBF1 / 2) - Imgtweb
				GR.DrawRectangle(System.Drawing.Pens.Black, YTop, XTop, xSide, ySide)
				GR.FillRectangle(myblackbrush, YTop, XTop, xSide, ySide)
				
				'Draw in the top flange
				YTop = YMin - ImgBF1 / 2
				XTop = XMin - ImgDepth / 2
				xSide = ImgBF1
				ySide = ImgTF1
				GR.DrawRectangle(System.Drawing.Pens.Black, YTop, XTop, xSide, ySide)
				GR.FillRectangle(myblackbrush, YTop, XTop, xSide, ySide)
				
				'Draw in the bottom flange
				YTop = YMin - ImgBF1 / 2
				XTop = (XMin + ImgDepth / 2) - ImgTF1
				xSide = ImgBF1
				ySide = ImgTF1
				GR.DrawRectangle(System.Drawing.Pens.Black, YTop, XTop, xSide, ySide)
				GR.FillRectangle(myblackbrush, YTop, XTop, xSide, ySide)
				
			Case "O"
				'Create a pen
				Dim P As New Pen(Drawing.Color.Black, 1)
				'Draw in an ID  and an OD

                If Depth > 2 * tweb Then
                    XTop = YMin - ImgDepth / 2
                    YTop = XMin - ImgDepth / 2
                    xSide = ImgDepth
                    ySide = ImgDepth
                    GR.DrawEllipse(P, XTop, YTop, xSide, ySide)
                    GR.FillEllipse(myblackbrush, XTop, YTop, xSide, ySide)

                    ' The inner circle is inset by the wall thickness on every side and filled
                    ' white, leaving only the ring black.
                    XTop = YMin - ImgDepth / 2 + Imgtweb
                    YTop = XMin - ImgDepth / 2 + Imgtweb
                    xSide = ImgDepth - 2 * Imgtweb
                    ySide = xSide
                    GR.DrawEllipse(P, XTop, YTop, xSide, ySide)
                    GR.FillEllipse(whitebrush, XTop, YTop, xSide, ySide)
                Else

                    'Infeasible shape
                    GR.DrawString("ID>OD", myFont, mybrush, 0, 0)
                    myFont.Dispose()
                    mybrush.Dispose()
                End If
                P.Dispose()

        End Select
		
		myPen.Dispose()
		myFont.Dispose()
		mybrush.Dispose()
		myblackbrush.Dispose()
		RedBrush.Dispose()
		GreenBrush.Dispose()
		whitebrush.Dispose()
		GR.Dispose()
		
		Return BM
	End Function
	
	Private Sub RedrawSection()
		Dim OldImage As System.Drawing.Image = Pic_draw.Image
		Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
		If OldImage IsNot Nothing Then OldImage.Dispose()
	End Sub
	
	
	''' <summary>
	''' optShape_UB starts Checked in the designer, so no CheckedChanged fires at load. Load
	''' therefore calls the handler itself. mIshapeSymmetry and mUnits must be set before that call,
	''' because SetScreen and DrawSectionBMP read them.
	''' </summary>
	Private Sub frmUserSection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mIshapeSymmetry = I_AXES_BOTH
		' The list lives as long as this form instance. ProceedToMainScreen and Cancel only hide
		' the form, so earlier entries stay available the next time it is shown.
		mcPreviousSections = New Collection
		
		If optUnits_in.Checked Then mUnits = "in" Else mUnits = "mm" 'default
		
		'Load a blank bitmap
		optShape_UB_CheckedChanged() 'to set the screen defaults and draw the proper image.
	End Sub
	
	
	
	Private Sub optShape_CheckedChanged(ByVal index As Short)
		
		
		'=========================================================
		'A new shape has been selected
		
		fraIshapeSymmetry.Enabled = False
		optSymmetry_0.Enabled = False
		optSymmetry_1.Enabled = False
		
		
		Dim sTemp As String
		sTemp = "Section identifier. . .  "
		
		cboPreviousSections.Text = ""
		
		Select Case index
			' Indices 1 to 4 come from the four shape handlers below, not from the designer.
			Case 1 '"UB"
				mSectionDescriptor = "UB"
				mSectionShape = "I"
				sTemp = sTemp & "e.g.  1000x300 50/20 PG  "
				fraIshapeSymmetry.Enabled = True
				optSymmetry_0.Enabled = True
				optSymmetry_1.Enabled = True
				
			Case 2 '"Channel/Rolled steel"
				mSectionDescriptor = "RSC"
				mSectionShape = "["
				sTemp = sTemp & "eg. 300 x 100 20/8 RSC"
				
			Case 3 'RHS
				mSectionDescriptor = "RHS"
				mSectionShape = "[]"
				sTemp = sTemp & "e.g.  1000x300 50/20 RHS "
				
			Case 4 'CHS
				mSectionDescriptor = "CHS"
				mSectionShape = "O"
				sTemp = sTemp & "e.g.  1000x30.5 CHS   ..."
				
		End Select
		lblSectID.Text = sTemp
		SetScreen()
		
		'And draw the new section
		Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
		
	End Sub
	
	Private Sub optSymmetry_CheckedChanged(ByVal index As Short)
		
		
		'=========================================================
		'A new symmetry button has been selected
		
		Select Case index
			Case 0 'Both
				mIshapeSymmetry = I_AXES_BOTH
				
			Case 1 'Minor
				mIshapeSymmetry = I_AXES_MINOR
				
		End Select
		
		'Set up the screen display
		SetScreen()
		
		'And draw the new section
		Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
		
	End Sub
	
	''' <summary>
	''' Boxes 1 and 2 are never hidden. Boxes 3 to 7 are hidden first and shown again per shape.
	''' </summary>
	Private Sub SetScreen()
		
		'make all text input boxes invisible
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
		
		Select Case mSectionShape
			Case "O"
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
				
				lbl_5.Enabled = True
				lbl_6.Enabled = True
				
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
					Case I_AXES_BOTH
						Select Case mUnits
							Case "mm"
								lbl_3.Text = "Flange breadth        (mm)"
								lbl_4.Text = "Flange thickness    (mm)"
							Case "in"
								lbl_3.Text = "Flange breadth        (in)"
								lbl_4.Text = "Flange thickness   (in)"
						End Select
						' In the doubly symmetric case, boxes 5 and 6 stay visible with their
						' labels greyed. ReadAllInputData ignores them unless the symmetry is
						' Minor.
						lbl_5.Enabled = False
						lbl_6.Enabled = False
						
						txtIn_3.Visible = True
						txtIn_4.Visible = True
						txtIn_7.Visible = True
					Case I_AXES_MINOR
						txtIn_3.Visible = True
						txtIn_4.Visible = True
						txtIn_5.Visible = True
						txtIn_6.Visible = True
						txtIn_7.Visible = True
				End Select
				
			' Channel and RHS show four boxes. txtIn_7 stays hidden here, but ReadAllInputData
			' still reads it for these shapes.
			Case Else
                'RHS,RSC,
				lbl_1.Visible = True
				lbl_2.Visible = True
				lbl_3.Visible = True
				lbl_4.Visible = True
				
				'Set the label texts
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
				
				'Define text input boxes visible
				txtIn_3.Visible = True
				txtIn_4.Visible = True
				
		End Select
		
	End Sub
	
	''' <summary>
	''' CheckedChanged fires on unchecking as well as checking, and these handlers do not test
	''' Checked. Every shape switch therefore calls optShape_CheckedChanged for both the old and the
	''' new shape.
	''' </summary>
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
	
	
	Private Sub txtIn_1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_1.GotFocus
		General1.Got_focus_txt(txtIn_1)
	End Sub
	
	Private Sub txtIn_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_1.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_1.LostFocus
		General1.Lost_focus_txt(txtIn_1)
	End Sub
	
    Private Sub txtIn_1_TextChanged() Handles txtIn_1.TextChanged
		RedrawSection()
	End Sub
	
    Private Sub txtIn_2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_2.GotFocus
		General1.Got_focus_txt(txtIn_2)
	End Sub
	
	Private Sub txtIn_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_2.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_2_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_2.LostFocus
		General1.Lost_focus_txt(txtIn_2)
	End Sub
	
    Private Sub txtIn_2_TextChanged() Handles txtIn_2.TextChanged
		RedrawSection()
	End Sub
	
    Private Sub txtIn_3_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_3.GotFocus
		General1.Got_focus_txt(txtIn_3)
	End Sub
	
	Private Sub txtIn_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_3.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_3_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_3.LostFocus
		General1.Lost_focus_txt(txtIn_3)
	End Sub
	
    Private Sub txtIn_3_TextChanged() Handles txtIn_3.TextChanged
		' A CHS uses only boxes 1 and 2, so changes in the other boxes do not redraw.
		If mSectionShape <> "O" Then
			RedrawSection()
		End If
	End Sub
	
	Private Sub txtIn_4_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_4.GotFocus
		General1.Got_focus_txt(txtIn_4)
	End Sub
	
	Private Sub txtIn_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_4.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_4_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_4.LostFocus
		General1.Lost_focus_txt(txtIn_4)
	End Sub
	
    Private Sub txtIn_4_TextChanged() Handles txtIn_4.TextChanged
		If mSectionShape <> "O" Then
			RedrawSection()
		End If
	End Sub
	
    Private Sub txtIn_5_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_5.GotFocus
		General1.Got_focus_txt(txtIn_5)
	End Sub
	
	Private Sub txtIn_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_5.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_5_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_5.LostFocus
		General1.Lost_focus_txt(txtIn_5)
	End Sub
	
    Private Sub txtIn_5_TextChanged() Handles txtIn_5.TextChanged
		If mSectionShape <> "O" Then
			RedrawSection()
		End If
	End Sub
	
    Private Sub txtIn_6_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_6.GotFocus
		General1.Got_focus_txt(txtIn_6)
	End Sub
	
	Private Sub txtIn_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_6.KeyPress
		General1.KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_6_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIn_6.LostFocus
		General1.Lost_focus_txt(txtIn_6)
	End Sub
	
    Private Sub txtIn_6_TextChanged() Handles txtIn_6.TextChanged
		If mSectionShape <> "O" Then
			RedrawSection()
		End If
	End Sub
	
	
	Private Sub optSymmetry_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSymmetry_0.CheckedChanged
		optSymmetry_CheckedChanged(0)
	End Sub
	
	Private Sub optSymmetry_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSymmetry_1.CheckedChanged
		optSymmetry_CheckedChanged(1)
	End Sub
	
	Private Sub optUnits_in_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_in.CheckedChanged
		' Both unit handlers fire on a switch, and only the newly checked one changes mUnits. The
		' entered numbers are relabelled, not converted.
		If optUnits_in.Checked Then mUnits = "in"
		Call SetScreen()
	End Sub
	
	Private Sub optUnits_mm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnits_mm.CheckedChanged
		If optUnits_mm.Checked Then mUnits = "mm"
		Call SetScreen()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Call cmdFinished_Click(0)
	End Sub
	
	Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
		Call cmdFinished_Click(1)
	End Sub
End Class
End Namespace
