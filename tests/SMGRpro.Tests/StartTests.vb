Public Class StartTests

    Public Sub New()
        Init()
    End Sub

    <Fact>
    Public Sub ApplicationShowsTheSplashScreenWhileItCreatesTheMainForm()
        Dim app As New SMGRpro.My.MyApplication
        CallPrivate(app, "OnCreateSplashScreen")
        CallPrivate(app, "OnCreateMainForm")
        Assert.IsType(Of MainForm)(app.GetType().GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(app))

        Dim splash As SplashScreen = Assert.IsType(Of SplashScreen)(app.SplashScreen)
        splash.Show()
        ' Title, version and copyright come from the project file.
        Dim program As Reflection.Assembly = GetType(MainForm).Assembly
        Dim v As Version = program.GetName().Version
        Assert.Equal("Advanced Task- and StartUp-Manager", splash.ApplicationTitle.Text)
        Assert.Equal("Version " & v.Major & "." & v.Minor & "." & v.Build & "." & v.Revision, splash.Version.Text)
        Assert.Equal(program.GetCustomAttributes(GetType(Reflection.AssemblyCopyrightAttribute), False).Cast(Of Reflection.AssemblyCopyrightAttribute).Single.Copyright, splash.Copyright.Text)
        Assert.StartsWith("Copyright", splash.Copyright.Text)
        ' The progress bar grows by one bar each tick of its timer.
        Dim until As DateTime = DateTime.Now.AddSeconds(3)
        ' Pumps messages so the splash timer can tick, but stops after three seconds so a stalled
        ' timer fails the next assertion instead of hanging.
        While splash.lblAction.Text = "|" AndAlso DateTime.Now < until
            Application.DoEvents()
        End While
        Assert.Equal("||", splash.lblAction.Text)
        splash.Close()
    End Sub

End Class
