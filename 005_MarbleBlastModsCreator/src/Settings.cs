/*
 * Edits the game folder kept in Properties.Settings.Default: the text box starts with the saved
 * value, Browse fills it from a folder picker, and Save stores it, persists it and closes the
 * dialog. Closing any other way drops the edit. Form1 opens this modally and rereads the setting
 * afterwards.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Marble_Blast_Mods_Creator
{
    /// <summary>
    /// Asks for the game's folder and stores it in the program's settings.
    /// </summary>
    public class Settings : Form
    {
        private readonly TextBox gameFolderText = new TextBox();

        public Settings()
        {
            var label = new Label();
            label.Text = "Marble Blast folder:";
            label.SetBounds(8, 11, 110, 20);

            gameFolderText.Name = "gameFolderText";
            // Read once here, so the box shows the value saved when the dialog was built.
            gameFolderText.Text = Properties.Settings.Default.GameFolder;
            gameFolderText.SetBounds(120, 8, 250, 20);

            var browse = new Button();
            browse.Text = "Browse...";
            browse.SetBounds(376, 7, 75, 23);
            browse.Click += Browse_Click;

            var save = new Button();
            save.Text = "Save";
            save.SetBounds(376, 40, 75, 23);
            save.Click += Save_Click;

            Text = "Marble Blast Mods Creator - Settings";
            ClientSize = new Size(460, 72);
            Controls.AddRange(new Control[] { label, gameFolderText, browse, save });
            // Enter in the text box runs Save_Click.
            AcceptButton = save;
        }

        private void Browse_Click(object sender, EventArgs e)
        {
            using (var browser = new FolderBrowserDialog())
            {
                // Cancelling the picker keeps whatever text was already typed.
                if (browser.ShowDialog() == DialogResult.OK)
                    gameFolderText.Text = browser.SelectedPath;
            }
        }

        private void Save_Click(object sender, EventArgs e)
        {
            // Stored as typed, without checking that the folder exists; Save() persists it for
            // later starts before the dialog closes.
            Properties.Settings.Default.GameFolder = gameFolderText.Text;
            Properties.Settings.Default.Save();
            Close();
        }
    }
}
