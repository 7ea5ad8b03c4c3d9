' Lets the user drag a selection band over the results plot and zoom into it, and wires the plot's
' context menu, print, copy, help and about commands. Pressing the left button records the start
' and last points. Moving with it held erases the previous band by invalidating its area, then
' draws a new one to the current point. Releasing any button other than the right converts the
' band into model units, rescales and redraws the frame. The print handlers set the preview flag
' before calling the shared print routines.
#Region "Imports"

Imports System.Math

#End Region

Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form


#Region "Contextual Printing menu from the plot picture box"

    ''' <summary>
    ''' Clears the preview flag and then prints the frame plot; the preview handler below differs
    ''' only in setting the flag.
    ''' </summary>
    Private Sub mnuPlotPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlotPrint.Click
        mIsPrintPreview = False
        PrintFrameOutput()
    End Sub

    Private Sub mnuPlotPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlotPrintPreview.Click
        mIsPrintPreview = True
        PrintFrameOutput()
    End Sub


    Private Sub mnuOutputPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOutputPrint.Click
        mIsPrintPreview = False
        PrintOutput()
    End Sub

    Private Sub mnuOutputPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOutputPrintPreview.Click
        mIsPrintPreview = True
        PrintOutput()
    End Sub

#End Region

    Private Sub cmdCodeCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCodeCheck.Click
        frmCodeCheckIn.Show()
        ' The code-check form is given this form as its previous form once it has been shown.
        frmCodeCheckIn.PreviousForm = (Me)
    End Sub

    Private Sub mnuCopyPlot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopyPlot.Click
        Clipboard.SetImage(pic_plots.Image)
    End Sub

    Private Sub pic_plots_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pic_plots.MouseDown
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Left Then
            m_StartPoint = eventArgs.Location
            m_LastPoint = eventArgs.Location
        End If

    End Sub

    Private Sub pic_plots_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pic_plots.MouseMove

        Dim modelX As Single
        Dim modelY As Single

        modelX = (eventArgs.X - mOffsetX) / mScaleFactor
        modelY = (mOffsetY - eventArgs.Y) / mScaleFactor

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Left Then

            ' rectangle mark handling
            'Delete Last Rectangle if exist one
            Dim tmpRect As Rectangle = NormalizeSelectRectangle()
            ' DrawRectangle paints one pixel past Width and Height, so a band at X=5 with width 10
            ' reaches X=15; growing the area by one makes sure the right and bottom edges are
            ' erased.
            tmpRect.Width += 1
            tmpRect.Height += 1
            pic_plots.Invalidate(tmpRect)
            ' Update repaints at once, so the old band is gone before the new band is drawn over
            ' it; a later paint could otherwise wipe the new band too.
            pic_plots.Update()

            'draw new rectangle
            m_LastPoint = eventArgs.Location
            DrawRubberBand()
        End If
    End Sub

    Private Sub pic_plots_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pic_plots.MouseUp

        Dim modelRect As Rectangle
        Dim selectRect As Rectangle
        Dim maxs As Double
        Dim ex As Exception

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(pic_plots, New System.Drawing.Point(eventArgs.X, eventArgs.Y))

        Else

            ' Marked Rectangle mouse selection  zoom.
            selectRect = NormalizeSelectRectangle()

            ' Screen Y grows downward, so model Y is offset minus screen Y. With offsets 50 and
            ' 400 and scale 2, a band at (150,100) maps to model (50,150). Rectangle fields are
            ' integers, so fractional model values are rounded.
            modelRect.X = (selectRect.X - mOffsetX) / mScaleFactor
            modelRect.Y = (mOffsetY - selectRect.Y) / mScaleFactor
            modelRect.Width = selectRect.Width / mScaleFactor
            modelRect.Height = selectRect.Height / mScaleFactor

            ' Receives the picture width, the model region and the current scale and offsets; the
            ' check below reads mScaleFactor after this call.
            GetFramePlottingScale(pic_plots.Width, modelRect, mScaleFactor, mOffsetX, mOffsetY)

            ' Any error while redrawing is reported to the user.
            Try

                maxs = 1.0E+50

                ' The frame is redrawn only while the scale factor stays below 1e50.
                If mScaleFactor < maxs Then
                    DrawFrame()
                End If

            Catch ex
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The top-left corner is the smaller of the start and last coordinates, and the size is their
    ''' absolute difference. For example, start (100,80) and last (40,120) give (40,80,60,40). A
    ''' negative last coordinate is clamped to -1 in the field itself, so dragging from X=10 to
    ''' X=-30 gives X=-1 and width 11.
    ''' </summary>
    Private Function NormalizeSelectRectangle() As Rectangle
        Dim x As Integer
        Dim y As Integer
        Dim tmpRect As Rectangle

        x = m_StartPoint.X
        y = m_StartPoint.Y

        If m_LastPoint.X < 0 Then
            m_LastPoint.X = -1
        End If

        If m_LastPoint.Y < 0 Then
            m_LastPoint.Y = -1
        End If

        If x > m_LastPoint.X Then
            x = m_LastPoint.X
        End If

        If y > m_LastPoint.Y Then
            y = m_LastPoint.Y
        End If

        tmpRect = New Rectangle(x, y, Math.Abs(m_LastPoint.X - m_StartPoint.X), Math.Abs(m_LastPoint.Y - m_StartPoint.Y))
        Return tmpRect

    End Function

    Private Sub DrawRubberBand()
        Dim tmpRect As Rectangle
        Dim tmpGraph As Graphics

        tmpRect = NormalizeSelectRectangle()
        ' Draws straight onto the control surface rather than into its Image, so the band is lost
        ' on the next repaint; the Graphics is disposed afterwards.
        tmpGraph = pic_plots.CreateGraphics
        DrawBand(tmpGraph, tmpRect)
        tmpGraph.Dispose()
    End Sub

    Private Sub DrawBand(ByVal eg As System.Drawing.Graphics, ByVal Rect As System.Drawing.Rectangle)
        'Draw a rectangle on the screen
        Dim BandColor As System.Drawing.Color

        BandColor = Color.FromArgb(255, 51, 153, 255)
        Using bandPen As New System.Drawing.Pen(BandColor)
            eg.DrawRectangle(bandPen, Rect)
        End Using
        ' The fill reuses the outline's colour at alpha 64, so the plot stays visible under the
        ' band.
        Using bandBrush As New System.Drawing.SolidBrush(Color.FromArgb(64, BandColor))
            eg.FillRectangle(bandBrush, Rect)
        End Using
    End Sub
    '******************************************************************************************************************
    '************************** Help About handling of the frame***************************************
    '******************************************************************************************************************

    Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
        ShowHelpFile((Me), g2DHelpFile)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        DisplayAboutForm((Me), g2DFrameAppName, g2DFrameVersion, g2DFrameVersionDate, g2DFrameAppAboutMessage, g2DRegisteredUser)
    End Sub

End Class
