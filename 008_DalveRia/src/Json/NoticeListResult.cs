using System;
using DalveRia.Utilities;

namespace DalveRia.Json
{
    /// <summary>
    /// お知らせ一覧 (/apiNotify/list/) の結果です。
    /// </summary>
    public class NoticeListResult
    {
        public long? latest_receive_date { get; set; }
        public NoticeDetailResult[] oshirase_list { get; set; }
        public PagerCondition pager_condition { get; set; }

        public DateTime? GetLatestReceiveDateAsDateTime()
        {
            return UnixTimeUtility.ConvertMillisecondsToDateTime(latest_receive_date ?? 0L);
        }
    }
}
