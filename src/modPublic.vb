Module modPublic
    Public Const kARRAYMAX = 200000			'maximum size of data array
    Public Const kFAMILYMAX = 30000  ' maximom size of family array
    Public Const kBIGSTRINGMAX = 7000000  ' maximum length, in bytes, of all WoodMaster data strings
    Public Const datafolder = "c:\__DATAROOT\wood name database\"
    Public Const woodMASTERdata = "woodMASTERdata"
    Public Const woodMASTERfamilygenera = "woodMasterfamilygenera"
    Public Const NOTMASTER = "this option is not available in Normal User mode"
    Public Const SYN_VERIFIED = "woodMASTERspecies_synonyms_verified.txt"
    Public Const TEMPFILE = "synonyms IN DB.txt"
    Public Const DESKTOP = "c:\Users\exampleuser\Desktop\"

    Public Structure synonyms

        Public synonym As String
        Public accepted As String

    End Structure
    Public nwoodArray As Integer
    Public ndaSYN As Integer
    Public kModeString As String
    ' ****************************************************************************************************************

    Public Structure arrayBOTCOM
        Public BOT As String
        Public COM As String
    End Structure

    ' defines a type family_genera_pair, an array fg_pair of that type, and an index nfg_pair of defined pairs
    Public Structure family_genera_pair
        Public family As String
        Public genera As String
    End Structure

    ' *********************************************************************************************************
    Public Structure wooddatatype				'declare a variable type
        Public c As String				'common name, word #1 in db text entry
        Public b As String				'botanical name, words #2 & #3 in db text entry
        Public f As String
    End Structure

    Public Enum dbsize_type
        bogus = 0
        kLIMITED
        kSMALL
        kLARGE
    End Enum

    Public Enum usertype
        bogus = 0
        NORMAL
        MASTER
        TEST
    End Enum

    Public Enum enum_filetype
        efile_none = 0
        kSPECIES
        kFAMILY
    End Enum

    Public Enum what_to_show
        none = 0
        com
        bot
    End Enum

    Public Enum update_options
        bogus = 0
        kNEVER
        kASK
        kALWAYS
    End Enum

    Public Enum action_type
        kNULL = 0
        kCREATE_FILE
        kCOPY_FILE
        kDELETE_FILE
        kCREATE_FOLDER
        kCOPY_FOLDER
        kDELETE_FOLDER
        kLOG_TYPE_LAST
    End Enum

    Public saBOT(kARRAYMAX) As String	' individual botanical names
    Public saCOM(kARRAYMAX) As String	' individual common names
    Public comARRAY(25, 32000) As String ' 'groupby' word arrays with first letter being the array index, same data as daCOM
    Public ja(25) As Integer			' word array element counts
    Public woodstrings() As String		' used for ordered versions of data for sort routines
    Public familystrings() As String  ' used to parse out the family name in family mode
    Public bigstring() As String		' used to massage woodstrings in the sort modules
    Public singlestring As String
    Public iLC As Integer				' common word selector, used in listing common names in frmMain
    Public appPath As String			'application path
    Public dataPath As String
    Public notesfilefullpath As String	' full path (path + filename) of source notes file
    Public nOthercoms As Integer		' count of other common names for one botanical names
    Public reduced_family_list_filename As String
    Public err_string As String   'procedures set this to tell err_msg where error occuured
    Public devmode As Boolean   ' true if dev mode is selected, false otherwise
    Public plhmode As Boolean   ' true if we are working with plh (junk) data, false otherwise
    Public blockerflag As Boolean
    Public woodArray(5000) As arrayBOTCOM
    Public nfg_pair As Integer
    Public fg_pair(kFAMILYMAX) As family_genera_pair
    Public log_stats(7) As Integer

    Public updateOption As update_options
    Public kUserType As modPublic.usertype
    Public filetype As enum_filetype
    Public kSHOW As what_to_show
    Public nCOM As Integer
    Public nBOTall As Integer					' number of all botanical names in db
    Public nBOTsome As Integer
    Public nUniqueCommon As Integer			' number of unique common names
    Public nUniqueGenera As Integer
    Public nUniqueFamilies As Integer
    Public daBOT(kARRAYMAX) As wooddatatype		' array containing db data as botanical name at top level
    Public daCOM(kARRAYMAX) As wooddatatype		' array containing db data as common name at first level
    Public daBOTnocountry(kARRAYMAX) As wooddatatype
    ' daBOTnocountry contains a copy of daBOT except all 'country' entries are blank (for sorting)
    ' data exists from 0 to ndaBOTnocountry - 1
    Public daCOMnocountry(kARRAYMAX) As wooddatatype
    ' daCOMnocountry contains a copy of daCOM except all 'country' entries are blank (for sorting)
    ' data exists from 0 to ndaCOMnocountry - 1 
    Public iDA As Integer					' index of last used element of daBOT and daCOM (from 0 to iDA)
    Public daSYN(3000) As synonyms
    ' database array index
    ' iDA = -1 means daBOT and daCOM are empty
    ' iDA >= 0 means daBOT and daCOM contain data from element 0 to iDA
    '            nBOTall = nCOM = iDA (normal case)
    Public lstComChange, lstBotChange As Boolean ' true when forms change list items, false otherwise
    Public Sub show_pointer()
        ' this routine makes the boxes pointing at the botanical or common name list visible
        If kSHOW = what_to_show.none Then
            frmMain.imgShowBOT.Visible = False
            frmMain.imgShowCOM.Visible = False
            frmMain.labShowBOT.Visible = False
            frmMain.labShowCOM.Visible = False
        ElseIf kSHOW = what_to_show.bot Then
            frmMain.imgShowBOT.Visible = True
            frmMain.imgShowCOM.Visible = False
            frmMain.labShowBOT.Visible = True
            frmMain.labShowCOM.Visible = False
            frmMain.imgShowBOT.Top = 160
            frmMain.labShowBOT.Top = 200
        ElseIf kSHOW = what_to_show.com Then
            frmMain.imgShowBOT.Visible = False
            frmMain.imgShowCOM.Visible = True
            frmMain.labShowBOT.Visible = False
            frmMain.labShowCOM.Visible = True
            frmMain.imgShowCOM.Top = 160
            frmMain.labShowCOM.Top = 200
        End If
    End Sub

    ' made in emulation of vb6 DDK sort
    Public Sub QuickSortCOM(ByVal SortList() As wooddatatype, ByVal First As Int32, ByVal Last As Int32)
        ' ByVal passes the array reference, so the caller's array is sorted in place. Entries
        ' First through Last inclusive are ordered by common name, ignoring case.
        Dim Low As Int32
        Dim High As Int32
        Dim Before As wooddatatype
        Dim Middle As String

        Low = First
        High = Last
        ' The midpoint uses floating division, so a .5 index is rounded to even: First=0, Last=3
        ' gives 1.5 and picks 2, while First=0, Last=1 gives 0.5 and picks 0. Either way it stays
        ' between First and Last.
        Middle = UCase(SortList((First + Last) / 2).c)
        Do
            ' Each scan stops at an element no less (or no greater) than Middle, and the pivot's
            ' own value keeps such an element within the range.
            Do Until UCase(SortList(Low).c) >= Middle
                Low = Low + 1
            Loop
            Do Until UCase(SortList(High).c) <= Middle
                High = High - 1
            Loop
            If Low <= High Then
                Before = SortList(Low)
                SortList(Low) = SortList(High)
                SortList(High) = Before
                Low = Low + 1
                High = High - 1
            End If
        Loop Until Low > High
        ' After partitioning, High < Low, so these two recursive ranges do not overlap.
        If First < High Then QuickSortCOM(SortList, First, High)
        If Low < Last Then QuickSortCOM(SortList, Low, Last)

    End Sub
    ' made in emulation of vb6 DDK sort
    Public Sub QuickSortBOT(ByVal SortList() As wooddatatype, ByVal First As Int32, ByVal Last As Int32)
        ' Same as QuickSortCOM but keyed on the upper-cased botanical name; the caller's array is
        ' sorted in place.
        Dim Low As Int32
        Dim High As Int32
        Dim Before As wooddatatype
        Dim Middle As String

        Low = First
        High = Last
        Middle = UCase(SortList((First + Last) / 2).b)
        Do
            Do Until UCase(SortList(Low).b) >= Middle
                Low = Low + 1
            Loop
            Do Until UCase(SortList(High).b) <= Middle
                High = High - 1
            Loop
            If Low <= High Then
                Before = SortList(Low)
                SortList(Low) = SortList(High)
                SortList(High) = Before
                Low = Low + 1
                High = High - 1
            End If
        Loop Until Low > High
        If First < High Then QuickSortBOT(SortList, First, High)
        If Low < Last Then QuickSortBOT(SortList, Low, Last)

    End Sub

    ''' <summary>
    ''' Compares genera exactly, with no case folding, so mixed-case entries sort apart from
    ''' lower-case ones.
    ''' </summary>
    Public Sub QuickSortFamilyGeneraPairByGenera(ByVal SortList() As family_genera_pair, ByVal First As Int32, ByVal Last As Int32)
        Dim Low As Int32
        Dim High As Int32
        Dim Before As family_genera_pair
        Dim Middle As family_genera_pair

        Low = First
        High = Last
        Middle = SortList((First + Last) / 2)
        Do
            Do Until SortList(Low).genera >= Middle.genera
                Low = Low + 1
            Loop
            Do Until SortList(High).genera <= Middle.genera
                High = High - 1
            Loop
            If Low <= High Then
                Before = SortList(Low)
                SortList(Low) = SortList(High)
                SortList(High) = Before
                Low = Low + 1
                High = High - 1
            End If
        Loop Until Low > High
        If First < High Then QuickSortFamilyGeneraPairByGenera(SortList, First, High)
        If Low < Last Then QuickSortFamilyGeneraPairByGenera(SortList, Low, Last)

    End Sub
    ''' <summary>
    ''' Compares family exactly, with no case folding; the caller's array is sorted in place.
    ''' </summary>
    Public Sub QuickSortFamilyGeneraPairByFamily(ByVal SortList() As family_genera_pair, ByVal First As Int32, ByVal Last As Int32)
        Dim Low As Int32
        Dim High As Int32
        Dim Before As family_genera_pair
        Dim Middle As family_genera_pair

        Low = First
        High = Last
        Middle = SortList((First + Last) / 2)
        Do
            Do Until SortList(Low).family >= Middle.family
                Low = Low + 1
            Loop
            Do Until SortList(High).family <= Middle.family
                High = High - 1
            Loop
            If Low <= High Then
                Before = SortList(Low)
                SortList(Low) = SortList(High)
                SortList(High) = Before
                Low = Low + 1
                High = High - 1
            End If
        Loop Until Low > High
        If First < High Then QuickSortFamilyGeneraPairByFamily(SortList, First, High)
        If Low < Last Then QuickSortFamilyGeneraPairByFamily(SortList, Low, Last)

    End Sub
    ' sorts a common name arraybotcom array based on the common name

    Public Sub QuickSortBOTCOMbyCOM(ByVal SortList() As arrayBOTCOM, ByVal First As Int32, ByVal Last As Int32)
        ' Orders by the lower-cased common name. Swapping COM and BOT field by field keeps each
        ' botanical name paired with its common name.
        Dim Low As Int32
        Dim High As Int32
        Dim Before As arrayBOTCOM
        Dim Middle As String

        Low = First
        High = Last
        Middle = LCase(SortList((First + Last) / 2).COM)
        Do
            Do Until LCase(SortList(Low).COM) >= Middle
                Low = Low + 1
            Loop
            Do Until LCase(SortList(High).COM) <= Middle
                High = High - 1
            Loop
            If Low <= High Then
                Before.COM = SortList(Low).COM
                Before.BOT = SortList(Low).BOT
                SortList(Low).COM = SortList(High).COM
                SortList(Low).BOT = SortList(High).BOT
                SortList(High).COM = Before.COM
                SortList(High).BOT = Before.BOT
                Low = Low + 1
                High = High - 1
            End If
        Loop Until Low > High
        If First < High Then QuickSortBOTCOMbyCOM(SortList, First, High)
        If Low < Last Then QuickSortBOTCOMbyCOM(SortList, Low, Last)

    End Sub

    Public Sub listCOMMON()
        ' make the common names visible depending on iLC
        Dim i As Integer

        ' Lists 0 to 25 hold the letters A to Z and list 26 holds the rest, so 27 lists are hidden
        ' before one is shown.
        For i = 0 To 26			'array index counts from 0 to 26, make only one word visible
            frmMain.lstCOM(i).Visible = False
        Next
        frmMain.lstCOM(iLC).Visible = True
        If iLC = 26 Then
            frmMain.txtCNFL.Text = ""
        Else
            ' 65 is the ASCII code of "A", so iLC=2 shows "C".
            frmMain.txtCNFL.Text = Chr(iLC + 65)
        End If
    End Sub

    ' makes a list of the other common names for the species of a given common name and displays it

    Public Sub fill_otherCOM(ByVal comname As String)
        ' ita holds at most 501 botanical names and otherbots at most 1001 common names.
        Dim i As Integer, j As Integer
        Dim sfound As Integer
        Dim ita(500) As String			' array of other bots
        Dim otherbots(1000) As String	' array of other coms
        ' first we construct a temporary array of species for the common name we are given
        err_string = "find botanical"
        On Error GoTo errhand
        sfound = 0
        For i = 0 To iDA - 1
            If daCOM(i).c = comname Then
                ita(sfound) = daCOM(i).b
                sfound = sfound + 1
            End If
        Next i

        ' then find the other common names for each one in turn
        err_string = "find common in fill_otherCOM"
        nOthercoms = 0
        For i = 0 To iDA - 1
            ' A species can be matched more than once, so otherbots may hold repeats until
            ' remove_dupes runs.
            For j = 0 To sfound - 1
                If daBOT(i).b = ita(j) Then
                    otherbots(nOthercoms) = daBOT(i).c
                    nOthercoms = nOthercoms + 1

                End If
            Next j
        Next
        ' Finding no common name at all is treated as an error and goes to errhand.
        If nOthercoms <= 0 Then
            Err.Raise(999, , "impossible lack of common name in fill_otherCOM")
            done()
        ElseIf nOthercoms = 1 Then
            frmMain.lstOtherCOM.Items.Clear()
            frmMain.lstOtherCOM.Items.Add(otherbots(0))
        Else
            err_string = "sort inside fill_otherCOM"
            ' remove_dupes only drops adjacent repeats, so the list must be sorted first.
            QuickSortString(otherbots, 0, nOthercoms - 1)
            err_string = "eliminate dupes in fill_otherCOM"
            nOthercoms = remove_dupes(otherbots, nOthercoms)
            frmMain.lstOtherCOM.Items.Clear()
            err_string = "show results in fill_otherCOM"
            For i = 0 To nOthercoms - 1
                frmMain.lstOtherCOM.Items.Add(otherbots(i))
            Next
        End If
        frmMain.labNOtherComs.Text = CStr(nOthercoms)
        Exit Sub


errhand:
        err_msg("write_lines", err_string)

    End Sub

    ' insert_family assigns a family to the entries in daCOM whose genera is known
    ' and writes the unknown genera to the output file nofamily.txt
    Public Sub insert_family()
        ' ita has a slot for every daCOM entry. Unknown genera are stored with repeats and only
        ' deduplicated after the loop, so each unmatched daCOM entry takes a slot.
        Dim i As Integer, j As Integer
        Dim ita(iDA) As String			' array of unknown genera
        Dim b_dupe As Boolean
        Dim ii As Integer		' index of space between words in bot name
        Dim lcgenera As String
        Dim numout As Integer
        numout = 0
        ' loop on all entries in daCOM
        For i = 0 To iDA - 1
            b_dupe = False
            ' data integrity check -- find position of first space ii and extract genera
            ii = InStr(daCOM(i).b, " ")
            If ii = 0 Then
                MsgBox("WTF ??? --- impossible family name")
                Exit Sub
            End If


            ' The genus is the text before the first space: "Quercus alba" has its space at 8 and
            ' gives "quercus". fg_pair genera must be lower case to match.
            lcgenera = LCase(Left(daCOM(i).b, ii - 1))
            ' search the array of known genera and wriite the array if its a match
            For j = 0 To nfg_pair - 1
                If fg_pair(j).genera = lcgenera Then
                    daCOM(i).f = fg_pair(j).family
                    b_dupe = True
                    Exit For
                End If
            Next
            ' if the genera is not on the list, put it in the array
            If Not b_dupe Then
                ita(numout) = lcgenera
                numout = numout + 1
            End If
            ' Lets the form repaint and respond during this long loop.
            System.Windows.Forms.Application.DoEvents()
        Next i

        If numout > 0 Then
            QuickSortString(ita, 0, numout - 1)
            numout = remove_dupes(ita, numout)
        End If
        Dim file_num = FreeFile()
        ' The nofamily.txt list is written only in MASTER mode; other users get no output file.
        If kUserType = usertype.MASTER Then
            FileOpen(file_num, dataPath & "nofamily.txt", OpenMode.Output)
            For i = 0 To numout - 1
                PrintLine(file_num, ita(i))
            Next i
            FileClose(file_num)
        End If
    End Sub


    '******************************************************
    'read_lines_badgenera(a1(), fname):
    '  the PHL species data has genera statements at the beginning of their lines
    '  this module strips out the first two characters of each line
    '  NOTE: this module returns the number of lines kept
    '  NOTE: lines with a dash entry (",-") in them are skipped
    Public Function read_lines_badgenera(ByRef a1() As String, ByVal fname As String) As Integer
        ' Mid from position 3 drops the first two characters: "xxQuercus alba" becomes "Quercus
        ' alba". Lines containing ",-" are neither stored nor counted, so the result can be
        ' smaller than the file's line count.
        Dim j As Integer
        Dim data_line As String  ' local variable of line to be read
        Dim curfname As Integer  ' number of current file name
        curfname = FreeFile()
        FileOpen(curfname, fname, OpenMode.Input)
        j = 0
        Do Until EOF(curfname)
            data_line = Mid(LineInput(curfname), 3)
            If InStr(data_line, ",-") = 0 Then	'strings w/ dashes are not a real line, just need top word for taxonomy
                a1(j) = data_line
                j = j + 1
            End If
        Loop
        FileClose(curfname)
        read_lines_badgenera = j
    End Function

    ' write_fgp writes pairs of family and genera from the fg_pair (family-genera-pair) array
    Public Sub write_fgp(ByVal a1() As family_genera_pair, ByVal fname As String, ByVal nlines As Integer)
        ' Each output line is "family,genera", one per pair from 0 to nlines - 1.
        err_string = "start"
        On Error GoTo errwritelines
        Dim data_line As String  ' local variable of line to be written
        Dim nfile As Integer	' file number
        Dim ii As Integer		' loop counter
        nfile = FreeFile()
        FileOpen(nfile, fname, OpenMode.Output)
        For ii = 0 To nlines - 1
            data_line = a1(ii).family & "," & a1(ii).genera
            PrintLine(nfile, data_line)
        Next ii
        FileClose(nfile)
        Exit Sub

errwritelines:
        err_msg("write_lines", err_string)

    End Sub

    ' closes the main form and ends the application
    Public Sub done()
        frmMain.Close()
        End
    End Sub
    '******************************************************

    ' given a botanical name, this function returns the genera/family association
    Function getFamily(ByVal species As String) As String
        ' A String compares equal to Nothing when it is empty, so "" also returns "".
        If species = Nothing Then
            Return ""
        End If
        Dim i As Long
        Dim ii As Integer
        Dim family As String = ""
        Dim lcgenera As String
        Dim bfound As Boolean
        ii = InStr(species & " ", " ")
        ' The genus is everything before the first space, or the whole name when it has none. It
        ' is lower-cased first, as in insert_family, since fg_pair genera are lower case.
        lcgenera = LCase(Left(species, ii - 1))
        bfound = False
        For i = 0 To nfg_pair - 1
            If fg_pair(i).genera = lcgenera Then
                family = fg_pair(i).family
                bfound = True
                Exit For
            End If
        Next
        ' A genus missing from fg_pair gives the text "NOT YET IN DATABASE", not an empty string.
        If Not bfound Then
            family = "NOT YET IN DATABASE"
        End If
        getFamily = family
    End Function

    Function check_needed_access() As Boolean
        Dim fullnotesfile As String ' full path (path + file9) of notes file
        Dim filenum As Integer  ' idiot-handling file number
        fullnotesfile = dataPath & "test file.nothing"
        ' With Resume Next, a failed FileOpen does not stop the routine; the Err.Number check
        ' below detects it.
        On Error Resume Next

        Err.Clear()
        filenum = FreeFile()
        FileOpen(filenum, fullnotesfile, OpenMode.Output)
        If Err.Number <> 0 Then
            MsgBox("error #" & Err.Number & " write access denied for notes file, so you" & vbCrLf & "can run this app but you won't be able to use the notes file" & vbCrLf & vbCrLf & "if you want the nostes file, make sure you have" & vbCrLf & "administrative rights before running this appliction")
        Else
            FileClose(filenum)
            ' The test file exists only to prove write access and is removed once it opens.
            System.IO.File.Delete(fullnotesfile)
        End If
    End Function
    ' part of the 'help' menu system
    Public Sub showCredits()
        Dim message As String
        message = "my thanks to:" & vbCrLf & vbCrLf & _
        "Pat Example for extensive efforts in helping me clean up the raw data" & vbCrLf & vbCrLf & _
        "Chris Sample for help with the botanical names" & vbCrLf & vbCrLf & _
        "Lee Placeholder for helping me gain some understanding of taxonomy in the first place" & vbCrLf & vbCrLf & _
        "and to Sam Demo for creating the INNO Setup  installation software"
        MessageBox.Show(message, "thanks to all", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' Each line must read "synonym = accepted". A line without "=", such as a blank line, is
    ''' skipped. Both sides are trimmed and lower-cased, and daSYN holds at most 3001 pairs.
    ''' </summary>
    Public Sub get_synonyms()
        Dim parsedtext() As String
        Dim Syn_file As String
        Dim Syn_num As Integer
        Dim each_data As String
        Syn_file = dataPath & SYN_VERIFIED
        Syn_num = FreeFile()
        FileOpen(Syn_num, Syn_file, OpenMode.Input, OpenAccess.Read)
        ndaSYN = 0
        Do While Not EOF(Syn_num)
            each_data = LineInput(Syn_num)
            If InStr(each_data, "=") = 0 Then Continue Do
            parsedtext = Split(each_data, "=")
            daSYN(ndaSYN).synonym = LCase(Trim(parsedtext(0)))
            daSYN(ndaSYN).accepted = LCase(Trim(parsedtext(1)))
            ndaSYN = ndaSYN + 1
        Loop
        FileClose(Syn_num)

    End Sub
    ' returns the accepted name of a botanical name
    Function replaceSynonym(ByVal inpname As String) As String
        ' Only exact matches are replaced, so the input must already be lower case like the stored
        ' synonyms. The first match wins and no chaining occurs: with a=b and b=c, "a" returns
        ' "b". Unknown names come back unchanged.
        Dim i As Integer
        For i = 0 To ndaSYN - 1
            If inpname = daSYN(i).synonym Then
                inpname = daSYN(i).accepted
                Exit For
            End If
        Next
        replaceSynonym = inpname
    End Function
    ' standardizes the error message system for visible runtime errors
    Sub err_msg(ByVal pstr As String, ByVal estr As String)
        MsgBox("error number " & Err.Number & vbCrLf & Err.Description & _
        vbCrLf & vbCrLf & "procedure: " & pstr & vbCrLf & _
        "error type: " & estr)
        ' Clearing Err.Number stops a later Err check from seeing this same error again.
        Err.Number = 0
    End Sub

    ' utility routine to add one character element to a string element
    Sub insert_one_char(ByRef s As String, ByVal c As String, ByVal n As Integer)
        ' Replaces the character at 1-based position n with the first character of c: s="oak",
        ' c="X", n=2 gives "oXk".
        s = Left(s, n - 1) & Left(c, 1) & Mid(s, n + 1)
    End Sub

    ' modeled after the vb6 DDK Quicksort routine
    Public Sub QuickSortString(ByVal SortList() As String, ByVal First As Int32, ByVal Last As Int32)
        ' Sorts First through Last inclusive, ignoring case, in the caller's array.
        Dim Low As Int32
        Dim High As Int32
        Dim Before As String
        Dim Middle As String

        Low = First
        High = Last
        Middle = LCase(SortList((First + Last) / 2))
        Do
            Do Until LCase(SortList(Low)) >= Middle
                Low = Low + 1
            Loop
            Do Until LCase(SortList(High)) <= Middle
                High = High - 1
            Loop
            If Low <= High Then
                Before = SortList(Low)
                SortList(Low) = SortList(High)
                SortList(High) = Before
                Low = Low + 1
                High = High - 1
            End If
        Loop Until Low > High
        If First < High Then QuickSortString(SortList, First, High)
        If Low < Last Then QuickSortString(SortList, Low, Last)

    End Sub
    ''' <summary>
    ''' Expects sorted input and keeps the first of each run of equal adjacent strings, compared
    ''' exactly: a,a,b,c,c becomes a,b,c and returns 3.
    ''' </summary>
    Public Function remove_dupes(ByRef s() As String, ByVal n As Integer) As Integer
        Dim ii As Integer
        Dim j As Integer
        j = 1
        For ii = 0 To n - 2
            If s(ii + 1) <> s(ii) Then
                s(j) = s(ii + 1)
                j = j + 1
            End If
        Next
        remove_dupes = j
    End Function
    ''' <summary>
    ''' nlines must not exceed the size of a1. The file is overwritten, not appended.
    ''' </summary>
    Sub write_lines(ByVal a1() As String, ByVal fname As String, ByVal nlines As Integer)
        err_string = "start"
        On Error GoTo errwritelines
        Dim nfile As Integer	' file number
        Dim ii As Integer		' loop counter
        nfile = FreeFile()
        FileOpen(nfile, fname, OpenMode.Output, OpenAccess.Write)
        For ii = 0 To nlines - 1
            PrintLine(nfile, a1(ii))

        Next ii
        FileClose(nfile)
        Exit Sub

