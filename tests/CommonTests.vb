''' <summary>
''' Drive the common-name side of the main form: the first-letter box picks one of the lists in
''' lstCOM, a click on a name fills lstOtherCOM with the other names of its woods, and the pointer
''' image lists the matching botanical names. Several tests begin with App.ClickCommonName, which
''' sets txtCNFL before selecting, so lstCOM(iLC) is the list for the name's letter.
''' </summary>
Public Class CommonTests
    <Fact>
    Public Sub TypedCommonNameIsSelectedInItsLetterList()
        Dim f = App.Load()
        f.txtCOM.Text = "wh"
        Assert.Equal("W", f.txtCNFL.Text)
        ' W is list 22 counting A as 0, and wh lands on the first W name that starts with it.
        Assert.Equal("white ash", f.lstCOM(22).SelectedItem)
        Assert.True(f.imgShowBOT.Visible)
    End Sub

    <Fact>
    Public Sub ClickedCommonNameListsTheOtherNamesOfItsWoods()
        Dim f = App.ClickCommonName("walnut")
        Assert.Equal({"black walnut (USA)", "Circassian walnut (Turkey)", "English walnut", "walnut", "walnut, black", "walnut, English"}, App.Items(f.lstOtherCOM))
        Assert.Equal("6", f.labNOtherComs.Text)
        Assert.True(f.imgShowBOT.Visible)
        ' a click on the list with nothing selected only tells the user
        f.lstCOM(iLC).SelectedIndex = -1
        ' Assert.Single fails on zero or on several boxes, so the click must open exactly one,
        ' whose text holds the quoted phrase.
        Dim texts = App.Boxes(Sub() App.Raise(f.lstCOM(iLC), "OnClick", EventArgs.Empty))
        Assert.Contains("impossible lack of common name in fill_otherCOM", Assert.Single(texts))
    End Sub

    <Fact>
    Public Sub PointerListsTheBotanicalNamesOfTheCommonName()
        Dim f = App.ClickCommonName("walnut")
        App.Raise(f.imgShowBOT, "OnClick", EventArgs.Empty)
        Assert.True(f.lstBOTsome.Visible)
        Assert.Equal({"juglans nigra", "juglans regia"}, App.Items(f.lstBOTsome))
        Assert.Equal("2", f.labNBots.Text)
        f.lstBOTsome.SelectedItem = "juglans regia"
        Assert.Equal("JUGLANDACEAE", f.txtShowFamily.Text)
        Assert.Equal("juglans regia", f.txtBOT.Text)
    End Sub

    <Fact>
    Public Sub ClickedOtherCommonNameBecomesTheCommonName()
        Dim f = App.ClickCommonName("walnut")
        f.lstOtherCOM.SelectedItem = "English walnut"
        Assert.Equal("English walnut", f.txtCOM.Text)
        Assert.Equal("English walnut", f.lstCOM(4).SelectedItem)
        ' The chosen other name becomes the common name, so the list is refilled for English
        ' walnut, which has fewer names than walnut, and the botanical list is shown empty.
        Assert.Equal({"Circassian walnut (Turkey)", "English walnut", "walnut", "walnut, English"}, App.Items(f.lstOtherCOM))
        Assert.True(f.lstBOTsome.Visible)
        Assert.Empty(App.Items(f.lstBOTsome))
    End Sub

    <Fact>
    Public Sub OnlyOtherCommonNameIsListedOnce()
        Dim f = App.Load()
        f.txtCOM.Text = "fir, silver"
        App.Raise(f.lstCOM(iLC), "OnClick", EventArgs.Empty)
        f.lstOtherCOM.SelectedItem = "fir, silver"
        Assert.Equal({"fir, silver"}, App.Items(f.lstOtherCOM))
        Assert.Equal("1", f.labNOtherComs.Text)
    End Sub

    <Fact>
    Public Sub FirstLetterBoxSwitchesTheLetterList()
        Dim f = App.Load()
        f.txtCNFL.Text = "e"
        Assert.Equal("E", f.txtCNFL.Text)
        Assert.True(f.lstCOM(4).Visible)
        Assert.Equal("5", f.labNComs.Text)
        f.txtCNFL.Text = "7"
        ' A character that is not a letter falls back to A and hides the E list.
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
        ' Search results go to lstCOM(26), past the letter lists; case is ignored, and usa finds
        ' nothing, so the country in parentheses is not searched.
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
