''' <summary>
''' A dialog collects the dimensions of one user-defined cross-section, previews it to scale, and
''' hands a new cSectionProperties object to the object given through CallingObject. Choosing a
''' shape option sets mSectionShape and mSectionDescriptor, relabels the inputs through SetScreen
''' and redraws the preview; edits to the first four boxes also redraw it. The OK button reads the
''' boxes into the m-fields, validates them, stores the entry in mcPreviousSections and the combo,
''' builds the section, clears the boxes and hides the form. Picking a combo entry loads its stored
''' dimensions back into the boxes, with mLoadingForm stopping the shape handler from wiping the
''' chosen description. mSectionShape and mUnits drive reading, checking, labelling and drawing
''' alike, and CallingObject must be set before either finish button is pressed, because both write
''' to that object through late binding.
''' </summary>
Public Class frmUserSection

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays True until InitializeComponent has returned, so the change events the designer raises
    ''' while building controls exit early instead of touching fields that are not ready.
    ''' </summary>
    Dim IsInitializing As Boolean = True
    Private mS As cSectionProperties

    ''' <summary>
    ''' True while code, not the user, sets a shape option, so optShape_CheckedChanged leaves the
    ''' description text alone.
    ''' </summary>
    Private mLoadingForm As Boolean
    Private mUserDescription As String
    ''' <summary>
    ''' One of "I", "[", "[]" or "O", set only in optShape_CheckedChanged; it selects which boxes
    ''' are read, which checks run, which labels show and what is drawn.
    ''' </summary>
    Private mSectionShape As String
    Private mSectionDescriptor As String
    ''' <summary>
    ''' Values are in the units chosen on screen; for the "O" shape mDepth holds the outside
    ''' diameter and mtw the wall thickness.
    ''' </summary>
    Private mDepth As Double, mBf As Double, mTf As Double, mtw As Double
    ''' <summary>
    ''' These property fields are zeroed in ReadAllInputData and nothing here sets them otherwise,
    ''' so saved entries carry zero for them.
    ''' </summary>
    Private mArea As Double
    Private mImajor As Double
    Private mIminor As Double
    Private mWplMajor As Double
    Private mWplMinor As Double
    Private mJ_tor As Double
    Private mIw As Double
    Private mWebStiffCentres As Double

    ''' <summary>
    ''' One-based VB Collection kept in the same order as the combo items, so combo index i matches
    ''' collection item i + 1.
    ''' </summary>
    Private mcPreviousSections As Collection

    ''' <summary>
    ''' Late-bound; the code sets SectionObject and UserSectionCancelled on it, so any object
    ''' assigned must expose both.
    ''' </summary>
    Private mCallingObject As Object
    ''' <summary>
    ''' "in" or "mm", written by the unit option handlers and read by SetScreen and
    ''' ProceedToMainScreen.
    ''' </summary>
    Private mUnits As String
    Private mCodeCheckUnits As String

    Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call
        IsInitializing = False
    End Sub

    Public WriteOnly Property CallingObject() As Object
        Set(ByVal value As Object)
            mCallingObject = value
        End Set
    End Property
    Public WriteOnly Property CodeCheckUnits() As String
        '- this is 'in' or 'mm', corresponding to the units for dimensions used in code checking.
        Set(ByVal value As String)
            mCodeCheckUnits = value
            ' Checking a unit option raises its CheckedChanged handler, which sets mUnits and
            ' relabels the screen; any value other than "in" or "mm" leaves the options as they
            ' were.
            Select Case value
                Case "in"
                    optUnits_inch.Checked = True
                Case "mm"
                    optUnits_mm.Checked = True
                Case Else
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Reads only the m-fields, so ReadAllInputData must run first; the caller learns the result
    ''' through the ByRef flag.
    ''' </summary>
    Private Sub CheckInputData(ByRef DataNeedsCorrecting As Boolean)
        Dim msgString As String
        msgString = ""
        DataNeedsCorrecting = False
        Select Case mSectionShape
            Case "I", "[", "[]"
                ' The ElseIf chain reports only the first missing dimension; zero also counts as
                ' missing, and Val gives zero for blank or non-numeric text.
                If mDepth <= 0 Then
                    msgString = "Depth missing" & vbNewLine
                ElseIf mBf <= 0 Then
                    msgString = "Flange breadth missing" & vbNewLine
                ElseIf mTf <= 0 Then
                    msgString = "Flange thickness missing" & vbNewLine
                ElseIf mtw <= 0 Then
                    msgString = "Web thickness missing" & vbNewLine
                End If
                ' For a box section this test runs after the chain and replaces any earlier
                ' message; e.g. breadth 100 with web 60 gives 120 > 100 and fails.
                If mSectionShape = "[]" Then
                    If 2 * mtw > mBf Then
                        msgString = "Web thickness >= (flange breadth) / 2 " & vbNewLine
                    End If
                End If
            Case "O"
                If mDepth <= 0 Then
                    msgString = "Depth missing" & vbNewLine
                ElseIf mtw <= 0 Then
                    msgString = "Wall thickness missing" & vbNewLine
                ElseIf mDepth - 2 * mtw <= 0 Then
                    msgString = "Internal diameter is > external. " & vbNewLine & vbNewLine
                End If
        End Select

        If Len(msgString) > 0 Then
            DataNeedsCorrecting = True
        End If

        If DataNeedsCorrecting Then
            MsgBox(msgString, MsgBoxStyle.Critical, "Data error")
        End If

    End Sub
    ''' <summary>
    ''' Runs only after CheckInputData passed; the steps are ordered so the saved entry and the
    ''' built section both use the values just read.
    ''' </summary>
    Private Sub ProceedToMainScreen()
        ReadAllInputData()
        ' The combo text becomes the stored entry's key in SaveSectionData and the section's
        ' UserDescription.
        mUserDescription = cboPreviousSections.Text
        SaveSectionData()

        ' set up the section
        mS = New cSectionProperties
        mS.ID = mSectionDescriptor
        mS.UserDescription = mUserDescription
        ' Breadth and thickness are passed twice, once per flange, so the section built here
        ' always has equal flanges.
        mS.SetDimensionsByShape(mSectionShape, mDepth, mBf, mTf, mBf, mTf, mtw)
        ' Maps "in" to the unit word "inch" expected by the section object; any other mUnits
        ' leaves Units at its default.
        Select Case mUnits
            Case "in"
                mS.Units = "inch"
            Case "mm"
                mS.Units = "mm"
        End Select
        ' Val can return a negative value, which skips this assignment and leaves the section's
        ' own default.
        If mWebStiffCentres >= 0 Then mS.WebStiffenerCentres = mWebStiffCentres

        ' Hands the finished section to the caller through late binding.
        mCallingObject.SectionObject = mS

        ' Clearing the boxes raises their TextChanged events, which redraw the preview for the
        ' empty input.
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

        ' Hide, not Close, keeps this instance and its list of previous sections for the next time
        ' it is shown.
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Every field is zeroed first so values from a previous shape cannot leak in; then only the
    ''' boxes used by the current shape are read.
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
                ' Val parses the leading number and ignores the rest, so "250mm" gives 250 and ""
                ' gives 0.
                mDepth = Val(txtIn_1.Text)
                mBf = Val(txtIn_2.Text)
                mTf = Val(txtIn_3.Text)
                mtw = Val(txtIn_4.Text)
                mWebStiffCentres = Val(txtIn_12.Text)
            Case "O"
                mDepth = Val(txtIn_1.Text)
                ' For a tube the second box holds the wall thickness, not a flange breadth.
                mtw = Val(txtIn_2.Text)
        End Select
    End Sub
    Private Sub cboPreviousSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
        Dim ps As Object 'as cPreviousSection
        Dim ShapeID As Object
        If cboPreviousSections.SelectedIndex >= 0 Then
            mUserDescription = cboPreviousSections.Text
            ' The combo's zero-based index plus one addresses the matching one-based collection
            ' item.
            ps = mcPreviousSections.Item(cboPreviousSections.SelectedIndex + 1)
            ShapeID = ps.SectionShape
            ' mLoadingForm keeps the shape button's handler from clearing the picked description.
            mLoadingForm = True
            ' Checking the shape option runs optShape_CheckedChanged, which relabels the inputs
            ' and redraws before the boxes are filled.
            If ShapeID = "O" Then
                optShape_CHS.Checked = True
                txtIn_1.Text = ps.Depth
                txtIn_2.Text = ps.tweb
            ElseIf ShapeID = "I" Or ShapeID = "[" Or ShapeID = "[]" Then
                If ps.SectionShape = "I" Then
                    optShape_UB.Checked = True
                ElseIf ps.SectionShape = "[" Then
                    optShape_C.Checked = True
                ElseIf ps.SectionShape = "[]" Then
                    optShape_RHS.Checked = True
                End If
                txtIn_1.Text = ps.Depth
                txtIn_2.Text = ps.Bflange1
                txtIn_3.Text = ps.Tflange1
                txtIn_4.Text = ps.tweb
                ' A stored spacing of zero or less is shown as an empty box rather than 0.
                If ps.WebStiffenerCentres > 0 Then
                    txtIn_12.Text = ps.WebStiffenerCentres
                Else
                    txtIn_12.Text = ""
                End If
            End If
            ps = Nothing
            mLoadingForm = False
        End If
    End Sub
    Private Sub cboPreviousSections_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPreviousSections.Enter
        ' Highlights the combo while it has focus; the Leave handler restores white.
        cboPreviousSections.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
    End Sub
    Private Sub cboPreviousSections_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPreviousSections.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Return is turned into a Tab so Enter moves focus to the next control, and the
            ' original key is swallowed by setting it to zero and marking it handled.
            Case System.Windows.Forms.Keys.Return
                System.Windows.Forms.SendKeys.Send("{TAB}")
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
    ''' Index 0 is Cancel and index 1 is OK, as wired by the cmdFinished_0 and cmdFinished_1 click
    ''' handlers.
    ''' </summary>
    Private Sub cmdFinished_Click(ByVal index As Short)
        ' Command buttons after inputting section data.

        Dim DataNeedsCorrecting As Boolean

        Select Case index
            Case 0
                Me.Hide()
                ' The caller's cancel flag is set after hiding; on OK it is cleared before
                ' validation, so it stays False even when the data is rejected and the form
                ' remains open.
                mCallingObject.UserSectionCancelled = True

            Case 1
                mCallingObject.UserSectionCancelled = False

                ReadAllInputData()
                CheckInputData(DataNeedsCorrecting)
                If DataNeedsCorrecting Then
                    'do nothing.  Some data needs correcting
                Else
                    ProceedToMainScreen()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Entries are keyed by description only: if the description is already present, the old entry
    ''' keeps its old dimensions and nothing is added.
    ''' </summary>
    Private Sub SaveSectionData()
        'save the section info in the collection, if not already there
        Dim AlreadySaved As Boolean
        Dim New_ps As cPreviousSection
        For Each New_ps In mcPreviousSections
            If mUserDescription = New_ps.UniqueID Then
                AlreadySaved = True
            End If
        Next New_ps
        If AlreadySaved = False Then
            New_ps = New cPreviousSection
            With New_ps
                .UniqueID = mUserDescription
                .ID = mSectionDescriptor
                .SectionShape = mSectionShape
                .Depth = mDepth
                .Bflange1 = mBf
                .Tflange1 = mTf
                ' Second-flange values repeat the first, matching the equal flanges passed to
                ' SetDimensionsByShape.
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
            mcPreviousSections.Add(New_ps)
            ' The combo is rebuilt from the whole collection so its index order stays aligned with
            ' the collection.
            cboPreviousSections.Items.Clear()
            For Each New_ps In mcPreviousSections
                cboPreviousSections.Items.Add(New_ps.UniqueID)
            Next New_ps
        End If
    End Sub
    ''' <summary>
    ''' Reads the boxes directly rather than the m-fields, so the preview follows typing before OK
    ''' is pressed.
    ''' </summary>
    Private Function DrawSectionBMP(ByVal wid As Integer, ByVal hgt As Integer) As Bitmap
        Dim ScaleFactor As Single
        Dim H As Single = Val(txtIn_1.Text)
        Dim Bf As Single = Val(txtIn_2.Text)
        Dim tf As Single = Val(txtIn_3.Text)
        Dim tw As Single = Val(txtIn_4.Text)
        Dim ScaleForH As Single, ScaleForBf As Single
        Dim scH As Single, scTw As Single, scBf As Single, scTf As Single
        Select Case mSectionShape
            Case "I", "[", "[]"
            Case "O"
                ' For a tube the wall thickness comes from the second box, replacing the value
                ' read from the fourth.
                tw = Val(txtIn_2.Text)
        End Select

        Dim bm As Bitmap
        Dim Im As Graphics
        bm = New Bitmap(wid, hgt)
        Im = Graphics.FromImage(bm)

        Im.Clear(Color.White)
        ' Any error raised in the drawing code below shows a message, and the function then
        ' returns Nothing.
        On Error GoTo Pic_draw_Err

        Dim X1 As Single
        Dim Y1 As Single
        Dim rcX As Single, rcY As Single, rcW As Single, rcH As Single
        X1 = 0
        Y1 = 0

        ' Moving the origin to the bitmap centre lets every shape be placed by offsets of half its
        ' scaled size.
        Im.TranslateTransform(wid / 2, hgt / 2)
        Im.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        'Smoothing produces smoother lines and text.
        Im.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias

        Dim p As Pen
        p = New Pen(Color.Black, 2)
        p.DashStyle = Drawing.Drawing2D.DashStyle.Dash
        p.EndCap = Drawing.Drawing2D.LineCap.ArrowAnchor

        Dim mFont As Font
        mFont = New Font("Arial", 11, FontStyle.Regular)

        Dim mBrush As SolidBrush
        mBrush = New SolidBrush(Color.Red)

        Dim txtBrush As SolidBrush
        txtBrush = New SolidBrush(Color.Black)

        Dim fillBrush As SolidBrush
        fillBrush = New SolidBrush(Color.Red)

        Dim outBrush As SolidBrush
        outBrush = New SolidBrush(Color.Green)

        Dim whiteBrush As SolidBrush
        whiteBrush = New SolidBrush(Color.White)

        Dim proposedSize As Double
        ' The drawing is scaled to fill 70 percent of the bitmap in its limiting direction.
        proposedSize = 0.7

        Select Case mSectionShape
            Case "I", "[", "[]"
                ' Height and the larger of breadth and web thickness are each fitted and the
                ' smaller scale wins; e.g. a 200 by 300 bitmap with depth 600 and breadth 200
                ' gives 0.35 against 0.7, so 0.35 is used and the section is drawn 210 by 70
                ' pixels.
                ScaleForH = proposedSize * hgt / H

                Dim MaxBorB_OD As Single

                MaxBorB_OD = Bf
                If tw >= MaxBorB_OD Then
                    MaxBorB_OD = tw
                End If

                ' With no breadth yet, only the depth limits the scale.
                If MaxBorB_OD > 0 Then
                    ScaleForBf = proposedSize * wid / MaxBorB_OD
                    If ScaleForH < ScaleForBf Then
                        ScaleFactor = ScaleForH
                    Else
                        ScaleFactor = ScaleForBf
                    End If
                Else
                    ScaleFactor = ScaleForH
                End If
            Case "O"
                ' A tube is fitted to the bitmap width using its diameter alone.
                ScaleFactor = proposedSize * wid / H
        End Select

        scH = ScaleFactor * H
        scBf = ScaleFactor * Bf
        scTf = ScaleFactor * tf
        scTw = ScaleFactor * tw
        Select Case mSectionShape
            Case "I", "["
                If mSectionShape = "I" Then
                    'draw and fill the web
                    rcX = X1 - scTw / 2
                    rcY = Y1 - scH / 2
                    rcW = scTw
                    rcH = scH
                    Im.DrawRectangle(Pens.Black, rcX, rcY, rcW, rcH)
                    Im.FillRectangle(txtBrush, rcX, rcY, rcW, rcH)
                Else
                    'channel web
                    rcX = X1 - scBf / 2
                    rcY = Y1 - scH / 2
                    rcW = scTw
                    rcH = scH
                    Im.DrawRectangle(Pens.Black, rcX, rcY, rcW, rcH)
                    Im.FillRectangle(txtBrush, rcX, rcY, rcW, rcH)
                End If
                'top flange
                rcX = X1 - scBf / 2
                rcY = Y1 - scH / 2
                rcW = scBf
                rcH = scTf
                Im.DrawRectangle(Pens.Black, rcX, rcY, rcW, rcH)
                Im.FillRectangle(txtBrush, rcX, rcY, rcW, rcH)
                'bottom flange
                rcX = X1 - scBf / 2
                ' The bottom flange's top edge is the section's bottom edge moved up by one flange
                ' thickness.
                rcY = Y1 + scH / 2 - scTf
                rcW = scBf
                rcH = scTf
                Im.DrawRectangle(Pens.Black, rcX, rcY, rcW, rcH)
                Im.FillRectangle(txtBrush, rcX, rcY, rcW, rcH)
            Case "[]"
                'left web
                rcX = X1 - scBf / 2
                rcY = Y1 - scH / 2
                rcW = scTw
                rcH = scH
                Im.DrawRectangle(Pens.Black, rcX, rcY, rcW, rcH)
                Im.FillRectangle(txtBrush, rcX, rcY, rcW, rcH)
                'right web
                rcX = X1 + scBf / 2 - scTw
                Im.DrawRectangle(Pens.Black, rcX, rcY, rcW, rcH)
                Im.FillRectangle(txtBrush, rcX, rcY, rcW, rcH)
                'top flange
                rcX = X1 - scBf / 2
                rcY = Y1 - scH / 2
                rcW = scBf
                rcH = scTf
                Im.DrawRectangle(Pens.Black, rcX, rcY, rcW, rcH)
                Im.FillRectangle(txtBrush, rcX, rcY, rcW, rcH)
                'bottom flange
                rcX = X1 - scBf / 2
                rcY = Y1 + scH / 2 - scTf
                rcW = scBf
                rcH = scTf
                Im.DrawRectangle(Pens.Black, rcX, rcY, rcW, rcH)
                Im.FillRectangle(txtBrush, rcX, rcY, rcW, rcH)
            Case "O"
                Dim p1 As Pen
                p1 = New Pen(Color.Black, 1)

                ' Only a positive bore is drawn: a black outer disc with a white inner disc inset
                ' by the wall thickness; otherwise a short warning text is drawn.
                If H > 2 * tw Then
                    'draw the outside of the tube
                    rcX = X1 - scH / 2
                    rcY = Y1 - scH / 2
                    rcW = scH
                    rcH = scH
                    Im.DrawEllipse(p1, rcX, rcY, rcW, rcH)
                    'fill with black
                    Im.FillEllipse(txtBrush, rcX, rcY, rcW, rcH)
                    'draw the inside of the tube
                    rcX = X1 - scH / 2 + scTw
                    rcY = Y1 - scH / 2 + scTw
                    rcW = scH - 2 * scTw
                    rcH = rcW
                    Im.DrawEllipse(p1, rcX, rcY, rcW, rcH)
                    'fill with white
                    Im.FillEllipse(whiteBrush, rcX, rcY, rcW, rcH)
                Else
                    Im.DrawString("ID>OD", mFont, mBrush, -10, 0)
                End If
                p1.Dispose()
        End Select
        Im.Dispose() : p.Dispose() : mFont.Dispose() : mBrush.Dispose()
        txtBrush.Dispose() : fillBrush.Dispose() : outBrush.Dispose() : whiteBrush.Dispose()
        Return bm
