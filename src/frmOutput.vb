Public Class frmOutput

    ''' <summary>
    ''' This keeps the last selected output type after the click.
    ''' </summary>
    Public kType As Integer
    ''' <summary>
    ''' This is shared by every routine in the form. Each open takes a fresh number from FreeFile
    ''' and closes it before the next open.
    ''' </summary>
    Dim outfilenum As Integer ' the file number for the output file

    ' cmdCreate ////////////////////////////////////////////////////////////////////////
    ' this is fired when the user presses the cmdCreate button to create the output file
    Private Sub cmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreate.Click
        Dim i As Integer
        Dim firstSpace As Integer
        Dim outfname As String ' the name of the output data file
        Dim boolCommon As Boolean ' flag denoting whether we are outputing just common names
        Dim moreInfo As String

        boolCommon = False
        outfname = ""
        ' One option must be checked. Otherwise kType keeps its previous value and outfname stays
        ' empty.
        If (optType0.Checked) Then
            kType = 0
            ' Types 0 and 1 share this file name, and the CSV types share theirs, so each run
            ' replaces the previous output.
            outfname = dataPath + "woodnamedata1.txt"
        ElseIf (optType1.Checked) Then
            kType = 1
            outfname = dataPath + "woodnamedata1.txt"
        ElseIf (optType2.Checked) Then
            kType = 2
            outfname = dataPath + "woodnamedata1.csv"
        ElseIf (optType3.Checked) Then
            kType = 3
            outfname = dataPath + "woodnamedata1.csv"
        ElseIf (optType4.Checked) Then
            kType = 4
            outfname = dataPath + "woodnamedata1.csv"
        ElseIf (optType5.Checked) Then
            kType = 5
            outfname = dataPath + "woodnamedata1.csv"
        ElseIf (optType6.Checked) Then
            kType = 6
            outfname = dataPath + "unique common names.txt"
            boolCommon = True ' only outputing unique common names
        End If

        ' open the output file
        outfilenum = FreeFile()
        ' Output mode truncates any existing file of that name.
        FileOpen(outfilenum, outfname, OpenMode.Output)


        ' Type 6 writes the nCOM entries of saCOM, not the iDA records.
        If boolCommon Then
            For i = 0 To nCOM - 1
                PrintLine(outfilenum, saCOM(i))
            Next i
        Else ' the entire array of all info is being output in the file
            For i = 0 To iDA - 1

                ' select the type of output formatting to use
                Select Case kType

                    Case 0 ' type 0   common = species
                        PrintLine(outfilenum, daCOM(i).c + " = " + daCOM(i).b)

                    Case 1 ' type 1   species = common
                        PrintLine(outfilenum, daBOT(i).b + " = " + daBOT(i).c)

                    Case 2 ' type 2   common, species
                        ' The common name is quoted so a comma inside it stays in one CSV field.
                        PrintLine(outfilenum, Chr(34) + daCOM(i).c + Chr(34) + ", " + daCOM(i).b)

                    Case 3 ' type 3   species, common
                        PrintLine(outfilenum, daBOT(i).b + "," + Chr(34) + daBOT(i).c + Chr(34))

                    Case 4 ' type 4   species, common, family
                        PrintLine(outfilenum, daBOT(i).b + "," + Chr(34) + daBOT(i).c + Chr(34) + ", " + getFamily(daBOT(i).b))

                    Case 5 ' type 5   species, common, fam, genus, spec epithet
                        ' For "Quercus alba" the space is at 8, so Left 7 gives the genus "Quercus"
                        ' and Mid from 9 gives the epithet "alba". A name with no space is all
                        ' genus, with an empty epithet.
                        firstSpace = InStr(daBOT(i).b & " ", " ")
                        moreInfo = "," + Microsoft.VisualBasic.Left(daBOT(i).b, firstSpace - 1) + "," + Mid(daBOT(i).b, firstSpace + 1)
                        PrintLine(outfilenum, daBOT(i).b + "," + Chr(34) + daBOT(i).c + Chr(34) + "," + getFamily(daBOT(i).b) + moreInfo)

                End Select

            Next i
        End If
        ' The file is closed before the message, so it is complete when the user sees "done".
        FileClose(outfilenum)
        MsgBox("done printing " & outfname)
    End Sub

    ' createWoodNameDataSet ////////////////////////////////////////////////////////////
    ' this routine creates a wood name data set for the wood id web sites to use
    Private Sub createWoodNameDataSet(ByVal flag As Integer)

        ' local vars 
        Dim arr() As String
        Dim pos As Integer
        Dim i As Integer
        Dim j As Integer
        Dim infilenum As Integer ' input file number
        ' Only indexes 0 to 500 exist, so a group larger than 501 names overflows this array.
        Dim partData(500) As String
        Dim testWood As String
        Dim theString As String
        Dim theWoodType As String
        Dim theGenus As String
        Dim textline As String
        Dim lastComma As Integer

        ' get the genus being selected
        theGenus = LCase(Trim(txtGenus.Text))
        ' get the wood type being selected
        theWoodType = LCase(Trim(txtWoodType.Text))

        ' create the three sub data files for further processing
        If flag <> 2 Then

            ' create a data file of records containing ONLY the genus selected for each of the wood types

            ' from the genus (and wood type) selected create the data files for botanical to common and common to botanical
            outfilenum = FreeFile()
            FileOpen(outfilenum, "c:\Users\zenrevan\Desktop\" & theWoodType & " BOT.txt", OpenMode.Output, OpenAccess.Write)
            For i = 0 To iDA - 1
                ' This is a prefix match, so every species whose name begins with the genus text
                ' is included.
                If Microsoft.VisualBasic.Left(daBOT(i).b, Len(theGenus)) = theGenus Then
                    theString = daBOT(i).c
                    ' look for "(cultivar)" at the end - if at end remove it
                    lastComma = InStr(1, theString, "(")
                    If lastComma <> 0 Then
                        ' Cutting at lastComma - 2 also drops the space before "(", so "red oak
                        ' (cultivar)" becomes "red oak". A "(" in the first position gives Left a
                        ' negative length, which throws.
                        theString = Microsoft.VisualBasic.Left(theString, lastComma - 2)
                    End If
                    ' look for a "," and if there is one move the first name to the end
                    lastComma = InStr(1, theString, ",")
                    If lastComma <> 0 Then
                        ' This swaps "last, first" to "first last" and assumes one space after the
                        ' comma. For example, "oak, red" has the comma at 4, so Mid from 6 gives
                        ' "red", Left 3 gives "oak", and the result is "red oak".
                        theString = Mid(theString, lastComma + 2) & " " & Microsoft.VisualBasic.Left(theString, lastComma - 1)
                    End If
                    Print(outfilenum, daBOT(i).b & " = " & theString & vbCrLf)
                End If
            Next
            FileClose(outfilenum)

            outfilenum = FreeFile()
            FileOpen(outfilenum, "c:\Users\zenrevan\Desktop\" & theWoodType & " COM.txt", OpenMode.Output, OpenAccess.Write)
            For i = 0 To iDA - 1
                If Microsoft.VisualBasic.Left(daCOM(i).b, Len(theGenus)) = theGenus Then
                    Print(outfilenum, daCOM(i).c & " = " & daCOM(i).b & vbCrLf)
                End If
            Next
            FileClose(outfilenum)

            ' read all the info on the genus for the wood type to work with and put into the array woodArray
            infilenum = FreeFile()
            ' Windows paths ignore case, so this reads back the BOT file written above.
            FileOpen(infilenum, "c:\Users\zenrevan\Desktop\" & UCase(theWoodType) & " BOT.txt", OpenMode.Input, OpenAccess.Read)
            i = 0
            Do While Not EOF(infilenum)
                theString = LineInput(infilenum)
                ' Each line must contain "=" or arr(1) does not exist and the read fails.
                arr = Split(theString, "=")
                woodArray(i).BOT = Trim(arr(0))
                woodArray(i).COM = Trim(arr(1))
                i = i + 1
            Loop
            nwoodArray = i
            FileClose(infilenum)

            ' for the botanicals first take off any cultivar ending and then any lastname,firstname combo switch to firstname last name
            ' look for "(cultivar)" at the end - if at end remove it
            For i = 0 To nwoodArray - 1
                lastComma = InStr(1, woodArray(i).COM, "(")
                If lastComma <> 0 Then
                    woodArray(i).COM = Microsoft.VisualBasic.Left(woodArray(i).COM, lastComma - 2)
                End If
                lastComma = InStr(1, woodArray(i).COM, ",")
                If lastComma <> 0 Then
                    theString = woodArray(i).COM
                    woodArray(i).COM = Mid(theString, lastComma + 2) & " " & Microsoft.VisualBasic.Left(theString, lastComma - 1)
                End If
            Next i

            ' create the data files for botanical to common
            outfilenum = FreeFile()
            FileOpen(outfilenum, "c:\Users\zenrevan\Desktop\" & "_" & theWoodType & " BOTANICALS.htm", OpenMode.Output, OpenAccess.Write)
            For i = 0 To nwoodArray - 1
                Print(outfilenum, "<br>" & woodArray(i).BOT & " = " & woodArray(i).COM & vbCrLf)
            Next
            FileClose(outfilenum)

        End If

        If flag <> 1 Then

            ' read all the info on the genus for the wood type to work with and put into the array woodArray
            infilenum = FreeFile()
            ' This reads the list written by the flag 1 step, so the raw data set must be created
            ' before the final one.
            FileOpen(infilenum, "c:\Users\zenrevan\Desktop\" & "_" & theWoodType & " BOTANICALS.htm", OpenMode.Input, OpenAccess.Read)
            Do While Not EOF(infilenum)
                ' Mid from position 5 drops the four-character "<br>" prefix that each line of
                ' this file was written with, leaving "species = common".
                theString = Mid(LineInput(infilenum), 5)
                arr = Split(theString, "=")
                woodArray(i).BOT = Trim(arr(0))
                woodArray(i).COM = Trim(arr(1))
                i = i + 1
            Loop
            nwoodArray = i
            FileClose(infilenum)

            ' create the html files for botanical to common
            outfilenum = FreeFile()
            FileOpen(outfilenum, "c:\Users\zenrevan\Desktop\" & UCase(theWoodType) & " BY BOTANICAL.htm", OpenMode.Output, OpenAccess.Write)
            Print(outfilenum, "<center>" & vbCrLf)
            Print(outfilenum, "<table border=2 bordercolor=blue cellpadding=5>" & vbCrLf)
            Print(outfilenum, vbCrLf & vbCrLf)
            textline = "<tr><td width=200>" & vbCrLf & "<center><b>SPECIES</b></center>" & vbCrLf & "</td><td width=600>" & vbCrLf & "<center><b>ALL COMMON NAMES FOR THAT SPECIES</b><br>preceded by [# of common names]</center>" & vbCrLf & "</td></tr>" & vbCrLf & vbCrLf
            Print(outfilenum, textline)
            For i = 0 To nwoodArray - 1
                testWood = woodArray(i).BOT
                j = 0
                ' The inner loop moves i across consecutive rows with the same species. The outer
                ' For then resumes after the group, so equal species must sit next to each other.
                Do
                    partData(j) = woodArray(i).COM
                    j = j + 1
                    If i >= nwoodArray - 1 Or testWood <> woodArray(i + 1).BOT Then Exit Do
                    i = i + 1
                Loop

                ' add up all other common names for the botanical
                theString = "[" & CStr(j) & "] " & partData(0)
                For pos = 1 To j - 1
                    theString = theString & ", " & partData(pos)
                Next
                ' Here i is on the last row of the group, and its species matches the first row of
                ' the group.
                textline = "<tr><td width=200>" & vbCrLf & woodArray(i).BOT & vbCrLf & "</td><td width=600>" & vbCrLf & theString & vbCrLf & "</td></tr>" & vbCrLf & vbCrLf
                Print(outfilenum, textline)
            Next i
            Print(outfilenum, vbCrLf & vbCrLf)
            Print(outfilenum, "</table>" & vbCrLf)
            Print(outfilenum, "</center>" & vbCrLf)
            FileClose(outfilenum)

            ' create the data files for common to botanical

            ' re-order it by common name to botanical names
            QuickSortBOTCOMbyCOM(woodArray, 0, nwoodArray - 1)
            outfilenum = FreeFile()
            FileOpen(outfilenum, "c:\Users\zenrevan\Desktop\" & UCase(theWoodType) & " BY COMMON.htm", OpenMode.Output, OpenAccess.Write)
            Print(outfilenum, "<center>" & vbCrLf)
            Print(outfilenum, "<table border=2 bordercolor=blue cellpadding=5>" & vbCrLf)
            Print(outfilenum, vbCrLf & vbCrLf)
            textline = "<tr><td width=200>" & vbCrLf & "<center><b>COMMON NAME</b></center>" & vbCrLf & "</td><td width=600>" & vbCrLf & "<center><b>ALL SPECIES WITH THAT COMMON NAME</b><br>preceded by [# of species]</center>" & vbCrLf & "</td></tr>" & vbCrLf & vbCrLf
            Print(outfilenum, textline)
            ' Grouping by common name depends on the sort by common name just above.
            For i = 0 To nwoodArray - 1
                testWood = woodArray(i).COM
                j = 0
                Do
                    partData(j) = woodArray(i).BOT
                    j = j + 1
                    ' This works the same way as the species grouping but compares common names.
                    If i >= nwoodArray - 1 Or testWood <> woodArray(i + 1).COM Then Exit Do
                    i = i + 1
                Loop

                ' add up all other botanical names for the common name
                theString = "[" & CStr(j) & "] " & partData(0)
                For pos = 1 To j - 1
                    theString = theString & ", " & partData(pos)
                Next
                textline = "<tr><td width=200>" & vbCrLf & woodArray(i).COM & vbCrLf & "</td><td width=600>" & vbCrLf & theString & vbCrLf & "</td></tr>" & vbCrLf & vbCrLf
                Print(outfilenum, textline)
            Next
            Print(outfilenum, vbCrLf & vbCrLf)
            Print(outfilenum, "</table>" & vbCrLf)
            Print(outfilenum, "</center>" & vbCrLf)
            FileClose(outfilenum)
        End If

        MsgBox("done with specialty data set")
    End Sub

    ' makeDataSetRaw ///////////////////////////////////////////////////////////////////
    ' this is fired when the used presses the create raw data set from the wood type and genus specified button
    Private Sub makeDataSetRaw(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataSetRaw.Click
        ' create the three sub data files for further processing
        createWoodNameDataSet(1)
    End Sub

    ' makeDataSetFinal /////////////////////////////////////////////////////////////////
    ' this is fired when the user presses the create final data set button for the wood 
    ' type specified
    Private Sub makeDataSetFinal(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataSetFinal.Click
        ' create the final html file from the three sub-data files
        createWoodNameDataSet(2)
    End Sub

    Private Sub frmOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
