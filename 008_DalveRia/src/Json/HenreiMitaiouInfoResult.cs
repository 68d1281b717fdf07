namespace DalveRia.Json
{
    /// <summary>
    /// 事業所毎の返戻未対応結果
    /// </summary>
    public class HenreiMitaiouInfoResult
    {
        /// <summary>
        /// 合計件数
        /// </summary>
        /// <value>
        /// The total kensu.
        /// </value>
        public int total_kensu { get; set; }

        /// <summary>
        /// 合計単位数
        /// </summary>
        /// <value>
        /// The total tanisu.
        /// </value>
        public int total_tanisu { get; set; }

        /// <summary>
        /// 合計金額
        /// </summary>
        /// <value>
        /// The total kingaku.
        /// </value>
        public int total_kingaku { get; set; }

        /// <summary>
        /// 地域区分フラグ
        /// </summary>
        /// <value>
        ///   <c>true</c> if [region section flg]; otherwise, <c>false</c>.
        /// </value>
        public bool region_section_flg { get; set; }

        /// <summary>
        /// 返戻未対応情報リスト
        /// </summary>
        /// <value>
        /// The henrei mitaiou information list.
        /// </value>
        public HenreiMitaiouInfo[] henrei_mitaiou_info_list { get; set; }
    }
}
