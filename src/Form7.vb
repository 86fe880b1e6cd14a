''' <summary>
''' Shows per-player statistics and hit details from a match stats .ltx file found under the game's
''' logs folder, using the base folder from Form1.TextBox22 and the profile folder from
''' Form1.TextBox2. On activation the form picks the games file created on the same date as
''' online_dump.ltx, and loadNik lists its players in ListBox2. Picking a player runs loaddamp,
''' which scans the file section by section. It prints the player's own keys and fills the hit table
''' for each weapon section, then hands each weapon to doload, which formats the hits and uses telos
''' to name the body part. The shared weaponsListed flag is 0 on the first pass after a player
''' change, so ComboBox1 gets filled, and 1 afterwards, so the combo filters the output.
''' </summary>
Public Class Form7

    ''' <summary>
    ''' Full path of the chosen games file. An empty value means no file matched and nothing else
    ''' can be loaded.
    ''' </summary>
    Dim FileDamp
    Private Sub Form7_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reset on every activation so that a path found on an earlier activation is not reused.
        FileDamp = ""
        Dim FileDateToFileDamp, FileDateToOnline
        ' For example, TextBox22 "C:\Game" and TextBox2 "abc" give
        ' "C:\Game\logs\mp_stats\abc\games".
        Dim GamesPath = Form1.TextBox22.Text + "\logs\mp_stats\" + Form1.TextBox2.Text + "\games"
        If My.Computer.FileSystem.GetFiles(GamesPath, FileIO.SearchOption.SearchTopLevelOnly, "*.ltx").Count = 0 Then Close() : Exit Sub
        ' Only the date part of the creation time is kept, so files from the same day match
        ' whatever their time of day.
        FileDateToOnline = My.Computer.FileSystem.GetFileInfo(Form1.TextBox22.Text + "\logs\mp_stats\" + Form1.TextBox2.Text + "\online_dump.ltx").CreationTime.Date
        ' Every file is visited and FileDamp is overwritten on each match, so when several files
        ' share the date, the last one enumerated wins.
        For Each FileC As String In My.Computer.FileSystem.GetFiles(GamesPath, FileIO.SearchOption.SearchTopLevelOnly, "*.ltx")
            FileDateToFileDamp = My.Computer.FileSystem.GetFileInfo(FileC).CreationTime.Date
            If FileDateToFileDamp = FileDateToOnline Then FileDamp = FileC
        Next
        ' With no file from the same date as the online dump, the form is disposed before any
        ' player list is built.
        If FileDamp = "" Then Dispose() : Exit Sub

        loadNik()
    End Sub
   
    Private Sub Form7_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
    End Sub
  
    Private Sub Form7_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

   
    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      
    End Sub
   
    ''' <summary>
    ''' Clears the weapon list and resets weaponsListed to 0, so the next loaddamp pass collects
    ''' this player's weapon names from scratch.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ComboBox1.SelectedItem = ""
        ComboBox1.Items.Clear()
        weaponsListed = 0
        loaddamp()
    End Sub

    ''' <summary>
    ''' ret is the index of the last hit row to print, and pushka is the raw wpn_name value. doload
    ''' reads rows 0 to ret of the hit table, which loaddamp fills from the current weapon section
    ''' before it reaches that section's wpn_name line.
    ''' </summary>
    Sub doload(ByVal ret, ByVal pushka)
        ' Any parse or conversion error skips just the failing statement, so a malformed hit gives
        ' partial output instead of an exception.
        On Error Resume Next

        ' Label used while no deadly line has said on or off.
        Dim weapon_wpn_killed = "--------"

        ' Mid from position 8 drops the first seven characters of the value. The trimmed rest is
        ' the weapon name used both in ComboBox1 and in the printed lines.
        Dim distparam = LTrim(RTrim(Mid(pushka, 8, Len(pushka))))


        ' With weaponsListed = 0, each weapon name is added to ComboBox1 once. At 1, an empty
        ' selection shows every weapon and any other selection skips the other weapons.
        If weaponsListed = 1 And ComboBox1.SelectedItem = "" Then
        Else
            If weaponsListed = 1 And ComboBox1.SelectedItem <> distparam Then
                Exit Sub
            Else
                If weaponsListed = 0 Then
                    If Not ComboBox1.Items.Contains(distparam) = True Then
                        ComboBox1.Items.Add(distparam)
                    End If
                End If
            End If
        End If


        ' Runs ret + 1 times; with ret = -1 nothing is printed. Rows not written by the current
        ' section keep whatever an earlier section or call stored there.
        For hitNo As Object = 0 To ret
            ' A deadly line containing "on" labels the hit "Убил" (killed), and one containing
            ' "off" labels it "Ранил" (wounded). The label is not reset per row, so a row with
            ' neither keeps the previous row's label.
            If InStr(hit(hitNo, 2), "deadly") <> 0 And InStr(hit(hitNo, 2), "on") <> 0 Then
                weapon_wpn_killed = "Убил"
            End If
            If InStr(hit(hitNo, 2), "deadly") <> 0 And InStr(hit(hitNo, 2), "off") <> 0 Then
                weapon_wpn_killed = "Ранил"
            End If

            ' CheckBox3 unchecked hides kills and CheckBox4 unchecked hides wounds. Rows still
            ' labelled "--------" pass both filters.
            If CheckBox3.Checked = False And weapon_wpn_killed = "Убил" Then
                Continue For
            End If
            If CheckBox4.Checked = False And weapon_wpn_killed = "Ранил" Then
                Continue For
            End If



            ListBox1.Items.Add(" ")
            ' The target is the text after "= " on the targetname line, in its original case. For
            ' the body part, the bonename value loses its first six characters and is lowercased
            ' before telos sees it. For example, "bip01_l_thigh" becomes "l_thigh", which prints
            ' "левое бедро".
            ListBox1.Items.Add(weapon_wpn_killed + " '" + LTrim(RTrim(Mid(hit(hitNo, 3), InStr(hit(hitNo, 3), "=") + 2))) + "' из '" + distparam + "' в " + telos(LCase(Mid(LTrim(RTrim(Mid(hit(hitNo, 1), InStr(hit(hitNo, 1), "=") + 2))), 7, Len(LTrim(RTrim(Mid(hit(hitNo, 1), InStr(hit(hitNo, 1), "=") + 2))))))))
            ' Coordinates come from the pos_0 line (target) and the pos_1 line (player), both
            ' stored lowercased. The text is a comma-separated list of three numbers.
            Dim targetCoords = LTrim(RTrim(Mid(hit(hitNo, 4), (InStr(hit(hitNo, 4), "=") + 2))))
            Dim playerCoords = LTrim(RTrim(Mid(hit(hitNo, 5), (InStr(hit(hitNo, 4), "=") + 2))))

            If CheckBox2.Checked = True Then
                Dim x0, x, x1, y0, y, y1, dx, dy, dz, R
                ' Val reads only the leading number and stops at the comma. So x0 is the first
                ' component, y0 is the one after the first comma, and x1 is the one after the last
                ' comma, found by reversing the string. For "10, 20, 30" that gives 10, 20 and 30.
                x0 = Val(Mid(targetCoords, 1, Len(targetCoords)))
                y0 = Val(Mid(targetCoords, InStr(targetCoords, ",") + 1, Len(targetCoords)))
                x1 = Val(StrReverse(Mid(StrReverse(targetCoords), 1, InStr(StrReverse(targetCoords), ",") - 1)))
                x = Val(Mid(playerCoords, 1, Len(playerCoords)))
                y = Val(Mid(playerCoords, InStr(playerCoords, ",") + 1, Len(playerCoords)))
                y1 = Val(StrReverse(Mid(StrReverse(playerCoords), 1, InStr(StrReverse(playerCoords), ",") - 1)))

                dx = x0 - x
                dy = y0 - y
                dz = x1 - y1
                If dx <= 0 Then dx = +dx
                If dy <= 0 Then dy = +dy
                If dz <= 0 Then dz = +dz
                ' Straight-line distance over the three component differences; squaring makes
                ' their signs irrelevant. For target "3,4,0" and player "0,0,0" it is sqrt(9 + 16)
                ' = 5, and Str adds a leading space, giving "На дистанции 5 Метра".
                R = ((dx ^ 2 + dy ^ 2 + dz ^ 2) ^ (0.5))
                ListBox1.Items.Add("На дистанции" + Str(CSng(R)) + " Метра")
            End If
            ' CheckBox1 adds the raw target and player coordinate strings under the hit.
            If CheckBox1.Checked = True Then
                ListBox1.Items.Add(targetCoords)
                ListBox1.Items.Add(playerCoords)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills ListBox2 with "number:name" entries, one per wpn_usage_player header that lacks
    ''' "_wpn". It needs FileDamp set, and it reuses file number 20, which loaddamp also opens, so
    ''' the two must not run at the same time.
    ''' </summary>
    Public Sub loadNik()
        On Error Resume Next

        ListBox2.Items.Clear()
        FileOpen(20, FileDamp, OpenMode.Input)
        Dim NameOfLine1, NameOfLine2, PlayerNo
        While EOF(20) = False
            NameOfLine2 = LineInput(20)
            NameOfLine1 = LCase(NameOfLine2)
            If InStr(NameOfLine1, "[wpn_usage_player_") <> 0 And InStr(NameOfLine1, "_wpn") = 0 Then
                ' "[wpn_usage_player_" is 18 characters, so the number starts at position 19. Val
                ' stops at "]", so "[wpn_usage_player_12]" gives 12.
                PlayerNo = Val(Mid(NameOfLine1, 19, 3))

                ' Relies on a fixed layout in which the sixteenth line after the header holds the
                ' name. Only the last line read is kept, and its value after "= " is taken from
                ' the original-case text.
                For wid As Integer = 1 To 16
                    NameOfLine2 = LineInput(20)
                    NameOfLine1 = LCase(NameOfLine2)
                Next
                ListBox2.Items.Add(LTrim(Str(PlayerNo)) + ":" + LTrim(RTrim(Mid(NameOfLine2, InStr(NameOfLine2, "=") + 2, Len(NameOfLine2)))))
                ' Consumes one more line, which is therefore never checked as a header.
                NameOfLine2 = LineInput(20)
                NameOfLine1 = LCase(NameOfLine2)
            End If
        End While

        ' Shows how many players were found.
        TextBox1.Text = ListBox2.Items.Count
        FileClose(20)
    End Sub

    Dim Player(32)
    Dim play
    ''' <summary>
    ''' Maps a lowercased bone name to a body-part phrase. The checks run in order, each later match
    ''' either appending to or replacing the current word. For example, "r_forearm" passes through
    ''' "правую ", then "правую руку" (since "forearm" contains "arm"), then "предплечье", and ends
    ''' as "правое предплечье".
    ''' </summary>
    Public Function telos(ByVal boneName)
        Dim sideOnly = 0, ito
        ' A bare side prefix only sets a side word. sideOnly = 1 records that no specific part has
        ' been found yet.
        If InStr(boneName, "l_") <> 0 Then
            ito = "левую "
            sideOnly = 1
        End If
        If InStr(boneName, "r_") <> 0 Then
            ito = "правую "
            sideOnly = 1
        End If
        If InStr(boneName, "thigh") <> 0 Then
            ito = "бедро"

            sideOnly = 0
        End If
        If InStr(boneName, "l_thigh") <> 0 Then
            ito = "левое бедро"

            sideOnly = 0
        End If
        If InStr(boneName, "r_thigh") <> 0 Then
            ito = "правое бедро"

            sideOnly = 0
        End If
        ' Parts from head to arm are appended to any side word already set, so "l_upperarm" gives
        ' "левую руку". Thigh, forearm, finger, toe and hand instead replace the word with a full
        ' phrase.
        If InStr(boneName, "head") <> 0 Then
            ito = ito + "голову"

            sideOnly = 0
        End If
        If InStr(boneName, "neck") <> 0 Then
            ito = ito + "шею"

            sideOnly = 0
        End If
        If InStr(boneName, "spine") <> 0 Then
            ito = ito + "спину"

            sideOnly = 0
        End If
        If InStr(boneName, "clavicle") <> 0 Then
            ito = ito + "ключицу"

            sideOnly = 0
        End If
        If InStr(boneName, "calf") <> 0 Then
            ito = ito + "икру"

            sideOnly = 0
        End If
        If InStr(boneName, "pelvis") <> 0 Then
            ito = ito + "таз"

            sideOnly = 0
        End If
        If InStr(boneName, "arm") <> 0 Then
            ito = ito + "руку"

            sideOnly = 0
        End If
        If InStr(boneName, "forearm") <> 0 Then
            ito = "предплечье"

            sideOnly = 0
        End If
        If InStr(boneName, "l_forearm") <> 0 Then
            ito = "левое предплечье"

            sideOnly = 0
        End If
        If InStr(boneName, "r_forearm") <> 0 Then
            ito = "правое предплечье"

            sideOnly = 0
        End If
        If InStr(boneName, "finger") <> 0 Then
            ito = "палец руки"

            sideOnly = 0
        End If
        If InStr(boneName, "l_finger") <> 0 Then
            ito = "палец на левой руке"

            sideOnly = 0
        End If
        If InStr(boneName, "r_finger") <> 0 Then
            ito = "палец на правой руке"

            sideOnly = 0
        End If
        If InStr(boneName, "toe") <> 0 Then
            ito = "палец ноги"

            sideOnly = 0
        End If
        If InStr(boneName, "l_toe") <> 0 Then
            ito = "палец на левой ноге"

            sideOnly = 0
        End If
        If InStr(boneName, "r_toe") <> 0 Then
            ito = "палец на правой ноге"

            sideOnly = 0
        End If
        If InStr(boneName, "hand") <> 0 Then
            ito = "кисть"

            sideOnly = 0
        End If
        If InStr(boneName, "l_hand") <> 0 Then
            ito = "левую кисть"

            sideOnly = 0
        End If
        If InStr(boneName, "r_hand") <> 0 Then
            ito = "правую кисть"

            sideOnly = 0
        End If
        ' sideOnly = 1 means only a side prefix matched. The side word is then joined to the name
        ' minus its first two characters, so "l_foo" gives "левую foo". A name with no match is
        ' returned unchanged.
        If ito <> "" And sideOnly = 1 Then
            Return ito + Mid(boneName, 3, Len(boneName))
        ElseIf ito = "" Then
            Return boneName
        Else
            Return ito
        End If
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        loadNik()
    End Sub

    ''' <summary>
    ''' One row per hit index, up to 100000. The columns hold the boneid, bonename, deadly,
    ''' targetname, pos_0 and pos_1 lines in that order, each stored as the whole line. The
    ''' targetname line keeps its original case and the others are lowercased.
    ''' </summary>
    Dim hit(100000, 5)
    ''' <summary>
    ''' Rebuilds ListBox1 for the selected player by scanning FileDamp line by line. When the scan
    ''' finishes it sets weaponsListed to 1, switching doload from collecting weapon names to
    ''' filtering by ComboBox1.
    ''' </summary>
    Public Sub loaddamp()
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        On Error Resume Next
        Dim i As Object
        Dim section = 0
        ' Takes the number before ":" in the selected entry, so "3:Name" gives "3".
        Dim vibor = LTrim(RTrim(Str(Val(Mid(ListBox2.SelectedItem, 1, InStr(ListBox2.SelectedItem, ":") - 1)))))

        ListBox1.Items.Clear()
        FileOpen(20, FileDamp, OpenMode.Input)
        Dim NameOfLine1, NameOfLine2, ValueOfLine2
        Dim uron = 0
        Dim lastHit = 0
        ' section is 1 inside this player's weapon sections, 2 inside this player's own section,
        ' and 0 elsewhere. Each header kind first resets it to 0 and then sets it if the number
        ' matches. The trailing "_wpn" and "]" keep player 1 from matching player 12.
        While EOF(20) = False
            NameOfLine2 = LineInput(20)
            NameOfLine1 = LCase(NameOfLine2)
            If InStr(NameOfLine1, "[wpn_usage_player_") <> 0 Then
                section = 0
            End If
            If InStr(NameOfLine1, "[wpn_usage_player_" + vibor + "_wpn") <> 0 Then
                section = 1
            Else
                If InStr(NameOfLine1, "[player_") <> 0 Then
                    section = 0
                End If
                If InStr(NameOfLine1, "[player_" + vibor + "]") <> 0 Then
                    section = 2
                Else
                    If InStr(NameOfLine1, "_player_") <> 0 Then
                        section = 0
                    End If
                    If InStr(NameOfLine1, "_player_" + vibor + "]") <> 0 Then
                        section = 2
                    Else
                        ' Each line is rewritten as key, space, value. Known keys are then
                        ' replaced by labelled text, and unknown keys are shown as is. Name and
                        ' digest values come from the original-case line and the rest from the
                        ' lowercased one.
                        If section = 2 Then
                            If InStr(NameOfLine1, "=") <> 0 Then
                                i = LTrim(RTrim(Mid(NameOfLine1, 1, InStr(NameOfLine1, "=") - 1))) + " "
                                i = i + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            Else
                                i = LTrim(RTrim(NameOfLine1))
                            End If
                            If InStr(i, "name") <> 0 Then
                                i = "Ник '" + LTrim(RTrim(Mid(NameOfLine2, InStr(NameOfLine2, "=") + 2, Len(NameOfLine2)))) + "'"
                            End If
                            If InStr(i, "player_unique_digest") <> 0 Then
                                i = "Хеш-код " + LTrim(RTrim(Mid(NameOfLine2, InStr(NameOfLine2, "=") + 2, Len(NameOfLine2))))
                            End If
                            If InStr(i, "rank") <> 0 Then
                                Dim rank = Val(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1)))
                                ' Ranks 0 to 4 get labels. Any other value leaves the line as
                                ' "rank N".
                                Select Case rank
                                    Case 0
                                        i = "Ранг 'Новичок'"
                                    Case 1
                                        i = "Ранг 'Опытный'"
                                    Case 2
                                        i = "Ранг 'Профессионал'"
                                    Case 3
                                        i = "Ранг 'Ветеран'"
                                    Case 4
                                        i = "Ранг 'Легенда'"
                                End Select
                            End If
                            If InStr(i, "money") <> 0 Then
                                i = "Деньги " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            If InStr(i, "deaths") <> 0 Then
                                i = "Умер " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            If InStr(i, "eye_kills") <> 0 Then
                                i = "Убил скрытно " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            If InStr(i, "headshots_kills") <> 0 Then
                                i = "Убил в голову " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            If InStr(i, "player_ip") <> 0 Then
                                i = "ip-адрес " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            If InStr(i, "ping") <> 0 Then
                                i = "Средний пинг " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            If InStr(i, "rival") <> 0 Then
                                i = "Количество фрагов " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            If InStr(i, "totalshots") <> 0 Then
                                i = "Количество выстрелов " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            If InStr(i, "numweapons") <> 0 Then
                                i = "Количество используемого оружия " + LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))))
                            End If
                            ListBox1.Items.Add(i)
                        End If
                        ' Inside a weapon section, each hit line is stored in the hit table under
                        ' its hit index.
                        If section = 1 Then
                            If InStr(NameOfLine1, "=") <> 0 Then
                                i = LTrim(RTrim(Mid(NameOfLine1, 1, InStr(NameOfLine1, "=") - 1))) + " "
                                i = i + LCase(LTrim(RTrim(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1)))))
                            Else
                                i = LTrim(RTrim(NameOfLine1))
                            End If

                            ' For "hit_3_bonename = bip01_head", Val of the text from position 5
                            ' gives uron = "3". Cutting after "hit_3_" leaves "bonename
                            ' bip01_head", so the checks below store the line in row 3.
                            If InStr(i, "hit_") <> 0 Then
                                uron = LTrim(RTrim(Str(Val(Mid(i, 5, Len(NameOfLine1))))))
                                i = LTrim(LTrim(Mid(i, Len("hit_" + uron + "_") + 1, Len(NameOfLine1))))
                            End If
                            If InStr(i, "boneid") <> 0 Then
                                hit(uron, 0) = NameOfLine1
                            End If
                            If InStr(i, "bonename") <> 0 Then
                                hit(uron, 1) = NameOfLine1
                            End If
                            If InStr(i, "deadly") <> 0 Then
                                hit(uron, 2) = NameOfLine1
                            End If
                            If InStr(i, "targetname") <> 0 Then
                                hit(uron, 3) = NameOfLine2
                            End If
                            If InStr(i, "pos_0") <> 0 Then
                                hit(uron, 4) = NameOfLine1
                            End If
                            If InStr(i, "pos_1") <> 0 Then
                                hit(uron, 5) = NameOfLine1
                            End If
                            If InStr(i, "dwhitsscored") <> 0 Then
                                ' The scored-hit count minus one is the last row index that doload
                                ' prints. A count of 0 gives -1, so nothing is printed.
                                lastHit = Val(Mid(NameOfLine1, InStr(NameOfLine1, "=") + 2, Len(NameOfLine1))) - 1
                            End If
                            ValueOfLine2 = LTrim(RTrim(Mid(NameOfLine2, InStr(NameOfLine2, "=") + 2, Len(NameOfLine2))))
                            ' Output is triggered by the wpn_name line, so that weapon's hit lines
                            ' and hit count must come before it in the section to be printed with
                            ' its own data.
                            If InStr(i, "wpn_name") <> 0 Then
                                doload(lastHit, ValueOfLine2)
                            End If
                        End If
                    End If
                End If

            End If


        End While

        FileClose(20)
        ' Set only after the first full pass, so ComboBox1 already lists every weapon of this
        ' player.
        weaponsListed = 1
    End Sub
    Dim weaponsListed
    ''' <summary>
    ''' Picking a weapon rescans the file, and doload then prints only the hits of the matching
    ''' weapon.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        loaddamp()
    End Sub

    ''' <summary>
    ''' Each of the four check-box handlers reruns loaddamp only when a player is selected, because
    ''' loaddamp needs a selected entry to know which player to read.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        loaddamp()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        loaddamp()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        loaddamp()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        loaddamp()
    End Sub
End Class
