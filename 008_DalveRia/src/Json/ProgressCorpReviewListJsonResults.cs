namespace DalveRia.Json
{
    /// <summary>
    /// 審査結果一覧を取得するリクエストパラメータを指すクラス
    /// </summary>
    public class ProgressCorpReviewListParameter : TokenParameterBase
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
        /// <param name="accessToken"></param>
        public ProgressCorpReviewListParameter(string accessToken) : base(accessToken) { }
    }

    /// <summary>
    /// 審査結果一覧の結果データ
    /// </summary>
    public class ProgressCorpReviewListResult
    {
        /// <summary>
        /// 審査対象年月
        /// </summary>
        public string shinsa_nengetsu { get; set; }
        /// <summary>
        /// 審査結果概評表審査対象件数合計
        /// </summary>
        public int shinsaketteizogenhyo_total_kensu { get; set; }
        /// <summary>
        /// 審査結果概評表請求差額合計
        /// </summary>
        public int shinsaketteizogenhyo_total_seikyusa { get; set; }
        /// <summary>
        /// 返戻一覧表対象件数合計
        /// </summary>
        public int henreiichiranhyo_total_kensu { get; set; }
        /// <summary>
        /// 返戻一覧表対象単位数合計
        /// </summary>
        public int henreiichiranhyo_total_tanisu { get; set; }
        /// <summary>
        /// 審査結果概評表単位数通知書対象合計
        /// </summary>
        public int shinsaketteizogentanisutsuchisho_total_kensu { get; set; }
        /// <summary>
        /// 審査結果概評表単位数通知書対象合計単位数
        /// </summary>
        public int shinsaketteizogentanisutsuchisho_total_tanisu { get; set; }
        /// <summary>
        /// 電子受信データ取込登録日時
        /// </summary>
        public long? densojokyo_saishujushin_date { get; set; }
        /// <summary>
        /// 審査対象年月一覧
        /// </summary>
        public string[] shinsa_nengetsu_list { get; set; }
        /// <summary>
        /// 事業所審査結果情報行一覧
        /// </summary>
        public JigyoshoShinsakekkaRecordInfo[] jigyosho_shinsakekka_record_info_list { get; set; }
    }

    /// <summary>
    /// 事業所審査結果の情報
    /// </summary>
    public class JigyoshoShinsakekkaRecordInfo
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
        /// 事業所単位の審査結果一覧行
        /// </summary>
        public ShinsaKekka<CorpDocumentSummary>[] shinsa_kekka_row_list { get; set; }
        /// <summary>
        /// 電子受信データ取込登録日時
        /// </summary>
        public long? densojokyo_saishujushin_date { get; set; }
    }
}
