' Lets the user edit a list of durations in ComboBox4, each backed by a total in minutes stored in
' the 1-based fultime array at the entry's index plus one. Five spinners hold years, months, days,
' hours and minutes. Changing one of them carries overflow into the next larger unit, rebuilds the
' selected entry's text and stores ToMinutes of the spinner values. Selecting an entry decodes its
' minutes back into the spinners, and Button33 deletes the selected entry while keeping fultime
' aligned with the list. A checkbox also sends three statistics commands through statusworld.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on CheckBox48_CheckedChanged can bind to it.
    ''' </summary>
    Friend WithEvents CheckBox48 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

    Private Sub NumericUpDown14_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown14.ValueChanged

        ' Days above 30 roll over to 0 and add one month, and days below 0 wrap to 30 and take one
        ' month away. Either carry raises the month handler, which may in turn carry into years.
        If NumericUpDown14.Value > 30 Then
            NumericUpDown14.Value = 0
            NumericUpDown16.Value = NumericUpDown16.Value + 1

        End If
        If NumericUpDown14.Value < 0 Then
            NumericUpDown14.Value = 30
            NumericUpDown16.Value = NumericUpDown16.Value - 1
        End If
        If ComboBox4.SelectedIndex >= 0 Then
            Dim a = ComboBox4.SelectedIndex
            ' The text lists years, months, days, hours and minutes from the five spinners, and
            ' LTrim drops the leading space that Str gives non-negative numbers.
            Dim s = LTrim(Str(NumericUpDown13.Value)) & "лет. " & LTrim(Str(NumericUpDown16.Value)) & "мес. " & LTrim(Str(NumericUpDown14.Value)) & "дн. " & LTrim(Str(NumericUpDown15.Value)) & "час. " & LTrim(Str(NumericUpDown18.Value)) & "мин."
            ' Removing and reinserting the item replaces its text at the same position. The
            ' removal clears the selection, which the reselect below restores.
            ComboBox4.Items.RemoveAt(a)
            ComboBox4.Items.Insert(a, s)
            ' fultime is 1-based, so list entry a is stored at fultime(a + 1).
            fultime(a + 1) = ToMinutes(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
            ComboBox4.SelectedIndex = a
        End If
    End Sub

    Private Sub NumericUpDown16_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown16.ValueChanged
        ' Months wrap between 0 and 11 and carry into years, the same way days carry into months.
        If NumericUpDown16.Value > 11 Then
            NumericUpDown16.Value = 0
            NumericUpDown13.Value = NumericUpDown13.Value + 1

        End If
        If NumericUpDown16.Value < 0 Then
            NumericUpDown16.Value = 11
            NumericUpDown13.Value = NumericUpDown13.Value - 1
        End If
        If ComboBox4.SelectedIndex >= 0 Then
            Dim a = ComboBox4.SelectedIndex
            Dim s = LTrim(Str(NumericUpDown13.Value)) & "лет. " & LTrim(Str(NumericUpDown16.Value)) & "мес. " & LTrim(Str(NumericUpDown14.Value)) & "дн. " & LTrim(Str(NumericUpDown15.Value)) & "час. " & LTrim(Str(NumericUpDown18.Value)) & "мин."
            ComboBox4.Items.RemoveAt(a)
            ComboBox4.Items.Insert(a, s)
            fultime(a + 1) = ToMinutes(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
            ComboBox4.SelectedIndex = a
        End If
    End Sub

    Private Sub NumericUpDown13_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown13.ValueChanged
        ' Years wrap between 0 and 199, with no larger unit to carry into.
        If NumericUpDown13.Value > 199 Then
            NumericUpDown13.Value = 0

        End If
        If NumericUpDown13.Value < 0 Then
            NumericUpDown13.Value = 199
        End If
        If ComboBox4.SelectedIndex >= 0 Then
            Dim a = ComboBox4.SelectedIndex
            Dim s = LTrim(Str(NumericUpDown13.Value)) & "лет. " & LTrim(Str(NumericUpDown16.Value)) & "мес. " & LTrim(Str(NumericUpDown14.Value)) & "дн. " & LTrim(Str(NumericUpDown15.Value)) & "час. " & LTrim(Str(NumericUpDown18.Value)) & "мин."
            ComboBox4.Items.RemoveAt(a)
            ComboBox4.Items.Insert(a, s)
            fultime(a + 1) = ToMinutes(NumericUpDown13.Value, NumericUpDown16.Value, NumericUpDown14.Value, NumericUpDown15.Value, NumericUpDown18.Value)
            ComboBox4.SelectedIndex = a
        End If
    End Sub

	Private Sub Button33_Click(sender As System.Object, e As System.EventArgs) Handles Button33.Click
        ' With nothing selected there is no entry to delete.
        If ComboBox4.SelectedIndex < 0 Then Exit Sub
        ' Shifts later entries down over the deleted slot. This reads fultime(BanTimeCount + 1), so
        ' the array must reach at least that index.
        For i = ComboBox4.SelectedIndex + 1 To BanTimeCount
            fultime(i) = fultime(i + 1)


        Next
        ' BanTimeCount is the entry count and must drop by one for each removed item.
        BanTimeCount -= 1
        ' The item is removed after the shift, while SelectedIndex still points to the deleted
        ' entry.
        ComboBox4.Items.RemoveAt(ComboBox4.SelectedIndex)

    End Sub

	''' <summary>
	''' Converts to minutes with fixed units: 60 minutes per hour, 24 hours per day, 30 days per
	''' month and 12 months per year. For example, ToMinutes(0, 0, 1, 2, 3) gives 3 + 120 + 1440 =
	''' 1563. The parameters are untyped, so the callers' Decimal spinner values pass straight in.
	''' </summary>
	Function ToMinutes(g, m, d, ch, min)
		Return min + ch * 60 + d * 24 * 60 + m * 30 * 24 * 60 + g * 12 * 30 * 24 * 60
	End Function

	''' <summary>
	''' Reverses ToMinutes with the same 30-day and 12-month units. Example: 609365 decodes to 1y 2mo
	''' 3d 4h 5min.
	''' </summary>
	Private Sub ComboBox4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
		' Mono raises this also when the selected entry is removed; there is nothing to show then.
		If ComboBox4.SelectedIndex < 0 Then Exit Sub
		Dim per = ComboBox4.SelectedIndex + 1
        Dim mi = Int(fultime(per) Mod 60)
		' Dividing with / produces Doubles, Mod keeps each unit below the size of the next unit,
		' and Int then drops the fraction.
		Dim ch = Int((fultime(per) / 60) Mod 24)
        Dim d = Int((((fultime(per) / 60) / 24) Mod 30))
        Dim m = Int(((((fultime(per) / 60) / 24) / 30) Mod 12))
        Dim g = Int((((((fultime(per) / 60) / 24) / 30) / 12) Mod 199))
		' Each assignment can raise that spinner's ValueChanged handler, which rewrites the entry
		' and fultime from the spinners as they stand at that moment.
		NumericUpDown18.Value = mi
		NumericUpDown15.Value = ch
        NumericUpDown14.Value = d
        NumericUpDown16.Value = m
        NumericUpDown13.Value = g

	End Sub

	Private Sub CheckBox48_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox48.CheckedChanged
		If CheckBox48.Checked = True Then
			' statusrezult is reset before every statusworld call. The unchecked branch sends the
			' same commands with "kill_text" and also stops Timer4, which reads the statistics.
			statusrezult = ""
			statusworld("sv_dump_online_statistics_period 1", True)
			statusrezult = ""
			statusworld("sv_statistic_collect 1", True)
			statusrezult = ""
			statusworld("sv_statistic_save", True)
		Else
			statusrezult = "kill_text"
			statusworld("sv_dump_online_statistics_period 1", True)
			statusrezult = "kill_text"
			statusworld("sv_statistic_collect 1", True)
			statusrezult = "kill_text"
			statusworld("sv_statistic_save", True)
			' Timer4 is only stopped here, and the checked branch does not start it.
			Timer4.Enabled = False
		End If
	End Sub
End Class
