Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Test the file outputs of frmOutput in MASTER mode: each option button picks a format that is
''' written into dataPath, and the data set buttons write text and HTML files for one genus and wood
''' type into Desktop. The first test checks each format's first line and line count; the second
''' counts the table rows of the final HTML files.
''' </summary>
Public Class OutputTests
    ' c:\Users\zenrevan\Desktop\, where the data set buttons write, is this folder under MONO_IOMAP=all
    Private Const Desktop = "c:/Users/zenrevan/Desktop/"

    <Fact>
    Public Sub OutputFileOfEachType()
        App.Load()
        kUserType = usertype.MASTER
        App.Forms.frmMasterOptions.Show()
        App.Forms.frmMasterOptions.cmdFileOutputForm.PerformClick()
        Dim o = App.Forms.frmOutput
        Assert.True(o.Visible)
        ' Each tuple holds an option, its file, the expected first line and the line count; the
        ' last type writes 43 lines, one per common name, against 46 rows for the others.
        Dim types = {
            (o.optType0, "woodnamedata1.txt", "ash, European = fraxinus excelsior", 46),
            (o.optType1, "woodnamedata1.txt", "abies alba = fir, silver", 46),
            (o.optType2, "woodnamedata1.csv", """ash, European"", fraxinus excelsior", 46),
            (o.optType3, "woodnamedata1.csv", "abies alba,""fir, silver""", 46),
            (o.optType4, "woodnamedata1.csv", "abies alba,""fir, silver"", pinaceae", 46),
            (o.optType5, "woodnamedata1.csv", "abies alba,""fir, silver"",pinaceae,abies,alba", 46),
            (o.optType6, "unique common names.txt", "ash, European", 43)}
        For Each t In types
            t.Item1.Checked = True
            Assert.Equal({"done printing " & dataPath & t.Item2}, App.Boxes(Sub() o.cmdCreate.PerformClick()))
            Dim lines = File.ReadAllLines(dataPath & t.Item2)
            Assert.Equal(t.Item3, lines(0))
            Assert.Equal(t.Item4, lines.Length)
        Next
        ' a botanical name without a space is all genus
        daBOT(0).b = "abies"
        o.optType5.Checked = True
        Assert.Equal({"done printing " & dataPath & "woodnamedata1.csv"}, App.Boxes(Sub() o.cmdCreate.PerformClick()))
        ' With no space in the name, the genus column holds the whole name and the species column
        ' is left empty after its comma.
        Assert.Equal("abies,""fir, silver"",pinaceae,abies,", File.ReadAllLines(dataPath & "woodnamedata1.csv")(0))
    End Sub

    <Fact>
    Public Sub FinalDataSetGroupsEveryRow()
        App.Load()
        kUserType = usertype.MASTER
        Directory.CreateDirectory(Desktop)
        Dim o = App.Forms.frmOutput
        o.Show()
        o.txtGenus.Text = "juglans"
        o.txtWoodType.Text = "walnut"
        App.Boxes(Sub() o.cmdDataSetRaw.PerformClick())
        Assert.Contains("juglans nigra = black walnut", File.ReadAllLines(Desktop & "walnut BOT.txt"))
        Assert.Contains("<br>juglans regia = English walnut", File.ReadAllLines(Desktop & "_walnut BOTANICALS.htm"))
        App.Boxes(Sub() o.cmdDataSetFinal.PerformClick())
        Dim byBot = File.ReadAllText(Desktop & "WALNUT BY BOTANICAL.htm")
        Assert.Equal(3, Regex.Matches(byBot, "<tr>").Count)
        Assert.Contains("[4] ", byBot)
        Dim byCom = File.ReadAllText(Desktop & "WALNUT BY COMMON.htm")
        Assert.Equal(5, Regex.Matches(byCom, "<tr>").Count)
        ' In the by-common file walnut is followed by its count [2] and its two botanical names,
        ' in either order.
        Assert.Matches("walnut\r\n</td><td width=600>\r\n\[2\] juglans (nigra|regia), juglans (nigra|regia)", byCom)
    End Sub
End Class
