Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the suite's programs as they run: from the app folder (Application.StartupPath, where
''' the runner sits beside the built programs), each form's own My.Application given its command
''' line, and the WinForms message loop pumped on the test's thread.
''' </summary>
Module App
    Function AppPath(relative As String) As String
        Return Path.Combine(Application.StartupPath, relative.Replace("\", "/"))
    End Function

    Function ReadData(relative As String) As String
        Return If(File.Exists(AppPath(relative)), File.ReadAllText(AppPath(relative)), "")
    End Function

    Sub WriteData(relative As String, text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(AppPath(relative)))
        File.WriteAllText(AppPath(relative), text)
    End Sub

    ''' <summary>The event log that eventlogsmgr keeps, and the starts that the stand-ins record.</summary>
    Function EventLog() As String
        Return ReadData("Eventlog\eventlog.txt")
    End Function

    Function Started() As String
        Return ReadData("Eventlog\started.txt")
    End Function

    Sub ClearLogs()
        File.Delete(AppPath("Eventlog\eventlog.txt"))
        File.Delete(AppPath("Eventlog\started.txt"))
    End Sub

    Sub SetCommandLine(application As Object, ParamArray args() As String)
        application.GetType().GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .SetValue(application, New ReadOnlyCollection(Of String)(args))
    End Sub

    Function PumpUntil(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
        Return condition()
    End Function

    Sub Tick(timer As Windows.Forms.Timer)
        GetType(Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(timer, {EventArgs.Empty})
    End Sub

    ''' <summary>A click on a control, as the user's click raises it.</summary>
    Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Closes each message box that opens while it runs, keeping the boxes' titles.</summary>
    Function CloseMessageBoxes(owner As Form) As List(Of String)
        Dim titles As New List(Of String)
        Dim closer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If box.Modal Then titles.Add(box.Text) : box.Close()
                                    Next
                                End Sub
        AddHandler owner.Disposed, Sub() closer.Dispose()
        closer.Start()
        Return titles
    End Function

    ''' <summary>Starts a program of the app folder as the programs start each other.</summary>
    Function StartExe(exe As String, Optional args As String = "") As Process
        Return Process.Start(New ProcessStartInfo(AppPath(exe), args) With {.UseShellExecute = False, .WorkingDirectory = Application.StartupPath})
    End Function

    ''' <summary>The processes started from the app folder whose command line holds the text.</summary>
    Function Running(commandLine As String) As Integer()
        Dim found As New List(Of Integer)
        For Each dir As String In Directory.GetDirectories("/proc")
            Dim pid As Integer
            If Integer.TryParse(Path.GetFileName(dir), pid) AndAlso pid <> Process.GetCurrentProcess().Id Then
                Try
                    Dim cmd As String = File.ReadAllText(dir & "/cmdline").Replace(ChrW(0), " ")
                    If cmd.Contains(Application.StartupPath) AndAlso cmd.Contains(commandLine) Then found.Add(pid)
                Catch ex As IOException
                End Try
            End If
        Next
        Return found.ToArray()
    End Function

    ''' <summary>Ends what a test's programs started, so that no window outlives its test.</summary>
    Sub EndStartedPrograms()
        For Each pid As Integer In Running("")
            Try
                Process.GetProcessById(pid).Kill()
            Catch ex As ArgumentException
            End Try
        Next
    End Sub
End Module
