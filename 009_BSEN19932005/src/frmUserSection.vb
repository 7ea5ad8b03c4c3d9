' Lets a user define a cross-section of one of four shapes (I, channel, box or tube) by its
' dimensions, previews it as a scaled drawing, and hands it to the object given through
' CallingObject. The shape buttons set the shape code and descriptor, relabel the inputs through
' SetScreen and redraw. Each dimension edit also redraws through DrawSectionBMP, which reads the
' text boxes directly. Apply reads the boxes into the m-fields and validates them with
' CheckInputData; ProceedToMainScreen then stores the entry, builds a cSectionProperties, assigns
' it to the caller's SectionObject, clears the inputs and hides the form. Stored entries are
' listed in cboPreviousSections in the same order as mcPreviousSections, and picking one reloads
' its shape and dimensions.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmUserSection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While this is True, the shape, text-box and combo handlers return at once, so events raised
    ''' as controls are set up do not draw or alter state.
    ''' </summary>
    Private IsInitializing As Boolean = True

    ''' <summary>
    ''' Built fresh on each Apply; the caller receives this instance through SectionObject.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' True while the form loads or a stored entry is reloaded; optShape_CheckedChanged then keeps
    ''' the combo text instead of clearing it.
    ''' </summary>
    Private mLoadingForm As Boolean
    ''' <summary>
    ''' Text of cboPreviousSections taken at Apply or on selection; SaveSectionData uses it as the
    ''' key that tells stored entries apart.
    ''' </summary>
    Private mUserDescription As String
    ''' <summary>
    ''' One of "I", "[", "[]" or "O", set by optShape_CheckedChanged; every Select Case on it in
    ''' this class handles only these four codes.
    ''' </summary>
    Private mSectionShape As String
    ''' <summary>
    ''' Type name (UB, RSC, RHS or CHS) paired with the shape code, and passed on as the ID of both
    ''' the stored entry and the returned section.
    ''' </summary>
    Private mSectionDescriptor As String
    ''' <summary>
    ''' Filled by ReadAllInputData; for "O", mDepth is the outside diameter and mtw the wall
    ''' thickness, while mBf and mTf stay zero.
    ''' </summary>
    Private mDepth As Double
    Private mBf As Double
    Private mTf As Double
    Private mtw As Double
    ''' <summary>
    ''' Area and the section constants below are zeroed by ReadAllInputData and copied into each
    ''' stored entry as they stand.
    ''' </summary>
    Private mArea As Double
    Private mImajor As Double
    Private mIminor As Double
    Private mWplMajor As Double
    Private mWplMinor As Double
    Private mJ_tor As Double
    Private mIw As Double
    ''' <summary>
    ''' Spacing read from txtIn_12 for the open and box shapes only; it stays zero for "O".
    ''' </summary>
    Private mWebStiffCentres As Double
    ''' <summary>
    ''' A 1-based Collection of cPreviousSection whose order matches cboPreviousSections.Items, so
    ''' combo index i is collection item i + 1.
    ''' </summary>
    Private mcPreviousSections As Collection
    ''' <summary>
    ''' Late-bound under Option Strict Off: SectionObject and UserSectionCancelled are resolved on
    ''' it at run time, so it must expose both.
    ''' </summary>
    Private mCallingObject As Object
    ''' <summary>
    ''' "mm" (set on load) or "in"; it chooses the unit text in SetScreen and the Units string of
    ''' the returned section.
    ''' </summary>
    Private mUnits As String
    Private mCodeCheckUnits As String


#Region "Properties"

    ''' <summary>
    ''' Must be set before the user presses Apply or Cancel, since cmdFinished_Click and
    ''' ProceedToMainScreen both write to it.
    ''' </summary>
    Public WriteOnly Property CallingObject() As Object
        Set(ByVal Value As Object)
            mCallingObject = Value
        End Set
    End Property

    Public WriteOnly Property CodeCheckUnits() As String
        Set(ByVal Value As String)
            mCodeCheckUnits = Value
            ' Checking a units button raises its CheckedChanged handler, which sets mUnits and
            ' relabels the inputs; any value other than "in" or "mm" leaves the buttons as they
            ' are.
            Select Case Value
                Case "in"
                    optUnits_inch.Checked = True
                Case "mm"
                    optUnits_mm.Checked = True
            End Select
        End Set
    End Property

#End Region

#Region "Subroutines and functions"
    ''' <summary>
    ''' Tests the fields filled by ReadAllInputData, so it must run after that call; the ByRef flag
    ''' tells cmdFinished_Click whether to stop.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataNeedsCorrecting As Boolean)
        Dim AllOK As String

        AllOK = ""
        DataNeedsCorrecting = False

        Select Case mSectionShape
            Case "I", "[", "[]"   'Must have depth and both flanges defined
                ' The ElseIf chain reports only the first missing value, in the order depth,
                ' breadth, flange thickness, web thickness.
                If mDepth <= 0 Then
                    AllOK = "Depth missing" & vbCrLf
                ElseIf mBf <= 0 Then
                    AllOK = "Flange breadth missing" & vbCrLf
                ElseIf mTf <= 0 Then
                    AllOK = "Flange thickness missing" & vbCrLf
                ElseIf mtw <= 0 Then
                    AllOK = "Web thickness missing" & vbCrLf
                End If
                ' For a box, both webs must fit in the breadth: breadth 100 with web 60 gives 2 ×
                ' 60 = 120 > 100 and is rejected. This test runs after the chain above, and when
                ' it fires its message replaces any earlier one.
                If mSectionShape = "[]" Then
                    If 2 * mtw > mBf Then
                        AllOK = "Web thickness >= (flange breadth) / 2 " & vbCrLf
                    End If
                End If
            Case "O"
                If mDepth <= 0 Then
                    AllOK = "Depth missing" & vbCrLf
                ElseIf mtw <= 0 Then
                    AllOK = "Wall thickness missing" & vbCrLf
                ElseIf mDepth - (2 * mtw) <= 0 Then
                    AllOK = "Internal diameter is > external. " & vbCrLf & vbCrLf
                End If
        End Select

        ' Any message at all marks the data for correction; a shape code not listed above leaves
        ' the message empty and passes.
        If VB.Len(AllOK) > 0 Then DataNeedsCorrecting = True
        If DataNeedsCorrecting Then
            MsgBox(AllOK, MsgBoxStyle.Critical, "Data error")
        End If
    End Sub

    ''' <summary>
    ''' Runs only after CheckInputData passes. It rereads the boxes, stores the entry, builds and
    ''' hands over the section, then clears the inputs and hides the form, so the next showing
    ''' starts empty.
    ''' </summary>
    Private Sub ProceedToMainScreen()
        ReadAllInputData()

        ' The description must be taken before SaveSectionData, which keys the stored entry on it.
        mUserDescription = cboPreviousSections.Text
        SaveSectionData()

        mS = New cSectionProperties
        mS.ID = mSectionDescriptor
        mS.UserDescription = mUserDescription
        ' The same breadth and thickness are passed for both flanges, so every section built here
        ' has equal flanges.
        mS.SetDimensionsByShape(mSectionShape, mDepth, mBf, mTf, mBf, mTf, mtw)

        ' "in" is passed on as "inch"; any other mUnits value leaves Units unset here.
        Select Case mUnits
            Case "in"
                mS.Units = "inch"
            Case "mm"
                mS.Units = "mm"
        End Select

        ' ReadAllInputData leaves this at zero for "O" and at Val of txtIn_12 otherwise, so a
        ' negative entry is the only value not passed on.
        If mWebStiffCentres >= 0 Then
            mS.WebStiffenerCentres = mWebStiffCentres
        End If

        'Back to main screen
        mCallingObject.SectionObject = mS

        ' The caller already holds mS, so clearing the boxes does not touch it. Clearing txtIn_1
        ' to txtIn_4 raises TextChanged, and the redraw with depth 0 leaves a blank picture.
        txtIn_0.Text = ""
        txtIn_1.Text = ""
        txtIn_2.Text = ""
        txtIn_3.Text = ""
        txtIn_4.Text = ""
        txtIn_5.Text = ""
        txtIn_6.Text = ""
        txtIn_7.Text = ""
        txtIn_8.Text = ""
        txtIn_9.Text = ""
        txtIn_10.Text = ""
        txtIn_11.Text = ""
        txtIn_12.Text = ""
        cboPreviousSections.Text = ""
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Resets every dimension and constant first, so values from an earlier shape cannot leak into
    ''' this one; which boxes are read depends on mSectionShape.
    ''' </summary>
    Private Sub ReadAllInputData()
        mDepth = 0
        mBf = 0
        mtw = 0
        mTf = 0
        mImajor = 0
        mIminor = 0
        mWplMajor = 0
        mWplMinor = 0
        mJ_tor = 0
        mArea = 0
        mIw = 0
        mWebStiffCentres = 0

        Select Case mSectionShape
            Case "I", "[", "[]"
                ' Val reads the leading number and gives 0 for blank or non-numeric text, so "12.5
                ' mm" reads as 12.5 and a missing entry reaches CheckInputData as 0, where it is
                ' reported.
                mDepth = Val(txtIn_1.Text)
                mBf = Val(txtIn_2.Text)
                mTf = Val(txtIn_3.Text)
                mtw = Val(txtIn_4.Text)

                mWebStiffCentres = Val(txtIn_12.Text)

            Case "O"
                ' For a tube, txtIn_2 holds the wall thickness rather than a flange breadth.
                mDepth = Val(txtIn_1.Text)
                mtw = Val(txtIn_2.Text)
        End Select

    End Sub


    Private Sub cboPreviousSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        If cboPreviousSections.SelectedIndex < 0 Then Exit Sub
        Dim ThisSection As Object

        ' mLoadingForm keeps optShape_CheckedChanged from clearing the combo text while the
        ' stored entry's shape button is checked below.
        mUserDescription = cboPreviousSections.Text
        mLoadingForm = True
        ' Combo indexes start at 0 and Collection items at 1, hence the + 1; SaveSectionData keeps
        ' both lists in the same order.
        ThisSection = mcPreviousSections(cboPreviousSections.SelectedIndex + 1)

        With ThisSection
            ' Checking the matching shape button runs optShape_CheckedChanged, which sets the
            ' shape code, relabels and redraws; each text assignment below also redraws through
            ' txtIn_TextChanged.
            Select Case .SectionShape
                Case "O"
                    optShape_CHS.Checked = True
                    txtIn_1.Text = CStr(.Depth)
                    txtIn_2.Text = CStr(.tweb)
                Case "I", "[", "[]"
                    Select Case .SectionShape
                        Case "I"
                            optShape_UB.Checked = True
                        Case "["
                            optShape_C.Checked = True
                        Case "[]"
                            optShape_RHS.Checked = True
                    End Select
                    txtIn_1.Text = CStr(ThisSection.Depth)
                    txtIn_2.Text = CStr(ThisSection.Bflange1)
                    txtIn_3.Text = CStr(ThisSection.Tflange1)
                    txtIn_4.Text = CStr(ThisSection.tweb)
                    ' A section without stiffeners clears the spacing left by an earlier entry.
                    If ThisSection.WebStiffenerCentres > 0 Then
                        txtIn_12.Text = CStr(ThisSection.WebStiffenerCentres)
                    Else
                        txtIn_12.Text = ""
                    End If
                ' A stored entry with any other shape code loads nothing into the inputs.
                Case Else
            End Select
        End With
        ThisSection = Nothing
        mLoadingForm = False

    End Sub

    Private Sub cboPreviousSections_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.Enter
        ' Gives the combo a highlight colour while it has focus; the Leave handler puts white
        ' back.
        cboPreviousSections.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)

    End Sub

    Private Sub cboPreviousSections_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPreviousSections.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case 13
                'This is the Enter key. Show next part
                System.Windows.Forms.SendKeys.Send("{TAB}")
                KeyAscii = 0
        End Select
        ' Setting KeyChar to Chr(0) and marking it Handled keeps the Enter key from reaching the
        ' combo once focus moves on; other keys pass through unchanged.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub cboPreviousSections_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.Leave
        cboPreviousSections.BackColor = System.Drawing.Color.White

    End Sub

    ''' <summary>
    ''' Index 0 is Cancel and 1 is Apply, as wired by the two button Click handlers near the end of
    ''' the class.
    ''' </summary>
    Private Sub cmdFinished_Click(ByVal index As Short)

        Dim DataNeedsCorrecting As Boolean

        Select Case index
            Case 0
                Me.Hide()
                ' The form is hidden, not closed, so its fields and stored sections remain for the
                ' next time it is shown.
                mCallingObject.UserSectionCancelled = True

            Case 1 'Apply
                ' The flag is cleared before validation, so a failed Apply still leaves it False
                ' while the form stays open for correction.
                mCallingObject.UserSectionCancelled = False
                ReadAllInputData()
                CheckInputData(DataNeedsCorrecting)
                ' On bad data the form stays open with the inputs as typed.
                If DataNeedsCorrecting Then Exit Sub
                ProceedToMainScreen()

        End Select
    End Sub


    ''' <summary>
    ''' Adds the current section to mcPreviousSections unless one with the same description is
    ''' already there; in that case the stored entry is kept unchanged.
    ''' </summary>
    Private Sub SaveSectionData()
        Dim gotit As Boolean
        Dim ThisSection As cPreviousSection

        ' The loop does not exit at the first match; gotit only records that one was seen.
        For Each ThisSection In mcPreviousSections
            If mUserDescription = ThisSection.UniqueID Then
                gotit = True
            End If
        Next ThisSection

        If Not gotit Then
            ThisSection = New cPreviousSection
            With ThisSection
                .UniqueID = mUserDescription
                .ID = mSectionDescriptor

                .SectionShape = mSectionShape
                .Depth = mDepth
                .Bflange1 = mBf
                .Tflange1 = mTf
                .Bflange2 = mBf
                .Tflange2 = mTf
                .tweb = mtw

                .Area = mArea
                .Imajor = mImajor
                .Iminor = mIminor
                .PlasticModMajor = mWplMajor
                .PlasticModMinor = mWplMinor
                .Jtorsion = mJ_tor
                .Iwarping = mIw

                .WebStiffenerCentres = mWebStiffCentres
            End With
            mcPreviousSections.Add(ThisSection)
            ' The list is rebuilt from the collection after each add, so combo index and
            ' collection position stay aligned for cboPreviousSections_SelectedIndexChanged.
            cboPreviousSections.Items.Clear()
            For Each ThisSection In mcPreviousSections
                cboPreviousSections.Items.Add(ThisSection.UniqueID)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Returns a wid × hgt picture of the section as typed. It reads txtIn_1 to txtIn_4 directly,
    ''' so the picture follows edits before Apply; callers dispose the image it replaces.
    ''' </summary>
    Private Function DrawSectionBMP(ByVal wid As Integer, ByVal hgt As Integer) As System.Drawing.Bitmap
        'Create an image showing the section user has chosen
        Dim myBitmap As System.Drawing.Bitmap
        Dim objdrawing As Graphics
        Dim mypen As System.Drawing.Pen
        Dim myBrushA As SolidBrush, myBrushR As SolidBrush, myBrushG As SolidBrush, myBrushW As SolidBrush
        Dim drawFont As Font, drawBrush As SolidBrush
        Dim ScaleFactor As Single  'This value is used to convert from real lengths to screen pixels
        Dim x As Single, xnear As Single, xfar As Single, ynear As Single, yfar As Single
        Dim Actualsectiondepth As Single, Actualsectionflangewidth As Single
        Dim sectdepth As Single = Val(txtIn_1.Text)
        Dim sectflangewidth As Single = Val(txtIn_2.Text)
        Dim sectflangethickness As Single = Val(txtIn_3.Text)
        Dim sectwebthickness As Single = Val(txtIn_4.Text)

        Select Case mSectionShape
            Case "I", "[", "[]"
            ' For a tube the wall thickness sits in txtIn_2, so it takes the web-thickness role in
            ' the drawing.
            Case "O"
                sectwebthickness = Val(txtIn_2.Text)
        End Select

        'Create blank bitmap
        myBitmap = New System.Drawing.Bitmap(wid, hgt)

        'Create graphics object and clear it to white
        objdrawing = System.Drawing.Graphics.FromImage(myBitmap)
        objdrawing.Clear(Color.White)
        ' With no usable depth a blank white bitmap is returned, which also keeps the scale step
        ' below from dividing by zero.
        If sectdepth <= 0 Then
            objdrawing.Dispose()
            DrawSectionBMP = myBitmap
            Exit Function
        End If

        ' On any later error a message is shown and the function returns Nothing, which the
        ' callers then place in Pic_draw.
        On Error GoTo Errhand

        Dim x0 As Single = 0, y0 As Single = 0, XTranslate As Single, Ytranslate As Single

        'Translated origin = centre of the image
        XTranslate = wid / 2
        Ytranslate = hgt / 2

        ' Moving the origin to the image centre lets every shape below be placed symmetrically
        ' about (0, 0).
        objdrawing.TranslateTransform(XTranslate, Ytranslate)
        objdrawing.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        objdrawing.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias
        mypen = New Pen(Color.Black, 2)
        mypen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
        mypen.EndCap = Drawing.Drawing2D.LineCap.ArrowAnchor

        drawFont = New Font("Arial", 11, FontStyle.Regular)
        drawBrush = New SolidBrush(Color.Red)
        myBrushA = New SolidBrush(Color.Black)
        myBrushR = New SolidBrush(Color.Red)
        myBrushG = New SolidBrush(Color.Green)
        myBrushW = New SolidBrush(Color.White)

        'The scale factor is chosen so that the mimimum dimensions on the drawing frame boundary
        Dim MaxScaleFactor As Single, borderwidth As Double = 0.7

        ' The scale is limited by depth against 70% of the height and by the wider of flange and
        ' web against 70% of the width, and the smaller limit wins. For a 300 × 200 px image with
        ' depth 500 and breadth 200: 0.7 × 200 / 500 = 0.28 against 0.7 × 300 / 200 = 1.05, so x =
        ' 0.28, giving a drawn depth of 140 px and a flange of 56 px.
        Select Case mSectionShape
            Case "I", "[", "[]"
                ScaleFactor = borderwidth * hgt / sectdepth
                Dim Denom As Single = sectflangewidth
                If sectwebthickness >= Denom Then Denom = sectwebthickness
                ' When both flange breadth and web thickness are zero or less, only the depth
                ' limit applies.
                If Denom > 0 Then
                    MaxScaleFactor = borderwidth * wid / Denom
                    If ScaleFactor < MaxScaleFactor Then
                        x = ScaleFactor
                    Else
                        x = MaxScaleFactor
                    End If
                Else
                    x = ScaleFactor 'Hopefully not ever needed
                End If
            ' A tube is fitted by width only, with 70% of wid across the diameter.
            Case "O"
                x = borderwidth * wid / sectdepth
        End Select

        ' Every real length is multiplied by the same x, so proportions are kept.
        Actualsectiondepth = x * sectdepth
        Actualsectionflangewidth = x * sectflangewidth
        Dim actualsectionflangethickness As Single = x * sectflangethickness
        Dim actualsectionwebthickness As Single = x * sectwebthickness

        Select Case mSectionShape
            Case "I", "["
                If mSectionShape = "I" Then
                    xnear = x0 - (actualsectionwebthickness / 2)
                    ynear = y0 - (Actualsectiondepth / 2)

                    xfar = actualsectionwebthickness
                    yfar = Actualsectiondepth
                    objdrawing.DrawRectangle(System.Drawing.Pens.Black, xnear, ynear, xfar, yfar)
                    objdrawing.FillRectangle(myBrushA, xnear, ynear, xfar, yfar)
                Else
                    xnear = x0 - (Actualsectionflangewidth / 2)
                    ynear = y0 - (Actualsectiondepth / 2)

                    xfar = actualsectionwebthickness
                    yfar = Actualsectiondepth
                    objdrawing.DrawRectangle(System.Drawing.Pens.Black, xnear, ynear, xfar, yfar)
                    objdrawing.FillRectangle(myBrushA, xnear, ynear, xfar, yfar)
                End If
                ' Both shapes share the top and bottom flanges, which span the full breadth at the
                ' two ends of the depth.
                xnear = x0 - (Actualsectionflangewidth / 2)
                ynear = y0 - (Actualsectiondepth / 2)

                xfar = Actualsectionflangewidth
                yfar = actualsectionflangethickness
                objdrawing.DrawRectangle(System.Drawing.Pens.Black, xnear, ynear, xfar, yfar)
                objdrawing.FillRectangle(myBrushA, xnear, ynear, xfar, yfar)

                xnear = x0 - (Actualsectionflangewidth / 2)
                ynear = y0 + (Actualsectiondepth / 2) - actualsectionflangethickness

                xfar = Actualsectionflangewidth
                yfar = actualsectionflangethickness
                objdrawing.DrawRectangle(System.Drawing.Pens.Black, xnear, ynear, xfar, yfar)
                objdrawing.FillRectangle(myBrushA, xnear, ynear, xfar, yfar)

            ' The box draws a web at each side edge of the breadth, then the same two flanges.
            Case "[]"
                xnear = x0 - (Actualsectionflangewidth / 2)
                ynear = y0 - (Actualsectiondepth / 2)

                xfar = actualsectionwebthickness
                yfar = Actualsectiondepth
                objdrawing.DrawRectangle(System.Drawing.Pens.Black, xnear, ynear, xfar, yfar)
                objdrawing.FillRectangle(myBrushA, xnear, ynear, xfar, yfar)

                ' The second web reuses the first web's top, width and height, and shifts only its
                ' left edge to the right side.
                xnear = x0 + (Actualsectionflangewidth / 2) - actualsectionwebthickness
                'ynear unchanged
                'xfar unchanged
                'yfar unchanged
                objdrawing.DrawRectangle(System.Drawing.Pens.Black, xnear, ynear, xfar, yfar)
                objdrawing.FillRectangle(myBrushA, xnear, ynear, xfar, yfar)

                xnear = x0 - (Actualsectionflangewidth / 2)
                ynear = y0 - (Actualsectiondepth / 2)

                xfar = Actualsectionflangewidth
                yfar = actualsectionflangethickness
                objdrawing.DrawRectangle(System.Drawing.Pens.Black, xnear, ynear, xfar, yfar)
                objdrawing.FillRectangle(myBrushA, xnear, ynear, xfar, yfar)

                xnear = x0 - (Actualsectionflangewidth / 2)
                ynear = y0 + (Actualsectiondepth / 2) - actualsectionflangethickness

                xfar = Actualsectionflangewidth
                yfar = actualsectionflangethickness
                objdrawing.DrawRectangle(System.Drawing.Pens.Black, xnear, ynear, xfar, yfar)
                objdrawing.FillRectangle(myBrushA, xnear, ynear, xfar, yfar)


            Case "O"
                'actualsectiondepth variable already holds OD
                Dim mypen2 As System.Drawing.Pen
                mypen2 = New Pen(Color.Black, 1)
                ' The tube is drawn as a filled outer circle with a white inner circle inset by
                ' the wall thickness; when the wall leaves no bore, only the text ID>OD is drawn.
                If sectdepth > 2 * sectwebthickness Then
                    xnear = x0 - (Actualsectiondepth / 2)
                    ynear = y0 - (Actualsectiondepth / 2)
                    xfar = Actualsectiondepth
                    yfar = Actualsectiondepth
                    objdrawing.DrawEllipse(mypen2, xnear, ynear, xfar, yfar)
                    objdrawing.FillEllipse(myBrushA, xnear, ynear, xfar, yfar)

                    xnear = x0 - (Actualsectiondepth / 2) + actualsectionwebthickness
                    ynear = y0 - (Actualsectiondepth / 2) + actualsectionwebthickness

                    xfar = Actualsectiondepth - 2 * actualsectionwebthickness 'This is ID
                    yfar = xfar
                    objdrawing.DrawEllipse(mypen2, xnear, ynear, xfar, yfar)
                    objdrawing.FillEllipse(myBrushW, xnear, ynear, xfar, yfar)
                Else
                    objdrawing.DrawString("ID>OD", drawFont, drawBrush, -10, 0)
                End If
                mypen2.Dispose()
        End Select

        ' The graphics object and drawing tools are released before returning; the bitmap itself
        ' stays alive for the caller.
        objdrawing.Dispose()
        mypen.Dispose()
        drawFont.Dispose()
        drawBrush.Dispose()
        myBrushA.Dispose()
        myBrushR.Dispose()
        myBrushG.Dispose()
        myBrushW.Dispose()
        DrawSectionBMP = myBitmap
        Exit Function

Errhand:
        MsgBox("In DrawSectionBMP. ERROR", MsgBoxStyle.Critical)
    End Function


    ''' <summary>
    ''' Starts with an empty list of stored sections and millimetres, then sets up the I-shape state
    ''' through the routine the shape buttons use, with mLoadingForm set so the combo text is left
    ''' alone.
    ''' </summary>
    Private Sub frmUserSection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mLoadingForm = True
        mcPreviousSections = New Collection
        mUnits = "mm"

        optShape_CheckedChanged(1)
        mLoadingForm = False
    End Sub

    ''' <summary>
    ''' Index 1 to 4 maps to I, channel, box and tube, as wired by the optShape handlers at the end
    ''' of the class.
    ''' </summary>
    Private Sub optShape_CheckedChanged(ByVal index As Short)

        If IsInitializing Then Exit Sub
        Dim ItemText As String

        ItemText = ""
        ItemText = "Section identifier. . .  "

        ' A new shape starts with no name, so a stored section name is not carried across to
        ' another shape; a stored entry being loaded keeps its own.
        If Not mLoadingForm Then cboPreviousSections.Text = ""

        ' Each case sets the descriptor and shape code used for reading, checking, drawing and
        ' storing, and appends an example name to the prompt.
        Select Case index
            Case 1
                mSectionDescriptor = "UB"
                mSectionShape = "I"
                ItemText = ItemText & "e.g.  1000x300 50/20 PG  "


            Case 2
                mSectionDescriptor = "RSC"
                mSectionShape = "["
                ItemText = ItemText & "eg. 300 x 100 20/8 RSC"

            Case 3
                mSectionDescriptor = "RHS"
                mSectionShape = "[]"
                ItemText = ItemText & "e.g.  1000x300 50/20 RHS "
                lbl_PG.Text = ""

            Case 4
                mSectionDescriptor = "CHS"
                mSectionShape = "O"
                ItemText = ItemText & "e.g.  1000x30.5 CHS   ..."
                lbl_PG.Text = ""

        End Select
        lblSectID.Text = ItemText
        ' SetScreen must follow the shape change, since it shows or hides inputs by mSectionShape,
        ' and the redraw then uses the new shape.
        SetScreen()

        ' The old image is kept so it can be disposed once replaced; the identity test avoids
        ' disposing the image now on show.
        Dim OldImage As System.Drawing.Image = Pic_draw.Image
        Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
        If OldImage IsNot Nothing AndAlso OldImage IsNot Pic_draw.Image Then OldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Only the four dimension boxes call this, each passing its own number. A tube draws from
    ''' txtIn_1 and txtIn_2 only, so edits to boxes 3 and 4 redraw the other shapes only.
    ''' </summary>
    Private Sub txtIn_TextChanged(ByVal index As Short)
        If IsInitializing Then Exit Sub
        Dim OldImage As System.Drawing.Image = Pic_draw.Image
        Select Case index
            Case 1, 2
                Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
            Case 3, 4 'CHS doesn't have flanges
                If mSectionShape <> "O" Then
                    Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
                End If
        End Select
        ' When no redraw happened, Pic_draw.Image is still OldImage and nothing is disposed.
        If OldImage IsNot Nothing AndAlso OldImage IsNot Pic_draw.Image Then OldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Shows or hides inputs and sets unit labels from mSectionShape and mUnits, without drawing.
    ''' It starts by showing the common inputs, so switching away from the tube brings them back.
    ''' </summary>
    Private Sub SetScreen()
        lblTf.Visible = True
        lbltw.Visible = True
        txtIn_3.Visible = True
        txtIn_4.Visible = True
        txtIn_12.Visible = True

        Select Case mSectionShape
            ' A tube needs only diameter and wall thickness, so the breadth label is reused for
            ' the wall and the other inputs and labels are hidden.
            Case "O"
                Select Case mUnits
                    Case "mm"
                        lblDepth.Text = "Diameter              (mm)"
                        lblBreadth.Text = "Wall thickness     (mm)"
                    Case "in"
                        lblDepth.Text = "Diameter             (in)"
                        lblBreadth.Text = "Wall thickness    (in)"
                End Select

                lblTf.Visible = False
                lbltw.Visible = False
                lblArea.Visible = False
                lblIx.Visible = False
                lblIy.Visible = False

                lbldescP.Visible = False
                lblSx.Visible = False
                lblSy.Visible = False
                lbldescJ.Visible = False
                lblJ.Visible = False
                lbldescIw.Visible = False
                lblH.Visible = False
                txtIn_3.Visible = False 'Tf
                txtIn_4.Visible = False 'tw
                txtIn_5.Visible = False 'Area
                txtIn_6.Visible = False 'Ixx
                txtIn_7.Visible = False 'Iyy
                txtIn_8.Visible = False 'Plastic
                txtIn_9.Visible = False 'Plastic
                txtIn_10.Visible = False 'torsion
                txtIn_11.Visible = False 'iw
                txtIn_12.Visible = False 'Web stiffener info
            Case Else
                Select Case mUnits
                    Case "mm"
                        lblDepth.Text = "Total depth              (mm)"
                        lblBreadth.Text = "Flange breadth        (mm)"
                    Case "in"
                        lblDepth.Text = "Total depth              (in)"
                        lblBreadth.Text = "Flange breadth        (in)"
                End Select
                lblTf.Visible = True
                lbltw.Visible = True
                txtIn_3.Visible = True  'Tf 
                txtIn_4.Visible = True 'tw
                txtIn_12.Visible = True

        End Select
        ' Flange and web labels get their unit even when hidden, so they read correctly when shown
        ' again.
        Select Case mUnits
            Case "in"
                lblTf.Text = "Flange thickness     (in)"
                lbltw.Text = "Web thickness        (in)"
            Case "mm"
                lblTf.Text = "Flange thickness     (mm)"
                lbltw.Text = "Web thickness        (mm)"
        End Select
    End Sub

    ''' <summary>
    ''' Each units button stores its own unit code and relabels; values already typed are neither
    ''' reread nor converted.
    ''' </summary>
    Private Sub optUnits_inch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnits_inch.CheckedChanged
        mUnits = "in"
        SetScreen()
    End Sub

    Private Sub optUnits_mm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnits_mm.CheckedChanged
        mUnits = "mm"
        SetScreen()
    End Sub

    ''' <summary>
    ''' Each of the four dimension boxes routes its focus, key and leave events through the same
    ''' General1 routines, so the boxes behave alike.
    ''' </summary>
    Private Sub txtinp_1_Enter() Handles txtIn_1.Enter
        Call General1.Got_focus_txt(txtIn_1)

    End Sub

    Private Sub txtinp_2_Enter() Handles txtIn_2.Enter
        Call General1.Got_focus_txt(txtIn_2)

    End Sub

    Private Sub txtinp_3_Enter() Handles txtIn_3.Enter
        Call General1.Got_focus_txt(txtIn_3)

    End Sub

    Private Sub txtinp_4_Enter() Handles txtIn_4.Enter
        Call General1.Got_focus_txt(txtIn_4)

    End Sub

    Private Sub txtIn_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_1.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_2.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_3.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtIn_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_4.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtinp_1_Leave() Handles txtIn_1.Leave
        Call General1.Lost_focus_txt(txtIn_1)

    End Sub

    Private Sub txtinp_2_Leave() Handles txtIn_2.Leave
        Call General1.Lost_focus_txt(txtIn_2)

    End Sub

    Private Sub txtinp_3_Leave() Handles txtIn_3.Leave
        Call General1.Lost_focus_txt(txtIn_3)

    End Sub

    Private Sub txtinp_4_Leave() Handles txtIn_4.Leave
        Call General1.Lost_focus_txt(txtIn_4)

    End Sub

    ''' <summary>
    ''' Each box passes its own number, so txtIn_TextChanged can decide whether a redraw is needed.
    ''' </summary>
    Private Sub txtIn_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_1.TextChanged
        txtIn_TextChanged(1)
    End Sub

    Private Sub txtIn_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_2.TextChanged
        txtIn_TextChanged(2)
    End Sub

    Private Sub txtIn_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_3.TextChanged
        txtIn_TextChanged(3)
    End Sub

    Private Sub txtIn_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_4.TextChanged
        txtIn_TextChanged(4)
    End Sub

    ''' <summary>
    ''' Button 0 cancels and button 1 applies, both through the shared cmdFinished_Click.
    ''' </summary>
    Private Sub cmdFinished_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFinished_0.Click
        cmdFinished_Click(0)
    End Sub

    Private Sub cmdFinished_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFinished_1.Click
        cmdFinished_Click(1)
    End Sub
    ''' <summary>
    ''' The shape buttons map to indexes 1 to 4 for optShape_CheckedChanged.
    ''' </summary>
    Private Sub optShape_UB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optShape_UB.CheckedChanged
        optShape_CheckedChanged(1)
    End Sub

    Private Sub optShape_C_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optShape_C.CheckedChanged
        optShape_CheckedChanged(2)
    End Sub

    Private Sub optShape_RHS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optShape_RHS.CheckedChanged
        optShape_CheckedChanged(3)
    End Sub

    Private Sub optShape_CHS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optShape_CHS.CheckedChanged
        optShape_CheckedChanged(4)
    End Sub


#End Region
End Class
