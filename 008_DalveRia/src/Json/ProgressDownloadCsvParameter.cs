namespace DalveRia.Json
{
    /// <summary>
    /// 保存用CSVのダウンロード (/apiViewResult/downloadCsv/) の要求パラメータです。
    /// </summary>
    public class ProgressDownloadCsvParameter : OfficeParameterBase
    {
        public string tsuchibunsho_number { get; set; }   // 通知文書番号
        public string document_kind { get; set; }         // 文書種別

        public ProgressDownloadCsvParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }
    }
}
