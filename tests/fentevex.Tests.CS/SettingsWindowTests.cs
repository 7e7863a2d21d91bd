/*
 * Drives the lsnsdedit settings window in this process, with HOME pointed at a new temporary
 * folder. Each test seeds the switch and time files under the app folder, opens a window and reads
 * the files back after each change. The event log and the started-programs record show what the
 * window launched. Dispose restores HOME and kills any program whose command line names the app
 * folder.
 */
using System;
using System.IO;
using fentevex.Sysst;
using Xunit;
using static fentevex.Tests.App;

namespace fentevex.Tests
{
    public class SettingsWindowTests : IDisposable
    {
        /// <summary>
        /// A new random folder for each test instance, so one test's startup shortcut is never seen
        /// by another.
        /// </summary>
        readonly string home = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        readonly string oldHome = Environment.GetEnvironmentVariable("HOME");
        /// <summary>
        /// The path where the tests expect the Start with Windows switch to put its shortcut under
        /// HOME.
        /// </summary>
        string Shortcut => home + "/AppData/Roaming/Microsoft/Windows/Start Menu/Programs/Startup/FENTEVEX.lnk";

        public SettingsWindowTests()
        {
            Environment.SetEnvironmentVariable("HOME", home);
            ClearLogs();
            // The timetable starts switched off, so it is launched only by a test that turns the
            // switch on.
            WriteData(@"lib\sys\kcb.showyn.dll", "0");
        }

        public void Dispose()
        {
            Environment.SetEnvironmentVariable("HOME", oldHome);
            // Kills programs the window started, such as the timetable, so that none outlives the
            // test.
            EndStartedPrograms();
        }

        static lsnsdedit Open()
        {
            // Set before construction so the window finds "alwstart" when it loads;
            // ClosesAtOnceWithoutAlwstart covers the case without it.
            SetCommandLine(fentevex.Sysst.My.MyProject.Application, "alwstart");
            var window = new lsnsdedit();
            window.Show();
            return window;
        }

        [Fact]
        public void ShowsTheSavedStateAndEachSwitchWritesItsFile()
        {
            WriteData(@"lib\sys\pwrtm.std.swh.dll", "1");
            WriteData(@"lib\sys\pwrtm.rst.swh.dll", "0");
            WriteData(@"lib\sys\autolockscreen.dll", "1");
            WriteData(@"lib\sys\AutoCheckUpdates.dll", "0");
            // Four digits, hour then minute: "0615" reads back as 06 and 15.
            WriteData(@"lib\user\pwrtm.rst.dll", "0615");
            var window = Open();
            Assert.Equal("设置 " + ReadData("sysversion.NUMonly.dll"), window.Label1.Text);
            Assert.Equal(("06", "15"), (window.rst_hour.Text, window.rst_minute.Text));
            Assert.True(window.stdyn.Checked && window.std_hour.Enabled && window.std2_minute.Enabled);
            Assert.False(window.rstyn.Checked || window.rst_hour.Enabled || window.rst_minute.Enabled);
            Assert.True(window.lockyn.Checked);
            Assert.False(window.autoupdateyn.Checked || window.show_lsnsd.Checked || window.Str_Wth_Win.Checked);
            Assert.True(PumpUntil(() => EventLog().Contains("打开系统设置")));

            // Each switch writes its file as soon as it changes, "1" for on and "0" for off, and
            // enables or disables the matching time pickers.
            window.stdyn.Checked = false;
            Assert.Equal("0", ReadData(@"lib\sys\pwrtm.std.swh.dll"));
            Assert.False(window.std_hour.Enabled || window.std_minute.Enabled || window.std2_hour.Enabled || window.std2_minute.Enabled);
            window.rstyn.Checked = true;
            Assert.Equal("1", ReadData(@"lib\sys\pwrtm.rst.swh.dll"));
            Assert.True(window.rst_hour.Enabled && window.rst_minute.Enabled);
            window.lockyn.Checked = false;
            Assert.Equal("0", ReadData(@"lib\sys\autolockscreen.dll"));
            window.autoupdateyn.Checked = true;
            Assert.Equal("1", ReadData(@"lib\sys\AutoCheckUpdates.dll"));
            window.Dispose();
        }

