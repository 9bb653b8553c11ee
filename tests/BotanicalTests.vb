''' <summary>
''' Exercise the main form's botanical-name side by setting list selections and text boxes from
''' code, then checking the family box, the synonyms window and the result lists. Each test starts
''' from App.Load, which clears the earlier forms, so frmSynonyms and every list start fresh. Plain
''' property assignments are enough to drive the form; only clicks and the Enter key go through
''' App.Raise and App.PressEnter.
''' </summary>
Public Class BotanicalTests
    <Fact>
    Public Sub PickInTheFullListShowsFamilyAndSynonyms()
        Dim f = App.Load()
        f.lstBOTall.SelectedItem = "ulmus scabra"
        Assert.Equal("ULMACEAE", f.txtShowFamily.Text)
        Assert.Equal("ulmus scabra", f.txtBOT.Text)
        Assert.True(f.imgShowCOM.Visible)
        Assert.True(App.Forms.frmSynonyms.Visible)
        Assert.Equal("ulmus scabra is a synonym for " & vbCrLf & "ulmus glabra" & vbCrLf & " which also has the following" & vbCrLf &
                     "other synonyms:" & vbCrLf & "-----------------------------" & vbCrLf & "ulmus montana", App.Forms.frmSynonyms.txtSynonyms.Text)
    End Sub

    <Fact>
    Public Sub TypedNameIsLowerCasedAndSelected()
        Dim f = App.Load()
        ' The capitals and the trailing space are expected to be removed, and the selection and
        ' family follow the cleaned text.
        f.txtBOT.Text = "Quercus Robur "
        Assert.Equal("quercus robur", f.txtBOT.Text)
        Assert.Equal("quercus robur", f.lstBOTall.SelectedItem)
        Assert.Equal("FAGACEAE", f.txtShowFamily.Text)
        Assert.Equal("quercus robur has the following synonyms:" & vbCrLf & "-----------------------------" & vbCrLf & "quercus pedunculata",
                     App.Forms.frmSynonyms.txtSynonyms.Text)
    End Sub

    <Fact>
    Public Sub PointerShowsTheCommonNamesOfTheAcceptedName()
        Dim f = App.Load()
        f.lstBOTall.SelectedItem = "quercus pedunculata"
        App.Raise(f.imgShowCOM, "OnClick", EventArgs.Empty)
        ' Index 26 is one past the Z list, counting A as 0, and holds the pointer's results; the
        ' common names shown belong to the accepted name quercus robur, not to its synonym.
        Assert.True(f.lstCOM(26).Visible)
        Assert.Equal({"English oak (UK)", "oak, English"}, App.Items(f.lstCOM(26)))
        Assert.Equal("2", f.labNComs.Text)
    End Sub

    <Fact>
    Public Sub SynonymsNoShowsNoSynonymsWindow()
        Dim f = App.Load()
        f.radSynonymsNo.Checked = True
        f.txtBOT.Text = "quercus robur"
        Assert.Equal("FAGACEAE", f.txtShowFamily.Text)
        Assert.False(App.Forms.frmSynonyms.Visible)
    End Sub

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
        ' zz sorts after every name, so the last entry is expected to be selected instead of none.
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
