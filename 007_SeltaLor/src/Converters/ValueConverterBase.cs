using System;
using System.Globalization;
using System.Windows.Data;

namespace SeltaLor.Converters
{
    /// <summary>
    /// 型付きの値コンバーターの基底です。値と引数を型に合わせて派生クラスへ渡します
    /// (null や型の合わない値は既定値として渡します)。
    /// </summary>
    public abstract class ValueConverterBase<TSource, TTarget, TParameter> : IValueConverter
    {
        protected abstract TTarget Convert(TSource value, Type targetType, TParameter parameter, CultureInfo culture);

        protected abstract TSource ConvertBack(TTarget value, Type targetType, TParameter parameter, CultureInfo culture);

        object IValueConverter.Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return Convert(As<TSource>(value), targetType, As<TParameter>(parameter), culture);
        }

        object IValueConverter.ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return ConvertBack(As<TTarget>(value), targetType, As<TParameter>(parameter), culture);
        }

        internal static T As<T>(object value)
        {
            return value is T ? (T)value : default(T);
        }
    }

    /// <summary>
    /// 型付きの複数値コンバーターの基底です。
    /// </summary>
    public abstract class MultiValueConverterBase<TSource, TTarget, TParameter> : IMultiValueConverter
    {
        protected abstract TTarget Convert(TSource[] values, Type targetType, TParameter parameter, CultureInfo culture);

        protected abstract TSource[] ConvertBack(TTarget value, Type[] targetTypes, TParameter parameter, CultureInfo culture);

        object IMultiValueConverter.Convert(object[] values, Type targetType, object parameter, CultureInfo culture)
        {
            var typed = Array.ConvertAll(values ?? new object[0], v => ValueConverterBase<TSource, TTarget, TParameter>.As<TSource>(v));
            return Convert(typed, targetType, ValueConverterBase<TSource, TTarget, TParameter>.As<TParameter>(parameter), culture);
        }

        object[] IMultiValueConverter.ConvertBack(object value, Type[] targetTypes, object parameter, CultureInfo culture)
        {
            var result = ConvertBack(ValueConverterBase<TSource, TTarget, TParameter>.As<TTarget>(value), targetTypes, ValueConverterBase<TSource, TTarget, TParameter>.As<TParameter>(parameter), culture);
            return result == null ? null : Array.ConvertAll(result, v => (object)v);
        }
    }
}
