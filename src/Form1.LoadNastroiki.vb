' Restores the form's server settings from a launcher batch file and from dedicated-server console
' variables, so that the controls and the string fields used to build the command line match what
' was last saved. LoadNastroiki reads the batch file line by line. For each line that starts the
' dedicated engine, it pulls every option out into a control and into a matching field such as
' map, warmup or ffire. Console variables are then fetched one key at a time through statusworld,
' whose answer comes back in the shared statusrezult field. Admin credentials are read from
' radmin.ltx, and bat is called last, after the fields have been refreshed.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Exits without changes when TextBox5 is empty or the batch file is missing. Assigning a value
    ''' outside a control's range raises an exception, and the Finally block still closes the files
    ''' before the method leaves.
    ''' </summary>
    Public Sub LoadNastroiki()
        Dim a, b As Object
        If TextBox5.Text = "" Then Exit Sub
        If TextBox22.Text <> "" And ProcessUser = 0 Then
            Dim fullpath As String = TextBox22.Text & "\all_server_settings.ltx"
            ' status is set only when a settings folder is given and ProcessUser is 0; otherwise
            ' it keeps its previous value.
            status = My.Computer.FileSystem.FileExists(fullpath)
        End If
        Dim path As String = TextBox5.Text & "\Сервак.bat"
        If My.Computer.FileSystem.FileExists(path) = False Then Exit Sub
        FileOpen(1, path, OpenMode.Input)                               ' Open file.
        ' The files are closed however the read ends, so the next load can open them again.
        Try
        ' Every line that contains the engine command is parsed in full, so if several lines
        ' match, the values from the last one win.
        Do While Not EOF(1)
            Dim Line As Object
            Line = LineInput(1)               ' Read line into variable.
            ' Keys are searched for in this lowercase copy, while values such as the map and host
            ' name are cut from the original Line at the same positions, so their letter case is
            ' kept.
            Dim x As Object = LCase(Line)
            If InStr(x, "dedicated\xrengine.exe -i") Then
                CheckBox1.Checked = True
                sound = ""
                ' Sound is on by default, and the "-nosound" switch turns it off.
                If InStr(x, "-nosound") Then
                    CheckBox1.Checked = False
                    sound = "-nosound"
                End If
                If InStr(x, "battleye=1/") Then
                    CheckBox2.Checked = True
                    battleye = "battleye=1/"
                Else
                    battleye = "battleye=0/" : CheckBox2.Checked = False
                End If
                ' If neither public=0 nor public=1 appears, CheckBox3 and internetserv keep their
                ' previous values.
                If InStr(x, "public=0") Then
                    CheckBox3.Checked = False
                    internetserv = "public=0"
                End If
                If InStr(x, "public=1") Then
                    CheckBox3.Checked = True
                    internetserv = "public=1"
                End If
                ' CheckBox24 can be used only when the line carries an actret option, and any
                ' value other than 0 is treated as 1.
                CheckBox24.Enabled = False
                If InStr(x, "actret=") Then
                    CheckBox24.Enabled = True
                    If InStr(x, "actret=0") Then
                        CheckBox24.Checked = False : actret = "actret=0"
                    Else : CheckBox24.Checked = True : actret = "actret=1"
                    End If
                End If
                If InStr(x, "-start server(") Then
                    ' 14 is the length of "-start server(", so a begins right after the
                    ' parenthesis and map runs to the next slash; "-start server(mp_pool/dm/..."
                    ' gives map "mp_pool".
                    a = Mid(Line, InStr(x, "-start server(") + 14, Len(x))
                    map = Mid(a, 1, InStr(a, "/") - 1)
                    ComboBox1.SelectedItem = map
                End If
                If InStr(x, "hname=") Then
                    ' Here a begins at the key itself, so hname keeps its "hname=" prefix for the
                    ' command line while TextBox2 shows the text from character 7 on;
                    ' "hname=Alpha/" gives hname "hname=Alpha" and TextBox2 "Alpha".
                    a = Mid(Line, InStr(x, "hname="), Len(x))
                    hname = Mid(a, 1, InStr(a, "/") - 1)
                    TextBox2.Text = Mid(hname, 7, Len(hname))
                End If
                ' psw is cleared first so that a line without a password does not carry over an
                ' old one; like hname, it keeps its 4-character prefix and TextBox3 shows the text
                ' after it.
                psw = ""
                If InStr(x, "psw=") Then
                    a = Mid(Line, InStr(x, "psw="), Len(x))
                    psw = Mid(a, 1, InStr(a, "/") - 1)
                    TextBox3.Text = Mid(psw, 5, Len(psw))
                End If
                If InStr(x, "/name=") Then
                    a = Mid(Line, InStr(x, "/name=") + 6, Len(x))
                    ' nick is the rest of the line minus its final character, so a line ending
                    ' "/name=Player)" gives "Player".
                    nick = Mid(a, 1, Len(a) - 1)
                    Form6.TextBox2.Text = nick
                End If
                If InStr(x, "warmup=") Then
                    ' The file stores seconds and the control shows whole minutes, so warmup is
                    ' rebuilt from the rounded value: "warmup=150" shows 2 and stores
                    ' "warmup=120".
                    NumericUpDown11.Value = Int(Val(Mid(x, InStr(x, "warmup=") + 7, Len(x))) / 60)
                    warmup = "warmup=" & LTrim(Str(NumericUpDown11.Value * 60))
                End If
                If InStr(x, "maxplayers=") Then
                    ' Val reads only the leading number and stops at the first other character, so
                    ' "maxplayers=16/..." gives 16; the other numeric keys below are read the same
                    ' way.
                    TrackBar1.Value = Val(Mid(x, InStr(x, "maxplayers=") + 11, Len(x)))
                    GroupBox5.Text = "Количество игроков " & LTrim(Str(TrackBar1.Value))
                    maxplayers = "maxplayers=" & LTrim(Str(TrackBar1.Value))
                End If
                If InStr(x, "estime=") Then
                    NumericUpDown1.Value = Val(Mid(x, InStr(x, "estime=") + 7, Len(x)))
                    a = LTrim(Str(NumericUpDown1.Value))
                    ' Minutes start after the colon that follows "estime=". For example,
                    ' "estime=09:05" gives a = "9", minutes 5, and timemap "estime=9:05".
                    NumericUpDown2.Value = Val(Mid(x, InStr(InStr(x, "estime="), x, ":") + 1, Len(x)))
                    b = LTrim(Str(NumericUpDown2.Value))
                    If Len(b) = 1 Then b = "0" + b 'и добавляем сюда 0
                    timemap = "estime=" + a + ":" + b
                End If
                If InStr(x, "etimef=") Then
                    ' Any fraction is dropped and ".0" is added back, so "etimef=3.5" sets the
                    ' trackbar to 3 and stores "etimef=3.0".
                    TrackBar3.Value = Int(Val(Mid(x, InStr(x, "etimef=") + 7, Len(x))))
                    GroupBox2.Text = "Время суток. Изменение*" + LTrim(Str(TrackBar3.Value))
                    etimef = "etimef=" + LTrim(Str(TrackBar3.Value)) + ".0"
                End If
                ' dmgblock is cleared so that it stays empty when the key is absent.
                dmgblock = ""
                If InStr(x, "dmgblock=") Then
                    NumericUpDown12.Value = Int(Val(Mid(x, InStr(x, "dmgblock=") + 9, Len(x))))
                    dmgblock = "dmgblock=" & LTrim(Str(NumericUpDown12.Value))
                End If
                If InStr(x, "client(") Then
                    a = Mid(Line, InStr(x, "client(") + 7, Len(x))
                    ' localhost is the text between "client(" and the next slash, taken in its
                    ' original case.
                    localhost = Mid(a, 1, InStr(a, "/") - 1)
                    Form6.TextBox1.Text = localhost
                End If
                If InStr(x, "ffire=") Then
                    ' TrackBar7 holds tenths of the multiplier, so "ffire=0.5" sets it to 5 and
                    ' labels the box 50%.
                    TrackBar7.Value = Int(Val(Mid(x, InStr(x, "ffire=") + 6, Len(x))) * 10)
                    If TrackBar7.Value > 0 Then GroupBox16.Text = "Повреждение своих " & LTrim(Str(TrackBar7.Value * 10)) + "%"
                    ffire = LTrim(Str(TrackBar7.Value / 10))
                    ' Str gives a whole number no decimal part, so the values 0, 10 and 20 are
                    ' rewritten as "0.0", "1.0" and "2.0".
                    If TrackBar7.Value = 0 Then ffire = "0.0" : GroupBox16.Text = "Без повреждений "
                    If TrackBar7.Value = 10 Then ffire = "1.0"
                    If TrackBar7.Value = 20 Then ffire = "2.0"
                    ffire = "ffire=" + ffire
                End If
                If InStr(x, "anum=") Then
                    TrackBar9.Value = Val(Mid(x, InStr(x, "anum=") + 5, Len(x)))
                    GroupBox18.Text = "Количество артеф. " & LTrim(Str(TrackBar9.Value))
                    anum = "anum=" & LTrim(Str(TrackBar9.Value))
                End If
                If InStr(x, "artrettime=") Then
                    ' artrettime and astime share TrackBar10, GroupBox19 and the artrettime field.
                    ' artrettime allows up to 300 seconds, and when both keys appear, astime is
                    ' checked later and decides the result.
                    TrackBar10.Maximum = 300
                    TrackBar10.Value = Val(Mid(x, InStr(x, "artrettime=") + 11, Len(x)))
                    If TrackBar10.Value > 0 Then
                        GroupBox19.Text = "Через " & LTrim(Str(TrackBar10.Value)) + "c. арт. вер-ся на базу"
                        artrettime = "artrettime=" + LTrim(Str(TrackBar10.Value))
                    Else
                        GroupBox19.Text = "Арт. вер-ся сразу на базу"
                        artrettime = "artrettime=0"
                    End If
                End If
                If InStr(x, "astime=") Then
                    ' Value is lowered first so that it already fits the new Maximum of 180.
                    If TrackBar10.Value > 180 Then TrackBar10.Value = 180
                    TrackBar10.Maximum = 180
                    TrackBar10.Value = Val(Mid(x, InStr(x, "astime=") + 7, Len(x)))
                    If TrackBar10.Value > 0 Then
                        GroupBox19.Text = LTrim(Str(TrackBar10.Value)) + "c. арт. лежит"
                        artrettime = "astime=" + LTrim(Str(TrackBar10.Value))
                    Else
                        GroupBox19.Text = "арт. лежит на месте"
                        artrettime = "astime=0"
                    End If
                End If
                If InStr(x, "fraglimit=") Then
                    NumericUpDown3.Value = Val(Mid(x, InStr(x, "fraglimit=") + 10, Len(x)))
                    fraglimit = "fraglimit=" & LTrim(Str(NumericUpDown3.Value))
                End If
                If InStr(x, "portsv=") Then
                    a = Val(Mid(x, InStr(x, "portsv=") + 7, Len(x)))
                    ' A value of 1 or less falls back to port 5445.
                    If a > 1 Then Form6.NumericUpDown1.Value = a : portsv = "portsv=" + LTrim(Str(a)) Else Form6.NumericUpDown1.Value = 5445 : portsv = "portsv=5445"
                End If
                If InStr(x, "portgs=") Then
                    a = Val(Mid(x, InStr(x, "portgs=") + 7, Len(x)))
                    ' A port of 1 or less switches to "-1" mode: both other port boxes are
                    ' disabled and portsv and portcl are cleared. A portcl key checked after this
                    ' can still set portcl again.
                    If a > 1 Then Form6.NumericUpDown2.Value = a : portgs = "portgs=" + LTrim(Str(a)) Else Form6.NumericUpDown1.Enabled = False : Form6.NumericUpDown3.Enabled = False : portcl = "" : portsv = "" : portgs = "portgs=-1" : Form6.NumericUpDown2.Value = -1
                End If
                If InStr(x, "portcl=") Then
                    a = Val(Mid(x, InStr(x, "portcl=") + 7, Len(x)))
                    ' A value of 1 or less falls back to port 5447.
                    If a > 1 Then Form6.NumericUpDown3.Value = a : portcl = "portcl=" + LTrim(Str(a)) Else Form6.NumericUpDown3.Value = 5447 : portcl = "portcl=5447"
                End If
                If InStr(x, "timelimit=") Then
                    NumericUpDown4.Value = Val(Mid(x, InStr(x, "timelimit=") + 10, Len(x)))
                    timelimit = "timelimit=" & LTrim(Str(NumericUpDown4.Value))
                End If
                If InStr(x, "vote=") Then Golosovanie(Val(Mid(x, InStr(x, "vote=") + 5, Len(x))))
                ' These checkboxes and spectrmds are reset before RezimNabludatelay, so a line
                ' without a spectrmds key leaves them unchecked and empty.
                CheckBox7.Checked = False : CheckBox8.Checked = False : CheckBox9.Checked = False : CheckBox10.Checked = False : CheckBox11.Checked = False
                spectrmds = ""
                If InStr(x, "spectrmds=") Then RezimNabludatelay(Val(Mid(x, InStr(x, "spectrmds=") + 10, Len(x))))
                loadTimMatch(x)
                ' The mode buttons must be set before the frcrspwn block, which writes frcrspwn
                ' only for the tdm or dm modes.
                If InStr(x, "/tdm/") Then RadioButton1.Checked = True
                If InStr(x, "/dm/") Then RadioButton2.Checked = True
                If InStr(x, "/cta/") Then RadioButton3.Checked = True
                If InStr(x, "/ah/") Then RadioButton4.Checked = True
                If InStr(x, "frcrspwn=") Then
                    TrackBar6.Value = Val(Mid(x, InStr(x, "frcrspwn=") + 9, Len(x)))
                    If TrackBar6.Value > 0 Then GroupBox12.Text = "Рождать через " & LTrim(Str(TrackBar6.Value)) & " с."
                    If RadioButton1.Checked Or RadioButton2.Checked Then
                        frcrspwn = "frcrspwn=" & LTrim(Str(TrackBar6.Value))
                        If TrackBar6.Value = 0 Then GroupBox12.Text = "Не возрождать" : frcrspwn = "frcrspwn=0"
                        ' -1 is treated like 0 here, and both show "no respawn".
                        If TrackBar6.Value = (-1) Then TrackBar6.Value = 0 : GroupBox12.Text = "Не возрождать" : frcrspwn = "frcrspwn=0"
                    End If
                End If
                ' reinf is checked after frcrspwn and writes into the same field and trackbar, so
                ' it wins when both appear. Unlike frcrspwn, it keeps -1 as its own setting.
                If InStr(x, "reinf=") Then
                    TrackBar6.Value = Val(Mid(x, InStr(x, "reinf=") + 6, Len(x)))
                    frcrspwn = "reinf=" & LTrim(Str(TrackBar6.Value))
                    If TrackBar6.Value = 0 Then GroupBox12.Text = "Не возрождать" : frcrspwn = "reinf=0"
                    If TrackBar6.Value = (-1) Then GroupBox12.Text = "Возрождать сначала" : frcrspwn = "reinf=-1"
                End If
                ' Each console variable is read the same way. statusworld is called with False,
                ' and its answer is left in statusrezult. When that answer is empty, the current
                ' checkbox state becomes the value and statusworld is called again with True. The
                ' checkbox is then set from "1" or "0", and any other value leaves it as it is.
                statusworld("sv_dmgblockindicator ", False)
                If statusrezult = "" Then
                    If CheckBox4.Checked = True Then statusrezult = "1" : statusworld("sv_dmgblockindicator ", True) Else statusrezult = "0" : statusworld("sv_dmgblockindicator ", True)
                End If
                If statusrezult = "1" Then CheckBox4.Checked = True
                If statusrezult = "0" Then CheckBox4.Checked = False
                statusworld("sv_pda_hunt ", False)
                If statusrezult = "" Then
                    If CheckBox5.Checked = True Then statusrezult = "1" : statusworld("sv_pda_hunt ", True) Else statusrezult = "0" : statusworld("sv_pda_hunt ", True)
                End If
                If statusrezult = "1" Then CheckBox5.Checked = True
                If statusrezult = "0" Then CheckBox5.Checked = False
                statusworld("sv_anomalies_enabled ", False)
                If statusrezult = "" Then
                    ' The anomaly duration controls in GroupBox7 are enabled only while anomalies
                    ' are on.
                    If CheckBox6.Checked = True Then statusrezult = "1" : statusworld("sv_anomalies_enabled ", True) : GroupBox7.Enabled = True Else statusrezult = "0" : statusworld("sv_anomalies_enabled ", True) : GroupBox7.Enabled = False
                End If
                If statusrezult = "1" Then CheckBox6.Checked = True : GroupBox7.Enabled = True
                If statusrezult = "0" Then CheckBox6.Checked = False : GroupBox7.Enabled = False
                statusworld("sv_auto_team_balance ", False)
                If statusrezult = "" Then
                    If CheckBox20.Checked = True Then statusrezult = "1" : statusworld("sv_auto_team_balance ", True) Else statusrezult = "0" : statusworld("sv_auto_team_balance ", True)
                End If
                If statusrezult = "1" Then CheckBox20.Checked = True
                If statusrezult = "0" Then CheckBox20.Checked = False
                statusworld("sv_auto_team_swap ", False)
                If statusrezult = "" Then
                    If CheckBox21.Checked = True Then statusrezult = "1" : statusworld("sv_auto_team_swap ", True) Else statusrezult = "0" : statusworld("sv_auto_team_swap ", True)
                End If
                If statusrezult = "1" Then CheckBox21.Checked = True
                If statusrezult = "0" Then CheckBox21.Checked = False
                statusworld("sv_friendly_indicators ", False)
                If statusrezult = "" Then
                    If CheckBox22.Checked = True Then statusrezult = "1" : statusworld("sv_friendly_indicators ", True) Else statusrezult = "0" : statusworld("sv_friendly_indicators ", True)
                End If
                If statusrezult = "1" Then CheckBox22.Checked = True
                If statusrezult = "0" Then CheckBox22.Checked = False
                statusworld("sv_friendly_names ", False)
                If statusrezult = "" Then
                    If CheckBox23.Checked = True Then statusrezult = "1" : statusworld("sv_friendly_names ", True) Else statusrezult = "0" : statusworld("sv_friendly_names ", True)
                End If
                If statusrezult = "1" Then CheckBox23.Checked = True
                If statusrezult = "0" Then CheckBox23.Checked = False
                statusworld("sv_artefact_respawn_delta ", False)
                If statusrezult = "" Then
                    ' A missing delay, or one outside 0 to 600 seconds, is replaced by 0 and
                    ' passed to statusworld again with True.
                    statusrezult = "0" : TrackBar8.Value = 0 : statusworld("sv_artefact_respawn_delta ", True)
                Else
                    If Val(statusrezult) <= 600 And Val(statusrezult) >= 0 Then TrackBar8.Value = Val(statusrezult) Else statusrezult = "0" : TrackBar8.Value = 0 : statusworld("sv_artefact_respawn_delta ", True)
                    TrackBar8.Value = Val(statusrezult)
                End If
                GroupBox17.Text = "Зад. появ. артефакта " & LTrim(Str(TrackBar8.Value)) & "c."
                statusworld("sv_anomalies_length ", False)
                If statusrezult = "" Then
                    statusrezult = "0" : TrackBar4.Value = 0 : statusworld("sv_anomalies_length ", True)
                Else
                    ' The anomaly length is kept between 0 and 180 in the same way, and 0 labels
                    ' the anomalies as permanent.
                    If Val(statusrezult) <= 180 And Val(statusrezult) >= 0 Then TrackBar4.Value = Val(statusrezult) Else statusrezult = "0" : TrackBar4.Value = 0 : statusworld("sv_anomalies_length ", True)
                    TrackBar4.Value = Val(statusrezult)
                End If
                If TrackBar4.Value > 0 Then GroupBox7.Text = "Аномалии " & LTrim(Str(TrackBar4.Value)) & " мин"
                If TrackBar4.Value = 0 Then GroupBox7.Text = "Аномалии постоянные"
                statusworld("sv_max_ping_limit ", False)
                ' A missing ping limit, or one above 2000, becomes 300.
                If statusrezult = "" Then statusrezult = "300"
                If Val(statusrezult) > 2000 Then statusrezult = "300"
                Form6.NumericUpDown4.Value = Val(statusrezult)
                statusworld("sv_vote_participants ", False)
                If statusrezult = "" Then statusrezult = "0"
                ' Any non-zero value counts as enabled.
                If Val(statusrezult) = 0 Then CheckBox35.Checked = False Else CheckBox35.Checked = True
                statusworld("sv_teamkill_punish ", False)
                If statusrezult = "" Then statusrezult = "0"
                ' The teamkill limit box is enabled only while teamkill punishment is on.
                If Val(statusrezult) = 0 Then CheckBox36.Checked = False : NumericUpDown10.Enabled = False Else CheckBox36.Checked = True : NumericUpDown10.Enabled = True
                statusworld("sv_vote_quota ", False)
                If statusrezult = "" Then statusrezult = "0.51"
                ' The quota is stored as a fraction and shown as a percent, so "0.51" becomes 51.
                ' Values above 100% reset to 0.51.
                If Int(Val(statusrezult) * 100) > 100 Then statusrezult = "0.51"
                TrackBar14.Value = Int(Val(statusrezult) * 100)
                GroupBox24.Text = "Процент голосов " & LTrim(Str(TrackBar14.Value)) & "%"
                statusworld("sv_hail_to_winner_time ", False)
                If statusrezult = "" Then statusrezult = "1"
                If Val(statusrezult) > 60 Then statusrezult = "60"
                TrackBar15.Value = Val(statusrezult)
                GroupBox41.Text = "Время приве-вия " & LTrim(Str(TrackBar15.Value)) & "м"
                statusworld("sv_vote_time ", False)
                ' A missing vote time defaults to 0.5, and anything above 10 is capped at 10.
                If statusrezult = "" Then statusrezult = "0.5"
                If Val(statusrezult) > 10 Then statusrezult = "10"
                NumericUpDown7.Value = Val(statusrezult)
                statusworld("sv_startteammoney 1 ", False)
                If statusrezult = "" Then statusrezult = "300"
                ' Start money above 1000000 is reset to 300 rather than capped.
                If Val(statusrezult) > 1000000 Then statusrezult = "300"
                NumericUpDown8.Value = Val(statusrezult)
                statusworld("sv_startteammoney 2 ", False)
                If statusrezult = "" Then statusrezult = "300"
                If Val(statusrezult) > 1000000 Then statusrezult = "300"
                NumericUpDown9.Value = Val(statusrezult)
                statusworld("sv_remove_corpse ", False)
                If statusrezult = "" Then statusrezult = "0"
                ' Only -1, 0 and 1 are mapped, with -1 going to index 1 and 1 to index 2; any
                ' other value leaves the selection unchanged.
                If Val(statusrezult) = -1 Then DomainUpDown1.SelectedIndex = 1
                If Val(statusrezult) = 1 Then DomainUpDown1.SelectedIndex = 2
                If Val(statusrezult) = 0 Then DomainUpDown1.SelectedIndex = 0
                statusworld("sv_remove_weapon ", False)
                If statusrezult = "" Then statusrezult = "0"
                If Val(statusrezult) = -1 Then DomainUpDown2.SelectedIndex = 1
                If Val(statusrezult) = 1 Then DomainUpDown2.SelectedIndex = 2
                If Val(statusrezult) = 0 Then DomainUpDown2.SelectedIndex = 0
                statusworld("sv_teamkill_limit ", False)
                ' A missing teamkill limit defaults to 3, and anything above 100 is capped at 100.
                If statusrezult = "" Then statusrezult = "3"
                If Val(statusrezult) > 100 Then statusrezult = "100"
                NumericUpDown10.Value = Val(statusrezult)
                statusworld("sv_dump_online_statistics_period ", False)
                ' Any non-empty period counts as enabled.
                If statusrezult = "" Then CheckBox48.Checked = False Else CheckBox48.Checked = True
                ' radmin.ltx is looked up in TextBox22's folder. Only its second line is used,
                ' split at the first "=", so "name=value" puts "name" in TextBox17 and "value" in
                ' TextBox18.
                Dim fullpath As String = TextBox22.Text & "\radmin.ltx"
                If My.Computer.FileSystem.FileExists(fullpath) = True Then
                    FileOpen(5, fullpath, OpenMode.Input)
                    x = LineInput(5)
                    x = LineInput(5)
                    FileClose(5)
                    TextBox17.Text = Mid(x, 1, InStr(x, "=") - 1)
                    TextBox18.Text = Mid(x, InStr(x, "=") + 1, Len(x))
                End If
                ' bat runs only after every field for this line has been set.
                bat()
            End If
        Loop
        Finally
        FileClose(1, 5)   ' Close file.
        End Try
    End Sub
End Class
