namespace DalveRia.Json
{
    /// <summary>
    /// サービス終了一覧データ更新API
    /// リクエストパラメータクラス
    /// </summary>
    public class ServiceEndRefreshParameter : OfficeParameterBase
    {
        /// <summary>
        /// コンストラクター
        /// </summary>
        /// <param name="accessToken">事業所アクセストークン</param>
        /// <param name="jigyoshoId">事業所ＩＤ</param>
        public ServiceEndRefreshParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }
    }
}
