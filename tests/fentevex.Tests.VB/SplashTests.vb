Imports System.IO
Imports fentevex.load

Public Class SplashTests
    <Fact>
    Sub StatusFollowsTextFileThenFadesOutOnStopKey()
        WriteData("liveport\eacloadtext.dll", "启动系统")
        ' The stop key is deleted so that it is absent until the end of the test writes it, when
        ' the splash is expected to dispose.
        File.Delete(AppPath("liveport\eacload_STOPkey.dll"))
        SetCommandLine(Global.fentevex.load.My.Application, "alwstart")
        Dim splash As New eacload()
        splash.Show()
        Assert.True(PumpUntil(Function() splash.loadtext.Text = "启动系统"))
        WriteData("liveport\eacloadtext.dll", "启动更新")
        Assert.True(PumpUntil(Function() splash.loadtext.Text = "启动更新"))
        ' While the file is missing, the last text stays.
        File.Delete(AppPath("liveport\eacloadtext.dll"))
        ' Ticking the refresh timer here makes the check below fall after a refresh has run
        ' against the missing file.
        Tick(splash.loadtextrefresh)
        Assert.Equal("启动更新", splash.loadtext.Text)
        ' The same text is written back, so the opacity wait does not depend on the text changing.
        WriteData("liveport\eacloadtext.dll", "启动更新")
        Assert.True(PumpUntil(Function() splash.Opacity = 1))
        Assert.False(splash.IsDisposed)

        ' A fresh timestamp is written as the stop key.
        WriteData("liveport\eacload_STOPkey.dll", Now.ToString())
        Assert.True(PumpUntil(Function() splash.IsDisposed))
    End Sub

    <Fact>
    Sub ClosesAtOnceWithoutAlwstart()
        ' Without the alwstart argument, the program is expected to exit on its own within 20000
        ' ms.
        Dim p As Process = StartExe("fentevex.load.exe")
        Assert.True(p.WaitForExit(20000))
    End Sub
End Class
