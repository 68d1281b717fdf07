using System;
using System.Diagnostics.Contracts;
using System.IO;
using System.Linq;
using System.Text;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.FileIO;

namespace DalveRia.Utilities
{
	public static class ClaimFileUtility
	{
		#region Fields

		public static readonly Encoding FileEncoding = Encoding.GetEncoding("Shift_JIS");
		private const string EncryptedPassword = "ENCRYPTED_ARCHIVE_PASSWORD_PLACEHOLDER";

		#endregion

		#region Methods

		public static void Encrypt(string csvPath, string zipPath)
		{
			ValderiaArchive.CreateZip(csvPath, zipPath, EncryptedPassword);
		}

		/// <summary>
		/// Returns a stream of the plain file. If the file indicated by the given path is encrypted one, decrypts it.
		/// </summary>
		/// <param name="filePath">The path of the file.</param>
		/// <returns>An input stream of the plain file.</returns>
		public static Stream GetPlainReaderStream(string filePath)
		{
			var fileStream = new FileStream(filePath, FileMode.Open, FileAccess.Read);
			if (string.Equals(Path.GetExtension(filePath), ".dso", StringComparison.OrdinalIgnoreCase))
			{
				// Encrypted
				MemoryStream unzippedStream = new MemoryStream();
				ValderiaArchive.ExtractZip(fileStream, unzippedStream, EncryptedPassword);
				fileStream.Dispose();
				unzippedStream.Position = 0;
				return unzippedStream;
			}

			// Not encrypted
			return fileStream;
		}

		/// <summary>
		/// Returns the office number written in the claim CSV file indicated by the given path.
		/// </summary>
		/// <param name="filePath">The path of the claim CSV file.</param>
		/// <returns>The office number, or <c>null</c> if it is not found.</returns>
		public static string GetOfficeNumber(string filePath)
		{
			using (Stream fileStream = GetPlainReaderStream(filePath))
			{
				return GetOfficeNumber(fileStream);
			}
		}

		/// <summary>
		/// Returns the office number written in the claim CSV read from the given stream.
		/// </summary>
		/// <param name="fileStream">The file stream to read CSV.</param>
		/// <returns>The office number, or <c>null</c> if it is not found.</returns>
		internal static string GetOfficeNumber(Stream fileStream)
		{
			Contract.Requires<ArgumentNullException>(fileStream != null);

			using (var reader = new TextFieldParser(fileStream, FileEncoding))
			{
				reader.TextFieldType = FieldType.Delimited;
				reader.SetDelimiters(",");

				if (!reader.EndOfData)
				{
					var firstLine = reader.ReadFields();
					if (firstLine.Length > 7)
					{
						return firstLine[7];
					}
				}
			}
			return null;
		}
		#endregion
	}
}
