/*
 * Splits a string into parts on the separator given as the converter parameter, and joins parts
 * back with that separator.
 */
using System;
using System.Globalization;
using System.Linq;
using System.Windows;

namespace SeltaLor.Converters
{
    public class SplitConverter : ValueConverterBase<string, string[], string>
    {
        protected override string[] Convert(string value, Type targetType, string parameter, CultureInfo culture)
        {
            if (value == null)
            {
                return null;
            }
            // Empty entries are dropped, so "a,,b" with "," gives ["a","b"], and joining back
            // yields "a,b", not the original text.
            return value.Split(new string[] { parameter }, StringSplitOptions.RemoveEmptyEntries);
        }

        protected override string ConvertBack(string[] value, Type targetType, string parameter, CultureInfo culture)
        {
            // Null input yields null in both directions.
            if (value == null)
            {
                return null;
            }
            return string.Join(parameter, value);

        }
    }
}
