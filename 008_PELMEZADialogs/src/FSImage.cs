using System.Drawing;
using System.Windows.Forms;

namespace PELMEZA.Dialogs
{
    /// <summary>
    /// Shows one picture full screen on black, scaled to fit; a click or a key closes it. A file
    /// that can't be read as a picture throws from the constructor.
    /// </summary>
    public class FSImage : Form
    {
        public FSImage(string file)
        {
            var picture = new PictureBox();
            picture.Image = Image.FromFile(file);
            picture.Dock = DockStyle.Fill;
            picture.SizeMode = PictureBoxSizeMode.Zoom;
            picture.Click += (sender, e) => Close();
            Controls.Add(picture);

            Text = file;
            BackColor = Color.Black;
            FormBorderStyle = FormBorderStyle.None;
            WindowState = FormWindowState.Maximized;
            KeyPreview = true;
            KeyDown += (sender, e) => Close();
        }
    }
}
