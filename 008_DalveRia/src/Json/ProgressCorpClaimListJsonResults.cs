namespace DalveRia.Json
{
    /// <summary>
    /// 請求一覧を取得するリクエストパラメータを指すクラス
    /// </summary>
    public class ProgressCorpClaimListParameter : TokenParameterBase
    {
        /// <summary>
        /// 法人番号
        /// </summary>
        public string hojin_id { get; set; }
        /// <summary>
        /// 対象年月
        /// </summary>
        public string shinsashori_nengetsu { get; set; }

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="accessToken">アクセストークン</param>
        public ProgressCorpClaimListParameter(string accessToken) : base(accessToken) { }
    }

    /// <summary>
    /// 請求一覧の結果データ
    /// </summary>
    public class ProgressCorpClaimListResult
    {
        /// <summary>
        /// 審査対象年月
        /// </summary>
        public string shinsa_nengetsu { get; set; }
        /// <summary>
        /// 事業所送信情報行一覧
        /// </summary>
        public JigyoshoSoshinRecordInfo[] jigyosho_soshin_record_info_list { get; set; }
        /// <summary>
        /// 電子受信データ取込登録日時（or データ出力日時）
        /// </summary>
        public long? densojokyo_saishujushin_date { get; set; }
        /// <summary>
        /// 審査対象年月一覧
        /// </summary>
        public string[] shinsa_nengetsu_list { get; set; }
        /// <summary>
        /// 法人内全事業所の請求件数
        /// </summary>
        public int soshin_kensu_total_all_jigyosho { get; set; }
        /// <summary>
        /// 法人内全事業所の請求金額
        /// </summary>
        public int soshin_kingaku_total_all_jigyosho { get; set; }
    }

    /// <summary>
    /// 事業所送信の情報
    /// </summary>
    public class JigyoshoSoshinRecordInfo
    {
        /// <summary>
        /// 事業所ID
        /// </summary>
        public string jigyosho_id { get; set; }
        /// <summary>
        /// 事業所番号
        /// </summary>
        public string jigyosho_number { get; set; }
        /// <summary>
        /// 事業所名称
        /// </summary>
        public string jigyosho_name { get; set; }
        /// <summary>
        /// 担当者姓
        /// </summary>
        public string tanto_last_name { get; set; }
        /// <summary>
        /// 担当者名
        /// </summary>
        public string tanto_first_name { get; set; }
        /// <summary>
        /// 電話番号
        /// </summary>
        public string telephone { get; set; }
        /// <summary>
        /// 区分一覧
        /// </summary>
        public Bunrui[] bunrui_list { get; set; }
    }

    /// <summary>
    /// 区分
    /// </summary>
    public class Bunrui
    {
        /// <summary>
        /// 区分
        /// </summary>
        public ClaimDiv bunrui { get; set; }
        /// <summary>
        /// 送信件数合計
        /// </summary>
        public int soshin_kensu_total { get; set; }
        /// <summary>
        /// 送信金額合計
        /// </summary>
        public int soshin_kingaku_total { get; set; }
        /// <summary>
        /// 送信ステータス
        /// </summary>
        public int soshin_status { get; set; }
    }
}
