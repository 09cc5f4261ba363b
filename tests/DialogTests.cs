/*
 * UI tests for the PELMEZA dialogs. FSImage is checked for its window style, the loaded picture's
 * size and zoom mode, and for throwing on a file that isn't an image. FullScreenImage.exe is run
 * with no arguments and its console output matched. SendFeedback's Send button is clicked, then
 * both the message box text and the outbox file are inspected. Test parallelization is turned off
 * for the whole assembly, so these forms and the shared "web" fixture are used by one test at a
 * time.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using PELMEZA.Dialogs;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace MarbleBlastTools.Tests
{
    /// <summary>
    /// Every class in the "web" collection gets the same fixture instance through its constructor.
    /// </summary>
    [Collection("web")]
    public class DialogTests
    {
        readonly WebStandIn web;

        public DialogTests(WebStandIn web)
        {
            this.web = web;
        }

        [Fact]
        public void FSImageShowsThePictureMaximisedOnBlack()
        {
            string file = Path.Combine(TempFolder.Make(), "pic.png");
            // A blank 40×30 bitmap, so the loaded image's size can be checked exactly.
            using (var bitmap = new Bitmap(40, 30)) bitmap.Save(file);

            using (var form = new FSImage(file))
            {
                Assert.Equal(FormWindowState.Maximized, form.WindowState);
                Assert.Equal(FormBorderStyle.None, form.FormBorderStyle);
                // Zoom only scales the drawing, so the image itself keeps its 40×30 size.
                form.Show();
                PictureBox picture = form.Controls.OfType<PictureBox>().Single();
                Assert.Equal(new Size(40, 30), picture.Image.Size);
                Assert.Equal(PictureBoxSizeMode.Zoom, picture.SizeMode);
            }
        }

        [Fact]
        public void FSImageThrowsOnAFileThatIsNoPicture()
        {
            string file = Path.Combine(TempFolder.Make(), "notes.png");
            // Text under a .png name: the extension alone doesn't make it loadable, so
            // Image.FromFile throws inside the constructor.
            File.WriteAllText(file, "not a picture");

            Assert.ThrowsAny<Exception>(() => new FSImage(file));
        }

        [Fact]
        public void FullScreenImageWithNoFileReportsTheErrorAndWaitsForEnter()
        {
            // The program is expected beside the test assembly.
            var start = new ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FullScreenImage.exe"));
            start.UseShellExecute = false;
            start.RedirectStandardInput = true;
            start.RedirectStandardOutput = true;
            using (Process program = Process.Start(start))
            {
                // One empty line answers its "Press enter to continue!" prompt; without it the
                // program keeps waiting and ReadToEnd never returns.
                program.StandardInput.WriteLine();
                // Reading all output before WaitForExit keeps the redirected pipe from filling
                // while the test waits.
                string output = program.StandardOutput.ReadToEnd();
                program.WaitForExit();

                Assert.Contains("ERROR:Error opening file!", output);
                Assert.Contains("IndexOutOfRangeException", output);
                Assert.EndsWith("Press enter to continue!" + Environment.NewLine + "Thanks for using! Bye!" + Environment.NewLine, output);
            }
        }

        [Fact]
        public void SendFeedbackMailsTheReportThroughTheRelay()
        {
            string shown = null;
            using (var form = new SendFeedback("System.Exception: report & details"))
            using (var timer = new Timer { Interval = 100 })
            {
                // "SSMAIL: Sucess!" comes as Mono's message box: read its text and close it.
                timer.Tick += (sender, e) =>
                {
                    // Copied to a list because closing a form changes Application.OpenForms during
                    // the loop.
                    foreach (Form open in Application.OpenForms.Cast<Form>().Where(f => f != form).ToList())
                    {
                        // msgbox_text is a private field of Mono's message box form; GetField
                        // returns null for a form without it.
                        shown = (string)open.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(open);
                        open.Close();
                    }
                };
                form.Show();
                timer.Start();
                form.Controls.OfType<Button>().Single(b => b.Text == "Send").PerformClick();
            }

            // Read after the using block has closed the form and the timer.
            string outbox = File.ReadAllText(web.Outbox);
            Assert.Contains("SSMAIL: Sucess!", shown);
            // Passing needs the "&" to arrive escaped, since WebStandIn's Handle splits the query
            // on "&" before unescaping each value into "key: value" lines.
            Assert.Contains("text: System.Exception: report & details", outbox);
            Assert.Contains("to: feedback@toolsite.example", outbox);
            Assert.Contains("from: Marble Blast Mods Creator", outbox);
        }
    }
}
