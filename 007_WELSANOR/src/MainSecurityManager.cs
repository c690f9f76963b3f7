using System.Security;
using System.Security.Cryptography;
using System.Management;

namespace WELSANOR
{
    /// <summary>
    /// Encryption and decryption both take the key as text, passed alongside the value on each
    /// call.
    /// </summary>
    public class MainSecurityManager
    {
        public string StringEncrypt(string plainText, string keyText)
        {
            return null;
        }
        public string StringDecrypt(string encrypted, string keyText)
        {
            return null;
        }
    }
}
