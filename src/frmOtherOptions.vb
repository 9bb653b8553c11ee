''' <summary>
''' Finds entries of daCOMnocountry whose c text contains both search words, lists them and copies
''' their b and c into aLocal, which the two sort buttons then reorder and redisplay. A search must
''' run before sorting, since the sorts work only on what the last search stored; nfound and naLocal
''' always rise together, so both count the stored matches.
''' </summary>
Public Class frmOtherOptions
    Dim aLocal(300) As wooddatatype
    Dim naLocal As Integer
    Dim nfound As Integer

    Private Sub cmdFindShared_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindShared.Click
        Dim icount As Integer
        Dim bfound As Boolean
        Dim sSearchWord1 As String, sSearchWord2 As String
        ' The button stays off while the loop yields to DoEvents, so a second click cannot
        ' start a search inside this one.
        cmdFindShared.Enabled = False
        lstDisplay.Items.Clear()
        sSearchWord1 = txtWord1.Text
        sSearchWord2 = txtWord2.Text
        nfound = 0
        naLocal = 0
        lstDisplay.Items.Add("searching")
        ' An empty search word matches every entry whose c is not empty, since InStr returns the
        ' start position 1 for an empty search string.
        For icount = 0 To iDA - 1
            bfound = False
            If InStr(daCOMnocountry(icount).c, sSearchWord1) <> 0 Then
                If InStr(daCOMnocountry(icount).c, sSearchWord2) <> 0 Then
                    bfound = True
                End If
            End If
            If bfound Then
                lstDisplay.Items.Add(daCOMnocountry(icount).b & " = " & daCOMnocountry(icount).c)
                Application.DoEvents()
                ' aLocal starts with indices 0 to 300; when the 302nd match arrives naLocal is
                ' 301, so the array grows to indices 0 to 601 and keeps the earlier matches.
                If naLocal > UBound(aLocal) Then
                    ReDim Preserve aLocal(naLocal + 300)
                End If
                aLocal(naLocal).b = daCOMnocountry(icount).b
                aLocal(naLocal).c = daCOMnocountry(icount).c
                naLocal = naLocal + 1
                nfound = nfound + 1
            End If
        Next icount

        lstDisplay.Items.Add(nfound & " matches found")
        cmdFindShared.Enabled = True
    End Sub

    Private Sub cmdSortByBOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSortByBOT.Click
        Dim icount As Integer
        ' nfound is 0 before any search or after one with no match; the guard also keeps the sort
        ' from being given an upper index of -1.
        If nfound = 0 Then
            MsgBox("there is no list to sort")
            Exit Sub
        End If
        lstDisplay.Items.Clear()
        QuickSortBOT(aLocal, 0, naLocal - 1)
        For icount = 0 To nfound - 1
            lstDisplay.Items.Add(aLocal(icount).b & " = " & aLocal(icount).c)
        Next icount
    End Sub

    Private Sub cmdSortByCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSortByCom.Click
        Dim icount As Integer
        If nfound = 0 Then
            MsgBox("there is no list to sort")
            Exit Sub
        End If
        lstDisplay.Items.Clear()
        QuickSortCOM(aLocal, 0, naLocal - 1)
        For icount = 0 To nfound - 1
            lstDisplay.Items.Add(aLocal(icount).c & " (" & aLocal(icount).b & ")")
        Next icount
    End Sub
End Class
