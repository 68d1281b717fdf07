/*
 * Encrypts and decrypts strings with Triple DES and stores the ciphertext as Base64 text. Both
 * methods derive key and IV from keyString the same way, so Decrypt inverts Encrypt only while
 * that derivation stays shared. ValderiaArchive passes its stored password through Decrypt to get
 * the zip password.
 */
using System;
using System.Diagnostics.Contracts;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;

namespace DalveRia.Utilities
{
	public static class ValderiaCryptoProvider
	{
		#region Fields

		private const string keyString = "TRIPLE_DES_KEY_BASE64_PLACEHOLDER";

		#endregion Fields

		#region Methods

		#region Encrypt

		/// <summary>
		/// 指定された文字列をクライヤントが規定したトリプルDESで暗号化し、Base64を使って文字列化して返します。
		/// </summary>
		/// <param name="rawValue"> Rawの値</param>
		/// <returns> 暗号化された文字列</returns>
		public static string Encrypt(string rawValue)
		{
			Contract.Requires<ArgumentNullException>(rawValue != null);

			// Text is taken as UTF-16 little-endian bytes, and Decrypt decodes with the same
			// encoding.
			var rawBytes = Encoding.Unicode.GetBytes(rawValue);

			var provider = new TripleDESCryptoServiceProvider();
			var key = Convert.FromBase64String(keyString);
			var iv = Convert.FromBase64String(keyString);

			using (var inStream = new MemoryStream())
			{
				using (var cStream = new CryptoStream(inStream, provider.CreateEncryptor(key, iv), CryptoStreamMode.Write))
				{
					cStream.Write(rawBytes, 0, rawBytes.Length);
				}

				// This is read only after the CryptoStream is disposed, because disposal writes
				// the final padded block.
				var encryptedBytes = inStream.ToArray();
				return Convert.ToBase64String(encryptedBytes);
			}
		}
		#endregion Encrypt

		#region Decrypt

		/// <summary>
		/// 指定された文字列をDENSOが規定したトリプルDESで暗号されている文字列とみなして解読します。
		/// </summary>
		/// <param name="encrypted">暗号化された値。解読すべき値。</param>
		/// <returns>解読された文字列</returns>
		public static string Decrypt(string encrypted)
		{
			Contract.Requires<ArgumentNullException>(encrypted != null);

			// Throws FormatException when the input is not valid Base64.
			var encryptedBytes = Convert.FromBase64String(encrypted);

			var provider = new TripleDESCryptoServiceProvider();
			var key = Convert.FromBase64String(keyString);
			var iv = Convert.FromBase64String(keyString);

			using (var stream = new MemoryStream())
			{
				using (var cStream = new CryptoStream(stream, provider.CreateDecryptor(key, iv), CryptoStreamMode.Write))
				{
					cStream.Write(encryptedBytes, 0, encryptedBytes.Length);
				}
				// The decryptor's final block is flushed when cStream is disposed, so the plain
				// bytes are complete here.
				var decryptedBytes = stream.ToArray();
				return Encoding.Unicode.GetString(decryptedBytes);
			}
		}
		#endregion Decrypt

		#endregion Methods
	}
}
