''' <summary>The forms Form1 opens: map rotation (Form5), network panel (Form6) and Form3.</summary>
Public Class FormsTests
    <Fact>
    Sub MapRotation()
        Dim game = UseGame()
        Dim file = game & "/userdata/maprot_list.ltx"
        IO.File.WriteAllLines(file, {"sv_addmap mp_firestation/ver=1.0", "sv_addmap mp_pool"})
        ' Form5 is read through a function on every use, so each call gets the current default
        ' instance, including the one created again after Close.
        Dim rotation = Function() WindowsApplication6.My.MyProject.Forms.Form5
        Ui(Sub()
               ' Button29 is clicked twice and the form is still expected to be visible. ListBox2
               ' holds the map names from maprot_list.ltx without their /ver suffixes.
               Click(F1.Button29) : Click(F1.Button29)
               Assert.True(rotation().Visible)
               Assert.Equal({"mp_firestation", "mp_pool"}, rotation().ListBox2.Items.Cast(Of String)())
               rotation().ListBox1.SelectedItem = "mp_firestation"
               ' Adding mp_firestation from ListBox1 gives firestation, pool, firestation.
               ' Removing index 0 leaves pool, firestation, and Button3 writes them in that order.
               rotation().Button1.PerformClick()
               rotation().ListBox2.SelectedIndex = 0
               rotation().Button2.PerformClick()
               rotation().Button3.PerformClick()
           End Sub)
        ' Each written line carries a version chosen per map. mp_pool gains ver=1.1 although its
        ' line in the file had none.
        Assert.Equal({"sv_addmap mp_pool/ver=1.1", "sv_addmap mp_firestation/ver=1.0"}, IO.File.ReadAllLines(file))
        Ui(Sub()
               rotation().Close()
               Assert.False(rotation().Visible)
               ' Reopening reads the saved file back, so the list now starts with mp_pool.
               Click(F1.Button29)
               Assert.Equal({"mp_pool", "mp_firestation"}, rotation().ListBox2.Items.Cast(Of String)())
               rotation().Close()
           End Sub)
    End Sub

    <Fact>
    Sub NetworkPanel()
        Dim game = UseGame()
        Dim panel = Function() WindowsApplication6.My.MyProject.Forms.Form6
        Try
            Ui(Sub()
                   Click(F1.Button27)
                   Assert.True(panel().Visible)
                   ' The panel is expected to be 249 pixels tall. Its host and name boxes start as
                   ' localhost and Admin, the same values as in the default launch line.
                   Assert.Equal(249, panel().Height)
                   Assert.Equal({"localhost", "Admin"}, {panel().TextBox1.Text, panel().TextBox2.Text})
                   Dim line = Function() F1.TextBox1.Text
                   ' Each panel edit rebuilds F1's TextBox1 at once. NumericUpDown1 feeds portsv,
                   ' NumericUpDown2 feeds portgs and NumericUpDown3 feeds portcl.
                   panel().TextBox1.Text = "myhost" : Assert.Contains(" client(myhost/portcl=5447/", line())
                   panel().TextBox2.Text = "Bob" : Assert.EndsWith("/Name=Bob)", line())
                   panel().NumericUpDown1.Value = 6000 : Assert.Contains("/portsv=6000)", line())
                   panel().NumericUpDown2.Value = 7000 : Assert.Contains("/portgs=7000/portsv=6000)", line())
                   panel().NumericUpDown3.Value = 7001 : Assert.Contains("client(myhost/portcl=7001/Name=Bob)", line())
                   ' A portgs of -1 drops portsv and portcl from the line and disables
                   ' NumericUpDown1. Setting 5446 brings both keys back with their earlier 6000
                   ' and 7001.
                   panel().NumericUpDown2.Value = -1
                   Assert.Contains("/portgs=-1) client(myhost/Name=Bob)", line())
                   Assert.False(panel().NumericUpDown1.Enabled)
                   panel().NumericUpDown2.Value = 5446
                   Assert.Contains("/portgs=5446/portsv=6000) client(myhost/portcl=7001/Name=Bob)", line())
                   ' NumericUpDown4 reaches all_server_settings.ltx as sv_max_ping_limit once
                   ' Button1 has closed the panel. CheckBox2 sets My.Settings.restart.
                   panel().NumericUpDown4.Value = 500
                   panel().CheckBox2.Checked = True
                   Assert.True(WindowsApplication6.My.MySettings.Default.restart)
                   panel().Button1.PerformClick()
                   Assert.False(panel().Visible)
               End Sub)
            Assert.Contains("sv_max_ping_limit 500", File.ReadAllLines(game & "/userdata/all_server_settings.ltx"))
        Finally
            Ui(Sub()
                   ' Panel values and the restart setting outlive this test, so they are reset to
                   ' 5445, 5447 and 300 even when an assertion above fails.
                   panel().CheckBox2.Checked = False
                   panel().NumericUpDown1.Value = 5445 : panel().NumericUpDown3.Value = 5447 : panel().NumericUpDown4.Value = 300
               End Sub)
        End Try
    End Sub

    <Fact>
    Sub Form3OpensBesideForm1()
        UseGame()
        Ui(Sub()
               Click(F1.Button24)
               Dim f3 = WindowsApplication6.My.MyProject.Forms.Form3
               Assert.True(f3.Visible)
               ' Form3 is expected 30 pixels to the right of and 100 pixels below F1's top-left
               ' corner.
               Assert.Equal(F1.Left + 30, f3.Left)
               Assert.Equal(F1.Top + 100, f3.Top)
               f3.Hide()
           End Sub)
    End Sub
End Class

''' <summary>Folders and options kept in My.Settings across starts.</summary>
Public Class SettingsTests
    <Fact>
    Sub AFolderChosenIsInItsBoxAtTheNextStart()
        Dim game = NewGame()
        Ui(Sub()
               ' TextBox9 is emptied first so that the bin folder choice alone must fill it. The
               ' chosen path is given with a forward slash.
               F1.TextBox9.Text = ""
               F1.FolderBrowserDialog1.SelectedPath = game & "/bin"
           End Sub)
        ClickAnswering(Function() F1.Button4, "key Return")
        Ui(Sub()
               ' Reload rereads the saved settings and a new Form1 stands in for the next start.
               ' TextBox5 and TextBox9 come back with backslashes, while TextBox22 keeps
               ' game/userdata as written.
               WindowsApplication6.My.MySettings.Default.Reload()
               Using nextStart As New Form1()
                   Assert.Equal(game & "\bin", nextStart.TextBox5.Text)
                   Assert.Equal(game & "\mp", nextStart.TextBox9.Text)
                   Assert.Equal(game & "/userdata", nextStart.TextBox22.Text)
               End Using
           End Sub)
    End Sub
End Class
