/*
 * Runs the DPI helper form in this process against files prepared under the app folder, then
 * checks what it writes and logs. RunProbe sets up the stored scale and offset, shows the form,
 * waits for the form to dispose itself and asserts the outputs every run shares. Each test then
 * checks its own case.
 */
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Xunit;
using static fentevex.Tests.App;

namespace fentevex.Tests
{
    public class DpiProbeTests
    {
        /// <summary>
        /// With storedScale null the current scale is stored, with "" dpi.dll and its template are
        /// removed, and any other text is written as given; with leftOffset null the offset file
        /// stays missing.
        /// </summary>
        static fentevex.getdpi.getdpi RunProbe(string storedScale, string leftOffset)
        {
            ClearLogs();
            // getdpi_Load reads this first argument. Without "alwstart" the form disposes itself
            // before any file work.
            SetCommandLine(fentevex.getdpi.My.MyProject.Application, "alwstart");
            var probe = new fentevex.getdpi.getdpi();
            // An empty stored scale stands for none: no dpi.dll and no template for it.
            if (storedScale == "")
            {
                File.Delete(AppPath(@"lib\sys\dpi.dll"));
                Directory.CreateDirectory(AppPath(@"lib\model"));
                File.Delete(AppPath(@"lib\model\new.dll"));
            }
            else WriteData(@"lib\sys\dpi.dll", storedScale ?? Conversions.ToString(probe.Button1.Width / 100d));
            File.Delete(AppPath(@"lib\sys\dsktp.sd.leftCHAZHI.dll"));
            if (leftOffset != null) WriteData(@"lib\sys\dsktp.sd.leftCHAZHI.dll", leftOffset);
            probe.Show();
            // Disposal comes from the wait_to_dispose tick that Timer1 enables after writing its
            // files.
            Assert.True(PumpUntil(() => probe.IsDisposed));
            Assert.True(PumpUntil(() => EventLog().Contains("正在启动")));
            var area = Screen.PrimaryScreen.WorkingArea;
            // Matches the helper's four-digit zero padding, with width first, e.g. 1920x1040 gives
            // "19201040".
            Assert.Equal($"{area.Width:0000}{area.Height:0000}", ReadData(@"lib\sys\wkar.dll"));
            Assert.Equal("12", ReadData(@"lib\sys\dsktp.tp.frftsz.dll"));
            Assert.Equal(Conversions.ToString(probe.Button1.Width / 100d), ReadData(@"lib\sys\dpi.dll"));
            return probe;
        }

        [Fact]
        public void ChangedScaleIsWrittenAndLoggedAndAMissingOffsetSeeded()
        {
            RunProbe("9", null);
            Assert.True(PumpUntil(() => EventLog().Contains("更新了DPI")));
            Assert.Equal("0", ReadData(@"lib\sys\dsktp.sd.leftCHAZHI.dll"));
        }

        [Fact]
        public void FirstRunStoresTheScaleAndLogsIt()
        {
            RunProbe("", "7");
            Assert.True(PumpUntil(() => EventLog().Contains("更新了DPI")));
            Assert.DoesNotContain("更新DPI时遇到错误", EventLog());
        }

        [Fact]
        public void SameScaleIsNotLoggedAndAnOffsetIsKept()
        {
            RunProbe(null, "7");
            PumpUntil(() => EventLog().Contains("更新了DPI"), 2);
            Assert.DoesNotContain("更新了DPI", EventLog());
            Assert.Equal("7", ReadData(@"lib\sys\dsktp.sd.leftCHAZHI.dll"));
        }

        [Fact]
        public void ExitsAtOnceWithoutAlwstart()
        {
            // With no argument, getdpi_Load disposes the only form, so the process ends.
            Assert.True(StartExe("fentevex.getdpi.exe").WaitForExit(20000));
        }
    }
}
