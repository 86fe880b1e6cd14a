' Starts, watches and stops a dedicated game server process, and starts the game client, keeping
' their process IDs in ProcessUser and ProcessGame. Button1 and Button9 start the server, record
' the launch method in Started, and call BlockOn, which locks the settings controls and starts
' Timer2. On each tick Timer2 trims log, config and screenshot files, re-applies CPU affinity,
' shows the server's memory in the title, and detects when the server has gone. When the server is
' gone, Timer2 either restarts it the same way it was launched or calls BlockOff. BlockOnGame and
' BlockOffGame do the same bookkeeping for the client, and Prioritet maps TrackBar13 to a process
' priority.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses a colour from text of the form "xxxxx12,34,56)" into TextBox11's text colour, and
    ''' uses white for empty text.
    ''' </summary>
    Sub PravileColor(ByVal a)

        If a = "" Then
            TextBox11.ForeColor = Color.White
            Exit Sub
        End If

        ' Skips the first five characters; the rest must hold at least two commas for the Mid
        ' lengths below to be valid.
        Dim s1 = Mid(a, 6, Len(a))
        Dim PozR = Val(Mid(s1, 1, InStr(s1, ",") - 1))

        Dim s2 = Mid(s1, InStr(s1, ",") + 1, Len(s1))
        Dim PozG = Val(Mid(s2, 1, InStr(s2, ",") - 1))

        Dim s3 = Mid(s2, InStr(s2, ",") + 1, Len(s2))
        ' Drops the last character, which closes the list, before Val reads the blue number.
        Dim PozB = Val(Mid(s3, 1, Len(s3) - 1))


        ' RGB puts its first argument in the low byte, while FromArgb reads the low byte as blue,
        ' so blue is passed first. For "xxxxx12,34,56)" this gives R=12, G=34, B=56, opaque.
        TextBox11.ForeColor = Color.FromArgb(255, Color.FromArgb(RGB(PozB, PozG, PozR)))
    End Sub


    ''' <summary>
    ''' Runs while the server is marked as running, because BlockOn enables this timer and BlockOff
    ''' disables it. Nothing is done while the base folder in TextBox22 is empty.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If TextBox22.Text = "" Then Exit Sub

        On Error Resume Next

        Dim allFolder, dayFolder, Path As String

        ' Files are deleted through FileIO.FileSystem: Mono's My.Computer.FileSystem.DeleteFile with
        ' these options looks for a folder of that name instead.
        If CheckBox46.Checked = True Then
            Path = TextBox22.Text & "\logs"
            If My.Computer.FileSystem.DirectoryExists(Path) Then
                ' Once the number of dump files under logs exceeds the limit, all of them are
                ' deleted, not only the surplus. With a limit of 5 and 6 files, all 6 go.
                If My.Computer.FileSystem.GetFiles(Path, FileIO.SearchOption.SearchAllSubDirectories, New String() {"*.mdmp"}).Count > NumericUpDown17.Value Then
                    For Each foundFile As String In My.Computer.FileSystem.GetFiles(Path, FileIO.SearchOption.SearchAllSubDirectories, New String() {"*.mdmp"})
                        FileIO.FileSystem.DeleteFile(foundFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    Next

                End If
            End If
        End If

        If CheckBox47.Checked = True Then

            ' Mid from 1 for the full length yields the whole of TextBox6, so Path is that folder.
            Path = Mid(TextBox6.Text, 1, Len(TextBox6.Text))
            If My.Computer.FileSystem.DirectoryExists(Path) = True Then

                If My.Computer.FileSystem.GetFiles(Path, FileIO.SearchOption.SearchAllSubDirectories, New String() {"*.ltx"}).Count > NumericUpDown19.Value Then
                    For Each foundFile As String In My.Computer.FileSystem.GetFiles(Path, FileIO.SearchOption.SearchAllSubDirectories, New String() {"*.ltx"})
                        FileIO.FileSystem.DeleteFile(foundFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    Next
                End If

                'Скрином
                If My.Computer.FileSystem.GetFiles(Path, FileIO.SearchOption.SearchAllSubDirectories, New String() {"*.jpg"}).Count > NumericUpDown20.Value Then
                    ' Form2 is disposed each time the screenshot limit is exceeded, whether the
                    ' screenshots are then deleted or moved.
                    Form2.Dispose()
                    If CheckBox49.Checked = False Then
                        For Each foundFile As String In My.Computer.FileSystem.GetFiles(Path, FileIO.SearchOption.SearchAllSubDirectories, New String() {"*.jpg"})
                            FileIO.FileSystem.DeleteFile(foundFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                        Next
                    Else

                        allFolder = TextBox22.Text & "\screenshotsAll"
                        ' Screenshots are grouped by the current date as text, and MoveFile
                        ' overwrites a same-named file already in that day's folder.
                        dayFolder = TextBox22.Text & "\screenshotsAll\" & Today

                        If My.Computer.FileSystem.DirectoryExists(allFolder) = False Then My.Computer.FileSystem.CreateDirectory(allFolder)

                        If My.Computer.FileSystem.DirectoryExists(dayFolder) = False Then My.Computer.FileSystem.CreateDirectory(dayFolder)

                        For Each foundFile As String In My.Computer.FileSystem.GetFiles(Path, FileIO.SearchOption.SearchAllSubDirectories, New String() {"*.jpg"})
                            My.Computer.FileSystem.MoveFile(foundFile, dayFolder & "\" & My.Computer.FileSystem.GetName(foundFile), True)
                        Next

                    End If

                End If

            End If
        End If

        ' cpuval holds the affinity that BlockOn read, so any later change to the server's
        ' affinity makes this call cpuUp(True) again.
        If Process.GetProcessById(ProcessUser).ProcessorAffinity.ToInt32 <> cpuval Then cpuUp(True)

        ' Errors from the file steps and the affinity check must not count as the server having
        ' exited.
        Err.Clear()

        On Error Resume Next
        ' The title shows the peak working set in whole megabytes. For example, 536870912 bytes /
        ' 1024 / 1024 gives 512, and Str adds a leading space.
        Me.Text = "STALKER  ADMIN  " + ver + "  " + Str(Int(Process.GetProcessById(ProcessUser).PeakWorkingSet64 / 1024 / 1024)) + "Mb"
        ' Under Mono a process this program started still answers after it has gone; HasExited tells.
        If Process.GetProcessById(ProcessUser).HasExited Then Err.Raise(5)

        ' Any error from the title update or from the HasExited check means the server process is
        ' gone.
        If Err.Number <> 0 Then

            Err.Clear()

            If ProcessGame <> 0 Then

                On Error Resume Next

                Dim probe = Process.GetProcessById(ProcessGame).PeakWorkingSet64

                If Err.Number <> 0 Then

                    ' When the client is also gone, only the client state is reset on this tick.
                    ' ProcessGame is then 0, so the next tick goes on to handle the server.
                    BlockOffGame()

                    Exit Sub

                End If
            End If


            ' Both conditions are always evaluated, since And does not short-circuit. Clearing the
            ' clipboard keeps the same crash text from triggering a second restart.
            If InStr(My.Computer.Clipboard.GetText, "stack trace:") <> 0 And Form6.CheckBox2.Checked Then

                My.Computer.Clipboard.Clear()

                ' Started records how the server was launched: 1 by Process.Start (Button1), 2
                ' through the TextBox7 launcher (Button9). The restart repeats that same way, from
                ' TextBox5 as they do (Button2 moves the current folder to the game's root).
                My.Computer.FileSystem.CurrentDirectory = TextBox5.Text
                Select Case Started

                    Case 1

                        Process.GetProcessById(ProcessUser).Dispose()
                        Process.GetProcessById(ProcessUser).Kill()

                        ' The kill fails when the process has already exited, and that error must
                        ' not carry over to the new start.
                        Err.Clear()

                        ' The first 22 characters of TextBox1 are dropped, and the rest is passed
                        ' as the server's arguments. This matches Button1.
                        ProcessUser = Process.Start("dedicated\xrEngine.exe", Mid(TextBox1.Text, 23, Len(TextBox1.Text))).Id


                    Case 2
                        Process.GetProcessById(ProcessUser).Dispose()

                        Process.GetProcessById(ProcessUser).Kill()

                        Err.Clear()

                        ' Shell returns the launcher's ID, not the server's, so the server is then
                        ' found by scanning for dedicated\xrEngine.exe. Shell waits up to two
                        ' seconds for the launcher, so the server it starts is there for the scan.
                        Shell(TextBox7.Text & " /wait " & TextBox1.Text, AppWinStyle.NormalFocus, True, 2000)

                        Dim Proccesses() As Process = Process.GetProcesses

                        ' If no matching process is found, ProcessUser stays 0. When several
                        ' match, the last one wins.
                        ProcessUser = 0

                        Dim stro

                        For i As Integer = 0 To Proccesses.Length - 1

                            stro = Proccesses(i).ProcessName

                            If InStr(UCase(stro), UCase("xrEngine")) <> 0 Then

                                If InStr(Process.GetProcessById(Proccesses(i).Id).MainModule.FileName, "dedicated\xrEngine.exe") <> 0 Then

                                    ProcessUser = Proccesses(i).Id

                                End If

                            End If

                        Next

                End Select

                ' Started keeps its value, so a later crash restarts the server the same way
                ' again.
                Exit Sub

            Else

                ' The server is gone with no restart requested, so the running state is reset and
                ' the controls are unlocked.
                BlockOff()

            End If

        End If

    End Sub

    Private Sub TrackBar13_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar13.Scroll
        Prioritet()
    End Sub

    ''' <summary>
    ''' Maps TrackBar13 values 1 to 4 to a label and a priority class, from below normal through
    ''' high; other values change nothing. Without a running server only the label is updated.
    ''' </summary>
    Sub Prioritet()

        Select Case TrackBar13.Value - 1
            Case 0
                GroupBox37.Text = "Приоритет ниже нормы"
            Case 1
                GroupBox37.Text = "Приоритет в норме"
            Case 2
                GroupBox37.Text = "Приоритет выше нормы"

            Case 3
                GroupBox37.Text = "Приоритет высокий"

        End Select

        If ProcessUser = 0 Then Exit Sub

        On Error Resume Next

        Select Case TrackBar13.Value - 1
            Case 0
                Process.GetProcessById(ProcessUser).PriorityClass = ProcessPriorityClass.BelowNormal

            Case 1
                Process.GetProcessById(ProcessUser).PriorityClass = ProcessPriorityClass.Normal

            Case 2
                Process.GetProcessById(ProcessUser).PriorityClass = ProcessPriorityClass.AboveNormal

            Case 3
                Process.GetProcessById(ProcessUser).PriorityClass = ProcessPriorityClass.High

        End Select

        ' A failure to set the priority is taken to mean the server process no longer exists.
        If Err.Number <> 0 Then
            BlockOff()
        End If

    End Sub

    ''' <summary>
    ''' Resets the server state through BlockOff when ProcessUser no longer names a live process.
    ''' </summary>
    Sub activeteprocces()

        On Error Resume Next
        Dim link = Process.GetProcessById(ProcessUser)

        If Err.Number <> 0 Then
            BlockOff()
        End If
    End Sub


    ''' <summary>
    ''' Errors from Dispose and Kill are ignored, so the state is reset even when the server has
    ''' already exited. After that, CommandServ is set to "quit" before VervUpr is called.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        On Error Resume Next
        Process.GetProcessById(ProcessUser).Dispose()
        Process.GetProcessById(ProcessUser).Kill()

        BlockOff()

        CommandServ = "quit"
        VervUpr()

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        ' Only one server is tracked at a time, and the launcher path in TextBox7 must exist.
        If (ProcessUser <> 0) Then Exit Sub
        If My.Computer.FileSystem.FileExists(TextBox7.Text) = False Then
            Exit Sub
        End If

        SaveBat()
        SaveIniKontroler()

        On Error Resume Next
        My.Computer.FileSystem.CurrentDirectory = TextBox5.Text

        ' The launcher starts the server a moment later; Shell waits up to two seconds for it, so
        ' the scan below finds the server.
        Shell(TextBox7.Text & " /wait " & TextBox1.Text, AppWinStyle.NormalFocus, True, 2000)

        Dim proccesses() As Process = Process.GetProcesses
        Dim i
        Dim stro

        ProcessUser = 0

        For i = 0 To proccesses.Length - 1

            stro = proccesses(i).ProcessName

            If InStr(UCase(stro), UCase("xrEngine")) <> 0 Then

                If InStr(Process.GetProcessById(proccesses(i).Id).MainModule.FileName(), "dedicated\xrEngine.exe") <> 0 Then

                    ProcessUser = proccesses(i).Id

                End If

            End If

        Next


        ' Err holds the last error raised since On Error Resume Next, including from the folder
        ' change and the process scan. Any such error leaves ProcessUser at 0 and shows the
        ' message.
        If Err.Number <> 0 Then
            ProcessUser = 0
            MsgBox(Err.Description)
            Exit Sub
        End If

        ' Records the launcher start, so Timer2 repeats it on a crash restart.
        Started = 2

        BlockOn()

        Prioritet()

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Exits only when both conditions hold. An empty folder is also stopped by the
        ' DirectoryExists check below.
        If ProcessUser <> 0 And TextBox5.Text = "" Then Exit Sub
        If My.Computer.FileSystem.DirectoryExists(TextBox5.Text) = False Then Exit Sub

        SaveBat()


        My.Computer.FileSystem.CurrentDirectory = TextBox5.Text


        On Error Resume Next

        ' The relative exe path is resolved against the current directory set just above.
        ProcessUser = Process.Start("dedicated\xrEngine.exe", Mid(TextBox1.Text, 23, Len(TextBox1.Text))).Id

        If Err.Number <> 0 Then
            ProcessUser = 0
            MsgBox(Err.Description)
            Exit Sub
        End If

        Started = 1

        BlockOn()

        Prioritet()

        ' Later code must not see an error left over from this start.
        Err.Clear()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next

        If ProcessGame <> 0 Then
            ' A client that is already tracked is brought to the front instead of starting a
            ' second one. If activation fails, the stale ID is cleared and a new start follows.
            AppActivate(ProcessGame)

            If Err.Number <> 0 Then
                BlockOffGame()
            Else
                Exit Sub
            End If

        End If

        Err.Clear()

        If TextBox5.Text <> "" Then
            ' Drops the last four characters of TextBox5 to reach the parent folder. For example,
            ' "C:\Game\dir" becomes "C:\Game".
            My.Computer.FileSystem.CurrentDirectory = Mid(TextBox5.Text, 1, Len(TextBox5.Text) - 4)
            ' Shell without waiting returns the new process ID, which is kept as the client.
            If My.Computer.FileSystem.FileExists("bin\xrEngine.exe") = True Then ProcessGame = Shell("bin\xrEngine.exe", AppWinStyle.NormalFocus, False, -1)
        End If

        ' Without a client exe nothing was started, and the state stays as it is.
        If Err.Number <> 0 Then
            BlockOffGame()
            MsgBox(Err.Description)
        ElseIf ProcessGame <> 0 Then
            BlockOnGame()
        End If

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next

        If ProcessGame <> 0 Then
            AppActivate(ProcessGame)

            If Err.Number <> 0 Then
                BlockOffGame()
            Else
                Exit Sub
            End If

        End If

        ' Setting Err.Number to 0 clears earlier errors, as Err.Clear does.
        Err.Number = 0

        If TextBox8.Text <> "" Then
            If My.Computer.FileSystem.FileExists(TextBox8.Text) = True Then
                My.Computer.FileSystem.CurrentDirectory = TextBox5.Text

                ProcessGame = Shell(TextBox8.Text, AppWinStyle.NormalFocus, False, -1)

            End If

        End If

        Dim Proccesses() As Process = Process.GetProcesses
        ' The ID returned by Shell is discarded, and the scan decides which process is the client.
        ' It also finds a client that was started some other way.
        ProcessGame = 0
        Dim i As Integer
        Dim Stro

        For i = 0 To Proccesses.Length - 1
            Stro = Proccesses(i).ProcessName

            If InStr(UCase(Stro), UCase("xrEngine")) <> 0 Then
                If InStr(Process.GetProcessById(Proccesses(i).Id).MainModule.FileName, "bin\xrEngine.exe") <> 0 Then
                    ProcessGame = Proccesses(i).Id
                    ' BlockOnGame runs once for each matching process, and the last match stays in
                    ' ProcessGame.
                    BlockOnGame()
                End If

            End If

        Next

        If Err.Number <> 0 Then
            BlockOffGame()
            MsgBox(Err.Description)
        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Locks Button7, applies the client's CPU affinity and priority through gcpuUp and GPrioritet,
    ''' and starts Timer3.
    ''' </summary>
    Sub BlockOnGame()
        Button7.Enabled = False

        gcpuUp(True)
        GPrioritet()

        Timer3.Enabled = True

    End Sub

    ''' <summary>
    ''' Reverses BlockOnGame and forgets the client ID, so Button2 and Button3 will start a new
    ''' client.
    ''' </summary>
    Sub BlockOffGame()

        Button7.Enabled = True

        Timer3.Enabled = False
        ProcessGame = 0

        Exit Sub
    End Sub

    ''' <summary>
    ''' Does nothing without a server ID, so callers whose start failed leave the form unlocked.
    ''' </summary>
    Sub BlockOn()

        If ProcessUser = 0 Then
            Exit Sub
        End If

        Timer2.Enabled = True
        TrackBar13.Enabled = True
        Button4.Enabled = False
        Button6.Enabled = False
        TextBox2.ReadOnly = True
        TextBox3.ReadOnly = True
        TextBox9.ReadOnly = True
        ' The second tab page stays disabled while the server runs. BlockOff re-enables it only
        ' when a launcher path is set.
        TabControl1.GetControl(1).Enabled = False

        Button1.Enabled = False
        Button29.Enabled = False
        Button27.Enabled = False

        ' cpuval is the affinity read before cpuUp(True) runs. Timer2 compares the current
        ' affinity against it.
        cpuval = Process.GetProcessById(ProcessUser).ProcessorAffinity.ToInt32
        cpuUp(True)

        If CheckBox48.Checked = True Then
            Timer4.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Clears the server ID and launch method, stops Timer2 and Timer4, and unlocks the controls
    ''' that BlockOn locked. TrackBar13 stays enabled.
    ''' </summary>
    Sub BlockOff()

        ProcessUser = 0
        Started = 0

        Timer2.Enabled = False

        Button4.Enabled = True
        Button6.Enabled = True
        TextBox2.ReadOnly = False
        TextBox3.ReadOnly = False
        TextBox9.ReadOnly = False
        Button29.Enabled = True
        Button1.Enabled = True
        Button27.Enabled = True
        Timer4.Enabled = False

        ' Resets the title, dropping the memory figure that Timer2 adds.
        Text = "STALKER  ADMIN " + ver

        If TextBox7.Text <> "" Then TabControl1.GetControl(1).Enabled = True


    End Sub

    ''' <summary>
    ''' Shows Form3 offset 30 pixels right of and 100 pixels below this form.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click

        Form3.Left = Me.Left + 30
        Form3.Top = Me.Top + 100

        Form3.Visible = True
    End Sub

End Class
