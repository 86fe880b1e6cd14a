''' <summary>World settings in all_server_settings.ltx (statusworld).</summary>
Public Class WorldTests
    ''' <summary>
    ''' Sets the world controls on the form in one UI pass, then reads all_server_settings.ltx back
    ''' and expects each resulting setting line exactly once.
    ''' </summary>
    <Fact>
    Sub EachWorldSettingWritesItsLine()
        Dim game = UseGame()
        Ui(Sub()
               F1.CheckBox4.Checked = True : F1.CheckBox5.Checked = True : F1.CheckBox6.Checked = True
               F1.CheckBox20.Checked = True : F1.CheckBox21.Checked = True : F1.CheckBox22.Checked = True : F1.CheckBox23.Checked = True
               Scroll(F1.TrackBar4, 30) : Scroll(F1.TrackBar14, 60) : Scroll(F1.TrackBar15, 10)
               F1.RadioButton4.Checked = True : Scroll(F1.TrackBar8, 100)
               F1.NumericUpDown7.Value = 2.5D : F1.NumericUpDown8.Value = 1000 : F1.NumericUpDown9.Value = 2000
               F1.CheckBox35.Checked = True : F1.CheckBox36.Checked = True : F1.NumericUpDown10.Value = 5
               F1.DomainUpDown1.SelectedIndex = 1 : F1.DomainUpDown2.SelectedIndex = 2
               ' Checking CheckBox4 and then clearing it must leave a single "sv_dmgblockindicator
               ' 0" line, so a repeated write replaces the line rather than adding another.
               F1.CheckBox4.Checked = False
           End Sub)
        Dim lines = File.ReadAllLines(Path.Combine(game, "userdata", "all_server_settings.ltx"))
        ' The expected values include the fraction "sv_vote_quota .6", written without a leading
        ' zero, and the team money as two lines, one for team 1 and one for team 2.
        For Each expected In {"sv_dmgblockindicator 0", "sv_pda_hunt 1", "sv_anomalies_enabled 1", "sv_auto_team_balance 1",
                              "sv_auto_team_swap 1", "sv_friendly_indicators 1", "sv_friendly_names 1", "sv_anomalies_length 30",
                              "sv_vote_quota .6", "sv_hail_to_winner_time 10", "sv_artefact_respawn_delta 100", "sv_vote_time 2.5",
                              "sv_startteammoney 1 1000", "sv_startteammoney 2 2000", "sv_vote_participants 1", "sv_teamkill_punish 1",
                              "sv_teamkill_limit 5", "sv_remove_corpse -1", "sv_remove_weapon 1"}
            Assert.Single(lines, expected)
        Next
        Assert.Single(lines, Function(l) l.StartsWith("sv_dmgblockindicator"))
        Ui(Sub() Assert.True(F1.GroupBox7.Enabled))
        ' Choosing RadioButton2 must drop every sv_startteammoney and sv_teamkill line while
        ' keeping the general lines such as sv_pda_hunt and sv_vote_participants.
        Ui(Sub() F1.RadioButton2.Checked = True)
        lines = File.ReadAllLines(Path.Combine(game, "userdata", "all_server_settings.ltx"))
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("sv_startteammoney") OrElse l.StartsWith("sv_teamkill"))
        Assert.Contains("sv_pda_hunt 1", lines)
        Assert.Contains("sv_vote_participants 1", lines)
    End Sub

    <Fact>
    Sub StatusworldReadsReplacesAppendsAndRemoves()
        Dim game = UseGame()
        Dim file = Path.Combine(game, "userdata", "all_server_settings.ltx")
        ' Seeds the file with one known key and one unrelated key, so the test can check both
        ' order and removal.
        IO.File.WriteAllLines(file, {"sv_vote_time 2", "sv_other 1"})
        Ui(Sub()
               Form1.status = True
               ' The lookup ignores case: the upper-case key finds "sv_vote_time 2", and
               ' statusrezult becomes the text after the key, "2".
               F1.statusworld("SV_VOTE_TIME ", False)
               Assert.Equal("2", Form1.statusrezult)
               ' A key that is not in the file gives an empty statusrezult.
               F1.statusworld("sv_missing ", False)
               Assert.Equal("", Form1.statusrezult)
               Form1.statusrezult = "3" : F1.statusworld("sv_vote_time ", True)
               Form1.statusrezult = "7" : F1.statusworld("sv_new ", True)
           End Sub)
        Assert.Equal({"sv_vote_time 3", "sv_other 1", "sv_new 7"}, IO.File.ReadAllLines(file))
        Ui(Sub()
               ' The value "kill_text" deletes the key's line instead of writing it.
               Form1.statusrezult = "kill_text" : F1.statusworld("sv_other ", True)
           End Sub)
        Assert.Equal({"sv_vote_time 3", "sv_new 7"}, IO.File.ReadAllLines(file))
        ' A copy that can't be written leaves the file as it was.
        Directory.CreateDirectory(file & ".tmp")
        Ui(Sub()
               Form1.statusrezult = "4" : F1.statusworld("sv_vote_time ", True)
           End Sub)
        Assert.Equal({"sv_vote_time 3", "sv_new 7"}, IO.File.ReadAllLines(file))
    End Sub
End Class
