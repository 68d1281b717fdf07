using System.Collections.Generic;

namespace FcCsvImport
{
    /// <summary>
    /// 記録CSVの1行：利用者、記録日時、職員コードと、独自項目の値（キーは独自項目_ID "01","02",…）。
    /// </summary>
    public class T_記録_共通Model
    {
        public string PK_利用者 { get; set; }
        public string 記録日時 { get; set; }
        public string 職員コード { get; set; }
        public Dictionary<string, string> dic独自項目 { get; set; } = new Dictionary<string, string>();
    }
}