        [Fact]
        public void ChoosingAnHourOrMinuteRewritesTheMatchingTimeFile()
        {
            WriteData(@"lib\user\pwrtm.std.dll", "2230");
            WriteData(@"lib\user\pwrtm.std2.dll", "0600");
            WriteData(@"lib\user\pwrtm.rst.dll", "0515");
            // The window is never shown here, so alweditkey is ticked by hand; the test expects it
            // to stop after one tick.
            var window = new lsnsdedit();
            Tick(window.alweditkey);
            Assert.False(window.alweditkey.Enabled);

            // Each picker rewrites only its own time file and keeps the other half: hour 07 with
            // the stored minute 00 gives "0700".
            window.std2_hour.SelectedItem = "07";
            Assert.Equal("0700", ReadData(@"lib\user\pwrtm.std2.dll"));
            Assert.Equal("2230", ReadData(@"lib\user\pwrtm.std.dll"));
            window.std_minute.SelectedItem = "45";
            Assert.Equal("2245", ReadData(@"lib\user\pwrtm.std.dll"));
            window.rst_hour.SelectedItem = "23";
            Assert.Equal("2315", ReadData(@"lib\user\pwrtm.rst.dll"));
            Assert.Equal("0700", ReadData(@"lib\user\pwrtm.std2.dll"));
            window.Dispose();
        }

        [Fact]
        public void StartWithWindowsWritesAndDeletesTheStartupShortcut()
        {
            var window = Open();
            window.Str_Wth_Win.Checked = true;
            // The shortcut file is expected to hold text that ends with the loader's path.
            Assert.EndsWith(@"\fentevex.loadprocess.exe", File.ReadAllText(Shortcut));
            window.Dispose();

            window = Open();
            Assert.True(window.Str_Wth_Win.Checked);
            window.Str_Wth_Win.Checked = false;
            Assert.False(File.Exists(Shortcut));
            window.Dispose();
        }

        [Fact]
        public void TimetableSwitchStartsTheTimetableOrAsksTheShellToEndIt()
        {
            var window = Open();
            window.show_lsnsd.Checked = true;
            Assert.Equal("1", ReadData(@"lib\sys\kcb.showyn.dll"));
            Assert.True(PumpUntil(() => EventLog().Contains("fentevex.desktopkcb正在启动"), 20));
            window.show_lsnsd.Checked = false;
            Assert.Equal("0", ReadData(@"lib\sys\kcb.showyn.dll"));
            // Switching off kills nothing directly. The recorded start is a cmd.exe taskkill run
            // through WScript.Shell.
            Assert.Contains("WScript.Shell.Run cmd.exe /c taskkill -f -im fentevex.desktopkcb.exe", Started());
            window.Dispose();
        }

        [Fact]
        public void OpeningWithTheTimetableOnShowsItOnAndStartsNoOtherTimetable()
        {
            WriteData(@"lib\sys\kcb.showyn.dll", "1");
            var window = Open();
            Assert.True(window.show_lsnsd.Checked);
            // Waits up to five seconds only so that a wrong launch has time to show in the log;
            // the result of the wait is not asserted.
            PumpUntil(() => EventLog().Contains("fentevex.desktopkcb正在启动"), 5);
            Assert.DoesNotContain("fentevex.desktopkcb正在启动", EventLog());
            window.Dispose();
        }

        [Fact]
        public void CheckForUpdatesStartsUpdatemgrAndTheCloseButtonFadesOut()
        {
            var window = Open();
            window.Button1.PerformClick();
            Assert.True(PumpUntil(() => Started().Contains("Updatemgr.exe alwstart")));
            // Waits for opacity 1 before closing. The close button fades the window out, so it is
            // still alive right after the click.
            Assert.True(PumpUntil(() => window.Opacity == 1));
            window.esc.PerformClick();
            Assert.False(window.IsDisposed);
            Assert.True(PumpUntil(() => window.IsDisposed));
        }

        [Fact]
        public void ClosesAtOnceWithoutAlwstart()
        {
            // Runs as a separate process and, with no arguments, must exit within twenty seconds.
            Assert.True(StartExe("fentevex.Sysst.exe").WaitForExit(20000));
        }
    }
}
