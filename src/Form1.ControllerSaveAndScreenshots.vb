' Keeps a server settings file and a screenshot folder in step with the form. SaveIniKontroler
' copies the .ini next to the TextBox7 path line by line, putting current values into known keys,
' and then swaps the copy in. Button10 deletes .ltx files under the TextBox6 folder and either
' deletes .jpg files or moves them into a dated folder. CheckBox34 starts or stops a slideshow.
' Starting resets PictureIndex and ListCaughtUp, enables Timer1 and Form2, and calls LoadSkreen,
' which refreshes ListBox1 through listFileStart, wraps PictureIndex and passes the chosen path to
' Form2.picLoad.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox49 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Declared without a type, so it is an Object. SetTimeBan reads this many entries of fultime,
    ''' starting at index 1.
    ''' </summary>
    Dim BanTimeCount
    ''' <summary>
    ''' Written immediately before ServerRules on the ServerRules= line, with no separator between
    ''' them.
    ''' </summary>
    Dim ColorPravila

    Public Sub SaveIniKontroler()
        Dim line, banTimes, ff As Object, kk, a, reasonLine, reason As Object
        ' The last four characters of TextBox7 are swapped for an extension, so "C:\srv\game.exe"
        ' gives "C:\srv\game.ini". A text shorter than four characters makes Mid throw.
        Dim iniFile = Mid(Me.TextBox7.Text, 1, Len(Me.TextBox7.Text) - 4) & ".ini"
        Dim newIniFile = Mid(Me.TextBox7.Text, 1, Len(Me.TextBox7.Text) - 4) & ".xxx"
        ' The new settings are written to a separate file, and the original is replaced only after
        ' both files are closed. The original is opened first, so a missing one leaves none open.
        FileOpen(1, iniFile, OpenMode.Input)
        FileOpen(2, newIniFile, OpenMode.Output)

        ' Keys are matched case-insensitively anywhere in the line, not only at its start. Any
        ' line that mentions a key anywhere is therefore replaced as a whole.
        Do While Not EOF(1)
            line = LineInput(1)
            If InStr(LCase(line), LCase("ServerRules=")) <> 0 Then
                line = "ServerRules=" + ColorPravila + ServerRules
            End If
            If InStr(LCase(line), LCase("InitialMoney=")) <> 0 Then
                ' Str puts a leading space before a non-negative number, which LTrim removes, so
                ' 500 gives "InitialMoney=500".
                line = "InitialMoney=" & LTrim(Str(InitialMoney))
            End If
            If InStr(LCase(line), LCase("FreezeTime=")) <> 0 Then
                line = "FreezeTime=" & LTrim(Str(FreezeTime))
            End If
            If InStr(LCase(line), LCase("DisableRename=")) <> 0 Then
                line = "DisableRename=" & LTrim(Str(DisableRename))
            End If
            If InStr(LCase(line), LCase("AutoCheckEnable=")) <> 0 Then
                line = "AutoCheckEnable=" & LTrim(Str(AutoCheckEnable))
            End If
            If InStr(LCase(line), LCase("HighlightClients=")) <> 0 Then
                line = "HighlightClients=" & LTrim(Str(HighlightClients))
            End If
            If InStr(LCase(line), LCase("ForceAntiCheat=")) <> 0 Then
                line = "ForceAntiCheat=" & LTrim(Str(ForceAntiCheat))
            End If
            If InStr(LCase(line), LCase("ActivateRules=")) <> 0 Then
                line = "ActivateRules=" & LTrim(Str(ActivateRules))
            End If
            If InStr(LCase(line), LCase("StrongSync=")) <> 0 Then
                line = "StrongSync=" & LTrim(Str(StrongSync))
            End If
            If InStr(LCase(line), LCase("DenyObject=")) <> 0 Then
                ' The first and last characters of DenyObject are dropped, so "xabcx" is written
                ' as "abc". The value needs at least two characters.
                line = "DenyObject=" & Mid(DenyObject, 2, Len(DenyObject) - 2)
            End If
            If InStr(LCase(line), LCase("SetTimeBan=")) <> 0 Then
                banTimes = ""
                ' Joins fultime(1) to fultime(BanTimeCount) with slashes, so 60 and 120 give
                ' "60/120". Index 0 is not used.
                For ff = 1 To BanTimeCount
                    banTimes = banTimes + LTrim(Str(fultime(ff))) + "/"

                Next
                ' Removes the trailing slash left by the loop.
                If Len(banTimes) > 0 Then
                    banTimes = Mid(banTimes, 1, Len(banTimes) - 1)
                End If
                ' With BanTimeCount at zero nothing is collected, and the default list is written
                ' instead.
                If banTimes = "" Then
                    banTimes = "60/120/1440"
                End If
                line = "SetTimeBan=" + banTimes
            End If
            ' When CheckBox58 is checked, the MapItem1= line is replaced by rows 1 to mapip of
            ' MapControler. Every old MapItem line, MapItem1 included, is then skipped. A file
            ' with no MapItem1= line gets no map items at all, which differs from kick reasons.
            If Me.CheckBox58.Checked = True Then
                If InStr(LCase(line), LCase("MapItem1=")) <> 0 Then
                    For kk = 1 To (mapip)
                        ' For row 3 with columns "a" and "b", this gives "MapItem3=a/b 1.0".
                        a = "MapItem" + LTrim(RTrim(Str(kk))) + "=" + MapControler(kk, 0) + "/" + MapControler(kk, 1) + " 1.0"
                        PrintLine(2, a)
                    Next
                End If
                If InStr(LCase(line), LCase("MapItem")) <> 0 Then
                    GoTo mimo
                End If
            End If

            ' Kick reasons are always rewritten, numbered from 1 in ListBox3 order. An empty list
            ' removes all of them; a file without them gets them at its end, below.
            If InStr(LCase(line), LCase("KickReason1=")) <> 0 Then
                For reason = 0 To Me.ListBox3.Items.Count - 1
                    ' Items are joined with +, so a list item that is not a string depends on
                    ' late-bound conversion.
                    reasonLine = "KickReason" + LTrim(Str(reason + 1)) + "=" + Me.ListBox3.Items(reason)
                    PrintLine(2, reasonLine)
                Next
            End If
            ' Old KickReason lines are skipped. The label leads past the PrintLine.
            If InStr(LCase(line), LCase("KickReason")) <> 0 Then
                GoTo mimo
            End If

            ' Every line that neither skip rule catches is copied, whether it was replaced above
            ' or not.
            PrintLine(2, line)
