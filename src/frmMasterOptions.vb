''' <summary>
''' Offers lookups between BOT and COM names held in the shared daCOM array, plus extra actions for
''' MASTER users. Each list handler scans daCOM by text match and collects the opposite field into
''' the form-level names buffer. It then sorts that buffer, passes it to remove_dupes, and shows the
''' lines in txtList with a count in labNnames. When the notes-file radio button is checked, the
''' same text is also appended with a count header to notesfilefullpath. The three COM handlers trim
''' the input differently and share process_COM, while other buttons open data files in an external
''' editor, encrypt data files and reload frmMain, or report repeated daBOT entries.
''' </summary>
Public Class frmMasterOptions
    ''' <summary>
    ''' Report text built by the handlers; each handler resets it before building its own output.
    ''' </summary>
    Dim ts As String
    ''' <summary>
    ''' Match buffer shared by the handlers; only the first nnames (or the local cnt) entries are
    ''' meaningful after a run, and older entries beyond that are left in place.
    ''' </summary>
    Dim names(0 To 10000) As String, nnames As Integer
    ''' <summary>
    ''' Second buffer, used only by process_COM to count distinct COMs across all the listed BOTs.
    ''' </summary>
    Dim lnames(0 To 10000) As String, nlnames As Integer
    Dim outfilenum As Integer

    Private Sub frmMasterOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        ' Non-MASTER users get the label moved onto the hidden group's position so it fills the
        ' same spot.
        If kUserType = usertype.MASTER Then
            Me.groupMasterMode.Visible = True
            Me.labNormalUser.Visible = False

        Else
            Me.groupMasterMode.Visible = False
            Me.labNormalUser.Top = Me.groupMasterMode.Top
            Me.labNormalUser.Left = Me.groupMasterMode.Left
            Me.labNormalUser.Visible = True
        End If
        Me.radOutToTXTbox.Checked = True

        ' Prefill txtBOT from whichever BOT list frmMain is currently showing, but only when
        ' exactly one item is selected there; otherwise the box keeps its existing text.
        If frmMain.lstBOTall.Visible Then
            If frmMain.lstBOTall.SelectedItems.Count = 1 Then
                Me.txtBOT.Text = frmMain.lstBOTall.SelectedItem
            End If
        Else
            If frmMain.lstBOTsome.SelectedItems.Count = 1 Then
                Me.txtBOT.Text = frmMain.lstBOTsome.SelectedItem
            End If
        End If
        If frmMain.lstCOM(iLC).SelectedItems.Count = 1 Then
            Me.txtCOM.Text = frmMain.lstCOM(iLC).SelectedItem
        End If
    End Sub
    Private Sub cmdListCOMforBOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListCOMforBOT.Click
        Dim i, cnt As Integer
        Dim stg As String
        ts = ""
        cnt = 0
        stg = Me.txtBOT.Text
        If stg = "" Then
            MsgBox("you have to specify a BOT name")
            Exit Sub
        End If
        ' A full name needs at least one space, e.g. "Quercus alba"; a single word is rejected
        ' here, while cmdListCOMforGenus accepts it.
        If InStr(stg, " ") = 0 Then
            MsgBox("you are asking to use a full BOT name but have provided only one word")
            Exit Sub
        End If
        ' Containment test, so the entered text may match anywhere inside b; each hit stores that
        ' entry's c.
        For i = 0 To iDA - 1
            If InStr(daCOM(i).b, stg) Then
                names(cnt) = daCOM(i).c
                cnt += 1
            End If
        Next i
        ' Sorting comes first so equal names sit together for remove_dupes, whose return replaces
        ' cnt. With no hits cnt is 0, the sort range is 0 to -1 and the label shows "0 found".
        QuickSortString(names, 0, cnt - 1)
        cnt = remove_dupes(names, cnt)
        For i = 0 To cnt - 1
            ts = ts & names(i) & vbCrLf
        Next i
        Me.txtList.Text = ts
        Me.labNnames.Text = cnt & " found"
        ' Appends a block separated by blank lines and headed by the count; the file is opened and
        ' closed on each click, using a fresh number from FreeFile.
        If Me.radOutToNotesfile.Checked Then
            ts = vbCrLf & vbCrLf & cnt & " COMS found" & vbCrLf & ts & vbCrLf
            outfilenum = FreeFile()
            FileOpen(outfilenum, notesfilefullpath, OpenMode.Append)
            PrintLine(outfilenum, ts)
            FileClose(outfilenum)
        End If
    End Sub
    Private Sub cmdListCOMforGenus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListCOMforGenus.Click
        Dim i, cnt, indx As Integer
        Dim stg, target As String
        ts = ""
        cnt = 0
        stg = Me.txtBOT.Text
        If stg = "" Then
            MsgBox("you have to specify a BOT name")
            Exit Sub
        End If
        ' Only the first word is kept: "Quercus alba" becomes "Quercus" and target becomes
        ' "Quercus " with a trailing space, so a longer first word such as "Quercusx" does not
        ' match.
        indx = InStr(stg, " ")
        If indx Then
            stg = Microsoft.VisualBasic.Left(stg, indx - 1)
        End If
        target = stg & " "
        For i = 0 To iDA - 1
            ' Left up to and including the first space gives the entry's first word plus the
            ' space; when b has no space indx is 0, Left returns an empty string and the entry can
            ' never equal target.
            indx = InStr(daCOM(i).b, " ")
            If Microsoft.VisualBasic.Left(daCOM(i).b, indx) = target Then
                names(cnt) = daCOM(i).c
                cnt += 1
            End If
        Next i
        QuickSortString(names, 0, cnt - 1)
        cnt = remove_dupes(names, cnt)
        For i = 0 To cnt - 1
            ts = ts & names(i) & vbCrLf
        Next i
        Me.txtList.Text = ts
        Me.labNnames.Text = cnt & " COM names found"
        If Me.radOutToNotesfile.Checked Then
            ts = vbCrLf & vbCrLf & cnt & " COM names" & vbCrLf & ts & vbCrLf
            outfilenum = FreeFile()
            FileOpen(outfilenum, notesfilefullpath, OpenMode.Append)
            PrintLine(outfilenum, ts)
            FileClose(outfilenum)
        End If
    End Sub
    Private Sub cmdListBOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListBOT.Click
        Dim stg As String
        ' The text is passed unchanged, so a COM that includes a country or qualifier only matches
        ' entries containing all of it.
        stg = Me.txtCOM.Text
        If stg = "" Then
            MsgBox("you have to specify a COM name")
            Exit Sub
        End If
        process_COM(stg)
    End Sub
    Private Sub cmdListBOTnocountry_Click(sender As Object, e As EventArgs) Handles cmdListBOTnocountry.Click
        Dim stg As String
        Dim indx As Integer
        stg = Me.txtCOM.Text
        If stg = "" Then
            MsgBox("you have to specify a COM name")
            Exit Sub
        End If
        ' Example: "Teak (Burma)" becomes "Teak", so every country variant of the name is matched.
        indx = InStr(stg, "(")
        If indx Then
            stg = Microsoft.VisualBasic.Left(stg, indx - 2) ' -2 because the space before the ( should be omitted
        End If
        process_COM(stg)
    End Sub
    Private Sub cmdListBOTnoqualifier_Click(sender As Object, e As EventArgs) Handles cmdListBOTnoqualifier.Click
        Dim stg As String
        Dim indx As Integer
        stg = Me.txtCOM.Text
        If stg = "" Then
            MsgBox("you have to specify a COM name")
            Exit Sub
        End If
        ' Cuts at the first comma: "Oak, red" becomes "Oak".
        indx = InStr(stg, ",")
        If indx Then
            stg = Microsoft.VisualBasic.Left(stg, indx - 1)
        End If
        process_COM(stg)
    End Sub
    Private Sub process_COM(stg As String)
        Dim i, j As Integer
        ' nnames is form-level and reset here; a zero count stops early with a message, so the
        ' later steps always have at least one BOT to list.
        nnames = 0
        For i = 0 To iDA - 1
            If InStr(daCOM(i).c, stg) Then
                names(nnames) = daCOM(i).b
                nnames += 1
            End If
        Next i
        If nnames = 0 Then
            MsgBox("you have to specify a COM name that exists in the database")
            Exit Sub
        End If
        QuickSortString(names, 0, nnames - 1)
        nnames = remove_dupes(names, nnames)
        ts = ""
        ' With the checkbox set, each BOT is followed by every c whose b contains it, indented
        ' five spaces, and then a blank line. Those c values also go into lnames so the label can
        ' report how many are distinct overall.
        If chkIncludeCOMforBOT.Checked Then
            nlnames = 0
            For i = 0 To nnames - 1
                ts = ts & names(i) & vbCrLf
                For j = 0 To iDA - 1
                    If InStr(daCOM(j).b, names(i)) Then
                        ts = ts & "     " & daCOM(j).c & vbCrLf
                        lnames(nlnames) = daCOM(j).c
                        nlnames += 1
                    End If
                Next j
                ts &= vbCrLf
            Next i
            QuickSortString(lnames, 0, nlnames - 1)
            nlnames = remove_dupes(lnames, nlnames)
            Me.labNnames.Text = nnames & " BOTs with " & nlnames & " unique COMs"
            Me.txtList.Text = ts
        Else
            For i = 0 To nnames - 1
                ts = ts & names(i) & vbCrLf
            Next i
            Me.txtList.Text = ts
            Me.labNnames.Text = nnames & " BOT names found"
        End If
        If Me.radOutToNotesfile.Checked Then
            ' The header uses nnames even in the expanded layout, so it counts BOTs, not the COM
            ' lines listed beneath them.
            ts = vbCrLf & vbCrLf & nnames & " BOTS names" & vbCrLf & ts & vbCrLf
            outfilenum = FreeFile()
            FileOpen(outfilenum, notesfilefullpath, OpenMode.Append)
            PrintLine(outfilenum, ts)
            FileClose(outfilenum)
        End If
    End Sub
    Private Sub cmdCopyOtherCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyOtherCOM.Click
        Dim i As Integer
        ts = ""
        ' The count comes from the list's own item count, as frmMain empties the list without
        ' resetting nOthercoms.
        For i = 0 To frmMain.lstOtherCOM.Items.Count - 1
            ts = ts & frmMain.lstOtherCOM.Items(i) & vbCrLf
        Next i
        Me.txtList.Text = ts
        Me.labNnames.Text = frmMain.lstOtherCOM.Items.Count & " otherCOMs found"
        If Me.radOutToNotesfile.Checked Then
            ts = vbCrLf & vbCrLf & frmMain.lstOtherCOM.Items.Count & " COM names" & vbCrLf & ts & vbCrLf
            outfilenum = FreeFile()
            FileOpen(outfilenum, notesfilefullpath, OpenMode.Append)
            PrintLine(outfilenum, ts)
            FileClose(outfilenum)
        End If
    End Sub

    Private Sub cmdClearBOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearBOT.Click
        Me.txtBOT.Text = ""
    End Sub

    Private Sub cmdClearCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearCOM.Click
        Me.txtCOM.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmOutput.Show()
    End Sub

    Private Sub ShowMain(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowMain.Click
        ' Launches an external editor from a fixed install path on the master data file; Shell
        ' returns without waiting for the editor to close.
        Shell("c:\Program Files (x86)\\NOTEPAD++\notepad++.exe """ & dataPath & "woodMASTERdata.txt""", AppWinStyle.NormalFocus)
    End Sub



    Private Sub cmdEncryptNames_Click(sender As Object, e As EventArgs) Handles cmdEncryptNames.Click
        ' Reads the plain master text file into bytes via getrawbytes and writes the encrypted
        ' .plh next to it. It then reruns frmMain_Load before showing the confirmation message.
        Dim rawdata(0) As Byte
        Dim filelen, kExtra, ngroups As Integer
        getrawbytes(rawdata, filelen, ngroups, kExtra, dataPath & "woodMASTERdata.txt")
        encrypt_to_outputfile(rawdata, ngroups, kExtra, "VelmeVan encrypted wood name data, MASTER data set, version 1.0.2", dataPath & "woodMASTERdata.plh")
        frmMain.frmMain_Load(sender, e)
        MsgBox("done encrypting the MASTER wood name data")
    End Sub

    Private Sub cmdEncryptFamily_Click(sender As Object, e As EventArgs) Handles cmdEncryptFamily.Click
        Dim rawdata(0) As Byte
        Dim filelen, kExtra, ngroups As Integer
        ' fix_family_pair_files runs first, before the reduced family list file is read and
        ' encrypted.
        frmMain.fix_family_pair_files()
        getrawbytes(rawdata, filelen, ngroups, kExtra, reduced_family_list_filename)
        encrypt_to_outputfile(rawdata, ngroups, kExtra, "VelmeVan encrypted wood name, family botanical data, version 1.0.1", dataPath & "woodMASTERfamilygenera.plh")
        frmMain.frmMain_Load(sender, e)
        MsgBox("done encrypting the family name data")
    End Sub

    Private Sub FileOutputForm(sender As Object, e As EventArgs) Handles cmdFileOutputForm.Click
        ' Only MASTER users can open the output form; everyone else gets a message instead.
        If kUserType = usertype.MASTER Then
            frmOutput.Show()
        Else
            MsgBox("this option is not available in Normal User mode")
        End If
    End Sub

    Private Sub cmdShowSynonyms_Click(sender As Object, e As EventArgs) Handles cmdShowSynonyms.Click
        Shell("c:\Program Files (x86)\\NOTEPAD++\notepad++.exe """ & dataPath & "woodMASTERspecies_synonyms_verified.txt""", AppWinStyle.NormalFocus)
    End Sub

    Private Sub ReportDupes(sender As Object, e As EventArgs) Handles cmdReportDupes.Click
        Dim i As Long
        Dim n, indx As Integer
        Dim stg, stg2 As String
        n = 0
        For i = 0 To iDA - 1
            ' Compares each daBOT entry with the next one. When b is equal, the c values are
            ' compared only up to and including the first "(", so "Teak (Burma)" and "Teak
            ' (India)" both reduce to "Teak (" and count as a repeat. Each repeat is shown, then
            ' the total.
            If daBOT(i).b = daBOT(i + 1).b Then
                indx = InStr(daBOT(i).c, "(")
                If indx Then
                    stg = Microsoft.VisualBasic.Left(daBOT(i).c, indx)
                Else
                    stg = daBOT(i).c
                End If
                indx = InStr(daBOT(i).c, "(")
                If indx Then
                    stg2 = Microsoft.VisualBasic.Left(daBOT(i + 1).c, indx)
                Else
                    stg2 = daBOT(i + 1).c
                End If
                If stg = stg2 Then
                    n += 1
                    MsgBox(daBOT(i).b & " = " & daBOT(i).c)
                End If
            End If
        Next
        MsgBox(n)
    End Sub

    Private Sub groupList_Enter(sender As Object, e As EventArgs) Handles groupList.Enter

    End Sub
End Class
