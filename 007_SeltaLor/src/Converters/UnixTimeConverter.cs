/*
 * Shows a millisecond Unix timestamp as text formatted with the converter parameter, and parses
 * edited text back into milliseconds.
 */
using System;
using System.Globalization;
using System.Windows;
using SeltaLor.Infrastructure;
using DalveRia.Json;
using DalveRia.Utilities;

namespace SeltaLor.Converters
{
    public class UnixTimeConverter : ValueConverterBase<long?, string, string>
    {
        protected override string Convert(long? value, Type targetType, string parameter, System.Globalization.CultureInfo culture)
        {
            if (!value.HasValue)
            {
                return null;
            }

            // Null stays null. A value is handed to UnixTimeUtility as milliseconds and the
            // resulting date is formatted with the parameter.
            var date = UnixTimeUtility.ConvertMillisecondsToDateTime(value.Value);
            return DateTimeExtensions.ToString(date, parameter);
        }

        protected override long? ConvertBack(string value, Type targetType, string parameter, System.Globalization.CultureInfo culture)
        {
            var date = value.ToDate();
            // Text that ToDate turns into no date gives a null timestamp rather than an error.
            if (!date.HasValue)
            {
                return null;
            }
            return UnixTimeUtility.ConvertDateTimeToMilliseconds(date);
        }
    }
}
