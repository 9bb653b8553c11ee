''' <summary>
''' Reads and writes data files in a keyed XOR format and loads two lookup tables from them. A file
''' is a 128-byte header group followed by 128-byte groups, each holding an offset byte and 127
''' bytes XORed with keystring rotated by that offset. getrawbytes pads plaintext to whole 127-byte
''' groups for encrypt_to_outputfile. On reading, decrypt_byte_array reverses the XOR and
''' convert_to_string cuts the result into CR-terminated lines, which the two loaders parse into the
''' shared daCOM and fg_pair arrays and their counts.
''' </summary>
Module modCrypto
    ''' <summary>
    ''' Both encryption and decryption index this modulo 128, so every entry is used and writer and
    ''' reader must hold the same contents.
    ''' </summary>
    Public keystring(127) As Byte ' 128-byte key
    Public Sub getwoodnames_from_encrypted(ByVal inpfilename As String)
        Dim reread() As Byte
        Dim a() As Byte
        Dim i As Integer, iFill As Integer
        Dim arr2(kARRAYMAX) As String
        Dim words() As String

        On Error GoTo err0
        err_string = "read encrypted file"
        Dim nchar As Integer, ngroups As Integer
        reread = My.Computer.FileSystem.ReadAllBytes(inpfilename)
        nchar = UBound(reread) + 1
        ' Drops the header group, so a file of (n+1)*128 bytes yields n data groups; for example,
        ' 512 bytes gives 3.
        ngroups = Int(nchar / 128) - 1
        err_string = "decrypt file"
        decrypt_byte_array(reread, ngroups, a)
        err_string = "convert decrypted to string array"
        iDA = convert_to_string(a, ngroups, arr2)
        'word search
        err_string = "convert string array to structured array"
        iFill = 0
        For i = 0 To iDA - 1
            ' Each line must contain '='. Text to its right goes into c and text to its left into
            ' b, and a line without '=' raises an error at words(1).
            words = Split(arr2(i), "=")
            daCOM(iFill).c = Trim$(words(1))
            daCOM(iFill).b = Trim$(words(0))
            iFill = iFill + 1
        Next
        iDA = iFill

        Exit Sub
