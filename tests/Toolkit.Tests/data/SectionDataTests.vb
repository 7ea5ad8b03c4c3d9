Imports Xunit

''' <summary>
''' The shipped section databases, read through the programs' own reader (009's
''' modSectionPropertiesData, as linked into HoistBSEN1993_6).
''' </summary>
Public Class SectionDataTests

    <Fact>
    Public Sub BritishUniversalBeamComesBackWithItsPublishedProperties()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim failed As Boolean
        HoistBSEN1993_6.modSectionPropertiesData.Read_Input_File("Sect_UK.dat", New OpenFileDialog, failed)
        Assert.False(failed)
        ' BS 4-1 / Blue Book: UB 457x191x67
        Dim s = HoistBSEN1993_6.modSectionPropertiesData.SectionByID("UB 457x191x67")
        Assert.Equal("I", s.Shape)
        Assert.Equal(453.4, s.Depth, 6)
        Assert.Equal(189.9, s.Bflange, 6)
        Assert.Equal(8.5, s.tweb, 6)
        Assert.Equal(12.7, s.Tflange, 6)
        Assert.Equal(29380.0, s.Imajor / 10000.0, 6)    ' cm4
        Assert.Equal(1452.0, s.Iminor / 10000.0, 6)     ' cm4
        Assert.Equal(1471.0, s.Smajor / 1000.0, 6)      ' plastic modulus, cm3
        Assert.Equal(237.0, s.Sminor / 1000.0, 6)       ' cm3
        Assert.Equal(37.1, s.Jtorsion / 10000.0, 6)     ' cm4
        Assert.Equal(85.5, s.Area / 100.0, 6)           ' cm2
        Assert.Equal(0.705, s.Iwarping / 1.0E+12, 6)    ' dm6
    End Sub

    <Fact>
    Public Sub EveryDatabaseReadsWithItsShapes()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        For Each entry In {({"Sect_UK.dat", "I [ [] O"}), ({"Sect_EU.dat", "I [ [] O"}), ({"Sect_US.dat", "I [ [] O"}),
                           ({"Sect_NZ.dat", "I [ [] O"}), ({"Sect_JIS.dat", "I [ [] O"}), ({"Sect_nor.dat", "O"})}
            Dim failed As Boolean
            HoistBSEN1993_6.modSectionPropertiesData.Read_Input_File(entry(0), New OpenFileDialog, failed)
            Assert.False(failed, entry(0))
            Dim shapes = HoistBSEN1993_6.modSectionPropertiesData.SectionsCollection.Cast(Of HoistBSEN1993_6.cSectionProperties)().Select(Function(p) p.Shape).Distinct()
            Assert.Equal(entry(1).Split(" "c).OrderBy(Function(x) x), shapes.OrderBy(Function(x) x))
        Next
        ' A tube gives its diameter and wall thickness: CHS 168.3 x 8.0 from the Nordic list.
        Dim chs = HoistBSEN1993_6.modSectionPropertiesData.SectionByID("CHS 168.3x8.0")
        Assert.Equal(168.3, chs.Depth, 6)
        Assert.Equal(8.0, chs.tweb, 6)
    End Sub
End Class
