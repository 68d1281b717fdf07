using System.Windows;

namespace SeltaLor.Services.Impl
{
    /// <summary>
    /// アプリ名 (スマート伝送) と、WPF アプリケーションのメインウィンドウを返します。
    /// </summary>
    public class ApplicationInfoService : IApplicationInfoService
    {
        public string ApplicationName
        {
            get { return "スマート伝送"; }
        }

        public Window MainWindow
        {
            get { return Application.Current == null ? null : Application.Current.MainWindow; }
        }
    }
}
