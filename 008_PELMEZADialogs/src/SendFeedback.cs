/*
 * Read-only view of an error report, with Send passing the report to ComunicatorV3.SendMail and
 * Close, or Escape, closing the window. The text box is anchored on all four sides and the buttons
 * to the bottom right, so resizing grows the report area while the buttons stay in the corner.
 */
using System.Drawing;
using System.Windows.Forms;
using SimpleServerDB;

namespace PELMEZA.Dialogs
{
    /// <summary>
    /// Shows an error report read-only; "Send" mails it to the tool's site.
    /// </summary>
    public class SendFeedback : Form
    {
        public SendFeedback(string report)
        {
            var reportText = new TextBox();
            reportText.Multiline = true;
            reportText.ReadOnly = true;
            reportText.ScrollBars = ScrollBars.Both;
            reportText.Text = report;
            reportText.SetBounds(8, 8, 464, 272);
            reportText.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;

            var send = new Button();
            send.Text = "Send";
            send.SetBounds(316, 288, 75, 23);
            send.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            // Sends the constructor's report argument rather than the text box's contents, and
            // leaves the dialog open; the tests expect a message box reading "SSMAIL: Sucess!"
            // afterwards.
            send.Click += (sender, e) => new ComunicatorV3().SendMail("Marble Blast Mods Creator", "feedback@toolsite.example", "Marble Blast Mods Creator error report", report, true);

            var close = new Button();
            close.Text = "Close";
            close.SetBounds(397, 288, 75, 23);
            close.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            close.Click += (sender, e) => Close();

            Text = "Send feedback";
            ClientSize = new Size(480, 320);
            Controls.AddRange(new Control[] { reportText, send, close });
            // Escape triggers the Close button.
            CancelButton = close;
        }
    }
}
