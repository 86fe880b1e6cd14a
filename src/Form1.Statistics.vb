' Reads a server's round statistics dump and shows the round's online time, round time and total
' count, plus a per-player table of name, rival, dead and ping values. ReadLogs opens the dump and
' walks it line by line. It fills per-player arrays, indexed by each block's player number, and
' then rebuilds the list from those arrays. The two form-level fields carry the last player number
' from the parse loop to the list rebuild. Button34 runs the same read on demand.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highest player number seen in the last read, or -1 when the dump had no player block, which
    ''' makes the list be cleared.
    ''' </summary>
    Dim KolvoIgrog
    ''' <summary>
    ''' Number of the player block being parsed; reset to -1 at the start of each read.
    ''' </summary>
    Dim IgrogNomer

    Public Sub ReadLogs()
        If Not CheckBox48.Checked Then Exit Sub
        Dim RoundTime, RoundOnlineTime, Kolvo, FNlog, FNdump, i, h, stroka, f, n
        FNdump = TextBox22.Text + "\logs\mp_stats\" + TextBox2.Text + "\online_dump.ltx"
        FNlog = TextBox22.Text + "\logs\" + TextBox2.Text + "\games\online_dump.ltx"

        ' With no dump the previous display is left as it was.
        If Not My.Computer.FileSystem.FileExists(FNdump) Then Exit Sub
        RoundOnlineTime = 0
        RoundTime = 0
        Kolvo = 0

        FileOpen(22, FNdump, OpenMode.Input)
        ' The file is closed however the read ends, so the next read can open it again.
        Try
        ' Reset before parsing so players from an earlier read are not counted when the dump now
        ' has none.
        IgrogNomer = -1
        KolvoIgrog = -1
        While Not EOF(22)
            stroka = LineInput(22)
            ' The value starts two characters after "=", which assumes one space follows it.
            If InStr(LCase(stroka), LCase("online_time_sec")) <> 0 Then RoundOnlineTime = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
            If InStr(LCase(stroka), LCase("round_time_sec")) <> 0 Then RoundTime = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
            If InStr(LCase(stroka), LCase("players_total_cnt")) <> 0 Then Kolvo = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))

            If InStr(LCase(stroka), LCase("[player_")) <> 0 Then
                ' "[player_" is eight characters, so the number starts at position nine; for
                ' "[player_3]" Val reads "3]" and stops at the bracket, giving 3.
                IgrogNomer = Val(Mid(stroka, 9, Len(stroka)))
                ' The lines after the header are read in a fixed order, so each value lands in the
                ' right array only if the dump lists its keys in exactly this order.
                stroka = LineInput(22)
                IgrogArtefact(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                ' This line is discarded, because the next read overwrites it unused.
                stroka = LineInput(22)
                stroka = LineInput(22)
                IgrogDead(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogEye(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                Igroghedshot(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogInRow(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogRival(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogSelf(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogKills(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogMoney(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogTimer(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogPing(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                ' Text fields are trimmed, while numeric fields go through Val, which yields 0 for
                ' a non-numeric value.
                IgrogIp(IgrogNomer) = LTrim(RTrim(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka))))
                stroka = LineInput(22)
                IgrogName(IgrogNomer) = LTrim(RTrim(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka))))
                stroka = LineInput(22)
                IgrogTeam(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogHesh(IgrogNomer) = LTrim(RTrim(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka))))
                stroka = LineInput(22)
                IgrogRang(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
                stroka = LineInput(22)
                IgrogTeamKills(IgrogNomer) = Val(Mid(stroka, InStr(stroka, "=") + 2, Len(stroka)))
            End If

            ' Seconds become h:m:s without zero padding: 3725 gives hours Int(1.03) Mod 24 = 1,
            ' minutes 62 Mod 60 = 2 and seconds 5, so "1:2:5". The text box is rewritten on every
            ' line and ends with the final values.
            stroka = LTrim(Str(Int((RoundOnlineTime / 60 / 60) Mod 24))) + ":" + LTrim(Str(Int(RoundOnlineTime / 60) Mod 60)) + ":" + LTrim(Str(Int(RoundOnlineTime Mod 60)))
            h = LTrim(Str(Int((RoundTime / 60 / 60) Mod 24))) + ":" + LTrim(Str(Int(RoundTime / 60) Mod 60)) + ":" + LTrim(Str(Int(RoundTime Mod 60)))
            ' Each time takes a 9-character column, and the total count minus one follows.
            TextBox19.Text = stroka + Space(9 - Len(stroka)) + h + Space(9 - Len(h)) + LTrim(Str(Kolvo - 1))

            ' The count comes from the last block's number, so blocks must be numbered from 0
            ' upward with the highest last; numbers 0, 1, 2 give KolvoIgrog 2 and a header count
            ' of 3.
            KolvoIgrog = IgrogNomer

            Me.GroupBox53.Text = "Игроков на сервере " + LTrim(Str(KolvoIgrog + 1))
        End While
        Finally
        FileClose(22)
        End Try

        i = -1
        If KolvoIgrog >= 0 Then
            ' The selection is remembered before Clear so the same row can be chosen again after
            ' the rebuild.
            If Me.ListBox4.SelectedIndex >= 0 Then
                i = Me.ListBox4.SelectedIndex
            End If
            Me.ListBox4.Items.Clear()
            For n = 0 To KolvoIgrog
                ' Names are padded to 19 columns; a longer name gets no padding.
                f = LTrim(RTrim(IgrogName(n))) + Space(Math.Max(0, 19 - Len(LTrim(RTrim(IgrogName(n))))))
                ' Rival and dead values each take a 4-character column, and ping ends the row.
                f = f + LTrim(Str(IgrogRival(n))) + Space(4 - Len(LTrim(Str(IgrogRival(n)))))
                f = f + LTrim(Str(IgrogDead(n))) + Space(4 - Len(LTrim(Str(IgrogDead(n)))))
                f = f + LTrim(Str(IgrogPing(n)))
                Me.ListBox4.Items.Add(f)
            Next
            ' The old selection is restored only if the new list still has that row.
            If Me.ListBox4.Items.Count > i And i >= 0 Then Me.ListBox4.SelectedIndex = i
        Else
            ' No player blocks: nobody is left on the server.
            Me.ListBox4.Items.Clear()
        End If
        Exit Sub
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        ' Manual refresh; it still does nothing unless CheckBox48 is ticked.
        ReadLogs()
    End Sub

End Class
