''' <summary>Page 2: remote-admin commands and the console table, through the clipboard.</summary>
Public Class ConsoleTests
    ''' <summary>
    ''' UseGame gives a fresh game folder with Form1 restarted on it, so no clipboard or settings
    ''' state is carried over from earlier tests.
    ''' </summary>
    <Fact>
    Sub RemoteAdminCommandsGoToTheClipboard()
        Dim game = UseGame()
        ' The array holds pairs: a button name, then the exact command that button is expected to
        ' put on the clipboard.
        Dim commands = {"Button5", "ra config_dump_all", "Button12", "ra screenshot_all", "Button13", "sv_votestop", "Button14", "g_restart",
                        "Button15", "g_restart_fast", "Button16", "sv_listplayers", "Button17", "sv_listmaps", "Button18", "sv_prevmap",
                        "Button19", "sv_nextmap", "Button20", "g_swapteams"}
        ' Step 2 walks the pairs: commands(i) is the button and commands(i + 1) the expected text,
        ' and each expected text ends in vbNewLine.
        For i = 0 To commands.Length - 1 Step 2
            Ui(Sub() Click(F1.Controls.Find(commands(i), True)(0)))
            Assert.Equal(commands(i + 1) & vbNewLine, Clip())
        Next
        ' The Finally makes StopAll end whatever Button1 started, even when an assertion below
        ' fails.
        Try
            Ui(Sub() Click(F1.Button1))
            ' While Button1's run is active, each option change is expected to go to the clipboard
            ' as a console command; the check on the settings file confirms it is not written
            ' there.
            Ui(Sub() F1.CheckBox20.Checked = True) : Assert.Equal("sv_auto_team_balance 1" & vbNewLine, Clip())
            Ui(Sub() F1.CheckBox5.Checked = True) : Assert.Equal("sv_pda_hunt 1" & vbNewLine, Clip())
            ' Setting Value alone would not raise Scroll, so the Scroll helper raises it the way a
            ' drag would.
            Ui(Sub() Scroll(F1.TrackBar4, 20)) : Assert.Equal("sv_anomalies_length 20" & vbNewLine, Clip())
            Ui(Sub() F1.NumericUpDown3.Value = 5) : Assert.Equal("sv_fraglimit 5" & vbNewLine, Clip())
            Ui(Sub() F1.NumericUpDown4.Value = 30) : Assert.Equal("sv_timelimit 30" & vbNewLine, Clip())
            ' The friendly-fire slider value of 5 is checked again once the run has stopped: the
            ' start line is then expected to carry it as /ffire=.5/.
            Ui(Sub() Scroll(F1.TrackBar7, 5)) : Assert.Equal("sv_friendlyfire 5" & vbNewLine, Clip())
            Ui(Sub() F1.RadioButton2.Checked = True) : Assert.Equal("sv_changegametype dm" & vbNewLine, Clip())
            Assert.DoesNotContain("sv_auto_team_balance", Settings(game))
        Finally
            StopAll()
        End Try
        ' Once StopAll has run, choosing RadioButton1 again rebuilds the start line in TextBox1,
        ' which must still hold the friendly-fire value set during the run.
        Ui(Sub() F1.RadioButton1.Checked = True)
        Assert.Contains("/ffire=.5/", Ui(Function() F1.TextBox1.Text))
    End Sub

    <Fact>
    Sub ConsoleTable()
        Dim game = UseGame()
        ' Both files are written after the start-up, so the values 500 and "off" checked below are
        ' expected to be read from them after start-up.
        File.WriteAllText(game & "/userdata/all_server_settings.ltx", "sv_max_ping_limit 500" & vbLf)
        File.AppendAllText(game & "/userdata/user.ltx", "g_always_run off" & vbLf)
        Ui(Sub()
               Dim count = F1.ListBox2.Items.Count
               ' Calling NastPoUmolchaniu on a table that is already filled must not add the rows
               ' a second time, so the row count stays the same.
               F1.NastPoUmolchaniu()
               Assert.Equal(count, F1.ListBox2.Items.Count)
               Assert.Contains("Опция 'Коэф. изменения погоды'", F1.ListBox2.Items.Cast(Of String)())
               Assert.Contains("Включить\выключить динамические источники света", F1.ListBox2.Items.Cast(Of String)())
               ' Selecting a row fills in the description, the range and the current value of
               ' NumericUpDown6, and puts the command both on the clipboard and in TextBox15.
               F1.ListBox2.SelectedItem = "Максимальный пинг"
               Assert.StartsWith("Устанавливает лимит пинга", F1.TextBox4.Text)
               Assert.Equal({1D, 2000D, 500D}, {F1.NumericUpDown6.Minimum, F1.NumericUpDown6.Maximum, F1.NumericUpDown6.Value})
               Assert.Equal("sv_max_ping_limit 500", My.Computer.Clipboard.GetText())
               Assert.Equal("sv_max_ping_limit 500", F1.TextBox15.Text)
               F1.NumericUpDown6.Value = 700
               Assert.Equal("sv_max_ping_limit 700", F1.TextBox15.Text)
               F1.ListBox2.SelectedItem = "Чувствительность Мыши"
               ' Mouse sensitivity is a fractional setting, so its row switches the number box to
               ' three decimal places.
               Assert.Equal(3, F1.NumericUpDown6.DecimalPlaces)
               F1.ListBox2.SelectedItem = "Включить постоянный бег"
               Assert.Equal({"Да", "Нет"}, F1.ComboBox2.Items.Cast(Of String)())
               Assert.Equal("Нет", F1.ComboBox2.SelectedItem)
               Assert.Equal("g_always_run off", F1.TextBox15.Text)
               ' On a yes/no row, index 0 stands for "on", so choosing it changes "g_always_run
               ' off" to "g_always_run on".
               F1.ComboBox2.SelectedIndex = 0
               Assert.Equal("g_always_run on", My.Computer.Clipboard.GetText())
               ' On the weather row the number box is disabled and ComboBox2 offers the weather
               ' names instead.
               F1.ListBox2.SelectedItem = "Устанавливает погоду"
               Assert.Equal({False, True}, {F1.NumericUpDown6.Enabled, F1.ComboBox2.Enabled})
               Assert.Equal({"map", "night", "morning", "day", "tuman", "rain", "evening", "sun_shafts"}, F1.ComboBox2.Items.Cast(Of String)())
               F1.ComboBox2.SelectedItem = "rain"
               Assert.Equal("sv_setweather rain", F1.TextBox15.Text)
               F1.ListBox2.SelectedItem = "Загрузка конфиг. файла"
               Assert.True(F1.TextBox14.Enabled)
               F1.TextBox14.Text = "my.ltx"
               Assert.Equal("cfg_load my.ltx", F1.TextBox15.Text)
               ' Row 0 is expected not to stay selected: the selection lands on row 1, whose
               ' command is put in TextBox15 with no value.
               F1.ListBox2.SelectedIndex = 0
               Assert.Equal(1, F1.ListBox2.SelectedIndex)
               Assert.Equal("ai_use_torch_dynamic_lights", F1.TextBox15.Text)
           End Sub)
    End Sub

    <Fact>
    Sub ColourCode()
        UseGame()
        ' The colour is preset so that answering the dialog with Return yields red, which is
        ' written as %c[1,255,0,0].
        Ui(Sub() F1.ColorDialog1.Color = Drawing.Color.FromArgb(255, 0, 0))
        ClickAnswering(Function() F1.Button22, "key Return")
        Ui(Sub() Assert.Equal("%c[1,255,0,0]", F1.TextBox16.Text))
        Assert.Equal("%c[1,255,0,0]", Clip())
        ' Clearing the box must leave the clipboard as it was.
        Ui(Sub() F1.TextBox16.Text = "")
        Assert.Equal("%c[1,255,0,0]", Clip())
    End Sub
End Class
