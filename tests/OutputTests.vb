Imports System.IO
Imports System.Text.RegularExpressions

Public Class OutputTests
    ' c:\Users\zenrevan\Desktop\, where the data set buttons write, is this folder under MONO_IOMAP=all
    Private Const Desktop = "c:/Users/zenrevan/Desktop/"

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
        App.Boxes(Sub() o.cmdDataSetFinal.PerformClick())
        Dim byBot = File.ReadAllText(Desktop & "WALNUT BY BOTANICAL.htm")
        Assert.Equal(3, Regex.Matches(byBot, "<tr>").Count)
        Assert.Contains("[4] ", byBot)
        Dim byCom = File.ReadAllText(Desktop & "WALNUT BY COMMON.htm")
        Assert.Equal(5, Regex.Matches(byCom, "<tr>").Count)
        Assert.Matches("walnut\r\n</td><td width=600>\r\n\[2\] juglans (nigra|regia), juglans (nigra|regia)", byCom)
    End Sub
End Class
