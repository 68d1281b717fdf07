using System;
using System.Windows;

namespace SeltaLor.Converters
{
    /// <summary>
    /// コンバーターの引数 (ConverterParameter) の読み方です。"Invert" で結果を反転し、
    /// "Hidden" で非表示を Collapsed ではなく Hidden にします (例: "Invert,Hidden")。
    /// </summary>
    public static class ConverterHelper
    {
        public static bool GetInvert(object parameter)
        {
            if (parameter is bool) return (bool)parameter;
            return Contains(parameter, "Invert");
        }

        public static Visibility GetCollapsedOrHidden(object parameter)
        {
            return Contains(parameter, "Hidden") ? Visibility.Hidden : Visibility.Collapsed;
        }

        public static Visibility GetConditionalVisibility(bool condition, object parameter)
        {
            if (GetInvert(parameter)) condition = !condition;
            return condition ? Visibility.Visible : GetCollapsedOrHidden(parameter);
        }

        private static bool Contains(object parameter, string word)
        {
            var text = parameter as string;
            return text != null && text.IndexOf(word, StringComparison.OrdinalIgnoreCase) >= 0;
        }
    }
}
