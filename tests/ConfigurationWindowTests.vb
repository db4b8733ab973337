Imports Xunit

' Each test starts the built program in its own folder and drives its windows with xdotool, as a user does.
Public Class ConfigurationWindowTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own empty temporary
    ''' folder, which Dispose deletes.
    ''' </summary>
    Private ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    Private Program As Process
    Private Window As String

    Private Shared Function Xdo(command As String) As String
        ' The timeout command stops any xdotool call after 20 seconds, so a search that never
        ' finds its window cannot hang the test run.
        Dim info As New ProcessStartInfo("timeout", "20 xdotool " & command) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using tool = Process.Start(info)
            Dim output = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            ' Only the first output line is kept, which is the first matching window id, or an
            ' empty string when nothing matched.
            Return output.Split(ControlChars.Lf)(0).Trim()
        End Using
    End Function

    Private Shared Function Find(name As String, Optional wait As String = "") As String
        ' The ^ and $ anchors make the name match whole, and passing "--sync" makes the search
        ' block until such a window appears.
        Return Xdo("search " & wait & " --onlyvisible --name ""^" & name & "$""")
    End Function

    Private Sub Start()
        Dim exe = New Uri(GetType(Form1).Assembly.CodeBase).LocalPath
        ' The program's working directory is the test folder, so that is where it reads and writes
        ' config.txt.
        Program = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.WorkingDirectory = Folder, .UseShellExecute = False})
        Window = Find("Configuration", "--sync")
        Assert.NotEqual("", Window)
    End Sub

    Private Sub Press(button As String)
        ' The pointer goes 10 pixels into the named control's window before the left click.
        Xdo("mousemove --window " & Find(button) & " 10 10 click 1")
    End Sub

    ' Waits for the message box, closes it with Return and waits until it is gone.
    Private Sub CloseMessage()
        Dim box = Find("MinecraftLauncherConfiguration", "--sync")
        Assert.NotEqual("", box)
        Xdo("windowfocus --sync " & box & " key Return")
        ' The search here has no wait, so the loop polls every 100 ms until that window id is no
        ' longer found.
        Do While Find("MinecraftLauncherConfiguration") = box
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    Private Sub Configure(path As String)
        Start()
        Xdo("windowfocus --sync " & Window & " type --delay 20 """ & path & """")
        Press("Configure")
        CloseMessage()
        ' WaitForExit returns False if the program is still running after 20 seconds.
        Assert.True(Program.WaitForExit(20000))
    End Sub

    <Fact>
    Public Sub StartShowsTheConfigurationWindow()
        Start()
        For Each name In {"Launcher Path:", "Configure", "Exit", "Delete old Configuration"}
            Assert.NotEqual("", Find(name))
        Next
    End Sub

    <Fact>
    Public Sub ConfigureSavesOnlyTheLastPath()
        Configure("/opt/games/launcher one.jar")
        Configure("/srv/other/launcher.exe")
        ' After two runs the file holds only the second path plus one newline, so each save
        ' replaces the earlier one.
        Assert.Equal("/srv/other/launcher.exe" & Environment.NewLine, IO.File.ReadAllText(IO.Path.Combine(Folder, "config.txt")))
    End Sub

    <Fact>
    Public Sub ExitEndsAndWritesNothing()
        Start()
        Press("Exit")
        Assert.True(Program.WaitForExit(20000))
        Assert.Empty(IO.Directory.GetFileSystemEntries(Folder))
    End Sub

    <Fact>
    Public Sub DeleteRemovesConfigAndBearsAMissingOne()
        Dim config = IO.Path.Combine(Folder, "config.txt")
        IO.File.WriteAllText(config, "/opt/games/launcher.jar")
        Start()
        Press("Delete old Configuration")
        CloseMessage()
        Assert.False(IO.File.Exists(config))
        Press("Delete old Configuration")
        CloseMessage()
        ' Still running after one second shows that deleting a config that no longer exists did
        ' not end the program.
        Assert.False(Program.WaitForExit(1000))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program is killed first so that it is not still using the folder when the folder is
        ' deleted.
        If Program IsNot Nothing AndAlso Not Program.HasExited Then Program.Kill()
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
