''' <summary>
''' Tests Button4, which takes the game's bin folder from FolderBrowserDialog1 and fills in the
''' folder and program boxes and the map lists, and tests Button6 and Button7, which pick the
''' controller and anti-cheat programs through file dialogs. Each dialog is answered with xdotool
''' keystrokes.
''' </summary>
Public Class FolderTests
    <Fact>
    Sub ChooseGameFolder()
        ' A folder whose fsgame.ltx names no screenshots folder fails, and leaves fsgame.ltx closed.
        Dim bare = NewGame()
        ' An empty fsgame.ltx names no screenshots folder, so Button4 is expected to fail.
        File.WriteAllText(bare & "/bin/fsgame.ltx", "")
        Ui(Sub()
               F1.TextBox6.Text = ""
               F1.FolderBrowserDialog1.SelectedPath = bare & "/bin"
           End Sub)
        Assert.ThrowsAny(Of Exception)(Sub() ClickAnswering(Function() F1.Button4, "key Return"))
        Dim game = NewGame()
        ' Any file in mp is listed as a map, so "readme" appears alongside the real maps.
        File.WriteAllText(game & "/mp/readme", "")
        Ui(Sub()
               F1.TextBox9.Text = "" : F1.TextBox7.Text = "" : F1.TextBox8.Text = ""
               F1.FolderBrowserDialog1.SelectedPath = game & "/bin"
           End Sub)
        ClickAnswering(Function() F1.Button4, "key Return")
        Ui(Sub()
               ' The separators are mixed because Button4 joins the parts in exactly this way.
               Assert.Equal(game & "\bin", F1.TextBox5.Text)
               Assert.Equal(game & "\mp", F1.TextBox9.Text)
               Assert.Equal(game & "\bin\stalker_ccs.exe", F1.TextBox7.Text)
               Assert.Equal(game & "\bin\xrsace2_1510.exe", F1.TextBox8.Text)
               Assert.Equal(game & "/userdata\Screenshots", F1.TextBox6.Text)
               Assert.Equal(game & "/userdata", F1.TextBox22.Text)
               Assert.Equal({"mp_firestation", "mp_pool", "readme"}, F1.ComboBox1.Items.Cast(Of String)().OrderBy(Function(m) m))
               Assert.Equal({"mp_firestation", "mp_pool", "readme"}, WindowsApplication6.My.MyProject.Forms.Form5.ListBox1.Items.Cast(Of String)().OrderBy(Function(m) m))
           End Sub)
    End Sub

    <Fact>
    Sub ChooseControllerAndAntiCheat()
        Dim game = UseGame()
        Ui(Sub()
               ' These boxes are cleared so that the 5000 and the two kick reasons checked below
               ' can only come from reloading the controller's .ini once it is chosen.
               F1.TextBox7.Text = "" : F1.TextBox8.Text = "" : F1.NumericUpDown5.Value = 0 : F1.ListBox3.Items.Clear()
           End Sub)
        ' --delay slows the typing so that the file dialog receives the full path.
        ClickAnswering(Function() F1.Button6, "type --delay 20 " & game & "/bin/stalker_ccs.exe", "key Return")
        ClickAnswering(Function() F1.Button7, "type --delay 20 " & game & "/bin/xrsace2_1510.exe", "key Return")
        Ui(Sub()
               Assert.Equal(game & "/bin/stalker_ccs.exe", F1.TextBox7.Text)
               Assert.Equal(game & "/bin/xrsace2_1510.exe", F1.TextBox8.Text)
               ' Choosing the controller enables tab page 1.
               Assert.True(F1.TabControl1.GetControl(1).Enabled)
               Assert.Equal(5000, F1.NumericUpDown5.Value)
               Assert.Equal({"Cheats", "Abuse"}, F1.ListBox3.Items.Cast(Of String)())
           End Sub)
    End Sub
End Class
