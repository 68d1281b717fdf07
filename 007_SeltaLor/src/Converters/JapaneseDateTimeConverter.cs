/*
 * Formats a DateTime, or a string parsed with the format in the converter parameter, as a
 * Japanese-style date and time joined by Separator. The base class joins with a space, and
 * JapaneseDateTimeMultiLineConverter overrides only Separator to put the time on a new line.
 * Conversion back throws NotSupportedException.
 */
using System;
using System.Globalization;
using System.Windows;
using SeltaLor.Infrastructure;

namespace SeltaLor.Converters
{
    public class JapaneseDateTimeConverter : ValueConverterBase<object, string, string>
    {
        /// <summary>
        /// Passed to ToJapaneseDateTimeString between the date and time parts; override it to
        /// change only the joining text.
        /// </summary>
        protected virtual string Separator
        {
            get { return " "; }
        }

        protected override string Convert(object value, Type targetType, string parameter, System.Globalization.CultureInfo culture)
        {
            DateTime? date = null;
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
                return date.Value.ToJapaneseDateTimeString(Separator);
            }
            // Null, other types, or a string that yields no date all give null.
            return null;
        }

        protected override object ConvertBack(string value, Type targetType, string parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }

    /// <summary>
    /// Same conversion as its base, with Environment.NewLine as the separator so the date and time
    /// render on two lines.
    /// </summary>
    public class JapaneseDateTimeMultiLineConverter : JapaneseDateTimeConverter
    {
        protected override string Separator
        {
            get { return Environment.NewLine; }
        }
    }
}
