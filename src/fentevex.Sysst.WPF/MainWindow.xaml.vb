' A small settings window lets the user drag it by its label and keeps two check boxes in step
' with what is on disk. The label's mouse handlers share btlx, btly and alwmv: MouseDown stores an
' anchor and arms dragging, MouseMove moves the window, and MouseUp or MouseEnter disarms it.
' Loaded starts a helper, then sets the startup box from whether the Startup-folder shortcut
' exists and the other box from a flag file. Their Checked and Unchecked handlers either create or
' delete that shortcut, or write the flag and start or kill the desktop helper.
Imports System.Windows
Imports System.Windows.Input
Imports System.Threading
Imports System.IO
Public Class MainWindow
    '声明标签变量
    Public btlx As Integer
    Public btly As Integer
    ''' <summary>
    ''' True only between a press on the label and its release or re-entry, and MouseMove acts only
    ''' while it is set.
    ''' </summary>
    Public alwmv As Boolean = False
    Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
        Me.Close()

    End Sub
    Private Sub btl_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles btl.MouseDown

        ' The anchor is the pointer's offset inside the window, stored as whole numbers.
        btlx = e.GetPosition(Me).X
        btly = e.GetPosition(Me).Y '标签的坐标
        alwmv = True
    End Sub

    Private Sub btl_MouseMove(sender As Object, e As MouseEventArgs) Handles btl.MouseMove
        If alwmv = True Then
            ' Shifting the window by the change from the anchor keeps the grabbed point under the
            ' pointer: with anchor (50,10) and the pointer now at (60,12), the window moves 10
            ' right and 2 down.
            Me.Top += e.GetPosition(Me).Y - btly '绝对坐标
            Me.Left += e.GetPosition(Me).X - btlx '绝对坐标
        End If
    End Sub
    Private Sub btl_MouseUp(sender As Object, e As MouseButtonEventArgs) Handles btl.MouseUp
        alwmv = False
    End Sub
    Private Sub btl_MouseEnter(sender As Object, e As MouseEventArgs) Handles btl.MouseEnter
        ' Re-entering clears the drag, so a release missed outside the label cannot leave dragging
        ' armed.
        alwmv = False
    End Sub

    Private Sub MainWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory + "\eventlogsmgr.exe", System.AppDomain.CurrentDomain.BaseDirectory + "打开系统设置")
        If Dir(Mid(CreateObject("Wscript.shell").SpecialFolders("Desktop"), 1, Len(CreateObject("Wscript.shell").SpecialFolders("Desktop")) - 8) + "\AppData\Roaming\Microsoft\Windows\Start Menu\Programs\Startup\FENTEVEX.lnk", vbNormal) = "" Then
            Str_Wth_Win.IsChecked = False
        Else
            Str_Wth_Win.IsChecked = True

        End If

        ' The flag file must exist, or ReadAllText throws. Setting False raises no event because
        ' False is the default, and setting True would start the helper again, so its handler is
        ' removed meanwhile.
        If File.ReadAllText(System.AppDomain.CurrentDomain.BaseDirectory + "\lib\sys\kcb.showyn.dll") = "1" Then
            RemoveHandler show_lsnsd.Checked, AddressOf show_lsnsd_Checked
            show_lsnsd.IsChecked = True
            AddHandler show_lsnsd.Checked, AddressOf show_lsnsd_Checked
        Else
            show_lsnsd.IsChecked = False
        End If


    End Sub

    Private Sub Str_Wth_Win_Checked(sender As Object, e As RoutedEventArgs) Handles Str_Wth_Win.Checked
        Dim Link As Object
        Link = CreateObject("Wscript.shell")
        Dim Shortcut As Object = Link.CreateShortcut(Mid(CreateObject("Wscript.shell").SpecialFolders("Desktop"), 1, Len(CreateObject("Wscript.shell").SpecialFolders("Desktop")) - 8) + "\AppData\Roaming\Microsoft\Windows\Start Menu\Programs\Startup\FENTEVEX.lnk")
        Shortcut.TargetPath = System.AppDomain.CurrentDomain.BaseDirectory + "\fentevex.loadprocess.exe" '这里就是需要开机启动的程序文件
        Shortcut.Save()


    End Sub

    Private Sub Str_Wth_Win_Unchecked(sender As Object, e As RoutedEventArgs) Handles Str_Wth_Win.Unchecked
        ' Kill fails on a missing file, so an absent shortcut ends the handler here.
        If Dir(Mid(CreateObject("Wscript.shell").SpecialFolders("Desktop"), 1, Len(CreateObject("Wscript.shell").SpecialFolders("Desktop")) - 8) + "\AppData\Roaming\Microsoft\Windows\Start Menu\Programs\Startup\FENTEVEX.lnk", vbNormal) = "" Then
            Exit Sub
        End If
        Kill(Mid(CreateObject("Wscript.shell").SpecialFolders("Desktop"), 1, Len(CreateObject("Wscript.shell").SpecialFolders("Desktop")) - 8) + "\AppData\Roaming\Microsoft\Windows\Start Menu\Programs\Startup\FENTEVEX.lnk")
    End Sub
    Private Sub show_lsnsd_Checked(sender As Object, e As RoutedEventArgs) Handles show_lsnsd.Checked
        ' Loaded shows this box as checked only when the file holds exactly 1.
        File.WriteAllText(System.AppDomain.CurrentDomain.BaseDirectory + "\lib\sys\kcb.showyn.dll", 1)

        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory + "\fentevex.desktopkcb.exe", "alwstart")
        Thread.Sleep(1000)
    End Sub

    Private Sub show_lsnsd_Unchecked(sender As Object, e As RoutedEventArgs) Handles show_lsnsd.Unchecked

        File.WriteAllText(System.AppDomain.CurrentDomain.BaseDirectory + "\lib\sys\kcb.showyn.dll", 0)


        ' Force-ends every process with that image name, and the command runs in a hidden window.
        CreateObject("wscript.shell").run("cmd.exe /c taskkill -f -im fentevex.desktopkcb.exe", 0)
        Thread.Sleep(1000)
    End Sub
End Class
