using System;
using System.Globalization;

namespace SeltaLor.Infrastructure
{
	/// <summary>
	/// <see cref="DateTime"/> extensions.
	/// </summary>
	internal static class DateTimeExtensions
	{
		/// <summary>
		/// Ja-JP Calendar.
		/// </summary>
		private static readonly CultureInfo japaneseCulture;
		static DateTimeExtensions()
		{
			// The user-override flag lets the user's regional settings replace the ja-JP defaults.
			japaneseCulture = new CultureInfo("ja-JP", true);
			// Swapping in JapaneseCalendar makes "ggg" print the era name and "yy" the year within
			// that era, for example 2019-12-01 formats as an era name followed by 01年12月01日.
			japaneseCulture.DateTimeFormat.Calendar = new JapaneseCalendar();
		}

		/// <summary>
		/// yyyy/MM
		/// </summary>
		/// <param name="month">The month.</param>
		/// <returns>System.String.</returns>
		public static string ToSlashMonthString(this DateTime month)
		{
			// These formats use the current thread culture, so "/" is the culture's date separator
			// and not always a slash.
			return month.ToString("yyyy/MM");
		}

		/// <summary>
		/// yyyy/MM/dd
		/// </summary>
		/// <param name="date">The date.</param>
		/// <returns>System.String.</returns>
		public static string ToSlashDateString(this DateTime date)
		{
			return date.ToString("yyyy/MM/dd");
		}

		/// <summary>
		/// yyyy/MM/dd HH:mm:ss
		/// </summary>
		/// <param name="date">The date.</param>
		/// <returns>System.String.</returns>
		public static string ToSlashDateTimeString(this DateTime date)
		{
			return date.ToString("yyyy/MM/dd HH:mm:ss");
		}

		/// <summary>
		/// yyyy-MM
		/// </summary>
		/// <param name="date">The month.</param>
		/// <returns>System.String.</returns>
		public static string ToHyphenMonthString(this DateTime date)
		{
			return date.ToString("yyyy-MM");
		}

		/// <summary>
		/// yyyy-MM-dd
		/// </summary>
		/// <param name="date">The date.</param>
		/// <returns>System.String.</returns>
		public static string ToHyphenDateString(this DateTime date)
		{
			return date.ToString("yyyy-MM-dd");
		}

		/// <summary>
		/// yyyy-MM-dd HH:mm:ss
		/// </summary>
		/// <param name="dateTime">The date.</param>
		/// <returns>System.String.</returns>
		public static string ToHyphenDateTimeString(this DateTime dateTime)
		{
			return dateTime.ToString("yyyy-MM-dd HH:mm:ss");
		}

		/// <summary>
		/// yyyyMM
		/// </summary>
		/// <param name="month">The month.</param>
		/// <returns>System.String.</returns>
		public static string ToUnseparatedMonthString(this DateTime month)
		{
			return month.ToString("yyyyMM");
		}

		/// <summary>
		/// yyyyMMdd
		/// </summary>
		/// <param name="date">The date.</param>
		/// <returns>System.String.</returns>
		public static string ToUnseparatedDateString(this DateTime date)
		{
			return date.ToString("yyyyMMdd");
		}

		/// <summary>
		/// 和暦：gyy年MM月または令和元年12月など
		/// </summary>
		/// <param name="month">The month.</param>
		/// <returns>System.String.</returns>
		public static string ToJapaneseMonthString(this DateTime month)
		{
			return month.ToString("gggyy年MM月", japaneseCulture);
		}

		/// <summary>
		/// 和暦：gyy年MM月dd日または令和元年12月01日
		/// </summary>
		/// <param name="date">The date.</param>
		/// <returns>System.String.</returns>
		public static string ToJapaneseDateString(this DateTime date)
		{
			return date.ToString("gggyy年MM月dd日", japaneseCulture);
		}

		/// <summary>
		/// 時間：HH時mm分
		/// </summary>
		/// <param name="time">The time.</param>
		/// <returns>System.String.</returns>
		public static string ToJapaneseTimeTillMinutesString(this DateTime time)
		{
			return time.ToString("HH時mm分", japaneseCulture);
		}

