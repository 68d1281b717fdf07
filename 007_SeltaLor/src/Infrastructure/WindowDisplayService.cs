using System.Windows;
using Microsoft.Practices.Unity;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// キーで DI コンテナに登録したウィンドウを、メインウィンドウを親にしてモーダルで開きます。
    /// </summary>
    public static class WindowDisplayService
    {
        public static bool? ShowDialog(string key)
        {
            var window = UnityInjector.Container.Resolve<Window>(key);
            var owner = Application.Current == null ? null : Application.Current.MainWindow;
            if (owner != null && owner != window && owner.IsVisible) window.Owner = owner;
            return window.ShowDialog();
        }
    }
}
