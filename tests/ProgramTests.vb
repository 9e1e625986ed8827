Imports Xunit

' Starts the built programs under mono, as a user runs them; DISPLAY must name a running X server.
Public Class ProgramTests
    ''' <summary>
    ''' Four levels above the test output directory; each program path and the stubs folder are
    ''' resolved from here.
    ''' </summary>
    Private Shared ReadOnly Root As String = IO.Path.GetFullPath(IO.Path.Combine(AppContext.BaseDirectory, "../../../../"))

    Private Shared Function StartMono(exe As String, ParamArray args() As String) As Process
        Dim info As New ProcessStartInfo("mono") With {.RedirectStandardOutput = True}
        info.ArgumentList.Add(IO.Path.Combine(Root, exe))
        For Each arg In args
            info.ArgumentList.Add(arg)
        Next
        ' Puts Root/stubs ahead of the inherited PATH, so commands the program starts are looked
        ' up there first.
        info.Environment("PATH") = IO.Path.Combine(Root, "stubs") & ":" & info.Environment("PATH")
        Return Process.Start(info)
    End Function

    Private Shared Function Xdotool(args As String) As String
        Using p = Process.Start(New ProcessStartInfo("xdotool", args) With {.RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub DisplayWarningRunsUntilOkIsPressed()
        Using p = StartMono("001_DisplayWarning/src/bin/Debug/net48/DisplayWarning.exe")
            ' The --sync flag makes xdotool wait until a visible window with any name exists; its
            ' first output line is that window's id.
            Dim window = Xdotool("search --sync --onlyvisible --name .").Split(ControlChars.Lf)(0)
            ' The program must still be running after a second, before any key is sent.
            Assert.False(p.WaitForExit(1000))
            ' Up to 20 focus-and-Return rounds of 500 ms each, about ten seconds, before the
            ' assertions run.
            For tries = 1 To 20
                Xdotool("windowfocus --sync " & window)
                Xdotool("key Return")
                If p.WaitForExit(500) Then Exit For
            Next
            Assert.True(p.HasExited)
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub LaunchDeskPropOpensTheThemeUnderAQuotedFolderSplitAtSpaces()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & " themes/")
        IO.Directory.CreateDirectory(folder & "LDN Theme")
        IO.File.WriteAllText(folder & "LDN Theme/ldn.theme", "")
        ' When the temp path has no spaces, the only space is in " themes/", so this yields two
        ' halves.
        Dim halves = folder.Split(" "c)
        ' Passes the folder as two arguments, for example ["/tmp/x.y] and [themes/"], so the
        ' program must rejoin them.
        Using p = StartMono("002_LaunchDeskProp/src/bin/Debug/net48/LaunchDeskProp.exe", Chr(34) & halves(0), halves(1) & Chr(34))
            ' ReadToEnd returns only once the program closes standard output.
            Assert.Equal("OpenTheme: " & folder & "LDN Theme/ldn.theme", p.StandardOutput.ReadToEnd().Trim())
        End Using
        IO.Directory.Delete(folder, True)
    End Sub
End Class
