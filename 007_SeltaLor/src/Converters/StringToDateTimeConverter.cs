/*
 * Two-way binding between a date string and a nullable DateTime. The converter parameter is the
 * format both when parsing through ToDateTime and when formatting through
 * DateTimeExtensions.ToString.
 */
using System;
using System.Globalization;
using System.Windows;
using SeltaLor.Infrastructure;

namespace SeltaLor.Converters
{
    public class StringToDateTimeConverter : ValueConverterBase<string, DateTime?, string>
    {
        protected override DateTime? Convert(string value, Type targetType, string parameter, CultureInfo culture)
        {
            return value.ToDateTime(parameter);
        }

        protected override string ConvertBack(DateTime? value, Type targetType, string parameter, CultureInfo culture)
        {
            return DateTimeExtensions.ToString(value, parameter);
        }
    }
}
