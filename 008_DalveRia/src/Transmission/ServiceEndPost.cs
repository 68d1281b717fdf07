/*
 * Client for the /apiServiceCancel/ endpoints, built on PostBase. GetList returns the data member
 * of a JSON reply. Refresh and RefreshAsync post to the same update endpoint and discard its
 * string reply. The two download methods return RequestFile's FileDownloadResult as is, with no
 * data unwrapping.
 */
using System;
using System.Diagnostics.Contracts;
using System.Threading.Tasks;
using DalveRia.Json;
using DalveRia.Utilities;

namespace DalveRia.Transmission
{
	public class ServiceEndPost : PostBase
	{
		#region Methods

		public ServiceEndListResult GetList(ServiceEndListParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			var response = RequestAsJson<ServiceEndListParameter, ServiceEndListResult>("/apiServiceCancel/list/", parameter);
			return response.data;
		}

		public void Refresh(ServiceEndRefreshParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			RequestAsJson<ServiceEndRefreshParameter, string>("/apiServiceCancel/updateInfo/", parameter);
		}

		public async Task RefreshAsync(ServiceEndRefreshParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			// ConfigureAwait(false) keeps the continuation off the caller's synchronization
			// context, so the rest of this method does not need that context to be free.
			await RequestAsJsonAsync<ServiceEndRefreshParameter, string>("/apiServiceCancel/updateInfo/", parameter).ConfigureAwait(false);
		}

		public FileDownloadResult DownloadCsv(ServiceEndDownloadCsvParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			return RequestFile("/apiServiceCancel/csvDownload/", parameter);
		}

		public FileDownloadResult DownloadPdf(ServiceEndDownloadPdfParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			return RequestFile("/apiServiceCancel/pdfDownload/", parameter);
		}

		#endregion
	}
}
