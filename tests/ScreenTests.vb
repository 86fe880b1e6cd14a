''' <summary>The screenshots folder: the viewer (Form2) and its clean-up.</summary>
Public Class ScreenTests
    ''' <summary>
    ''' Writes an 8 by 8 bitmap in JPEG format so the viewer has a real image to decode.
    ''' </summary>
    Private Shared Sub Jpeg(file As String)
        Using b As New Drawing.Bitmap(8, 8)
            b.Save(file, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    <Fact>
    Sub Viewer()
        Dim game = UseGame()
        Dim shots = game & "/userdata/Screenshots"
        Jpeg(shots & "/a.jpg") : Jpeg(shots & "/b.jpg")
        Dim viewer = Function() WindowsApplication6.My.MyProject.Forms.Form2
        Ui(Sub()
               ' Checking CheckBox34 opens Form2 on the first file in ListBox1, titled with its
               ' name without the extension.
               F1.CheckBox31.Checked = True : F1.CheckBox32.Checked = True
               F1.CheckBox34.Checked = True
               Assert.True(viewer().Visible)
               Dim files = F1.ListBox1.Items.Cast(Of String)().Select(Function(f) Path.GetFileNameWithoutExtension(f)).ToArray()
               Assert.Equal({"a", "b"}, files.OrderBy(Function(f) f))
               Assert.Equal(files(0), viewer().Text)
               Dim shown = viewer().PictureBox1.BackgroundImage
               ' Button2 steps forward and leaves the replaced image unusable, so reading its
               ' Width throws. From b it wraps to a, and Button1 steps back, wrapping from a to b.
               viewer().Button2.PerformClick() : Assert.Equal(files(1), viewer().Text)
               Assert.ThrowsAny(Of Exception)(Function() shown.Width)
               viewer().Button2.PerformClick() : Assert.Equal(files(0), viewer().Text)
               viewer().Button1.PerformClick() : Assert.Equal(files(1), viewer().Text)
               ' CheckBox33 gives Zoom when checked and Stretch when clear.
               F1.CheckBox33.Checked = False : Assert.Equal(ImageLayout.Stretch, viewer().PictureBox1.BackgroundImageLayout)
               F1.CheckBox33.Checked = True : Assert.Equal(ImageLayout.Zoom, viewer().PictureBox1.BackgroundImageLayout)
           End Sub)
        Thread.Sleep(1500)
        Jpeg(shots & "/c.jpg")
        ' A shot written while the viewer is open is shown without any click, with the title
        ' following to c.
        Until(Function() Ui(Function() viewer().Text = "c"))
        Ui(Sub()
               viewer().Close()
               ' Closing the viewer unchecks CheckBox34, stops Timer1 and empties ListBox1.
               Assert.False(F1.CheckBox34.Checked)
               Assert.False(F1.Timer1.Enabled)
               Assert.Empty(F1.ListBox1.Items)
           End Sub)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Sub ClearTheScreenshotsFolder(keep As Boolean)
        Dim game = UseGame()
        Dim shots = game & "/userdata/Screenshots"
        For Each f In {"a.ltx", "a.jpg"}
            File.WriteAllText(shots & "/" & f, "x")
        Next
        Ui(Sub() F1.CheckBox49.Checked = keep)
        ' Button10 empties the folder of both file types. Only with CheckBox49 checked is the jpg
        ' first kept under screenshotsAll, in a folder named by CStr(Today), the current culture's
        ' short date.
        ClickAnswering(Function() F1.Button10, "key Return")
        Assert.Empty(Directory.GetFiles(shots))
        Assert.Equal(keep, File.Exists(game & "/userdata\screenshotsAll\" & CStr(Today) & "\a.jpg"))
    End Sub
End Class
