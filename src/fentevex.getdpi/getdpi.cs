/*
 * Measures the display scale through a hidden form and writes it, with the button font size and
 * the screen working area, to text files under the startup folder, then closes. The constructor
 * wires Load and Shown and sets failed before InitializeComponent enables Timer1. Load keeps the
 * form only when the first command-line argument is "alwstart", and Shown hides it. Each Timer1
 * tick compares the stored scale with the current one, enabling dpiupdt on a change, and enables
 * wait_to_dispose on success. The shared failed flag lets the catch block decide whether to start
 * Sysqkstp.exe and log an error.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace fentevex.getdpi
{
    public partial class getdpi : global::System.Windows.Forms.Form
    {
        public getdpi()
        {
            Load += new global::System.EventHandler(getdpi_Load);
            Shown += new global::System.EventHandler(getdpi_Shown);
            // Set before InitializeComponent enables Timer1, though each tick resets it to true
            // before doing any work.
            failed = true;
            InitializeComponent();
        }

        private void getdpi_Load(object sender, global::System.EventArgs e)
        {
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                // CommandLineArgs[0] throws when no argument is passed, and the catch then
                // disposes the form. The compare is case-sensitive, so only an exact "alwstart"
                // keeps the form alive.
                if((Operators.CompareString(My.MyProject.Application.CommandLineArgs[0], "alwstart", false) == 0))
                {
                    global::System.Diagnostics.Process.Start(global::System.Windows.Forms.Application.StartupPath + "\\eventlogsmgr.exe", global::System.Windows.Forms.Application.ProductName + "正在启动");
                }
                else
                {
                    // Disposing during Load closes the form before it is shown, and Timer1 goes
                    // with it.
                    Dispose();
                }
            }
            catch(global::System.Exception exception)
            {
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(exception);
                Dispose();
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }

        private void getdpi_Shown(object sender, global::System.EventArgs e)
        {
            // Opacity is 0 from the designer and the form is hidden once shown, so it never
            // appears while its timers keep running.
            Hide();
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void Timer1_Tick(object sender, global::System.EventArgs e)
        {
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            string widthText = default;
            string heightText = default;
            try
            {
                // Reset at every tick so a false left by an earlier tick cannot hide a failure in
                // this one.
                failed = true;
                // FileSystem.Dir returns "" when no Normal-attribute file matches, so this branch
                // runs when dpi.dll is missing.
                if((Operators.CompareString(FileSystem.Dir(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll", FileAttribute.Normal), "", false) == 0))
                {
                    // When new.dll is missing too, an empty new.dll is created and copied over to
                    // become dpi.dll.
                    if((Operators.CompareString(FileSystem.Dir(global::System.Windows.Forms.Application.StartupPath + "\\lib\\model\\new.dll", FileAttribute.Normal), "", false) == 0))
                    {
                        global::System.IO.File.Create(global::System.Windows.Forms.Application.StartupPath + "\\lib\\model\\new.dll").Dispose();
                        global::System.IO.File.Copy(global::System.Windows.Forms.Application.StartupPath + "\\lib\\model\\new.dll", global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll");
                        // Button1 is designed 100 px wide at 96 DPI with AutoScaleMode.Dpi, so its
                        // runtime width over 100 gives the scale factor, e.g. 150 px at 144 DPI
                        // gives 1.5. The new template is empty, which Val reads as 0, a changed
                        // scale.
                        if((Conversion.Val(My.MyProject.Computer.FileSystem.ReadAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll")) == Button1.Width / 100d))
                        {
                        }
                        else
                        {
                            dpiupdt.Enabled = true;
                        }
                        // Overwrites rather than appends, so the file holds only the latest scale,
                        // e.g. "1.25" for a 125 px button.
                        My.MyProject.Computer.FileSystem.WriteAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll", Conversions.ToString(Button1.Width / 100d), false);
                    }
                    else
                    {
                        global::System.IO.File.Copy(global::System.Windows.Forms.Application.StartupPath + "\\lib\\model\\new.dll", global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll");
                        if((Conversions.ToDouble(My.MyProject.Computer.FileSystem.ReadAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll")) == Button1.Width / 100d))
                        {
                        }
                        else
                        {
                            dpiupdt.Enabled = true;
                        }
                        My.MyProject.Computer.FileSystem.WriteAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll", Conversions.ToString(Button1.Width / 100d), false);
                    }
                }
                else
                {
                    // dpi.dll already exists, so its stored scale is compared with the current one
                    // and any mismatch enables dpiupdt.
                    if((Conversions.ToDouble(My.MyProject.Computer.FileSystem.ReadAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll")) == Button1.Width / 100d))
                    {
                    }
                    else
                    {
                        dpiupdt.Enabled = true;
                    }
                    My.MyProject.Computer.FileSystem.WriteAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dpi.dll", Conversions.ToString(Button1.Width / 100d), false);
                }
                // Rewritten with "1" on every tick that gets this far.
                global::System.IO.File.WriteAllText(global::System.Windows.Forms.Application.StartupPath + "\\liveport\\getdpi_alwNEXTkey.dll", "1");
                // Button1's font is designed at 12 points, and the size written here is the one
                // the control reports at run time.
                global::System.IO.File.WriteAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dsktp.tp.frftsz.dll", Conversions.ToString(Button1.Font.Size));
                // Left-pads the working-area width to four digits, e.g. 800 becomes "0800" and
                // 1920 stays "1920". Widths of 10000 or more come out longer than four digits.
                if((My.MyProject.Computer.Screen.WorkingArea.Width < 10d))
                {
                    widthText = "000" + Conversions.ToString(My.MyProject.Computer.Screen.WorkingArea.Width);
                }
                else if((My.MyProject.Computer.Screen.WorkingArea.Width < 100d))
                {
                    widthText = "00" + Conversions.ToString(My.MyProject.Computer.Screen.WorkingArea.Width);
                }
                else if((My.MyProject.Computer.Screen.WorkingArea.Width < 1000d))
                {
                    widthText = "0" + Conversions.ToString(My.MyProject.Computer.Screen.WorkingArea.Width);
                }
                else
                {
                    widthText = Conversions.ToString(My.MyProject.Computer.Screen.WorkingArea.Width);
                }
                // The height is padded the same way, e.g. 1040 stays "1040" and 768 becomes
                // "0768".
                if((My.MyProject.Computer.Screen.WorkingArea.Height < 10d))
                {
                    heightText = "000" + Conversions.ToString(My.MyProject.Computer.Screen.WorkingArea.Height);
                }
                else if((My.MyProject.Computer.Screen.WorkingArea.Height < 100d))
                {
                    heightText = "00" + Conversions.ToString(My.MyProject.Computer.Screen.WorkingArea.Height);
                }
                else if((My.MyProject.Computer.Screen.WorkingArea.Height < 1000d))
                {
                    heightText = "0" + Conversions.ToString(My.MyProject.Computer.Screen.WorkingArea.Height);
                }
                else
                {
                    heightText = Conversions.ToString(My.MyProject.Computer.Screen.WorkingArea.Height);
                }
                // Width and height are joined with no separator, e.g. 1920 by 1040 gives
                // "19201040". Readers can split at four characters only while both values stay
                // under 10000.
                global::System.IO.File.WriteAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\wkar.dll", widthText + heightText);
                // The offset file is created with "0" only when it is absent, so an existing value
                // is never overwritten.
                if((Operators.CompareString(FileSystem.Dir(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dsktp.sd.leftCHAZHI.dll", FileAttribute.Normal), "", false) == 0))
                {
                    global::System.IO.File.WriteAllText(global::System.Windows.Forms.Application.StartupPath + "\\lib\\sys\\dsktp.sd.leftCHAZHI.dll", "0");
                }
                // The form is disposed on wait_to_dispose's next tick, which also stops Timer1.
                wait_to_dispose.Enabled = true;
                failed = false;
                if(failed)
                {
                    global::System.Diagnostics.Process.Start(global::System.Windows.Forms.Application.StartupPath + "\\Sysqkstp.exe", "alwstart");
                    global::System.Diagnostics.Process.Start(global::System.Windows.Forms.Application.StartupPath + "\\eventlogsmgr.exe", global::System.Windows.Forms.Application.ProductName + "更新DPI时遇到错误");
                }
            }
            catch(global::System.Exception exception)
            {
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(exception);
                // failed is still true from the start of this tick if the failure came before the
                // success path cleared it. In that case the companion program is started with
                // "alwstart" and the error is logged.
                if(failed)
                {
                    global::System.Diagnostics.Process.Start(global::System.Windows.Forms.Application.StartupPath + "\\Sysqkstp.exe", "alwstart");
                    global::System.Diagnostics.Process.Start(global::System.Windows.Forms.Application.StartupPath + "\\eventlogsmgr.exe", global::System.Windows.Forms.Application.ProductName + "更新DPI时遇到错误");
                }
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }

        private void dpiupdt_Tick(object sender, global::System.EventArgs e)
        {
            // dpiupdt has a 1 ms interval, so this runs almost at once after a tick enables it. It
            // logs a DPI-updated notice and then disables itself, so each detected change sends
            // one message.
            global::System.Diagnostics.Process.Start(global::System.Windows.Forms.Application.StartupPath + "\\eventlogsmgr.exe", global::System.Windows.Forms.Application.ProductName + "更新了DPI");
            dpiupdt.Enabled = false;
        }

        private void wait_to_dispose_Tick(object sender, global::System.EventArgs e)
        {
            // The timers were created on the components container, which the designer's Dispose
            // override disposes along with the form.
            Dispose();
        }

        private void openappmgr_Tick(object sender, global::System.EventArgs e)
        {
            // One-shot: nothing is named for it to open, so it only stops itself.
            openappmgr.Enabled = false;
        }

        /// <summary>
        /// Button1 serves only as the object whose scaled width and font are measured, and a click
        /// does nothing.
        /// </summary>
        private void Button1_Click(object sender, System.EventArgs e)
        {
        }
    }
}
