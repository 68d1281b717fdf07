/*
 * Formats a DateTime as a Japanese-style time through ToJapaneseTimeTillMinutesString. A string is
 * first parsed with the format passed as the converter parameter, and conversion back throws
 * NotSupportedException.
 */
using System;
using System.Globalization;
using System.Windows;
using SeltaLor.Infrastructure;

namespace SeltaLor.Converters
{
    public class JapaneseTimeTillMinutesConverter : ValueConverterBase<object, string, string>
    {
        protected override string Convert(object value, Type targetType, string parameter, System.Globalization.CultureInfo culture)
        {
            DateTime? date = null;
            // Boxed DateTime values pass this test; null does not, and since it is not a string it
            // ends with a null result.
            if (value is DateTime?)
            {
                date = (DateTime?)value;
            }
            else
            {
                var str = value as string;
                if (str != null)
                {
                    //　詳細を判定できないので、 format 箇所には、引数 paramter で判定させる
                    date = DateTimeExtensions.ToDateTime(str, parameter);
                }
            }

            if (date.HasValue)
            {
                return date.Value.ToJapaneseTimeTillMinutesString();
            }
            // Reached for null input, for types other than DateTime and string, and for strings
            // that ToDateTime turns into no value.
            return null;
        }

        protected override object ConvertBack(string value, Type targetType, string parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
