' Runs the side form's fade timers and its context menus, storing each choice as plain text in
' files under the application's lib folder. After a change it enables surface_re so the display is
' rebuilt, and for the mode items it also enables desktopkcb_top.surface_re. When the settings
' menu opens, it reads three flag files to highlight the current mode, the dock side and the pin
' label, then places itself next to this form or the top bar. Clicking an X slot button splits the
' current weekday's timetable string around that slot into defaultlsnstr1 and defaultlsnstr2 and
' opens the subject menu. Each subject item then writes the two halves back with its own text
' between them, so a slot click must come before a subject click.
Partial Public Class desktopkcb_side
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fade-in step that adds 0.1 per tick. Starting from 0, the sixth tick reaches 0.6 and the
    ''' interval drops to 15 ms, so the rest of the fade runs faster. Form.Opacity is clamped to the
    ''' 0 to 1 range, and the timer stops once it reads 1.
    ''' </summary>
    Private Sub mk_op_to_100_Tick(sender As Object, e As EventArgs) Handles mk_op_to_100.Tick
        Opacity += 0.1
        If Opacity = 0.6 Then
            mk_op_to_100.Interval = 15
        End If
        If Opacity = 1 Then
            mk_op_to_100.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Fade-out step that subtracts 0.1 per tick. The value is rounded to one decimal before
    ''' comparing with 0.4, so the speed-up to 15 ms still fires after repeated subtraction has
    ''' added small floating-point error. At 0 the timer stops and the form is hidden, not disposed,
    ''' so a later fade-in can reuse it.
    ''' </summary>
    Private Sub mk_op_to_0_Tick(sender As Object, e As EventArgs) Handles mk_op_to_0.Tick
        Opacity += -0.1
        If Math.Round(Opacity, 1) = 0.4 Then
            mk_op_to_0.Interval = 15
        End If
        If Opacity = 0 Then
            mk_op_to_0.Enabled = False
            Hide()
        End If
    End Sub
    Private Sub kcbsettingmenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles kcbsettingmenu.Opening
        ' Only the exact text "1" selects kcb_SS. Any other content, including an empty file,
        ' highlights kcb_QS. ReadAllText throws if the file is missing, which aborts the whole
        ' handler.
        If IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.dkkey.dll") = "1" Then
            kcb_SS.BackColor = Color.FromArgb(0, 120, 215)
            kcb_SS.ForeColor = Color.White
            kcb_QS.BackColor = Color.FromArgb(230, 230, 230)
            kcb_QS.ForeColor = Color.Black
        Else
            kcb_QS.BackColor = Color.FromArgb(0, 120, 215)
            kcb_QS.ForeColor = Color.White
            kcb_SS.BackColor = Color.FromArgb(230, 230, 230)
            kcb_SS.ForeColor = Color.Black
        End If
        ' All three side items are reset to grey first, so at most the stored side ends up blue.
        ' Text other than left, right or top leaves all three grey.
        lleft.BackColor = Color.FromArgb(230, 230, 230)
        lleft.ForeColor = Color.Black
        lright.BackColor = Color.FromArgb(230, 230, 230)
        lright.ForeColor = Color.Black
        ltop.BackColor = Color.FromArgb(230, 230, 230)
        ltop.ForeColor = Color.Black
        Dim tplocationtext As String = IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.location.dll")
        Select Case tplocationtext
            Case "left"
                lleft.BackColor = Color.FromArgb(0, 120, 215)
                lleft.ForeColor = Color.White
            Case "right"
                lright.BackColor = Color.FromArgb(0, 120, 215)
                lright.ForeColor = Color.White
            Case "top"
                ltop.BackColor = Color.FromArgb(0, 120, 215)
                ltop.ForeColor = Color.White
        End Select
        ' The pin item's caption follows the stored flag: "1" shows the unpin wording, and
        ' anything else shows the pin wording.
        If IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dsktp.tpmst.dll") = "1" Then
            置顶ToolStripMenuItem.Text = "取消置顶"
        Else
            置顶ToolStripMenuItem.Text = "置顶"
        End If
    End Sub
    Private Sub settingbutton_Click(sender As Object, e As EventArgs) Handles settingbutton.Click
        ' Shown with no position; the Opened handler below moves the menu once it is visible.
        kcbsettingmenu.Show()
    End Sub
    ''' <summary>
    ''' Writes mode "1" and re-enables the refresh timer on both this form and desktopkcb_top, so
    ''' both views pick up the change.
    ''' </summary>
    Private Sub kcb_SS_Click(sender As Object, e As EventArgs) Handles kcb_SS.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\sys\kcb.dkkey.dll", "1")
        surface_re.Enabled = True
        desktopkcb_top.surface_re.Enabled = True
    End Sub
    Private Sub kcb_QS_Click(sender As Object, e As EventArgs) Handles kcb_QS.Click
        ' Same as kcb_SS_Click but stores "0", which the Opening handler treats as the kcb_QS
        ' mode.
        IO.File.WriteAllText(Application.StartupPath + "\lib\sys\kcb.dkkey.dll", "0")
        surface_re.Enabled = True
        desktopkcb_top.surface_re.Enabled = True
    End Sub
    ''' <summary>
    ''' Places the menu after it opens, based on the stored dock side. In the top case it sits under
    ''' the top bar, centred on that bar's settingbutton and offset by kcbputpanel.Left. For
    ''' example, a button at Left 100 and Width 40, a menu 120 wide and a panel at Left 300 give 100
    ''' + 20 - 60 + 300 = 360.
    ''' </summary>
    Private Sub kcbsettingmenu_Opened(sender As Object, e As EventArgs) Handles kcbsettingmenu.Opened
        Dim tplocationtext As String = IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.location.dll")
        Select Case tplocationtext
            Case "top"
                kcbsettingmenu.Top = desktopkcb_top.Height
                kcbsettingmenu.Left = desktopkcb_top.settingbutton.Left + desktopkcb_top.settingbutton.Width / 2 - kcbsettingmenu.Width / 2 + desktopkcb_top.kcbputpanel.Left
            Case "left"
                ' Centres the menu vertically on the button. A button at Top 200 and Height 40
                ' with a 100-high menu gives 200 + 20 - 50 = 170. The left case opens to the right
                ' of the form and the right case opens to its left.
                kcbsettingmenu.Top = settingbutton.Top + settingbutton.Height / 2 - kcbsettingmenu.Height / 2
                kcbsettingmenu.Left = Left + Width
            Case "right"
                kcbsettingmenu.Top = settingbutton.Top + settingbutton.Height / 2 - kcbsettingmenu.Height / 2
                kcbsettingmenu.Left = Left - kcbsettingmenu.Width
        End Select
    End Sub
    ''' <summary>
    ''' Stores the dock side. Only this form's refresh timer is enabled here, unlike the mode items.
    ''' </summary>
    Private Sub lleft_Click(sender As Object, e As EventArgs) Handles lleft.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\sys\kcb.location.dll", "left")
        surface_re.Enabled = True
    End Sub
    Private Sub lright_Click(sender As Object, e As EventArgs) Handles lright.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\sys\kcb.location.dll", "right")
        surface_re.Enabled = True
    End Sub
    Private Sub ltop_Click(sender As Object, e As EventArgs) Handles ltop.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\sys\kcb.location.dll", "top")
        surface_re.Enabled = True
    End Sub
    ''' <summary>
    ''' Dispose releases the form, so unlike the fade-out it cannot be shown again without a new
    ''' instance.
    ''' </summary>
    Private Sub 关闭ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dispose()
    End Sub
    Private Sub 编辑ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 编辑ToolStripMenuItem.Click
        ' Dir returns an empty string when the file is not found. In that case a warning is shown
        ' and nothing is launched.
        If Dir(Application.StartupPath + "\lsnsdedit.exe", FileAttribute.Normal) = "" Then
            MsgBox("找不到" + Chr(34) + "lsnsdedit.exe" + Chr(34) + "，重新安装可能会解决此问题", vbExclamation, "提示")
            Exit Sub
        End If
        Process.Start(Application.StartupPath + "\lsnsdedit.exe")
    End Sub
    ''' <summary>
    ''' Opens beside the form on the stored side and centres vertically on the cursor's Y position.
    ''' For "top", or any other text, the menu keeps the position Show gave it.
    ''' </summary>
    Private Sub kcbchangeselectmenu_Opened(sender As Object, e As EventArgs) Handles kcbchangeselectmenu.Opened
        Dim tplocationtext As String = IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.location.dll")
        Select Case tplocationtext
            Case "left"
                kcbchangeselectmenu.Left = Width
                kcbchangeselectmenu.Top = Cursor.Position.Y - kcbchangeselectmenu.Height / 2
            Case "right"
                kcbchangeselectmenu.Left = Left - kcbchangeselectmenu.Width
                kcbchangeselectmenu.Top = Cursor.Position.Y - kcbchangeselectmenu.Height / 2
        End Select
    End Sub
    ''' <summary>
    ''' The day file holds 13 two-character slots, 26 characters in all, and the digits after "X" in
    ''' the button name give slot n. defaultlsnstr1 keeps the first (n-1)*2 characters, and
    ''' defaultlsnstr2 starts at 2n+1 and takes the remaining 26-2n. For X1 that is an empty string
    ''' and characters 3 to 26.
    ''' </summary>
    Private Sub X1_Click(sender As Object, e As EventArgs) Handles X1.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll")
        Dim btnnm As String = sender.name
        ' Mid returns a string here, and the arithmetic relies on late-bound implicit conversion
        ' of it to a number, so the button name must be "X" followed only by digits.
        defaultlsnstr1 = Mid(user_day_timetable, 1, (Mid(sender.name, 2, btnnm.Length - 1) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + Mid(sender.name, 2, btnnm.Length - 1) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        ' Takes up to two characters after "X": "1" for X1 and "13" for X13.
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub
    Private Sub 语文ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 语文ToolStripMenuItem.Click
        ' Rebuilds the day string with the clicked item's text in the chosen slot. The
        ' two-character subject captions keep the total at 26 characters, and the timer redraws
        ' the table. The handlers below repeat this for each subject.
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 数学ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 数学ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 外语ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 外语ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 物理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 物理ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 化学ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 化学ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 生物ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 生物ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 政治ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 政治ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 历史ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 历史ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 地理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 地理ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 自习ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 自习ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 音乐ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 音乐ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 体育ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 体育ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 美术ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 美术ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    Private Sub 信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 信息ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub
    ''' <summary>
    ''' For n = 13, defaultlsnstr1 is the first 24 characters and defaultlsnstr2 is Mid(s, 27, 0),
    ''' an empty string, so the last slot is replaced.
    ''' </summary>
    Private Sub X13_Click(sender As Object, e As EventArgs) Handles X13.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (Mid(sender.name, 2, btnnm.Length - 1) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + Mid(sender.name, 2, btnnm.Length - 1) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub
    ''' <summary>
    ''' For n = 3, characters 1 to 4 and 7 to 26 are kept, and characters 5 to 6 become the new
    ''' subject.
    ''' </summary>
    Private Sub X3_Click(sender As Object, e As EventArgs) Handles X3.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (Mid(sender.name, 2, btnnm.Length - 1) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + Mid(sender.name, 2, btnnm.Length - 1) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub
    ''' <summary>
    ''' For n = 4, the first 6 characters and the 18 starting at position 9 are kept around slot 4.
    ''' </summary>
    Private Sub X4_Click(sender As Object, e As EventArgs) Handles X4.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (Mid(sender.name, 2, btnnm.Length - 1) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + Mid(sender.name, 2, btnnm.Length - 1) * 2, 26 - Mid(sender.name, 2, btnnm.Length - 1) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub
    ''' <summary>
    ''' For n = 5, the first 8 characters and the 16 starting at position 11 are kept. The extra
    ''' parentheses do not change the result.
    ''' </summary>
    Private Sub X5_Click(sender As Object, e As EventArgs) Handles X5.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll")
        Dim btnnm As String = sender.name
        defaultlsnstr1 = Mid(user_day_timetable, 1, (Mid(sender.name, 2, btnnm.Length - 1) - 1) * 2)
        defaultlsnstr2 = Mid(user_day_timetable, 1 + Mid(sender.name, 2, btnnm.Length - 1) * 2, 26 - (Mid(sender.name, 2, btnnm.Length - 1)) * 2)
        kcbchangecode = Mid(sender.name, 2, 2)
        kcbchangeselectmenu.Show()
    End Sub
End Class
