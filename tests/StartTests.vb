Public Class StartTests
    <Fact>
    Public Sub NormalStartShowsTheSampleData()
        Dim f = App.Load()
        Assert.Equal(usertype.NORMAL, kUserType)
        Assert.Contains("quercus robur", f.lstBOTall.Items.Cast(Of String)())
        f.lstBOTall.SelectedItem = "quercus robur"
        Assert.Equal("FAGACEAE", f.txtShowFamily.Text)
        Assert.Contains("SYNONYM FOR quercus robur", f.lstCOM(Asc("S") - Asc("A")).Items.Cast(Of String)())
    End Sub
End Class
