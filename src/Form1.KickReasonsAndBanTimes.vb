' Keeps part of a game-server admin window in step with its controls: it clears old per-version
' data folders, sends team-money, team-kill and voting settings through statusworld, keeps the
' MapControler table matched to the map list, and edits the kick-reason and ban-time lists. Ban
' durations live twice, as text in ComboBox4 and as minute totals in fultime, where ComboBox4
' index i always pairs with fultime(i + 1). SetTimeBanLoad builds both from SetTimeBan. The add
' button and the minute and hour spinners then change both together. statusworld is always called
' right after statusrezult is set, so that shared field carries the value for the command prefix
' passed.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button

    Public Sub FormTestNewVersion()
        ' ver is set from the title before the TextBox5 check, so it is updated even when the
        ' cleanup is skipped.
        ver = Mid(Me.Text, Len("STALKER ADMIN ") + 1, 5)
        If Not TextBox5.Text = "" Then Exit Sub
        Dim nverion = Mid(ver, 2, Len(ver)) + ".0.0"
        ' Cuts the last eight characters off the all-users application-data path and searches the
        ' folders directly under the result.
        Dim direktoria = Mid(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, 1, Len(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData) - 8)
        For Each foundFolder As String In My.Computer.FileSystem.GetDirectories(direktoria, FileIO.SearchOption.SearchTopLevelOnly)
            If InStr(foundFolder, nverion) = 0 Then
                ' A folder is deleted with all its contents only when its path lacks the current
                ' version text and contains "home\stalker admin\" in any letter case.
                If Not InStr(UCase(foundFolder), UCase("home\stalker admin\")) = 0 Then My.Computer.FileSystem.DeleteDirectory(foundFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        Next
        TabControl1.SelectedIndex = 4
    End Sub
    Public Sub BlockPorametrovLTX()
        ' Nothing is sent unless ProcessUser is 0.
        If ProcessUser <> 0 Then Exit Sub
        If GroupBox39.Enabled = True Then
            ' LTrim strips the leading space that Str gives a non-negative number.
            statusrezult = LTrim(Str(NumericUpDown8.Value))
            Call statusworld("sv_startteammoney 1 ", True)
            statusrezult = LTrim(Str(NumericUpDown9.Value))
            Call statusworld("sv_startteammoney 2 ", True)
        Else
            ' A disabled group sends the "kill_text" marker in place of a value for each of its
            ' keys.
            statusrezult = "kill_text"
            Call statusworld("sv_startteammoney 1 ", True)
            statusrezult = "kill_text"
            Call statusworld("sv_startteammoney 2 ", True)
        End If
        If GroupBox42.Enabled = True Then
            If CheckBox36.Checked = True Then statusrezult = "1" Else statusrezult = "0"
            CommandServ = ("sv_teamkill_punish ") + statusrezult
            Call statusworld("sv_teamkill_punish ", True)
            statusrezult = LTrim(Str(NumericUpDown10.Value))
            Call statusworld("sv_teamkill_limit ", True)
        Else
            statusrezult = "kill_text"
            Call statusworld("sv_teamkill_punish ", True)
            statusrezult = "kill_text"
            Call statusworld("sv_teamkill_limit ", True)
        End If
        If GroupBox21.Enabled = True Then

            If CheckBox35.Checked = True Then statusrezult = "1" Else statusrezult = "0"
            Call statusworld("sv_vote_participants ", True)
            ' Str always writes a period as the decimal point, so 75 is sent as ".75" on any
            ' locale.
            statusrezult = LTrim(Str(TrackBar14.Value / 100))
            GroupBox24.Text = ("Процент голосов ") + LTrim(Str(TrackBar14.Value)) + "%"
            Call statusworld("sv_vote_quota ", True)
            statusrezult = LTrim(Str(NumericUpDown7.Value))
            Call statusworld("sv_vote_time ", True)
        Else
            statusrezult = "kill_text"
            Call statusworld("sv_vote_participants ", True)
            statusrezult = "kill_text"
            GroupBox24.Text = ("Процент голосов ")
            Call statusworld("sv_vote_quota ", True)
            statusrezult = "kill_text"
            Call statusworld("sv_vote_time ", True)
        End If
    End Sub
    Public Sub ListMapControler()
        ' MapControler rows start at 1 and run to mapip. Column 1 holds the full list name and
        ' column 0 holds the shortened name.
        Dim b, c, a, z
        Dim one, two
check:  one = mapip
        For b = 1 To mapip Step 1
            ' A row whose lowercased full name is not in ComboBox1 is removed by shifting every
            ' later row up one place. The scan then restarts from the top, because b would now
            ' skip the row that moved into its place.
            If Not ComboBox1.Items.Contains(LCase(MapControler(b, 1))) Then
                For z = b To mapip Step 1
                    ' At z = mapip this reads row mapip + 1, so the array needs a spare row past
                    ' the last used one.
                    MapControler(z, 0) = MapControler(z + 1, 0)
                    MapControler(z, 1) = MapControler(z + 1, 1)
                Next
                mapip = mapip - 1 : GoTo check
            End If
            If InStr(LCase(MapControler(b, 1)), LCase(c)) Then a = ""
        Next
        For two = 0 To ComboBox1.Items.Count - 1
            c = LTrim(RTrim(ComboBox1.Items.Item(two)))
            a = c
            For b = 1 To mapip Step 1
                ' A combo item counts as present when it is found, ignoring case, as a substring
                ' of any stored full name, so it is then not added again.
                If InStr(LCase(MapControler(b, 1)), LCase(c)) Then a = ""
            Next
            If a <> "" Then
                mapip = mapip + 1
                ' A new map's short name drops a leading "mp_" in any case, so "mp_pool" is stored
                ' as "pool" with full name "mp_pool".
                If LCase(Mid(c, 1, 3)) = LCase("mp_") Then
                    MapControler(mapip, 0) = LTrim(RTrim(Mid(c, 4, Len(c))))
                Else
                    MapControler(mapip, 0) = c
                End If
                MapControler(mapip, 1) = c
            End If
        Next
    End Sub

    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged

        ' Any picked reason enables both buttons. This handler never disables them.
        If ListBox3.SelectedIndex <> -1 Then
            Button30.Enabled = True
            Button31.Enabled = True
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim obj
        obj = InputBox("Добавить сообщения для выброса играков")
        ' An empty answer, which includes pressing Cancel, adds nothing.
        If obj = "" Then Exit Sub
        ListBox3.Items.Add(obj)
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Dim obj
        ' With ListBox2 empty or no reason selected, the click only disables both buttons and
        ' edits nothing.
        If ListBox2.Items.Count = 0 Or ListBox3.SelectedIndex < 0 Then
            Button30.Enabled = False
            Button31.Enabled = False
        Else
            obj = ListBox3.SelectedItem
            obj = InputBox("Изменить сообщения для выброса играков", , obj)
            ' Cancel or an empty answer keeps the old text.
            If obj = "" Then Exit Sub
            ListBox3.Items.Item(ListBox3.SelectedIndex) = obj
        End If
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If ListBox2.Items.Count = 0 Or ListBox3.SelectedIndex < 0 Then
            Button30.Enabled = False
            Button31.Enabled = False
        Else
            ListBox3.Items.RemoveAt(ListBox3.SelectedIndex)
            ' If the removal leaves ListBox3 with no selection, or ListBox2 is empty, both buttons
            ' are disabled again.
            If ListBox2.Items.Count = 0 Or ListBox3.SelectedIndex < 0 Then
                Button30.Enabled = False
                Button31.Enabled = False
            Else
            End If
        End If
    End Sub
    Public Sub SetTimeBanLoad()
        Dim i
        Dim b = SetTimeBan
        Dim min, hour, day, month, year
        Dim digits = ""
        BanTimeCount = 0
        ComboBox4.Items.Clear()
        ' Parsing starts at the second character, so the first character of SetTimeBan is skipped.
        ' Each "/" closes one minute total. For "/60/1440/" this gives fultime(1) = 60 and
        ' fultime(2) = 1440. Digits after the last "/" are dropped.
        For pos As Integer = 2 To Len(b)
            If GetChar(b, pos) = "/" Then
                BanTimeCount = BanTimeCount + 1
                fultime(BanTimeCount) = Val(digits)
                digits = ""
            Else
                digits = digits + GetChar(b, pos)
            End If
        Next
        For i = 1 To BanTimeCount
            ' The split counts every month as 30 days and every year as 12 months, and wraps years
            ' at 199. For example, 1500 minutes gives 0 min, Int(25 Mod 24) = 1 hour and Int(1.04
            ' Mod 30) = 1 day, shown as "0лет. 0мес. 1дн. 1час. 0мин.".
            min = Int(fultime(i) Mod 60)
            hour = Int((fultime(i) / 60) Mod 24)
            day = Int(((fultime(i) / 60) / 24) Mod 30)
            month = Int((((fultime(i) / 60) / 24) / 30) Mod 12)
            year = Int(((((fultime(i) / 60) / 24) / 30) / 12) Mod 199)
            ComboBox4.Items.Add(LTrim(Str(year)) + "лет. " + LTrim(Str(month)) + "мес. " + LTrim(Str(day)) + "дн. " + LTrim(Str(hour)) + "час. " + LTrim(Str(min)) + "мин.")
        Next
    End Sub
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        ComboBox4.Items.Add(LTrim(Str(NumericUpDown13.Value)) + "лет. " + LTrim(Str(NumericUpDown16.Value)) + "мес. " + LTrim(Str(NumericUpDown14.Value)) + "дн. " + LTrim(Str(NumericUpDown15.Value)) + "час. " + LTrim(Str(NumericUpDown18.Value)) + "мин.")
        ' The count is raised before storing, so the new total lands at fultime(count), next to
        ' the ComboBox4 item just added.
        BanTimeCount = BanTimeCount + 1
        fultime(BanTimeCount) = ToMinutes(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
    End Sub
    Private Sub NumericUpDown18_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown18.ValueChanged
        ' Out-of-range minutes wrap to 0 or to 59 and carry into or borrow from the hour spinner.
        ' Setting Value raises this handler again, and the hour change runs NumericUpDown15's
        ' handler as well.
        If NumericUpDown18.Value > 59 Then NumericUpDown18.Value = 0 : NumericUpDown15.Value = NumericUpDown15.Value + 1
        If NumericUpDown18.Value < 0 Then NumericUpDown18.Value = 59 : NumericUpDown15.Value = NumericUpDown15.Value - 1
        If ComboBox4.SelectedIndex < 0 Then Exit Sub
        Dim dex = ComboBox4.SelectedIndex
        Dim v = LTrim(Str(NumericUpDown13.Value)) + "лет. " + LTrim(Str(NumericUpDown16.Value)) + "мес. " + LTrim(Str(NumericUpDown14.Value)) + "дн. " + LTrim(Str(NumericUpDown15.Value)) + "час. " + LTrim(Str(NumericUpDown18.Value)) + "мин."
        ' The selected entry is rebuilt from all five spinners. Its slot in fultime is index + 1,
        ' because fultime starts at 1 and ComboBox4 starts at 0.
        ComboBox4.Items.RemoveAt(dex)
        ComboBox4.Items.Insert(dex, v)
        fultime(dex + 1) = ToMinutes(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
        ' The same index is selected again, so later spinner changes keep editing this entry.
        ComboBox4.SelectedIndex = dex
    End Sub

    Private Sub NumericUpDown15_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown15.ValueChanged
        ' Hours wrap to 0 or to 23 and carry into or borrow from the day spinner, NumericUpDown14.
        ' The selected entry is then rewritten in the same way as for minutes.
        If NumericUpDown15.Value > 23 Then NumericUpDown15.Value = 0 : NumericUpDown14.Value = NumericUpDown14.Value + 1
        If NumericUpDown15.Value < 0 Then NumericUpDown15.Value = 23 : NumericUpDown14.Value = NumericUpDown14.Value - 1
        If ComboBox4.SelectedIndex < 0 Then Exit Sub
        Dim dex = ComboBox4.SelectedIndex
        Dim v = LTrim(Str(NumericUpDown13.Value)) + "лет. " + LTrim(Str(NumericUpDown16.Value)) + "мес. " + LTrim(Str(NumericUpDown14.Value)) + "дн. " + LTrim(Str(NumericUpDown15.Value)) + "час. " + LTrim(Str(NumericUpDown18.Value)) + "мин."
        ComboBox4.Items.RemoveAt(dex)
        ComboBox4.Items.Insert(dex, v)
        fultime(dex + 1) = ToMinutes(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
        ComboBox4.SelectedIndex = dex
    End Sub
End Class
