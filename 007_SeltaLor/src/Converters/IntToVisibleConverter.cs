/*
 * Maps an integer to a Visibility: a nonzero int counts as true, and
 * ConverterHelper.GetConditionalVisibility turns that flag plus the converter parameter into the
 * final value. The logic sits in the protected static IntToVisible so derived converters can call
 * it; conversion back is ignored.
 */
using System;
using System.Windows;
using System.Windows.Data;
using System.Windows.Markup;
using System.Windows.Resources;

namespace SeltaLor.Converters
{
    /// <summary>
    /// int を Visibility に変換します。0 の時は Collapsed、それ以外の値の時は Visible。
    /// </summary>
    [ValueConversion(typeof(int), typeof(Visibility))]
    public class IntToVisibleConverter : IValueConverter
    {
        public virtual object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return IntToVisible(value, targetType, parameter);
        }

        public virtual object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return Binding.DoNothing;
        }

        protected static Visibility IntToVisible(object value, Type targetType, object parameter)
        {
            bool result = false;
            Type type = value == null ? null : value.GetType();
            if (type != null)
            {
                // Only an exact int type is tested; null and other numeric types such as long or
                // double count as false, so 3L is treated like 0.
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
            // The parameter reaches ConverterHelper unchanged, and ConverterHelper decides which
            // Visibility matches the computed flag.
            return ConverterHelper.GetConditionalVisibility(result, parameter);
        }
    }
}
