using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

namespace fentevex.Tests
{
    /// <summary>
    /// The C# parts' side of the VB tests' App module: paths below the app folder
    /// (Application.StartupPath, where the runner sits beside the built programs), the command
    /// line handed to a program's My.Application, the message loop pumped on the test's thread,
    /// and the logs and processes of the programs a test starts.
    /// </summary>
    static class App
    {
        public static string AppPath(string relative) => Path.Combine(Application.StartupPath, relative.Replace('\\', '/'));

        public static string ReadData(string relative) => File.Exists(AppPath(relative)) ? File.ReadAllText(AppPath(relative)) : "";

        public static void WriteData(string relative, string text)
        {
            Directory.CreateDirectory(Path.GetDirectoryName(AppPath(relative)));
            File.WriteAllText(AppPath(relative), text);
        }

        /// <summary>The event log that eventlogsmgr keeps, and the starts that the stand-ins record.</summary>
        public static string EventLog() => ReadData(@"Eventlog\eventlog.txt");

        public static string Started() => ReadData(@"Eventlog\started.txt");

        public static void ClearLogs()
        {
            File.Delete(AppPath(@"Eventlog\eventlog.txt"));
            File.Delete(AppPath(@"Eventlog\started.txt"));
        }

        public static void SetCommandLine(object application, params string[] args) =>
            application.GetType().GetProperty("InternalCommandLine", BindingFlags.Instance | BindingFlags.NonPublic)
                .SetValue(application, new ReadOnlyCollection<string>(args));

        public static bool PumpUntil(Func<bool> condition, double seconds = 10)
        {
            var deadline = DateTime.Now.AddSeconds(seconds);
            while (!condition() && DateTime.Now < deadline)
            {
                Application.DoEvents();
                Thread.Sleep(5);
            }
            return condition();
        }

        public static void Tick(System.Windows.Forms.Timer timer) =>
            typeof(System.Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(timer, new object[] { EventArgs.Empty });

        /// <summary>Starts a program of the app folder as the programs start each other.</summary>
        public static Process StartExe(string exe, string args = "") =>
            Process.Start(new ProcessStartInfo(AppPath(exe), args) { UseShellExecute = false, WorkingDirectory = Application.StartupPath });

        /// <summary>Ends what a test's programs started, so that no window outlives its test.</summary>
        public static void EndStartedPrograms()
        {
            foreach (var dir in Directory.GetDirectories("/proc"))
            {
                if (!int.TryParse(Path.GetFileName(dir), out var pid) || pid == Process.GetCurrentProcess().Id) continue;
                try
                {
                    if (File.ReadAllText(dir + "/cmdline").Contains(Application.StartupPath)) Process.GetProcessById(pid).Kill();
                }
                catch (Exception e) when (e is IOException || e is ArgumentException)
                {
                }
            }
        }
    }
}
