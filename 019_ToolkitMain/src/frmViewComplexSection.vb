' Shows a drawing of a section built from a collection of elements, framed by an outer region and
' marked with origin, geometric, principal and plastic axes. The caller sets the write-only
' properties before the form loads. Load and every redraw copy them into a fresh cDrawSection and
' put the bitmap it returns into picSection. Each menu toggle and each normal-state resize redraws
' the section through mnuView_Click, which also disposes the bitmap it replaces.
Option Strict Off
Option Explicit On
Friend Class frmViewComplexSection
	Inherits System.Windows.Forms.Form
	
	Private IsInitializing As Boolean
	
    ''' <summary>
    ''' Starts as an empty collection, so the form can still load and draw if cElements is never
    ''' assigned.
    ''' </summary>
    Private mcElements As New Collection
	
	'Outer region
	Private mXright As Double
	Private mXleft As Double
	Private mYtop As Double
	Private mYbott As Double
	
	'Origin and u-v axes
	Private mXo_c As Double
	Private mYo_c As Double
	Private mXp_plastic As Double
	Private mYp_plastic As Double
	Private mThetaSection As Double
	
    ''' <summary>
    ''' These setters only store values. Load reads them once, so a value set after the form is
    ''' shown appears only at the next menu click or resize.
    ''' </summary>
    Public WriteOnly Property cElements() As Collection
        Set(ByVal Value As Collection)
            mcElements = Value
        End Set
    End Property


    Public WriteOnly Property Xright() As Double
        Set(ByVal Value As Double)
            mXright = Value
        End Set
    End Property
	
	
	Public WriteOnly Property Xleft() As Double
        Set(ByVal Value As Double)
            mXleft = Value
        End Set
    End Property
	
	
	Public WriteOnly Property Ytop() As Double
        Set(ByVal Value As Double)
            mYtop = Value
        End Set
    End Property
	
	
	Public WriteOnly Property Ybott() As Double
        Set(ByVal Value As Double)
            mYbott = Value
        End Set
    End Property


    Public WriteOnly Property Xo_c() As Double
        Set(ByVal Value As Double)
            mXo_c = Value
        End Set
    End Property


    Public WriteOnly Property Yo_c() As Double
        Set(ByVal Value As Double)
            mYo_c = Value
        End Set
    End Property


    Public WriteOnly Property Xp_plastic() As Double
        Set(ByVal Value As Double)
            mXp_plastic = Value
        End Set
    End Property


    Public WriteOnly Property Yp_plastic() As Double
        Set(ByVal Value As Double)
            mYp_plastic = Value
        End Set
    End Property


    Public WriteOnly Property ThetaSection() As Double
        Set(ByVal Value As Double)
            mThetaSection = Value
        End Set
    End Property

	
    Private Sub frmViewComplexSection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Load sets the first image without disposing anything, since picSection has no image yet.
        ' Later redraws go through mnuView_Click.
        Dim csec As New cDrawSection
		
        'Create the elements
        csec.colElements = mcElements
		
        'Create the outer boundaries
        csec.mXright = mXright
        csec.mXleft = mXleft
        csec.mYtop = mYtop
        csec.mYbott = mYbott
		
        'Origin and u-v axes
        csec.mXo_c = mXo_c
        csec.mYo_c = mYo_c
        csec.mXp_plastic = mXp_plastic
        csec.mYp_plastic = mYp_plastic
        csec.mThetaSection = mThetaSection

        ' The parentheses pass each Checked value as an expression copy, so the drawing call
        ' cannot write back to the menu state even if it takes ByRef parameters.
        picSection.Image = csec.cDrawSectionBMP((mnuViewOrigin.Checked), (mnuViewGeometricAxes.Checked), (mnuviewPrincipalAxes.Checked), (mnuViewPlasticAxes.Checked), (mnuviewElements.Checked), (mnuFillElements.Checked), picSection.Width, picSection.Height)
		
    End Sub
	
	Private Sub frmViewComplexSection_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Resize events raised while IsInitializing is True are ignored, so layout and drawing run
        ' only once the form is ready.
        If IsInitializing = True Then
            Exit Sub
        End If
        ' Minimized or maximized states skip resizing and redrawing entirely.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then

            'Set height equal to the width
            If (mnuviewTrueScale.Checked) Then
                Dim MinSide As Short

                ' With true scale on, a 800 x 600 form becomes 600 wide and 660 high. Setting
                ' Width and Height raises Resize again, but then Min(600, 660) is 600 and the size
                ' stays the same, so the handler settles.
                MinSide = Math.Min(Me.Width, Me.Height)
                Me.Width = MinSide
                Me.Height = MinSide + 60
            Else 'not mnuviewTrueScale.checked
            End If 'mnuviewTrueScale.checked

            ' The picture box fills the client width and the height below its own top, so the
            ' redraw uses the new pixel size.
            picSection.Width = Me.ClientRectangle.Width
            picSection.Height = Me.ClientRectangle.Height - picSection.Top

            'Redraw the view
            mnuView_Click()

        End If
    End Sub

    Public Sub mnuDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDone.Click
        Me.Close()
    End Sub
	
	
	Private Sub mnuView_Click()
		
        Dim csec As New cDrawSection
		
        'Create the elements
        csec.colElements = mcElements
		
        'Create the outer boundaries
        csec.mXright = mXright
        csec.mXleft = mXleft
        csec.mYtop = mYtop
        csec.mYbott = mYbott
		
        'Origin and u-v axes
        csec.mXo_c = mXo_c
        csec.mYo_c = mYo_c
        csec.mXp_plastic = mXp_plastic
        csec.mYp_plastic = mYp_plastic
        csec.mThetaSection = mThetaSection

        ' The old bitmap is kept and disposed only after the new one is assigned, so picSection
        ' never shows a disposed image and the replaced bitmap's resources are released on every
        ' redraw.
        Dim oldImage As System.Drawing.Image = picSection.Image
        picSection.Image = csec.cDrawSectionBMP((mnuViewOrigin.Checked), (mnuViewGeometricAxes.Checked), (mnuviewPrincipalAxes.Checked), (mnuViewPlasticAxes.Checked), (mnuviewElements.Checked), (mnuFillElements.Checked), picSection.Width, picSection.Height)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
	
    Private Sub _mnuviewElements_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuviewElements.Click
        'Redraw the view
        mnuView_Click()
    End Sub
	
    Private Sub mnuViewOrigin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewOrigin.Click
        'Redraw the view
        mnuView_Click()
	End Sub
	
    Private Sub mnuViewGeometricAxes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewGeometricAxes.Click
        'Redraw the view
        mnuView_Click()
	End Sub

    Private Sub mnuviewPricipalAxes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuviewPrincipalAxes.Click
        'Redraw the view
        mnuView_Click()
	End Sub

    Private Sub mnuViewPlasticAxes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewPlasticAxes.Click
        'Redraw the view
        mnuView_Click()
	End Sub

    ''' <summary>
    ''' This only redraws; the square sizing for true scale is applied by the Resize handler on the
    ''' next resize.
    ''' </summary>
    Private Sub mnuviewTrueScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuviewTrueScale.Click
        'Redraw the view
        mnuView_Click()
	End Sub

    Private Sub mnuFillElements_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFillElements.Click
        'Redraw the view
        mnuView_Click()
	End Sub
End Class
