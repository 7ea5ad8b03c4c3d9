<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_sect_comp
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecentElementFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkDrawPlasticAxes As System.Windows.Forms.CheckBox
    Friend WithEvents chkDrawOrigin As System.Windows.Forms.CheckBox
    Friend WithEvents chkDrawGeometricAxes As System.Windows.Forms.CheckBox
    Friend WithEvents chkFillShapes As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RTBresults As System.Windows.Forms.RichTextBox
    Friend WithEvents CopyAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopySelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' Fields declared with Dim at class level are Private, so only this form can read them.
    ''' </summary>
    Dim mS As cSectionProperties

    ' Code changed to handle multiple elements
    Dim mcElements As Collection
    Dim mcElementsPNA As Collection
    ''' <summary>
    ''' A Short count stops at 32767. Under default project settings, incrementing past that throws
    ''' OverflowException. The PNA count below is an Integer and has a wider range.
    ''' </summary>
    Dim mElementCount As Short
    Dim mElementType As String
    Public mThetaSection As Single
    Dim mNelementsPNA As Integer
    '
    ' Code to handle multiple elements - end
    '

    '
    ' Code changed to allow the calc of "the" Principal axes located radially
    ' with respect to each elemental "Cofg"
    '
    Public mA_tot As Double        ' cross-sectional area of section
    Public mXo_c As Double         ' x component of section centroid
    Public mYo_c As Double         ' y component of section centroid
    Private mI_uu As Double        ' moment of inertia about the principal axis
    Private mI_yy As Double        ' moment of inertia about the geometric yy-axis
    Private mI_xx As Double        ' moment of inertia about the xx-axis
    Private mI_xy As Double        ' product of inertia about the section xy-axes
    Private mI_vv As Double        ' moment of inertia about the arbitrarily orientated orthogonal (uv) axes
    ''' <summary>
    ''' The radius of gyration is sqrt(I / A). For example, I = 100 and A = 4 give r = 5. When the
    ''' area is zero, Double division gives NaN or Infinity rather than throwing, and that value
    ''' reaches the output.
    ''' </summary>
    Private mr_uu As Double        ' radius of gyration about the principal axis
    Private mr_xx As Double        ' radius of gyration about the geometric xx-axis
    Private mr_yy As Double        ' radius of gyration about the geometric yy-axis
    Private mr_vv As Double        ' radius of gyration about the arbitrarily orientated orthogonal (uv) axes
    Public mYtop As Double         ' distance from the center of gravity to extreme top fibre
    Public mXleft As Double        ' distance from the center of gravity to extreme left fibre
    Public mXright As Double       ' distance from the center of gravity to extreme right fibre
    Public mYbott As Double        ' distance from the center of gravity to extreme bottom fibre
    Private mZ_yyl As Double       ' left elastic section modulus
    Private mZ_xxt As Double       ' top elastic section modulus
    Private mZ_xxb As Double       ' bottom elastic section modulus
    Private mZ_yyr As Double       ' right elastic section modulus
    ''' <summary>
    ''' The plastic modulus is the sum of the first moments of area of the two halves about the
    ''' plastic neutral axis. For a 2 x 6 rectangle, b*h^2/4 = 18, compared with the elastic b*h^2/6
    ''' = 12.
    ''' </summary>
    Private mPlasticMod_X As Double ' Plastic modulus about the section x-axis
    Private mPlasticMod_Y As Double ' Plastic modulus about the section y-axis
    ''' <summary>
    ''' The plastic neutral axis splits the area into two equal halves. It coincides with the
    ''' centroid only when the section is symmetric about that axis, so these values can differ from
    ''' mXo_c and mYo_c.
    ''' </summary>
    Private mXo_plastic   As Double ' x component of the neutral plastic axis (horizontal axis bisecting the section in the 'x' direction)
    Private mYo_plastic   As Double ' y component of the neutral plastic axis (horizontal axis bisecting the section in the 'y' direction)
    Public mXp_plastic   As Double ' principal axis with respect to the 'x' PNA
    Public mYp_plastic   As Double ' principal axis with respect to the 'y' PNA
    ''' <summary>
    ''' This two-dimensional array stays Nothing until it is ReDim'd, and indexing it before then
    ''' throws NullReferenceException. ReDim Preserve can only resize its last dimension.
    ''' </summary>
    Dim m_elem_(,) As Double
    ''' <summary>
    ''' These per-element arrays are Nothing until they are ReDim'd. They are read by the same
    ''' index, so resizing one without the others leaves them out of step.
    ''' </summary>
    Dim m_theta_() As Double
    Dim m_xo_() As Double
    Dim m_yo_() As Double

    Dim m_area_() As Double
    Dim m_I_r_() As Double
    Dim m_I_s_() As Double
    Dim m_I_rs_() As Double
    Dim m_I_x_() As Double
    Dim m_I_y_() As Double
    Dim m_hxl() As Double
    Dim m_hxr() As Double
    Dim m_hyt() As Double
    Dim m_hyb() As Double
    Dim x_cent() As Double
    Dim y_cent() As Double

    Private mAppName As String
    Private mVersion As String
    Private mVersionDate As String
    Private mAboutMessage As String
    Private mHelpFile As String
    Private mRegisteredUser As String

    ''' <summary>
    ''' Bitmap implements IDisposable. Assigning a new bitmap without disposing the old one leaves
    ''' its GDI handle held until finalization.
    ''' </summary>
    Dim mSectionBMP As System.Drawing.Bitmap

    ''' <summary>
    ''' DataGridView row and column indexes are Integer. Storing one above 32767 in these Short
    ''' fields overflows.
    ''' </summary>
    Dim mgrdElements_row As Short
    Dim mgrdElements_col As Short

End Class
