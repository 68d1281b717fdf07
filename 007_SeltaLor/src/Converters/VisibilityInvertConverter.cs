/*
 * Flips a Visibility in both directions. Visible becomes hidden or collapsed, as
 * ConverterHelper.GetCollapsedOrHidden chooses from the converter parameter, and anything else
 * becomes Visible. Convert and ConvertBack share the static InvertVisibility, so both directions
 * behave the same.
 */
using System;
using System.Globalization;
using System.Windows;
using System.Windows.Data;
using System.Windows.Markup;
using System.Windows.Resources;

namespace SeltaLor.Converters
{
    /// <summary>
    /// Visibility.Visible と Visibility.Collapsed(又は Visibility.Hidden) との間で可視性を変換します
    /// </summary>
    [ValueConversion(typeof(System.Windows.Visibility), typeof(System.Windows.Visibility))]
    public class VisibilityInvertConverter : IValueConverter
    {
        public virtual object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return InvertVisibility(value, targetType, parameter);
        }

        public virtual object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return InvertVisibility(value, targetType, parameter);
        }

        protected static Visibility InvertVisibility(object value, Type targetType, object parameter)
        {
            var t = value == null ? null : value.GetType();
            var result = Visibility.Visible;
            // Null or any value that is not a Visibility gives Visible instead of throwing.
            if (t != typeof(System.Windows.Visibility))
            {
                return result;
            }
            var dataValue = (System.Windows.Visibility)value;
            if (dataValue == System.Windows.Visibility.Visible)
            {
                result = ConverterHelper.GetCollapsedOrHidden(parameter);
            }
            else
            {
                // Both Collapsed and Hidden map to Visible, so which of the two was set is not
                // kept.
                result = System.Windows.Visibility.Visible;
            }

            return result;
        }

    }
}