Pic_draw_Err:
        MsgBox("In DrawSectionBMP. ERROR", MsgBoxStyle.Critical)
        Exit Function

    End Function
    ''' <summary>
    ''' Each load starts an empty list of previous sections, reads units from the options and draws
    ''' the default first shape under the loading flag.
    ''' </summary>
    Private Sub frmUserSection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mLoadingForm = True

        mcPreviousSections = New Collection
        If optUnits_inch.Checked Then mUnits = "in" Else mUnits = "mm"
        optShape_CheckedChanged(1)
        mLoadingForm = False
    End Sub

    ''' <summary>
    ''' Index 1 to 4 matches the UB, RSC, RHS and CHS option handlers.
    ''' </summary>
    Private Sub optShape_CheckedChanged(ByVal index As Short)
        If IsInitializing Then
            Exit Sub
        End If
        Dim labelString As String
        labelString = ""
        labelString = "Section identifier. . .  "
        ' The description is cleared on a shape change so a previous name is not saved with new
        ' dimensions; a stored entry being loaded keeps its own.
        If Not mLoadingForm Then cboPreviousSections.Text = ""
        Select Case index
            Case 1
                mSectionDescriptor = "UB"
                mSectionShape = "I"
                labelString = labelString & "e.g.  1000x300 50/20 PG  "
            Case 2
                mSectionDescriptor = "RSC"
                mSectionShape = "["
                labelString = labelString & "eg. 300 x 100 20/8 RSC"
            Case 3
                mSectionDescriptor = "RHS"
                mSectionShape = "[]"
                labelString = labelString & "e.g.  1000x300 50/20 RHS "
                ' This label is cleared only for the box and tube shapes; nothing here restores it
                ' for the others.
                lbl_PG.Text = ""
            Case 4
                mSectionDescriptor = "CHS"
                mSectionShape = "O"
                labelString = labelString & "e.g.  1000x30.5 CHS   ..."
                lbl_PG.Text = ""
        End Select
        lblSectID.Text = labelString
        SetScreen()
        ' The previous bitmap is disposed only after it has been replaced and only when it is a
        ' different object, to free its graphics resources.
        Dim OldImage As System.Drawing.Image = Pic_draw.Image
        Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
        If OldImage IsNot Nothing AndAlso OldImage IsNot Pic_draw.Image Then OldImage.Dispose()
    End Sub
    Private Sub txtIn_TextChanged(ByVal index As Short)
        If IsInitializing Then
            Exit Sub
        End If
        Dim OldImage As System.Drawing.Image = Pic_draw.Image
        Select Case index
            ' Boxes 1 and 2 are used by every shape; boxes 3 and 4 matter only for the non-tube
            ' shapes, so a tube does not redraw for them.
            Case 1, 2
                Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
            Case 3, 4
                If mSectionShape <> "O" Then
                    Pic_draw.Image = DrawSectionBMP(Pic_draw.Width, Pic_draw.Height)
                End If
        End Select
        If OldImage IsNot Nothing AndAlso OldImage IsNot Pic_draw.Image Then OldImage.Dispose()
    End Sub
    ''' <summary>
    ''' Every non-tube input is made visible first and then hidden again for a tube, so switching
    ''' shapes in either direction leaves a consistent layout.
    ''' </summary>
    Private Sub SetScreen()

        lblTf.Visible = True
        lbltw.Visible = True
        txtIn_3.Visible = True
        txtIn_4.Visible = True
        txtIn_12.Visible = True
        Select Case mSectionShape
            Case "O"
                ' If mUnits is neither value, the labels keep their previous text.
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
                ' Property labels are hidden for a tube; nothing in this method makes them visible
                ' again.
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
                txtIn_3.Visible = False
                txtIn_4.Visible = False
                txtIn_5.Visible = False
                txtIn_6.Visible = False
                txtIn_7.Visible = False
                txtIn_8.Visible = False
                txtIn_9.Visible = False
                txtIn_10.Visible = False
                txtIn_11.Visible = False
                txtIn_12.Visible = False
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
                txtIn_3.Visible = True
                txtIn_4.Visible = True
                txtIn_12.Visible = True
        End Select
        ' Thickness labels get their unit text even while hidden, so they are correct when the
        ' shape changes.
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
    ''' Both unit handlers set their own unit without reading Checked, so mUnits ends with whichever
    ''' handler ran last.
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
    ''' Focus, Tab and leave handling for the four dimension boxes is passed to shared routines in
    ''' General1.
    ''' </summary>
    Private Sub txtinp_1_Enter() Handles txtIn_1.Enter
        General1.Got_focus_txt(txtIn_1)
    End Sub
    Private Sub txtinp_2_Enter() Handles txtIn_2.Enter
        General1.Got_focus_txt(txtIn_2)
    End Sub
    Private Sub txtinp_3_Enter() Handles txtIn_3.Enter
        General1.Got_focus_txt(txtIn_3)
    End Sub
    Private Sub txtinp_4_Enter() Handles txtIn_4.Enter
        General1.Got_focus_txt(txtIn_4)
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
        General1.Lost_focus_txt(txtIn_1)

    End Sub
    Private Sub txtinp_2_Leave() Handles txtIn_2.Leave
        General1.Lost_focus_txt(txtIn_2)

    End Sub
    Private Sub txtinp_3_Leave() Handles txtIn_3.Leave
        General1.Lost_focus_txt(txtIn_3)

    End Sub
    Private Sub txtinp_4_Leave() Handles txtIn_4.Leave
        General1.Lost_focus_txt(txtIn_4)

    End Sub
    ''' <summary>
    ''' The four TextChanged events route to one handler, passing the box number.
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
    Private Sub cmdFinished_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFinished_0.Click
        cmdFinished_Click(0)
    End Sub
    Private Sub cmdFinished_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFinished_1.Click
        cmdFinished_Click(1)
    End Sub
    ''' <summary>
    ''' Each shape option passes its own index to the shared handler, which reruns whenever that
    ''' option's checked state changes.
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

End Class
