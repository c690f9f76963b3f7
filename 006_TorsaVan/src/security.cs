using System;
using System.Security.Cryptography;
using System.Text;

namespace TorsaVan
{
    /// <summary>
    /// The device id the e-file returns carry: the SHA-256 of this machine's name, as 64 hex digits.
    /// </summary>
    class security
    {
        public string GetSha256DeviceId()
        {
            using (SHA256 sha = SHA256.Create())
            {
                byte[] hash = sha.ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName));
                return BitConverter.ToString(hash).Replace("-", "").ToLowerInvariant();
            }
        }
    }
}
