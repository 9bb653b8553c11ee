Imports System.IO

Public Class WindowsTests
    <Fact>
    Public Sub CaveatsShowTheParagraphsOfTheCaveatsFile()
        Dim f = App.Load()
        f.cmdCAVEATS.PerformClick()
        ' The expected text is built from the non-empty lines of the caveats file, treated as
        ' paragraphs and joined with a blank line (two CRLFs) between each pair.
        Dim paragraphs = File.ReadAllLines(dataPath & "data caveats.txt").Where(Function(l) l <> "")
        Assert.Equal(3, paragraphs.Count())
        Assert.Equal(String.Join(vbCrLf & vbCrLf, paragraphs), App.Forms.frmCAVEAT.txtCAVEATS.Text)
    End Sub

    <Fact>
    Public Sub CreditsShowTheThanks()
        Dim f = App.Load()
        ' App.Boxes runs the click and returns the texts of the message boxes it raises.
        ' Assert.Single requires exactly one box.
        Assert.StartsWith("my thanks to:", Assert.Single(App.Boxes(Sub() f.cmdCredits.PerformClick())))
    End Sub

    <Fact>
    Public Sub SharedNamesListsTheNamesInBothSearches()
        Dim f = App.Load()
        f.cmdBot4TwoCom.PerformClick()
        Dim s = App.Forms.frmSharedNames
        s.radCOM1.Checked = True
        s.txtONE.Text = "Maple"
        s.radCOM2.Checked = True
        s.txtTWO.Text = "soft"
        s.cmdDOIT.PerformClick()
        Assert.Equal("10 names found", s.labONE.Text)
        ' The word "soft" matches two entries, and both also appear among the 10 matches for
        ' "Maple". The shared list therefore holds those two, which shows that "Maple" matches
        ' "maple" regardless of capitals.
        Assert.Equal({"acer rubrum = soft maple", "acer saccharinum = soft maple"}, App.Items(s.lstTWO))
        Assert.Equal({"acer rubrum = soft maple", "acer saccharinum = soft maple"}, App.Items(s.lstShared))
        Assert.Equal("# of shared names = 2", s.labShared.Text)
        s.radBOT1.Checked = True
        s.txtONE.Text = "quercus"
        s.radBOT2.Checked = True
        s.txtTWO.Text = "nothing like it"
        s.cmdDOIT.PerformClick()
        Assert.Equal("7 names found", s.labONE.Text)
        ' An empty second search leaves placeholder lines rather than empty lists, and the shared
        ' count drops to 0.
        Assert.Equal({"NONE FOUND"}, App.Items(s.lstTWO))
        Assert.Equal({"NO SHARED NAMES"}, App.Items(s.lstShared))
        Assert.Equal("# of shared names = 0", s.labShared.Text)
        ' a typed word finds common names whatever their capitals
        s.radCOM1.Checked = True
        s.txtONE.Text = "English"
        s.radCOM2.Checked = True
        s.txtTWO.Text = "walnut"
        s.cmdDOIT.PerformClick()
        Assert.Equal("4 names found", s.labONE.Text)
        Assert.Equal({"juglans regia = walnut, English", "juglans regia = English walnut"}, App.Items(s.lstShared))
    End Sub

    <Fact>
    Public Sub OtherFeaturesFindAndSortNamesWithTwoWords()
        Dim f = App.Load()
        f.cmdOtherFeatures.PerformClick()
        Dim o = App.Forms.frmOtherOptions
        ' Sorting before any search shows one message box instead of touching the list.
        Assert.Equal({"there is no list to sort"}, App.Boxes(Sub() o.cmdSortByBOT.PerformClick()))
        o.txtWord1.Text = "a"
        o.txtWord2.Text = "white"
        o.cmdFindShared.PerformClick()
        ' Only entries containing both words match, so "a" matches inside "ash" and "oak". The
        ' display is framed by a "searching" line and a final count line.
        Assert.Equal({"searching", "fraxinus americana = ash, white", "quercus alba = oak, white", "fraxinus americana = white ash", "quercus alba = white oak", "4 matches found"}, App.Items(o.lstDisplay))
        o.cmdSortByCom.PerformClick()
        ' Sorting by common name drops the framing lines and rewrites each entry as "common
        ' (botanical)".
        Assert.Equal({"ash, white (fraxinus americana)", "oak, white (quercus alba)", "white ash (fraxinus americana)", "white oak (quercus alba)"}, App.Items(o.lstDisplay))
        o.cmdSortByBOT.PerformClick()
        ' Only the part before "=" is compared, so the order of the two entries sharing each
        ' botanical name is left unchecked.
        Assert.Equal({"fraxinus americana", "fraxinus americana", "quercus alba", "quercus alba"}, App.Items(o.lstDisplay).Select(Function(l) l.Split("="c)(0).Trim()))
    End Sub
End Class
