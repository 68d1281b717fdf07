using System.Windows;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// ウィンドウに表示中のページの題名を持たせる添付プロパティです (メインウィンドウのヘッダーが表示します)。
    /// </summary>
    public static class WindowPageHelper
    {
        public static readonly DependencyProperty PageTitleProperty = DependencyProperty.RegisterAttached(
            "PageTitle", typeof(string), typeof(WindowPageHelper), new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.Inherits));

        public static string GetPageTitle(DependencyObject element)
        {
            return (string)element.GetValue(PageTitleProperty);
        }

        public static void SetPageTitle(DependencyObject element, string value)
        {
            element.SetValue(PageTitleProperty, value);
        }
    }
}
