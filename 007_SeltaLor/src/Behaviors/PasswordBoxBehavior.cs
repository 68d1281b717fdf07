using System.Windows;
using System.Windows.Controls;

namespace SeltaLor.Behaviors
{
    /// <summary>
    /// PasswordBox の入力を ViewModel のプロパティへ渡す添付プロパティです (PasswordBox.Password は束縛できないため)。
    /// </summary>
    public static class PasswordBoxBehavior
    {
        public static readonly DependencyProperty PasswordProperty = DependencyProperty.RegisterAttached(
            "Password", typeof(string), typeof(PasswordBoxBehavior),
            new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, (d, e) =>
            {
                var box = (PasswordBox)d;
                box.PasswordChanged -= BoxPasswordChanged;
                if (box.Password != (string)e.NewValue) box.Password = (string)e.NewValue ?? "";
                box.PasswordChanged += BoxPasswordChanged;
            }));

        public static string GetPassword(DependencyObject d) { return (string)d.GetValue(PasswordProperty); }
        public static void SetPassword(DependencyObject d, string value) { d.SetValue(PasswordProperty, value); }

        private static void BoxPasswordChanged(object sender, RoutedEventArgs e)
        {
            var box = (PasswordBox)sender;
            SetPassword(box, box.Password);
        }
    }
}
