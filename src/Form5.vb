''' <summary>
''' The map rotation: ListBox1 holds the maps of the mp folder (Form1.MpRefresh), ListBox2 the
''' rotation read from maprot_list.ltx (Form1.loadmaps).
''' </summary>
Public Class Form5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedIndex >= 0 Then ListBox2.Items.Add(ListBox1.SelectedItem)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox2.SelectedIndex >= 0 Then ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
    End Sub

    ''' <summary>
    ''' One "sv_addmap NAME/ver=VER" line per rotation entry, in order, as loadmaps reads them.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Form1.TextBox22.Text = "" Then Exit Sub
        FileOpen(5, Form1.TextBox22.Text & "\maprot_list.ltx", OpenMode.Output)
        For Each item In ListBox2.Items
            PrintLine(5, "sv_addmap " + item + "/ver=" + Form1.MapInfo(item, "ver"))
        Next
        FileClose(5)
    End Sub

    Private Sub Form5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Form1 reuses the form, so it is only hidden, with the rotation emptied.
        e.Cancel = True
        ListBox2.Items.Clear()
        Hide()
    End Sub
End Class
