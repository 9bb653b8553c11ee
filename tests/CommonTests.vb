Public Class CommonTests
    <Fact>
    Public Sub FirstLetterBoxSwitchesTheLetterList()
        Dim f = App.Load()
        f.txtCNFL.Text = "e"
        Assert.Equal("E", f.txtCNFL.Text)
        Assert.True(f.lstCOM(4).Visible)
        Assert.Equal("5", f.labNComs.Text)
        f.txtCNFL.Text = "7"
        Assert.Equal("A", f.txtCNFL.Text)
        Assert.False(f.lstCOM(4).Visible)
        Assert.Equal({"ash, European", "ash, white"}, App.Items(f.lstCOM(0)))
        Assert.Equal("2", f.labNComs.Text)
    End Sub

    <Fact>
    Public Sub SearchCommonNamesWithoutCountry()
        Dim f = App.Load()
        f.txtSearchCOM.Text = "Walnut"
        App.PressEnter(f.txtSearchCOM)
        Assert.Equal({"black walnut (USA)", "Circassian walnut (Turkey)", "English walnut", "walnut", "walnut, black", "walnut, English"}, App.Items(f.lstCOM(26)))
        Assert.Equal("6", f.labNComs.Text)
        f.txtSearchCOM.Text = "usa"
        f.cmdSearchCOM.PerformClick()
        Assert.Empty(App.Items(f.lstCOM(26)))
        Assert.Equal("0", f.labNComs.Text)
        f.txtSearchCOM.Text = ""
        Assert.Equal({"you have to enter something to search FOR"}, App.Boxes(Sub() f.cmdSearchCOM.PerformClick()))
    End Sub
End Class
