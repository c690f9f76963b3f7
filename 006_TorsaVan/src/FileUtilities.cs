using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Security.Cryptography;
using System.Text;

namespace TorsaVan
{
    /// <summary>
    /// Bundles, encrypts, moves and removes the files the e-file jobs write.
    /// </summary>
    class FileUtilities
    {
        /// <summary>
        /// Writes a new zip holding each file under its own name; an existing zip is replaced.
        /// </summary>
        public void AddFileList(List<string> files, string zipFile)
        {
            if (File.Exists(zipFile))
                File.Delete(zipFile);
            using (ZipArchive zip = ZipFile.Open(zipFile, ZipArchiveMode.Create))
            {
                foreach (string file in files)
                    zip.CreateEntryFromFile(file, Path.GetFileName(file.Replace('\\', '/')));
            }
        }

        public void AddFileList(string file, string zipFile)
        {
            AddFileList(new List<string> { file }, zipFile);
        }

        /// <summary>
        /// Encrypts source into destination with AES under the program's key (PublicVariables
        /// flipFlop); the random IV is written first.
        /// </summary>
        public void EncryptFile(string source, string destination)
        {
            byte[] plain = File.ReadAllBytes(source);
            using (Aes aes = Aes.Create())
            using (SHA256 sha = SHA256.Create())
            {
                aes.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(new PublicVariables().flipFlop));
                aes.GenerateIV();
                using (ICryptoTransform encryptor = aes.CreateEncryptor())
                using (FileStream output = File.Create(destination))
                {
                    output.Write(aes.IV, 0, aes.IV.Length);
                    byte[] cipher = encryptor.TransformFinalBlock(plain, 0, plain.Length);
                    output.Write(cipher, 0, cipher.Length);
                }
            }
        }

        public void deleteFile(string file)
        {
            if (File.Exists(file))
                File.Delete(file);
        }

        public void deleteFiles(List<string> files)
        {
            files.ForEach(deleteFile);
        }

        /// <summary>
        /// Moves the files into folder, which is created when absent.
        /// </summary>
        public void moveFileToFolder(List<string> files, string folder)
        {
            Directory.CreateDirectory(folder);
            foreach (string file in files)
            {
                string target = Path.Combine(folder, Path.GetFileName(file.Replace('\\', '/')));
                deleteFile(target);
                File.Move(file, target);
            }
        }

        /// <summary>
        /// Clears the bundles of an earlier run from the transmitter folder and from its 940
        /// folder, which the 940 job writes into and which is created here.
        /// </summary>
        public void purgeOldZipFiles(string transmitterPath)
        {
            deleteZipFiles(transmitterPath);
            deleteZipFiles(transmitterPath + "940\\");
        }

        /// <summary>
        /// Clears the bundles of an earlier run from the transmitter's fire_941 folder, which the
        /// 943 job writes into and which is created here.
        /// </summary>
        public void purgeOldZipFiles941(string transmitterPath)
        {
            deleteZipFiles(transmitterPath + "fire_941\\");
        }

        private void deleteZipFiles(string folder)
        {
            Directory.CreateDirectory(folder);
            foreach (string zip in Directory.GetFiles(folder, "*.zip"))
                File.Delete(zip);
        }
    }
}
