/*
 * Shared base for the table accessors. It holds the table-name prefixes, builds the text kept in
 * each table's log column, and escapes string values that get embedded in quoted filter
 * conditions.
 */
using System;
using System.Windows.Forms;

using FCLib;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    /// <summary>
    /// データアクセスクラスの基底クラス
    /// </summary>
    internal class BaseDataAccess
    {

        #region 定数

        #region テーブル

        /// <summary>
        /// テーブル名のプレフィックス
        /// </summary>
        public static readonly string TableNamePrefix = "T_DALRIRO" + "お薬手帳連携" + "_";

        /// <summary>
        /// マスタテーブル名のプレフィックス
        /// </summary>
        public static readonly string TableNameMPrefix = "M_DALRIRO" + "お薬手帳連携" + "_";
        
        #endregion 

        #endregion
        
        #region ログ欄の入力

        /// <summary>
        /// ログ欄へ入力
        /// </summary>
        /// <param name="newLogComment">新規ログコメント</param>
        /// <param name="oldLogText">過去ログ</param>
        /// <returns>入力したログ原稿</returns>
        public string MakeLogText(string newLogComment, string oldLogText = "")
        {
            // システム部分の識別子
            string logSystem = "EPARK連携";

            // 全体のログ欄文字数
            int logTotalLength = 1000;

            // Ten characters are held back from the 1000 total, so the limit passed to the
            // trimming helper is 990.
            int logTotalLengthBase = logTotalLength - 10;

            // 新規ログ文
            string strLog = string.Format("{0}:{1}:{2}:{3}:${4}",
                 fc.d日付関係.西暦YMDHMS(fc.d日付関係.当日(false)),
                    fc.nネットワーク関係.コンピュータ名(),
                       fc.aシステム関係.バージョン番号_簡易(),
                          logSystem,
                                newLogComment);


            // Prior history is appended after a tab, so the new entry always comes first. Null or
            // empty history leaves just the new entry.
            if (oldLogText != null && !oldLogText.Equals(""))
                strLog += "\t" + oldLogText;


            // ログの文字数が設定ログ文字数以上の場合切り捨てる
            string log = fc.s文字関係.Mid_半角文字数指定(strLog, logTotalLengthBase, false);

            return log;
        }

        #endregion

        #region SQL条件値

        /// <summary>
        /// 条件式に埋め込む文字列値のエスケープ
        /// </summary>
        /// <param name="value">値</param>
        /// <returns>エスケープ済みの値</returns>
        internal static string EscapeSql(string value)
        {
            // Null becomes an empty string. Each single quote is doubled so it stays inside the
            // quoted literal, e.g. a'b becomes a''b.
            return value == null ? "" : value.Replace("'", "''");
        }

        #endregion
    }
}
