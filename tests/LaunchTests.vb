''' <summary>Launch options on page 0 and the launch line they build.</summary>
Public Class LaunchTests
    <Fact>
    Sub EachOptionChangesItsKey()
        Dim game = UseGame()
        Ui(Sub()
               ' line reads TextBox1 afresh on each call, so every assertion sees the line as
               ' rebuilt after the control change just before it.
               Dim line = Function() F1.TextBox1.Text
               F1.TextBox2.Text = "Arena" : Assert.Contains("/hname=Arena/", line())
               F1.ComboBox1.SelectedItem = "mp_pool" : Assert.Contains("server(mp_pool/tdm/ver=1.1/", line())
               ' CheckBox1 checked removes -nosound, which the default line carries. CheckBox2 and
               ' CheckBox3 unchecked give battleye=0 and public=0.
               F1.CheckBox1.Checked = True : Assert.DoesNotContain("-nosound", line())
               F1.CheckBox2.Checked = False : Assert.Contains("/battleye=0/estime=", line())
               F1.CheckBox3.Checked = False : Assert.Contains("/public=0/", line())
               ' Scrolling TrackBar1 to 24 sets maxplayers=24 and also rewrites the GroupBox5
               ' caption with the count.
               Scroll(F1.TrackBar1, 24) : Assert.Contains("/maxplayers=24/", line())
               Assert.Equal("Количество игроков 24", F1.GroupBox5.Text)
               ' etimef keeps one decimal place, so the trackbar value 5 is written as 5.0.
               Scroll(F1.TrackBar3, 5) : Assert.Contains("/etimef=5.0/", line())
               Assert.Equal("Время суток. Изменение*5", F1.GroupBox2.Text)
               ' Minutes are padded to two digits: 10 and 5 give estime=10:05.
               F1.NumericUpDown1.Value = 10 : F1.NumericUpDown2.Value = 5 : Assert.Contains("/estime=10:05/", line())
               ' Warmup is entered in minutes and written in seconds, so 2 becomes warmup=120.
               F1.NumericUpDown11.Value = 2 : Assert.Contains("/warmup=120/", line())
               F1.NumericUpDown12.Value = 30 : Assert.Contains("/dmgblock=30/", line())
               ' A dmgblock of 0 drops the key rather than writing dmgblock=0.
               F1.NumericUpDown12.Value = 0 : Assert.DoesNotContain("dmgblock=", line())
           End Sub)
        ' A launch file that fails to load is closed for the next load.
        File.WriteAllText(game & "/bin/Сервак.bat", "dedicated\xrEngine.exe -i -start server(mp_pool/tdm/maxplayers=40/)")
        ' maxplayers=40 makes LoadNastroiki throw. Rewriting the same file with 20 must then
        ' succeed, and the value reaches TrackBar1.
        Assert.ThrowsAny(Of Exception)(Sub() Ui(Sub() F1.LoadNastroiki()))
        File.WriteAllText(game & "/bin/Сервак.bat", "dedicated\xrEngine.exe -i -start server(mp_pool/tdm/maxplayers=20/)")
        Ui(Sub() F1.LoadNastroiki())
        Ui(Sub() Assert.Equal(20, F1.TrackBar1.Value))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Sub LineSavedAndReadBackSetsTheSameControlsAndLine(cta As Boolean)
        UseGame()
        ' Only the state at SaveBat is saved. The line is captured right after it, and the later
        ' edits to TextBox2, TrackBar1 and RadioButton2 are left unsaved to show that Restart
        ' takes the saved file, not the last control state.
        Dim saved = Ui(Function()
                           F1.TextBox2.Text = "Arena" : F1.TextBox3.Text = "pass" : F1.ComboBox1.SelectedItem = "mp_pool"
                           F1.CheckBox2.Checked = False : F1.CheckBox14.Checked = True : F1.CheckBox8.Checked = False
                           Scroll(F1.TrackBar1, 24) : F1.NumericUpDown1.Value = 10 : F1.NumericUpDown2.Value = 5
                           F1.NumericUpDown11.Value = 2 : F1.NumericUpDown12.Value = 30 : Scroll(F1.TrackBar7, 5)
                           If cta Then
                               ' In the RadioButton3 mode, TrackBar6 feeds reinf and TrackBar10
                               ' feeds artrettime. In the default mode, TrackBar6 feeds frcrspwn.
                               F1.RadioButton3.Checked = True : Scroll(F1.TrackBar6, -1) : Scroll(F1.TrackBar10, 45)
                           Else
                               Scroll(F1.TrackBar6, 20)
                           End If
                           F1.SaveBat()
                           Dim line = F1.TextBox1.Text
                           F1.TextBox2.Text = "Other" : Scroll(F1.TrackBar1, 2) : F1.RadioButton2.Checked = True
                           Return line
                       End Function)
        Restart()
        Ui(Sub()
               ' After Restart, the rebuilt line and each control must match what was saved,
               ' including the mode and the TrackBar6 value of -1 or 20.
               Assert.Equal(saved, F1.TextBox1.Text)
               Assert.Equal("Arena", F1.TextBox2.Text)
               Assert.Equal(24, F1.TrackBar1.Value)
               Assert.Equal(5, F1.TrackBar7.Value)
               Assert.True(F1.CheckBox14.Checked)
               Assert.False(F1.CheckBox8.Checked)
               Assert.Equal(cta, F1.RadioButton3.Checked)
               Assert.Equal(If(cta, -1, 20), F1.TrackBar6.Value)
           End Sub)
        Assert.Contains(If(cta, "/reinf=-1/", "/frcrspwn=20/"), saved)
        If cta Then Assert.Contains("/artrettime=45/", saved)
    End Sub
End Class

''' <summary>The rules the launch options rest on.</summary>
Public Class LaunchRuleTests
    <Fact>
    Sub ModeSwitchReKeysRespawnAndLimitsTheArtefactTime()
        UseGame()
        Ui(Sub()
               Dim line = Function() F1.TextBox1.Text
               Scroll(F1.TrackBar6, 30)
               Assert.Contains("/frcrspwn=30/", line())
               ' RadioButton3 sets the mode key to cta and moves the value 30 from frcrspwn to
               ' reinf. It also drops fraglimit and adds the artrettime, actret and anum keys.
               F1.RadioButton3.Checked = True
               Assert.Contains("/cta/", line())
               Assert.Contains("/reinf=30/", line())
               Assert.DoesNotContain("frcrspwn=", line())
               Assert.DoesNotContain("fraglimit=", line())
               Assert.Contains("/artrettime=0/", line())
               Assert.Contains("/actret=0/anum=10/", line())
               ' TrackBar6 at -1 is written as reinf=-1 and changes the GroupBox12 caption.
               Scroll(F1.TrackBar6, -1) : Assert.Contains("/reinf=-1/", line())
               Assert.Equal("Возрождать сначала", F1.GroupBox12.Text)
               Scroll(F1.TrackBar10, 250) : Assert.Contains("/artrettime=250/", line())
               ' RadioButton4 caps TrackBar10 at 180, so the earlier 250 is clamped and the key
               ' becomes astime=180.
               F1.RadioButton4.Checked = True
               Assert.Equal(180, F1.TrackBar10.Maximum)
               Assert.Contains("/astime=180/", line())
               Assert.Equal("180c. арт. лежит", F1.GroupBox19.Text)
               ' CheckBox11 adds the spectator bit that lifts spectrmds from 15 to 31.
               F1.CheckBox11.Checked = True
               Assert.Contains("/spectrmds=31/", line())
               ' The dm mode resets respawn to frcrspwn=0 instead of keeping 30 and drops reinf,
               ' astime and ffire. It clears the bit worth 16, so spectrmds falls back to 15, and
               ' it disables CheckBox20.
               F1.RadioButton2.Checked = True
               Assert.Contains("/dm/", line())
               Assert.Contains("/frcrspwn=0/", line())
               Assert.DoesNotContain("reinf=", line())
               Assert.DoesNotContain("astime=", line())
               Assert.DoesNotContain("ffire=", line())
               Assert.Contains("/spectrmds=15/", line())
               Assert.False(F1.CheckBox20.Enabled)
           End Sub)
    End Sub

    <Fact>
    Sub VotingAndSpectatorBitsBothWays()
        UseGame()
        Ui(Sub()
               ' Golosovanie spreads a vote mask over CheckBox13 to CheckBox19, one bit per box. 5
               ' is 1 plus 4, so the first and third boxes are checked.
               F1.Golosovanie(5)
               Assert.Equal({True, False, True, False, False, False, False}, {F1.CheckBox13, F1.CheckBox14, F1.CheckBox15, F1.CheckBox16, F1.CheckBox17, F1.CheckBox18, F1.CheckBox19}.Select(Function(c) c.Checked))
               Assert.Contains("/vote=5/", F1.TextBox1.Text)
               Assert.True(F1.GroupBox21.Enabled)
               ' With every vote box clear the mask is 0 and GroupBox21 is disabled. CheckBox19
               ' alone is bit 6, which gives vote=64.
               F1.CheckBox13.Checked = False : F1.CheckBox15.Checked = False
               Assert.Contains("/vote=0/", F1.TextBox1.Text)
               Assert.False(F1.GroupBox21.Enabled)
               F1.CheckBox19.Checked = True
               Assert.Contains("/vote=64/", F1.TextBox1.Text)
               ' RezimNabludatelay does the same for CheckBox7 to CheckBox11. 18 is 2 plus 16, so
               ' the second and fifth boxes are checked.
               F1.RezimNabludatelay(18)
               Assert.Equal({False, True, False, False, True}, {F1.CheckBox7, F1.CheckBox8, F1.CheckBox9, F1.CheckBox10, F1.CheckBox11}.Select(Function(c) c.Checked))
               Assert.Contains("/spectrmds=18/", F1.TextBox1.Text)
               ' The dm mode drops the bit worth 16, leaving 2. CheckBox9 then adds 4, giving 6.
               F1.RadioButton2.Checked = True
               Assert.Contains("/spectrmds=2/", F1.TextBox1.Text)
               F1.CheckBox9.Checked = True
               Assert.Contains("/spectrmds=6/", F1.TextBox1.Text)
           End Sub)
    End Sub

    <Fact>
    Sub PasswordWithAForbiddenCharacterIsDropped()
        UseGame()
        Ui(Sub()
               F1.TextBox3.Text = "secret"
               Assert.Contains("/psw=secret/", F1.TextBox1.Text)
               ' A password holding a slash, the separator between keys in the line, leaves psw
               ' out entirely.
               F1.TextBox3.Text = "sec/ret"
               Assert.DoesNotContain("psw=", F1.TextBox1.Text)
           End Sub)
    End Sub
End Class
