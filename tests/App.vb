''' <summary>
''' Test helper: starts the program's main form as My.Application does, and closes the message
''' boxes that a step opens.
''' </summary>
Public Module App
    ' The test assembly is an exe only so that it can be made the entry assembly, which
    ' frmMain_Load reads and My.Application.Info takes the data folder from.
    Sub Main()
    End Sub

    Friend ReadOnly Property Forms As Global.WindowsApplication1.My.MyProject.MyForms
        Get
            Return Global.WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Disposes the forms of an earlier test and shows a new main form, which runs frmMain_Load.</summary>
    Function Load() As frmMain
        If Reflection.Assembly.GetEntryAssembly() Is Nothing Then AppDomain.CurrentDomain.ExecuteAssembly(GetType(App).Assembly.Location)
        With Forms
            .frmMain = Nothing : .frmSynonyms = Nothing : .frmNOTES = Nothing : .frmCAVEAT = Nothing
            .frmMasterOptions = Nothing : .frmOutput = Nothing : .frmSharedNames = Nothing : .frmOtherOptions = Nothing
        End With
        If boxCloser IsNot Nothing Then boxCloser.Dispose()
        boxCloser = New Timer With {.Interval = 50}
        AddHandler boxCloser.Tick, AddressOf CloseBoxes
        boxCloser.Start()
        Forms.frmMain.Show()
        Return Forms.frmMain
    End Function

    ''' <summary>Raises a control's event as the user's mouse or keyboard would, e.g. Raise(box, "OnClick", EventArgs.Empty).</summary>
    Sub Raise(ByVal c As Control, ByVal onEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Starts the main form and clicks a common name in its letter list.</summary>
    Function ClickCommonName(ByVal name As String) As frmMain
        Dim f = Load()
        f.txtCNFL.Text = Left(name, 1)
        f.lstCOM(iLC).SelectedItem = name
        Raise(f.lstCOM(iLC), "OnClick", EventArgs.Empty)
        Return f
    End Function

    Sub PressEnter(ByVal box As TextBox)
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
    End Sub

    Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>Runs a step and returns the text of each message box it opened.</summary>
    Function Boxes(ByVal stepToRun As Action) As List(Of String)
        shownBoxes.Clear()
        stepToRun()
        Return New List(Of String)(shownBoxes)
    End Function

    ' Every message box is closed by this timer, so a step that opens one unexpectedly fails
    ' its test instead of waiting for a click.
    Private ReadOnly shownBoxes As New List(Of String)
    <ThreadStatic> Private boxCloser As Timer

    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                shownBoxes.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.Close()
            End If
        Next
    End Sub
End Module
