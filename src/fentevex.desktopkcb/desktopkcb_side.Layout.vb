Partial Public Class desktopkcb_side
    Inherits Form

    ''' <summary>
    ''' Runs the whole layout pass. It reads the settings files, then sizes and docks the form. It
    ''' picks the theme and today's thirteen icons, and finally writes the size and position for the
    ''' companion screen. The handler disables surface_re as its last step, so one pass runs each
    ''' time the timer is enabled.
    ''' </summary>
    Private Sub surface_re_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles surface_re.Tick
        ' Dir returns an empty string when no file matches. So the default "right" is written only
        ' when kcb.location.dll is absent, and an existing value is never overwritten.
        Dim disp_line_kcbwD As String = Dir(Application.StartupPath + "\lib\sys\kcb.location.dll")
        ' Dir returns only the matched file name, never the full path, so the test only checks
        ' whether the result is empty. The Then branch is empty, and all the work for this check
        ' sits in Else.
        If Not disp_line_kcbwD = "" Then
        Else
            ' WriteAllText creates the file, or replaces its contents if the file appeared in the
            ' meantime. It does not create folders, so lib\sys must already exist under the
            ' startup path, or DirectoryNotFoundException ends the handler before any layout is
            ' done.
            System.IO.File.WriteAllText(Application.StartupPath + "\lib\sys\kcb.location.dll", "right")
        End If
        ' Only the value "top" leaves the form's visibility as it is, because that dock is
        ' displayed by desktopkcb_top further down. Every other value, including an unrecognised
        ' one, shows this form.
        Dim disp_line_kcbw As String = System.IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.location.dll")
        ' The match is on the whole file text with nothing trimmed. So "top" followed by a line
        ' break or a space is not "top", and it takes Case Else, which shows this form.
        Select Case disp_line_kcbw
            ' The empty branch calls neither Show nor Hide. With "top", this form keeps whatever
            ' visibility it had when the pass began.
            Case "top"
            Case Else
                ' Show runs before the size, position and icons below are computed. The form is
                ' therefore already visible while those properties change during the rest of the
                ' pass.
                Me.Show()
        End Select
        ' Only the exact text "1" keeps the form. Any other content disposes it, including an
        ' empty file or "1" followed by a line break. When the file is absent, "1" is written and
        ' the form stays.
        If Not Dir(Application.StartupPath + "\lib\sys\kcb.showyn.dll") = "" Then
            ' ReadAllText returns the file's full contents with nothing trimmed, which is why the
            ' comparison below is exact. The variable is typed by inference from ReadAllText, so
            ' it holds a String.
            Dim showyntext = System.IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.showyn.dll")
            Select Case showyntext
                ' The empty branch keeps the form alive and lets the pass go on to sizing.
                Case "1"
                Case Else
                    ' Dispose releases this form and the controls it owns. Nothing below may touch
                    ' them afterwards, which is why Exit Sub follows at once.
                    Me.Dispose()
                    ' Leaving here skips every later step, including the final line that disables
                    ' surface_re. So the sizing, the icon choice and the liveport writes do not
                    ' run on this path.
                    Exit Sub
            End Select
        Else
            ' On a later pass the file exists and holds "1", so that pass takes the keep branch
            ' above. The write comes after visibility was already decided by the location file, so
            ' it does not change this pass's Show.
            System.IO.File.WriteAllText(Application.StartupPath + "\lib\sys\kcb.showyn.dll", "1")
        End If
        ' The file holds the icon width as text, and it is converted implicitly on assignment;
        ' non-numeric text throws InvalidCastException. This file is read but not created here,
        ' and so are leftCHAZHI, tpmst, dkkey and the timetable file. A missing one throws
        ' FileNotFoundException out of the handler.
        X1.Width = System.IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dsktp.sd.isddpi.dll")
        ' The icon height follows the width at a fixed ratio. The Double result is rounded when
        ' stored in the Integer property, e.g. width 70 gives 70 × 0.942857… = 66.
        X1.Height = 0.9428571428571428 * X1.Width
        ' Height is set before Width because the width formula scales with Me.Height.
        Me.Height = My.Computer.Screen.WorkingArea.Height
        ' "/" is floating-point division here, so nothing truncates until the result is stored.
        ' For example, with X1.Height 66, margins of 3 and a working-area height of 1040: (66 + 6)
        ' / (54 + 8 + 429) × 1040 × 0.8 ≈ 122.
        Me.Width = (X1.Height + X1.Margin.Left * 2) / ((X1.Margin.Top * 18) + 8 + 1 * 429) * Me.Height * 0.8
        ' The form spans the full working-area height from the top edge, so the vertical position
        ' is the same for every dock.
        Me.Top = 0
        ' Read again after the default may have been written above, so the value written there is
        ' the one used.
        Dim disp_line_kcb As String = System.IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.location.dll")
        ' A value other than "left", "right" or "top" matches no branch. It leaves Left unchanged
        ' and enables nothing in this block.
        Select Case disp_line_kcb
            ' Both side docks enable the same pair: mk_op_to_100 on this form and mk_op_to_0 on
            ' desktopkcb_top's default instance. The left and right branches differ only in how
            ' Left is computed.
            Case "left"
                mk_op_to_100.Enabled = True
                desktopkcb_top.mk_op_to_0.Enabled = True
                ' A positive leftCHAZHI pushes the form that many pixels past the left screen
                ' edge, e.g. "20" gives Left = -20. The negation forces numeric conversion of the
                ' file text.
                Me.Left = -1 * System.IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dsktp.sd.leftCHAZHI.dll")
            ' "right" is the default written at the start of the pass when kcb.location.dll is
            ' missing. A first run with no settings therefore takes this branch.
            Case "right"
                mk_op_to_100.Enabled = True
                desktopkcb_top.mk_op_to_0.Enabled = True
                ' The same offset pushes the form past the right edge. For example, working width
                ' 1920, form width 122 and offset 20 give 1920 - 122 + 20 = 1818. Me.Width must
                ' already be final here, which is why the width is computed first. Adding an
                ' Integer and a String converts the text to a number, so the file must hold
                ' digits.
                Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width + System.IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dsktp.sd.leftCHAZHI.dll")
            ' This branch leaves Left at the value from an earlier pass or from the designer. The
            ' position written to dsktplsn.location.dll at the end of the pass reports that value.
            Case "top"
                ' The top dock sets no Left, and it enables mk_op_to_0 on this form rather than
                ' mk_op_to_100. desktopkcb_top refers to that form's default instance, so Show
                ' acts on the single shared instance.
                mk_op_to_0.Enabled = True
                ' Show on an already visible form leaves it visible. So repeating this on every
                ' pass with "top" opens no second window of the shared instance.
                desktopkcb_top.Show()
        End Select
        ' X1 is the size template, and every other icon copies it. So X1 must be sized before
        ' these lines.
        X2.Size = X1.Size
        ' Size is a structure, so each icon receives its own copy of X1's width and height. A
        ' later change to X1 alone is not reflected in X2 to X13 until this block runs again.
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
        ' Thirteen icons in all, one for each two-character slot read from the timetable file
        ' further down.
        X13.Size = X1.Size
        ' GD1 to GD4 and settingbutton follow the icon width only; their heights stay as designed.
        GD1.Width = X1.Width
        GD2.Width = X1.Width
        GD3.Width = X1.Width
        GD4.Width = X1.Width
        ' settingbutton is widened with the icons, so it fits inside the panel whose width is
        ' derived from X1 next.
        settingbutton.Width = X1.Width
        ' The panel height reaches the bottom of settingbutton plus one bottom margin. It
        ' therefore depends on settingbutton's current Top and assumes settingbutton is the lowest
        ' element in the panel.
        KCBputpanel.Width = X1.Width + X1.Margin.Right
        ' Example: with settingbutton.Top 900, its Height 60 and a bottom margin of 3, the panel
        ' height is 900 + 60 + 3 = 963. Widening settingbutton just above changes neither its Top
        ' nor its Height.
        KCBputpanel.Height = settingbutton.Top + settingbutton.Height + X1.Margin.Bottom
        ' Centres the panel in the form. A half that lands on .5 rounds to even when stored, e.g.
        ' (122 / 2) - (73 / 2) = 24.5 gives Left 24.
        KCBputpanel.Left = (Me.Width / 2) - (KCBputpanel.Width / 2)
        ' Me.Height is final here and equals the working-area height. With height 1040 and panel
        ' height 963, Top = 520 − 481.5 = 38.5, which rounds to even and is stored as 38. A panel
        ' taller than the form gets a negative Top.
        KCBputpanel.Top = (Me.Height / 2) - (KCBputpanel.Height / 2)
        ' When fully opaque, the background is keyed out only if it is Gray. At any lower Opacity,
        ' the background colour always becomes the TransparencyKey, so pixels of that colour are
        ' see-through.
        If opacity = 1 Then
            ' Opacity is a Double, so the outer test holds only at exactly 1.0. Any value short of
            ' that, such as 0.99, takes the Else branch even when the background is not Gray.
            If backcolor = Color.Gray Then
                ' In the fully opaque case with a background other than Gray, TransparencyKey is
                ' not touched. A key assigned on an earlier pass therefore stays in force.
                transparencykey = backcolor
            End If
        Else
            ' Color is a structure, so TransparencyKey takes a copy of the current BackColor. A
            ' later change to BackColor alone does not change which colour is keyed out.
            transparencykey = backcolor
        End If
        ' Only the exact text "1" makes the form TopMost, and everything else clears it. The
        ' setting is reapplied on every pass.
        If System.IO.File.ReadAllText(Application.StartupPath + "\lib\sys\dsktp.tpmst.dll") = "1" Then
            Me.TopMost = True
        Else
            ' Clearing TopMost here also undoes a TopMost state set by an earlier pass or by the
            ' designer.
            Me.TopMost = False
        End If
        ' With FirstDayOfWeek 1 (Sunday), Weekday returns 1 for Sunday through 7 for Saturday. The
        ' letters therefore run from "a" on Monday to "g" on Sunday. weekcode selects the
        ' timetable file lsnsd_<letter>.dll, e.g. Wednesday gives lsnsd_c.dll.
        Select Case Weekday(Now(), 1)
            ' Sunday is day 1 under FirstDayOfWeek 1 but maps to the last letter. Sunday's
            ' timetable is therefore lsnsd_g.dll.
            Case 1
                weekcode = "g"
            Case 2
                ' Monday, weekday number 2, starts the letter sequence with "a", so Monday's
                ' timetable is lsnsd_a.dll.
                weekcode = "a"
            Case 3
                weekcode = "b"
            Case 4
                weekcode = "c"
            Case 5
                weekcode = "d"
            Case 6
                weekcode = "e"
            Case 7
                ' Weekday only returns 1 to 7, so one of these seven cases always matches and
                ' weekcode is set on every pass. weekcode is not declared in this handler, so its
                ' value lives beyond the pass.
                weekcode = "f"
        End Select
        ' "1" selects black GD panels, the sdblk settings image and the kcbpic_SS icon set. Any
        ' other value takes the second branch, with white panels, sdwt and kcbpic_QS. The two
        ' branches differ only in these resources, so a change to the subject list or slot offsets
        ' has to be made in both.
        If System.IO.File.ReadAllText(Application.StartupPath + "\lib\sys\kcb.dkkey.dll") = "1" Then
            ' The four GD panels only change colour here; their widths were already matched to X1
            ' earlier in the pass.
            GD1.BackColor = Color.Black
            GD2.BackColor = Color.Black
            GD3.BackColor = Color.Black
            GD4.BackColor = Color.Black
            ' The settings button image changes with the theme, and the second branch assigns sdwt
            ' in its place.
            settingbutton.BackgroundImage = My.Resources.settingbuttondarkmodelstyle.sdblk
            ' The timetable is fixed-width text with two characters per period. Because Mid is
            ' 1-based, period n starts at character 2n - 1: period 1 at 1 and period 13 at 25, so
            ' all thirteen periods need at least 26 characters. ReadAllText decodes as UTF-8
            ' unless a byte-order mark says otherwise, and text in another encoding matches no
            ' case.
            Dim disp_line_1 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 1, 2)
            ' Fourteen two-character subject names are recognised. Unmatched text leaves the
            ' icon's existing BackgroundImage unchanged rather than clearing it. So does the empty
            ' string Mid returns past the end of a short file.
            Select Case disp_line_1
                ' Each match assigns the kcbpic_SS resource named by the same two characters.
                ' Adding a subject therefore means adding a resource of that name to both image
                ' sets and a new Case in all twenty-six blocks, thirteen per theme.
                Case "语文"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X1.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    ' The fourteen Case texts are all distinct, so at most one can match, and
                    ' their order has no effect on the result.
                    X1.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 2 starts at character 3.
            Dim disp_line_2 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 3, 2)
            ' Slot n always feeds icon Xn. The two characters from position 3 go to X2, and so on
            ' up to X13.
            Select Case disp_line_2
                Case "语文"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X2.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 3 starts at character 5, that is 2 × 3 − 1. Each slot reads the whole file
            ' again rather than reusing one read. So an IOException on any of these reads ends the
            ' handler with the earlier icons already changed.
            Dim disp_line_3 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 5, 2)
            Select Case disp_line_3
                Case "语文"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X3.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 4 starts at character 7. Mid counts UTF-16 characters, and each of the
            ' fourteen subject names is two such characters long, so one name fills exactly one
            ' slot.
            Dim disp_line_4 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 7, 2)
            Select Case disp_line_4
                Case "语文"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X4.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 5 starts at character 9. If the file ends at character 9, Mid returns just
            ' that one character, which matches no case, so X5 keeps its previous image.
            Dim disp_line_5 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 9, 2)
            Select Case disp_line_5
                Case "语文"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X5.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 6 starts at character 11. ReadAllText consumes a byte-order mark while it
            ' detects the encoding, so the mark takes up no character position and does not shift
            ' the slots.
            Dim disp_line_6 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 11, 2)
            Select Case disp_line_6
                Case "语文"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X6.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 7 starts at character 13. A line break in the file takes up positions too:
            ' with a CRLF after period 6, this slot reads the two break characters, and every
            ' later slot reads the period before its own.
            Dim disp_line_7 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 13, 2)
            Select Case disp_line_7
                Case "语文"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X7.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 8 starts at character 15. A two-character filler such as two spaces matches
            ' no case, so it leaves that icon's image as it was.
            Dim disp_line_8 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 15, 2)
            Select Case disp_line_8
                Case "语文"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X8.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 9 starts at character 17, and its two characters feed X9.
            Dim disp_line_9 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 17, 2)
            Select Case disp_line_9
                Case "语文"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X9.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 10 starts at character 19. With a file of exactly 20 characters this is the
            ' last slot that can match, and periods 11 to 13 receive empty strings from Mid.
            Dim disp_line_10 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 19, 2)
            Select Case disp_line_10
                Case "语文"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X10.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 11 starts at character 21, and its two characters feed X11.
            Dim disp_line_11 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 21, 2)
            Select Case disp_line_11
                Case "语文"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X11.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 12 starts at character 23. Characters after position 26 are never read, so
            ' text placed after the thirteenth period changes no icon.
            Dim disp_line_12 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 23, 2)
            Select Case disp_line_12
                Case "语文"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X12.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
            ' Period 13 starts at character 25, the last position the file needs.
            Dim disp_line_13 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 25, 2)
            Select Case disp_line_13
                Case "语文"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.语文
                Case "数学"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.数学
                Case "外语"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.外语
                Case "物理"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.物理
                Case "化学"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.化学
                Case "生物"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.生物
                Case "政治"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.政治
                Case "历史"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.历史
                Case "地理"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.地理
                Case "音乐"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.音乐
                Case "体育"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.体育
                Case "美术"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.美术
                Case "信息"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.信息
                Case "自习"
                    X13.BackgroundImage = My.Resources.kcbpic_SS.自习
            End Select
        Else
            ' Both branches reassign the panel colours on every pass, so switching the theme needs
            ' no separate reset for them.
            GD1.BackColor = Color.White
            GD2.BackColor = Color.White
            GD3.BackColor = Color.White
            GD4.BackColor = Color.White
            ' The light settings image replaces sdblk whenever the theme changes from dark.
            settingbutton.BackgroundImage = My.Resources.settingbuttondarkmodelstyle.sdwt
            ' Same slot offsets and subject names as the first branch, with kcbpic_QS images.
            Dim disp_line_1 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 1, 2)
            ' An icon whose slot matches nothing keeps its current image. That image may still be
            ' a kcbpic_SS image from an earlier dark pass, so after a theme change such an icon
            ' shows the other set.
            Select Case disp_line_1
                Case "语文"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X1.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            ' Period 2 starts at character 3, as in the dark branch. Both branches must use
            ' identical offsets, or a timetable would read differently under each theme.
            Dim disp_line_2 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 3, 2)
            Select Case disp_line_2
                Case "语文"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X2.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            ' Period 3 starts at character 5, and this slot feeds X3 from the kcbpic_QS set.
            Dim disp_line_3 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 5, 2)
            Select Case disp_line_3
                Case "语文"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X3.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            Dim disp_line_4 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 7, 2)
            Select Case disp_line_4
                Case "语文"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X4.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            ' Period 5 starts at character 9, and it is read by a fresh ReadAllText call like
            ' every other slot.
            Dim disp_line_5 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 9, 2)
            Select Case disp_line_5
                Case "语文"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X5.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            Dim disp_line_6 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 11, 2)
            Select Case disp_line_6
                Case "语文"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X6.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            ' Period 7 starts at character 13, and a line break earlier in the file shifts it
            ' exactly as in the dark branch.
            Dim disp_line_7 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 13, 2)
            Select Case disp_line_7
                Case "语文"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X7.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            Dim disp_line_8 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 15, 2)
            Select Case disp_line_8
                Case "语文"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X8.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            ' Period 9 starts at character 17, and this slot feeds X9.
            Dim disp_line_9 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 17, 2)
            Select Case disp_line_9
                Case "语文"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X9.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            Dim disp_line_10 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 19, 2)
            Select Case disp_line_10
                Case "语文"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X10.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            ' Period 11 starts at character 21. A file shorter than 21 characters gives an empty
            ' string here, so X11 keeps its previous image.
            Dim disp_line_11 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 21, 2)
            Select Case disp_line_11
                Case "语文"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X11.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            Dim disp_line_12 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 23, 2)
            Select Case disp_line_12
                Case "语文"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X12.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
            ' Period 13 starts at character 25 and is the last slot. This is the final icon lookup
            ' of the pass before the size and position are written out.
            Dim disp_line_13 As String = Mid(System.IO.File.ReadAllText(Application.StartupPath + "\lib\user\" & "lsnsd_" & weekcode & ".dll"), 25, 2)
            Select Case disp_line_13
                Case "语文"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.语文
                Case "数学"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.数学
                Case "外语"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.外语
                Case "物理"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.物理
                Case "化学"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.化学
                Case "生物"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.生物
                Case "政治"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.政治
                Case "历史"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.历史
                Case "地理"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.地理
                Case "音乐"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.音乐
                Case "体育"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.体育
                Case "美术"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.美术
                Case "信息"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.信息
                Case "自习"
                    X13.BackgroundImage = My.Resources.kcbpic_QS.自习
            End Select
        End If

        ' Size and position are written as fixed-width text. Each value is left-padded with zeros
        ' to four digits, so the companion can split the file every four characters.
        Dim FC_sz_W, FC_sz_H, FC_ltn_XZ, FC_ltn_YZ As String
        ' The four-digit width holds for 0 to 9999. A value of 10000 or more keeps all its digits.
        ' A negative value, such as Left -20 from the left dock, takes its sign as the first of the
        ' four characters: "-020".
        If Me.Width < 10 Then : FC_sz_W = "000" & Me.Width : Else
            ' The tests run from smallest to largest, and each runs only when the previous one
            ' failed. For Width 122 the chain reaches the third test and gives "0" & 122 = "0122".
            If Me.Width < 100 Then : FC_sz_W = "00" & Me.Width : Else
                If Me.Width < 1000 Then : FC_sz_W = "0" & Me.Width : Else
                    ' From 1000 upward the Integer is assigned straight to the String and
                    ' converted with no padding, e.g. 1040 becomes "1040".
                    FC_sz_W = Me.Width : End If : End If : End If
        ' Height goes through the same chain. A working-area height of 1040 reaches the last
        ' assignment and is written as "1040".
        If Me.Height < 10 Then : FC_sz_H = "000" & Me.Height : Else
            If Me.Height < 100 Then : FC_sz_H = "00" & Me.Height : Else
                If Me.Height < 1000 Then : FC_sz_H = "0" & Me.Height : Else
                    FC_sz_H = Me.Height : End If : End If : End If
        ' Width first, then height, e.g. width 122 and height 1040 give "01221040".
        System.IO.File.WriteAllText(Application.StartupPath + "\liveport\" & "dsktplsn.size.dll", FC_sz_W & FC_sz_H)

        ' Only Left has a negative case. Format with "000" pads the magnitude to three digits
        ' after the minus sign, e.g. -5 gives "-005". An offset beyond -999 gives five or more
        ' characters.
        If Me.Left < 0 Then : FC_ltn_XZ = Format(Me.Left, "000") : ElseIf Me.Left < 10 Then : FC_ltn_XZ = "000" & Me.Left : Else
            If Me.Left < 100 Then : FC_ltn_XZ = "00" & Me.Left : Else
                If Me.Left < 1000 Then : FC_ltn_XZ = "0" & Me.Left : Else
                    ' A right-docked Left such as 1818 reaches this assignment and is written as
                    ' "1818".
                    FC_ltn_XZ = Me.Left : End If : End If : End If
        ' Me.Top was set to 0 earlier in this pass, so this chain takes its first branch and gives
        ' "0000".
        If Me.Top < 10 Then : FC_ltn_YZ = "000" & Me.Top : Else
            If Me.Top < 100 Then : FC_ltn_YZ = "00" & Me.Top : Else
                If Me.Top < 1000 Then : FC_ltn_YZ = "0" & Me.Top : Else
                    FC_ltn_YZ = Me.Top : End If : End If : End If
        ' X first, then Y, e.g. Left 1818 and Top 0 give "18180000".
        System.IO.File.WriteAllText(Application.StartupPath + "\liveport\" & "dsktplsn.location.dll", FC_ltn_XZ & FC_ltn_YZ)
        ' The bar fades in wherever it is shown. At "top" it is fading out, and a fade-in running
        ' beside it would hold the opacity between the two, never reaching 0 or 1.
        If disp_line_kcb <> "top" Then mk_op_to_100.Enabled = True
        ' Stops the timer, so the layout pass and its file writes run once until surface_re is
        ' enabled again.
        surface_re.Enabled = False
    End Sub
End Class
