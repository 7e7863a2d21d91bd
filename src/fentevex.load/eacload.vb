' Runs a splash window that plays a looping frame animation beside a status text while a separate
' process signals through two files in the liveport folder under the startup path. Load keeps the
' form only when launched with the argument alwstart, and records the last write time of
' eacload_STOPkey.dll as a baseline. Timer2 watches that timestamp; once it differs, the animation
' stops and mk_op_to_0 fades the window out and disposes it. The status text is reread from
' eacloadtext.dll. On fade-in, mk_op_to_100 enables wait_to_open_loadtimer, which in turn starts
' loadtimer.
Imports System.IO.File
Public Class eacload
    ''' <summary>
    ''' loadtudh is the animation step, kept in 0..80 by loadtimer_Tick. eacloaddocactm holds the
    ''' stop file's write time captured in Load, which Timer2 compares against.
    ''' </summary>
    Public loadtudh As Integer = 0,eacloaddocactm As Date
    Private Sub loadtimer_Tick(sender As System.Object, e As System.EventArgs) Handles loadtimer.Tick
        ' One cycle is 81 ticks. Step 0 changes nothing, steps 1 to 76 show frames 1 to 76, and
        ' steps 77 to 80 show frame 76 again before wrapping to 0. So after the first cycle, frame
        ' 76 stays on screen for six ticks (steps 76 to 80 plus step 0) as a pause before frame 1.
        Select Case loadtudh
            Case 0
                loadtudh += 1
            Case 1
                load.BackgroundImage = My.Resources.loaddonghua.图片1 : loadtudh += 1
            Case 2
                load.BackgroundImage = My.Resources.loaddonghua.图片2 : loadtudh += 1
            Case 3
                load.BackgroundImage = My.Resources.loaddonghua.图片3 : loadtudh += 1
            Case 4
                load.BackgroundImage = My.Resources.loaddonghua.图片4 : loadtudh += 1
            Case 5
                load.BackgroundImage = My.Resources.loaddonghua.图片5 : loadtudh += 1
            Case 6
                load.BackgroundImage = My.Resources.loaddonghua.图片6 : loadtudh += 1
            Case 7
                load.BackgroundImage = My.Resources.loaddonghua.图片7 : loadtudh += 1
            Case 8
                load.BackgroundImage = My.Resources.loaddonghua.图片8 : loadtudh += 1
            Case 9
                load.BackgroundImage = My.Resources.loaddonghua.图片9 : loadtudh += 1
            Case 10
                load.BackgroundImage = My.Resources.loaddonghua.图片10 : loadtudh += 1
            Case 11
                load.BackgroundImage = My.Resources.loaddonghua.图片11 : loadtudh += 1
            Case 12
                load.BackgroundImage = My.Resources.loaddonghua.图片12 : loadtudh += 1
            Case 13
                load.BackgroundImage = My.Resources.loaddonghua.图片13 : loadtudh += 1
            Case 14
                load.BackgroundImage = My.Resources.loaddonghua.图片14 : loadtudh += 1
            Case 15
                load.BackgroundImage = My.Resources.loaddonghua.图片15 : loadtudh += 1
            Case 16
                load.BackgroundImage = My.Resources.loaddonghua.图片16 : loadtudh += 1
            Case 17
                load.BackgroundImage = My.Resources.loaddonghua.图片17 : loadtudh += 1
            Case 18
                load.BackgroundImage = My.Resources.loaddonghua.图片18 : loadtudh += 1
            Case 19
                load.BackgroundImage = My.Resources.loaddonghua.图片19 : loadtudh += 1
            Case 20
                load.BackgroundImage = My.Resources.loaddonghua.图片20 : loadtudh += 1
            Case 21
                load.BackgroundImage = My.Resources.loaddonghua.图片21 : loadtudh += 1
            Case 22
                load.BackgroundImage = My.Resources.loaddonghua.图片22 : loadtudh += 1
            Case 23
                load.BackgroundImage = My.Resources.loaddonghua.图片23 : loadtudh += 1
            Case 24
                load.BackgroundImage = My.Resources.loaddonghua.图片24 : loadtudh += 1
            Case 25
                load.BackgroundImage = My.Resources.loaddonghua.图片25 : loadtudh += 1
            Case 26
                load.BackgroundImage = My.Resources.loaddonghua.图片26 : loadtudh += 1
            Case 27
                load.BackgroundImage = My.Resources.loaddonghua.图片27 : loadtudh += 1
            Case 28
                load.BackgroundImage = My.Resources.loaddonghua.图片28 : loadtudh += 1
            Case 29
                load.BackgroundImage = My.Resources.loaddonghua.图片29 : loadtudh += 1
            Case 30
                load.BackgroundImage = My.Resources.loaddonghua.图片30 : loadtudh += 1
            Case 31
                load.BackgroundImage = My.Resources.loaddonghua.图片31 : loadtudh += 1
            Case 32
                load.BackgroundImage = My.Resources.loaddonghua.图片32 : loadtudh += 1
            Case 33
                load.BackgroundImage = My.Resources.loaddonghua.图片33 : loadtudh += 1
            Case 34
                load.BackgroundImage = My.Resources.loaddonghua.图片34 : loadtudh += 1
            Case 35
                load.BackgroundImage = My.Resources.loaddonghua.图片35 : loadtudh += 1
            Case 36
                load.BackgroundImage = My.Resources.loaddonghua.图片36 : loadtudh += 1
            Case 37
                load.BackgroundImage = My.Resources.loaddonghua.图片37 : loadtudh += 1
            Case 38
                load.BackgroundImage = My.Resources.loaddonghua.图片38 : loadtudh += 1
            Case 39
                load.BackgroundImage = My.Resources.loaddonghua.图片39 : loadtudh += 1
            Case 40
                load.BackgroundImage = My.Resources.loaddonghua.图片40 : loadtudh += 1
            Case 41
                load.BackgroundImage = My.Resources.loaddonghua.图片41 : loadtudh += 1
            Case 42
                load.BackgroundImage = My.Resources.loaddonghua.图片42 : loadtudh += 1
            Case 43
                load.BackgroundImage = My.Resources.loaddonghua.图片43 : loadtudh += 1
            Case 44
                load.BackgroundImage = My.Resources.loaddonghua.图片44 : loadtudh += 1
            Case 45
                load.BackgroundImage = My.Resources.loaddonghua.图片45 : loadtudh += 1
            Case 46
                load.BackgroundImage = My.Resources.loaddonghua.图片46 : loadtudh += 1
            Case 47
                load.BackgroundImage = My.Resources.loaddonghua.图片47 : loadtudh += 1
            Case 48
                load.BackgroundImage = My.Resources.loaddonghua.图片48 : loadtudh += 1
            Case 49
                load.BackgroundImage = My.Resources.loaddonghua.图片49 : loadtudh += 1
            Case 50
                load.BackgroundImage = My.Resources.loaddonghua.图片50 : loadtudh += 1
            Case 51
                load.BackgroundImage = My.Resources.loaddonghua.图片51 : loadtudh += 1
            Case 52
                load.BackgroundImage = My.Resources.loaddonghua.图片52 : loadtudh += 1
            Case 53
                load.BackgroundImage = My.Resources.loaddonghua.图片53 : loadtudh += 1
            Case 54
                load.BackgroundImage = My.Resources.loaddonghua.图片54 : loadtudh += 1
            Case 55
                load.BackgroundImage = My.Resources.loaddonghua.图片55 : loadtudh += 1
            Case 56
                load.BackgroundImage = My.Resources.loaddonghua.图片56 : loadtudh += 1
            Case 57
                load.BackgroundImage = My.Resources.loaddonghua.图片57 : loadtudh += 1
            Case 58
                load.BackgroundImage = My.Resources.loaddonghua.图片58 : loadtudh += 1
            Case 59
                load.BackgroundImage = My.Resources.loaddonghua.图片59 : loadtudh += 1
            Case 60
                load.BackgroundImage = My.Resources.loaddonghua.图片60 : loadtudh += 1
            Case 61
                load.BackgroundImage = My.Resources.loaddonghua.图片61 : loadtudh += 1
            Case 62
                load.BackgroundImage = My.Resources.loaddonghua.图片62 : loadtudh += 1
            Case 63
                load.BackgroundImage = My.Resources.loaddonghua.图片63 : loadtudh += 1
            Case 64
                load.BackgroundImage = My.Resources.loaddonghua.图片64 : loadtudh += 1
            Case 65
                load.BackgroundImage = My.Resources.loaddonghua.图片65 : loadtudh += 1
            Case 66
                load.BackgroundImage = My.Resources.loaddonghua.图片66 : loadtudh += 1
            Case 67
                load.BackgroundImage = My.Resources.loaddonghua.图片67 : loadtudh += 1
            Case 68
                load.BackgroundImage = My.Resources.loaddonghua.图片68 : loadtudh += 1
            Case 69
                load.BackgroundImage = My.Resources.loaddonghua.图片69 : loadtudh += 1
            Case 70
                load.BackgroundImage = My.Resources.loaddonghua.图片70 : loadtudh += 1
            Case 71
                load.BackgroundImage = My.Resources.loaddonghua.图片71 : loadtudh += 1
            Case 72
                load.BackgroundImage = My.Resources.loaddonghua.图片72 : loadtudh += 1
            Case 73
                load.BackgroundImage = My.Resources.loaddonghua.图片73 : loadtudh += 1
            Case 74
                load.BackgroundImage = My.Resources.loaddonghua.图片74 : loadtudh += 1
            Case 75
                load.BackgroundImage = My.Resources.loaddonghua.图片75 : loadtudh += 1
            Case 76
                load.BackgroundImage = My.Resources.loaddonghua.图片76 : loadtudh += 1
            Case 77
                ' Steps 77 to 80 repeat frame 76 on purpose to hold the last picture; there are no
                ' frames beyond 76 in this sequence.
                load.BackgroundImage = My.Resources.loaddonghua.图片76 : loadtudh += 1
            Case 78
                load.BackgroundImage = My.Resources.loaddonghua.图片76 : loadtudh += 1
            Case 79
                load.BackgroundImage = My.Resources.loaddonghua.图片76 : loadtudh += 1
            Case 80
                ' Resetting to 0 instead of incrementing is what makes the animation loop; without
                ' it no case would match and the last frame would freeze.
                load.BackgroundImage = My.Resources.loaddonghua.图片76 : loadtudh = 0
        End Select
    End Sub
    Private Sub eacload_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L0 and disposes the form. This includes starting with no arguments,
        ' because CommandLineArgs(0) then throws for an out-of-range index.
        On Error GoTo L0
        If My.Application.CommandLineArgs(0) = "alwstart" Then
            ' The baseline must be taken before Timer2 first compares. If the file does not exist,
            ' GetLastWriteTime returns a fixed placeholder date instead of throwing, so creating
            ' the file later also counts as a change.
            eacloaddocactm = GetLastWriteTime(Application.StartupPath & "\liveport\eacload_STOPkey.dll")
            ' Centres EACbz horizontally, e.g. a form width of 400 and an EACbz width of 100 give
            ' Left = 200 - 50 = 150.
            EACbz.left = Me.width/2 - EACbz.width/2
            ' Clearing the text here also raises loadtext.SizeChanged, which recentres Panel1 for
            ' the empty label.
            loadtext.Text = "" 
            Exit Sub
        End If
