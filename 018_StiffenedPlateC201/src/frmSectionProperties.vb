''' <summary>
''' Shows a picture of a stiffened plate section next to its stiffener and combined-section
''' properties. The caller must set SectionObject before the form loads, because Load reads the
''' stored object straight away. Load first draws the bitmap through frmC201.DrawSectionBMP at the
''' picture box's size, then fills the label pairs from the object. The object is typed Object, so
''' each member is looked up by name at run time.
''' </summary>
Public Class frmSectionProperties
    Private mS As Object

    Public Property SectionObject As Object
        Get
            Return mS
        End Get
        Set(ByVal value As Object)
            mS = value
        End Set
    End Property

    Private Sub frmSectionProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The picture box size is read here, so the bitmap matches its current size.
        picSection.Image = frmC201.DrawSectionBMP(picSection.Width, picSection.Height, True)
        DisplayProperties()
    End Sub

    Private Sub DisplayProperties()
        lblStiff1.Text = "Stiffener"
        lblStiff2.Text = "Depth  "
        lblStiff3.Text = "tw     "
        lblStiff4.Text = "Area   "
        lblStiff5.Text = "Iyy    "
        lblStiff6.Text = "Izz    "
        lblStiff7.Text = "   "
        lblStiff8.Text = "    "


        ' These reads sit outside the Try, so a missing member or unset object fails the whole
        ' Load.
        lblStiff_Data_1.Text = mS.ID
        lblStiff_Data_2.Text = mS.Depth
        lblStiff_Data_3.Text = mS.Thickness
        ' "0,0" groups thousands and rounds to whole numbers, e.g. 12345.6 shows as "12,346".
        lblStiff_Data_4.Text = Format(mS.AreaStiffener, "0,0")
        lblStiff_Data_5.Text = Format(mS.IbendingAxisStiffener, "0,0")
        lblStiff_Data_6.Text = Format(mS.Iz, "0,0")
        lblStiff_Data_7.Text = " "
        lblStiff_Data_8.Text = " "

        lblComb1.Text = "Se     "     'LateralExtentPlate
        lblComb2.Text = "Ae  " 'EffectiveArea
        lblComb3.Text = "Ie = Iyy  " 'Ieff
        lblComb4.Text = "Wep    " 'WEp
        lblComb5.Text = "We s/p  " 'Wep
        lblComb6.Text = "Wes    "  'weffs
        lblComb7.Text = "Full width (se=s) "
        lblComb8.Text = "Is " 'effectiveSecondmoment


        ' A failure here stops the remaining labels from being filled, while earlier labels keep
        ' their values.
        Try
            lblComb_Data_1.Text = Format(mS.PlateEffectiveWidth, "0.0")     'LateralExtentPlate
            lblComb_Data_2.Text = Format(mS.AreaEffective, "0,0") 'EffectiveArea
            lblComb_Data_3.Text = Format(mS.IbendingaxisEff, "0,0") 'Ieff
            lblComb_Data_4.Text = Format(mS.ElasticModulus_Top, "0,0") 'WEp
            lblComb_Data_5.Text = Format(mS.ElasticModulus_usPlate, "0,0") 'Wep
            lblComb_Data_6.Text = Format(mS.ElasticModulus_Bottom, "0,0")  'weffs
            lblComb_Data_7.Text = " "
            lblComb_Data_8.Text = Format(mS.ixxtotal, "0,0") 'effectiveSecondmoment
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
End Class
