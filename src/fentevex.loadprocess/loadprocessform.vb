' A hidden tray form runs the program's startup as a state machine, one step per mainprocess tick,
' with ProcessNUM choosing the step. A normal start launches fentevex.getdpi.exe,
' fentevex.USBmgr.exe and PWRmgr.exe in turn, and waits after each launch until a file's
' last-write time changes. It then shows the tray icon, starts every .exe in the run folder and
' turns on the hourly update check. When Load sets UpdateYN, steps 20 and 21 run instead; they
' install staged files from the Update folder and start a new instance. An error that reaches L0
' enables wrong_to_dispose, which starts recovery processes and disposes the form.
Imports System.Threading

Public Class loadprocessform


    ''' <summary>
    ''' Read when the form is constructed, so a missing eacloadtext.dll makes construction throw.
    ''' Step 21 writes this text back after replacing it with status messages.
    ''' </summary>
    Public defastr As String = IO.File.ReadAllText(Application.StartupPath & "\liveport\eacloadtext.dll")
    ''' <summary>
    ''' Current step: 0 is first, 1 to 9 are the normal start, 20 and 21 are the update, and 100 is
    ''' the end. Steps 10 to 19 do nothing, so the timer would keep ticking there.
    ''' </summary>
    Public ProcessNUM As Integer = 0
    Public appsysLJ As String = Application.StartupPath & "\lib\sys"
    Public appuserLJ As String = Application.StartupPath & "\lib\user"
    Public startwait As Integer = 0
    Public startcheckYES As Boolean
    Public startcheckNO As Boolean

    Public appexeLJ As String = Application.StartupPath
    Public stoprun As Boolean = True
    ''' <summary>
    ''' Each of these holds a file's last-write time, taken just before a helper is launched and
    ''' compared in the next step.
    ''' </summary>
    Public dpidocactm As Date
    Public USBmgrdocactm As Date
    Public PWRmgrdocactm As Date
    Public Updatemgrtm As Date
    Private Sub loadprocessform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure, such as a missing UpdateSWH.dll, skips the rest of Load without a message.
        On Error GoTo L0
        IO.File.WriteAllText(Application.StartupPath & "\liveport\WrongTimes.dll", "1")
        If IO.File.ReadAllText(Application.StartupPath & "\liveport\UpdateSWH.dll") = "1" Then
            ' Resetting the flag to "0" makes it one-shot, so the next start is a normal one.
            IO.File.WriteAllText(Application.StartupPath & "\liveport\UpdateSWH.dll", "0")
            UpdateYN = True
        End If
        ' With no command-line arguments, indexing 0 throws and jumps to L0. Because this is the
        ' last check, nothing is skipped.
        If My.Application.CommandLineArgs(0) = "Update" Then UpdateYN = True

