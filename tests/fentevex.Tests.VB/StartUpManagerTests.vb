Imports System.IO
Imports System.Threading
Imports fentevex.loadprocess

Public Class StartUpManagerTests
    ''' <summary>
    ''' The command line is set before the form is built and shown, so whatever the form reads from
    ''' it already holds args; with no args it is empty.
    ''' </summary>
    Private Function StartManager(ParamArray args() As String) As loadprocessform
        SetCommandLine(Global.fentevex.loadprocess.My.Application, args)
        Dim manager As New loadprocessform()
        manager.Show()
        Return manager
    End Function

    <Fact>
    Sub StartsEachPartInTurnThenSitsInTheTray()
        ClearLogs()
        ' A flag of "0" keeps the manager off the update path; the update-mode test shows that "1"
        ' turns it on.
        WriteData("liveport\UpdateSWH.dll", "0")
        ' A copy of Updatemgr.exe in run\ stands for an extra program that the manager is expected
        ' to launch from that folder.
        File.Copy(AppPath("Updatemgr.exe"), AppPath("run\extra.exe"), True)
        ' The dpi file's write time is taken first, so the later check proves the file was
        ' rewritten during this run.
        Dim dpiBefore As Date = File.GetLastWriteTime(AppPath("lib\sys\dpi.dll"))
        Dim manager As loadprocessform = StartManager()
        Try
            ' Startup counts as over once the manager has switched off its mainprocess timer,
            ' within a limit of 60.
            Assert.True(PumpUntil(Function() Not manager.mainprocess.Enabled, 60))
            Assert.True(manager.NotifyIcon1.Visible)
            Assert.True(manager.Start_Updatemgr.Enabled)
            Assert.NotEqual(dpiBefore, File.GetLastWriteTime(AppPath("lib\sys\dpi.dll")))
            ' A program in run\ keeps its records in its own folder.
            Assert.True(PumpUntil(Function() EventLog().Contains("fentevex.desktopkcb正在启动") AndAlso
                                             ReadData("run\Eventlog\started.txt").Contains("extra.exe")))
            ' The event log must keep this order: 启动系统, then the getdpi start, then 完成启动.
            Dim log As String = EventLog()
            Assert.True(log.IndexOf("启动系统") < log.IndexOf("fentevex.getdpi正在启动"))
            Assert.True(log.IndexOf("fentevex.getdpi正在启动") < log.IndexOf("完成启动"))
            ' Started holds the launched command lines, in which USBmgr must come before PWRmgr,
            ' both with alwstart.
            Dim starts As String = Started()
            Assert.True(starts.IndexOf("fentevex.USBmgr.exe alwstart") < starts.IndexOf("PWRmgr.exe alwstart"))
            Assert.Contains("Updatemgr.exe alwstart", starts)
            ' The manager leaves a non-empty stop key, which the splash test shows is what makes
            ' the splash fade out and dispose.
            Assert.NotEqual("", ReadData("liveport\eacload_STOPkey.dll"))
            Assert.False(manager.IsDisposed)
        Finally
            File.Delete(AppPath("run\extra.exe"))
            ' run\Eventlog is made by the extra program itself, so it is removed recursively to
            ' leave run\ as it was.
            Directory.Delete(AppPath("run\Eventlog"), True)
            manager.Dispose()
            ' Programs the manager launched are ended after the form is disposed, so they do not
            ' carry into the next test.
            EndStartedPrograms()
        End Try
    End Sub

    <Fact>
    Sub MissingStepProgramTakesTheErrorPath()
        ClearLogs()
        WriteData("liveport\UpdateSWH.dll", "0")
        ' Renaming getdpi.exe makes that start step fail; Finally moves it back so later tests
        ' find it.
        File.Move(AppPath("fentevex.getdpi.exe"), AppPath("fentevex.getdpi.exe.away"))
        Try
            Dim manager As loadprocessform = StartManager()
            ' On the error path the manager disposes itself instead of staying in the tray.
            Assert.True(PumpUntil(Function() manager.IsDisposed, 30))
            ' The error is logged as 系统启动时遇到错误, and Sysqkstp.exe is launched with alwstart.
            Assert.True(PumpUntil(Function() EventLog().Contains("系统启动时遇到错误") AndAlso Started().Contains("Sysqkstp.exe alwstart")))
        Finally
            File.Move(AppPath("fentevex.getdpi.exe.away"), AppPath("fentevex.getdpi.exe"))
            EndStartedPrograms()
        End Try
    End Sub

    <Fact>
    Sub UpdateModeComesFromTheArgumentOrTheFlagFile()
        WriteData("liveport\UpdateSWH.dll", "0")
        ' The "Update" argument sets UpdateYN even though the flag file says "0".
        Dim manager As loadprocessform = StartManager("Update")
        Assert.True(manager.UpdateYN)
        manager.Dispose()

        WriteData("liveport\UpdateSWH.dll", "1")
        manager = StartManager()
        Assert.True(manager.UpdateYN)
        ' A flag of "1" also sets UpdateYN, and by the time the form is shown the manager has
        ' reset the flag to "0".
        Assert.Equal("0", ReadData("liveport\UpdateSWH.dll"))
        manager.Dispose()

        ' Because the flag was reset, a plain start now stays out of update mode.
        manager = StartManager()
        Assert.False(manager.UpdateYN)
        manager.Dispose()
    End Sub

    <Fact>
    Sub UpdateInstallsStagedFilesOfAnotherVersionThenRestarts()
        ClearLogs()
        Dim splashText As String = "正在启动"
        WriteData("liveport\eacloadtext.dll", splashText)
        WriteData("liveport\UpdateSWH.dll", "0")
        ' The current stop key is saved, so the end can check that the update run wrote a new one.
        Dim stopKey As String = ReadData("liveport\eacload_STOPkey.dll")
        ' A staged file of another version replaces the installed one; one of the same version is dropped.
        File.Copy(AppPath("System.Buffers.dll"), AppPath("Update\fentevex.Sysst.WPF.exe"), True)
        File.Copy(AppPath("System.Memory.dll"), AppPath("Update\fentevex.Sysst.WPF.pdb"), True)
        ' The staged UpdateChecker.exe is a byte copy of the installed one; its bytes are kept to
        ' show that the installed file stays untouched.
        File.Copy(AppPath("fentevex.UpdateChecker.exe"), AppPath("Update\fentevex.UpdateChecker.exe"), True)
        Dim installedChecker As Byte() = File.ReadAllBytes(AppPath("fentevex.UpdateChecker.exe"))
        ' A staged file with no installed copy is installed; one whose installed copy can be neither
        ' deleted nor replaced (here an immutable one) stays staged.
        File.Copy(AppPath("System.Buffers.dll"), AppPath("Update\fentevex.extra.dll"), True)
        File.Copy(AppPath("System.Memory.dll"), AppPath("Update\fentevex.locked.dll"), True)
        File.Copy(AppPath("System.Buffers.dll"), AppPath("fentevex.locked.dll"), True)
        ' chattr +i makes the installed file immutable on Linux, so it can be neither deleted nor
        ' overwritten.
        Process.Start("chattr", "+i " & AppPath("fentevex.locked.dll")).WaitForExit()
        ' The manager blocks its own thread while it updates, so the splash text is watched from another.
        Dim shown As New List(Of String), splashSeen As Boolean, watching As Boolean = True
        Dim watcher As New Thread(Sub()
                                      Do While watching
                                          ' Shared for writing, so that this read never fails the manager's write in
                                          ' the same process.
                                          Dim text As String
                                          Using reader As New StreamReader(File.Open(AppPath("liveport\eacloadtext.dll"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                                              text = reader.ReadToEnd()
                                          End Using
                                          ' Only changes are added, so repeated reads of one text
                                          ' add nothing, and an empty read is skipped.
                                          If text <> "" AndAlso (shown.Count = 0 OrElse shown.Last() <> text) Then shown.Add(text)
                                          ' The search stops once a splash has been seen, since
                                          ' that process may exit before the watcher ends.
                                          If Not splashSeen Then splashSeen = Running("fentevex.load.exe alwstart").Length > 0
                                          Thread.Sleep(5)
                                      Loop
                                  End Sub)
        watcher.Start()
        Try
            Dim manager As loadprocessform = StartManager("Update")
            ' In update mode, the first manager is expected to dispose itself within a limit of
            ' 60.
            Assert.True(PumpUntil(Function() manager.IsDisposed, 60))
            ' The manager it starts anew logs its own 启动系统.
            Assert.True(PumpUntil(Function() EventLog().Contains("完成更新，准备重启软件") AndAlso
                                             EventLog().Split({"启动系统"}, StringSplitOptions.None).Length = 3))
            watching = False
            watcher.Join()
            Assert.True(splashSeen)
            ' The splash text must go from the starting text through 启动更新 and 重启软件 back to the
            ' starting text, with no other change.
            Assert.Equal({splashText, "启动更新", "重启软件", splashText}, shown.ToArray())
            Assert.Equal(splashText, ReadData("liveport\eacloadtext.dll"))
            Assert.NotEqual(stopKey, ReadData("liveport\eacload_STOPkey.dll"))
            ' Staged files whose bytes differed from the installed ones have replaced them.
            Assert.Equal(File.ReadAllBytes(AppPath("System.Buffers.dll")), File.ReadAllBytes(AppPath("fentevex.Sysst.WPF.exe")))
            Assert.Equal(File.ReadAllBytes(AppPath("System.Memory.dll")), File.ReadAllBytes(AppPath("fentevex.Sysst.WPF.pdb")))
            Assert.Equal(installedChecker, File.ReadAllBytes(AppPath("fentevex.UpdateChecker.exe")))
            ' fentevex.extra.dll had no installed copy, so its staged copy was installed.
            Assert.Equal(File.ReadAllBytes(AppPath("System.Buffers.dll")), File.ReadAllBytes(AppPath("fentevex.extra.dll")))
            ' The immutable file keeps its original bytes, and its staged copy is the only file
            ' left in Update.
            Assert.Equal(File.ReadAllBytes(AppPath("System.Buffers.dll")), File.ReadAllBytes(AppPath("fentevex.locked.dll")))
            Assert.Equal({AppPath("Update\fentevex.locked.dll")}, Directory.GetFiles(AppPath("Update")))
        Finally
            watching = False
            ' The immutable flag is cleared first, since the File.Delete below would fail while it
            ' is set.
            Process.Start("chattr", "-i " & AppPath("fentevex.locked.dll")).WaitForExit()
            File.Delete(AppPath("fentevex.locked.dll"))
            File.Delete(AppPath("Update\fentevex.locked.dll"))
            File.Delete(AppPath("fentevex.extra.dll"))
            EndStartedPrograms()
        End Try
    End Sub

    <Fact>
    Sub TrayMenuItemsStartTheirPrograms()
        ClearLogs()
        Dim manager As New loadprocessform()
        ' The mainprocess timer is stopped and the form is never shown, so the startup that the
        ' first test waits on does not run here.
        manager.mainprocess.Stop()
        Try
            manager.打开事件查看器ToolStripMenuItem1.PerformClick()
            manager.打开Eventlogs文件夹ToolStripMenuItem.PerformClick()
            manager.现在熄屏ToolStripMenuItem.PerformClick()
            manager.立刻检查更新ToolStripMenuItem.PerformClick()
            manager.设置ToolStripMenuItem.PerformClick()
            manager.退出ToolStripMenuItem.PerformClick()
            ' Mono's argument parsing takes the "\" before Eventlog for an escape.
            Dim expected As String() = {"eventlogsmgr.exe StartCkr", "explorer.exe " & Application.StartupPath & "Eventlog",
                                        "ScrBlkLock.exe alwstart0", "Updatemgr.exe alwstart"}
            ' Three pieces when split on "SysSfesc.exe alwstart" mean exactly two such launches;
            ' the settings item is checked through its fentevex.Sysst log line.
            Assert.True(PumpUntil(Function() expected.All(Function(line) Started().Contains(line)) AndAlso
                                             Started().Split({"SysSfesc.exe alwstart"}, StringSplitOptions.None).Length = 3 AndAlso
                                             EventLog().Contains("fentevex.Sysst打开系统设置"), 30))
        Finally
            manager.Dispose()
            EndStartedPrograms()
        End Try
    End Sub
End Class
