namespace DalveRia.Json
{
    /// <summary>
    /// サービス終了関連運用用API
    /// パラメータクラス
    /// </summary>
    public class ServiceEndListParameter : OfficeParameterBase
    {
        /// <summary>取得開始番号</summary>
        public int offset { get; set; }

        /// <summary>
        /// コンストラクター
        /// </summary>
        /// <param name="accessToken">事業所アクセストークン</param>
        /// <param name="jigyoshoId">事業所ＩＤ</param>
        public ServiceEndListParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }
    }
}
