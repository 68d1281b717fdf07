using System;
using System.Diagnostics.Contracts;
using System.IO;
using System.Linq;
using ICSharpCode.SharpZipLib.Core;
using ICSharpCode.SharpZipLib.Zip;

namespace DalveRia.Utilities
{
	/// <summary>
	/// Contains methods to handle VALDERIA archives.
	/// </summary>
	internal static class ValderiaArchive
	{
		#region Methods

		#region CreateZip

		/// <summary>
		/// Creates a zipped file to the <paramref name="zipStream"/> from the plain data stream <paramref name="plainStream"/>.
		/// </summary>
		/// <param name="plainStream">The plain data stream.</param>
		/// <param name="zipStream">The zipped data stream.</param>
		/// <param name="encryptedPassword">The encrypted password.</param>
		public static void CreateZip(Stream plainStream, Stream zipStream, string encryptedPassword)
		{
			Contract.Requires<ArgumentNullException>(encryptedPassword != null);

			// Based on http://wiki.sharpdevelop.net/SharpZipLib.Zip.ashx

			using (var zipOutputStream = new ZipOutputStream(zipStream))
			{
				zipOutputStream.Password = ValderiaCryptoProvider.Decrypt(encryptedPassword);

				ZipEntry entry = new ZipEntry("Entry.zip");
				zipOutputStream.PutNextEntry(entry);

				var buffer = new byte[2048];

				StreamUtils.Copy(plainStream, zipOutputStream, buffer);

				zipOutputStream.CloseEntry();

				// NOTE: The DeflaterOutputStream closes the source stream by default. We need to prevent this behavior.
				zipOutputStream.IsStreamOwner = false;
			}
		}

		/// <summary>
		/// Creates a zipped file to the <paramref name="zipPath"/> from the plain data file <paramref name="plainPath"/>.
		/// </summary>
		/// <param name="plainPath">The plain data file path.</param>
		/// <param name="zipPath">The zipped data file path.</param>
		/// <param name="encryptedPassword">The encrypted password.</param>
		public static void CreateZip(string plainPath, string zipPath, string encryptedPassword)
		{
			Contract.Requires<ArgumentException>(!String.IsNullOrEmpty(zipPath));
			Contract.Requires<ArgumentException>(!String.IsNullOrEmpty(plainPath));
			Contract.Requires<ArgumentNullException>(encryptedPassword != null);

			using (var readStream = new FileStream(plainPath, FileMode.Open, FileAccess.Read))
			{
				using (var writeStream = new FileStream(zipPath, FileMode.Create, FileAccess.Write))
				{
					CreateZip(readStream, writeStream, encryptedPassword);
				}
			}
		}

		#endregion CreateZip

		#region ExtractZip

		/// <summary>
		/// Extracts the first file in the <paramref name="zipStream"/> to the <paramref name="plainStream"/>.
		/// </summary>
		/// <param name="zipStream">The zipped data stream.</param>
		/// <param name="plainStream">The plain data stream.</param>
		/// <param name="encryptedPassword">The encrypted password.</param>
		public static void ExtractZip(Stream zipStream, Stream plainStream, string encryptedPassword)
		{
			Contract.Requires<ArgumentNullException>(encryptedPassword != null);

			using (var zipInputStream = new ZipInputStream(zipStream))
			{
				zipInputStream.Password = ValderiaCryptoProvider.Decrypt(encryptedPassword);
				var entry = zipInputStream.GetNextEntry();

				StreamUtils.Copy(zipInputStream, plainStream, new byte[1024]);

				// NOTE: The InflaterInputStream closes the source stream by default. We need to prevent this behavior.
				zipInputStream.IsStreamOwner = false;
			}
		}

		/// <summary>
		/// Extracts the first file in the <paramref name="zipPath"/> to the <paramref name="plainPath"/>.
		/// </summary>
		/// <param name="zipPath">The zipped data file path.</param>
		/// <param name="plainPath">The plain data file path.</param>
		/// <param name="encryptedPassword">The encrypted password.</param>
		public static void ExtractZip(string zipPath, string plainPath, string encryptedPassword)
		{
			Contract.Requires<ArgumentException>(!String.IsNullOrEmpty(zipPath));
			Contract.Requires<ArgumentException>(!String.IsNullOrEmpty(plainPath));
			Contract.Requires<ArgumentNullException>(encryptedPassword != null);

			using (var readStream = new FileStream(zipPath, FileMode.Open, FileAccess.Read))
			{
				using (var writeStream = new FileStream(plainPath, FileMode.Create, FileAccess.Write))
				{
					ExtractZip(readStream, writeStream, encryptedPassword);
				}
			}
		}

		#endregion
		#endregion
	}
}
