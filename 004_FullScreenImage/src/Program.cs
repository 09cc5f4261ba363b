/*
 * Prints a console banner, then shows the file named by the first command-line argument in an
 * FSImage window, reporting any failure in colour and waiting for Enter before the farewell line.
 */
using System;
using System.Windows.Forms;
using PELMEZA.Dialogs;

namespace FullScreenImage
{
    class Program
    {
        static void Main(string[] args)
        {
            Console.Title = "Full Screen Image Standalone 1.0";
            Console.WriteLine("Full Screen Image Standalone 1.0");
            Console.WriteLine("Powered by Marble Blast Mods Creator, www.toolsite.example");
            Console.WriteLine("(C) Contoso Software 2010");
            // White stays in effect for all later output until the error branch changes it.
            Console.ForegroundColor=ConsoleColor.White;
            Console.WriteLine("------------------------------------------");
            Console.WriteLine("Opening file:");
            try {
                // With no arguments, args[0] throws IndexOutOfRangeException, which the catch
                // below reports like any other file error.
                Console.WriteLine(args[0]);
                FSImage f = new FSImage(args[0]);
                // ShowDialog blocks until the window closes, so the farewell prints only
                // afterward.
                f.ShowDialog();
            }
            catch (Exception e) {
                Console.ForegroundColor=ConsoleColor.DarkRed;
                Console.WriteLine("ERROR:Error opening file!");
                Console.ForegroundColor=ConsoleColor.Red;
                Console.WriteLine("Technical information: STOP: " + e.ToString());
                Console.ForegroundColor=ConsoleColor.White;
                Console.WriteLine("------------------------------------------");
                Console.WriteLine("Press enter to continue!");
                // Waits for Enter so the error stays readable.
                Console.ReadLine();
            }
            Console.WriteLine("Thanks for using! Bye!");
        }
    }
}
