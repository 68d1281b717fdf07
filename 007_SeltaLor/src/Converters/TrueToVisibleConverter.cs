/*
 * Maps a bool to a Visibility; ConverterHelper.GetConditionalVisibility chooses the value for true
 * and false from the converter parameter. Conversion back is ignored.
 */
using System;
using System.Windows;
using System.Windows.Data;
using System.Windows.Markup;
using System.Windows.Resources;

namespace SeltaLor.Converters
{
    [ValueConversion(typeof(bool), typeof(Visibility))]
    public class TrueToVisibleConverter : IValueConverter
    {
        public virtual object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            bool result = false;
            Type type = value == null ? null : value.GetType();
            if (type != null)
            {
                // Only an exact bool counts; null, strings such as "True" and all other types are
                // treated as false.
                if (type == typeof(bool))
                {
                    result = (bool)value;
                }
                else if (type == typeof(bool?))
                {
                    var val = (bool?)value;
                    result = val.HasValue && val.Value;
                }
            }
            return ConverterHelper.GetConditionalVisibility(result, parameter);
        }

        public virtual object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return Binding.DoNothing;
        }
    }
}
