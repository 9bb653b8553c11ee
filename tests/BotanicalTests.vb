Public Class BotanicalTests
    <Fact>
    Public Sub SearchBotanicalNamesByButtonOrEnter()
        Dim f = App.Load()
        f.txtSearchBOT.Text = "ALBA"
        App.PressEnter(f.txtSearchBOT)
        Assert.Equal({"abies alba", "quercus alba"}, App.Items(f.lstBOTsome))
        Assert.Equal("2", f.labNBots.Text)
        Assert.True(f.lstBOTsome.Visible)
        Assert.False(f.lstBOTall.Visible)
        f.txtSearchBOT.Text = ""
        Assert.Equal({"you have to enter something to search FOR"}, App.Boxes(Sub() f.cmdSearchBOT.PerformClick()))
    End Sub

    <Fact>
    Public Sub TypingPastTheLastNameSelectsTheLastName()
        Dim f = App.Load()
        f.txtBOT.Text = "zz"
        Assert.Equal("zelkova serrata", f.lstBOTall.SelectedItem)
    End Sub

    <Fact>
    Public Sub ClearingTheBotanicalBoxHidesTheSynonyms()
        Dim f = App.Load()
        f.txtBOT.Text = "quercus robur"
        Assert.True(App.Forms.frmSynonyms.Visible)
        f.txtBOT.Text = ""
        Assert.False(App.Forms.frmSynonyms.Visible)
        Assert.Equal(-1, f.lstBOTall.SelectedIndex)
    End Sub
End Class
