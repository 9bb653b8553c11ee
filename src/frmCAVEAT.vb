''' <summary>
''' Loads the caveats file from dataPath into txtCAVEATS. Nonempty lines are joined with no
''' separator, and each empty line becomes a paragraph break. The caret is then placed at the start
''' before the file is closed.
''' </summary>
Public Class frmCAVEAT
    Sub show_caveats()
        Dim sFile As String
        Dim iFile As Integer
        Dim sOut As String = ""
        iFile = FreeFile()
        FileOpen(iFile, dataPath & "data caveats.txt", OpenMode.Input)
        Do While Not EOF(iFile)
            sFile = LineInput(iFile)
            If Strings.Left(sFile, 2) = "" Then
                sOut = sOut & vbCrLf & vbCrLf
            Else
                sOut = sOut & sFile
            End If
        Loop
        txtCAVEATS.Text = sOut
        txtCAVEATS.SelectionStart = 0
        FileClose(iFile)
    End Sub
End Class
