' Declares the fields of a Windows Forms form: public strings, integers and dates that other code
' can read or set directly, WithEvents references to picture boxes, two context menus with their
' items, and several timers, plus a constructor that only calls InitializeComponent. Because the
' class is partial, handlers and setup for these fields can sit in other parts of the same class.
' The WithEvents modifier lets Handles clauses attach event handlers to these fields, and those
' handlers follow whichever instance the field currently holds.
Imports System.Net.Sockets
Imports System.IO.Ports
Imports Microsoft.Win32.RegistryKey

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class desktopkcb_side
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are Public, so any code holding a reference to the form can read or overwrite
    ''' them directly.
    ''' </summary>
    Public weekcode As String
    Public kcbchangecode As String
    Public defaultlsnstr1 As String
    Public defaultlsnstr2 As String
    ''' <summary>
    ''' The explicit zero equals the Integer default, so scan, sswait and rprpro start at the same
    ''' value as ss1, ss2 and ssx, which have no initializer.
    ''' </summary>
    Public scan As Integer = 0
    ''' <summary>
    ''' Until assigned, s1 and s2 hold the default Date value.
    ''' </summary>
    Public s1 As Date
    Public s2 As Date
    Public ss1 As Integer
    Public ss2 As Integer
    Public ssx As Integer
    Public sswait As Integer = 0
    Public rprpro As Integer = 0

    Private components As System.ComponentModel.IContainer
    Friend WithEvents X8 As System.Windows.Forms.PictureBox
    Friend WithEvents X9 As System.Windows.Forms.PictureBox
    Friend WithEvents GD3 As System.Windows.Forms.PictureBox
    Friend WithEvents X10 As System.Windows.Forms.PictureBox
    Friend WithEvents GD4 As System.Windows.Forms.PictureBox
    Friend WithEvents X11 As System.Windows.Forms.PictureBox
    Friend WithEvents X12 As System.Windows.Forms.PictureBox
    Friend WithEvents X13 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so handlers for these timers can touch the
    ''' form's controls without marshalling.
    ''' </summary>
    Friend WithEvents surface_re As System.Windows.Forms.Timer
    Friend WithEvents mk_op_to_100 As System.Windows.Forms.Timer
    Friend WithEvents mk_op_to_0 As System.Windows.Forms.Timer
    Friend WithEvents settingbutton As System.Windows.Forms.PictureBox
    Friend WithEvents kcbsettingmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 颜色模式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents kcb_SS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents kcb_QS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 位置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lleft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lright As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ltop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 编辑ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents kcbchangeselectmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 语文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 数学ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 外语ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 物理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 化学ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生物ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 政治ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 地理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自习ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 音乐ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 体育ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 美术ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 刷新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents scan_lsn_re_from_liveport As System.Windows.Forms.Timer
    Friend WithEvents 置顶ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VDPT_auto_top As System.Windows.Forms.Timer
    Friend WithEvents auto_repair As System.Windows.Forms.Timer
    Friend WithEvents repair_process As System.Windows.Forms.Timer

    ''' <summary>
    ''' The constructor does nothing beyond InitializeComponent, so any further setup of the fields
    ''' above must come from other members of the class.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