mimo:
        Loop
        ' reason is still unset when the file had no KickReason1= line to write the reasons at.
        If IsNothing(reason) Then
            For reason = 0 To Me.ListBox3.Items.Count - 1
                PrintLine(2, "KickReason" + LTrim(Str(reason + 1)) + "=" + Me.ListBox3.Items(reason))
            Next
        End If
        FileClose(1)
        FileClose(2)
        ' Between Kill and Rename no .ini exists. If Rename fails, only the .xxx copy remains.
        Kill(iniFile)
        Rename(newIniFile, iniFile)


    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Every step below runs only when the TextBox6 folder exists when the button is clicked.
        If My.Computer.FileSystem.DirectoryExists(Me.TextBox6.Text) Then
        Dim s
        Dim a
        Dim foundFile As String
            s = MsgBox("Вы точно хотите удалить все из папки " & Me.TextBox6.Text, MsgBoxStyle.YesNo)
            'на ошибку не обращать внимания
            On Error Resume Next
            If s = MsgBoxResult.Yes Then
                'закрываем форму фуллскрин
                Form2.Dispose()
                'проходим по всем файлам с расширением *ltx и удаляем их
                ' (through FileIO.FileSystem, as in Timer2_Tick, for Mono)
                a = Me.TextBox6.Text
                ' проверяем существует ли папка (directoryexist)
                If My.Computer.FileSystem.DirectoryExists(a) Then
                    ' The search covers all subfolders, so .ltx files in nested folders are
                    ' deleted too.
                    If My.Computer.FileSystem.GetFiles(a, FileIO.SearchOption.SearchAllSubDirectories, "*.ltx").Count > 0 Then
                        For Each foundFile In My.Computer.FileSystem.GetFiles(a, FileIO.SearchOption.SearchAllSubDirectories, "*.ltx")
                            FileIO.FileSystem.DeleteFile(foundFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                        Next
                    End If
                    If My.Computer.FileSystem.GetFiles(a, FileIO.SearchOption.SearchAllSubDirectories, "*.jpg").Count > 0 Then
                        'если отмечено то переносим в другую папку
                        If Me.CheckBox49.Checked = False Then
                            For Each foundFile In My.Computer.FileSystem.GetFiles(a, FileIO.SearchOption.SearchAllSubDirectories, "*.jpg")
                                FileIO.FileSystem.DeleteFile(foundFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                                'либо удаляем
                            Next
                        Else
                            Dim target
                            Dim allFolder = Me.TextBox22.Text & "\screenshotsAll"
                            ' Date.Today is turned into text in the current culture's short date
                            ' format, so the folder name depends on the machine's locale.
                            Dim dayFolder = Me.TextBox22.Text & "\screenshotsAll\" & Date.Today
                            'проверяем существует ли папка (directoryexist)
                            If Not My.Computer.FileSystem.DirectoryExists(allFolder) Then
                                My.Computer.FileSystem.CreateDirectory(allFolder)
                                If Not My.Computer.FileSystem.DirectoryExists(dayFolder) Then
                                    My.Computer.FileSystem.CreateDirectory(dayFolder)
                                End If
                            Else
                                If Not My.Computer.FileSystem.DirectoryExists(dayFolder) Then
                                    My.Computer.FileSystem.CreateDirectory(dayFolder)
                                End If

                            End If

                            For Each foundFile In My.Computer.FileSystem.GetFiles(a, FileIO.SearchOption.SearchAllSubDirectories, "*.jpg")
                                target = dayFolder & "\" & My.Computer.FileSystem.GetName(foundFile)
                                ' All shots land flat in the folder for today. With overwrite set
                                ' to True, a file with the same name from another subfolder or an
                                ' earlier move that day replaces the older one.
                                My.Computer.FileSystem.MoveFile(foundFile, target, True)
                            Next foundFile
                        End If
                    End If
                Else
                End If
            Else
            End If
        End If
    End Sub

    '-------------------------------------------
    Private Sub CheckBox34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox34.CheckedChanged
        'включение авто слайдшоу
        If Me.CheckBox34.Checked = True Then
            ' Clearing the box here raises CheckedChanged again, and that run takes the Else
            ' branch. A missing folder or one without .jpg files therefore also resets the list
            ' and hides Form2.
            If My.Computer.FileSystem.DirectoryExists(Me.TextBox6.Text) = False Then
                Me.CheckBox34.Checked = False
            Else
                Dim shots = My.Computer.FileSystem.GetFiles(Me.TextBox6.Text, FileIO.SearchOption.SearchAllSubDirectories, "*.jpg").Count
                If shots < 1 Then
                    Me.CheckBox34.Checked = False
                Else
                    ' State is reset before Timer1 and LoadSkreen run, so the slideshow starts at
                    ' the first file in the list.
                    ListCaughtUp = 0
                    PictureIndex = 0
                    Form2.Enabled = True
                    Timer1.Enabled = True
                    Form2.Visible = True
                    LoadSkreen()
                End If
            End If
        Else
            ListCaughtUp = 0
            Me.ListBox1.Items.Clear()
            Timer1.Enabled = False
            Form2.Visible = False
            Form2.Enabled = False
        End If
    End Sub
    Private Sub CheckBox33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox33.CheckedChanged
        ' CheckBox33 only reloads the picture while the slideshow is running.
        If Me.CheckBox34.Checked = True Then
            Form2.picLoad()
        End If

    End Sub
    Sub LoadSkreen()

        ' проверяем существует ли папка (directoryexist)
        If My.Computer.FileSystem.DirectoryExists(Me.TextBox6.Text) = False Then
        Else

            Call listFileStart()

            ' With an empty list the method leaves PictureIndex, TextBox13 and Form2 untouched.
            If Me.ListBox1.Items.Count < 1 Then Exit Sub

            ' PictureIndex wraps around: with five files, 5 becomes 0 and -1 becomes 4.
            If PictureIndex > Me.ListBox1.Items.Count - 1 Then PictureIndex = 0
            If PictureIndex < 0 Then PictureIndex = Me.ListBox1.Items.Count - 1

            ' ListBox1 entries are joined to TextBox6 as names relative to that folder.
            ListImage = Me.TextBox6.Text + "\" + Me.ListBox1.Items(PictureIndex)

            Me.TextBox13.Text = ListImage

            ' Keeps the list selection on the file that Form2.picLoad is about to show.
            Me.ListBox1.SelectedIndex = PictureIndex


            Form2.picLoad()

        End If

    End Sub


    ''' <summary>
    ''' Timer1 runs only between CheckBox34 being checked and unchecked, since only that handler
    ''' switches it on and off.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The tick only refreshes the file list and does not change PictureIndex.
        Call listFileStart()   'обновляем список файлов в папке

    End Sub


End Class
