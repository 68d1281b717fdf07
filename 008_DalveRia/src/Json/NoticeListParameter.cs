namespace DalveRia.Json
{
    /// <summary>
    /// お知らせ一覧 (/apiNotify/list/) の要求パラメータです。
    /// </summary>
    public class NoticeListParameter : OfficeParameterBase
    {
        public int offset { get; set; }   // 先頭からの件数

        public NoticeListParameter(string accessToken, string workPlaceId)
            : base(accessToken, workPlaceId)
        {
        }
    }
}