L0:
        ' Reached when the argument is not alwstart or when an error occurs; disposing during Load
        ' ends the window before it is shown.
        Me.Dispose()
    End Sub
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        ' An unchanged timestamp means keep waiting. Any difference, earlier or later, triggers
        ' the close.
        If (GetLastWriteTime(Application.StartupPath & "\liveport\eacload_STOPkey.dll") = eacloaddocactm) = True Then

        Else
            ' Disabling loadtimer freezes the current frame during the fade. Because Timer2 is not
            ' stopped here, later ticks just set the same two flags again.
            loadtimer.enabled = False : mk_op_to_0.enabled = True
        End If
    End Sub

    Private Sub loadtextrefresh_Tick(sender As System.Object, e As System.EventArgs) Handles loadtextrefresh.Tick
        ' The whole file is reread on every tick at the default 100 ms interval. New text shows
        ' within one tick; while the file is missing or locked, the last text stays.
        On Error Resume Next
        ' The file's contents are shown as they are; Load cleared the label before the first read.
        loadtext.Text = ReadAllText(Application.StartupPath & "\liveport\eacloadtext.dll")
    End Sub

    Private Sub mk_op_to_0_Tick(sender As System.Object, e As System.EventArgs) Handles mk_op_to_0.Tick
        ' Steps of 0.2 every 25 ms, then every 15 ms from 0.4, take the window from opaque to clear
        ' in roughly 120 ms. It is closed and disposed only once opacity reads 0.
        opacity -= 0.2
        ' Rounding to one decimal lets the switch to a 15 ms interval trigger even if repeated
        ' subtraction leaves a value slightly off 0.4.
        If Math.Round(opacity, 1) = 0.4 Then
            mk_op_to_0.Interval = 15
        End If
        If opacity = 0 Then
            mk_op_to_0.enabled = False : Me.Close() : Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Fades the window in by raising opacity 0.1 per tick. Ten steps go from clear to opaque. The
    ''' interval shortens to 15 ms when the value equals 0.6. At 1 the fade timer stops, and the
    ''' animation start is handed to wait_to_open_loadtimer.
    ''' </summary>
    Private Sub mk_op_to_100_Tick(sender As System.Object, e As System.EventArgs) Handles mk_op_to_100.Tick
        opacity += 0.1
        If opacity = 0.6 Then
            mk_op_to_100.Interval = 15
        End If
        If opacity = 1 Then
            ' The animation does not start directly here; it waits one tick of
            ' wait_to_open_loadtimer, giving a pause after the window becomes fully opaque.
            mk_op_to_100.enabled = False : wait_to_open_loadtimer.Enabled = True
        End If
    End Sub
    Private Sub loadtext_Click(sender As Object, e As System.EventArgs) Handles loadtext.Click

    End Sub
    ''' <summary>
    ''' A one-shot delay: its first tick starts loadtimer, and it then disables itself so loadtimer
    ''' is enabled only once per fade-in.
    ''' </summary>
    Private Sub wait_to_open_loadtimer_Tick(sender As System.Object, e As System.EventArgs) Handles wait_to_open_loadtimer.Tick
        loadtimer.enabled = True
        wait_to_open_loadtimer.enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the picture and the text centred together as the text length changes, since a new text
    ''' can resize loadtext.
    ''' </summary>
    Private Sub loadtext_SizeChanged(sender As Object, e As System.EventArgs) Handles loadtext.SizeChanged
        ' Panel width spans the picture's right edge, a 5 pixel gap and the text. For example,
        ' load.Left 10, load.Width 64 and text width 200 give 10 + 64 + 5 + 200 = 279.
        Panel1.Width = load.Left + load.Width + 5 + loadtext.Width
        ' Centres the panel in the form. For example, a 279 wide panel in a 400 wide form gets
        ' Left = 200 - 139.5, which is rounded when stored as an integer position.
        Panel1.Left = Me.Width/2 - Panel1.Width/2 : Panel1.Top = Me.Height/2 - panel1.Height/2
    End Sub
End Class
