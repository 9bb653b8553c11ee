' Builds list boxes at runtime on a host form, with the first one added by the constructor. Each
' box gets the same fixed position and size and the shared click handler. That handler reads the
' selection from frmMain.lstCOM at index iLC rather than from the clicked box.
Option Explicit On

Public Class classListBoxArray
    Inherits CollectionBase

    Private ReadOnly HostForm As Form
    Sub New(ByVal host As Form)
        HostForm = host
        AddNewListBox()
    End Sub
    Function AddNewListBox() As ListBox
        Dim newListBox As New ListBox
        List.Add(newListBox)
        HostForm.Controls.Add(newListBox)
        newListBox.Top = 105
        newListBox.Left = 434
        newListBox.Height = 295
        newListBox.Width = 300
        ' Count is read after List.Add, so the first box is tagged 1 rather than its zero-based
        ' index 0.
        newListBox.Tag = Count
        AddHandler newListBox.Click, AddressOf Me.ClickHandler
        Return newListBox
    End Function
    Default ReadOnly Property item(ByVal Index As Integer) As ListBox
        Get
            Return CType(List(Index), ListBox)
        End Get
    End Property
    Sub ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        err_string = "start"
        ' Any error after this point shows "select a common name" along with err_string, which
        ' records the step that was reached.
        On Error GoTo err_noCommonSelected
        kSHOW = what_to_show.bot
        show_pointer()
        frmMain.lstOtherCOM.Items.Clear()
        err_string = "find botanical"
        fill_otherCOM(frmMain.lstCOM(iLC).SelectedItem)
        frmMain.lstBOTsome.Items.Clear()
        frmMain.txtShowFamily.Text = ""
        Exit Sub
err_noCommonSelected:
        err_msg("select a common name", err_string)
    End Sub
End Class
