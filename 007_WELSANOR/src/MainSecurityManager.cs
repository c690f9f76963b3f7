using System;
using System.Security;
using System.Security.Cryptography;
using System.Management;
using System.Text;

namespace WELSANOR
{
    /// <summary>
    /// Encryption and decryption both take the key as text, passed alongside the value on each
    /// call.
    /// </summary>
    /// <remarks>
    /// AES-256 in CBC mode; key and IV are SHA-256 hashes of the key text, so one value under one key
    /// always gives the same text, 24 characters of base64 for up to 15 bytes of value.
    /// </remarks>
    public class MainSecurityManager
    {
        public string StringEncrypt(string plainText, string keyText)
        {
            if (string.IsNullOrEmpty(plainText))
                return "";
            using (Aes aes = CreateAes(keyText))
            using (ICryptoTransform encryptor = aes.CreateEncryptor())
            {
                byte[] plain = Encoding.UTF8.GetBytes(plainText);
                return Convert.ToBase64String(encryptor.TransformFinalBlock(plain, 0, plain.Length));
            }
        }

        /// <summary>
        /// Text that is not a value encrypted under this key (plain numbers saved by the forms that
        /// don't encrypt, or another key's text) comes back unchanged.
        /// </summary>
        public string StringDecrypt(string encrypted, string keyText)
        {
            if (string.IsNullOrEmpty(encrypted))
                return "";
            byte[] cipher;
            try
            {
                cipher = Convert.FromBase64String(encrypted);
            }
            catch (FormatException)
            {
                return encrypted;
            }
            if (cipher.Length == 0 || cipher.Length % 16 != 0)
                return encrypted;
            try
            {
                using (Aes aes = CreateAes(keyText))
                using (ICryptoTransform decryptor = aes.CreateDecryptor())
                {
                    byte[] plain = decryptor.TransformFinalBlock(cipher, 0, cipher.Length);
                    return new UTF8Encoding(false, true).GetString(plain);
                }
            }
            catch (CryptographicException)
            {
                return encrypted;
            }
            catch (ArgumentException)
            {
                return encrypted;
            }
        }

        private static Aes CreateAes(string keyText)
        {
            Aes aes = Aes.Create();
            aes.Mode = CipherMode.CBC;
            aes.Padding = PaddingMode.PKCS7;
            using (SHA256 sha = SHA256.Create())
            {
                byte[] key = sha.ComputeHash(Encoding.UTF8.GetBytes(keyText ?? ""));
                byte[] iv = new byte[16];
                Array.Copy(sha.ComputeHash(key), iv, 16);
                aes.Key = key;
                aes.IV = iv;
            }
            return aes;
        }
    }
}
