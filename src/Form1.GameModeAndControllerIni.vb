' Sets up the server settings form from two sources: a game-mode path and a controller ini file
' that sits beside the chosen executable. loadTimMatch looks for a mode segment such as "/cta/" in
' a path. It re-keys the stored respawn setting through RekeyRespawn, then enables or disables the
' controls that mode uses. LoadKontrolerIni reads the ini line by line and copies each recognised
' key into a form-level field and its control. It collects map items into MapControler and kick
' reasons into ListBox3, then calls ListMapControler. The slash-wrapped id lists it builds go to
' DenyObjectLoad and SetTimeBanLoad.
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar6 As System.Windows.Forms.TrackBar
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar11 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar12 As System.Windows.Forms.TrackBar
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox

    Dim mapip 'счетчик массива заливки в сервер
    ''' <summary>
    ''' Shared, so every Form1 instance sees the same ban list; after loading, it holds the ini
    ''' value wrapped in slashes.
    ''' </summary>
    Public Shared SetTimeBan
    ''' <summary>
    ''' Set by loadTimMatch to "tdm", "dm", "cta" or "ah"; it keeps its old value when the path
    ''' names none of these.
    ''' </summary>
    Dim gameType
    Dim artrettime
    Dim ServerRules
    Dim InitialMoney
    Dim FreezeTime
    Dim DisableRename
    Dim AutoCheckEnable
    Dim HighlightClients
    Dim ForceAntiCheat
    Dim ActivateRules
    Dim StrongSync
    Dim sound, battleye, internetserv, hname, timemap, etimef, maxplayers, warmup, fraglimit, timelimit
    Dim vote, psw, spectrmds, dmgblock, frcrspwn, actret, anum, Started, KeyPaste
    Dim cpuUpdating, gcpuUpdating, cpuval, Gcpuval
    Dim cpuflag1, cpuflag2, cpuflag3, cpuflag4, cpuflag5, cpuflag6, cpuflag7, cpuflag8
    Dim gcpuflag1, gcpuflag2, gcpuflag3, gcpuflag4, gcpuflag5, gcpuflag6, gcpuflag7, gcpuflag8


    ''' <summary>
    ''' Each mode test is a separate If, so a path holding two mode segments runs both blocks and
    ''' the later one decides the control states and gameType. An empty path changes nothing.
    ''' </summary>
    Public Sub loadTimMatch(ByVal a)
        If a = "" Then Exit Sub
        'вызов кста
        If InStr(a, "/tdm/") Then
            ' RekeyRespawn runs before TrackBar6.Minimum is changed, so it reads the value the
            ' previous mode allowed, which may be -1.
            RekeyRespawn()
            CheckBox11.Enabled = True
            RezimNabludatelay(-1)
            CheckBox20.Enabled = True
            CheckBox21.Enabled = True
            CheckBox22.Enabled = True
            CheckBox23.Enabled = True
            CheckBox24.Enabled = False
            GroupBox17.Enabled = False
            GroupBox18.Enabled = False
            GroupBox19.Enabled = False
            ' tdm and dm clear the GroupBox19 caption and artrettime, while cta and ah call
            ' arttimer instead.
            GroupBox19.Text = ""
            artrettime = ""
            TrackBar6.Minimum = 0
            NumericUpDown3.Enabled = True
            GroupBox16.Enabled = True
            gameType = "tdm"
        End If
        ' "/tdm/" does not contain "/dm/", so team deathmatch paths never enter this block.
        If InStr(a, "/dm/") Then
            RekeyRespawn()
            gameType = "dm"

            ' Of the four mode blocks, only dm turns off CheckBox20 to CheckBox23, CheckBox11 and
            ' GroupBox16.
            CheckBox20.Enabled = False
            CheckBox21.Enabled = False
            CheckBox22.Enabled = False
            CheckBox23.Enabled = False
            CheckBox24.Enabled = False


            GroupBox17.Enabled = False
            GroupBox18.Enabled = False
            CheckBox11.Enabled = False
            RezimNabludatelay(-1)
            GroupBox16.Enabled = False
            GroupBox19.Enabled = False
            GroupBox19.Text = ""
            artrettime = ""
            TrackBar6.Minimum = 0
            NumericUpDown3.Enabled = True
        End If
        If InStr(a, "/cta/") Then
            RekeyRespawn()
            CheckBox20.Enabled = True
            CheckBox21.Enabled = True
            CheckBox22.Enabled = True
            CheckBox23.Enabled = True
            CheckBox24.Enabled = True
            GroupBox17.Enabled = False
            GroupBox18.Enabled = True
            CheckBox11.Enabled = True
            RezimNabludatelay(-1)
            GroupBox16.Enabled = True
            GroupBox19.Enabled = True
            arttimer()
            ' cta and ah allow -1 on TrackBar6; with RadioButton3 or RadioButton4 checked,
            ' RekeyRespawn writes that as "reinf=-1". tdm and dm raise the floor back to 0.
            TrackBar6.Minimum = -1
            ' NumericUpDown3 is editable only in tdm and dm.
            NumericUpDown3.Enabled = False
            gameType = "cta"
        End If
        If InStr(a, "/ah/") Then
            RekeyRespawn()
            CheckBox20.Enabled = True
            CheckBox21.Enabled = True
            CheckBox22.Enabled = True
            CheckBox23.Enabled = True
            CheckBox24.Enabled = False
            GroupBox17.Enabled = True
            GroupBox18.Enabled = True
            CheckBox11.Enabled = True
            RezimNabludatelay(-1)
            GroupBox16.Enabled = True
            GroupBox19.Enabled = True
            arttimer()
            TrackBar6.Minimum = -1
            NumericUpDown3.Enabled = False
            gameType = "ah"
        End If
    End Sub

    ''' <summary>
    ''' Re-keys the respawn setting for the checked mode, by UpdateRespawn's rule: frcrspwn= for tdm
    ''' and dm (where -1 counts as 0), reinf= for cta and ah. An empty setting stays out of the line.
    ''' </summary>
    Sub RekeyRespawn()
        If frcrspwn = "" Then Exit Sub
        ' Str puts a leading space before non-negative numbers and LTrim removes it. Example:
        ' TrackBar6 at -1 with RadioButton2 checked gives "frcrspwn=0".
        If RadioButton1.Checked Or RadioButton2.Checked Then frcrspwn = "frcrspwn=" + LTrim(Str(IIf(TrackBar6.Value < 0, 0, TrackBar6.Value)))
        ' Negative values pass through unchanged here: -1 gives "reinf=-1".
        If RadioButton3.Checked Or RadioButton4.Checked Then frcrspwn = "reinf=" + LTrim(Str(TrackBar6.Value))
    End Sub

    'загрузка настроек мачи из файла начало

    Public Sub LoadKontrolerIni()
        ' Without an executable path, the tab page at index 1 is disabled and no ini is read.
        If TextBox7.Text = "" Then
            TabControl1.GetControl(1).Enabled = False
        Else
            TabControl1.GetControl(1).Enabled = True
            ' mapip and ListBox3 are reset before the file is looked for, so a missing ini leaves
            ' no kick reasons listed and a map count of zero.
            mapip = 0
            ListBox3.Items.Clear()

            ' The last four characters are replaced by ".ini": "D:\srv\server.exe" becomes
            ' "D:\srv\server.ini".
            Dim iniFile = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini"
            If My.Computer.FileSystem.FileExists(iniFile) = False Then
                Exit Sub
            Else

                ' File number 1 is fixed, so it must not already be open elsewhere when this runs.
                FileOpen(1, iniFile, OpenMode.Input)
                ' The file is closed however the read ends, so the next load can open it again.
                Try
                Dim sline
                Dim line
                Dim txt


                While Not EOF(1)


                    line = LineInput(1)


                    ' Keys are matched on a lowercased copy, so they are case-insensitive. Numeric
                    ' and list values are read from that copy too, while serverrules, mapitem and
                    ' kickreason take their text from the original line. Every key test is a
                    ' separate If that finds its key anywhere in the line, so one line can feed
                    ' more than one key.
                    sline = LCase(line)

                    If InStr(sline, "serverrules=") Then
                        ' LCase keeps the length, so the position found in sline is valid in line.
                        ' Mid with Len(sline) as the length simply takes the rest of the line.
                        ServerRules = Mid(line, InStr(sline, "serverrules=") + 12, Len(sline))
                        PravileEdit(ServerRules)
                    End If
                    'initialmoney=
                    If InStr(sline, "initialmoney=") Then
                        ' Val reads the leading number and gives 0 for text. Values above
                        ' 1,000,000 are cut to 1,000,000, so 2500000 becomes 1000000.
                        InitialMoney = Val(Mid(sline, InStr(sline, "initialmoney=") + 13, Len(sline)))
                        If InitialMoney <= 1000000 Then
                            NumericUpDown5.Value = InitialMoney
                        Else
                            InitialMoney = 1000000
                            NumericUpDown5.Value = InitialMoney
                        End If
                    End If
                    ' freezetime
                    If InStr(sline, "freezetime=") Then
                        FreezeTime = Val(Mid(sline, InStr(sline, "freezetime=") + 11, Len(sline)))
                        ' Only exactly 1 counts as on; any other value, 2 included, is stored as 0
                        ' and unlocks TrackBar3.
                        If FreezeTime = 1 Then
                            FreezeTime = 1
                            CheckBox25.Checked = True
                            TrackBar3.Enabled = False
                        Else
                            TrackBar3.Enabled = True

                            FreezeTime = 0
                            CheckBox25.Checked = False
                        End If

                    End If
                    'disablerename=1
                    If InStr(sline, "disablerename=") Then
                        DisableRename = Val(Mid(sline, InStr(sline, "disablerename=") + 14, Len(sline)))
                        ' The four flags below follow the same rule: 1 checks the box and anything
                        ' else clears it, but the field keeps the parsed number.
                        If DisableRename = 1 Then
                            CheckBox26.Checked = True
                        Else
                            CheckBox26.Checked = False
                        End If
                    End If
                    'autocheckenable=1
                    If InStr(sline, "autocheckenable=") Then
                        AutoCheckEnable = Val(Mid(sline, InStr(sline, "autocheckenable=") + 16, Len(sline)))
                        If AutoCheckEnable = 1 Then
                            CheckBox27.Checked = True
                        Else
                            CheckBox27.Checked = False
                        End If
                    End If
                    'highlightclients=1
                    If InStr(sline, "highlightclients=") Then
                        HighlightClients = Val(Mid(sline, InStr(sline, "highlightclients=") + 17, Len(sline)))
                        If HighlightClients = 1 Then
                            CheckBox28.Checked = True
                        Else
                            CheckBox28.Checked = False
                        End If
                    End If
                    'forceanticheat=1
                    If InStr(sline, "forceanticheat=") Then
                        ForceAntiCheat = Val(Mid(sline, InStr(sline, "forceanticheat=") + 15, Len(sline)))
                        If ForceAntiCheat = 1 Then
                            CheckBox29.Checked = True
                        Else
                            CheckBox29.Checked = False
                        End If
                    End If
                    'activaterules=4


                    If InStr(sline, "activaterules=") Then
                        ActivateRules = Val(Mid(sline, InStr(sline, "activaterules=") + 14, Len(sline)))
                        ' Capped at 30 before it reaches TrackBar11; "activaterules=4" gives the
                        ' caption "Правила каждые 4 мин.".
                        If ActivateRules > 30 Then ActivateRules = 30
                        TrackBar11.Value = ActivateRules
                        If TrackBar11.Value > 0 Then GroupBox30.Text = "Правила каждые " & LTrim(Str(TrackBar11.Value)) & " мин."
                        If TrackBar11.Value = 0 Then GroupBox30.Text = "Правила не показывать"
                    End If
                    ' strongsync=
                    If InStr(sline, "strongsync=") Then
                        StrongSync = Val(Mid(sline, InStr(sline, "strongsync=") + 11, Len(sline)))

                        ' Unlike activaterules, values over 10 are not capped but reset to 0, so
                        ' strongsync=15 shows "Отключено".
                        If StrongSync > 10 Then StrongSync = 0
                        TrackBar12.Value = StrongSync

                        If TrackBar12.Value > 0 Then GroupBox31.Text = "Синхронизация:  " & LTrim(Str(TrackBar12.Value))
                        If TrackBar12.Value = 0 Then GroupBox31.Text = "Синхронизация:  " & "Отключено"
                    End If
                    'denyobject
                    If InStr(sline, "denyobject=") Then
                        DenyObject = Mid(sline, InStr(sline, "denyobject=") + 11, Len(sline))

                        ' Wrapping in slashes lets DenyObjectLoad match every id as "/n/", the
                        ' first and last included: "3/17" becomes "/3/17/".
                        DenyObject = "/" + DenyObject + "/"


                        DenyObjectLoad()
                    End If
                    If InStr(sline, "settimeban=") Then
                        SetTimeBan = Mid(sline, InStr(sline, "settimeban=") + 11, Len(sline))

                        ' Wrapped the same way as denyobject before SetTimeBanLoad reads it.
                        SetTimeBan = "/" + SetTimeBan + "/"


                        SetTimeBanLoad()
                    End If


                    ' mapitem -
                    If InStr(sline, "mapitem") Then


                        ' Takes the value after the first "=", drops its last four characters and
                        ' reverses it, so the last "/" comes first.
                        txt = StrReverse(Mid(line, InStr(line, "=") + 1, Len(line) - Len(Mid(line, 1, InStr(line, "="))) - 4))

                        ' Appending "/" gives InStr a stop even when the value has no slash.
                        Dim itemadress = StrReverse(Mid(txt, 1, InStr(txt & "/", "/") - 1))
                        ' For "mapitem=Big Arena/maps/arena.map" the address is "arena" and the
                        ' name is "Big Arena/maps". A value without "/" is all address.
                        Dim itemnik = StrReverse(Mid(txt, Len(itemadress) + 2, Len(txt)))

                        ' Incremented before storing, so entries fill rows 1 to mapip and row 0 is
                        ' left untouched.
                        mapip = mapip + 1

                        MapControler(mapip, 0) = itemnik
                        MapControler(mapip, 1) = itemadress
                    End If
                    If InStr(sline, "kickreason") Then



                        ' A kick reason keeps its original case and everything after the first
                        ' "="; a repeated line is added again.
                        Dim reason = Mid(line, InStr(line, "=") + 1, Len(line))

                        ListBox3.Items.Add(reason)


                    End If
                End While
                Finally
                FileClose(1)
                End Try

                ' Runs only after the file is closed and every mapitem line has been stored.
                ListMapControler()
            End If
        End If
    End Sub
    Public Sub DenyObjectLoad()
        ' Items 0 to 72 are set, so CheckedListBox1 needs at least 73 items. Each id is searched
        ' with slashes on both sides, so "/12/" does not check item 1.
        For i = 0 To 72
            If InStr(DenyObject, "/" & LTrim(Str(i)) & "/") Then
                CheckedListBox1.SetItemChecked(i, True)
            Else
                CheckedListBox1.SetItemChecked(i, False)
            End If
        Next
        ' The caption counts against a limit of 30 checked items: 25 checked shows "5 Осталось"
        ' and 33 checked shows "3 Убери".
        If 30 - CheckedListBox1.CheckedIndices.Count < 0 Then
            GroupBox28.Text = "Запрещеные предметы: " & LTrim(Str(0 - (30 - CheckedListBox1.CheckedIndices.Count))) & " Убери"
        Else
            GroupBox28.Text = "Запрещеные предметы: " & LTrim(Str(30 - CheckedListBox1.CheckedIndices.Count)) & " Осталось"
        End If

    End Sub

End Class
