using Newtonsoft.Json;
using System.Drawing;
using System.Linq.Expressions;

namespace DalveRia.Json
{
    /// <summary>
    /// Deserialized service record for one claim submission, with derived status properties layered
    /// over the raw JSON fields.
    /// </summary>
    public class ValderiaMap
    {
        /// <summary>
        /// エラー情報ファイル名
        /// </summary>
		public string error_info_file_name { get; set; }

        /// <summary>
        /// 総件数
        /// </summary>
		public int sokensu { get; set; }

        /// <summary>
        /// 書面請求草稿基本ステータスコード
        /// </summary>
		public string shomeisoshin_kihon_status_code { get; set; }

        /// <summary>
        /// 連合会前取下げ年月日
        /// </summary>
		public long? rengokaimae_torikeshi_date { get; set; }

        /// <summary>
        /// 総費用額
        /// </summary>
		public object svchiyo_hiyogokei { get; set; }

        /// <summary>
        /// 書面請求明細結果拡張情報
        /// </summary>
		public Kekkakakuchoinfo kekka_kakucho_info { get; set; }

        /// <summary>
        /// 総請求外フラグ
        /// </summary>
		public bool soki_shikinka_taishogai_flg { get; set; }

        /// <summary>
        /// 国保請求データID
        /// </summary>
		public int kokuhoseikyu_data_id { get; set; }

        /// <summary>
        /// 特定高請求額
        /// </summary>
		public object tokutei_kohiseikyugaku { get; set; }

        /// <summary>
        /// 事業所番号
        /// </summary>
		public string jigyosho_number { get; set; }

        /// <summary>
        /// 取り下げ等通連番
        /// </summary>
		public string torikeshi_totatsu_number { get; set; }

        /// <summary>
        /// 作成日時
        /// </summary>
		public object created_date { get; set; }

        /// <summary>
        /// 送信ユーザID
        /// </summary>
		public int soshin_user_id { get; set; }

        /// <summary>
        /// 送信日時
        /// </summary>
		public long? soshin_date { get; set; }

        /// <summary>
        /// 請求額合計
        /// </summary>
		public int soseikyugaku_total { get; set; }

        /// <summary>
        /// エラー情報リスト
        /// </summary>
		public Errorinfo[] error_info_list { get; set; }

        /// <summary>
        /// 総保険金額
        /// </summary>
		public object svchiyo_hokenseikyugaku { get; set; }

        /// <summary>
        /// 特定件数
        /// </summary>
		public object tokutei_kensu { get; set; }

        /// <summary>
        /// 突合確認日時
        /// </summary>
		public long? totatsu_kakunin_date { get; set; }

        /// <summary>
        /// 取り下げ等送信日時
        /// </summary>
		public long? torikeshi_soshin_date { get; set; }

        /// <summary>
        /// データ種類
        /// </summary>
		public string data_kind { get; set; }

        /// <summary>
        /// 総件数
        /// </summary>
		public object svchiyo_kensu { get; set; }

        /// <summary>
        /// 特定費用合計
        /// </summary>
		public object tokutei_hiyo_total { get; set; }

        /// <summary>
        /// サービス提供年月
        /// </summary>
		public object svc_teikyo_nengetsu { get; set; }

        /// <summary>
        /// ユーザー履歴表示フラグ
        /// </summary>
		public bool user_rireki_hyoji_flg { get; set; }

        /// <summary>
        /// 電子化ステータス
        /// </summary>
		public object valderia_status { get; set; }

        /// <summary>
        /// 特定保険請求額
        /// </summary>
		public object tokutei_hokenseikyugaku { get; set; }

        /// <summary>
        /// 取り下げ処理日時
        /// </summary>
		public long? torikeshi_shori_date { get; set; }

        /// <summary>
        /// 総公費請求額
        /// </summary>
		public object svchiyo_kohiseikyugaku { get; set; }

        /// <summary>
        /// 点検処理日時
        /// </summary>
		public long? tenken_shori_date { get; set; }

        /// <summary>
        /// 突合通番
        /// </summary>
		public string totatsu_number { get; set; }

        /// <summary>
        /// 取り下げ等送信者ID
        /// </summary>
		public object torikeshi_soshin_userid { get; set; }

        /// <summary>
        /// 電子化ファイル名
        /// </summary>
		public string valderia_file_name { get; set; }

        /// <summary>
        /// 取り下げ等送信者姓
        /// </summary>
		public object torikeshi_last_name { get; set; }

        /// <summary>
        /// 取り消しフラグ
        /// </summary>
		public bool torikeshi_flg { get; set; }

        /// <summary>
        /// 特定延べ日数
        /// </summary>
		public object tokutei_nobe_nissu { get; set; }

        /// <summary>
        /// 受理状態
        /// </summary>
		public object juri_jotai { get; set; }

        /// <summary>
        /// 審査処理年月
        /// </summary>
		public object shinsashori_nengetsu { get; set; }

        /// <summary>
        /// 取り下げ等送信者名
        /// </summary>
		public object torikeshi_first_name { get; set; }

        /// <summary>
        /// 総利用者負担額
        /// </summary>
		public object tokutei_riyoshafutan { get; set; }

        /// <summary>
        /// 総サービス利用者負担額
        /// </summary>
		public object svchiyo_riyoshafutan { get; set; }

