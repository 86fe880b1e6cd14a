''' <summary>
''' The network panel under Form1.Button27: the client's address and name, the three ports, the
''' ping limit and the restart-after-crash switch.
''' </summary>
Public Class Form6

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Form1.localhost = TextBox1.Text
        Form1.bat()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Form1.nick = TextBox2.Text
        Form1.bat()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Form1.portsv = "portsv=" + LTrim(Str(NumericUpDown1.Value))
        Form1.bat()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        ' As in LoadNastroiki, a port of 1 or less means none, and the other two ports go with it.
        NumericUpDown1.Enabled = NumericUpDown2.Value > 1
        NumericUpDown3.Enabled = NumericUpDown2.Value > 1
        If NumericUpDown2.Value > 1 Then
            Form1.portgs = "portgs=" + LTrim(Str(NumericUpDown2.Value))
            Form1.portsv = "portsv=" + LTrim(Str(NumericUpDown1.Value))
            Form1.portcl = "portcl=" + LTrim(Str(NumericUpDown3.Value))
        Else
            Form1.portgs = "portgs=-1" : Form1.portsv = "" : Form1.portcl = ""
        End If
        Form1.bat()
    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        Form1.portcl = "portcl=" + LTrim(Str(NumericUpDown3.Value))
        Form1.bat()
    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
        ' Like Form1's other world settings, this is saved only after the start-up load.
        If Form1.actives <> 1 Then Exit Sub
        Form1.statusrezult = LTrim(Str(NumericUpDown4.Value))
        Form1.statusworld("sv_max_ping_limit ", True)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Form1 reuses the panel, so it is only hidden.
        Hide()
    End Sub
End Class
