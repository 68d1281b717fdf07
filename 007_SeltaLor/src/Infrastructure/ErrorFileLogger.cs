using System;
using System.Threading.Tasks;
using System.IO;
using System.Reflection;
using System.Diagnostics;

namespace SeltaLor.Infrastructure
{
	/// <summary>
	/// Error file logger.
	/// </summary>
	internal class ErrorFileLogger : FileLoggerBase
	{
		private readonly Assembly assembly;
		/// <summary>
		/// Footer.
		/// </summary>
		private string footerFormat_ = "▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲▲";

		/// <summary>
		/// Header.
		/// </summary>
		private string headerFormat_ = "▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼▼（{0:yyyy/MM/dd HH:mm:ss}）ERROR!";

		/// <summary>
		/// Initializes a new instance of the <see cref="ErrorFileLogger"/> class.
		/// </summary>
		public ErrorFileLogger(Assembly assembly, string logDirectory, string fileNameFormat)
			: base(logDirectory, fileNameFormat)
		{
			this.assembly = assembly;
		}

		/// <summary>
		/// Gets or sets the header format.
		/// </summary>
		/// <value>The header format.</value>
		protected string HeaderFormat
		{
			get
			{
				return headerFormat_;
			}
			set
			{
				headerFormat_ = value;
			}
		}

		/// <summary>
		/// Gets or sets the footer format.
		/// </summary>
		/// <value>The footer format.</value>
		protected string FooterFormat
		{
			get
			{
				return footerFormat_;
			}
			set
			{
				footerFormat_ = value;
			}
		}

		/// <summary>
		/// Writes the specified exception.
		/// </summary>
		/// <param name="ex">The exception.</param>
		public virtual void Write(Exception ex)
		{
			Write(ex, null);
		}

		/// <summary>
		/// Writes the specified exception.
		/// </summary>
		/// <param name="ex">The exception.</param>
		/// <param name="description">The description.</param>
		public void Write(Exception ex, string description)
		{
			Action<StreamWriter> action = (writer) =>
			{
				WriteCore(writer, ex, description);
			};

			// Writes are serialised on the shared lock, and IO failures are ignored so logging
			// never throws from a failed file write.
			WriteText(action, true, true);
		}

		/// <summary>
		/// Writes the task exception.
		/// </summary>
		/// <param name="task">The task.</param>
		public virtual void WriteTaskException(Task task)
		{
			if (task.IsFaulted)
			{
				// A faulted task's Exception is an AggregateException, so the real errors appear
				// as its inner exceptions.
				Write(task.Exception);
			}
		}

		/// <summary>
		/// Writes the core.
		/// </summary>
		/// <param name="writer">The writer.</param>
		/// <param name="ex">The exception.</param>
		/// <param name="description">The description.</param>
		protected virtual void WriteCore(StreamWriter writer, Exception ex, string description)
		{
			// System details are best effort: if gathering them fails, the error is sent to the
			// debug output and the exception itself is still written.
			try
			{
				var sysInfo = new SystemInfo(assembly);
				// The header is a composite format string with the current time as argument {0}; a
				// custom HeaderFormat must keep that placeholder consistent.
				writer.WriteLine(headerFormat_, DateTime.Now);
				writer.WriteLine();
				writer.WriteLine("FileName          : {0}", sysInfo.FileName);
				writer.WriteLine("AssemblyVersion   : {0}", sysInfo.AssemblyVersion);
				writer.WriteLine("FileVersion       : {0}", sysInfo.FileVersion);
				writer.WriteLine("FileCreationTime  : {0}", sysInfo.FileCreationTime.ToString("yyyy/MM/dd HH:mm:ss"));
				writer.WriteLine("FileLastWriteTime : {0}", sysInfo.FileLastWriteTime.ToString("yyyy/MM/dd HH:mm:ss"));
				writer.WriteLine("Debug             : {0}", sysInfo.IsDebug);
				writer.WriteLine("Language          : {0}", sysInfo.Language);
				writer.WriteLine("MachineName       : {0}", sysInfo.MachineName);
				writer.WriteLine("HostName          : {0}", sysInfo.HostName);
				writer.WriteLine("OSVersion         : {0}", sysInfo.OSVersion);
				writer.WriteLine(".NETVersion       : {0}", sysInfo.DotNETVersion);
				writer.WriteLine("UserName          : {0}", sysInfo.UserName);
				writer.WriteLine("ProcessMemory     : {0:N0} bytes", sysInfo.ProcessMemory);
			}
			catch (Exception ex2)
			{
				Debug.WriteLine(ex2.ToString());
			}

			if (!string.IsNullOrEmpty(description))
			{
				writer.WriteLine();
				writer.WriteLine(description);
			}

			// Walks the InnerException chain so every nested cause is recorded with its type and
			// stack trace; for an AggregateException only the first inner exception is followed.
			for (var ex2 = ex; ex2 != null; ex2 = ex2.InnerException)
			{
				Console.WriteLine(ex2.ToString());
				writer.WriteLine();
				writer.WriteLine(ex2.Message);
				writer.WriteLine(ex2.GetType().ToString());
				writer.WriteLine();
				writer.WriteLine(ex2.StackTrace);
				writer.WriteLine();
			}

			writer.WriteLine(footerFormat_);
			writer.WriteLine();
		}
	}
}