        /// <summary>
        /// 総単位数
        /// </summary>
		public int? svchiyo_tanisu { get; set; }

        /// <summary>
        /// 事業所ID
        /// </summary>
		public string jigyosho_id { get; set; }

        /// <summary>
        /// 書面請求結果詳細コード
        /// </summary>
		public int? shomeisoshin_sub_status_code { get; set; }

        /// <summary>
        /// Each status property re-parses the three status fields on every read, so values stay
        /// consistent with the current field values but nothing is cached; reading several
        /// properties repeats the parse.
        /// </summary>
        public bool StatusIsCompleted
        {
            get
            {
                // The cancellation flag is passed with the basic and sub status codes, so the same
                // status codes can yield a different progress once a claim is marked cancelled.
                var progress = ClaimProgress.Parse(shomeisoshin_kihon_status_code, shomeisoshin_sub_status_code, torikeshi_flg);
                return progress.IsCompleted;
            }
        }

        /// <summary>
        /// Delegates to ClaimProgress; whether error and completed can both be true depends
        /// entirely on that parse, not on this class.
        /// </summary>
        public bool StatusIsError
        {
            get
            {
                var progress = ClaimProgress.Parse(shomeisoshin_kihon_status_code, shomeisoshin_sub_status_code, torikeshi_flg);
                return progress.IsError;
            }
        }

        /// <summary>
        /// Same three inputs as the other status properties, so ongoing, completed and error always
        /// agree with each other for a given record.
        /// </summary>
        public bool StatusIsOngoing
        {
            get
            {
                var progress = ClaimProgress.Parse(shomeisoshin_kihon_status_code, shomeisoshin_sub_status_code, torikeshi_flg);
                return progress.IsOngoing;
            }
        }

        /// <summary>
        /// Colour for list display, taken from the parsed progress so the colour cannot drift from
        /// the status flags.
        /// </summary>
        public Color StatusBackColor
        {
            get
            {
                var progress = ClaimProgress.Parse(shomeisoshin_kihon_status_code, shomeisoshin_sub_status_code, torikeshi_flg);
                return progress.BackColor;
            }
        }

        /// <summary>
        /// Prefers the processing date and falls back to the pre-federation cancellation date; null
        /// only when both are null.
        /// </summary>
        public long? TorikeshiJuriDate
        {
            // Example: torikeshi_shori_date null and rengokaimae_torikeshi_date 20240101 gives
            // 20240101.
            get { return torikeshi_shori_date ?? rengokaimae_torikeshi_date; }
        }

        /// <summary>
        /// Sort key by send time, where records with no send time sort last in ascending order.
        /// </summary>
        public long TimeSortKey
        {
            get
            {
                // A missing soshin_date maps to long.MaxValue, so unsent records never interleave
                // with sent ones.
                return soshin_date ?? long.MaxValue;
            }
        }
    }

    /// <summary>
    /// 書面請求明細結果拡張情報
    /// </summary>
    public class Kekkakakuchoinfo
    {
        /// <summary>
        /// 書面請求点検結果拡張情報ID
        /// </summary>
		public int shomeisoshin_tenkenkekka_kakucho_info_id { get; set; }

        /// <summary>
        /// 国保請求データID
        /// </summary>
		public int kokuhoseikyu_data_id { get; set; }

        /// <summary>
        /// 受付データファイル名
        /// </summary>
		public string uketsuke_data_file_name { get; set; }

        /// <summary>
        /// 受付交換情報識別番号
        /// </summary>
		public string uketsuke_kokanjoho_shikibetsu_number { get; set; }

        /// <summary>
        /// 総件数
        /// </summary>
		public int total_kensu { get; set; }

        /// <summary>
        /// 明細件数
        /// </summary>
		public int meisai_kensu { get; set; }
    }

    /// <summary>
    /// エラー情報
    /// </summary>
    public class Errorinfo
    {
        /// <summary>
        /// エラー情報ID
        /// </summary>
		public int error_info_id { get; set; }

        /// <summary>
        /// 書面請求点検結果拡張情報ID
        /// </summary>
		public int shomeisoshin_tenkenkekka_kakucho_info_id { get; set; }

        /// <summary>
        /// エラーデータファイル名
        /// </summary>
		public string error_data_file_name { get; set; }

        /// <summary>
        /// 交換情報識別番号
        /// </summary>
		public string kokanjoho_shikibetsu_number { get; set; }

        /// <summary>
        /// 事業所番号
        /// </summary>
		public string jigyosho_number { get; set; }

        /// <summary>
        /// 証記載保険者番号
        /// </summary>
		public string shokisai_hokensha_number { get; set; }

        /// <summary>
        /// 被保険者番号
        /// </summary>
		public string hihokensha_number { get; set; }

        /// <summary>
        /// サービス提供年月
        /// </summary>
		public string svc_teikyo_nengetsu { get; set; }

        /// <summary>
        /// サービス種類
        /// </summary>
		public string svc_kind { get; set; }

        /// <summary>
        /// エラー品目名
        /// </summary>
		public string error_item_name { get; set; }

        /// <summary>
        /// エラー項目値
        /// </summary>
		public string error_item_value { get; set; }

        /// <summary>
        /// エラーコード
        /// </summary>
		public string error_code { get; set; }

        /// <summary>
        /// エラー内容
        /// </summary>
		public string error_content { get; set; }
    }
}
