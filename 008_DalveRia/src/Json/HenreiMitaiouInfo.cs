namespace DalveRia.Json
{
    /// <summary>
    /// 返戻未対応情報
    /// </summary>
    public class HenreiMitaiouInfo
    {
        /// <summary>
        /// 事業所番号
        /// </summary>
        /// <value>
        /// The jigyosho number.
        /// </value>
        public string jigyosho_number { get; set; }

        /// <summary>
        /// 事業所名
        /// </summary>
        /// <value>
        /// The name of the jigyosho.
        /// </value>
        public string jigyosho_name { get; set; }

        /// <summary>
        /// 担当者氏
        /// </summary>
        /// <value>
        /// The tantosha sei.
        /// </value>
        public string tantosha_sei { get; set; }

        /// <summary>
        /// 担当者名
        /// </summary>
        /// <value>
        /// The tantosha mei.
        /// </value>
        public string tantosha_mei { get; set; }

        /// <summary>
        /// 電話番号
        /// </summary>
        /// <value>
        /// The telephone number.
        /// </value>
        public string telephone_number { get; set; }

        /// <summary>
        /// 単位数
        /// </summary>
        /// <value>
        /// The tanisu.
        /// </value>
        public int tanisu { get; set; }

        /// <summary>
        /// 金額
        /// </summary>
        public int kingaku { get; set; }
    }
}
