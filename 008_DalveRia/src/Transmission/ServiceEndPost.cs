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
			var data = response.data;
			return data;
		}

		public void Refresh(ServiceEndRefreshParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			RequestAsJson<ServiceEndRefreshParameter, string>("/apiServiceCancel/updateInfo/", parameter);
		}

		public async Task RefreshAsync(ServiceEndRefreshParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			await RequestAsJsonAsync<ServiceEndRefreshParameter, string>("/apiServiceCancel/updateInfo/", parameter).ConfigureAwait(false);
		}

		public FileDownloadResult DownloadCsv(ServiceEndDownloadCsvParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			var response = RequestFile("/apiServiceCancel/csvDownload/", parameter);
			return response;
		}

		public FileDownloadResult DownloadPdf(ServiceEndDownloadPdfParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			var response = RequestFile("/apiServiceCancel/pdfDownload/", parameter);
			return response;
		}

		#endregion
	}
}
