/*
 * Starts the app and shows the main menu form until it closes.
 */
using System;
using System.Windows.Forms;

namespace ElraRa
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new FrmMenuPrincipal());
        }
    }
}
