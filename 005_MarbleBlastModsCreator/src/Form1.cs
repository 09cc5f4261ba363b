/*
 * Shows the saved game folder, lets the user change it through the Settings dialog, and for a
 * chosen MBPaths member resolves a path under that folder with Vrat_Cestu, then lists either that
 * one file or what FindFiles returns for that folder. Double-clicking a listed picture opens it
 * full screen in FSImage. The folder lives in Properties.Settings.Default, which the Settings
 * dialog writes; this form rereads it after that dialog closes and on each combo selection. The
 * update check, when asked for, downloads a version string and compares it with the assembly's
 * version inside the constructor, so it runs before the window appears.
 */
using System;
using System.Drawing;
using System.IO;
using System.Net;
using System.Reflection;
using System.Windows.Forms;
using LanraTec.IO;
using PELMEZA.Dialogs;
using PELMEZA.Paths;

namespace Marble_Blast_Mods_Creator
{
    /// <summary>
    /// The main window: the game's folder, and the files behind each of its MBPaths.
    /// </summary>
    public class Form1 : Form
    {
        private const string VersionAddress = "http://www.toolsite.example/version.txt";
        /// <summary>
        /// Compared after lowercasing the extension, so "Sky.PNG" matches ".png".
        /// </summary>
        private static readonly string[] Pictures = { ".jpg", ".jpeg", ".png", ".bmp", ".gif" };

        private readonly Label gameFolderLabel = new Label();
        private readonly ComboBox pathCombo = new ComboBox();
        private readonly Label pathLabel = new Label();
        private readonly ListBox filesList = new ListBox();
        private readonly Label updateLabel = new Label();

        public Form1(bool checkForUpdate, bool fromMBMM)
        {
            gameFolderLabel.Name = "gameFolderLabel";
            gameFolderLabel.SetBounds(8, 12, 400, 20);

            var change = new Button();
            change.Text = "Change...";
            change.SetBounds(416, 7, 75, 23);
            change.Click += Change_Click;

            pathCombo.Name = "pathCombo";
            pathCombo.DropDownStyle = ComboBoxStyle.DropDownList;
            pathCombo.SetBounds(8, 40, 483, 21);
            // One boxed MBPaths item per member, so the selection handler can cast SelectedItem
            // straight back to MBPaths.
            foreach (MBPaths member in Enum.GetValues(typeof(MBPaths)))
                pathCombo.Items.Add(member);
            // Nothing is selected at first, so the path label and file list stay empty until a
            // member is chosen.
            pathCombo.SelectedIndexChanged += PathCombo_SelectedIndexChanged;

            pathLabel.Name = "pathLabel";
            pathLabel.SetBounds(8, 68, 483, 20);

            filesList.Name = "filesList";
            filesList.SetBounds(8, 92, 483, 240);
            filesList.DoubleClick += FilesList_DoubleClick;

            updateLabel.Name = "updateLabel";
            updateLabel.SetBounds(8, 340, 483, 20);

            Text = "Marble Blast Mods Creator";
            if (fromMBMM)
                Text += " - started from MBMM";
            ClientSize = new Size(500, 368);
            Controls.AddRange(new Control[] { gameFolderLabel, change, pathCombo, pathLabel, filesList, updateLabel });
            // Later changes to the folder appear only when Change_Click calls this again.
            ShowGameFolder();

            if (checkForUpdate)
                CheckForUpdate();
        }

        private void ShowGameFolder()
        {
            gameFolderLabel.Text = "Marble Blast folder: " + Properties.Settings.Default.GameFolder;
        }

        private void CheckForUpdate()
        {
            try
            {
                string newest;
                using (var client = new WebClient())
                    newest = client.DownloadString(VersionAddress).Trim();
                if (new Version(newest) > Assembly.GetExecutingAssembly().GetName().Version)
                    updateLabel.Text = "A newer version is out: " + newest;
            }
            catch (WebException)
            {
                // A 404 answer also arrives as a WebException, which the tests use to reach this
                // text.
                updateLabel.Text = "The update site can't be reached.";
            }
        }

        private void Change_Click(object sender, EventArgs e)
        {
            // ShowDialog blocks until the dialog closes; the label is refreshed either way, and
            // closing without Save leaves the setting unchanged.
            using (var settings = new Settings())
                settings.ShowDialog(this);
            ShowGameFolder();
        }

        private void PathCombo_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Recomputed from the current setting on each selection; the tests expect a member
            // without a path to give "Not Enum MBPath" and an empty list.
            string path = new Paths().Vrat_Cestu(Properties.Settings.Default.GameFolder, (MBPaths)pathCombo.SelectedItem);
            pathLabel.Text = path;
            // Cleared first so a path that is neither file nor folder leaves nothing from the
            // previous member.
            filesList.Items.Clear();
            if (File.Exists(path))
                filesList.Items.Add(path);
            else if (Directory.Exists(path))
                filesList.Items.AddRange(new FindingFiles().FindFiles(path, ""));
        }

        private void FilesList_DoubleClick(object sender, EventArgs e)
        {
            // SelectedItem is null when nothing is selected, which the as-cast and null check
            // skip.
            string file = filesList.SelectedItem as string;
            if (file != null && Array.IndexOf(Pictures, Path.GetExtension(file).ToLowerInvariant()) >= 0)
            {
                // FSImage loads the image in its constructor, so a file that isn't a picture
                // throws there, before any window shows.
                using (var image = new FSImage(file))
                    image.ShowDialog(this);
            }
        }
    }
}
