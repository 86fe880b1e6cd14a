' Keeps the game server's world settings in step with the form's controls and handles the map
' rotation file. Each setting handler acts only while actives is 1: it puts the new value into the
' shared statusrezult, calls statusworld to rewrite that key's line in all_server_settings.ltx
' under the TextBox22 folder, fills CommandServ and then calls VervUpr. statusworld also reads a
' key back through the same statusrezult field, so a caller sets it before a save and reads it
' right after a load. TestServAndGame records the ids of running xrEngine processes, and a nonzero
' ProcessUser blocks both settings writes and map editing. loadmaps fills Form5's list from
' maprot_list.ltx, and writemaps inserts the chosen map's entry into a given file.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Id of the running client xrEngine process, set by TestServAndGame; 0 means none was found.
    ''' </summary>
    Dim ProcessGame
    ''' <summary>
    ''' statusrezult carries values into and out of statusworld, status enables its read path,
    ''' actives gates the setting handlers, and localhost and nick prefill Form6.
    ''' </summary>
    Public Shared nick, actives, localhost, ver, status, statusrezult
    ''' <summary>
    ''' Map name taken from ComboBox1 in Button29_Click and written by writemaps together with its
    ''' MapInfo ver value.
    ''' </summary>
    Dim map

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Checks every running process whose name contains xrEngine in any letter case, then tells
    ''' them apart by executable path: dedicated\xrEngine.exe is the server and bin\xrEngine.exe is
    ''' the client, and each found process triggers its own Block routine.
    ''' </summary>
    Sub TestServAndGame()
        Dim processes As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcesses
        ' Both ids are reset before the scan, so an exited process leaves 0; with several matches
        ' the last one listed wins.
        ProcessUser = 0
        ProcessGame = 0
        For j As Integer = 0 To processes.Length - 1
            Dim processs As Object = processes(j).ProcessName
            If InStr(UCase(processs), UCase("xrEngine")) Then
                ' InStr returns a 1-based position or 0, and any nonzero position counts as True
                ' here.
                If InStr(System.Diagnostics.Process.GetProcessById(processes(j).Id).MainModule.FileName, "dedicated\xrEngine.exe") Then
                    ProcessUser = processes(j).Id
                    BlockOn()
                    Prioritet()
                End If
                If InStr(System.Diagnostics.Process.GetProcessById(processes(j).Id).MainModule.FileName, "bin\xrEngine.exe") Then
                    ProcessGame = processes(j).Id
                    BlockOnGame()
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens the map editor only when no server is running and both folder boxes are filled; if
    ''' maprot_list.ltx is missing, Form5 opens with whatever ListBox2 held before and map is left
    ''' unchanged.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click

        If ProcessUser <> 0 Then
            MsgBox("Не могу редактировать maprot_list.ltx если запушен серв")
            Exit Sub
        End If
        If TextBox6.Text = "" Then
            MsgBox("Нет папки screensots")
            Exit Sub
        End If
        Dim filed
        If TextBox22.Text <> "" Then
            filed = TextBox22.Text & "\maprot_list.ltx"
        Else
            Exit Sub
        End If
        If My.Computer.FileSystem.FileExists(filed) Then
            loadmaps(filed)
            map = ComboBox1.Items(ComboBox1.SelectedIndex)
        End If
        Form5.Top = Me.Top + 130
        Form5.Left = Me.Left + 55
        Form5.Visible = True
    End Sub
    ''' <summary>
    ''' Adds one ListBox2 entry per matching line in file order, with duplicates kept; for example
    ''' "sv_addmap mapa/ver=2" gives "mapa".
    ''' </summary>
    Sub loadmaps(ByVal filedd)
        Form5.ListBox2.Items.Clear()
        FileOpen(5, filedd, OpenMode.Input)
        While Not EOF(5)
            Dim line = LineInput(5)
            If InStr(line, "sv_addmap ") Then
                ' Character 11 is the first one after "sv_addmap " (10 characters). The map name
                ' is the text before the first "/", or all of it when there is none.
                Dim commandos = Mid(line, 11, Len(line))
                Form5.ListBox2.Items.Add(Mid(commandos, 1, InStr(commandos & "/", "/") - 1))
            End If
        End While
        FileClose(5)
    End Sub
    ''' <summary>
    ''' Builds filers.tmp with the new "sv_addmap &lt;map&gt;/ver=&lt;ver&gt;" line first, then
    ''' replaces the original with it. Existing lines for the same map stay, and an empty source
    ''' gives an empty result with no entry, since the loop never runs.
    ''' </summary>
    Sub writemaps(ByVal filers)
        Dim writecommand = 0
        Dim writeok = 0
        FileOpen(4, filers + ".tmp", OpenMode.Output)
        FileOpen(5, filers, OpenMode.Input)
        While Not EOF(5)
            Dim line = LineInput(5)
            ' The map entry goes before the first line, which is copied too, blank or not; every
            ' later line is copied unchanged.
            If line = "" And writeok = 0 And writecommand = 0 Then
                writeok = 1
                PrintLine(4, "sv_addmap " + map + "/ver=" + MapInfo(map, "ver"))
            End If
            If writeok = 0 Then
                If writecommand > 0 Then
                    PrintLine(4, line)
                Else
                    PrintLine(4, "sv_addmap " + map + "/ver=" + MapInfo(map, "ver"))
                    PrintLine(4, line)
                End If
                writecommand += 1
            Else
                PrintLine(4, line)
            End If
        End While
        FileClose(5)
        FileClose(4)
        ' The original is deleted first because Rename fails when the target name already exists.
        Kill(filers)
        Rename(filers + ".tmp", filers)
    End Sub
    ''' <summary>
    ''' Places Form6 under GroupBox15, prefilled with localhost and nick, then grows its height from
    ''' 0 to 249 one pixel per step with no delay between steps.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Form6.Top = Me.Top + GroupBox15.Top + 150
        Form6.Left = Me.Left + GroupBox15.Left + 2
        Form6.Width = 150
        Form6.Height = 0
        Form6.TextBox1.Text = localhost
        Form6.TextBox2.Text = nick
        Form6.Visible = True
        For i As Integer = 0 To 249
            Form6.Height = i
        Next
    End Sub
    ''' <summary>
    ''' Loads or saves one key line of all_server_settings.ltx, with parametr as the key text
    ''' including its trailing space and statusrezult as the value. With saveporametr False the
    ''' value is read into statusrezult; with True it is written from statusrezult, and the value
    ''' "kill_text" removes the key instead.
    ''' </summary>
    Sub statusworld(ByVal parametr, ByVal saveporametr)
        ' With the server running nothing happens and statusrezult keeps its current value.
        If ProcessUser <> 0 Then
            Exit Sub
        End If
        ' Reads go ahead only while status is set; saves always go on.
        If saveporametr = False And status = False Then
            statusrezult = ""
            Exit Sub
        End If
        If TextBox22.Text = "" Then
            statusrezult = ""
            Exit Sub
        End If
        ' Unlike the guards above, a missing TextBox6 folder exits without clearing statusrezult.
        If My.Computer.FileSystem.DirectoryExists(TextBox6.Text) = False Then
            Exit Sub
        End If
        Dim line
        Dim filess = TextBox22.Text & "\all_server_settings.ltx"
        If My.Computer.FileSystem.FileExists(filess) = False And saveporametr = False Then
            statusrezult = ""
            Exit Sub
        End If
        ' From here on, a file error closes both files and leaves the settings file as it was.
        On Error GoTo Oshibka
        If saveporametr = False And parametr <> "" Then
            statusrezult = ""
            FileOpen(6, filess, OpenMode.Input)
            While Not EOF(6)
                line = LineInput(6)
                If InStr(UCase(line), UCase(parametr)) Then
                    ' The value is whatever follows the key's length, and the last matching line
                    ' wins; for "sv_vote_time " (13 characters) and the line "sv_vote_time 30",
                    ' Mid starts at 14 and gives "30".
                    statusrezult = Mid(line, Len(parametr) + 1, Len(line))
                End If
            End While
            FileClose(6)
            Exit Sub
        ElseIf saveporametr = True And parametr <> "" And statusrezult <> "kill_text" Then
            ' A missing file is created empty so the copy loop below has something to read.
            If My.Computer.FileSystem.FileExists(filess) = False Then
                FileOpen(7, filess, OpenMode.Output)
                FileClose(7)
            End If
            Dim zam = 0
            FileOpen(7, filess & ".tmp", OpenMode.Output)
            FileOpen(6, filess, OpenMode.Input)
            While Not EOF(6)
                line = LineInput(6)
                ' Here the match is case-sensitive, unlike the read path; every matching line is
                ' replaced with the new value.
                If InStr(line, parametr) Then
                    zam = 1
                    PrintLine(7, parametr + statusrezult)
                Else
                    PrintLine(7, line)
                End If
            End While
            ' No existing line held the key, so it is appended at the end.
            If zam = 0 Then
                PrintLine(7, parametr + statusrezult)
            End If
            FileClose(6)
            FileClose(7)
            Kill(filess)
            Rename(filess & ".tmp", filess)
            Exit Sub
        ElseIf saveporametr = True And parametr <> "" And statusrezult = "kill_text" Then

            If My.Computer.FileSystem.FileExists(filess) = False Then
                Exit Sub
            End If
            Dim zam = 0
            FileOpen(7, filess & ".tmp", OpenMode.Output)
            FileOpen(6, filess, OpenMode.Input)
            While Not EOF(6)
                line = LineInput(6)
                ' InStr returns 0 when the key is absent, and 0 equals False, so only lines
                ' without the key are copied.
                If InStr(line, parametr) = False Then
                    PrintLine(7, line)
                End If
            End While
            FileClose(6)
            FileClose(7)
            Kill(filess)
            Rename(filess & ".tmp", filess)
        End If
        Exit Sub
