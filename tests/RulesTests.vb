Imports System.IO

''' <summary>
''' Test the program's shared routines directly: the sorts, removal of repeats, family lookup,
''' synonyms, the letter index and reading back encrypted data. Tests that write files point
''' dataPath at a new folder from TempFolder, so the program's own data files stay untouched;
''' App.Load first fills the data the routines read. Encrypt writes the text beside the target as a
''' .txt file and makes the same two calls as the encrypt buttons.
''' </summary>
Public Class RulesTests
    Private Shared Function TempFolder() As String
        ' A random name under the temp folder gives each test an empty folder; the trailing slash
        ' lets callers append file names directly.
        Dim dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>Encrypts a text as the MASTER options' encrypt buttons do.</summary>
    Private Shared Sub Encrypt(ByVal text As String, ByVal plh As String)
        File.WriteAllText(plh & ".txt", text)
        Dim rawdata(0) As Byte
        Dim filelen, kExtra, ngroups As Integer
        getrawbytes(rawdata, filelen, ngroups, kExtra, plh & ".txt")
        ' getrawbytes must run first, because it fills the rawdata, ngroups and kExtra that are
        ' passed on here.
        encrypt_to_outputfile(rawdata, ngroups, kExtra, "test data", plh)
    End Sub

    <Fact>
    Public Sub SortsOrderByTheirKeyAndCase()
        Dim s = {"pear", "Apple", "fig", "Banana", "cherry"}
        QuickSortString(s, 0, 4)
        ' This sort ignores case, so Apple and Banana fall among the lower-case names.
        Assert.Equal({"Apple", "Banana", "cherry", "fig", "pear"}, s)
        Dim part = {"z", "c", "b", "a"}
        QuickSortString(part, 1, 3)
        ' Only indices 1 to 3 are sorted, so z at index 0 keeps its place.
        Assert.Equal({"z", "a", "b", "c"}, part)
        Dim rows = {New wooddatatype With {.c = "oak", .b = "quercus alba"}, New wooddatatype With {.c = "Ash", .b = "fraxinus nigra"}, New wooddatatype With {.c = "maple", .b = "Acer rubrum"}}
        QuickSortCOM(rows, 0, 2)
        Assert.Equal({"Ash", "maple", "oak"}, rows.Select(Function(r) r.c))
        QuickSortBOT(rows, 0, 2)
        Assert.Equal({"Acer rubrum", "fraxinus nigra", "quercus alba"}, rows.Select(Function(r) r.b))
        Dim pairs = {New family_genera_pair With {.family = "ulmaceae", .genera = "ulmus"}, New family_genera_pair With {.family = "Betulaceae", .genera = "Zelkova"}, New family_genera_pair With {.family = "aceraceae", .genera = "acer"}}
        QuickSortFamilyGeneraPairByGenera(pairs, 0, 2)
        ' The pair sorts compare by case, so Zelkova and Betulaceae come before every lower-case
        ' name, unlike QuickSortString.
        Assert.Equal({"Zelkova", "acer", "ulmus"}, pairs.Select(Function(p) p.genera))
        QuickSortFamilyGeneraPairByFamily(pairs, 0, 2)
        Assert.Equal({"Betulaceae", "aceraceae", "ulmaceae"}, pairs.Select(Function(p) p.family))
        Dim botcom = {New arrayBOTCOM With {.BOT = "quercus alba", .COM = "oak"}, New arrayBOTCOM With {.BOT = "fraxinus nigra", .COM = "Ash"}, New arrayBOTCOM With {.BOT = "acer rubrum", .COM = "maple"}}
        QuickSortBOTCOMbyCOM(botcom, 0, 2)
        Assert.Equal({"Ash=fraxinus nigra", "maple=acer rubrum", "oak=quercus alba"}, botcom.Select(Function(p) p.COM & "=" & p.BOT))
    End Sub

    <Fact>
    Public Sub RemoveDupesKeepsOneOfEachNeighbourRun()
        Dim s = {"a", "a", "b", "c", "c", "a"}
        Assert.Equal(4, remove_dupes(s, 6))
        ' Only neighbouring repeats collapse, so the last a stays; the returned 4 is the new
        ' count, and both remove_dupes give the same result.
        Assert.Equal({"a", "b", "c", "a"}, s.Take(4))
        Dim t = {"a", "a", "b", "c", "c", "a"}
        Assert.Equal(4, App.Forms.frmSharedNames.remove_dupes(t, 6))
        Assert.Equal({"a", "b", "c", "a"}, t.Take(4))
    End Sub

    <Fact>
    Public Sub GetFamilyFindsTheGenusInAnyCase()
        App.Load()
        Assert.Equal("fagaceae", getFamily("quercus robur"))
        ' A genus missing from the pairs gives the marker text, while an empty name gives an empty
        ' string.
        Assert.Equal("NOT YET IN DATABASE", getFamily("pinus picea"))
        Assert.Equal("fagaceae", getFamily("Quercus robur"))
        Assert.Equal("", getFamily(""))
    End Sub

    <Fact>
    Public Sub SynonymsAreReadTrimmedAndReplacedOnce()
        App.Load()
        Dim dir = TempFolder()
        dataPath = dir
        File.WriteAllText(dir & SYN_VERIFIED, "  Alnus Glutinosa =  Betula Alnus " & vbCrLf & "betula alnus = alnus vulgaris" & vbCrLf)
        get_synonyms()
        Assert.Equal(2, ndaSYN)
        Assert.Equal("alnus glutinosa", daSYN(0).synonym)
        Assert.Equal("betula alnus", daSYN(0).accepted)
        Assert.Equal("betula alnus", replaceSynonym("alnus glutinosa"))
        ' A capitalized name comes back unchanged, so the lookup matches case; betula alnus,
        ' itself a synonym, is not replaced a second time.
        Assert.Equal("Alnus glutinosa", replaceSynonym("Alnus glutinosa"))
        Assert.Equal("acer rubrum", replaceSynonym("acer rubrum"))
    End Sub

    <Fact>
    Public Sub GetLNUMGivesTheLetterIndex()
        Assert.Equal(1, getLNUM("blue"))
        Assert.Equal(25, getLNUM("Zebrawood"))
        ' A first character that is not a letter gives -1, and so does the empty string.
        Assert.Equal(-1, getLNUM(""))
        Assert.Equal(-1, getLNUM("7 seas"))
    End Sub

    <Fact>
    Public Sub InsertFamilyListsTheUnknownGeneraForTheMasterOnly()
        App.Load()
        Dim dir = TempFolder()
        dataPath = dir
        insert_family()
        ' For a NORMAL user no nofamily.txt is written.
        Assert.False(File.Exists(dir & "nofamily.txt"))
        ' each unknown genus takes a slot before the repeats are removed
        kUserType = usertype.MASTER
        ' 1200 rows with two alternating genera; the file must hold each genus once.
        For i = 0 To 1199
            daCOM(i).b = "genus" & (i Mod 2) & " species"
        Next
        iDA = 1200
        insert_family()
        Assert.Equal({"genus0", "genus1"}, File.ReadAllLines(dir & "nofamily.txt"))
    End Sub

    <Fact>
    Public Sub EncryptedDataReadsBackAsTheSameRows()
        Dim dir = TempFolder()
        Dim rows = Enumerable.Range(0, 20).Select(Function(i) "genus" & ChrW(97 + i) & " species = common name " & i).ToArray()
        Encrypt(String.Join(vbCrLf, rows) & vbCrLf, dir & "names.plh")
        ' The output's first 128 bytes begin with the label passed to encrypt_to_outputfile.
        Assert.StartsWith("test data", Text.Encoding.ASCII.GetString(File.ReadAllBytes(dir & "names.plh"), 0, 128))
        getwoodnames_from_encrypted(dir & "names.plh")
        Assert.Equal(20, iDA)
        Assert.Equal(rows, Enumerable.Range(0, 20).Select(Function(i) daCOM(i).b & " = " & daCOM(i).c))
        Encrypt("fagaceae,quercus" & vbCrLf & "sapindaceae,acer" & vbCrLf & "fagaceae,fagus" & vbCrLf, dir & "families.plh")
        getfamilynames(dir & "families.plh")
        Assert.Equal(3, nfg_pair)
        Assert.Equal("sapindaceae", fg_pair(1).family)
        Assert.Equal("acer", fg_pair(1).genera)
        ' fagaceae appears twice among the three pairs, so 2 families are unique.
        Assert.Equal(2, nUniqueFamilies)
    End Sub

    <Fact>
    Public Sub ConvertToStringSplitsOnCarriageReturns()
        Dim bytes(126) As Byte
        Text.Encoding.ASCII.GetBytes("ab" & vbCrLf & "c" & vbLf & "d" & vbCr & "tail").CopyTo(bytes, 0)
        Dim lines(9) As String
        ' Only vbCr ends a line: the vbLf is dropped, so c and d join, and the text after the last
        ' vbCr is not counted, giving 2 lines.
        Assert.Equal(2, convert_to_string(bytes, 1, lines))
        Assert.Equal({"ab", "cd"}, lines.Take(2))
    End Sub

    <Fact>
    Public Sub FixFamilyPairFilesMergesAndReducesThePairs()
        App.Load()
        Dim dir = TempFolder()
        dataPath = dir
        Encrypt("acer rubrum = soft maple" & vbCrLf & "quercus alba = white oak" & vbCrLf & "ulmus glabra = wych elm" & vbCrLf &
                "zelkova serrata = keyaki" & vbCrLf & "acer campestre = hedge maple" & vbCrLf, dir & "woodMASTERdata.plh")
        File.WriteAllText(dir & "woodMASTERfamilygenera.txt", "sapindaceae,acer" & vbCrLf & "aceraceae,acer" & vbCrLf & "hippocastanaceae,acer" & vbCrLf &
                          "fagaceae,quercus" & vbCrLf & "ulmaceae,ulmus" & vbCrLf & "pinaceae,picea" & vbCrLf)
        ' acer has three families, which are merged into one line of the genus and its families in
        ' order; picea has a family but no rows, and zelkova has rows but no family.
        App.Forms.frmMain.fix_family_pair_files()
        Dim merged = "acer,aceraceae,hippocastanaceae,sapindaceae"
        Assert.Equal({"acer", "acer", "acer", "picea", "quercus", "ulmus"}, File.ReadAllLines(dir & "_family_genera_by_genera (6).txt").Select(Function(l) l.Split(","c)(1)))
        Assert.Equal({"-,-", merged}, File.ReadAllLines(dir & "_family_synonyms_raw (2).txt"))
        Assert.Equal({merged}, File.ReadAllLines(dir & "_family_synonyms_final (1).txt"))
        Assert.Equal({"acer", "quercus", "ulmus"}, File.ReadAllLines(dir & "_family_genera_reduced_by_genera (3).txt").Select(Function(l) l.Split(","c)(1)))
        Assert.Equal({"zelkova"}, File.ReadAllLines(dir & "_genera_with_no_family (1).txt"))
        Assert.Equal(dir & "_family_genera_reduced_by_family (3).txt", reduced_family_list_filename)
        ' The reduced family file's name is also kept in reduced_family_list_filename, with its
        ' line count in parentheses.
        Assert.Equal({"fagaceae", "hippocastanaceae", "ulmaceae"}, File.ReadAllLines(reduced_family_list_filename).Select(Function(l) l.Split(","c)(0)))
    End Sub
End Class
