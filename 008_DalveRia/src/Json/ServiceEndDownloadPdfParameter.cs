/*
 * Request parameters for the PDF download of a service-end notice. It carries data_id and
 * file_type on top of the base class's access token and office ID. CreateFromEndInfo builds an
 * instance from a ServiceCancelInfo record, using the same field mapping as the CSV parameter
 * class.
 */
using System;
using System.Diagnostics.Contracts;

namespace DalveRia.Json
{
    /// <summary>
    /// サービス終了通知書PDFダウンロードPDF API
    /// リクエストパラメータクラス
    /// </summary>
    public class ServiceEndDownloadPdfParameter : OfficeParameterBase
    {
        /// <summary>対象ID</summary>
        public string data_id { get; set; }

        /// <summary>ファイルタイプ</summary>
        public string file_type { get; set; }

        /// <summary>
        /// コンストラクター
        /// </summary>
        /// <param name="accessToken">事業所アクセストークン</param>
        /// <param name="jigyoshoId">事業所ＩＤ</param>
        public ServiceEndDownloadPdfParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }

        /// <summary>
        /// サービス終了情報クラスからインスタンスを作成する
        /// </summary>
        /// <param name="accessToken">アクセストークン</param>
        /// <param name="jigyoshoId">事業所ID</param>
        /// <param name="endInfo">サービス終了情報</param>
        /// <returns>サービス終了通知書PDFダウンロードPDF APIのリクエストパラメータ</returns>
        public static ServiceEndDownloadPdfParameter CreateFromEndInfo(
            string accessToken, string jigyoshoId, ServiceCancelInfo endInfo)
        {
            // A null endInfo fails this precondition before any of its fields are read. The
            // contract names ArgumentNullException as the failure type.
            Contract.Requires<ArgumentNullException>(endInfo != null, "endInfo != null");
            // The notice number becomes data_id, and file_type is the subject followed by "File".
            // For example, subject "X" gives "XFile", and a null subject concatenates to just
            // "File".
            return new ServiceEndDownloadPdfParameter(accessToken, jigyoshoId)
            {
                data_id = endInfo.tsuchibunsho_number,
                file_type = endInfo.subject + "File",
            };
        }
    }
}
