''' <summary>
''' The jobs that start another program: the restart (the exe itself, under Mono, clicked with
''' xdotool) and the module configurator.
''' </summary>
Public Class ProgramTests

    Shared Function Run(file As String, arguments As String) As String
        ' Standard output is redirected so that xdotool's and pgrep's results can be returned as
        ' text.
        Dim info As New ProcessStartInfo(file, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using started = Process.Start(info)
            ' Reading all output before WaitForExit keeps a child from blocking on a full pipe
            ' while this side waits for it to exit.
            Dim output = started.StandardOutput.ReadToEnd()
            started.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>The program's windows on the screen.</summary>
    Shared Function Windows() As String()
        ' xdotool prints one id per line for each visible window whose name matches the pattern.
        ' Empty lines are dropped.
        Return Run("xdotool", "search --onlyvisible --name ""^Static COM TCP""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>A window of the program that is not among those already known, waiting up to 20 s.</summary>
    Shared Function NewWindow(known As String()) As String
        Dim found As String = Nothing
        ' The lambda stores its pick in found, so after WaitUntil returns found holds the new
        ' window, or Nothing after 20 s.
        WaitUntil(Function()
                      found = Windows().Except(known).FirstOrDefault()
                      Return found IsNot Nothing
                  End Function, 20)
        Return found
    End Function

    <Fact>
    Public Sub Button11_RestartsTheProgramSavingItsSettings()
        Dim click As Drawing.Point
        Using form = Start()
            ' The click point is taken from a form shown in this process, relative to its client
            ' area, because xdotool moves relative to the target window.
            click = form.PointToClient(form.Button11.PointToScreen(New Drawing.Point(form.Button11.Width \ 2, form.Button11.Height \ 2)))
        End Using
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "senduniversal-restart")
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(dir)
        Dim built = AppDomain.CurrentDomain.BaseDirectory
        ' The exe and System.*.dll are copied to a fresh folder so that the restarted program
        ' writes its config.ini there, away from the test's own.
        For Each file In IO.Directory.GetFiles(built, "Senduniversal.exe").Concat(IO.Directory.GetFiles(built, "System.*.dll"))
            IO.File.Copy(file, IO.Path.Combine(dir, IO.Path.GetFileName(file)))
        Next
        Dim exe = IO.Path.Combine(dir, "Senduniversal.exe")

        Dim known = Windows()
        Dim first = Process.Start("mono", """" & exe & """")
        Try
            Dim window = NewWindow(known)
            Assert.NotNull(window)
            Run("xdotool", "mousemove --window " & window & " " & click.X & " " & click.Y & " click 1")
            ' Button11 must end the first process within 10 s. The folder's config.ini then has to
            ' hold the saved settings.
            Assert.True(first.WaitForExit(10000))
            Assert.Contains("Left=200", IO.File.ReadAllText(IO.Path.Combine(dir, "config.ini")))
            ' The first process is gone, so a window that was not there before is the new one's.
            Assert.NotNull(NewWindow(known))
            ' pgrep -f matches the whole command line, which contains the copy's path, so any
            ' output means a process of that copy is running.
            Assert.NotEqual("", Run("pgrep", "-f " & exe).Trim())
        Finally
            ' Runs even when an assertion fails, so no copy of the program is left on the screen.
            Run("pkill", "-f " & exe)
        End Try
    End Sub

    <Fact>
    Public Sub Button17_StartsTheConfiguratorFromPath()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "senduniversal-configurator")
        IO.Directory.CreateDirectory(dir)
        Dim marker = IO.Path.Combine(dir, "started")
        IO.File.Delete(marker)
        Dim tool = IO.Path.Combine(dir, "USR-M4-V2.3.4.102.exe")
        ' The script's only effect is to create the marker, which shows that Button17 launched it.
        IO.File.WriteAllText(tool, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Run("chmod", "+x " & tool)
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' The process's PATH is passed to the children it starts, so the program found is the
        ' script.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Try
            Using form = Start()
                form.Button17.PerformClick()
                ' The launch does not wait for the child, so the marker is polled for.
                Assert.True(WaitUntil(Function() IO.File.Exists(marker), 5))
            End Using
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
