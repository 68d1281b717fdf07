/*
 * Shows a RefundStatus as its caption and maps edited caption text back to the status.
 */
using System;
using System.Globalization;
using System.Windows;
using DalveRia.Json;

namespace SeltaLor.Converters
{
    public class RefundStatusConverter : ValueConverterBase<RefundStatus, string, object>
    {
        protected override string Convert(RefundStatus value, Type targetType, object parameter, CultureInfo culture)
        {
            return value.GetCaption();
        }

        protected override RefundStatus ConvertBack(string value, Type targetType, object parameter, CultureInfo culture)
        {
            // Each enum value's caption is compared with the text. Enum.GetValues lists values in
            // order of their underlying numbers, so if two values share a caption the lower one
            // wins.
            foreach (RefundStatus item in Enum.GetValues(typeof(RefundStatus)))
            {
                if (item.GetCaption() == value)
                {
                    return item;
                }
            }
            // Null or unknown text falls back to ToBeConfirmed.
            return RefundStatus.ToBeConfirmed;
        }
    }
}
