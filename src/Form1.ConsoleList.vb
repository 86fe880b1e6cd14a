Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim Koomandskons
    Dim KonsolId 'номер команды в массиве

    Sub KonsolLoad()
        ' выгрузка в список перечня команд
        ListBox2.Items.Clear()
        Dim i
        Dim ii1
        Dim ii2
        Dim ii3
        Dim ii4
        Dim ii5
        Dim ii6
        Dim ii7
        Dim ii8
        Dim ii9
        ' The bound is inclusive, so KonsolTD must hold KonsolId + 1 entries.
        For i = 0 To KonsolId
            ' Each entry holds six fields split by "^": name, minimum, maximum, type, list label
            ' and number. An entry with fewer than five "^" gives Mid a negative length and
            ' throws.
            ii1 = Mid(KonsolTD(i), 1, InStr(KonsolTD(i), "^") - 1) ' отделяем левую часть: имя команды
            ii6 = Mid(KonsolTD(i), InStr(KonsolTD(i), "^") + 1, Len(KonsolTD(i))) ' нарезка от метки "^"
            ii2 = Mid(ii6, 1, InStr(ii6, "^") - 1) ' отделяем левую часть: минимальное значение
            ii7 = Mid(ii6, InStr(ii6, "^") + 1, Len(ii6)) 'нарезка от метки "^"
            ii3 = Mid(ii7, 1, InStr(ii7, "^") - 1) ' отделяем левую часть: максимальное значение
            ii6 = Mid(ii7, InStr(ii7, "^") + 1, Len(ii7)) ' нарезка от метки "^"
            ii4 = Mid(ii6, 1, InStr(ii6, "^") - 1) 'отделяем левую часть: тип входных данных
            ii7 = Mid(ii6, InStr(ii6, "^") + 1, Len(ii6)) ' нарезка от метки "^"
            ii5 = Mid(ii7, 1, InStr(ii7, "^") - 1) ' отделяем левую часть
            ii6 = Mid(ii7, InStr(ii7, "^") + 1, Len(ii7)) ' нарезка от метки "^"
            ii8 = Mid(ii6, 1, Len(ii6)) ' номер команды

            ' Only the label is listed, and on selection the list index is reused directly as the
            ' KonsolTD index.
            ListBox2.Items.Add(ii5) ' вносим в список ii5
        Next
    End Sub


    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
