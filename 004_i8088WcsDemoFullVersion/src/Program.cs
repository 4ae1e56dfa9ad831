/*
 * Starts the program by running a Form1 window's message loop until that form closes.
 */
using System;
using System.Windows.Forms;
using i8088W_vbDemo_FullVersion;

namespace i8088W_csDemo_FullVersion
{
    static class Program
    {
        [MTAThread]
        static void Main()
        {
            Application.Run(new Form1());
        }
    }
}