' Any failure, including one raised inside the helpers called above, leaves iDA at the number of
' entries filled before it.
err0:
        iDA = iFill
        err_msg("getwoodnames from encrypted", err_string)
    End Sub
    Public Sub getfamilynames(ByVal inpfilename As String)

        Dim reread() As Byte
        Dim a() As Byte
        Dim i As Integer
        Dim arr2(kFAMILYMAX) As String
        Dim arr3(kFAMILYMAX) As String
        Dim words() As String
        Dim nchar As Integer, ngroups As Integer
        reread = My.Computer.FileSystem.ReadAllBytes(inpfilename)
        nchar = UBound(reread) + 1
        ngroups = Int(nchar / 128) - 1
        decrypt_byte_array(reread, ngroups, a)
        ' There is no error handler here, so a line lacking a comma raises to the caller.
        nfg_pair = convert_to_string(a, ngroups, arr2)

        For i = 0 To nfg_pair - 1
            words = Split(arr2(i), ",")
            fg_pair(i).family = words(0)
            fg_pair(i).genera = words(1)
        Next
        For i = 0 To nfg_pair - 1
            arr2(i) = fg_pair(i).family
        Next
        ' Sorting puts equal family names next to each other so that remove_dupes can count the
        ' distinct ones.
        QuickSortString(arr2, 0, nfg_pair - 1)
        nUniqueFamilies = remove_dupes(arr2, nfg_pair)

        For i = 0 To nfg_pair - 1
            arr3(i) = fg_pair(i).genera
        Next
        QuickSortString(arr3, 0, nfg_pair - 1)

        ' Because arr3 is sorted, a repeated genus shows up as two adjacent equal entries.
        For i = 0 To nfg_pair - 2 ' check that there are no duplicated genera
            If arr3(i) = arr3(i + 1) Then
                MsgBox("the genus " & arr3(i) & " appears in more than one family --- THIS MUST BE FIXED")
            End If

        Next

    End Sub
    Public Sub encrypt_to_outputfile(ByVal bytesin() As Byte, ByVal nGroups As Integer, ByVal kExtra As Integer, ByVal txtMessage As String, ByVal outfilename As String)
        ' The extra leading group holds the header, so nGroups data groups need (nGroups+1)*128
        ' bytes.
        Dim bytesout((nGroups + 1) * 128 - 1) As Byte
        Dim i As Integer, j As Integer
        Dim c As Integer, k As Integer, n As Integer
        ' The header holds txtMessage as plain character codes. It is not XORed, and reading skips
        ' it.
        For i = 0 To Len(txtMessage) - 1
            bytesout(i) = Asc(Mid$(txtMessage, i + 1, 1))
        Next
        For i = 1 To nGroups
            j = (i - 1) * 127
            c = i * 128
            ' The offset comes from a plaintext byte and is stored unencrypted as the group's
            ' first byte, so decrypt_byte_array can read it back.
            k = bytesin((nGroups - i + 50) Mod 128)
            bytesout(c) = k
            For n = 0 To 126
                bytesout(n + 1 + c) = keystring((n + k) Mod 128) Xor bytesin(n + j)
            Next
        Next
        ' The final group starts at nGroups*128. This loop zeroes its bytes from offset 129-kExtra
        ' to the end, where the plaintext was zero padding.
        k = nGroups * 128
        For n = (k + 129 - kExtra) To (k + 127)
            bytesout(n) = 0
        Next
        My.Computer.FileSystem.WriteAllBytes(outfilename, bytesout, False)

    End Sub
    Public Sub decrypt_byte_array(ByVal reread() As Byte, ByVal nGroups As Integer, ByRef bytestring() As Byte)

        ' This must mirror encrypt_to_outputfile: byte c of each group is the offset, and the next
        ' 127 bytes are the XORed data.
        ReDim bytestring(nGroups * 127 - 1)
        Dim i As Integer, j As Integer
        Dim n As Integer, k As Integer
        Dim c As Integer
        For i = 1 To nGroups
            j = (i - 1) * 127
            c = i * 128
            k = reread(c)
            For n = 0 To 126
                bytestring(n + j) = keystring((n + k) Mod 128) Xor reread(n + 1 + c)
            Next
        Next

    End Sub
    Public Function convert_to_string(ByVal bytestring() As Byte, ByVal nGroups As Integer, ByRef nArray() As String) As Integer
        '
        ' convert_to_string takes the array of "chars" and converts to 
        ' an array of individual strings.  The CR in the original file ends the
        ' individual strings.
        '
        Dim length As Integer
        Dim i As Integer, j As Integer
        Dim temp0 As String
        Dim temp1 As Byte
        '
        length = 127 * nGroups
        j = 0
        temp0 = ""
        ' Text after the last CR is never stored. LF bytes are skipped, so CRLF and bare CR both
        ' end a line.
        For i = 0 To length - 1
            temp1 = bytestring(i)
            If (temp1 = 13) Then
                nArray(j) = temp0
                j = j + 1
                temp0 = ""
            ElseIf (temp1 <> 10) Then
                temp0 = temp0 + Chr(temp1)
            End If
        Next
        convert_to_string = j
    End Function
    Public Sub getrawbytes(ByRef bytesin() As Byte, ByRef nbytes As Integer, ByRef ngroups As Integer, ByRef kExtra As Integer, ByVal inpfilename As String)
        Dim i As Integer
        '
        ' get the raw bytes to be encrypted, bytesin
        '
        bytesin = My.Computer.FileSystem.ReadAllBytes(inpfilename)
        nbytes = UBound(bytesin) + 1
        ' This always adds a group. For example, 300 bytes gives Int(2.36)+1 = 3 groups and kExtra
        ' = 381-300 = 81, while an exact multiple such as 254 still gets an extra group with
        ' kExtra 127.
        ngroups = Int(nbytes / 127) + 1  ' 1 extra 128 group at the end for the string length signe
        kExtra = (ngroups * 127) - nbytes
        ' Zero padding makes the plaintext exactly ngroups*127 bytes long, which is the size
        ' encrypt_to_outputfile reads.
        ReDim Preserve bytesin(ngroups * 127 - 1)
        For i = nbytes To (ngroups * 127 - 1)
            bytesin(i) = 0
        Next
    End Sub

End Module
