using System;
using System.Globalization;
using System.Windows;
using DalveRia.Json;

namespace SeltaLor.Converters
{
    /// <summary>
    /// A refund can be edited in every status except Paid.
    /// </summary>
    public class RefundStatusEditableConverter : ValueConverterBase<RefundStatus, bool, object>
    {
        protected override bool Convert(RefundStatus value, Type targetType, object parameter, CultureInfo culture)
        {
            return value != RefundStatus.Paid;
        }

        protected override RefundStatus ConvertBack(bool value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
