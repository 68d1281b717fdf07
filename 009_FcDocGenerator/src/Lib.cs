/*
 * Helpers for loading a person's photo as a WPF BitmapImage, formatting dates in the Japanese era
 * calendar and computing age in whole years. Get_利用者写真 uses the stored picture bytes when there
 * are any and otherwise falls back to an embedded placeholder chosen by sex.
 * Get_WarekiEraYearAs元Or0 reuses Get_Wareki with a shorter pattern.
 */
using System;
using FCLib.fc;
using System.Data.Common;
using System.Data.SqlClient;
using System.Globalization;
using System.IO;
using System.Reflection;
using System.Windows;
using System.Windows.Media.Imaging;

namespace FcDocGenerator
{
    public static class Lib
    {
        public static BitmapImage Get_利用者写真(string pictureKey,string sex)
        {
            byte[] daPicture = SqlLib.GetBinary(pictureKey);
            if (daPicture != null)
            {
                return ByteArrayToImage(daPicture);
            }

            string pictureFile = string.Empty;
            // Only 男性 and 女性 map to a placeholder; any other value, including null, returns null.
            switch (sex)
            {
                case "男性":
                    pictureFile = "person_male.gif";
                    break;
                case "女性":
                    pictureFile = "person_female.gif";
                    break;
                default:
                    return null;
            }

            Assembly myAssembly = Assembly.GetExecutingAssembly();
            Stream myStream = myAssembly.GetManifestResourceStream("FcDocGenerator."+ pictureFile);
            BitmapImage bitmap = new BitmapImage();
            bitmap.BeginInit();
            // OnLoad reads the whole stream during EndInit, which is why the stream can be closed
            // right after.
            bitmap.CacheOption = BitmapCacheOption.OnLoad;
            bitmap.StreamSource = myStream;
            bitmap.EndInit();
            myStream.Close();
            return bitmap;
        }

        /// <summary>
        /// バイト配列 → BitmapImage
        /// </summary>
        /// <param name="b"></param>
        /// <returns></returns>
        public static BitmapImage ByteArrayToImage(byte[] b)
        {
            BitmapImage image = new BitmapImage();

            using (MemoryStream ms = new MemoryStream(b))
            {
                ms.Seek(0, System.IO.SeekOrigin.Begin);
                image.BeginInit();
                // 非同期アクセスではなく、必要なときにメモリ上にキャッシュ
                image.CacheOption = BitmapCacheOption.OnLoad;
                image.StreamSource = ms;
                image.EndInit();
                // Freezing makes the image read-only and usable from other threads. Because OnLoad
                // has already decoded the data, disposing the MemoryStream when the using block
                // ends leaves the image intact.
                image.Freeze();
            }

            return image;
        }

        /// <summary>
        /// The ggy'年' pattern yields the era name plus the era year; TrimEnd then strips the
        /// trailing 年 characters.
        /// </summary>
        public static string Get_WarekiEraYearAs元Or0(DateTime date)
        {
            //末尾の "年" 削除
            return Lib.Get_Wareki(date, "ggy'年'").TrimEnd(new char[] { '年' });
        }

        public static string Get_Wareki(DateTime date, string format = "ggy'年'M'月'd'日'")
        {
            // Assigning JapaneseCalendar makes gg print the era name and y the year within that
            // era instead of the Gregorian year.
            DateTimeFormatInfo dfi = new CultureInfo("ja-JP", true).DateTimeFormat;
            dfi.Calendar = new JapaneseCalendar();
            return date.ToString(format, dfi);
        }

        public static string Get_Age(DateTime birthDay)
        {
            DateTime today = DateTime.Today;
            int age = today.Year - birthDay.Year;
            // Subtracts one when this year's birthday has not yet arrived. For example, someone
            // born on day 29 of month 2 is still counted one year younger on day 28 of a non-leap
            // year, because 28 < 29.
            if (today.Month < birthDay.Month || (today.Month == birthDay.Month && today.Day < birthDay.Day))
            {
                age--;
            }
            return age.ToString();
        }

    }
}
