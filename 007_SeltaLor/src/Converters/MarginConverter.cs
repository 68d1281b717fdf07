/*
 * Builds a Thickness from four bound doubles in a multi-binding and splits a Thickness back into
 * the same four values.
 */
using System;
using System.Globalization;
using System.Windows;

namespace SeltaLor.Converters
{
    /// <summary>
    /// double 配列を Thickness に変換します
    /// </summary>
    public class MarginConverter : MultiValueConverterBase<double, System.Windows.Thickness, object>
    {
        protected override System.Windows.Thickness Convert(double[] values, Type targetType, object parameter, CultureInfo culture)
        {
            // Needs at least four values in Left, Top, Right, Bottom order; fewer throws
            // IndexOutOfRangeException, and extra values are ignored.
            return new Thickness(values[0], values[1], values[2], values[3]);
        }

        protected override double[] ConvertBack(Thickness value, Type[] targetTypes, object parameter, CultureInfo culture)
        {
            // Returned in the order Convert reads them, so a round trip keeps each side in place.
            return new double[] {
                value.Left,
                value.Top,
                value.Right,
                value.Bottom,
            };
        }
    }
}
