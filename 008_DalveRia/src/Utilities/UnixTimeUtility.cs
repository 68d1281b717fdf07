using System;

namespace DalveRia.Utilities
{
    /// <summary>
    /// VALDERIA の日時 (UNIX 時間のミリ秒) と <see cref="DateTime"/> (ローカル時刻) を相互に変換します。
    /// </summary>
    public static class UnixTimeUtility
    {
        private static readonly DateTime Epoch = new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc);

        /// <summary>0 以下は日時なしとして null を返します。</summary>
        public static DateTime? ConvertMillisecondsToDateTime(long milliseconds)
        {
            if (milliseconds <= 0) return null;
            return Epoch.AddMilliseconds(milliseconds).ToLocalTime();
        }

        public static long? ConvertDateTimeToMilliseconds(DateTime? dateTime)
        {
            if (!dateTime.HasValue) return null;
            return (long)(dateTime.Value.ToUniversalTime() - Epoch).TotalMilliseconds;
        }
    }
}
