' These are Form1's handlers for the settings tabs. Most controls turn their value into a
' "key=value" string held in a form field such as vote, spectrmds, frcrspwn, fraglimit or anum,
' then call bat() to rebuild the launch text from those fields. Settings that also exist as
' console variables go to statusworld while ProcessUser is 0; otherwise they are sent as a command
' through CommandServ and VervUpr. The folder handlers locate the game root, bin, mp, the
' executables and the screenshot folder. From these, MpRefresh fills the map lists and SaveBat
' writes a batch file from TextBox1.
Imports System.IO
Imports System.IO.File

Partial Public Class Form1

#Region "Переход на другие вкладки"
    ''' <summary>
    ''' CheckBox13..19 each have their own handler, and each one does nothing but call
    ''' Golosovanie(-1). The mask is re-read from all seven boxes whichever box changed.
    ''' </summary>
    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        Golosovanie(-1)
    End Sub
    ''' <summary>
    ''' CheckBox13..19 are the bits 1, 2, 4, ..., 64 of vote=. With n >= 0 the boxes are set from n;
    ''' with -1 the value is summed from the boxes. Voting settings are usable only while voting is on.
    ''' </summary>
    Sub Golosovanie(ByVal n)
        ' Setting the boxes below raises CheckedChanged on every box whose state actually flips,
        ' and those handlers call back in with -1. While busy is 1 those nested calls return at
        ' once, so the mask is written once, by the outer call. busy starts as Nothing, which does
        ' not equal 1, so the first call proceeds.
        Static busy
        If busy = 1 Then Exit Sub
        busy = 1
        ' When n is 5, for example, CheckBox13 and CheckBox15 end up checked and the rest cleared.
        ' The result is recomputed from the boxes, so a disabled box drops out of the returned
        ' value.
        n = BoxBits({CheckBox13, CheckBox14, CheckBox15, CheckBox16, CheckBox17, CheckBox18, CheckBox19}, n)
        busy = 0
        vote = "vote=" + LTrim(Str(n))
        ' A mask of 0 (no box checked) disables GroupBox21, and any nonzero mask enables it.
        GroupBox21.Enabled = n <> 0
        bat()
    End Sub
    ''' <summary>
    ''' CheckBox7..11 are the bits 1, 2, 4, 8, 16 of spectrmds=. With n >= 0 the boxes are set from
    ''' n; the value counts only boxes that are checked and enabled (CheckBox11 is off in dm).
    ''' </summary>
    Sub RezimNabludatelay(ByVal n)
        Static busy
        If busy = 1 Then Exit Sub
        busy = 1
        ' The same guard and BoxBits packing as Golosovanie, over five boxes with bits 1 to 16.
        n = BoxBits({CheckBox7, CheckBox8, CheckBox9, CheckBox10, CheckBox11}, n)
        busy = 0
        spectrmds = "spectrmds=" + LTrim(Str(n))
        bat()
    End Sub
    ''' <summary>
    ''' Box i stands for bit 2^i. With n >= 0 the boxes are set from n first; the result sums the
    ''' boxes that are checked and enabled.
    ''' </summary>
    Function BoxBits(ByVal boxes() As CheckBox, ByVal n As Object) As Object
        Dim sum = 0
        For i = 0 To boxes.Length - 1
            ' Only runs when n is 0 or more, so -1 leaves every box as the user set it. For n = 6,
            ' boxes 1 and 2 are checked (2 and 4) and boxes 0, 3 and 4 are cleared.
            If n >= 0 Then boxes(i).Checked = (n And 2 ^ i) <> 0
            ' A box counts only when it is both checked and enabled, so a checked but disabled box
            ' adds nothing. Boxes 0 and 2 checked and enabled give 1 + 4 = 5.
            If boxes(i).Checked And boxes(i).Enabled Then sum = sum + 2 ^ i
        Next
        Return sum
    End Function
    ''' <summary>
    ''' One handler serves all five spectator boxes, since each change needs the whole mask
    ''' recomputed.
    ''' </summary>
    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged, CheckBox8.CheckedChanged, CheckBox9.CheckedChanged, CheckBox10.CheckedChanged, CheckBox11.CheckedChanged
        RezimNabludatelay(-1)
    End Sub
    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        Golosovanie(-1)
    End Sub
    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        Golosovanie(-1)
    End Sub
    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        Golosovanie(-1)
    End Sub
    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        Golosovanie(-1)
    End Sub
    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        Golosovanie(-1)
    End Sub
    Private Sub CheckBox19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        Golosovanie(-1)
    End Sub
    Private Sub TrackBar6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll
        UpdateRespawn()
    End Sub
    Sub UpdateRespawn()
        ' The label for positive values is set here before either mode block. The blocks below
        ' only override it for 0 and -1.
        If TrackBar6.Value > 0 Then GroupBox12.Text = "Рождать через " + LTrim(Str(TrackBar6.Value)) + " с."
        ' In the RadioButton1/2 modes -1 is not a valid respawn time. The bar is pushed back to 0
        ' and written as "frcrspwn=0". Assigning Value from code does not raise Scroll, so this
        ' does not recurse.
        If RadioButton1.Checked Or RadioButton2.Checked Then
            frcrspwn = "frcrspwn=" + LTrim(Str(TrackBar6.Value))
            If TrackBar6.Value = 0 Then
                GroupBox12.Text = "Не возрождать"
                frcrspwn = "frcrspwn=0"
            End If
            If TrackBar6.Value = -1 Then
                TrackBar6.Value = 0
                GroupBox12.Text = "Не возрождать"
                frcrspwn = "frcrspwn=0"
            End If
        End If
        ' The RadioButton3/4 modes store a "reinf=" key in the same frcrspwn field, so bat() picks
        ' up whichever key the current mode set. Here -1 is kept and shown as respawning from the
        ' start. If no radio button is checked, frcrspwn keeps its previous text.
        If RadioButton3.Checked Or RadioButton4.Checked Then
            frcrspwn = "reinf=" + LTrim(Str(TrackBar6.Value))
            If TrackBar6.Value = 0 Then
                GroupBox12.Text = "Не возрождать"
                frcrspwn = "reinf=0"
            End If
            If TrackBar6.Value = -1 Then
                GroupBox12.Text = "Возрождать сначала"
                frcrspwn = "reinf=-1"
            End If
        End If
        bat()
    End Sub
    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        ' The field is updated in both branches, so a later bat() still sees the new limit. While
        ' ProcessUser is nonzero the change is sent as sv_fraglimit instead of rebuilding the
        ' launch text.
        fraglimit = "fraglimit=" + LTrim(Str(NumericUpDown3.Value))
        If ProcessUser <> 0 Then
            CommandServ = "sv_fraglimit " + LTrim(Str(NumericUpDown3.Value))
            VervUpr()
        Else
            bat()
        End If
    End Sub
    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
        ' Same pattern as the frag limit: always store, then send sv_timelimit or rebuild
        ' depending on ProcessUser.
        timelimit = "timelimit=" + LTrim(Str(NumericUpDown4.Value))
        If ProcessUser <> 0 Then
            CommandServ = "sv_timelimit " + LTrim(Str(NumericUpDown4.Value))
            VervUpr()
        Else
            bat()
        End If
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim pass
        pass = LTrim(RTrim(TextBox3.Text))
        ' A password containing any of / \ [ ] { } is dropped whole, not stripped of those
        ' characters. psw then becomes empty and bat() gets no psw key.
        If InStr(pass, "/") <> 0 Or InStr(pass, "\") <> 0 Or InStr(pass, "[") <> 0 Or InStr(pass, "]") <> 0 Or InStr(pass, "{") <> 0 Or InStr(pass, "}") <> 0 Then pass = ""
        If pass <> "" Then
            psw = "psw=" + pass
        Else
            psw = ""
        End If
        bat()
    End Sub
    ''' <summary>
    ''' all_server_settings.ltx keys, like CheckBox20..23: through statusworld while no server runs,
    ''' else as a console command. CheckBox6 also enables the anomaly length.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged
        ' The key defaults to CheckBox4's variable, and the next two lines replace it for the
        ' other two senders. Each key ends with a space, so appending the value gives, for
        ' example, "sv_pda_hunt 1".
        Dim key = "sv_dmgblockindicator "
        If sender Is CheckBox5 Then key = "sv_pda_hunt "
        ' In a single-line If the statement after the colon belongs to the If too, so GroupBox7
        ' follows the checkbox only when CheckBox6 raised the event.
        If sender Is CheckBox6 Then key = "sv_anomalies_enabled " : GroupBox7.Enabled = CheckBox6.Checked
        If sender.Checked Then statusrezult = "1" Else statusrezult = "0"
        ' The colon binds VervUpr() to the Else part, so the command is sent only when ProcessUser
        ' is nonzero. statusrezult is set above in both cases.
        If ProcessUser = 0 Then statusworld(key, True) Else CommandServ = key + statusrezult : VervUpr()
    End Sub
    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll
        ' A value of 0 means anomalies never expire, and the label says so instead of showing "0
        ' мин".
        If TrackBar4.Value > 0 Then GroupBox7.Text = "Аномалии " + LTrim(Str(TrackBar4.Value)) + " мин"
        If TrackBar4.Value = 0 Then GroupBox7.Text = "Аномалии постоянные"
        statusrezult = LTrim(Str(TrackBar4.Value))
        If ProcessUser = 0 Then statusworld("sv_anomalies_length ", True) Else CommandServ = "sv_anomalies_length " + statusrezult : VervUpr()
    End Sub
    ''' <summary>
    ''' The same two routes as the shared handler above, for sv_auto_team_balance, with the value
    ''' written out per branch.
    ''' </summary>
    Private Sub CheckBox20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If ProcessUser = 0 Then
            If CheckBox20.Checked Then
                statusrezult = "1"
                statusworld("sv_auto_team_balance ", True)
            Else
                statusrezult = "0"
                statusworld("sv_auto_team_balance ", True)
            End If
        Else
            If CheckBox20.Checked Then
                CommandServ = "sv_auto_team_balance 1"
                VervUpr()
            Else
                CommandServ = "sv_auto_team_balance 0"
                VervUpr()
            End If
        End If
    End Sub
    Private Sub CheckBox21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox21.CheckedChanged
        If ProcessUser = 0 Then
            If CheckBox21.Checked Then
                statusrezult = "1"
                statusworld("sv_auto_team_swap ", True)
            Else
                statusrezult = "0"
                statusworld("sv_auto_team_swap ", True)
            End If
        Else
            If CheckBox21.Checked Then
                CommandServ = "sv_auto_team_swap 1"
                VervUpr()
            Else
                CommandServ = "sv_auto_team_swap 0"
                VervUpr()
            End If
        End If
    End Sub
    Private Sub CheckBox22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox22.CheckedChanged
        If ProcessUser = 0 Then
            If CheckBox22.Checked Then
                statusrezult = "1"
                statusworld("sv_friendly_indicators ", True)
            Else
                statusrezult = "0"
                statusworld("sv_friendly_indicators ", True)
            End If
        Else
            If CheckBox22.Checked Then
                CommandServ = "sv_friendly_indicators 1"
                VervUpr()
            Else
                CommandServ = "sv_friendly_indicators 0"
                VervUpr()
            End If
        End If
    End Sub
    Private Sub CheckBox23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged
        If ProcessUser = 0 Then
            If CheckBox23.Checked Then
                statusrezult = "1"
                statusworld("sv_friendly_names ", True)
            Else
                statusrezult = "0"
                statusworld("sv_friendly_names ", True)
            End If
        Else
            If CheckBox23.Checked Then
                CommandServ = "sv_friendly_names 1"
                VervUpr()
            Else
                CommandServ = "sv_friendly_names 0"
                VervUpr()
            End If

        End If
    End Sub
    Private Sub CheckBox24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox24.CheckedChanged
        If CheckBox24.Checked = False Then
            actret = "actret=0"
        Else
            actret = "actret=1"
        End If
        bat()
    End Sub
    Private Sub TrackBar8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar8.Scroll
        ' The label is updated in both branches. Only the stored route goes through statusrezult,
        ' while the running route builds the command text directly.
        If ProcessUser = 0 Then
            GroupBox17.Text = "Зад. появ. артефакта " + LTrim(Str(TrackBar8.Value)) + "c."
            statusrezult = LTrim(Str(TrackBar8.Value))
            statusworld("sv_artefact_respawn_delta ", True)
        Else
            CommandServ = "sv_artefact_respawn_delta " + LTrim(Str(TrackBar8.Value))
            VervUpr()
            GroupBox17.Text = "Зад. появ. артефакта " + LTrim(Str(TrackBar8.Value)) + "c."
        End If
    End Sub
    Private Sub TrackBar9_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar9.Scroll
        GroupBox18.Text = "Количество артеф. " + LTrim(Str(TrackBar9.Value))
        ' The artefact count has no console route; it only changes the launch text.
        anum = "anum=" + LTrim(Str(TrackBar9.Value))
        bat()
    End Sub
    Private Sub TrackBar10_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar10.Scroll
        arttimer()
    End Sub
    Sub arttimer()
        ' In RadioButton3 mode the bar runs to 300 and writes "artrettime=". In RadioButton4 mode
        ' it runs to 180 and writes "astime=" into the same artrettime field. With neither mode
        ' checked, the field keeps its old value but bat() still runs.
        If RadioButton3.Checked Then
            TrackBar10.Maximum = 300
            If TrackBar10.Value > 0 Then
                GroupBox19.Text = "Через " + LTrim(Str(TrackBar10.Value)) + "c. арт. вер-ся на базу"
                artrettime = "artrettime=" + LTrim(Str(TrackBar10.Value))
            Else
                GroupBox19.Text = "Арт. вер-ся сразу на базу"
                artrettime = "artrettime=0"
            End If
        End If
        If RadioButton4.Checked Then
            ' The value is clamped before the maximum is lowered, so switching from 250 in the
            ' other mode gives "astime=180".
            If TrackBar10.Value > 180 Then TrackBar10.Value = 180
            TrackBar10.Maximum = 180
            If TrackBar10.Value > 0 Then
                GroupBox19.Text = LTrim(Str(TrackBar10.Value)) + "c. арт. лежит"
                artrettime = "astime=" + LTrim(Str(TrackBar10.Value))
            Else
                GroupBox19.Text = "арт. лежит на месте"
                artrettime = "astime=0"
            End If

        End If

        bat()
    End Sub
    ''' <summary>
    ''' Guesses the screenshot folder only when TextBox6 is still empty. The checks run in a fixed
    ''' order, and a later match overwrites an earlier one, so the "Documents" folder wins over the
    ''' other two.
    ''' </summary>
    Sub VkFiles()
        Dim appos
        TextBox10.Text = My.Computer.FileSystem.CurrentDirectory
        If TextBox6.Text = "" Then
            appos = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData
            ' InStr points at the backslash before "Application Data", and Mid keeps it, leaving a
            ' prefix that ends in "\". If that text is absent, InStr gives 0 and appos becomes
            ' empty.
            appos = Mid(appos, 1, InStr(appos, "\Application Data"))
            If My.Computer.FileSystem.DirectoryExists("c:\Users\Public\Documents\STALKER-STCS") Then
                TextBox6.Text = "c:\Users\Public\Documents\STALKER-STCS\screenshots\"
                ' Dropping 13 characters removes "\screenshots\" and leaves
                ' "c:\Users\Public\Documents\STALKER-STCS" as the base folder.
                TextBox22.Text = Mid(TextBox6.Text, 1, Len(TextBox6.Text) - 13)
            End If
            If My.Computer.FileSystem.DirectoryExists(appos + "Документы\STALKER-STCS") Then
                TextBox6.Text = appos + "Документы" + "\STALKER-STCS\Screenshots\"
                TextBox22.Text = Mid(TextBox6.Text, 1, Len(TextBox6.Text) - 13)
            End If
            If My.Computer.FileSystem.DirectoryExists(appos + "Documents\STALKER-STCS") Then
                TextBox6.Text = appos + "Documents" + "\STALKER-STCS\Screenshots\"
                TextBox22.Text = Mid(TextBox6.Text, 1, Len(TextBox6.Text) - 13)
            End If
        End If
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim LineOfFsGameLtx
        FolderBrowserDialog1.ShowNewFolderButton = False
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK Then
            TextBox5.Text = FolderBrowserDialog1.SelectedPath
            ' A selected path ending in "bin" has its last four characters cut off, so
            ' "D:\Game\bin" becomes "D:\Game". The root is needed to find "\mp", and "\bin" is
            ' added back below for the executables and fsgame.ltx.
            If LCase(TextBox5.Text).EndsWith("bin") Then
                TextBox5.Text = Mid(TextBox5.Text, 1, Len(TextBox5.Text) - 4)
            End If
            ' The mp folder is filled in only if TextBox9 was empty, so a path the user already
            ' chose is kept. Only then is the map list reloaded.
            If My.Computer.FileSystem.DirectoryExists(TextBox5.Text + "\mp") And TextBox9.Text = "" Then
                TextBox9.Text = TextBox5.Text + "\mp"
                MpRefresh()
            End If
            If My.Computer.FileSystem.DirectoryExists(TextBox5.Text + "\bin") Then
                TextBox5.Text = TextBox5.Text + "\bin"
            End If

            ' Each executable path is set only if its box is empty. Because xrsace2_1510.exe is
            ' checked first, it wins when both server executables exist.
            If My.Computer.FileSystem.FileExists(TextBox5.Text + "\stalker_ccs.exe") And TextBox7.Text = "" Then
                TextBox7.Text = TextBox5.Text + "\stalker_ccs.exe"
            End If
            If My.Computer.FileSystem.FileExists(TextBox5.Text + "\xrsace2_1510.exe") And TextBox8.Text = "" Then
                TextBox8.Text = TextBox5.Text + "\xrsace2_1510.exe"
            End If
            If My.Computer.FileSystem.FileExists(TextBox5.Text + "\xrsace_1510.exe") And TextBox8.Text = "" Then
                TextBox8.Text = TextBox5.Text + "\xrsace_1510.exe"
            End If


            If My.Computer.FileSystem.FileExists(TextBox5.Text + "\fsgame.ltx") Then
                ' File number 9 must not be open elsewhere when this runs. Every matching line
                ' overwrites TextBox6, so the last match in fsgame.ltx decides the folder.
                FileOpen(9, TextBox5.Text + "\fsgame.ltx", OpenMode.Input)
                Do While Not EOF(9)
                    LineOfFsGameLtx = LineInput(9)
                    If InStr(LCase(LineOfFsGameLtx), LCase("$app_data_root$=true|false|")) <> 0 Then
                        ' "Screenshots" is appended with no separator, so the path is only well
                        ' formed when the root in fsgame.ltx ends with a backslash. Dropping 12
                        ' characters ("\Screenshots") leaves the root: "C:\Game\" gives "C:\Game".
                        TextBox6.Text = Mid(LineOfFsGameLtx, Len("$app_data_root$=true|false|") + 1, Len(LineOfFsGameLtx)) + "Screenshots"
                        TextBox22.Text = Mid(TextBox6.Text, 1, Len(TextBox6.Text) - 12)
                    End If
                Loop
                FileClose(9)
                ' The screenshot folder is created if it is missing. This runs even when no line
                ' matched, in which case TextBox6 keeps its earlier value.
                If My.Computer.FileSystem.DirectoryExists(TextBox6.Text) = False Then My.Computer.FileSystem.CreateDirectory(TextBox6.Text)
                ' Recomputed after the loop, so TextBox22 tracks whatever TextBox6 ended up
                ' holding, matched or not.
                TextBox22.Text = Mid(TextBox6.Text, 1, Len(TextBox6.Text) - 12)
            End If
            ' The settings are saved only after a folder was accepted, and NastPoUmolchaniu runs
            ' on the updated paths.
            My.Settings.Save()
            NastPoUmolchaniu()
        End If
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        OpenFileDialog1.Multiselect = False
        ' The filter has an empty description and the pattern *.exe. The dialog opens in the bin
        ' folder found by Button4.
        OpenFileDialog1.Filter = "|*.exe"
        OpenFileDialog1.FileName = "*.exe"
        OpenFileDialog1.DefaultExt = "stalker_ccs.exe"
        OpenFileDialog1.InitialDirectory = TextBox5.Text
        Dim result As DialogResult = OpenFileDialog1.ShowDialog()
        If result = DialogResult.OK Then
            TextBox7.Text = OpenFileDialog1.FileName
            ' Runs only when a client executable was actually chosen, not on cancel.
            LoadKontrolerIni()
        End If
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "|*.exe"
        OpenFileDialog1.FileName = "*.exe"
        OpenFileDialog1.DefaultExt = "xrsace2_1510.exe"
        OpenFileDialog1.InitialDirectory = TextBox5.Text

        Dim result As DialogResult = OpenFileDialog1.ShowDialog()
        If result = DialogResult.OK Then
            TextBox8.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Both ComboBox1 and Form5.ListBox1 are cleared and refilled in the same order, one entry per
    ''' top-level file in the mp folder. Two files sharing a base name add that map twice.
    ''' </summary>
    Public Sub MpRefresh()
        If TextBox9.Text = "" Then Exit Sub
        Dim found, filepath, filename, maps, i
        ' Only the count is kept here. The file list is fetched again on every pass of the loop
        ' below, and each pass reads item i.
        found = My.Computer.FileSystem.GetFiles(TextBox9.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.*").Count
        ComboBox1.Items.Clear()
        Form5.ListBox1.Items.Clear()
        For i = 0 To found - 1
            filepath = My.Computer.FileSystem.GetFiles(TextBox9.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.*").Item(i)
            filename = My.Computer.FileSystem.GetName(filepath)
            ' The map name is the text before the first dot, so "name.ext.bak" gives "name"; a name
            ' without a dot is taken whole.
            maps = LTrim(RTrim(Mid(filename, 1, InStr(filename & ".", ".") - 1)))
            ComboBox1.Items.Add(MapInfo(maps, "name"))
            Form5.ListBox1.Items.Add(MapInfo(maps, "name"))
        Next i
        ' The map stored in map is reselected after the refill.
        ComboBox1.SelectedItem = (map)
    End Sub
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        ' The remaining count is 260 minus the colour prefix and the text. A 10-character
        ' ColorPravila and 50 characters of rules leave 200. Nothing here stops it going negative.
        GroupBox26.Text = "Правила сервера: " + LTrim(Str(260 - Len(ColorPravila) - Len(TextBox11.Text))) + " символов осталось"
        ServerRules = TextBox11.Text
    End Sub
    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged
        InitialMoney = NumericUpDown5.Value
    End Sub
    ''' <summary>
    ''' Holds the forbidden items as checked indices between slashes, for example "/3/10/", or "/"
    ''' when none is checked.
    ''' </summary>
    Dim DenyObject
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Dim selectobject
        Dim x As Integer
        selectobject = CheckedListBox1.SelectedIndex
        ' At most 30 items may be checked. Over the limit, the label shows how many to remove and
        ' the selected item is unchecked, while DenyObject keeps its previous value.
        If 30 - (CheckedListBox1.CheckedIndices.Count) < 0 Then
            GroupBox28.Text = "Запрещеные предметы: " + LTrim(Str(-(30 - (CheckedListBox1.CheckedIndices.Count)))) + " Убери"
            CheckedListBox1.SetItemChecked(selectobject, False)
        Else
            GroupBox28.Text = "Запрещеные предметы: " + LTrim(Str(30 - (CheckedListBox1.CheckedIndices.Count))) + " Осталось"
            DenyObject = ""
            ' Indices 0 through 72 are read, so the list needs at least 73 items.
            For x = 0 To 72
                If CheckedListBox1.GetItemChecked(x) Then DenyObject = DenyObject + "/" + LTrim(Str(x))
            Next x
            DenyObject = DenyObject + "/"
        End If
    End Sub

    Private Sub CheckBox25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox25.CheckedChanged
        If CheckBox25.Checked Then
            ' While time is frozen, TrackBar3 is disabled and FreezeTime is 1. Unchecking restores
            ' both, then bat() rebuilds the launch text.
            FreezeTime = 1
            TrackBar3.Enabled = False
        Else
            TrackBar3.Enabled = True
            FreezeTime = 0
        End If
        bat()
    End Sub
    Private Sub CheckBox26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox26.CheckedChanged
        ' This flag and the next three are only stored as 0 or 1. None of them calls bat().
        If CheckBox26.Checked = False Then
            DisableRename = 0
        Else
            DisableRename = 1
        End If
    End Sub
    Private Sub CheckBox27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox27.CheckedChanged
        If CheckBox27.Checked = False Then
            AutoCheckEnable = 0
        Else
            AutoCheckEnable = 1
        End If
    End Sub
    Private Sub CheckBox28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged
        If CheckBox28.Checked = False Then
            HighlightClients = 0
        Else
            HighlightClients = 1
        End If
    End Sub

    Private Sub CheckBox29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox29.CheckedChanged
        If CheckBox29.Checked = False Then
            ForceAntiCheat = 0
        Else
            ForceAntiCheat = 1
        End If
    End Sub
    Private Sub TrackBar11_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar11.Scroll
        ' The rules interval is in minutes, and 0 means the rules are never shown.
        If TrackBar11.Value > 0 Then GroupBox30.Text = "Правила каждые " + LTrim(Str(TrackBar11.Value)) + " мин."
        If TrackBar11.Value = 0 Then GroupBox30.Text = "Правила не показывать"
        ActivateRules = TrackBar11.Value
    End Sub
    Private Sub TrackBar12_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar12.Scroll
        ' A value of 0 turns StrongSync off, and the label says so.
        If TrackBar12.Value > 0 Then GroupBox31.Text = "Синхронизация:  " + LTrim(Str(TrackBar12.Value))
        If TrackBar12.Value = 0 Then GroupBox31.Text = "Синхронизация:  Отключено"
        StrongSync = TrackBar12.Value
    End Sub
#End Region
    ''' <summary>
    ''' Returns without writing when TextBox5 is empty or the folder no longer exists.
    ''' </summary>
    Sub SaveBat()
        Dim FileName
        If TextBox5.Text = "" Then Exit Sub
        If my.Computer.filesystem.directoryexists(TextBox5.Text) =false then exit sub
        filename = TextBox5.Text + "\Сервак.bat"
        ' Output mode replaces any existing file. The first line is a rem carrying the current
        ' map, followed by @echo off and the whole of TextBox1 as the command text.
        FileOpen(1, FileName, OpenMode.Output)
        PrintLine(1, "rem " + map)
        PrintLine(1, "@echo off")
        PrintLine(1, TextBox1.Text)
        FileClose(1)
    End Sub
End Class
