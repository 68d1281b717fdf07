using System;
using System.Windows;
using System.Windows.Navigation;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// メインウィンドウ (NavigationWindow) のページ遷移を扱います。
    /// </summary>
    public static class NavigationHelper
    {
        /// <summary>アプリ内のページ遷移が完了したとき (Application.Navigated)。</summary>
        public static event NavigatedEventHandler Navigated
        {
            add { Application.Current.Navigated += value; }
            remove { Application.Current.Navigated -= value; }
        }

        /// <summary>遷移先のページの読み込みが完了したとき (Application.LoadCompleted)。</summary>
        public static event LoadCompletedEventHandler LoadCompleted
        {
            add { Application.Current.LoadCompleted += value; }
            remove { Application.Current.LoadCompleted -= value; }
        }

        private static NavigationService Service
        {
            get
            {
                var window = Application.Current == null ? null : Application.Current.MainWindow as NavigationWindow;
                return window == null ? null : window.NavigationService;
            }
        }

        /// <summary>ページ (またはその URI) へ遷移します。</summary>
        public static bool Navigate(object pageOrUri)
        {
            var uri = pageOrUri as Uri;
            return uri != null ? Service.Navigate(uri) : Service.Navigate(pageOrUri);
        }

        /// <summary>ページの型の XAML を指す pack URI (Views/X.xaml など) を返します。</summary>
        public static Uri GetPackUri<T>()
        {
            var type = typeof(T);
            var rootNamespace = type.Assembly.GetName().Name + ".";
            var folder = type.Namespace.StartsWith(rootNamespace) ? type.Namespace.Substring(rootNamespace.Length).Replace('.', '/') + "/" : "";
            return new Uri(string.Format("pack://application:,,,/{0};component/{1}{2}.xaml", type.Assembly.GetName().Name, folder, type.Name), UriKind.Absolute);
        }

        public static object GetCurrentPage()
        {
            var service = Service;
            return service == null ? null : service.Content;
        }

        /// <summary>直前の履歴を 1 件消します。</summary>
        public static void RemoveBackEntry()
        {
            var service = Service;
            if (service != null && service.CanGoBack) service.RemoveBackEntry();
        }

        /// <summary>戻る履歴をすべて消します。</summary>
        public static void RemoveAllBackEntries()
        {
            var service = Service;
            while (service != null && service.CanGoBack) service.RemoveBackEntry();
        }
    }
}