L0:
    End Sub
    ''' <summary>
    ''' Field initializers run at construction, before Load, so this False does not overwrite the
    ''' value Load sets.
    ''' </summary>
    Public UpdateYN As Boolean = False
    Private Sub loadprocessform_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The form never stays visible; the user reaches it only through NotifyIcon1, which step 8
        ' shows.
        Me.Hide()
    End Sub

    Private Sub 现在熄屏ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 现在熄屏ToolStripMenuItem.Click
        Process.Start(Application.StartupPath & "\ScrBlkLock.exe", "alwstart0")
    End Sub
    Private Sub Start_Updatemgr_Tick(sender As Object, e As EventArgs) Handles Start_Updatemgr.Tick
        ' Dir returns "" for a missing file, so the setting is created with "1" and automatic
        ' checks are on by default.
        If Dir(Application.StartupPath & "\lib\sys\AutoCheckUpdates.dll") = "" Then IO.File.WriteAllText(Application.StartupPath & "\lib\sys\AutoCheckUpdates.dll", "1")
        If IO.File.ReadAllText(Application.StartupPath & "\lib\sys\AutoCheckUpdates.dll") = "1" Then
            ' The timer interval is 950 ms, below one second, so the check cannot step over second
            ' 0 of minute 0. It can tick twice within that second, so a start less than a second
            ' ago is not repeated.
            If Now.Minute = 0 And Now.Second = 0 And Now.Subtract(Updatemgrtm).TotalSeconds > 1 Then
                Updatemgrtm = Now
                Process.Start(Application.StartupPath & "\Updatemgr.exe", "alwstart")
            End If
        End If
    End Sub

    Private Sub 立刻检查更新ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 立刻检查更新ToolStripMenuItem.Click
        Process.Start(Application.StartupPath & "\Updatemgr.exe", "alwstart")
    End Sub

    Private Sub 打开Eventlogs文件夹ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 打开Eventlogs文件夹ToolStripMenuItem.Click
        Process.Start("explorer.exe", Application.StartupPath & "\Eventlog")
    End Sub

    Private Sub 打开事件查看器ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 打开事件查看器ToolStripMenuItem1.Click
        Process.Start(Application.StartupPath & "\eventlogsmgr.exe", "StartCkr")
    End Sub

    Private Sub 设置ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 设置ToolStripMenuItem.Click
        Process.Start(Application.StartupPath & "\fentevex.Sysst.exe", "alwstart")
    End Sub

    Private Sub 退出ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 退出ToolStripMenuItem.Click
        Process.Start(Application.StartupPath & "\SysSfesc.exe", "alwstart")
        Thread.Sleep(200)
        Process.Start(Application.StartupPath & "\SysSfesc.exe", "alwstart")
    End Sub

    Private Sub mainprocess_Tick(sender As Object, e As EventArgs) Handles mainprocess.Tick

        ' Stays True unless the Select finishes, so a jump to L0 leaves it set and the error timer
        ' fires.
        stoprun = True
        On Error GoTo L0
        Select Case ProcessNUM
            Case 0
                Process.Start(Application.StartupPath & "\eventlogsmgr.exe", Application.ProductName & "启动系统")
                If Dir(Application.StartupPath & "\fentevex.load.exe") = "" Then
                Else
                    If UpdateYN = True Then Process.Start(Application.StartupPath & "\fentevex.load.exe", "alwstart")
                End If
                Thread.Sleep(2000)
                ProcessNUM = 1
                ' In update mode, steps 1 to 9 are skipped entirely.
                If UpdateYN = True Then ProcessNUM = 20

            Case 1
                ' Step 1 repeats on each tick until both folders are confirmed, and only then
                ' advances.
                If Dir(Application.StartupPath & "\lib\sys", FileAttribute.Directory) = "" Then
                    MkDir(Application.StartupPath & "\lib\sys")
                End If
                If Dir(Application.StartupPath & "\lib\user", FileAttribute.Directory) = "" Then
                    MkDir(Application.StartupPath & "\lib\user")
                End If
                If Dir(Application.StartupPath & "\lib\sys", FileAttribute.Directory) = "" Then
                Else
                    If Dir(Application.StartupPath & "\lib\user", FileAttribute.Directory) = "" Then
                    Else
                        ProcessNUM = 2
                    End If
                End If
            Case 2
                If Dir(appexeLJ & "\fentevex.getdpi.exe") = "" Then
                    ' Even when the executable is missing, ProcessNUM still moves to 3, while the
                    ' error timer is enabled.
                    wrong_to_dispose.Enabled = True
                Else
                    ' For a missing dpi.dll, GetLastWriteTime returns a fixed placeholder time, so
                    ' creating the file also counts as a change in step 3.
                    dpidocactm = IO.File.GetLastWriteTime(Application.StartupPath & "\lib\sys\dpi.dll")
                    Process.Start(appexeLJ & "\fentevex.getdpi.exe", "alwstart")
                End If
                ProcessNUM = 3
            Case 3
                ' Waits for fentevex.getdpi.exe to rewrite dpi.dll. The step advances only when the
                ' last-write time differs from the one taken before launch, and it stays here for
                ' as long as the time is unchanged.
                If IO.File.GetLastWriteTime(Application.StartupPath & "\lib\sys\dpi.dll") = dpidocactm Then
                Else
                    ProcessNUM = 4
                End If
            Case 4
                ' Steps 4 and 5 repeat the capture-then-wait pattern of steps 2 and 3, using
                ' USBmgr's key file.
                USBmgrdocactm = IO.File.GetLastWriteTime(Application.StartupPath & "\liveport\USBmgr_alwNEXTkey.dll")
                Process.Start(Application.StartupPath & "\fentevex.USBmgr.exe", "alwstart")
                ProcessNUM = 5
            Case 5
                If IO.File.GetLastWriteTime(Application.StartupPath & "\liveport\USBmgr_alwNEXTkey.dll") = USBmgrdocactm Then
                Else
                    ProcessNUM = 6
                End If
            Case 6
                ' Steps 6 and 7 use the same pattern for PWRmgr.
                PWRmgrdocactm = IO.File.GetLastWriteTime(Application.StartupPath & "\liveport\PWRmgr_alwNEXTkey.dll")
                Process.Start(Application.StartupPath & "\PWRmgr.exe", "alwstart")
                ProcessNUM = 7
            Case 7
                If IO.File.GetLastWriteTime(Application.StartupPath & "\liveport\PWRmgr_alwNEXTkey.dll") = PWRmgrdocactm Then
                Else
                    ProcessNUM = 8
                End If
            Case 8
                ' The current time is written as text, just as step 21 does before the restart.
                IO.File.WriteAllText(Application.StartupPath & "\liveport\eacload_STOPkey.dll", Now)
                NotifyIcon1.Visible = True
                ProcessNUM = 9
            Case 9
                Process.Start(Application.StartupPath & "\fentevex.desktopkcb.exe", "alwstart")
                Process.Start(Application.StartupPath & "\Updatemgr.exe", "alwstart")
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\run")
                    ' The extension test is case-sensitive, so ".EXE" files are not started.
                    ' GetFiles here lists only the top level of the folder.
                    If System.IO.Path.GetExtension(foundFile) = ".exe" Then
                        ' Once set, Resume Next lasts for the rest of this tick. Later start
                        ' failures are then skipped instead of reaching L0.
                        On Error Resume Next
                        Process.Start(foundFile)
                    End If
                Next
                ProcessNUM = 100

            Case 20
                ' With Resume Next, no failure in step 20 reaches L0. stoprun is then cleared and
                ' the error timer is not enabled from this step.
                On Error Resume Next
                IO.File.WriteAllText(Application.StartupPath & "\liveport\eacloadtext.dll", "启动更新")
                sender.enabled = False

                For Each foundFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Update")
                    ' A staged file whose version matches the installed one is deleted. Otherwise
                    ' (or with no installed copy) the installed copy is deleted, the staged file is
                    ' copied in, and then the staged file is removed, unless the copy failed, so that
                    ' the next update run tries it again.
                    If IO.File.Exists(Application.StartupPath & "\" & IO.Path.GetFileName(foundFile)) AndAlso FileVersionInfo.GetVersionInfo(foundFile).FileVersion = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\" & IO.Path.GetFileName(foundFile)).FileVersion Then
                        Kill(foundFile)
                    Else
                        Kill(Application.StartupPath & "\" & IO.Path.GetFileName(foundFile))
                        ' Clearing here means Err.Number below reflects only the copy. A failed
                        ' Kill, for example when there is no installed copy, is ignored.
                        Err.Clear()
                        ' Copy does not overwrite. If the installed file could not be deleted (for
                        ' example, because it is locked), this fails and the staged file is kept.
                        IO.File.Copy(foundFile, Application.StartupPath & "\" & IO.Path.GetFileName(foundFile))
                        Thread.Sleep(500)
                        If Err.Number = 0 Then Kill(foundFile)

                    End If
                Next
                ProcessNUM = 21
                ' The timer is re-enabled after ProcessNUM is set, so the next tick runs step 21.
                sender.enabled = True
            Case 21
                On Error Resume Next
                IO.File.WriteAllText(Application.StartupPath & "\liveport\eacloadtext.dll", "重启软件")
                ' The sleeps in step 21 block the UI thread for about seven seconds in total.
                Thread.Sleep(5000)
                IO.File.WriteAllText(Application.StartupPath & "\liveport\eacload_STOPkey.dll", Now)
                Process.Start(Application.StartupPath & "\eventlogsmgr.exe", Application.ProductName & "完成更新，准备重启软件")
                Thread.Sleep(2000)
                ' Restores the text read at construction, replacing the "重启软件" status message
                ' written above.
                IO.File.WriteAllText(Application.StartupPath & "\liveport\eacloadtext.dll", defastr)
                Process.Start(Application.StartupPath & "\fentevex.loadprocess.exe")
                Me.Dispose()

            Case 100
                ' Disabling the timer makes step 100 run once. The hourly update check takes over
                ' from here.
                mainprocess.Enabled = False

                Process.Start(Application.StartupPath & "\eventlogsmgr.exe", Application.ProductName & "完成启动")
                Start_Updatemgr.Enabled = True

            Case 10
            Case 11
            Case 12
            Case 13
            Case 14
            Case 15
            Case 16
            Case 17
            Case 18
            Case 19
        End Select
        stoprun = False
L0:
        ' L0 is reached both by normal fall-through, with stoprun False, and by an error jump,
        ' with stoprun True.
        If stoprun = True Then
            wrong_to_dispose.Enabled = True
        End If
    End Sub

    Private Sub csmsgbox_Tick(sender As Object, e As EventArgs) Handles csmsgbox.Tick
        ' The worker starts only when it is idle. The timer then disables itself, so each enabling
        ' gives at most one message box.
        If csmsgbox_process.IsBusy = True Then
        Else
            csmsgbox_process.RunWorkerAsync()
        End If
        csmsgbox.Enabled = False
    End Sub

    Private Sub csmsgbox_process_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles csmsgbox_process.DoWork
        ' Shown on the worker thread, so the tick that started it returns at once.
        MsgBox("测试")
    End Sub

    Private Sub wrong_to_dispose_Tick(sender As Object, e As EventArgs) Handles wrong_to_dispose.Tick
        ' Starts Sysqkstp.exe and logs a startup-error event, then disposes the form.
        Process.Start(Application.StartupPath & "\Sysqkstp.exe", "alwstart")
        Process.Start(Application.StartupPath & "\eventlogsmgr.exe", Application.ProductName & "系统启动时遇到错误")
        Me.Dispose()
        wrong_to_dispose.Enabled = False
    End Sub
End Class
