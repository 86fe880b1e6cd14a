' Keeps ListBox1 in step with the .jpg files at the top level of the folder in TextBox6 and, once
' it has caught up, sends later arrivals to Form2.picLoad through the shared ListImage and
' PictureIndex. The server buttons each set CommandServ and then call VervUpr, which puts it on
' the clipboard. The friendly-fire trackbar builds an "ffire=" string and either sends a command
' through VervUpr or calls bat, depending on ProcessUser.
Imports System.Net.NetworkInformation
Imports Microsoft.Win32
Imports System.IO
Imports System.IO.Compression

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim ProcessUser, CommandServ, KeyEnter As Object
    Public Shared ListImage, PictureIndex As Object
    Dim ListCaughtUp, ffire As Object

    Friend WithEvents TrackBar7 As System.Windows.Forms.TrackBar

    Public Sub listFileStart()
        Dim rs, AllNames, listed As Object
        Dim entry As Object
        Dim i, z As Object
        If Not My.Computer.FileSystem.DirectoryExists(TextBox6.Text) Then

            Exit Sub
        End If
        ' Only counts are compared, so equal counts count as caught up and the method returns at
        ' once.
        rs = My.Computer.FileSystem.GetFiles(TextBox6.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg").Count
        ' ListCaughtUp becomes 1 only once the list matches the folder. Files found before that are
        ' just listed, and only later arrivals are shown in the viewer.
        If rs = ListBox1.Items.Count Then
            ListCaughtUp = 1
            Exit Sub
        End If
        ' The folder is listed again for each index i, and its name is then searched for in the
        ' list.
        For i = 0 To rs - 1
            listed = 0
            ' With an empty list this loop does not run, listed stays 0, and every file is added.
            For z = 0 To ListBox1.Items.Count - 1
                AllNames = My.Computer.FileSystem.GetFiles(TextBox6.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")(i)
                entry = My.Computer.FileSystem.GetName(AllNames)
                If ListBox1.Items(z) = entry Then
                    listed = 1
                End If
            Next
            If listed = 0 Then
                AllNames = My.Computer.FileSystem.GetFiles(TextBox6.Text, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")(i)
                entry = My.Computer.FileSystem.GetName(AllNames)
                ListBox1.Items.Add(entry)
                ' With CheckBox31 checked the newest entry is shown. Otherwise PictureIndex keeps
                ' its last value and that entry is reloaded.
                If ListCaughtUp = 1 Then
                    If CheckBox31.Checked Then
                        PictureIndex = ListBox1.Items.Count - 1
                    End If
                    ListImage = TextBox6.Text + "\" + ListBox1.Items(PictureIndex)
                    ' Setting SelectedIndex raises SelectedIndexChanged, which also loads the
                    ' picture when CheckBox34 is checked.
                    ListBox1.SelectedIndex = PictureIndex
                    Form2.picLoad()

                End If
            End If
        Next
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Picking a list entry only opens it while CheckBox34 is checked.
        If Not CheckBox34.Checked Then Exit Sub
        PictureIndex = ListBox1.SelectedIndex
        ListImage = TextBox6.Text + "\" + ListBox1.Items(PictureIndex)
        Form2.picLoad()
    End Sub


#Region "ServerMaster"
    Sub VervUpr()
        ' Callers must set CommandServ first, because this copies whatever it holds at the time.
        My.Computer.Clipboard.SetText(CommandServ + KeyEnter)

    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        CommandServ = "ra screenshot_all"
        VervUpr()

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        CommandServ = "sv_votestop"
        VervUpr()

    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        CommandServ = "g_restart"
        VervUpr()

    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        CommandServ = "g_restart_fast"
        VervUpr()

    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        CommandServ = "sv_listplayers"
        VervUpr()

    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        CommandServ = "sv_listmaps"
        VervUpr()

    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        CommandServ = "sv_prevmap"
        VervUpr()

    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        CommandServ = "sv_nextmap"
        VervUpr()

    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        CommandServ = "g_swapteams"
        VervUpr()

    End Sub
    Private Sub TrackBar7_Scroll(sender As Object, e As EventArgs) Handles TrackBar7.Scroll
        If TrackBar7.Value > 0 Then GroupBox16.Text = "Повреждение своих " + LTrim(Str(TrackBar7.Value * 10)) + "%"
        ' The value is scaled by a tenth, so 5 gives a "50%" title and ffire "0.5". Str gives "1"
        ' and "2" for 10 and 20, so those two values are forced to "1.0" and "2.0" below.
        ffire = LTrim(Str(TrackBar7.Value / 10))
        If TrackBar7.Value = 0 Then
            ffire = "0.0"
            GroupBox16.Text = "Без повреждений "
        End If
        If TrackBar7.Value = 10 Then ffire = "1.0"
        If TrackBar7.Value = 20 Then ffire = "2.0"
        ffire = "ffire=" + ffire
        ' When ProcessUser is nonzero the unscaled value is sent, for example "sv_friendlyfire 5".
        ' Otherwise bat is called once ffire is complete.
        If ProcessUser <> 0 Then
            CommandServ = "sv_friendlyfire " + LTrim(Str(TrackBar7.Value))
            VervUpr()
        Else
            bat()
        End If


    End Sub

#End Region

End Class
