namespace DalveRia.Json
{
    /// <summary>
    /// 法人単位で各メッシュ区分ごとの審査結果閲覧画面に表示する絞込み情報一式を表すクラス
    /// </summary>
    public class ProgressCorpReviewEachDivListResult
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
        /// 審査結果概評表請求差額の合計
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
        /// 審査結果概評表単位数通知書対象合計件数
        /// </summary>
        public int shinsaketteizogentanisutsuchisho_total_kensu { get; set; }
        /// <summary>
        /// 審査結果概評表単位数通知書対象合計単位数
        /// </summary>
        public int shinsaketteizogentanisutsuchisho_total_tanisu { get; set; }
        /// <summary>
        /// 電子受信データ取込登録日時（or データ出力日時）
        /// </summary>
        public long? densojokyo_saishujushin_date { get; set; }
        /// <summary>
        /// 審査対象年月一覧
        /// </summary>
        public string[] shinsa_nengetsu_list { get; set; }
        /// <summary>
        /// 審査結果閲覧各ビュー配列
        /// </summary>
        public ProgressCorpReviewDetailView[] detail_view_list { get; set; }
        /// <summary>
        /// 警告メッセージ
        /// </summary>
        public object messages { get; set; }
    }

    /// <summary>
    /// 各メッシュ区分の審査結果閲覧画面に表示する絞込み情報一式を表すクラス
    /// </summary>
    public class ProgressCorpReviewDetailView
    {
        /// <summary>
        /// メッシュ区分
        /// </summary>
        public string subject { get; set; }
        /// <summary>
        /// 審査結果一覧
        /// </summary>
        public ProgressCorpReviewViewReview view_review { get; set; }
    }

    /// <summary>
    /// 各ビューごとの絞込み情報一式を表すクラス
    /// </summary>
    public class ProgressCorpReviewViewReview
    {
        /// <summary>
        /// 審査対象年月
        /// </summary>
        public string shinsa_nengetsu { get; set; }
        /// <summary>
        /// ページオフセット
        /// </summary>
        public string page_offset { get; set; }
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
        /// 審査結果概評表単位数通知書対象合計件数
        /// </summary>
        public int shinsaketteizogentanisutsuchisho_total_kensu { get; set; }
        /// <summary>
        /// 審査結果概評表単位数通知書対象合計単位数
        /// </summary>
        public int shinsaketteizogentanisutsuchisho_total_tanisu { get; set; }
        /// <summary>
        /// 電子受信データ取込登録日時（or データ出力日時）
        /// </summary>
        public long? densojokyo_saishujushin_date { get; set; }
        /// <summary>
        /// 審査対象年月一覧
        /// </summary>
        public string[] shinsa_nengetsu_list { get; set; }
        /// <summary>
        /// 審査結果一覧情報一覧
        /// </summary>
        public JigyoshoShinsakekkaRecordInfo[] jigyosho_shinsakekka_record_info_list { get; set; }
    }
}
