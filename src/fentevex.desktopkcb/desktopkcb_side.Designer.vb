Partial Class desktopkcb_side
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(desktopkcb_side))
        Me.KCBputpanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.X1 = New System.Windows.Forms.PictureBox()
        Me.GD1 = New System.Windows.Forms.PictureBox()
        Me.X2 = New System.Windows.Forms.PictureBox()
        Me.X3 = New System.Windows.Forms.PictureBox()
        Me.X4 = New System.Windows.Forms.PictureBox()
        Me.X5 = New System.Windows.Forms.PictureBox()
        Me.GD2 = New System.Windows.Forms.PictureBox()
        Me.X6 = New System.Windows.Forms.PictureBox()
        Me.X7 = New System.Windows.Forms.PictureBox()
        Me.X8 = New System.Windows.Forms.PictureBox()
        Me.X9 = New System.Windows.Forms.PictureBox()
        Me.GD3 = New System.Windows.Forms.PictureBox()
        Me.X10 = New System.Windows.Forms.PictureBox()
        Me.GD4 = New System.Windows.Forms.PictureBox()
        Me.X11 = New System.Windows.Forms.PictureBox()
        Me.X12 = New System.Windows.Forms.PictureBox()
        Me.X13 = New System.Windows.Forms.PictureBox()
        Me.settingbutton = New System.Windows.Forms.PictureBox()
        Me.surface_re = New System.Windows.Forms.Timer(Me.components)
        Me.mk_op_to_100 = New System.Windows.Forms.Timer(Me.components)
        Me.mk_op_to_0 = New System.Windows.Forms.Timer(Me.components)
        Me.kcbsettingmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.颜色模式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.kcb_SS = New System.Windows.Forms.ToolStripMenuItem()
        Me.kcb_QS = New System.Windows.Forms.ToolStripMenuItem()
        Me.位置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lleft = New System.Windows.Forms.ToolStripMenuItem()
        Me.lright = New System.Windows.Forms.ToolStripMenuItem()
        Me.ltop = New System.Windows.Forms.ToolStripMenuItem()
        Me.置顶ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.刷新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.编辑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.scan_lsn_re_from_liveport = New System.Windows.Forms.Timer(Me.components)
        Me.VDPT_auto_top = New System.Windows.Forms.Timer(Me.components)
        Me.auto_repair = New System.Windows.Forms.Timer(Me.components)
        Me.repair_process = New System.Windows.Forms.Timer(Me.components)
        Me.KCBputpanel.SuspendLayout()
        CType(Me.X1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.settingbutton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kcbsettingmenu.SuspendLayout()
        Me.kcbchangeselectmenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'KCBputpanel
        '
        Me.KCBputpanel.Controls.Add(Me.X1)
        Me.KCBputpanel.Controls.Add(Me.GD1)
        Me.KCBputpanel.Controls.Add(Me.X2)
        Me.KCBputpanel.Controls.Add(Me.X3)
        Me.KCBputpanel.Controls.Add(Me.X4)
        Me.KCBputpanel.Controls.Add(Me.X5)
        Me.KCBputpanel.Controls.Add(Me.GD2)
        Me.KCBputpanel.Controls.Add(Me.X6)
        Me.KCBputpanel.Controls.Add(Me.X7)
        Me.KCBputpanel.Controls.Add(Me.X8)
        Me.KCBputpanel.Controls.Add(Me.X9)
        Me.KCBputpanel.Controls.Add(Me.GD3)
        Me.KCBputpanel.Controls.Add(Me.X10)
        Me.KCBputpanel.Controls.Add(Me.GD4)
        Me.KCBputpanel.Controls.Add(Me.X11)
        Me.KCBputpanel.Controls.Add(Me.X12)
        Me.KCBputpanel.Controls.Add(Me.X13)
        Me.KCBputpanel.Controls.Add(Me.settingbutton)
        Me.KCBputpanel.Location = New System.Drawing.Point(0, 0)
        Me.KCBputpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.KCBputpanel.Name = "KCBputpanel"
        Me.KCBputpanel.Size = New System.Drawing.Size(49, 480)
        Me.KCBputpanel.TabIndex = 0
        '
        'X1
        '
        Me.X1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X1.Location = New System.Drawing.Point(0, 0)
        Me.X1.Margin = New System.Windows.Forms.Padding(0)
        Me.X1.Name = "X1"
        Me.X1.Size = New System.Drawing.Size(36, 33)
        Me.X1.TabIndex = 0
        Me.X1.TabStop = False
        '
        'GD1
        '
        Me.GD1.BackColor = System.Drawing.Color.White
        Me.GD1.Location = New System.Drawing.Point(0, 33)
        Me.GD1.Margin = New System.Windows.Forms.Padding(0)
        Me.GD1.Name = "GD1"
        Me.GD1.Size = New System.Drawing.Size(36, 2)
        Me.GD1.TabIndex = 1
        Me.GD1.TabStop = False
        '
        'X2
        '
        Me.X2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X2.Location = New System.Drawing.Point(0, 35)
        Me.X2.Margin = New System.Windows.Forms.Padding(0)
        Me.X2.Name = "X2"
        Me.X2.Size = New System.Drawing.Size(36, 33)
        Me.X2.TabIndex = 2
        Me.X2.TabStop = False
        '
        'X3
        '
        Me.X3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X3.Location = New System.Drawing.Point(0, 68)
        Me.X3.Margin = New System.Windows.Forms.Padding(0)
        Me.X3.Name = "X3"
        Me.X3.Size = New System.Drawing.Size(36, 33)
        Me.X3.TabIndex = 3
        Me.X3.TabStop = False
        '
        'X4
        '
        Me.X4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X4.Location = New System.Drawing.Point(0, 101)
        Me.X4.Margin = New System.Windows.Forms.Padding(0)
        Me.X4.Name = "X4"
        Me.X4.Size = New System.Drawing.Size(36, 33)
        Me.X4.TabIndex = 4
        Me.X4.TabStop = False
        '
        'X5
        '
        Me.X5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X5.Location = New System.Drawing.Point(0, 134)
        Me.X5.Margin = New System.Windows.Forms.Padding(0)
        Me.X5.Name = "X5"
        Me.X5.Size = New System.Drawing.Size(36, 33)
        Me.X5.TabIndex = 5
        Me.X5.TabStop = False
        '
        'GD2
        '
        Me.GD2.BackColor = System.Drawing.Color.White
        Me.GD2.Location = New System.Drawing.Point(0, 167)
        Me.GD2.Margin = New System.Windows.Forms.Padding(0)
        Me.GD2.Name = "GD2"
        Me.GD2.Size = New System.Drawing.Size(36, 2)
        Me.GD2.TabIndex = 6
        Me.GD2.TabStop = False
        '
        'X6
        '
        Me.X6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X6.Location = New System.Drawing.Point(0, 169)
        Me.X6.Margin = New System.Windows.Forms.Padding(0)
        Me.X6.Name = "X6"
        Me.X6.Size = New System.Drawing.Size(36, 33)
        Me.X6.TabIndex = 7
        Me.X6.TabStop = False
        '
        'X7
        '
        Me.X7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X7.Location = New System.Drawing.Point(0, 202)
        Me.X7.Margin = New System.Windows.Forms.Padding(0)
        Me.X7.Name = "X7"
        Me.X7.Size = New System.Drawing.Size(36, 33)
        Me.X7.TabIndex = 8
        Me.X7.TabStop = False
        '
        'X8
        '
        Me.X8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X8.Location = New System.Drawing.Point(0, 235)
        Me.X8.Margin = New System.Windows.Forms.Padding(0)
        Me.X8.Name = "X8"
        Me.X8.Size = New System.Drawing.Size(36, 33)
        Me.X8.TabIndex = 9
        Me.X8.TabStop = False
        '
        'X9
        '
        Me.X9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X9.Location = New System.Drawing.Point(0, 268)
        Me.X9.Margin = New System.Windows.Forms.Padding(0)
        Me.X9.Name = "X9"
        Me.X9.Size = New System.Drawing.Size(36, 33)
        Me.X9.TabIndex = 10
        Me.X9.TabStop = False
        '
        'GD3
        '
        Me.GD3.BackColor = System.Drawing.Color.White
        Me.GD3.Location = New System.Drawing.Point(0, 301)
        Me.GD3.Margin = New System.Windows.Forms.Padding(0)
        Me.GD3.Name = "GD3"
        Me.GD3.Size = New System.Drawing.Size(36, 2)
        Me.GD3.TabIndex = 11
        Me.GD3.TabStop = False
        '
        'X10
        '
        Me.X10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X10.Location = New System.Drawing.Point(0, 303)
        Me.X10.Margin = New System.Windows.Forms.Padding(0)
        Me.X10.Name = "X10"
        Me.X10.Size = New System.Drawing.Size(36, 33)
        Me.X10.TabIndex = 12
        Me.X10.TabStop = False
        '
        'GD4
        '
        Me.GD4.BackColor = System.Drawing.Color.White
        Me.GD4.Location = New System.Drawing.Point(0, 336)
        Me.GD4.Margin = New System.Windows.Forms.Padding(0)
        Me.GD4.Name = "GD4"
        Me.GD4.Size = New System.Drawing.Size(36, 2)
        Me.GD4.TabIndex = 13
        Me.GD4.TabStop = False
        '
        'X11
        '
        Me.X11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X11.Location = New System.Drawing.Point(0, 338)
        Me.X11.Margin = New System.Windows.Forms.Padding(0)
        Me.X11.Name = "X11"
        Me.X11.Size = New System.Drawing.Size(36, 33)
        Me.X11.TabIndex = 14
        Me.X11.TabStop = False
        '
        'X12
        '
        Me.X12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X12.Location = New System.Drawing.Point(0, 371)
        Me.X12.Margin = New System.Windows.Forms.Padding(0)
        Me.X12.Name = "X12"
        Me.X12.Size = New System.Drawing.Size(36, 33)
        Me.X12.TabIndex = 15
        Me.X12.TabStop = False
        '
        'X13
        '
        Me.X13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X13.Location = New System.Drawing.Point(0, 404)
        Me.X13.Margin = New System.Windows.Forms.Padding(0)
        Me.X13.Name = "X13"
        Me.X13.Size = New System.Drawing.Size(36, 33)
        Me.X13.TabIndex = 16
        Me.X13.TabStop = False
        '
        'settingbutton
        '
        Me.settingbutton.BackgroundImage = CType(resources.GetObject("settingbutton.BackgroundImage"), System.Drawing.Image)
        Me.settingbutton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.settingbutton.Location = New System.Drawing.Point(0, 437)
        Me.settingbutton.Margin = New System.Windows.Forms.Padding(0)
        Me.settingbutton.Name = "settingbutton"
        Me.settingbutton.Size = New System.Drawing.Size(36, 26)
        Me.settingbutton.TabIndex = 17
        Me.settingbutton.TabStop = False
        '
        'surface_re
        '
        Me.surface_re.Enabled = True
        Me.surface_re.Interval = 1
        '
        'mk_op_to_100
        '
        Me.mk_op_to_100.Interval = 10
        '
        'mk_op_to_0
        '
        Me.mk_op_to_0.Interval = 10
        '
        'kcbsettingmenu
        '
        Me.kcbsettingmenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.kcbsettingmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.颜色模式ToolStripMenuItem, Me.位置ToolStripMenuItem, Me.置顶ToolStripMenuItem, Me.刷新ToolStripMenuItem, Me.编辑ToolStripMenuItem})
        Me.kcbsettingmenu.Name = "kcbsettingmenu"
        Me.kcbsettingmenu.Size = New System.Drawing.Size(125, 114)
        '
        '颜色模式ToolStripMenuItem
        '
        Me.颜色模式ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.颜色模式ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.kcb_SS, Me.kcb_QS})
        Me.颜色模式ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.颜色模式ToolStripMenuItem.Name = "颜色模式ToolStripMenuItem"
        Me.颜色模式ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.颜色模式ToolStripMenuItem.Text = "颜色模式"
        '
        'kcb_SS
        '
        Me.kcb_SS.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.kcb_SS.Name = "kcb_SS"
        Me.kcb_SS.Size = New System.Drawing.Size(88, 22)
        Me.kcb_SS.Text = "深"
        '
        'kcb_QS
        '
        Me.kcb_QS.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.kcb_QS.Name = "kcb_QS"
        Me.kcb_QS.Size = New System.Drawing.Size(88, 22)
        Me.kcb_QS.Text = "浅"
        '
        '位置ToolStripMenuItem
        '
        Me.位置ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.位置ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lleft, Me.lright, Me.ltop})
        Me.位置ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.位置ToolStripMenuItem.Name = "位置ToolStripMenuItem"
        Me.位置ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.位置ToolStripMenuItem.Text = "位置"
        '
        'lleft
        '
        Me.lleft.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lleft.Name = "lleft"
        Me.lleft.Size = New System.Drawing.Size(88, 22)
        Me.lleft.Text = "左"
        '
        'lright
        '
        Me.lright.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lright.Name = "lright"
        Me.lright.Size = New System.Drawing.Size(88, 22)
        Me.lright.Text = "右"
        '
        'ltop
        '
        Me.ltop.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ltop.Name = "ltop"
        Me.ltop.Size = New System.Drawing.Size(88, 22)
        Me.ltop.Text = "上"
        '
        '置顶ToolStripMenuItem
        '
        Me.置顶ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.置顶ToolStripMenuItem.Name = "置顶ToolStripMenuItem"
        Me.置顶ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.置顶ToolStripMenuItem.Text = "置顶"
        '
        '刷新ToolStripMenuItem
        '
        Me.刷新ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.刷新ToolStripMenuItem.Name = "刷新ToolStripMenuItem"
        Me.刷新ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.刷新ToolStripMenuItem.Text = "刷新"
        '
        '编辑ToolStripMenuItem
        '
        Me.编辑ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.编辑ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.编辑ToolStripMenuItem.Name = "编辑ToolStripMenuItem"
        Me.编辑ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.编辑ToolStripMenuItem.Text = "编辑"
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
        'scan_lsn_re_from_liveport
        '
        Me.scan_lsn_re_from_liveport.Enabled = True
        Me.scan_lsn_re_from_liveport.Interval = 1000
        '
        'VDPT_auto_top
        '
        Me.VDPT_auto_top.Enabled = True
        Me.VDPT_auto_top.Interval = 1000
        '
        'auto_repair
        '
        Me.auto_repair.Enabled = True
        Me.auto_repair.Interval = 2000
        '
        'repair_process
        '
        Me.repair_process.Interval = 1000
        '
        'desktopkcb_side
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(247, 483)
        Me.ControlBox = False
        Me.Controls.Add(Me.KCBputpanel)
        Me.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "desktopkcb_side"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "桌面课程"
        Me.KCBputpanel.ResumeLayout(False)
        CType(Me.X1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.settingbutton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kcbsettingmenu.ResumeLayout(False)
        Me.kcbchangeselectmenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KCBputpanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents X1 As System.Windows.Forms.PictureBox
    Friend WithEvents GD1 As System.Windows.Forms.PictureBox
    Friend WithEvents X2 As System.Windows.Forms.PictureBox
    Friend WithEvents X3 As System.Windows.Forms.PictureBox
    Friend WithEvents X4 As System.Windows.Forms.PictureBox
    Friend WithEvents X5 As System.Windows.Forms.PictureBox
    Friend WithEvents GD2 As System.Windows.Forms.PictureBox
    Friend WithEvents X6 As System.Windows.Forms.PictureBox
    Friend WithEvents X7 As System.Windows.Forms.PictureBox
End Class
