Imports System.IO

''' <summary>
''' Test the notes file at notesfilefullpath: the main form's note buttons append the selected name,
''' and frmNOTES shows the file with buttons that save and close, save only, or close without
''' saving. Each test first deletes or rewrites the file so its content is known.
''' </summary>
Public Class NotesTests
    <Fact>
    Public Sub NoteButtonsAppendTheSelectedNames()
        Dim f = App.Load()
        File.Delete(notesfilefullpath)
        ' With no common name selected, the button only opens a message box and writes nothing, as
        ' the final file shows.
        Dim texts = App.Boxes(Sub() f.cmdCOMnote.PerformClick())
        Assert.StartsWith("you haved asked to save a specified common name", Assert.Single(texts))
        f.lstBOTall.SelectedItem = "quercus robur"
        f.cmdBOTnote.PerformClick()
        f.txtSearchBOT.Text = "alba"
        f.cmdSearchBOT.PerformClick()
        f.lstBOTsome.SelectedItem = "abies alba"
        ' While the search list is shown, the name is taken from lstBOTsome, not from lstBOTall.
        f.cmdBOTnote.PerformClick()
        f.txtCNFL.Text = "W"
        f.lstCOM(iLC).SelectedItem = "white oak"
        f.cmdCOMnote.PerformClick()
        Assert.Equal({"quercus robur", "abies alba", "white oak"}, File.ReadAllLines(notesfilefullpath))
    End Sub

    <Fact>
    Public Sub EditShowsTheNotesFileAsItIs()
        Dim f = App.Load()
        File.WriteAllText(notesfilefullpath, "quercus robur" & vbCrLf)
        f.cmdEdit.PerformClick()
        ' The file's trailing line break is not shown in the box, but saving writes it back, so
        ' the file comes out unchanged.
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

    <Fact>
    Public Sub NotesWindowSavesOnlyWhenAsked()
        Dim f = App.Load()
        File.WriteAllText(notesfilefullpath, "acer rubrum" & vbCrLf & "teak" & vbCrLf)
        f.cmdEdit.PerformClick()
        Dim notes = App.Forms.frmNOTES
        Assert.Equal("acer rubrum" & vbCrLf & "teak", notes.txtUser.Text)
        Assert.Equal("this file, as read from the hard drive, contains 2 lines", notes.labNLines.Text)
        notes.txtUser.Text = "changed"
        notes.cmdExitNoSave.PerformClick()
        Assert.False(notes.Visible)
        Assert.Equal("acer rubrum" & vbCrLf & "teak" & vbCrLf, File.ReadAllText(notesfilefullpath))
        f.cmdEdit.PerformClick()
        App.Forms.frmNOTES.txtUser.Text = "saved"
        App.Forms.frmNOTES.cmdSaveOnly.PerformClick()
        ' Save only keeps the window shown, unlike the exit buttons.
        Assert.True(App.Forms.frmNOTES.Visible)
        Assert.Equal("saved" & vbCrLf, File.ReadAllText(notesfilefullpath))
    End Sub
End Class
