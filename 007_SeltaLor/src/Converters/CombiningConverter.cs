/*
 * Chains two value converters so one binding can apply both in turn; only the forward direction is
 * supported.
 */
using System;
using System.Globalization;
using System.Windows;
using System.Windows.Data;

namespace SeltaLor.Converters
{
    public class CombiningConverter : IValueConverter
    {
        public IValueConverter Converter1 { get; set; }
        public IValueConverter Converter2 { get; set; }

        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            // Both Converter1 and Converter2 must be set before use. Each receives the binding's
            // final targetType and the same parameter, so Converter1 is not told the intermediate
            // type.
            var temp = Converter1.Convert(value, targetType, parameter, culture);
            return Converter2.Convert(temp, targetType, parameter, culture);
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
