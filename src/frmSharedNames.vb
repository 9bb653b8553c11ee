''' <summary>
''' Searches the daBOTnocountry table twice, once for each typed text, and lists the matching "b =
''' c" entries in two boxes and the entries both searches found in a third. Each text is matched
''' against the lowercased .c field or the .b field, depending on which radio button is checked. The
''' second search checks each hit against the first list after duplicates are removed, so the first
''' search must finish before the second starts. remove_dupes compacts each array in place and
''' returns its new length.
''' </summary>
Public Class frmSharedNames

    Private Sub DOIT(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDOIT.Click
        Dim a, b As Long
        ' Indexes run from 0 to 2500, which limits how many matches each search can store.
        Dim name1(2500), name2(2500), specific1(2500) As String

        lstONE.Items.Clear()
        lstTWO.Items.Clear()
        lstShared.Items.Clear()
        Dim name_ONE, name_TWO As String

        name_ONE = LCase(txtONE.Text)
        name_TWO = LCase(txtTWO.Text)

        Dim number_names1, number_names2, number_names_shared As Integer
        number_names1 = 0
        number_names2 = 0
        number_names_shared = 0

        Dim i1, i2 As Integer
        i1 = 0
        i2 = 0
        Dim isc As Integer
        isc = 0

        If (radCOM1.Checked) Then
            For a = 0 To iDA - 1
                ' InStr gives the 1-based match position or 0, so any substring hit counts; the
                ' typed text and the common name are both lowercased.
                If (InStr(LCase(daBOTnocountry(a).c), name_ONE)) Then
                    name1(i1) = daBOTnocountry(a).b & " = " & daBOTnocountry(a).c
                    i1 = i1 + 1
                End If
            Next
        ElseIf (radBOT1.Checked) Then
            For a = 0 To iDA - 1
                ' The .b field is compared as stored, without LCase, while the typed text has been
                ' lowercased.
                If (InStr(daBOTnocountry(a).b, name_ONE)) Then
                    name1(i1) = daBOTnocountry(a).b & " = " & daBOTnocountry(a).c
                    i1 = i1 + 1
                End If
            Next
        Else
            MsgBox("HUH? ONE of the buttons has to be checked above the left box")
        End If

        If (i1 = 0) Then
            lstONE.Items.Add("NONE FOUND")
        Else
            ' Only adjacent repeats are dropped, so duplicates collapse only when the table lists
            ' equal entries next to each other.
            number_names1 = remove_dupes(name1, i1)

            For a = 0 To number_names1 - 1
                lstONE.Items.Add(name1(a))
            Next
        End If

        labONE.Text = number_names1 & " names found"

        If (radCOM2.Checked) Then
            For a = 0 To iDA - 1
                If (InStr(LCase(daBOTnocountry(a).c), name_TWO)) Then
                    name2(i2) = daBOTnocountry(a).b & " = " & daBOTnocountry(a).c

                    ' number_names1 is 0 when the first search found nothing, so this loop does
                    ' not run and no shared entries are recorded.
                    For b = 0 To number_names1 - 1
                        If (name2(i2) = name1(b)) Then
                            specific1(isc) = name1(b)
                            isc = isc + 1
                        End If
                    Next
                    i2 = i2 + 1
                End If
            Next
        ElseIf (radBOT2.Checked) Then
            For a = 0 To iDA - 1
                If (InStr(daBOTnocountry(a).b, name_TWO)) Then
                    name2(i2) = daBOTnocountry(a).b & " = " & daBOTnocountry(a).c

                    For b = 0 To number_names1 - 1
                        If (name2(i2) = name1(b)) Then
                            specific1(isc) = name1(b)
                            isc = isc + 1
                        End If
                    Next
                    i2 = i2 + 1
                End If
            Next
        End If

        If (i2 = 0) Then
            lstTWO.Items.Add("NONE FOUND")
        Else
            number_names2 = remove_dupes(name2, i2)

            For a = 0 To number_names2 - 1
                lstTWO.Items.Add(name2(a))
            Next
        End If

        labTWO.Text = number_names2 & " names found"


        If (isc <> 0) Then
            ' One entry can match several first-list items, so the shared list is compacted too.
            isc = remove_dupes(specific1, isc)
            For a = 0 To isc - 1
                lstShared.Items.Add(specific1(a))
            Next

            labShared.Text = "# of shared names = " & isc
        Else
            lstShared.Items.Add("NO SHARED NAMES")
            labShared.Text = "# of shared names = 0"
        End If
    End Sub

    Private Sub frmSharedNames_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()

        ' Stays blank until the first search fills it.
        labShared.Text = ""
    End Sub

    ''' <summary>
    ''' Keeps s(0) and copies each entry that differs from the one before it down to slot b. For
    ''' example, {x,x,y,x} with n=4 becomes {x,y,x} and returns 3. It returns 1 even when n is 0,
    ''' but callers only call it with at least one entry.
    ''' </summary>
    Function remove_dupes(ByRef s() As String, ByVal n As Integer) As Integer
        Dim a, b As Integer

        b = 1
        For a = 0 To n - 2
            If (s(a + 1) <> s(a)) Then
                s(b) = s(a + 1)
                b = b + 1
            End If
        Next

        remove_dupes = b
    End Function
End Class
