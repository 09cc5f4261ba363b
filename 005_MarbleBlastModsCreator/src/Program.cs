/*
 * Starts the application and picks its first window from the command-line arguments. With no
 * argument it opens Form1 with its first flag true, "-install" opens Settings, "-nocheckforupdate"
 * and "-frommbmm" open Form1 with one flag or the other true, and any other argument shows an
 * error box. Only the no-argument path catches exceptions.
 */
using System;
using System.Windows.Forms;
using PELMEZA.Dialogs;
using System.IO;

namespace Marble_Blast_Mods_Creator
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main(string[] args)
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            if (args.Length == 0)
            {
                try
                {
                    Application.Run(new Form1(true, false));
                }catch (DriveNotFoundException)
                {
                    MessageBox.Show("direxec");
                }
                catch(Exception arg)
                {
                    // The full exception text, including its stack trace, goes to the modal
                    // SendFeedback dialog.
                    SendFeedback feedback = new SendFeedback(arg.ToString());
                    feedback.ShowDialog();
                }
                // Returning here keeps an empty args array from reaching args[0], which would
                // throw.
                return;
            }
            // Only the first argument is checked, and the match is exact and case-sensitive. Any
            // further arguments are ignored.
            if (args[0] == "-install")
            {
                Application.Run(new Settings());
            }
            else if (args[0] == "-nocheckforupdate")
            {
                Application.Run(new Form1(false, false));
            }
            else if (args[0] == "-frommbmm")
            {
                Application.Run(new Form1(false, true));
            }

            else
            {
                MessageBox.Show("This argument is not implented, please read arguments help! If you want to run Marble Blast Mods Creator, please start application without the arguments. ", "Marble Blast Mods Creator", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
        }
    }
}
