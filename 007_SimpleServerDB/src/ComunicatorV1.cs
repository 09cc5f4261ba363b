/*
 * Declares a communicator whose login, registration, connection and upload methods do nothing when
 * called; only the download method gives back a value.
 */
using System;
using System.Security.Cryptography;
using System.Windows.Forms;

namespace SimpleServerDB
{
    public class ComunicatorV1
    {
        public const String Version = "0.1.1.1";
        public const String Author = "John Doe";

        public void Login()
        {
        }
        public void Register()
        {
            
        }

        public void ConnectDB()
        {
            
        }
        public void DisConnectDB()
        {
           
        }

        public String DownloadDBData(String user, DataType type)
        {
 	       // Both arguments are ignored, so every call returns the string "0".
 	       return 0.ToString();
        }

        public void UploadDBData()
        {

        }
    }
}
