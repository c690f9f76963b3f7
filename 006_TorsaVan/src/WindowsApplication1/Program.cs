/*
 * Starts the Windows Forms application on a single-threaded apartment thread and runs frmMain as
 * the main form until it closes.
 */
using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace WindowsApplication1
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            // These settings must be made before any window is created.
            Application.SetCompatibleTextRenderingDefault(false);

            Application.Run(new frmMain());
        }
    }
}
