<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eacload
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eacload))
        Me.load = New System.Windows.Forms.PictureBox()
        Me.loadtimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.EACbz = New System.Windows.Forms.PictureBox()
        Me.loadtext = New System.Windows.Forms.Label()
        Me.loadtextrefresh = New System.Windows.Forms.Timer(Me.components)
        Me.mk_op_to_0 = New System.Windows.Forms.Timer(Me.components)
        Me.mk_op_to_100 = New System.Windows.Forms.Timer(Me.components)
        Me.wait_to_open_loadtimer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EACbz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'load
        '
        Me.load.BackColor = System.Drawing.Color.Transparent
        Me.load.BackgroundImage = My.Resources.loaddonghua.图片13
        Me.load.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.load.Location = New System.Drawing.Point(3, 3)
        Me.load.Name = "load"
        Me.load.Size = New System.Drawing.Size(50, 50)
        Me.load.TabIndex = 9
        Me.load.TabStop = False
        '
        'loadtimer
        '
        Me.loadtimer.Interval = 47
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 10
        '
        'EACbz
        '
        Me.EACbz.BackgroundImage = CType(resources.GetObject("EACbz.BackgroundImage"), System.Drawing.Image)
        Me.EACbz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.EACbz.Location = New System.Drawing.Point(12, 258)
        Me.EACbz.Name = "EACbz"
        Me.EACbz.Size = New System.Drawing.Size(65, 65)
        Me.EACbz.TabIndex = 10
        Me.EACbz.TabStop = False
        Me.EACbz.Visible = False
        '
        'loadtext
        '
        Me.loadtext.AutoSize = True
        Me.loadtext.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.loadtext.ForeColor = System.Drawing.Color.White
        Me.loadtext.Location = New System.Drawing.Point(59, 15)
        Me.loadtext.Name = "loadtext"
        Me.loadtext.Size = New System.Drawing.Size(145, 26)
        Me.loadtext.TabIndex = 11
        Me.loadtext.Text = "在这里显示信息"
        Me.loadtext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'loadtextrefresh
        '
        Me.loadtextrefresh.Enabled = True
        '
        'mk_op_to_0
        '
        Me.mk_op_to_0.Interval = 25
        '
        'mk_op_to_100
        '
        Me.mk_op_to_100.Enabled = True
        Me.mk_op_to_100.Interval = 25
        '
        'wait_to_open_loadtimer
        '
        Me.wait_to_open_loadtimer.Interval = 500
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.load)
        Me.Panel1.Controls.Add(Me.loadtext)
        Me.Panel1.Location = New System.Drawing.Point(11, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(227, 57)
        Me.Panel1.TabIndex = 12
        '
        'eacload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(327, 111)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.EACbz)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "eacload"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        CType(Me.load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EACbz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents load As System.Windows.Forms.PictureBox
    Friend WithEvents loadtimer As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents EACbz As System.Windows.Forms.PictureBox
    Friend WithEvents loadtext As System.Windows.Forms.Label
    Friend WithEvents loadtextrefresh As System.Windows.Forms.Timer
    Friend WithEvents mk_op_to_0 As System.Windows.Forms.Timer
    Friend WithEvents mk_op_to_100 As System.Windows.Forms.Timer
    Friend WithEvents wait_to_open_loadtimer As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
