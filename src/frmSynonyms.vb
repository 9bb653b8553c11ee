''' <summary>
''' Places the form 10 pixels left of frmMain, with their top edges aligned.
''' </summary>
Public Class frmSynonyms

    Private Sub frmSynonyms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = frmMain.Left - Me.Width - 10
        Me.Top = frmMain.Top
    End Sub

End Class
