using DalveRia.Utilities;

namespace DalveRia.Json
{
    /// <summary>
    /// サービス提供終了連絡書情報.
    /// </summary>
    public class ServiceCancelInfo
    {
        /// <summary>
        /// 通知文書番号.
        /// </summary>
        public string tsuchibunsho_number { get; set; }

        /// <summary>
        /// 受信日.
        /// </summary>
        public long? jushin_date { get; set; }

        /// <summary>
        /// CSVファイル名.
        /// </summary>
        public string csv_file_name { get; set; }

        /// <summary>
        /// 件名.
        /// </summary>
        public string subject { get; set; }

        /// <summary>
        /// PDFファイルパス.
        /// </summary>
        public string pdf_file_path { get; set; }

        /// <summary>
        /// CSVファイルパス.
        /// </summary>
        public string csv_file_path { get; set; }
    }
}
