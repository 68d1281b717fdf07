using System;

namespace SeltaLor.ViewModels.Services
{
    /// <summary>
    /// 今日の日付を与えるサービスです。
    /// </summary>
    public interface IDateTimeService
    {
        DateTime GetToday();
    }

    public class DateTimeService : IDateTimeService
    {
        public DateTime GetToday()
        {
            return DateTime.Today;
        }
    }
}
