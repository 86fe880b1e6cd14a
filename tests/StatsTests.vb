''' <summary>Live statistics (online_dump.ltx) and match logs (Form7).</summary>
Public Class StatsTests
    ''' <summary>
    ''' Builds one player section of online_dump.ltx with 19 keys. Only n, name, frags (written as
    ''' rivals) and ping vary between calls.
    ''' </summary>
    Private Shared Function Block(n As Integer, name As String, frags As Integer, ping As Integer) As String()
        Return {"[player_" & n & "]", "artefacts = 0", "skip = 0", "deaths = 2", "eye_kills = 1", "headshots = 3", "in_row = 0",
                "rivals = " & frags, "self = 0", "knife = 1", "money = 1200", "time = 3725", "ping = " & ping, "ip = 127.0.0.1",
                "name = " & name, "team = 1", "hash = abc123", "rank = 2", "team_kills = 0"}
    End Function

    ''' <summary>
    ''' Writes header times of 3725 and 100 seconds, a players_total_cnt of 3, and two sections:
    ''' Strelok with the given ping and Bandit with 12 frags and ping 80. Returns the dump's folder.
    ''' </summary>
    Private Shared Function Dump(game As String, ping As Integer) As String
        Dim dir = Directory.CreateDirectory(game & "/userdata/logs/mp_stats/Belravia+1000000").FullName
        File.WriteAllLines(dir & "/online_dump.ltx", {"online_time_sec = 3725", "round_time_sec = 100", "players_total_cnt = 3"}.
                           Concat(Block(0, "Strelok", 5, ping)).Concat(Block(1, "Bandit", 12, 80)))
        Return dir
    End Function

    <Fact>
    Sub Statistics()
        Dim game = UseGame()
        Dump(game, 40)
        Ui(Sub()
               F1.CheckBox48.Checked = True
               Click(F1.Button34)
               ' Each row pads the name to 19 columns, then frags and deaths to 4 each, then ping.
               ' For example, Strelok is 7 characters plus 12 spaces.
               Assert.Equal({"Strelok            5   2   40", "Bandit             12  2   80"}, F1.ListBox4.Items.Cast(Of String)())
               ' The count of 2 follows the two sections present, not players_total_cnt of 3.
               Assert.Equal("Игроков на сервере 2", F1.GroupBox53.Text)
               ' 3725 seconds is shown as 1:2:5 and 100 seconds as 0:1:40, as unpadded hours,
               ' minutes and seconds.
               Assert.Equal("1:2:5    0:1:40   2", F1.TextBox19.Text)
               F1.ListBox4.SelectedIndex = 0
               ' Selecting a row fills ListBox5 with that player's keys. Team 1 and rank 2 are
               ' shown as names, and time 3725 again as 1:2:5.
               Assert.Equal({"Ник 'Strelok'", "Команда Свобода", "Ранг 'Профессионал'", "Умер 2", "Убил скрытно 1", "Убил в голову 3",
                             "Убил союзников 0", "Количество фрагов 5", "Убил ножом 1", "Количество денег 1200", "Играет 1:2:5", "Пинг 40",
                             "Ip-адрес 127.0.0.1", "хэш abc123"}, F1.ListBox5.Items.Cast(Of String)())
           End Sub)
        Dim lines = File.ReadAllLines(game & "/userdata/all_server_settings.ltx")
        ' Checking CheckBox48 writes both statistics lines into all_server_settings.ltx. Clearing
        ' it removes them, as the last assertion shows.
        Assert.Contains("sv_dump_online_statistics_period 1", lines)
        Assert.Contains("sv_statistic_collect 1", lines)
        Try
            Ui(Sub() Click(F1.Button1))
            ' With the server up and CheckBox48 checked, Timer4 rereads the dump, so the new ping
            ' of 55 reaches the list without a click.
            Ui(Sub() Assert.True(F1.Timer4.Enabled))
            Dump(game, 55)
            Until(Function() Ui(Function() F1.ListBox4.Items(0).ToString().EndsWith(" 55")))
            Ui(Sub() F1.CheckBox48.Checked = False)
            Ui(Sub() Assert.False(F1.Timer4.Enabled))
        Finally
            StopAll()
        End Try
        Ui(Sub() F1.CheckBox48.Checked = True)
        ' A dump cut short fails only its own read; then a name past 19 columns, then nobody left.
        Dim online = Dump(game, 40) & "/online_dump.ltx"
        ' Take(5) keeps only the section header and its first four keys. The full 21-character
        ' name later shows unpadded, with the frags directly after it.
        File.WriteAllLines(online, Block(0, "Strelok", 5, 40).Take(5))
        Assert.ThrowsAny(Of Exception)(Sub() Ui(Sub() Click(F1.Button34)))
        File.WriteAllLines(online, Block(0, "Strelok_of_the_Zone_1", 5, 40))
        Ui(Sub() Click(F1.Button34))
        Ui(Sub() Assert.Equal({"Strelok_of_the_Zone_15   2   40"}, F1.ListBox4.Items.Cast(Of String)()))
        ' A dump with no player sections empties the list.
        File.WriteAllLines(online, {"online_time_sec = 3725"})
        Ui(Sub() Click(F1.Button34))
        Ui(Sub() Assert.Empty(F1.ListBox4.Items))
        Ui(Sub() F1.CheckBox48.Checked = False)
        Assert.DoesNotContain(File.ReadAllLines(game & "/userdata/all_server_settings.ltx"), Function(l) l.StartsWith("sv_dump_online") OrElse l.StartsWith("sv_statistic"))
    End Sub

    <Fact>
    Sub MatchLogs()
        Dim game = UseGame()
        Dim games = Directory.CreateDirectory(Dump(game, 40) & "/games").FullName
        ' The match file holds a player section with fifteen stat keys, a name and a rank, plus a
        ' weapon section with one deadly head hit on Bandit.
        Dim player = {"[wpn_usage_player_0]"}.Concat(Enumerable.Range(1, 15).Select(Function(i) "stat_" & i & " = " & i)).Concat(
            {"name = Strelok", "rank = 2", "[wpn_usage_player_0_wpn_0]", "hit_0_boneid = 15", "hit_0_bonename = bip01_head", "hit_0_deadly = on",
             "hit_0_targetname = Bandit", "hit_0_pos_0 = 10, 0, 5", "hit_0_pos_1 = 7, 4, 5", "dwhitsscored = 1", "wpn_name = mp_wpn_ak74"})
        File.WriteAllLines(games & "/game1.ltx", player)
        Dim log = Function() WindowsApplication6.My.MyProject.Forms.Form7
        Ui(Sub() Click(F1.Button35))
        Until(Function() Ui(Function() log().ListBox2.Items.Count = 1))
        Ui(Sub()
               ' Players are listed as index:name.
               Assert.Equal("0:Strelok", log().ListBox2.Items(0))
               log().ListBox2.SelectedIndex = 0
               Dim shown = log().ListBox1.Items.Cast(Of String)().ToArray()
               Assert.Contains("Ник 'Strelok'", shown)
               Assert.Contains("Ранг 'Профессионал'", shown)
               Assert.Contains("Убил 'Bandit' из 'ak74' в голову", shown)
               ' The distance is taken between hit_0_pos_0 and hit_0_pos_1. Differences of 3, 4
               ' and 0 give 5.
               Assert.Contains("На дистанции 5 Метра", shown)
               Assert.Contains("10, 0, 5", shown)
               ' The weapon is listed without its mp_wpn_ prefix. Clearing CheckBox3 hides the
               ' kill line.
               Assert.Equal({"ak74"}, log().ComboBox1.Items.Cast(Of String)())
               log().CheckBox3.Checked = False
               Assert.DoesNotContain("Убил 'Bandit' из 'ak74' в голову", log().ListBox1.Items.Cast(Of String)())
               log().CheckBox3.Checked = True
               log().Close()
           End Sub)
    End Sub

    <Fact>
    Sub MatchLogsWithNoGameOfTheDumpsDayCloseAndForm1Answers()
        Dim game = UseGame()
        Dim old = Directory.CreateDirectory(Dump(game, 40) & "/games").FullName & "/game1.ltx"
        File.WriteAllText(old, "[wpn_usage_player_0]")
        ' The only match file has an old write time, so no game matches the dump's day and Form7
        ' closes itself.
        File.SetLastWriteTime(old, New Date(2020, 1, 1))
        Ui(Sub() Click(F1.Button35))
        ' Polling from a separate task bounded to 25 seconds turns a Form7 that never closes into
        ' a failed assertion rather than a stalled test.
        Assert.True(Tasks.Task.Run(Sub() Until(Function() Ui(Function() Application.OpenForms("Form7") Is Nothing))).Wait(25000))
    End Sub
End Class
