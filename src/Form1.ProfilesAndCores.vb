' Loads and deletes saved server profiles, and lets the user pin two tracked processes,
' ProcessUser and ProcessGame, to chosen CPU cores and set the game's priority. A profile is a
' folder under TextBox22\AdminProfile whose *.profile files are copied over the live config files
' in TextBox22 and over the batch file in TextBox5. Core choice uses two parallel sets of eight
' checkboxes. Each handler stores its bit weight in a cpuflag or gcpuflag field, cpuStart or
' gcpuStart sums these into an affinity mask, and cpuUp or gcpuUp reads a live mask back into the
' boxes. The cpuUpdating and gcpuUpdating fields must be 1 while code changes boxes, so handlers
' record bits without applying a half-built mask.
Imports System.Management
Imports System.IO.Ports
Imports System.Xml.Serialization
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the profile chosen in ComboBox3 by copying each saved *.profile file over its live
    ''' counterpart, then resets the settings controls and calls NastPoUmolchaniu and bat. It runs
    ''' only when no user or game process is tracked, the AdminProfile folder exists and a profile
    ''' is selected.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ' Both process ids must be 0, so profiles cannot be switched while either tracked process
        ' is known.
        If ProcessGame <> 0 Or ProcessUser <> 0 Then Exit Sub
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text & "\AdminProfile") = False Then Exit Sub
        If ComboBox3.SelectedItem = "" Then Exit Sub
        Dim path As Object = ""
        Dim profile As Object = ""
        If My.Computer.FileSystem.FileExists(TextBox7.Text) Then
            ' The ini path is the TextBox7 path with its last four characters swapped for ".ini".
            ' For example, "C:\srv\game.exe" gives "C:\srv\game.ini", and profile becomes
            ' "game.ini", so the saved copy looked for is "game.ini.profile". This assumes a
            ' four-character extension such as ".exe".
            path = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini"
            profile = My.Computer.FileSystem.GetName(Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini")
        End If

        TextBox20.Text = ComboBox3.SelectedItem
        Dim pathini As Object = TextBox22.Text & "\all_server_settings.ltx"
        Dim pathini2 As Object = TextBox22.Text & "\radmin.ltx"
        Dim pathini3 As Object = TextBox22.Text & "\maprot_list.ltx"
        Dim str_path As Object = TextBox5.Text & "\Сервак.bat"
        ' profile stays "" when TextBox7 names no existing file, so the ini step is skipped.
        ' Unlike the files below, an existing ini is left alone when the profile has no copy of
        ' it.
        If profile <> "" Then
            If My.Computer.FileSystem.FileExists(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\" + profile + ".profile") Then
                My.Computer.FileSystem.CopyFile(TextBox22.Text + "\AdminProfile\" + TextBox20.Text + "\" + profile + ".profile", path, True)
            End If
        End If

        'all_server_settings
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\all_server_settings.ltx.profile") Then
            ' Each config file follows the same rule: the live file is removed, and it is replaced
            ' only if the profile holds a copy. A profile that lacks a file therefore leaves that
            ' file absent, rather than keeping the previous one.
            If My.Computer.FileSystem.FileExists(pathini) Then My.Computer.FileSystem.DeleteFile(pathini)
            My.Computer.FileSystem.CopyFile(TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\all_server_settings.ltx.profile", pathini, True)
        Else
            ' With no saved copy, the live all_server_settings.ltx is deleted outright.
            If My.Computer.FileSystem.FileExists(pathini) Then My.Computer.FileSystem.DeleteFile(pathini)
        End If

        'radmin
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\radmin.ltx.profile") Then
            If My.Computer.FileSystem.FileExists(pathini2) Then My.Computer.FileSystem.DeleteFile(pathini2)
            My.Computer.FileSystem.CopyFile(TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\radmin.ltx.profile", pathini2, True)
        Else
            ' The same rule applies here: a profile without radmin.ltx.profile leaves no
            ' radmin.ltx behind.
            If My.Computer.FileSystem.FileExists(pathini2) Then My.Computer.FileSystem.DeleteFile(pathini2)
        End If

        'maprot_list
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\maprot_list.ltx.profile") Then
            If My.Computer.FileSystem.FileExists(pathini3) Then My.Computer.FileSystem.DeleteFile(pathini3)
            My.Computer.FileSystem.CopyFile(TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\maprot_list.ltx.profile", pathini3, True)
        Else
            ' The same rule applies here: a profile without maprot_list.ltx.profile leaves no
            ' maprot_list.ltx behind.
            If My.Computer.FileSystem.FileExists(pathini3) Then My.Computer.FileSystem.DeleteFile(pathini3)
        End If

        'Сервак
        If My.Computer.FileSystem.FileExists(str_path) Then My.Computer.FileSystem.DeleteFile(str_path)
        ' The batch file in TextBox5 has already been deleted on the line above. It is restored
        ' only when the profile holds Сервак.bat.profile.
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\Сервак.bat.profile") Then
            My.Computer.FileSystem.CopyFile(TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\Сервак.bat.profile", str_path, True)
        End If
        ' Controls are reset to fixed starting values before the captions below are rebuilt from
        ' them. TrackBar9 starts at 10 and the other bars start at 0.
        TextBox3.Text = ""
        TextBox2.Text = ""
        TrackBar4.Value = 0
        NumericUpDown12.Value = 0
        TrackBar6.Value = 0
        TrackBar8.Value = 0
        TrackBar10.Value = 0

        TrackBar9.Value = 10
        TrackBar3.Value = 0
        NumericUpDown11.Value = 0

        ' Captions are built with LTrim(Str(...)) because Str puts a leading space before positive
        ' numbers. For example, Str(10) is " 10", which would otherwise print a double space.
        GroupBox5.Text = "Количество игроков " & LTrim(Str(TrackBar1.Value))
        GroupBox2.Text = "Время суток. Изменение*" & LTrim(Str(TrackBar3.Value))
        GroupBox7.Text = "Аномалии постоянные"
        GroupBox10.Text = "Время неуязвимости"
        ' The friendly-fire caption shows ten times the TrackBar7 value as a percentage. A value
        ' of 5 reads "50%".
        GroupBox16.Text = "Повреждение своих " & LTrim(Str(TrackBar7.Value * 10)) & "%"
        GroupBox17.Text = "Зад. появ. артефакта " & LTrim(Str(TrackBar8.Value)) & "c."
        GroupBox18.Text = "Количество артеф. " & LTrim(Str(TrackBar9.Value))
        GroupBox19.Text = "Арт. вер-ся сразу на базу"
        GroupBox12.Text = "Не возрождать"
        ' actives is set to 1 just before NastPoUmolchaniu and bat run.
        actives = 1
        NastPoUmolchaniu()
        bat()

    End Sub
    ''' <summary>
    ''' Deletes the selected profile folder and everything in it, after a Yes/No confirmation.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text & "\AdminProfile") = False Then Exit Sub

        If ComboBox3.SelectedItem = "" Then Exit Sub
        Dim elem As Object = ComboBox3.SelectedItem
        Dim b As Object = MsgBox("Точно хотите удалить профиль?", vbYesNo)
        If b = vbYes Then
            ' elem comes straight from the combo box, so the folder deleted is the one with the
            ' exact displayed name.
            My.Computer.FileSystem.DeleteDirectory(TextBox22.Text & "\AdminProfile\" + elem, FileIO.DeleteDirectoryOption.DeleteAllContents)
            ' When the last profile folder is gone, the empty AdminProfile folder is removed too.
            ' Then ProfileLoad runs again to refresh the list.
            If My.Computer.FileSystem.GetDirectories(TextBox22.Text & "\AdminProfile").Count = 0 Then My.Computer.FileSystem.DeleteDirectory(TextBox22.Text & "\AdminProfile", FileIO.DeleteDirectoryOption.DeleteAllContents)
            ProfileLoad()
        End If
    End Sub
    ''' <summary>
    ''' Each user-core box owns one bit of the affinity mask: CheckBox38 through CheckBox45 hold
    ''' weights 1, 2, 4 and so on up to 128. The handler records the weight in its cpuflag field
    ''' when checked and 0 when cleared.
    ''' </summary>
    Private Sub CheckBox38_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox38.CheckedChanged
        If CheckBox38.Checked = True Then
            cpuflag1 = 1
        Else
            cpuflag1 = 0
        End If
        ' While cpuUpdating is 1 the flag is still updated but the affinity is not applied.
        If cpuUpdating = 1 Then Exit Sub
        cpuStart()
    End Sub

    Private Sub CheckBox39_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox39.CheckedChanged
        If CheckBox39.Checked = True Then
            cpuflag2 = 2
        Else
            cpuflag2 = 0
        End If
        If cpuUpdating = 1 Then Exit Sub
        cpuStart()

    End Sub
    Private Sub CheckBox40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox40.CheckedChanged
        If CheckBox40.Checked = True Then
            cpuflag3 = 4
        Else
            cpuflag3 = 0
        End If
        If cpuUpdating = 1 Then Exit Sub
        cpuStart()

    End Sub
    Private Sub CheckBox41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox41.CheckedChanged
        If CheckBox41.Checked = True Then
            cpuflag4 = 8
        Else
            cpuflag4 = 0
        End If
        If cpuUpdating = 1 Then Exit Sub
        cpuStart()

    End Sub
    Private Sub CheckBox42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox42.CheckedChanged
        If CheckBox42.Checked = True Then
            cpuflag5 = 16
        Else
            cpuflag5 = 0
        End If
        If cpuUpdating = 1 Then Exit Sub
        cpuStart()

    End Sub
    Private Sub CheckBox43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox43.CheckedChanged
        If CheckBox43.Checked = True Then
            cpuflag6 = 32
        Else
            cpuflag6 = 0
        End If
        If cpuUpdating = 1 Then Exit Sub
        cpuStart()

    End Sub
    Private Sub CheckBox44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox44.CheckedChanged
        If CheckBox44.Checked = True Then
            cpuflag7 = 64
        Else
            cpuflag7 = 0
        End If
        If cpuUpdating = 1 Then Exit Sub
        cpuStart()

    End Sub
    Private Sub CheckBox45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox45.CheckedChanged
        If CheckBox45.Checked = True Then
            cpuflag8 = 128
        Else
            cpuflag8 = 0
        End If
        If cpuUpdating = 1 Then Exit Sub
        cpuStart()

    End Sub

    ''' <summary>
    ''' Shows one user-core box per logical processor, up to eight. Boxes for absent processors are
    ''' hidden and cleared.
    ''' </summary>
    Sub cpu()
        Dim a As Object = System.Environment.ProcessorCount
        ' cpuUpdating stays 1 while the boxes change in code, so their handlers update the flags
        ' without calling cpuStart.
        cpuUpdating = 1
        ' In a single-line If, the colon-joined statement belongs to the Else branch. So a box is
        ' unchecked only when it is hidden, and that clears its flag without touching affinity.
        If a >= 1 Then CheckBox38.Visible = True Else CheckBox38.Visible = False : CheckBox38.Checked = False
        If a >= 2 Then CheckBox39.Visible = True Else CheckBox39.Visible = False : CheckBox39.Checked = False
        If a >= 3 Then CheckBox40.Visible = True Else CheckBox40.Visible = False : CheckBox40.Checked = False
        If a >= 4 Then CheckBox41.Visible = True Else CheckBox41.Visible = False : CheckBox41.Checked = False
        If a >= 5 Then CheckBox42.Visible = True Else CheckBox42.Visible = False : CheckBox42.Checked = False
        If a >= 6 Then CheckBox43.Visible = True Else CheckBox43.Visible = False : CheckBox43.Checked = False
        If a >= 7 Then CheckBox44.Visible = True Else CheckBox44.Visible = False : CheckBox44.Checked = False
        If a >= 8 Then CheckBox45.Visible = True Else CheckBox45.Visible = False : CheckBox45.Checked = False

        cpuUpdating = 0
    End Sub

    ''' <summary>
    ''' Reads the user process's current affinity mask and ticks the matching boxes. It works only
    ''' when a is True and ProcessUser is set.
    ''' </summary>
    Sub cpuUp(ByVal a As Object)
        If ProcessUser = 0 Then Exit Sub
        If a = True Then
            cpuUpdating = 1
            Dim ua As IntPtr = Process.GetProcessById(ProcessUser).ProcessorAffinity
            Dim c As Object = ua.ToInt32
            ' Bits are peeled from the highest weight down by subtraction. For a mask of 13, 8 is
            ' taken off, leaving 5, then 4 leaving 1, then 1, so CheckBox41, CheckBox40 and
            ' CheckBox38 are checked and the rest cleared. This decoding covers masks from 0 to
            ' 255.
            If c >= 128 Then
                c -= 128
                CheckBox45.Checked = True
            Else
                CheckBox45.Checked = False
            End If
            If c >= 64 Then
                c -= 64
                CheckBox44.Checked = True
            Else
                CheckBox44.Checked = False
            End If
            If c >= 32 Then
                c -= 32
                CheckBox43.Checked = True
            Else
                CheckBox43.Checked = False
            End If
            If c >= 16 Then
                c -= 16
                CheckBox42.Checked = True
            Else
                CheckBox42.Checked = False
            End If
            If c >= 8 Then
                c -= 8
                CheckBox41.Checked = True
            Else
                CheckBox41.Checked = False
            End If
            If c >= 4 Then
                c -= 4
                CheckBox40.Checked = True
            Else
                CheckBox40.Checked = False
            End If
            If c >= 2 Then
                c -= 2
                CheckBox39.Checked = True
            Else
                CheckBox39.Checked = False
            End If
            If c >= 1 Then
                CheckBox38.Checked = True
            Else
                CheckBox38.Checked = False
            End If
            ' The whole mask is kept, as Timer2 compares it with the live affinity.
            cpuval = ua.ToInt32
            cpuUpdating = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds the affinity mask from the eight user flags and applies it to ProcessUser. Because
    ''' each flag is either 0 or a distinct power of two, the sum equals a bitwise OR.
    ''' </summary>
    Sub cpuStart()
        If ProcessUser = 0 Then Exit Sub
        cpuval = cpuflag1 + cpuflag2 + cpuflag3 + cpuflag4 + cpuflag5 + cpuflag6 + cpuflag7 + cpuflag8
        ' An empty mask is never applied: with every box cleared, the sum is 0, so CheckBox38 is
        ' re-ticked and the mask becomes 1, which keeps the process on the first core.
        If cpuval = 0 Then
            CheckBox38.Checked = True
            cpuval = 1
        End If
        ' The mask is converted through CInt because cpuval is summed as a generic value, and
        ' IntPtr needs an integer source.
        Dim ua As IntPtr = CType(CInt(cpuval), IntPtr)
        Process.GetProcessById(ProcessUser).ProcessorAffinity = ua
    End Sub

    ''' <summary>
    ''' Shows the game-core boxes to match the processor count. Their bit order does not follow
    ''' their numbering: CheckBox51, 53, 55, 57, 56, 54, 52 and 50 carry weights 1, 2, 4, 8, 16, 32,
    ''' 64 and 128.
    ''' </summary>
    Sub gcpu()
        Dim a As Object = System.Environment.ProcessorCount
        gcpuUpdating = 1
        If a >= 1 Then CheckBox51.Visible = True Else CheckBox51.Visible = False : CheckBox51.Checked = False
        If a >= 2 Then CheckBox53.Visible = True Else CheckBox53.Visible = False : CheckBox53.Checked = False
        If a >= 3 Then CheckBox55.Visible = True Else CheckBox55.Visible = False : CheckBox55.Checked = False
        If a >= 4 Then CheckBox57.Visible = True Else CheckBox57.Visible = False : CheckBox57.Checked = False
        If a >= 5 Then CheckBox56.Visible = True Else CheckBox56.Visible = False : CheckBox56.Checked = False
        If a >= 6 Then CheckBox54.Visible = True Else CheckBox54.Visible = False : CheckBox54.Checked = False
        If a >= 7 Then CheckBox52.Visible = True Else CheckBox52.Visible = False : CheckBox52.Checked = False
        If a >= 8 Then CheckBox50.Visible = True Else CheckBox50.Visible = False : CheckBox50.Checked = False

        gcpuUpdating = 0
    End Sub

    ''' <summary>
    ''' Game-process counterpart of cpuUp. It decodes the same way, using the game box order above,
    ''' and stores the full mask in Gcpuval.
    ''' </summary>
    Sub gcpuUp(ByVal a As Object)
        If ProcessGame = 0 Then Exit Sub
        If a = True Then
            gcpuUpdating = 1
            Dim ua As IntPtr = Process.GetProcessById(ProcessGame).ProcessorAffinity
            Dim c As Object = ua.ToInt32
            If c >= 128 Then
                c -= 128
                CheckBox50.Checked = True
            Else
                CheckBox50.Checked = False
            End If
            If c >= 64 Then
                c -= 64
                CheckBox52.Checked = True
            Else
                CheckBox52.Checked = False
            End If
            If c >= 32 Then
                c -= 32
                CheckBox54.Checked = True
            Else
                CheckBox54.Checked = False
            End If
            If c >= 16 Then
                c -= 16
                CheckBox56.Checked = True
            Else
                CheckBox56.Checked = False
            End If
            If c >= 8 Then
                c -= 8
                CheckBox57.Checked = True
            Else
                CheckBox57.Checked = False
            End If
            If c >= 4 Then
                c -= 4
                CheckBox55.Checked = True
            Else
                CheckBox55.Checked = False
            End If
            If c >= 2 Then
                c -= 2
                CheckBox53.Checked = True
            Else
                CheckBox53.Checked = False
            End If
            If c >= 1 Then
                CheckBox51.Checked = True
            Else
                CheckBox51.Checked = False
            End If
            Gcpuval = ua.ToInt32
            gcpuUpdating = 0
        End If
    End Sub
    ''' <summary>
    ''' Unlike cpuStart, this computes Gcpuval and may re-tick CheckBox51 before checking
    ''' ProcessGame. So the stored mask and the boxes update even when no game process is tracked;
    ''' only the affinity call is skipped.
    ''' </summary>
    Sub gcpuStart()
        Gcpuval = gcpuflag1 + gcpuflag2 + gcpuflag3 + gcpuflag4 + gcpuflag5 + gcpuflag6 + gcpuflag7 + gcpuflag8
        If Gcpuval = 0 Then
            CheckBox51.Checked = True
            Gcpuval = 1
        End If
        Dim ua As IntPtr = CType(CInt(Gcpuval), IntPtr)
        If ProcessGame = 0 Then Exit Sub
        Process.GetProcessById(ProcessGame).ProcessorAffinity = ua
    End Sub
    ''' <summary>
    ''' CheckBox51 holds bit weight 1 for the game mask. The other game handlers below follow the
    ''' same pattern with their own weights.
    ''' </summary>
    Private Sub CheckBox51_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox51.CheckedChanged
        If CheckBox51.Checked = True Then
            gcpuflag1 = 1
        Else
            gcpuflag1 = 0
        End If
        If gcpuUpdating = 1 Then Exit Sub
        gcpuStart()
    End Sub
    Private Sub CheckBox53_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox53.CheckedChanged
        If CheckBox53.Checked = True Then
            gcpuflag2 = 2
        Else
            gcpuflag2 = 0
        End If
        If gcpuUpdating = 1 Then Exit Sub
        gcpuStart()
    End Sub
    Private Sub CheckBox55_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox55.CheckedChanged
        If CheckBox55.Checked = True Then
            gcpuflag3 = 4
        Else
            gcpuflag3 = 0
        End If
        If gcpuUpdating = 1 Then Exit Sub
        gcpuStart()
    End Sub
    Private Sub CheckBox57_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox57.CheckedChanged
        If CheckBox57.Checked = True Then
            gcpuflag4 = 8
        Else
            gcpuflag4 = 0
        End If
        If gcpuUpdating = 1 Then Exit Sub
        gcpuStart()
    End Sub
    Private Sub CheckBox56_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox56.CheckedChanged
        If CheckBox56.Checked = True Then
            gcpuflag5 = 16
        Else
            gcpuflag5 = 0
        End If
        If gcpuUpdating = 1 Then Exit Sub
        gcpuStart()
    End Sub
    Private Sub CheckBox54_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox54.CheckedChanged
        If CheckBox54.Checked = True Then
            gcpuflag6 = 32
        Else
            gcpuflag6 = 0
        End If
        If gcpuUpdating = 1 Then Exit Sub
        gcpuStart()
    End Sub
    Private Sub CheckBox52_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox52.CheckedChanged
        If CheckBox52.Checked = True Then
            gcpuflag7 = 64
        Else
            gcpuflag7 = 0
        End If
        If gcpuUpdating = 1 Then Exit Sub
        gcpuStart()
    End Sub
    Private Sub CheckBox50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox50.CheckedChanged
        If CheckBox50.Checked = True Then
            gcpuflag8 = 128
        Else
            gcpuflag8 = 0
        End If
        If gcpuUpdating = 1 Then Exit Sub
        gcpuStart()
    End Sub

    ''' <summary>
    ''' Polls the game process on each tick. It refreshes the game boxes when the affinity was
    ''' changed from outside, and hands off to BlockOffGame once the process is gone.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Dim ua As IntPtr = Process.GetProcessById(ProcessGame).ProcessorAffinity
        ' A mismatch means the live mask no longer equals the last mask applied or read. For
        ' example, if the live mask is 3 and Gcpuval is 1, the boxes are reloaded from the live
        ' value.
        If ua.ToInt32 <> Gcpuval Then gcpuUp(True)
        ' Under Mono a process this program started still answers after it has gone; HasExited tells.
        If Process.GetProcessById(ProcessGame).HasExited Then Err.Raise(5)
        ' Any error during the tick, including a failed GetProcessById lookup and the error raised
        ' above for an exited process, leaves Err.Number nonzero and ends the game session here.
        If Err.Number <> 0 Then BlockOffGame()
    End Sub

    ''' <summary>
    ''' Maps TrackBar2 onto the game's priority class. Values 1 to 4 select, in order, below normal,
    ''' normal, above normal and high. For example, a value of 3 gives case 2, AboveNormal. Other
    ''' values change neither the caption nor the priority.
    ''' </summary>
    Sub GPrioritet()
        Select Case TrackBar2.Value - 1
            Case 0
                GroupBox49.Text = "Приоритет ниже нормы"
            Case 1
                GroupBox49.Text = "Приоритет в норме"
            Case 2
                GroupBox49.Text = "Приоритет выше нормы"
            Case 3
                GroupBox49.Text = "Приоритет высокий"
        End Select
        ' The caption is updated even without a game process. The priority itself is only set when
        ' one is tracked.
        If ProcessGame = 0 Then Exit Sub
        ' Errors from setting the priority class are ignored, so a refusal leaves the process
        ' unchanged with no message.
        On Error Resume Next
        Select Case TrackBar2.Value - 1
            Case 0
                Process.GetProcessById(ProcessGame).PriorityClass = ProcessPriorityClass.BelowNormal
            Case 1
                Process.GetProcessById(ProcessGame).PriorityClass = ProcessPriorityClass.Normal
            Case 2
                Process.GetProcessById(ProcessGame).PriorityClass = ProcessPriorityClass.AboveNormal
            Case 3
                Process.GetProcessById(ProcessGame).PriorityClass = ProcessPriorityClass.High
        End Select
    End Sub

    ''' <summary>
    ''' Each scroll re-runs the mapping, so the priority follows the slider live.
    ''' </summary>
    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        GPrioritet()
    End Sub

End Class
