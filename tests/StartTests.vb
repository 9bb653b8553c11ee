Public Class StartTests
    <Fact>
    Public Sub NormalStartShowsTheSampleData()
        Dim f = App.Load()
        Assert.Equal(usertype.NORMAL, kUserType)
        Assert.Contains("quercus robur", App.Items(f.lstBOTall))
        f.lstBOTall.SelectedItem = "quercus robur"
        Assert.Equal("FAGACEAE", f.txtShowFamily.Text)
        Assert.Contains("SYNONYM FOR quercus robur", App.Items(f.lstCOM(Asc("S") - Asc("A"))))
    End Sub

    <Fact>
    Public Sub StatisticsLineCountsEveryGenusAndFamily()
        Dim f = App.Load()
        Assert.Equal("species <-> common names = 46,   common names = 43,   species = 24,   genera = 10,   families = 8", f.labUnique1.Text)
    End Sub
End Class
