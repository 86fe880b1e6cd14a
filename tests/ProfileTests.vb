''' <summary>Remote admin login and settings profiles (page 3).</summary>
Public Class ProfileTests
    <Fact>
    Sub RemoteAdminLoginIsWrittenAndReadBack()
        Dim game = UseGame()
        Ui(Sub()
               ' Once SaveBat has run, editing TextBox17 and TextBox18 alone writes radmin.ltx and
               ' the ra login line. Restart reads both back.
               F1.SaveBat()
               F1.TextBox17.Text = "admin"
               F1.TextBox18.Text = "secret"
           End Sub)
        Assert.Equal({"[radmins]", "admin=secret"}, File.ReadAllLines(game & "/userdata/radmin.ltx"))
        Assert.Contains("ra login admin secret", File.ReadAllLines(game & "/userdata/all_server_settings.ltx"))
        Restart()
        Ui(Sub()
               Assert.Equal("admin", F1.TextBox17.Text)
               Assert.Equal("secret", F1.TextBox18.Text)
           End Sub)
    End Sub

    <Fact>
    Sub ProfilesSaveLoadAndDelete()
        Dim game = UseGame()
        Dim user = game & "/userdata"
        Dim names = Function(dir As String) Directory.GetFiles(dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
        File.WriteAllText(user & "/maprot_list.ltx", "sv_addmap mp_pool/ver=1.1" & vbLf)
        Ui(Sub()
               F1.CheckBox20.Checked = True : F1.TextBox17.Text = "admin" : F1.TextBox18.Text = "secret"
               F1.TextBox2.Text = "Duel" : F1.TextBox20.Text = "duel"
               ' Button25 copies five files into AdminProfile under the TextBox20 name, each with
               ' a .profile suffix, and lists that name in ComboBox3.
               Click(F1.Button25)
               Assert.Equal({"duel"}, F1.ComboBox3.Items.Cast(Of String)())
               F1.TextBox2.Text = "Duel2"
           End Sub)
        Assert.Equal({"all_server_settings.ltx.profile", "maprot_list.ltx.profile", "radmin.ltx.profile", "stalker_ccs.ini.profile", "Сервак.bat.profile"}, names(user & "/AdminProfile/duel"))
        ' Saving again under an existing name prompts. Answering with Return overwrites the
        ' profile, so its copy of the launch batch holds the later hname Duel2.
        ClickAnswering(Function() F1.Button25, "key Return")
        Assert.Contains("hname=Duel2/", File.ReadAllText(user & "/AdminProfile/duel/Сервак.bat.profile"))
        File.Delete(user & "/maprot_list.ltx")
        File.Delete(user & "/radmin.ltx")
        ' The bare profile is saved after maprot_list.ltx and radmin.ltx are deleted, so it lacks
        ' both files.
        Ui(Sub()
               F1.TextBox2.Text = "Bare" : F1.TextBox20.Text = "bare"
               Click(F1.Button25)
               F1.ComboBox3.SelectedItem = "duel"
               Click(F1.Button26)
               Assert.Equal("Duel2", F1.TextBox2.Text)
               Assert.Equal("admin", F1.TextBox17.Text)
           End Sub)
        ' Loading duel restores the missing maprot_list.ltx, and loading bare deletes it and
        ' radmin.ltx again. A load makes userdata match the profile, including its absent files.
        Assert.True(File.Exists(user & "/maprot_list.ltx"))
        Ui(Sub()
               F1.ComboBox3.SelectedItem = "bare"
               Click(F1.Button26)
               Assert.Equal("Bare", F1.TextBox2.Text)
           End Sub)
        Assert.False(File.Exists(user & "/maprot_list.ltx"))
        Assert.False(File.Exists(user & "/radmin.ltx"))
        Ui(Sub() F1.ComboBox3.SelectedItem = "bare")
        ' Button28 deletes the selected profile after the prompt. Removing the last profile
        ' removes the AdminProfile folder as well.
        ClickAnswering(Function() F1.Button28, "key Return")
        Ui(Sub() Assert.Equal({"duel"}, F1.ComboBox3.Items.Cast(Of String)()))
        Ui(Sub() F1.ComboBox3.SelectedItem = "duel")
        ClickAnswering(Function() F1.Button28, "key Return")
        Assert.False(Directory.Exists(user & "/AdminProfile"))
    End Sub
End Class
