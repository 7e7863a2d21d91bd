<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class desktopkcb_top
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(desktopkcb_top))
        Me.kcbputpanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.black = New System.Windows.Forms.Button()
        Me.time_week = New System.Windows.Forms.Label()
        Me.GD0 = New System.Windows.Forms.PictureBox()
        Me.X1 = New System.Windows.Forms.Label()
        Me.GD1 = New System.Windows.Forms.PictureBox()
        Me.X2 = New System.Windows.Forms.Label()
        Me.X3 = New System.Windows.Forms.Label()
        Me.X4 = New System.Windows.Forms.Label()
        Me.X5 = New System.Windows.Forms.Label()
        Me.GD2 = New System.Windows.Forms.PictureBox()
        Me.X6 = New System.Windows.Forms.Label()
        Me.X7 = New System.Windows.Forms.Label()
        Me.X8 = New System.Windows.Forms.Label()
        Me.X9 = New System.Windows.Forms.Label()
        Me.GD3 = New System.Windows.Forms.PictureBox()
        Me.X10 = New System.Windows.Forms.Label()
        Me.GD4 = New System.Windows.Forms.PictureBox()
        Me.X11 = New System.Windows.Forms.Label()
        Me.X12 = New System.Windows.Forms.Label()
        Me.X13 = New System.Windows.Forms.Label()
        Me.GD5 = New System.Windows.Forms.PictureBox()
        Me.settingbutton = New System.Windows.Forms.Button()
        Me.black2 = New System.Windows.Forms.Button()
        Me.mk_op_to_100 = New System.Windows.Forms.Timer(Me.components)
        Me.mk_op_to_0 = New System.Windows.Forms.Timer(Me.components)
        Me.surface_re = New System.Windows.Forms.Timer(Me.components)
        Me.kcbchangeselectmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.语文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.数学ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.外语ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.物理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.化学ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.生物ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.政治ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.自习ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.音乐ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.体育ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.美术ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.datetime_re = New System.Windows.Forms.Timer(Me.components)
        Me.kcbputpanel.SuspendLayout()
        CType(Me.GD0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kcbchangeselectmenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'kcbputpanel
        '
        Me.kcbputpanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.kcbputpanel.Controls.Add(Me.black)
        Me.kcbputpanel.Controls.Add(Me.time_week)
        Me.kcbputpanel.Controls.Add(Me.GD0)
        Me.kcbputpanel.Controls.Add(Me.X1)
        Me.kcbputpanel.Controls.Add(Me.GD1)
        Me.kcbputpanel.Controls.Add(Me.X2)
        Me.kcbputpanel.Controls.Add(Me.X3)
        Me.kcbputpanel.Controls.Add(Me.X4)
        Me.kcbputpanel.Controls.Add(Me.X5)
        Me.kcbputpanel.Controls.Add(Me.GD2)
        Me.kcbputpanel.Controls.Add(Me.X6)
        Me.kcbputpanel.Controls.Add(Me.X7)
        Me.kcbputpanel.Controls.Add(Me.X8)
        Me.kcbputpanel.Controls.Add(Me.X9)
        Me.kcbputpanel.Controls.Add(Me.GD3)
        Me.kcbputpanel.Controls.Add(Me.X10)
        Me.kcbputpanel.Controls.Add(Me.GD4)
        Me.kcbputpanel.Controls.Add(Me.X11)
        Me.kcbputpanel.Controls.Add(Me.X12)
        Me.kcbputpanel.Controls.Add(Me.X13)
        Me.kcbputpanel.Controls.Add(Me.GD5)
        Me.kcbputpanel.Controls.Add(Me.settingbutton)
        Me.kcbputpanel.Controls.Add(Me.black2)
        Me.kcbputpanel.Font = New System.Drawing.Font("微软雅黑", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.kcbputpanel.Location = New System.Drawing.Point(0, 0)
        Me.kcbputpanel.Name = "kcbputpanel"
        Me.kcbputpanel.Size = New System.Drawing.Size(885, 44)
        Me.kcbputpanel.TabIndex = 0
        '
        'black
        '
        Me.black.BackgroundImage = CType(resources.GetObject("black.BackgroundImage"), System.Drawing.Image)
        Me.black.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.black.FlatAppearance.BorderSize = 0
        Me.black.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.black.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.black.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.black.Location = New System.Drawing.Point(0, 0)
        Me.black.Margin = New System.Windows.Forms.Padding(0)
        Me.black.Name = "black"
        Me.black.Size = New System.Drawing.Size(32, 26)
        Me.black.TabIndex = 22
        Me.black.UseVisualStyleBackColor = True
        '
        'time_week
        '
        Me.time_week.Location = New System.Drawing.Point(32, 0)
        Me.time_week.Margin = New System.Windows.Forms.Padding(0)
        Me.time_week.Name = "time_week"
        Me.time_week.Size = New System.Drawing.Size(122, 26)
        Me.time_week.TabIndex = 0
        Me.time_week.Text = "12:00 星期一"
        Me.time_week.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GD0
        '
        Me.GD0.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GD0.Location = New System.Drawing.Point(154, 0)
        Me.GD0.Margin = New System.Windows.Forms.Padding(0)
        Me.GD0.Name = "GD0"
        Me.GD0.Size = New System.Drawing.Size(2, 26)
        Me.GD0.TabIndex = 2
        Me.GD0.TabStop = False
        '
        'X1
        '
        Me.X1.Location = New System.Drawing.Point(156, 0)
        Me.X1.Margin = New System.Windows.Forms.Padding(0)
        Me.X1.Name = "X1"
        Me.X1.Size = New System.Drawing.Size(50, 26)
        Me.X1.TabIndex = 23
        Me.X1.Text = "语"
        Me.X1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GD1
        '
        Me.GD1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GD1.Location = New System.Drawing.Point(206, 0)
        Me.GD1.Margin = New System.Windows.Forms.Padding(0)
        Me.GD1.Name = "GD1"
        Me.GD1.Size = New System.Drawing.Size(2, 26)
        Me.GD1.TabIndex = 19
        Me.GD1.TabStop = False
        '
        'X2
        '
        Me.X2.Location = New System.Drawing.Point(208, 0)
        Me.X2.Margin = New System.Windows.Forms.Padding(0)
        Me.X2.Name = "X2"
        Me.X2.Size = New System.Drawing.Size(50, 26)
        Me.X2.TabIndex = 24
        Me.X2.Text = "语"
        Me.X2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'X3
        '
        Me.X3.Location = New System.Drawing.Point(258, 0)
        Me.X3.Margin = New System.Windows.Forms.Padding(0)
        Me.X3.Name = "X3"
        Me.X3.Size = New System.Drawing.Size(50, 26)
        Me.X3.TabIndex = 25
        Me.X3.Text = "语"
        Me.X3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'X4
        '
        Me.X4.Location = New System.Drawing.Point(308, 0)
        Me.X4.Margin = New System.Windows.Forms.Padding(0)
        Me.X4.Name = "X4"
        Me.X4.Size = New System.Drawing.Size(50, 26)
        Me.X4.TabIndex = 26
        Me.X4.Text = "语"
        Me.X4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'X5
        '
        Me.X5.Location = New System.Drawing.Point(358, 0)
        Me.X5.Margin = New System.Windows.Forms.Padding(0)
        Me.X5.Name = "X5"
        Me.X5.Size = New System.Drawing.Size(50, 26)
        Me.X5.TabIndex = 27
        Me.X5.Text = "语"
        Me.X5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GD2
        '
        Me.GD2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GD2.Location = New System.Drawing.Point(408, 0)
        Me.GD2.Margin = New System.Windows.Forms.Padding(0)
        Me.GD2.Name = "GD2"
        Me.GD2.Size = New System.Drawing.Size(2, 26)
        Me.GD2.TabIndex = 36
        Me.GD2.TabStop = False
        '
        'X6
        '
        Me.X6.Location = New System.Drawing.Point(410, 0)
        Me.X6.Margin = New System.Windows.Forms.Padding(0)
        Me.X6.Name = "X6"
        Me.X6.Size = New System.Drawing.Size(50, 26)
        Me.X6.TabIndex = 28
        Me.X6.Text = "语"
        Me.X6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'X7
        '
        Me.X7.Location = New System.Drawing.Point(460, 0)
        Me.X7.Margin = New System.Windows.Forms.Padding(0)
        Me.X7.Name = "X7"
        Me.X7.Size = New System.Drawing.Size(50, 26)
        Me.X7.TabIndex = 29
        Me.X7.Text = "语"
        Me.X7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'X8
        '
        Me.X8.Location = New System.Drawing.Point(510, 0)
        Me.X8.Margin = New System.Windows.Forms.Padding(0)
        Me.X8.Name = "X8"
        Me.X8.Size = New System.Drawing.Size(50, 26)
        Me.X8.TabIndex = 30
        Me.X8.Text = "语"
        Me.X8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'X9
        '
        Me.X9.Location = New System.Drawing.Point(560, 0)
        Me.X9.Margin = New System.Windows.Forms.Padding(0)
        Me.X9.Name = "X9"
        Me.X9.Size = New System.Drawing.Size(50, 26)
        Me.X9.TabIndex = 31
        Me.X9.Text = "语"
        Me.X9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GD3
        '
        Me.GD3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GD3.Location = New System.Drawing.Point(610, 0)
        Me.GD3.Margin = New System.Windows.Forms.Padding(0)
        Me.GD3.Name = "GD3"
        Me.GD3.Size = New System.Drawing.Size(2, 26)
        Me.GD3.TabIndex = 37
        Me.GD3.TabStop = False
        '
        'X10
        '
        Me.X10.Location = New System.Drawing.Point(612, 0)
        Me.X10.Margin = New System.Windows.Forms.Padding(0)
        Me.X10.Name = "X10"
        Me.X10.Size = New System.Drawing.Size(50, 26)
        Me.X10.TabIndex = 32
        Me.X10.Text = "语"
        Me.X10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GD4
        '
        Me.GD4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GD4.Location = New System.Drawing.Point(662, 0)
        Me.GD4.Margin = New System.Windows.Forms.Padding(0)
        Me.GD4.Name = "GD4"
        Me.GD4.Size = New System.Drawing.Size(2, 26)
        Me.GD4.TabIndex = 38
        Me.GD4.TabStop = False
        '
        'X11
        '
        Me.X11.Location = New System.Drawing.Point(664, 0)
        Me.X11.Margin = New System.Windows.Forms.Padding(0)
        Me.X11.Name = "X11"
        Me.X11.Size = New System.Drawing.Size(50, 26)
        Me.X11.TabIndex = 33
        Me.X11.Text = "语"
        Me.X11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'X12
        '
        Me.X12.Location = New System.Drawing.Point(714, 0)
        Me.X12.Margin = New System.Windows.Forms.Padding(0)
        Me.X12.Name = "X12"
        Me.X12.Size = New System.Drawing.Size(50, 26)
        Me.X12.TabIndex = 34
        Me.X12.Text = "语"
        Me.X12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'X13
        '
        Me.X13.Location = New System.Drawing.Point(764, 0)
        Me.X13.Margin = New System.Windows.Forms.Padding(0)
        Me.X13.Name = "X13"
        Me.X13.Size = New System.Drawing.Size(50, 26)
        Me.X13.TabIndex = 35
        Me.X13.Text = "语"
        Me.X13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GD5
        '
        Me.GD5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GD5.Location = New System.Drawing.Point(814, 0)
        Me.GD5.Margin = New System.Windows.Forms.Padding(0)
        Me.GD5.Name = "GD5"
        Me.GD5.Size = New System.Drawing.Size(2, 26)
        Me.GD5.TabIndex = 39
        Me.GD5.TabStop = False
        '
        'settingbutton
        '
        Me.settingbutton.BackgroundImage = CType(resources.GetObject("settingbutton.BackgroundImage"), System.Drawing.Image)
        Me.settingbutton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.settingbutton.FlatAppearance.BorderSize = 0
        Me.settingbutton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.settingbutton.Location = New System.Drawing.Point(816, 0)
        Me.settingbutton.Margin = New System.Windows.Forms.Padding(0)
        Me.settingbutton.Name = "settingbutton"
        Me.settingbutton.Size = New System.Drawing.Size(28, 26)
        Me.settingbutton.TabIndex = 20
        Me.settingbutton.UseVisualStyleBackColor = True
        '
        'black2
        '
        Me.black2.BackgroundImage = CType(resources.GetObject("black2.BackgroundImage"), System.Drawing.Image)
        Me.black2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.black2.FlatAppearance.BorderSize = 0
        Me.black2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.black2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.black2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.black2.Location = New System.Drawing.Point(844, 0)
        Me.black2.Margin = New System.Windows.Forms.Padding(0)
        Me.black2.Name = "black2"
        Me.black2.Size = New System.Drawing.Size(32, 26)
        Me.black2.TabIndex = 40
        Me.black2.UseVisualStyleBackColor = True
        '
        'mk_op_to_100
        '
        Me.mk_op_to_100.Interval = 10
        '
        'mk_op_to_0
        '
        Me.mk_op_to_0.Interval = 10
        '
        'surface_re
        '
        Me.surface_re.Enabled = True
        Me.surface_re.Interval = 1
        '
        'kcbchangeselectmenu
        '
        Me.kcbchangeselectmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.语文ToolStripMenuItem, Me.数学ToolStripMenuItem, Me.外语ToolStripMenuItem, Me.物理ToolStripMenuItem, Me.化学ToolStripMenuItem, Me.生物ToolStripMenuItem, Me.政治ToolStripMenuItem, Me.历史ToolStripMenuItem, Me.地理ToolStripMenuItem, Me.自习ToolStripMenuItem, Me.音乐ToolStripMenuItem, Me.体育ToolStripMenuItem, Me.美术ToolStripMenuItem, Me.信息ToolStripMenuItem})
        Me.kcbchangeselectmenu.Name = "kcbsettingmenu"
        Me.kcbchangeselectmenu.Size = New System.Drawing.Size(101, 312)
        '
        '语文ToolStripMenuItem
        '
        Me.语文ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.语文ToolStripMenuItem.Name = "语文ToolStripMenuItem"
        Me.语文ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.语文ToolStripMenuItem.Text = "语文"
        '
        '数学ToolStripMenuItem
        '
        Me.数学ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.数学ToolStripMenuItem.Name = "数学ToolStripMenuItem"
        Me.数学ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.数学ToolStripMenuItem.Text = "数学"
        '
        '外语ToolStripMenuItem
        '
        Me.外语ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.外语ToolStripMenuItem.Name = "外语ToolStripMenuItem"
        Me.外语ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.外语ToolStripMenuItem.Text = "外语"
        '
        '物理ToolStripMenuItem
        '
        Me.物理ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.物理ToolStripMenuItem.Name = "物理ToolStripMenuItem"
        Me.物理ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.物理ToolStripMenuItem.Text = "物理"
        '
        '化学ToolStripMenuItem
        '
        Me.化学ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.化学ToolStripMenuItem.Name = "化学ToolStripMenuItem"
        Me.化学ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.化学ToolStripMenuItem.Text = "化学"
        '
        '生物ToolStripMenuItem
        '
        Me.生物ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.生物ToolStripMenuItem.Name = "生物ToolStripMenuItem"
        Me.生物ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.生物ToolStripMenuItem.Text = "生物"
        '
        '政治ToolStripMenuItem
        '
        Me.政治ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.政治ToolStripMenuItem.Name = "政治ToolStripMenuItem"
        Me.政治ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.政治ToolStripMenuItem.Text = "政治"
        '
        '历史ToolStripMenuItem
        '
        Me.历史ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.历史ToolStripMenuItem.Name = "历史ToolStripMenuItem"
        Me.历史ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.历史ToolStripMenuItem.Text = "历史"
        '
        '地理ToolStripMenuItem
        '
        Me.地理ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.地理ToolStripMenuItem.Name = "地理ToolStripMenuItem"
        Me.地理ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.地理ToolStripMenuItem.Text = "地理"
        '
        '自习ToolStripMenuItem
        '
        Me.自习ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.自习ToolStripMenuItem.Name = "自习ToolStripMenuItem"
        Me.自习ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.自习ToolStripMenuItem.Text = "自习"
        '
        '音乐ToolStripMenuItem
        '
        Me.音乐ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.音乐ToolStripMenuItem.Name = "音乐ToolStripMenuItem"
        Me.音乐ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.音乐ToolStripMenuItem.Text = "音乐"
        '
        '体育ToolStripMenuItem
        '
        Me.体育ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.体育ToolStripMenuItem.Name = "体育ToolStripMenuItem"
        Me.体育ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.体育ToolStripMenuItem.Text = "体育"
        '
        '美术ToolStripMenuItem
        '
        Me.美术ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.美术ToolStripMenuItem.Name = "美术ToolStripMenuItem"
        Me.美术ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.美术ToolStripMenuItem.Text = "美术"
        '
        '信息ToolStripMenuItem
        '
        Me.信息ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.信息ToolStripMenuItem.Name = "信息ToolStripMenuItem"
        Me.信息ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.信息ToolStripMenuItem.Text = "信息"
        '
        'datetime_re
        '
        Me.datetime_re.Enabled = True
        Me.datetime_re.Interval = 1000
        '
        'desktopkcb_top
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(895, 91)
        Me.ControlBox = False
        Me.Controls.Add(Me.kcbputpanel)
        Me.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "desktopkcb_top"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "桌面课程"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.kcbputpanel.ResumeLayout(False)
        CType(Me.GD0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kcbchangeselectmenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents kcbputpanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents time_week As System.Windows.Forms.Label
    Friend WithEvents GD0 As System.Windows.Forms.PictureBox
    Friend WithEvents black As System.Windows.Forms.Button
    Friend WithEvents GD1 As System.Windows.Forms.PictureBox
    Friend WithEvents settingbutton As System.Windows.Forms.Button
    Friend WithEvents mk_op_to_100 As System.Windows.Forms.Timer
    Friend WithEvents mk_op_to_0 As System.Windows.Forms.Timer
    Friend WithEvents surface_re As System.Windows.Forms.Timer
    Friend WithEvents X1 As System.Windows.Forms.Label
    Friend WithEvents X2 As System.Windows.Forms.Label
    Friend WithEvents X3 As System.Windows.Forms.Label
    Friend WithEvents X4 As System.Windows.Forms.Label
    Friend WithEvents X5 As System.Windows.Forms.Label
    Friend WithEvents GD2 As System.Windows.Forms.PictureBox
    Friend WithEvents X6 As System.Windows.Forms.Label
    Friend WithEvents X7 As System.Windows.Forms.Label
    Friend WithEvents X8 As System.Windows.Forms.Label
    Friend WithEvents X9 As System.Windows.Forms.Label
    Friend WithEvents GD3 As System.Windows.Forms.PictureBox
    Friend WithEvents X10 As System.Windows.Forms.Label
    Friend WithEvents GD4 As System.Windows.Forms.PictureBox
    Friend WithEvents X11 As System.Windows.Forms.Label
    Friend WithEvents X12 As System.Windows.Forms.Label
    Friend WithEvents X13 As System.Windows.Forms.Label
    Friend WithEvents GD5 As System.Windows.Forms.PictureBox
    Friend WithEvents black2 As System.Windows.Forms.Button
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
    Friend WithEvents datetime_re As System.Windows.Forms.Timer
End Class
