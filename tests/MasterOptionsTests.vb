Imports System.IO

Public Class MasterOptionsTests
    Private Shared Function MasterOptions() As frmMasterOptions
        kUserType = usertype.MASTER
        App.Forms.frmMasterOptions.Show()
        Return App.Forms.frmMasterOptions
    End Function

    <Fact>
    Public Sub ReportDupesFindsTheFirstPair()
        App.Load()
        daBOT(1) = daBOT(0)
        Dim m = MasterOptions()
        Assert.Equal({"abies alba = fir, silver", "1"}, App.Boxes(Sub() m.cmdReportDupes.PerformClick()))
    End Sub

    <Fact>
    Public Sub EncryptNamesWritesTheDataAndReloadsOnce()
        Dim f = App.Load()
        Dim txt = dataPath & "woodMASTERdata.txt", plh = dataPath & "woodMASTERdata.plh"
        Dim oldTxt = File.ReadAllBytes(txt), oldPlh = File.ReadAllBytes(plh)
        Try
            File.AppendAllText(txt, "zelkova serrata = Japanese zelkova (Japan)" & vbCrLf)
            Dim m = MasterOptions()
            Assert.Equal({"done encrypting the MASTER wood name data"}, App.Boxes(Sub() m.cmdEncryptNames.PerformClick()))
            Assert.Contains("Japanese zelkova (Japan)", App.Items(f.lstCOM(Asc("J") - Asc("A"))))
            Assert.Equal({"ash, European", "ash, white"}, App.Items(f.lstCOM(0)))
        Finally
            File.WriteAllBytes(txt, oldTxt)
            File.WriteAllBytes(plh, oldPlh)
        End Try
    End Sub

    <Fact>
    Public Sub EncryptFamilyWritesTheFamilyFilesAndReloads()
        Dim f = App.Load()
        Dim txt = dataPath & "woodMASTERfamilygenera.txt", plh = dataPath & "woodMASTERfamilygenera.plh"
        Dim oldTxt = File.ReadAllBytes(txt), oldPlh = File.ReadAllBytes(plh)
        For Each old In Directory.GetFiles(dataPath, "_*")
            File.Delete(old)
        Next
        Try
            File.WriteAllText(txt, File.ReadAllText(txt).Replace("lamiaceae,tectona", "verbenaceae,tectona"))
            Dim m = MasterOptions()
            Assert.Equal({"done encrypting the family name data"}, App.Boxes(Sub() m.cmdEncryptFamily.PerformClick()))
            Assert.Equal({"zelkova"}, File.ReadAllLines(dataPath & "_genera_with_no_family (1).txt"))
            Assert.Contains("verbenaceae,tectona", File.ReadAllLines(dataPath & "_family_genera_reduced_by_family (8).txt"))
            f.lstBOTall.SelectedItem = "tectona grandis"
            Assert.Equal("VERBENACEAE", f.txtShowFamily.Text)
            Assert.Equal(46, iDA)
            Assert.Equal("ash, European", daCOM(0).c)
        Finally
            File.WriteAllBytes(txt, oldTxt)
            File.WriteAllBytes(plh, oldPlh)
        End Try
    End Sub
End Class
