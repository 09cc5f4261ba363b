/*
 * Keeps a server address, user and password that Setup assigns. Return reads none of them and
 * returns "0" for any type.
 */
using System;
using System.Security.Cryptography;
using System.Windows.Forms;

namespace SimpleServerDB
{
    public class ComunicatorV2
    {
        private String URL;
        private String USER;
        private String PASS;

        /// <summary>
        /// Until this runs, the three fields stay null.
        /// </summary>
        public void Setup(String ServerURL, String ServerUSER, String ServerPASS)
        {
            this.URL = ServerURL;
            this.USER = ServerUSER;
            this.PASS = ServerPASS;
        }

        public String Return(DataType type)
        {
            return 0.ToString();
        }
    }
}
