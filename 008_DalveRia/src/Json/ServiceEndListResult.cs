using System;
using DalveRia.Utilities;

namespace DalveRia.Json
{
    /// <summary>
    /// サービス提供終了連絡書 結果.
    /// </summary>
    public class ServiceEndListResult
    {
        /// <summary>
        /// 最新受信データ日時(UnixTime).
        /// </summary>
        public long? latest_receive_date { get; set; }

        /// <summary>
        /// サービス提供終了連絡書情報リスト.
        /// </summary>
        public ServiceCancelInfo[] service_cancel_info_list { get; set; }

        /// <summary>
        /// ページャー.
        /// </summary>
        public PagerCondition pager_condition { get; set; }

        /// <summary>
        /// 最新受信データ日時(DateTime)を取得する.
        /// </summary>
        /// <returns>最新受信データ日時(DateTime).</returns>
        public DateTime? GetLatestReceiveDateAsDateTime()
        {
            // A missing receive time is passed on as 0 milliseconds rather than null. What that
            // converts to is decided by UnixTimeUtility, so a null timestamp and epoch zero cannot
            // be told apart here.
            return UnixTimeUtility.ConvertMillisecondsToDateTime(latest_receive_date ?? 0L);
        }
    }
}
