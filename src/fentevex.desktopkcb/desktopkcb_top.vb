''' <summary>
''' Shows a one-row timetable strip across the top of the screen, made of thirteen two-character
''' lesson slots, a clock-and-weekday label and a settings button. The one-shot surface_re timer
''' rebuilds the strip from text files under the startup path. When the stored location is not
''' "top", it hands over to desktopkcb_side, and it then starts the fade-in timer. Clicking a slot
''' splits the day's file around that slot into defaultlsnstr1 and defaultlsnstr2 and opens
''' kcbchangeselectmenu. Choosing a subject writes the joined text back and re-enables surface_re to
''' redraw. The day's file is picked by desktopkcb_side.weekcode.
''' </summary>
Public Class desktopkcb_top
    ''' <summary>
    ''' Fades the form in by raising Opacity by 0.1 per tick until it equals 1, then stops itself;
    ''' surface_re enables it at the end of each rebuild.
    ''' </summary>
    Private Sub mk_op_to_100_Tick(sender As Object, e As EventArgs) Handles mk_op_to_100.Tick
        Me.Opacity = Me.Opacity + 0.1
        ' Once opacity reads back as exactly 0.6, the tick interval drops to 15 ms, so the
        ' remaining steps run faster than the first ones.
        If Me.Opacity = 0.6 Then
            mk_op_to_100.Interval = 15
        End If
        ' Stopping here keeps the timer from ticking on once the form is fully opaque.
        If Me.Opacity = 1 Then
            mk_op_to_100.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fades the form out by 0.1 per tick and disposes it at zero opacity; surface_re enables it
    ''' when the stored location is no longer "top".
    ''' </summary>
    Private Sub mk_op_to_0_Tick(sender As Object, e As EventArgs) Handles mk_op_to_0.Tick
        Me.Opacity = Me.Opacity + (-0.1)
        ' Rounding to one decimal lets the comparison match 0.4 even if the repeated subtraction
        ' leaves a small remainder; from then on each step comes every 15 ms.
        If Math.Round(Me.Opacity, 1) = 0.4 Then
            mk_op_to_0.Interval = 15
        End If
        ' The form is disposed only after it has become fully transparent, so nothing of it is
        ' visible when it goes away; after Dispose its controls can no longer be used.
        If Me.Opacity = 0 Then
            mk_op_to_0.Enabled = False
            Me.Dispose()

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the whole strip in one pass and then disables itself, so it runs once per Enabled =
    ''' True; the subject menu handlers set it again to redraw after an edit. Every setting is read
    ''' fresh from its file, so a missing file or a non-numeric size value throws here.
    ''' </summary>
    Private Sub surface_re_Tick(sender As Object, e As EventArgs) Handles surface_re.Tick
        ' Any content other than exactly "top" (a trailing newline counts as different) starts
        ' this form's fade-out and shows desktopkcb_side fading in. The rest of the rebuild still
        ' runs on this form.
        If IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.location.dll") = "top" Then

        Else
            mk_op_to_0.Enabled = True
            desktopkcb_side.mk_op_to_100.Enabled = True
            desktopkcb_side.Show()
        End If
        ' The font size comes from a file as a number of points, while the face is fixed.
        Me.Font = New Font("微软雅黑", CSng(IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dsktp.tp.frftsz.dll")))
        ' The slot width read here drives every other size. Slot height is 0.56 of it, so a width
        ' of 50 gives a height of 28.
        X1.Width = CInt(IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dsktp.tp.isddpi.dll"))
        X1.Height = 0.56 * X1.Width
        time_week.Height = X1.Height
        ' The clock label keeps a fixed aspect ratio to the slot height; with a height of 28 it is
        ' 28 × 4.357142857142857 = 122 pixels wide.
        time_week.Width = 4.357142857142857 * time_week.Height
        X2.Size = X1.Size
        X3.Size = X1.Size
        X4.Size = X1.Size
        X5.Size = X1.Size

        X6.Size = X1.Size
        X7.Size = X1.Size
        X8.Size = X1.Size
        X9.Size = X1.Size
        X10.Size = X1.Size
        X11.Size = X1.Size
        X12.Size = X1.Size
        X13.Size = X1.Size
        ' The two end pieces and, further down, the settings button are squares whose side equals
        ' the slot height; the Point is converted to a Size.
        black.Size = New Point(X1.Height, X1.Height)
        black2.Size = New Point(X1.Height, X1.Height)

        ' Only the heights of the GD separators are set, so their widths stay as laid out in the
        ' designer.
        GD0.Height = X1.Height
        GD1.Height = X1.Height
        GD2.Height = X1.Height
        GD3.Height = X1.Height
        GD4.Height = X1.Height
        GD5.Height = X1.Height
        settingbutton.Size = New Point(X1.Height, X1.Height)
        ' The form spans the full working-area width, while kcbputpanel holds the visible content.
        Me.Width = My.Computer.Screen.WorkingArea.Width
        ' The panel width is the sum of all children's widths, scaled by the factor in dpi.dll.
        ' With slot width 50, height 28, clock 122, GD width 2 and factor 1.25: (56 + 28 + 122 +
        ' 12 + 650) × 1.25 = 1085.
        kcbputpanel.Width = (black.Width * 2 + settingbutton.Width + time_week.Width + GD0.Width * 6 + X1.Width * 13) * CDbl(IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dpi.dll"))
        ' Centring uses the settings button's right edge plus one end piece as the content width,
        ' not the panel width. On a 1920-pixel area with settingbutton.Left 800 and both widths
        ' 28: 960 − (800 + 28 + 28) / 2 = 532.
        kcbputpanel.Left = Me.Width / 2 - (settingbutton.Left + settingbutton.Width + black.Width) / 2
        kcbputpanel.Height = X1.Height
        ' The form sits one pixel above the top of the screen and is exactly as tall as the panel.
        Me.Top = -1
        Me.Left = 0
        Me.Height = kcbputpanel.Height

        kcbputpanel.Top = 0
        ' Only the exact text "1" makes the strip stay above other windows.
        If IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dsktp.tpmst.dll") = "1" Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If


        ' Only "1" selects the dark palette of dark grey backgrounds with white text and
        ' separators; anything else gives light grey with black. Both branches set the same
        ' controls, so switching modes leaves no colour from the other mode behind.
        If IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.dkkey.dll") = "1" Then
            Dim darkcolor As Color = Color.FromArgb(31, 31, 31)
            Me.ForeColor = Color.White
            black.BackColor = darkcolor
            black2.BackColor = darkcolor
            GD0.BackColor = Color.White
            GD1.BackColor = Color.White
            GD2.BackColor = Color.White
            GD3.BackColor = Color.White
            GD4.BackColor = Color.White
            GD5.BackColor = Color.White
            time_week.BackColor = darkcolor

            settingbutton.BackColor = darkcolor
            ' The icon variant contrasts with the background: the white image on dark, the black
            ' image on light.
            settingbutton.BackgroundImage = My.Resources.settingbuttondarkmodelstyle.dsktp_stbtn_wt
            X1.BackColor = darkcolor
            X2.BackColor = darkcolor
            X3.BackColor = darkcolor
            X4.BackColor = darkcolor
            X5.BackColor = darkcolor
            X6.BackColor = darkcolor
            X7.BackColor = darkcolor
            X8.BackColor = darkcolor
            X9.BackColor = darkcolor
            X10.BackColor = darkcolor
            X11.BackColor = darkcolor
            X12.BackColor = darkcolor
            X13.BackColor = darkcolor
        Else
            Dim lightcolor As Color = Color.FromArgb(230, 230, 230)
            Me.ForeColor = Color.Black
            black.BackColor = lightcolor
            black2.BackColor = lightcolor
            GD0.BackColor = Color.Black
            GD1.BackColor = Color.Black
            GD2.BackColor = Color.Black
            GD3.BackColor = Color.Black
            GD4.BackColor = Color.Black
            GD5.BackColor = Color.Black


            time_week.BackColor = lightcolor

            settingbutton.BackColor = lightcolor
            settingbutton.BackgroundImage = My.Resources.settingbuttondarkmodelstyle.dsktp_stbtn_blk
            X1.BackColor = lightcolor
            X2.BackColor = lightcolor
            X3.BackColor = lightcolor
            X4.BackColor = lightcolor
            X5.BackColor = lightcolor
            X6.BackColor = lightcolor
            X7.BackColor = lightcolor
            X8.BackColor = lightcolor
            X9.BackColor = lightcolor
            X10.BackColor = lightcolor
            X11.BackColor = lightcolor
            X12.BackColor = lightcolor
            X13.BackColor = lightcolor
        End If

        ' The day's file holds thirteen two-character codes back to back, and slot n shows
        ' characters 2n−1 and 2n, so X5 shows characters 9–10. If the file is shorter, Mid returns
        ' a shorter or empty string instead of failing.
        X1.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 1, 2)
        X2.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 3, 2)
        X3.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 5, 2)
        X4.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 7, 2)
        X5.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 9, 2)
        X6.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 11, 2)
        X7.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 13, 2)
        X8.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 15, 2)
        X9.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 17, 2)
        X10.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 19, 2)
        X11.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 21, 2)
        X12.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 23, 2)
        X13.Text = Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll"), 25, 2)
        ' The fade-in starts only after all sizes, colours and texts are in place.
        mk_op_to_100.Enabled = True
        ' Disabling itself here is what makes the rebuild one-shot.
        surface_re.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the settings menu that belongs to desktopkcb_side, so the button depends on that form.
    ''' </summary>
    Private Sub settingbutton_Click(sender As Object, e As EventArgs) Handles settingbutton.Click
        desktopkcb_side.kcbsettingmenu.Show()
    End Sub

    ''' <summary>
    ''' Writes the time and weekday into the clock label. The hour is not padded, while the minute
    ''' gets a leading zero below 10, giving 9:05 or 14:30.
    ''' </summary>
    Private Sub datetime_re_Tick(sender As Object, e As EventArgs) Handles datetime_re.Tick
        Dim minute As String
        If Now.Minute < 10 Then
            minute = "0"
        Else
            minute = ""
        End If
        Dim weekdaynumber As Integer
        ' Weekday with Sunday first gives Sunday = 1 through Saturday = 7. With "1" in
        ' iswinver7.dll that number goes to WeekdayName unchanged; otherwise it is shifted so that
        ' Monday = 1 through Sunday = 7. WeekdayName reads either number against the system's
        ' first day of the week.
        If IO.File.ReadAllText(Application.StartupPath + "\lib\sys\iswinver7.dll") = "1" Then
            weekdaynumber = Weekday(Now, FirstDayOfWeek.Sunday)
        Else
            ' weekdaynumber starts at 0 here, so += works as a plain assignment. A Wednesday gives
            ' 4-1 = 3.
            weekdaynumber += Weekday(Now, FirstDayOfWeek.Sunday) - 1
            ' Sunday shifts to 0, which WeekdayName rejects, so it wraps to 7.
            If weekdaynumber = 0 Then
                weekdaynumber = 7
            End If
        End If
        time_week.Text = Now.Hour & ":" & minute & Now.Minute & " " & WeekdayName(weekdaynumber, , FirstDayOfWeek.System)

    End Sub

    ''' <summary>
    ''' Hold the text of the day's file before and after the clicked slot. The X handlers set them,
    ''' and the subject handlers join them around the new subject.
    ''' </summary>
    Public defaultlsnstr1 As String, defaultlsnstr2 As String
    ''' <summary>
    ''' Slot number of the last clicked slot as text, such as "7" for X7.
    ''' </summary>
    Public kcbchangecode As String

    ''' <summary>
    ''' Each subject item replaces the clicked slot with its own Text, which relies on an X handler
    ''' having just set defaultlsnstr1 and defaultlsnstr2. The file keeps its 26-character layout
    ''' only if the item's text is exactly two characters.
    ''' </summary>
    Private Sub 语文ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 语文ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        ' Re-enabling the rebuild timer redraws the strip from the file just written.
        surface_re.Enabled = True
    End Sub
    Private Sub 数学ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 数学ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 外语ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 外语ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 物理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 物理ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 化学ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 化学ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 生物ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 生物ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 政治ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 政治ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 历史ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 历史ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 地理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 地理ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 自习ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 自习ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 音乐ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 音乐ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 体育ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 体育ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 美术ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 美术ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True
    End Sub

    Private Sub 信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 信息ToolStripMenuItem.Click
        IO.File.WriteAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll", defaultlsnstr1 & sender.text & defaultlsnstr2)
        surface_re.Enabled = True

    End Sub

    ''' <summary>
    ''' Splits the day's file around this slot for the subject menu. The slot number n is the
    ''' control's name after the leading "X", so X1 gives 1 and X13 gives 13; renaming a slot
    ''' control changes what it edits.
    ''' </summary>
    Private Sub X1_Click(sender As Object, e As EventArgs) Handles X1.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        ' btnnm serves only for its length, which sets how many characters after the X form the
        ' number.
        Dim btnnm As String = CStr(sender.name)
        ' The prefix is the first (n − 1) × 2 characters; for X1 the length is 0 and the prefix is
        ' empty.
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        ' The suffix starts right after the slot at 2n + 1 and runs 26 − 2n characters to the end
        ' of a 26-character file. For X5 this is characters 11–26 with length 16.
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        ' The menu is shown without a position, and the Opened handler then moves it under the
        ' cursor.
        kcbchangeselectmenu.Show()
    End Sub
    ''' <summary>
    ''' Same steps as X1_Click with n = 2 taken from the sender's name, so the prefix is characters
    ''' 1–2 and the suffix is characters 5–26.
    ''' </summary>
    Private Sub X2_Click(sender As Object, e As EventArgs) Handles X2.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub
    Private Sub X3_Click(sender As Object, e As EventArgs) Handles X3.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    ''' <summary>
    ''' For X4 the prefix is characters 1–6 and the suffix is characters 9–26.
    ''' </summary>
    Private Sub X4_Click(sender As Object, e As EventArgs) Handles X4.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X5_Click(sender As Object, e As EventArgs) Handles X5.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X6_Click(sender As Object, e As EventArgs) Handles X6.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X7_Click(sender As Object, e As EventArgs) Handles X7.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X8_Click(sender As Object, e As EventArgs) Handles X8.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X9_Click(sender As Object, e As EventArgs) Handles X9.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    ''' <summary>
    ''' For X10 the digits "10" are read because the length taken is the name length minus one; the
    ''' prefix is characters 1–18 and the suffix is characters 21–26.
    ''' </summary>
    Private Sub X10_Click(sender As Object, e As EventArgs) Handles X10.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X11_Click(sender As Object, e As EventArgs) Handles X11.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub X12_Click(sender As Object, e As EventArgs) Handles X12.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    Private Sub desktopkcb_top_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' For X13 the prefix is characters 1–24 and the suffix is empty, because its start of 27 lies
    ''' past the 26-character text and its length is 0.
    ''' </summary>
    Private Sub X13_Click(sender As Object, e As EventArgs) Handles X13.Click
        Dim user_day_timetable As String = IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" & desktopkcb_side.weekcode & ".dll")
        Dim btnnm As String = CStr(sender.name)
        defaultlsnstr1 = Mid(user_day_timetable, 1, CInt((Mid(CStr(sender.name), 2, btnnm.Length - 1) - 1) * 2))
        defaultlsnstr2 = Mid(user_day_timetable, CInt(1 + Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2), CInt(26 - Mid(CStr(sender.name), 2, btnnm.Length - 1) * 2))
        kcbchangecode = Mid(CStr(sender.name), 2, btnnm.Length - 1)
        kcbchangeselectmenu.Show()
    End Sub

    ''' <summary>
    ''' Places the subject menu once it opens, centred horizontally on the cursor with its top one
    ''' pixel below the strip, since the form starts at −1 and is Me.Height tall.
    ''' </summary>
    Private Sub kcbchangeselectmenu_Opened(sender As Object, e As EventArgs) Handles kcbchangeselectmenu.Opened
        kcbchangeselectmenu.Left = CInt(Cursor.Position.X - kcbchangeselectmenu.Width / 2)
        kcbchangeselectmenu.Top = Me.Height
    End Sub

End Class
