namespace DalveRia.Json
{
    /// <summary>
    /// お知らせ添付ファイルのダウンロード (/apiNotify/fdown/) の要求パラメータです。
    /// </summary>
    public class NoticeFileDownloadParameter : OfficeParameterBase
    {
        public string oshirase_no { get; set; }   // お知らせNo
        public string file_name { get; set; }     // 添付ファイル名

        public NoticeFileDownloadParameter(string accessToken, string workPlaceId)
            : base(accessToken, workPlaceId)
        {
        }
    }
}
