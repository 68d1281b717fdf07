/*
 * Event data for a failed HTTP request, carrying its exception and request message. A handler sets
 * WillRetry, which stays false unless set.
 */
using System;
using System.Net.Http;

namespace DalveRia.Utilities
{
	public class RetryHttpExceptionEventArgs : EventArgs
	{
		#region Properties

		public Exception Exception { get; protected set; }

		public HttpRequestMessage RequestMessage { get; set; }

		public bool WillRetry { get; set; }

		#endregion

		#region Constructors

		internal RetryHttpExceptionEventArgs(Exception exception, HttpRequestMessage requestMessage)
		{
			this.Exception = exception;
			this.RequestMessage = requestMessage;
		}

		#endregion
	}
}
