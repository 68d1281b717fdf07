using System;

namespace FcCsvImport
{
    public static class Lib
    {
        /// <summary>T_記録_共通 のレコード作成情報に入れる現在日時。</summary>
        public static string GetNowDate()
        {
            return DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss");
        }

        /// <summary>T_日常業務_バイタル のレコード作成・更新情報に入れる現在日時（CONVERT 121 の形）。</summary>
        public static string GetNowDate2()
        {
            return DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff");
        }
    }
}
