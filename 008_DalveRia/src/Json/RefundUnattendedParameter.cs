namespace DalveRia.Json
{
    /// <summary>
    /// エンドユーザー未対応返金依頼一覧取得
    /// 検索パラメータクラス
    /// </summary>
    public class RefundUnattendedParameter : OfficeParameterBase
    {
        /// <summary>返金団体ＩＤ</summary>
        public string hojin_id { get; set; }

        /// <summary>
        /// コンストラクター
        /// </summary>
        /// <param name="accessToken">事業所アクセストークン</param>
        /// <param name="jigyoshoId">事業所ＩＤ</param>
        public RefundUnattendedParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }
    }
}
