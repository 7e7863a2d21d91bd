/*
 * Entry point of the DPI helper: Main runs the shared application object, and the framework takes
 * the main form from MyProject.Forms.getdpi; MySettingsProperty exposes the default settings.
 */
using System;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.Devices;

namespace fentevex.getdpi.My
{
    internal class MyApplication : WindowsFormsApplicationBase
    {
        [STAThread]
        internal static void Main(string[] args)
        {
            MyProject.Application.Run(args);
        }

        protected override void OnCreateMainForm()
        {
            MainForm = MyProject.Forms.getdpi;
        }
    }

    internal class MyComputer : Computer
    {
    }

    internal static class MySettingsProperty
    {
        internal static MySettings Settings => MySettings.Default;
    }
}
