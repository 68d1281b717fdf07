namespace DalveRia.Json
{
    /// <summary>
    /// 返戻情報管理データのリストを指す結果データ
    /// </summary>
    public class RefundListResult
    {
        /// <summary>
        /// 件数合計
        /// </summary>
        public int total_kensu { get; set; }
        /// <summary>
        /// 単位数合計
        /// </summary>
        public int total_tanisu { get; set; }
        /// <summary>
        /// 金額合計
        /// </summary>
        public int? total_kingaku { get; set; }
        /// <summary>
        /// 地域区分
        /// </summary>
        public bool region_section_flg { get; set; }
        /// <summary>
        /// 返戻情報管理データリスト
        /// </summary>
        public HenreiKanriInfo[] henrei_kanri_info_list { get; set; }
    }
}
