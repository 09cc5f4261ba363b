/*
 * Tests Form1 together with the Settings dialog through the real user settings. SaveGameFolder
 * fills and saves the dialog as a user would; a new Form1 is then checked for the shown folder,
 * the title suffix, the path and files listed for a chosen member, and the update label against
 * the web fixture. Controls are found recursively by the Name the forms set, and Single requires
 * exactly one match. Each test saves its own folder first, since the setting is persisted between
 * tests.
 */
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Marble_Blast_Mods_Creator;
using PELMEZA.Paths;
using Xunit;

namespace MarbleBlastTools.Tests
{
    [Collection("web")]
    public class ModsCreatorTests
    {
        readonly WebStandIn web;

        public ModsCreatorTests(WebStandIn web)
        {
            this.web = web;
        }

        static T Find<T>(Form form, string name) where T : Control
        {
            // Throws if no control or more than one control has that name.
            return (T)form.Controls.Find(name, true).Single();
        }

        static void SaveGameFolder(string folder)
        {
            using (var settings = new Settings())
            {
                settings.Show();
                Find<TextBox>(settings, "gameFolderText").Text = folder;
                // PerformClick runs Save_Click, which stores and persists the folder and closes
                // the dialog.
                settings.Controls.OfType<Button>().Single(b => b.Text == "Save").PerformClick();
            }
        }

        [Fact]
        public void SettingsSaveStoresTheFolderThatForm1Shows()
        {
            SaveGameFolder("/games/marble");

            // No update request is made, and fromMBMM adds the title suffix.
            using (var form = new Form1(false, true))
            {
                Assert.Equal("Marble Blast folder: /games/marble", Find<Label>(form, "gameFolderLabel").Text);
                Assert.EndsWith(" - started from MBMM", form.Text);
            }
        }

        [Fact]
        public void ChoosingAMemberListsTheFilesFoundThere()
        {
            string game = TempFolder.Make();
            string skies = Path.Combine(game, "marble", "data", "skies");
            Directory.CreateDirectory(Path.Combine(skies, "night"));
            File.WriteAllText(Path.Combine(skies, "night", "stars.png"), "");
            SaveGameFolder(game);

            using (var form = new Form1(false, false))
            {
                var combo = Find<ComboBox>(form, "pathCombo");
                var files = Find<ListBox>(form, "filesList");

                // Setting SelectedItem raises SelectedIndexChanged at once, so the label and list
                // are already updated; the label is expected with "/" joins, the listed file with
                // Path.Combine.
                combo.SelectedItem = MBPaths.FMDSkies;
                Assert.Equal(game + "/marble/data/skies", Find<Label>(form, "pathLabel").Text);
                Assert.Equal(new[] { Path.Combine(skies, "night", "stars.png") }, files.Items.Cast<string>());

                // GameSettings is expected to have no path, so the list stays empty.
                combo.SelectedItem = MBPaths.GameSettings;
                Assert.Equal("Not Enum MBPath", Find<Label>(form, "pathLabel").Text);
                Assert.Empty(files.Items);
            }
        }

        [Fact]
        public void UpdateCheckSaysWhenANewerVersionIsOutOrTheSiteFails()
        {
            // Form1 trims the served "9.1\n" and, with 9.1 newer than the assembly's version,
            // names it.
            web.Serve("version.txt", "9.1\n");
            using (var form = new Form1(true, false))
                Assert.Equal("A newer version is out: 9.1", Find<Label>(form, "updateLabel").Text);

            // Without the file the web server answers 404, which WebClient raises as a
            // WebException.
            File.Delete(Path.Combine(web.Site, "version.txt"));
            using (var form = new Form1(true, false))
                Assert.Equal("The update site can't be reached.", Find<Label>(form, "updateLabel").Text);
        }
    }
}
