''' <summary>
''' Edits notes in txtUser and writes them to the file at notesfilefullpath, by default when the
''' form closes. kSave, set on load, decides whether closing saves; the no-save button clears it,
''' and the save-only button writes without closing or changing it.
''' </summary>
Public Class frmNOTES
    'when exiting on the usual way, it will save, so this specifies whether to save on exit
    Public kSave As Boolean
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitAndSave.Click
        kSave = True
        ' Saves through the closing handler, which then clears kSave so the FormClosing raised by
        ' Close below does not write again; e is Nothing here, which the handler never reads.
        frmNOTES_FormClosing(Me, Nothing)
        Close()
    End Sub

    Private Sub cmdNoSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitNoSave.Click
        kSave = False
        Close()
    End Sub

    Private Sub frmNOTES_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'create (if first time) or overwrite an existing file
        If kSave Then
            frmNOTES_Save()
            kSave = False
        End If
    End Sub

    Private Sub frmNOTES_Save()
        Dim nFLines As Integer
        Dim iFILEHANDLE As Integer

        iFILEHANDLE = FreeFile()
        FileOpen(iFILEHANDLE, notesfilefullpath, OpenMode.Output)
        nFLines = Len(txtUser.Text)
        If nFLines > 1 Then
            PrintLine(iFILEHANDLE, txtUser.Text)
        Else
            PrintLine(iFILEHANDLE, txtUser.Text)
        End If
        'creat/write file
        FileClose(iFILEHANDLE)
    End Sub

    Private Sub frmNOTES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        kSave = True
    End Sub

    Private Sub cmdSaveOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveOnly.Click
        frmNOTES_Save()
    End Sub

End Class
