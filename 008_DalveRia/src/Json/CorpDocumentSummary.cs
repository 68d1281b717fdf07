/*
 * Extends DocumentSummary with jushin_date, a receive time held as UNIX milliseconds, and converts
 * it to DateTime through UnixTimeUtility.
 */
using DalveRia.Utilities;
using System;
using System.Collections.Generic;

namespace DalveRia.Json
{
    public class CorpDocumentSummary : DocumentSummary
    {
        /// <summary>
        /// 受信日時(ミリ秒のUNIXタイム形式)
        /// </summary>
        public long? jushin_date { get; set; }

        /// <summary>
        /// 受信日時をDateTimeクラスのインスタンスに変換して取得します。
        /// </summary>
        /// <returns>DateTimeクラスのインスタンス</returns>
        public DateTime? GetReceiveDateAsDateTime()
        {
            // A null jushin_date is passed on as 0 rather than making the method return null.
            return UnixTimeUtility.ConvertMillisecondsToDateTime(jushin_date.GetValueOrDefault());
        }
    }
}
