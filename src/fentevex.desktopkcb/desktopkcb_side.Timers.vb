' Holds the event handlers and timers of the desktopkcb_side form. The slot buttons (X2, X6 to
' X12) reread the week file, cut it into the part before and the part after the clicked slot's two
' characters, and leave those pieces and the slot number in form fields before showing
' kcbchangeselectmenu. Redraws are never done here: the handlers enable surface_re on this form
' and on desktopkcb_top. auto_repair watches the screen's working-area height and, on a change,
' hands over to repair_process, which runs three steps and then restarts auto_repair. Load keeps
' the form only when it is started with the "alwstart" argument.
Imports System.Threading
Partial Public Class desktopkcb_side
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each slot handler has this same body and differs only in its Handles clause, so the slot
    ''' number is read from sender.name through late binding. The week file is read again on every
    ''' click, so edits made since the last click are seen.
    ''' </summary>
    Private Sub X6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles X6.Click
        Dim user_day_timetable As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\user\lsnsd_" & weekcode & ".dll")
        Dim btnnm As String = sender.name
        ' The slot number is the control name after the leading "X", and each slot takes two
        ' characters of the week file. For X6, defaultlsnstr1 is characters 1-10 (slots 1-5) and
        ' defaultlsnstr2 is Mid(user_day_timetable, 13, 14), characters 13-26 (slots 7-13), so slot
        ' 6's own pair (11-12) is left out.
        defaultlsnstr1 = Mid(user_day_timetable, 1, (CDbl(Mid(sender.name, 2, btnnm.Length - 1)) - 1) * 2)
        ' The length 26 - n*2 assumes a 26-character line of 13 slots. For X12 this is
        ' Mid(user_day_timetable, 25, 2). A shorter file gives shorter or empty pieces rather than an
        ' error.
        defaultlsnstr2 = Mid(user_day_timetable, 1 + CDbl(Mid(sender.name, 2, btnnm.Length - 1)) * 2, 26 - (Mid(sender.name, 2, btnnm.Length - 1) * 2))
        ' Mid takes up to two characters after "X", giving "6" for X6 and "10" for X10. All three
        ' fields are set before Show because kcbchangeselectmenu is opened only after they hold
        ' this slot's values.
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles X7.Click
        Dim user_day_timetable As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\user\lsnsd_" & weekcode & ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (CDbl(Mid(sender.name, 2, btnnm.Length - 1)) - 1) * 2)
        ' With no parentheses, * still binds tighter than -, and the text "7" becomes a number
        ' under late binding. The length is therefore 26 - 14 = 12, the same as X6's bracketed
        ' form gives.
        defaultlsnstr2 = Mid(user_day_timetable, 1 + CDbl(Mid(sender.name, 2, btnnm.Length - 1)) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles X8.Click
        Dim user_day_timetable As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\user\lsnsd_" & weekcode & ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (CDbl(Mid(sender.name, 2, btnnm.Length - 1)) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + CDbl(Mid(sender.name, 2, btnnm.Length - 1)) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles X9.Click
        Dim user_day_timetable As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\user\lsnsd_" & weekcode & ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (CDbl(Mid(sender.name, 2, btnnm.Length - 1)) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + CDbl(Mid(sender.name, 2, btnnm.Length - 1)) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles X10.Click
        Dim user_day_timetable As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\user\lsnsd_" & weekcode & ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (CDbl(Mid(sender.name, 2, btnnm.Length - 1)) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + CDbl(Mid(sender.name, 2, btnnm.Length - 1)) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles X11.Click
        Dim user_day_timetable As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\user\lsnsd_" & weekcode & ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (CDbl(Mid(sender.name, 2, btnnm.Length - 1)) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + CDbl(Mid(sender.name, 2, btnnm.Length - 1)) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles X12.Click
        Dim user_day_timetable As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\user\lsnsd_" & weekcode & ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (CDbl(Mid(sender.name, 2, btnnm.Length - 1)) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + CDbl(Mid(sender.name, 2, btnnm.Length - 1)) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub 刷新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刷新ToolStripMenuItem.Click
        ' Only the two surface_re timers are started; the redraw itself takes place in their Tick
        ' handlers.
        surface_re.Enabled = True
        desktopkcb_top.surface_re.Enabled = True
    End Sub

    Private Sub 置顶ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 置顶ToolStripMenuItem.Click
        Dim topmode As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\sys\dsktp.tpmst.dll")
        ' Only the exact text "1" counts as on. An empty file or any other content counts as off,
        ' so the toggle writes 1.
        If topmode = "1" Then
            ' The integer argument is turned into the text "0" or "1", which is what this method
            ' and VDPT_auto_top_Tick compare against.
            System.IO.File.WriteAllText(Application.StartupPath & "\lib\sys\dsktp.tpmst.dll", 0)
            surface_re.Enabled = True
            desktopkcb_top.surface_re.Enabled = True
        Else
            System.IO.File.WriteAllText(Application.StartupPath & "\lib\sys\dsktp.tpmst.dll", 1)
            surface_re.Enabled = True
            desktopkcb_top.surface_re.Enabled = True
        End If
    End Sub

    Private Sub VDPT_auto_top_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VDPT_auto_top.Tick

        Dim vdpt As Array = Process.GetProcessesByName("VideoPaint")
        ' GetUpperBound(0) is -1 for an empty array, so the count is 0 when no process named
        ' VideoPaint is running.
        Dim vdpt_len As Integer = vdpt.GetUpperBound(0) + 1
        If vdpt_len >= 1 Then
            ' While VideoPaint runs, the background takes a solid colour instead of
            ' TransparencyKey, so it is drawn. It is blue when kcb.dkkey.dll holds "0" and white
            ' otherwise, and the form stays on top whatever the pin flag says.
            If System.IO.File.ReadAllText(Application.StartupPath & "\lib\sys\kcb.dkkey.dll") = "0" Then
                Me.BackColor = Color.FromArgb(0, 103, 180)
            Else
                Me.BackColor = Color.FromArgb(255, 255, 255)
            End If
            Me.TopMost = True
        Else
            If System.IO.File.ReadAllText(Application.StartupPath & "\lib\sys\dsktp.tpmst.dll") = "1" Then
                Me.TopMost = True
            Else
                Me.TopMost = False
            End If

            ' Once no such process runs, BackColor equal to TransparencyKey makes the background
            ' see-through again.
            Me.BackColor = TransparencyKey
        End If


    End Sub

    Private Sub repair_process_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles repair_process.Tick
        ' Each tick advances one step, so the three steps are spaced one timer interval apart.
        rprpro += 1
        Select Case rprpro
            Case 1
                mk_op_to_0.Enabled = True
            Case 2
                surface_re.Enabled = True
            Case 3
                mk_op_to_100.Enabled = True
                ' rprpro is reset and this timer stops before auto_repair restarts, so the next
                ' run begins again at step 1.
                rprpro = 0
                sender.enabled = False
                auto_repair.Enabled = True
        End Select
    End Sub

    Private Sub auto_repair_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles auto_repair.Tick
        ' The first three ticks only count up while the sampling below fills both values. For
        ' example, tick 1 sets ss2, tick 2 sets ss1 and tick 3 sets ss2 again, and tick 4 makes
        ' the first comparison. Any difference stops watching, clears the counters and starts
        ' repair_process.
        If sswait = 3 Then
            If ss1 = ss2 Then
            Else
                auto_repair.Enabled = False
                ss1 = 0
                ss2 = 0
                ssx = 0
                sswait = 0
                repair_process.Enabled = True
            End If
        Else
            sswait += 1
        End If

        ' Samples alternate between ss1 and ss2, so a height change shows up as a mismatch at the
        ' next comparison.
        If ssx = 1 Then
            ssx = 0
            ss1 = CInt(Screen.PrimaryScreen.WorkingArea.Height)
        Else
            ssx = 1
            ss2 = CInt(Screen.PrimaryScreen.WorkingArea.Height)
        End If

    End Sub

    Private Sub desktopkcb_side_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo LAL_1
        ' CommandLineArgs(0) throws when there are no arguments. On Error sends that, like a
        ' failure in Process.Start, to LAL_1, which disposes the form.
        If My.Application.CommandLineArgs(0) = "alwstart" Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\eventlogsmgr.exe", Application.ProductName & "正在启动")
            Me.BackColor = TransparencyKey
            Exit Sub
        Else
        End If
LAL_1:
        Me.Dispose()
    End Sub

    Private Sub scan_lsn_re_from_liveport_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scan_lsn_re_from_liveport.Tick
        ' The write time is sampled alternately into s1 and s2. After a write, the next sample
        ' differs from the held one and triggers a single refresh, and the tick after that brings
        ' the other sample level again.
        If scan = 0 Then
            scan = 1
            s1 = System.IO.File.GetLastWriteTime(Application.StartupPath & "\liveport\dsktplsnrekey.dll")                             'file lastwrtite
        Else
            scan = 0
            s2 = System.IO.File.GetLastWriteTime(Application.StartupPath & "\liveport\dsktplsnrekey.dll")                             'file lastwrtite
        End If

        If s1 = s2 Then
        Else
            surface_re.Enabled = True
            desktopkcb_top.surface_re.Enabled = True
        End If
    End Sub

    Private Sub X2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles X2.Click
        Dim user_day_timetable As String = System.IO.File.ReadAllText(Application.StartupPath & "\lib\user\lsnsd_" & weekcode & ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (CDbl(Mid(sender.name, 2, btnnm.Length - 1)) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + CDbl(Mid(sender.name, 2, btnnm.Length - 1)) * 2, 26 - (Mid(sender.name, 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Base disposal sits in Finally, so it runs even if components.Dispose throws. The
            ' Load handler reaches this method through Me.Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
