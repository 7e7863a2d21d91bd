' Stand-in, not part of the suite (see README, stubs/): Windows Script Host's WScript.Shell.
Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Stand-in for Windows Script Host's WScript.Shell, which CreateObject("Wscript.shell") finds by
''' its ProgId: the members the settings windows call. There is no cmd.exe here, so Run only
''' records the command in Eventlog\started.txt.
''' </summary>
<ComVisible(True), ProgId("WScript.Shell")>
Public Class WshShell
    ''' <summary>The user's home folder (HOME) followed by \ and the folder's name.</summary>
    Public ReadOnly Property SpecialFolders(folder As String) As String
        Get
            Return Environment.GetEnvironmentVariable("HOME") & "\" & folder
        End Get
    End Property

    Public Function CreateShortcut(pathName As String) As WshShortcut
        Return New WshShortcut With {.FullName = pathName}
    End Function

    Public Function Run(command As String, Optional windowStyle As Integer = 1, Optional waitOnReturn As Boolean = False) As Integer
        AppendLine(AppFile("Eventlog/started.txt"), "WScript.Shell.Run " & command)
        Return 0
    End Function
End Class

''' <summary>A shortcut file: Save writes its target path to the file, making its folders.</summary>
Public Class WshShortcut
    Public Property FullName As String
    Public Property TargetPath As String

    Public Sub Save()
        Dim file As String = FullName.Replace("\", "/")
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        System.IO.File.WriteAllText(file, TargetPath)
    End Sub
End Class
