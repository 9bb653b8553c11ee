' Shows a message box whenever a second copy of the program is launched, telling the user that
' only one copy may run.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MsgBox("this is a ""single instance"" application, which means you can only run one copy at a time", MsgBoxStyle.OkOnly)
        End Sub

    End Class

End Namespace
