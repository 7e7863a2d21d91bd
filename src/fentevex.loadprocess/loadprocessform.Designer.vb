<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class loadprocessform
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(loadprocessform))
        Me.mainprocess = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.csmsgbox = New System.Windows.Forms.Timer(Me.components)
        Me.csmsgbox_process = New System.ComponentModel.BackgroundWorker()
        Me.wrong_to_dispose = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.打开事件查看器ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开事件查看器ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开Eventlogs文件夹ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.现在熄屏ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Start_Updatemgr = New System.Windows.Forms.Timer(Me.components)
        Me.立刻检查更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainprocess
        '
        Me.mainprocess.Enabled = True
        Me.mainprocess.Interval = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 100)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'csmsgbox
        '
        Me.csmsgbox.Interval = 1
        '
        'wrong_to_dispose
        '
        Me.wrong_to_dispose.Interval = 1
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "FENTEVEX"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开事件查看器ToolStripMenuItem, Me.设置ToolStripMenuItem, Me.退出ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 92)
        '
        '打开事件查看器ToolStripMenuItem
        '
        Me.打开事件查看器ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(1, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.打开事件查看器ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开事件查看器ToolStripMenuItem1, Me.打开Eventlogs文件夹ToolStripMenuItem, Me.现在熄屏ToolStripMenuItem, Me.立刻检查更新ToolStripMenuItem})
        Me.打开事件查看器ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.打开事件查看器ToolStripMenuItem.Name = "打开事件查看器ToolStripMenuItem"
        Me.打开事件查看器ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.打开事件查看器ToolStripMenuItem.Text = "开发者选项"
        '
        '打开事件查看器ToolStripMenuItem1
        '
        Me.打开事件查看器ToolStripMenuItem1.Name = "打开事件查看器ToolStripMenuItem1"
        Me.打开事件查看器ToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.打开事件查看器ToolStripMenuItem1.Text = "打开事件查看器"
        '
        '打开Eventlogs文件夹ToolStripMenuItem
        '
        Me.打开Eventlogs文件夹ToolStripMenuItem.Name = "打开Eventlogs文件夹ToolStripMenuItem"
        Me.打开Eventlogs文件夹ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.打开Eventlogs文件夹ToolStripMenuItem.Text = "打开Eventlog文件夹"
        '
        '现在熄屏ToolStripMenuItem
        '
        Me.现在熄屏ToolStripMenuItem.Name = "现在熄屏ToolStripMenuItem"
        Me.现在熄屏ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.现在熄屏ToolStripMenuItem.Text = "现在熄屏"
        '
        '设置ToolStripMenuItem
        '
        Me.设置ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.设置ToolStripMenuItem.Name = "设置ToolStripMenuItem"
        Me.设置ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.设置ToolStripMenuItem.Text = "设置"
        '
        '退出ToolStripMenuItem
        '
        Me.退出ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.退出ToolStripMenuItem.Name = "退出ToolStripMenuItem"
        Me.退出ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.退出ToolStripMenuItem.Text = "退出"
        '
        'Start_Updatemgr
        '
        Me.Start_Updatemgr.Interval = 950
        '
        '立刻检查更新ToolStripMenuItem
        '
        Me.立刻检查更新ToolStripMenuItem.Name = "立刻检查更新ToolStripMenuItem"
        Me.立刻检查更新ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.立刻检查更新ToolStripMenuItem.Text = "立刻检查更新"
        '
        'loadprocessform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "loadprocessform"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Form1"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents mainprocess As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents csmsgbox As System.Windows.Forms.Timer
    Friend WithEvents csmsgbox_process As System.ComponentModel.BackgroundWorker
    Friend WithEvents wrong_to_dispose As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 退出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开事件查看器ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开事件查看器ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开Eventlogs文件夹ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 现在熄屏ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Start_Updatemgr As System.Windows.Forms.Timer
    Friend WithEvents 立刻检查更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