NachaloA:
        Dim i
        Dim b
        Dim ii1
        Dim ii2
        Dim ii3
        Dim ii4
        Dim ii5
        Dim ii6
        Dim ii7
        Dim ii8

        i = ListBox2.SelectedIndex

        ii1 = Mid(KonsolTD(i), 1, InStr(KonsolTD(i), "^") - 1) ' отделяем левую часть: имя команды
        ii6 = Mid(KonsolTD(i), InStr(KonsolTD(i), "^") + 1, Len(KonsolTD(i))) ' нарезка от метки "^"
        ii2 = Mid(ii6, 1, InStr(ii6, "^") - 1) ' отделяем левую часть: минимальное значение
        ii7 = Mid(ii6, InStr(ii6, "^") + 1, Len(ii6)) 'нарезка от метки "^"
        ii3 = Mid(ii7, 1, InStr(ii7, "^") - 1) ' отделяем левую часть: максимальное значение
        ii6 = Mid(ii7, InStr(ii7, "^") + 1, Len(ii7)) ' нарезка от метки "^"
        ii4 = Mid(ii6, 1, InStr(ii6, "^") - 1) 'отделяем левую часть: тип входных данных
        ii7 = Mid(ii6, InStr(ii6, "^") + 1, Len(ii6)) ' нарезка от метки "^"
        ii5 = Mid(ii7, 1, InStr(ii7, "^") - 1) ' отделяем левую часть
        ii6 = Mid(ii7, InStr(ii7, "^") + 1, Len(ii7)) ' нарезка от метки "^"
        ii8 = Mid(ii6, 1, Len(ii6)) ' номер команды

        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\user.ltx") = True Then
            'проверяем наличие отдельного файла user.ltx для определения значений по умолчанию
            Dim line
            FileOpen(2, TextBox22.Text & "\user.ltx", OpenMode.Input)
            Do Until EOF(2)
                ' The added leading space lets a name at the very start of the line match " NAME
                ' ". A trailing space is also required, so a name with nothing after it never
                ' matches. The value is what follows the name, wherever the name stands.
                line = " " & LineInput(2)
                If InStr(UCase(line), " " + UCase(ii1) + " ") <> 0 Then
                    'нашли строку с командой в user.ltx !!!
                    ConsolTDfile(i) = RTrim(LTrim(Mid(line, InStr(UCase(line), " " + UCase(ii1) + " ") + Len(ii1) + 1, Len(line))))
                End If
            Loop
            FileClose(2)
        End If

        ' This file is read after user.ltx, so a match here overwrites one found there. Within a
        ' file the last matching line wins.
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\all_server_settings.ltx") = True Then
            'ищем консоли в файле all_server_settings.ltx
            Dim line
            FileOpen(1, TextBox22.Text & "\all_server_settings.ltx", OpenMode.Input)
            Do Until EOF(1)
                line = " " & LineInput(1)
                If InStr(UCase(line), " " + UCase(ii1) + " ") <> 0 Then
                    'нашли строку с командой в all_server_settings.ltx!!!
                    ConsolTDfile(i) = RTrim(LTrim(Mid(line, InStr(UCase(line), " " + UCase(ii1) + " ") + Len(ii1) + 1, Len(line))))
                End If
            Loop
            FileClose(1)
        End If

        'выводим сведения о команде в текстовые поля
        TextBox4.Text = ii8 'номер команды в списке
        If ii2 = "" And ii3 = "" Then NumericUpDown6.Enabled = False 'нужно ли давать значение
        If ii2 <> "" And ii3 <> "" Then 'задаем данные в зависимости от ПЛАНКИ
            NumericUpDown6.Enabled = True
            NumericUpDown6.Minimum = Val(ii2)
            NumericUpDown6.Maximum = Val(ii3)
            NumericUpDown6.Value = Val(ii2)
            oprdelitel(ii2)
        End If
        If ii4 = "" Then 'тип данных для вывода на экран
            ComboBox2.Enabled = False
            TextBox14.Enabled = False
        End If
        If ii4 = "String" Then
            ComboBox2.Enabled = False
            TextBox14.Enabled = True
        End If
        If ii4 <> "" And ii4 <> "String" Then
            ComboBox2.Enabled = True
            TextBox14.Enabled = False
            ComboLoad(ii4)
        End If
        PoUmolchaniu(ConsolTDfile(i)) 'берем из временного массива если путь указан

        Koomandskons = ii1 ' получаем имя команды
        If Koomandskons = "" Then
            ' The last entry must have a name, or the new index runs past the list.
            ListBox2.SelectedIndex = ListBox2.SelectedIndex + 1
            GoTo NachaloA
        End If

        'ВЫВОД ПОДГОТОВЛЕННОЙ СТРОКИ КОМАНДЫ В БУФЕР ОБМЕНА
        My.Computer.Clipboard.SetText(Koomandskons)
        ' Str gives " 5" for 5 but "-1" for -1, so a space is added only for negatives, giving
        ' "cmd 5" and "cmd -1".
        If NumericUpDown6.Value < 0 Then
            b = " "
        Else
            b = ""
        End If
        If NumericUpDown6.Enabled = True Then My.Computer.Clipboard.SetText(Koomandskons + b + Str(NumericUpDown6.Value))
        If ComboBox2.Enabled = True And NumericUpDown6.Enabled = False Then ' ВЫВОД ПЕРЕМЕННОЙ В БУФЕР для ComboBox2
            ' Index 0 is the default entry and adds no value. The chosen words are then mapped to
            ' console values.
            If ComboBox2.SelectedIndex > 0 Then 'исключаем значение по умолчанию
                b = ComboBox2.Items(ComboBox2.SelectedIndex)
                If b = "Всегда" Then b = "-1"
                If b = "Включить" Then b = "1"
                If b = "Выключить" Then b = "0"
                If b = "Да" Then b = "on"
                If b = "Нет" Then b = "off"
                My.Computer.Clipboard.SetText(Koomandskons + " " + b)
            End If
        End If

        ' With the number and the list both enabled, the list's handler copies the number and the
        ' list item's code.
        If ComboBox2.Enabled = True And NumericUpDown6.Enabled = True Then ComboBox2_SelectedIndexChanged(sender, e)
        If TextBox14.Enabled = True Then ' ВЫВОД ПЕРЕМЕННОЙ В БУФЕР для TextBox14
            My.Computer.Clipboard.SetText(Koomandskons + " " + TextBox14.Text)
        End If
        TextBox15.Text = My.Computer.Clipboard.GetText()
    End Sub

End Class
