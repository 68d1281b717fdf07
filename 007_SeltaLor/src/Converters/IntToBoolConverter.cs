/*
 * Turns an integer into a bool for bindings, true for any nonzero value, optionally inverted by
 * the converter parameter; conversion back is ignored.
 */
using System;
using System.Globalization;
using System.Windows.Data;

namespace SeltaLor.Converters
{
    /// <summary>
    /// int を bool に変換します。
    /// </summary>
    [ValueConversion(typeof(int), typeof(bool))]
    public class IntToBoolConverter : IValueConverter
    {
        public virtual object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            bool result = false;
            Type type = value == null ? null : value.GetType();
            if (type != null)
            {
                // The runtime type must be exactly int: a boxed long, a short, a string or null
                // leaves result false. For example 5 gives true and 0 gives false.
                if (type == typeof(int))
                {
                    result = ((int)value != 0);
                }
                else if (type == typeof(int?))
                {
                    var val = (int?)value;
                    result = val.HasValue ? (val.Value != 0) : false;
                }
            }
            // When ConverterHelper.GetInvert reports true for the parameter, the result is
            // negated, so 5 then gives false.
            return ConverterHelper.GetInvert(parameter) ? !result : result;
        }

        public virtual object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return Binding.DoNothing;
        }
    }
}
