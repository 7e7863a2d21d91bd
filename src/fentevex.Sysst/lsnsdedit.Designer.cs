namespace fentevex.Sysst
{
public partial class lsnsdedit
{
	private System.ComponentModel.IContainer components;

	internal System.Windows.Forms.Label Label1;
	internal System.Windows.Forms.Button esc;
	internal System.Windows.Forms.Timer wait_to_mk_op;
	internal System.Windows.Forms.Timer mk_op_to_100;
	internal System.Windows.Forms.Timer mk_op_to_0;
	internal System.Windows.Forms.Timer savetimer;
	internal System.Windows.Forms.CheckBox Str_Wth_Win;
	internal System.Windows.Forms.CheckBox show_lsnsd;
	internal System.Windows.Forms.Panel PictureBox1;
	internal System.Windows.Forms.Panel Panel1;
	internal System.Windows.Forms.CheckBox stdyn;
	internal System.Windows.Forms.Label Label2;
	internal System.Windows.Forms.Label Label3;
	internal System.Windows.Forms.CheckBox rstyn;
	internal System.Windows.Forms.Timer alweditkey;
	internal System.Windows.Forms.ComboBox std_hour;
	internal System.Windows.Forms.ComboBox rst_hour;
	internal System.Windows.Forms.ComboBox rst_minute;
	internal System.Windows.Forms.ComboBox std_minute;
	internal System.Windows.Forms.Button Button1;
	internal System.Windows.Forms.ComboBox std2_minute;
	internal System.Windows.Forms.ComboBox std2_hour;
	internal System.Windows.Forms.Label Label4;
	internal System.Windows.Forms.CheckBox lockyn;
	internal System.Windows.Forms.CheckBox autoupdateyn;

	[System.Diagnostics.DebuggerNonUserCode()]
	protected override void Dispose(bool disposing)
	{
		try
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
		}
		finally
		{
			base.Dispose(disposing);
		}
	}

	[System.Diagnostics.DebuggerStepThrough()]
	private void InitializeComponent()
	{
		this.components = new System.ComponentModel.Container();
		System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(lsnsdedit));
		this.Label1 = new System.Windows.Forms.Label();
		this.esc = new System.Windows.Forms.Button();
		this.wait_to_mk_op = new System.Windows.Forms.Timer(this.components);
		this.mk_op_to_100 = new System.Windows.Forms.Timer(this.components);
		this.mk_op_to_0 = new System.Windows.Forms.Timer(this.components);
		this.savetimer = new System.Windows.Forms.Timer(this.components);
		this.Str_Wth_Win = new System.Windows.Forms.CheckBox();
		this.show_lsnsd = new System.Windows.Forms.CheckBox();
		this.PictureBox1 = new System.Windows.Forms.Panel();
		this.Panel1 = new System.Windows.Forms.Panel();
		this.stdyn = new System.Windows.Forms.CheckBox();
		this.Label2 = new System.Windows.Forms.Label();
		this.Label3 = new System.Windows.Forms.Label();
		this.rstyn = new System.Windows.Forms.CheckBox();
		this.alweditkey = new System.Windows.Forms.Timer(this.components);
		this.std_hour = new System.Windows.Forms.ComboBox();
		this.rst_hour = new System.Windows.Forms.ComboBox();
		this.rst_minute = new System.Windows.Forms.ComboBox();
		this.std_minute = new System.Windows.Forms.ComboBox();
		this.Button1 = new System.Windows.Forms.Button();
		this.std2_minute = new System.Windows.Forms.ComboBox();
		this.std2_hour = new System.Windows.Forms.ComboBox();
		this.Label4 = new System.Windows.Forms.Label();
		this.lockyn = new System.Windows.Forms.CheckBox();
		this.autoupdateyn = new System.Windows.Forms.CheckBox();
		this.PictureBox1.SuspendLayout();
		this.Panel1.SuspendLayout();
		this.SuspendLayout();
		//
		// Label1
		//
		this.Label1.AutoSize = true;
		this.Label1.BackColor = System.Drawing.Color.FromArgb(230, 230, 230);
		this.Label1.Font = new System.Drawing.Font("微软雅黑", 14.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.Label1.ForeColor = System.Drawing.Color.Black;
		this.Label1.Location = new System.Drawing.Point(12, 24);
		this.Label1.Name = "Label1";
		this.Label1.Size = new System.Drawing.Size(50, 26);
		this.Label1.TabIndex = 0;
		this.Label1.Text = "设置";
		this.Label1.MouseDown += new System.Windows.Forms.MouseEventHandler(this.label1_MouseDown);
		this.Label1.MouseMove += new System.Windows.Forms.MouseEventHandler(this.label1_MouseMove);
		this.Label1.MouseUp += new System.Windows.Forms.MouseEventHandler(this.label1_MouseUp);
		//
		// esc
		//
		this.esc.BackColor = System.Drawing.Color.FromArgb(230, 230, 230);
		this.esc.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("esc.BackgroundImage")));
		this.esc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
		this.esc.FlatAppearance.BorderSize = 0;
		this.esc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent;
		this.esc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent;
		this.esc.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
		this.esc.ForeColor = System.Drawing.Color.Black;
		this.esc.Location = new System.Drawing.Point(11, 31);
		this.esc.Name = "esc";
		this.esc.Size = new System.Drawing.Size(12, 12);
		this.esc.TabIndex = 1;
		this.esc.UseVisualStyleBackColor = false;
		this.esc.Click += new System.EventHandler(this.esc_Click);
		//
		// wait_to_mk_op
		//
		this.wait_to_mk_op.Enabled = true;
		this.wait_to_mk_op.Interval = 1000;
		this.wait_to_mk_op.Tick += new System.EventHandler(this.wait_to_mk_op_Tick);
		//
		// mk_op_to_100
		//
		this.mk_op_to_100.Interval = 15;
		this.mk_op_to_100.Tick += new System.EventHandler(this.mk_op_to_100_Tick);
		//
		// mk_op_to_0
		//
		this.mk_op_to_0.Interval = 15;
		this.mk_op_to_0.Tick += new System.EventHandler(this.mk_op_to_0_Tick);
		//
		// savetimer
		//
		this.savetimer.Interval = 1;
		//
		// Str_Wth_Win
		//
		this.Str_Wth_Win.AutoSize = true;
		this.Str_Wth_Win.Font = new System.Drawing.Font("微软雅黑", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.Str_Wth_Win.Location = new System.Drawing.Point(17, 75);
		this.Str_Wth_Win.Name = "Str_Wth_Win";
		this.Str_Wth_Win.Size = new System.Drawing.Size(75, 21);
		this.Str_Wth_Win.TabIndex = 24;
		this.Str_Wth_Win.Text = "开机启动";
		this.Str_Wth_Win.UseVisualStyleBackColor = true;
		this.Str_Wth_Win.CheckedChanged += new System.EventHandler(this.Str_Wth_Win_CheckedChanged);
		//
		// show_lsnsd
		//
		this.show_lsnsd.AutoSize = true;
		this.show_lsnsd.Font = new System.Drawing.Font("微软雅黑", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.show_lsnsd.Location = new System.Drawing.Point(17, 102);
		this.show_lsnsd.Name = "show_lsnsd";
		this.show_lsnsd.Size = new System.Drawing.Size(135, 21);
		this.show_lsnsd.TabIndex = 25;
		this.show_lsnsd.Text = "在桌面上显示课程表";
		this.show_lsnsd.UseVisualStyleBackColor = true;
		this.show_lsnsd.CheckedChanged += new System.EventHandler(this.show_lsnsd_CheckedChanged);
		//
		// PictureBox1
		//
		this.PictureBox1.BackColor = System.Drawing.Color.FromArgb(230, 230, 230);
		this.PictureBox1.Controls.Add(this.Panel1);
		this.PictureBox1.Controls.Add(this.Label1);
		this.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top;
		this.PictureBox1.Location = new System.Drawing.Point(0, 0);
		this.PictureBox1.Name = "PictureBox1";
		this.PictureBox1.Size = new System.Drawing.Size(353, 58);
		this.PictureBox1.TabIndex = 26;
		this.PictureBox1.MouseDown += new System.Windows.Forms.MouseEventHandler(this.PictureBox1_MouseDown);
		this.PictureBox1.MouseMove += new System.Windows.Forms.MouseEventHandler(this.PictureBox1_MouseMove);
		this.PictureBox1.MouseUp += new System.Windows.Forms.MouseEventHandler(this.PictureBox1_MouseUp);
		//
		// Panel1
		//
		this.Panel1.Controls.Add(this.esc);
		this.Panel1.Dock = System.Windows.Forms.DockStyle.Right;
		this.Panel1.Location = new System.Drawing.Point(315, 0);
		this.Panel1.Name = "Panel1";
		this.Panel1.Size = new System.Drawing.Size(38, 58);
		this.Panel1.TabIndex = 2;
		//
		// stdyn
		//
		this.stdyn.AutoSize = true;
		this.stdyn.Font = new System.Drawing.Font("微软雅黑", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.stdyn.Location = new System.Drawing.Point(17, 129);
		this.stdyn.Name = "stdyn";
		this.stdyn.Size = new System.Drawing.Size(75, 21);
		this.stdyn.TabIndex = 28;
		this.stdyn.Text = "定时关机";
		this.stdyn.UseVisualStyleBackColor = true;
		this.stdyn.CheckedChanged += new System.EventHandler(this.stdyn_CheckedChanged);
		//
		// Label2
		//
		this.Label2.AutoSize = true;
		this.Label2.Location = new System.Drawing.Point(63, 158);
		this.Label2.Name = "Label2";
		this.Label2.Size = new System.Drawing.Size(12, 20);
		this.Label2.TabIndex = 29;
		this.Label2.Text = ":";
		//
		// Label3
		//
		this.Label3.AutoSize = true;
		this.Label3.Location = new System.Drawing.Point(63, 252);
		this.Label3.Name = "Label3";
		this.Label3.Size = new System.Drawing.Size(12, 20);
		this.Label3.TabIndex = 33;
		this.Label3.Text = ":";
		//
		// rstyn
		//
		this.rstyn.AutoSize = true;
		this.rstyn.Font = new System.Drawing.Font("微软雅黑", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.rstyn.Location = new System.Drawing.Point(17, 223);
		this.rstyn.Name = "rstyn";
		this.rstyn.Size = new System.Drawing.Size(75, 21);
		this.rstyn.TabIndex = 32;
		this.rstyn.Text = "定时重启";
		this.rstyn.UseVisualStyleBackColor = true;
		this.rstyn.CheckedChanged += new System.EventHandler(this.rstyn_CheckedChanged);
		//
		// alweditkey
		//
		this.alweditkey.Enabled = true;
		this.alweditkey.Interval = 500;
		this.alweditkey.Tick += new System.EventHandler(this.alweditkey_Tick);
		//
		// std_hour
		//
		this.std_hour.FormattingEnabled = true;
		this.std_hour.Items.AddRange(new object[] { "00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23" });
		this.std_hour.Location = new System.Drawing.Point(17, 155);
		this.std_hour.Name = "std_hour";
		this.std_hour.Size = new System.Drawing.Size(40, 28);
		this.std_hour.TabIndex = 35;
		//
		// rst_hour
		//
		this.rst_hour.FormattingEnabled = true;
		this.rst_hour.Items.AddRange(new object[] { "00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23" });
		this.rst_hour.Location = new System.Drawing.Point(17, 249);
		this.rst_hour.Name = "rst_hour";
		this.rst_hour.Size = new System.Drawing.Size(40, 28);
		this.rst_hour.TabIndex = 36;
		//
		// rst_minute
		//
		this.rst_minute.FormattingEnabled = true;
		this.rst_minute.Items.AddRange(new object[] { "00", "05", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55" });
		this.rst_minute.Location = new System.Drawing.Point(81, 249);
		this.rst_minute.Name = "rst_minute";
		this.rst_minute.Size = new System.Drawing.Size(40, 28);
		this.rst_minute.TabIndex = 37;
		//
		// std_minute
		//
		this.std_minute.FormattingEnabled = true;
		this.std_minute.Items.AddRange(new object[] { "00", "05", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55" });
		this.std_minute.Location = new System.Drawing.Point(81, 155);
		this.std_minute.Name = "std_minute";
		this.std_minute.Size = new System.Drawing.Size(40, 28);
		this.std_minute.TabIndex = 38;
		//
		// Button1
		//
		this.Button1.Font = new System.Drawing.Font("微软雅黑", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.Button1.Location = new System.Drawing.Point(17, 337);
		this.Button1.Name = "Button1";
		this.Button1.Size = new System.Drawing.Size(75, 25);
		this.Button1.TabIndex = 39;
		this.Button1.Text = "检查更新";
		this.Button1.UseVisualStyleBackColor = true;
		this.Button1.Click += new System.EventHandler(this.Button1_Click);
		//
		// std2_minute
		//
		this.std2_minute.FormattingEnabled = true;
		this.std2_minute.Items.AddRange(new object[] { "00", "05", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55" });
		this.std2_minute.Location = new System.Drawing.Point(81, 189);
		this.std2_minute.Name = "std2_minute";
		this.std2_minute.Size = new System.Drawing.Size(40, 28);
		this.std2_minute.TabIndex = 42;
		//
		// std2_hour
		//
		this.std2_hour.FormattingEnabled = true;
		this.std2_hour.Items.AddRange(new object[] { "00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23" });
		this.std2_hour.Location = new System.Drawing.Point(17, 189);
		this.std2_hour.Name = "std2_hour";
		this.std2_hour.Size = new System.Drawing.Size(40, 28);
		this.std2_hour.TabIndex = 41;
		//
		// Label4
		//
		this.Label4.AutoSize = true;
		this.Label4.Location = new System.Drawing.Point(63, 192);
		this.Label4.Name = "Label4";
		this.Label4.Size = new System.Drawing.Size(12, 20);
		this.Label4.TabIndex = 40;
		this.Label4.Text = ":";
		//
		// lockyn
		//
		this.lockyn.AutoSize = true;
		this.lockyn.Font = new System.Drawing.Font("微软雅黑", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.lockyn.Location = new System.Drawing.Point(17, 283);
		this.lockyn.Name = "lockyn";
		this.lockyn.Size = new System.Drawing.Size(75, 21);
		this.lockyn.TabIndex = 43;
		this.lockyn.Text = "自动熄屏";
		this.lockyn.UseVisualStyleBackColor = true;
		this.lockyn.CheckedChanged += new System.EventHandler(this.lockyn_CheckedChanged);
		//
		// autoupdateyn
		//
		this.autoupdateyn.AutoSize = true;
		this.autoupdateyn.Font = new System.Drawing.Font("微软雅黑", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.autoupdateyn.Location = new System.Drawing.Point(17, 310);
		this.autoupdateyn.Name = "autoupdateyn";
		this.autoupdateyn.Size = new System.Drawing.Size(99, 21);
		this.autoupdateyn.TabIndex = 44;
		this.autoupdateyn.Text = "自动下载更新";
		this.autoupdateyn.UseVisualStyleBackColor = true;
		this.autoupdateyn.CheckedChanged += new System.EventHandler(this.autoupdateyn_CheckedChanged);
		//
		// lsnsdedit
		//
		this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
		this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
		this.BackColor = System.Drawing.Color.FromArgb(230, 230, 230);
		this.ClientSize = new System.Drawing.Size(353, 386);
		this.ControlBox = false;
		this.Controls.Add(this.autoupdateyn);
		this.Controls.Add(this.lockyn);
		this.Controls.Add(this.std2_minute);
		this.Controls.Add(this.std2_hour);
		this.Controls.Add(this.Label4);
		this.Controls.Add(this.Button1);
		this.Controls.Add(this.std_minute);
		this.Controls.Add(this.rst_minute);
		this.Controls.Add(this.rst_hour);
		this.Controls.Add(this.std_hour);
		this.Controls.Add(this.Label3);
		this.Controls.Add(this.rstyn);
		this.Controls.Add(this.Label2);
		this.Controls.Add(this.stdyn);
		this.Controls.Add(this.PictureBox1);
		this.Controls.Add(this.show_lsnsd);
		this.Controls.Add(this.Str_Wth_Win);
		this.Font = new System.Drawing.Font("微软雅黑", 10.5F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
		this.ForeColor = System.Drawing.Color.Black;
		this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
		this.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
		this.MaximizeBox = false;
		this.MinimizeBox = false;
		this.Name = "lsnsdedit";
		this.Opacity = 0D;
		this.ShowIcon = false;
		this.ShowInTaskbar = false;
		this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
		this.Text = "设置";
		this.TopMost = true;
		this.PictureBox1.ResumeLayout(false);
		this.PictureBox1.PerformLayout();
		this.Panel1.ResumeLayout(false);
		this.ResumeLayout(false);
		this.PerformLayout();
	}
}
}
