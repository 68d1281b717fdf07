/*
 * Request parameters for the CSV download of a service-end notice. The access token and office ID
 * go to the base class, and data_id and file_type are added on top. CreateFromEndInfo fills both
 * of these from a ServiceCancelInfo record, so callers need not set them by hand. This file
 * matches the PDF parameter class except for the type it returns.
 */
using System;
using System.Diagnostics.Contracts;

namespace DalveRia.Json
{
    /// <summary>
    /// サービス終了通知書PDFダウンロードCSV API
    /// リクエストパラメータクラス
    /// </summary>
    public class ServiceEndDownloadCsvParameter : OfficeParameterBase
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
        public ServiceEndDownloadCsvParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }

        /// <summary>
        /// サービス終了情報クラスからインスタンスを作成する
        /// </summary>
        /// <param name="accessToken">アクセストークン</param>
        /// <param name="jigyoshoId">事業所ID</param>
        /// <param name="endInfo">サービス終了情報</param>
        /// <returns>サービス終了通知書PDFダウンロードCSV APIのリクエストパラメータ</returns>
        public static ServiceEndDownloadCsvParameter CreateFromEndInfo(
            string accessToken, string jigyoshoId, ServiceCancelInfo endInfo)
        {
            // endInfo must not be null, because both properties below read from it. The contract
            // names ArgumentNullException as the failure type.
            Contract.Requires<ArgumentNullException>(endInfo != null, "endInfo != null");
            // data_id takes the notice number, and file_type is the subject with "File" added. For
            // example, subject "X" gives "XFile", and a null subject gives just "File".
            return new ServiceEndDownloadCsvParameter(accessToken, jigyoshoId)
            {
                data_id = endInfo.tsuchibunsho_number,
                file_type = endInfo.subject + "File",
            };
        }
    }
}
