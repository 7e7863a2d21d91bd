' Stand-in, not part of the suite (see README, stubs/): the programs it starts that are not here.
Imports System.IO

''' <summary>
''' Stand-in for the suite's programs that are not in this repository (eventlogsmgr, USBmgr,
''' PWRmgr, Updatemgr, ScrBlkLock, SysSfesc, Sysqkstp, lsnsdedit) and for explorer.exe. It is built
''' once and copied under each of those names, and acts by the name it was started as: every copy
''' records its start and arguments in Eventlog\started.txt; eventlogsmgr keeps the event log;
''' USBmgr and PWRmgr give the start-up manager their ready signal. The others do nothing more.
''' </summary>
Module Stub
    Function AppFile(name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>Copies started together write at once: each takes the file's lock, then appends.</summary>
    Sub AppendLine(file As String, text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using log As New FileStream(file, FileMode.OpenOrCreate, FileAccess.Write, FileShare.ReadWrite)
            Do
                Try
                    log.Lock(0, 1)
                    Exit Do
                Catch ex As IOException
                    Threading.Thread.Sleep(5)
                End Try
            Loop
            Dim line As Byte() = System.Text.Encoding.UTF8.GetBytes(Now.ToString("yyyy-MM-dd HH:mm:ss ") & text & vbLf)
            log.Seek(0, SeekOrigin.End)
            log.Write(line, 0, line.Length)
        End Using
    End Sub

    Sub Main(args As String())
        Dim name As String = Path.GetFileName(Application.ExecutablePath.Replace("\", "/"))
        AppendLine(AppFile("Eventlog/started.txt"), Trim(name & " " & Join(args, " ")))
        Select Case name
            Case "eventlogsmgr.exe"
                If args.Length > 0 AndAlso args(0) = "StartCkr" Then
                    If System.IO.File.Exists(AppFile("Eventlog/eventlog.txt")) Then Console.Write(System.IO.File.ReadAllText(AppFile("Eventlog/eventlog.txt")))
                Else
                    AppendLine(AppFile("Eventlog/eventlog.txt"), Join(args, " "))
                End If
            Case "fentevex.USBmgr.exe"
                System.IO.File.WriteAllText(AppFile("liveport/USBmgr_alwNEXTkey.dll"), "1")
            Case "PWRmgr.exe"
                System.IO.File.WriteAllText(AppFile("liveport/PWRmgr_alwNEXTkey.dll"), "1")
        End Select
    End Sub
End Module
