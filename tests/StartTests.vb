''' <summary>
''' Checks what the first start shows and saves: the title, page index 4 and the default launch line
''' built from the controls' starting values. It then checks, across a Restart, how the screenshots
''' path decides the user-data box.
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartsWithTitleAndFolderPageThenBuildsTheDefaultLine()
        App.Start()
        Assert.Equal("STALKER  ADMIN v1.25", App.FirstTitle)
        Assert.Equal(4, App.FirstPage)
        Assert.Equal("dedicated\xrEngine.exe -i -nosound -silent_error_mode -fsltx ..\fsgame.ltx -ltx ..\user.ltx -$sv_status -start server(mp_firestation/tdm/ver=1.0/battleye=1/estime=9:00/etimef=0.0/public=1/hname=Belravia+1000000/timelimit=0/vote=1/maxplayers=18/warmup=0/fraglimit=0/ffire=1.0/spectrmds=15/portgs=5446/portsv=5445) client(localhost/portcl=5447/Name=Admin)", App.SavedStartLine)
        ' A screenshots folder whose path has no "screenshots" in it leaves the user-data folder unset.
        Dim game = NewGame()
        SetFolders(game)
        Ui(Sub()
               F1.TextBox22.Text = "" : F1.TextBox6.Text = game & "/pics"
           End Sub)
        Restart()
        Ui(Sub() Assert.Equal("", F1.TextBox22.Text))
    End Sub
End Class
