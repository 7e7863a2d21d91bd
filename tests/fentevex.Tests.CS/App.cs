using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Reflection;
using System.Windows.Forms;

namespace fentevex.Tests
{
    /// <summary>
    /// The C# parts' side of the VB tests' App module: paths below the app folder
    /// (Application.StartupPath, where the runner sits beside the built programs), the command
    /// line handed to a program's My.Application, and a timer's tick raised as the form's loop would.
    /// </summary>
    static class App
    {
        public static string AppPath(string relative) => Path.Combine(Application.StartupPath, relative.Replace('\\', '/'));

        public static string ReadData(string relative) => File.ReadAllText(AppPath(relative));

        public static void WriteData(string relative, string text)
        {
            Directory.CreateDirectory(Path.GetDirectoryName(AppPath(relative)));
            File.WriteAllText(AppPath(relative), text);
        }

        public static void SetCommandLine(object application, params string[] args) =>
            application.GetType().GetProperty("InternalCommandLine", BindingFlags.Instance | BindingFlags.NonPublic)
                .SetValue(application, new ReadOnlyCollection<string>(args));

        public static void Tick(Timer timer) =>
            typeof(Timer).GetMethod("OnTick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(timer, new object[] { EventArgs.Empty });
    }
}
