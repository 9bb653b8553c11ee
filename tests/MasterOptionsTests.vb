Imports System.IO

''' <summary>
''' Test the MASTER options window, which lists names for a botanical or common name, copies the
''' main window's other names, reports duplicates and re-encrypts the data files. Most tests open it
''' from the main form while kUserType is still NORMAL; MasterOptions sets MASTER first for the
''' buttons that need it. The encrypt tests write into dataPath and restore both the .txt and .plh
''' files in Finally, so later tests load the original data.
''' </summary>
Public Class MasterOptionsTests
    Private Shared Function MasterOptions() As frmMasterOptions
        kUserType = usertype.MASTER
        App.Forms.frmMasterOptions.Show()
        Return App.Forms.frmMasterOptions
    End Function

    <Fact>
    Public Sub ListCommonNamesOfABotanicalNameOrGenus()
        Dim f = App.Load()
        f.lstBOTall.SelectedItem = "quercus robur"
        f.cmdMasterModeOptions.PerformClick()
        Dim m = App.Forms.frmMasterOptions
        ' In NORMAL mode the master group stays hidden and the note for normal users shows; the
        ' selected botanical name is carried over.
        Assert.False(m.groupMasterMode.Visible)
        Assert.True(m.labNormalUser.Visible)
        Assert.Equal("quercus robur", m.txtBOT.Text)
        m.cmdListCOMforBOT.PerformClick()
        Assert.Equal("English oak (UK)" & vbCrLf & "oak, English" & vbCrLf, m.txtList.Text)
        Assert.Equal("2 found", m.labNnames.Text)
        m.cmdListCOMforGenus.PerformClick()
        ' The list ends with vbCrLf, so the split leaves one empty last element, and the 7 counted
        ' are the seven other lines, the SYNONYM FOR line among them.
        Assert.Equal({"English oak (UK)", "oak, English", "oak, red", "oak, white", "red oak", "SYNONYM FOR quercus robur", "white oak", ""}, m.txtList.Text.Split({vbCrLf}, StringSplitOptions.None))
        Assert.Equal("7 COM names found", m.labNnames.Text)
        File.Delete(notesfilefullpath)
        m.radOutToNotesfile.Checked = True
        m.cmdListCOMforBOT.PerformClick()
        Assert.Equal(vbCrLf & vbCrLf & "2 COMS found" & vbCrLf & "English oak (UK)" & vbCrLf & "oak, English" & vbCrLf & vbCrLf & vbCrLf, File.ReadAllText(notesfilefullpath))
        m.txtBOT.Text = "quercus"
        ' A full-name listing needs at least two words, so the genus alone is refused.
        Assert.Equal({"you are asking to use a full BOT name but have provided only one word"}, App.Boxes(Sub() m.cmdListCOMforBOT.PerformClick()))
        m.cmdClearBOT.PerformClick()
        Assert.Equal({"you have to specify a BOT name"}, App.Boxes(Sub() m.cmdListCOMforBOT.PerformClick()))
    End Sub

    <Fact>
    Public Sub ListBotanicalNamesOfACommonName()
        Dim f = App.Load()
        f.cmdMasterModeOptions.PerformClick()
        Dim m = App.Forms.frmMasterOptions
        m.txtCOM.Text = "soft maple"
        m.cmdListBOT.PerformClick()
        Assert.Equal("acer rubrum" & vbCrLf & "acer saccharinum" & vbCrLf, m.txtList.Text)
        Assert.Equal("2 BOT names found", m.labNnames.Text)
        m.chkIncludeCOMforBOT.Checked = True
        m.cmdListBOT.PerformClick()
        Assert.Equal("acer rubrum" & vbCrLf & "     maple, red" & vbCrLf & "     soft maple" & vbCrLf & vbCrLf &
                     "acer saccharinum" & vbCrLf & "     silver maple" & vbCrLf & "     soft maple" & vbCrLf & vbCrLf, m.txtList.Text)
        ' With common names included, each botanical name is followed by its indented names and a
        ' blank line; soft maple is counted once, so 2 botanicals give 3 unique names.
        Assert.Equal("2 BOTs with 3 unique COMs", m.labNnames.Text)
        m.chkIncludeCOMforBOT.Checked = False
        m.txtCOM.Text = "English oak (Ireland)"
        ' The country is ignored, so (Ireland) still matches quercus robur.
        m.cmdListBOTnocountry.PerformClick()
        Assert.Equal("quercus robur" & vbCrLf, m.txtList.Text)
        m.txtCOM.Text = "walnut, Persian"
        ' The qualifier after the comma is ignored, so walnut, Persian matches both juglans that
        ' are listed as walnut.
        m.cmdListBOTnoqualifier.PerformClick()
        Assert.Equal("juglans nigra" & vbCrLf & "juglans regia" & vbCrLf, m.txtList.Text)
        Assert.Equal("2 BOT names found", m.labNnames.Text)
        ' txtCOM still holds walnut, Persian, which cmdListBOT looks up whole and does not find.
        Assert.Equal({"you have to specify a COM name that exists in the database"}, App.Boxes(Sub() m.cmdListBOT.PerformClick()))
        m.cmdClearCOM.PerformClick()
        Assert.Equal({"you have to specify a COM name"}, App.Boxes(Sub() m.cmdListBOT.PerformClick()))
    End Sub

    <Fact>
    Public Sub CopyOtherCommonNamesOfTheMainWindow()
        Dim f = App.ClickCommonName("teak")
        f.cmdMasterModeOptions.PerformClick()
        Dim m = App.Forms.frmMasterOptions
        Assert.Equal("teak", m.txtCOM.Text)
        m.cmdCopyOtherCOM.PerformClick()
        Assert.Equal("Burmese teak (Myanmar)" & vbCrLf & "teak" & vbCrLf, m.txtList.Text)
        Assert.Equal("2 otherCOMs found", m.labNnames.Text)
        ' typing a common name empties the main window's list
        f.txtCOM.Text = "oak"
        m.cmdCopyOtherCOM.PerformClick()
        Assert.Equal("", m.txtList.Text)
        Assert.Equal("0 otherCOMs found", m.labNnames.Text)
    End Sub

    <Fact>
    Public Sub ReportDupesFindsTheFirstPair()
        App.Load()
        ' Copying row 0 over row 1 makes one duplicate; the report opens two boxes, the first pair
        ' and then the count.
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
            ' Asc("J") - Asc("A") is 9, the J list, where the appended row's name must appear
            ' after the reload.
            Assert.Contains("Japanese zelkova (Japan)", App.Items(f.lstCOM(Asc("J") - Asc("A"))))
            ' The A list still holding exactly its two names shows the reload replaced the lists
            ' without adding twice.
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
        ' Output files starting with _ are removed first, so the files read below come from this
        ' run.
        For Each old In Directory.GetFiles(dataPath, "_*")
            File.Delete(old)
        Next
        Try
            File.WriteAllText(txt, File.ReadAllText(txt).Replace("lamiaceae,tectona", "verbenaceae,tectona"))
            Dim m = MasterOptions()
            Assert.Equal({"done encrypting the family name data"}, App.Boxes(Sub() m.cmdEncryptFamily.PerformClick()))
            ' The number in each file name matches its line count here: one genus without a
            ' family.
            Assert.Equal({"zelkova"}, File.ReadAllLines(dataPath & "_genera_with_no_family (1).txt"))
            Assert.Contains("verbenaceae,tectona", File.ReadAllLines(dataPath & "_family_genera_reduced_by_family (8).txt"))
            f.lstBOTall.SelectedItem = "tectona grandis"
            Assert.Equal("VERBENACEAE", f.txtShowFamily.Text)
            ' The family reload leaves the name rows as loaded at start: 46 rows, beginning with
            ' ash, European.
            Assert.Equal(46, iDA)
            Assert.Equal("ash, European", daCOM(0).c)
        Finally
            File.WriteAllBytes(txt, oldTxt)
            File.WriteAllBytes(plh, oldPlh)
        End Try
    End Sub
End Class
