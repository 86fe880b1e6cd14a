
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program from its own start (My.Application) on a UI thread, once for all tests, and runs
''' test code on that thread, where the forms' default instances are the program's own.
''' </summary>
Module App
    Private main As Form
    Private ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    ''' <summary>The game folders the tests make, under tests/ and out of git.</summary>
    Public ReadOnly Games As String = Path.Combine(Repo, "tests", "games")
    ''' <summary>Form1 right after the first start (no folders saved) and after a start with folders.</summary>
    Public FirstTitle As String, FirstPage As Integer, SavedStartLine As String

    Sub Start()
        Static started As Boolean
        If started Then Exit Sub
        started = True
        Dim uiThread As New Thread(Sub() WindowsApplication6.My.MyApplication.Main(New String() {}))
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        Until(Function() Application.OpenForms("Form1") IsNot Nothing)
        main = Application.OpenForms("Form1")
        ' Before the tests' domain unloads, the UI thread is parked in managed code, where it can be
        ' stopped; stopped inside a paint it can hang the unload.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                           main.BeginInvoke(New Action(Sub() Thread.Sleep(Timeout.Infinite)))
                                                           Thread.Sleep(500)
                                                       End Sub
        Until(Function() Ui(Function() Form1.actives = 1))
        Ui(Sub()
               FirstTitle = F1.Text
               FirstPage = F1.TabControl1.SelectedIndex
           End Sub)
        SetFolders(NewGame())
        Restart()
        SavedStartLine = Ui(Function() F1.TextBox1.Text)
    End Sub

    ''' <summary>Form1's default instance; only on the UI thread.</summary>
    ReadOnly Property F1 As Form1
        Get
            Return WindowsApplication6.My.MyProject.Forms.Form1
        End Get
    End Property

    Function Ui(Of T)(f As Func(Of T)) As T
        Start()
        Return main.Invoke(f)
    End Function

    Sub Ui(a As Action)
        Start()
        main.Invoke(a)
    End Sub

    Sub Until(cond As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim sw = Stopwatch.StartNew()
        Do Until cond()
            If sw.Elapsed.TotalSeconds > seconds Then Throw New TimeoutException()
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>A new game folder laid out by stubs/make-game.sh.</summary>
    Function NewGame() As String
        Dim p = Process.Start(New ProcessStartInfo("sh", """" & Path.Combine(Repo, "stubs", "make-game.sh") & """ " & Path.Combine(Games, Guid.NewGuid().ToString("N").Substring(0, 8))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim dir = p.StandardOutput.ReadToEnd().Trim()
        p.WaitForExit()
        Return dir
    End Function

    ''' <summary>The folder boxes as Button4 fills them for this game folder (saved settings).</summary>
    Sub SetFolders(game As String)
        Ui(Sub()
               F1.TextBox5.Text = game & "\bin"
               F1.TextBox9.Text = game & "\mp"
               F1.TextBox7.Text = game & "\bin\stalker_ccs.exe"
               F1.TextBox8.Text = game & "\bin\xrsace2_1510.exe"
               F1.TextBox6.Text = game & "/userdata\Screenshots"
               F1.TextBox22.Text = game & "/userdata"
           End Sub)
    End Sub

    ''' <summary>A game folder in use, with Form1 started on it in tdm.</summary>
    Function UseGame() As String
        Dim game = NewGame()
        ResetControls()
        SetFolders(game)
        Restart()
        Return game
    End Function

    ''' <summary>Puts Form1's option controls back as a new window has them, so no test leaves its
    ''' settings to the next one.</summary>
    Sub ResetControls()
        Ui(Sub()
               Using fresh As New Form1()
                   Dim all As New List(Of Control) From {fresh}
                   For i = 0 To Integer.MaxValue
                       If i >= all.Count Then Exit For
                       all.AddRange(all(i).Controls.Cast(Of Control)())
                   Next
                   For Each c As Object In all.Skip(1)
                       ' The folders stay.
                       If String.IsNullOrEmpty(c.Name) OrElse {"TextBox5", "TextBox6", "TextBox7", "TextBox8", "TextBox9", "TextBox22"}.Contains(c.Name) Then Continue For
                       Dim live As Object = F1.Controls.Find(c.Name, True)(0)
                       live.Enabled = c.Enabled
                       If TypeOf c Is TrackBar OrElse TypeOf c Is NumericUpDown Then live.Minimum = c.Minimum : live.Maximum = c.Maximum : live.Value = c.Value
                       If TypeOf c Is CheckBox OrElse TypeOf c Is RadioButton Then live.Checked = c.Checked
                       If TypeOf c Is TextBox OrElse TypeOf c Is GroupBox Then live.Text = c.Text
                       If TypeOf c Is DomainUpDown Then live.SelectedIndex = c.SelectedIndex
                   Next
               End Using
           End Sub)
    End Sub

    ''' <summary>Starts Form1 over: its Activated handler runs the start-up again.</summary>
    Sub Restart()
        Ui(Sub()
               F1.Text = "STALKER ADMIN v1.25"
               Form1.actives = 0
           End Sub)
        ' Another window takes the focus and gives it back; a slow window manager may need a second try.
        For attempt = 1 To 5
            Ui(Sub() WindowsApplication6.My.MyProject.Forms.Form3.Show())
            Thread.Sleep(300 * attempt)
            Ui(Sub()
                   WindowsApplication6.My.MyProject.Forms.Form3.Hide()
                   F1.Activate()
               End Sub)
            Try
                Until(Function() Ui(Function() Form1.actives = 1), 4)
                Exit Sub
            Catch ex As TimeoutException
            End Try
        Next
        Throw New TimeoutException("Form1 was not activated again")
    End Sub

    ''' <summary>A user's move of the slider: its value, then its Scroll event.</summary>
    Sub Scroll(tb As TrackBar, value As Integer)
        tb.Value = value
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tb, {EventArgs.Empty})
    End Sub

    Function Clip() As String
        Return Ui(Function() My.Computer.Clipboard.GetText())
    End Function

    Function Settings(game As String) As String
        Dim f = Path.Combine(game, "userdata", "all_server_settings.ltx")
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    ''' <summary>Ends the stand-ins a test started, and Form1's tracking of them.</summary>
    Sub StopAll()
        For Each p In Process.GetProcesses()
            Try
                If p.ProcessName.Contains("xrEngine") OrElse p.MainModule.FileName.StartsWith(Games) Then p.Kill()
            Catch
            End Try
        Next
        Ui(Sub() Click(F1.Button11))
    End Sub
End Module

''' <summary>Answers the modal dialog a click opens, with xdotool, once it has the focus.</summary>
Module Dialogs
    Function Answer(ParamArray commands As String()) As Thread
        Dim start = Xdo("getactivewindow")
        Dim t As New Thread(Sub()
                                Try
                                    App.Until(Function() Xdo("getactivewindow") <> start, 10)
                                    Thread.Sleep(500)
                                    For Each c In commands
                                        Xdo(c)
                                        Thread.Sleep(200)
                                    Next
                                Catch ex As TimeoutException
                                End Try
                            End Sub)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Function Xdo(args As String) As String
        Dim p = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim out = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return out.Trim()
    End Function

    ''' <summary>Clicks the button on Form1 with the answers given for the dialog it opens.</summary>
    Sub ClickAnswering(b As Func(Of Control), ParamArray commands As String())
        Dim t = Answer(commands)
        Ui(Sub() Click(b()))
        t.Join()
    End Sub

    ''' <summary>Shows the button's page, as a user would, and clicks it.</summary>
    Sub Click(b As Control)
        Dim p = b.Parent
        Do While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        Loop
        CType(b, Button).PerformClick()
    End Sub
End Module
