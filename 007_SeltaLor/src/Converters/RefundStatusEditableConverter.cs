using System;
using System.Globalization;
using System.Windows;
using DalveRia.Json;

namespace SeltaLor.Converters
{
    /// <summary>
    /// A refund can be edited in every status except AutoJudge (set by the server).
    /// </summary>
    public class RefundStatusEditableConverter : ValueConverterBase<RefundStatus, bool, object>
    {
        protected override bool Convert(RefundStatus value, Type targetType, object parameter, CultureInfo culture)
        {
            return value != RefundStatus.AutoJudge;
        }

        protected override RefundStatus ConvertBack(bool value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
