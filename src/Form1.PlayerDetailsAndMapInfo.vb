' Shows per-player statistics on the form and looks up map details. Picking an entry in ListBox4
' rebuilds ListBox5 from parallel arrays read at that same index, and a timer calls ReadLogs on
' every tick. A button opens Form7 only when the games folder under the chosen log root exists.
' MapInfo reads a map's level file from the folder named in TextBox9 and returns its display name
' or version, falling back to defaults.
Imports Microsoft.Win32
Imports System.IO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the folder that MapInfo searches for level files.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        ' The list is cleared before the index check, so deselecting a player leaves ListBox5
        ' empty.
        ListBox5.Items.Clear()
        Dim str2$, vars%
        ' SelectedIndex is -1 when nothing is selected, so the handler stops before any array is
        ' read.
        vars% = ListBox4.SelectedIndex
        If vars% < 0 Then
            Exit Sub
        End If

        str2$ = "Ник '" + IgrogName(vars%) + "'"
        ListBox5.Items.Add(str2$)

        ' Team 1 and team 2 each add a line, and any other value adds no team line.
        If IgrogTeam(vars%) = 1 Then
            str2$ = "Команда Свобода"
            ListBox5.Items.Add(str2$)
        End If
        If IgrogTeam(vars%) = 2 Then
            str2$ = "Команда Наёмники"
            ListBox5.Items.Add(str2$)
        End If

        Select Case IgrogRang(vars%)
            Case 0
                str2$ = "Ранг 'Новичок'"
            Case 1
                str2$ = "Ранг 'Опытный'"
            Case 2
                str2$ = "Ранг 'Профессионал'"
            Case 3
                str2$ = "Ранг 'Ветеран'"
            Case 4
                str2$ = "Ранг 'Легенда'"
        End Select


        ListBox5.Items.Add(str2$)

        ' The death and frag counts are always shown, while the optional counters below appear
        ' only when they are non-zero.
        str2$ = "Умер " + LTrim(Str$(IgrogDead(vars%)))
        ListBox5.Items.Add(str2$)

        If IgrogEye(vars%) <> 0 Then
            str2$ = "Убил скрытно " + LTrim(Str$(IgrogEye(vars%)))
            ListBox5.Items.Add(str2$)
        End If

        If Igroghedshot(vars%) <> 0 Then
            str2$ = "Убил в голову " + LTrim(Str$(Igroghedshot(vars%)))
            ListBox5.Items.Add(str2$)
        End If

        If IgrogInRow(vars%) <> 0 Then
            str2$ = "Комбо убийств " + LTrim(Str$(IgrogInRow(vars%)))
            ListBox5.Items.Add(str2$)
        End If

        If IgrogSelf(vars%) <> 0 Then
            str2$ = "Самоубийств " + LTrim(Str$(IgrogSelf(vars%)))
            ListBox5.Items.Add(str2$)
        End If

        If IgrogTeam(vars%) <> 0 Then
            str2$ = "Убил союзников " + LTrim(Str$(IgrogTeamKills(vars%)))
            ListBox5.Items.Add(str2$)
        End If

        str2$ = "Количество фрагов " + LTrim(Str$(IgrogRival(vars%)))
        ListBox5.Items.Add(str2$)

        If IgrogKills(vars%) <> 0 Then
            str2$ = "Убил ножом " + LTrim(Str$(IgrogKills(vars%)))
            ListBox5.Items.Add(str2$)
        End If

        If IgrogArtefact(vars%) <> 0 Then
            str2$ = "Принес артефактов " + LTrim(Str$(IgrogArtefact(vars%)))
            ListBox5.Items.Add(str2$)
        End If

        str2$ = "Количество денег " + LTrim(Str$(IgrogMoney(vars%)))
        ListBox5.Items.Add(str2$)

        ' Hours are taken modulo 24, and parts are not zero-padded. For example, 3725 seconds
        ' gives Int(1.03) = 1 hour, Int(62.08) Mod 60 = 2 minutes and 5 seconds, shown as "1:2:5".
        str2$ = "Играет " + LTrim(Str$(Int(IgrogTimer(vars%) / 60 / 60 Mod 24))) + ":" + LTrim(Str$(Int(IgrogTimer(vars%) / 60) Mod 60)) + ":" + LTrim(Str$(Int(IgrogTimer(vars%) Mod 60)))
        ListBox5.Items.Add(str2$)

        str2$ = "Пинг " + LTrim(Str$(IgrogPing(vars%)))
        ListBox5.Items.Add(str2$)

        str2$ = "Ip-адрес " + LTrim(IgrogIp(vars%))
        ListBox5.Items.Add(str2$)

        str2$ = "хэш " + LTrim(IgrogHesh(vars%))
        ListBox5.Items.Add(str2$)
    End Sub

    ''' <summary>
    ''' Each tick rereads the logs, so the tick interval sets how often the data refreshes.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Call ReadLogs()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        ' The path is the root from TextBox22, then "logs\mp_stats\", then the name in TextBox2,
        ' then "games".
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text + "\logs\mp_stats\" + TextBox2.Text + "\games") Then
            Form7.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Both parameters are untyped, so a and b are late-bound Objects. b selects the "name" or
    ''' "ver" lookup.
    ''' </summary>
    Public Function MapInfo(ByVal a, ByVal b)
        ' Errors are skipped, so a failed read leaves info$ empty and the result becomes "False".
        On Error Resume Next

        Dim Glevel_FILE, desc, rest, leveldesc, info, Glevel_GROUP, gun, levelver As String

        ' The pattern a + ".*" matches the map name with any extension, and only the first match
        ' is opened.
        If My.Computer.FileSystem.GetFiles(TextBox9.Text, FileIO.SearchOption.SearchTopLevelOnly, a + ".*").Count > 0 Then
            Glevel_FILE = My.Computer.FileSystem.GetFiles(TextBox9.Text, FileIO.SearchOption.SearchTopLevelOnly, a + ".*")(0)
            ' File number 12 must be closed before the function returns so it can be reused.
            FileOpen(12, Glevel_FILE, OpenMode.Input)
            Select Case b
                Case "name"
                    ' Only the first 255 characters are read and lowercased. The key and the
                    ' carriage return ending its value must fall within them, or the map name
                    ' itself is returned.
                    desc$ = LCase(InputString(12, 255))
                    ' If the key is missing, InStr gives 0 and Mid starts at position 13. The
                    ' check below then replaces the result with the map name.
                    rest$ = Mid(desc$, InStr(desc$, "level_name = ") + 13, Len(desc$))
                    ' For "level_name = pool" followed by a carriage return, this yields "pool",
                    ' lowercased by the read above. With no carriage return the length is
                    ' negative, so the error is skipped and info$ stays empty.
                    info$ = Mid(rest$, 1, InStr(rest$, vbCr) - 1)
                    If info$ = "" Or InStr(desc$, "level_name = ") = 0 Then info$ = a
                Case "ver"
                    desc$ = LCase(InputString(12, 255))
                    rest$ = Mid(desc$, InStr(desc$, "level_ver = ") + 12, Len(desc$))
                    info$ = Mid(rest$, 1, InStr(rest$, vbCr) - 1)
                    If info$ = "" Or InStr(desc$, "level_ver = ") = 0 Then info$ = "1.0"
            End Select
            FileClose(12)
        Else
            ' Without a level file, "name" returns the map name and "ver" "1.0".
            If b = "name" Then info$ = a Else info$ = "1.0"
            Return info$
            If My.Computer.FileSystem.FindInFiles(TextBox9.Text, a, False, FileIO.SearchOption.SearchTopLevelOnly).Count > 0 Then
                Glevel_FILE = My.Computer.FileSystem.FindInFiles(TextBox9.Text, a, False, FileIO.SearchOption.SearchTopLevelOnly)(0)
                FileOpen(12, Glevel_FILE, OpenMode.Input)
                Select Case b
                    Case "name"
                        info$ = a
                    Case "ver"
                        desc$ = LCase(InputString(12, 255))
                        rest$ = Mid(desc$, InStr(desc$, "level_ver = ") + 12, Len(desc$))
                        info$ = Mid(rest$, 1, InStr(rest$, vbCr) - 1)
                        If info$ = "" Then info$ = "1.0"
                End Select
                FileClose(12)
            End If
        End If
        ' A b other than "name" or "ver" also leaves info$ empty when a file exists, so it returns
        ' "False".
        If info$ = "" Then info$ = "False"
        Return info$
    End Function

End Class
