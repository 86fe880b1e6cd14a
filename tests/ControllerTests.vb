''' <summary>Page 1: the controller's .ini (LoadKontrolerIni and SaveIniKontroler).</summary>
Public Class ControllerTests
    ''' <summary>
    ''' Reads Items through late binding, so the same helper serves the ComboBox and the ListBoxes
    ''' and returns each item as a string.
    ''' </summary>
    Private Shared Function Items(c As Object) As String()
        Return CType(c.Items, IEnumerable).Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    <Fact>
    Sub ControllerSettingsLoadChangeAndSave()
        ' The values expected below are those that LoadKontrolerIni reads from the stalker_ccs.ini
        ' in the new game folder.
        Dim game = UseGame()
        Ui(Sub()
               Assert.Equal("Play fair", F1.TextBox11.Text)
               ' ARGB 255,255,0,0: the rules text is expected to be fully opaque red.
               Assert.Equal({255, 255, 0, 0}, {CInt(F1.TextBox11.ForeColor.A), F1.TextBox11.ForeColor.R, F1.TextBox11.ForeColor.G, F1.TextBox11.ForeColor.B})
               Assert.Equal(Drawing.Color.Black.ToArgb(), F1.TextBox11.BackColor.ToArgb())
               Assert.Equal(5000, F1.NumericUpDown5.Value)
               Assert.Equal({True, True, False, False}, {F1.CheckBox26.Checked, F1.CheckBox27.Checked, F1.CheckBox28.Checked, F1.CheckBox29.Checked})
               Assert.Equal("Правила каждые 5 мин.", F1.GroupBox30.Text)
               Assert.Equal("Синхронизация:  3", F1.GroupBox31.Text)
               Assert.Equal({25, 26, 43}, F1.CheckedListBox1.CheckedIndices.Cast(Of Integer)())
               ' The ban lengths are shown broken into years, months, days, hours and minutes;
               ' these three are 60, 120 and 1440 minutes.
               Assert.Equal({"0лет. 0мес. 0дн. 1час. 0мин.", "0лет. 0мес. 0дн. 2час. 0мин.", "0лет. 0мес. 1дн. 0час. 0мин."}, Items(F1.ComboBox4))
               Assert.Equal({"Cheats", "Abuse"}, Items(F1.ListBox3))
               F1.TextBox11.Text = "New rules"
               Assert.Equal("Правила сервера: 238 символов осталось", F1.GroupBox26.Text)
               ' The colour is set before Button23 opens its dialog, so Return picks blue, and
               ' that is saved as the %c[1,0,0,255] prefix of ServerRules.
               F1.ColorDialog1.Color = Drawing.Color.FromArgb(0, 0, 255)
           End Sub)
        ClickAnswering(Function() F1.Button23, "key Return")
        ClickAnswering(Function() F1.Button8, "type Spam", "key Return")
        Ui(Sub() F1.ListBox3.SelectedIndex = 0)
        ' ctrl+a selects the old text in the input box, so "Cheats" (entry 0) becomes "Rude".
        ClickAnswering(Function() F1.Button30, "key ctrl+a", "type Rude", "key Return")
        Ui(Sub()
               F1.ListBox3.SelectedIndex = 1
               ' The list was Rude, Abuse, Spam; removing entry 1 leaves Rude, Spam.
               Click(F1.Button31)
               Assert.Equal({"Rude", "Spam"}, Items(F1.ListBox3))
               ' With 25, 26 and 43 already checked, entry 3 is the fourth forbidden item, and the
               ' counter reports 26 left.
               F1.CheckedListBox1.SetItemChecked(3, True)
               F1.CheckedListBox1.SelectedIndex = 3
               Assert.Equal("Запрещеные предметы: 26 Осталось", F1.GroupBox28.Text)
               F1.ComboBox4.SelectedIndex = 0
               ' Setting 60 minutes on the 1-hour entry carries over: minutes go back to 0, hours
               ' become 2, and entry 0 is rewritten as 2 hours.
               F1.NumericUpDown18.Value = 60
               Assert.Equal({0D, 2D}, {F1.NumericUpDown18.Value, F1.NumericUpDown15.Value})
               Assert.Equal("0лет. 0мес. 0дн. 2час. 0мин.", F1.ComboBox4.Items(0))
               ' The list is now 2h, 2h, 1d; after Button33 on entry 1 and Button32 adding 1 day
               ' 30 minutes, it reads 2h, 1d, 1d 30m, which is saved as 120/1440/1470.
               F1.ComboBox4.SelectedIndex = 1
               Click(F1.Button33)
               F1.NumericUpDown14.Value = 1 : F1.NumericUpDown15.Value = 0 : F1.NumericUpDown18.Value = 30
               Click(F1.Button32)
               Assert.Equal({"0лет. 0мес. 0дн. 2час. 0мин.", "0лет. 0мес. 1дн. 0час. 0мин.", "0лет. 0мес. 1дн. 0час. 30мин."}, Items(F1.ComboBox4))
               F1.SaveIniKontroler()
           End Sub)
        ' DenyObject lists the checked indices in ascending order, and each kick reason gets a
        ' number that counts up from 1.
        Assert.Equal({"[settings]", "ServerRules=%c[1,0,0,255]New rules", "InitialMoney=5000", "FreezeTime=0", "DisableRename=1",
                      "AutoCheckEnable=1", "HighlightClients=0", "ForceAntiCheat=0", "ActivateRules=5", "StrongSync=3", "DenyObject=3/25/26/43",
                      "SetTimeBan=120/1440/1470", "MapItem1=Firestation/mp_firestation 1.0", "MapItem2=Pool/mp_pool 1.0",
                      "KickReason1=Rude", "KickReason2=Spam"}, File.ReadAllLines(game & "/bin/stalker_ccs.ini"))
        ' Saved once with no kick reasons, the file takes them again at the next save.
        Ui(Sub()
               ' A save with an empty reason list must not prevent the reasons from being written
               ' on the next save.
               F1.ListBox3.Items.Clear() : F1.SaveIniKontroler()
               F1.ListBox3.Items.Add("Spam") : F1.SaveIniKontroler()
           End Sub)
        Assert.Contains("KickReason1=Spam", File.ReadAllLines(game & "/bin/stalker_ccs.ini"))
    End Sub

    <Fact>
    Sub LimitsOnLoadAndOnTheForbiddenItems()
        ' NewGame is used instead of UseGame so that the .ini is written before Restart loads it.
        Dim game = NewGame()
        File.WriteAllLines(game & "/bin/stalker_ccs.ini", {"InitialMoney=2000000", "ActivateRules=45", "StrongSync=11", "FreezeTime=1", "DenyObject=1/2"})
        ResetControls()
        SetFolders(game)
        Restart()
        Ui(Sub()
               ' The 2000000 starting money is expected to be limited to 1000000, and
               ' ActivateRules 45 to the slider's 30.
               Assert.Equal(1000000, F1.NumericUpDown5.Value)
               Assert.Equal(30, F1.TrackBar11.Value)
               Assert.Equal("Синхронизация:  Отключено", F1.GroupBox31.Text)
               ' FreezeTime=1 ticks CheckBox25, and the start line must then carry no etimef=
               ' part.
               Assert.True(F1.CheckBox25.Checked)
               Assert.DoesNotContain("etimef=", F1.TextBox1.Text)
               ' Entries 1 and 2 come from the file, so checking 3 to 31 makes 31 items; selecting
               ' the 31st takes it back off, which leaves 30.
               For i = 3 To 31
                   F1.CheckedListBox1.SetItemChecked(i, True)
               Next
               F1.CheckedListBox1.SelectedIndex = 31
               Assert.Equal("Запрещеные предметы: 1 Убери", F1.GroupBox28.Text)
               Assert.False(F1.CheckedListBox1.GetItemChecked(31))
               Assert.Equal(30, F1.CheckedListBox1.CheckedIndices.Count)
           End Sub)
    End Sub
End Class
