/*
 * Main passes the command line to one shared MyApplication, and the framework then calls
 * OnCreateMainForm to get the lsnsdedit window it shows.
 */
using System;
using Microsoft.VisualBasic.ApplicationServices;

namespace fentevex.Sysst.My
{
    internal static class MyProject
    {
        /// <summary>
        /// Built once with the class; the tests set its command line through this instance.
        /// </summary>
        internal static MyApplication Application { get; } = new MyApplication();
    }

    internal class MyApplication : WindowsFormsApplicationBase
    {
        [STAThread]
        internal static void Main(string[] args)
        {
            MyProject.Application.Run(args);
        }

        protected override void OnCreateMainForm()
        {
            MainForm = new lsnsdedit();
        }
    }
}
