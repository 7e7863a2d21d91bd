/*
 * A borderless settings window that reads saved options from small text files under the
 * application folder into check boxes and hour/minute combo boxes, and writes each change straight
 * back to its file. Load fills the controls, then keeps the window only when the first
 * command-line argument is "alwstart"; otherwise it disposes it. The window starts fully
 * transparent: wait_to_mk_op fires once after a second and starts the fade-in, and the close
 * button starts the matching fade-out, which disposes the window at zero. A one-shot timer reloads
 * the times after 500 ms and only then attaches the combo-box save handlers. The header panel and
 * title label share dragging, x and y to move the window.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Windows.Forms;

namespace fentevex.Sysst
{
[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
public partial class lsnsdedit : System.Windows.Forms.Form
{
	/// <summary>
	/// Only Load is attached here; InitializeComponent wires every other handler.
	/// </summary>
	public lsnsdedit()
	{
		Load += lsnsdedit_Load;
		InitializeComponent();
	}

	//窗体已加载

	private void lsnsdedit_Load(object sender, System.EventArgs e)
	{
		//显示版本号


		Label1.Text = "设置 " + System.IO.File.ReadAllText(Application.StartupPath + @"\sysversion.NUMonly.dll");


		//显示时间

		std_hour.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.std.dll"),1,2);
		// Each time file holds HHMM, and Mid is 1-based: "0830" gives hour "08" from position 1
		// and minute "30" from position 3; a shorter file yields a shorter or empty string.
		std_minute.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.std.dll"),3,2);
		std2_hour.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.std2.dll"), 1, 2);
		std2_minute.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.std2.dll"), 3, 2);
		rst_hour.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.rst.dll"), 1, 2);
		rst_minute.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.rst.dll"), 3, 2);

		//读取开机启动

		string de_desktop = Conversions.ToString(NewLateBinding.LateGet(Interaction.CreateObject("Wscript.shell"), null, "SpecialFolders", new object[] { "Desktop" }, null, null, null));
		// Dropping the last 8 characters removes "\Desktop" from the desktop path, leaving the
		// profile folder, e.g. C:\Users\someone\Desktop becomes C:\Users\someone. Dir returns ""
		// when no file matches. Checking the box fires its handler, which rewrites the same
		// shortcut.
		if (FileSystem.Dir(Strings.Mid(de_desktop, 1, Strings.Len(de_desktop) - 8) + "\\AppData\\Roaming" + "\\Microsoft\\Windows\\Start Menu\\Programs\\Startup\\FENTEVEX.lnk", Microsoft.VisualBasic.FileAttribute.Normal) == "")
		{
			Str_Wth_Win.CheckState = System.Windows.Forms.CheckState.Unchecked;
		}
		else
		{
			Str_Wth_Win.CheckState = System.Windows.Forms.CheckState.Checked;
		}

		//读取是否显示桌面课程表

		if (System.IO.File.ReadAllText(Application.StartupPath + @"\lib\sys\kcb.showyn.dll") == "1")
		{
			// The CheckedChanged handlers are already wired by the designer, so a change of state
			// here runs them. This box's handler starts the timetable process and sleeps for a
			// second, so it is unhooked while the saved state is shown.
			show_lsnsd.CheckedChanged -= show_lsnsd_CheckedChanged;
			show_lsnsd.CheckState = System.Windows.Forms.CheckState.Checked;
			show_lsnsd.CheckedChanged += show_lsnsd_CheckedChanged;
		}
		else
		{
			// Unchecked is already the default, so no change event fires and the handler's
			// taskkill does not run.
			show_lsnsd.CheckState = System.Windows.Forms.CheckState.Unchecked;
		}
	
				
		//读取定时关机
		
		if (System.IO.File.ReadAllText(Application.StartupPath + @"\lib\sys\pwrtm.std.swh.dll") == "1")
		{
			// Checking fires stdyn_CheckedChanged, which writes "1" back to the same file and
			// enables the time boxes.
			stdyn.CheckState = System.Windows.Forms.CheckState.Checked;
		}
		else
		{
			// Unchecked is the default, so no event fires here, and the time boxes must be
			// disabled by hand.
			stdyn.CheckState = System.Windows.Forms.CheckState.Unchecked;
			std_hour.Enabled = false;
			std_minute.Enabled = false;
			std2_hour.Enabled = false;
			std2_minute.Enabled = false;
		}

		//读取定时重启


		if (System.IO.File.ReadAllText(Application.StartupPath + @"\lib\sys\pwrtm.rst.swh.dll") == "1")
		{
			rstyn.CheckState = System.Windows.Forms.CheckState.Checked;
		}
		else
		{
			// As with shutdown, no event fires here, so the restart boxes are disabled directly.
			rstyn.CheckState = System.Windows.Forms.CheckState.Unchecked;
			rst_hour.Enabled = false;
			rst_minute.Enabled = false;
		}

		//读取自动熄屏
		
		if (System.IO.File.ReadAllText(Application.StartupPath + @"\lib\sys\autolockscreen.dll") == "1")
		{
			lockyn.CheckState = System.Windows.Forms.CheckState.Checked;
		}
		else
		{
			lockyn.CheckState = System.Windows.Forms.CheckState.Unchecked;
		}

		//读取自动更新


		if (System.IO.File.ReadAllText(Application.StartupPath + @"\lib\sys\AutoCheckUpdates.dll") == "1")
		{
			autoupdateyn.CheckState = System.Windows.Forms.CheckState.Checked;
		}
		else
		{
			autoupdateyn.CheckState = System.Windows.Forms.CheckState.Unchecked;
		}


		//加载直接执行操作


		try
		{
			// With no arguments, CommandLineArgs[0] throws; the catch then disposes the window.
			// Only "alwstart" keeps it open and starts eventlogsmgr.exe, passing the product name
			// joined to a fixed message.
			if (fentevex.Sysst.My.MyProject.Application.CommandLineArgs[0] == "alwstart")
			{
				ProcessStartInfo de_info_1 = new ProcessStartInfo();
				de_info_1.FileName = Application.StartupPath + @"\eventlogsmgr.exe";
				de_info_1.UseShellExecute = true;
				de_info_1.Arguments = Application.ProductName + "打开系统设置";
				Process de_p_1 = new Process();
				de_p_1.StartInfo = de_info_1;
				de_p_1.Start();
				return;
			}
			// Any other first argument closes the window right after loading.
			Dispose();
		}
		catch (Exception)
		{
			Dispose();
		}

	}

	

	private void mk_op_to_100_Tick(object sender, System.EventArgs e)
	{
		// Each 15 ms tick adds 0.1. The Form setter clamps values above 1, so Opacity settles on
		// exactly 1.0 after about ten ticks and the timer stops.
		this.Opacity = this.Opacity + 0.1d;
		if (this.Opacity == 1.0d)
		{
			mk_op_to_100.Enabled = false;
		}
	}

	/// <summary>
	/// One-shot: after 1000 ms it starts the fade-in and switches itself off.
	/// </summary>
	private void wait_to_mk_op_Tick(object sender, System.EventArgs e)
	{
		mk_op_to_100.Enabled = true;
		wait_to_mk_op.Enabled = false;
	}

	private void esc_Click(object sender, System.EventArgs e)
	{
		mk_op_to_0.Enabled = true;
	}

	private void mk_op_to_0_Tick(object sender, System.EventArgs e)
	{
		// Mirrors the fade-in; the setter clamps at 0, so the window is disposed once Opacity
		// reaches 0.0.
		this.Opacity = this.Opacity + -0.1d;
		if (this.Opacity == 0.0d)
		{
			Dispose();
		}

	}

	/// <summary>
	/// Shared by the panel and label mouse handlers: the drag flag and the cursor's offset from the
	/// window's top-left corner.
	/// </summary>
	public bool dragging;
	public int x;
	public int y;
	

	private void PictureBox1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
	{
		dragging = true;
		// Cursor at (500,300) with the window at (400,250) gives x=100, y=50.
		x = Cursor.Position.X - this.Left;
		y = Cursor.Position.Y - this.Top;
	}

	private void PictureBox1_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
	{
		if (dragging)
		{
			// Keeping the offset moves the window with the cursor: moving to (520,310) puts the
			// window at (420,260).
			this.Top = Cursor.Position.Y - y;
			this.Left = Cursor.Position.X - x;
		}
	}

	private void PictureBox1_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
	{
		dragging = false;
	}

	private void label1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
	{
		dragging = true;
		x = Cursor.Position.X - this.Left;
		y = Cursor.Position.Y - this.Top;

	}

	private void Str_Wth_Win_CheckedChanged(object sender, System.EventArgs e)
	{
		string de_desktop = Conversions.ToString(NewLateBinding.LateGet(Interaction.CreateObject("Wscript.shell"), null, "SpecialFolders", new object[] { "Desktop" }, null, null, null));
		// Same profile-folder derivation as in Load.
		string de_startup = Strings.Mid(de_desktop, 1, Strings.Len(de_desktop) - 8) + "\\AppData\\Roaming" + "\\Microsoft\\Windows\\Start Menu\\Programs\\Startup\\FENTEVEX.lnk";
		if (Str_Wth_Win.CheckState == System.Windows.Forms.CheckState.Checked)
		{
			object de_w = Interaction.CreateObject("Wscript.shell");
			// Late-bound WScript.Shell: CreateShortcut returns a shortcut object for the path,
			// TargetPath points it at fentevex.loadprocess.exe, and Save writes the file,
			// replacing any existing one.
			object de_lnk = NewLateBinding.LateGet(de_w, null, "CreateShortcut", new object[] { de_startup }, null, null, null);
			NewLateBinding.LateSet(de_lnk, null, "TargetPath", new object[] { Application.StartupPath + @"\fentevex.loadprocess.exe" }, null, null);
			NewLateBinding.LateCall(de_lnk, null, "Save", new object[0], null, null, null, true);
		}
		else
		{
			// The shortcut is deleted only when Dir finds it, so Kill is not called on a missing
			// file.
			if (FileSystem.Dir(de_startup, Microsoft.VisualBasic.FileAttribute.Normal) == "")
			{

			}
			else
			{
				FileSystem.Kill(de_startup);
			}
		}

	}

	private void show_lsnsd_CheckedChanged(object sender, System.EventArgs e)
	{
		if (show_lsnsd.CheckState == System.Windows.Forms.CheckState.Checked)
		{
			// Writes the flag, then starts the desktop timetable with "alwstart".
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\kcb.showyn.dll", "1");

			ProcessStartInfo kcb_yes_info = new ProcessStartInfo();
			kcb_yes_info.FileName = Application.StartupPath + @"\fentevex.desktopkcb.exe";
			kcb_yes_info.UseShellExecute = true;
			kcb_yes_info.Arguments = "alwstart";
			Process kcb_yes_p = new Process();
			kcb_yes_p.StartInfo = kcb_yes_info;
			kcb_yes_p.Start();
		}
		else
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\kcb.showyn.dll", "0");
			// Runs a hidden cmd (window style 0) and waits for it; taskkill -f ends every running
			// fentevex.desktopkcb.exe.
			NewLateBinding.LateCall(Interaction.CreateObject("wscript.shell"), null, "run", new object[] { "cmd.exe /c taskkill -f -im fentevex.desktopkcb.exe", 0 }, null, null, null, true);
		}

		// Blocks the UI thread for one second after either branch.
		System.Threading.Thread.Sleep(1000);

	}

	private void stdyn_CheckedChanged(object sender, System.EventArgs e)
	{
		// One flag covers both shutdown times, so all four boxes are enabled or disabled together.
		if (stdyn.CheckState == System.Windows.Forms.CheckState.Checked)
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\pwrtm.std.swh.dll", "1");
			std_hour.Enabled = true;
			std_minute.Enabled = true;
			std2_hour.Enabled = true;
			std2_minute.Enabled = true;
		}
		else
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\pwrtm.std.swh.dll", "0");
			std_hour.Enabled = false;
			std_minute.Enabled = false;
			std2_hour.Enabled = false;
			std2_minute.Enabled = false;
		}
	}

	private void rstyn_CheckedChanged(object sender, System.EventArgs e)
	{
		if (rstyn.CheckState == System.Windows.Forms.CheckState.Checked)
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\pwrtm.rst.swh.dll", "1");
			rst_hour.Enabled = true;
			rst_minute.Enabled = true;
		}
		else
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\pwrtm.rst.swh.dll", "0");
			rst_hour.Enabled = false;
			rst_minute.Enabled = false;
		}
	}
	//始终编辑

	private void alweditkey_Tick(object sender, System.EventArgs e)
	{
		// The times are set before the handlers below are attached, so this reload does not write
		// the files back.
		std_hour.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.std.dll"),1,2);
		std_minute.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.std.dll"),3,2);
		std2_hour.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.std2.dll"), 1, 2);
		std2_minute.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.std2.dll"), 3, 2);
		rst_hour.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.rst.dll"), 1, 2);
		rst_minute.Text = Strings.Mid(System.IO.File.ReadAllText(Application.StartupPath + @"\lib\user\pwrtm.rst.dll"), 3, 2);
		// The std2 boxes reuse the std handlers; the sender decides which file is written.
		std_hour.SelectedIndexChanged += std_hour_SelectedIndexChanged;
		std_minute.SelectedIndexChanged += std_minute_SelectedIndexChanged;
		std2_hour.SelectedIndexChanged += std_hour_SelectedIndexChanged;
		std2_minute.SelectedIndexChanged += std_minute_SelectedIndexChanged;
		rst_hour.SelectedIndexChanged += rst_hour_SelectedIndexChanged;
		rst_minute.SelectedIndexChanged += rst_minute_SelectedIndexChanged;		
		
		// Stopping after one tick attaches each handler once; every repeated += would make each
		// change write the file again.
		alweditkey.Enabled = false;
	}

	//保存时间

	private void std_hour_SelectedIndexChanged(object sender, System.EventArgs e)
	{
		// The std2 boxes share this handler, so the sender picks the file: HHMM, as Load reads it.
		if (sender == std2_hour || sender == std2_minute)
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\user\pwrtm.std2.dll", std2_hour.Text + std2_minute.Text);
		}
		else
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\user\pwrtm.std.dll", std_hour.Text + std_minute.Text);
		}
	}

	/// <summary>
	/// Passes the same sender on, so std2_minute still selects the std2 file.
	/// </summary>
	private void std_minute_SelectedIndexChanged(object sender, System.EventArgs e)
	{
		std_hour_SelectedIndexChanged(sender, e);
	}

	private void rst_hour_SelectedIndexChanged(object sender, System.EventArgs e)
	{
		// Hour then minute, e.g. "21" + "30" writes "2130", the HHMM form Load reads.
		System.IO.File.WriteAllText(Application.StartupPath + @"\lib\user\pwrtm.rst.dll", rst_hour.Text + rst_minute.Text);
	}

	private void rst_minute_SelectedIndexChanged(object sender, System.EventArgs e)
	{
		rst_hour_SelectedIndexChanged(sender, e);
	}

	private void Button1_Click(object sender, System.EventArgs e)
	{
		// Starts Updatemgr.exe with "alwstart".
		ProcessStartInfo info = new ProcessStartInfo();
		info.FileName = Application.StartupPath + @"\Updatemgr.exe";
		info.UseShellExecute = true;
		info.Arguments = "alwstart";
		Process p = new Process();
		p.StartInfo = info;
		p.Start();

	}

	//自动熄屏
	
	
	private void lockyn_CheckedChanged(object sender, System.EventArgs e)
	{
		// Stores "1" or "0", the values Load compares against.
		if (lockyn.CheckState == System.Windows.Forms.CheckState.Checked)
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\autolockscreen.dll", "1");
		}
		else
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\autolockscreen.dll", "0");
		}
	}

	private void autoupdateyn_CheckedChanged(object sender, System.EventArgs e)
	{
		if (autoupdateyn.CheckState == System.Windows.Forms.CheckState.Checked)
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\AutoCheckUpdates.dll", "1");
		}
		else
		{
			System.IO.File.WriteAllText(Application.StartupPath + @"\lib\sys\AutoCheckUpdates.dll", "0");
		}

	}

	/// <summary>
	/// Same drag logic as the panel, so the window can be dragged from the title label too.
	/// </summary>
	private void label1_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
	{
		if (dragging)
		{
			this.Top = Cursor.Position.Y - y;
			this.Left = Cursor.Position.X - x;
		}

	}

	private void label1_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
	{
		dragging = false;
	}
}
}
