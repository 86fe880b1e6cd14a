''' <summary>The server and the game, run as the stand-ins of stubs/.</summary>
Public Class ServerTests
    ''' <summary>
    ''' Reading MainModule can throw for a process that cannot be inspected or has already exited.
    ''' The Catch skips such processes instead of failing the whole search.
    ''' </summary>
    Private Shared Function Running(path As String) As Process()
        Return Process.GetProcesses().Where(Function(p)
                                                Try
                                                    Return p.ProcessName.Contains("xrEngine") AndAlso p.MainModule.FileName.Contains(path)
                                                Catch
                                                    Return False
                                                End Try
                                            End Function).ToArray()
    End Function

    ''' <summary>
    ''' Waits until exactly one dedicated server from this game folder is running, so none or a
    ''' second copy keeps it waiting, then returns that process.
    ''' </summary>
    Private Shared Function Server(game As String) As Process
        Until(Function() Running(game & "/bin/dedicated\xrEngine.exe").Length = 1)
        Return Running(game & "/bin/dedicated\xrEngine.exe")(0)
    End Function

    Private Shared Function Client(game As String) As Process
        Until(Function() Running(game & "/bin\xrEngine.exe").Length = 1)
        Return Running(game & "/bin\xrEngine.exe")(0)
    End Function

    ''' <summary>
    ''' Waits for the log to exist and be non-empty, because the file can appear before anything is
    ''' written to it.
    ''' </summary>
    Private Shared Function Log(file As String) As String
        Until(Function() IO.File.Exists(file) AndAlso IO.File.ReadAllText(file) <> "")
        Return IO.File.ReadAllText(file)
    End Function

    <Fact>
    Sub StartServer()
        Dim game = UseGame()
        Try
            Ui(Sub() Click(F1.Button1))
            Dim line = Ui(Function() F1.TextBox1.Text)
            ' The batch written on start has three lines: a rem naming the map, @echo off, and the
            ' launch line itself.
            Assert.Equal({"rem mp_firestation", "@echo off", line}, File.ReadAllLines(game & "/bin/Сервак.bat"))
            Dim p = Server(game)
            ' Mono's Process.Start drops the backslashes from the arguments.
            Assert.Equal(Mid(line, 23).Replace("\", "").Trim(), Log(game & "/bin/dedicated_xrEngine.exe.log").Trim())
            Ui(Sub()
                   ' While the server runs, Button1 is disabled, TextBox2 is read-only and Timer2
                   ' runs. The title is then expected to end in Mb.
                   Assert.False(F1.Button1.Enabled)
                   Assert.True(F1.TextBox2.ReadOnly)
                   Assert.True(F1.Timer2.Enabled)
               End Sub)
            Until(Function() Ui(Function() F1.Text.StartsWith("STALKER  ADMIN  v1.25  ") AndAlso F1.Text.EndsWith("Mb")))
            Ui(Sub() Scroll(F1.TrackBar13, 1))
            ' TrackBar13 at 1 maps to BelowNormal. Refresh drops the Process object's cached data
            ' before the class is read.
            p.Refresh()
            Assert.Equal(ProcessPriorityClass.BelowNormal, p.PriorityClass)
        Finally
            StopAll()
        End Try
    End Sub

    <Fact>
    Sub StartThroughTheController()
        Dim game = UseGame()
        Try
            ' Button9 writes both the batch and stalker_ccs.ini, which includes KickReason2=Abuse,
            ' and the server is still started with the firestation launch line.
            Ui(Sub() Click(F1.Button9))
            Assert.Contains("@echo off", File.ReadAllText(game & "/bin/Сервак.bat"))
            Assert.Contains("KickReason2=Abuse", File.ReadAllLines(game & "/bin/stalker_ccs.ini"))
            Server(game)
            Assert.Contains("-start server(mp_firestation/tdm/", Log(game & "/bin/dedicated_xrEngine.exe.log"))
            Ui(Sub() Assert.False(F1.Button1.Enabled))
            Until(Function() Ui(Function() F1.Text.EndsWith("Mb")))
            StopAll()
            ' A controller that starts the server a moment after it starts itself.
            File.WriteAllText(game & "/bin/late.exe", "#!/bin/sh" & vbLf & "sleep 0.5" & vbLf & "exec '" & game & "/bin/dedicated/xrEngine.exe' ""$@""" & vbLf)
            Process.Start("chmod", "+x '" & game & "/bin/late.exe'").WaitForExit()
            ' The late controller gets an ini copied from stalker_ccs.ini under its own base name.
            ' Button1 must still end up disabled although the server appears half a second after
            ' the controller.
            File.Copy(game & "/bin/stalker_ccs.ini", game & "/bin/late.ini")
            Ui(Sub() F1.TextBox7.Text = game & "\bin\late.exe")
            Ui(Sub() Click(F1.Button9))
            Ui(Sub() Assert.False(F1.Button1.Enabled))
        Finally
            StopAll()
        End Try
    End Sub

    <Fact>
    Sub StopServer()
        Dim game = UseGame()
        Ui(Sub() Click(F1.Button1))
        Dim p = Server(game)
        ' After Button11 the clipboard holds quit and a newline. Once the server exits, the
        ' controls and the plain title come back.
        Ui(Sub() Click(F1.Button11))
        Until(Function() p.HasExited)
        Ui(Sub()
               Assert.True(F1.Button1.Enabled)
               Assert.False(F1.TextBox2.ReadOnly)
               Assert.False(F1.Timer2.Enabled)
               Assert.Equal("STALKER  ADMIN v1.25", F1.Text)
           End Sub)
        Assert.Equal("quit" & vbNewLine, Clip())
    End Sub

    <Fact>
    Sub RestartAfterACrashTheWayItWasStarted()
        Dim game = UseGame()
        Try
            ' With Form6's CheckBox2 checked, a killed server is started again. This is checked
            ' once for a start through Button1 and once through Button9.
            Ui(Sub() WindowsApplication6.My.MyProject.Forms.Form6.CheckBox2.Checked = True)
            For Each name In {"Button1", "Button9"}
                Ui(Sub() Click(F1.Controls.Find(name, True)(0)))
                Dim first = Server(game)
                Until(Function() Ui(Function() F1.Button7.Enabled))
                Ui(Sub() Click(F1.Button2))
                Client(game)
                ' Crash text is put on the clipboard before the kill. After the restart, which
                ' shows as a server with a different Id, the clipboard is expected to be empty.
                Ui(Sub() My.Computer.Clipboard.SetText("fatal error" & vbNewLine & "stack trace:" & vbNewLine))
                first.Kill()
                Until(Function() Running(game & "/bin/dedicated\xrEngine.exe").Any(Function(p) p.Id <> first.Id))
                Until(Function() Ui(Function() F1.Text.EndsWith("Mb")))
                Ui(Sub() Assert.False(F1.Button1.Enabled))
                Assert.Equal("", Clip())
                StopAll()
            Next
        Finally
            Ui(Sub() WindowsApplication6.My.MyProject.Forms.Form6.CheckBox2.Checked = False)
            StopAll()
        End Try
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Sub CleanUpWhileTheServerRuns(keepScreens As Boolean)
        Dim game = UseGame()
        Dim logs = Directory.CreateDirectory(Path.Combine(game, "userdata", "logs")).FullName
        Dim shots = Path.Combine(game, "userdata", "Screenshots")
        For Each f In {logs & "/a.mdmp", logs & "/b.mdmp", shots & "/a.ltx", shots & "/b.ltx", shots & "/a.jpg", shots & "/b.jpg"}
            File.WriteAllText(f, "x")
        Next
        Try
            Ui(Sub()
                   ' With CheckBox46 and CheckBox47 checked and the three counters at 1, starting
                   ' the server removes the mdmp, ltx and jpg files. The jpg files reach the dated
                   ' screenshotsAll folder only when CheckBox49 is checked.
                   F1.CheckBox46.Checked = True : F1.CheckBox47.Checked = True : F1.CheckBox49.Checked = keepScreens
                   F1.NumericUpDown17.Value = 1 : F1.NumericUpDown19.Value = 1 : F1.NumericUpDown20.Value = 1
                   Click(F1.Button1)
               End Sub)
            Until(Function() Directory.GetFiles(shots, "*.jpg").Length = 0)
            Assert.Empty(Directory.GetFiles(logs, "*.mdmp"))
            Assert.Empty(Directory.GetFiles(shots, "*.ltx"))
            Dim kept = game & "/userdata\screenshotsAll\" & CStr(Today)
            Assert.Equal(keepScreens, File.Exists(kept & "\a.jpg") AndAlso File.Exists(kept & "\b.jpg"))
        Finally
            StopAll()
        End Try
    End Sub

    <Fact>
    Sub ServerCoresAndPriority()
        Dim game = UseGame()
        Try
            Ui(Sub() Click(F1.Button1))
            Dim p = Server(game)
            Ui(Sub()
                   ' CheckBox38 is flipped from whatever it was, so the test does not depend on
                   ' its starting value. TrackBar13 at 3 gives AboveNormal, and the server keeps
                   ' running.
                   F1.CheckBox38.Checked = Not F1.CheckBox38.Checked
                   Scroll(F1.TrackBar13, 3)
                   Assert.Equal("Приоритет выше нормы", F1.GroupBox37.Text)
               End Sub)
            p.Refresh()
            Assert.Equal(ProcessPriorityClass.AboveNormal, p.PriorityClass)
            Ui(Sub() Assert.False(F1.Button1.Enabled))
        Finally
            StopAll()
        End Try
    End Sub

    <Fact>
    Sub TheGame()
        Dim game = UseGame()
        Try
            Ui(Sub() Click(F1.Button2))
            Dim p = Client(game)
            Ui(Sub()
                   ' Button7 stays disabled while the game runs. TrackBar2 at 4 gives High
                   ' priority.
                   Assert.False(F1.Button7.Enabled)
                   Scroll(F1.TrackBar2, 4)
                   Assert.Equal("Приоритет высокий", F1.GroupBox49.Text)
               End Sub)
            p.Refresh()
            Assert.Equal(ProcessPriorityClass.High, p.PriorityClass)
            p.Kill()
            ' After a kill, Button7 comes back and Timer3 stops. Button3 also launches the game,
            ' but with Timer3 running.
            Until(Function() Ui(Function() F1.Button7.Enabled AndAlso Not F1.Timer3.Enabled))

            Ui(Sub() Click(F1.Button3))
            p = Client(game)
            Ui(Sub() Assert.True(F1.Timer3.Enabled))
            p.Kill()
            Until(Function() Ui(Function() F1.Button7.Enabled))

            Ui(Sub() Click(F1.Button21))
            Client(game)
            Assert.Equal("-fsltx ..\fsgame.ltx -start client(127.0.0.1/port=5447/Name=Strelok)", Log(game & "/bin_xrEngine.exe.log").Trim())
            Ui(Sub() Assert.False(F1.Button7.Enabled))
        Finally
            StopAll()
        End Try
    End Sub

    <Fact>
    Sub ServerAndGameRunningAtStartAreTracked()
        Dim game = UseGame()
        Try
            ' Server and game are started outside the program before Restart. The new start must
            ' find both and show them as running through Button1, Button7, Timer2 and Timer3.
            Process.Start(game & "/bin/dedicated/xrEngine.exe", "-i")
            Process.Start(game & "/bin/xrEngine.exe")
            Server(game) : Client(game)
            Restart()
            Ui(Sub()
                   Assert.False(F1.Button1.Enabled)
                   Assert.True(F1.Timer2.Enabled)
                   Assert.False(F1.Button7.Enabled)
                   Assert.True(F1.Timer3.Enabled)
               End Sub)
        Finally
            StopAll()
        End Try
    End Sub
End Class
