Imports System.Drawing
Imports System.IO
Imports fentevex.desktopkcb

''' <summary>
''' Drives the timetable's two bars, desktopkcb_side and desktopkcb_top, through their default
''' instances on the test thread, and checks what they draw, where they sit and what they write
''' under lib and liveport. The constructor fills today's week file and the settings files and gives
''' the side bar the "alwstart" command line; Dispose drops both default instances and kills the
''' programs they started. A test starts the side bar and waits for its first redraw to end. It then
''' acts through clicks, menu items and timer ticks, and polls the results with PumpUntil while the
''' message loop runs.
''' </summary>
Public Class DesktopTimetableTests
    Implements IDisposable

    ''' <summary>
    ''' Thirteen two-character subjects, 26 characters in all, the line length the slot click
    ''' handlers slice; slot n is Mid(Timetable, 2n-1, 2), so slot 7 is "自习" and slot 13 is "xx".
    ''' </summary>
    Private Const Timetable As String = "语文数学外语物理化学生物自习政治历史地理音乐体育xx"
    ' Weekday(Now) 1 is Sunday: the files run from lsnsd_a (Monday) to lsnsd_g (Sunday).
    Private ReadOnly Today As String = "lib\user\lsnsd_" & "gabcdef"(Weekday(Now) - 1) & ".dll"
    ''' <summary>
    ''' With kcb.dkkey "1" the icons are expected to be Dark; after kcb_QS writes "0" they are
    ''' expected to be Light.
    ''' </summary>
    Private ReadOnly Dark As Integer = Color.FromArgb(31, 31, 31).ToArgb(), Light As Integer = Color.FromArgb(240, 240, 240).ToArgb()

    Sub New()
        ClearLogs()
        WriteData(Today, Timetable)
        ' Each entry is split at "=" into a file name and its content: right edge, shown, dark,
        ' not on top; the tests see isddpi 50 as the icon width and leftCHAZHI 20 as the overhang
        ' past the edge.
        For Each setting As String In {"kcb.location.dll=right", "kcb.showyn.dll=1", "kcb.dkkey.dll=1", "dsktp.tpmst.dll=0",
                                       "dsktp.sd.isddpi.dll=50", "dsktp.sd.leftCHAZHI.dll=20", "iswinver7.dll=1"}
            WriteData("lib\sys\" & setting.Split("="c)(0), setting.Split("="c)(1))
        Next
        ' desktopkcb_side_Load keeps the form only when the first argument is "alwstart"; without
        ' this it disposes the form.
        SetCommandLine(Global.fentevex.desktopkcb.My.Application, "alwstart")
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing to a My.Forms instance disposes that form, so the next read builds a
        ' new bar and no test inherits another's state.
        Forms.desktopkcb_top = Nothing
        Forms.desktopkcb_side = Nothing
        ' Running("") matches every process whose command line holds the app folder, so everything
        ' started from there is killed.
        EndStartedPrograms()
    End Sub

    ''' <summary>The default instances through which the two bars reach each other.</summary>
    Private ReadOnly Property Forms As Global.fentevex.desktopkcb.My.MyProject.MyForms
        Get
            Return Global.fentevex.desktopkcb.My.Forms
        End Get
    End Property

    Private Function StartSide() As desktopkcb_side
        ' Reading the default instance creates the form if an earlier test disposed it.
        Dim side As desktopkcb_side = Forms.desktopkcb_side
        side.Show()
        ' The test may act only after the first redraw has finished and any fade-in has reached
        ' full opacity.
        Assert.True(Redraws(side) AndAlso PumpUntil(Function() side.Opacity = 1))
        Return side
    End Function

    ''' <summary>Waits for the side bar to hand over to the top bar, once kcb.location.dll says "top".</summary>
    Private Function TopTakesOver(side As desktopkcb_side) As desktopkcb_top
        ' m_desktopkcb_top is read rather than desktopkcb_top because the getter would create a
        ' new bar instead of reporting that none exists.
        Assert.True(PumpUntil(Function() Not side.Visible AndAlso Forms.m_desktopkcb_top IsNot Nothing AndAlso
                                         Forms.m_desktopkcb_top.Visible AndAlso Forms.m_desktopkcb_top.Opacity = 1))
        Return Forms.desktopkcb_top
    End Function

    Private Function Shade(icon As PictureBox) As Integer
        ' Throws when the icon has no background image, as X13 has while slot 13 holds "xx", which
        ' is why that icon is checked with Assert.Null instead.
        Return CType(icon.BackgroundImage, Bitmap).GetPixel(0, 0).ToArgb()
    End Function

    ''' <summary>The side bar has redrawn, and the top bar it hands off to has faded out and gone.</summary>
    Private Function Redraws(side As desktopkcb_side) As Boolean
        ' surface_re turning itself off again marks the end of the redraw pass.
        Return PumpUntil(Function() Not side.surface_re.Enabled AndAlso side.Visible AndAlso
                                    (Forms.m_desktopkcb_top Is Nothing OrElse Forms.m_desktopkcb_top.IsDisposed))
    End Function

    <Fact>
    Sub SideBarDocksAtTheEdgeShowsTodaysIconsAndWritesItsBounds()
        ' First run: with no location yet, the right edge is written as the default.
        File.Delete(AppPath("lib\sys\kcb.location.dll"))
        Dim side As desktopkcb_side = StartSide()
        Assert.Equal("right", ReadData("lib\sys\kcb.location.dll"))
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' eventlogsmgr appends its arguments to eventlog.txt, so this text appears once Load has
        ' started it.
        Assert.True(PumpUntil(Function() EventLog().Contains("正在启动")))
        Assert.Equal(New Size(50, 47), side.X13.Size)
        ' Top at 0, the full work-area height, and Left chosen so the bar reaches 20 pixels past
        ' the right edge.
        Assert.Equal((0, area.Height, area.Width - side.Width + 20), (side.Top, side.Height, side.Left))
        For Each icon As PictureBox In {side.X1, side.X2, side.X6, side.X10, side.X12}
            Assert.Equal(Dark, Shade(icon))
        Next
        Assert.Null(side.X13.BackgroundImage)
        ' Each liveport file packs two four-digit numbers: width then height, left then top.
        Assert.Equal(side.Width.ToString("0000") & side.Height.ToString("0000"), ReadData("liveport\dsktplsn.size.dll"))
        Assert.Equal(side.Left.ToString("0000") & "0000", ReadData("liveport\dsktplsn.location.dll"))
    End Sub

    <Fact>
    Sub ClosesWhenNotToBeShownOrStartedWithoutAlwstart()
        ' With showyn "0" the bar disposes itself even though "alwstart" is set.
        WriteData("lib\sys\kcb.showyn.dll", "0")
        Dim side As desktopkcb_side = Forms.desktopkcb_side
        side.Show()
        Assert.True(PumpUntil(Function() side.IsDisposed))
        ' With no arguments Load disposes the form, so the process has to exit by itself.
        Assert.True(StartExe("fentevex.desktopkcb.exe").WaitForExit(20000))
    End Sub

    <Fact>
    Sub TopBarShowsTheClockWeekdayAndTodaysSubjectsCentred()
        WriteData("lib\sys\kcb.location.dll", "top")
        Forms.desktopkcb_side.Show()
        Dim top As desktopkcb_top = TopTakesOver(Forms.desktopkcb_side)
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim labels As Label() = {top.X1, top.X2, top.X3, top.X4, top.X5, top.X6, top.X7, top.X8, top.X9, top.X10, top.X11, top.X12, top.X13}
        For n As Integer = 1 To 13
            Assert.Equal(Mid(Timetable, 2 * n - 1, 2), labels(n - 1).Text)
        Next
        Assert.Equal((0, -1, area.Width), (top.Left, top.Top, top.Width))
        ' The midpoint of the panel's content must sit within one pixel of the screen's centre.
        Assert.InRange(top.kcbputpanel.Left + (top.settingbutton.Right + top.black.Width) / 2, area.Width / 2 - 1, area.Width / 2 + 1)
        ' iswinver7 "1" names the Sunday-based weekday number; "0" shifts it to Monday = 1.
        Assert.True(PumpUntil(Function() top.time_week.Text.EndsWith(" " & WeekdayName(Weekday(Now), , FirstDayOfWeek.System))))
        Assert.StartsWith(Now.Hour & ":", top.time_week.Text)
        WriteData("lib\sys\iswinver7.dll", "0")
        ' (Weekday + 5) Mod 7 + 1 turns Sunday 1 into 7 and Monday 2 into 1.
        Assert.True(PumpUntil(Function() top.time_week.Text.EndsWith(" " & WeekdayName((Weekday(Now) + 5) Mod 7 + 1, , FirstDayOfWeek.System))))
    End Sub

    <Fact>
    Sub ChoosingASubjectForAPeriodRewritesOnlyThatPeriodAndRedraws()
        Dim side As desktopkcb_side = StartSide()
        ' Clicking X1 records slot 1 and opens the subject menu; choosing 政治 then replaces only
        ' characters 1-2.
        Click(side.X1)
        side.政治ToolStripMenuItem.PerformClick()
        Assert.Equal("政治" & Mid(Timetable, 3), ReadData(Today))
        Click(side.X13)
        side.体育ToolStripMenuItem.PerformClick()
        ' For X13, defaultlsnstr1 takes characters 1-24 and defaultlsnstr2 is empty because 26 -
        ' 13*2 is 0, so 体育 lands on characters 25-26.
        Assert.Equal("政治" & Mid(Timetable, 3, 22) & "体育", ReadData(Today))
        Assert.True(Redraws(side))
        Assert.Equal(Dark, Shade(side.X13))
        side.kcbchangeselectmenu.Close()

        side.ltop.PerformClick()
        Dim top As desktopkcb_top = TopTakesOver(side)
        Click(top.X7)
        top.美术ToolStripMenuItem.PerformClick()
        ' The top bar's X7 rewrites characters 13-14 and keeps both earlier edits.
        Assert.Equal("政治" & Mid(Timetable, 3, 10) & "美术" & Mid(Timetable, 15, 10) & "体育", ReadData(Today))
        Assert.True(PumpUntil(Function() top.X7.Text = "美术"))
        top.kcbchangeselectmenu.Close()
    End Sub

    <Fact>
    Sub SettingsMenuShowsTheCurrentModesAndSwitchesColourAndOnTop()
        Dim side As desktopkcb_side = StartSide()
        Dim selected As Integer = Color.FromArgb(0, 120, 215).ToArgb(), plain As Integer = Color.FromArgb(230, 230, 230).ToArgb()
        side.kcbsettingmenu.Show()
        Assert.Equal((selected, plain), (side.kcb_SS.BackColor.ToArgb(), side.kcb_QS.BackColor.ToArgb()))
        Assert.Equal((plain, selected, plain), (side.lleft.BackColor.ToArgb(), side.lright.BackColor.ToArgb(), side.ltop.BackColor.ToArgb()))
        Assert.Equal("置顶", side.置顶ToolStripMenuItem.Text)
        side.kcbsettingmenu.Close()

        ' kcb_QS writes "0" to dkkey and asks the top bar to redraw as well.
        side.kcb_QS.PerformClick()
        Assert.Equal("0", ReadData("lib\sys\kcb.dkkey.dll"))
        Assert.True(Forms.desktopkcb_top.surface_re.Enabled)
        Assert.True(Redraws(side))
        Assert.Equal(Light, Shade(side.X1))
        side.kcb_SS.PerformClick()
        Assert.True(Redraws(side))
        Assert.Equal(Dark, Shade(side.X1))

        ' tpmst is "0", so 置顶ToolStripMenuItem_Click writes 1 and requests a redraw on both bars.
        side.置顶ToolStripMenuItem.PerformClick()
        Assert.Equal("1", ReadData("lib\sys\dsktp.tpmst.dll"))
        Assert.True(Redraws(side) AndAlso side.TopMost)
        side.kcbsettingmenu.Show()
        Assert.Equal("取消置顶", side.置顶ToolStripMenuItem.Text)
        side.kcbsettingmenu.Close()
        side.置顶ToolStripMenuItem.PerformClick()
        Assert.Equal("0", ReadData("lib\sys\dsktp.tpmst.dll"))
        Assert.True(Redraws(side))
        Assert.False(side.TopMost)

        ' 刷新 only turns both redraw timers on; the check comes before the message loop can run
        ' them.
        side.刷新ToolStripMenuItem.PerformClick()
        Assert.True(side.surface_re.Enabled AndAlso Forms.desktopkcb_top.surface_re.Enabled)
        Assert.True(Redraws(side))
    End Sub

    <Fact>
    Sub SettingsMenuMovesTheTimetableToEachEdge()
        Dim side As desktopkcb_side = StartSide()
        side.lleft.PerformClick()
        Assert.Equal("left", ReadData("lib\sys\kcb.location.dll"))
        Assert.True(Redraws(side))
        ' A left edge of -20 leaves the same 20-pixel overhang as on the right.
        Assert.Equal(-20, side.Left)
        ' The sign takes the first of the four characters.
        Assert.Equal("-0200000", ReadData("liveport\dsktplsn.location.dll"))

        side.ltop.PerformClick()
        Assert.Equal("top", ReadData("lib\sys\kcb.location.dll"))
        Dim top As desktopkcb_top = TopTakesOver(side)

        top.settingbutton.PerformClick()
        Assert.True(side.kcbsettingmenu.Visible)
        ' The settings menu belongs to the side bar even when the top bar's button opens it;
        ' choosing right disposes the top bar and shows the side bar again.
        side.lright.PerformClick()
        Assert.True(PumpUntil(Function() top.IsDisposed AndAlso side.Visible AndAlso side.Opacity = 1))
        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Width - side.Width + 20, side.Left)
    End Sub

    <Fact>
    Sub EditStartsTheEditorOrSaysItIsMissing()
        Dim side As desktopkcb_side = StartSide()
        side.编辑ToolStripMenuItem.PerformClick()
        ' The program named lsnsdedit.exe in the app folder records its start in started.txt.
        Assert.True(PumpUntil(Function() Started().Contains("lsnsdedit.exe")))

        Dim boxes As List(Of String) = CloseMessageBoxes(side)
        ' With the editor gone the menu item shows one box titled 提示; Finally puts the file back
        ' for the other tests.
        File.Move(AppPath("lsnsdedit.exe"), AppPath("lsnsdedit.exe.away"))
        Try
            side.编辑ToolStripMenuItem.PerformClick()
        Finally
            File.Move(AppPath("lsnsdedit.exe.away"), AppPath("lsnsdedit.exe"))
        End Try
        Assert.Equal({"提示"}, boxes.ToArray())
    End Sub

    <Fact>
    Sub RewrittenRefreshKeyRedrawsTheTimetable()
        Dim side As desktopkcb_side = StartSide()
        WriteData("lib\sys\kcb.dkkey.dll", "0")
        ' Rewriting the file changes its last-write time, which scan_lsn_re_from_liveport compares
        ' between alternate samples before asking both bars to redraw; with dkkey now "0" the
        ' redraw gives Light.
        WriteData("liveport\dsktplsnrekey.dll", Now.ToString())
        Assert.True(PumpUntil(Function() Shade(side.X1) = Light, 5))
    End Sub

    <Fact>
    Sub WorkAreaHeightChangeFadesTheSideBarOutRedrawsAndFadesItIn()
        Dim side As desktopkcb_side = StartSide()
        ' Xvfb's work area is fixed, so the two last samples are made to differ.
        side.sswait = 3
        ' At sswait 3, ss1 differing from ss2 makes the tick stop auto_repair, zero its counters
        ' and start repair_process.
        side.ss1 = side.ss2 + 40
        Tick(side.auto_repair)
        Assert.True(side.repair_process.Enabled)
        Assert.False(side.auto_repair.Enabled)
        Dim hidden As Boolean
        ' hidden latches once the form has been invisible, so the check needs the fade out
        ' (mk_op_to_0), the redraw and the fade back in (mk_op_to_100).
        Assert.True(PumpUntil(Function()
                                  hidden = hidden OrElse Not side.Visible
                                  Return hidden AndAlso side.Visible AndAlso side.Opacity = 1 AndAlso side.auto_repair.Enabled
                              End Function))
        ' repair_process turns itself off after its third step.
        Assert.False(side.repair_process.Enabled)
    End Sub

    <Fact>
    Sub WhileVideoPaintRunsTheSideBarStaysOnTopAndOpaque()
        Dim side As desktopkcb_side = StartSide()
        Dim videoPaint As String = Path.Combine(Path.GetTempPath(), "VideoPaint")
        ' A copy of sleep named VideoPaint is a process that GetProcessesByName("VideoPaint")
        ' finds for 30 seconds.
        File.Copy("/bin/sleep", videoPaint, True)
        Dim painting As Process = Process.Start(videoPaint, "30")
        Try
            ' kcb.dkkey is "1", so VDPT_auto_top picks a white background and puts the bar on top.
            Assert.True(PumpUntil(Function() side.TopMost AndAlso side.BackColor.ToArgb() = Color.White.ToArgb()))
        Finally
            painting.Kill()
        End Try
        ' Once the process is gone, the next tick follows tpmst "0" and turns the background back
        ' into the transparency key.
        Assert.True(PumpUntil(Function() Not side.TopMost AndAlso side.BackColor = side.TransparencyKey))
    End Sub
End Class
