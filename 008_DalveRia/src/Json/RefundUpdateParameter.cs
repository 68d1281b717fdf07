namespace DalveRia.Json
{
    /// <summary>
    /// エンドユーザー返金申請承認却下
    /// 承認・却下パラメータクラス
    /// </summary>
    public class RefundUpdateParameter : OfficeParameterBase
    {
        /// <summary>返金団体ＩＤ</summary>
        public string hojin_id { get; set; }

        /// <summary>返金対象テーブル</summary>
        public int target_table { get; set; }

        /// <summary>返金対象ＩＤ</summary>
        public int target_id { get; set; }

        /// <summary>ステータス指定</summary>
        public RefundStatus status { get; set; }

        /// <summary>コメント</summary>
        public string comment { get; set; }

        /// <summary>
        /// コンストラクター
        /// </summary>
        /// <param name="accessToken">事業所アクセストークン</param>
        /// <param name="jigyoshoId">事業所ＩＤ</param>
        public RefundUpdateParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }
    }
}
