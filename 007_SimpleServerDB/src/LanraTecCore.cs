/*
 * Declares a class with no members.
 */
using System.Security.Cryptography;
using System.Windows.Forms;

namespace SimpleServerDB
{
    public class LanraTecCore
    {
      
    }
}
