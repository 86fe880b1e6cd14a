' Builds console command text from the form's controls, copies it to the clipboard, and manages a
' colour prefix for server rules text. Koomandskons is put before every copied command, and which
' of NumericUpDown6, ComboBox2 and TextBox14 are enabled decides the argument's form. Each change
' handler writes to the clipboard and then shows the clipboard in TextBox15. ComboLoad fills the
' list from a "/"-separated code string, oprdelitel sets the number's precision, and PoUmolchaniu
' loads a default into the enabled controls, so the Enabled states must be set first. Codes -1, 1,
' 0, on and off are shown as fixed Russian labels and turned back into codes when copied.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Fills the enabled controls from a default value string; four Enabled combinations are
    ''' handled: number only, text only, list only, and number plus list.
    ''' </summary>
    Sub PoUmolchaniu(a)

        If NumericUpDown6.Enabled = True And ComboBox2.Enabled = False And TextBox14.Enabled = False Then
            ' Out-of-range values are ignored rather than clamped, so the spinner keeps its old
            ' value.
            If Val(a) >= NumericUpDown6.Minimum And Val(a) <= NumericUpDown6.Maximum Then NumericUpDown6.Value = Val(a)
            If InStr(LTrim(RTrim(a)), " ") = 0 Then
                Exit Sub
            End If
        End If

        If NumericUpDown6.Enabled = False And ComboBox2.Enabled = False And TextBox14.Enabled = True Then TextBox14.Text = a

        If NumericUpDown6.Enabled = False And ComboBox2.Enabled = True And TextBox14.Enabled = False Then

            Dim buffer1 = a
            If buffer1 = "" Then
                Exit Sub
            End If
            ' Any other code is left as it stands and is selected directly, so a list already
            ' holding raw items such as "2" still matches.
            If LTrim(RTrim(UCase(a))) = UCase("-1") Then buffer1 = "Всегда"
            If LTrim(RTrim(UCase(a))) = UCase("1") Then buffer1 = "Включить"
            If LTrim(RTrim(UCase(a))) = UCase("0") Then buffer1 = "Выключить"
            If LTrim(RTrim(UCase(a))) = UCase("on") Then buffer1 = "Да"
            If LTrim(RTrim(UCase(a))) = UCase("off") Then buffer1 = "Нет"
            If buffer1 <> "" Then ComboBox2.SelectedItem = buffer1


        End If

        If NumericUpDown6.Enabled = True And ComboBox2.Enabled = True And TextBox14.Enabled = False Then

            Dim buffer1 = LTrim(RTrim(a))
            If buffer1 = "" Then
                Exit Sub
            End If
            ' Everything after the first space is taken as the list value, so "5 1" selects the
            ' label for "1". A value with no space has no list part.
            If InStr(buffer1, " ") = 0 Then Exit Sub
            ' Mid starts at the space itself and the trim drops it, so "5 on" gives "on", which
            ' becomes "Да".
            Dim buffer2 = LTrim(RTrim(Mid(buffer1, InStr(buffer1, " "), Len(buffer1))))
            Dim buffer3 = buffer2
            If LTrim(RTrim(buffer2)) = "-1" Then buffer3 = "Всегда"
            If LTrim(RTrim(buffer2)) = "1" Then buffer3 = "Включить"
            If LTrim(RTrim(buffer2)) = "0" Then buffer3 = "Выключить"
            If LTrim(RTrim(UCase(buffer2))) = UCase("on") Then buffer3 = "Да"
            If LTrim(RTrim(UCase(buffer2))) = UCase("off") Then buffer3 = "Нет"
            If buffer3 <> "" Then ComboBox2.SelectedItem = buffer3
        End If

    End Sub

    ''' <summary>
    ''' Turns a "/"-separated code string into list items. For example "0/1/-1" gives "Выключить",
    ''' "Включить", "Всегда".
    ''' </summary>
    Sub ComboLoad(a)
        Dim buffer1 = a
        ComboBox2.Items.Clear()


        ' The first item is taken separately, because the loop below only adds segments that are
        ' followed by another "/".
        Dim buffer2 = Mid(a, 1, InStr(a, "/") - 1) 'слово при позиции 1 до первого /
        If buffer2 = "-1" Then buffer2 = "Всегда"
        If buffer2 = "1" Then buffer2 = "Включить"
        If buffer2 = "0" Then buffer2 = "Выключить"
        If buffer2 = "on" Then buffer2 = "Да"
        If buffer2 = "off" Then buffer2 = "Нет"
        ComboBox2.Items.Add(buffer2)

        Dim buffer3
        While InStr(buffer1, "/") <> 0  'начинать проверку если / найден    надо с начала текста и обрезать все до ПЕРВОГО / ДЛЯ НАЧАЛА
            buffer3 = Mid(buffer1, InStr(buffer1, "/") + 1, Len(buffer1))  'с первого / ставим указатель после /  и считаем до конца текста
            buffer1 = buffer3  'заменяем текст следующим от первого / и до конца

            If InStr(buffer3, "/") <> 0 Then 'проверка идет до конца от !НАЙДЕННОГО ПЕРВОГО ПОСЛЕ НАЧАЛА ДЛЯ ЭТОГО НАДО ОБРЕЗАТЬ НАЧАЛО текст до первого / и дальше это текст!  проверка до конца текста после 1 найденного /
                buffer2 = Mid(buffer1, 1, InStr(buffer1, "/") - 1) 'обрезка текста от первого / и Клал цифру следующего

                If buffer2 = "-1" Then buffer2 = "Всегда"
                If buffer2 = "1" Then buffer2 = "Включить"
                If buffer2 = "0" Then buffer2 = "Выключить"
                If buffer2 = "on" Then buffer2 = "Да"
                If buffer2 = "off" Then buffer2 = "Нет"

                ComboBox2.Items.Add(buffer2)
            End If

        End While
        ' After the loop buffer3 holds the text after the last "/", which the loop never added, so
        ' it is added here as the last item.
        buffer2 = Mid(buffer3, 1, Len(buffer3))
        If buffer2 = "-1" Then buffer2 = "Всегда"
        If buffer2 = "1" Then buffer2 = "Включить"
        If buffer2 = "0" Then buffer2 = "Выключить"
        If buffer2 = "on" Then buffer2 = "Да"
        If buffer2 = "off" Then buffer2 = "Нет"
        ComboBox2.Items.Add(buffer2)

        ' Selecting the first item raises SelectedIndexChanged, which copies that item's command
        ' to the clipboard at once.
        ComboBox2.SelectedIndex = 0
    End Sub

    Private Sub NumericUpDown6_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown6.ValueChanged

        Dim sep
        ' A negative value gets an explicit space because Str gives a negative number no leading
        ' space.
        If NumericUpDown6.Value < 0 Then
            sep = " "
        Else
            sep = ""
        End If

        If NumericUpDown6.Enabled = True Then
            ' Str gives non-negative numbers a leading space and negatives a "-", so sep adds a
            ' space only for negatives. Value 5 gives "cmd 5" and value -1 gives "cmd -1". Str
            ' always writes "." as the decimal point.
            My.Computer.Clipboard.SetText(Koomandskons + sep + Str(NumericUpDown6.Value))
        End If

        If ComboBox2.Enabled = True And NumericUpDown6.Enabled = True Then
            ' With both controls enabled, the list's handler replaces the text copied just above
            ' with the number and the list item's code, for example "cmd 5,1".
            ComboBox2_SelectedIndexChanged(sender, e)
        End If

        TextBox15.Text = My.Computer.Clipboard.GetText
    End Sub

    ''' <summary>
    ''' The list's labels are turned back into codes before copying. Any other item is copied as its
    ''' own text.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

        Dim sep
        If NumericUpDown6.Value < 0 Then
            sep = " "
        Else
            sep = ""
        End If

        If ComboBox2.Enabled = True Then
            Dim buffer1
            Dim buffer2 = ComboBox2.Items(ComboBox2.SelectedIndex)
            buffer1 = ComboBox2.Items(ComboBox2.SelectedIndex)
            If buffer1 = "Всегда" Then buffer2 = "-1"
            If buffer1 = "Включить" Then buffer2 = "1"
            If buffer1 = "Выключить" Then buffer2 = "0"
            If buffer1 = "Да" Then buffer2 = "on"
            If buffer1 = "Нет" Then buffer2 = "off"

            My.Computer.Clipboard.SetText(Koomandskons + " " + buffer2)
        End If

        If ComboBox2.Enabled = True And NumericUpDown6.Enabled = True Then

            Dim buffer1
            Dim buffer2 = ComboBox2.Items(ComboBox2.SelectedIndex)
            buffer1 = ComboBox2.Items(ComboBox2.SelectedIndex)

            If buffer1 = "Всегда" Then buffer2 = "-1"
            If buffer1 = "Включить" Then buffer2 = "1"
            If buffer1 = "Выключить" Then buffer2 = "0"
            If buffer1 = "Да" Then buffer2 = "on"
            If buffer1 = "Нет" Then buffer2 = "off"

            ' This replaces the text copied by the first block, so with both controls enabled only
            ' the "number,code" form stays on the clipboard.
            My.Computer.Clipboard.SetText(Koomandskons + sep + Str(NumericUpDown6.Value) + "," + buffer2)
        End If

        TextBox15.Text = My.Computer.Clipboard.GetText
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        ' The text is copied as typed, with one space after the command.
        My.Computer.Clipboard.SetText(Koomandskons + " " + TextBox14.Text)
        TextBox15.Text = My.Computer.Clipboard.GetText
    End Sub

    ''' <summary>
    ''' Sets the spinner's precision from the digits after the first "." in d. For example "0.25"
    ''' has two digits, so it gets 2 decimal places and a step of 0.01.
    ''' </summary>
    Sub oprdelitel(d)

        If InStr(d, ".") = 0 Then
            NumericUpDown6.DecimalPlaces = 0
            NumericUpDown6.Increment = 1
        Else

            Dim buffer1 = Len(Mid(d, InStr(d, ".") + 1, Len(d)))


            ' Five or more decimal digits match no case, so the previous precision and step are
            ' kept.
            Select Case buffer1
                Case 1
                    NumericUpDown6.DecimalPlaces = 1
                    NumericUpDown6.Increment = 0.1
                Case 2
                    NumericUpDown6.DecimalPlaces = 2
                    NumericUpDown6.Increment = 0.01
                Case 3
                    NumericUpDown6.DecimalPlaces = 3
                    NumericUpDown6.Increment = 0.001
                Case 4
                    NumericUpDown6.DecimalPlaces = 4
                    NumericUpDown6.Increment = 0.0001
            End Select

        End If

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Places Form6 just under Button27 with zero height. It is shown and hidden at once, so it
        ' is not left visible when the form loads.
        Form6.Top = Me.Top + Button27.Top + 100
        Form6.Left = Me.Left + Button27.Left + 2
        Form6.Width = 150
        Form6.Height = 0
        Form6.Visible = True
        Form6.Visible = False
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click

        Dim rR
        Dim g
        Dim b
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            rR = ColorDialog1.Color.R
            g = ColorDialog1.Color.G
            b = ColorDialog1.Color.B
            TextBox16.ForeColor = ColorDialog1.Color

            ' LTrim removes the leading space Str puts before each channel. For example, red 255,
            ' green 0, blue 128 gives "%c[1,255,0,128]".
            TextBox16.Text = "%c[1," + LTrim(Str(rR)) + "," + LTrim(Str(g)) + "," + LTrim(Str(b)) + "]"
            ' Setting Text above already copies through TextBox16_TextChanged, so this repeats
            ' that copy.
            My.Computer.Clipboard.SetText(TextBox16.Text)

        End If

    End Sub


    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        ' The clipboard takes no empty text, so clearing the box copies nothing.
        If TextBox16.Text <> "" Then My.Computer.Clipboard.SetText(TextBox16.Text)
    End Sub


    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click

        Dim rR
        Dim g
        Dim b
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            rR = ColorDialog1.Color.R
            g = ColorDialog1.Color.G
            b = ColorDialog1.Color.B
            TextBox11.ForeColor = ColorDialog1.Color

            ColorPravila = "%c[1," + LTrim(Str(rR)) + "," + LTrim(Str(g)) + "," + LTrim(Str(b)) + "]"
            ' White clears the prefix, so white rules text is stored with no colour code.
            If rR = 255 And g = 255 And b = 255 Then ColorPravila = ""
        End If

        ' The limit is recalculated even if the dialog is cancelled. A 15-character prefix such as
        ' "%c[1,255,0,128]" leaves 245 characters for the rules.
        TextBox11.MaxLength = 260 - Len(ColorPravila)
        GroupBox26.Text = "Правила сервера: " + LTrim(Str(260 - Len(ColorPravila) - Len(TextBox11.Text))) + " символов осталось"
    End Sub


    ''' <summary>
    ''' Splits a stored rules string into its colour prefix and its text, then restores the colour,
    ''' length limit and counter.
    ''' </summary>
    Sub PravileEdit(a)
        If a = "" Then
            Exit Sub
        End If
        ' A "%" is taken to mean a prefix, and the split is at the first "]". For
        ' "%c[1,255,0,0]Hello" the prefix is "%c[1,255,0,0]" and the text is "Hello". Without a
        ' "]" the prefix is empty and the whole string stays as text.
        If InStr(a, "%") <> 0 Then 'Есть цвет
            ServerRules = Mid(a, InStr(a, "]") + 1, Len(a))
            ColorPravila = Mid(a, 1, InStr(a, "]"))
        Else
            ServerRules = a
            ColorPravila = ""
            TextBox11.ForeColor = Color.White
        End If

        TextBox11.Text = ServerRules

        PravileColor(ColorPravila)
        TextBox11.MaxLength = 260 - Len(ColorPravila)
        ' The counter subtracts both the prefix and the text from 260. For the example above that
        ' is 260 - 13 - 5 = 242.
        GroupBox26.Text = "Правила сервера: " + LTrim(Str(260 - Len(ColorPravila) - Len(TextBox11.Text))) + " символов осталось"

    End Sub
End Class
