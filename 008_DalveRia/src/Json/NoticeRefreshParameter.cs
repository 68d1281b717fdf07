namespace DalveRia.Json
{
    /// <summary>
    /// お知らせの同期 (/apiNotify/pulln/) の要求パラメータです。
    /// </summary>
    public class NoticeRefreshParameter : OfficeParameterBase
    {

        public NoticeRefreshParameter(string accessToken, string workPlaceId)
            : base(accessToken, workPlaceId)
        {
        }
    }
}
