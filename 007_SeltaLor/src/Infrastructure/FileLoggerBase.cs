using System;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using System.IO;

namespace SeltaLor.Infrastructure
{
	/// <summary>
	/// File logger base.
	/// </summary>
	internal abstract class FileLoggerBase
	{
		/// <summary>
		/// Object for locking.
		/// </summary>
		private readonly object writeSyncRoot = new object();

		/// <summary>
		/// Gets the file name format.
		/// </summary>
		/// <value>The name of the file.</value>
		private readonly string fileNameFormat;

		/// <summary>
		/// Gets or sets the log directory.
		/// </summary>
		/// <value>The log directory.</value>
		private string logDirectory;

		/// <summary>
		/// Gets or sets a value indecating whether logging is enabled.
		/// </summary>
		/// <value><c>true</c> if logging is enabled; otherwise, <c>false</c>.</value>
		private bool loggingEnabled;

		/// <summary>
		/// Gets or sets the encoding.
		/// </summary>
		/// <value>The encoding.</value>
		private Encoding fileEncoding;

		/// <summary>
		/// Gets or sets the file save span.
		/// </summary>
		/// <value>The save span.</value>
		private TimeSpan fileSaveSpan;

		/// <summary>
		/// Gets the sync root.
		/// </summary>
		/// <value>The sync root.</value>
		protected object WriteSyncRoot
		{
			get { return writeSyncRoot; }
		}

		/// <summary>
		/// Initializes a new instance of the <see cref="FileLoggerBase" /> class.
		/// </summary>
		protected FileLoggerBase(string logDirectory, string fileNameFormat)
		{
			this.LoggingEnabled = true;
			this.FileEncoding = Encoding.UTF8;
			this.FileSaveSpan = TimeSpan.FromDays(90);
			// A null directory means a "logs" folder next to the executing assembly.
			this.logDirectory = logDirectory ?? Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "logs");
			this.fileNameFormat = fileNameFormat;
		}

		/// <summary>
		/// Gets or sets a value indicating whether logging is enabled.
		/// </summary>
		/// <value><c>true</c> if logging is enabled; otherwise, <c>false</c>.</value>
		public bool LoggingEnabled
		{
			get { return loggingEnabled; }
			set { loggingEnabled = value; }
		}

		/// <summary>
		/// Gets or sets the encoding.
		/// </summary>
		/// <value>The encoding.</value>
		public Encoding FileEncoding
		{
			get { return fileEncoding; }
			set { fileEncoding = value; }
		}

		/// <summary>
		/// Gets or sets the file save span.
		/// </summary>
		/// <value>The save span.</value>
		public TimeSpan FileSaveSpan
		{
			get { return fileSaveSpan; }
			set { fileSaveSpan = value; }
		}

		/// <summary>
		/// Gets or sets the log directory.
		/// </summary>
		/// <value>The log directory.</value>
		public string LogDirectory
		{
			get
			{
				return logDirectory;
			}
			set
			{
				logDirectory = value;
			}
		}

		/// <summary>
		/// Gets the file name format.
		/// </summary>
		/// <value>The file name format.</value>
		protected string FileNameFormat
		{
			get
			{
				return fileNameFormat;
			}
		}

		/// <summary>
		/// Creates the directory if not exsits.
		/// </summary>
		protected void CreateDirectoryIfNotExists()
		{
			if (!Directory.Exists(LogDirectory))
			{
				Directory.CreateDirectory(LogDirectory);
			}
		}

		/// <summary>
		/// Deletes the old files.
		/// </summary>
		protected static void DeleteOldFiles(string dir, Regex regFileName, TimeSpan fileSaveSpan)
		{
			if (!Directory.Exists(dir)) return;
			// A zero or negative span turns deletion off entirely.
			if (fileSaveSpan.TotalMilliseconds <= 0d) return;

			foreach (string file in Directory.EnumerateFiles(dir))
			{
				var fileInfo = new FileInfo(file);
				// Read-only files are never deleted, and only file names matching the pattern are
				// considered.
				if (fileInfo.IsReadOnly) continue;
				if (!regFileName.IsMatch(fileInfo.Name)) continue;
				// Age counts from midnight of the creation date; for a 90-day span, a file created
				// on the 1st at 23:00 becomes deletable from 00:00 on the 91st day after.
				if (fileInfo.CreationTime.Date.Add(fileSaveSpan).CompareTo(DateTime.Now) > 0) continue;
				fileInfo.Delete();
			}
		}

		/// <summary>
		/// Deletes the old files.
		/// </summary>
		public virtual void DeleteOldFiles()
		{
			DeleteOldFiles(LogDirectory, GetFileNameRegex(), FileSaveSpan);
		}

		/// <summary>
		/// Gets the file name regex.
		/// </summary>
		/// <returns>The regex.</returns>
		protected virtual Regex GetFileNameRegex()
		{
			// Every "{0...}" placeholder, including any format such as "{0:yyyyMMdd}", is replaced
			// by a wildcard group; the rest of the format is used as regex text and is not
			// escaped, so "." matches any character.
			return new Regex(Regex.Replace(fileNameFormat, "{0[^}]*}", "(?<DatePlaceHolder>.+)"));
		}

		/// <summary>
		/// Gets the file path.
		/// </summary>
		/// <returns>The file path.</returns>
		protected string GetFilePath()
		{
			// The date goes into the file name, so a format such as "{0:yyyyMMdd}" gives one file
			// per day.
			return Path.Combine(LogDirectory, string.Format(fileNameFormat, DateTime.Now));
		}

		/// <summary>
		/// Creates the text writer.
		/// </summary>
		/// <returns>The writer.</returns>
		protected StreamWriter CreateTextWriter()
		{
			String path = GetFilePath();
			// Append mode creates a missing file, and FileShare.Read lets others read it while it
			// is being written.
			var fileStream = new FileStream(path, FileMode.Append, FileAccess.Write, FileShare.Read);
			return new StreamWriter(fileStream, FileEncoding);
		}

		/// <summary>
		/// Writes the text.
		/// </summary>
		/// <param name="writeContents">The write contents.</param>
		/// <param name="syncLock">if set to <c>true</c> [synchronize lock].</param>
		/// <param name="skipIOException">if set to <c>true</c> [skip io exception].</param>
		protected void WriteText(Action<StreamWriter> writeContents, bool syncLock, bool skipIOException)
		{
			if (!LoggingEnabled) return;

			// The directory is created on every write so the log still works if the folder is
			// deleted while running.
			CreateDirectoryIfNotExists();

			// When syncLock is false a new object is locked, which does not serialise writes with
			// anything else.
			lock (syncLock ? WriteSyncRoot : new object())
			{
				try
				{
					using (StreamWriter writer = CreateTextWriter())
					{
						writeContents(writer);
						writer.Flush();
					}
				}
				catch (IOException)
				{
					if (!skipIOException)
					{
						throw;
					}
				}
			}
		}
	}
}
