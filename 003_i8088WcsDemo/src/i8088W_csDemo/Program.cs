/*
 * Starts the demo by running Form1 as the application's main window until it closes.
 */
namespace i8088W_csDemo
{
    using System;
    using System.Windows.Forms;
    using i8088W_vbDemo_FullVersion;

    internal static class Program
    {
        [MTAThread]
        private static void Main()
        {
            Application.Run(new Form1());
        }
    }
}