		/// <summary>
		/// 時間：HH時mm分ss秒
		/// </summary>
		/// <param name="time">The time.</param>
		/// <returns>System.String.</returns>
		public static string ToJapaneseTimeString(this DateTime time)
		{
			return time.ToString("HH時mm分ss秒", japaneseCulture);
		}

		/// <summary>
		/// gggyy年MM月dd日 HH時mm分ss秒
		/// </summary>
		/// <param name="dateTime">The date time.</param>
		/// <returns>System.String.</returns>
		public static string ToJapaneseDateTimeString(this DateTime dateTime)
		{
			return ToJapaneseDateTimeString(dateTime, " ");
		}

		/// <summary>
		/// gggyy年MM月dd日 HH時mm分ss秒
		/// </summary>
		/// <param name="dateTime">The date time.</param>
		/// <returns>System.String.</returns>
		public static string ToJapaneseDateTimeString(this DateTime dateTime, string seaparator)
		{
			// The separator is inserted into the format string, so any format characters it
			// contains are interpreted rather than printed literally.
			return dateTime.ToString("gggyy年MM月dd日" + seaparator + "HH時mm分ss秒", japaneseCulture);
		}

		/// <summary>
		/// Converts to string.
		/// </summary>
		/// <param name="dateTime">The date time.</param>
		/// <param name="format">The format.</param>
		/// <returns>System.String.</returns>
		public static string ToString(this DateTime? dateTime, string format)
		{
			if (dateTime == null) return null;
			return dateTime.Value.ToString(format);
		}

		/// <summary>
		/// Converts string to DateTime.
		/// </summary>
		/// <param name="dateString">The date string.</param>
		/// <param name="format">The format.</param>
		/// <returns>The nullable DateTime.</returns>
		public static DateTime? ToDateTime(this string dateString, string format)
		{
			if (string.IsNullOrWhiteSpace(dateString)) return null;

			DateTime value;
			if (string.IsNullOrEmpty(format))
			{
				// With no format, any date the current culture can parse is accepted.
				return DateTime.TryParse(dateString, out value) ? value : (DateTime?)null;
			}
			else
			{
				// A null provider means the current culture; the whole string must match the
				// format or null is returned.
				return DateTime.TryParseExact(dateString, format, null, DateTimeStyles.None, out value) ? value : (DateTime?)null;
			}
		}

		/// <summary>
		/// Converts string to yyyy/MM/dd.
		/// </summary>
		/// <param name="dateString">The date string.</param>
		/// <returns>The nullable DateTime.</returns>
		public static DateTime? ToDate(this string dateString)
		{
			if (string.IsNullOrWhiteSpace(dateString)) return null;
			// Only the first 10 characters are parsed, so "2024/05/01 12:00" yields May 1 and
			// drops the time.
			return dateString.Left(10).ToDateTime("yyyy/MM/dd");
		}

		/// <summary>
		/// Converts string to yyyy/MM.
		/// </summary>
		/// <param name="monthString">The month string.</param>
		/// <returns>The nullable DateTime.</returns>
		public static DateTime? ToMonth(this string monthString)
		{
			if (string.IsNullOrWhiteSpace(monthString)) return null;

			DateTime value;
			// The three attempts run in order: a full date, then the first 8 characters plus "01"
			// (for example "2024/05/" becomes "2024/05/01"), then a compact "yyyyMM" such as
			// "202405".
			if (!DateTime.TryParse(monthString, out value)
				&& !DateTime.TryParse(monthString.Left(8) + "01", null, DateTimeStyles.None, out value)
				&& !DateTime.TryParseExact(monthString.Left(6), "yyyyMM", null, DateTimeStyles.None, out value))
			{
				return null;
			}

			// Whichever attempt succeeds, the day is normalised to the 1st and the time is
			// dropped.
			return new DateTime(value.Year, value.Month, 1);
		}
	}
}
