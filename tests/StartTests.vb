Imports System.IO

''' <summary>
''' Test program start-up: the first two tests load the main form in this process, and the rest run
''' copies of WindowsApplication1.exe under mono with command-line arguments and watch its windows
''' through xwininfo. CopyProgram copies the program, and when asked its data files, into a new
''' folder that becomes the working directory; WhileRunning starts it, runs the checks and kills the
''' process even when a check fails. WaitFor polls every 250 ms for up to 120 tries, about 30
''' seconds.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub NormalStartShowsTheSampleData()
        Dim f = App.Load()
        Assert.Equal(usertype.NORMAL, kUserType)
        Assert.Contains("quercus robur", App.Items(f.lstBOTall))
        f.lstBOTall.SelectedItem = "quercus robur"
        Assert.Equal("FAGACEAE", f.txtShowFamily.Text)
        Assert.Equal("fagaceae", daCOM.First(Function(r) r.b = "quercus robur").f)
        ' Asc("S") - Asc("A") is 18, the S list, where the synonym's marker line is expected.
        Assert.Contains("SYNONYM FOR quercus robur", App.Items(f.lstCOM(Asc("S") - Asc("A"))))
    End Sub

    <Fact>
    Public Sub StatisticsLineCountsEveryGenusAndFamily()
        Dim f = App.Load()
        ' These counts come from the sample data and match the 46 rows and 43 common names in the
        ' output tests.
        Assert.Equal("species <-> common names = 46,   common names = 43,   species = 24,   genera = 10,   families = 8", f.labUnique1.Text)
    End Sub

    ' The start modes are chosen by the command line, so these tests start the program itself.

    <Fact>
    Public Sub MasterStartWritesTheCheckFiles()
        Dim dir = CopyProgram(True)
        ' The arguments magic on start MASTER mode, which must write nofamily.txt and an empty
        ' synonyms IN DB.txt into the program's folder.
        WhileRunning(dir, "magic on",
            Sub(p)
                Assert.True(WaitFor(Function() Viewable("now running in MASTER mode")))
                Assert.Equal({"pinus", "zelkova"}, File.ReadAllLines(dir & "nofamily.txt"))
                Assert.Equal("", File.ReadAllText(dir & "synonyms IN DB.txt"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TestStartNeedsNoData()
        ' No data files are copied, yet the program must show TEST mode and keep running.
        WhileRunning(CopyProgram(False), "test",
            Sub(p)
                Assert.True(WaitFor(Function() Viewable("now running in TEST mode")))
                Assert.False(p.HasExited)
            End Sub)
    End Sub

    <Fact>
    Public Sub SecondStartShowsTheMessageInTheRunningCopy()
        Dim dir = CopyProgram(False)
        WhileRunning(dir, "test",
            Sub(first)
                Assert.True(WaitFor(Function() Viewable("now running in TEST mode")))
                ' The window titled with the program name in quotes must not be shown before the
                ' second start.
                Assert.False(Viewable("""WindowsApplication1"""))
                Using second = Start(dir, "test")
                    ' The second copy must exit by itself within 30 seconds, leaving the message
                    ' to the first copy.
                    Assert.True(second.WaitForExit(30000))
                End Using
                Assert.True(WaitFor(Function() Viewable("""WindowsApplication1""")))
            End Sub)
    End Sub

    Private Shared Sub WhileRunning(ByVal dir As String, ByVal args As String, ByVal check As Action(Of Process))
        ' Opens this process's own X connection first: Xvfb resets when its last client leaves,
        ' which could refuse the program's connection between two xwininfo calls.
        Application.DoEvents()
        Using p = Start(dir, args)
            Try
                check(p)
            Finally
                p.Kill()
            End Try
        End Using
    End Sub

    Private Shared Function CopyProgram(ByVal withData As Boolean) As String
        Dim dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        Directory.CreateDirectory(dir)
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            Dim name = Path.GetFileName(f)
            ' The exe name is matched by prefix, so files whose names begin with it are copied
            ' too.
            If name.StartsWith("WindowsApplication1.exe") OrElse name.StartsWith("System.") OrElse
               (withData AndAlso (name.StartsWith("woodMASTER") OrElse name = "data caveats.txt")) Then File.Copy(f, dir & name)
        Next
        Return dir
    End Function

    Private Shared Function Start(ByVal dir As String, ByVal args As String) As Process
        Return Process.Start(New ProcessStartInfo("mono", "WindowsApplication1.exe " & args) With {.WorkingDirectory = dir, .UseShellExecute = False})
    End Function

    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        For i = 1 To 120
            If condition() Then Return True
            Threading.Thread.Sleep(250)
        Next
        Return False
    End Function

    ''' <summary>True when a shown top-level window's title contains the text (read with xwininfo).</summary>
    Private Shared Function Viewable(ByVal title As String) As Boolean
        For Each line In XWinInfo("-root -children").Split(ChrW(10))
            ' Each child line begins with the window id, which a second xwininfo call checks for
            ' IsViewable, so a hidden window with the title does not count.
            If line.Contains(title) AndAlso XWinInfo("-id " & line.Trim().Split(" "c)(0)).Contains("IsViewable") Then Return True
        Next
        Return False
    End Function

    Private Shared Function XWinInfo(ByVal args As String) As String
        Using p = Process.Start(New ProcessStartInfo("xwininfo", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        End Using
    End Function
End Class
