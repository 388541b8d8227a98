using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Awesomium.Core;

#region DLL Import
using System.Runtime.InteropServices;
#endregion

namespace Organizer
{
    /// <summary>
    /// Interaction logic for App.xaml
    /// </summary>
    public partial class App : Application
    {
        System.Windows.Forms.NotifyIcon notify = null;

        #region DLL declaration

        /// <summary>
        /// Constant to restore window from minimized.
        /// </summary>
        const int SW_RESTORE = 9;

        /// <summary>
        /// Wrapper to set current application in focus.
        /// </summary>
        /// <param name="hWnd"></param>
        /// <returns></returns>
        [DllImport("user32.dll", CharSet = CharSet.Unicode)]
        private static extern bool SetForegroundWindow(IntPtr hWnd);

        /// <summary>
        /// Wrapper to restore the window from minimized.
        /// </summary>
        /// <param name="hWnd"></param>
        /// <param name="nCmdShow"></param>
        /// <returns></returns>
        [DllImport("user32.dll", CharSet = CharSet.Unicode)]
        private static extern bool ShowWindowAsync(IntPtr hWnd, int nCmdShow);

        /// <summary>
        /// Wrapper to get the window status to minimized or not.
        /// </summary>
        /// <param name="hWnd"></param>
        /// <returns></returns>
        [DllImport("user32.dll", CharSet = CharSet.Unicode)]
        private static extern bool IsIconic(IntPtr hWnd);

        #endregion

        public App()
            : base()
        {
            // Check for Already Running Application

            try
            {
                // Any running process with the same executable name counts as another instance,
                // wherever it was started from.
                string strProcessName = System.Diagnostics.Process.GetCurrentProcess().ProcessName;
                System.Diagnostics.Process[] ps = System.Diagnostics.Process.GetProcessesByName(strProcessName);
                if (ps.Length > 1)
                {
                    //there is already another process running with this name
                    System.Diagnostics.Process p = System.Diagnostics.Process.GetCurrentProcess();
                    int l = 0;
                    // Picks the entry that is not this process: ps[1] when ps[0] is this one,
                    // otherwise ps[0]. With three or more copies the first other copy is used.
                    if (ps[0].Id == p.Id)
                    {
                        l = 1;
                    }

                    IntPtr hWnd = ps[l].MainWindowHandle;
                    // A minimized window is restored first so it is visible once brought forward.
                    if (IsIconic(hWnd))
                    {
                        ShowWindowAsync(hWnd, SW_RESTORE);
                    }

                    System.Windows.MessageBox.Show("Organizer is already running! ", "Organizer already running", MessageBoxButton.OK, MessageBoxImage.Warning);
                    // Runs only after the message box is dismissed, so focus ends on the other
                    // instance rather than on the box.
                    SetForegroundWindow(hWnd);

                    Environment.Exit(0);
                    return;
                }
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Handles the on exit event.
        /// </summary>
        /// <param name="e"></param>
        protected override void OnExit(ExitEventArgs e)
        {
            if (notify != null)
            {
                // Disposing the NotifyIcon removes its icon from the notification area when the
                // app exits.
                notify.Dispose();
            }

            base.OnExit(e);
        }

        /// <summary>
        /// Handles on startup.
        /// </summary>
        /// <param name="e"></param>
        protected override void OnStartup(StartupEventArgs e)
        {
            base.OnStartup(e);
        }

        public void check()
        {
            MessageBox.Show("Test clicked");
        }
    }


}
