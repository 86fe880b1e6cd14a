' Builds the launch command for a dedicated game server, which starts both a server and a local
' client, and keeps it in TextBox1. Each launch key, such as "maxplayers=18", is held as its own
' ready-made string field. Form1_Activated runs the one-time setup in NastPoUmolchaniu, which
' assigns default keys and then, when TextBox9 has text, loads saved settings and calls bat. Every
' control handler afterwards rewrites one key string and calls bat, which rebuilds the whole line
' from those fields. The game-type radio buttons instead send a command through CommandServ and
' VervUpr when ProcessUser is nonzero.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox52 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox54 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox53 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents GroupBox55 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Assigns every key before anything that may call bat. Setting ComboBox1.SelectedItem can
    ''' raise ComboBox1_SelectedIndexChanged, which copies the item back into map and rebuilds the
    ''' line. At that moment keys assigned further down, such as maxplayers, still hold their
    ''' earlier values.
    ''' </summary>
    Sub NastPoUmolchaniu()

        Me.Text = "STALKER  ADMIN " + ver

        Label26.Text = LTrim(RTrim(System.Net.IPAddress.Loopback.ToString))

        TextBox18.Text = ""
        nickGamer = "user"
        status = False
        VkFiles()
        Konsol()
        PictureIndex = 1
        CheckBox33.Checked = True
        ' These three item indexes match DenyObject "/25/26/43" below, so a change to one must be
        ' made to the other too.
        CheckedListBox1.SetItemCheckState(25, CheckState.Indeterminate)
        CheckedListBox1.SetItemCheckState(26, CheckState.Indeterminate)
        CheckedListBox1.SetItemCheckState(43, CheckState.Indeterminate)
        portcl = "portcl=5447"
        portsv = "portsv=5445"
        portgs = "portgs=5446"
        localhost = "localhost"
        DenyObject = "/25/26/43"
        gameType = "tdm"
        timemap = "estime=9:00"
        sound = "-nosound"
        internetserv = "public=1"
        map = "mp_firestation"
        hname = "hname=Belravia+1000000"
        battleye = "battleye=1/"
        MpRefresh()
        ComboBox1.SelectedItem = map
        maxplayers = "maxplayers=18"
        GroupBox5.Text = "Количество игроков 18"
        warmup = "warmup=0"
        etimef = "etimef=0.0"
        GroupBox2.Text = "Время суток. Изменение*" + "0"
        GroupBox7.Enabled = False
        spectrmds = "spectrmds=15"
        dmgblock = ""
        vote = "vote=1"
        frcrspwn = ""
        fraglimit = "fraglimit=0"
        timelimit = "timelimit=0"
        psw = ""
        nick = "Admin"
        ffire = "ffire=1.0"
        actret = "actret=0"
        GroupBox17.Enabled = False
        GroupBox18.Enabled = False
        anum = "anum=10"
        GroupBox19.Text = ""

        GroupBox19.Enabled = False
        Prioritet()
        artrettime = ""
        ' Disables the second tab page by index, not by name.
        TabControl1.GetControl(1).Enabled = False
        ' The saved-settings chain runs only when TextBox9 has text. Only MpRefresh also needs
        ' that directory to exist; the loaders run either way.
        If TextBox9.Text <> "" Then

            If My.Computer.FileSystem.DirectoryExists(TextBox9.Text) Then
                MpRefresh()
            End If

            If My.Computer.FileSystem.DirectoryExists(TextBox6.Text) = False And TextBox6.Text <> "" Then
                If My.Computer.FileSystem.DirectoryExists(TextBox6.Text) = False Then
                    My.Computer.FileSystem.CreateDirectory(TextBox6.Text)

                End If
            End If

            ' Saved values load over the defaults above, and bat runs last so that TextBox1 shows
            ' the loaded values rather than the defaults.
            LoadNastroiki()
            LoadKontrolerIni()
            TestServAndGame()
            ProfileLoad()
            bat()


        End If

        ' These two calls run whether or not settings were loaded.
        cpu()
        gcpu()
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus. The actives flag limits the setup to one
    ''' run, and it is set only after NastPoUmolchaniu returns.
    ''' </summary>
    Private Sub Form1_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If actives = 1 Then Exit Sub
        Started = 0

        FormTestNewVersion()

        KeyEnter = vbNewLine
        ' ChrW(22) is the control character that Ctrl+V produces.
        KeyPaste = ChrW(22)


        ' This runs before NastPoUmolchaniu loads settings, so TextBox6 holds whatever it had at
        ' activation.
        If TextBox22.Text = "" And InStr(LCase(TextBox6.Text), "screenshots") > 1 Then
            ' Takes the part of TextBox6 before "screenshots", minus the separator in front of it.
            ' For example, "C:\Game\screenshots" gives 9 - 2 = 7 characters, "C:\Game". A path
            ' without "screenshots" after its first character leaves TextBox22 empty.
            TextBox22.Text = Mid(TextBox6.Text, 1, InStr(LCase(TextBox6.Text), "screenshots") - 2)
        End If

        NastPoUmolchaniu()

        actives = 1
    End Sub
    ''' <summary>
    ''' End stops the program at once, so the settings must be saved before it.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
        End
    End Sub

    ''' <summary>
    ''' Rebuilds TextBox1 from nothing on every call, so calling it repeatedly never duplicates
    ''' keys. Inside "server(" the order is map/type/ver, then keys each ended by "/", then the
    ''' ports. With the defaults the line starts "server(mp_firestation/tdm/ver=" plus MapInfo's
    ''' value, then
    ''' "/battleye=1/estime=9:00/public=1/hname=Belravia+1000000/timelimit=0/vote=1/maxplayers=18/warmup=0/".
    ''' </summary>
    Sub bat()

        TextBox1.Text = "dedicated\xrEngine.exe -i " + sound + " -silent_error_mode -fsltx ..\fsgame.ltx -ltx ..\user.ltx"
        TextBox1.Text = TextBox1.Text + " -$sv_status"
        TextBox1.Text = TextBox1.Text + " -start server("
        TextBox1.Text = TextBox1.Text + map + "/" + gameType + "/" + "ver=" + MapInfo(map, "ver") + "/"


        ' battleye already ends in "/", so no separator is added before timemap.
        TextBox1.Text = TextBox1.Text + battleye + timemap + "/"
        ' Some keys are included by whether a related control is enabled, not by their own value.
        ' This holds for etimef, fraglimit, ffire, actret and anum.
        If TrackBar3.Enabled = True Then
            TextBox1.Text = TextBox1.Text + etimef + "/"
        End If
        TextBox1.Text = TextBox1.Text + internetserv + "/" + hname + "/" + timelimit + "/" + vote + "/" + maxplayers + "/" + warmup + "/"

        If NumericUpDown3.Enabled = True Then
            TextBox1.Text = TextBox1.Text + fraglimit + "/"
        End If
        ' An empty string means the key is left out, and so is its separator.
        If psw <> "" Then
            TextBox1.Text = TextBox1.Text + psw + "/"
        End If
        If GroupBox16.Enabled = True Then
            TextBox1.Text = TextBox1.Text + ffire + "/"
        End If
        If spectrmds <> "" Then
            TextBox1.Text = TextBox1.Text + spectrmds + "/"
        End If
        If dmgblock <> "" Then
            TextBox1.Text = TextBox1.Text + dmgblock + "/"
        End If
        If artrettime <> "" Then
            TextBox1.Text = TextBox1.Text + artrettime + "/"
        End If
        If frcrspwn <> "" Then
            TextBox1.Text = TextBox1.Text + frcrspwn + "/"
        End If
        If CheckBox24.Enabled = True Then
            TextBox1.Text = TextBox1.Text + actret + "/"
        End If
        If GroupBox18.Enabled = True Then
            TextBox1.Text = TextBox1.Text + anum + "/"
        End If
        ' portgs closes the server part without a trailing slash, so portsv needs its separator in
        ' front.
        TextBox1.Text = TextBox1.Text + portgs

        If portsv <> "" Then
            TextBox1.Text = TextBox1.Text + "/" + portsv
        End If

        TextBox1.Text = TextBox1.Text + ") client("
        TextBox1.Text = TextBox1.Text + LTrim(RTrim(localhost))
        If portcl <> "" Then
            TextBox1.Text = TextBox1.Text + "/" + portcl
        End If
        ' The nick is appended as it stands, so it must not contain ")" or "/" if the line is to
        ' keep its shape.
        TextBox1.Text = TextBox1.Text + "/Name=" + nick + ")"
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Only the button being checked sets the mode; the one being unchecked does nothing.
        If Not RadioButton1.Checked Then Exit Sub
        ' When ProcessUser is nonzero, only the change command is sent and TextBox1 is not
        ' rebuilt. Otherwise BlockPorametrovLTX runs before bat.
        loadTimMatch("/tdm/")
        GroupBox39.Enabled = True
        GroupBox42.Enabled = True
        If ProcessUser <> 0 Then
            CommandServ = "sv_changegametype tdm"
            VervUpr()
        Else
            BlockPorametrovLTX()
            bat()
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If Not RadioButton2.Checked Then Exit Sub
        loadTimMatch("/dm/")
        ' Deathmatch is the one mode that disables GroupBox39 and GroupBox42; the other three
        ' enable them.
        GroupBox39.Enabled = False
        GroupBox42.Enabled = False


        If ProcessUser <> 0 Then
            CommandServ = "sv_changegametype dm"
            VervUpr()
        Else
            BlockPorametrovLTX()
            bat()
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If Not RadioButton3.Checked Then Exit Sub
        loadTimMatch("/cta/")
        GroupBox39.Enabled = True
        GroupBox42.Enabled = True

        If ProcessUser <> 0 Then

            CommandServ = "sv_changegametype cta"
            VervUpr()
        Else
            BlockPorametrovLTX()
            bat()
        End If

    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If Not RadioButton4.Checked Then Exit Sub
        loadTimMatch("/ah/")
        GroupBox39.Enabled = True
        GroupBox42.Enabled = True

        If ProcessUser <> 0 Then

            CommandServ = "sv_changegametype ah"
            VervUpr()
        Else
            BlockPorametrovLTX()
            bat()
        End If

    End Sub

    Private Sub TabPage1_Click_1(sender As System.Object, e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked = True Then
            ' A checked box means sound on, which drops the "-nosound" switch entirely.
            sound = ""
        Else
            sound = "-nosound"
        End If

        bat()

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Both values keep the trailing "/" that bat relies on.
        If CheckBox2.Checked = True Then battleye = "battleye=1/" Else battleye = "battleye=0/"
        bat()
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then internetserv = "public=1" Else internetserv = "public=0"
        bat()
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        ' The typed name goes into the line unchanged, so spaces or "/" in it reach the launch
        ' line as typed.
        hname = "hname=" + TextBox2.Text
        bat()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Clearing the list deselects it; the chosen map stays.
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        map = ComboBox1.SelectedItem
        bat()
    End Sub

    ''' <summary>
    ''' Str gives a positive number a leading space, as in " 18", and LTrim removes it.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar1.Scroll
        GroupBox5.Text = "Количество игроков " + LTrim(Str(TrackBar1.Value))
        maxplayers = "maxplayers=" + LTrim(Str(TrackBar1.Value))
        bat()
    End Sub

    Private Sub TrackBar3_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar3.Scroll
        GroupBox2.Text = "Время суток. Изменение*" + LTrim(Str(TrackBar3.Value))
        ' The slider's whole number gets ".0" appended, so 3 gives "etimef=3.0", matching the
        ' default "etimef=0.0".
        etimef = "etimef=" + LTrim(Str(TrackBar3.Value)) + ".0"
        bat()
    End Sub

    ''' <summary>
    ''' One handler serves both the hour and the minute control, so either change rebuilds the whole
    ''' value.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged
        ' Minutes always take two digits, as LoadNastroiki writes them: 9 and 5 give "estime=9:05".
        Dim b = LTrim(Str(NumericUpDown2.Value))
        If Len(b) = 1 Then b = "0" + b
        timemap = "estime=" + LTrim(Str(NumericUpDown1.Value)) + ":" + b
        bat()
    End Sub

    Private Sub NumericUpDown11_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown11.ValueChanged
        ' The control holds minutes and the line seconds.
        warmup = "warmup=" + LTrim(Str(NumericUpDown11.Value * 60))
        ' For example, 2 minutes gives "warmup=120".
        bat()
    End Sub

    Private Sub NumericUpDown12_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown12.ValueChanged
        ' At 0 the key is left out, as when the line has none.
        If NumericUpDown12.Value > 0 Then dmgblock = "dmgblock=" + LTrim(Str(NumericUpDown12.Value)) Else dmgblock = ""
        ' Values below 1 clear the key as well, since only a value above 0 sets it.
        bat()
    End Sub
End Class
