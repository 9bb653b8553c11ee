Imports System.IO

Public Class NotesTests
    <Fact>
    Public Sub EditShowsTheNotesFileAsItIs()
        Dim f = App.Load()
        File.WriteAllText(notesfilefullpath, "quercus robur" & vbCrLf)
        f.cmdEdit.PerformClick()
        Assert.Equal("quercus robur", App.Forms.frmNOTES.txtUser.Text)
        Assert.Equal("this file, as read from the hard drive, contains 1 lines", App.Forms.frmNOTES.labNLines.Text)
        App.Forms.frmNOTES.cmdExitAndSave.PerformClick()
        Assert.Equal("quercus robur" & vbCrLf, File.ReadAllText(notesfilefullpath))
        ' a new notes file stays one empty line however often it is opened and saved
        File.Delete(notesfilefullpath)
        For i = 1 To 2
            f.cmdEdit.PerformClick()
            Assert.Equal("", App.Forms.frmNOTES.txtUser.Text)
            App.Forms.frmNOTES.cmdExitAndSave.PerformClick()
        Next
        Assert.Equal(vbCrLf, File.ReadAllText(notesfilefullpath))
    End Sub
End Class
