/*
 * Encrypts a string with TripleDES under a built-in key and returns Base64, and Decrypt reverses
 * the steps. Text is handled as UTF-16 little-endian bytes, so Decrypt restores only strings
 * produced by Encrypt.
 */
#region

using System;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;

#endregion

namespace FcDalriroMedicineNoteProvider.Util
{
    internal class CryptoServiceProvider
    {
        private const string keyString = "<BASE64_TRIPLEDES_KEY_PLACEHOLDER>";

        public static string Encrypt(string rawValue)
        {
            var rawBytes = Encoding.Unicode.GetBytes(rawValue);
            var provider = new TripleDESCryptoServiceProvider();
            var key = Convert.FromBase64String(keyString);
            var iv = Convert.FromBase64String(keyString);
            using (var mem = new MemoryStream())
            {
                // Disposing the CryptoStream writes the final padded block, so mem must be read
                // after this using ends or that block is lost; ToArray still works once the stream
                // is closed.
                using (var crypt = new CryptoStream(mem, provider.CreateEncryptor(key, iv), CryptoStreamMode.Write))
                {
                    crypt.Write(rawBytes, 0, rawBytes.Length);
                }
                return Convert.ToBase64String(mem.ToArray());
            }
        }

        public static string Decrypt(string encrypted)
        {
            // Input that is not Base64 throws FormatException, and a wrong key or damaged data can
            // throw CryptographicException when the stream is disposed.
            var encryptedBytes = Convert.FromBase64String(encrypted);
            var provider = new TripleDESCryptoServiceProvider();
            var key = Convert.FromBase64String(keyString);
            var iv = Convert.FromBase64String(keyString);
            using (var mem = new MemoryStream())
            {
                using (var crypt = new CryptoStream(mem, provider.CreateDecryptor(key, iv), CryptoStreamMode.Write))
                {
                    crypt.Write(encryptedBytes, 0, encryptedBytes.Length);
                }
                return Encoding.Unicode.GetString(mem.ToArray());
            }
        }
    }
}