Oshibka:
        FileClose(6, 7)
    End Sub
    Private Sub CheckBox35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox35.CheckedChanged
        If actives = 1 Then
            If CheckBox35.Checked = True Then
                ' Checkboxes are stored and sent as "1" or "0".
                statusrezult = "1"
            Else
                statusrezult = "0"
            End If
            CommandServ = "sv_vote_participants " + statusrezult
            statusworld("sv_vote_participants ", True)
            VervUpr()
        End If
    End Sub
    Private Sub TrackBar14_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar14.Scroll
        If actives = 1 Then
            ' The slider's percent becomes a fraction; Str always uses a period as decimal
            ' separator and puts a leading space before non-negative numbers, which LTrim strips.
            statusrezult = LTrim(Str(TrackBar14.Value / 100))
            GroupBox24.Text = "Процент голосов " & LTrim(Str(TrackBar14.Value)) & "%"
            ' CommandServ is built after this call, so it sends whatever value statusworld left in
            ' statusrezult.
            statusworld("sv_vote_quota ", True)
            CommandServ = "sv_vote_quota " + statusrezult
            VervUpr()
        End If
    End Sub

    Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged
        If actives = 1 Then
            statusrezult = LTrim(Str(NumericUpDown7.Value))
            statusworld("sv_vote_time ", True)
            CommandServ = "sv_vote_time " + statusrezult
            VervUpr()
        End If
    End Sub
    Private Sub NumericUpDown8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown8.ValueChanged
        If actives = 1 Then
            statusrezult = LTrim(Str(NumericUpDown8.Value))
            ' The team number is part of the key, so team 1 and team 2 keep separate lines in the
            ' settings file.
            statusworld("sv_startteammoney 1 ", True)
            CommandServ = "sv_startteammoney 1 " + statusrezult
            VervUpr()
        End If
    End Sub
    Private Sub NumericUpDown9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown9.ValueChanged
        If actives = 1 Then
            statusrezult = LTrim(Str(NumericUpDown9.Value))
            statusworld("sv_startteammoney 2 ", True)
            CommandServ = "sv_startteammoney 2 " + statusrezult
            VervUpr()
        End If
    End Sub
    Private Sub DomainUpDown1_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DomainUpDown1.SelectedItemChanged
        If actives = 1 Then
            ' Indexes 0, 1 and 2 map to "0", "-1" and "1"; any other index leaves the previous
            ' statusrezult in place.
            If DomainUpDown1.SelectedIndex = 0 Then
                statusrezult = "0"
            End If
            If DomainUpDown1.SelectedIndex = 1 Then
                statusrezult = "-1"
            End If
            If DomainUpDown1.SelectedIndex = 2 Then
                statusrezult = "1"
            End If
            statusworld("sv_remove_corpse ", True)
            CommandServ = "sv_remove_corpse " + statusrezult
            VervUpr()
        End If
    End Sub
    Private Sub DomainUpDown2_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DomainUpDown2.SelectedItemChanged
        If actives = 1 Then
            If DomainUpDown2.SelectedIndex = 0 Then
                statusrezult = "0"
            End If
            If DomainUpDown2.SelectedIndex = 1 Then
                statusrezult = "-1"
            End If
            If DomainUpDown2.SelectedIndex = 2 Then
                statusrezult = "1"
            End If
            statusworld("sv_remove_weapon ", True)
            CommandServ = "sv_remove_weapon " + statusrezult
            VervUpr()
        End If
    End Sub
    Private Sub TrackBar15_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar15.Scroll
        If actives = 1 Then
            statusrezult = LTrim(Str(TrackBar15.Value))
            GroupBox41.Text = "Время приве-вия " & LTrim(Str(TrackBar15.Value)) & "М"
            statusworld("sv_hail_to_winner_time ", True)
            CommandServ = "sv_hail_to_winner_time " + statusrezult
            VervUpr()
        End If
    End Sub
    Private Sub CheckBox36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox36.CheckedChanged
        If actives = 1 Then
            ' The limit box is usable only while team-kill punishment is switched on.
            If CheckBox36.Checked = False Then
                NumericUpDown10.Enabled = False
            Else
                NumericUpDown10.Enabled = True
            End If
            If actives = 1 Then
                If CheckBox36.Checked = True Then
                    statusrezult = "1"
                Else
                    statusrezult = "0"
                End If
                CommandServ = "sv_teamkill_punish " + statusrezult
                statusworld("sv_teamkill_punish ", True)
                VervUpr()
            End If
        End If
    End Sub
    Private Sub NumericUpDown10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown10.ValueChanged
        If actives = 1 Then
            statusrezult = LTrim(Str(NumericUpDown10.Value))
            statusworld("sv_teamkill_limit ", True)
            CommandServ = "sv_teamkill_limit " + statusrezult
            VervUpr()
        End If
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Sets CommandServ and calls VervUpr, the same pair the setting handlers use, but saves
        ' nothing to the settings file.
        CommandServ = "ra config_dump_all"
        VervUpr()
    End Sub
End Class
