''' <summary>
''' Shows one picture file, picked by Form1, in a window with two buttons below it that step back
''' and forward through Form1's pictures. Each activation and each resize lays out the picture box
''' and buttons from the window size, then reloads the picture through picLoad, which reads
''' Form1.ListImage and Form1's checkboxes. Closing the window clears Form1's list, stops its timer
''' and unticks CheckBox34. The buttons only change Form1.PictureIndex and call Form1.LoadSkreen.
''' </summary>
Public Class Form2
    Dim frameHeight
    Dim frameWidth
    Private Sub Form2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Fixed margins are subtracted from the outer window size so the picture and buttons fit
        ' inside the borders.
        frameHeight = 38: frameWidth = 16
        Me.SizeFromClientSize(Me.Size)

if Form1.CheckBox33.Checked=True Then
PictureBox1.BackgroundImageLayout = ImageLayout.Zoom
Else

PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
end if
        Button1.Height = 40
        Button2.Height = 40
        PictureBox1.Left = 0
        PictureBox1.Top = 0
        PictureBox1.Width = Me.Size.Width - frameWidth
        ' With a window 600 tall, the picture is 600-40-40 = 520 high and the buttons start at
        ' 600-38-40 = 522, just below it.
        PictureBox1.Height = Me.Size.Height - 40 - Button1.Height
        Button1.Left = 0
        Button2.Left = (Me.Size.Width - 2) / 2
        Button1.Top = Me.Size.Height - frameHeight - Button1.Height
        Button2.Top = Me.Size.Height - frameHeight - Button1.Height
        Button1.Left = 0
        ' This overrides the Button2.Left set above. With a window 800 wide, the picture is 784
        ' wide, each button is 392 wide, and Button2 starts at 392.
        Button2.Left = PictureBox1.Width / 2
        Button1.Width = PictureBox1.Width / 2
        Button2.Width = PictureBox1.Width / 2
picLoad()
    End Sub

    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.CheckBox34.Checked = False
        Form1.Timer1.Enabled = False
        Form1.ListBox1.Items.Clear()
        ' This releases the last picture shown.
        If PictureBox1.BackgroundImage IsNot Nothing Then PictureBox1.BackgroundImage.Dispose()
        Me.Visible = False
        Me.Enabled = False

    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    End Sub
    ''' <summary>
    ''' Resizing repeats the Activated layout so the buttons stay under the picture, then reloads
    ''' the file at the new size.
    ''' </summary>
    Private Sub Form2_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
   
        If Form1.CheckBox33.Checked = True Then
            PictureBox1.BackgroundImageLayout = ImageLayout.Zoom
        Else

            PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
        End If
        Button1.Height = 40
        Button2.Height = 40
        PictureBox1.Left = 0
        PictureBox1.Top = 0
        PictureBox1.Width = Me.Size.Width - frameWidth
        PictureBox1.Height = Me.Size.Height - 40 - Button1.Height
        Button1.Left = 0
        Button2.Left = (Me.Size.Width - 2) / 2
        Button1.Top = Me.Size.Height - frameHeight - Button1.Height
        Button2.Top = Me.Size.Height - frameHeight - Button1.Height
        Button1.Left = 0
        Button2.Left = PictureBox1.Width / 2
        Button1.Width = PictureBox1.Width / 2
        Button2.Width = PictureBox1.Width / 2
        picLoad()
    End Sub
    Sub picLoad()


        If Form1.CheckBox33.Checked = True Then
            PictureBox1.BackgroundImageLayout = ImageLayout.Zoom
        Else

            PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
        End If
        ' If the file is missing, the previous picture and title stay in place.
        If My.Computer.FileSystem.FileExists(Form1.ListImage) = False Then Exit Sub
        If Form1.CheckBox32.Checked = True Then
            ' The title is the file name minus its last four characters, which drops an extension
            ' such as ".jpg".
            Me.Text = Mid(My.Computer.FileSystem.GetName(Form1.ListImage), 1, Len(My.Computer.FileSystem.GetName(Form1.ListImage)) - 4)
        Else
            Me.Text = ""
        End If


        ' Read through the file system, which also takes the backslash paths built from TextBox6.
        Dim img = Image.FromStream(New IO.MemoryStream(My.Computer.FileSystem.ReadAllBytes(Form1.ListImage)))
        ' The picture shown so far is released before the new one takes its place.
        If PictureBox1.BackgroundImage IsNot Nothing Then PictureBox1.BackgroundImage.Dispose()
        PictureBox1.BackgroundImage = img
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' The range of PictureIndex is not checked here and is left to Form1.
        Form1.PictureIndex -= 1
        Form1.LoadSkreen()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Form1.PictureIndex += 1
        Form1.LoadSkreen()
    End Sub

End Class
