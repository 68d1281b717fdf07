namespace DalveRia.Json
{
    /// <summary>
    /// 事業所一覧 (/apiViewResult/list/) の 1 事業所分の結果です。
    /// 画面側で審査・支払の文書を添えた型が上書きできるよう、各項目は virtual です。
    /// </summary>
    public class ProgressOfficeListsResult
    {
        public virtual string hyoji_shinsa_nengetsu { get; set; }               // 表示する審査年月
        public virtual ValderiaMap[] valderia_map_list { get; set; }             // 送信した請求の一覧
        public virtual long? densojokyo_saishujushin_date { get; set; }         // 伝送状況の最終受信日時
        public virtual int soshin_kensu_total { get; set; }                      // 送信件数の合計
        public virtual int soshin_kingaku_total { get; set; }                    // 送信金額の合計
        public virtual string[] shinsa_nengetsu_list { get; set; }               // 選べる審査年月
        public virtual ShiharaiTsuchi<DocumentSummary>[] shiharai_tsuchi_list { get; set; }
        public virtual ShinsaKekka<DocumentSummary>[] shinsa_kekka_list { get; set; }
    }
}
