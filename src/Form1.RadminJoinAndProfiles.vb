' Writes the remote-admin entry file radmin.ltx from two text boxes. It starts the game client
' with a connect command line built from user.ltx and the form. It also saves and lists named
' profile folders, each holding copies of the server's settings files. Every handler works under
' the folder in TextBox22 and does nothing while that box is empty. The launch handler shares
' ProcessGame with BlockOnGame and BlockOffGame, so a client that is still running is brought to
' the front instead of being started a second time. The profile save ends by calling ProfileLoad,
' so ComboBox3 lists the new folder at once.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Player name passed as /Name= on launch, taken from user.ltx each time Button21 is clicked.
    ''' </summary>
    Dim nickGamer
    ''' <summary>
    ''' portcl is expected to hold a whole "portcl=NNNN" text, not just the number; see the slicing
    ''' in Button21_Click.
    ''' </summary>
    Public Shared portcl, portsv, portgs

    ''' <summary>
    ''' TextBox8 is the executable path that must exist before a launch, and TextBox5 is the working
    ''' directory for it. TextBox17 and TextBox18 form the key=value entry in radmin.ltx. CheckBox37
    ''' selects the TextBox8 executable. TextBox20 names a profile, and ComboBox3 lists the saved
    ''' profiles.
    ''' </summary>
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox

    Private Sub TextBox17_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox17.TextChanged
        If TextBox22.Text = "" Then Exit Sub
        ' Nothing is written unless actives is 1.
        If actives = 1 Then
            Dim dataTextBox As Object, fileusr
            dataTextBox = TextBox17.Text
            If InStr(dataTextBox, "=") <> 0 Or InStr(dataTextBox, "/") <> 0 Or InStr(dataTextBox, "\") <> 0 Or InStr(dataTextBox, "[") <> 0 Or InStr(dataTextBox, "]") <> 0 Or InStr(dataTextBox, "{") <> 0 Or InStr(dataTextBox, "}") <> 0 Then
                dataTextBox = ""
            End If
            If dataTextBox = "" Then
                dataTextBox = "Radmin"
            End If
            fileusr = TextBox22.Text & "\radmin.ltx"
            If TextBox17.Text <> "" And TextBox18.Text <> "" Then
                ' OpenMode.Output truncates the file, so radmin.ltx always ends up with exactly
                ' one section and one entry. Each keystroke rewrites it, and nothing is written
                ' until both boxes are non-empty.
                FileOpen(4, fileusr, OpenMode.Output)
                PrintLine(4, "[radmins]")
                PrintLine(4, TextBox17.Text & "=" & TextBox18.Text)
                FileClose(4)
                statusrezult = TextBox17.Text & " " & TextBox18.Text
                statusworld("ra login ", True)
            End If
        End If
    End Sub

    Private Sub TextBox18_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox18.TextChanged
        If TextBox22.Text = "" Then Exit Sub
        If actives = 1 Then
            Dim dataTextBox As Object, fileusr
            dataTextBox = LTrim(RTrim(TextBox18.Text))
            If InStr(dataTextBox, "=") <> 0 Or InStr(dataTextBox, "/") <> 0 Or InStr(dataTextBox, "\") <> 0 Or InStr(dataTextBox, "[") <> 0 Or InStr(dataTextBox, "]") <> 0 Or InStr(dataTextBox, "{") <> 0 Or InStr(dataTextBox, "}") <> 0 Then
                dataTextBox = ""
            End If
            fileusr = TextBox22.Text & "\radmin.ltx"
            If TextBox17.Text <> "" And TextBox18.Text <> "" Then
                ' Writes the same content as TextBox17's handler, so editing either box gives the
                ' same file.
                FileOpen(9, fileusr, OpenMode.Output)
                PrintLine(9, "[radmins]")
                PrintLine(9, TextBox17.Text & "=" & TextBox18.Text)
                FileClose(9)
                ' statusworld receives the entry as "key value" through the shared statusrezult,
                ' which must be set first.
                statusrezult = TextBox17.Text & " " & TextBox18.Text
                statusworld("ra login ", True)
            Else
            End If
        End If
    End Sub

    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        If TextBox22.Text = "" Then Exit Sub
        Dim fileusr, port, rez
        Dim filepath
        If My.Computer.FileSystem.FileExists(TextBox22.Text & "\user.ltx") Then
            FileOpen(2, TextBox22.Text & "\user.ltx", OpenMode.Input)
            ' First pass: lines are lowercased, and "mm_net_srv_name " is 16 characters, so Mid
            ' from 17 gives the value. "mm_net_srv_name bob" gives "bob".
            Do Until EOF(2)
                rez = LCase(LineInput(2))
                fileusr = rez
                If InStr(fileusr, "mm_net_srv_name ") Then
                    If Len(rez) > 17 Then
                        nickGamer = LTrim(RTrim(Mid(rez, 17, Len(rez))))
                    End If
                End If
            Loop
            FileClose(2)
        End If
        filepath = TextBox22.Text & "\user.ltx"
        If My.Computer.FileSystem.FileExists(filepath) Then
            FileOpen(2, filepath, OpenMode.Input)
            ' Second pass: any line containing "name " in any case overwrites nickGamer with the
            ' text after it, keeping the original case. "mm_net_srv_name Bob" matches at 12, and
            ' 12+5=17 gives "Bob". The last matching line wins over the first pass.
            Do Until EOF(2)
                fileusr = LineInput(2)
                Dim filesearch = UCase(fileusr)
                If InStr(filesearch, UCase("name ")) Then
                    nickGamer = Mid(fileusr, InStr(UCase(fileusr), UCase("name ")) + 5, Len(fileusr))
                End If
            Loop
            FileClose(2)
        End If
        ' With no portcl, 5445 is used. Otherwise the seven characters of "portcl=" are skipped, so
        ' "portcl=5447" gives "5447".
        If portcl = "" Then
            port = LTrim(Str(5445))
        Else
            port = LTrim(Mid(portcl, 8, Len(portcl)))
        End If
        rez = " -fsltx ..\fsgame.ltx -start client(" & Label26.Text & "/port=" & port & "/Name=" & nickGamer & ")"
        ' When CheckBox37 is checked but TextBox8 is empty, no executable is prefixed. The
        ' FileExists check below then stops the launch anyway.
        If CheckBox37.Checked And Not (TextBox8.Text = "") Then rez = TextBox8.Text + rez
        If Not (CheckBox37.Checked) Then rez = "xrEngine.exe" + rez
        ' Errors are collected in Err instead of thrown. A non-zero ProcessGame is treated as a
        ' running client: if AppActivate succeeds the handler stops there, and if it fails the
        ' game state is switched off and a fresh launch is attempted.
        On Error Resume Next
        If Not (ProcessGame = 0) Then
            AppActivate(ProcessGame)
            If Err.Number <> 0 Then
                BlockOffGame()
            Else
                Exit Sub
            End If
        End If
        ' Clears the AppActivate failure so it isn't taken for a launch failure below.
        Err.Clear()
        If My.Computer.FileSystem.FileExists(TextBox8.Text) Then
            ' The working directory makes the relative "..\fsgame.ltx" and a bare "xrEngine.exe"
            ' resolve against TextBox5.
            My.Computer.FileSystem.CurrentDirectory = TextBox5.Text
            ' Shell returns the new process id, which later clicks use for AppActivate.
            ProcessGame = Shell(rez, AppWinStyle.NormalFocus)
        End If
        ' Without the TextBox8 path nothing was started, and the state stays as it is.
        If Err.Number <> 0 Then
            BlockOffGame()
            MsgBox(Err.Description)
        ElseIf ProcessGame <> 0 Then
            BlockOnGame()
        End If
    End Sub

    Private Sub Button25_Click(sender As System.Object, e As System.EventArgs) Handles Button25.Click
        If TextBox22.Text = "" Then Exit Sub
        Dim answer, iniName, iniPath, settingsfile, radminfile, maprotfile, bat_old
        ' The profile name is locked while saving and unlocked again on each exit below.
        TextBox20.ReadOnly = True
        iniName = ""
        iniPath = ""
        ' When the file in TextBox7 exists, it is saved first so the .ini copied below is current.
        If My.Computer.FileSystem.FileExists(TextBox7.Text) Then
            SaveIniKontroler()
            ' Replaces the last four characters with ".ini", so "server.cfg" becomes "server.ini".
            ' iniName keeps only the file name.
            iniPath = Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini"
            iniName = My.Computer.FileSystem.GetName(Mid(TextBox7.Text, 1, Len(TextBox7.Text) - 4) & ".ini")
        End If
        SaveBat()
        settingsfile = TextBox22.Text & "\all_server_settings.ltx"
        radminfile = TextBox22.Text & "\radmin.ltx"
        maprotfile = TextBox22.Text & "\maprot_list.ltx"
        bat_old = TextBox5.Text & "\Сервак.bat"
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text & "\AdminProfile") = False Then
            My.Computer.FileSystem.CreateDirectory(TextBox22.Text & "\AdminProfile")
        End If
        If TextBox20.Text = "" Then
            MsgBox("Укажите имя профиля")
            TextBox20.ReadOnly = False
            Exit Sub
        End If
' After a confirmed replace, the folder is deleted and control jumps back here. It is now absent,
' so the flow goes on to modR2 and recreates it.
modR1:
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text & "\AdminProfile\" & TextBox20.Text) = False Then
            GoTo modR2
        Else
            answer = MsgBox("Такой профиль уже существует. Заменить?", vbYesNo)
            If answer = vbYes Then
                My.Computer.FileSystem.DeleteDirectory(TextBox22.Text & "\AdminProfile\" + (TextBox20.Text), FileIO.DeleteDirectoryOption.DeleteAllContents)
                GoTo modR1
            End If
            If answer = vbNo Then
                TextBox20.ReadOnly = False
                Exit Sub
            End If
            GoTo modR3
        End If
modR2:
        My.Computer.FileSystem.CreateDirectory(TextBox22.Text & "\AdminProfile\" + (TextBox20.Text))
        ' Each source file is copied only if it exists, with ".profile" appended, so radmin.ltx is
        ' stored as radmin.ltx.profile.
        If iniPath <> "" Then
            If My.Computer.FileSystem.FileExists(iniPath) And iniName <> "" Then
                My.Computer.FileSystem.CopyFile(iniPath, TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\" & iniName + ".profile")
            End If
        End If
        If My.Computer.FileSystem.FileExists(settingsfile) Then
            My.Computer.FileSystem.CopyFile(settingsfile, TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\" & "all_server_settings.ltx" & ".profile")
        End If
        If My.Computer.FileSystem.FileExists(radminfile) Then
            My.Computer.FileSystem.CopyFile(radminfile, TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\" & "radmin.ltx" & ".profile")
        End If
        If My.Computer.FileSystem.FileExists(maprotfile) Then
            My.Computer.FileSystem.CopyFile(maprotfile, TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\" & "maprot_list.ltx" & ".profile")
        End If
        If My.Computer.FileSystem.FileExists(bat_old) Then
            My.Computer.FileSystem.CopyFile(bat_old, TextBox22.Text & "\AdminProfile\" & TextBox20.Text & "\" & "Сервак.bat" & ".profile")
        End If
' Shared exit: unlocks the name box and refreshes the profile list.
modR3:
        TextBox20.ReadOnly = False
        ProfileLoad()
    End Sub

    Sub ProfileLoad()
        Dim folderName, filepath, i
        If My.Computer.FileSystem.DirectoryExists(TextBox22.Text & "\AdminProfile") = True Then
            filepath = TextBox22.Text & "\AdminProfile"
            ComboBox3.Items.Clear()
            ' GetDirectories is re-enumerated on every pass, so the list and the count are read
            ' from the disk several times.
            For i = 0 To My.Computer.FileSystem.GetDirectories(filepath).Count - 1
                ' Strips the parent path plus its backslash. For "C:\s\AdminProfile" (17
                ' characters), Mid from 19 of "C:\s\AdminProfile\duel" gives "duel".
                folderName = Mid(My.Computer.FileSystem.GetDirectories(filepath).Item(i), Len(filepath & "\") + 1, Len(My.Computer.FileSystem.GetDirectories(filepath).Item(i)))
                ComboBox3.Items.Add(folderName)
            Next
        Else
            ' A missing AdminProfile folder leaves the combo empty instead of stale.
            ComboBox3.Items.Clear()
        End If
    End Sub

End Class
