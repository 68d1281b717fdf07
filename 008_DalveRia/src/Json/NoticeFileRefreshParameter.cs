namespace DalveRia.Json
{
    /// <summary>
    /// お知らせ添付ファイル一覧の同期 (/apiNotify/pullf/) の要求パラメータです。
    /// </summary>
    public class NoticeFileRefreshParameter : OfficeParameterBase
    {
        public string oshirase_no { get; set; }   // お知らせNo

        public NoticeFileRefreshParameter(string accessToken, string workPlaceId)
            : base(accessToken, workPlaceId)
        {
        }
    }
}