errwritelines:
        err_msg("write_lines", err_string)

    End Sub
    ''' <summary>
    ''' a1 must be large enough for every line in the file. The return value is the number of lines
    ''' read.
    ''' </summary>
    Public Function read_lines(ByRef a1() As String, ByVal fname As String) As Integer
        err_string = "start"
        On Error GoTo errreadlines
        Dim nfile As Integer ' file number
        Dim ii As Integer    ' loop counter
        nfile = FreeFile()
        FileOpen(nfile, fname, OpenMode.Input)
        ii = 0
        ' reads the entire file
        Do Until EOF(nfile)
            a1(ii) = LineInput(nfile)
            ii = ii + 1
        Loop
        FileClose(nfile)
        read_lines = ii   ' this is the number of lines in the file
        Exit Function
errreadlines:
        err_msg("read_lines", err_string)
        FileClose(nfile)

    End Function

    ' getLNUM returns the alphabet index (0 to 25) of the first letter of a string, zB getLNUM("blue")
    ' returns 1, or -1 if the string is empty or does not start with a letter
    Function getLNUM(ByVal stg As String) As Integer
        Dim X As Integer
        If stg = "" Then
            getLNUM = -1
        Else
            X = Asc(UCase(Left(stg, 1)))
            ' Only A to Z (codes 65 to 90 after upper-casing) map to 0 to 25; digits and other
            ' characters give -1.
            If X < 65 Or X > 90 Then
                getLNUM = -1
            Else
                getLNUM = X - 65
            End If
        End If

    End Function
End Module
