/*
 * Sends mail by loading a relay page in a WebBrowser control, with sender, recipient, subject and
 * text passed as query parameters. When the page finishes loading, the handler can show a success
 * box and then disposes the browser.
 */
using System;
using System.Security.Cryptography;
using System.Windows.Forms;

namespace SimpleServerDB
{
    public class ComunicatorV3
    {
        /// <summary>
        /// Every SendMail call overwrites this flag, so a page still loading reports with the
        /// setting of the latest call.
        /// </summary>
        bool Sucess = false;

        public void SendMail(String From, String To, String Subject, String Text, Boolean MsgBoxSucess)
        {
            var client = new WebBrowser();
            client.DocumentCompleted += wb_DocumentCompleted;

            this.Sucess = MsgBoxSucess;

            // Escaping keeps spaces, ampersands and equals signs in the values from breaking the
            // query. A null argument throws on ToString before navigation starts.
            client.Navigate("http://www.mailrelay.example/ss/ssmail.php?from=" + Uri.EscapeDataString(From.ToString()) + "&to=" + Uri.EscapeDataString(To.ToString()) + "&subject=" + Uri.EscapeDataString(Subject.ToString()) + "&text=" + Uri.EscapeDataString(Text.ToString()));
        }

        private void wb_DocumentCompleted(object sender, WebBrowserDocumentCompletedEventArgs e)
        {
            if (this.Sucess)
            {
                MessageBox.Show("SSMAIL: Sucess!");
            }
            ((WebBrowser)sender).Dispose();
        }
    }
}
