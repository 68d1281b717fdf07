namespace DalveRia.Json
{
    /// <summary>
    /// お知らせ詳細 (/apiNotify/detail/) の要求パラメータです。
    /// </summary>
    public class NoticeDetailParameter : OfficeParameterBase
    {
        public string oshirase_no { get; set; }   // お知らせNo

        public NoticeDetailParameter(string accessToken, string workPlaceId)
            : base(accessToken, workPlaceId)
        {
        }
    }
}
