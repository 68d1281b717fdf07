/*
 * Formats a DateTime as a Japanese-style date through ToJapaneseDateString. A string is first
 * parsed with the format given as the converter parameter, and conversion back throws
 * NotSupportedException.
 */
using System;
using System.Globalization;
using System.Windows;
using SeltaLor.Infrastructure;

namespace SeltaLor.Converters
{
    public class JapaneseDateConverter : ValueConverterBase<object, string, string>
    {
        protected override string Convert(object value, Type targetType, string parameter, System.Globalization.CultureInfo culture)
        {
            DateTime? date = null;
            // A boxed DateTime matches this test; null fails it and, not being a string either,
            // leaves date empty.
            if (value is DateTime?)
            {
                date = (DateTime?)value;
            } else {
                var str = value as string;
                if (str != null)
                {
                    //　詳細を判定できないので、 format 箇所には、引数 paramter で判定させる
                    date = DateTimeExtensions.ToDateTime(str, parameter);
                }
            }

            if (date.HasValue)
            {
                return date.Value.ToJapaneseDateString();
            }
            // Null input, a value of another type, or a string that ToDateTime turns into no date
            // all yield null.
            return null;
        }

        protected override object ConvertBack(string value, Type targetType, string parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
